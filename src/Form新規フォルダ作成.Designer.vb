<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form新規フォルダ作成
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxフォルダ名 = New System.Windows.Forms.TextBox()
        Me.Button中止 = New System.Windows.Forms.Button()
        Me.Button作成 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(48, 40)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(183, 36)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "サブフォルダ名"
        '
        'TextBoxフォルダ名
        '
        Me.TextBoxフォルダ名.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxフォルダ名.Location = New System.Drawing.Point(32, 96)
        Me.TextBoxフォルダ名.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBoxフォルダ名.Name = "TextBoxフォルダ名"
        Me.TextBoxフォルダ名.Size = New System.Drawing.Size(240, 43)
        Me.TextBoxフォルダ名.TabIndex = 0
        '
        'Button中止
        '
        Me.Button中止.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button中止.Location = New System.Drawing.Point(304, 16)
        Me.Button中止.Margin = New System.Windows.Forms.Padding(6)
        Me.Button中止.Name = "Button中止"
        Me.Button中止.Size = New System.Drawing.Size(128, 48)
        Me.Button中止.TabIndex = 2
        Me.Button中止.Text = "中止"
        Me.Button中止.UseVisualStyleBackColor = True
        '
        'Button作成
        '
        Me.Button作成.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button作成.Location = New System.Drawing.Point(304, 88)
        Me.Button作成.Margin = New System.Windows.Forms.Padding(6)
        Me.Button作成.Name = "Button作成"
        Me.Button作成.Size = New System.Drawing.Size(132, 64)
        Me.Button作成.TabIndex = 1
        Me.Button作成.Text = "作成"
        Me.Button作成.UseVisualStyleBackColor = True
        '
        'Form新規フォルダ作成
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(454, 172)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button作成)
        Me.Controls.Add(Me.Button中止)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBoxフォルダ名)
        Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.Name = "Form新規フォルダ作成"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxフォルダ名 As System.Windows.Forms.TextBox
    Friend WithEvents Button中止 As System.Windows.Forms.Button
    Friend WithEvents Button作成 As System.Windows.Forms.Button
End Class
