' Wires the launcher form's context menu, launch buttons and drag-and-drop to folder navigation,
' program launching, file management and power actions. The shared state is the current launch
' folder ランチフォルダ, the slot paths in FilePaths, the selected slot 選択ix and the folder history 履歴.
' Navigation pushes the current folder onto the history before switching and then redraws through
' ランチフォルダ読込表示, while jumps to the home folder, a folder rename or a change of launch root clear
' the history. Every launch goes through 実行, which first makes the launch folder the current
' directory. Whether the file list box has focus decides if a command acts on the list entry or on
' the selected button slot.
#Region "Imports"

Imports System.IO
Imports System.runtime.InteropServices
Imports System.Drawing.Imaging
Imports System.ComponentModel

#End Region


Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region "ContextMenuStrip1 ActionEvent"

    ''' <summary>
    ''' Runs each time the menu opens, including when it is opened by code, so item states and
    ''' captions always reflect the current focus, selection, clipboard and key settings.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening(
        ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        '選択ix 及びフォーカスで制御
        Dim fileActive As Boolean = False
        Dim filesActive As Boolean = False
        ' List box focused: rename, delete, copy and cut need a selected entry, folder creation is
        ' off, and paste depends only on the clipboard.
        If ListBoxファイル.Focused Then
            filesActive = (ListBoxファイル.SelectedIndex >= 0)
            Me.フォルダ作成ToolStripMenuItem.Enabled = False
            fileActive = True
        Else
            ' Button area: an empty slot allows only folder creation and paste, while an occupied
            ' slot allows only the file commands, so the two groups are never enabled together
            ' here.
            Dim isFrame As Boolean = (FilePaths(選択ix) = "")
            filesActive = Not isFrame
            Me.フォルダ作成ToolStripMenuItem.Enabled = isFrame
            fileActive = isFrame
        End If

        Me.削除ToolStripMenuItem.Enabled = filesActive
        Me.コピーToolStripMenuItem.Enabled = filesActive
        Me.切り取りToolStripMenuItem.Enabled = filesActive
        Me.名前の変更ToolStripMenuItem.Enabled = filesActive

        'ファイルドロップ確認
        Dim isFilesDrop As Boolean
        ' Paste also needs a file-drop list on the clipboard, so it stays disabled whenever the
        ' clipboard holds only text or an image.
        isFilesDrop = System.Windows.Forms.Clipboard.ContainsFileDropList()
        If Not isFilesDrop Then fileActive = False
        Me.貼り付けToolStripMenuItem.Enabled = fileActive

        '表現に　キー　付加
        Me.フォルダ作成ToolStripMenuItem.Text = My.Resources.M_フォルダ作成 & 付加表現(My.Settings.key_フォルダ作成)
        ' Captions are rebuilt on every opening so a changed key setting shows at once; the help
        ' and exit items get no key suffix.
        Me.名前の変更ToolStripMenuItem.Text = My.Resources.M_名前の変更 & 付加表現(My.Settings.key_名前変更)
        Me.削除ToolStripMenuItem.Text = My.Resources.M_削除 & 付加表現(My.Settings.key_削除)
        Me.基本フォルダToolStripMenuItem.Text = My.Resources.M_基本フォルダ & 付加表現(My.Settings.Key_基本)
        Me.親フォルダToolStripMenuItem.Text = My.Resources.M_親フォルダ & 付加表現(My.Settings.Key_親)
        Me.フォルダを戻るToolStripMenuItem.Text = My.Resources.M_フォルダを戻る & 付加表現(My.Settings.key_戻る)
        Me.飾り画像_ToolStripMenuItem.Text = My.Resources.M_飾り画像 & 付加表現(My.Settings.key_飾り画像)
        Me.フォルダ開示ToolStripMenuItem.Text = My.Resources.M_フォルダ開示 & 付加表現(My.Settings.key_フォルダ開示)
        Me.使用説明ToolStripMenuItem.Text = My.Resources.M_使用説明
        Me.閉じるToolStripMenuItem.Text = My.Resources.M_閉じる & 付加表現(My.Settings.key_閉じる)
        Me.終了ToolStripMenuItem.Text = My.Resources.M_終了

    End Sub

    '表現に　キー機能　を付加
    Private Function 付加表現(ByVal k As Keys) As String
        ' Wraps whatever text キー表現 returns for k in parentheses, to be appended directly after the
        ' item caption.
        Return "(" & キー表現(k) & ")"
    End Function


    Private Sub 使用説明ToolStripMenuItem_Click(
      ByVal sender As Object, ByVal e As System.EventArgs) Handles 使用説明ToolStripMenuItem.Click
        使用説明()
    End Sub

    Private Sub A親ランチャToolStripMenuItem_Click(
    ByVal sender As Object, ByVal e As System.EventArgs) Handles 親フォルダToolStripMenuItem.Click
        親ランチャ()
    End Sub

    Private Sub EホームランチャToolStripMenuItem_Click(
    ByVal sender As Object, ByVal e As System.EventArgs) Handles 基本フォルダToolStripMenuItem.Click

        If ListBoxファイル.Focused Then
            MsgBox("Lf")
        Else
            ホームランチャ()
        End If
    End Sub

    Private Sub ToolStripMenuItemフォルダを戻る_Click(
       ByVal sender As Object, ByVal e As System.EventArgs) Handles フォルダを戻るToolStripMenuItem.Click
        フォルダ戻る()
    End Sub

    Private Sub 所在開示ToolStripMenuItem_Click(
        ByVal sender As Object, ByVal e As System.EventArgs)
        フォルダ開示()
    End Sub

    Private Sub E名前の変更ToolStripMenuItem_Click(
       ByVal sender As Object, ByVal e As System.EventArgs) Handles 名前の変更ToolStripMenuItem.Click
        ファイル名変更()
    End Sub

    Private Sub D削除ToolStripMenuItem_Click(
       ByVal sender As Object, ByVal e As System.EventArgs) Handles 削除ToolStripMenuItem.Click
        ファイル削除()
    End Sub

    Private Sub フォルダ作成ToolStripMenuItem_Click(
       ByVal sender As Object, ByVal e As System.EventArgs) Handles フォルダ作成ToolStripMenuItem.Click
        フォルダ作成()
    End Sub

    Private Sub E閉じるToolStripMenuItem_Click(
       ByVal sender As Object, ByVal e As System.EventArgs) Handles 閉じるToolStripMenuItem.Click
        閉じる()
    End Sub

    Private Sub ランチフォルダToolStripMenuItem1_Click(
       ByVal sender As Object, ByVal e As System.EventArgs) Handles ランチフォルダToolStripMenuItem1.Click
        フォルダ開示()
    End Sub


    Private Sub DデスクトップToolStripMenuItem_Click(
      ByVal sender As Object, ByVal e As System.EventArgs) Handles デスクトップToolStripMenuItem.Click
        実行(My.Computer.FileSystem.SpecialDirectories.Desktop)
    End Sub

    Private Sub SスタートアップToolStripMenuItem_Click(
      ByVal sender As Object, ByVal e As System.EventArgs) Handles SスタートアップToolStripMenuItem.Click
        ' Special folders are resolved to a path first; GetFolderPath returns an empty string for
        ' a folder that does not exist, and 実行 ignores an empty path, so such a click does
        ' nothing.
        SF実行(Environment.SpecialFolder.Startup)
    End Sub

    Private Sub DマイドキュメントToolStripMenuItem_Click(
      ByVal sender As Object, ByVal e As System.EventArgs) Handles マイドキュメントToolStripMenuItem.Click
        実行(My.Computer.FileSystem.SpecialDirectories.MyDocuments)
    End Sub

    Private Sub GマイピクチャーToolStripMenuItem_Click(
      ByVal sender As Object, ByVal e As System.EventArgs) Handles マイピクチャーToolStripMenuItem.Click
        実行(My.Computer.FileSystem.SpecialDirectories.MyPictures)
    End Sub

    Private Sub CマイミュージックToolStripMenuItem_Click(
      ByVal sender As Object, ByVal e As System.EventArgs) Handles マイミュージックToolStripMenuItem.Click
        実行(My.Computer.FileSystem.SpecialDirectories.MyMusic)
    End Sub


    Private Sub Fお気に入りToolStripMenuItem_Click(
        ByVal sender As Object, ByVal e As System.EventArgs) Handles お気に入りToolStripMenuItem.Click
        SF実行(Environment.SpecialFolder.Favorites)
    End Sub


    Private Sub B送るToolStripMenuItem_Click(
     ByVal sender As Object, ByVal e As System.EventArgs) Handles 送るToolStripMenuItem.Click
        SF実行(Environment.SpecialFolder.SendTo)
    End Sub

    Private Sub SF実行(ByVal sf As Environment.SpecialFolder)
        実行(Environment.GetFolderPath(sf))
    End Sub


    ''' <summary>
    ''' Runs the Control Panel program by name only, so it is found through the system search path
    ''' rather than through the launch folder.
    ''' </summary>
    Private Sub CコントロールパネルToolStripMenuItem_Click(
      ByVal sender As Object, ByVal e As System.EventArgs) Handles コントロールパネルToolStripMenuItem.Click
        実行("control.exe")
    End Sub

    Private Sub LocalApplicationDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LocalApplicationDataToolStripMenuItem.Click
        SF実行(Environment.SpecialFolder.LocalApplicationData)
    End Sub

    Private Sub ApplicationDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApplicationDataToolStripMenuItem.Click
        SF実行(Environment.SpecialFolder.ApplicationData)
    End Sub

    Private Sub CookiesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CookiesToolStripMenuItem.Click
        SF実行(Environment.SpecialFolder.Cookies)
    End Sub

    Private Sub HistoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HistoryToolStripMenuItem.Click
        SF実行(Environment.SpecialFolder.History)
    End Sub

    Private Sub ProgramFilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgramFilesToolStripMenuItem.Click
        SF実行(Environment.SpecialFolder.ProgramFiles)
    End Sub

    Private Sub ProgramsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgramsToolStripMenuItem.Click
        SF実行(Environment.SpecialFolder.Programs)
    End Sub

    Private Sub RecentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecentToolStripMenuItem.Click
        SF実行(Environment.SpecialFolder.Recent)
    End Sub

    Private Sub StartMenuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartMenuToolStripMenuItem.Click
        SF実行(Environment.SpecialFolder.StartMenu)
    End Sub

    Private Sub SystemToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SystemToolStripMenuItem.Click
        SF実行(Environment.SpecialFolder.System)
    End Sub

    Private Sub TemplatesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TemplatesToolStripMenuItem.Click
        SF実行(Environment.SpecialFolder.Templates)
    End Sub

    Private Sub HandBoxLaunchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HandBoxLaunchToolStripMenuItem.Click
        実行(My.Application.Info.DirectoryPath)
    End Sub

    ''' <summary>
    ''' Opens a fixed subfolder of the user's local application data folder.
    ''' </summary>
    Private Sub OoyamajpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OoyamajpToolStripMenuItem.Click
        Dim d As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        実行(Path.Combine(d, "velbedex.jp"))
    End Sub

    ''' <summary>
    ''' The configured pre-shutdown program runs first and blocks until it exits, so the power-off
    ''' request is issued only after it finishes.
    ''' </summary>
    Private Sub DシャットダウンするToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DシャットダウンするToolStripMenuItem.Click
        待機実行(My.Settings.前処理_シャットダウン)
        ' Closing the form lets its closing handling run before the power-off request; this
        ' handler keeps running afterwards and still calls the shutdown.
        Me.Close()
        シャットダウンする()
    End Sub


    Private Sub スタンバイToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles スタンバイToolStripMenuItem.Click
        待機実行(My.Settings.前処理_スタンバイ)
        ' force=False lets running applications respond before suspend, and passing False for
        ' disableWakeEvent keeps wake events able to resume the machine.
        Application.SetSuspendState(PowerState.Suspend, False, False)
    End Sub

    Private Sub 休止状態ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 休止状態ToolStripMenuItem.Click
        待機実行(My.Settings.前処理_休止)
        ' Same pre-processing pattern as standby, but with the hibernate setting and power state.
        Application.SetSuspendState(PowerState.Hibernate, False, False)
    End Sub

