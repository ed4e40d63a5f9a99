<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form設定_キー配列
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
        Me.Labelキー配列文字列 = New System.Windows.Forms.Label()
        Me.Label列数 = New System.Windows.Forms.Label()
        Me.NumericUpDown列数 = New System.Windows.Forms.NumericUpDown()
        Me.Label行数 = New System.Windows.Forms.Label()
        Me.NumericUpDown行数 = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button詳細 = New System.Windows.Forms.Button()
        Me.Button確定 = New System.Windows.Forms.Button()
        Me.TextBoxキー配列文字列 = New System.Windows.Forms.TextBox()
        Me.Button閉じる = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox初期選択ボタン = New System.Windows.Forms.TextBox()
        Me.CheckBox数字行有り = New System.Windows.Forms.CheckBox()
        Me.ComboBox配列型 = New System.Windows.Forms.ComboBox()
        CType(Me.NumericUpDown列数, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown行数, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Labelキー配列文字列
        '
        Me.Labelキー配列文字列.AutoSize = True
        Me.Labelキー配列文字列.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Labelキー配列文字列.Location = New System.Drawing.Point(40, 268)
        Me.Labelキー配列文字列.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Labelキー配列文字列.Name = "Labelキー配列文字列"
        Me.Labelキー配列文字列.Size = New System.Drawing.Size(173, 30)
        Me.Labelキー配列文字列.TabIndex = 30
        Me.Labelキー配列文字列.Text = "キー配列文字列"
        '
        'Label列数
        '
        Me.Label列数.AutoSize = True
        Me.Label列数.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label列数.Location = New System.Drawing.Point(224, 188)
        Me.Label列数.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label列数.Name = "Label列数"
        Me.Label列数.Size = New System.Drawing.Size(71, 30)
        Me.Label列数.TabIndex = 28
        Me.Label列数.Text = "列数:"
        '
        'NumericUpDown列数
        '
        Me.NumericUpDown列数.Font = New System.Drawing.Font("Meiryo UI", 10.875!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown列数.Location = New System.Drawing.Point(304, 184)
        Me.NumericUpDown列数.Margin = New System.Windows.Forms.Padding(6)
        Me.NumericUpDown列数.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumericUpDown列数.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown列数.Name = "NumericUpDown列数"
        Me.NumericUpDown列数.Size = New System.Drawing.Size(96, 44)
        Me.NumericUpDown列数.TabIndex = 27
        Me.NumericUpDown列数.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label行数
        '
        Me.Label行数.AutoSize = True
        Me.Label行数.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label行数.Location = New System.Drawing.Point(432, 192)
        Me.Label行数.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label行数.Name = "Label行数"
        Me.Label行数.Size = New System.Drawing.Size(71, 30)
        Me.Label行数.TabIndex = 26
        Me.Label行数.Text = "行数:"
        '
        'NumericUpDown行数
        '
        Me.NumericUpDown行数.Font = New System.Drawing.Font("Meiryo UI", 10.875!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown行数.Location = New System.Drawing.Point(512, 184)
        Me.NumericUpDown行数.Margin = New System.Windows.Forms.Padding(6)
        Me.NumericUpDown行数.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown行数.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown行数.Name = "NumericUpDown行数"
        Me.NumericUpDown行数.Size = New System.Drawing.Size(96, 44)
        Me.NumericUpDown行数.TabIndex = 25
        Me.NumericUpDown行数.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(264, 28)
        Me.Label4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 30)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "配列型:"
        '
        'Button詳細
        '
        Me.Button詳細.Location = New System.Drawing.Point(832, 104)
        Me.Button詳細.Margin = New System.Windows.Forms.Padding(6)
        Me.Button詳細.Name = "Button詳細"
        Me.Button詳細.Size = New System.Drawing.Size(128, 46)
        Me.Button詳細.TabIndex = 31
        Me.Button詳細.Text = "詳細指定"
        Me.Button詳細.UseVisualStyleBackColor = True
        '
        'Button確定
        '
        Me.Button確定.Location = New System.Drawing.Point(560, 8)
        Me.Button確定.Margin = New System.Windows.Forms.Padding(6)
        Me.Button確定.Name = "Button確定"
        Me.Button確定.Size = New System.Drawing.Size(160, 72)
        Me.Button確定.TabIndex = 32
        Me.Button確定.Text = "適用"
        Me.Button確定.UseVisualStyleBackColor = True
        '
        'TextBoxキー配列文字列
        '
        Me.TextBoxキー配列文字列.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxキー配列文字列.Location = New System.Drawing.Point(240, 264)
        Me.TextBoxキー配列文字列.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBoxキー配列文字列.Name = "TextBoxキー配列文字列"
        Me.TextBoxキー配列文字列.Size = New System.Drawing.Size(720, 38)
        Me.TextBoxキー配列文字列.TabIndex = 29
        Me.TextBoxキー配列文字列.Text = "12345QWERTASDFGZXCVB"
        '
        'Button閉じる
        '
        Me.Button閉じる.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button閉じる.FlatAppearance.BorderSize = 0
        Me.Button閉じる.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button閉じる.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button閉じる.Location = New System.Drawing.Point(808, 8)
        Me.Button閉じる.Margin = New System.Windows.Forms.Padding(6)
        Me.Button閉じる.Name = "Button閉じる"
        Me.Button閉じる.Size = New System.Drawing.Size(168, 64)
        Me.Button閉じる.TabIndex = 33
        Me.Button閉じる.Text = "閉じる(&X)"
        Me.Button閉じる.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(16, 104)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(174, 30)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "初期選択ボタン:"
        '
        'TextBox初期選択ボタン
        '
        Me.TextBox初期選択ボタン.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "初期選択ボタン", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBox初期選択ボタン.Location = New System.Drawing.Point(192, 104)
        Me.TextBox初期選択ボタン.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox初期選択ボタン.Name = "TextBox初期選択ボタン"
        Me.TextBox初期選択ボタン.Size = New System.Drawing.Size(72, 38)
        Me.TextBox初期選択ボタン.TabIndex = 34
        Me.TextBox初期選択ボタン.Text = My.MySettings.Default.初期選択ボタン
        Me.TextBox初期選択ボタン.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox数字行有り
        '
        Me.CheckBox数字行有り.AutoSize = True
        Me.CheckBox数字行有り.Checked = My.MySettings.Default.数字行有り
        Me.CheckBox数字行有り.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox数字行有り.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "数字行有り", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox数字行有り.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox数字行有り.Location = New System.Drawing.Point(448, 104)
        Me.CheckBox数字行有り.Margin = New System.Windows.Forms.Padding(6)
        Me.CheckBox数字行有り.Name = "CheckBox数字行有り"
        Me.CheckBox数字行有り.Size = New System.Drawing.Size(156, 34)
        Me.CheckBox数字行有り.TabIndex = 24
        Me.CheckBox数字行有り.Text = "数字行有り"
        Me.CheckBox数字行有り.UseVisualStyleBackColor = True
        '
        'ComboBox配列型
        '
        Me.ComboBox配列型.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "キー配列型", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ComboBox配列型.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox配列型.FormattingEnabled = True
        Me.ComboBox配列型.Items.AddRange(New Object() {"左手用", "右手用", "両手用", "左手下側", "左手上側"})
        Me.ComboBox配列型.Location = New System.Drawing.Point(368, 24)
        Me.ComboBox配列型.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox配列型.Name = "ComboBox配列型"
        Me.ComboBox配列型.Size = New System.Drawing.Size(160, 38)
        Me.ComboBox配列型.TabIndex = 22
        Me.ComboBox配列型.Text = My.MySettings.Default.キー配列型
        '
        'Form設定_キー配列
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Azure
        Me.ClientSize = New System.Drawing.Size(987, 349)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox初期選択ボタン)
        Me.Controls.Add(Me.Button閉じる)
        Me.Controls.Add(Me.Button確定)
        Me.Controls.Add(Me.Button詳細)
        Me.Controls.Add(Me.Labelキー配列文字列)
        Me.Controls.Add(Me.TextBoxキー配列文字列)
        Me.Controls.Add(Me.Label列数)
        Me.Controls.Add(Me.NumericUpDown列数)
        Me.Controls.Add(Me.Label行数)
        Me.Controls.Add(Me.NumericUpDown行数)
        Me.Controls.Add(Me.CheckBox数字行有り)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ComboBox配列型)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form設定_キー配列"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "キー配列指定"
        CType(Me.NumericUpDown列数, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown行数, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Labelキー配列文字列 As System.Windows.Forms.Label
    Friend WithEvents TextBoxキー配列文字列 As System.Windows.Forms.TextBox
    Friend WithEvents Label列数 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown列数 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label行数 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown行数 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBox数字行有り As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBox配列型 As System.Windows.Forms.ComboBox
    Friend WithEvents Button詳細 As System.Windows.Forms.Button
    Friend WithEvents Button確定 As System.Windows.Forms.Button
    Friend WithEvents Button閉じる As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox初期選択ボタン As System.Windows.Forms.TextBox
End Class
