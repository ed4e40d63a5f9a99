' Replaces the standard message box with a form whose buttons are set from the MessageBoxButtons
' value. It resizes itself to fit the message and, on Load, hands itself and ButtonOK to
' Formをマウス位置に配置. Both buttons turn black on hover and gray otherwise.
Option Strict On

Public Class Form_MsgBox

    Sub New(ByVal msg As String, ByVal title As String, ByVal mbb As MessageBoxButtons)
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化を追加します。

        Select Case mbb
            Case MessageBoxButtons.OK
                ' With only OK, Cancel is hidden and OK is centered, e.g. form width 300 and
                ' button width 80 gives x = 110.
                ButtonCancel.Visible = False
                ButtonOK.Location = New Point(CInt(Me.Width * 0.5 - ButtonOK.Width * 0.5), ButtonOK.Location.Y)
            ' OKCancel keeps the designer layout; any other value also leaves it unchanged.
            Case MessageBoxButtons.OKCancel
            Case MessageBoxButtons.YesNo
                ButtonOK.Text = "Yes"
                ButtonCancel.Text = "No"
        End Select

        Me.Text = title
        TextboxMsg.Text = "　" & msg
        width計算(msg)
    End Sub

    Private Sub FormMsgBox_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Formをマウス位置に配置(Me, ButtonOK)
    End Sub

    Private Sub width計算(ByVal txt As String)
        Dim Ft As Font = TextboxMsg.Font
        Dim 高さ合計 As Integer
        Dim LINES As String() = Split(txt, vbNewLine)
        Dim MaxWidth As Integer = 0
        For Each LINE As String In LINES
            ' Each line is measured with a trailing full-width space, balancing the one that leads
            ' the displayed text.
            Dim tSize As Size = TextRenderer.MeasureText(LINE & "　", Ft)
            Dim tWidth As Integer = tSize.Width
            高さ合計 += tSize.Height
            MaxWidth = Math.Max(MaxWidth, tWidth)
        Next
        ' 高さ合計 sums pixel line heights plus 16 padding; delY can be negative, shrinking the form,
        ' and the textbox follows through its all-side anchors.
        Dim delY As Integer = 高さ合計 + 16 - TextboxMsg.Height
        Dim delX As Integer = MaxWidth - TextboxMsg.Width
        ' The form only widens, never narrows; the buttons shift by half the growth, e.g. delX 40
        ' moves them 20 pixels right to stay centered.
        If delX > 0 Then
            Me.Width += delX
            Dim delP As New Size(CInt(delX * 0.5), 0)
            ButtonCancel.Location += delP
            ButtonOK.Location += delP
        End If
        Me.Height += delY
    End Sub


    Private Sub ButtonCancel_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.MouseEnter
        ButtonCancel.ForeColor = Color.Black
    End Sub

    Private Sub ButtonCancel_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.MouseLeave
        ButtonCancel.ForeColor = Color.Gray
    End Sub
    Private Sub ButtonOK_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.MouseEnter
        ButtonOK.ForeColor = Color.Black
    End Sub
    Private Sub ButtonOK_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.MouseLeave
        ButtonOK.ForeColor = Color.Gray
    End Sub
End Class