#Region "前処理実行"

    ''' <summary>
    ''' Hides the launcher and blocks the UI thread until the started program exits, so the caller's
    ''' power action runs only afterwards. An empty path does nothing, and any exception is
    ''' swallowed, with the launcher shown again. The current directory is set to the program's own
    ''' folder so its relative paths resolve there.
    ''' </summary>
    Public Sub 待機実行(progPath As String)
        If progPath = "" Then Return
        Try
            Me.Visible = False
            Dim p As New Process
            Directory.SetCurrentDirectory(Path.GetDirectoryName(progPath))
            p.StartInfo.FileName = progPath
            p.Start()
            'プロセス終了まで待つ
            p.WaitForExit()
            Me.Visible = True
        Catch ex As Exception
            Me.Visible = True
        End Try
    End Sub

#End Region

#End Region

#Region "メニュー　Action"


    Private Sub Qランチャの終了ToolStripMenuItem_Click(
        ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Qランチャの終了ToolStripMenuItem.Click
        Me.Close()
    End Sub

#Region "終了前処理指定　Form"

    ''' <summary>
    ''' Modal dialog, disposed as soon as it closes because it is created again on every click.
    ''' </summary>
    Private Sub S終了前処理指定ToolStripMenuItem_Click(
       ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S終了前処理指定ToolStripMenuItem.Click
        Dim f As New Formシャットダウン前処理指定
        f.ShowDialog()
        f.Dispose()
    End Sub

#Region "シャットダウン開始処理"

    ''' <summary>
    ''' The shutdown privilege must be enabled on the process token before ExitWindowsEx, otherwise
    ''' the power-off request is refused for the process.
    ''' </summary>
    Private Sub シャットダウンする()

        '特権ユーザーの場合必要な特権を取得する
        AdjustToken()

        'シャットダウンする
        'EWX_FORCEをEWX_SHUTDOWNにするとシャットダウン中に再確認ダイヤログを表示する
        ExitWindowsEx(ExitWindows.EWX_POWEROFF, 0)
    End Sub

    ' 特権を取得する関数
    Public Sub AdjustToken()
        ' Enables SeShutdownPrivilege on this process's own token; on non-NT platforms there are
        ' no tokens, so it returns at once.
        Dim hProcess As System.IntPtr
        Dim hToken As System.IntPtr

        'Win9x系では何もしない
        If Environment.OSVersion.Platform <> PlatformID.Win32NT Then
            Return
        End If

        'プロセスのハンドルを取得する
        hProcess = GetCurrentProcess()
        'プロセスのアクセストークンのハンドルを取得する
        OpenProcessToken(hProcess, &H20 Or &H8, hToken)

        'PrivilegeTokenを操作する
        Dim TTP As New TOKEN_PRIVILEGES
        ' The access mask requested from OpenProcessToken combines the rights to adjust and to
        ' query the token; attribute 2 marks the one privilege below as enabled.
        TTP.Attributes = 2
        TTP.PrivilegeCount = 1
        ' Fills the structure's LUID from the privilege name on the local system, where Nothing
        ' means the local machine.
        LookupPrivilegeValue(Nothing, "SeShutdownPrivilege", TTP.Luid)

        'アクセストークンを調整する
        AdjustTokenPrivileges(hToken, False, TTP, 0, IntPtr.Zero, IntPtr.Zero)
        ' Only the token handle is closed, because the handle from GetCurrentProcess is a
        ' pseudo-handle that needs no closing.
        CloseHandle(hToken)

    End Sub

#End Region

#End Region

#Region "設定　Menu"

    Private Sub ToolStripMenuItemキー機能の設定_Click(
       ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemキー機能の設定.Click

        Dim f As New Form設定_キー機能
        f.ShowDialog()
        f.Dispose()

    End Sub


    Private Sub ToolStripMenuItemボタン表現の設定_Click(
        ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemボタン表現の設定.Click

        '二重起動回避
        If FM_設定_ボタン表現_isOpen = False Then
            ' The flag keeps a single modeless instance, so later clicks reuse and re-show the
            ' same form instead of opening another.
            FM_設定_ボタン表現 = New Form設定_ボタン表現
            FM_設定_ボタン表現_isOpen = True
        End If

        新Formを上に配置(Me, FM_設定_ボタン表現)   'ランチボックスより前に表示する
        新Formを下に配置(FM_設定_ボタン表現, Me)
        FM_設定_ボタン表現.Show()

    End Sub

    Private Sub ToolStripMenuItemボタン配列の設定_Click(
       ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemボタン配列の設定.Click
        ' Shown modally, with the placement calls in the opposite order to the button style form
        ' above.
        Dim f As New Form設定_キー配列
        'f.Show()はココまで。（エラー随所）
        新Formを下に配置(Me, f)
        新Formを上に配置(f, Me)

        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub ToolStripMenuItemランチボックスフォルダの場所の変更_Click(
        ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemランチボックスフォルダの場所の変更.Click

        Dim f As New Form設定_ランチフォルダ
        ' After an OK result the new root is checked, the link data reloaded and the history
        ' cleared, because stored history paths belong to the old root; the button grid is rebuilt
        ' last.
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ランチフォルダ存在確認()
            リンク管理.Load()
            履歴.clear()
            再構築()
        End If

        f.Dispose()

    End Sub

    Private Sub ToolStripMenuItemスタートアップに登録_Click(
     ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemスタートアップに登録.Click

        Dim f As New Form設定_スタートアップ
        f.ShowDialog()
        f.Dispose()
    End Sub

#End Region

#Region "ランチボタン Action"

    Private Sub menuButtons_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Each button's Name carries its slot index; Val reads the leading digits, so a Name of
        ' "12" gives slot 12, while a Name without digits gives 0.
        Dim ix As Integer = CInt(Val(CType(sender, Button).Name))
        ランチボタン実行(ix)
    End Sub

    Private Sub menuButtons_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Remembers the pressed slot so MouseUp launches only when the release happens on that
        ' same button, and resets the flag so one drag can start per press.
        Dim ix As Integer = CInt(Val(CType(sender, Button).Name))
        マウスを押さえた所のix = ix
        Drop済 = False
        Timer1.Start()
    End Sub


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Stops on the first tick, so the timer fires at most once per press; MouseUp also stops
        ' it.
        Timer1.Stop()
    End Sub

    Private Sub menuButtons_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        Dim r As Rectangle
        r.Location = New Point(0, 0)
        ' The hit area is the size of button 0 measured from the button's own origin, so it
        ' matches the pressed button when all buttons share that size.
        r.Size = menuButtons(0).Size
        If Not r.Contains(e.Location) AndAlso Not Drop済 Then
            ' Leaving the button with the left button held starts a drag of the pressed slot's
            ' path, and Drop済 keeps it to one drag per press.
            If (Control.MouseButtons And MouseButtons.Left) = MouseButtons.Left Then
                FileNameDrop(FilePaths(マウスを押さえた所のix))
                Drop済 = True
            End If
        End If
    End Sub

    Private Sub menuButtons_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        Timer1.Stop()
        ' The left button launches only a press-and-release on the same slot; the mouse back
        ' button (XButton1) steps back through the folder history.
        If (e.Button And System.Windows.Forms.MouseButtons.Left) = System.Windows.Forms.MouseButtons.Left Then
            Dim ix As Integer = CInt(Val(CType(sender, Button).Name))
            If ix = マウスを押さえた所のix Then ランチボタン実行(ix)
        ElseIf (e.Button And System.Windows.Forms.MouseButtons.XButton1) = System.Windows.Forms.MouseButtons.XButton1 Then
            フォルダ戻る()
        End If

    End Sub

    Private Sub menuButtons_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ix As Integer = CInt(Val(CType(sender, Button).Name))
        ' Hover moves both the visual selection and 選択ix, which the menu commands then act on;
        ' indexes outside 0..IxMax are ignored.
        If ix >= 0 And ix <= IxMax Then
            menuButtons(ix).Select()
            選択ix = ix
        End If
        'menuButtons(ix).Focus()で保持されるが、フォーカスは利かない
    End Sub

    Private Sub menuButtons_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Entering a button activates the form and puts the decoration image, or the file list
        ' when no image is set, in front.
        Me.Activate()
        画像前面化()
    End Sub

#End Region

#End Region

#Region "実行系サブルーチン"

    Private Sub 画像前面化()

        If 飾り画像がある Then
            PictureBox1.BringToFront()
        Else
            ListBoxファイル.BringToFront()
        End If

    End Sub

    ''' <summary>
    ''' 起動処理中 is raised for the whole launch and lowered at the end, including on the GoTo path.
    ''' </summary>
    Private Sub ランチボタン実行(ByVal ix As Integer)
        起動処理中 = True
        Dim 実行ファイル As String
        Dim ランチフォルダ移転 As String = ""
        実行ファイル = ""
        ' A folder slot means navigation, not launching: its path becomes the navigation target
        ' and the executable stays empty.
        If isDir(ix) Then
            ランチフォルダ移転 = FilePaths(ix)
            GoTo Scene_F
        End If
        実行ファイル = FilePaths(ix)
        ' An internal link is turned into a navigation target through リンク管理, and the executable is
        ' cleared so nothing is run or recorded.
        If is内部リンク(ix) Then
            ランチフォルダ移転 = リンク管理.getリンク先(実行ファイル)
            実行ファイル = ""               'フォルダ移転  'ランチフォルダ実行ファイル記録しない
            GoTo Scene_F
        End If
        ' A shortcut is replaced by its resolved target only when that target file exists;
        ' otherwise the shortcut itself is handed to the shell.
        If isLinkFile(実行ファイル) Then
            Dim linkTarget As String
            linkTarget = GetLinkTargetPath(実行ファイル)
            If File.Exists(linkTarget) Then
                実行ファイル = linkTarget
            End If
        End If

Scene_F:
        ' Navigation has priority over launching; the current folder is pushed onto the history
        ' before switching, so going back returns there, and a missing target folder only beeps.
        If Not ランチフォルダ移転 = "" Then
            If Directory.Exists(ランチフォルダ移転) Then
                履歴.push(ランチフォルダ)
                ランチフォルダ = ランチフォルダ移転
                ランチフォルダ読込表示()
            Else
                Beep()
            End If
        ElseIf Not 実行ファイル = "" Then
            実行(実行ファイル)
        End If
        起動処理中 = False
    End Sub

    Public Sub 実行(exePath As String)
        ' Relative paths such as a slot's file name resolve against the launch folder because it
        ' is made the current directory first.
        If exePath = "" Then Exit Sub
        Cursor = Cursors.WaitCursor
        Try
            ' Process.Start passes the path to the shell, so folders, documents and URLs open with
            ' their associated programs; any failure, including a missing launch folder, goes to
            ' the title-bar message and nothing starts.
            Directory.SetCurrentDirectory(ランチフォルダ)  'ランチャの場所をカレントに
            System.Diagnostics.Process.Start(exePath)
        Catch ex As Exception
            BeepTitle(ex.Message)
        End Try
        Cursor = Cursors.Default
    End Sub

#End Region

#Region "ランチャ・親ランチャ・ファイル名変更"


    Private Sub ホームランチャ()
        ランチフォルダ = 基本フォルダ
        ランチフォルダ読込表示()
        履歴.clear()
    End Sub

    Private Sub 親ランチャ()
        ' The old path is kept so that, after moving to the parent, the button showing the folder
        ' just left can be selected again.
        Dim old As String = ランチフォルダ

        If Not ランチフォルダ = 基本フォルダ Then
            履歴.push(ランチフォルダ)
            ランチフォルダ = Path.GetDirectoryName(ランチフォルダ)
            ランチフォルダ読込表示()
            ' Matching is an exact string comparison with FilePaths; for example, leaving C:\L\A
            ' for C:\L selects the slot whose path is exactly C:\L\A, and no slot is selected when
            ' none matches.
            Dim ix As Integer = Array.IndexOf(FilePaths, old)
            If ix >= 0 Then menuButtons(ix).Select()
        Else
            履歴.clear()
        End If
    End Sub

    Private Sub フォルダ戻る()
        ランチフォルダ = 履歴.pop()
        ランチフォルダ読込表示()
    End Sub

    ''' <summary>
    ''' Takes the starting name from the list box entry or from the selected slot's path; an empty
    ''' slot gives an empty name and no dialog is shown.
    ''' </summary>
    Private Sub ファイル名変更()
        '選択しているランチャに対して
        Dim fileName As String
        Dim Form名前変更 As New Form名前変更

        If ListBoxファイル.Focused Then        '初期値に名前設定
            fileName = ListBoxファイル.Text
        Else
            fileName = Path.GetFileName(FilePaths(選択ix))
        End If
        If fileName <> "" Then
            With Form名前変更
                .FileName = fileName
                .ShowDialog()
                ' Renaming happens only when the dialog returns a non-empty name that differs from
                ' the original.
                If Not .newFileName = "" Then
                    If Not fileName = .newFileName Then
                        ファイル名変更(fileName, .newFileName)
                    End If
                End If
            End With
        End If

        Form名前変更.Dispose()

    End Sub

    Private Sub ファイル名変更(ByVal oldFileName As String, ByVal newFileName As String)
        ' Both names are combined with the current launch folder, so only entries in that folder
        ' can be renamed.
        Dim oldPath As String = Path.Combine(ランチフォルダ, oldFileName)
        Dim newPath As String = Path.Combine(ランチフォルダ, newFileName)
        Try
            ' overwrite=False makes an existing target raise an exception, which is reported
            ' instead of replacing the file; launch shortcut files also have their link key moved
            ' to the new path.
            If File.Exists(oldPath) Then
                My.Computer.FileSystem.MoveFile(oldPath, newPath, False)
                If isLaunchLnkFile(oldPath) Then
                    リンク管理.変更key(oldPath, newPath)
                End If
            Else
                ' A folder rename updates the link data under the old folder path and clears the
                ' history, whose entries may still name the old folder.
                If Directory.Exists(oldPath) Then
                    My.Computer.FileSystem.MoveDirectory(oldPath, newPath, False)
                    リンク管理.フォルダ変更時(oldPath, newPath)
                    履歴.clear()
                End If
            End If


        Catch ex As Exception
            BeepMsg(ex.Message, "")
        End Try

    End Sub

#End Region

#Region "フォルダ作成"

#Region "フォルダ作成"

    ''' <summary>
    ''' New folders may be created only in an empty slot; an occupied slot gets a title-bar message
    ''' and nothing else.
    ''' </summary>
    Private Sub フォルダ作成()
        '選択されているフレームに
        If Not FilePaths(選択ix) = "" Then
            BeepTitle("空き欄に作成して下さい")
            Exit Sub
        End If
        ' Mid is 1-based, so slot 0 takes the first character of KeyNames; this character prefixes
        ' the new folder's name.
        Dim ch1 As String = Mid(KeyNames, 選択ix + 1, 1)
        Dim Form新規フォルダ作成 As New Form新規フォルダ作成
        Dim folderName As String
        With Form新規フォルダ作成
            .ShowDialog()
            If .中止 Then .Dispose() : Exit Sub
            folderName = .TextBoxフォルダ名.Text
            .Dispose()
        End With

        ' For example, with prefix "A" an input of "Tools" gives "A Tools", and a blank input
        ' gives just "A".
        If Not folderName = "" Then
            folderName = ch1 + " " + folderName
        Else
            folderName = ch1
        End If
        Try
            Directory.CreateDirectory(Path.Combine(ランチフォルダ, folderName))
        Catch ex As Exception
            BeepMsg(ex.Message, "フォルダ作成エラー")
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Routes the delete to the list box entry or to the selected button slot, depending on which
    ''' has focus.
    ''' </summary>
    Private Sub ファイル削除()

        If ListBoxファイル.Focused Then
            リストボックスのファイル削除()
        Else
            ボタン登録のファイル削除()
        End If


    End Sub

#Region "ファイル削除"

    ''' <summary>
    ''' An empty slot returns at once; errors from the file system calls are caught and shown in a
    ''' message box.
    ''' </summary>
    Private Sub ボタン登録のファイル削除()
        Dim filePath As String = FilePaths(選択ix)
        If filePath = "" Then Exit Sub
        Try
            ' A folder needs an explicit OK and goes to the Recycle Bin, with a cancel from the
            ' shell dialog ignored (UICancelOption.DoNothing).
            If isDir(選択ix) Then
                System.Media.SystemSounds.Asterisk.Play()
                If MsgBoxOkCancel("ランチャフォルダの 「" & path短縮化(filePath) & "」 を削除しますか", "フォルダ削除") = Windows.Forms.DialogResult.OK Then
                    My.Computer.FileSystem.DeleteDirectory(filePath, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)
                End If
            Else
                ' A file goes to the Recycle Bin without a prompt, and its entry in the link data
                ' is removed as well.
                My.Computer.FileSystem.DeleteFile(filePath, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin)
                リンク管理.削除(filePath)
            End If
        Catch ex As Exception
            BeepMsg(ex.Message, "DeleteErr")
        End Try

    End Sub

    Private Sub リストボックスのファイル削除()
        ' Needs a selected entry; the path is formed from the entry's text in the current launch
        ' folder.
        If ListBoxファイル.SelectedIndex < 0 Then Exit Sub
        Dim fileName As String
        fileName = ListBoxファイル.Text
        Dim filePath As String = Path.Combine(ランチフォルダ, fileName)
        Try
            If File.Exists(filePath) Then
                My.Computer.FileSystem.DeleteFile(filePath, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin)
            Else
                If Directory.Exists(filePath) Then
                    ' Folders use AllDialogs, so the shell shows its own confirmation and
                    ' progress, while files show only error dialogs.
                    My.Computer.FileSystem.DeleteDirectory(filePath, Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin)

                End If
            End If
            ' The entry is removed when no exception occurred, even if the path no longer existed
            ' as a file or folder.
            ListBoxファイル.Items.Remove(fileName)
        Catch ex As Exception
            BeepTitle(ex.Message)
        End Try

    End Sub

#End Region



#End Region

#Region "特殊実行"
    ''' <summary>
    ''' Opens the current launch folder through the shell.
    ''' </summary>
    Private Sub フォルダ開示()
        実行(ランチフォルダ)

    End Sub
#End Region

#Region "コンテキストメニュー Call"

    Private Sub メニュー表示()
        ' Each menu is shown at the form's top-left corner; Show raises Opening, so item states
        ' and captions are refreshed first.
        Me.ContextMenuStrip1.Show(Me, New Point(0, 0))
    End Sub

    Private Sub 設定メニュー()
        Me.ContextMenuStrip1.Show(Me, New Point(0, 0))
        ' Opens a submenu immediately after the menu appears, so a key can go straight to that
        ' group.
        Me.設定ToolStripMenuItem.ShowDropDown()
    End Sub

    Private Sub 特殊フォルダメニュー()
        Me.ContextMenuStrip1.Show(Me, New Point(0, 0))
        Me.フォルダ開示ToolStripMenuItem.ShowDropDown()
    End Sub

    Private Sub 飾り画像メニュー()
        Me.ContextMenuStrip1.Show(Me, New Point(0, 0))
        Me.飾り画像_ToolStripMenuItem.ShowDropDown()
    End Sub

    Private Sub 終了メニュー()
        Me.ContextMenuStrip1.Show(Me, New Point(0, 0))
        Me.終了ToolStripMenuItem.ShowDropDown()
    End Sub

#End Region

#Region "ランチボックスの表示/非表示"

    ''' <summary>
    ''' Hiding the launcher also clears the history, so the next session starts with no back steps.
    ''' </summary>
    Private Sub 閉じる()
        Me.Visible = False
        履歴.clear()
    End Sub

#End Region

#Region "使用説明"

    ''' <summary>
    ''' Opens the help page doc\index.html under the application folder with its associated program.
    ''' </summary>
    Private Sub 使用説明()
        実行(Path.Combine(My.Application.Info.DirectoryPath, "doc", "index.html"))
    End Sub

#End Region


#Region "drag&Drop"

    Private Sub FileNameDrop(ByVal filePath As String)
        ' A one-element path array in FileDrop format makes the slot's file look like a file
        ' dragged from the shell.
        Dim paths(0) As String
        paths(0) = filePath
        Dim d As New DataObject(DataFormats.FileDrop, paths)

        ' DoDragDrop blocks until the drop finishes or is cancelled; allowing all effects lets the
        ' drop target choose copy, move or link.
        DoDragDrop(d, DragDropEffects.All)

    End Sub

    Private Sub menuButtons_DragEnter(ByVal sender As Object,
                            ByVal e As System.Windows.Forms.DragEventArgs)
        Dim ix As Integer = CInt(Val(CType(sender, Button).Name))
        ' Slot rules: an empty slot accepts drops, a folder slot accepts them unless it is the
        ' selected slot, and any other occupied slot accepts them only when it is an internal
        ' link.
        If Not FilePaths(ix) = "" Then
            '　空っぽでない場合
            If isDir(ix) Then
                'フォルダだったら
                If 選択ix = ix Then
                    e.Effect = DragDropEffects.None
                    Exit Sub
                Else
                    DragEnterSub(sender, e)
                End If
            Else 'フォルダでない場合
                If is内部リンク(ix) Then
                    DragEnterSub(sender, e) '内部リンクの場合
                Else
                    e.Effect = DragDropEffects.None '内部リンクでなかったら受取禁止
                End If
            End If
        Else  '　空っぱの場合
            DragEnterSub(sender, e)
        End If
    End Sub

    Public Sub DragEnterSub(sender As Object, e As DragEventArgs)
        Dim filePath As String
        Dim extension As String
        ' When DragDropGetPath returns an empty path, the drop is refused.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            filePath = DragDropGetPath(e)
            If filePath = "" Then
                e.Effect = DragDropEffects.None
                Exit Sub
            End If
            ' Dragging within the launch folder is always a move, whatever keys are held.
            If Path.GetDirectoryName(filePath) = ランチフォルダ Then
                e.Effect = DragDropEffects.Move
            Else
                ' Ctrl forces copy and Shift forces move; Ctrl is checked first, so holding both
                ' gives copy.
                If (Control.ModifierKeys And Keys.Control) = Keys.Control Then
                    e.Effect = DragDropEffects.Copy
                Else
                    If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
                        e.Effect = DragDropEffects.Move
                    Else
                        ' With no keys held, shortcuts are copied and everything else is linked;
                        ' ToLower makes the test case-insensitive, so "a.LNK" is copied and
                        ' "app.exe" is linked.
                        extension = Path.GetExtension(filePath).ToLower
                        If extension = ".lnk" OrElse extension = ".url" Then
                            e.Effect = DragDropEffects.Copy
                        Else
                            e.Effect = DragDropEffects.Link
                        End If
                    End If
                End If
            End If
        Else
            ' A browser URL drag without file data is accepted as a link; any other format is
            ' refused.
            If e.Data.GetDataPresent("UniformResourceLocator") Then
                e.Effect = DragDropEffects.Link
            Else
                e.Effect = DragDropEffects.None
            End If
        End If

    End Sub


#End Region

End Class
