Imports HandBoxLaunch

Public Class FileTests
    Inherits Launcher

    ''' <summary>
    ''' Reads the link registry kept in the launch folder. Tests compare it trimmed, so an emptied
    ''' registry reads as "". Each line pairs a link file name with the entry it points to,
    ''' separated by a tab.
    ''' </summary>
    Private ReadOnly Property Links As String
        Get
            Return File.ReadAllText(Path.Combine(Box, "@FolderLinks.txt"))
        End Get
    End Property

    <Fact>
    Public Sub New_folder_takes_the_key_of_the_empty_frame()
        ' Only Q gets an entry, so W and E stay empty frames, and Ctrl+A on the occupied Q can
        ' show its refusal in the title.
        Entry("Q run.sh")
        Hover("W")
        ' OnDialog is armed before the key press because the dialog opens modally inside Press.
        ' The timer fills in the dialog while Press is still waiting.
        OnDialog(Of Form新規フォルダ作成)(Sub(d)
                                          d.TextBoxフォルダ名.Text = "Work"
                                          d.Button作成.PerformClick()
                                      End Sub)
        Press(Keys.Control Or Keys.A)
        ' The new folder takes the hovered frame's key as a prefix. "W" plus a space plus "Work"
        ' gives "W Work", which is why the W button then reads "Work".
        Assert.True(Directory.Exists(Path.Combine(Box, "W Work")))
        ' The caption can lag behind the folder's creation, so the test polls for up to WaitFor's
        ' ten seconds before asserting.
        WaitFor(Function() Button("W").Text = "Work")
        Assert.Equal("Work", Button("W").Text)

        Hover("E")
        OnDialog(Of Form新規フォルダ作成)(Sub(d) d.Button中止.PerformClick())
        Press(Keys.Control Or Keys.A)
        ' Cancelling creates nothing, so only the W folder is counted; Q's entry is a file, not a
        ' directory.
        Assert.Equal(1, Directory.GetDirectories(Box).Length)

        Hover("Q")
        Press(Keys.Control Or Keys.A)
        ' An occupied frame gets no folder; the launcher writes its message into the window title
        ' instead.
        Assert.Equal("★空き欄に作成して下さい", Form.Text)
    End Sub

    <Fact>
    Public Sub Rename_splits_key_and_name_and_links_follow_the_folder()
        Entry("Q run.sh")
        Dim docs As String = Entry("A Docs", isFolder:=True)
        ' Registering through the form's link-manager field writes the registry line pairing "T
        ' Docs.launchlnk" with Docs. The reload makes the T button show it.
        Field("リンク管理").登録(Path.Combine(Box, "T Docs.launchlnk"), docs)
        Form.ランチフォルダ読込表示()

        Hover("Q")
        ' The dialog splits "Q run.sh" into key "Q" and name "run" and keeps the extension, so
        ' entering "go" yields "Q go.sh".
        OnDialog(Of Form名前変更)(Sub(d)
                                  Assert.Equal("Q", d.TextBoxキー.Text)
                                  Assert.Equal("run", d.TextBox名前.Text)
                                  d.TextBox名前.Text = "go"
                                  d.Button確定.PerformClick()
                              End Sub)
        Press(Keys.F2)
        Assert.True(File.Exists(Path.Combine(Box, "Q go.sh")))

        Hover("A")
        OnDialog(Of Form名前変更)(Sub(d)
                                  d.TextBox名前.Text = "Papers"
                                  d.Button確定.PerformClick()
                              End Sub)
        Press(Keys.F2)
        ' Renaming the folder rewrites the registry's target as well, so pressing T afterwards
        ' still enters the renamed folder.
        Assert.Equal("T Papers.launchlnk" & vbTab & "A Papers", Links.Trim())
        Form.ランチフォルダ読込表示()
        Press(Keys.T)
        Assert.Equal(Path.Combine(Box, "A Papers"), Form.ランチフォルダ)

        ' Space returns to the launch folder root. Renaming the link itself then changes only the
        ' left half of its registry line.
        Press(Keys.Space)
        Hover("T")
        OnDialog(Of Form名前変更)(Sub(d)
                                  d.TextBox名前.Text = "Ppr"
                                  d.Button確定.PerformClick()
                              End Sub)
        Press(Keys.F2)
        Assert.Equal("T Ppr.launchlnk" & vbTab & "A Papers", Links.Trim())
    End Sub

    <Fact>
    Public Sub Delete_asks_for_a_folder_and_removes_a_file_with_its_link()
        Dim docs As String = Entry("A Docs", isFolder:=True)
        Field("リンク管理").登録(Path.Combine(Box, "T Docs.launchlnk"), docs)
        Dim listed As String = Entry("notes.txt")
        Form.ランチフォルダ読込表示()

        Hover("A")
        ' Deleting a folder asks for confirmation: Cancel keeps it, and OK removes it.
        OnDialog(Of Form_MsgBox)(Sub(d) d.ButtonCancel.PerformClick())
        Press(Keys.Delete)
        Assert.True(Directory.Exists(docs))
        OnDialog(Of Form_MsgBox)(Sub(d) d.ButtonOK.PerformClick())
        Press(Keys.Delete)
        Assert.False(Directory.Exists(docs))

        Hover("T")
        ' No dialog is armed here, so deleting the link file must proceed unasked. It also removes
        ' its line from the registry.
        Press(Keys.Delete)
        Assert.False(File.Exists(Path.Combine(Box, "T Docs.launchlnk")))
        Assert.Equal("", Links.Trim())

        ' With the list focused, Delete acts on the selected list item rather than on the hovered
        ' button.
        Form.ListBoxファイル.Focus()
        Form.ListBoxファイル.SelectedItem = "notes.txt"
        Press(Keys.Delete)
        Assert.False(File.Exists(listed))
    End Sub

    <Fact>
    Public Sub Copy_cut_and_paste_into_empty_frames()
        Entry("Q run.sh")
        Hover("Q")
        ' Copy and paste onto an empty frame renames the copy with the new key: "Q run.sh" becomes
        ' "W run.sh", and the source stays.
        Press(Keys.Control Or Keys.C)
        Hover("W")
        Press(Keys.Control Or Keys.V)
        Assert.True(File.Exists(Path.Combine(Box, "W run.sh")))
        Assert.True(File.Exists(Path.Combine(Box, "Q run.sh")))

        ' The reload lets the W button know the pasted file before it is cut. Cut then paste moves
        ' it, so W's file is gone once E has it.
        Form.ランチフォルダ読込表示()
        Hover("W")
        Press(Keys.Control Or Keys.X)
        Hover("E")
        Press(Keys.Control Or Keys.V)
        Assert.True(File.Exists(Path.Combine(Box, "E run.sh")))
        Assert.False(File.Exists(Path.Combine(Box, "W run.sh")))

        ' Another program's file list without a drop effect is pasted as a copy.
        Form.ランチフォルダ読込表示()
        System.Windows.Forms.Clipboard.SetData(DataFormats.FileDrop, {Path.Combine(Box, "Q run.sh")})
        Hover("R")
        Press(Keys.Control Or Keys.V)
        Assert.True(File.Exists(Path.Combine(Box, "R run.sh")))
    End Sub

    <Fact>
    Public Sub Pasting_a_folder_asks_to_copy_or_link()
        Dim docs As String = Entry("A Docs", isFolder:=True)
        Entry(Path.Combine("A Docs", "inner.txt"))
        Form.ランチフォルダ読込表示()
        Hover("A")
        Press(Keys.Control Or Keys.C)

        ' Each pass answers the copy-or-link dialog differently. Cancel must leave only Docs, Copy
        ' puts the folder and its file under W, and the link answer writes a .launchlnk at T
        ' instead of copying.
        For Each answer In {"中止", "コピー", "リンク作成"}
            Form.ランチフォルダ読込表示()
            Hover(If(answer = "リンク作成", "T", "W"))
            OnDialog(Of Formペースト種別指定)(Sub(d) CType(d.Controls.Find(answer, True)(0), Button).PerformClick())
            Press(Keys.Control Or Keys.V)
            ' Only the Cancel pass can check the entry count, because the later passes add
            ' entries.
            If answer = "中止" Then Assert.Equal(1, Directory.GetFileSystemEntries(Box).Length)
        Next
        Assert.True(File.Exists(Path.Combine(Box, "W Docs", "inner.txt")))
        Assert.Equal("T Docs.launchlnk" & vbTab & "A Docs", Links.Trim())
        Form.ランチフォルダ読込表示()
        Press(Keys.T)
        Assert.Equal(docs, Form.ランチフォルダ)
    End Sub

    <Fact>
    Public Sub Drops_link_copy_or_move_files_and_set_pictures()
        ' The drop sources live outside the box so that a move can be seen leaving their folder.
        Dim outside As String = Path.Combine(Path.GetTempPath(), "hbl-drop-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(outside)
        Dim x As String = Path.Combine(outside, "x.txt")
        File.WriteAllText(x, "x")
        Dim picture As String = Path.Combine(outside, "p.png")
        ' The picture is 400×800; dropped on a folder button it becomes that folder's icon at
        ' 16×32, keeping the 1:2 ratio.
        Using bmp As New Bitmap(400, 800)
            bmp.Save(picture, Imaging.ImageFormat.Png)
        End Using
        Dim docs As String = Entry("A Docs", isFolder:=True)
        Form.ランチフォルダ読込表示()
        ' Wraps one path in FileDrop data, as a drag from another program would carry it.
        Dim files = Function(p As String) New DataObject(DataFormats.FileDrop, {p})

        ' With no effect forced, a drop makes a shortcut named with the frame's key, "W x.lnk",
        ' that points at the original.
        Drop(Button("W"), files(x))
        Assert.Equal(x, Module1.GetLinkTargetPath(Path.Combine(Box, "W x.lnk")))
        ' Forcing Copy copies the file into the frame under its key, leaving the source in place.
        Drop(Button("E"), files(x), DragDropEffects.Copy)
        Assert.True(File.Exists(Path.Combine(Box, "E x.txt")))
        Entry(Path.Combine("A Docs", ".hidden"))
        ' A move onto a folder button puts the file inside that folder under a key, "1 x.txt"
        ' here, even though Docs already holds a dot-named entry.
        Drop(Button("A"), files(x), DragDropEffects.Move)
        Assert.True(File.Exists(Path.Combine(docs, "1 x.txt")))
        Assert.False(File.Exists(x))

        Drop(Button("A"), files(picture))
        Using icon As Image = Image.FromFile(Path.Combine(docs, "@icon.png"))
            Assert.Equal(New Size(16, 32), icon.Size)
        End Using
        ' Dropped on the list, the picture becomes the box's decoration picture, scaled to the
        ' picture box's height.
        Drop(Form.ListBoxファイル, files(picture))
        Using deco As Image = Image.FromFile(Path.Combine(Box, "@icon.jpg"))
            Assert.Equal(Form.PictureBox1.Height, deco.Height)
        End Using

        ' The Text part holds the address, a backslash and a title, while "UniformResourceLocator"
        ' holds the address. The drop writes "R Example.url", named from the text after the
        ' backslash, with a URL= line.
        Dim url As New DataObject(DataFormats.Text, "http://example.com/\Example")
        url.SetData("UniformResourceLocator", "http://example.com/")
        Drop(Button("R"), url)
        Assert.Contains("URL=http://example.com/", File.ReadAllText(Path.Combine(Box, "R Example.url")))
        Directory.Delete(outside, True)
    End Sub

    <Fact>
    Public Sub Picture_menu_deletes_the_picture_and_restores_the_folder_icon()
        ' Both pictures exist before Form is first touched, so Load already shows them.
        Dim b As String = Entry("B", isFolder:=True)
        Using bmp As New Bitmap(64, 64)
            bmp.Save(Path.Combine(b, "@icon.png"), Imaging.ImageFormat.Png)
            bmp.Save(Path.Combine(Box, "@icon.jpg"), Imaging.ImageFormat.Jpeg)
        End Using
        Assert.True(Form.PictureBox1.Image IsNot Nothing)

        Hover("B")
        ' Ctrl+G opens the picture menu with B hovered, which enables the item that resets B's
        ' folder icon.
        Press(Keys.Control Or Keys.G)
        Assert.True(Form.ToolStripMenuItemフォルダアイコンの通常化.Enabled)
        Form.ToolStripMenuItemフォルダアイコンの通常化.PerformClick()
        Assert.False(File.Exists(Path.Combine(b, "@icon.png")))
        Form.ToolStripMenuItem_飾り画像削除.PerformClick()
        Assert.False(File.Exists(Path.Combine(Box, "@icon.jpg")))
        ' Once the decoration picture is deleted, the list is the first control in Panel1.
        Assert.Equal(Form.ListBoxファイル, Form.Panel1.Controls(0))
    End Sub
End Class
