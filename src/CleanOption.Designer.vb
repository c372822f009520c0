<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CleanOption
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
        Me.components = New System.ComponentModel.Container()
        Me.LVfiletype = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LVskipfolder = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.CBrofile = New System.Windows.Forms.CheckBox()
        Me.CBsysfile = New System.Windows.Forms.CheckBox()
        Me.CBzerofile = New System.Windows.Forms.CheckBox()
        Me.RB3 = New System.Windows.Forms.RadioButton()
        Me.RB2 = New System.Windows.Forms.RadioButton()
        Me.RB1 = New System.Windows.Forms.RadioButton()
        Me.FBD = New System.Windows.Forms.FolderBrowserDialog()
        Me.TC = New System.Windows.Forms.TabControl()
        Me.TPjunk = New System.Windows.Forms.TabPage()
        Me.Butaddfiletype = New System.Windows.Forms.Button()
        Me.Butdelfiletype = New System.Windows.Forms.Button()
        Me.Butfiletypeslnone = New System.Windows.Forms.Button()
        Me.Butfiletypeslall = New System.Windows.Forms.Button()
        Me.TPdup = New System.Windows.Forms.TabPage()
        Me.Butadddupfile = New System.Windows.Forms.Button()
        Me.GBoptionscanfilesame = New System.Windows.Forms.GroupBox()
        Me.Butskipfile = New System.Windows.Forms.Button()
        Me.CB3 = New System.Windows.Forms.CheckBox()
        Me.CB2 = New System.Windows.Forms.CheckBox()
        Me.CB1 = New System.Windows.Forms.CheckBox()
        Me.Butdeldupfile = New System.Windows.Forms.Button()
        Me.LVdupfile = New System.Windows.Forms.ListView()
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.IL = New System.Windows.Forms.ImageList(Me.components)
        Me.Butdupfilenone = New System.Windows.Forms.Button()
        Me.RBdupcommon = New System.Windows.Forms.RadioButton()
        Me.Butdupfileall = New System.Windows.Forms.Button()
        Me.RBdupall = New System.Windows.Forms.RadioButton()
        Me.TPskip = New System.Windows.Forms.TabPage()
        Me.Butaddskipfolder = New System.Windows.Forms.Button()
        Me.Butdelskipfolder = New System.Windows.Forms.Button()
        Me.TPother = New System.Windows.Forms.TabPage()
        Me.GBdeletetype = New System.Windows.Forms.GroupBox()
        Me.Butdeltofolder = New System.Windows.Forms.Button()
        Me.TBdeltofolder = New System.Windows.Forms.TextBox()
        Me.Butsave = New System.Windows.Forms.Button()
        Me.Butdefault = New System.Windows.Forms.Button()
        Me.EP = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TC.SuspendLayout()
        Me.TPjunk.SuspendLayout()
        Me.TPdup.SuspendLayout()
        Me.GBoptionscanfilesame.SuspendLayout()
        Me.TPskip.SuspendLayout()
        Me.TPother.SuspendLayout()
        Me.GBdeletetype.SuspendLayout()
        CType(Me.EP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LVfiletype
        '
        Me.LVfiletype.CheckBoxes = True
        Me.LVfiletype.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.LVfiletype.Dock = System.Windows.Forms.DockStyle.Left
        Me.LVfiletype.FullRowSelect = True
        Me.LVfiletype.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.LVfiletype.HideSelection = False
        Me.LVfiletype.Location = New System.Drawing.Point(3, 3)
        Me.LVfiletype.Name = "LVfiletype"
        Me.LVfiletype.Size = New System.Drawing.Size(396, 294)
        Me.LVfiletype.TabIndex = 0
        Me.LVfiletype.UseCompatibleStateImageBehavior = False
        Me.LVfiletype.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.Width = 120
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = ""
        Me.ColumnHeader2.Width = 250
        '
        'LVskipfolder
        '
        Me.LVskipfolder.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3})
        Me.LVskipfolder.Dock = System.Windows.Forms.DockStyle.Top
        Me.LVskipfolder.FullRowSelect = True
        Me.LVskipfolder.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.LVskipfolder.HideSelection = False
        Me.LVskipfolder.LabelEdit = True
        Me.LVskipfolder.Location = New System.Drawing.Point(3, 3)
        Me.LVskipfolder.Name = "LVskipfolder"
        Me.LVskipfolder.Size = New System.Drawing.Size(482, 263)
        Me.LVskipfolder.TabIndex = 0
        Me.LVskipfolder.UseCompatibleStateImageBehavior = False
        Me.LVskipfolder.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Tên thư mục"
        Me.ColumnHeader3.Width = 450
        '
        'CBrofile
        '
        Me.CBrofile.AutoSize = True
        Me.CBrofile.Location = New System.Drawing.Point(8, 65)
        Me.CBrofile.Name = "CBrofile"
        Me.CBrofile.Size = New System.Drawing.Size(209, 17)
        Me.CBrofile.TabIndex = 4
        Me.CBrofile.Text = "Bỏ qua tập tin có thuộc tính ReadOnly"
        Me.CBrofile.UseVisualStyleBackColor = True
        '
        'CBsysfile
        '
        Me.CBsysfile.AutoSize = True
        Me.CBsysfile.Location = New System.Drawing.Point(8, 42)
        Me.CBsysfile.Name = "CBsysfile"
        Me.CBsysfile.Size = New System.Drawing.Size(196, 17)
        Me.CBsysfile.TabIndex = 3
        Me.CBsysfile.Text = "Bỏ qua tập tin có thuộc tính System"
        Me.CBsysfile.UseVisualStyleBackColor = True
        '
        'CBzerofile
        '
        Me.CBzerofile.AutoSize = True
        Me.CBzerofile.Location = New System.Drawing.Point(8, 6)
        Me.CBzerofile.Name = "CBzerofile"
        Me.CBzerofile.Size = New System.Drawing.Size(236, 30)
        Me.CBzerofile.TabIndex = 0
        Me.CBzerofile.Text = "Tìm tập tin có kích thước bằng 0" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Để ý : thư mục SendTo " & _
            "có các tập tin 0 byte"
        Me.CBzerofile.UseVisualStyleBackColor = True
        '
        'RB3
        '
        Me.RB3.AutoSize = True
        Me.RB3.Location = New System.Drawing.Point(6, 65)
        Me.RB3.Name = "RB3"
        Me.RB3.Size = New System.Drawing.Size(156, 17)
        Me.RB3.TabIndex = 2
        Me.RB3.Text = "Di chuyển đến thư mục sau"
        Me.RB3.UseVisualStyleBackColor = True
        '
        'RB2
        '
        Me.RB2.AutoSize = True
        Me.RB2.Checked = True
        Me.RB2.Location = New System.Drawing.Point(6, 42)
        Me.RB2.Name = "RB2"
        Me.RB2.Size = New System.Drawing.Size(155, 17)
        Me.RB2.TabIndex = 1
        Me.RB2.TabStop = True
        Me.RB2.Text = "Di chuyển đến Recycle Bin"
        Me.RB2.UseVisualStyleBackColor = True
        '
        'RB1
        '
        Me.RB1.AutoSize = True
        Me.RB1.Location = New System.Drawing.Point(6, 19)
        Me.RB1.Name = "RB1"
        Me.RB1.Size = New System.Drawing.Size(67, 17)
        Me.RB1.TabIndex = 0
        Me.RB1.Text = "Xóa luôn"
        Me.RB1.UseVisualStyleBackColor = True
        '
        'TC
        '
        Me.TC.Controls.Add(Me.TPjunk)
        Me.TC.Controls.Add(Me.TPdup)
        Me.TC.Controls.Add(Me.TPskip)
        Me.TC.Controls.Add(Me.TPother)
        Me.TC.Dock = System.Windows.Forms.DockStyle.Top
        Me.TC.Location = New System.Drawing.Point(0, 0)
        Me.TC.Name = "TC"
        Me.TC.SelectedIndex = 0
        Me.TC.Size = New System.Drawing.Size(496, 327)
        Me.TC.TabIndex = 1
        '
        'TPjunk
        '
        Me.TPjunk.BackColor = System.Drawing.Color.Transparent
        Me.TPjunk.Controls.Add(Me.Butaddfiletype)
        Me.TPjunk.Controls.Add(Me.Butdelfiletype)
        Me.TPjunk.Controls.Add(Me.LVfiletype)
        Me.TPjunk.Controls.Add(Me.Butfiletypeslnone)
        Me.TPjunk.Controls.Add(Me.Butfiletypeslall)
        Me.TPjunk.Location = New System.Drawing.Point(4, 23)
        Me.TPjunk.Name = "TPjunk"
        Me.TPjunk.Padding = New System.Windows.Forms.Padding(3)
        Me.TPjunk.Size = New System.Drawing.Size(488, 300)
        Me.TPjunk.TabIndex = 0
        Me.TPjunk.Text = "Tập tin rác"
        Me.TPjunk.UseVisualStyleBackColor = True
        '
        'Butaddfiletype
        '
        Me.Butaddfiletype.Location = New System.Drawing.Point(405, 79)
        Me.Butaddfiletype.Name = "Butaddfiletype"
        Me.Butaddfiletype.Size = New System.Drawing.Size(75, 23)
        Me.Butaddfiletype.TabIndex = 3
        Me.Butaddfiletype.Text = "Thêm"
        Me.Butaddfiletype.UseVisualStyleBackColor = True
        '
        'Butdelfiletype
        '
        Me.Butdelfiletype.Location = New System.Drawing.Point(405, 108)
        Me.Butdelfiletype.Name = "Butdelfiletype"
        Me.Butdelfiletype.Size = New System.Drawing.Size(75, 23)
        Me.Butdelfiletype.TabIndex = 4
        Me.Butdelfiletype.Text = "Xóa"
        Me.Butdelfiletype.UseVisualStyleBackColor = True
        '
        'Butfiletypeslnone
        '
        Me.Butfiletypeslnone.Location = New System.Drawing.Point(405, 166)
        Me.Butfiletypeslnone.Name = "Butfiletypeslnone"
        Me.Butfiletypeslnone.Size = New System.Drawing.Size(75, 23)
        Me.Butfiletypeslnone.TabIndex = 2
        Me.Butfiletypeslnone.Text = "Bỏ hết"
        Me.Butfiletypeslnone.UseVisualStyleBackColor = True
        '
        'Butfiletypeslall
        '
        Me.Butfiletypeslall.Location = New System.Drawing.Point(405, 137)
        Me.Butfiletypeslall.Name = "Butfiletypeslall"
        Me.Butfiletypeslall.Size = New System.Drawing.Size(75, 23)
        Me.Butfiletypeslall.TabIndex = 1
        Me.Butfiletypeslall.Text = "Chọn hết"
        Me.Butfiletypeslall.UseVisualStyleBackColor = True
        '
        'TPdup
        '
        Me.TPdup.BackColor = System.Drawing.Color.Transparent
        Me.TPdup.Controls.Add(Me.Butadddupfile)
        Me.TPdup.Controls.Add(Me.GBoptionscanfilesame)
        Me.TPdup.Controls.Add(Me.Butdeldupfile)
        Me.TPdup.Controls.Add(Me.LVdupfile)
        Me.TPdup.Controls.Add(Me.Butdupfilenone)
        Me.TPdup.Controls.Add(Me.RBdupcommon)
        Me.TPdup.Controls.Add(Me.Butdupfileall)
        Me.TPdup.Controls.Add(Me.RBdupall)
        Me.TPdup.Location = New System.Drawing.Point(4, 23)
        Me.TPdup.Name = "TPdup"
        Me.TPdup.Padding = New System.Windows.Forms.Padding(3)
        Me.TPdup.Size = New System.Drawing.Size(486, 300)
        Me.TPdup.TabIndex = 3
        Me.TPdup.Text = "Tập tin trùng nhau"
        Me.TPdup.UseVisualStyleBackColor = True
        '
        'Butadddupfile
        '
        Me.Butadddupfile.Location = New System.Drawing.Point(405, 149)
        Me.Butadddupfile.Name = "Butadddupfile"
        Me.Butadddupfile.Size = New System.Drawing.Size(75, 23)
        Me.Butadddupfile.TabIndex = 7
        Me.Butadddupfile.Text = "Thêm"
        Me.Butadddupfile.UseVisualStyleBackColor = True
        '
        'GBoptionscanfilesame
        '
        Me.GBoptionscanfilesame.Controls.Add(Me.Butskipfile)
        Me.GBoptionscanfilesame.Controls.Add(Me.CB3)
        Me.GBoptionscanfilesame.Controls.Add(Me.CB2)
        Me.GBoptionscanfilesame.Controls.Add(Me.CB1)
        Me.GBoptionscanfilesame.Dock = System.Windows.Forms.DockStyle.Top
        Me.GBoptionscanfilesame.Location = New System.Drawing.Point(3, 3)
        Me.GBoptionscanfilesame.Name = "GBoptionscanfilesame"
        Me.GBoptionscanfilesame.Size = New System.Drawing.Size(480, 65)
        Me.GBoptionscanfilesame.TabIndex = 14
        Me.GBoptionscanfilesame.TabStop = False
        Me.GBoptionscanfilesame.Text = "Lựa chọn ( chọn hết cho an toàn , bỏ chọn cái 2 cho nhanh nhất )"
        '
        'Butskipfile
        '
        Me.Butskipfile.Location = New System.Drawing.Point(311, 36)
        Me.Butskipfile.Name = "Butskipfile"
        Me.Butskipfile.Size = New System.Drawing.Size(75, 23)
        Me.Butskipfile.TabIndex = 3
        Me.Butskipfile.Text = "Thay đổi"
        Me.Butskipfile.UseVisualStyleBackColor = True
        '
        'CB3
        '
        Me.CB3.AutoSize = True
        Me.CB3.Checked = True
        Me.CB3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB3.Location = New System.Drawing.Point(279, 19)
        Me.CB3.Name = "CB3"
        Me.CB3.Size = New System.Drawing.Size(168, 17)
        Me.CB3.TabIndex = 2
        Me.CB3.Text = "Bỏ qua những tập tin đã chọn"
        Me.CB3.UseVisualStyleBackColor = True
        '
        'CB2
        '
        Me.CB2.AutoSize = True
        Me.CB2.Location = New System.Drawing.Point(15, 42)
        Me.CB2.Name = "CB2"
        Me.CB2.Size = New System.Drawing.Size(162, 17)
        Me.CB2.TabIndex = 1
        Me.CB2.Text = "2. Có kích thước giống nhau"
        Me.CB2.UseVisualStyleBackColor = True
        '
        'CB1
        '
        Me.CB1.AutoSize = True
        Me.CB1.Checked = True
        Me.CB1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB1.Location = New System.Drawing.Point(15, 19)
        Me.CB1.Name = "CB1"
        Me.CB1.Size = New System.Drawing.Size(125, 17)
        Me.CB1.TabIndex = 0
        Me.CB1.Text = "1. Có tên giống nhau"
        Me.CB1.UseVisualStyleBackColor = True
        '
        'Butdeldupfile
        '
        Me.Butdeldupfile.Location = New System.Drawing.Point(405, 178)
        Me.Butdeldupfile.Name = "Butdeldupfile"
        Me.Butdeldupfile.Size = New System.Drawing.Size(75, 23)
        Me.Butdeldupfile.TabIndex = 8
        Me.Butdeldupfile.Text = "Xóa"
        Me.Butdeldupfile.UseVisualStyleBackColor = True
        '
        'LVdupfile
        '
        Me.LVdupfile.CheckBoxes = True
        Me.LVdupfile.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5})
        Me.LVdupfile.FullRowSelect = True
        Me.LVdupfile.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.LVdupfile.HideSelection = False
        Me.LVdupfile.Location = New System.Drawing.Point(6, 120)
        Me.LVdupfile.Name = "LVdupfile"
        Me.LVdupfile.Size = New System.Drawing.Size(393, 175)
        Me.LVdupfile.SmallImageList = Me.IL
        Me.LVdupfile.TabIndex = 2
        Me.LVdupfile.UseCompatibleStateImageBehavior = False
        Me.LVdupfile.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Width = 100
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Width = 270
        '
        'IL
        '
        Me.IL.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL.ImageSize = New System.Drawing.Size(16, 16)
        Me.IL.TransparentColor = System.Drawing.Color.Transparent
        '
        'Butdupfilenone
        '
        Me.Butdupfilenone.Location = New System.Drawing.Point(405, 236)
        Me.Butdupfilenone.Name = "Butdupfilenone"
        Me.Butdupfilenone.Size = New System.Drawing.Size(75, 23)
        Me.Butdupfilenone.TabIndex = 6
        Me.Butdupfilenone.Text = "Bỏ hết"
        Me.Butdupfilenone.UseVisualStyleBackColor = True
        '
        'RBdupcommon
        '
        Me.RBdupcommon.AutoSize = True
        Me.RBdupcommon.Checked = True
        Me.RBdupcommon.Location = New System.Drawing.Point(18, 97)
        Me.RBdupcommon.Name = "RBdupcommon"
        Me.RBdupcommon.Size = New System.Drawing.Size(208, 17)
        Me.RBdupcommon.TabIndex = 1
        Me.RBdupcommon.TabStop = True
        Me.RBdupcommon.Text = "Chỉ tìm những kiểu tập tin phổ biến sau"
        Me.RBdupcommon.UseVisualStyleBackColor = True
        '
        'Butdupfileall
        '
        Me.Butdupfileall.Location = New System.Drawing.Point(405, 207)
        Me.Butdupfileall.Name = "Butdupfileall"
        Me.Butdupfileall.Size = New System.Drawing.Size(75, 23)
        Me.Butdupfileall.TabIndex = 5
        Me.Butdupfileall.Text = "Chọn hết"
        Me.Butdupfileall.UseVisualStyleBackColor = True
        '
        'RBdupall
        '
        Me.RBdupall.AutoSize = True
        Me.RBdupall.Location = New System.Drawing.Point(18, 74)
        Me.RBdupall.Name = "RBdupall"
        Me.RBdupall.Size = New System.Drawing.Size(125, 17)
        Me.RBdupall.TabIndex = 0
        Me.RBdupall.Text = "Tìm tất cả các tập tin"
        Me.RBdupall.UseVisualStyleBackColor = True
        '
        'TPskip
        '
        Me.TPskip.BackColor = System.Drawing.Color.Transparent
        Me.TPskip.Controls.Add(Me.LVskipfolder)
        Me.TPskip.Controls.Add(Me.Butaddskipfolder)
        Me.TPskip.Controls.Add(Me.Butdelskipfolder)
        Me.TPskip.Location = New System.Drawing.Point(4, 23)
        Me.TPskip.Name = "TPskip"
        Me.TPskip.Padding = New System.Windows.Forms.Padding(3)
        Me.TPskip.Size = New System.Drawing.Size(488, 300)
        Me.TPskip.TabIndex = 1
        Me.TPskip.Text = "Bỏ qua thư mục"
        Me.TPskip.UseVisualStyleBackColor = True
        '
        'Butaddskipfolder
        '
        Me.Butaddskipfolder.Location = New System.Drawing.Point(165, 272)
        Me.Butaddskipfolder.Name = "Butaddskipfolder"
        Me.Butaddskipfolder.Size = New System.Drawing.Size(75, 23)
        Me.Butaddskipfolder.TabIndex = 2
        Me.Butaddskipfolder.Text = "Thêm"
        Me.Butaddskipfolder.UseVisualStyleBackColor = True
        '
        'Butdelskipfolder
        '
        Me.Butdelskipfolder.Location = New System.Drawing.Point(246, 272)
        Me.Butdelskipfolder.Name = "Butdelskipfolder"
        Me.Butdelskipfolder.Size = New System.Drawing.Size(75, 23)
        Me.Butdelskipfolder.TabIndex = 1
        Me.Butdelskipfolder.Text = "Xóa"
        Me.Butdelskipfolder.UseVisualStyleBackColor = True
        '
        'TPother
        '
        Me.TPother.BackColor = System.Drawing.Color.Transparent
        Me.TPother.Controls.Add(Me.GBdeletetype)
        Me.TPother.Controls.Add(Me.CBzerofile)
        Me.TPother.Controls.Add(Me.CBrofile)
        Me.TPother.Controls.Add(Me.CBsysfile)
        Me.TPother.Location = New System.Drawing.Point(4, 23)
        Me.TPother.Name = "TPother"
        Me.TPother.Padding = New System.Windows.Forms.Padding(3)
        Me.TPother.Size = New System.Drawing.Size(488, 300)
        Me.TPother.TabIndex = 2
        Me.TPother.Text = "Lựa chọn khác"
        Me.TPother.UseVisualStyleBackColor = True
        '
        'GBdeletetype
        '
        Me.GBdeletetype.Controls.Add(Me.Butdeltofolder)
        Me.GBdeletetype.Controls.Add(Me.RB1)
        Me.GBdeletetype.Controls.Add(Me.RB2)
        Me.GBdeletetype.Controls.Add(Me.TBdeltofolder)
        Me.GBdeletetype.Controls.Add(Me.RB3)
        Me.GBdeletetype.Location = New System.Drawing.Point(6, 101)
        Me.GBdeletetype.Name = "GBdeletetype"
        Me.GBdeletetype.Size = New System.Drawing.Size(474, 120)
        Me.GBdeletetype.TabIndex = 5
        Me.GBdeletetype.TabStop = False
        Me.GBdeletetype.Text = "Cách xóa tập tin"
        '
        'Butdeltofolder
        '
        Me.Butdeltofolder.Enabled = False
        Me.Butdeltofolder.Location = New System.Drawing.Point(280, 85)
        Me.Butdeltofolder.Name = "Butdeltofolder"
        Me.Butdeltofolder.Size = New System.Drawing.Size(75, 23)
        Me.Butdeltofolder.TabIndex = 8
        Me.Butdeltofolder.Text = "Duyệt"
        Me.Butdeltofolder.UseVisualStyleBackColor = True
        '
        'TBdeltofolder
        '
        Me.TBdeltofolder.Enabled = False
        Me.TBdeltofolder.Location = New System.Drawing.Point(24, 88)
        Me.TBdeltofolder.Name = "TBdeltofolder"
        Me.TBdeltofolder.Size = New System.Drawing.Size(250, 20)
        Me.TBdeltofolder.TabIndex = 7
        '
        'Butsave
        '
        Me.Butsave.Location = New System.Drawing.Point(169, 333)
        Me.Butsave.Name = "Butsave"
        Me.Butsave.Size = New System.Drawing.Size(75, 23)
        Me.Butsave.TabIndex = 6
        Me.Butsave.Text = "Lưu lại"
        Me.Butsave.UseVisualStyleBackColor = True
        '
        'Butdefault
        '
        Me.Butdefault.Location = New System.Drawing.Point(250, 333)
        Me.Butdefault.Name = "Butdefault"
        Me.Butdefault.Size = New System.Drawing.Size(75, 23)
        Me.Butdefault.TabIndex = 5
        Me.Butdefault.Text = "Mặc định"
        Me.Butdefault.UseVisualStyleBackColor = True
        '
        'EP
        '
        Me.EP.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.EP.ContainerControl = Me
        '
        'CleanOption
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(496, 370)
        Me.Controls.Add(Me.Butsave)
        Me.Controls.Add(Me.TC)
        Me.Controls.Add(Me.Butdefault)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CleanOption"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Lựa chọn"
        Me.TC.ResumeLayout(False)
        Me.TPjunk.ResumeLayout(False)
        Me.TPdup.ResumeLayout(False)
        Me.TPdup.PerformLayout()
        Me.GBoptionscanfilesame.ResumeLayout(False)
        Me.GBoptionscanfilesame.PerformLayout()
        Me.TPskip.ResumeLayout(False)
        Me.TPother.ResumeLayout(False)
        Me.TPother.PerformLayout()
        Me.GBdeletetype.ResumeLayout(False)
        Me.GBdeletetype.PerformLayout()
        CType(Me.EP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Butdelfiletype As System.Windows.Forms.Button
    Friend WithEvents Butaddfiletype As System.Windows.Forms.Button
    Friend WithEvents Butfiletypeslnone As System.Windows.Forms.Button
    Friend WithEvents Butfiletypeslall As System.Windows.Forms.Button
    Friend WithEvents LVfiletype As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Butdefault As System.Windows.Forms.Button
    Friend WithEvents Butaddskipfolder As System.Windows.Forms.Button
    Friend WithEvents Butdelskipfolder As System.Windows.Forms.Button
    Friend WithEvents LVskipfolder As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents CBrofile As System.Windows.Forms.CheckBox
    Friend WithEvents CBsysfile As System.Windows.Forms.CheckBox
    Friend WithEvents CBzerofile As System.Windows.Forms.CheckBox
    Friend WithEvents RB3 As System.Windows.Forms.RadioButton
    Friend WithEvents RB2 As System.Windows.Forms.RadioButton
    Friend WithEvents RB1 As System.Windows.Forms.RadioButton
    Friend WithEvents FBD As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Butsave As System.Windows.Forms.Button
    Friend WithEvents TC As System.Windows.Forms.TabControl
    Friend WithEvents TPjunk As System.Windows.Forms.TabPage
    Friend WithEvents TPskip As System.Windows.Forms.TabPage
    Friend WithEvents TPother As System.Windows.Forms.TabPage
    Friend WithEvents Butdeltofolder As System.Windows.Forms.Button
    Friend WithEvents TBdeltofolder As System.Windows.Forms.TextBox
    Friend WithEvents GBdeletetype As System.Windows.Forms.GroupBox
    Friend WithEvents TPdup As System.Windows.Forms.TabPage
    Friend WithEvents LVdupfile As System.Windows.Forms.ListView
    Friend WithEvents RBdupcommon As System.Windows.Forms.RadioButton
    Friend WithEvents RBdupall As System.Windows.Forms.RadioButton
    Friend WithEvents GBoptionscanfilesame As System.Windows.Forms.GroupBox
    Friend WithEvents Butskipfile As System.Windows.Forms.Button
    Friend WithEvents CB3 As System.Windows.Forms.CheckBox
    Friend WithEvents CB2 As System.Windows.Forms.CheckBox
    Friend WithEvents CB1 As System.Windows.Forms.CheckBox
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents EP As System.Windows.Forms.ErrorProvider
    Friend WithEvents IL As System.Windows.Forms.ImageList
    Friend WithEvents Butadddupfile As System.Windows.Forms.Button
    Friend WithEvents Butdeldupfile As System.Windows.Forms.Button
    Friend WithEvents Butdupfilenone As System.Windows.Forms.Button
    Friend WithEvents Butdupfileall As System.Windows.Forms.Button
End Class
