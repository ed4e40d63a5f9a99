''' <summary>
''' Shared helpers for the launcher's forms. They place a form near the mouse cursor or beside
''' another form and keep it inside the screen's working area. They also move the cursor, convert
''' paths relative to the base folder 基本フォルダ, handle shortcut, text and image files, and do
''' conversions, key names and modal messages. 枠を画面内に収める records how far it shifted a frame in
''' WO_枠差異 and WO_is枠変更, and 枠移動後マウス位置を修正する reads them, so it must run after the clamp it should
''' follow.
''' </summary>
Module Module1

    ''' <summary>
    ''' Includes the leading dot because Path.GetExtension returns the extension with its dot;
    ''' isLaunchLnkFile compares it after lower-casing.
    ''' </summary>
    Public Const C_launchLnk As String = ".launchlnk"

    '自プロセスIDを取得する
    <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="GetWindowThreadProcessId")>
    Public Function GetWindowThreadProcessId(ByVal hwnd As IntPtr, ByRef lpdwProcessId As Integer) As Integer
    End Function

    '   変数の宣言
    Public ボタン情報 As New Classボタン情報

    ''' <summary>
    ''' Root for path短縮化, path正規化 and isランチ内; when empty, is配下 treats every path as inside it.
    ''' </summary>
    Public 基本フォルダ As String


#Region "Formをマウス位置に表示"
    Public Sub Formをマウス位置に配置(ByVal fm As Form, ByVal クライアント領域上端からのY As Integer)
        ' PointToClient of the form's own screen location gives minus the title bar and border
        ' height, so the subtraction turns a client-area Y into a Y measured from the window top;
        ' X is half the width, so the cursor lands at the horizontal centre.
        Dim offSetY As Integer = クライアント領域上端からのY - fm.PointToClient(fm.Location).Y  '縦にはタイトルバー分を加算
        Formをマウス位置に配置(fm, New Point(CInt(fm.Size.Width * 0.5), offSetY))

    End Sub

    Public Sub Formをマウス位置に配置(ByVal fm As Form, ByVal c As Control)
        ' The control's centre in client coordinates, moved to screen coordinates and measured
        ' from the window's top-left corner; the cursor is moved after placement because clamping
        ' may have shifted the form.
        Dim 相対point As Point = fm.PointToScreen(c.Location + New Size(CInt(c.Width * 0.5), CInt(c.Height * 0.5))) - fm.Location
        Formをマウス位置に配置(fm, 相対point)
        マウスカーソル位置指定(c)
    End Sub

    Public Sub Formをマウス位置に配置(ByVal fm As Form, ByVal 相対point As Point)
        ' Puts the offset point under the cursor; if the clamp then moves the form, that point is
        ' no longer under the cursor.
        fm.Location = Cursor.Position - 相対point
        Formを画面内に収める(fm)

    End Sub

#End Region

#Region "マウスカーソルの移動"
    ''' <summary>
    ''' Centres the cursor on the control: half its size in client coordinates, converted to a
    ''' screen point.
    ''' </summary>
    Public Sub マウスカーソル位置指定(ByVal c As Control)
        Dim point As Point
        With c
            point.X = CInt(.Width / 2)
            point.Y = CInt(.Height / 2)
            point = .PointToScreen(point)
        End With
        マウスカーソル位置指定(point)
    End Sub
    Public Sub マウスカーソル位置指定(ByVal c As Control, ByVal 相対位置 As Point)
        Dim 絶対位置 As Point = c.PointToScreen(相対位置)
        マウスカーソル位置指定(絶対位置)
    End Sub

    ''' <summary>
    ''' The cursor is hidden while it jumps and then shown again.
    ''' </summary>
    Public Sub マウスカーソル位置指定(ByVal 位置 As Point)
        Cursor.Hide()
        Cursor.Position = 位置
        Cursor.Show()
    End Sub
#End Region

