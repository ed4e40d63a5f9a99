<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form設定_ボタン表現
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
        Me.components = New System.ComponentModel.Container()
        Me.NumericUpDown横幅 = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NumericUpDown縦幅 = New System.Windows.Forms.NumericUpDown()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.Buttonフォント変更 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBoxテキスト位置 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboBoxアイコン位置 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ComboBoxアイコン配置 = New System.Windows.Forms.ComboBox()
        Me.Labelフォント情報 = New System.Windows.Forms.Label()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.ComboBoxFlatStyle = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Button文字色1 = New System.Windows.Forms.Button()
        Me.Button背景色0 = New System.Windows.Forms.Button()
        Me.Button背景色1 = New System.Windows.Forms.Button()
        Me.Button背景色2 = New System.Windows.Forms.Button()
        Me.Button閉じる = New System.Windows.Forms.Button()
        Me.Buttonサンプル = New System.Windows.Forms.Button()
        Me.Button文字色2 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ComboBox定義名 = New System.Windows.Forms.ComboBox()
        Me.Button保存 = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.NumericUpDown格子枠幅 = New System.Windows.Forms.NumericUpDown()
        Me.Button格子枠色 = New System.Windows.Forms.Button()
        Me.CheckBoxスペースで改行 = New System.Windows.Forms.CheckBox()
        Me.ComboBoxサンプルテキスト = New System.Windows.Forms.ComboBox()
        Me.Label_Flat枠幅 = New System.Windows.Forms.Label()
        Me.NumericUpDown_Flat枠幅 = New System.Windows.Forms.NumericUpDown()
        Me.Button枠色0 = New System.Windows.Forms.Button()
        Me.Button枠色1 = New System.Windows.Forms.Button()
        Me.Button枠色2 = New System.Windows.Forms.Button()
        Me.Panel格子枠 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Timer適用 = New System.Windows.Forms.Timer(Me.components)
        Me.Buttonボタン定義 = New System.Windows.Forms.Button()
        CType(Me.NumericUpDown横幅, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown縦幅, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.NumericUpDown格子枠幅, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_Flat枠幅, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel格子枠.SuspendLayout()
        Me.SuspendLayout()
        '
        'NumericUpDown横幅
        '
        Me.NumericUpDown横幅.Font = New System.Drawing.Font("Meiryo UI", 10.875!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown横幅.Location = New System.Drawing.Point(384, 528)
        Me.NumericUpDown横幅.Margin = New System.Windows.Forms.Padding(6)
        Me.NumericUpDown横幅.Maximum = New Decimal(New Integer() {800, 0, 0, 0})
        Me.NumericUpDown横幅.Minimum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.NumericUpDown横幅.Name = "NumericUpDown横幅"
        Me.NumericUpDown横幅.Size = New System.Drawing.Size(96, 44)
        Me.NumericUpDown横幅.TabIndex = 11
        Me.NumericUpDown横幅.Value = New Decimal(New Integer() {136, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(304, 536)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 36)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "横幅"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(80, 600)
        Me.Label2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 30)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "縦幅"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'NumericUpDown縦幅
        '
        Me.NumericUpDown縦幅.Font = New System.Drawing.Font("Meiryo UI", 10.875!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown縦幅.Location = New System.Drawing.Point(160, 592)
        Me.NumericUpDown縦幅.Margin = New System.Windows.Forms.Padding(6)
        Me.NumericUpDown縦幅.Maximum = New Decimal(New Integer() {400, 0, 0, 0})
        Me.NumericUpDown縦幅.Minimum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.NumericUpDown縦幅.Name = "NumericUpDown縦幅"
        Me.NumericUpDown縦幅.Size = New System.Drawing.Size(96, 44)
        Me.NumericUpDown縦幅.TabIndex = 12
        Me.NumericUpDown縦幅.Value = New Decimal(New Integer() {42, 0, 0, 0})
        '
        'Buttonフォント変更
        '
        Me.Buttonフォント変更.Location = New System.Drawing.Point(32, 360)
        Me.Buttonフォント変更.Margin = New System.Windows.Forms.Padding(6)
        Me.Buttonフォント変更.Name = "Buttonフォント変更"
        Me.Buttonフォント変更.Size = New System.Drawing.Size(200, 48)
        Me.Buttonフォント変更.TabIndex = 6
        Me.Buttonフォント変更.Text = "フォント変更"
        Me.Buttonフォント変更.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(16, 424)
        Me.Label3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(162, 30)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "サンプルテキスト"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'ComboBoxテキスト位置
        '
        Me.ComboBoxテキスト位置.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxテキスト位置.FormattingEnabled = True
        Me.ComboBoxテキスト位置.Items.AddRange(New Object() {"左上", "上", "右上", "左", "中央", "右", "左下", "下", "右下"})
        Me.ComboBoxテキスト位置.Location = New System.Drawing.Point(160, 672)
        Me.ComboBoxテキスト位置.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBoxテキスト位置.MaxDropDownItems = 9
        Me.ComboBoxテキスト位置.Name = "ComboBoxテキスト位置"
        Me.ComboBoxテキスト位置.Size = New System.Drawing.Size(96, 38)
        Me.ComboBoxテキスト位置.TabIndex = 13
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(16, 680)
        Me.Label4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(134, 30)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "テキスト位置"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(16, 536)
        Me.Label6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(131, 30)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "アイコン位置"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'ComboBoxアイコン位置
        '
        Me.ComboBoxアイコン位置.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxアイコン位置.FormattingEnabled = True
        Me.ComboBoxアイコン位置.Items.AddRange(New Object() {"左上", "上", "右上", "左", "中央", "右", "左下", "下", "右下"})
        Me.ComboBoxアイコン位置.Location = New System.Drawing.Point(160, 528)
        Me.ComboBoxアイコン位置.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBoxアイコン位置.MaxDropDownItems = 9
        Me.ComboBoxアイコン位置.Name = "ComboBoxアイコン位置"
        Me.ComboBoxアイコン位置.Size = New System.Drawing.Size(96, 38)
        Me.ComboBoxアイコン位置.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(16, 480)
        Me.Label7.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(232, 30)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "アイコン配置 テキストの"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'ComboBoxアイコン配置
        '
        Me.ComboBoxアイコン配置.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxアイコン配置.FormattingEnabled = True
        Me.ComboBoxアイコン配置.Items.AddRange(New Object() {"重", "上", "下", "左", "右"})
        Me.ComboBoxアイコン配置.Location = New System.Drawing.Point(256, 472)
        Me.ComboBoxアイコン配置.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBoxアイコン配置.MaxDropDownItems = 9
        Me.ComboBoxアイコン配置.Name = "ComboBoxアイコン配置"
        Me.ComboBoxアイコン配置.Size = New System.Drawing.Size(92, 38)
        Me.ComboBoxアイコン配置.TabIndex = 8
        '
        'Labelフォント情報
        '
        Me.Labelフォント情報.AutoSize = True
        Me.Labelフォント情報.Location = New System.Drawing.Point(248, 368)
        Me.Labelフォント情報.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Labelフォント情報.Name = "Labelフォント情報"
        Me.Labelフォント情報.Size = New System.Drawing.Size(104, 30)
        Me.Labelフォント情報.TabIndex = 21
        Me.Labelフォント情報.Text = "フォント名"
        '
        'ComboBoxFlatStyle
        '
        Me.ComboBoxFlatStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFlatStyle.Font = New System.Drawing.Font("Meiryo UI", 10.125!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBoxFlatStyle.FormattingEnabled = True
        Me.ComboBoxFlatStyle.Items.AddRange(New Object() {"Flat", "Popup", "Standard"})
        Me.ComboBoxFlatStyle.Location = New System.Drawing.Point(144, 88)
        Me.ComboBoxFlatStyle.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBoxFlatStyle.MaxDropDownItems = 9
        Me.ComboBoxFlatStyle.Name = "ComboBoxFlatStyle"
        Me.ComboBoxFlatStyle.Size = New System.Drawing.Size(176, 43)
        Me.ComboBoxFlatStyle.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Meiryo UI", 10.125!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(32, 88)
        Me.Label8.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(97, 35)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "スタイル"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Button文字色1
        '
        Me.Button文字色1.BackColor = System.Drawing.Color.LightYellow
        Me.Button文字色1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button文字色1.ForeColor = System.Drawing.Color.Black
        Me.Button文字色1.Location = New System.Drawing.Point(112, 72)
        Me.Button文字色1.Margin = New System.Windows.Forms.Padding(6)
        Me.Button文字色1.Name = "Button文字色1"
        Me.Button文字色1.Size = New System.Drawing.Size(112, 56)
        Me.Button文字色1.TabIndex = 4
        Me.Button文字色1.Text = "文字色"
        Me.Button文字色1.UseVisualStyleBackColor = False
        '
        'Button背景色0
        '
        Me.Button背景色0.BackColor = System.Drawing.Color.AliceBlue
        Me.Button背景色0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button背景色0.ForeColor = System.Drawing.Color.Black
        Me.Button背景色0.Location = New System.Drawing.Point(232, 8)
        Me.Button背景色0.Margin = New System.Windows.Forms.Padding(6)
        Me.Button背景色0.Name = "Button背景色0"
        Me.Button背景色0.Size = New System.Drawing.Size(128, 56)
        Me.Button背景色0.TabIndex = 2
        Me.Button背景色0.Text = "背景色"
        Me.Button背景色0.UseVisualStyleBackColor = False
        '
        'Button背景色1
        '
        Me.Button背景色1.BackColor = System.Drawing.Color.LightYellow
        Me.Button背景色1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button背景色1.ForeColor = System.Drawing.Color.Black
        Me.Button背景色1.Location = New System.Drawing.Point(232, 72)
        Me.Button背景色1.Margin = New System.Windows.Forms.Padding(6)
        Me.Button背景色1.Name = "Button背景色1"
        Me.Button背景色1.Size = New System.Drawing.Size(128, 56)
        Me.Button背景色1.TabIndex = 5
        Me.Button背景色1.Text = "背景色"
        Me.Button背景色1.UseVisualStyleBackColor = False
        '
        'Button背景色2
        '
        Me.Button背景色2.BackColor = System.Drawing.Color.White
        Me.Button背景色2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button背景色2.ForeColor = System.Drawing.Color.Black
        Me.Button背景色2.Location = New System.Drawing.Point(232, 136)
        Me.Button背景色2.Margin = New System.Windows.Forms.Padding(6)
        Me.Button背景色2.Name = "Button背景色2"
        Me.Button背景色2.Size = New System.Drawing.Size(128, 56)
        Me.Button背景色2.TabIndex = 8
        Me.Button背景色2.Text = "背景色"
        Me.Button背景色2.UseVisualStyleBackColor = False
        '
        'Button閉じる
        '
        Me.Button閉じる.BackColor = System.Drawing.Color.Snow
        Me.Button閉じる.FlatAppearance.BorderSize = 0
        Me.Button閉じる.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button閉じる.Location = New System.Drawing.Point(568, 8)
        Me.Button閉じる.Margin = New System.Windows.Forms.Padding(6)
        Me.Button閉じる.Name = "Button閉じる"
        Me.Button閉じる.Size = New System.Drawing.Size(160, 56)
        Me.Button閉じる.TabIndex = 2
        Me.Button閉じる.Text = "閉じる(&X)"
        Me.Button閉じる.UseVisualStyleBackColor = False
        '
        'Buttonサンプル
        '
        Me.Buttonサンプル.BackColor = System.Drawing.Color.White
        Me.Buttonサンプル.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonサンプル.Image = My.Resources.Resources._icon
        Me.Buttonサンプル.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonサンプル.Location = New System.Drawing.Point(280, 592)
        Me.Buttonサンプル.Margin = New System.Windows.Forms.Padding(6)
        Me.Buttonサンプル.Name = "Buttonサンプル"
        Me.Buttonサンプル.Size = New System.Drawing.Size(256, 88)
        Me.Buttonサンプル.TabIndex = 14
        Me.Buttonサンプル.Text = "サンプル表示文字列"
        Me.Buttonサンプル.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Buttonサンプル.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Buttonサンプル.UseVisualStyleBackColor = False
        '
        'Button文字色2
        '
        Me.Button文字色2.BackColor = System.Drawing.Color.White
        Me.Button文字色2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button文字色2.ForeColor = System.Drawing.Color.Black
        Me.Button文字色2.Location = New System.Drawing.Point(112, 136)
        Me.Button文字色2.Margin = New System.Windows.Forms.Padding(6)
        Me.Button文字色2.Name = "Button文字色2"
        Me.Button文字色2.Size = New System.Drawing.Size(112, 56)
        Me.Button文字色2.TabIndex = 7
        Me.Button文字色2.Text = "文字色"
        Me.Button文字色2.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightCyan
        Me.Panel1.Controls.Add(Me.ComboBox定義名)
        Me.Panel1.Controls.Add(Me.Buttonボタン定義)
        Me.Panel1.Controls.Add(Me.Button保存)
        Me.Panel1.Controls.Add(Me.Button閉じる)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(738, 80)
        Me.Panel1.TabIndex = 0
        '
        'ComboBox定義名
        '
        Me.ComboBox定義名.Font = New System.Drawing.Font("Meiryo UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox定義名.FormattingEnabled = True
        Me.ComboBox定義名.Location = New System.Drawing.Point(192, 8)
        Me.ComboBox定義名.Name = "ComboBox定義名"
        Me.ComboBox定義名.Size = New System.Drawing.Size(176, 49)
        Me.ComboBox定義名.TabIndex = 3
        '
        'Button保存
        '
        Me.Button保存.BackColor = System.Drawing.Color.Snow
        Me.Button保存.Location = New System.Drawing.Point(392, 8)
        Me.Button保存.Margin = New System.Windows.Forms.Padding(6)
        Me.Button保存.Name = "Button保存"
        Me.Button保存.Size = New System.Drawing.Size(160, 56)
        Me.Button保存.TabIndex = 0
        Me.Button保存.Text = "保存"
        Me.Button保存.UseVisualStyleBackColor = False
        Me.Button保存.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(32, 200)
        Me.Label10.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(109, 30)
        Me.Label10.TabIndex = 38
        Me.Label10.Text = "格子枠幅"
        '
        'NumericUpDown格子枠幅
        '
        Me.NumericUpDown格子枠幅.Font = New System.Drawing.Font("Meiryo UI", 10.875!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown格子枠幅.Location = New System.Drawing.Point(160, 192)
        Me.NumericUpDown格子枠幅.Margin = New System.Windows.Forms.Padding(6)
        Me.NumericUpDown格子枠幅.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.NumericUpDown格子枠幅.Name = "NumericUpDown格子枠幅"
        Me.NumericUpDown格子枠幅.Size = New System.Drawing.Size(80, 44)
        Me.NumericUpDown格子枠幅.TabIndex = 4
        Me.NumericUpDown格子枠幅.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Button格子枠色
        '
        Me.Button格子枠色.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button格子枠色.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button格子枠色.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button格子枠色.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button格子枠色.ForeColor = System.Drawing.Color.Black
        Me.Button格子枠色.Location = New System.Drawing.Point(32, 256)
        Me.Button格子枠色.Margin = New System.Windows.Forms.Padding(6)
        Me.Button格子枠色.Name = "Button格子枠色"
        Me.Button格子枠色.Size = New System.Drawing.Size(200, 48)
        Me.Button格子枠色.TabIndex = 5
        Me.Button格子枠色.Text = "格子枠色指定"
        Me.Button格子枠色.UseVisualStyleBackColor = False
        '
        'CheckBoxスペースで改行
        '
        Me.CheckBoxスペースで改行.AutoSize = True
        Me.CheckBoxスペースで改行.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBoxスペースで改行.Location = New System.Drawing.Point(504, 472)
        Me.CheckBoxスペースで改行.Name = "CheckBoxスペースで改行"
        Me.CheckBoxスペースで改行.Size = New System.Drawing.Size(189, 34)
        Me.CheckBoxスペースで改行.TabIndex = 9
        Me.CheckBoxスペースで改行.Text = "スペースで改行"
        Me.CheckBoxスペースで改行.UseVisualStyleBackColor = True
        '
        'ComboBoxサンプルテキスト
        '
        Me.ComboBoxサンプルテキスト.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxサンプルテキスト.FormattingEnabled = True
        Me.ComboBoxサンプルテキスト.Items.AddRange(New Object() {"サンプル　表示文字列", "セミコロンで;改行します", "12345678901234567890", "ABCDEFGHIJKLMNOPQRSTUVRZ", "abcdefghijklmnopqrstuvrz"})
        Me.ComboBoxサンプルテキスト.Location = New System.Drawing.Point(192, 416)
        Me.ComboBoxサンプルテキスト.Name = "ComboBoxサンプルテキスト"
        Me.ComboBoxサンプルテキスト.Size = New System.Drawing.Size(528, 38)
        Me.ComboBoxサンプルテキスト.TabIndex = 7
        Me.ComboBoxサンプルテキスト.Text = "サンプル　表示文字列"
        '
        'Label_Flat枠幅
        '
        Me.Label_Flat枠幅.AutoSize = True
        Me.Label_Flat枠幅.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label_Flat枠幅.Location = New System.Drawing.Point(544, 104)
        Me.Label_Flat枠幅.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label_Flat枠幅.Name = "Label_Flat枠幅"
        Me.Label_Flat枠幅.Size = New System.Drawing.Size(85, 30)
        Me.Label_Flat枠幅.TabIndex = 43
        Me.Label_Flat枠幅.Text = "枠線幅"
        '
        'NumericUpDown_Flat枠幅
        '
        Me.NumericUpDown_Flat枠幅.Font = New System.Drawing.Font("Meiryo UI", 10.875!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown_Flat枠幅.Location = New System.Drawing.Point(640, 96)
        Me.NumericUpDown_Flat枠幅.Margin = New System.Windows.Forms.Padding(6)
        Me.NumericUpDown_Flat枠幅.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.NumericUpDown_Flat枠幅.Name = "NumericUpDown_Flat枠幅"
        Me.NumericUpDown_Flat枠幅.Size = New System.Drawing.Size(80, 44)
        Me.NumericUpDown_Flat枠幅.TabIndex = 2
        Me.NumericUpDown_Flat枠幅.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Button枠色0
        '
        Me.Button枠色0.BackColor = System.Drawing.Color.AliceBlue
        Me.Button枠色0.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Button枠色0.FlatAppearance.BorderSize = 0
        Me.Button枠色0.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button枠色0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button枠色0.ForeColor = System.Drawing.Color.Black
        Me.Button枠色0.Location = New System.Drawing.Point(368, 8)
        Me.Button枠色0.Margin = New System.Windows.Forms.Padding(6)
        Me.Button枠色0.Name = "Button枠色0"
        Me.Button枠色0.Size = New System.Drawing.Size(96, 56)
        Me.Button枠色0.TabIndex = 3
        Me.Button枠色0.Text = "枠色"
        Me.Button枠色0.UseVisualStyleBackColor = False
        '
        'Button枠色1
        '
        Me.Button枠色1.BackColor = System.Drawing.Color.LightYellow
        Me.Button枠色1.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Button枠色1.FlatAppearance.BorderSize = 0
        Me.Button枠色1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button枠色1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button枠色1.ForeColor = System.Drawing.Color.Black
        Me.Button枠色1.Location = New System.Drawing.Point(368, 72)
        Me.Button枠色1.Margin = New System.Windows.Forms.Padding(6)
        Me.Button枠色1.Name = "Button枠色1"
        Me.Button枠色1.Size = New System.Drawing.Size(96, 56)
        Me.Button枠色1.TabIndex = 6
        Me.Button枠色1.Text = "枠色"
        Me.Button枠色1.UseVisualStyleBackColor = False
        '
        'Button枠色2
        '
        Me.Button枠色2.BackColor = System.Drawing.Color.White
        Me.Button枠色2.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Button枠色2.FlatAppearance.BorderSize = 0
        Me.Button枠色2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button枠色2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button枠色2.ForeColor = System.Drawing.Color.Black
        Me.Button枠色2.Location = New System.Drawing.Point(368, 136)
        Me.Button枠色2.Margin = New System.Windows.Forms.Padding(6)
        Me.Button枠色2.Name = "Button枠色2"
        Me.Button枠色2.Size = New System.Drawing.Size(96, 56)
        Me.Button枠色2.TabIndex = 9
        Me.Button枠色2.Text = "枠色"
        Me.Button枠色2.UseVisualStyleBackColor = False
        '
        'Panel格子枠
        '
        Me.Panel格子枠.Controls.Add(Me.Label11)
        Me.Panel格子枠.Controls.Add(Me.Label5)
        Me.Panel格子枠.Controls.Add(Me.Button枠色2)
        Me.Panel格子枠.Controls.Add(Me.Button背景色1)
        Me.Panel格子枠.Controls.Add(Me.Button枠色1)
        Me.Panel格子枠.Controls.Add(Me.Button背景色0)
        Me.Panel格子枠.Controls.Add(Me.Button枠色0)
        Me.Panel格子枠.Controls.Add(Me.Button文字色1)
        Me.Panel格子枠.Controls.Add(Me.Button背景色2)
        Me.Panel格子枠.Controls.Add(Me.Button文字色2)
        Me.Panel格子枠.Location = New System.Drawing.Point(256, 152)
        Me.Panel格子枠.Name = "Panel格子枠"
        Me.Panel格子枠.Size = New System.Drawing.Size(472, 200)
        Me.Panel格子枠.TabIndex = 3
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(8, 88)
        Me.Label11.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(92, 30)
        Me.Label11.TabIndex = 50
        Me.Label11.Text = "フォルダ:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(8, 16)
        Me.Label5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(214, 30)
        Me.Label5.TabIndex = 49
        Me.Label5.Text = "ボタン色指定　空欄:"
        '
        'Timer適用
        '
        Me.Timer適用.Interval = 500
        '
        'Buttonボタン定義
        '
        Me.Buttonボタン定義.BackColor = System.Drawing.Color.Transparent
        Me.Buttonボタン定義.FlatAppearance.BorderSize = 0
        Me.Buttonボタン定義.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Buttonボタン定義.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonボタン定義.Font = New System.Drawing.Font("Meiryo UI", 10.125!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Buttonボタン定義.ForeColor = System.Drawing.Color.Blue
        Me.Buttonボタン定義.Location = New System.Drawing.Point(24, 8)
        Me.Buttonボタン定義.Margin = New System.Windows.Forms.Padding(6)
        Me.Buttonボタン定義.Name = "Buttonボタン定義"
        Me.Buttonボタン定義.Size = New System.Drawing.Size(168, 56)
        Me.Buttonボタン定義.TabIndex = 5
        Me.Buttonボタン定義.Text = "ボタン定義:"
        Me.Buttonボタン定義.UseVisualStyleBackColor = False
        '
        'Form設定_ボタン表現
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(738, 734)
        Me.Controls.Add(Me.Panel格子枠)
        Me.Controls.Add(Me.Label_Flat枠幅)
        Me.Controls.Add(Me.NumericUpDown_Flat枠幅)
        Me.Controls.Add(Me.ComboBoxサンプルテキスト)
        Me.Controls.Add(Me.CheckBoxスペースで改行)
        Me.Controls.Add(Me.Button格子枠色)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.NumericUpDown格子枠幅)
        Me.Controls.Add(Me.Buttonサンプル)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ComboBoxアイコン位置)
        Me.Controls.Add(Me.ComboBoxFlatStyle)
        Me.Controls.Add(Me.ComboBoxアイコン配置)
        Me.Controls.Add(Me.Labelフォント情報)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Buttonフォント変更)
        Me.Controls.Add(Me.NumericUpDown縦幅)
        Me.Controls.Add(Me.ComboBoxテキスト位置)
        Me.Controls.Add(Me.NumericUpDown横幅)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form設定_ボタン表現"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ボタン表現の定義"
        CType(Me.NumericUpDown横幅, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown縦幅, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.NumericUpDown格子枠幅, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_Flat枠幅, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel格子枠.ResumeLayout(False)
        Me.Panel格子枠.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NumericUpDown横幅 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown縦幅 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Buttonサンプル As System.Windows.Forms.Button
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents Buttonフォント変更 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxテキスト位置 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxアイコン位置 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxアイコン配置 As System.Windows.Forms.ComboBox
    Friend WithEvents Labelフォント情報 As System.Windows.Forms.Label
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents ComboBoxFlatStyle As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Button文字色1 As System.Windows.Forms.Button
    Friend WithEvents Button背景色0 As System.Windows.Forms.Button
    Friend WithEvents Button背景色1 As System.Windows.Forms.Button
    Friend WithEvents Button背景色2 As System.Windows.Forms.Button
    Friend WithEvents Button閉じる As System.Windows.Forms.Button
    Friend WithEvents Button文字色2 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button保存 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown格子枠幅 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button格子枠色 As System.Windows.Forms.Button
    Friend WithEvents CheckBoxスペースで改行 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBoxサンプルテキスト As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Flat枠幅 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_Flat枠幅 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBox定義名 As System.Windows.Forms.ComboBox
    Friend WithEvents Button枠色0 As System.Windows.Forms.Button
    Friend WithEvents Button枠色1 As System.Windows.Forms.Button
    Friend WithEvents Button枠色2 As System.Windows.Forms.Button
    Friend WithEvents Panel格子枠 As System.Windows.Forms.Panel
    Friend WithEvents Timer適用 As System.Windows.Forms.Timer
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Buttonボタン定義 As System.Windows.Forms.Button
End Class
