Partial Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub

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

    'メモ:  以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemボタン表現の設定 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemボタン配列の設定 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemランチボックスフォルダの場所の変更 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemキー機能の設定 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemスタートアップに登録 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.フォルダ作成ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.名前の変更ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.削除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.切り取りToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.コピーToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.貼り付けToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.基本フォルダToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.親フォルダToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.フォルダを戻るToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.飾り画像_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_飾り画像登録 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_飾り画像削除 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemフォルダアイコンの変更 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemフォルダアイコンの通常化 = New System.Windows.Forms.ToolStripMenuItem()
        Me.フォルダ開示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ランチフォルダToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SスタートアップToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.デスクトップToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.マイドキュメントToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.マイピクチャーToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.マイミュージックToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.お気に入りToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.送るToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.コントロールパネルToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AApplicationDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LocalApplicationDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApplicationDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CookiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgramFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgramsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StartMenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SystemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TemplatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OoyamajpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HandBoxLaunchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.使用説明ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.閉じるToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.終了ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Qランチャの終了ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.S終了前処理指定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.スタンバイToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.休止状態ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DシャットダウンするToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListBoxファイル = New System.Windows.Forms.ListBox()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.設定ToolStripMenuItem, Me.ToolStripSeparator4, Me.フォルダ作成ToolStripMenuItem, Me.名前の変更ToolStripMenuItem, Me.削除ToolStripMenuItem, Me.ToolStripSeparator1, Me.切り取りToolStripMenuItem, Me.コピーToolStripMenuItem, Me.貼り付けToolStripMenuItem, Me.ToolStripSeparator2, Me.基本フォルダToolStripMenuItem, Me.親フォルダToolStripMenuItem, Me.フォルダを戻るToolStripMenuItem, Me.ToolStripSeparator3, Me.飾り画像_ToolStripMenuItem, Me.フォルダ開示ToolStripMenuItem, Me.使用説明ToolStripMenuItem, Me.閉じるToolStripMenuItem, Me.終了ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.ShowImageMargin = False
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(267, 560)
        '
        '設定ToolStripMenuItem
        '
        Me.設定ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemボタン表現の設定, Me.ToolStripMenuItemボタン配列の設定, Me.ToolStripMenuItemランチボックスフォルダの場所の変更, Me.ToolStripMenuItemキー機能の設定, Me.ToolStripMenuItemスタートアップに登録})
        Me.設定ToolStripMenuItem.Name = "設定ToolStripMenuItem"
        Me.設定ToolStripMenuItem.Size = New System.Drawing.Size(266, 34)
        Me.設定ToolStripMenuItem.Text = "S 設定 (Ctrl+S)"
        '
        'ToolStripMenuItemボタン表現の設定
        '
        Me.ToolStripMenuItemボタン表現の設定.Name = "ToolStripMenuItemボタン表現の設定"
        Me.ToolStripMenuItemボタン表現の設定.Size = New System.Drawing.Size(385, 34)
        Me.ToolStripMenuItemボタン表現の設定.Text = "S ボタン表現の設定"
        '
        'ToolStripMenuItemボタン配列の設定
        '
        Me.ToolStripMenuItemボタン配列の設定.Name = "ToolStripMenuItemボタン配列の設定"
        Me.ToolStripMenuItemボタン配列の設定.Size = New System.Drawing.Size(385, 34)
        Me.ToolStripMenuItemボタン配列の設定.Text = "F ボタン配列の設定 "
        '
        'ToolStripMenuItemランチボックスフォルダの場所の変更
        '
        Me.ToolStripMenuItemランチボックスフォルダの場所の変更.Name = "ToolStripMenuItemランチボックスフォルダの場所の変更"
        Me.ToolStripMenuItemランチボックスフォルダの場所の変更.Size = New System.Drawing.Size(385, 34)
        Me.ToolStripMenuItemランチボックスフォルダの場所の変更.Text = "R ランチャフォルダの場所の変更"
        '
        'ToolStripMenuItemキー機能の設定
        '
        Me.ToolStripMenuItemキー機能の設定.Name = "ToolStripMenuItemキー機能の設定"
        Me.ToolStripMenuItemキー機能の設定.Size = New System.Drawing.Size(385, 34)
        Me.ToolStripMenuItemキー機能の設定.Text = "E キー機能の設定 "
        '
        'ToolStripMenuItemスタートアップに登録
        '
        Me.ToolStripMenuItemスタートアップに登録.Name = "ToolStripMenuItemスタートアップに登録"
        Me.ToolStripMenuItemスタートアップに登録.Size = New System.Drawing.Size(385, 34)
        Me.ToolStripMenuItemスタートアップに登録.Text = "T スタートアップに登録"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(263, 6)
        '
        'フォルダ作成ToolStripMenuItem
        '
        Me.フォルダ作成ToolStripMenuItem.Name = "フォルダ作成ToolStripMenuItem"
        Me.フォルダ作成ToolStripMenuItem.Size = New System.Drawing.Size(266, 34)
        Me.フォルダ作成ToolStripMenuItem.Text = "W フォルダ作成"
        '
        '名前の変更ToolStripMenuItem
        '
        Me.名前の変更ToolStripMenuItem.Name = "名前の変更ToolStripMenuItem"
        Me.名前の変更ToolStripMenuItem.Size = New System.Drawing.Size(266, 34)
        Me.名前の変更ToolStripMenuItem.Text = "R 名前の変更"
        '
        '削除ToolStripMenuItem
        '
        Me.削除ToolStripMenuItem.Name = "削除ToolStripMenuItem"
        Me.削除ToolStripMenuItem.Size = New System.Drawing.Size(266, 34)
        Me.削除ToolStripMenuItem.Text = "D 削除"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(263, 6)
        '
        '切り取りToolStripMenuItem
        '
        Me.切り取りToolStripMenuItem.Name = "切り取りToolStripMenuItem"
        Me.切り取りToolStripMenuItem.Size = New System.Drawing.Size(266, 34)
        Me.切り取りToolStripMenuItem.Text = "X 切り取り(Ctrl+X)"
        '
        'コピーToolStripMenuItem
        '
        Me.コピーToolStripMenuItem.Name = "コピーToolStripMenuItem"
        Me.コピーToolStripMenuItem.Size = New System.Drawing.Size(266, 34)
        Me.コピーToolStripMenuItem.Text = "C コピー　(Ctrl+C)"
        '
        '貼り付けToolStripMenuItem
        '
        Me.貼り付けToolStripMenuItem.Name = "貼り付けToolStripMenuItem"
        Me.貼り付けToolStripMenuItem.Size = New System.Drawing.Size(266, 34)
        Me.貼り付けToolStripMenuItem.Text = "V 貼り付け(Ctrl+V)"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(263, 6)
        '
        '基本フォルダToolStripMenuItem
        '
        Me.基本フォルダToolStripMenuItem.Name = "基本フォルダToolStripMenuItem"
        Me.基本フォルダToolStripMenuItem.Size = New System.Drawing.Size(266, 34)
        Me.基本フォルダToolStripMenuItem.Text = "T 基本フォルダ"
        '
        '親フォルダToolStripMenuItem
        '
        Me.親フォルダToolStripMenuItem.Name = "親フォルダToolStripMenuItem"
        Me.親フォルダToolStripMenuItem.Size = New System.Drawing.Size(266, 34)
        Me.親フォルダToolStripMenuItem.Text = "A 親フォルダ"
        '
        'フォルダを戻るToolStripMenuItem
        '
        Me.フォルダを戻るToolStripMenuItem.Name = "フォルダを戻るToolStripMenuItem"
        Me.フォルダを戻るToolStripMenuItem.Size = New System.Drawing.Size(266, 34)
        Me.フォルダを戻るToolStripMenuItem.Text = "Z フォルダを戻る"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(263, 6)
        '
        '飾り画像_ToolStripMenuItem
        '
        Me.飾り画像_ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_飾り画像登録, Me.ToolStripMenuItem_飾り画像削除, Me.ToolStripMenuItemフォルダアイコンの変更, Me.ToolStripMenuItemフォルダアイコンの通常化})
        Me.飾り画像_ToolStripMenuItem.Name = "飾り画像_ToolStripMenuItem"
        Me.飾り画像_ToolStripMenuItem.Size = New System.Drawing.Size(266, 34)
        Me.飾り画像_ToolStripMenuItem.Text = "G 飾り画像"
        '
        'ToolStripMenuItem_飾り画像登録
        '
        Me.ToolStripMenuItem_飾り画像登録.Name = "ToolStripMenuItem_飾り画像登録"
        Me.ToolStripMenuItem_飾り画像登録.Size = New System.Drawing.Size(341, 34)
        Me.ToolStripMenuItem_飾り画像登録.Text = "G 飾り画像 登録"
        '
        'ToolStripMenuItem_飾り画像削除
        '
        Me.ToolStripMenuItem_飾り画像削除.Name = "ToolStripMenuItem_飾り画像削除"
        Me.ToolStripMenuItem_飾り画像削除.Size = New System.Drawing.Size(341, 34)
        Me.ToolStripMenuItem_飾り画像削除.Text = "D 飾り画像 削除"
        '
        'ToolStripMenuItemフォルダアイコンの変更
        '
        Me.ToolStripMenuItemフォルダアイコンの変更.Name = "ToolStripMenuItemフォルダアイコンの変更"
        Me.ToolStripMenuItemフォルダアイコンの変更.Size = New System.Drawing.Size(341, 34)
        Me.ToolStripMenuItemフォルダアイコンの変更.Text = "F フォルダアイコンの変更"
        '
        'ToolStripMenuItemフォルダアイコンの通常化
        '
        Me.ToolStripMenuItemフォルダアイコンの通常化.Name = "ToolStripMenuItemフォルダアイコンの通常化"
        Me.ToolStripMenuItemフォルダアイコンの通常化.Size = New System.Drawing.Size(341, 34)
        Me.ToolStripMenuItemフォルダアイコンの通常化.Text = "Z フォルダアイコンの通常化"
        '
        'フォルダ開示ToolStripMenuItem
        '
        Me.フォルダ開示ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ランチフォルダToolStripMenuItem1, Me.SスタートアップToolStripMenuItem, Me.デスクトップToolStripMenuItem, Me.マイドキュメントToolStripMenuItem, Me.マイピクチャーToolStripMenuItem, Me.マイミュージックToolStripMenuItem, Me.お気に入りToolStripMenuItem, Me.送るToolStripMenuItem, Me.コントロールパネルToolStripMenuItem, Me.AApplicationDataToolStripMenuItem})
        Me.フォルダ開示ToolStripMenuItem.Name = "フォルダ開示ToolStripMenuItem"
        Me.フォルダ開示ToolStripMenuItem.Size = New System.Drawing.Size(266, 34)
        Me.フォルダ開示ToolStripMenuItem.Text = "F フォルダ開示"
        '
        'ランチフォルダToolStripMenuItem1
        '
        Me.ランチフォルダToolStripMenuItem1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ランチフォルダToolStripMenuItem1.Name = "ランチフォルダToolStripMenuItem1"
        Me.ランチフォルダToolStripMenuItem1.Size = New System.Drawing.Size(279, 40)
        Me.ランチフォルダToolStripMenuItem1.Text = "F ランチフォルダ"
        '
        'SスタートアップToolStripMenuItem
        '
        Me.SスタートアップToolStripMenuItem.Name = "SスタートアップToolStripMenuItem"
        Me.SスタートアップToolStripMenuItem.Size = New System.Drawing.Size(279, 40)
        Me.SスタートアップToolStripMenuItem.Text = "S スタートアップ"
        '
        'デスクトップToolStripMenuItem
        '
        Me.デスクトップToolStripMenuItem.Name = "デスクトップToolStripMenuItem"
        Me.デスクトップToolStripMenuItem.Size = New System.Drawing.Size(279, 40)
        Me.デスクトップToolStripMenuItem.Text = "T デスクトップ"
        '
        'マイドキュメントToolStripMenuItem
        '
        Me.マイドキュメントToolStripMenuItem.Name = "マイドキュメントToolStripMenuItem"
        Me.マイドキュメントToolStripMenuItem.Size = New System.Drawing.Size(279, 40)
        Me.マイドキュメントToolStripMenuItem.Text = "D ドキュメント"
        '
        'マイピクチャーToolStripMenuItem
        '
        Me.マイピクチャーToolStripMenuItem.Name = "マイピクチャーToolStripMenuItem"
        Me.マイピクチャーToolStripMenuItem.Size = New System.Drawing.Size(279, 40)
        Me.マイピクチャーToolStripMenuItem.Text = "G ピクチャー"
        '
        'マイミュージックToolStripMenuItem
        '
        Me.マイミュージックToolStripMenuItem.Name = "マイミュージックToolStripMenuItem"
        Me.マイミュージックToolStripMenuItem.Size = New System.Drawing.Size(279, 40)
        Me.マイミュージックToolStripMenuItem.Text = "Z ミュージック"
        '
        'お気に入りToolStripMenuItem
        '
        Me.お気に入りToolStripMenuItem.Name = "お気に入りToolStripMenuItem"
        Me.お気に入りToolStripMenuItem.Size = New System.Drawing.Size(279, 40)
        Me.お気に入りToolStripMenuItem.Text = "V お気に入り"
        '
        '送るToolStripMenuItem
        '
        Me.送るToolStripMenuItem.Name = "送るToolStripMenuItem"
        Me.送るToolStripMenuItem.Size = New System.Drawing.Size(279, 40)
        Me.送るToolStripMenuItem.Text = "A 送る (SendTo)"
        '
        'コントロールパネルToolStripMenuItem
        '
        Me.コントロールパネルToolStripMenuItem.Name = "コントロールパネルToolStripMenuItem"
        Me.コントロールパネルToolStripMenuItem.Size = New System.Drawing.Size(279, 40)
        Me.コントロールパネルToolStripMenuItem.Text = "C コントロールパネル"
        '
        'AApplicationDataToolStripMenuItem
        '
        Me.AApplicationDataToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LocalApplicationDataToolStripMenuItem, Me.ApplicationDataToolStripMenuItem, Me.CookiesToolStripMenuItem, Me.HistoryToolStripMenuItem, Me.ProgramFilesToolStripMenuItem, Me.ProgramsToolStripMenuItem, Me.RecentToolStripMenuItem, Me.StartMenuToolStripMenuItem, Me.SystemToolStripMenuItem, Me.TemplatesToolStripMenuItem, Me.OoyamajpToolStripMenuItem, Me.HandBoxLaunchToolStripMenuItem})
        Me.AApplicationDataToolStripMenuItem.Name = "AApplicationDataToolStripMenuItem"
        Me.AApplicationDataToolStripMenuItem.Size = New System.Drawing.Size(279, 40)
        Me.AApplicationDataToolStripMenuItem.Text = "E その他"
        '
        'LocalApplicationDataToolStripMenuItem
        '
        Me.LocalApplicationDataToolStripMenuItem.Name = "LocalApplicationDataToolStripMenuItem"
        Me.LocalApplicationDataToolStripMenuItem.Size = New System.Drawing.Size(328, 34)
        Me.LocalApplicationDataToolStripMenuItem.Text = "LocalApplicationData"
        '
        'ApplicationDataToolStripMenuItem
        '
        Me.ApplicationDataToolStripMenuItem.Name = "ApplicationDataToolStripMenuItem"
        Me.ApplicationDataToolStripMenuItem.Size = New System.Drawing.Size(328, 34)
        Me.ApplicationDataToolStripMenuItem.Text = "ApplicationData"
        '
        'CookiesToolStripMenuItem
        '
        Me.CookiesToolStripMenuItem.Name = "CookiesToolStripMenuItem"
        Me.CookiesToolStripMenuItem.Size = New System.Drawing.Size(328, 34)
        Me.CookiesToolStripMenuItem.Text = "Cookies"
        '
        'HistoryToolStripMenuItem
        '
        Me.HistoryToolStripMenuItem.Name = "HistoryToolStripMenuItem"
        Me.HistoryToolStripMenuItem.Size = New System.Drawing.Size(328, 34)
        Me.HistoryToolStripMenuItem.Text = "History"
        '
        'ProgramFilesToolStripMenuItem
        '
        Me.ProgramFilesToolStripMenuItem.Name = "ProgramFilesToolStripMenuItem"
        Me.ProgramFilesToolStripMenuItem.Size = New System.Drawing.Size(328, 34)
        Me.ProgramFilesToolStripMenuItem.Text = "ProgramFiles"
        '
        'ProgramsToolStripMenuItem
        '
        Me.ProgramsToolStripMenuItem.Name = "ProgramsToolStripMenuItem"
        Me.ProgramsToolStripMenuItem.Size = New System.Drawing.Size(328, 34)
        Me.ProgramsToolStripMenuItem.Text = "Programs"
        '
        'RecentToolStripMenuItem
        '
        Me.RecentToolStripMenuItem.Name = "RecentToolStripMenuItem"
        Me.RecentToolStripMenuItem.Size = New System.Drawing.Size(328, 34)
        Me.RecentToolStripMenuItem.Text = "Recent"
        '
        'StartMenuToolStripMenuItem
        '
        Me.StartMenuToolStripMenuItem.Name = "StartMenuToolStripMenuItem"
        Me.StartMenuToolStripMenuItem.Size = New System.Drawing.Size(328, 34)
        Me.StartMenuToolStripMenuItem.Text = "StartMenu"
        '
        'SystemToolStripMenuItem
        '
        Me.SystemToolStripMenuItem.Name = "SystemToolStripMenuItem"
        Me.SystemToolStripMenuItem.Size = New System.Drawing.Size(328, 34)
        Me.SystemToolStripMenuItem.Text = "System"
        '
        'TemplatesToolStripMenuItem
        '
        Me.TemplatesToolStripMenuItem.Name = "TemplatesToolStripMenuItem"
        Me.TemplatesToolStripMenuItem.Size = New System.Drawing.Size(328, 34)
        Me.TemplatesToolStripMenuItem.Text = "Templates"
        '
        'OoyamajpToolStripMenuItem
        '
        Me.OoyamajpToolStripMenuItem.Name = "OoyamajpToolStripMenuItem"
        Me.OoyamajpToolStripMenuItem.Size = New System.Drawing.Size(328, 34)
        Me.OoyamajpToolStripMenuItem.Text = "velbedex.jp"
        '
        'HandBoxLaunchToolStripMenuItem
        '
        Me.HandBoxLaunchToolStripMenuItem.Name = "HandBoxLaunchToolStripMenuItem"
        Me.HandBoxLaunchToolStripMenuItem.Size = New System.Drawing.Size(328, 34)
        Me.HandBoxLaunchToolStripMenuItem.Text = "HandBoxLaunch"
        '
        '使用説明ToolStripMenuItem
        '
        Me.使用説明ToolStripMenuItem.Name = "使用説明ToolStripMenuItem"
        Me.使用説明ToolStripMenuItem.Size = New System.Drawing.Size(266, 34)
        Me.使用説明ToolStripMenuItem.Text = "B 使用説明"
        '
        '閉じるToolStripMenuItem
        '
        Me.閉じるToolStripMenuItem.Name = "閉じるToolStripMenuItem"
        Me.閉じるToolStripMenuItem.Size = New System.Drawing.Size(266, 34)
        Me.閉じるToolStripMenuItem.Text = "E 閉じる"
        '
        '終了ToolStripMenuItem
        '
        Me.終了ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Qランチャの終了ToolStripMenuItem, Me.ToolStripSeparator6, Me.S終了前処理指定ToolStripMenuItem, Me.ToolStripSeparator5, Me.スタンバイToolStripMenuItem, Me.休止状態ToolStripMenuItem, Me.DシャットダウンするToolStripMenuItem})
        Me.終了ToolStripMenuItem.Name = "終了ToolStripMenuItem"
        Me.終了ToolStripMenuItem.Size = New System.Drawing.Size(266, 34)
        Me.終了ToolStripMenuItem.Text = "Q 終了"
        '
        'Qランチャの終了ToolStripMenuItem
        '
        Me.Qランチャの終了ToolStripMenuItem.Name = "Qランチャの終了ToolStripMenuItem"
        Me.Qランチャの終了ToolStripMenuItem.Size = New System.Drawing.Size(277, 34)
        Me.Qランチャの終了ToolStripMenuItem.Text = "Q ランチャの終了"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(274, 6)
        '
        'S終了前処理指定ToolStripMenuItem
        '
        Me.S終了前処理指定ToolStripMenuItem.Name = "S終了前処理指定ToolStripMenuItem"
        Me.S終了前処理指定ToolStripMenuItem.Size = New System.Drawing.Size(277, 34)
        Me.S終了前処理指定ToolStripMenuItem.Text = "S 終了時実行設定"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(274, 6)
        '
        'スタンバイToolStripMenuItem
        '
        Me.スタンバイToolStripMenuItem.Name = "スタンバイToolStripMenuItem"
        Me.スタンバイToolStripMenuItem.Size = New System.Drawing.Size(277, 34)
        Me.スタンバイToolStripMenuItem.Text = "B スタンバイ状態"
        '
        '休止状態ToolStripMenuItem
        '
        Me.休止状態ToolStripMenuItem.Name = "休止状態ToolStripMenuItem"
        Me.休止状態ToolStripMenuItem.Size = New System.Drawing.Size(277, 34)
        Me.休止状態ToolStripMenuItem.Text = "C 休止状態にする"
        '
        'DシャットダウンするToolStripMenuItem
        '
        Me.DシャットダウンするToolStripMenuItem.Name = "DシャットダウンするToolStripMenuItem"
        Me.DシャットダウンするToolStripMenuItem.Size = New System.Drawing.Size(277, 34)
        Me.DシャットダウンするToolStripMenuItem.Text = "D シャットダウンする"
        '
        'ListBoxファイル
        '
        Me.ListBoxファイル.AllowDrop = True
        Me.ListBoxファイル.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListBoxファイル.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBoxファイル.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBoxファイル.FormattingEnabled = True
        Me.ListBoxファイル.IntegralHeight = False
        Me.ListBoxファイル.ItemHeight = 18
        Me.ListBoxファイル.Location = New System.Drawing.Point(0, 0)
        Me.ListBoxファイル.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ListBoxファイル.Name = "ListBoxファイル"
        Me.ListBoxファイル.Size = New System.Drawing.Size(168, 206)
        Me.ListBoxファイル.TabIndex = 0
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "KLunch"
        Me.NotifyIcon1.Visible = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "link.png")
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(168, 206)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.ListBoxファイル)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Location = New System.Drawing.Point(504, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(168, 206)
        Me.Panel1.TabIndex = 4
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(672, 206)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
