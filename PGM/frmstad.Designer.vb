<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmstad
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmstad))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.lststad = New System.Windows.Forms.ListBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.txtsearch = New System.Windows.Forms.TextBox
        Me.txtstadcity = New System.Windows.Forms.TextBox
        Me.txtstadcap = New System.Windows.Forms.TextBox
        Me.txtstadbuilt = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmdpic = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.PicStad = New System.Windows.Forms.PictureBox
        Me.lblstat = New System.Windows.Forms.Label
        Me.lbltitle = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.cmddel = New System.Windows.Forms.Button
        Me.cmddelfolder = New System.Windows.Forms.Button
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PicStad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 64.86487!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.13514!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(345, 442)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(222, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.BackColor = System.Drawing.Color.Silver
        Me.OK_Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(137, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "Select Stadium"
        Me.OK_Button.UseVisualStyleBackColor = False
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.BackColor = System.Drawing.Color.Silver
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancel_Button.Location = New System.Drawing.Point(149, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = False
        '
        'lststad
        '
        Me.lststad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lststad.FormattingEnabled = True
        Me.lststad.Location = New System.Drawing.Point(94, 194)
        Me.lststad.Name = "lststad"
        Me.lststad.Size = New System.Drawing.Size(461, 223)
        Me.lststad.TabIndex = 1
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Application.png")
        Me.ImageList1.Images.SetKeyName(1, "Drop.png")
        Me.ImageList1.Images.SetKeyName(2, "Folder.png")
        Me.ImageList1.Images.SetKeyName(3, "poubelle.png")
        '
        'txtsearch
        '
        Me.txtsearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtsearch.Location = New System.Drawing.Point(94, 168)
        Me.txtsearch.Name = "txtsearch"
        Me.txtsearch.Size = New System.Drawing.Size(461, 20)
        Me.txtsearch.TabIndex = 20
        Me.txtsearch.Text = "Enter Search Here"
        '
        'txtstadcity
        '
        Me.txtstadcity.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtstadcity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtstadcity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtstadcity.ForeColor = System.Drawing.Color.Black
        Me.txtstadcity.Location = New System.Drawing.Point(251, 65)
        Me.txtstadcity.Name = "txtstadcity"
        Me.txtstadcity.Size = New System.Drawing.Size(99, 20)
        Me.txtstadcity.TabIndex = 60
        '
        'txtstadcap
        '
        Me.txtstadcap.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtstadcap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtstadcap.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtstadcap.ForeColor = System.Drawing.Color.Black
        Me.txtstadcap.Location = New System.Drawing.Point(251, 39)
        Me.txtstadcap.Name = "txtstadcap"
        Me.txtstadcap.Size = New System.Drawing.Size(71, 20)
        Me.txtstadcap.TabIndex = 59
        '
        'txtstadbuilt
        '
        Me.txtstadbuilt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtstadbuilt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtstadbuilt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtstadbuilt.ForeColor = System.Drawing.Color.Black
        Me.txtstadbuilt.Location = New System.Drawing.Point(251, 13)
        Me.txtstadbuilt.Name = "txtstadbuilt"
        Me.txtstadbuilt.Size = New System.Drawing.Size(46, 20)
        Me.txtstadbuilt.TabIndex = 58
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label11.Location = New System.Drawing.Point(182, 64)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(61, 21)
        Me.Label11.TabIndex = 57
        Me.Label11.Text = "City : "
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label10.Location = New System.Drawing.Point(182, 40)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(63, 21)
        Me.Label10.TabIndex = 56
        Me.Label10.Text = "Capacity : "
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label9.Location = New System.Drawing.Point(184, 15)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(61, 18)
        Me.Label9.TabIndex = 55
        Me.Label9.Text = "Built : "
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdpic)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.txtstadcity)
        Me.GroupBox1.Controls.Add(Me.txtstadcap)
        Me.GroupBox1.Controls.Add(Me.txtstadbuilt)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.PicStad)
        Me.GroupBox1.Location = New System.Drawing.Point(94, 57)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(461, 96)
        Me.GroupBox1.TabIndex = 62
        Me.GroupBox1.TabStop = False
        '
        'cmdpic
        '
        Me.cmdpic.BackColor = System.Drawing.Color.Silver
        Me.cmdpic.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdpic.Location = New System.Drawing.Point(380, 28)
        Me.cmdpic.Name = "cmdpic"
        Me.cmdpic.Size = New System.Drawing.Size(75, 31)
        Me.cmdpic.TabIndex = 62
        Me.cmdpic.Text = "Import .png"
        Me.cmdpic.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Silver
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(380, 65)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 25)
        Me.Button1.TabIndex = 61
        Me.Button1.Text = "Save Info" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Button1.UseVisualStyleBackColor = False
        '
        'PicStad
        '
        Me.PicStad.BackColor = System.Drawing.Color.LightGray
        Me.PicStad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicStad.Location = New System.Drawing.Point(9, 10)
        Me.PicStad.Name = "PicStad"
        Me.PicStad.Size = New System.Drawing.Size(170, 80)
        Me.PicStad.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicStad.TabIndex = 52
        Me.PicStad.TabStop = False
        '
        'lblstat
        '
        Me.lblstat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblstat.Location = New System.Drawing.Point(1, 446)
        Me.lblstat.Name = "lblstat"
        Me.lblstat.Size = New System.Drawing.Size(272, 22)
        Me.lblstat.TabIndex = 63
        Me.lblstat.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lbltitle
        '
        Me.lbltitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltitle.Location = New System.Drawing.Point(12, 21)
        Me.lbltitle.Name = "lbltitle"
        Me.lbltitle.Size = New System.Drawing.Size(543, 23)
        Me.lbltitle.TabIndex = 64
        Me.lbltitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'cmddel
        '
        Me.cmddel.BackColor = System.Drawing.Color.Silver
        Me.cmddel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmddel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmddel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmddel.ImageKey = "Application.png"
        Me.cmddel.ImageList = Me.ImageList1
        Me.cmddel.Location = New System.Drawing.Point(20, 223)
        Me.cmddel.Name = "cmddel"
        Me.cmddel.Size = New System.Drawing.Size(68, 87)
        Me.cmddel.TabIndex = 19
        Me.cmddel.Text = "Rename"
        Me.cmddel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmddel.UseVisualStyleBackColor = False
        '
        'cmddelfolder
        '
        Me.cmddelfolder.BackColor = System.Drawing.Color.Silver
        Me.cmddelfolder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmddelfolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmddelfolder.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmddelfolder.ImageKey = "Drop.png"
        Me.cmddelfolder.ImageList = Me.ImageList1
        Me.cmddelfolder.Location = New System.Drawing.Point(20, 329)
        Me.cmddelfolder.Name = "cmddelfolder"
        Me.cmddelfolder.Size = New System.Drawing.Size(68, 88)
        Me.cmddelfolder.TabIndex = 17
        Me.cmddelfolder.Text = "Delete"
        Me.cmddelfolder.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmddelfolder.UseVisualStyleBackColor = False
        '
        'frmstad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(577, 472)
        Me.Controls.Add(Me.lbltitle)
        Me.Controls.Add(Me.lblstat)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtsearch)
        Me.Controls.Add(Me.cmddel)
        Me.Controls.Add(Me.cmddelfolder)
        Me.Controls.Add(Me.lststad)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmstad"
        Me.Opacity = 0.95
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Stadium Manager"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PicStad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents lststad As System.Windows.Forms.ListBox
    Friend WithEvents cmddelfolder As System.Windows.Forms.Button
    Friend WithEvents cmddel As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents txtsearch As System.Windows.Forms.TextBox
    Friend WithEvents PicStad As System.Windows.Forms.PictureBox
    Friend WithEvents txtstadcity As System.Windows.Forms.TextBox
    Friend WithEvents txtstadcap As System.Windows.Forms.TextBox
    Friend WithEvents txtstadbuilt As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblstat As System.Windows.Forms.Label
    Friend WithEvents lbltitle As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmdpic As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog

End Class
