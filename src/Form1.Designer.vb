Partial Class Form1
    Inherits System.Windows.Forms.Form


    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.BackgroundWorker3 = New System.ComponentModel.BackgroundWorker()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.開始ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.停止ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.刪除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.全選ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.全部ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.開始ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.停止ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.刪除ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.複制分享連結ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.含檔名ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.不含檔名ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.包括檔名ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProxyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.描述ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.屬性ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btn_addlink = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_paste = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_startdownloads = New System.Windows.Forms.ToolStripButton()
        Me.pauseall = New System.Windows.Forms.ToolStripButton()
        Me.btn_exit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.移至最上ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSplitButton2 = New System.Windows.Forms.ToolStripSplitButton()
        Me.移至最下ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSplitButton3 = New System.Windows.Forms.ToolStripSplitButton()
        Me.依編號ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.依檔名ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.依百分比ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.依連結ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.依完成時間ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripSplitButton()
        Me.目錄ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.腳本ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.stbStatus = New System.Windows.Forms.StatusBar()
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel()
        Me.StatusBarPanel4 = New System.Windows.Forms.StatusBarPanel()
        Me.StatusBarPanel2 = New System.Windows.Forms.StatusBarPanel()
        Me.StatusBarPanel3 = New System.Windows.Forms.StatusBarPanel()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.完整複製所選ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.依編號ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.依檔名ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.依主機ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.依連結ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.依下載地址ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorker4 = New System.ComponentModel.BackgroundWorker()
        Me.ContextMenuStrip4 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.所有連結ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.包括檔名ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.不含檔名ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.連結2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.不含檔名ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.包括檔名ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.連結3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.不含檔名ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.包括檔名ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.連結4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.不含檔名ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.包括檔名ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.連結5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.不含檔名ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.包括檔名ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.連結6ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.不含檔名ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.包括檔名ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.連結7ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.不含檔名ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.包括檔名ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.連結8ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.不含檔名ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.包括檔名ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.連結9ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.不含檔名ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.包括檔名ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.連結10ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.不含檔名ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.包括檔名ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.連結11ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.不含檔名ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.包括檔名ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.帳密ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.重新上傳ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.不閃的listview1 = New WindowsApplication1.不閃的listview()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader31 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader32 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.不閃的listview3 = New WindowsApplication1.不閃的listview()
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader19 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader20 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader22 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader23 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader24 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader25 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader26 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader27 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader28 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader29 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader30 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.不閃的listview2 = New WindowsApplication1.不閃的listview()
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.ContextMenuStrip3.SuspendLayout()
        Me.ContextMenuStrip4.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Multiselect = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "blue16_053.gif")
        Me.ImageList1.Images.SetKeyName(1, "02.png")
        Me.ImageList1.Images.SetKeyName(2, "01.png")
        Me.ImageList1.Images.SetKeyName(3, "blue16_050.gif")
        Me.ImageList1.Images.SetKeyName(4, "page_add.png")
        Me.ImageList1.Images.SetKeyName(5, "03.png")
        Me.ImageList1.Images.SetKeyName(6, "2236380.png")
        Me.ImageList1.Images.SetKeyName(7, "16-clock.png")
        Me.ImageList1.Images.SetKeyName(8, "027-folder_search.gif")
        Me.ImageList1.Images.SetKeyName(9, "common.gif")
        Me.ImageList1.Images.SetKeyName(10, "mbi_014.gif")
        Me.ImageList1.Images.SetKeyName(11, "garyblogicon_003q.png")
        '
        'BackgroundWorker3
        '
        Me.BackgroundWorker3.WorkerReportsProgress = True
        Me.BackgroundWorker3.WorkerSupportsCancellation = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.開始ToolStripMenuItem, Me.停止ToolStripMenuItem, Me.刪除ToolStripMenuItem, Me.ToolStripSeparator1, Me.全選ToolStripMenuItem, Me.全部ToolStripMenuItem, Me.ToolStripSeparator2, Me.複制分享連結ToolStripMenuItem, Me.ToolStripSeparator7, Me.屬性ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(139, 176)
        '
        '開始ToolStripMenuItem
        '
        Me.開始ToolStripMenuItem.Image = CType(resources.GetObject("開始ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.開始ToolStripMenuItem.Name = "開始ToolStripMenuItem"
        Me.開始ToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.開始ToolStripMenuItem.Text = "開  始 (S)"
        '
        '停止ToolStripMenuItem
        '
        Me.停止ToolStripMenuItem.Image = CType(resources.GetObject("停止ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.停止ToolStripMenuItem.Name = "停止ToolStripMenuItem"
        Me.停止ToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.停止ToolStripMenuItem.Text = "停  止 (P)"
        '
        '刪除ToolStripMenuItem
        '
        Me.刪除ToolStripMenuItem.Image = CType(resources.GetObject("刪除ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.刪除ToolStripMenuItem.Name = "刪除ToolStripMenuItem"
        Me.刪除ToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.刪除ToolStripMenuItem.Text = "刪  除  Delete "
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(135, 6)
        '
        '全選ToolStripMenuItem
        '
        Me.全選ToolStripMenuItem.Name = "全選ToolStripMenuItem"
        Me.全選ToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.全選ToolStripMenuItem.Text = "全  選 (A)"
        '
        '全部ToolStripMenuItem
        '
        Me.全部ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.開始ToolStripMenuItem1, Me.停止ToolStripMenuItem1, Me.刪除ToolStripMenuItem1})
        Me.全部ToolStripMenuItem.Name = "全部ToolStripMenuItem"
        Me.全部ToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.全部ToolStripMenuItem.Text = "全  部"
        '
        '開始ToolStripMenuItem1
        '
        Me.開始ToolStripMenuItem1.Image = CType(resources.GetObject("開始ToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.開始ToolStripMenuItem1.Name = "開始ToolStripMenuItem1"
        Me.開始ToolStripMenuItem1.Size = New System.Drawing.Size(113, 22)
        Me.開始ToolStripMenuItem1.Text = "開始 (Z)"
        '
        '停止ToolStripMenuItem1
        '
        Me.停止ToolStripMenuItem1.Image = CType(resources.GetObject("停止ToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.停止ToolStripMenuItem1.Name = "停止ToolStripMenuItem1"
        Me.停止ToolStripMenuItem1.Size = New System.Drawing.Size(113, 22)
        Me.停止ToolStripMenuItem1.Text = "停止 (Q)"
        '
        '刪除ToolStripMenuItem1
        '
        Me.刪除ToolStripMenuItem1.Image = CType(resources.GetObject("刪除ToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.刪除ToolStripMenuItem1.Name = "刪除ToolStripMenuItem1"
        Me.刪除ToolStripMenuItem1.Size = New System.Drawing.Size(113, 22)
        Me.刪除ToolStripMenuItem1.Text = "刪除"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(135, 6)
        '
        '複制分享連結ToolStripMenuItem
        '
        Me.複制分享連結ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.含檔名ToolStripMenuItem, Me.ProxyToolStripMenuItem, Me.描述ToolStripMenuItem})
        Me.複制分享連結ToolStripMenuItem.Image = CType(resources.GetObject("複制分享連結ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.複制分享連結ToolStripMenuItem.Name = "複制分享連結ToolStripMenuItem"
        Me.複制分享連結ToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.複制分享連結ToolStripMenuItem.Text = "複制"
        '
        '含檔名ToolStripMenuItem
        '
        Me.含檔名ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.不含檔名ToolStripMenuItem, Me.包括檔名ToolStripMenuItem})
        Me.含檔名ToolStripMenuItem.Name = "含檔名ToolStripMenuItem"
        Me.含檔名ToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.含檔名ToolStripMenuItem.Text = "連結1"
        '
        '不含檔名ToolStripMenuItem
        '
        Me.不含檔名ToolStripMenuItem.Name = "不含檔名ToolStripMenuItem"
        Me.不含檔名ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.不含檔名ToolStripMenuItem.Text = "不含檔名"
        '
        '包括檔名ToolStripMenuItem
        '
        Me.包括檔名ToolStripMenuItem.Name = "包括檔名ToolStripMenuItem"
        Me.包括檔名ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.包括檔名ToolStripMenuItem.Text = "包括檔名"
        '
        'ProxyToolStripMenuItem
        '
        Me.ProxyToolStripMenuItem.Name = "ProxyToolStripMenuItem"
        Me.ProxyToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.ProxyToolStripMenuItem.Text = "Proxy"
        '
        '描述ToolStripMenuItem
        '
        Me.描述ToolStripMenuItem.Name = "描述ToolStripMenuItem"
        Me.描述ToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.描述ToolStripMenuItem.Text = "描述"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(135, 6)
        '
        '屬性ToolStripMenuItem
        '
        Me.屬性ToolStripMenuItem.Image = CType(resources.GetObject("屬性ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.屬性ToolStripMenuItem.Name = "屬性ToolStripMenuItem"
        Me.屬性ToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.屬性ToolStripMenuItem.Text = "屬性 (O)"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_addlink, Me.ToolStripSeparator3, Me.btn_paste, Me.ToolStripSeparator4, Me.btn_startdownloads, Me.pauseall, Me.btn_exit, Me.ToolStripButton1, Me.ToolStripSeparator10, Me.ToolStripButton4})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(631, 31)
        Me.ToolStrip1.TabIndex = 20
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btn_addlink
        '
        Me.btn_addlink.Image = CType(resources.GetObject("btn_addlink.Image"), System.Drawing.Image)
        Me.btn_addlink.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btn_addlink.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_addlink.Margin = New System.Windows.Forms.Padding(5, 1, 5, 2)
        Me.btn_addlink.Name = "btn_addlink"
        Me.btn_addlink.Size = New System.Drawing.Size(81, 28)
        Me.btn_addlink.Text = "新增上傳"
        Me.btn_addlink.ToolTipText = "新增下載(F1)"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 31)
        '
        'btn_paste
        '
        Me.btn_paste.Image = CType(resources.GetObject("btn_paste.Image"), System.Drawing.Image)
        Me.btn_paste.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btn_paste.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_paste.Margin = New System.Windows.Forms.Padding(1, 1, 0, 2)
        Me.btn_paste.Name = "btn_paste"
        Me.btn_paste.Size = New System.Drawing.Size(81, 28)
        Me.btn_paste.Text = "偏好設定"
        Me.btn_paste.ToolTipText = "偏好設定(F2)"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 31)
        '
        'btn_startdownloads
        '
        Me.btn_startdownloads.Image = CType(resources.GetObject("btn_startdownloads.Image"), System.Drawing.Image)
        Me.btn_startdownloads.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btn_startdownloads.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_startdownloads.Margin = New System.Windows.Forms.Padding(1, 1, 0, 2)
        Me.btn_startdownloads.Name = "btn_startdownloads"
        Me.btn_startdownloads.Size = New System.Drawing.Size(81, 28)
        Me.btn_startdownloads.Text = "全部開始"
        Me.btn_startdownloads.ToolTipText = "全部開始(Ctrl+Z)"
        '
        'pauseall
        '
        Me.pauseall.Image = CType(resources.GetObject("pauseall.Image"), System.Drawing.Image)
        Me.pauseall.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.pauseall.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.pauseall.Margin = New System.Windows.Forms.Padding(3, 1, 0, 2)
        Me.pauseall.Name = "pauseall"
        Me.pauseall.Size = New System.Drawing.Size(81, 28)
        Me.pauseall.Text = "全部停止"
        Me.pauseall.ToolTipText = "全部停止(Ctrl+Q)"
        '
        'btn_exit
        '
        Me.btn_exit.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btn_exit.Image = CType(resources.GetObject("btn_exit.Image"), System.Drawing.Image)
        Me.btn_exit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btn_exit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_exit.Margin = New System.Windows.Forms.Padding(3, 1, 10, 2)
        Me.btn_exit.Name = "btn_exit"
        Me.btn_exit.Size = New System.Drawing.Size(83, 28)
        Me.btn_exit.Text = "全部刪除"
        Me.btn_exit.ToolTipText = "全部刪除(Ctrl+D)"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Margin = New System.Windows.Forms.Padding(1, 1, 10, 2)
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(59, 28)
        Me.ToolStripButton1.Text = "離開"
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolStripButton1.ToolTipText = "離開(Ctrl+X)"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Margin = New System.Windows.Forms.Padding(0, 1, 1, 1)
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(28, 29)
        Me.ToolStripButton4.Text = "ToolStripButton4"
        Me.ToolStripButton4.ToolTipText = "說明(Ctrl+H)"
        '
        'Timer3
        '
        Me.Timer3.Interval = 300000
        '
        'Timer4
        '
        '
        'ToolStrip2
        '
        Me.ToolStrip2.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSplitButton1, Me.ToolStripSeparator8, Me.ToolStripSplitButton2, Me.ToolStripSeparator5, Me.ToolStripSplitButton3, Me.ToolStripSeparator6, Me.ToolStripButton3, Me.ToolStripSeparator9, Me.ToolStripButton2})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 31)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.ShowItemToolTips = False
        Me.ToolStrip2.Size = New System.Drawing.Size(631, 25)
        Me.ToolStrip2.TabIndex = 34
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.移至最上ToolStripMenuItem})
        Me.ToolStripSplitButton1.Image = CType(resources.GetObject("ToolStripSplitButton1.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Margin = New System.Windows.Forms.Padding(16, 1, 5, 2)
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(61, 22)
        Me.ToolStripSplitButton1.Text = "上移"
        '
        '移至最上ToolStripMenuItem
        '
        Me.移至最上ToolStripMenuItem.Name = "移至最上ToolStripMenuItem"
        Me.移至最上ToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.移至最上ToolStripMenuItem.Text = "移至最上(T)"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSplitButton2
        '
        Me.ToolStripSplitButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.移至最下ToolStripMenuItem})
        Me.ToolStripSplitButton2.Image = CType(resources.GetObject("ToolStripSplitButton2.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton2.Margin = New System.Windows.Forms.Padding(5, 1, 5, 2)
        Me.ToolStripSplitButton2.Name = "ToolStripSplitButton2"
        Me.ToolStripSplitButton2.Size = New System.Drawing.Size(61, 22)
        Me.ToolStripSplitButton2.Text = "下移"
        '
        '移至最下ToolStripMenuItem
        '
        Me.移至最下ToolStripMenuItem.Name = "移至最下ToolStripMenuItem"
        Me.移至最下ToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.移至最下ToolStripMenuItem.Text = "移至最下(B)"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSplitButton3
        '
        Me.ToolStripSplitButton3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.依編號ToolStripMenuItem1, Me.依檔名ToolStripMenuItem2, Me.依百分比ToolStripMenuItem3, Me.依連結ToolStripMenuItem1, Me.依完成時間ToolStripMenuItem})
        Me.ToolStripSplitButton3.Image = CType(resources.GetObject("ToolStripSplitButton3.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton3.Margin = New System.Windows.Forms.Padding(5, 1, 5, 2)
        Me.ToolStripSplitButton3.Name = "ToolStripSplitButton3"
        Me.ToolStripSplitButton3.Size = New System.Drawing.Size(61, 22)
        Me.ToolStripSplitButton3.Text = "排序"
        '
        '依編號ToolStripMenuItem1
        '
        Me.依編號ToolStripMenuItem1.Name = "依編號ToolStripMenuItem1"
        Me.依編號ToolStripMenuItem1.Size = New System.Drawing.Size(130, 22)
        Me.依編號ToolStripMenuItem1.Text = "依編號"
        '
        '依檔名ToolStripMenuItem2
        '
        Me.依檔名ToolStripMenuItem2.Name = "依檔名ToolStripMenuItem2"
        Me.依檔名ToolStripMenuItem2.Size = New System.Drawing.Size(130, 22)
        Me.依檔名ToolStripMenuItem2.Text = "依檔名"
        '
        '依百分比ToolStripMenuItem3
        '
        Me.依百分比ToolStripMenuItem3.Name = "依百分比ToolStripMenuItem3"
        Me.依百分比ToolStripMenuItem3.Size = New System.Drawing.Size(130, 22)
        Me.依百分比ToolStripMenuItem3.Text = "依百分比"
        '
        '依連結ToolStripMenuItem1
        '
        Me.依連結ToolStripMenuItem1.Name = "依連結ToolStripMenuItem1"
        Me.依連結ToolStripMenuItem1.Size = New System.Drawing.Size(130, 22)
        Me.依連結ToolStripMenuItem1.Text = "依分享連結"
        '
        '依完成時間ToolStripMenuItem
        '
        Me.依完成時間ToolStripMenuItem.Name = "依完成時間ToolStripMenuItem"
        Me.依完成時間ToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.依完成時間ToolStripMenuItem.Text = "依完成時間"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.目錄ToolStripMenuItem, Me.腳本ToolStripMenuItem})
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Margin = New System.Windows.Forms.Padding(5, 1, 5, 2)
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(61, 22)
        Me.ToolStripButton3.Text = "開啟"
        '
        '目錄ToolStripMenuItem
        '
        Me.目錄ToolStripMenuItem.Name = "目錄ToolStripMenuItem"
        Me.目錄ToolStripMenuItem.Size = New System.Drawing.Size(94, 22)
        Me.目錄ToolStripMenuItem.Text = "目錄"
        '
        '腳本ToolStripMenuItem
        '
        Me.腳本ToolStripMenuItem.Name = "腳本ToolStripMenuItem"
        Me.腳本ToolStripMenuItem.Size = New System.Drawing.Size(94, 22)
        Me.腳本ToolStripMenuItem.Text = "腳本"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Margin = New System.Windows.Forms.Padding(5, 1, 5, 2)
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(49, 22)
        Me.ToolStripButton2.Text = "折疊"
        '
        'stbStatus
        '
        Me.stbStatus.Location = New System.Drawing.Point(0, 392)
        Me.stbStatus.Name = "stbStatus"
        Me.stbStatus.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1, Me.StatusBarPanel4, Me.StatusBarPanel2, Me.StatusBarPanel3})
        Me.stbStatus.ShowPanels = True
        Me.stbStatus.Size = New System.Drawing.Size(631, 26)
        Me.stbStatus.TabIndex = 36
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.Name = "StatusBarPanel1"
        Me.StatusBarPanel1.Text = "   佇列："
        Me.StatusBarPanel1.Width = 150
        '
        'StatusBarPanel4
        '
        Me.StatusBarPanel4.Name = "StatusBarPanel4"
        Me.StatusBarPanel4.Text = " 完成："
        Me.StatusBarPanel4.Width = 150
        '
        'StatusBarPanel2
        '
        Me.StatusBarPanel2.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel2.Name = "StatusBarPanel2"
        Me.StatusBarPanel2.Text = " 總速度："
        Me.StatusBarPanel2.Width = 157
        '
        'StatusBarPanel3
        '
        Me.StatusBarPanel3.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel3.Name = "StatusBarPanel3"
        Me.StatusBarPanel3.Text = "  Build 090226"
        Me.StatusBarPanel3.Width = 157
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.完整複製所選ToolStripMenuItem, Me.ToolStripSeparator13, Me.ToolStripMenuItem2})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(143, 76)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(142, 22)
        Me.ToolStripMenuItem1.Text = "複制所選"
        '
        '完整複製所選ToolStripMenuItem
        '
        Me.完整複製所選ToolStripMenuItem.Name = "完整複製所選ToolStripMenuItem"
        Me.完整複製所選ToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.完整複製所選ToolStripMenuItem.Text = "完整複製所選"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(139, 6)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(142, 22)
        Me.ToolStripMenuItem2.Text = "全部清空"
        '
        '依編號ToolStripMenuItem
        '
        Me.依編號ToolStripMenuItem.Name = "依編號ToolStripMenuItem"
        Me.依編號ToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.依編號ToolStripMenuItem.Text = "依編號"
        '
        '依檔名ToolStripMenuItem
        '
        Me.依檔名ToolStripMenuItem.Name = "依檔名ToolStripMenuItem"
        Me.依檔名ToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.依檔名ToolStripMenuItem.Text = "依檔名"
        '
        '依主機ToolStripMenuItem
        '
        Me.依主機ToolStripMenuItem.Name = "依主機ToolStripMenuItem"
        Me.依主機ToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.依主機ToolStripMenuItem.Text = "依百分比"
        '
        '依連結ToolStripMenuItem
        '
        Me.依連結ToolStripMenuItem.Name = "依連結ToolStripMenuItem"
        Me.依連結ToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.依連結ToolStripMenuItem.Text = "依連結"
        '
        '依下載地址ToolStripMenuItem
        '
        Me.依下載地址ToolStripMenuItem.Name = "依下載地址ToolStripMenuItem"
        Me.依下載地址ToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.依下載地址ToolStripMenuItem.Text = "依下載地址"
        '
        'ContextMenuStrip3
        '
        Me.ContextMenuStrip3.Font = New System.Drawing.Font("新細明體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.ContextMenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.ToolStripMenuItem4})
        Me.ContextMenuStrip3.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Table
        Me.ContextMenuStrip3.MaximumSize = New System.Drawing.Size(70, 70)
        Me.ContextMenuStrip3.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip3.ShowImageMargin = False
        Me.ContextMenuStrip3.Size = New System.Drawing.Size(70, 48)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem3.Text = "隱藏/顯示"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripMenuItem4.Text = "結        束"
        '
        'Timer6
        '
        Me.Timer6.Interval = 5000
        '
        'BackgroundWorker4
        '
        Me.BackgroundWorker4.WorkerReportsProgress = True
        Me.BackgroundWorker4.WorkerSupportsCancellation = True
        '
        'ContextMenuStrip4
        '
        Me.ContextMenuStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem7, Me.ToolStripMenuItem13, Me.ToolStripMenuItem5, Me.ToolStripSeparator12, Me.重新上傳ToolStripMenuItem, Me.ToolStripSeparator11, Me.ToolStripMenuItem9})
        Me.ContextMenuStrip4.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip4.Size = New System.Drawing.Size(153, 148)
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Image = CType(resources.GetObject("ToolStripMenuItem7.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem7.Text = "刪除  Delete "
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.所有連結ToolStripMenuItem, Me.ToolStripSeparator15, Me.ToolStripMenuItem14, Me.連結2ToolStripMenuItem, Me.連結3ToolStripMenuItem, Me.連結4ToolStripMenuItem, Me.連結5ToolStripMenuItem, Me.連結6ToolStripMenuItem, Me.連結7ToolStripMenuItem, Me.連結8ToolStripMenuItem, Me.連結9ToolStripMenuItem, Me.連結10ToolStripMenuItem, Me.連結11ToolStripMenuItem, Me.ToolStripSeparator14, Me.ToolStripMenuItem18, Me.帳密ToolStripMenuItem})
        Me.ToolStripMenuItem13.Image = CType(resources.GetObject("ToolStripMenuItem13.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem13.Text = "複制"
        '
        '所有連結ToolStripMenuItem
        '
        Me.所有連結ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.包括檔名ToolStripMenuItem11, Me.不含檔名ToolStripMenuItem11})
        Me.所有連結ToolStripMenuItem.Name = "所有連結ToolStripMenuItem"
        Me.所有連結ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.所有連結ToolStripMenuItem.Text = "所有分類連結"
        '
        '包括檔名ToolStripMenuItem11
        '
        Me.包括檔名ToolStripMenuItem11.Name = "包括檔名ToolStripMenuItem11"
        Me.包括檔名ToolStripMenuItem11.Size = New System.Drawing.Size(152, 22)
        Me.包括檔名ToolStripMenuItem11.Text = "包括檔名"
        '
        '不含檔名ToolStripMenuItem11
        '
        Me.不含檔名ToolStripMenuItem11.Name = "不含檔名ToolStripMenuItem11"
        Me.不含檔名ToolStripMenuItem11.Size = New System.Drawing.Size(152, 22)
        Me.不含檔名ToolStripMenuItem11.Text = "不含檔名"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(149, 6)
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem15, Me.ToolStripMenuItem16})
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem14.Text = "連結1"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(118, 22)
        Me.ToolStripMenuItem15.Text = "不含檔名"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(118, 22)
        Me.ToolStripMenuItem16.Text = "包括檔名"
        '
        '連結2ToolStripMenuItem
        '
        Me.連結2ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.不含檔名ToolStripMenuItem1, Me.包括檔名ToolStripMenuItem1})
        Me.連結2ToolStripMenuItem.Name = "連結2ToolStripMenuItem"
        Me.連結2ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.連結2ToolStripMenuItem.Text = "連結2"
        '
        '不含檔名ToolStripMenuItem1
        '
        Me.不含檔名ToolStripMenuItem1.Name = "不含檔名ToolStripMenuItem1"
        Me.不含檔名ToolStripMenuItem1.Size = New System.Drawing.Size(118, 22)
        Me.不含檔名ToolStripMenuItem1.Text = "不含檔名"
        '
        '包括檔名ToolStripMenuItem1
        '
        Me.包括檔名ToolStripMenuItem1.Name = "包括檔名ToolStripMenuItem1"
        Me.包括檔名ToolStripMenuItem1.Size = New System.Drawing.Size(118, 22)
        Me.包括檔名ToolStripMenuItem1.Text = "包括檔名"
        '
        '連結3ToolStripMenuItem
        '
        Me.連結3ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.不含檔名ToolStripMenuItem2, Me.包括檔名ToolStripMenuItem2})
        Me.連結3ToolStripMenuItem.Name = "連結3ToolStripMenuItem"
        Me.連結3ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.連結3ToolStripMenuItem.Text = "連結3"
        '
        '不含檔名ToolStripMenuItem2
        '
        Me.不含檔名ToolStripMenuItem2.Name = "不含檔名ToolStripMenuItem2"
        Me.不含檔名ToolStripMenuItem2.Size = New System.Drawing.Size(118, 22)
        Me.不含檔名ToolStripMenuItem2.Text = "不含檔名"
        '
        '包括檔名ToolStripMenuItem2
        '
        Me.包括檔名ToolStripMenuItem2.Name = "包括檔名ToolStripMenuItem2"
        Me.包括檔名ToolStripMenuItem2.Size = New System.Drawing.Size(118, 22)
        Me.包括檔名ToolStripMenuItem2.Text = "包括檔名"
        '
        '連結4ToolStripMenuItem
        '
        Me.連結4ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.不含檔名ToolStripMenuItem3, Me.包括檔名ToolStripMenuItem3})
        Me.連結4ToolStripMenuItem.Name = "連結4ToolStripMenuItem"
        Me.連結4ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.連結4ToolStripMenuItem.Text = "連結4"
        '
        '不含檔名ToolStripMenuItem3
        '
        Me.不含檔名ToolStripMenuItem3.Name = "不含檔名ToolStripMenuItem3"
        Me.不含檔名ToolStripMenuItem3.Size = New System.Drawing.Size(118, 22)
        Me.不含檔名ToolStripMenuItem3.Text = "不含檔名"
        '
        '包括檔名ToolStripMenuItem3
        '
        Me.包括檔名ToolStripMenuItem3.Name = "包括檔名ToolStripMenuItem3"
        Me.包括檔名ToolStripMenuItem3.Size = New System.Drawing.Size(118, 22)
        Me.包括檔名ToolStripMenuItem3.Text = "包括檔名"
        '
        '連結5ToolStripMenuItem
        '
        Me.連結5ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.不含檔名ToolStripMenuItem4, Me.包括檔名ToolStripMenuItem4})
        Me.連結5ToolStripMenuItem.Name = "連結5ToolStripMenuItem"
        Me.連結5ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.連結5ToolStripMenuItem.Text = "連結5"
        '
        '不含檔名ToolStripMenuItem4
        '
        Me.不含檔名ToolStripMenuItem4.Name = "不含檔名ToolStripMenuItem4"
        Me.不含檔名ToolStripMenuItem4.Size = New System.Drawing.Size(118, 22)
        Me.不含檔名ToolStripMenuItem4.Text = "不含檔名"
        '
        '包括檔名ToolStripMenuItem4
        '
        Me.包括檔名ToolStripMenuItem4.Name = "包括檔名ToolStripMenuItem4"
        Me.包括檔名ToolStripMenuItem4.Size = New System.Drawing.Size(118, 22)
        Me.包括檔名ToolStripMenuItem4.Text = "包括檔名"
        '
        '連結6ToolStripMenuItem
        '
        Me.連結6ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.不含檔名ToolStripMenuItem5, Me.包括檔名ToolStripMenuItem5})
        Me.連結6ToolStripMenuItem.Name = "連結6ToolStripMenuItem"
        Me.連結6ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.連結6ToolStripMenuItem.Text = "連結6"
        '
        '不含檔名ToolStripMenuItem5
        '
        Me.不含檔名ToolStripMenuItem5.Name = "不含檔名ToolStripMenuItem5"
        Me.不含檔名ToolStripMenuItem5.Size = New System.Drawing.Size(118, 22)
        Me.不含檔名ToolStripMenuItem5.Text = "不含檔名"
        '
        '包括檔名ToolStripMenuItem5
        '
        Me.包括檔名ToolStripMenuItem5.Name = "包括檔名ToolStripMenuItem5"
        Me.包括檔名ToolStripMenuItem5.Size = New System.Drawing.Size(118, 22)
        Me.包括檔名ToolStripMenuItem5.Text = "包括檔名"
        '
        '連結7ToolStripMenuItem
        '
        Me.連結7ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.不含檔名ToolStripMenuItem6, Me.包括檔名ToolStripMenuItem6})
        Me.連結7ToolStripMenuItem.Name = "連結7ToolStripMenuItem"
        Me.連結7ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.連結7ToolStripMenuItem.Text = "連結7"
        '
        '不含檔名ToolStripMenuItem6
        '
        Me.不含檔名ToolStripMenuItem6.Name = "不含檔名ToolStripMenuItem6"
        Me.不含檔名ToolStripMenuItem6.Size = New System.Drawing.Size(118, 22)
        Me.不含檔名ToolStripMenuItem6.Text = "不含檔名"
        '
        '包括檔名ToolStripMenuItem6
        '
        Me.包括檔名ToolStripMenuItem6.Name = "包括檔名ToolStripMenuItem6"
        Me.包括檔名ToolStripMenuItem6.Size = New System.Drawing.Size(118, 22)
        Me.包括檔名ToolStripMenuItem6.Text = "包括檔名"
        '
        '連結8ToolStripMenuItem
        '
        Me.連結8ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.不含檔名ToolStripMenuItem7, Me.包括檔名ToolStripMenuItem7})
        Me.連結8ToolStripMenuItem.Name = "連結8ToolStripMenuItem"
        Me.連結8ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.連結8ToolStripMenuItem.Text = "連結8"
        '
        '不含檔名ToolStripMenuItem7
        '
        Me.不含檔名ToolStripMenuItem7.Name = "不含檔名ToolStripMenuItem7"
        Me.不含檔名ToolStripMenuItem7.Size = New System.Drawing.Size(118, 22)
        Me.不含檔名ToolStripMenuItem7.Text = "不含檔名"
        '
        '包括檔名ToolStripMenuItem7
        '
        Me.包括檔名ToolStripMenuItem7.Name = "包括檔名ToolStripMenuItem7"
        Me.包括檔名ToolStripMenuItem7.Size = New System.Drawing.Size(118, 22)
        Me.包括檔名ToolStripMenuItem7.Text = "包括檔名"
        '
        '連結9ToolStripMenuItem
        '
        Me.連結9ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.不含檔名ToolStripMenuItem8, Me.包括檔名ToolStripMenuItem8})
        Me.連結9ToolStripMenuItem.Name = "連結9ToolStripMenuItem"
        Me.連結9ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.連結9ToolStripMenuItem.Text = "連結9"
        '
        '不含檔名ToolStripMenuItem8
        '
        Me.不含檔名ToolStripMenuItem8.Name = "不含檔名ToolStripMenuItem8"
        Me.不含檔名ToolStripMenuItem8.Size = New System.Drawing.Size(118, 22)
        Me.不含檔名ToolStripMenuItem8.Text = "不含檔名"
        '
        '包括檔名ToolStripMenuItem8
        '
        Me.包括檔名ToolStripMenuItem8.Name = "包括檔名ToolStripMenuItem8"
        Me.包括檔名ToolStripMenuItem8.Size = New System.Drawing.Size(118, 22)
        Me.包括檔名ToolStripMenuItem8.Text = "包括檔名"
        '
        '連結10ToolStripMenuItem
        '
        Me.連結10ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.不含檔名ToolStripMenuItem9, Me.包括檔名ToolStripMenuItem9})
        Me.連結10ToolStripMenuItem.Name = "連結10ToolStripMenuItem"
        Me.連結10ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.連結10ToolStripMenuItem.Text = "連結10"
        '
        '不含檔名ToolStripMenuItem9
        '
        Me.不含檔名ToolStripMenuItem9.Name = "不含檔名ToolStripMenuItem9"
        Me.不含檔名ToolStripMenuItem9.Size = New System.Drawing.Size(118, 22)
        Me.不含檔名ToolStripMenuItem9.Text = "不含檔名"
        '
        '包括檔名ToolStripMenuItem9
        '
        Me.包括檔名ToolStripMenuItem9.Name = "包括檔名ToolStripMenuItem9"
        Me.包括檔名ToolStripMenuItem9.Size = New System.Drawing.Size(118, 22)
        Me.包括檔名ToolStripMenuItem9.Text = "包括檔名"
        '
        '連結11ToolStripMenuItem
        '
        Me.連結11ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.不含檔名ToolStripMenuItem10, Me.包括檔名ToolStripMenuItem10})
        Me.連結11ToolStripMenuItem.Name = "連結11ToolStripMenuItem"
        Me.連結11ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.連結11ToolStripMenuItem.Text = "連結11"
        '
        '不含檔名ToolStripMenuItem10
        '
        Me.不含檔名ToolStripMenuItem10.Name = "不含檔名ToolStripMenuItem10"
        Me.不含檔名ToolStripMenuItem10.Size = New System.Drawing.Size(118, 22)
        Me.不含檔名ToolStripMenuItem10.Text = "不含檔名"
        '
        '包括檔名ToolStripMenuItem10
        '
        Me.包括檔名ToolStripMenuItem10.Name = "包括檔名ToolStripMenuItem10"
        Me.包括檔名ToolStripMenuItem10.Size = New System.Drawing.Size(118, 22)
        Me.包括檔名ToolStripMenuItem10.Text = "包括檔名"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(149, 6)
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem18.Text = "描述"
        '
        '帳密ToolStripMenuItem
        '
        Me.帳密ToolStripMenuItem.Name = "帳密ToolStripMenuItem"
        Me.帳密ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.帳密ToolStripMenuItem.Text = "帳密"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem5.Text = "全  選 (A)"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(149, 6)
        '
        '重新上傳ToolStripMenuItem
        '
        Me.重新上傳ToolStripMenuItem.Image = CType(resources.GetObject("重新上傳ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.重新上傳ToolStripMenuItem.Name = "重新上傳ToolStripMenuItem"
        Me.重新上傳ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.重新上傳ToolStripMenuItem.Text = "重新上傳"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(149, 6)
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem9.Text = "全部刪除"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(12, 66)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TabControl1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.不閃的listview2)
        Me.SplitContainer1.Size = New System.Drawing.Size(606, 318)
        Me.SplitContainer1.SplitterDistance = 187
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.TabIndex = 41
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.HotTrack = True
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(606, 187)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.不閃的listview1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(598, 162)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "上傳"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        '不閃的listview1
        '
        Me.不閃的listview1.AllowColumnReorder = True
        Me.不閃的listview1.BackColor = System.Drawing.SystemColors.Window
        Me.不閃的listview1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader31, Me.ColumnHeader32})
        Me.不閃的listview1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.不閃的listview1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.不閃的listview1.FullRowSelect = True
        Me.不閃的listview1.HideSelection = False
        Me.不閃的listview1.LabelWrap = False
        Me.不閃的listview1.Location = New System.Drawing.Point(3, 3)
        Me.不閃的listview1.Name = "不閃的listview1"
        Me.不閃的listview1.Size = New System.Drawing.Size(592, 156)
        Me.不閃的listview1.SmallImageList = Me.ImageList1
        Me.不閃的listview1.TabIndex = 0
        Me.不閃的listview1.UseCompatibleStateImageBehavior = False
        Me.不閃的listview1.View = System.Windows.Forms.View.Details
        Me.不閃的listview1.VirtualListSize = 10
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "編號"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "檔名"
        Me.ColumnHeader2.Width = 130
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "已完成 / 大小"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader3.Width = 142
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "百分比"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader4.Width = 55
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "速度"
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader5.Width = 72
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "剩餘時間"
        Me.ColumnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader6.Width = 65
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "分享連結"
        Me.ColumnHeader7.Width = 270
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "帳密"
        Me.ColumnHeader8.Width = 200
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "檔案路徑"
        Me.ColumnHeader9.Width = 140
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "事件"
        Me.ColumnHeader10.Width = 160
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "代理"
        Me.ColumnHeader11.Width = 120
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "描述"
        Me.ColumnHeader12.Width = 120
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "外掛腳本"
        Me.ColumnHeader13.Width = 160
        '
        'ColumnHeader31
        '
        Me.ColumnHeader31.Text = "起始時間"
        Me.ColumnHeader31.Width = 150
        '
        'ColumnHeader32
        '
        Me.ColumnHeader32.Text = "完成時間"
        Me.ColumnHeader32.Width = 150
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.不閃的listview3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 21)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(598, 162)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "已完成"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        '不閃的listview3
        '
        Me.不閃的listview3.AllowColumnReorder = True
        Me.不閃的listview3.BackColor = System.Drawing.SystemColors.Window
        Me.不閃的listview3.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader23, Me.ColumnHeader24, Me.ColumnHeader25, Me.ColumnHeader26, Me.ColumnHeader27, Me.ColumnHeader28, Me.ColumnHeader29, Me.ColumnHeader30})
        Me.不閃的listview3.ContextMenuStrip = Me.ContextMenuStrip4
        Me.不閃的listview3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.不閃的listview3.FullRowSelect = True
        Me.不閃的listview3.HideSelection = False
        Me.不閃的listview3.LabelWrap = False
        Me.不閃的listview3.Location = New System.Drawing.Point(3, 3)
        Me.不閃的listview3.Name = "不閃的listview3"
        Me.不閃的listview3.Size = New System.Drawing.Size(592, 156)
        Me.不閃的listview3.SmallImageList = Me.ImageList1
        Me.不閃的listview3.TabIndex = 1
        Me.不閃的listview3.UseCompatibleStateImageBehavior = False
        Me.不閃的listview3.View = System.Windows.Forms.View.Details
        Me.不閃的listview3.VirtualListSize = 10
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "編號"
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "檔名"
        Me.ColumnHeader17.Width = 130
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "已完成 / 大小"
        Me.ColumnHeader18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader18.Width = 142
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "百分比"
        Me.ColumnHeader19.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader19.Width = 55
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "速度"
        Me.ColumnHeader20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader20.Width = 72
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "剩餘時間"
        Me.ColumnHeader21.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader21.Width = 65
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "分享連結"
        Me.ColumnHeader22.Width = 270
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "帳密"
        Me.ColumnHeader23.Width = 200
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "檔案路徑"
        Me.ColumnHeader24.Width = 140
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Text = "事件"
        Me.ColumnHeader25.Width = 160
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.Text = "代理"
        Me.ColumnHeader26.Width = 120
        '
        'ColumnHeader27
        '
        Me.ColumnHeader27.Text = "描述"
        Me.ColumnHeader27.Width = 120
        '
        'ColumnHeader28
        '
        Me.ColumnHeader28.Text = "外掛腳本"
        Me.ColumnHeader28.Width = 160
        '
        'ColumnHeader29
        '
        Me.ColumnHeader29.Text = "起始時間"
        Me.ColumnHeader29.Width = 150
        '
        'ColumnHeader30
        '
        Me.ColumnHeader30.Text = "完成時間"
        Me.ColumnHeader30.Width = 150
        '
        '不閃的listview2
        '
        Me.不閃的listview2.BackColor = System.Drawing.SystemColors.Window
        Me.不閃的listview2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader14, Me.ColumnHeader15})
        Me.不閃的listview2.ContextMenuStrip = Me.ContextMenuStrip2
        Me.不閃的listview2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.不閃的listview2.FullRowSelect = True
        Me.不閃的listview2.LabelWrap = False
        Me.不閃的listview2.Location = New System.Drawing.Point(0, 0)
        Me.不閃的listview2.Name = "不閃的listview2"
        Me.不閃的listview2.Size = New System.Drawing.Size(606, 126)
        Me.不閃的listview2.SmallImageList = Me.ImageList1
        Me.不閃的listview2.TabIndex = 40
        Me.不閃的listview2.UseCompatibleStateImageBehavior = False
        Me.不閃的listview2.View = System.Windows.Forms.View.Details
        Me.不閃的listview2.VirtualListSize = 10
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "時間"
        Me.ColumnHeader14.Width = 170
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "訊息"
        Me.ColumnHeader15.Width = 560
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(631, 418)
        Me.Controls.Add(Me.stbStatus)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("新細明體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "冏rz上傳器"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ContextMenuStrip3.ResumeLayout(False)
        Me.ContextMenuStrip4.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
