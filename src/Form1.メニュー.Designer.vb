Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 親フォルダToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 基本フォルダToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 設定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 終了ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListBoxファイル As System.Windows.Forms.ListBox
    Friend WithEvents 削除ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents フォルダ作成ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents フォルダ開示ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents お気に入りToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents デスクトップToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents マイピクチャーToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SスタートアップToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 送るToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents マイドキュメントToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents マイミュージックToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents コントロールパネルToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents コピーToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 切り取りToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 貼り付けToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Qランチャの終了ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents スタンバイToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 休止状態ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DシャットダウンするToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents S終了前処理指定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 名前の変更ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 閉じるToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AApplicationDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LocalApplicationDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApplicationDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CookiesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HistoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgramFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgramsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
