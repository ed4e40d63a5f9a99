' Loads the current launch folder into a grid of key-bound menu buttons and a list box of the
' leftover entries, sizes the window around them and turns key presses into launcher actions.
' ランチフォルダ読込表示 drives the load: it clears every slot, binds folders, then files, to slots, and
' passes the remaining entries to the list box before sizing the window. The slot arrays are
' indexed by a key's 0-based position in KeyNames, and the folder and file passes blank each entry
' they bind or hide, so the list box gets only what is left. Form1_KeyDown maps a key character
' back to the same index to run a button.
Imports System.Runtime.InteropServices

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public ランチフォルダ As String

    ''' <summary>
    ''' menuButtons, FilePaths, isDir and ABCiconImages16 run in parallel from 0 to IxMax; a slot
    ''' whose FilePaths entry is empty has nothing bound to it.
    ''' </summary>
    Private menuButtons() As Button
    Private IxMax As Integer
    ''' <summary>
    ''' Buttons per row; 上をSelect and 下をSelect step 選択ix by this amount so Up and Down move a whole
    ''' row.
    ''' </summary>
    Private 列数 As Integer
    Private KeyNames As String

    Private FilePaths() As String
    Private isDir() As Boolean
    Private ABCiconImages16() As Image
    Private 基本フォルダアイコン As Image

    Private 選択ix As Integer    'key操作時に上下に選択選択するため現在値を保持
    Private ボタン領域size As Size

    ''' <summary>
    ''' Pointed at the folder being shown, and enabled only after that folder has been read without
    ''' error.
    ''' </summary>
    Private Watcher As IO.FileSystemWatcher

    Private 飾り画像がある As Boolean

    Private リンク管理 As New 内部リンク管理

    Private ShiftDown As Boolean    '単独ShiftUpでのみフォルダメニュー表示させたい

    Private タイトル等の差分サイズ As Size
    Private 行数 As Integer
    Private ボタンSize As Size

    Private Const ホットキーのID As Integer = 1
    Private ホットキー有り As Boolean
    Private hWnd As IntPtr          'アクティブ化の前に前面だったウィンドウ
    Private processId As Integer

    Private マウスを押さえた所のix As Integer
    Private Drop済 As Boolean

    Public FM_設定_ボタン表現 As Form設定_ボタン表現
    Public FM_設定_ボタン表現_isOpen As Boolean

    ''' <summary>
    ''' Loads one PNG per key from the iconType subfolder of GetDefPath, named after the key's
    ''' character. iconImages must already hold IxMax + 1 entries. Positions beyond the length of
    ''' KeyNames yield an empty character and are skipped. The first file that fails to load ends
    ''' the loop, so later keys keep no image, and the beep message names the path that failed.
    ''' </summary>
    Private Sub ABCアイコン読込(ByVal iconType As String, ByRef iconImages() As Image)
        Dim fn As String = ""
        Dim path As String = ""

        Try
            For ix As Integer = 0 To IxMax      '1①～ の順序だと隣の数字キーと近すぎてキンチョーするかな !!???!!
                fn = Mid(KeyNames, ix + 1, 1)
                If fn <> "" Then
                    ' These four characters are looked up under their full-width form, e.g. the
                    ' comma key reads the full-width comma's PNG.
                    If InStr(";,./", fn) > 0 Then fn = StrConv(fn, VbStrConv.Wide)
                    path = IO.Path.Combine(Module1.GetDefPath(), iconType, fn & ".png")
                    iconImages(ix) = New Bitmap(path)
                End If
            Next
        Catch ex As Exception
            Module1.BeepMsg(path, "ABCアイコン画像ファイル読込失敗")
        End Try
    End Sub

    ''' <summary>
    ''' Uses the saved LunchBoxPath only when it is non-empty and exists; otherwise falls back to
    ''' 標準基本フォルダ and creates that folder if needed. Both 基本フォルダ and ランチフォルダ end at the same root, so
    ''' the launcher starts at home.
    ''' </summary>
    Private Sub ランチフォルダ存在確認()
        基本フォルダ = My.Settings.LunchBoxPath
        If 基本フォルダ = "" OrElse (IO.Directory.Exists(基本フォルダ) = False) Then
            基本フォルダ = 標準基本フォルダ()
            If IO.Directory.Exists(基本フォルダ) = False Then
                IO.Directory.CreateDirectory(基本フォルダ)
            End If
        End If
        ランチフォルダ = 基本フォルダ
    End Sub

    Private Sub NotifyIcon1_Click(sender As Object, e As EventArgs) Handles NotifyIcon1.Click
        Me.WindowState = FormWindowState.Normal
        Me.Visible = True
        Me.Activate()
    End Sub


    Public Sub ランチフォルダ読込表示()
        Dim folders() As String
        Dim files() As String

        タイトル表示("")

        Try
            ' Folders are bound before files so a folder wins a key over a file, and the list box
            ' is filled last because it relies on the entries the two passes blanked. If reading
            ' fails, the message goes to the title and the watcher keeps its previous path.
            folders = IO.Directory.GetDirectories(ランチフォルダ)
            files = IO.Directory.GetFiles(ランチフォルダ)

            読込表示_クリア()
            読込表示_folder(folders)
            読込表示_file(files)
            読込表示_listbox(folders, files)

            画像表示()

            Watcher.Path = ランチフォルダ
            Watcher.EnableRaisingEvents = True

        Catch ex As Exception
            BeepTitle(ex.Message)
        End Try
    End Sub

    Private Sub 読込表示_クリア()
        ' An empty slot gets its foreground set to the background colour, with no text or image.
        For ix As Integer = 0 To IxMax
            FilePaths(ix) = ""
            isDir(ix) = False
            With menuButtons(ix)
                .Text = ""
                .BackColor = ボタン情報.backColor0
                .ForeColor = ボタン情報.backColor0
                .FlatAppearance.BorderColor = ボタン情報.枠色0
                .Image = Nothing
            End With
        Next
    End Sub

    ''' <summary>
    ''' Binds a folder to a key when its name is one character or its second character is a space,
    ''' e.g. "A Tools" binds to the position of A while "Abc" stays unbound. Hidden or system
    ''' folders and bound folders are set to "" in the caller's array, so neither reaches the list
    ''' box.
    ''' </summary>
    Private Sub 読込表示_folder(folders() As String)
        Dim attr As System.IO.FileAttributes
        Dim path As String
        Dim fName As String     'ファイル名から拡張子を除いた部分 (ファイルに対する用語)
        Dim top As String
        Dim ix As Integer

        For ix = 0 To folders.Length - 1
            path = folders(ix)
            attr = IO.File.GetAttributes(path)
            If (attr And IO.FileAttributes.System) = IO.FileAttributes.System Or
               (attr And IO.FileAttributes.Hidden) = IO.FileAttributes.Hidden Then
                folders(ix) = ""    '照会済として登録を抑止
                Continue For
            End If
            fName = IO.Path.GetFileNameWithoutExtension(path)
            top = Strings.Left(fName, 1)
            If Mid(fName, 2, 1) = " " Or top = fName Then
                ' InStr returns 0 when the character is absent, giving -1 and failing the range
                ' check; the text comparison lets "a" match "A".
                Dim keyIx As Integer = InStr(KeyNames, top.ToUpper, CompareMethod.Text) - 1
                If 0 <= keyIx And keyIx < FilePaths.Length Then
                    FilePaths(keyIx) = path
                    isDir(keyIx) = True     'folder対象
                    setMenuButton(keyIx)
                    folders(ix) = ""    '照会済として登録を抑止
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Applies the same naming rule to files, but a file takes a slot only while it is still empty,
    ''' so a folder bound to the key keeps it and among files the first in GetFiles order wins.
    ''' Unbound visible files stay in the array for the list box.
    ''' </summary>
    Private Sub 読込表示_file(files() As String)
        Dim path As String
        Dim attr As System.IO.FileAttributes
        Dim ext As String       'ファイル拡張子
        Dim fName As String     'ファイル名から拡張子を除いた部分
        Dim top As String
        Dim ix As Integer

        For ix = 0 To files.Length - 1
            path = files(ix)

            If path <> "" Then
                attr = IO.File.GetAttributes(path)
                If (attr And IO.FileAttributes.System) = IO.FileAttributes.System Or
                   (attr And IO.FileAttributes.Hidden) = IO.FileAttributes.Hidden Then
                    files(ix) = ""  '照会済として登録を抑止
                    Continue For
                End If
                ext = IO.Path.GetExtension(path)
                fName = IO.Path.GetFileNameWithoutExtension(path)
                top = Strings.Left(fName, 1)
                If Mid(fName, 2, 1) = " " Or top = fName Then
                    Dim keyIx As Integer = InStr(KeyNames, top.ToUpper, CompareMethod.Text) - 1
                    If 0 <= keyIx And keyIx < FilePaths.Length Then
                        ' Skips a key already taken by a folder or an earlier file; the file then
                        ' remains for the list box.
                        If FilePaths(keyIx) = "" Then
                            FilePaths(keyIx) = path
                            isDir(keyIx) = False    'ファイル対象
                            setMenuButton(keyIx)
                            files(ix) = ""      '照会済として登録を抑止
                        End If
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' listbox ファイル一覧表示 / 'Sam n'はフォルダ登録のフォルダを非表示
    ''' </summary>
    ''' <param name="folders"></param>
    ''' <param name="files"></param>
    ''' <remarks></remarks>
    Private Sub 読込表示_listbox(folders() As String, files() As String)
        ' Lists unbound visible folders first, then unbound files. @icon and @FolderLinks are
        ' matched without extension, so both @icon.jpg and @icon.png are hidden.
        With ListBoxファイル
            .Items.Clear()
            For Each path In folders
                If path <> "" Then
                    .Items.Add(IO.Path.GetFileName(path))
                End If
            Next
            For Each path In files
                If path <> "" Then
                    Dim fname As String = IO.Path.GetFileNameWithoutExtension(path)
                    If fname = "@icon" OrElse fname = "@FolderLinks" Then
                        Continue For
                    End If
                    .Items.Add(IO.Path.GetFileName(path))
                End If
            Next
        End With

    End Sub

    ''' <summary>
    ''' Folders get their folder icon and colour set 1. A .launchlnk file reads its target through
    ''' リンク管理, shows the target's folder icon with colour set 1 and gets the link overlay. Any other
    ''' file shows its shell-associated icon with colour set 2. The key letter is drawn on the icon
    ''' in every case.
    ''' </summary>
    Private Sub setMenuButton(ix As Integer)
        Dim path As String = FilePaths(ix)
        If path = "" Then Exit Sub
        Dim img As Image
        Dim linkDisp As Boolean = False
        Dim NewLineBySpace As Boolean = ボタン情報.NewLineBySpace
        Dim bName As String = IO.Path.GetFileNameWithoutExtension(path)

        With menuButtons(ix)
            If isDir(ix) Then
                img = getフォルダアイコン(path)
                .ForeColor = ボタン情報.foreColor1
                .BackColor = ボタン情報.backColor1
                .FlatAppearance.BorderColor = ボタン情報.枠色1
            Else
                Dim icn As Icon = Icon.ExtractAssociatedIcon(path)
                img = icn.ToBitmap
                icn.Dispose()
                Dim lp As String
                If IO.Path.GetExtension(path).ToLower = ".launchlnk" Then
                    lp = リンク管理.getリンク先(path)
                    img = getフォルダアイコン(lp)
                    .BackColor = ボタン情報.backColor1
                    .FlatAppearance.BorderColor = ボタン情報.枠色1
                    linkDisp = True
                Else
                    .BackColor = ボタン情報.backColor2
                    .FlatAppearance.BorderColor = ボタン情報.枠色2
                End If
                .ForeColor = ボタン情報.foreColor2
            End If

            アイコン描画付加(img, ix, linkDisp)
            .Image = img
            ' Drops the key character and the following space, e.g. "A Tools" becomes "Tools"; a
            ' one-character name leaves empty text.
            bName = Mid(bName, 3)    'フォルダ登録のフォルダ名は先頭にスペースが入っているため削除する
            .Text = 文字列整形(bName, NewLineBySpace)
        End With
    End Sub

    ''' <summary>
    ''' Draws the key's 16x16 letter image at the lower left (0,16) and, for links, the first
    ''' ImageList1 image at the lower right (16,16). These positions fit the 32x32 icons that
    ''' getフォルダアイコン builds.
    ''' </summary>
    Private Sub アイコン描画付加(ByRef img As Image, ix As Integer, linkDisp As Boolean)
        Dim gra As Graphics = Graphics.FromImage(img)
        gra.DrawImage(ABCiconImages16(ix), 0, 16)
        If linkDisp Then
            gra.DrawImage(ImageList1.Images(0), 16, 16)
        End If
        gra.Dispose()
    End Sub
    Private Sub リンクアイコン描画付加(ByRef img As Image)
        Dim gra As Graphics = Graphics.FromImage(img)
        gra.DrawImage(img, 0, 16)
        gra.Dispose()
    End Sub

    Private Function getフォルダアイコン(DirPath As String) As Bitmap
        Dim img As Bitmap = New Bitmap(32, 32)   'アイコンサイズは ファイルサイズ　32x32 とする
        Dim gra As Graphics = Graphics.FromImage(img)
        Dim img32x32 As Bitmap
        Dim iconPath As String = IO.Path.Combine(DirPath, "@icon.png")
        If DirPath <> "" AndAlso (IO.File.Exists(iconPath) = False) Then
            iconPath = "" 'フォルダを表示する場合、画像が無い時BEEP音発生回避
        End If
        If iconPath <> "" Then
            img32x32 = Module1.画像読み込み(iconPath)
        Else
            img32x32 = New Bitmap(基本フォルダアイコン)
        End If

        ' A 24-pixel-wide source gives (32 - 24) \ 2 = 4, leaving 4 pixels on each side.
        Dim paddingX As Integer = (32 - img32x32.Width) \ 2
        gra.DrawImage(img32x32, paddingX, 0)

        gra.Dispose()
        img32x32.Dispose()
        Return img
    End Function

    ''' <summary>
    ''' window タイトルバー表示 ( 1-branchphis ▶ dir-1 ▶ dir-a )
    ''' </summary>
    ''' <param name="付加"></param>
    Private Sub タイトル表示(付加 As String)
        ' Removes the root path and its separator from ランチフォルダ, strips the "X " prefix from each
        ' remaining level and joins the levels with arrows. With root C:\L and current C:\L\A
        ' Tools\b Sub the title is "Tools ▶ Sub"; at the root it is just 付加.
        Dim pathLen As Integer = Module1.基本フォルダ.Length
        Dim pathL As String = Mid(ランチフォルダ, pathLen + 2)
        Dim sb As New System.Text.StringBuilder
        If pathL <> "" Then
            Dim p() As String = Split(pathL, IO.Path.DirectorySeparatorChar)
            Dim path As String
            For ix As Integer = 0 To p.Length - 1
                path = p(ix)
                If Mid(path, 2, 1) = " " Then
                    path = Mid(path, 3)
                End If
                If ix > 0 Then
                    sb.Append(" ▶ ")
                End If
                sb.Append(path)
            Next
        End If
        Text = sb.ToString & 付加
    End Sub

    ''' <summary>
    ''' The star prefix distinguishes an error from the path shown by タイトル表示.
    ''' </summary>
    Private Sub BeepTitle(msg As String)
        Beep()
        Me.Text = "★" & msg
    End Sub

    Private Sub 画像表示()
        ' @icon.jpg is loaded synchronously so PictureBox1.Image has its size before Window幅設定
        ' reads it.
        Dim path As String = IO.Path.Combine(ランチフォルダ, "@icon.jpg")
        飾り画像がある = IO.File.Exists(path)
        If 飾り画像がある Then
            PictureBox1.Image = Nothing
            PictureBox1.ImageLocation = path
            PictureBox1.Load()
        End If
        Window幅設定()
        画像前面化()
    End Sub
    ''' <summary>
    ''' Listbox, PictureBox1横幅確定後、全体横幅決定
    ''' </summary>
    Private Sub Window幅設定()
        ' Places Panel1 to the right of the button area, one grid gap below the top, and widens
        ' the client area by the panel width plus one gap. With no image and an empty list both
        ' widths stay 0 and the window is just the button area.
        Dim gapX As Integer = ボタン情報.格子幅
        Dim wP As Integer = 0
        Dim W As Integer = 0

        Dim hMax As Integer = ボタン領域size.Height - gapX * 2

        If 飾り画像がある Then
            Try
                Dim img As Image = PictureBox1.Image
                ' Keeps the aspect ratio at the panel height, e.g. hMax 300 with a 400x200 image
                ' gives 600. A missing image throws and is caught, leaving both widths 0.
                wP = hMax * (img.Width / img.Height)
                W = wP + gapX
            Catch ex As Exception    'Smaniでイベント処理中、ファイルを取り除いた時への対応
            End Try
        Else
            If ListBoxファイル.Items.Count > 0 Then
                wP = Listboxの横幅計算()
                W = wP + gapX
            End If
        End If
        Panel1.Location = New Point(ボタン領域size.Width, gapX)
        Panel1.Size = New Size(wP, hMax)
        Me.ClientSize = New Size(ボタン領域size.Width + W, ボタン領域size.Height)
    End Sub

    ''' <summary>
    ''' Asks the shell for the path's icon and returns Nothing when SHGetFileInfo returns zero. The
    ''' caller owns the returned icon.
    ''' </summary>
    Public Function getIcon(path As String) As Icon

        Dim hSuccess As IntPtr
        Dim fInfo As New SHFILEINFO()

        hSuccess = SHGetFileInfo(path, 0, fInfo, Marshal.SizeOf(fInfo), 257)

        If hSuccess.Equals(IntPtr.Zero) Then
            Return Nothing
        End If
        ' The copy owns a handle of its own, so the shell's handle is destroyed here.
        getIcon = CType(System.Drawing.Icon.FromHandle(fInfo.hIcon).Clone(), Icon)
        DestroyIcon(fInfo.hIcon)
    End Function

    ''' <summary>
    ''' Returns the widest measured item plus 20 pixels of margin.
    ''' </summary>
    Private Function Listboxの横幅計算() As Integer
        With ListBoxファイル
            Dim width As Integer
            Dim f As Font = .Font
            For ix As Integer = 0 To .Items.Count - 1
                Dim str As String = .Items(ix) & " "    '文字数が短いと切れることがあるため
                Dim w As Integer = TextRenderer.MeasureText(str, f).Width
                width = Math.Max(w, width)
            Next

            Return width + 20   '右側のみならへこみ位置が心配なので20
        End With
    End Function

    ''' <summary>
    ''' Owner-draws each row: a white fill, a translucent tint when the row is selected, the file's
    ''' 16x16 shell icon, the text shifted 16 pixels right and a sky-blue rule along the bottom. The
    ''' icon is fetched again on every paint. Exceptions are swallowed so one bad row does not stop
    ''' the list from painting.
    ''' </summary>
    Private Sub ListBoxファイル_DrawItem(sender As Object, e As DrawItemEventArgs) Handles ListBoxファイル.DrawItem
        Try

            Dim ix As Integer = e.Index
            ' The control can request drawing with index -1 when the list has no items.
            If ix = -1 Then Exit Sub

            Dim スペース付文字 As String = ListBoxファイル.Items(ix)
            Dim rect As Rectangle
            Dim left As Integer     '画像アイコン位置
            Dim fcolor As Color = Color.Black
            Dim bcolor As Color = Color.FromArgb(255, 255, 255, 255)

            rect = e.Bounds
            left = rect.X
            Dim defX As Integer = rect.X
            Dim defY As Integer = rect.Y
            Dim defW As Integer = rect.Width
            Dim defH As Integer = rect.Height

            Dim bBrush As Brush = New SolidBrush(bcolor)
            ' The fill is inset by 1 pixel and shrunk by 3, so the row edges and the bottom rule
            ' are left clear.
            e.Graphics.FillRectangle(bBrush, defX + 1, defY + 1, defW - 3, defH - 3)
            bBrush.Dispose()

            If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
                Dim selectColor As Color = Color.FromArgb(200, 255, 200, 230)
                Dim sBrush As Brush = New SolidBrush(selectColor)
                e.Graphics.FillRectangle(sBrush, defX + 1, defY + 1, defW - 3, defH - 3)
                sBrush.Dispose()
                Dim p As Pen = New Pen(Color.FromArgb(255, 255, 50, 240), 2)
                p.Dispose()
            End If

            ' Rows hold only file names, so they are resolved against the folder now shown.
            Dim path As String = IO.Path.Combine(ランチフォルダ, スペース付文字)
            ' An entry without a shell icon, such as a file deleted since the list was filled, still
            ' gets its text.
            Dim icn As Icon = getIcon(path)
            If icn IsNot Nothing Then
                Dim img As Image = icn.ToBitmap
                e.Graphics.DrawImage(img, New Rectangle(defX, defY, 16, 16))
                img.Dispose()
                icn.Dispose()
            End If
            left += 16

            Dim fBrush As Brush = New SolidBrush(fcolor)
            e.Graphics.DrawString(スペース付文字, e.Font, fBrush,
                                  New RectangleF(left, defY + 1, defW, defH))
            fBrush.Dispose()

            e.Graphics.DrawLine(Pens.SkyBlue, defX, defY + defH - 1, defX + defW - 2, defY + defH - 1)
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Keys set in My.Settings are matched first, so a setting equal to a fixed shortcut takes
    ''' precedence. KeyData includes the modifiers, so Ctrl+Z does not match a plain Z. An
    ''' unmodified key that matches none of the cases is turned into a character, and its position
    ''' in KeyNames selects the button to run. bp records whether the key was handled.
    ''' </summary>
    Private Sub Form1_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Dim bp As Boolean = True
        ' Only the Shift key itself arms ShiftDown and every other key clears it, so only a lone
        ' Shift press and release reaches KeyUp still armed.
        ShiftDown = (e.KeyCode = Keys.ShiftKey)
        Select Case e.KeyData
            Case My.Settings.Key_親 : 親ランチャ()
            Case My.Settings.key_戻る : フォルダ戻る()
            Case My.Settings.Key_基本 : ホームランチャ()
            Case My.Settings.key_閉じる : 閉じる()
            Case My.Settings.key_削除 : ファイル削除()
            Case My.Settings.key_名前変更 : ファイル名変更()
            Case My.Settings.key_フォルダ作成 : フォルダ作成()
            Case My.Settings.key_フォルダ開示 : 特殊フォルダメニュー()
            Case My.Settings.key_飾り画像 : 飾り画像メニュー()
            Case My.Settings.key_メニュー : メニュー表示()

            Case Keys.Home, Keys.Space : ホームランチャ()
            Case Keys.Control Or Keys.Z, Keys.Back : フォルダ戻る()
            Case Keys.Control Or Keys.W, Keys.Tab : 親ランチャ()
            Case Keys.Control Or Keys.V : 貼り付け()
            Case Keys.Control Or Keys.C : コピー()        '範囲選択に影響しないけどcopy概念
            Case Keys.Control Or Keys.X : 切り取り()
            Case Keys.Control Or Keys.D, Keys.Delete : ファイル削除()
            Case Keys.Control Or Keys.R, Keys.F2 : ファイル名変更()
            Case Keys.Control Or Keys.A : フォルダ作成()
            Case Keys.Control Or Keys.G : 飾り画像登録()
            Case Keys.Control Or Keys.F : 特殊フォルダメニュー()
            Case Keys.Control Or Keys.Q : 終了メニュー()

            Case Keys.Control Or Keys.E, Keys.End : 閉じる()
            Case Keys.Control Or Keys.B : 使用説明()
            Case Keys.Control Or Keys.S : 設定メニュー()

            Case Else
                Select Case e.KeyCode
                    Case Keys.Up : 上をSelect()
                    Case Keys.Down : 下をSelect()
                    Case Else
                        If (e.Modifiers = Keys.None) Then
                            Dim b As String
                            Select Case e.KeyCode
                                Case Keys.Oemcomma : b = ","
                                Case Keys.OemPeriod : b = "."
                                Case Keys.OemQuestion : b = "/"
                                Case Else
                                    ' Digit keys are named like "D5" and keypad keys like
                                    ' "NumPad5"; both reduce to "5", while letter names such as
                                    ' "A" are already one character.
                                    b = e.KeyCode.ToString
                                    Select Case b.Length
                                        Case 7
                                            If Mid(b, 1, 6) = "NumPad" Then b = Mid(b, 7, 1)
                                        Case 2
                                            If Mid(b, 1, 1) = "D" Then b = Mid(b, 2, 1)
                                    End Select
                            End Select
                            Dim ix As Integer = InStr(KeyNames, b) - 1  '0基点
                            If (0 <= ix) Then
                                ランチボタン実行(ix)
                            Else
                                ' Keys that are not handled are left unhandled, so other handlers
                                ' see them.
                                bp = False
                            End If
                        Else
                            bp = False
                        End If
                End Select
        End Select
        ' A lone Shift press has Shift in its Modifiers, so unless a setting binds it, it falls
        ' through with bp False and stays armed for KeyUp.
        If bp Then ShiftDown = False
        e.Handled = bp
    End Sub

    Private Sub Form1_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        ' Only a lone Shift press and release returns to the home launcher. Shift combined with
        ' another key does not.
        If ShiftDown Then ホームランチャ()
        ShiftDown = False
    End Sub

    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        ' ↑、↓、ｔａｂ(SHIFTｔａｂ)、enterのKeysでは、KeyDownイベントは発生しない
        ' ブロックするために、falseでreturn
        Select Case keyData
            ' Returning False lets these keys reach Form1_KeyDown: Tab runs 親ランチャ instead of
            ' moving focus, and Up and Down reach 上をSelect and 下をSelect.
            Case Keys.Down, Keys.Up, Keys.Tab, Keys.Enter
                Return False
        End Select
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub 上をSelect()
        ' Moves up one row only if the result stays at or above 0, e.g. with 列数 4, index 5 moves
        ' to 1 while index 2 stays put.
        If 0 <= 選択ix - 列数 Then
            選択ix -= 列数
            menuButtons(選択ix).Select()
        End If
    End Sub
    Private Sub 下をSelect()
        ' Moves down one row only if the result stays within IxMax, e.g. with IxMax 11 and 列数 4,
        ' index 9 stays because 13 is out of range.
        If 選択ix + 列数 <= IxMax Then
            選択ix += 列数
            menuButtons(選択ix).Select()
        End If
    End Sub
End Class
