' Runs a launcher window that stays alive while hidden: closing it only hides it, and a global hot
' key brings it back under the mouse cursor. Form1_Load sets the order of start-up: it starts a
' watcher on the launch folder, loads the link, history and button definitions, then 初期処理 sizes
' the per-button arrays from the row and column settings and builds the button grid, and the hot
' key is registered last. 再構築 disposes the buttons and reruns 初期処理, so changed grid settings take
' effect without restarting. Folder changes reload the button contents through the same
' ランチフォルダ読込表示 call that ends ボタン生成.
Imports System.IO
Imports System.Drawing.Imaging

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents RecentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StartMenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SystemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TemplatesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents HandBoxLaunchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OoyamajpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents フォルダを戻るToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ランチフォルダToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 使用説明ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents 飾り画像_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_飾り画像登録 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_飾り画像削除 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolStripMenuItemキー機能の設定 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemボタン表現の設定 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemボタン配列の設定 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemランチボックスフォルダの場所の変更 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemフォルダアイコンの変更 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemフォルダアイコンの通常化 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemスタートアップに登録 As System.Windows.Forms.ToolStripMenuItem

#Region "ホットキー登録"
    ''' <summary>
    ''' Registers with this form's handle, so the hot-key message comes to WndProc, which recognises
    ''' it by comparing LParam with ホットキー識別; both places must therefore use that same property.
    ''' </summary>
    Public Sub ホットキーを設定する()
        RegisterHotKey(Me.Handle, ホットキーのID, ホットキー識別)
    End Sub
    Public Sub ホットキーを解除する()
        If ホットキー有り Then
            UnregisterHotKey(Me.Handle, ホットキーのID)
        End If
    End Sub
    ''' <summary>
    ''' Converts the modifier bits of a Keys value into KeyModifiers flags; for example, Ctrl+Shift
    ''' gives Shift Or Control, and a bare key gives 0.
    ''' </summary>
    Public Function getHotModifier(shiftBits As Keys) As Integer
        Dim hM As Integer = 0
        If (shiftBits And Keys.Alt) = Keys.Alt Then hM = hM Or KeyModifiers.Alt
        If (shiftBits And Keys.Shift) = Keys.Shift Then hM = hM Or KeyModifiers.Shift
        If (shiftBits And Keys.Control) = Keys.Control Then hM = hM Or KeyModifiers.Control
        Return hM
    End Function
    ''' <summary>
    ''' Uses a substring search, so the order of the words does not matter ("Ctrl+Alt" and
    ''' "Alt+Ctrl" give the same flags), and text that contains none of them gives 0.
    ''' </summary>
    Public Function getHotModifier(shifts As String) As Integer
        Dim hM As Integer = 0
        If InStr(shifts, "Alt") > 0 Then hM = hM Or KeyModifiers.Alt
        If InStr(shifts, "Shift") > 0 Then hM = hM Or KeyModifiers.Shift
        If InStr(shifts, "Ctrl") > 0 Then hM = hM Or KeyModifiers.Control
        Return hM
    End Function
    ''' <summary>
    ''' What WM_HOTKEY carries in LParam for My.Settings.HotKey: the modifier flags in the low word
    ''' and the key code in the high word. For example, F1 alone gives 0 and 112.
    ''' </summary>
    Private ReadOnly Property ホットキー識別 As IntPtr
        Get
            Dim k As Keys = My.Settings.HotKey
            Return New IntPtr(getHotModifier(k And Keys.Modifiers) Or (CInt(k And Keys.KeyCode) << 16))
        End Get
    End Property
    ''' <summary>
    ''' Messages that are handled here return without reaching MyBase.WndProc; every other message,
    ''' including the cases whose condition fails, goes on to the default handling.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        Dim wParam As Integer = m.WParam.ToInt32()
        Select Case m.Msg
            ' Returning early cancels the close, so the process and its hot key remain in place.
            Case &H112 'WM_SYSCOMMAND
                If wParam = &HF060 Then 'close
                    Me.Visible = False 'Formを閉じれないので隠す
                    Return
                End If
            ' A right-button press on the caption (hit-test code 2) shows the button context menu
            ' at the cursor instead of the system menu.
            Case &HA4
                If wParam = 2 Then
                    ContextMenuStrip1.Show(Me, Me.PointToClient(Cursor.Position))
                    Return
                End If
            ' This case is empty, so a left-button press on the frame is passed on unchanged.
            Case &HA1 'WM_NCLBUTTONDOWN
            Case &H312
                ' Only a hot-key message whose modifiers and key match the configured hot key
                ' shows the window; any other hot-key message goes to the default handling.
                If m.LParam.Equals(ホットキー識別) Then
                    アクティブ化()
                    Return
                End If
        End Select
        MyBase.WndProc(m)
    End Sub
    Public Sub アクティブ化()
        ' The foreground window and its process are recorded before this form takes focus; after
        ' Activate the foreground window would be this form.
        hWnd = GetForegroundWindow()
        Module1.GetWindowThreadProcessId(hWnd, processId)
        Form位置指定() '表示前にやっておかないとズレますねぇ. 自動で調整されるので適当で.

        If WindowState = FormWindowState.Minimized Then WindowState = FormWindowState.Normal
        If Not Me.Visible Then Me.Visible = True 'ｱｸﾃｨﾗｰﾂﾞON状態にならないので
        Me.TopMost = True 'ｱｸﾃｨﾗｰﾂﾞOFF状態なので
        My.Application.DoEvents() '待ちが無いと更新されないようです. OFF状態にならないので
        Me.Activate()
        Me.TopMost = False '最前面にする設定を解除
    End Sub
    ''' <summary>
    ''' Puts the centre of the initially selected button under the cursor by subtracting the
    ''' button's location, half the button's size and the whole frame size from the cursor position.
    ''' </summary>
    Private Sub Form位置指定s()
        Dim ThisCursor As Point = Cursor.Position
        Dim ThisCursor_Form半幅size As New Size(Me.Size.Width * 1 / 2, Me.Height - Me.ClientSize.Height * 1 / 2)
        Dim Form位置指定 As Point = ThisCursor - ThisCursor_Form半幅size
        Dim menuButtonsMS As Size = menuButtons(0).Size
        Dim menuButtonsMS_本体幅size = New Size(menuButtonsMS.Width * 1 / 2, menuButtonsMS.Height * 1 / 2)

        Dim 非クライアントSize = Me.Size - Me.ClientSize

        'で、どのボタンを選択するかですが
        Dim ix As Integer = InStr(KeyNames, My.Settings.初期選択ボタン) - 1
        If 0 <= ix Then
            Me.Location = Cursor.Position - CType(menuButtons(ix).Location, Size) - menuButtonsMS_本体幅size - 非クライアントSize
        End If
    End Sub
    Private Sub Form位置指定()
        Dim ix As Integer = InStr(KeyNames, My.Settings.初期選択ボタン) - 1
        If 0 <= ix Then
            Formをマウス位置に配置(Me, menuButtons(ix))
        End If
    End Sub

#End Region

#Region "ランチフォルダの変更監視"
    ''' <summary>
    ''' An empty Filter matches every entry, and the NotifyFilter reacts only to names being added,
    ''' removed or renamed. SynchronizingObject makes the events run on the form's thread, so the
    ''' handler can update the buttons directly.
    ''' </summary>
    Private Sub WatcherStart()
        Watcher = New FileSystemWatcher
        Watcher.Path = ランチフォルダ

        Watcher.NotifyFilter = NotifyFilters.FileName Or NotifyFilters.DirectoryName
        Watcher.Filter = ""
        Watcher.SynchronizingObject = Me
        AddHandler Watcher.Changed, AddressOf watcher_Changed
        AddHandler Watcher.Created, AddressOf watcher_Changed
        AddHandler Watcher.Deleted, AddressOf watcher_Changed
        AddHandler Watcher.Renamed, AddressOf watcher_Changed
    End Sub
    ''' <summary>
    ''' Every kind of event reloads the whole folder, not just the entry that changed.
    ''' </summary>
    Private Sub watcher_Changed(ByVal source As Object, ByVal e As FileSystemEventArgs)
        ランチフォルダ読込表示()
    End Sub
#End Region

#Region "Form操作・初期処理"
    ''' <summary>
    ''' ボタン情報 has to be read before 初期処理, because ボタン生成 takes its font, colours and sizes from it.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        タイトル等の差分サイズ = Me.Size - Me.ClientSize
        PictureBox1.AllowDrop = True
        WatcherStart()
        ランチフォルダ存在確認()
        リンク管理.Load()
        履歴.clear()
        ボタン情報.読込(My.Settings.ボタン定義)
        初期処理()
        ホットキーを設定する()
    End Sub
    ''' <summary>
    ''' The new bitmap is loaded before the old one is disposed, so if loading fails the previous
    ''' icon stays in use.
    ''' </summary>
    Private Sub get基本フォルダアイコン()
        Dim filePath As String = ""
        Try
            filePath = IO.Path.Combine(GetDefPath(), "@icon.png")
            Dim 前のアイコン As Image = 基本フォルダアイコン
            基本フォルダアイコン = New Bitmap(filePath)
            If 前のアイコン IsNot Nothing Then 前のアイコン.Dispose()
        Catch ex As Exception
            BeepMsg(filePath, "基本フォルダアイコン取得失敗")
        End Try
    End Sub

    Private Sub Form1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ホットキーを解除する()
        My.Settings.画像枠幅 = CStr(Panel1.Width)
        NotifyIcon1.Visible = False 'Me.Disposeすればいらない
    End Sub

    Private Sub Form1_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' The panel fills the width to the right of the button area, less one gap; for example, a
        ' client width of 800 with a 504-wide area and a gap of 4 leaves 292.
        Panel1.Width = Me.ClientSize.Width - ボタン領域size.Width - ボタン情報.格子幅
    End Sub
    Private Sub 初期処理()
        KeyNames = My.Settings.KeyNames
        行数 = My.Settings.行数
        列数 = My.Settings.列数
        ' For example, 4 rows and 5 columns give IxMax 19, so every per-button array has 20
        ' entries.
        IxMax = 列数 * 行数 - 1
        ReDim FilePaths(IxMax)
        ReDim isDir(IxMax)
        ReDim ABCiconImages16(IxMax)
        ABCアイコン読込()
        get基本フォルダアイコン()
        ボタン生成()
    End Sub
    Public Sub 再構築()
        ボタン廃棄()
        初期処理()
    End Sub

    Private Sub ボタン生成()
        ボタン領域設定()
        ' Name holds the index as text, and all buttons share the same handlers; DragOver is
        ' routed to the DragEnter handler.
        ReDim menuButtons(IxMax)
        ' Layout is suspended while the buttons are created and added, and resumed only once they
        ' are all in place.
        Me.SuspendLayout()
        For i As Integer = 0 To menuButtons.Length - 1
            menuButtons(i) = New Button
            With menuButtons(i)
                .Font = ボタン情報.font
                .ForeColor = ボタン情報.backColor0
                .BackColor = ボタン情報.backColor0
                .ImageAlign = ボタン情報.ImageAlign
                .TextAlign = ボタン情報.textAlign
                .TextImageRelation = ボタン情報.TextImageRelation
                .FlatStyle = ボタン情報.FlatStyle
                .FlatAppearance.BorderSize = ボタン情報.枠幅
                .ContextMenuStrip = ContextMenuStrip1
                .Name = i.ToString
                .Size = ボタンSize
                .Location = getボタンLocation(i)
                .TabStop = False
                .AllowDrop = True
                AddHandler .MouseHover, AddressOf menuButtons_MouseHover
                AddHandler .MouseDown, AddressOf menuButtons_MouseDown
                AddHandler .MouseUp, AddressOf menuButtons_MouseUp

                AddHandler .DragDrop, AddressOf menuButtons_DragDrop
                AddHandler .DragEnter, AddressOf menuButtons_DragEnter
                AddHandler .DragOver, AddressOf menuButtons_DragEnter

                AddHandler .MouseMove, AddressOf menuButtons_MouseMove
                AddHandler .Enter, AddressOf menuButtons_Enter
            End With
        Next
        Me.Controls.AddRange(menuButtons)

        Me.ResumeLayout(False)
        ランチフォルダ読込表示()
    End Sub
    Private Sub ボタン廃棄()
        ' Disposing each button also takes it out of the form's Controls, so that ボタン生成 can add a
        ' fresh set.
        For i As Integer = 0 To menuButtons.Length - 1
            menuButtons(i).Dispose()
        Next
    End Sub
    Private Function getボタンLocation(i As Integer) As Point
        Dim Location As New Point
        Dim 格子幅 As Integer = ボタン情報.格子幅
        ' Buttons fill row by row. For example, with 5 columns, a 96x32 button and a gap of 4,
        ' index 7 sits in column 2 of row 1, at X = 2*100+4 = 204 and Y = 1*36+4 = 40.
        Location.X = (i Mod 列数) * (ボタンSize.Width + 格子幅) + 格子幅
        Location.Y = (i \ 列数) * (ボタンSize.Height + 格子幅) + 格子幅
        Return Location
    End Function
    ''' <summary>
    ''' The area holds the whole grid with a gap around every button. For example, 5 columns of
    ''' width 96 with a gap of 4 give 5*(96+4)+4 = 504. The gaps show the form's back colour.
    ''' </summary>
    Private Sub ボタン領域設定()
        Dim 格子幅 As Integer = ボタン情報.格子幅
        ボタンSize = ボタン情報.size
        ボタン領域size.Width = 列数 * (ボタンSize.Width + 格子幅) + 格子幅
        ボタン領域size.Height = 行数 * (ボタンSize.Height + 格子幅) + 格子幅
        Me.BackColor = ボタン情報.格子色
    End Sub
    Private Sub ABCアイコン読込()
        ' Only the 16-pixel icon set is loaded, into ABCiconImages16, which 初期処理 sizes beforehand.
        ABCアイコン読込("icons16", ABCiconImages16)
    End Sub
#End Region

End Class
