''' <summary>
''' Three browse buttons share one file dialog to put a chosen program path into their matching text
''' boxes, and OK saves My.Settings before closing the form.
''' </summary>
Public Class Formシャットダウン前処理指定

    Private Sub ButtonOK_Click(sender As System.Object, e As System.EventArgs) Handles ButtonOK.Click
        ' Saving happens before Close so the settings are written to disk before the form goes
        ' away.
        My.Settings.Save()
        Me.Close()
    End Sub

    Private Sub Button参照D_Click(sender As System.Object, e As System.EventArgs) Handles Button参照D.Click
        getFilePath(TextBox_D)
    End Sub

    Private Sub Button参照K_Click(sender As System.Object, e As System.EventArgs) Handles Button参照K.Click
        getFilePath(TextBox_K)
    End Sub

    Private Sub Button参照B_Click(sender As System.Object, e As System.EventArgs) Handles Button参照B.Click
        getFilePath(TextBox_B)
    End Sub

    Private Sub getFilePath(ByVal txtbox As System.Windows.Forms.TextBox)
        With OpenFileDialog1
            '初期表示ファイル設定
            .FileName = txtbox.Text
            'フィルタ
            .Filter = "実行ファイル(*.exe;*.lnk;*.bat;*.cmd)|*.exe;*.lnk;*.bat;*.cmd|All files(*.*)|*.*"
            'ダイアログを表示する
            .ShowDialog()
            ' Cancelling leaves FileName at the value preset from the text box, so the text box is
            ' left unchanged.
            txtbox.Text = .FileName
        End With
    End Sub
End Class