#Region "別Formを真横に配置"
    ''' <summary>
    ''' MyLocation is in myForm's client coordinates; the new form's top-left goes there, then is
    ''' pulled inside the working area.
    ''' </summary>
    Public Sub 新Formを配置(ByVal myForm As Form, ByVal MyLocation As Point, ByVal newForm As Form)
        Dim 新Formの位置 As Rectangle

        新Formの位置.Size = newForm.Size
        新Formの位置.Location = myForm.PointToScreen(MyLocation)

        枠を画面内に収める(myForm, 新Formの位置)

        newForm.Location = 新Formの位置.Location

    End Sub

    ''' <summary>
    ''' Same top edge, left edge at myForm's right edge; after clamping near the screen edge the two
    ''' forms may overlap.
    ''' </summary>
    Public Sub 新Formを右横に配置(ByVal myForm As Form, ByVal newForm As Form)
        Dim 新Formの位置 As Rectangle

        新Formの位置.Size = newForm.Size
        新Formの位置.Location = myForm.Location
        新Formの位置.X += myForm.Width

        枠を画面内に収める(myForm, 新Formの位置)

        newForm.Location = 新Formの位置.Location

    End Sub

    ''' <summary>
    ''' The new form's right edge meets myForm's left edge, so its own width is subtracted.
    ''' </summary>
    Public Sub 新Formを左横に配置(ByVal myForm As Form, ByVal newForm As Form)
        Dim 新Formの位置 As Rectangle

        新Formの位置.Size = newForm.Size
        新Formの位置.Location = myForm.Location
        新Formの位置.X -= newForm.Width

        枠を画面内に収める(myForm, 新Formの位置)

        newForm.Location = 新Formの位置.Location

    End Sub

    Public Sub 新Formを下に配置(ByVal myForm As Form, ByVal newForm As Form)
        Dim 新Formの位置 As Rectangle

        新Formの位置.Size = newForm.Size
        新Formの位置.Location = myForm.Location
        新Formの位置.Y += myForm.Height

        枠を画面内に収める(myForm, 新Formの位置)

        newForm.Location = 新Formの位置.Location
    End Sub

    ''' <summary>
    ''' The new form's bottom edge meets myForm's top edge, so its own height is subtracted.
    ''' </summary>
    Public Sub 新Formを上に配置(ByVal myForm As Form, ByVal newForm As Form)
        Dim 新Formの位置 As Rectangle

        新Formの位置.Size = newForm.Size

        新Formの位置.Location = myForm.Location
        新Formの位置.Y -= newForm.Height

        枠を画面内に収める(myForm, 新Formの位置)

        newForm.Location = 新Formの位置.Location

    End Sub

#End Region

#Region "画面外にはみ出さない"

    Public Sub Formを画面内に収める(fm As Form)
        Dim rect As New Rectangle
        rect.Location = fm.Location
        rect.Size = fm.Size
        枠を画面内に収める(fm, rect)
        fm.Location = rect.Location

    End Sub

    Private WO_枠差異 As Point
    Private WO_is枠変更 As Boolean

    ''' <summary>
    ''' The working area of the screen showing fm is shrunk by the frame size, giving the range of
    ''' allowed top-left points. Example: area 0,0 1920x1040 and a 300x200 frame at (1800,-10) give
    ''' X at most 1620 and Y at least 0, so the frame moves to (1620,0) and the recorded shift is
    ''' (-180,10). Min is applied last, so a frame larger than the area meets the right or bottom
    ''' edge and spills past the left or top.
    ''' </summary>
    Public Sub 枠を画面内に収める(fm As Form, ByRef 枠 As Rectangle)
        Dim virtualScreen As Rectangle
        virtualScreen = Screen.GetWorkingArea(fm)
        virtualScreen.Size = virtualScreen.Size - 枠.Size

        Dim location As Point = 枠.Location

        枠.X = Math.Max(枠.X, virtualScreen.X)
        枠.X = Math.Min(枠.X, virtualScreen.X + virtualScreen.Width)

        枠.Y = Math.Max(枠.Y, virtualScreen.Y)
        枠.Y = Math.Min(枠.Y, virtualScreen.Y + virtualScreen.Height)

        ' Overwritten by every clamp, including those inside the Form placement helpers.
        WO_is枠変更 = location <> 枠.Location
        WO_枠差異 = 枠.Location - location

    End Sub

    ''' <summary>
    ''' Moves the cursor by the shift of the most recent clamp, so it keeps its place relative to
    ''' the moved frame; does nothing if that clamp changed nothing.
    ''' </summary>
    Public Sub 枠移動後マウス位置を修正する()
        If WO_is枠変更 = False Then
            Return
        End If

        Dim point As Point
        point = Cursor.Position + WO_枠差異
        マウスカーソル位置指定(point)
    End Sub

#End Region

#Region "文字列の整形"
    ''' <summary>
    ''' Trim runs first, so outer spaces never become line breaks. Semicolons always become CRLF.
    ''' Half- and full-width spaces become CRLF only on request: "a b;c" with True gives three
    ''' lines.
    ''' </summary>
    Public Function 文字列整形(text As String, スペースで改行 As Boolean) As String

        Dim st As String = text.Trim()
        If スペースで改行 Then
            st = Replace(st, " ", vbCrLf)
            st = Replace(st, "　", vbCrLf)
        End If

        st = Replace(st, ";", vbCrLf)

        Return st
    End Function

