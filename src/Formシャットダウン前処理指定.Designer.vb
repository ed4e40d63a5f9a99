<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Formシャットダウン前処理指定
    Inherits System.Windows.Forms.Form

    'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.Button参照D = New System.Windows.Forms.Button()
        Me.TextBox_D = New System.Windows.Forms.TextBox()
        Me.Labelキー配列文字列 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button参照K = New System.Windows.Forms.Button()
        Me.TextBox_K = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button参照B = New System.Windows.Forms.Button()
        Me.TextBox_B = New System.Windows.Forms.TextBox()
        Me.ButtonOK = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Button参照D
        '
        Me.Button参照D.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button参照D.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button参照D.Location = New System.Drawing.Point(1184, 96)
        Me.Button参照D.Margin = New System.Windows.Forms.Padding(6)
        Me.Button参照D.Name = "Button参照D"
        Me.Button参照D.Size = New System.Drawing.Size(96, 48)
        Me.Button参照D.TabIndex = 2
        Me.Button参照D.Text = "参照"
        Me.Button参照D.UseVisualStyleBackColor = True
        '
        'TextBox_D
        '
        Me.TextBox_D.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_D.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "前処理_シャットダウン", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBox_D.Location = New System.Drawing.Point(208, 96)
        Me.TextBox_D.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox_D.Name = "TextBox_D"
        Me.TextBox_D.Size = New System.Drawing.Size(960, 38)
        Me.TextBox_D.TabIndex = 1
        Me.TextBox_D.Text = My.MySettings.Default.前処理_シャットダウン
        '
        'Labelキー配列文字列
        '
        Me.Labelキー配列文字列.AutoSize = True
        Me.Labelキー配列文字列.Location = New System.Drawing.Point(24, 100)
        Me.Labelキー配列文字列.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Labelキー配列文字列.Name = "Labelキー配列文字列"
        Me.Labelキー配列文字列.Size = New System.Drawing.Size(165, 30)
        Me.Labelキー配列文字列.TabIndex = 31
        Me.Labelキー配列文字列.Text = "シャットダウン時 "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(32, 164)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 30)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "休止時 "
        '
        'Button参照K
        '
        Me.Button参照K.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button参照K.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button参照K.Location = New System.Drawing.Point(1184, 160)
        Me.Button参照K.Margin = New System.Windows.Forms.Padding(6)
        Me.Button参照K.Name = "Button参照K"
        Me.Button参照K.Size = New System.Drawing.Size(96, 48)
        Me.Button参照K.TabIndex = 4
        Me.Button参照K.Text = "参照"
        Me.Button参照K.UseVisualStyleBackColor = True
        '
        'TextBox_K
        '
        Me.TextBox_K.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_K.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "前処理_休止", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBox_K.Location = New System.Drawing.Point(208, 160)
        Me.TextBox_K.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox_K.Name = "TextBox_K"
        Me.TextBox_K.Size = New System.Drawing.Size(960, 38)
        Me.TextBox_K.TabIndex = 3
        Me.TextBox_K.Text = My.MySettings.Default.前処理_休止
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(32, 228)
        Me.Label2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(135, 30)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = "スタンバイ時 "
        '
        'Button参照B
        '
        Me.Button参照B.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button参照B.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button参照B.Location = New System.Drawing.Point(1184, 224)
        Me.Button参照B.Margin = New System.Windows.Forms.Padding(6)
        Me.Button参照B.Name = "Button参照B"
        Me.Button参照B.Size = New System.Drawing.Size(96, 48)
        Me.Button参照B.TabIndex = 6
        Me.Button参照B.Text = "参照"
        Me.Button参照B.UseVisualStyleBackColor = True
        '
        'TextBox_B
        '
        Me.TextBox_B.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_B.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "前処理_スタンバイ", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBox_B.Location = New System.Drawing.Point(208, 224)
        Me.TextBox_B.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox_B.Name = "TextBox_B"
        Me.TextBox_B.Size = New System.Drawing.Size(960, 38)
        Me.TextBox_B.TabIndex = 5
        Me.TextBox_B.Text = My.MySettings.Default.前処理_スタンバイ
        '
        'ButtonOK
        '
        Me.ButtonOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonOK.Location = New System.Drawing.Point(1120, 8)
        Me.ButtonOK.Margin = New System.Windows.Forms.Padding(6)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(164, 64)
        Me.ButtonOK.TabIndex = 0
        Me.ButtonOK.Text = "閉じる (&X)"
        Me.ButtonOK.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 16)
        Me.Label3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(404, 48)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = "前処理の実行ファイル指定"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(464, 32)
        Me.Label4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(466, 30)
        Me.Label4.TabIndex = 40
        Me.Label4.Text = "(バックアップ処理用 batファイル等を指定します)"
        '
        'Formシャットダウン前処理指定
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1290, 308)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ButtonOK)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button参照B)
        Me.Controls.Add(Me.TextBox_B)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button参照K)
        Me.Controls.Add(Me.TextBox_K)
        Me.Controls.Add(Me.Labelキー配列文字列)
        Me.Controls.Add(Me.Button参照D)
        Me.Controls.Add(Me.TextBox_D)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.Name = "Formシャットダウン前処理指定"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button参照D As System.Windows.Forms.Button
    Friend WithEvents TextBox_D As System.Windows.Forms.TextBox
    Friend WithEvents Labelキー配列文字列 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button参照K As System.Windows.Forms.Button
    Friend WithEvents TextBox_K As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button参照B As System.Windows.Forms.Button
    Friend WithEvents TextBox_B As System.Windows.Forms.TextBox
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
