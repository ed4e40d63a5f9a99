Imports HandBoxLaunch

Public Class SettingsTests
    Inherits Launcher

    Private ReadOnly Property Settings As HandBoxLaunch.My.MySettings
        Get
            Return HandBoxLaunch.My.MySettings.Default
        End Get
    End Property

    <Fact>
    Public Sub Special_folder_items_hand_their_folder_over_and_a_missing_one_does_nothing()
        ' With no Startup folder to hand over, the item leaves the title empty, so nothing was
        ' reported.
        Form.SスタートアップToolStripMenuItem.PerformClick()
        Assert.Equal("", Environment.GetFolderPath(Environment.SpecialFolder.Startup))
        Assert.Equal("", Form.Text)

        ' Mono opens no folder without the desktop's opener: the hand-over ends in the title's error.
        Form.ランチフォルダToolStripMenuItem1.PerformClick()
        Assert.StartsWith("★", Form.Text)
    End Sub

    <Fact>
    Public Sub Help_page_ships_beside_the_exe()
        Dim page As String = Path.Combine(HandBoxLaunch.My.MyProject.Application.Info.DirectoryPath, "doc", "index.html")
        Assert.Contains("ランチフォルダ", File.ReadAllText(page))
        ' Ctrl+B only has to run without throwing once the page is found beside the executable.
        Press(Keys.Control Or Keys.B)
    End Sub

    <Fact>
    Public Sub Shutdown_runs_the_pre_program_and_closes_the_launcher()
        ' The dialog must show the shutdown pre-program in TextBox_D. The text typed into
        ' TextBox_K is stored as 前処理_休止, and a fresh MySettings reads it back, showing it was
        ' saved.
        Settings.前処理_シャットダウン = Script("pre.sh")
        OnDialog(Of Formシャットダウン前処理指定)(Sub(d)
                                               Assert.Equal(Settings.前処理_シャットダウン, d.TextBox_D.Text)
                                               d.TextBox_K.Text = "/bin/true"
                                               d.ButtonOK.PerformClick()
                                           End Sub)
        Form.S終了前処理指定ToolStripMenuItem.PerformClick()
        Assert.Equal("/bin/true", New HandBoxLaunch.My.MySettings().前処理_休止)

        ' The assert has no WaitFor, so the script must have finished before the click returns,
        ' and the launcher must then be disposed.
        Form.DシャットダウンするToolStripMenuItem.PerformClick()
        Assert.True(File.Exists(Settings.前処理_シャットダウン & ".ran"))
        Assert.True(Form.IsDisposed)
    End Sub

    <Fact>
    Public Sub Button_appearance_rebuilds_the_launcher_and_saves_a_new_definition()
        Form.ToolStripMenuItemボタン表現の設定.PerformClick()
        ' The form is kept in a field, so a second click while it is open reuses the same
        ' instance.
        Dim f As Form設定_ボタン表現 = Form.FM_設定_ボタン表現
        Assert.Equal("A", f.ComboBox定義名.Text)
        Form.ToolStripMenuItemボタン表現の設定.PerformClick()
        Assert.Same(f, Form.FM_設定_ボタン表現)
        Assert.Equal(46D, f.NumericUpDown縦幅.Value)

        ' Changing the width rebuilds the buttons, while the height stays at definition A's 46.
        f.NumericUpDown横幅.Value = 120
        WaitFor(Function() Button("Q").Width = 120)
        Assert.Equal(New Size(120, 46), Button("Q").Size)

        ' A unique name keeps the saved definition from clashing with existing ones; the file is
        ' deleted at the end.
        Dim name As String = "T" & Guid.NewGuid().ToString("N")
        f.ComboBox定義名.Text = name
        ' The save confirmation is answered OK. The definition is written as XML with Width and
        ' Height and becomes the current one in settings.
        OnDialog(Of Form_MsgBox)(Sub(d) d.ButtonOK.PerformClick())
        f.Button保存.PerformClick()
        Dim saved As String = Path.Combine(ButtonDefPath(), name & ".xml")
        Assert.Contains("<Width>120</Width>", File.ReadAllText(saved))
        Assert.Contains("<Height>46</Height>", File.ReadAllText(saved))
        Assert.Equal(name, Settings.ボタン定義)

        ' Closing clears the open flag, so the next click builds a new form.
        f.Close()
        Assert.False(Form.FM_設定_ボタン表現_isOpen)
        Form.ToolStripMenuItemボタン表現の設定.PerformClick()
        Assert.NotSame(f, Form.FM_設定_ボタン表現)
        Form.FM_設定_ボタン表現.Close()
        File.Delete(saved)
    End Sub

    <Fact>
    Public Sub Button_layout_for_both_hands_is_saved_and_rebuilt()
        ' Choosing the two-hand type sets ten columns, and a '#' typed into the initial-button box
        ' is changed to '1' before the settings are confirmed and the dialog closed.
        OnDialog(Of Form設定_キー配列)(Sub(d)
                                       d.ComboBox配列型.Text = "両手用"
                                       Assert.Equal(10D, d.NumericUpDown列数.Value)
                                       Dim e As New KeyPressEventArgs("#"c)
                                       GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(d.TextBox初期選択ボタン, {e})
                                       Assert.Equal("1"c, e.KeyChar)
                                       d.Button確定.PerformClick()
                                       d.Button閉じる.PerformClick()
                                   End Sub)
        Form.ToolStripMenuItemボタン配列の設定.PerformClick()

        ' Forty keys in rows of ten give 40 buttons. Q at index 10 and P at 19 both fall in the
        ' second row, so their tops match, and ';' works as a key.
        Assert.Equal("1234567890QWERTYUIOPASDFGHJKL;ZXCVBNM,./", Settings.KeyNames)
        Assert.Equal(10, Settings.列数)
        Assert.Equal(40, Form.Controls.OfType(Of Button)().Count())
        Entry("; semi.txt")
        Form.ランチフォルダ読込表示()
        Assert.Equal("semi", Button(";").Text)
        Assert.Equal(Button("P").Top, Button("Q").Top)
    End Sub

    <Fact>
    Public Sub Launch_folder_location_rebuilds_on_the_new_folder()
        Dim other As String = Entry("other", isFolder:=True)
        Entry(Path.Combine("other", "Q here.txt"))
        ' Three passes run. The missing folder is refused and the setting keeps Box, the other
        ' folder rebuilds the buttons from its own entries, and empty text falls back to the
        ' standard base folder.
        For Each folder In {Path.Combine(Box, "missing"), other, ""}
            OnDialog(Of Form設定_ランチフォルダ)(Sub(d)
                                              d.TextBoxフォルダ.Text = folder
                                              ' The nested handler closes any other visible form
                                              ' whose title differs from the dialog's and that
                                              ' isn't the launcher. It is armed before OK because
                                              ' OK shows that form modally.
                                              If folder.EndsWith("missing") Then OnDialog(Of Form)(Sub(m) m.Close(), Function(m) m.Text <> d.Text AndAlso m IsNot Form)
                                              d.ButtonOK.PerformClick()
                                          End Sub)
            Form.ToolStripMenuItemランチボックスフォルダの場所の変更.PerformClick()
            If folder.EndsWith("missing") Then Assert.Equal(Box, Settings.LunchBoxPath)
            If folder = other Then Assert.Equal("here", Button("Q").Text)
        Next
        Assert.Equal(標準基本フォルダ(), Form.ランチフォルダ)

        ' Opening a missing folder shows why, and the dialog goes on.
        OnDialog(Of Form設定_ランチフォルダ)(Sub(d)
                                          d.TextBoxフォルダ.Text = Path.Combine(Box, "missing")
                                          OnDialog(Of Form)(Sub(m) m.Close(), Function(m) m.Text <> d.Text AndAlso m IsNot Form)
                                          d.Buttonフォルダ.PerformClick()
                                          d.ButtonCancel.PerformClick()
                                      End Sub)
        Form.ToolStripMenuItemランチボックスフォルダの場所の変更.PerformClick()
    End Sub

    <Fact>
    Public Sub Key_functions_record_the_hotkey_and_command_keys()
        OnDialog(Of Form設定_キー機能)(Sub(d)
                                       ' KeyOn raises KeyDown on the text box, which records the
                                       ' key combination instead of typing text.
                                       KeyOn(d.TextBoxホットキー, Keys.Control Or Keys.Shift Or Keys.K)
                                       KeyOn(d.TextBoxキー定義_閉じる, Keys.F9)
                                       d.ButtonOK.PerformClick()
                                   End Sub)
        Form.ToolStripMenuItemキー機能の設定.PerformClick()

        Assert.Equal(Keys.Control Or Keys.Shift Or Keys.K, Settings.HotKey)
        ' The low word holds 6 for Control with Shift, and the high word holds 75, the key code of
        ' K.
        Assert.Equal(New IntPtr(6 Or (75 << 16)), CType(Field("ホットキー識別"), IntPtr))
        ' F9, now recorded as the close key, hides the launcher.
        Press(Keys.F9)
        Assert.False(Form.Visible)
    End Sub

    Private Shared Sub KeyOn(box As TextBox, keyData As Keys)
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(box, {New KeyEventArgs(keyData)})
    End Sub

    <Fact>
    Public Sub Startup_registration_writes_and_deletes_the_shortcut()
        ' The shortcut is named after the assembly. Checking the box creates it pointing at the
        ' executable, and unchecking deletes it, both before the dialog closes.
        Dim link As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Startup), HandBoxLaunch.My.MyProject.Application.Info.AssemblyName & ".lnk")
        OnDialog(Of Form設定_スタートアップ)(Sub(d)
                                            d.CheckBoxスタートアップに登録.Checked = True
                                            Assert.Equal(Application.ExecutablePath, Module1.GetLinkTargetPath(link))
                                            d.CheckBoxスタートアップに登録.Checked = False
                                            Assert.False(File.Exists(link))
                                            d.Close()
                                        End Sub)
        Form.ToolStripMenuItemスタートアップに登録.PerformClick()
    End Sub

    <Fact>
    Public Sub Settings_are_read_back_by_a_new_start()
        ' Save persists 列数, so a new MySettings reads it back while untouched values keep their
        ' defaults.
        Settings.列数 = 6
        Settings.Save()
        Dim fresh As New HandBoxLaunch.My.MySettings()
        Assert.Equal(6, fresh.列数)
        Assert.Equal("12345QWERTASDFGZXCVB", fresh.KeyNames)
        Assert.Equal(Keys.Delete, fresh.key_削除)
    End Sub
End Class
