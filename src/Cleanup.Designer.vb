<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Cleanup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Cleanup))
        Me.TC = New System.Windows.Forms.TabControl
        Me.TPjunk = New System.Windows.Forms.TabPage
        Me.LVfile = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.Lbscanfile = New System.Windows.Forms.Label
        Me.TPfolder = New System.Windows.Forms.TabPage
        Me.Lbscanfolder = New System.Windows.Forms.Label
        Me.GBoptionscanfolder = New System.Windows.Forms.GroupBox
        Me.RBzerofolder = New System.Windows.Forms.RadioButton
        Me.RBemptyfolder = New System.Windows.Forms.RadioButton
        Me.LVfolder = New System.Windows.Forms.ListView
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.TPdup = New System.Windows.Forms.TabPage
        Me.Lbscanfilesame = New System.Windows.Forms.Label
        Me.LVfilesame = New System.Windows.Forms.ListView
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.TPshortcut = New System.Windows.Forms.TabPage
        Me.Lbshortcut = New System.Windows.Forms.Label
        Me.LVshortcut = New System.Windows.Forms.ListView
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.TPother = New System.Windows.Forms.TabPage
        Me.GBscreensaver = New System.Windows.Forms.GroupBox
        Me.Butdelscreensaver = New System.Windows.Forms.Button
        Me.Buttest = New System.Windows.Forms.Button
        Me.LVscreensaver = New System.Windows.Forms.ListView
        Me.CHname = New System.Windows.Forms.ColumnHeader
        Me.IL = New System.Windows.Forms.ImageList(Me.components)
        Me.GB1 = New System.Windows.Forms.GroupBox
        Me.Butdeltemp = New System.Windows.Forms.Button
        Me.LLbtemp = New System.Windows.Forms.LinkLabel
        Me.Lb1 = New System.Windows.Forms.Label
        Me.LLbhelpfiles = New System.Windows.Forms.LinkLabel
        Me.LLbdrivercache = New System.Windows.Forms.LinkLabel
        Me.LLbdllcache = New System.Windows.Forms.LinkLabel
        Me.Butdelhelpfiles = New System.Windows.Forms.Button
        Me.Butdeldrivercache = New System.Windows.Forms.Button
        Me.Butdeldllcache = New System.Windows.Forms.Button
        Me.TCfolder = New System.Windows.Forms.TabControl
        Me.TPdrive = New System.Windows.Forms.TabPage
        Me.LVdrive = New System.Windows.Forms.ListView
        Me.CH1 = New System.Windows.Forms.ColumnHeader
        Me.CH2 = New System.Windows.Forms.ColumnHeader
        Me.CH3 = New System.Windows.Forms.ColumnHeader
        Me.CH4 = New System.Windows.Forms.ColumnHeader
        Me.TPexplorer = New System.Windows.Forms.TabPage
        Me.TVfolder = New System.Windows.Forms.TreeView
        Me.TS = New System.Windows.Forms.ToolStrip
        Me.Butscan = New System.Windows.Forms.ToolStripButton
        Me.Butstop = New System.Windows.Forms.ToolStripButton
        Me.Butoption = New System.Windows.Forms.ToolStripButton
        Me.Butdel = New System.Windows.Forms.ToolStripButton
        Me.Butopenfolder = New System.Windows.Forms.ToolStripButton
        Me.Butselectall = New System.Windows.Forms.ToolStripButton
        Me.Butselectnone = New System.Windows.Forms.ToolStripButton
        Me.TC.SuspendLayout()
        Me.TPjunk.SuspendLayout()
        Me.TPfolder.SuspendLayout()
        Me.GBoptionscanfolder.SuspendLayout()
        Me.TPdup.SuspendLayout()
        Me.TPshortcut.SuspendLayout()
        Me.TPother.SuspendLayout()
        Me.GBscreensaver.SuspendLayout()
        Me.GB1.SuspendLayout()
        Me.TCfolder.SuspendLayout()
        Me.TPdrive.SuspendLayout()
        Me.TPexplorer.SuspendLayout()
        Me.TS.SuspendLayout()
        Me.SuspendLayout()
        '
        'TC
        '
        Me.TC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TC.Controls.Add(Me.TPjunk)
        Me.TC.Controls.Add(Me.TPfolder)
        Me.TC.Controls.Add(Me.TPdup)
        Me.TC.Controls.Add(Me.TPshortcut)
        Me.TC.Controls.Add(Me.TPother)
        Me.TC.Location = New System.Drawing.Point(0, 142)
        Me.TC.Name = "TC"
        Me.TC.SelectedIndex = 0
        Me.TC.Size = New System.Drawing.Size(642, 352)
        Me.TC.TabIndex = 0
        '
        'TPjunk
        '
        Me.TPjunk.BackColor = System.Drawing.Color.Transparent
        Me.TPjunk.Controls.Add(Me.LVfile)
        Me.TPjunk.Controls.Add(Me.Lbscanfile)
        Me.TPjunk.Location = New System.Drawing.Point(4, 23)
        Me.TPjunk.Name = "TPjunk"
        Me.TPjunk.Padding = New System.Windows.Forms.Padding(3)
        Me.TPjunk.Size = New System.Drawing.Size(634, 325)
        Me.TPjunk.TabIndex = 1
        Me.TPjunk.Text = "Xóa tập tin"
        Me.TPjunk.UseVisualStyleBackColor = True
        '
        'LVfile
        '
        Me.LVfile.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LVfile.AutoArrange = False
        Me.LVfile.CheckBoxes = True
        Me.LVfile.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.LVfile.FullRowSelect = True
        Me.LVfile.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LVfile.HideSelection = False
        Me.LVfile.Location = New System.Drawing.Point(6, 3)
        Me.LVfile.MultiSelect = False
        Me.LVfile.Name = "LVfile"
        Me.LVfile.Size = New System.Drawing.Size(622, 291)
        Me.LVfile.TabIndex = 3
        Me.LVfile.UseCompatibleStateImageBehavior = False
        Me.LVfile.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Tên tập tin"
        Me.ColumnHeader1.Width = 350
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Kích thước ( byte )"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader2.Width = 100
        '
        'Lbscanfile
        '
        Me.Lbscanfile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Lbscanfile.AutoSize = True
        Me.Lbscanfile.Location = New System.Drawing.Point(6, 297)
        Me.Lbscanfile.Name = "Lbscanfile"
        Me.Lbscanfile.Size = New System.Drawing.Size(341, 13)
        Me.Lbscanfile.TabIndex = 8
        Me.Lbscanfile.Text = "Bấm nút tìm để bắt đầu , bấm nút lựa chọn để thay đổi cách tìm tập tin"
        '
        'TPfolder
        '
        Me.TPfolder.BackColor = System.Drawing.Color.Transparent
        Me.TPfolder.Controls.Add(Me.Lbscanfolder)
        Me.TPfolder.Controls.Add(Me.GBoptionscanfolder)
        Me.TPfolder.Controls.Add(Me.LVfolder)
        Me.TPfolder.Location = New System.Drawing.Point(4, 23)
        Me.TPfolder.Name = "TPfolder"
        Me.TPfolder.Padding = New System.Windows.Forms.Padding(3)
        Me.TPfolder.Size = New System.Drawing.Size(634, 325)
        Me.TPfolder.TabIndex = 2
        Me.TPfolder.Text = "Xóa thư mục rỗng"
        Me.TPfolder.UseVisualStyleBackColor = True
        '
        'Lbscanfolder
        '
        Me.Lbscanfolder.AutoSize = True
        Me.Lbscanfolder.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Lbscanfolder.Location = New System.Drawing.Point(3, 296)
        Me.Lbscanfolder.Name = "Lbscanfolder"
        Me.Lbscanfolder.Size = New System.Drawing.Size(341, 26)
        Me.Lbscanfolder.TabIndex = 13
        Me.Lbscanfolder.Text = "Có nhiều thư mục nếu xóa có thể gây lỗi" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Bấm nút tìm để bắt đầu , bấm nút lựa chọn để thay đổi cách tìm" & _
            " tập tin"
        '
        'GBoptionscanfolder
        '
        Me.GBoptionscanfolder.Controls.Add(Me.RBzerofolder)
        Me.GBoptionscanfolder.Controls.Add(Me.RBemptyfolder)
        Me.GBoptionscanfolder.Dock = System.Windows.Forms.DockStyle.Top
        Me.GBoptionscanfolder.Location = New System.Drawing.Point(3, 3)
        Me.GBoptionscanfolder.Name = "GBoptionscanfolder"
        Me.GBoptionscanfolder.Size = New System.Drawing.Size(628, 65)
        Me.GBoptionscanfolder.TabIndex = 12
        Me.GBoptionscanfolder.TabStop = False
        Me.GBoptionscanfolder.Text = "Lựa chọn , nên dùng 1"
        '
        'RBzerofolder
        '
        Me.RBzerofolder.AutoSize = True
        Me.RBzerofolder.Location = New System.Drawing.Point(15, 42)
        Me.RBzerofolder.Name = "RBzerofolder"
        Me.RBzerofolder.Size = New System.Drawing.Size(344, 17)
        Me.RBzerofolder.TabIndex = 1
        Me.RBzerofolder.Text = "2. Tìm thư mục không có tập tin ( size=0 , có bậc thư mục lớn nhất )"
        Me.RBzerofolder.UseVisualStyleBackColor = True
        '
        'RBemptyfolder
        '
        Me.RBemptyfolder.AutoSize = True
        Me.RBemptyfolder.Checked = True
        Me.RBemptyfolder.Location = New System.Drawing.Point(15, 19)
        Me.RBemptyfolder.Name = "RBemptyfolder"
        Me.RBemptyfolder.Size = New System.Drawing.Size(329, 17)
        Me.RBemptyfolder.TabIndex = 0
        Me.RBemptyfolder.TabStop = True
        Me.RBemptyfolder.Text = "1. Chỉ tìm thư mục rỗng hoàn toàn ( 0 có thư mục con và tập tin )"
        Me.RBemptyfolder.UseVisualStyleBackColor = True
        '
        'LVfolder
        '
        Me.LVfolder.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LVfolder.AutoArrange = False
        Me.LVfolder.CheckBoxes = True
        Me.LVfolder.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7})
        Me.LVfolder.FullRowSelect = True
        Me.LVfolder.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.LVfolder.HideSelection = False
        Me.LVfolder.Location = New System.Drawing.Point(6, 77)
        Me.LVfolder.MultiSelect = False
        Me.LVfolder.Name = "LVfolder"
        Me.LVfolder.Size = New System.Drawing.Size(624, 213)
        Me.LVfolder.TabIndex = 8
        Me.LVfolder.UseCompatibleStateImageBehavior = False
        Me.LVfolder.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Tên thư mục"
        Me.ColumnHeader7.Width = 499
        '
        'TPdup
        '
        Me.TPdup.BackColor = System.Drawing.Color.Transparent
        Me.TPdup.Controls.Add(Me.Lbscanfilesame)
        Me.TPdup.Controls.Add(Me.LVfilesame)
        Me.TPdup.Location = New System.Drawing.Point(4, 23)
        Me.TPdup.Name = "TPdup"
        Me.TPdup.Padding = New System.Windows.Forms.Padding(3)
        Me.TPdup.Size = New System.Drawing.Size(634, 325)
        Me.TPdup.TabIndex = 3
        Me.TPdup.Text = "Tập tin trùng nhau"
        Me.TPdup.UseVisualStyleBackColor = True
        '
        'Lbscanfilesame
        '
        Me.Lbscanfilesame.AutoSize = True
        Me.Lbscanfilesame.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Lbscanfilesame.Location = New System.Drawing.Point(3, 296)
        Me.Lbscanfilesame.Name = "Lbscanfilesame"
        Me.Lbscanfilesame.Size = New System.Drawing.Size(433, 26)
        Me.Lbscanfilesame.TabIndex = 9
        Me.Lbscanfilesame.Text = "Sẽ mất nhiều thời gian , tùy vào số lượng tập tin trong các thư mục được chọn v" & _
            "à cách tìm" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Nếu thấy quá lâu , b" & _
            "ạn tắt chương trình và thử tìm theo kiểu khác"
        '
        'LVfilesame
        '
        Me.LVfilesame.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LVfilesame.AutoArrange = False
        Me.LVfilesame.CheckBoxes = True
        Me.LVfilesame.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4})
        Me.LVfilesame.FullRowSelect = True
        Me.LVfilesame.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LVfilesame.HideSelection = False
        Me.LVfilesame.Location = New System.Drawing.Point(6, 3)
        Me.LVfilesame.MultiSelect = False
        Me.LVfilesame.Name = "LVfilesame"
        Me.LVfilesame.Size = New System.Drawing.Size(624, 287)
        Me.LVfilesame.TabIndex = 4
        Me.LVfilesame.UseCompatibleStateImageBehavior = False
        Me.LVfilesame.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Tên tập tin"
        Me.ColumnHeader3.Width = 350
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Kích thước ( byte )"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader4.Width = 100
        '
        'TPshortcut
        '
        Me.TPshortcut.BackColor = System.Drawing.Color.Transparent
        Me.TPshortcut.Controls.Add(Me.Lbshortcut)
        Me.TPshortcut.Controls.Add(Me.LVshortcut)
        Me.TPshortcut.Location = New System.Drawing.Point(4, 23)
        Me.TPshortcut.Name = "TPshortcut"
        Me.TPshortcut.Padding = New System.Windows.Forms.Padding(3)
        Me.TPshortcut.Size = New System.Drawing.Size(634, 325)
        Me.TPshortcut.TabIndex = 4
        Me.TPshortcut.Text = "Xóa lối tắt bị sai"
        Me.TPshortcut.UseVisualStyleBackColor = True
        '
        'Lbshortcut
        '
        Me.Lbshortcut.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Lbshortcut.AutoSize = True
        Me.Lbshortcut.Location = New System.Drawing.Point(6, 293)
        Me.Lbshortcut.Name = "Lbshortcut"
        Me.Lbshortcut.Size = New System.Drawing.Size(341, 13)
        Me.Lbshortcut.TabIndex = 9
        Me.Lbshortcut.Text = "Bấm nút tìm để bắt đầu , bấm nút lựa chọn để thay đổi cách tìm tập tin"
        '
        'LVshortcut
        '
        Me.LVshortcut.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LVshortcut.AutoArrange = False
        Me.LVshortcut.CheckBoxes = True
        Me.LVshortcut.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader6})
        Me.LVshortcut.FullRowSelect = True
        Me.LVshortcut.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LVshortcut.HideSelection = False
        Me.LVshortcut.Location = New System.Drawing.Point(6, 3)
        Me.LVshortcut.MultiSelect = False
        Me.LVshortcut.Name = "LVshortcut"
        Me.LVshortcut.Size = New System.Drawing.Size(624, 287)
        Me.LVshortcut.TabIndex = 4
        Me.LVshortcut.UseCompatibleStateImageBehavior = False
        Me.LVshortcut.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Lối tắt"
        Me.ColumnHeader5.Width = 300
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Chỉ đến tập tin"
        Me.ColumnHeader6.Width = 300
        '
        'TPother
        '
        Me.TPother.BackColor = System.Drawing.Color.Transparent
        Me.TPother.Controls.Add(Me.GBscreensaver)
        Me.TPother.Controls.Add(Me.GB1)
        Me.TPother.Location = New System.Drawing.Point(4, 23)
        Me.TPother.Name = "TPother"
        Me.TPother.Padding = New System.Windows.Forms.Padding(3)
        Me.TPother.Size = New System.Drawing.Size(634, 325)
        Me.TPother.TabIndex = 0
        Me.TPother.Text = "Vài tập tin khác"
        Me.TPother.UseVisualStyleBackColor = True
        '
        'GBscreensaver
        '
        Me.GBscreensaver.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBscreensaver.Controls.Add(Me.Butdelscreensaver)
        Me.GBscreensaver.Controls.Add(Me.Buttest)
        Me.GBscreensaver.Controls.Add(Me.LVscreensaver)
        Me.GBscreensaver.Location = New System.Drawing.Point(3, 206)
        Me.GBscreensaver.Name = "GBscreensaver"
        Me.GBscreensaver.Size = New System.Drawing.Size(630, 100)
        Me.GBscreensaver.TabIndex = 2
        Me.GBscreensaver.TabStop = False
        Me.GBscreensaver.Text = "Các tập tin bảo vệ màn hình"
        '
        'Butdelscreensaver
        '
        Me.Butdelscreensaver.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Butdelscreensaver.Location = New System.Drawing.Point(549, 58)
        Me.Butdelscreensaver.Name = "Butdelscreensaver"
        Me.Butdelscreensaver.Size = New System.Drawing.Size(75, 23)
        Me.Butdelscreensaver.TabIndex = 2
        Me.Butdelscreensaver.Text = "Xóa"
        Me.Butdelscreensaver.UseVisualStyleBackColor = True
        '
        'Buttest
        '
        Me.Buttest.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Buttest.Location = New System.Drawing.Point(549, 29)
        Me.Buttest.Name = "Buttest"
        Me.Buttest.Size = New System.Drawing.Size(75, 23)
        Me.Buttest.TabIndex = 1
        Me.Buttest.Text = "Chạy"
        Me.Buttest.UseVisualStyleBackColor = True
        '
        'LVscreensaver
        '
        Me.LVscreensaver.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LVscreensaver.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CHname})
        Me.LVscreensaver.FullRowSelect = True
        Me.LVscreensaver.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.LVscreensaver.HideSelection = False
        Me.LVscreensaver.Location = New System.Drawing.Point(3, 16)
        Me.LVscreensaver.Name = "LVscreensaver"
        Me.LVscreensaver.Size = New System.Drawing.Size(540, 81)
        Me.LVscreensaver.SmallImageList = Me.IL
        Me.LVscreensaver.TabIndex = 0
        Me.LVscreensaver.UseCompatibleStateImageBehavior = False
        Me.LVscreensaver.View = System.Windows.Forms.View.Details
        '
        'CHname
        '
        Me.CHname.Text = ""
        Me.CHname.Width = 415
        '
        'IL
        '
        Me.IL.ImageStream = CType(resources.GetObject("IL.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL.TransparentColor = System.Drawing.Color.Transparent
        Me.IL.Images.SetKeyName(0, "ico_alpha_FolderOpened_16x16.png")
        '
        'GB1
        '
        Me.GB1.Controls.Add(Me.Butdeltemp)
        Me.GB1.Controls.Add(Me.LLbtemp)
        Me.GB1.Controls.Add(Me.Lb1)
        Me.GB1.Controls.Add(Me.LLbhelpfiles)
        Me.GB1.Controls.Add(Me.LLbdrivercache)
        Me.GB1.Controls.Add(Me.LLbdllcache)
        Me.GB1.Controls.Add(Me.Butdelhelpfiles)
        Me.GB1.Controls.Add(Me.Butdeldrivercache)
        Me.GB1.Controls.Add(Me.Butdeldllcache)
        Me.GB1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GB1.Location = New System.Drawing.Point(3, 3)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(628, 197)
        Me.GB1.TabIndex = 1
        Me.GB1.TabStop = False
        '
        'Butdeltemp
        '
        Me.Butdeltemp.Image = CType(resources.GetObject("Butdeltemp.Image"), System.Drawing.Image)
        Me.Butdeltemp.Location = New System.Drawing.Point(152, 161)
        Me.Butdeltemp.Name = "Butdeltemp"
        Me.Butdeltemp.Size = New System.Drawing.Size(24, 24)
        Me.Butdeltemp.TabIndex = 17
        Me.Butdeltemp.UseVisualStyleBackColor = True
        '
        'LLbtemp
        '
        Me.LLbtemp.AutoSize = True
        Me.LLbtemp.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LLbtemp.LinkColor = System.Drawing.Color.Black
        Me.LLbtemp.Location = New System.Drawing.Point(6, 167)
        Me.LLbtemp.Name = "LLbtemp"
        Me.LLbtemp.Size = New System.Drawing.Size(140, 13)
        Me.LLbtemp.TabIndex = 16
        Me.LLbtemp.TabStop = True
        Me.LLbtemp.Text = "Thư mục tạm , xóa thoải mái"
        '
        'Lb1
        '
        Me.Lb1.AutoSize = True
        Me.Lb1.Location = New System.Drawing.Point(6, 126)
        Me.Lb1.Name = "Lb1"
        Me.Lb1.Size = New System.Drawing.Size(357, 26)
        Me.Lb1.TabIndex = 15
        Me.Lb1.Text = "Nếu có hiện ra hộp thoại biểu bạn đưa CD WindowsXP vào ," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "đó là d" & _
            "o Windows File Protection đang chạy , bạn cứ bấm : Cancel -> Yes"
        '
        'LLbhelpfiles
        '
        Me.LLbhelpfiles.AutoSize = True
        Me.LLbhelpfiles.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LLbhelpfiles.LinkColor = System.Drawing.Color.Black
        Me.LLbhelpfiles.Location = New System.Drawing.Point(5, 98)
        Me.LLbhelpfiles.Name = "LLbhelpfiles"
        Me.LLbhelpfiles.Size = New System.Drawing.Size(380, 13)
        Me.LLbhelpfiles.TabIndex = 14
        Me.LLbhelpfiles.TabStop = True
        Me.LLbhelpfiles.Text = "Help Files gồm những tập tin Help của hệ điều hành và 1 số chương trình khác"
        '
        'LLbdrivercache
        '
        Me.LLbdrivercache.AutoSize = True
        Me.LLbdrivercache.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LLbdrivercache.LinkColor = System.Drawing.Color.Black
        Me.LLbdrivercache.Location = New System.Drawing.Point(6, 51)
        Me.LLbdrivercache.Name = "LLbdrivercache"
        Me.LLbdrivercache.Size = New System.Drawing.Size(259, 39)
        Me.LLbdrivercache.TabIndex = 13
        Me.LLbdrivercache.TabStop = True
        Me.LLbdrivercache.Text = "Driver Cache lưu Driver ( trình điều khiển phần cứng )" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Để dành khi gắn thêm gì dô má" & _
            "y thì có sẵn Driver" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Có trên CD WindowsXP"
        '
        'LLbdllcache
        '
        Me.LLbdllcache.AutoSize = True
        Me.LLbdllcache.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LLbdllcache.LinkColor = System.Drawing.Color.Black
        Me.LLbdllcache.Location = New System.Drawing.Point(6, 16)
        Me.LLbdllcache.Name = "LLbdllcache"
        Me.LLbdllcache.Size = New System.Drawing.Size(306, 26)
        Me.LLbdllcache.TabIndex = 12
        Me.LLbdllcache.TabStop = True
        Me.LLbdllcache.Text = "DLL Cache lưu trữ DLL để khi mấy DLL bị hư thì có thứ để thay" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Có trên CD WindowsXP"
        '
        'Butdelhelpfiles
        '
        Me.Butdelhelpfiles.Image = CType(resources.GetObject("Butdelhelpfiles.Image"), System.Drawing.Image)
        Me.Butdelhelpfiles.Location = New System.Drawing.Point(390, 92)
        Me.Butdelhelpfiles.Name = "Butdelhelpfiles"
        Me.Butdelhelpfiles.Size = New System.Drawing.Size(24, 24)
        Me.Butdelhelpfiles.TabIndex = 11
        Me.Butdelhelpfiles.UseVisualStyleBackColor = True
        '
        'Butdeldrivercache
        '
        Me.Butdeldrivercache.Image = CType(resources.GetObject("Butdeldrivercache.Image"), System.Drawing.Image)
        Me.Butdeldrivercache.Location = New System.Drawing.Point(271, 58)
        Me.Butdeldrivercache.Name = "Butdeldrivercache"
        Me.Butdeldrivercache.Size = New System.Drawing.Size(24, 24)
        Me.Butdeldrivercache.TabIndex = 10
        Me.Butdeldrivercache.UseVisualStyleBackColor = True
        '
        'Butdeldllcache
        '
        Me.Butdeldllcache.Image = CType(resources.GetObject("Butdeldllcache.Image"), System.Drawing.Image)
        Me.Butdeldllcache.Location = New System.Drawing.Point(318, 17)
        Me.Butdeldllcache.Name = "Butdeldllcache"
        Me.Butdeldllcache.Size = New System.Drawing.Size(24, 24)
        Me.Butdeldllcache.TabIndex = 9
        Me.Butdeldllcache.UseVisualStyleBackColor = True
        '
        'TCfolder
        '
        Me.TCfolder.Controls.Add(Me.TPdrive)
        Me.TCfolder.Controls.Add(Me.TPexplorer)
        Me.TCfolder.Dock = System.Windows.Forms.DockStyle.Top
        Me.TCfolder.Location = New System.Drawing.Point(0, 0)
        Me.TCfolder.Name = "TCfolder"
        Me.TCfolder.SelectedIndex = 0
        Me.TCfolder.Size = New System.Drawing.Size(642, 136)
        Me.TCfolder.TabIndex = 16
        '
        'TPdrive
        '
        Me.TPdrive.BackColor = System.Drawing.Color.Transparent
        Me.TPdrive.Controls.Add(Me.LVdrive)
        Me.TPdrive.Location = New System.Drawing.Point(4, 23)
        Me.TPdrive.Name = "TPdrive"
        Me.TPdrive.Padding = New System.Windows.Forms.Padding(3)
        Me.TPdrive.Size = New System.Drawing.Size(634, 109)
        Me.TPdrive.TabIndex = 0
        Me.TPdrive.Text = "Ổ đĩa cố định"
        Me.TPdrive.UseVisualStyleBackColor = True
        '
        'LVdrive
        '
        Me.LVdrive.CheckBoxes = True
        Me.LVdrive.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CH1, Me.CH2, Me.CH3, Me.CH4})
        Me.LVdrive.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LVdrive.FullRowSelect = True
        Me.LVdrive.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LVdrive.HideSelection = False
        Me.LVdrive.Location = New System.Drawing.Point(3, 3)
        Me.LVdrive.MultiSelect = False
        Me.LVdrive.Name = "LVdrive"
        Me.LVdrive.Size = New System.Drawing.Size(628, 103)
        Me.LVdrive.TabIndex = 15
        Me.LVdrive.UseCompatibleStateImageBehavior = False
        Me.LVdrive.View = System.Windows.Forms.View.Details
        '
        'CH1
        '
        Me.CH1.Text = "Tên Driver"
        Me.CH1.Width = 175
        '
        'CH2
        '
        Me.CH2.Text = "Kích thước MB"
        Me.CH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.CH2.Width = 89
        '
        'CH3
        '
        Me.CH3.Text = "Còn dư MB"
        Me.CH3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.CH3.Width = 81
        '
        'CH4
        '
        Me.CH4.Text = "% còn dư"
        Me.CH4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.CH4.Width = 68
        '
        'TPexplorer
        '
        Me.TPexplorer.BackColor = System.Drawing.Color.Transparent
        Me.TPexplorer.Controls.Add(Me.TVfolder)
        Me.TPexplorer.Location = New System.Drawing.Point(4, 23)
        Me.TPexplorer.Name = "TPexplorer"
        Me.TPexplorer.Padding = New System.Windows.Forms.Padding(3)
        Me.TPexplorer.Size = New System.Drawing.Size(634, 109)
        Me.TPexplorer.TabIndex = 1
        Me.TPexplorer.Text = "Thư mục ( bao gồm tất cả thư mục con )"
        Me.TPexplorer.UseVisualStyleBackColor = True
        '
        'TVfolder
        '
        Me.TVfolder.BackColor = System.Drawing.SystemColors.Window
        Me.TVfolder.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TVfolder.CheckBoxes = True
        Me.TVfolder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TVfolder.FullRowSelect = True
        Me.TVfolder.HideSelection = False
        Me.TVfolder.ImageIndex = 0
        Me.TVfolder.ImageList = Me.IL
        Me.TVfolder.Location = New System.Drawing.Point(3, 3)
        Me.TVfolder.Name = "TVfolder"
        Me.TVfolder.SelectedImageIndex = 0
        Me.TVfolder.ShowLines = False
        Me.TVfolder.Size = New System.Drawing.Size(628, 103)
        Me.TVfolder.TabIndex = 4
        Me.TVfolder.TabStop = False
        '
        'TS
        '
        Me.TS.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TS.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Butscan, Me.Butstop, Me.Butoption, Me.Butdel, Me.Butopenfolder, Me.Butselectall, Me.Butselectnone})
        Me.TS.Location = New System.Drawing.Point(0, 497)
        Me.TS.Name = "TS"
        Me.TS.Size = New System.Drawing.Size(642, 25)
        Me.TS.TabIndex = 17
        '
        'Butscan
        '
        Me.Butscan.AutoSize = False
        Me.Butscan.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Butscan.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Butscan.Name = "Butscan"
        Me.Butscan.Size = New System.Drawing.Size(90, 22)
        Me.Butscan.Text = "Tìm"
        '
        'Butstop
        '
        Me.Butstop.AutoSize = False
        Me.Butstop.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Butstop.Enabled = False
        Me.Butstop.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Butstop.Name = "Butstop"
        Me.Butstop.Size = New System.Drawing.Size(90, 22)
        Me.Butstop.Text = "Dừng lại"
        '
        'Butoption
        '
        Me.Butoption.AutoSize = False
        Me.Butoption.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Butoption.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Butoption.Name = "Butoption"
        Me.Butoption.Size = New System.Drawing.Size(90, 22)
        Me.Butoption.Text = "Lựa chọn"
        '
        'Butdel
        '
        Me.Butdel.AutoSize = False
        Me.Butdel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Butdel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Butdel.Name = "Butdel"
        Me.Butdel.Size = New System.Drawing.Size(90, 22)
        Me.Butdel.Text = "Xóa"
        '
        'Butopenfolder
        '
        Me.Butopenfolder.AutoSize = False
        Me.Butopenfolder.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Butopenfolder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Butopenfolder.Name = "Butopenfolder"
        Me.Butopenfolder.Size = New System.Drawing.Size(90, 22)
        Me.Butopenfolder.Text = "Mở thư mục"
        '
        'Butselectall
        '
        Me.Butselectall.AutoSize = False
        Me.Butselectall.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Butselectall.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Butselectall.Name = "Butselectall"
        Me.Butselectall.Size = New System.Drawing.Size(90, 22)
        Me.Butselectall.Text = "Chọn hết"
        '
        'Butselectnone
        '
        Me.Butselectnone.AutoSize = False
        Me.Butselectnone.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Butselectnone.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Butselectnone.Name = "Butselectnone"
        Me.Butselectnone.Size = New System.Drawing.Size(90, 22)
        Me.Butselectnone.Text = "Bỏ hết"
        '
        'Cleanup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(642, 522)
        Me.Controls.Add(Me.TS)
        Me.Controls.Add(Me.TCfolder)
        Me.Controls.Add(Me.TC)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Cleanup"
        Me.Text = "RegToy - Clean Disk"
        Me.TC.ResumeLayout(False)
        Me.TPjunk.ResumeLayout(False)
        Me.TPjunk.PerformLayout()
        Me.TPfolder.ResumeLayout(False)
        Me.TPfolder.PerformLayout()
        Me.GBoptionscanfolder.ResumeLayout(False)
        Me.GBoptionscanfolder.PerformLayout()
        Me.TPdup.ResumeLayout(False)
        Me.TPdup.PerformLayout()
        Me.TPshortcut.ResumeLayout(False)
        Me.TPshortcut.PerformLayout()
        Me.TPother.ResumeLayout(False)
        Me.GBscreensaver.ResumeLayout(False)
        Me.GB1.ResumeLayout(False)
        Me.GB1.PerformLayout()
        Me.TCfolder.ResumeLayout(False)
        Me.TPdrive.ResumeLayout(False)
        Me.TPexplorer.ResumeLayout(False)
        Me.TS.ResumeLayout(False)
        Me.TS.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TC As System.Windows.Forms.TabControl
    Friend WithEvents TPother As System.Windows.Forms.TabPage
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents TPjunk As System.Windows.Forms.TabPage
    Friend WithEvents Butdeldllcache As System.Windows.Forms.Button
    Friend WithEvents LLbhelpfiles As System.Windows.Forms.LinkLabel
    Friend WithEvents LLbdrivercache As System.Windows.Forms.LinkLabel
    Friend WithEvents LLbdllcache As System.Windows.Forms.LinkLabel
    Friend WithEvents Butdelhelpfiles As System.Windows.Forms.Button
    Friend WithEvents Butdeldrivercache As System.Windows.Forms.Button
    Friend WithEvents Lb1 As System.Windows.Forms.Label
    Friend WithEvents Butdelscreensaver As System.Windows.Forms.Button
    Friend WithEvents Buttest As System.Windows.Forms.Button
    Friend WithEvents LVscreensaver As System.Windows.Forms.ListView
    Friend WithEvents CHname As System.Windows.Forms.ColumnHeader
    Friend WithEvents GBscreensaver As System.Windows.Forms.GroupBox
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents LVfile As System.Windows.Forms.ListView
    Friend WithEvents Lbscanfile As System.Windows.Forms.Label
    Friend WithEvents Butdeltemp As System.Windows.Forms.Button
    Friend WithEvents LLbtemp As System.Windows.Forms.LinkLabel
    Friend WithEvents TPfolder As System.Windows.Forms.TabPage
    Friend WithEvents GBoptionscanfolder As System.Windows.Forms.GroupBox
    Friend WithEvents RBzerofolder As System.Windows.Forms.RadioButton
    Friend WithEvents RBemptyfolder As System.Windows.Forms.RadioButton
    Friend WithEvents LVfolder As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TPdup As System.Windows.Forms.TabPage
    Friend WithEvents LVfilesame As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Lbscanfolder As System.Windows.Forms.Label
    Friend WithEvents Lbscanfilesame As System.Windows.Forms.Label
    Friend WithEvents TCfolder As System.Windows.Forms.TabControl
    Friend WithEvents TPdrive As System.Windows.Forms.TabPage
    Friend WithEvents TPexplorer As System.Windows.Forms.TabPage
    Friend WithEvents LVdrive As System.Windows.Forms.ListView
    Friend WithEvents CH1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents CH2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents CH3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents CH4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TVfolder As System.Windows.Forms.TreeView
    Friend WithEvents IL As System.Windows.Forms.ImageList
    Friend WithEvents TS As System.Windows.Forms.ToolStrip
    Friend WithEvents Butscan As System.Windows.Forms.ToolStripButton
    Friend WithEvents Butoption As System.Windows.Forms.ToolStripButton
    Friend WithEvents Butdel As System.Windows.Forms.ToolStripButton
    Friend WithEvents Butopenfolder As System.Windows.Forms.ToolStripButton
    Friend WithEvents Butselectall As System.Windows.Forms.ToolStripButton
    Friend WithEvents Butselectnone As System.Windows.Forms.ToolStripButton
    Friend WithEvents Butstop As System.Windows.Forms.ToolStripButton
    Friend WithEvents TPshortcut As System.Windows.Forms.TabPage
    Friend WithEvents Lbshortcut As System.Windows.Forms.Label
    Friend WithEvents LVshortcut As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader

End Class
