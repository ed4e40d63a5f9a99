Public Class Form設定_ランチフォルダ

    Private Sub Form設定_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBoxフォルダ.Text = My.Settings.LunchBoxPath

    End Sub

    ''' <summary>
    ''' Empty text clears the setting and uses the default folder; a folder that does not exist
    ''' changes nothing.
    ''' </summary>
    Private Sub ButtonOK_Click(sender As Object, e As EventArgs) Handles ButtonOK.Click
        Dim path As String
        path = TextBoxフォルダ.Text
        If path <> "" Then
            If System.IO.Directory.Exists(path) = False Then
                MsgBox("指定したフォルダが存在しません")
                Return
            End If
            基本フォルダ = path
            My.Settings.LunchBoxPath = 基本フォルダ
        Else
            My.Settings.LunchBoxPath = ""
            基本フォルダ = 標準基本フォルダ()
        End If
    End Sub

    ''' <summary>
    ''' Opens the folder through the shell, or the default folder when the box is empty. A folder
    ''' that cannot be opened shows the reason.
    ''' </summary>
    Private Sub Buttonフォルダ_Click(sender As Object, e As EventArgs) Handles Buttonフォルダ.Click
        Dim path As String = TextBoxフォルダ.Text
        If path = "" Then
            path = 標準基本フォルダ()
        End If
        Try
            System.Diagnostics.Process.Start(path)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub 半透明化()
        Me.Opacity = 0
    End Sub
End Class