#End Region

#Region "文字列の表示上長さ"
    'Shift_JISの文字数を取得する
    Private Function ShiftJis文字列長(text As String) As Integer
        ' Counts bytes in code page 932, so full-width characters count two and ASCII counts one:
        ' "ABあ" gives 4.
        Dim UnicodeBytes() As Byte = System.Text.Encoding.Unicode.GetBytes(text)
        Dim sjisEnc As System.Text.Encoding =
    System.Text.Encoding.GetEncoding(932)
        Dim sjisBytes As Byte() = System.Text.Encoding.Convert(
    System.Text.Encoding.Unicode, sjisEnc, UnicodeBytes)
        Return sjisBytes.Length
    End Function
#End Region

#Region "ショートカットファイルの作成とリンク先の取得"

    ''' <summary>
    ''' CreateShortcut on an existing .lnk path loads that shortcut without saving, so only its
    ''' target is read.
    ''' </summary>
    Public Function GetLinkTargetPath(ByVal path As String) As String
        Dim cmd As New IWshRuntimeLibrary.WshShellClass
        Dim lnk As IWshRuntimeLibrary.WshShortcut
        lnk = cmd.CreateShortcut(path)
        Return lnk.TargetPath
    End Function

    Public Sub ショートカットファイルの作成(ByVal ショートカットのパスファイル As String, ByVal 説明 As String, ByVal targetPath As String)
        Dim cmd As New IWshRuntimeLibrary.WshShellClass
        Dim lnk As IWshRuntimeLibrary.IWshShortcut

        'ショートカットを作成
        lnk = CType(cmd.CreateShortcut(ショートカットのパスファイル), IWshRuntimeLibrary.IWshShortcut)
        'ショートカットの作成先の指定
        lnk.TargetPath = targetPath
        '説明
        lnk.Description = 説明
        '作成
        lnk.Save()

        If System.Runtime.InteropServices.Marshal.IsComObject(lnk) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(lnk)
    End Sub

    ''' <summary>
    ''' Writes the INI-style internet shortcut through TextWrite, so a write failure shows a message
    ''' instead of throwing.
    ''' </summary>
    Public Sub URLショートカットの作成(ByVal shortcutPath As String, ByVal targetUrl As String)
        Dim str As New Text.StringBuilder()
        str.Append("[InternetShortcut]" & vbCrLf)
        str.Append("URL=" & targetUrl & vbCrLf)
        TextWrite(shortcutPath, str.ToString())
    End Sub

#End Region

