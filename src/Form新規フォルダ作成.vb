''' <summary>
''' Dialog that takes a folder name and closes three ways; the caller can tell a cancel from a
''' create only by the public 中止 flag, which Load resets and only Button中止 sets.
''' </summary>
Public Class Form新規フォルダ作成

    Public 中止 As Boolean

    Private Sub Form新規フォルダ作成_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Formをマウス位置に配置(Me, TextBoxフォルダ名)
        TextBoxフォルダ名.Select()
        中止 = False
    End Sub

    Private Sub Button中止_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button中止.Click
        中止 = True
        Me.Close()
    End Sub

    Private Sub Button作成_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button作成.Click
        Me.Close()
    End Sub

    Private Sub TextBoxフォルダ名_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxフォルダ名.KeyDown
        ' Enter closes like Button作成, leaving 中止 False, so it counts as a create.
        If e.KeyCode = Keys.Enter Then
            Me.Close()
        End If
    End Sub
End Class
