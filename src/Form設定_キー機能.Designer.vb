<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form設定_キー機能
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
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.ButtonOK = New System.Windows.Forms.Button
        Me.TextBoxホットキー = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBoxキー定義_親フォルダ移動 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBoxキー定義_基本フォルダ移動 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBoxキー定義_閉じる = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextBoxキー定義_削除 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TextBoxキー定義_名前変更 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TextBoxキー定義_フォルダ作成 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TextBoxキー定義_フォルダ開示 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TextBoxキー定義_メニュー = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TextBoxキー定義_フォルダを戻る = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TextBox飾り画像 = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'ButtonOK
        '
        Me.ButtonOK.Location = New System.Drawing.Point(288, 704)
        Me.ButtonOK.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Padding = New System.Windows.Forms.Padding(10)
        Me.ButtonOK.Size = New System.Drawing.Size(176, 64)
        Me.ButtonOK.TabIndex = 5
        Me.ButtonOK.Text = "OK"
        Me.ButtonOK.UseVisualStyleBackColor = True
        '
        'TextBoxホットキー
        '
        Me.TextBoxホットキー.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxホットキー.Location = New System.Drawing.Point(224, 32)
        Me.TextBoxホットキー.Margin = New System.Windows.Forms.Padding(6, 8, 6, 8)
        Me.TextBoxホットキー.Name = "TextBoxホットキー"
        Me.TextBoxホットキー.Size = New System.Drawing.Size(464, 38)
        Me.TextBoxホットキー.TabIndex = 4
        Me.TextBoxホットキー.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(32, 32)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(168, 30)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "呼出しキー操作"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(32, 392)
        Me.Label2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(154, 30)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "親フォルダ移動"
        '
        'TextBoxキー定義_親フォルダ移動
        '
        Me.TextBoxキー定義_親フォルダ移動.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxキー定義_親フォルダ移動.Location = New System.Drawing.Point(224, 392)
        Me.TextBoxキー定義_親フォルダ移動.Margin = New System.Windows.Forms.Padding(6, 8, 6, 8)
        Me.TextBoxキー定義_親フォルダ移動.Name = "TextBoxキー定義_親フォルダ移動"
        Me.TextBoxキー定義_親フォルダ移動.Size = New System.Drawing.Size(464, 38)
        Me.TextBoxキー定義_親フォルダ移動.TabIndex = 8
        Me.TextBoxキー定義_親フォルダ移動.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(32, 336)
        Me.Label3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(178, 30)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "基本フォルダ移動"
        '
        'TextBoxキー定義_基本フォルダ移動
        '
        Me.TextBoxキー定義_基本フォルダ移動.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxキー定義_基本フォルダ移動.Location = New System.Drawing.Point(224, 336)
        Me.TextBoxキー定義_基本フォルダ移動.Margin = New System.Windows.Forms.Padding(6, 8, 6, 8)
        Me.TextBoxキー定義_基本フォルダ移動.Name = "TextBoxキー定義_基本フォルダ移動"
        Me.TextBoxキー定義_基本フォルダ移動.Size = New System.Drawing.Size(464, 38)
        Me.TextBoxキー定義_基本フォルダ移動.TabIndex = 10
        Me.TextBoxキー定義_基本フォルダ移動.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(32, 632)
        Me.Label4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 30)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "閉じる"
        '
        'TextBoxキー定義_閉じる
        '
        Me.TextBoxキー定義_閉じる.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxキー定義_閉じる.Location = New System.Drawing.Point(224, 632)
        Me.TextBoxキー定義_閉じる.Margin = New System.Windows.Forms.Padding(6, 8, 6, 8)
        Me.TextBoxキー定義_閉じる.Name = "TextBoxキー定義_閉じる"
        Me.TextBoxキー定義_閉じる.Size = New System.Drawing.Size(464, 38)
        Me.TextBoxキー定義_閉じる.TabIndex = 12
        Me.TextBoxキー定義_閉じる.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(32, 272)
        Me.Label5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 30)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "削除"
        '
        'TextBoxキー定義_削除
        '
        Me.TextBoxキー定義_削除.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxキー定義_削除.Location = New System.Drawing.Point(224, 272)
        Me.TextBoxキー定義_削除.Margin = New System.Windows.Forms.Padding(6, 8, 6, 8)
        Me.TextBoxキー定義_削除.Name = "TextBoxキー定義_削除"
        Me.TextBoxキー定義_削除.Size = New System.Drawing.Size(464, 38)
        Me.TextBoxキー定義_削除.TabIndex = 14
        Me.TextBoxキー定義_削除.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(32, 216)
        Me.Label6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(109, 30)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "名前変更"
        '
        'TextBoxキー定義_名前変更
        '
        Me.TextBoxキー定義_名前変更.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxキー定義_名前変更.Location = New System.Drawing.Point(224, 216)
        Me.TextBoxキー定義_名前変更.Margin = New System.Windows.Forms.Padding(6, 8, 6, 8)
        Me.TextBoxキー定義_名前変更.Name = "TextBoxキー定義_名前変更"
        Me.TextBoxキー定義_名前変更.Size = New System.Drawing.Size(464, 38)
        Me.TextBoxキー定義_名前変更.TabIndex = 16
        Me.TextBoxキー定義_名前変更.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(32, 160)
        Me.Label7.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(130, 30)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "フォルダ作成"
        '
        'TextBoxキー定義_フォルダ作成
        '
        Me.TextBoxキー定義_フォルダ作成.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxキー定義_フォルダ作成.Location = New System.Drawing.Point(224, 160)
        Me.TextBoxキー定義_フォルダ作成.Margin = New System.Windows.Forms.Padding(6, 8, 6, 8)
        Me.TextBoxキー定義_フォルダ作成.Name = "TextBoxキー定義_フォルダ作成"
        Me.TextBoxキー定義_フォルダ作成.Size = New System.Drawing.Size(464, 38)
        Me.TextBoxキー定義_フォルダ作成.TabIndex = 18
        Me.TextBoxキー定義_フォルダ作成.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(32, 568)
        Me.Label8.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(130, 30)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "フォルダ開示"
        '
        'TextBoxキー定義_フォルダ開示
        '
        Me.TextBoxキー定義_フォルダ開示.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxキー定義_フォルダ開示.Location = New System.Drawing.Point(224, 568)
        Me.TextBoxキー定義_フォルダ開示.Margin = New System.Windows.Forms.Padding(6, 8, 6, 8)
        Me.TextBoxキー定義_フォルダ開示.Name = "TextBoxキー定義_フォルダ開示"
        Me.TextBoxキー定義_フォルダ開示.Size = New System.Drawing.Size(464, 38)
        Me.TextBoxキー定義_フォルダ開示.TabIndex = 20
        Me.TextBoxキー定義_フォルダ開示.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(32, 96)
        Me.Label9.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(132, 30)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "メニュー表示"
        '
        'TextBoxキー定義_メニュー
        '
        Me.TextBoxキー定義_メニュー.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxキー定義_メニュー.Location = New System.Drawing.Point(224, 96)
        Me.TextBoxキー定義_メニュー.Margin = New System.Windows.Forms.Padding(6, 8, 6, 8)
        Me.TextBoxキー定義_メニュー.Name = "TextBoxキー定義_メニュー"
        Me.TextBoxキー定義_メニュー.Size = New System.Drawing.Size(464, 38)
        Me.TextBoxキー定義_メニュー.TabIndex = 22
        Me.TextBoxキー定義_メニュー.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(32, 448)
        Me.Label12.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(142, 30)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "フォルダを戻る"
        '
        'TextBoxキー定義_フォルダを戻る
        '
        Me.TextBoxキー定義_フォルダを戻る.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxキー定義_フォルダを戻る.Location = New System.Drawing.Point(224, 448)
        Me.TextBoxキー定義_フォルダを戻る.Margin = New System.Windows.Forms.Padding(6, 8, 6, 8)
        Me.TextBoxキー定義_フォルダを戻る.Name = "TextBoxキー定義_フォルダを戻る"
        Me.TextBoxキー定義_フォルダを戻る.Size = New System.Drawing.Size(464, 38)
        Me.TextBoxキー定義_フォルダを戻る.TabIndex = 28
        Me.TextBoxキー定義_フォルダを戻る.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(32, 512)
        Me.Label10.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 30)
        Me.Label10.TabIndex = 29
        Me.Label10.Text = "飾り画像"
        '
        'TextBox飾り画像
        '
        Me.TextBox飾り画像.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox飾り画像.Location = New System.Drawing.Point(224, 512)
        Me.TextBox飾り画像.Margin = New System.Windows.Forms.Padding(6, 8, 6, 8)
        Me.TextBox飾り画像.Name = "TextBox飾り画像"
        Me.TextBox飾り画像.Size = New System.Drawing.Size(464, 38)
        Me.TextBox飾り画像.TabIndex = 30
        Me.TextBox飾り画像.TabStop = False
        '
        'Form設定_キー機能
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(717, 804)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TextBox飾り画像)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TextBoxキー定義_フォルダを戻る)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TextBoxキー定義_メニュー)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TextBoxキー定義_フォルダ開示)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TextBoxキー定義_フォルダ作成)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TextBoxキー定義_名前変更)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBoxキー定義_削除)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBoxキー定義_閉じる)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBoxキー定義_基本フォルダ移動)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBoxキー定義_親フォルダ移動)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBoxホットキー)
        Me.Controls.Add(Me.ButtonOK)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(6, 8, 6, 8)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Formキー設定"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "キー設定"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents TextBoxホットキー As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxキー定義_親フォルダ移動 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBoxキー定義_基本フォルダ移動 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBoxキー定義_閉じる As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBoxキー定義_削除 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBoxキー定義_名前変更 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBoxキー定義_フォルダ作成 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBoxキー定義_フォルダ開示 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBoxキー定義_メニュー As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBoxキー定義_フォルダを戻る As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox飾り画像 As System.Windows.Forms.TextBox
End Class