#Region "textファイル読み込み・書き出し"

    ''' <summary>
    ''' Any error yields "", so a missing or unreadable file looks the same as an empty one.
    ''' </summary>
    Public Function TextRead(ByVal filepath As String) As String
        Dim text As String = ""

        Try
            Using reader As New System.IO.StreamReader(filepath, System.Text.Encoding.Default)
                text = reader.ReadToEnd()
            End Using
        Catch ex As Exception

            text = ""
        End Try

        Return text
    End Function

    Public Sub TextWrite(ByVal writeFilePath As String, ByVal 内容 As String)
        Try

            ' False overwrites any existing file rather than appending.
            Using writer As New System.IO.StreamWriter(writeFilePath, False, System.Text.Encoding.Default)
                writer.Write(内容)
            End Using
        Catch ex As Exception
            BeepMsg(ex.Message, "ファイル出力 err")
        End Try
    End Sub


#End Region
#Region "画像・拡張子の情報"

    ''' <summary>
    ''' Case-insensitive; aliases map to one spelling first, so ".JPE" becomes ".jpg" and returns
    ''' True. The leading dot is required: "png" returns False.
    ''' </summary>
    Public Function 画像拡張子です(ByVal ext As String) As Boolean
        ext = ext.ToLower()
        Select Case ext
            Case ".jpeg", ".jpe"
                ext = ".jpg"
            Case ".tiff"
                ext = ".tif"
        End Select
        Select Case ext
            Case ".jpg", ".gif", ".bmp", ".tif",
                 ".png", ".wmf", ".emf", ".ico"
                Return True

            Case Else
                Return False
        End Select


    End Function


    ''' <summary>
    ''' On failure a modal message titled with the path is shown and Nothing is returned, so callers
    ''' must check the result.
    ''' </summary>
    Public Function 画像読み込み(ByVal 画像パス As String) As Bitmap

        Try
            Using fs As New System.IO.FileStream(
                    画像パス,
                    System.IO.FileMode.Open,
                    System.IO.FileAccess.Read)
                ' A copy, which needs neither the stream nor the decoded image after End Using.
                Using img As Image = Image.FromStream(fs)
                    Return New Bitmap(img)
                End Using
            End Using

        Catch ex As Exception
            BeepMsg(ex.Message, 画像パス)
        End Try
        Return Nothing

    End Function
#End Region

#Region "pathの整合"
    Public Function path短縮化(ByVal path As String) As String
        If isランチ内(path) Then
            ' Drops the base folder and its separator: base "C:\L" and "C:\L\a\b.lnk" start at
            ' character 6, giving "a\b.lnk"; the base itself gives "".
            Return Mid$(path, Len(基本フォルダ) + 2)
        Else
            Return path
        End If
    End Function

    ''' <summary>
    ''' A drive-letter path is kept as is; other paths are joined to the base, and Path.Combine
    ''' keeps an already rooted path such as "\\srv\a". An exception returns "".
    ''' </summary>
    Public Function path正規化(path As String) As String
        If Mid$(path, 2, 1) = ":" Then
            Return path
        End If
        Try
            Return System.IO.Path.Combine(基本フォルダ, path)
        Catch ex As Exception
            Return ""
        End Try
    End Function

#End Region
#Region "ファイルの判定"

    Public Function isLinkFile(path) As Boolean
        Return System.IO.Path.GetExtension(path).ToLower() = ".lnk"
    End Function
    Public Function isLaunchLnkFile(path) As Boolean
        If path = "" Then
            Return False
        End If
        Return System.IO.Path.GetExtension(path).ToLower() = C_launchLnk
    End Function

    Public Function isランチ内(path) As Boolean
        Return is配下(基本フォルダ, path)
    End Function

    ''' <summary>
    ''' This is a case-sensitive text test: the path itself or a path below it, so C:\L2 is not
    ''' inside C:\L. An empty 短い方 counts every path as inside.
    ''' </summary>
    Public Function is配下(ByVal 短い方 As String, ByVal 長い方 As String) As Boolean
        If 短い方 = "" Then
            Return True
        End If
        ' Example: 短い方 "C:\L" and 長い方 "C:\L\x" take the first 5 characters, "C:\L\", which match.
        Return 長い方 = 短い方 OrElse Left(長い方, Len(短い方) + 1) = 短い方 & IO.Path.DirectorySeparatorChar
    End Function
#End Region
#Region "キー情報"
    ''' <summary>
    ''' Masking with KeyCode strips the modifier bits for the name, while the full value still
    ''' carries them as shiftBits: Ctrl+Shift+A gives "Ctrl+Shift+A".
    ''' </summary>
    Public Function キー表現(keyData As Keys) As String
        '修飾キーの対照表
        'Shift キーのbit位置：65536
        'Ctrl  キーのbit位置：131072
        'Alt   キーのbit位置：262144
        Dim keyCode As Keys = keyData And Keys.KeyCode

        Return キー表現(keyData, keyCode.ToString())

    End Function

    ''' <summary>
    ''' Each prefix is put in front, so checking Alt, then Shift, then Ctrl yields the order
    ''' Ctrl+Shift+Alt+.
    ''' </summary>
    Public Function キー表現(shiftBits As Integer, keyName As String) As String
        Dim キー As String = ""
        If (shiftBits And Keys.Alt) = Keys.Alt Then
            キー = "Alt+" & キー
        End If

        If (shiftBits And Keys.Shift) = Keys.Shift Then
            キー = "Shift+" & キー
        End If

        If (shiftBits And Keys.Control) = Keys.Control Then
            キー = "Ctrl+" & キー
        End If

        Return キー & keyName
    End Function
#End Region
#Region "設定関連"

    Public Function GetDefPath() As String
        Return System.IO.Path.Combine(My.Application.Info.DirectoryPath, "def")
    End Function

    Public Function ButtonDefPath() As String
        Return System.IO.Path.Combine(GetDefPath(), "ButtonDef")
    End Function

    ''' <summary>
    ''' Used as 基本フォルダ when the saved setting is empty.
    ''' </summary>
    Public Function 標準基本フォルダ() As String
        Return IO.Path.Combine(My.Application.Info.DirectoryPath, "LaunchBox")
    End Function

