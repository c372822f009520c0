<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddFileType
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
        Me.Lb1 = New System.Windows.Forms.Label
        Me.TBaddfiletypename = New System.Windows.Forms.TextBox
        Me.Butok = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Lb1
        '
        Me.Lb1.AutoSize = True
        Me.Lb1.Location = New System.Drawing.Point(11, 9)
        Me.Lb1.Name = "Lb1"
        Me.Lb1.Size = New System.Drawing.Size(116, 13)
        Me.Lb1.TabIndex = 0
        Me.Lb1.Text = "Filter , vd :  *.txt ; *.mp3"
        '
        'TBaddfiletypename
        '
        Me.TBaddfiletypename.Location = New System.Drawing.Point(14, 34)
        Me.TBaddfiletypename.Name = "TBaddfiletypename"
        Me.TBaddfiletypename.Size = New System.Drawing.Size(100, 20)
        Me.TBaddfiletypename.TabIndex = 1
        '
        'Butok
        '
        Me.Butok.Location = New System.Drawing.Point(132, 32)
        Me.Butok.Name = "Butok"
        Me.Butok.Size = New System.Drawing.Size(75, 23)
        Me.Butok.TabIndex = 2
        Me.Butok.Text = "Chấp nhận"
        Me.Butok.UseVisualStyleBackColor = True
        '
        'AddFileType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(219, 68)
        Me.Controls.Add(Me.Butok)
        Me.Controls.Add(Me.TBaddfiletypename)
        Me.Controls.Add(Me.Lb1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AddFileType"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lb1 As System.Windows.Forms.Label
    Friend WithEvents TBaddfiletypename As System.Windows.Forms.TextBox
    Friend WithEvents Butok As System.Windows.Forms.Button
End Class
