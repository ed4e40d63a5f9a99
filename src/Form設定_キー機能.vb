' Lets the user rebind the application's keys. On load it asks Form1 to release its hotkeys, then
' fills each text box from My.Settings through ホットキー初期表示. Every box discards typed characters in
' KeyPress, and its KeyDown handler passes the event to keyDownSub, which displays the combination
' and returns the Keys value that is written directly into the matching setting. The dialog-key
' overrides let Tab and Alt combinations reach the boxes, and closing the form asks Form1 to
' register the hotkeys again.
Imports System.Windows.Forms
Public Class Form設定_キー機能
    ''' <summary>
    ''' Set to True in Load; it makes ProcessDialogKey and ProcessDialogChar pass Tab and Alt input
    ''' through to the boxes.
    ''' </summary>
    Dim 特殊キー効果無効化 As Boolean
    Dim HotModKeys As Keys
    ''' <summary>
    ''' &amp;H112 is WM_SYSCOMMAND and &amp;HF060 is SC_CLOSE. Dropping that message stops Alt+F4,
    ''' the title-bar close button and the system menu's Close from closing the form, so ButtonOK is
    ''' the way out. Every other message goes to the base handler.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        If (m.Msg = &H112 AndAlso m.WParam.ToInt32() = &HF060) Then
            ' alt f4 大量に入力された時のシャットダウンを防ぎます
        Else
            MyBase.WndProc(m)
        End If
    End Sub

    Private Sub Form設定_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The release here pairs with the re-registration in FormClosed, so settings edited in
        ' this form are registered when it closes.
        Form1.ホットキーを解除する()
        特殊キー効果無効化 = True
        ホットキー初期表示()
    End Sub

    Private Sub Form設定_キー機能_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Form1.ホットキーを設定する()
    End Sub

    ''' <summary>
    ''' Reads each box from the current My.Settings value. MouseEnter on ButtonOK calls this again,
    ''' which replaces any modifier-only text left by keyDownSub with the stored binding.
    ''' </summary>
    Private Sub ホットキー初期表示()

        setTextBox_キー定義(TextBoxホットキー, My.Settings.HotKey)
        setTextBox_キー定義(TextBoxキー定義_メニュー, My.Settings.key_メニュー)

        setTextBox_キー定義(TextBoxキー定義_フォルダ作成, My.Settings.key_フォルダ作成)
        setTextBox_キー定義(TextBoxキー定義_名前変更, My.Settings.key_名前変更)
        setTextBox_キー定義(TextBoxキー定義_削除, My.Settings.key_削除)
        setTextBox_キー定義(TextBoxキー定義_基本フォルダ移動, My.Settings.Key_基本)
        setTextBox_キー定義(TextBoxキー定義_親フォルダ移動, My.Settings.Key_親)
        setTextBox_キー定義(TextBoxキー定義_フォルダを戻る, My.Settings.key_戻る)

        setTextBox_キー定義(TextBox飾り画像, My.Settings.key_飾り画像)

        setTextBox_キー定義(TextBoxキー定義_フォルダ開示, My.Settings.key_フォルダ開示)
        setTextBox_キー定義(TextBoxキー定義_閉じる, My.Settings.key_閉じる)
    End Sub
    ''' <summary>
    ''' Masking with KeyCode matches Tab with or without Shift, Ctrl or Alt. Returning False means
    ''' the form does not use it for focus movement, so it reaches the focused box's KeyDown and can
    ''' be recorded like any other key.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean

        If 特殊キー効果無効化 Then
            Select Case keyData And Keys.KeyCode
                Case Keys.Tab    'shift是タブ ALT タブも動かないか試す
                    Return False
            End Select
        End If

        Return MyBase.ProcessDialogKey(keyData)
    End Function

    ''' <summary>
    ''' While Alt is held, reporting the character as handled stops it from being used as a mnemonic
    ''' for the form's controls.
    ''' </summary>
    Protected Overrides Function ProcessDialogChar(ByVal charCode As Char) As Boolean
        If 特殊キー効果無効化 Then
            If (System.Windows.Forms.Control.ModifierKeys And Keys.Alt) = Keys.Alt Then
                Return True
            End If
        End If
        Return MyBase.ProcessDialogChar(charCode)
    End Function
    Private Sub ButtonOK_Click(sender As Object, e As EventArgs) Handles ButtonOK.Click
        Me.Close()
    End Sub

    'フォームの全てのキー入力を拾いテキストボックス入力の動作を制御する
    Private Sub TextBoxホットキー_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxホットキー.KeyPress
        ' Marking the character handled keeps it out of the box; the text is written only by
        ' keyDownSub.
        e.Handled = True
    End Sub
    Private Sub TextBoxホットキー_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxホットキー.KeyDown
        My.Settings.HotKey = keyDownSub(TextBoxホットキー, e)
    End Sub
    Private Sub TextBoxキー定義_親フォルダ_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxキー定義_親フォルダ移動.KeyPress
        e.Handled = True
    End Sub
    Private Sub TextBoxキー定義_親フォルダ_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxキー定義_親フォルダ移動.KeyDown
        My.Settings.Key_親 = keyDownSub(TextBoxキー定義_親フォルダ移動, e)
    End Sub
    Private Sub TextBoxキー定義_フォルダを戻る_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxキー定義_フォルダを戻る.KeyPress
        e.Handled = True
    End Sub
    Private Sub TextBoxキー定義_フォルダを戻る_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxキー定義_フォルダを戻る.KeyDown
        My.Settings.key_戻る = keyDownSub(TextBoxキー定義_フォルダを戻る, e)
    End Sub
    Private Sub TextBoxキー定義_基本フォルダ移動_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxキー定義_基本フォルダ移動.KeyPress
        e.Handled = True
    End Sub
    Private Sub TextBoxキー定義_基本フォルダ移動_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxキー定義_基本フォルダ移動.KeyDown
        My.Settings.Key_基本 = keyDownSub(TextBoxキー定義_基本フォルダ移動, e)
    End Sub
    Private Sub TextBoxキー定義_閉じる_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxキー定義_閉じる.KeyPress
        e.Handled = True
    End Sub
    Private Sub TextBoxキー定義_閉じる_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxキー定義_閉じる.KeyDown
        My.Settings.key_閉じる = keyDownSub(TextBoxキー定義_閉じる, e)
    End Sub
    Private Sub TextBoxキー定義_削除_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxキー定義_削除.KeyPress
        e.Handled = True
    End Sub
    Private Sub TextBoxキー定義_削除_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxキー定義_削除.KeyDown
        My.Settings.key_削除 = keyDownSub(TextBoxキー定義_削除, e)
    End Sub
    Private Sub TextBoxキー定義_名前変更_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxキー定義_名前変更.KeyPress
        e.Handled = True
    End Sub
    Private Sub TextBoxキー定義_名前変更_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxキー定義_名前変更.KeyDown
        My.Settings.key_名前変更 = keyDownSub(TextBoxキー定義_名前変更, e)
    End Sub

    Private Sub TextBoxキー定義_フォルダ作成_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxキー定義_フォルダ作成.KeyPress
        e.Handled = True
    End Sub
    Private Sub TextBoxキー定義_フォルダ作成_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxキー定義_フォルダ作成.KeyDown
        My.Settings.key_フォルダ作成 = keyDownSub(TextBoxキー定義_フォルダ作成, e)
    End Sub
    Private Sub TextBoxキー定義_フォルダ開示_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxキー定義_フォルダ開示.KeyPress
        e.Handled = True
    End Sub
    Private Sub TextBoxキー定義_フォルダ開示_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxキー定義_フォルダ開示.KeyDown
        My.Settings.key_フォルダ開示 = keyDownSub(TextBoxキー定義_フォルダ開示, e)
    End Sub
    Private Sub TextBoxキー定義_メニュー_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxキー定義_メニュー.KeyPress
        e.Handled = True
    End Sub
    Private Sub TextBoxキー定義_メニュー_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxキー定義_メニュー.KeyDown
        My.Settings.key_メニュー = keyDownSub(TextBoxキー定義_メニュー, e)
    End Sub
    Private Sub TextBox飾り画像_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox飾り画像.KeyDown
        My.Settings.key_飾り画像 = keyDownSub(TextBox飾り画像, e)
    End Sub
    Private Sub TextBox飾り画像_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox飾り画像.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Modifiers come from Control.ModifierKeys, not from e, and are passed to キー表現 with the key
    ''' name. For Ctrl+Shift+D the box shows キー表現(Control Or Shift, "D") and the function returns
    ''' e.KeyData, that is D Or Control Or Shift.
    ''' </summary>
    Private Function keyDownSub(TextBox As TextBox, e As KeyEventArgs) As Keys

        Dim Modifiers As Keys = System.Windows.Forms.Control.ModifierKeys
        Dim keyName, txtmsg As String
        Dim kk As Keys


        Select Case e.KeyCode

            ' A modifier pressed on its own yields Keys.None and an empty name. The box then shows
            ' only the modifiers, and the caller stores None in the setting until a non-modifier
            ' key is pressed.
            Case Keys.Alt, Keys.ControlKey, Keys.ShiftKey, Keys.Menu
                kk = Keys.None
                keyName = ""
            Case Else
                keyName = e.KeyCode.ToString
                kk = e.KeyData
        End Select

        txtmsg = キー表現(Modifiers, keyName)
        TextBox.Text = txtmsg
        ' Handled stops the TextBox from acting on the key itself.
        e.Handled = True

        Return kk

    End Function
    ''' <summary>
    ''' Uses the one-argument キー表現 overload, which takes the whole stored Keys value.
    ''' </summary>
    Private Sub setTextBox_キー定義(TextBox As TextBox, keyData As Keys)

        TextBox.Text = キー表現(keyData)
    End Sub

    ''' <summary>
    ''' Hovering over OK restores every box from the settings, so the display matches the stored
    ''' values before the user clicks.
    ''' </summary>
    Private Sub ButtonOK_MouseEnter(sender As Object, e As System.EventArgs) Handles ButtonOK.MouseEnter
        ホットキー初期表示()
    End Sub


End Class
