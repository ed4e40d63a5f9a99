Option Explicit On

Imports System.IO


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Partial Public Class 内部リンク管理
        ''' <summary>
        ''' Maps launch-link file paths to target folder paths. Keys and values both go through
        ''' path短縮化 before storage or lookup, so callers pass full paths and never need to shorten
        ''' them.
        ''' </summary>
        Dim Ht As Hashtable

        Sub New()
            Ht = New Hashtable
        End Sub

        ''' <summary>
        ''' Nothing is saved unless an entry was actually removed, so deleting a file with no link
        ''' entry costs no write.
        ''' </summary>
        Public Sub 削除(リンクファイルpath)
            Dim key As String = path短縮化(リンクファイルpath)
            If Ht.ContainsKey(key) Then
                Ht.Remove(key)
                Me.Save()
            End If
        End Sub

        ''' <summary>
        ''' A new key adds the entry and also creates the launch link file pointing at the shortened
        ''' target. An existing key only has its value replaced, and its file is not recreated. Save
        ''' runs in both cases.
        ''' </summary>
        Public Sub 登録(ByVal ランチリンクファイルpath As String, ByVal 対象フォルダpath As String)
            Dim key As String = path短縮化(ランチリンクファイルpath)
            Dim value As String = path短縮化(対象フォルダpath)
            If Not Ht.ContainsKey(key) Then
                Ht.Add(key, value)
                ランチリンクファイルの作成(ランチリンクファイルpath, value)
            Else
                Ht.Item(key) = value '上書き
            End If
            Me.Save()
        End Sub

        ''' <summary>
        ''' The value is carried from the old key to the new one so that a renamed or moved launch
        ''' link keeps its target. An absent old key does nothing and saves nothing.
        ''' </summary>
        Public Sub 変更key(ByVal oldFilePath As String, ByVal newFilePath As String)
            Dim key As String = path短縮化(oldFilePath)
            Dim newKey As String = path短縮化(newFilePath)
            If Ht.ContainsKey(key) Then
                Dim value As String = Ht(key)
                Ht.Remove(key)
                Ht.Add(newKey, value)
                Me.Save()
            End If
        End Sub

        ''' <summary>
        ''' Rekeys every entry for which is配下(key, entry key) holds, keeping the rest of its path.
        ''' Matches are collected into Ht2 first because a Hashtable cannot be changed while For
        ''' Each is enumerating it.
        ''' </summary>
        Public Sub 変更keys(ByVal oldFolderPath As String, ByVal newFolderPath As String)
            Dim key As String = path短縮化(oldFolderPath)
            Dim newKey As String = path短縮化(newFolderPath)
            Dim Ht2 As New Hashtable
            Dim ht2Data, Data As DictionaryEntry
            For Each Data In Ht
                If is配下(key, Data.Key) Then
                    Ht2.Add(Data.Key, Data.Value)
                End If
            Next
            For Each ht2Data In Ht2
                ' Mid is 1-based, so Len(key) + 1 starts right after the old prefix. For example,
                ' with key "L\A" (3 characters), the entry "L\A\x" gives "\x", and with newKey
                ' "L\B" it becomes "L\B\x".
                Dim lastStr As String = Mid(ht2Data.Key, Len(key) + 1)
                Dim rplKey As String = newKey & lastStr
                Ht.Remove(ht2Data.Key)
                Ht.Add(rplKey, ht2Data.Value)
            Next
        End Sub

    End Class


    ''' <summary>
    ''' ランチボタン実行 sets this for the duration of a launch, and drops onto buttons are ignored while it
    ''' is True.
    ''' </summary>
    Dim 起動処理中 As Boolean

    ''' <summary>
    ''' Timer1 runs from a button's MouseDown until its first Tick or the MouseUp. A drop arriving
    ''' in that window, such as one from a drag just started on a button, is ignored.
    ''' </summary>
    Private Sub menuButtons_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        If Timer1.Enabled Then Exit Sub
        If 起動処理中 Then Exit Sub
        Dim ix As Integer = CInt(Val(CType(sender, Button).Name))
        Dim FirstStr As String = Mid(KeyNames, ix + 1, 1)
        ' These four key characters are replaced by their full-width forms through StrConv Wide
        ' before they are used as a file-name prefix.
        If InStr(";,./", FirstStr) > 0 Then
            FirstStr = StrConv(FirstStr, VbStrConv.Wide)
        End If

        Dim 追加path, ext As String
        Try
            追加path = DragDropGetPath(e)
            ext = Path.GetExtension(追加path).ToLower
        Catch ex As Exception
            BeepMsg(ex.Message, "")
            Exit Sub
        End Try


        ' By default the drop lands in the current launch folder, prefixed with the key character
        ' of the button it was dropped on.
        Dim folPath As String = ランチフォルダ
        ' On a folder button, an image becomes the folder's icon. Anything else goes into that
        ' folder, with a prefix that the free-key search chooses, preferring the dropped name's
        ' own first character.
        If isDir(ix) Then
            If 画像拡張子です(ext) Then
                フォルダ画像作成(追加path, FilePaths(ix))
                setMenuButton(ix)
                Exit Sub
            Else
                folPath = FilePaths(ix)


                Dim FileName2 As String = Path.GetFileName(追加path)
                Dim FirstChar2 As String = FileName2.Substring(0, 1)
                FirstStr = フォルダ内の空きを検索(folPath, FirstChar2)
            End If

        ElseIf is内部リンク(ix) Then
            ' On an internal-link button, the drop goes into the link's target folder, with a
            ' prefix picked the same way.
            Dim linkPath As String = FilePaths(ix)
            folPath = リンク管理.getリンク先(linkPath)

            Dim FileName2 As String = Path.GetFileName(追加path)
            Dim FirstChar2 As String = FileName2.Substring(0, 1)
            FirstStr = フォルダ内の空きを検索(folPath, FirstChar2)
        End If

        ' URL drops ignore 追加path and are written as a .url file by DragDropSubURL.
        If e.Data.GetDataPresent("UniformResourceLocator") Then
            DragDropSubURL(folPath, FirstStr, e)
        Else
            Dim FileName As String = Path.GetFileName(追加path)
            Dim newFileName As String
            ' "x Notes.txt" already has a one-character prefix, so it becomes FirstStr & "
            ' Notes.txt". A one-character name "x" becomes just FirstStr. "Notes.txt" becomes
            ' FirstStr & " Notes.txt".
            If Mid(FileName, 2, 1) = " " Then
                newFileName = FirstStr & " " & Mid(FileName, 3)
            Else
                If Len(FileName) = 1 Then
                    newFileName = FirstStr
                Else
                    newFileName = FirstStr & " " & FileName
                End If
            End If

            ' e.Effect, set during DragEnter, decides whether DragDropSub copies, moves or links.
            DragDropSub(追加path, Path.Combine(folPath, newFileName), e.Effect)
        End If


    End Sub

    Private Function is内部リンク(ByVal ix As Integer) As Boolean
        Dim filepath As String = FilePaths(ix)
        Return isLaunchLnkFile(filepath)
    End Function

    ''' <summary>
    ''' An empty source or a None effect does nothing. Any error is reported with both paths and is
    ''' not rethrown.
    ''' </summary>
    Private Sub DragDropSub(ByVal getpath As String, ByVal 新ファイルパス As String, ByVal effect As DragDropEffects)
        If getpath = "" Then Exit Sub
        If effect = DragDropEffects.None Then Exit Sub
        Try
            ' GetAttributes throws for a source that no longer exists, and the Catch below reports
            ' it.
            Dim attr As FileAttributes = File.GetAttributes(getpath)
            Dim isDirectory As Boolean = (attr And FileAttributes.Directory) = FileAttributes.Directory
            Select Case effect
                Case DragDropEffects.Copy
                    If isDirectory Then
                        ' Overwrite is not allowed, so an existing target throws and is reported
                        ' instead of being replaced.
                        My.Computer.FileSystem.CopyDirectory(getpath, 新ファイルパス)
                    Else
                        My.Computer.FileSystem.CopyFile(getpath, 新ファイルパス)
                    End If
                    Exit Select
                Case DragDropEffects.Move
                    If isDirectory Then
                        ' Link keys under the old folder are moved to the new one, and the history
                        ' is cleared because it may hold paths that no longer exist.
                        My.Computer.FileSystem.MoveDirectory(getpath, 新ファイルパス)
                        リンク管理.フォルダ変更時(getpath, 新ファイルパス)
                        履歴.clear()
                    Else
                        File.Move(getpath, 新ファイルパス)
                        ' The link table is keyed by path, so a moved launch link's entry is
                        ' rekeyed to its new location.
                        If isLaunchLnkFile(getpath) Then
                            リンク管理.変更key(getpath, 新ファイルパス)
                        End If
                    End If
                    Exit Select
                ' For a link, the target's extension becomes .lnk. For example, "C:\L\a Tool.exe"
                ' gives the shortcut "C:\L\a Tool.lnk".
                Case DragDropEffects.Link
                    新ファイルパス = Path.Combine(Path.GetDirectoryName(新ファイルパス), Path.GetFileNameWithoutExtension(新ファイルパス) & ".lnk")
                    ショートカットファイルの作成(新ファイルパス, "", getpath)
                    Exit Select
            End Select
        Catch ex As Exception
            BeepMsg(ex.Message & vbCrLf & getpath & vbCrLf & 新ファイルパス, "DragDropSub Err")
        End Try
    End Sub


    ''' <summary>
    ''' Writes a .url shortcut named 新頭文字 &amp; " " &amp; display name into 作成フォルダ. The display name
    ''' comes either from the dropped text or from the shell's FileGroupDescriptor.
    ''' </summary>
    Public Sub DragDropSubURL(ByVal 作成フォルダ As String, ByVal 新頭文字 As String, ByVal e As System.Windows.Forms.DragEventArgs)
        Dim dat As String = e.Data.GetData(DataFormats.Text).ToString

        Dim 移し先ファイル名 As String
        Dim URL As String
        Dim DispName As String = Nothing

        If dat.IndexOf("\"c) > -1 Then
            Dim parts() As String = dat.Split("\"c)
            URL = parts(0)
            DispName = parts(1)
        Else
            ' Offset 76 is where the first descriptor's ANSI file name starts in the shell's
            ' FILEGROUPDESCRIPTOR layout: a 4-byte item count followed by 72 bytes of descriptor
            ' fields.
            Dim stream As IO.MemoryStream = CType(e.Data.GetData("FileGroupDescriptor"), IO.MemoryStream)
            stream.Seek(76, IO.SeekOrigin.Begin)
            Dim nameLength As Integer = 0
            ' This counts bytes up to the terminating zero. ReadByte returns -1 at the end of the
            ' stream, which also ends the loop.
            While stream.ReadByte > 0
                nameLength += 1
            End While
            Dim bs As Byte() = New Byte(nameLength - 1) {}
            ' The stream is rewound to the name start, so that exactly the counted bytes are read
            ' without the terminator.
            stream.Seek(76, IO.SeekOrigin.Begin)
            stream.Read(bs, 0, nameLength)
            stream.Close()
            ' The ANSI name bytes are decoded as Shift_JIS.
            DispName = System.Text.Encoding.GetEncoding("Shift_JIS").GetString(bs)
            ' The ".url" suffix is stripped so that it is not doubled, so "Site.url" gives "x
            ' Site.url".
            If DispName.ToLower.EndsWith(".url") Then
                DispName = DispName.Substring(0, DispName.Length - 4)
            End If
            URL = dat
        End If

        移し先ファイル名 = Path.Combine(作成フォルダ, 新頭文字 & " " & DispName & ".url")
        URLショートカットの作成(移し先ファイル名, URL)
    End Sub


    Private Sub フォルダ画像作成(ByVal 元画像ファイルパス As String, ByVal 保存フォルダ As String)
        Dim obj As New Class画像作成
        With obj
            .元画像ファイルパス = 元画像ファイルパス
            .保存フォルダ = 保存フォルダ
            .縮小枠 = 32
            .画像種別 = "png"
            .画像作成("@icon")
        End With
    End Sub

    Private Sub 飾り画像作成(ByVal 画像パス As String)
        Dim obj As New Class画像作成
        With obj
            .元画像ファイルパス = 画像パス
            .保存フォルダ = ランチフォルダ
            .縮小枠 = PictureBox1.Height
            .縮小枠型 = "縦幅指定"
            .画像種別 = "jpg"
            .画像作成("@icon")
        End With
    End Sub

    ''' <summary>
    ''' Only the first path of a multi-file drop is used. Failing that, plain text is returned, and
    ''' otherwise "", including when reading the data throws.
    ''' </summary>
    Private Function DragDropGetPath(ByVal e As System.Windows.Forms.DragEventArgs) As String
        Try
            If e.Data.GetDataPresent(DataFormats.FileDrop) Then
                Dim FilePath() As String = e.Data.GetData(DataFormats.FileDrop, False)
                If FilePath.Length > 0 Then
                    Return FilePath(0)
                End If
            End If
            If e.Data.GetDataPresent(DataFormats.Text, True) Then
                Dim str As String = e.Data.GetData(DataFormats.Text, False)
                Return str
            End If
        Catch ex As Exception

        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Returns a KeyNames character that no file or subfolder in folPath starts with, preferring
    ''' 第一候補. It returns "" when every key is taken.
    ''' </summary>
    Private Function フォルダ内の空きを検索(ByVal folPath As String, ByVal 第一候補 As String) As String
        Dim files() As String
        Dim ix As Integer
        ' There is one flag per key index, from 0 to IxMax, and all start as free.
        Dim use(IxMax) As Boolean
        For cnt As Integer = 0 To IxMax
            use(cnt) = False
        Next

        ' Pass 1 marks files and pass 2 marks subfolders, so both kinds of entry reserve their
        ' first character.
        For att As Integer = 1 To 2
            If att = 1 Then
                files = Directory.GetFiles(folPath)
            Else
                files = Directory.GetDirectories(folPath)
            End If
            For Each f As String In files
                ' A name that is only an extension, such as ".hidden", has no first character.
                Dim FirstStr As String = Strings.Left(Path.GetFileNameWithoutExtension(f), 1)
                If FirstStr = "" Then Continue For
                ' The match is case-sensitive, so "a" and "A" are different keys.
                ix = KeyNames.IndexOf(FirstStr)
                If ix >= 0 Then
                    use(ix) = True
                End If
            Next
        Next
        ' For example, with KeyNames "ABC" and entries "A x" and "B y", a candidate of "A" is
        ' taken, and the loop below returns "C".
        ix = KeyNames.IndexOf(第一候補)
        If ix >= 0 Then
            If Not use(ix) Then
                Return 第一候補
            End If
        End If

        For cnt As Integer = 0 To IxMax
            If Not use(cnt) Then
                Return KeyNames.Substring(cnt, 1)
            End If
        Next
        Return ""
    End Function

    Private Sub ListBoxファイル_MouseEnter(sender As Object, e As EventArgs) Handles ListBoxファイル.MouseEnter
    End Sub

    Private Sub ListBoxファイル_MouseHover(sender As Object, e As EventArgs) Handles ListBoxファイル.MouseHover

    End Sub


    Private listboxIXsave As Integer
    Private ListBoxSelectPath As String
    ''' <summary>
    ''' While the left button is held, leaving the list box drags the item recorded at MouseDown
    ''' once. Clearing ListBoxSelectPath stops it from repeating. Inside the box, the selection
    ''' stays at the recorded index, so sweeping across items does not change it.
    ''' </summary>
    Private Sub ListBoxファイル_MouseMove(sender As Object, e As MouseEventArgs) Handles ListBoxファイル.MouseMove
        If (e.Button And MouseButtons.Left) <> MouseButtons.Left Then Return
        Dim ListBoxArea As New Rectangle
        ' Mouse coordinates are relative to the list box, so its bounds start at 0,0.
        ListBoxArea.Location = New Point(0, 0)
        ListBoxArea.Size = ListBoxファイル.Size
        If Not (ListBoxArea.Contains(e.Location)) Then
            If Not (ListBoxSelectPath = "") Then
                FileNameDrop(ListBoxSelectPath)
                ListBoxSelectPath = ""
                listboxIXsave = -1
            End If
        Else
            If ListBoxファイル.Items.Count > 0 Then
                ListBoxファイル.SelectedIndex = listboxIXsave
            End If
        End If
    End Sub

    Private Sub ListBoxファイル_MouseDown(sender As Object, e As MouseEventArgs) Handles ListBoxファイル.MouseDown
        If (e.Button And MouseButtons.Left) <> MouseButtons.Left Then Return
        If ListBoxファイル.SelectedIndex < 0 Then Return
        ' Entries are names inside the launch folder, so the full path is rebuilt from ランチフォルダ.
        ListBoxSelectPath = Path.Combine(ランチフォルダ, CType(ListBoxファイル.SelectedItem, String))
        listboxIXsave = ListBoxファイル.SelectedIndex
    End Sub

    Private Sub ListBoxファイル_MouseUp(sender As Object, e As MouseEventArgs) Handles ListBoxファイル.MouseUp
        ' Releasing the button cancels the pending drag.
        ListBoxSelectPath = ""
    End Sub

    Private Sub ListBoxファイル_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListBoxファイル.MouseDoubleClick
        Dim 選択PathFile As String = Path.Combine(ランチフォルダ, ListBoxファイル.Text)
        実行(選択PathFile)
    End Sub


    ''' <summary>
    ''' Image files are accepted as Copy so they can become the decoration image. Other data follow
    ''' DragEnterSub's rules.
    ''' </summary>
    Private Sub ListBoxファイル_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles ListBoxファイル.DragEnter
        Dim newpath As String = DragDropGetPath(e)
        If 画像拡張子です(IO.Path.GetExtension(newpath)) Then
            e.Effect = DragDropEffects.Copy
        Else
            DragEnterSub(sender, e)
        End If
    End Sub

    Private Sub ListBoxファイル_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles ListBoxファイル.DragDrop
        ファイルDragDrop(sender, e)
    End Sub
    ''' <summary>
    ''' A drop onto the list box goes into the launch folder without a key prefix. An image becomes
    ''' the decoration image instead.
    ''' </summary>
    Private Sub ファイルDragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs)
        Dim 追加path As String = DragDropGetPath(e)
        Dim newFileName As String = Path.GetFileName(追加path)

        If 画像拡張子です(IO.Path.GetExtension(追加path)) Then
            飾り画像作成(追加path)
            画像表示()
            Exit Sub
        End If

        ' "a Notes.txt" loses its prefix and becomes "Notes.txt". A one-character name such as "a"
        ' or "a.txt" becomes "@" or "@.txt".
        Dim 二文字目 As String = Mid(newFileName, 2, 1)
        If 二文字目 = " " Then '1文字目は消す
            newFileName = Mid(newFileName, 3)
        ElseIf 二文字目 = "" OrElse 二文字目 = "." Then '単独の呪文文字名のファイル
            newFileName = "@" & Path.GetExtension(newFileName) '拡張子だけが残る
        End If

        Dim newFilePath As String = Path.Combine(ランチフォルダ, newFileName)
        DragDropSub(追加path, newFilePath, e.Effect)
    End Sub

    Private Sub ListBoxファイル_MouseLeave(sender As Object, e As EventArgs) Handles ListBoxファイル.MouseLeave
        画像前面化()
    End Sub

    ''' <summary>
    ''' Only images are taken by the picture box. Otherwise the list box is raised so it can receive
    ''' the drag as the drag continues.
    ''' </summary>
    Private Sub PictureBox1_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles PictureBox1.DragEnter
        Dim newpath As String = DragDropGetPath(e)
        If 画像拡張子です(IO.Path.GetExtension(newpath)) Then
            e.Effect = DragDropEffects.Copy
        Else
            ListBoxファイル.BringToFront()
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub PictureBox1_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles PictureBox1.DragDrop
        ' Acts only when DragEnter accepted the data as an image.
        If e.Effect = DragDropEffects.Copy Then
            Dim 追加path As String = DragDropGetPath(e)
            飾り画像作成(追加path)
            画像表示()
        End If
    End Sub

    Private Sub PictureBox1_MouseEnter(sender As Object, e As EventArgs) Handles PictureBox1.MouseEnter
        ListBoxファイル.BringToFront()
    End Sub

    ''' <summary>
    ''' Holds earlier launch folders for フォルダ戻る. A folder is pushed before each switch, and the
    ''' history is cleared when a move or rename may leave old paths invalid.
    ''' </summary>
    Private 履歴 As New フォルダ履歴


    ''' <summary>
    ''' The paste mode is read once for the whole list. Each item's error is appended to msg, and
    ''' all of them are shown together at the end.
    ''' </summary>
    Private Sub 貼り付け()
        Dim msg As String = ""
        If Clipboard.ContainsFileDropList Then
            ' A mode of "" matches no case in 貼り付け1, so nothing is pasted.
            Dim ct As String = クリップタイプ()
            Dim sc As System.Collections.Specialized.StringCollection
            sc = Clipboard.GetFileDropList()
            For i As Integer = 0 To sc.Count - 1
                Dim Fpath As String = sc(i)
                貼り付け1(i, Fpath, ct, msg)
            Next
        End If
        If Not (msg = "") Then
            BeepMsg(msg, "")
        End If
    End Sub

    ''' <summary>
    ''' Only the first pasted item takes the selected frame's key as a prefix, and only when that
    ''' frame is empty. For example, "b Tool.exe" into empty frame "C" gives "C Tool.exe", and later
    ''' items keep just "Tool.exe".
    ''' </summary>
    Private Sub 貼り付け1(ByVal i As Integer, ByVal path As String, ByVal 形式 As String, ByRef msg As String)
        Dim 種別 As String = ""

        ' A path that no longer exists leaves 種別 as "", and the item is skipped silently.
        If System.IO.File.Exists(path) Then
            種別 = "file"
        ElseIf System.IO.Directory.Exists(path) Then
            種別 = "dir"
        End If

        Dim FileName As String = IO.Path.GetFileName(path)
        If Mid(FileName, 2, 1) = " " Then
            FileName = Mid(FileName, 3)
        End If
        If i = 0 Then
            If FilePaths(選択ix) = "" Then
                Dim FirstStr As String = Mid(KeyNames, 選択ix + 1, 1)
                FileName = FirstStr & " " & FileName
            End If
        End If
        Dim 送り先path As String = IO.Path.Combine(ランチフォルダ, FileName)
        Try
            Select Case 種別
                Case "file"
                    Select Case 形式
                        Case "COPY"
                            ' Overwrite is False, so an existing target throws, and the error is
                            ' collected into msg.
                            My.Computer.FileSystem.CopyFile(path, 送り先path, False)
                            If isLaunchLnkFile(path) Then
                                リンク管理.複写(path, 送り先path)
                            End If
                        Case "MOVE"
                            My.Computer.FileSystem.MoveFile(path, 送り先path, False)
                            If isLaunchLnkFile(path) Then
                                リンク管理.変更key(path, 送り先path)
                            End If
                    End Select
                Case "dir"
                    Select Case 形式
                        ' Copying a folder asks the user whether to copy it or to make a link to
                        ' it.
                        Case "COPY"
                            フォルダCopy(path, 送り先path)

                        Case "MOVE"
                            My.Computer.FileSystem.MoveDirectory(path, 送り先path, False)
                            リンク管理.フォルダ変更時(path, 送り先path)
                        Case Else

                    End Select
                Case Else

            End Select
        Catch ex As Exception
            msg &= ex.Message & vbCrLf
        End Try
    End Sub

    ''' <summary>
    ''' フォルダをコピーして貼り付ける場合、その貼り付け先に内部リンクを設けるかどうか
    ''' コピー貼り付け完了後、問い合わせる
    ''' </summary>
    Private Sub フォルダCopy(ByVal path As String, ByVal destfile As String)
        Dim frm As New Formペースト種別指定
        Dim msg As String
        Dim 表示フォルダ名 As String = path
        ' Folders under the launch folder are shown by their path relative to it.
        If is配下(ランチフォルダ, path) Then
            表示フォルダ名 = Mid(path, Len(ランチフォルダ) + 1)
        End If
        frm.Label1.Text = 表示フォルダ名
        frm.ShowDialog()
        msg = frm.指令
        frm.Dispose()
        Select Case msg
            Case "コピー"
                My.Computer.FileSystem.CopyDirectory(path, destfile, False)

            Case "リンク作成"
                フォルダリンク作成(path, destfile)
            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' A source inside the launch area gets a launch link registered in リンク管理. Any other source
    ''' gets a shell .lnk shortcut, for example "C:\L\a Docs" gives "C:\L\a Docs.lnk".
    ''' </summary>
    Private Sub フォルダリンク作成(ByVal CopyedPath As String, ByVal destfile As String)
        Dim FilePath As String
        If isランチ内(CopyedPath) Then
            FilePath = Pathの拡張子変更(destfile, C_launchLnk)
            リンク管理.登録(FilePath, CopyedPath)
        Else
            FilePath = Pathの拡張子変更(destfile, ".lnk")
            ショートカットファイルの作成(FilePath, "", CopyedPath)
        End If

    End Sub
    ''' <summary>
    ''' Only the last extension is replaced, so "a v1.2" with ".lnk" gives "a v1.lnk".
    ''' </summary>
    Private Function Pathの拡張子変更(ByVal path As String, ByVal 交換拡張子 As String) As String
        Return IO.Path.Combine(IO.Path.GetDirectoryName(path), IO.Path.GetFileNameWithoutExtension(path) & 交換拡張子)
    End Function

    ''' <summary>
    ''' Only the first byte of the 4-byte little-endian value is examined. 2 (Move) gives "MOVE", 5
    ''' (Copy Or Link) gives "COPY", and any other value gives "".
    ''' </summary>
    Private Function クリップタイプ() As String
        Dim data() As Byte = New Byte(3) {}
        Dim obj As Object = My.Computer.Clipboard.GetData("Preferred DropEffect")
        ' A program that copies files without saying how to paste them means a copy.
        If obj Is Nothing Then Return "COPY"
        ' obj is bound late, and the stream is rewound before it is read.
        obj.Position = 0    '同じプロセス内では書き込んだ位置のままの stream が返る
        obj.Read(data, 0, data.Length)
        Select Case data(0)
            Case DragDropEffects.Move
                Return "MOVE"
            Case DragDropEffects.Copy Or DragDropEffects.Link
                Return "COPY"
            Case Else
                Return ""
        End Select
    End Function


    Private Sub 切り取り()
        クリップ実行("MOVE")
    End Sub

    Private Sub コピー()
        クリップ実行("COPY")
    End Sub

    ''' <summary>
    ''' The target is the focused list box entry or else the selected button's file. An empty frame
    ''' does nothing.
    ''' </summary>
    Private Sub クリップ実行(ByVal 趣旨 As String)
        Dim FilePath As String = ""
        If ListBoxファイル.Focused Then
            FilePath = Path.Combine(ランチフォルダ, ListBoxファイル.Text)
        Else
            FilePath = FilePaths(選択ix)
        End If
        If FilePath = "" Then Exit Sub
        Dim files(0) As String
        files(0) = FilePath
        SetFileクリップ(趣旨, files)
        ' The title then shows, for example, " \ Tool.exe  (コピーしました)".
        Dim Msg As String = " \ " & Path.GetFileName(FilePath) & " "
        Select Case 趣旨
            Case "COPY"
                Msg &= " (コピーしました)"
            Case "MOVE"
                Msg &= " (切り取りました)"
        End Select
        タイトル表示(Msg)
    End Sub

    ''' <summary>
    ''' Builds the same 4-byte Preferred DropEffect value that クリップタイプ reads back. An unknown effect
    ''' leaves it as 0.
    ''' </summary>
    Private Sub SetFileクリップ(ByVal effect As String, ByVal sfiles() As String)
        Dim data() As Byte = New Byte(3) {}
        Select Case effect
            Case "MOVE"
                data(0) = DragDropEffects.Move
            Case "COPY"
                data(0) = DragDropEffects.Copy Or DragDropEffects.Link
        End Select
        data(1) = 0
        data(2) = 0
        data(3) = 0

        Dim stream As Stream = New MemoryStream(4)
        stream.Write(data, 0, data.Length)
        Dim _data As New DataObject
        _data.SetData("FileDrop", True, sfiles)
        _data.SetData("Preferred DropEffect", stream)

        Clipboard.Clear()
        ' Passing True keeps the data on the clipboard after this program exits.
        Clipboard.SetDataObject(_data, True)
    End Sub


    Private Sub ListBoxファイル_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBoxファイル.SelectedIndexChanged

    End Sub

    Private Sub CコピーToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles コピーToolStripMenuItem.Click
        コピー()
    End Sub

    Private Sub X切り取りToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 切り取りToolStripMenuItem.Click
        切り取り()
    End Sub

    Private Sub V貼り付けToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 貼り付けToolStripMenuItem.Click
        貼り付け()
    End Sub

    Private Sub ToolStripMenuItem_飾り画像登録_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_飾り画像登録.Click
        飾り画像登録()
    End Sub

    ''' <summary>
    ''' Starts in the last folder used, or in My Pictures when that setting is empty or no longer
    ''' exists. The chosen folder is remembered for next time.
    ''' </summary>
    Private Sub 飾り画像登録()
        Dim 初期ディレクトリ As String = My.Settings.InitialDirectory飾り
        ' Or evaluates both sides, and Directory.Exists("") is False, so an empty setting still
        ' falls back.
        If 初期ディレクトリ = "" Or Not Directory.Exists(初期ディレクトリ) Then
            初期ディレクトリ = Environment.GetFolderPath(Environment.SpecialFolder.MyPictures)
        End If
        With OpenFileDialog1
            .Filter = "Image Files (*.jpg,*.gif,*.png,*.bmp)|*.jpg;*.gif;*.png;*.bmp"
            .InitialDirectory = 初期ディレクトリ
            If .ShowDialog = DialogResult.OK Then
                Dim 元画像path As String = .FileName
                My.Settings.InitialDirectory飾り = Path.GetDirectoryName(元画像path)
                飾り画像作成(元画像path)
                画像表示()
            End If
        End With
    End Sub

    Private Sub 飾り画像削除()
        '飾り画像を削除する
        Dim ImgPath As String = Path.Combine(ランチフォルダ, "@icon.jpg")
        ファイル削除(ImgPath)
        画像表示()
    End Sub

    ''' <summary>
    ''' A missing file is ignored. A failed delete beeps with the error.
    ''' </summary>
    Private Sub ファイル削除(ByVal filePath As String)
        If Not File.Exists(filePath) Then Exit Sub
        Try
            File.Delete(filePath)
        Catch ex As Exception
            BeepMsg(ex.Message, "")
        End Try
    End Sub


    Private Sub ToolStripMenuItem_飾り画像削除_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_飾り画像削除.Click
        飾り画像削除()
    End Sub


    ''' <summary>
    ''' Only folder buttons can take an icon. The dialog opens in the "png" folder beside the
    ''' program.
    ''' </summary>
    Private Sub ToolStripMenuItemフォルダアイコンの変更_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemフォルダアイコンの変更.Click
        If Not isDir(選択ix) Then Exit Sub
        Dim 初期ディレクトリ As String
        初期ディレクトリ = Path.Combine(My.Application.Info.DirectoryPath, "png")

        With OpenFileDialog1
            .Filter = "Image Files (*.gif,*.png)|*.gif;*.png"
            .InitialDirectory = 初期ディレクトリ
            If .ShowDialog = DialogResult.OK Then
                Dim 元画像path As String = .FileName
                フォルダ画像作成(元画像path, FilePaths(選択ix))
                ランチフォルダ読込表示()
            End If
        End With

    End Sub

    Private Sub ToolStripMenuItemフォルダアイコンの通常化_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemフォルダアイコンの通常化.Click
        ' Deletes the @icon.png that フォルダ画像作成 wrote into the folder, then reloads the view.
        Dim ImagePath As String = Path.Combine(FilePaths(選択ix), "@icon.png")
        ファイル削除(ImagePath)
        ランチフォルダ読込表示()

    End Sub

    ''' <summary>
    ''' Both icon items are enabled only when the selected entry is a folder.
    ''' </summary>
    Private Sub 飾り画像_ToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles 飾り画像_ToolStripMenuItem.DropDownOpening
        Dim isEnabled As Boolean = isDir(選択ix)
        ToolStripMenuItemフォルダアイコンの変更.Enabled = isEnabled
        ToolStripMenuItemフォルダアイコンの通常化.Enabled = isEnabled
    End Sub

    Private Sub フォルダ開示ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles フォルダ開示ToolStripMenuItem.Click

    End Sub
End Class
