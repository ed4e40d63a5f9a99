Option Explicit On
Option Strict On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form設定_スタートアップ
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
        Me.CheckBoxスタートアップに登録 = New System.Windows.Forms.CheckBox()
        Me.Button閉じる = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'CheckBoxスタートアップに登録
        '
        Me.CheckBoxスタートアップに登録.AutoSize = True
        Me.CheckBoxスタートアップに登録.Location = New System.Drawing.Point(64, 32)
        Me.CheckBoxスタートアップに登録.Name = "CheckBoxスタートアップに登録"
        Me.CheckBoxスタートアップに登録.Size = New System.Drawing.Size(234, 34)
        Me.CheckBoxスタートアップに登録.TabIndex = 0
        Me.CheckBoxスタートアップに登録.Text = "スタートアップに登録"
        Me.CheckBoxスタートアップに登録.UseVisualStyleBackColor = True
        '
        'Button閉じる
        '
        Me.Button閉じる.Location = New System.Drawing.Point(80, 104)
        Me.Button閉じる.Name = "Button閉じる"
        Me.Button閉じる.Size = New System.Drawing.Size(192, 64)
        Me.Button閉じる.TabIndex = 1
        Me.Button閉じる.Text = "閉じる (&X)"
        Me.Button閉じる.UseVisualStyleBackColor = True
        '
        'Form設定_スタートアップ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(364, 193)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button閉じる)
        Me.Controls.Add(Me.CheckBoxスタートアップに登録)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "Form設定_スタートアップ"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "スタートアップ設定"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CheckBoxスタートアップに登録 As System.Windows.Forms.CheckBox
    Friend WithEvents Button閉じる As System.Windows.Forms.Button
End Class
