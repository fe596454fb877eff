<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class importpack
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(importpack))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkoverwritefiles = New System.Windows.Forms.CheckBox
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkoverwrite = New System.Windows.Forms.CheckBox
        Me.cmdmoveall = New System.Windows.Forms.Button
        Me.cmdmove = New System.Windows.Forms.Button
        Me.lstmap1 = New System.Windows.Forms.ListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lstpack = New System.Windows.Forms.ListBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblpackstatus = New System.Windows.Forms.Label
        Me.lblpackfname = New System.Windows.Forms.Label
        Me.lblpackpname = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lblmapstatus = New System.Windows.Forms.Label
        Me.lblmapfname = New System.Windows.Forms.Label
        Me.lblmappname = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkoverwritefiles)
        Me.GroupBox1.Controls.Add(Me.ProgressBar1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.chkoverwrite)
        Me.GroupBox1.Controls.Add(Me.cmdmoveall)
        Me.GroupBox1.Controls.Add(Me.cmdmove)
        Me.GroupBox1.Controls.Add(Me.lstmap1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.lstpack)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 88)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(667, 304)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'chkoverwritefiles
        '
        Me.chkoverwritefiles.AutoSize = True
        Me.chkoverwritefiles.Checked = True
        Me.chkoverwritefiles.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkoverwritefiles.Location = New System.Drawing.Point(6, 6)
        Me.chkoverwritefiles.Name = "chkoverwritefiles"
        Me.chkoverwritefiles.Size = New System.Drawing.Size(95, 17)
        Me.chkoverwritefiles.TabIndex = 8
        Me.chkoverwritefiles.Text = "Overwrite Files"
        Me.chkoverwritefiles.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(561, 10)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(100, 23)
        Me.ProgressBar1.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(360, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Your map.txt"
        '
        'chkoverwrite
        '
        Me.chkoverwrite.AutoSize = True
        Me.chkoverwrite.Checked = True
        Me.chkoverwrite.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkoverwrite.Location = New System.Drawing.Point(6, 25)
        Me.chkoverwrite.Name = "chkoverwrite"
        Me.chkoverwrite.Size = New System.Drawing.Size(142, 17)
        Me.chkoverwrite.TabIndex = 7
        Me.chkoverwrite.Text = "Overwrite map.txt entries"
        Me.chkoverwrite.UseVisualStyleBackColor = True
        '
        'cmdmoveall
        '
        Me.cmdmoveall.BackColor = System.Drawing.Color.LightGray
        Me.cmdmoveall.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdmoveall.Location = New System.Drawing.Point(317, 169)
        Me.cmdmoveall.Name = "cmdmoveall"
        Me.cmdmoveall.Size = New System.Drawing.Size(32, 127)
        Me.cmdmoveall.TabIndex = 3
        Me.cmdmoveall.Text = ">>"
        Me.cmdmoveall.UseVisualStyleBackColor = False
        '
        'cmdmove
        '
        Me.cmdmove.BackColor = System.Drawing.Color.LightGray
        Me.cmdmove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdmove.Location = New System.Drawing.Point(317, 47)
        Me.cmdmove.Name = "cmdmove"
        Me.cmdmove.Size = New System.Drawing.Size(32, 116)
        Me.cmdmove.TabIndex = 2
        Me.cmdmove.Text = ">"
        Me.cmdmove.UseVisualStyleBackColor = False
        '
        'lstmap1
        '
        Me.lstmap1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lstmap1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstmap1.FormattingEnabled = True
        Me.lstmap1.Location = New System.Drawing.Point(356, 47)
        Me.lstmap1.Name = "lstmap1"
        Me.lstmap1.Size = New System.Drawing.Size(305, 249)
        Me.lstmap1.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(211, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Pack's map.txt"
        '
        'lstpack
        '
        Me.lstpack.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lstpack.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstpack.FormattingEnabled = True
        Me.lstpack.Location = New System.Drawing.Point(6, 47)
        Me.lstpack.Name = "lstpack"
        Me.lstpack.Size = New System.Drawing.Size(304, 249)
        Me.lstpack.Sorted = True
        Me.lstpack.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblpackstatus)
        Me.GroupBox2.Controls.Add(Me.lblpackfname)
        Me.GroupBox2.Controls.Add(Me.lblpackpname)
        Me.GroupBox2.Location = New System.Drawing.Point(369, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(310, 79)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'lblpackstatus
        '
        Me.lblpackstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpackstatus.Location = New System.Drawing.Point(4, 53)
        Me.lblpackstatus.Name = "lblpackstatus"
        Me.lblpackstatus.Size = New System.Drawing.Size(302, 20)
        Me.lblpackstatus.TabIndex = 5
        Me.lblpackstatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblpackfname
        '
        Me.lblpackfname.Location = New System.Drawing.Point(3, 33)
        Me.lblpackfname.Name = "lblpackfname"
        Me.lblpackfname.Size = New System.Drawing.Size(302, 20)
        Me.lblpackfname.TabIndex = 4
        Me.lblpackfname.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblpackpname
        '
        Me.lblpackpname.Location = New System.Drawing.Point(3, 10)
        Me.lblpackpname.Name = "lblpackpname"
        Me.lblpackpname.Size = New System.Drawing.Size(302, 20)
        Me.lblpackpname.TabIndex = 3
        Me.lblpackpname.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblmapstatus)
        Me.GroupBox3.Controls.Add(Me.lblmapfname)
        Me.GroupBox3.Controls.Add(Me.lblmappname)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(313, 79)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        '
        'lblmapstatus
        '
        Me.lblmapstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblmapstatus.Location = New System.Drawing.Point(6, 53)
        Me.lblmapstatus.Name = "lblmapstatus"
        Me.lblmapstatus.Size = New System.Drawing.Size(302, 20)
        Me.lblmapstatus.TabIndex = 2
        Me.lblmapstatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblmapfname
        '
        Me.lblmapfname.Location = New System.Drawing.Point(5, 33)
        Me.lblmapfname.Name = "lblmapfname"
        Me.lblmapfname.Size = New System.Drawing.Size(302, 20)
        Me.lblmapfname.TabIndex = 1
        Me.lblmapfname.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblmappname
        '
        Me.lblmappname.Location = New System.Drawing.Point(5, 10)
        Me.lblmappname.Name = "lblmappname"
        Me.lblmappname.Size = New System.Drawing.Size(302, 20)
        Me.lblmappname.TabIndex = 0
        Me.lblmappname.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'importpack
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(690, 404)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "importpack"
        Me.Opacity = 0.98
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import Pack"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lstmap1 As System.Windows.Forms.ListBox
    Friend WithEvents cmdmoveall As System.Windows.Forms.Button
    Friend WithEvents cmdmove As System.Windows.Forms.Button
    Friend WithEvents lstpack As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblpackstatus As System.Windows.Forms.Label
    Friend WithEvents lblpackfname As System.Windows.Forms.Label
    Friend WithEvents lblpackpname As System.Windows.Forms.Label
    Friend WithEvents lblmapstatus As System.Windows.Forms.Label
    Friend WithEvents lblmapfname As System.Windows.Forms.Label
    Friend WithEvents lblmappname As System.Windows.Forms.Label
    Friend WithEvents chkoverwrite As System.Windows.Forms.CheckBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents chkoverwritefiles As System.Windows.Forms.CheckBox
End Class
