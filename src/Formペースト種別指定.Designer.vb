<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Formペースト種別指定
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
        Me.コピー = New System.Windows.Forms.Button()
        Me.リンク作成 = New System.Windows.Forms.Button()
        Me.中止 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'コピー
        '
        Me.コピー.Location = New System.Drawing.Point(496, 80)
        Me.コピー.Margin = New System.Windows.Forms.Padding(6)
        Me.コピー.Name = "コピー"
        Me.コピー.Size = New System.Drawing.Size(240, 60)
        Me.コピー.TabIndex = 0
        Me.コピー.Text = "コピー貼り付け(&V)"
        Me.コピー.UseVisualStyleBackColor = True
        '
        'リンク作成
        '
        Me.リンク作成.Location = New System.Drawing.Point(224, 80)
        Me.リンク作成.Margin = New System.Windows.Forms.Padding(6)
        Me.リンク作成.Name = "リンク作成"
        Me.リンク作成.Size = New System.Drawing.Size(256, 60)
        Me.リンク作成.TabIndex = 1
        Me.リンク作成.Text = "リンク作成(&F)"
        Me.リンク作成.UseVisualStyleBackColor = True
        '
        '中止
        '
        Me.中止.Location = New System.Drawing.Point(16, 76)
        Me.中止.Margin = New System.Windows.Forms.Padding(6)
        Me.中止.Name = "中止"
        Me.中止.Size = New System.Drawing.Size(176, 60)
        Me.中止.TabIndex = 2
        Me.中止.Text = "中止(&C)"
        Me.中止.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(40, 28)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(21, 30)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = " "
        '
        'Formペースト種別指定
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(765, 151)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.中止)
        Me.Controls.Add(Me.リンク作成)
        Me.Controls.Add(Me.コピー)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(6, 8, 6, 8)
        Me.Name = "Formペースト種別指定"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents コピー As System.Windows.Forms.Button
    Friend WithEvents リンク作成 As System.Windows.Forms.Button
    Friend WithEvents 中止 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
