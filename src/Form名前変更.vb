' Rename dialog that splits FileName into a one-character key (the first character when a space
' follows it, or the whole name if it is one character long) and the remaining name, edits both,
' and rebuilds newFileName with the original extension. Cancel leaves newFileName empty.
Imports System.IO

Public Class Form名前変更

    Public FileName As String       '提案するファイル名
    Public newFileName As String    '確定したファイル名
    Private 拡張子 As String        'FileName から取得


    Private Sub Form名前変更_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Formをマウス位置に配置(Me, Me.TextBox名前)
        Dim 名前 As String = Path.GetFileNameWithoutExtension(FileName)
        拡張子 = Path.GetExtension(FileName)
        Dim キー As String
        ' For example, "a report.txt" gives key "a" and name "report".
        If Mid(名前, 2, 1) = " " Then
            キー = Mid(名前, 1, 1)
            名前 = Mid(名前, 3)
        Else
            If Len(名前) = 1 Then
                キー = 名前
                名前 = ""
            Else
                キー = ""
            End If
        End If

        TextBoxキー.Text = キー
        TextBox名前.Text = 名前
    End Sub
    Private Sub Button中止_Click(sender As Object, e As EventArgs) Handles Button中止.Click
        Me.newFileName = ""
        Me.Close()
    End Sub


    Private Sub TextBox名前_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox名前.KeyDown
        If e.KeyCode = Keys.Enter Then
            確定()
        End If
    End Sub

    Private Sub Button確定_Click(sender As Object, e As EventArgs) Handles Button確定.Click
        確定()
    End Sub
    Private Sub 確定()
        ' Trim drops the joining space when a box is empty: key "" and name "x" give "x.txt".
        Me.newFileName = Trim(TextBoxキー.Text & " " & TextBox名前.Text) & Me.拡張子
        Me.Close()
    End Sub

    Private Sub TextBox名前_TextChanged(sender As Object, e As EventArgs) Handles TextBox名前.TextChanged

    End Sub

    Private Sub Button確定_DragOver(sender As Object, e As DragEventArgs) Handles Button確定.DragOver

    End Sub
End Class
