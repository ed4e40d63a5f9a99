' Lets the user toggle whether the program starts with Windows, by creating or deleting a shortcut
' in the user's Startup folder. On load, the checkbox shows whether that shortcut exists; each
' later toggle adds or removes it.
Option Explicit On
Option Strict On

Public Class Form設定_スタートアップ

    Private Sub Form設定_スタートアップ_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Formをマウス位置に配置(Me, CheckBoxスタートアップに登録)

        ' Setting Checked here can raise CheckedChanged, which is harmless because registering
        ' skips an existing shortcut.
        CheckBoxスタートアップに登録.Checked = IO.File.Exists(ショートカットファイルパス名)

    End Sub

    ''' <summary>
    ''' The name comes from the assembly name, so an assembly "App" maps to Startup\App.lnk.
    ''' </summary>
    Private Function ショートカットファイルパス名() As String
        Dim folder = Environment.GetFolderPath(Environment.SpecialFolder.Startup)
        Dim shortcutName = My.Application.Info.AssemblyName & ".lnk"

        Return IO.Path.Combine(folder, shortcutName)
    End Function

    Private Sub CheckBoxスタートアップに登録_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxスタートアップに登録.CheckedChanged
        If CheckBoxスタートアップに登録.Checked Then
            スタートアップに登録()
        Else
            スタートアップから削除()
        End If
    End Sub

    Private Sub スタートアップに登録()
        Dim exePath = Application.ExecutablePath
        Dim linkPath = ショートカットファイルパス名()
        ' An existing shortcut is left untouched rather than recreated.
        If Not IO.File.Exists(linkPath) Then
            ショートカットファイルの作成(linkPath, "", exePath)
        End If
    End Sub

    Private Sub スタートアップから削除()
        Dim linkPath = ショートカットファイルパス名()

        If IO.File.Exists(linkPath) Then
            IO.File.Delete(linkPath)
        End If
    End Sub

    Private Sub Button閉じる_Click(sender As Object, e As EventArgs) Handles Button閉じる.Click
        Me.Close()
    End Sub

    Private Sub Buttonキー設定_Click(sender As Object, e As EventArgs)
        Dim myForm = New Form設定_キー機能
        myForm.ShowDialog()
        myForm.Dispose()
    End Sub
End Class
