Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 帳密ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 連結2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 連結3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 連結4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 不含檔名ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 包括檔名ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 不含檔名ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 包括檔名ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 不含檔名ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 包括檔名ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackgroundWorker3 As System.ComponentModel.BackgroundWorker
    Friend WithEvents ColumnHeader29 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader30 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader31 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader32 As System.Windows.Forms.ColumnHeader
    Friend WithEvents 依完成時間ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 重新上傳ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusBarPanel4 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents 完整複製所選ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 連結5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 不含檔名ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 包括檔名ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 連結6ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 不含檔名ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 包括檔名ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 連結7ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 不含檔名ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 包括檔名ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 連結8ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 不含檔名ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 包括檔名ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 連結9ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 不含檔名ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 包括檔名ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 連結10ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 不含檔名ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 包括檔名ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 連結11ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
