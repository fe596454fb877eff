<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Importnomap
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Importnomap))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.lblmaptxt = New System.Windows.Forms.Label()
        Me.lblpackfname = New System.Windows.Forms.Label()
        Me.lblpackpname = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.cmddelfile = New System.Windows.Forms.Button()
        Me.cmdloadpack = New System.Windows.Forms.Button()
        Me.rdprompt = New System.Windows.Forms.RadioButton()
        Me.rdevery = New System.Windows.Forms.RadioButton()
        Me.rdignore = New System.Windows.Forms.RadioButton()
        Me.chkoverwritefile = New System.Windows.Forms.CheckBox()
        Me.txtsearchlst = New System.Windows.Forms.TextBox()
        Me.chkauto = New System.Windows.Forms.CheckBox()
        Me.chkoverwrite = New System.Windows.Forms.CheckBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdmoveall = New System.Windows.Forms.Button()
        Me.cmdmove = New System.Windows.Forms.Button()
        Me.lstplayers = New System.Windows.Forms.ListBox()
        Me.lstfiles = New System.Windows.Forms.ListBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.cmbtarget = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.lblmaptxt)
        Me.GroupBox1.Controls.Add(Me.lblpackfname)
        Me.GroupBox1.Controls.Add(Me.lblpackpname)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.PictureBox2)
        Me.GroupBox1.Controls.Add(Me.cmddelfile)
        Me.GroupBox1.Controls.Add(Me.cmdloadpack)
        Me.GroupBox1.Controls.Add(Me.rdprompt)
        Me.GroupBox1.Controls.Add(Me.rdevery)
        Me.GroupBox1.Controls.Add(Me.rdignore)
        Me.GroupBox1.Controls.Add(Me.chkoverwritefile)
        Me.GroupBox1.Controls.Add(Me.txtsearchlst)
        Me.GroupBox1.Controls.Add(Me.chkauto)
        Me.GroupBox1.Controls.Add(Me.chkoverwrite)
        Me.GroupBox1.Controls.Add(Me.ProgressBar1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cmdmoveall)
        Me.GroupBox1.Controls.Add(Me.cmdmove)
        Me.GroupBox1.Controls.Add(Me.lstplayers)
        Me.GroupBox1.Controls.Add(Me.lstfiles)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(690, 433)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Location = New System.Drawing.Point(37, 152)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(175, 20)
        Me.TextBox1.TabIndex = 56
        '
        'lblmaptxt
        '
        Me.lblmaptxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblmaptxt.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblmaptxt.Location = New System.Drawing.Point(470, 54)
        Me.lblmaptxt.Name = "lblmaptxt"
        Me.lblmaptxt.Size = New System.Drawing.Size(209, 20)
        Me.lblmaptxt.TabIndex = 55
        Me.lblmaptxt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblpackfname
        '
        Me.lblpackfname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpackfname.Location = New System.Drawing.Point(470, 34)
        Me.lblpackfname.Name = "lblpackfname"
        Me.lblpackfname.Size = New System.Drawing.Size(209, 20)
        Me.lblpackfname.TabIndex = 54
        Me.lblpackfname.Text = "club"
        Me.lblpackfname.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblpackpname
        '
        Me.lblpackpname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpackpname.Location = New System.Drawing.Point(466, 11)
        Me.lblpackpname.Name = "lblpackpname"
        Me.lblpackpname.Size = New System.Drawing.Size(215, 19)
        Me.lblpackpname.TabIndex = 53
        Me.lblpackpname.Text = "name"
        Me.lblpackpname.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(251, 14)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(64, 128)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 48
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Location = New System.Drawing.Point(363, 14)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(64, 128)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 49
        Me.PictureBox2.TabStop = False
        '
        'cmddelfile
        '
        Me.cmddelfile.BackColor = System.Drawing.Color.LightGray
        Me.cmddelfile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmddelfile.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmddelfile.Location = New System.Drawing.Point(14, 152)
        Me.cmddelfile.Name = "cmddelfile"
        Me.cmddelfile.Size = New System.Drawing.Size(18, 20)
        Me.cmddelfile.TabIndex = 51
        Me.cmddelfile.Text = "x"
        Me.cmddelfile.UseVisualStyleBackColor = False
        '
        'cmdloadpack
        '
        Me.cmdloadpack.BackColor = System.Drawing.Color.LightGray
        Me.cmdloadpack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdloadpack.Location = New System.Drawing.Point(219, 150)
        Me.cmdloadpack.Name = "cmdloadpack"
        Me.cmdloadpack.Size = New System.Drawing.Size(100, 23)
        Me.cmdloadpack.TabIndex = 50
        Me.cmdloadpack.Text = "Load Pack"
        Me.cmdloadpack.UseVisualStyleBackColor = False
        '
        'rdprompt
        '
        Me.rdprompt.AutoSize = True
        Me.rdprompt.Checked = True
        Me.rdprompt.Location = New System.Drawing.Point(10, 123)
        Me.rdprompt.Name = "rdprompt"
        Me.rdprompt.Size = New System.Drawing.Size(187, 17)
        Me.rdprompt.TabIndex = 49
        Me.rdprompt.TabStop = True
        Me.rdprompt.Text = "Prompt when Possible Invalid Files"
        Me.rdprompt.UseVisualStyleBackColor = True
        '
        'rdevery
        '
        Me.rdevery.AutoSize = True
        Me.rdevery.Location = New System.Drawing.Point(10, 103)
        Me.rdevery.Name = "rdevery"
        Me.rdevery.Size = New System.Drawing.Size(107, 17)
        Me.rdevery.TabIndex = 48
        Me.rdevery.Text = "Import Everything"
        Me.rdevery.UseVisualStyleBackColor = True
        '
        'rdignore
        '
        Me.rdignore.AutoSize = True
        Me.rdignore.Location = New System.Drawing.Point(10, 84)
        Me.rdignore.Name = "rdignore"
        Me.rdignore.Size = New System.Drawing.Size(155, 17)
        Me.rdignore.TabIndex = 47
        Me.rdignore.Text = "Ignore Possible Invalid Files"
        Me.rdignore.UseVisualStyleBackColor = True
        '
        'chkoverwritefile
        '
        Me.chkoverwritefile.AutoSize = True
        Me.chkoverwritefile.Checked = True
        Me.chkoverwritefile.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkoverwritefile.Location = New System.Drawing.Point(538, 125)
        Me.chkoverwritefile.Name = "chkoverwritefile"
        Me.chkoverwritefile.Size = New System.Drawing.Size(90, 17)
        Me.chkoverwritefile.TabIndex = 46
        Me.chkoverwritefile.Text = "Overwrite File"
        Me.chkoverwritefile.UseVisualStyleBackColor = True
        '
        'txtsearchlst
        '
        Me.txtsearchlst.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtsearchlst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtsearchlst.Location = New System.Drawing.Point(363, 151)
        Me.txtsearchlst.Name = "txtsearchlst"
        Me.txtsearchlst.Size = New System.Drawing.Size(237, 20)
        Me.txtsearchlst.TabIndex = 45
        '
        'chkauto
        '
        Me.chkauto.AutoSize = True
        Me.chkauto.Location = New System.Drawing.Point(538, 87)
        Me.chkauto.Name = "chkauto"
        Me.chkauto.Size = New System.Drawing.Size(81, 17)
        Me.chkauto.TabIndex = 8
        Me.chkauto.Text = "Auto assign"
        Me.chkauto.UseVisualStyleBackColor = True
        '
        'chkoverwrite
        '
        Me.chkoverwrite.AutoSize = True
        Me.chkoverwrite.BackColor = System.Drawing.Color.Transparent
        Me.chkoverwrite.Checked = True
        Me.chkoverwrite.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkoverwrite.Location = New System.Drawing.Point(538, 105)
        Me.chkoverwrite.Name = "chkoverwrite"
        Me.chkoverwrite.Size = New System.Drawing.Size(142, 17)
        Me.chkoverwrite.TabIndex = 7
        Me.chkoverwrite.Text = "Overwrite map.txt entries"
        Me.chkoverwrite.UseVisualStyleBackColor = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(609, 154)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(72, 17)
        Me.ProgressBar1.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(491, -1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Players List"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(96, -2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Pack's Files"
        '
        'cmdmoveall
        '
        Me.cmdmoveall.BackColor = System.Drawing.Color.LightGray
        Me.cmdmoveall.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdmoveall.Location = New System.Drawing.Point(325, 300)
        Me.cmdmoveall.Name = "cmdmoveall"
        Me.cmdmoveall.Size = New System.Drawing.Size(32, 119)
        Me.cmdmoveall.TabIndex = 3
        Me.cmdmoveall.Text = ">>"
        Me.cmdmoveall.UseVisualStyleBackColor = False
        '
        'cmdmove
        '
        Me.cmdmove.BackColor = System.Drawing.Color.LightGray
        Me.cmdmove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdmove.Location = New System.Drawing.Point(325, 183)
        Me.cmdmove.Name = "cmdmove"
        Me.cmdmove.Size = New System.Drawing.Size(32, 109)
        Me.cmdmove.TabIndex = 2
        Me.cmdmove.Text = ">"
        Me.cmdmove.UseVisualStyleBackColor = False
        '
        'lstplayers
        '
        Me.lstplayers.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lstplayers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstplayers.FormattingEnabled = True
        Me.lstplayers.Location = New System.Drawing.Point(363, 183)
        Me.lstplayers.Name = "lstplayers"
        Me.lstplayers.Size = New System.Drawing.Size(318, 236)
        Me.lstplayers.Sorted = True
        Me.lstplayers.TabIndex = 1
        '
        'lstfiles
        '
        Me.lstfiles.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lstfiles.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstfiles.FormattingEnabled = True
        Me.lstfiles.Location = New System.Drawing.Point(14, 183)
        Me.lstfiles.Name = "lstfiles"
        Me.lstfiles.Size = New System.Drawing.Size(305, 236)
        Me.lstfiles.TabIndex = 0
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'cmbtarget
        '
        Me.cmbtarget.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbtarget.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbtarget.FormattingEnabled = True
        Me.cmbtarget.Items.AddRange(New Object() {"Faces", "Hair"})
        Me.cmbtarget.Location = New System.Drawing.Point(96, 34)
        Me.cmbtarget.Name = "cmbtarget"
        Me.cmbtarget.Size = New System.Drawing.Size(121, 21)
        Me.cmbtarget.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(28, 37)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Pack Type:"
        '
        'Importnomap
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(705, 447)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbtarget)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Importnomap"
        Me.Opacity = 0.96R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import your pack"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkauto As System.Windows.Forms.CheckBox
    Friend WithEvents chkoverwrite As System.Windows.Forms.CheckBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdmoveall As System.Windows.Forms.Button
    Friend WithEvents cmdmove As System.Windows.Forms.Button
    Friend WithEvents lstplayers As System.Windows.Forms.ListBox
    Friend WithEvents lstfiles As System.Windows.Forms.ListBox
    Friend WithEvents txtsearchlst As System.Windows.Forms.TextBox
    Friend WithEvents chkoverwritefile As System.Windows.Forms.CheckBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdloadpack As System.Windows.Forms.Button
    Friend WithEvents rdprompt As System.Windows.Forms.RadioButton
    Friend WithEvents rdevery As System.Windows.Forms.RadioButton
    Friend WithEvents rdignore As System.Windows.Forms.RadioButton
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents cmbtarget As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmddelfile As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblmaptxt As System.Windows.Forms.Label
    Friend WithEvents lblpackfname As System.Windows.Forms.Label
    Friend WithEvents lblpackpname As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
End Class
