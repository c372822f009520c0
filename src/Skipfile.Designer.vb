<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Skipfile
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
        Me.LV = New System.Windows.Forms.ListView()
        Me.CH1 = New System.Windows.Forms.ColumnHeader()
        Me.Butadd = New System.Windows.Forms.Button()
        Me.Butdel = New System.Windows.Forms.Button()
        Me.Butsave = New System.Windows.Forms.Button()
        Me.Butdefault = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LV
        '
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CH1})
        Me.LV.Dock = System.Windows.Forms.DockStyle.Top
        Me.LV.FullRowSelect = True
        Me.LV.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.LV.HideSelection = False
        Me.LV.LabelEdit = True
        Me.LV.Location = New System.Drawing.Point(0, 0)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(292, 226)
        Me.LV.TabIndex = 0
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'CH1
        '
        Me.CH1.Text = ""
        Me.CH1.Width = 250
        '
        'Butadd
        '
        Me.Butadd.Location = New System.Drawing.Point(61, 261)
        Me.Butadd.Name = "Butadd"
        Me.Butadd.Size = New System.Drawing.Size(75, 23)
        Me.Butadd.TabIndex = 1
        Me.Butadd.Text = "Thêm"
        Me.Butadd.UseVisualStyleBackColor = True
        '
        'Butdel
        '
        Me.Butdel.Location = New System.Drawing.Point(142, 261)
        Me.Butdel.Name = "Butdel"
        Me.Butdel.Size = New System.Drawing.Size(75, 23)
        Me.Butdel.TabIndex = 2
        Me.Butdel.Text = "Xóa"
        Me.Butdel.UseVisualStyleBackColor = True
        '
        'Butsave
        '
        Me.Butsave.Location = New System.Drawing.Point(61, 232)
        Me.Butsave.Name = "Butsave"
        Me.Butsave.Size = New System.Drawing.Size(75, 23)
        Me.Butsave.TabIndex = 3
        Me.Butsave.Text = "Lưu lại"
        Me.Butsave.UseVisualStyleBackColor = True
        '
        'Butdefault
        '
        Me.Butdefault.Location = New System.Drawing.Point(142, 232)
        Me.Butdefault.Name = "Butdefault"
        Me.Butdefault.Size = New System.Drawing.Size(75, 23)
        Me.Butdefault.TabIndex = 4
        Me.Butdefault.Text = "Mặc định"
        Me.Butdefault.UseVisualStyleBackColor = True
        '
        'Skipfile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(292, 293)
        Me.Controls.Add(Me.Butdefault)
        Me.Controls.Add(Me.Butsave)
        Me.Controls.Add(Me.Butdel)
        Me.Controls.Add(Me.Butadd)
        Me.Controls.Add(Me.LV)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Skipfile"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Những tập tin được bỏ qua"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LV As System.Windows.Forms.ListView
    Friend WithEvents CH1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Butadd As System.Windows.Forms.Button
    Friend WithEvents Butdel As System.Windows.Forms.Button
    Friend WithEvents Butsave As System.Windows.Forms.Button
    Friend WithEvents Butdefault As System.Windows.Forms.Button
End Class
