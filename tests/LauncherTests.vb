''' <summary>
''' Drives the launcher through keys, mouse handlers and the hotkey message, and checks what it
''' shows, navigates to and starts. Each test writes its entries into its own box before first
''' touching Form, so Load reads them. Keys and hover go through the base class, which raises the
''' form's protected handlers. Launches are detected by the ".ran" file a test script leaves, polled
''' with WaitFor because the started process runs on its own.
''' </summary>
Public Class LauncherTests
    Inherits Launcher

    <Fact>
    Public Sub Buttons_take_the_entry_of_their_key_and_the_rest_goes_to_the_list()
        Entry("A Docs", isFolder:=True)
        Entry("A file.txt")
        Entry("Q run.sh")
        Entry("Q other.txt")
        Entry("w lower.txt")
        Entry(".hidden")
        Entry("notes.txt")
        Entry("Note", isFolder:=True)

        Assert.Equal("Docs", Button("A").Text)
        ' FilePaths is indexed by key position, and with the default KeyNames Q is index 5. When
        ' two entries share a key, one takes the button and the other goes to the list; here "A
        ' Docs" and "Q run.sh" win.
        Assert.Equal(Path.Combine(Box, "Q run.sh"), CType(Field("FilePaths"), String())(5))
        ' A lower-case prefix still matches the W key.
        Assert.Equal("lower", Button("W").Text)
        ' Unkeyed names, the losing duplicates and "Note" fill the list, and ".hidden" appears
        ' nowhere. The items are sorted ordinally because their displayed order isn't what is
        ' checked.
        Assert.Equal({"A file.txt", "Note", "Q other.txt", "notes.txt"}, Form.ListBoxファイル.Items.Cast(Of String)().OrderBy(Function(n) n, StringComparer.Ordinal).ToArray())
    End Sub

    <Fact>
    Public Sub Folder_icon_and_decoration_picture_are_shown()
        Dim b As String = Entry("B", isFolder:=True)
        Using red As New Bitmap(32, 32)
            Graphics.FromImage(red).Clear(Color.Red)
            red.Save(Path.Combine(b, "@icon.png"), Imaging.ImageFormat.Png)
            red.Save(Path.Combine(Box, "@icon.jpg"), Imaging.ImageFormat.Jpeg)
        End Using
        Dim narrow As Integer = Form.ClientSize.Width

        ' The pixel at (20,5) must come from the red picture, so the folder's @icon.png replaces
        ' the plain folder image.
        Assert.Equal(Color.Red.ToArgb(), CType(Button("B").Image, Bitmap).GetPixel(20, 5).ToArgb())
        Assert.True(Form.PictureBox1.Image IsNot Nothing)
        ' The decoration picture leaves more than 100 pixels of client area to the right of the
        ' last button.
        Assert.True(Form.ClientSize.Width > Form.Controls.OfType(Of Button)().Max(Function(x) x.Right) + 100)
    End Sub

    <Fact>
    Public Sub Launch_runs_files_links_and_opens_folders()
        Dim run As String = Script("Q run.sh")
        Dim target As String = Script("target.sh", Path.GetTempPath())
        ' A shortcut to a script outside the box checks that launching follows the .lnk to its
        ' target.
        HandBoxLaunch.Module1.ショートカットファイルの作成(Path.Combine(Box, "E go.lnk"), "", target)
        Dim docs As String = Entry("A Docs", isFolder:=True)
        ' A .launchlnk holds the name of an entry in the box. "Z gone" names nothing, so pressing
        ' T must leave the current folder unchanged.
        File.WriteAllText(Path.Combine(Box, "R docs.launchlnk"), "A Docs")
        File.WriteAllText(Path.Combine(Box, "T gone.launchlnk"), "Z gone")

        Press(Keys.Q)
        WaitFor(Function() File.Exists(run & ".ran"))
        Assert.True(File.Exists(run & ".ran"))
        Press(Keys.E)
        WaitFor(Function() File.Exists(target & ".ran"))
        Assert.True(File.Exists(target & ".ran"))
        File.Delete(target)

        Press(Keys.T)
        Assert.Equal(Box, Form.ランチフォルダ)
        Press(Keys.R)
        Assert.Equal(docs, Form.ランチフォルダ)
        ' Space returns to the box root, and A then enters Docs directly, putting the folder name
        ' in the title.
        Press(Keys.Space)
        Press(Keys.A)
        Assert.Equal(docs, Form.ランチフォルダ)
        Assert.Equal("Docs", Form.Text)
    End Sub

    <Fact>
    Public Sub Click_on_a_button_and_double_click_in_the_list_run_the_entry()
        Dim run As String = Script("Q run.sh")
        Dim listed As String = Script("listed.sh")
        Form.Refresh()

        ' A left-button down and up at (5,5) makes a click on the button.
        Dim args As New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)
        MouseCall(Button("Q"), "OnMouseDown", args)
        MouseCall(Button("Q"), "OnMouseUp", args)
        WaitFor(Function() File.Exists(run & ".ran"))
        Assert.True(File.Exists(run & ".ran"))

        Form.ListBoxファイル.SelectedItem = "listed.sh"
        MouseCall(Form.ListBoxファイル, "OnMouseDoubleClick", args)
        WaitFor(Function() File.Exists(listed & ".ran"))
        Assert.True(File.Exists(listed & ".ran"))
    End Sub

    <Fact>
    Public Sub Navigation_goes_into_back_up_and_home()
        Entry("A Docs", isFolder:=True)
        Entry(Path.Combine("A Docs", "B Work"), isFolder:=True)
        Form.Refresh()

        ' Going into A and then B shows the path in the title as "Docs ▶ Work", and Back goes up
        ' one level.
        Press(Keys.A)
        Press(Keys.B)
        Assert.Equal("Docs ▶ Work", Form.Text)
        Press(Keys.Back)
        Assert.Equal("Docs", Form.Text)
        Press(Keys.B)
        ' Tab leaves Work as Back does but also focuses B, the frame of the folder it left.
        Press(Keys.Tab)
        Assert.Equal("Docs", Form.Text)
        Assert.Equal(Button("B"), Form.ActiveControl)
        Press(Keys.Space)
        Assert.Equal(Box, Form.ランチフォルダ)

        Press(Keys.A)
        ' A lone Shift press returns to the box root.
        Press(Keys.ShiftKey Or Keys.Shift)
        Assert.Equal(Box, Form.ランチフォルダ)

        ' With the parent key set to Shift+P, the Shift held for that combination must not count
        ' as a lone press. The result is therefore Docs, not the root.
        HandBoxLaunch.My.MySettings.Default.Key_親 = Keys.Shift Or Keys.P
        Press(Keys.A)
        Press(Keys.B)
        KeyDown(Keys.ShiftKey Or Keys.Shift)
        Press(Keys.Shift Or Keys.P)
        KeyUp(Keys.ShiftKey)
        Assert.Equal("Docs", Form.Text)
    End Sub

    <Fact>
    Public Sub Up_and_down_move_one_row_of_the_layout()
        ' Ten columns by two rows over a 20-key layout: E is index 2 and D, the key below it, is
        ' index 12.
        HandBoxLaunch.My.MySettings.Default.列数 = 10
        HandBoxLaunch.My.MySettings.Default.行数 = 2
        HandBoxLaunch.My.MySettings.Default.KeyNames = "QWERTYUIOPASDFGHJKL;"
        Hover("E")

        Press(Keys.Down)
        Assert.Equal(12, Field("選択ix"))
        Assert.Equal(Button("D"), Form.ActiveControl)
        ' Down on the bottom row stays at 12, and Up returns to 2.
        Press(Keys.Down)
        Assert.Equal(12, Field("選択ix"))
        Press(Keys.Up)
        Assert.Equal(2, Field("選択ix"))
    End Sub

    <Fact>
    Public Sub Hide_and_call_up_by_the_hotkey_message()
        Dim hotkey As IntPtr = CType(Field("ホットキー識別"), IntPtr)
        Assert.Equal(New IntPtr(112 << 16), hotkey)
        Assert.True(Field("ホットキー有り"))

        ' Ctrl+E hides the window. A hotkey message with another identifier leaves it hidden,
        ' while the registered one shows it and puts the cursor over D's button.
        Press(Keys.Control Or Keys.E)
        Assert.False(Form.Visible)
        HotKeyMessage(New IntPtr(113 << 16))
        Assert.False(Form.Visible)
        HotKeyMessage(hotkey)
        Assert.True(Form.Visible)
        Assert.True(Button("D").RectangleToScreen(Button("D").ClientRectangle).Contains(Cursor.Position))
    End Sub

    <Fact>
    Public Sub Watch_shows_a_new_entry_by_itself()
        Form.Refresh()
        ' No reload is called because the launcher notices the new file on its own, hence the
        ' poll.
        Entry("W new.txt")
        WaitFor(Function() Button("W").Text = "new")
        Assert.Equal("new", Button("W").Text)
    End Sub

    <Fact>
    Public Sub Menu_items_follow_the_selection_and_show_their_keys()
        Entry("Q run.sh")
        Hover("W")
        ' Escape opens the context menu for the hovered frame. On an empty frame only folder
        ' creation is enabled, and its caption carries the frame's key and shortcut.
        Press(Keys.Escape)
        Assert.True(Form.ContextMenuStrip1.Visible)
        Assert.True(Form.フォルダ作成ToolStripMenuItem.Enabled)
        Assert.False(Form.削除ToolStripMenuItem.Enabled)
        Assert.False(Form.名前の変更ToolStripMenuItem.Enabled)
        Assert.Equal("W フォルダ作成(Ctrl+A)", Form.フォルダ作成ToolStripMenuItem.Text)
        Form.ContextMenuStrip1.Close()

        Hover("Q")
        Press(Keys.Escape)
        Assert.False(Form.フォルダ作成ToolStripMenuItem.Enabled)
        Assert.True(Form.削除ToolStripMenuItem.Enabled)
        Assert.True(Form.名前の変更ToolStripMenuItem.Enabled)
        Form.ContextMenuStrip1.Close()

        ' Each Ctrl shortcut must open its menu item's dropdown; the item's name serves as the
        ' failure message.
        For Each k In {(Keys.S, Form.設定ToolStripMenuItem), (Keys.F, Form.フォルダ開示ToolStripMenuItem), (Keys.G, Form.飾り画像_ToolStripMenuItem), (Keys.Q, Form.終了ToolStripMenuItem)}
            Press(Keys.Control Or k.Item1)
            Assert.True(k.Item2.DropDown.Visible, k.Item2.Name)
            Form.ContextMenuStrip1.Close()
        Next
    End Sub
End Class
