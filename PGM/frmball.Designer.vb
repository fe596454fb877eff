<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmball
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmball))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.txtsearch = New System.Windows.Forms.TextBox
        Me.lstfolders = New System.Windows.Forms.ListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lstfiles = New System.Windows.Forms.ListBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.cmddelfolder = New System.Windows.Forms.Button
        Me.cmdimportfile = New System.Windows.Forms.Button
        Me.cmdnewfolder = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.cmddelfile = New System.Windows.Forms.Button
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(183, 306)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.BackColor = System.Drawing.Color.Silver
        Me.OK_Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        Me.OK_Button.UseVisualStyleBackColor = False
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.BackColor = System.Drawing.Color.Silver
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Dossier.png")
        Me.ImageList1.Images.SetKeyName(1, "dossier-psd.png")
        Me.ImageList1.Images.SetKeyName(2, "dossier-user.png")
        Me.ImageList1.Images.SetKeyName(3, "poubelle-pleine.png")
        '
        'txtsearch
        '
        Me.txtsearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtsearch.Location = New System.Drawing.Point(341, 35)
        Me.txtsearch.Name = "txtsearch"
        Me.txtsearch.Size = New System.Drawing.Size(194, 20)
        Me.txtsearch.TabIndex = 25
        '
        'lstfolders
        '
        Me.lstfolders.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstfolders.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstfolders.FormattingEnabled = True
        Me.lstfolders.ItemHeight = 15
        Me.lstfolders.Location = New System.Drawing.Point(72, 35)
        Me.lstfolders.Name = "lstfolders"
        Me.lstfolders.Size = New System.Drawing.Size(257, 257)
        Me.lstfolders.Sorted = True
        Me.lstfolders.TabIndex = 19
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(445, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 13)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Files"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(141, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Folders"
        '
        'lstfiles
        '
        Me.lstfiles.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstfiles.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstfiles.FormattingEnabled = True
        Me.lstfiles.ItemHeight = 15
        Me.lstfiles.Location = New System.Drawing.Point(341, 65)
        Me.lstfiles.Name = "lstfiles"
        Me.lstfiles.Size = New System.Drawing.Size(254, 272)
        Me.lstfiles.Sorted = True
        Me.lstfiles.TabIndex = 20
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(665, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "Preview"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.ForeColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.ProgressBar1.Location = New System.Drawing.Point(10, 312)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(150, 23)
        Me.ProgressBar1.TabIndex = 29
        '
        'cmddelfolder
        '
        Me.cmddelfolder.BackColor = System.Drawing.Color.Silver
        Me.cmddelfolder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmddelfolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmddelfolder.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmddelfolder.ImageIndex = 3
        Me.cmddelfolder.ImageList = Me.ImageList1
        Me.cmddelfolder.Location = New System.Drawing.Point(10, 125)
        Me.cmddelfolder.Name = "cmddelfolder"
        Me.cmddelfolder.Size = New System.Drawing.Size(56, 67)
        Me.cmddelfolder.TabIndex = 28
        Me.cmddelfolder.Text = "Delete Folder"
        Me.cmddelfolder.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmddelfolder.UseVisualStyleBackColor = False
        '
        'cmdimportfile
        '
        Me.cmdimportfile.BackColor = System.Drawing.Color.Silver
        Me.cmdimportfile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdimportfile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdimportfile.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdimportfile.ImageKey = "dossier-psd.png"
        Me.cmdimportfile.ImageList = Me.ImageList1
        Me.cmdimportfile.Location = New System.Drawing.Point(10, 222)
        Me.cmdimportfile.Name = "cmdimportfile"
        Me.cmdimportfile.Size = New System.Drawing.Size(56, 69)
        Me.cmdimportfile.TabIndex = 27
        Me.cmdimportfile.Text = "Import File"
        Me.cmdimportfile.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdimportfile.UseVisualStyleBackColor = False
        '
        'cmdnewfolder
        '
        Me.cmdnewfolder.BackColor = System.Drawing.Color.Silver
        Me.cmdnewfolder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdnewfolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdnewfolder.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdnewfolder.ImageKey = "Dossier.png"
        Me.cmdnewfolder.ImageList = Me.ImageList1
        Me.cmdnewfolder.Location = New System.Drawing.Point(10, 35)
        Me.cmdnewfolder.Name = "cmdnewfolder"
        Me.cmdnewfolder.Size = New System.Drawing.Size(56, 66)
        Me.cmdnewfolder.TabIndex = 26
        Me.cmdnewfolder.Text = "New Folder"
        Me.cmdnewfolder.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdnewfolder.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(601, 65)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(170, 270)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 23
        Me.PictureBox1.TabStop = False
        '
        'cmddelfile
        '
        Me.cmddelfile.BackColor = System.Drawing.Color.Silver
        Me.cmddelfile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmddelfile.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmddelfile.ForeColor = System.Drawing.Color.Maroon
        Me.cmddelfile.Location = New System.Drawing.Point(541, 35)
        Me.cmddelfile.Name = "cmddelfile"
        Me.cmddelfile.Size = New System.Drawing.Size(54, 20)
        Me.cmddelfile.TabIndex = 30
        Me.cmddelfile.Text = "Del File"
        Me.cmddelfile.UseVisualStyleBackColor = False
        '
        'frmball
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(782, 348)
        Me.Controls.Add(Me.cmddelfile)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.cmddelfolder)
        Me.Controls.Add(Me.cmdimportfile)
        Me.Controls.Add(Me.cmdnewfolder)
        Me.Controls.Add(Me.txtsearch)
        Me.Controls.Add(Me.lstfolders)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lstfiles)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmball"
        Me.Opacity = 0.96
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ball Texture Manager"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents cmdimportfile As System.Windows.Forms.Button
    Friend WithEvents cmdnewfolder As System.Windows.Forms.Button
    Friend WithEvents txtsearch As System.Windows.Forms.TextBox
    Friend WithEvents lstfolders As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstfiles As System.Windows.Forms.ListBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cmddelfolder As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents cmddelfile As System.Windows.Forms.Button

End Class
