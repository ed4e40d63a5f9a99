''' <summary>
''' Dialog shown at the mouse with リンク作成 preselected; each of the three buttons stores its own
''' control name in 指令 and closes the form, for the caller to read afterwards.
''' </summary>
Public Class Formペースト種別指定

    Public 指令 As String

    Private Sub Formペースト種別指定_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Formをマウス位置に配置(Me, リンク作成)
        リンク作成.[Select]()
    End Sub
    Private Sub コピー_Click(sender As Object, e As EventArgs) Handles コピー.Click
        Me.終了(コピー)
    End Sub
    Private Sub リンク作成_Click(sender As Object, e As EventArgs) Handles リンク作成.Click
        Me.終了(リンク作成)
    End Sub
    Private Sub 中止_Click(sender As Object, e As EventArgs) Handles 中止.Click
        Me.終了(中止)
    End Sub
    Private Sub 終了(b As Button)
        Me.指令 = b.Name
        Me.Close()
    End Sub
    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        Dim パス As String = Label1.Text
        ' Text without a drive colon in position two is normalised first.
        If Mid(パス, 2, 1) <> ":" Then
            パス = path正規化(パス)
        End If
        Form1.実行(パス)
    End Sub
End Class
