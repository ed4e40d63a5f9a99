<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form名前変更
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TextBox名前 = New System.Windows.Forms.TextBox()
        Me.Button確定 = New System.Windows.Forms.Button()
        Me.Button中止 = New System.Windows.Forms.Button()
        Me.TextBoxキー = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'TextBox名前
        '
        Me.TextBox名前.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox名前.Location = New System.Drawing.Point(80, 24)
        Me.TextBox名前.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox名前.Name = "TextBox名前"
        Me.TextBox名前.Size = New System.Drawing.Size(416, 43)
        Me.TextBox名前.TabIndex = 0
        '
        'Button確定
        '
        Me.Button確定.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button確定.Location = New System.Drawing.Point(512, 16)
        Me.Button確定.Margin = New System.Windows.Forms.Padding(6)
        Me.Button確定.Name = "Button確定"
        Me.Button確定.Size = New System.Drawing.Size(128, 64)
        Me.Button確定.TabIndex = 1
        Me.Button確定.Text = "確定"
        Me.Button確定.UseVisualStyleBackColor = True
        '
        'Button中止
        '
        Me.Button中止.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button中止.Location = New System.Drawing.Point(656, 16)
        Me.Button中止.Margin = New System.Windows.Forms.Padding(6)
        Me.Button中止.Name = "Button中止"
        Me.Button中止.Size = New System.Drawing.Size(100, 64)
        Me.Button中止.TabIndex = 2
        Me.Button中止.Text = "中止"
        Me.Button中止.UseVisualStyleBackColor = True
        '
        'TextBoxキー
        '
        Me.TextBoxキー.BackColor = System.Drawing.Color.AntiqueWhite
        Me.TextBoxキー.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxキー.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxキー.ForeColor = System.Drawing.Color.Red
        Me.TextBoxキー.Location = New System.Drawing.Point(16, 24)
        Me.TextBoxキー.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBoxキー.Name = "TextBoxキー"
        Me.TextBoxキー.ReadOnly = True
        Me.TextBoxキー.Size = New System.Drawing.Size(48, 36)
        Me.TextBoxキー.TabIndex = 3
        Me.TextBoxキー.TabStop = False
        Me.TextBoxキー.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Form名前変更
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.AntiqueWhite
        Me.ClientSize = New System.Drawing.Size(778, 94)
        Me.ControlBox = False
        Me.Controls.Add(Me.TextBoxキー)
        Me.Controls.Add(Me.Button中止)
        Me.Controls.Add(Me.Button確定)
        Me.Controls.Add(Me.TextBox名前)
        Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.Name = "Form名前変更"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox名前 As System.Windows.Forms.TextBox
    Friend WithEvents Button確定 As System.Windows.Forms.Button
    Friend WithEvents Button中止 As System.Windows.Forms.Button
    Friend WithEvents TextBoxキー As System.Windows.Forms.TextBox
End Class
