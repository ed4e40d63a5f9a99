''' <summary>
''' Checks that starting the launcher on a box holding a keyed folder, a keyed file and an unkeyed
''' file fills their buttons, lists the rest, and finds the default button definition beside the
''' executable.
''' </summary>
Public Class StartTests
    Inherits Launcher

    <Fact>
    Public Sub Start_loads_the_launch_folder_onto_the_buttons_and_the_list()
        Entry("A Docs", isFolder:=True)
        Entry("Q run.sh")
        Entry("notes.txt")

        Assert.Equal("Docs", Button("A").Text)
        Assert.Equal("run", Button("Q").Text)
        Assert.NotNull(Button("Q").Image)
        Assert.Equal("", Button("W").Text)
        Assert.Equal({"notes.txt"}, Form.ListBoxファイル.Items.Cast(Of String)().ToArray())
        Assert.Equal(Box, Form.ランチフォルダ)
        Assert.True(File.Exists(Path.Combine(HandBoxLaunch.My.MyProject.Application.Info.DirectoryPath, "def", "ButtonDef", "A.xml")))
    End Sub
End Class
