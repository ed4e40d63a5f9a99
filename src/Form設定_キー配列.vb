''' <summary>
''' Lets the user set up the key grid: on load it fills the row count, column count and key string
''' from My.Settings, and on confirm it writes them back, saves them and calls Form1.再構築. Picking a
''' layout type or toggling the number row rebuilds the key string and the counts from a QWERTY
''' table supplied by the nested 字列取得 class. The window opens collapsed; Button詳細 expands it to the
''' height saved at load.
''' </summary>
Public Class Form設定_キー配列
    ''' <summary>
    ''' Full designed height, captured in Load before the window is collapsed.
    ''' </summary>
    Dim HeightSave As Integer

    Private Sub Form設定_キー配列_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        HeightSave = Me.Height
        ' Title-bar and border height (Height minus ClientSize.Height) plus the bottom edge of
        ' Button詳細 and a 4-pixel margin, so only the controls down to that button stay visible.
        Me.Height = Me.Height - Me.ClientSize.Height + Me.Button詳細.Top + Me.Button詳細.Height + 4

        Me.NumericUpDown行数.Value = My.Settings.行数
        Me.NumericUpDown列数.Value = My.Settings.列数
        Me.TextBoxキー配列文字列.Text = My.Settings.KeyNames

        Me.Button閉じる.Select()
    End Sub

    Sub キー配列文字列作成()
        Dim 字列取得 As New 字列取得(Me.CheckBox数字行有り.Checked)
        Dim 左手字列 As String = 字列取得.左手分取得()

        Dim 列数 As Integer = 5
        Dim 行数 As Integer = 3
        If Me.CheckBox数字行有り.Checked Then
            行数 = 4
        End If
        Dim 初期選択ボタン As String = "D"
        ' Any other text keeps the left-hand defaults. For example, with the number row, 両手用 gives
        ' 10 columns, 4 rows and "1234567890QWERTYUIOP…". 左手下側 puts the right-hand rows first and
        ' doubles the row count, so the left half ends up below.
        Select Case ComboBox配列型.Text
            Case "左手用"
                左手字列 = 字列取得.左手分取得()
            Case "右手用"
                左手字列 = 字列取得.右手分取得()
                初期選択ボタン = "K"
            Case "両手用"
                左手字列 = 字列取得.両手分取得()
                列数 = 10
            Case "左手下側"
                左手字列 = 字列取得.右手分取得() & 字列取得.左手分取得()
                行数 = 行数 * 2
            Case "左手上側"
                左手字列 = 字列取得.左手分取得() & 字列取得.右手分取得()
                行数 = 行数 * 2
        End Select

        Me.NumericUpDown列数.Value = 列数
        Me.NumericUpDown行数.Value = 行数
        Me.TextBox初期選択ボタン.Text = 初期選択ボタン

        Me.TextBoxキー配列文字列.Text = 左手字列
    End Sub

    Private Sub ComboBox配列型_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox配列型.SelectedIndexChanged
        キー配列文字列作成()
    End Sub

    Private Sub CheckBox数字行有り_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox数字行有り.CheckedChanged
        キー配列文字列作成()
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub NumericUpDown列数_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown列数.ValueChanged
    End Sub

    Private Sub NumericUpDown行数_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown行数.ValueChanged
    End Sub

    Private Sub Button詳細_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button詳細.Click
        Me.Height = HeightSave
        Me.Button詳細.Visible = False
    End Sub

    Private Sub Button確定_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button確定.Click
        ' All three settings are saved before Form1.再構築 runs, so the rebuild sees the new values.
        My.Settings.行数 = Me.NumericUpDown行数.Value
        My.Settings.列数 = Me.NumericUpDown列数.Value
        My.Settings.KeyNames = Me.TextBoxキー配列文字列.Text
        My.Settings.Save()
        Form1.再構築()
    End Sub

    Private Sub Button閉じる_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button閉じる.Click
        Me.Close()
    End Sub

    Private Sub TextBox初期選択ボタン_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox初期選択ボタン.KeyDown
    End Sub

    Private Sub TextBox初期選択ボタン_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox初期選択ボタン.KeyPress
        ' Clearing the box first keeps it to the single character being typed.
        TextBox初期選択ボタン.Text = ""
        Dim 指定 As String = e.KeyChar.ToString.ToUpper
        Dim キー配列文字列 As String = TextBoxキー配列文字列.Text
        ' A typed "k" becomes "K" if it is in the key string; a character not in the string is
        ' replaced by the string's first character.
        If InStr(1, キー配列文字列, 指定) = 0 Then
            指定 = Mid(キー配列文字列, 1, 1)
        End If
        e.KeyChar = 指定
    End Sub

    Private Sub TextBox初期選択ボタン_TextChanged(sender As Object, e As EventArgs) Handles TextBox初期選択ボタン.TextChanged
    End Sub

    Public Class 字列取得
        ''' <summary>
        ''' Indexed as (row, hand): row 0 holds the digits and row 3 the bottom letters; hand 0
        ''' holds the left five keys and hand 1 the right five.
        ''' </summary>
        Dim 字列(4, 1) As String
        ''' <summary>
        ''' 0 with the number row, 1 without, so every generator skips the digits when they are off.
        ''' </summary>
        Dim 開始行 As Integer

        Public Sub New(ByVal 数字行有り As Boolean)
            If 数字行有り Then
                開始行 = 0
            Else
                開始行 = 1
            End If
            字列(0, 0) = "12345"
            字列(1, 0) = "QWERT"
            字列(2, 0) = "ASDFG"
            字列(3, 0) = "ZXCVB"
            字列(0, 1) = "67890"
            字列(1, 1) = "YUIOP"
            字列(2, 1) = "HJKL;"
            字列(3, 1) = "NM,./"
        End Sub

        Public Function 左手分取得() As String
            Return 片手分取得(0)
        End Function
        Public Function 右手分取得() As String
            Return 片手分取得(1)
        End Function
        Private Function 片手分取得(ByVal 列n As Integer) As String
            Dim str As New System.Text.StringBuilder()
            ' Without the number row, the left hand gives "QWERTASDFGZXCVB".
            For n As Integer = 開始行 To 3
                str.Append(字列(n, 列n))
            Next
            Return str.ToString
        End Function
        Public Function 両手分取得() As String
            Dim str As New System.Text.StringBuilder()
            For n As Integer = 開始行 To 3
                ' Left and right halves are joined per row, so each ten-character run forms one
                ' full keyboard row.
                str.Append(字列(n, 0))
                str.Append(字列(n, 1))
            Next
            Return str.ToString
        End Function
    End Class

End Class