#End Region
#Region "変換"

    Public Function ColorToString(color As Color) As String
        Dim コンバータ As New ColorConverter
        Return コンバータ.ConvertToString(color)
    End Function

    ''' <summary>
    ''' Nothing gives White; text the converter cannot parse throws.
    ''' </summary>
    Public Function StringToColor(ColorStr As String) As Color
        If IsNothing(ColorStr) Then
            Return Color.White
        End If
        Dim コンバータ As New ColorConverter
        Return CType(コンバータ.ConvertFromString(ColorStr), Color)
    End Function

    Public Function FontToString(font As Font) As String
        Dim コンバータ As New FontConverter
        Return コンバータ.ConvertToString(font)
    End Function

    Public Function StringToFont(FontStr As String) As Font
        Dim コンバータ As New FontConverter
        Return CType(コンバータ.ConvertFromString(FontStr), Font)
    End Function

#End Region

#Region "メッセージBOX"

    ''' <summary>
    ''' Beeps, shows the modal box with one OK button, and disposes it once closed.
    ''' </summary>
    Public Sub BeepMsg(ByVal メッセージ As String, ByVal タイトル As String)
        Dim fm As Form_MsgBox

        Beep()
        fm = New Form_MsgBox(メッセージ, タイトル, MessageBoxButtons.OK)
        fm.ShowDialog()
        fm.Dispose()
    End Sub
    ''' <summary>
    ''' Returns whichever of OK or Cancel closed the box, disposing the form first.
    ''' </summary>
    Public Function MsgBoxOkCancel(ByVal メッセージ As String, ByVal タイトル As String) As DialogResult
        Dim fm As Form_MsgBox
        Dim result As DialogResult

        fm = New Form_MsgBox(メッセージ, タイトル, MessageBoxButtons.OKCancel)
        result = fm.ShowDialog()
        fm.Dispose()
        Return result
    End Function
#End Region


End Module
