Partial Class Form2
    Inherits System.Windows.Forms.Form

    'NOTE: THE FOLLOWING PROCEDURE IS REQUIRED BY THE WINDOWS FORM DESIGNER
    'IT CAN BE MODIFIED USING THE WINDOWS FORM DESIGNER.  
    'DO NOT MODIFY IT USING THE CODE EDITOR.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form2))
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.lblprogress = New System.Windows.Forms.Label()
        Me.lblstatus = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.tab = New System.Windows.Forms.TabControl()
        Me.tabplayer = New System.Windows.Forms.TabPage()
        Me.cmdExportPck = New System.Windows.Forms.Button()
        Me.cmdImportPck = New System.Windows.Forms.Button()
        Me.lstplayers = New System.Windows.Forms.ListBox()
        Me.cmbcat = New System.Windows.Forms.ComboBox()
        Me.txtsearchlst = New System.Windows.Forms.TextBox()
        Me.cmbteam = New System.Windows.Forms.ComboBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.selectplayer = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Player = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Face = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Hair = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Boots = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lsttest = New System.Windows.Forms.ListBox()
        Me.lblpinfo1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txthairt = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmdbootsx = New System.Windows.Forms.Button()
        Me.cmdhairx = New System.Windows.Forms.Button()
        Me.cmdhair = New System.Windows.Forms.Button()
        Me.cmdbootsmanager = New System.Windows.Forms.Button()
        Me.cmdhairmanager = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdfacemanager = New System.Windows.Forms.Button()
        Me.txtface = New System.Windows.Forms.TextBox()
        Me.cmdfacex = New System.Windows.Forms.Button()
        Me.cmdface1 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtboots = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txthair = New System.Windows.Forms.TextBox()
        Me.lblpinfo3 = New System.Windows.Forms.Label()
        Me.lblpinfo2 = New System.Windows.Forms.Label()
        Me.Tabmap = New System.Windows.Forms.TabPage()
        Me.txtmapview = New System.Windows.Forms.RichTextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.lblnummap = New System.Windows.Forms.Label()
        Me.txtsearchmap = New System.Windows.Forms.TextBox()
        Me.cmdfindmap = New System.Windows.Forms.Button()
        Me.cmbmapview = New System.Windows.Forms.ComboBox()
        Me.tabrecovery = New System.Windows.Forms.TabPage()
        Me.cmdrestoreoriginal = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmddelbackup = New System.Windows.Forms.Button()
        Me.cmdbackup = New System.Windows.Forms.Button()
        Me.cmdrestore = New System.Windows.Forms.Button()
        Me.lstfilesbk = New System.Windows.Forms.ListBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmddelbackupdb = New System.Windows.Forms.Button()
        Me.cmdbackupdb = New System.Windows.Forms.Button()
        Me.cmdrestoredb = New System.Windows.Forms.Button()
        Me.lstdbbackup = New System.Windows.Forms.ListBox()
        Me.Tabsettings = New System.Windows.Forms.TabPage()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.chkorganiseball = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cmdbootsset = New System.Windows.Forms.Button()
        Me.cmdfaceset = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtbootsdir = New System.Windows.Forms.TextBox()
        Me.txtfacesdir = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cmdof = New System.Windows.Forms.Button()
        Me.cmdpesdir = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtof = New System.Windows.Forms.TextBox()
        Me.txtpesdir = New System.Windows.Forms.TextBox()
        Me.Tabstad = New System.Windows.Forms.TabPage()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.cmdDelHomeBall = New System.Windows.Forms.Button()
        Me.cmbHomeBall = New System.Windows.Forms.ComboBox()
        Me.cmdimportstad = New System.Windows.Forms.Button()
        Me.txtstadium = New System.Windows.Forms.TextBox()
        Me.lblteamname = New System.Windows.Forms.Label()
        Me.txtsearchteam = New System.Windows.Forms.TextBox()
        Me.lstteams = New System.Windows.Forms.ListBox()
        Me.cmbcatteam = New System.Windows.Forms.ComboBox()
        Me.frmstadinfo = New System.Windows.Forms.GroupBox()
        Me.lsthomeball = New System.Windows.Forms.ListBox()
        Me.cmdmanagestad = New System.Windows.Forms.Button()
        Me.txtstadcity = New System.Windows.Forms.TextBox()
        Me.txtstadcap = New System.Windows.Forms.TextBox()
        Me.txtstadbuilt = New System.Windows.Forms.TextBox()
        Me.PicStad = New System.Windows.Forms.PictureBox()
        Me.cmdchangestad = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmdstadx = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tabballs = New System.Windows.Forms.TabPage()
        Me.lblnumballs = New System.Windows.Forms.Label()
        Me.cmddelball = New System.Windows.Forms.Button()
        Me.cmdaddnewball = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.dtree = New System.Windows.Forms.TreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.cmdtextmanager = New System.Windows.Forms.Button()
        Me.cmdaddmodel = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbbtext = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbbmdl = New System.Windows.Forms.ComboBox()
        Me.txtbname = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.lstball = New System.Windows.Forms.ListBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.txtsearch1 = New System.Windows.Forms.TextBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacesPackToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PackWithMaptxtToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PackWithoutMaptxtToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HairPackToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PackWithMaptxtToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PackWithoutMaptxtToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BootsPackToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PackWithMaptxtToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PackWithoutMaptxtToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.CleanUpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacesFilesOnlyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacesToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HairToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FilesOnlyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MaptxtOnlyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BootsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuReorganisefiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HairToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BootsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lstboots = New System.Windows.Forms.ListBox()
        Me.lstfaces = New System.Windows.Forms.ListBox()
        Me.lstplayerscache = New System.Windows.Forms.ListBox()
        Me.lsthair = New System.Windows.Forms.ListBox()
        Me.tab.SuspendLayout()
        Me.tabplayer.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tabmap.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.tabrecovery.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Tabsettings.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Tabstad.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.frmstadinfo.SuspendLayout()
        CType(Me.PicStad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabballs.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.ForeColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.ProgressBar1.Location = New System.Drawing.Point(506, 547)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(184, 20)
        Me.ProgressBar1.TabIndex = 3
        '
        'lblprogress
        '
        Me.lblprogress.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblprogress.Location = New System.Drawing.Point(1, 547)
        Me.lblprogress.Name = "lblprogress"
        Me.lblprogress.Size = New System.Drawing.Size(436, 20)
        Me.lblprogress.TabIndex = 4
        Me.lblprogress.Text = "Ready"
        '
        'lblstatus
        '
        Me.lblstatus.AutoSize = True
        Me.lblstatus.Location = New System.Drawing.Point(101, 501)
        Me.lblstatus.Name = "lblstatus"
        Me.lblstatus.Size = New System.Drawing.Size(0, 15)
        Me.lblstatus.TabIndex = 5
        '
        'tab
        '
        Me.tab.Controls.Add(Me.tabplayer)
        Me.tab.Controls.Add(Me.Tabmap)
        Me.tab.Controls.Add(Me.tabrecovery)
        Me.tab.Controls.Add(Me.Tabsettings)
        Me.tab.Controls.Add(Me.Tabstad)
        Me.tab.Controls.Add(Me.tabballs)
        Me.tab.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tab.ImageList = Me.ImageList1
        Me.tab.ItemSize = New System.Drawing.Size(128, 21)
        Me.tab.Location = New System.Drawing.Point(0, 31)
        Me.tab.Name = "tab"
        Me.tab.SelectedIndex = 0
        Me.tab.ShowToolTips = True
        Me.tab.Size = New System.Drawing.Size(694, 500)
        Me.tab.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.tab.TabIndex = 6
        '
        'tabplayer
        '
        Me.tabplayer.BackColor = System.Drawing.Color.Silver
        Me.tabplayer.BackgroundImage = My.Resources.Resources.Background
        Me.tabplayer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tabplayer.Controls.Add(Me.cmdExportPck)
        Me.tabplayer.Controls.Add(Me.cmdImportPck)
        Me.tabplayer.Controls.Add(Me.lstplayers)
        Me.tabplayer.Controls.Add(Me.cmbcat)
        Me.tabplayer.Controls.Add(Me.txtsearchlst)
        Me.tabplayer.Controls.Add(Me.cmbteam)
        Me.tabplayer.Controls.Add(Me.GroupBox8)
        Me.tabplayer.ImageKey = "Player-d.gif"
        Me.tabplayer.Location = New System.Drawing.Point(4, 25)
        Me.tabplayer.Name = "tabplayer"
        Me.tabplayer.Padding = New System.Windows.Forms.Padding(3)
        Me.tabplayer.Size = New System.Drawing.Size(686, 471)
        Me.tabplayer.TabIndex = 0
        Me.tabplayer.Text = "Players"
        '
        'cmdExportPck
        '
        Me.cmdExportPck.BackColor = System.Drawing.Color.LightGray
        Me.cmdExportPck.BackgroundImage = CType(resources.GetObject("cmdExportPck.BackgroundImage"), System.Drawing.Image)
        Me.cmdExportPck.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdExportPck.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdExportPck.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExportPck.Location = New System.Drawing.Point(120, 438)
        Me.cmdExportPck.Name = "cmdExportPck"
        Me.cmdExportPck.Size = New System.Drawing.Size(109, 24)
        Me.cmdExportPck.TabIndex = 66
        Me.cmdExportPck.Text = "Export"
        Me.cmdExportPck.UseVisualStyleBackColor = False
        Me.cmdExportPck.Visible = False
        '
        'cmdImportPck
        '
        Me.cmdImportPck.BackColor = System.Drawing.Color.LightGray
        Me.cmdImportPck.BackgroundImage = CType(resources.GetObject("cmdImportPck.BackgroundImage"), System.Drawing.Image)
        Me.cmdImportPck.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdImportPck.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdImportPck.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImportPck.Location = New System.Drawing.Point(8, 438)
        Me.cmdImportPck.Name = "cmdImportPck"
        Me.cmdImportPck.Size = New System.Drawing.Size(106, 24)
        Me.cmdImportPck.TabIndex = 65
        Me.cmdImportPck.Text = "Import"
        Me.cmdImportPck.UseVisualStyleBackColor = False
        Me.cmdImportPck.Visible = False
        '
        'lstplayers
        '
        Me.lstplayers.BackColor = System.Drawing.Color.AliceBlue
        Me.lstplayers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstplayers.FormattingEnabled = True
        Me.lstplayers.ItemHeight = 15
        Me.lstplayers.Location = New System.Drawing.Point(8, 97)
        Me.lstplayers.Name = "lstplayers"
        Me.lstplayers.Size = New System.Drawing.Size(221, 362)
        Me.lstplayers.Sorted = True
        Me.lstplayers.TabIndex = 9
        '
        'cmbcat
        '
        Me.cmbcat.BackColor = System.Drawing.Color.AliceBlue
        Me.cmbcat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbcat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbcat.FormattingEnabled = True
        Me.cmbcat.Items.AddRange(New Object() {"All Teams", "National Teams", "Club Teams", "Classic Teams", "Other Teams"})
        Me.cmbcat.Location = New System.Drawing.Point(8, 11)
        Me.cmbcat.Name = "cmbcat"
        Me.cmbcat.Size = New System.Drawing.Size(221, 23)
        Me.cmbcat.TabIndex = 11
        '
        'txtsearchlst
        '
        Me.txtsearchlst.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtsearchlst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtsearchlst.Location = New System.Drawing.Point(8, 69)
        Me.txtsearchlst.Name = "txtsearchlst"
        Me.txtsearchlst.Size = New System.Drawing.Size(221, 22)
        Me.txtsearchlst.TabIndex = 44
        '
        'cmbteam
        '
        Me.cmbteam.BackColor = System.Drawing.Color.LightSteelBlue
        Me.cmbteam.DropDownHeight = 350
        Me.cmbteam.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbteam.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbteam.FormattingEnabled = True
        Me.cmbteam.IntegralHeight = False
        Me.cmbteam.Location = New System.Drawing.Point(8, 39)
        Me.cmbteam.Name = "cmbteam"
        Me.cmbteam.Size = New System.Drawing.Size(221, 23)
        Me.cmbteam.TabIndex = 10
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox8.Controls.Add(Me.Button1)
        Me.GroupBox8.Controls.Add(Me.ListView1)
        Me.GroupBox8.Controls.Add(Me.lsttest)
        Me.GroupBox8.Controls.Add(Me.lblpinfo1)
        Me.GroupBox8.Controls.Add(Me.Label5)
        Me.GroupBox8.Controls.Add(Me.txthairt)
        Me.GroupBox8.Controls.Add(Me.PictureBox1)
        Me.GroupBox8.Controls.Add(Me.cmdbootsx)
        Me.GroupBox8.Controls.Add(Me.cmdhairx)
        Me.GroupBox8.Controls.Add(Me.cmdhair)
        Me.GroupBox8.Controls.Add(Me.cmdbootsmanager)
        Me.GroupBox8.Controls.Add(Me.cmdhairmanager)
        Me.GroupBox8.Controls.Add(Me.Label2)
        Me.GroupBox8.Controls.Add(Me.cmdfacemanager)
        Me.GroupBox8.Controls.Add(Me.txtface)
        Me.GroupBox8.Controls.Add(Me.cmdfacex)
        Me.GroupBox8.Controls.Add(Me.cmdface1)
        Me.GroupBox8.Controls.Add(Me.Label4)
        Me.GroupBox8.Controls.Add(Me.txtboots)
        Me.GroupBox8.Controls.Add(Me.Label3)
        Me.GroupBox8.Controls.Add(Me.txthair)
        Me.GroupBox8.Controls.Add(Me.lblpinfo3)
        Me.GroupBox8.Controls.Add(Me.lblpinfo2)
        Me.GroupBox8.Location = New System.Drawing.Point(240, 5)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(438, 458)
        Me.GroupBox8.TabIndex = 45
        Me.GroupBox8.TabStop = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(22, 412)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 47
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'ListView1
        '
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView1.CheckBoxes = True
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.selectplayer, Me.Player, Me.Face, Me.Hair, Me.Boots})
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView1.Location = New System.Drawing.Point(22, 284)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(366, 122)
        Me.ListView1.TabIndex = 46
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        Me.ListView1.Visible = False
        '
        'selectplayer
        '
        Me.selectplayer.Text = "Select"
        '
        'Player
        '
        Me.Player.Text = "Player"
        Me.Player.Width = 124
        '
        'Face
        '
        Me.Face.Text = "Face"
        '
        'Hair
        '
        Me.Hair.Text = "Hair"
        '
        'Boots
        '
        Me.Boots.Text = "Boots"
        '
        'lsttest
        '
        Me.lsttest.FormattingEnabled = True
        Me.lsttest.ItemHeight = 15
        Me.lsttest.Location = New System.Drawing.Point(22, 6)
        Me.lsttest.Name = "lsttest"
        Me.lsttest.Size = New System.Drawing.Size(147, 64)
        Me.lsttest.TabIndex = 45
        Me.lsttest.Visible = False
        '
        'lblpinfo1
        '
        Me.lblpinfo1.BackColor = System.Drawing.Color.Transparent
        Me.lblpinfo1.Font = New System.Drawing.Font("Arial Unicode MS", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpinfo1.Location = New System.Drawing.Point(82, 12)
        Me.lblpinfo1.Name = "lblpinfo1"
        Me.lblpinfo1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblpinfo1.Size = New System.Drawing.Size(350, 28)
        Me.lblpinfo1.TabIndex = 44
        Me.lblpinfo1.Text = "ID, Player name"
        Me.lblpinfo1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(47, 211)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(79, 15)
        Me.Label5.TabIndex = 43
        Me.Label5.Text = "Transparency:"
        '
        'txthairt
        '
        Me.txthairt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txthairt.Location = New System.Drawing.Point(132, 211)
        Me.txthairt.Name = "txthairt"
        Me.txthairt.Size = New System.Drawing.Size(28, 22)
        Me.txthairt.TabIndex = 42
        Me.txthairt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.LightGray
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(320, 297)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(99, 134)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 41
        Me.PictureBox1.TabStop = False
        '
        'cmdbootsx
        '
        Me.cmdbootsx.BackColor = System.Drawing.Color.LightGray
        Me.cmdbootsx.BackgroundImage = CType(resources.GetObject("cmdbootsx.BackgroundImage"), System.Drawing.Image)
        Me.cmdbootsx.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdbootsx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdbootsx.Location = New System.Drawing.Point(204, 297)
        Me.cmdbootsx.Name = "cmdbootsx"
        Me.cmdbootsx.Size = New System.Drawing.Size(27, 24)
        Me.cmdbootsx.TabIndex = 40
        Me.cmdbootsx.Text = "X"
        Me.cmdbootsx.UseVisualStyleBackColor = False
        '
        'cmdhairx
        '
        Me.cmdhairx.BackColor = System.Drawing.Color.LightGray
        Me.cmdhairx.BackgroundImage = CType(resources.GetObject("cmdhairx.BackgroundImage"), System.Drawing.Image)
        Me.cmdhairx.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdhairx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdhairx.Location = New System.Drawing.Point(320, 211)
        Me.cmdhairx.Name = "cmdhairx"
        Me.cmdhairx.Size = New System.Drawing.Size(27, 24)
        Me.cmdhairx.TabIndex = 38
        Me.cmdhairx.Text = "X"
        Me.cmdhairx.UseVisualStyleBackColor = False
        '
        'cmdhair
        '
        Me.cmdhair.BackColor = System.Drawing.Color.LightGray
        Me.cmdhair.BackgroundImage = CType(resources.GetObject("cmdhair.BackgroundImage"), System.Drawing.Image)
        Me.cmdhair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdhair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdhair.Location = New System.Drawing.Point(239, 211)
        Me.cmdhair.Name = "cmdhair"
        Me.cmdhair.Size = New System.Drawing.Size(75, 24)
        Me.cmdhair.TabIndex = 37
        Me.cmdhair.Text = " Import"
        Me.cmdhair.UseVisualStyleBackColor = False
        '
        'cmdbootsmanager
        '
        Me.cmdbootsmanager.BackColor = System.Drawing.Color.LightGray
        Me.cmdbootsmanager.BackgroundImage = CType(resources.GetObject("cmdbootsmanager.BackgroundImage"), System.Drawing.Image)
        Me.cmdbootsmanager.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdbootsmanager.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdbootsmanager.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdbootsmanager.Location = New System.Drawing.Point(239, 297)
        Me.cmdbootsmanager.Name = "cmdbootsmanager"
        Me.cmdbootsmanager.Size = New System.Drawing.Size(75, 24)
        Me.cmdbootsmanager.TabIndex = 36
        Me.cmdbootsmanager.Text = "Manage"
        Me.cmdbootsmanager.UseVisualStyleBackColor = False
        '
        'cmdhairmanager
        '
        Me.cmdhairmanager.BackColor = System.Drawing.Color.LightGray
        Me.cmdhairmanager.BackgroundImage = CType(resources.GetObject("cmdhairmanager.BackgroundImage"), System.Drawing.Image)
        Me.cmdhairmanager.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdhairmanager.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdhairmanager.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdhairmanager.Location = New System.Drawing.Point(353, 211)
        Me.cmdhairmanager.Name = "cmdhairmanager"
        Me.cmdhairmanager.Size = New System.Drawing.Size(66, 24)
        Me.cmdhairmanager.TabIndex = 35
        Me.cmdhairmanager.Text = "Manage"
        Me.cmdhairmanager.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(47, 86)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 15)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "Face "
        '
        'cmdfacemanager
        '
        Me.cmdfacemanager.BackColor = System.Drawing.Color.LightGray
        Me.cmdfacemanager.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmdfacemanager.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdfacemanager.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdfacemanager.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdfacemanager.Image = CType(resources.GetObject("cmdfacemanager.Image"), System.Drawing.Image)
        Me.cmdfacemanager.Location = New System.Drawing.Point(351, 132)
        Me.cmdfacemanager.Name = "cmdfacemanager"
        Me.cmdfacemanager.Size = New System.Drawing.Size(68, 24)
        Me.cmdfacemanager.TabIndex = 27
        Me.cmdfacemanager.Text = "Manage"
        Me.cmdfacemanager.UseVisualStyleBackColor = False
        '
        'txtface
        '
        Me.txtface.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtface.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtface.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtface.ForeColor = System.Drawing.Color.Black
        Me.txtface.Location = New System.Drawing.Point(48, 104)
        Me.txtface.Name = "txtface"
        Me.txtface.ReadOnly = True
        Me.txtface.Size = New System.Drawing.Size(371, 22)
        Me.txtface.TabIndex = 26
        Me.txtface.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdfacex
        '
        Me.cmdfacex.BackColor = System.Drawing.Color.LightGray
        Me.cmdfacex.BackgroundImage = CType(resources.GetObject("cmdfacex.BackgroundImage"), System.Drawing.Image)
        Me.cmdfacex.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdfacex.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdfacex.Location = New System.Drawing.Point(318, 132)
        Me.cmdfacex.Name = "cmdfacex"
        Me.cmdfacex.Size = New System.Drawing.Size(27, 24)
        Me.cmdfacex.TabIndex = 24
        Me.cmdfacex.Text = "X"
        Me.cmdfacex.UseVisualStyleBackColor = False
        '
        'cmdface1
        '
        Me.cmdface1.BackColor = System.Drawing.Color.LightGray
        Me.cmdface1.BackgroundImage = CType(resources.GetObject("cmdface1.BackgroundImage"), System.Drawing.Image)
        Me.cmdface1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdface1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdface1.Location = New System.Drawing.Point(237, 132)
        Me.cmdface1.Name = "cmdface1"
        Me.cmdface1.Size = New System.Drawing.Size(75, 24)
        Me.cmdface1.TabIndex = 23
        Me.cmdface1.Text = " Import"
        Me.cmdface1.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(47, 251)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 15)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Boots "
        '
        'txtboots
        '
        Me.txtboots.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtboots.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtboots.ForeColor = System.Drawing.Color.Black
        Me.txtboots.Location = New System.Drawing.Point(48, 269)
        Me.txtboots.Name = "txtboots"
        Me.txtboots.ReadOnly = True
        Me.txtboots.Size = New System.Drawing.Size(371, 22)
        Me.txtboots.TabIndex = 21
        Me.txtboots.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(47, 165)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 15)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Hair "
        '
        'txthair
        '
        Me.txthair.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txthair.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txthair.ForeColor = System.Drawing.Color.Black
        Me.txthair.Location = New System.Drawing.Point(50, 183)
        Me.txthair.Name = "txthair"
        Me.txthair.ReadOnly = True
        Me.txthair.Size = New System.Drawing.Size(369, 22)
        Me.txthair.TabIndex = 19
        Me.txthair.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblpinfo3
        '
        Me.lblpinfo3.BackColor = System.Drawing.Color.Transparent
        Me.lblpinfo3.Font = New System.Drawing.Font("Arial Unicode MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpinfo3.Location = New System.Drawing.Point(237, 57)
        Me.lblpinfo3.Name = "lblpinfo3"
        Me.lblpinfo3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblpinfo3.Size = New System.Drawing.Size(189, 21)
        Me.lblpinfo3.TabIndex = 16
        Me.lblpinfo3.Text = "Club Team"
        Me.lblpinfo3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblpinfo2
        '
        Me.lblpinfo2.BackColor = System.Drawing.Color.Transparent
        Me.lblpinfo2.Font = New System.Drawing.Font("Arial Unicode MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpinfo2.Location = New System.Drawing.Point(250, 36)
        Me.lblpinfo2.Name = "lblpinfo2"
        Me.lblpinfo2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblpinfo2.Size = New System.Drawing.Size(177, 21)
        Me.lblpinfo2.TabIndex = 15
        Me.lblpinfo2.Text = "Nationality"
        Me.lblpinfo2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Tabmap
        '
        Me.Tabmap.BackColor = System.Drawing.Color.Silver
        Me.Tabmap.BackgroundImage = My.Resources.Resources.Background
        Me.Tabmap.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Tabmap.Controls.Add(Me.txtmapview)
        Me.Tabmap.Controls.Add(Me.GroupBox6)
        Me.Tabmap.ImageKey = "map-p.gif"
        Me.Tabmap.Location = New System.Drawing.Point(4, 25)
        Me.Tabmap.Name = "Tabmap"
        Me.Tabmap.Padding = New System.Windows.Forms.Padding(3)
        Me.Tabmap.Size = New System.Drawing.Size(686, 471)
        Me.Tabmap.TabIndex = 4
        Me.Tabmap.Text = "map.txt"
        '
        'txtmapview
        '
        Me.txtmapview.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtmapview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtmapview.HideSelection = False
        Me.txtmapview.Location = New System.Drawing.Point(11, 129)
        Me.txtmapview.Name = "txtmapview"
        Me.txtmapview.ReadOnly = True
        Me.txtmapview.Size = New System.Drawing.Size(665, 330)
        Me.txtmapview.TabIndex = 7
        Me.txtmapview.Text = ""
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox6.Controls.Add(Me.lblnummap)
        Me.GroupBox6.Controls.Add(Me.txtsearchmap)
        Me.GroupBox6.Controls.Add(Me.cmdfindmap)
        Me.GroupBox6.Controls.Add(Me.cmbmapview)
        Me.GroupBox6.Location = New System.Drawing.Point(11, 9)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(665, 111)
        Me.GroupBox6.TabIndex = 8
        Me.GroupBox6.TabStop = False
        '
        'lblnummap
        '
        Me.lblnummap.BackColor = System.Drawing.Color.Transparent
        Me.lblnummap.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnummap.Location = New System.Drawing.Point(421, 9)
        Me.lblnummap.Name = "lblnummap"
        Me.lblnummap.Size = New System.Drawing.Size(238, 99)
        Me.lblnummap.TabIndex = 6
        Me.lblnummap.Text = "Label5"
        Me.lblnummap.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtsearchmap
        '
        Me.txtsearchmap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtsearchmap.Location = New System.Drawing.Point(6, 72)
        Me.txtsearchmap.Name = "txtsearchmap"
        Me.txtsearchmap.Size = New System.Drawing.Size(277, 22)
        Me.txtsearchmap.TabIndex = 2
        '
        'cmdfindmap
        '
        Me.cmdfindmap.BackColor = System.Drawing.Color.LightGray
        Me.cmdfindmap.BackgroundImage = CType(resources.GetObject("cmdfindmap.BackgroundImage"), System.Drawing.Image)
        Me.cmdfindmap.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdfindmap.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdfindmap.Location = New System.Drawing.Point(295, 72)
        Me.cmdfindmap.Name = "cmdfindmap"
        Me.cmdfindmap.Size = New System.Drawing.Size(82, 23)
        Me.cmdfindmap.TabIndex = 5
        Me.cmdfindmap.Text = "Find Next"
        Me.cmdfindmap.UseVisualStyleBackColor = False
        '
        'cmbmapview
        '
        Me.cmbmapview.BackColor = System.Drawing.Color.AliceBlue
        Me.cmbmapview.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbmapview.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbmapview.FormattingEnabled = True
        Me.cmbmapview.Items.AddRange(New Object() {"Faces", "Hair", "Boots", "Stadiums", "Balls"})
        Me.cmbmapview.Location = New System.Drawing.Point(6, 21)
        Me.cmbmapview.Name = "cmbmapview"
        Me.cmbmapview.Size = New System.Drawing.Size(140, 23)
        Me.cmbmapview.TabIndex = 1
        '
        'tabrecovery
        '
        Me.tabrecovery.BackColor = System.Drawing.Color.Silver
        Me.tabrecovery.BackgroundImage = My.Resources.Resources.Background
        Me.tabrecovery.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tabrecovery.Controls.Add(Me.cmdrestoreoriginal)
        Me.tabrecovery.Controls.Add(Me.GroupBox2)
        Me.tabrecovery.Controls.Add(Me.GroupBox1)
        Me.tabrecovery.ImageKey = "recovery-p.gif"
        Me.tabrecovery.Location = New System.Drawing.Point(4, 25)
        Me.tabrecovery.Name = "tabrecovery"
        Me.tabrecovery.Padding = New System.Windows.Forms.Padding(3)
        Me.tabrecovery.Size = New System.Drawing.Size(686, 471)
        Me.tabrecovery.TabIndex = 5
        Me.tabrecovery.Text = "Recovery"
        '
        'cmdrestoreoriginal
        '
        Me.cmdrestoreoriginal.BackColor = System.Drawing.Color.LightGray
        Me.cmdrestoreoriginal.BackgroundImage = CType(resources.GetObject("cmdrestoreoriginal.BackgroundImage"), System.Drawing.Image)
        Me.cmdrestoreoriginal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdrestoreoriginal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdrestoreoriginal.Location = New System.Drawing.Point(537, 9)
        Me.cmdrestoreoriginal.Name = "cmdrestoreoriginal"
        Me.cmdrestoreoriginal.Size = New System.Drawing.Size(140, 33)
        Me.cmdrestoreoriginal.TabIndex = 3
        Me.cmdrestoreoriginal.Text = "Restore Original map.txt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.cmdrestoreoriginal.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.cmddelbackup)
        Me.GroupBox2.Controls.Add(Me.cmdbackup)
        Me.GroupBox2.Controls.Add(Me.cmdrestore)
        Me.GroupBox2.Controls.Add(Me.lstfilesbk)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 233)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(668, 160)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "map.txt and Files Backups"
        '
        'cmddelbackup
        '
        Me.cmddelbackup.BackColor = System.Drawing.Color.LightGray
        Me.cmddelbackup.BackgroundImage = CType(resources.GetObject("cmddelbackup.BackgroundImage"), System.Drawing.Image)
        Me.cmddelbackup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmddelbackup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmddelbackup.Location = New System.Drawing.Point(528, 120)
        Me.cmddelbackup.Name = "cmddelbackup"
        Me.cmddelbackup.Size = New System.Drawing.Size(125, 24)
        Me.cmddelbackup.TabIndex = 4
        Me.cmddelbackup.Text = "Delete Backup"
        Me.cmddelbackup.UseVisualStyleBackColor = False
        '
        'cmdbackup
        '
        Me.cmdbackup.BackColor = System.Drawing.Color.LightGray
        Me.cmdbackup.BackgroundImage = CType(resources.GetObject("cmdbackup.BackgroundImage"), System.Drawing.Image)
        Me.cmdbackup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdbackup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdbackup.Location = New System.Drawing.Point(528, 78)
        Me.cmdbackup.Name = "cmdbackup"
        Me.cmdbackup.Size = New System.Drawing.Size(125, 24)
        Me.cmdbackup.TabIndex = 3
        Me.cmdbackup.Text = "Create New Backup"
        Me.cmdbackup.UseVisualStyleBackColor = False
        '
        'cmdrestore
        '
        Me.cmdrestore.BackColor = System.Drawing.Color.LightGray
        Me.cmdrestore.BackgroundImage = CType(resources.GetObject("cmdrestore.BackgroundImage"), System.Drawing.Image)
        Me.cmdrestore.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdrestore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdrestore.Location = New System.Drawing.Point(528, 37)
        Me.cmdrestore.Name = "cmdrestore"
        Me.cmdrestore.Size = New System.Drawing.Size(125, 24)
        Me.cmdrestore.TabIndex = 2
        Me.cmdrestore.Text = "Restore Backup"
        Me.cmdrestore.UseVisualStyleBackColor = False
        '
        'lstfilesbk
        '
        Me.lstfilesbk.BackColor = System.Drawing.Color.AliceBlue
        Me.lstfilesbk.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstfilesbk.FormattingEnabled = True
        Me.lstfilesbk.ItemHeight = 15
        Me.lstfilesbk.Location = New System.Drawing.Point(17, 37)
        Me.lstfilesbk.Name = "lstfilesbk"
        Me.lstfilesbk.Size = New System.Drawing.Size(488, 107)
        Me.lstfilesbk.Sorted = True
        Me.lstfilesbk.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.cmddelbackupdb)
        Me.GroupBox1.Controls.Add(Me.cmdbackupdb)
        Me.GroupBox1.Controls.Add(Me.cmdrestoredb)
        Me.GroupBox1.Controls.Add(Me.lstdbbackup)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 46)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(668, 160)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "map.txt Only Backups"
        '
        'cmddelbackupdb
        '
        Me.cmddelbackupdb.BackColor = System.Drawing.Color.LightGray
        Me.cmddelbackupdb.BackgroundImage = CType(resources.GetObject("cmddelbackupdb.BackgroundImage"), System.Drawing.Image)
        Me.cmddelbackupdb.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmddelbackupdb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmddelbackupdb.Location = New System.Drawing.Point(528, 120)
        Me.cmddelbackupdb.Name = "cmddelbackupdb"
        Me.cmddelbackupdb.Size = New System.Drawing.Size(125, 24)
        Me.cmddelbackupdb.TabIndex = 4
        Me.cmddelbackupdb.Text = "Delete Backup"
        Me.cmddelbackupdb.UseVisualStyleBackColor = False
        '
        'cmdbackupdb
        '
        Me.cmdbackupdb.BackColor = System.Drawing.Color.LightGray
        Me.cmdbackupdb.BackgroundImage = CType(resources.GetObject("cmdbackupdb.BackgroundImage"), System.Drawing.Image)
        Me.cmdbackupdb.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdbackupdb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdbackupdb.Location = New System.Drawing.Point(528, 78)
        Me.cmdbackupdb.Name = "cmdbackupdb"
        Me.cmdbackupdb.Size = New System.Drawing.Size(125, 24)
        Me.cmdbackupdb.TabIndex = 3
        Me.cmdbackupdb.Text = "Create New Backup"
        Me.cmdbackupdb.UseVisualStyleBackColor = False
        '
        'cmdrestoredb
        '
        Me.cmdrestoredb.BackColor = System.Drawing.Color.LightGray
        Me.cmdrestoredb.BackgroundImage = CType(resources.GetObject("cmdrestoredb.BackgroundImage"), System.Drawing.Image)
        Me.cmdrestoredb.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdrestoredb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdrestoredb.Location = New System.Drawing.Point(528, 37)
        Me.cmdrestoredb.Name = "cmdrestoredb"
        Me.cmdrestoredb.Size = New System.Drawing.Size(125, 24)
        Me.cmdrestoredb.TabIndex = 2
        Me.cmdrestoredb.Text = "Restore Backup"
        Me.cmdrestoredb.UseVisualStyleBackColor = False
        '
        'lstdbbackup
        '
        Me.lstdbbackup.BackColor = System.Drawing.Color.AliceBlue
        Me.lstdbbackup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstdbbackup.FormattingEnabled = True
        Me.lstdbbackup.ItemHeight = 15
        Me.lstdbbackup.Location = New System.Drawing.Point(17, 37)
        Me.lstdbbackup.Name = "lstdbbackup"
        Me.lstdbbackup.Size = New System.Drawing.Size(488, 107)
        Me.lstdbbackup.TabIndex = 0
        '
        'Tabsettings
        '
        Me.Tabsettings.BackColor = System.Drawing.Color.Silver
        Me.Tabsettings.BackgroundImage = My.Resources.Resources.Background
        Me.Tabsettings.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Tabsettings.Controls.Add(Me.GroupBox7)
        Me.Tabsettings.Controls.Add(Me.GroupBox4)
        Me.Tabsettings.Controls.Add(Me.GroupBox3)
        Me.Tabsettings.ImageKey = "settings-p.gif"
        Me.Tabsettings.Location = New System.Drawing.Point(4, 25)
        Me.Tabsettings.Name = "Tabsettings"
        Me.Tabsettings.Padding = New System.Windows.Forms.Padding(3)
        Me.Tabsettings.Size = New System.Drawing.Size(686, 471)
        Me.Tabsettings.TabIndex = 7
        Me.Tabsettings.Text = "Settings"
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox7.Controls.Add(Me.chkorganiseball)
        Me.GroupBox7.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(22, 316)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(643, 64)
        Me.GroupBox7.TabIndex = 5
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Balls Manager Settings"
        '
        'chkorganiseball
        '
        Me.chkorganiseball.AutoSize = True
        Me.chkorganiseball.Location = New System.Drawing.Point(18, 31)
        Me.chkorganiseball.Name = "chkorganiseball"
        Me.chkorganiseball.Size = New System.Drawing.Size(146, 19)
        Me.chkorganiseball.TabIndex = 8
        Me.chkorganiseball.Text = "Organise Balls On Save "
        Me.chkorganiseball.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.cmdbootsset)
        Me.GroupBox4.Controls.Add(Me.cmdfaceset)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.txtbootsdir)
        Me.GroupBox4.Controls.Add(Me.txtfacesdir)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(22, 170)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(643, 124)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Files Default Import Folder"
        '
        'cmdbootsset
        '
        Me.cmdbootsset.BackColor = System.Drawing.Color.LightGray
        Me.cmdbootsset.BackgroundImage = CType(resources.GetObject("cmdbootsset.BackgroundImage"), System.Drawing.Image)
        Me.cmdbootsset.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdbootsset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdbootsset.Location = New System.Drawing.Point(597, 82)
        Me.cmdbootsset.Name = "cmdbootsset"
        Me.cmdbootsset.Size = New System.Drawing.Size(26, 23)
        Me.cmdbootsset.TabIndex = 7
        Me.cmdbootsset.Text = ".."
        Me.cmdbootsset.UseVisualStyleBackColor = False
        '
        'cmdfaceset
        '
        Me.cmdfaceset.BackColor = System.Drawing.Color.LightGray
        Me.cmdfaceset.BackgroundImage = CType(resources.GetObject("cmdfaceset.BackgroundImage"), System.Drawing.Image)
        Me.cmdfaceset.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdfaceset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdfaceset.Location = New System.Drawing.Point(597, 30)
        Me.cmdfaceset.Name = "cmdfaceset"
        Me.cmdfaceset.Size = New System.Drawing.Size(26, 23)
        Me.cmdfaceset.TabIndex = 6
        Me.cmdfaceset.Text = ".."
        Me.cmdfaceset.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 82)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 15)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Boots Files"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(13, 34)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(87, 15)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Faces/Hair Files"
        '
        'txtbootsdir
        '
        Me.txtbootsdir.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtbootsdir.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtbootsdir.Location = New System.Drawing.Point(142, 82)
        Me.txtbootsdir.Name = "txtbootsdir"
        Me.txtbootsdir.ReadOnly = True
        Me.txtbootsdir.Size = New System.Drawing.Size(439, 22)
        Me.txtbootsdir.TabIndex = 3
        '
        'txtfacesdir
        '
        Me.txtfacesdir.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtfacesdir.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtfacesdir.Location = New System.Drawing.Point(142, 30)
        Me.txtfacesdir.Name = "txtfacesdir"
        Me.txtfacesdir.ReadOnly = True
        Me.txtfacesdir.Size = New System.Drawing.Size(439, 22)
        Me.txtfacesdir.TabIndex = 2
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.cmdof)
        Me.GroupBox3.Controls.Add(Me.cmdpesdir)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.txtof)
        Me.GroupBox3.Controls.Add(Me.txtpesdir)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(22, 23)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(643, 125)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Directories"
        '
        'cmdof
        '
        Me.cmdof.BackColor = System.Drawing.Color.LightGray
        Me.cmdof.BackgroundImage = CType(resources.GetObject("cmdof.BackgroundImage"), System.Drawing.Image)
        Me.cmdof.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdof.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdof.Location = New System.Drawing.Point(597, 83)
        Me.cmdof.Name = "cmdof"
        Me.cmdof.Size = New System.Drawing.Size(26, 23)
        Me.cmdof.TabIndex = 7
        Me.cmdof.Text = ".."
        Me.cmdof.UseVisualStyleBackColor = False
        '
        'cmdpesdir
        '
        Me.cmdpesdir.BackColor = System.Drawing.Color.LightGray
        Me.cmdpesdir.BackgroundImage = CType(resources.GetObject("cmdpesdir.BackgroundImage"), System.Drawing.Image)
        Me.cmdpesdir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdpesdir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdpesdir.Location = New System.Drawing.Point(597, 31)
        Me.cmdpesdir.Name = "cmdpesdir"
        Me.cmdpesdir.Size = New System.Drawing.Size(26, 23)
        Me.cmdpesdir.TabIndex = 6
        Me.cmdpesdir.Text = ".."
        Me.cmdpesdir.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(15, 82)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 15)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Option File :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 15)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "PES6.exe :"
        '
        'txtof
        '
        Me.txtof.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtof.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtof.Location = New System.Drawing.Point(142, 82)
        Me.txtof.Name = "txtof"
        Me.txtof.ReadOnly = True
        Me.txtof.Size = New System.Drawing.Size(439, 22)
        Me.txtof.TabIndex = 3
        '
        'txtpesdir
        '
        Me.txtpesdir.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtpesdir.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtpesdir.Location = New System.Drawing.Point(142, 30)
        Me.txtpesdir.Name = "txtpesdir"
        Me.txtpesdir.ReadOnly = True
        Me.txtpesdir.Size = New System.Drawing.Size(439, 22)
        Me.txtpesdir.TabIndex = 2
        '
        'Tabstad
        '
        Me.Tabstad.BackColor = System.Drawing.Color.Silver
        Me.Tabstad.BackgroundImage = My.Resources.Resources.Background
        Me.Tabstad.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Tabstad.Controls.Add(Me.GroupBox9)
        Me.Tabstad.Controls.Add(Me.cmdimportstad)
        Me.Tabstad.Controls.Add(Me.txtstadium)
        Me.Tabstad.Controls.Add(Me.lblteamname)
        Me.Tabstad.Controls.Add(Me.txtsearchteam)
        Me.Tabstad.Controls.Add(Me.lstteams)
        Me.Tabstad.Controls.Add(Me.cmbcatteam)
        Me.Tabstad.Controls.Add(Me.frmstadinfo)
        Me.Tabstad.ImageIndex = 9
        Me.Tabstad.Location = New System.Drawing.Point(4, 25)
        Me.Tabstad.Name = "Tabstad"
        Me.Tabstad.Padding = New System.Windows.Forms.Padding(3)
        Me.Tabstad.Size = New System.Drawing.Size(686, 471)
        Me.Tabstad.TabIndex = 8
        Me.Tabstad.Text = "Teams"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.cmdDelHomeBall)
        Me.GroupBox9.Controls.Add(Me.cmbHomeBall)
        Me.GroupBox9.Location = New System.Drawing.Point(205, 347)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(472, 110)
        Me.GroupBox9.TabIndex = 59
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Ball"
        '
        'cmdDelHomeBall
        '
        Me.cmdDelHomeBall.BackColor = System.Drawing.Color.LightGray
        Me.cmdDelHomeBall.BackgroundImage = CType(resources.GetObject("cmdDelHomeBall.BackgroundImage"), System.Drawing.Image)
        Me.cmdDelHomeBall.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdDelHomeBall.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDelHomeBall.Location = New System.Drawing.Point(401, 44)
        Me.cmdDelHomeBall.Name = "cmdDelHomeBall"
        Me.cmdDelHomeBall.Size = New System.Drawing.Size(27, 24)
        Me.cmdDelHomeBall.TabIndex = 54
        Me.cmdDelHomeBall.Text = "X"
        Me.cmdDelHomeBall.UseVisualStyleBackColor = False
        '
        'cmbHomeBall
        '
        Me.cmbHomeBall.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmbHomeBall.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHomeBall.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHomeBall.FormattingEnabled = True
        Me.cmbHomeBall.Location = New System.Drawing.Point(78, 44)
        Me.cmbHomeBall.Name = "cmbHomeBall"
        Me.cmbHomeBall.Size = New System.Drawing.Size(317, 23)
        Me.cmbHomeBall.TabIndex = 53
        '
        'cmdimportstad
        '
        Me.cmdimportstad.BackColor = System.Drawing.Color.LightGray
        Me.cmdimportstad.BackgroundImage = CType(resources.GetObject("cmdimportstad.BackgroundImage"), System.Drawing.Image)
        Me.cmdimportstad.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdimportstad.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdimportstad.Location = New System.Drawing.Point(479, 91)
        Me.cmdimportstad.Name = "cmdimportstad"
        Me.cmdimportstad.Size = New System.Drawing.Size(75, 24)
        Me.cmdimportstad.TabIndex = 58
        Me.cmdimportstad.Text = " Import"
        Me.cmdimportstad.UseVisualStyleBackColor = False
        '
        'txtstadium
        '
        Me.txtstadium.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtstadium.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtstadium.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtstadium.Location = New System.Drawing.Point(217, 60)
        Me.txtstadium.Name = "txtstadium"
        Me.txtstadium.ReadOnly = True
        Me.txtstadium.Size = New System.Drawing.Size(444, 22)
        Me.txtstadium.TabIndex = 56
        Me.txtstadium.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblteamname
        '
        Me.lblteamname.BackColor = System.Drawing.Color.Transparent
        Me.lblteamname.Font = New System.Drawing.Font("Arial Unicode MS", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblteamname.Location = New System.Drawing.Point(247, 26)
        Me.lblteamname.Name = "lblteamname"
        Me.lblteamname.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblteamname.Size = New System.Drawing.Size(371, 28)
        Me.lblteamname.TabIndex = 46
        Me.lblteamname.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtsearchteam
        '
        Me.txtsearchteam.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtsearchteam.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtsearchteam.Location = New System.Drawing.Point(8, 44)
        Me.txtsearchteam.Name = "txtsearchteam"
        Me.txtsearchteam.Size = New System.Drawing.Size(183, 22)
        Me.txtsearchteam.TabIndex = 45
        '
        'lstteams
        '
        Me.lstteams.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstteams.FormattingEnabled = True
        Me.lstteams.ItemHeight = 15
        Me.lstteams.Location = New System.Drawing.Point(8, 70)
        Me.lstteams.Name = "lstteams"
        Me.lstteams.Size = New System.Drawing.Size(183, 392)
        Me.lstteams.TabIndex = 14
        '
        'cmbcatteam
        '
        Me.cmbcatteam.BackColor = System.Drawing.Color.AliceBlue
        Me.cmbcatteam.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbcatteam.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbcatteam.FormattingEnabled = True
        Me.cmbcatteam.Items.AddRange(New Object() {"All Teams", "National Teams", "Club Teams", "Classic Teams", "Other Teams"})
        Me.cmbcatteam.Location = New System.Drawing.Point(8, 14)
        Me.cmbcatteam.Name = "cmbcatteam"
        Me.cmbcatteam.Size = New System.Drawing.Size(183, 23)
        Me.cmbcatteam.TabIndex = 13
        '
        'frmstadinfo
        '
        Me.frmstadinfo.BackColor = System.Drawing.Color.Transparent
        Me.frmstadinfo.Controls.Add(Me.lsthomeball)
        Me.frmstadinfo.Controls.Add(Me.cmdmanagestad)
        Me.frmstadinfo.Controls.Add(Me.txtstadcity)
        Me.frmstadinfo.Controls.Add(Me.txtstadcap)
        Me.frmstadinfo.Controls.Add(Me.txtstadbuilt)
        Me.frmstadinfo.Controls.Add(Me.PicStad)
        Me.frmstadinfo.Controls.Add(Me.cmdchangestad)
        Me.frmstadinfo.Controls.Add(Me.Label11)
        Me.frmstadinfo.Controls.Add(Me.Label10)
        Me.frmstadinfo.Controls.Add(Me.cmdstadx)
        Me.frmstadinfo.Controls.Add(Me.Label9)
        Me.frmstadinfo.Location = New System.Drawing.Point(206, 14)
        Me.frmstadinfo.Name = "frmstadinfo"
        Me.frmstadinfo.Size = New System.Drawing.Size(472, 324)
        Me.frmstadinfo.TabIndex = 55
        Me.frmstadinfo.TabStop = False
        Me.frmstadinfo.Text = "Stadium"
        '
        'lsthomeball
        '
        Me.lsthomeball.FormattingEnabled = True
        Me.lsthomeball.ItemHeight = 15
        Me.lsthomeball.Location = New System.Drawing.Point(335, 124)
        Me.lsthomeball.Name = "lsthomeball"
        Me.lsthomeball.Size = New System.Drawing.Size(120, 94)
        Me.lsthomeball.TabIndex = 67
        Me.lsthomeball.Visible = False
        '
        'cmdmanagestad
        '
        Me.cmdmanagestad.BackColor = System.Drawing.Color.LightGray
        Me.cmdmanagestad.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmdmanagestad.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdmanagestad.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdmanagestad.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdmanagestad.Image = CType(resources.GetObject("cmdmanagestad.Image"), System.Drawing.Image)
        Me.cmdmanagestad.Location = New System.Drawing.Point(387, 76)
        Me.cmdmanagestad.Name = "cmdmanagestad"
        Me.cmdmanagestad.Size = New System.Drawing.Size(68, 24)
        Me.cmdmanagestad.TabIndex = 60
        Me.cmdmanagestad.Text = "Manage"
        Me.cmdmanagestad.UseVisualStyleBackColor = False
        '
        'txtstadcity
        '
        Me.txtstadcity.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtstadcity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtstadcity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtstadcity.ForeColor = System.Drawing.Color.Black
        Me.txtstadcity.Location = New System.Drawing.Point(222, 285)
        Me.txtstadcity.Name = "txtstadcity"
        Me.txtstadcity.ReadOnly = True
        Me.txtstadcity.Size = New System.Drawing.Size(99, 20)
        Me.txtstadcity.TabIndex = 54
        '
        'txtstadcap
        '
        Me.txtstadcap.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtstadcap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtstadcap.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtstadcap.ForeColor = System.Drawing.Color.Black
        Me.txtstadcap.Location = New System.Drawing.Point(222, 254)
        Me.txtstadcap.Name = "txtstadcap"
        Me.txtstadcap.ReadOnly = True
        Me.txtstadcap.Size = New System.Drawing.Size(71, 20)
        Me.txtstadcap.TabIndex = 53
        '
        'txtstadbuilt
        '
        Me.txtstadbuilt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtstadbuilt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtstadbuilt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtstadbuilt.ForeColor = System.Drawing.Color.Black
        Me.txtstadbuilt.Location = New System.Drawing.Point(222, 224)
        Me.txtstadbuilt.Name = "txtstadbuilt"
        Me.txtstadbuilt.ReadOnly = True
        Me.txtstadbuilt.Size = New System.Drawing.Size(46, 20)
        Me.txtstadbuilt.TabIndex = 52
        '
        'PicStad
        '
        Me.PicStad.BackColor = System.Drawing.Color.LightGray
        Me.PicStad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicStad.Location = New System.Drawing.Point(155, 124)
        Me.PicStad.Name = "PicStad"
        Me.PicStad.Size = New System.Drawing.Size(170, 80)
        Me.PicStad.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicStad.TabIndex = 51
        Me.PicStad.TabStop = False
        '
        'cmdchangestad
        '
        Me.cmdchangestad.BackColor = System.Drawing.Color.LightGray
        Me.cmdchangestad.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmdchangestad.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdchangestad.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdchangestad.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdchangestad.Image = CType(resources.GetObject("cmdchangestad.Image"), System.Drawing.Image)
        Me.cmdchangestad.Location = New System.Drawing.Point(428, 21)
        Me.cmdchangestad.Name = "cmdchangestad"
        Me.cmdchangestad.Size = New System.Drawing.Size(27, 22)
        Me.cmdchangestad.TabIndex = 30
        Me.cmdchangestad.Text = ".."
        Me.cmdchangestad.UseVisualStyleBackColor = False
        Me.cmdchangestad.Visible = False
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label11.Location = New System.Drawing.Point(153, 285)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(61, 21)
        Me.Label11.TabIndex = 50
        Me.Label11.Text = "City : "
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label10.Location = New System.Drawing.Point(153, 255)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(63, 21)
        Me.Label10.TabIndex = 49
        Me.Label10.Text = "Capacity : "
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdstadx
        '
        Me.cmdstadx.BackColor = System.Drawing.Color.LightGray
        Me.cmdstadx.BackgroundImage = CType(resources.GetObject("cmdstadx.BackgroundImage"), System.Drawing.Image)
        Me.cmdstadx.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdstadx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdstadx.Location = New System.Drawing.Point(354, 76)
        Me.cmdstadx.Name = "cmdstadx"
        Me.cmdstadx.Size = New System.Drawing.Size(27, 24)
        Me.cmdstadx.TabIndex = 29
        Me.cmdstadx.Text = "X"
        Me.cmdstadx.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label9.Location = New System.Drawing.Point(153, 225)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(61, 18)
        Me.Label9.TabIndex = 48
        Me.Label9.Text = "Built : "
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tabballs
        '
        Me.tabballs.BackgroundImage = My.Resources.Resources.Background
        Me.tabballs.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tabballs.Controls.Add(Me.lblnumballs)
        Me.tabballs.Controls.Add(Me.cmddelball)
        Me.tabballs.Controls.Add(Me.cmdaddnewball)
        Me.tabballs.Controls.Add(Me.GroupBox5)
        Me.tabballs.Controls.Add(Me.TextBox2)
        Me.tabballs.Controls.Add(Me.lstball)
        Me.tabballs.ImageKey = "balls-p.gif"
        Me.tabballs.Location = New System.Drawing.Point(4, 25)
        Me.tabballs.Name = "tabballs"
        Me.tabballs.Padding = New System.Windows.Forms.Padding(3)
        Me.tabballs.Size = New System.Drawing.Size(686, 471)
        Me.tabballs.TabIndex = 9
        Me.tabballs.Text = "Balls"
        Me.tabballs.UseVisualStyleBackColor = True
        '
        'lblnumballs
        '
        Me.lblnumballs.BackColor = System.Drawing.Color.Transparent
        Me.lblnumballs.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnumballs.Location = New System.Drawing.Point(288, 10)
        Me.lblnumballs.Name = "lblnumballs"
        Me.lblnumballs.Size = New System.Drawing.Size(381, 23)
        Me.lblnumballs.TabIndex = 65
        Me.lblnumballs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmddelball
        '
        Me.cmddelball.BackColor = System.Drawing.Color.LightGray
        Me.cmddelball.BackgroundImage = CType(resources.GetObject("cmddelball.BackgroundImage"), System.Drawing.Image)
        Me.cmddelball.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmddelball.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmddelball.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmddelball.Location = New System.Drawing.Point(135, 437)
        Me.cmddelball.Name = "cmddelball"
        Me.cmddelball.Size = New System.Drawing.Size(82, 24)
        Me.cmddelball.TabIndex = 64
        Me.cmddelball.Text = "Delete Ball"
        Me.cmddelball.UseVisualStyleBackColor = False
        '
        'cmdaddnewball
        '
        Me.cmdaddnewball.BackColor = System.Drawing.Color.LightGray
        Me.cmdaddnewball.BackgroundImage = CType(resources.GetObject("cmdaddnewball.BackgroundImage"), System.Drawing.Image)
        Me.cmdaddnewball.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdaddnewball.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdaddnewball.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdaddnewball.Location = New System.Drawing.Point(8, 437)
        Me.cmdaddnewball.Name = "cmdaddnewball"
        Me.cmdaddnewball.Size = New System.Drawing.Size(121, 24)
        Me.cmdaddnewball.TabIndex = 63
        Me.cmdaddnewball.Text = "Add New Ball"
        Me.cmdaddnewball.UseVisualStyleBackColor = False
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox5.Controls.Add(Me.dtree)
        Me.GroupBox5.Controls.Add(Me.PictureBox2)
        Me.GroupBox5.Controls.Add(Me.cmdtextmanager)
        Me.GroupBox5.Controls.Add(Me.cmdaddmodel)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.cmbbtext)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.cmbbmdl)
        Me.GroupBox5.Controls.Add(Me.txtbname)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Location = New System.Drawing.Point(235, 33)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(434, 427)
        Me.GroupBox5.TabIndex = 56
        Me.GroupBox5.TabStop = False
        '
        'dtree
        '
        Me.dtree.ImageIndex = 0
        Me.dtree.ImageList = Me.ImageList1
        Me.dtree.Location = New System.Drawing.Point(16, 197)
        Me.dtree.Name = "dtree"
        Me.dtree.SelectedImageIndex = 0
        Me.dtree.Size = New System.Drawing.Size(246, 180)
        Me.dtree.TabIndex = 65
        Me.dtree.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Player.gif")
        Me.ImageList1.Images.SetKeyName(1, "Player-d.gif")
        Me.ImageList1.Images.SetKeyName(2, "map.gif")
        Me.ImageList1.Images.SetKeyName(3, "map-p.gif")
        Me.ImageList1.Images.SetKeyName(4, "recovery.gif")
        Me.ImageList1.Images.SetKeyName(5, "recovery-p.gif")
        Me.ImageList1.Images.SetKeyName(6, "settings.gif")
        Me.ImageList1.Images.SetKeyName(7, "settings-p.gif")
        Me.ImageList1.Images.SetKeyName(8, "stad.gif")
        Me.ImageList1.Images.SetKeyName(9, "stad-p.gif")
        Me.ImageList1.Images.SetKeyName(10, "balls.gif")
        Me.ImageList1.Images.SetKeyName(11, "balls-p.gif")
        '
        'PictureBox2
        '
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Location = New System.Drawing.Point(308, 209)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(113, 163)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 63
        Me.PictureBox2.TabStop = False
        '
        'cmdtextmanager
        '
        Me.cmdtextmanager.BackColor = System.Drawing.Color.LightGray
        Me.cmdtextmanager.BackgroundImage = CType(resources.GetObject("cmdtextmanager.BackgroundImage"), System.Drawing.Image)
        Me.cmdtextmanager.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdtextmanager.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdtextmanager.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdtextmanager.Location = New System.Drawing.Point(308, 163)
        Me.cmdtextmanager.Name = "cmdtextmanager"
        Me.cmdtextmanager.Size = New System.Drawing.Size(113, 24)
        Me.cmdtextmanager.TabIndex = 62
        Me.cmdtextmanager.Text = "Manage"
        Me.cmdtextmanager.UseVisualStyleBackColor = False
        '
        'cmdaddmodel
        '
        Me.cmdaddmodel.BackColor = System.Drawing.Color.LightGray
        Me.cmdaddmodel.BackgroundImage = CType(resources.GetObject("cmdaddmodel.BackgroundImage"), System.Drawing.Image)
        Me.cmdaddmodel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdaddmodel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdaddmodel.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdaddmodel.Location = New System.Drawing.Point(396, 77)
        Me.cmdaddmodel.Name = "cmdaddmodel"
        Me.cmdaddmodel.Size = New System.Drawing.Size(25, 24)
        Me.cmdaddmodel.TabIndex = 61
        Me.cmdaddmodel.Text = "+"
        Me.cmdaddmodel.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(16, 139)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(51, 15)
        Me.Label16.TabIndex = 55
        Me.Label16.Text = "Texture :"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbbtext
        '
        Me.cmbbtext.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmbbtext.DropDownHeight = 500
        Me.cmbbtext.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbbtext.DropDownWidth = 317
        Me.cmbbtext.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbbtext.FormattingEnabled = True
        Me.cmbbtext.IntegralHeight = False
        Me.cmbbtext.Location = New System.Drawing.Point(67, 134)
        Me.cmbbtext.Name = "cmbbtext"
        Me.cmbbtext.Size = New System.Drawing.Size(354, 23)
        Me.cmbbtext.Sorted = True
        Me.cmbbtext.TabIndex = 54
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(16, 82)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(42, 15)
        Me.Label15.TabIndex = 53
        Me.Label15.Text = "Model :"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbbmdl
        '
        Me.cmbbmdl.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmbbmdl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbbmdl.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbbmdl.FormattingEnabled = True
        Me.cmbbmdl.Location = New System.Drawing.Point(67, 79)
        Me.cmbbmdl.Name = "cmbbmdl"
        Me.cmbbmdl.Size = New System.Drawing.Size(317, 23)
        Me.cmbbmdl.TabIndex = 52
        '
        'txtbname
        '
        Me.txtbname.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtbname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtbname.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtbname.Location = New System.Drawing.Point(67, 23)
        Me.txtbname.Name = "txtbname"
        Me.txtbname.Size = New System.Drawing.Size(354, 22)
        Me.txtbname.TabIndex = 19
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(13, 25)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(41, 15)
        Me.Label13.TabIndex = 18
        Me.Label13.Text = "Name :"
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Location = New System.Drawing.Point(8, 12)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(209, 22)
        Me.TextBox2.TabIndex = 48
        '
        'lstball
        '
        Me.lstball.BackColor = System.Drawing.Color.AliceBlue
        Me.lstball.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstball.FormattingEnabled = True
        Me.lstball.ItemHeight = 15
        Me.lstball.Location = New System.Drawing.Point(8, 39)
        Me.lstball.Name = "lstball"
        Me.lstball.Size = New System.Drawing.Size(209, 392)
        Me.lstball.Sorted = True
        Me.lstball.TabIndex = 45
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'txtsearch1
        '
        Me.txtsearch1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtsearch1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtsearch1.Font = New System.Drawing.Font("Arial Unicode MS", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtsearch1.Location = New System.Drawing.Point(535, 12)
        Me.txtsearch1.Name = "txtsearch1"
        Me.txtsearch1.Size = New System.Drawing.Size(153, 20)
        Me.txtsearch1.TabIndex = 44
        Me.txtsearch1.Text = "Enter Your Search Here"
        Me.txtsearch1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.MenuStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MenuStrip1.Size = New System.Drawing.Size(694, 24)
        Me.MenuStrip1.TabIndex = 48
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveToolStripMenuItem, Me.ToolStripMenuItem2, Me.SaveToolStripMenuItem1, Me.ToolStripSeparator1, Me.ToolStripMenuItem1, Me.ToolStripSeparator4, Me.CleanUpToolStripMenuItem, Me.ToolStripMenuReorganisefiles, Me.ToolStripSeparator3, Me.ToolStripMenuItem3, Me.ToolStripSeparator2, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Enabled = False
        Me.SaveToolStripMenuItem.Image = CType(resources.GetObject("SaveToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.SaveToolStripMenuItem.Text = "&Save"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Enabled = False
        Me.ToolStripMenuItem2.Image = CType(resources.GetObject("ToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(186, 22)
        Me.ToolStripMenuItem2.Text = "Save All"
        '
        'SaveToolStripMenuItem1
        '
        Me.SaveToolStripMenuItem1.Enabled = False
        Me.SaveToolStripMenuItem1.Image = CType(resources.GetObject("SaveToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.SaveToolStripMenuItem1.Name = "SaveToolStripMenuItem1"
        Me.SaveToolStripMenuItem1.Size = New System.Drawing.Size(186, 22)
        Me.SaveToolStripMenuItem1.Text = "Save All and Exit"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(183, 6)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FacesPackToolStripMenuItem, Me.HairPackToolStripMenuItem, Me.BootsPackToolStripMenuItem})
        Me.ToolStripMenuItem1.Image = CType(resources.GetObject("ToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(186, 22)
        Me.ToolStripMenuItem1.Text = "Import Packs"
        '
        'FacesPackToolStripMenuItem
        '
        Me.FacesPackToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PackWithMaptxtToolStripMenuItem, Me.PackWithoutMaptxtToolStripMenuItem})
        Me.FacesPackToolStripMenuItem.Image = CType(resources.GetObject("FacesPackToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FacesPackToolStripMenuItem.Name = "FacesPackToolStripMenuItem"
        Me.FacesPackToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.FacesPackToolStripMenuItem.Text = "Faces Pack"
        '
        'PackWithMaptxtToolStripMenuItem
        '
        Me.PackWithMaptxtToolStripMenuItem.Name = "PackWithMaptxtToolStripMenuItem"
        Me.PackWithMaptxtToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.PackWithMaptxtToolStripMenuItem.Text = "Pack with map.txt"
        '
        'PackWithoutMaptxtToolStripMenuItem
        '
        Me.PackWithoutMaptxtToolStripMenuItem.Name = "PackWithoutMaptxtToolStripMenuItem"
        Me.PackWithoutMaptxtToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.PackWithoutMaptxtToolStripMenuItem.Text = "Pack without map.txt"
        '
        'HairPackToolStripMenuItem
        '
        Me.HairPackToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PackWithMaptxtToolStripMenuItem1, Me.PackWithoutMaptxtToolStripMenuItem1})
        Me.HairPackToolStripMenuItem.Image = CType(resources.GetObject("HairPackToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HairPackToolStripMenuItem.Name = "HairPackToolStripMenuItem"
        Me.HairPackToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.HairPackToolStripMenuItem.Text = "Hair Pack"
        '
        'PackWithMaptxtToolStripMenuItem1
        '
        Me.PackWithMaptxtToolStripMenuItem1.Name = "PackWithMaptxtToolStripMenuItem1"
        Me.PackWithMaptxtToolStripMenuItem1.Size = New System.Drawing.Size(187, 22)
        Me.PackWithMaptxtToolStripMenuItem1.Text = "Pack with map.txt"
        '
        'PackWithoutMaptxtToolStripMenuItem1
        '
        Me.PackWithoutMaptxtToolStripMenuItem1.Name = "PackWithoutMaptxtToolStripMenuItem1"
        Me.PackWithoutMaptxtToolStripMenuItem1.Size = New System.Drawing.Size(187, 22)
        Me.PackWithoutMaptxtToolStripMenuItem1.Text = "Pack without map.txt"
        '
        'BootsPackToolStripMenuItem
        '
        Me.BootsPackToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PackWithMaptxtToolStripMenuItem2, Me.PackWithoutMaptxtToolStripMenuItem2})
        Me.BootsPackToolStripMenuItem.Image = CType(resources.GetObject("BootsPackToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BootsPackToolStripMenuItem.Name = "BootsPackToolStripMenuItem"
        Me.BootsPackToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.BootsPackToolStripMenuItem.Text = "Boots Pack"
        '
        'PackWithMaptxtToolStripMenuItem2
        '
        Me.PackWithMaptxtToolStripMenuItem2.Name = "PackWithMaptxtToolStripMenuItem2"
        Me.PackWithMaptxtToolStripMenuItem2.Size = New System.Drawing.Size(187, 22)
        Me.PackWithMaptxtToolStripMenuItem2.Text = "Pack with map.txt"
        '
        'PackWithoutMaptxtToolStripMenuItem2
        '
        Me.PackWithoutMaptxtToolStripMenuItem2.Enabled = False
        Me.PackWithoutMaptxtToolStripMenuItem2.Name = "PackWithoutMaptxtToolStripMenuItem2"
        Me.PackWithoutMaptxtToolStripMenuItem2.Size = New System.Drawing.Size(187, 22)
        Me.PackWithoutMaptxtToolStripMenuItem2.Text = "Pack without map.txt"
        Me.PackWithoutMaptxtToolStripMenuItem2.Visible = False
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(183, 6)
        '
        'CleanUpToolStripMenuItem
        '
        Me.CleanUpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FacesToolStripMenuItem, Me.HairToolStripMenuItem, Me.BootsToolStripMenuItem})
        Me.CleanUpToolStripMenuItem.Image = CType(resources.GetObject("CleanUpToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CleanUpToolStripMenuItem.Name = "CleanUpToolStripMenuItem"
        Me.CleanUpToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.CleanUpToolStripMenuItem.Text = "CleanUp"
        '
        'FacesToolStripMenuItem
        '
        Me.FacesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FacesFilesOnlyToolStripMenuItem, Me.FacesToolStripMenuItem2})
        Me.FacesToolStripMenuItem.Image = CType(resources.GetObject("FacesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FacesToolStripMenuItem.Name = "FacesToolStripMenuItem"
        Me.FacesToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.FacesToolStripMenuItem.Text = "Faces"
        '
        'FacesFilesOnlyToolStripMenuItem
        '
        Me.FacesFilesOnlyToolStripMenuItem.Name = "FacesFilesOnlyToolStripMenuItem"
        Me.FacesFilesOnlyToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.FacesFilesOnlyToolStripMenuItem.Text = "Files Only"
        '
        'FacesToolStripMenuItem2
        '
        Me.FacesToolStripMenuItem2.Name = "FacesToolStripMenuItem2"
        Me.FacesToolStripMenuItem2.Size = New System.Drawing.Size(148, 22)
        Me.FacesToolStripMenuItem2.Text = "map.txt Only"
        '
        'HairToolStripMenuItem
        '
        Me.HairToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FilesOnlyToolStripMenuItem, Me.MaptxtOnlyToolStripMenuItem})
        Me.HairToolStripMenuItem.Image = CType(resources.GetObject("HairToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HairToolStripMenuItem.Name = "HairToolStripMenuItem"
        Me.HairToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.HairToolStripMenuItem.Text = "Hair"
        '
        'FilesOnlyToolStripMenuItem
        '
        Me.FilesOnlyToolStripMenuItem.Name = "FilesOnlyToolStripMenuItem"
        Me.FilesOnlyToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.FilesOnlyToolStripMenuItem.Text = "Files Only"
        '
        'MaptxtOnlyToolStripMenuItem
        '
        Me.MaptxtOnlyToolStripMenuItem.Name = "MaptxtOnlyToolStripMenuItem"
        Me.MaptxtOnlyToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.MaptxtOnlyToolStripMenuItem.Text = "map.txt Only"
        '
        'BootsToolStripMenuItem
        '
        Me.BootsToolStripMenuItem.Image = CType(resources.GetObject("BootsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BootsToolStripMenuItem.Name = "BootsToolStripMenuItem"
        Me.BootsToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.BootsToolStripMenuItem.Text = "Boots (map.txt Only)"
        '
        'ToolStripMenuReorganisefiles
        '
        Me.ToolStripMenuReorganisefiles.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FacesToolStripMenuItem1, Me.HairToolStripMenuItem1, Me.BootsToolStripMenuItem1})
        Me.ToolStripMenuReorganisefiles.Image = CType(resources.GetObject("ToolStripMenuReorganisefiles.Image"), System.Drawing.Image)
        Me.ToolStripMenuReorganisefiles.Name = "ToolStripMenuReorganisefiles"
        Me.ToolStripMenuReorganisefiles.Size = New System.Drawing.Size(186, 22)
        Me.ToolStripMenuReorganisefiles.Text = "Reorganise Files"
        '
        'FacesToolStripMenuItem1
        '
        Me.FacesToolStripMenuItem1.Image = CType(resources.GetObject("FacesToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.FacesToolStripMenuItem1.Name = "FacesToolStripMenuItem1"
        Me.FacesToolStripMenuItem1.Size = New System.Drawing.Size(113, 22)
        Me.FacesToolStripMenuItem1.Text = "Faces"
        '
        'HairToolStripMenuItem1
        '
        Me.HairToolStripMenuItem1.Image = CType(resources.GetObject("HairToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.HairToolStripMenuItem1.Name = "HairToolStripMenuItem1"
        Me.HairToolStripMenuItem1.Size = New System.Drawing.Size(113, 22)
        Me.HairToolStripMenuItem1.Text = "Hair"
        '
        'BootsToolStripMenuItem1
        '
        Me.BootsToolStripMenuItem1.Image = CType(resources.GetObject("BootsToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.BootsToolStripMenuItem1.Name = "BootsToolStripMenuItem1"
        Me.BootsToolStripMenuItem1.Size = New System.Drawing.Size(113, 22)
        Me.BootsToolStripMenuItem1.Text = "Boots"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(183, 6)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(186, 22)
        Me.ToolStripMenuItem3.Text = "Make all Hair Opaque"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(183, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = CType(resources.GetObject("ExitToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'lstboots
        '
        Me.lstboots.FormattingEnabled = True
        Me.lstboots.ItemHeight = 15
        Me.lstboots.Location = New System.Drawing.Point(312, 182)
        Me.lstboots.Name = "lstboots"
        Me.lstboots.Size = New System.Drawing.Size(305, 274)
        Me.lstboots.Sorted = True
        Me.lstboots.TabIndex = 53
        '
        'lstfaces
        '
        Me.lstfaces.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstfaces.FormattingEnabled = True
        Me.lstfaces.ItemHeight = 15
        Me.lstfaces.Location = New System.Drawing.Point(171, 148)
        Me.lstfaces.Name = "lstfaces"
        Me.lstfaces.Size = New System.Drawing.Size(291, 229)
        Me.lstfaces.Sorted = True
        Me.lstfaces.TabIndex = 59
        '
        'lstplayerscache
        '
        Me.lstplayerscache.FormattingEnabled = True
        Me.lstplayerscache.ItemHeight = 15
        Me.lstplayerscache.Location = New System.Drawing.Point(219, 185)
        Me.lstplayerscache.Name = "lstplayerscache"
        Me.lstplayerscache.Size = New System.Drawing.Size(194, 154)
        Me.lstplayerscache.Sorted = True
        Me.lstplayerscache.TabIndex = 62
        '
        'lsthair
        '
        Me.lsthair.FormattingEnabled = True
        Me.lsthair.ItemHeight = 15
        Me.lsthair.Location = New System.Drawing.Point(171, 298)
        Me.lsthair.Name = "lsthair"
        Me.lsthair.Size = New System.Drawing.Size(291, 169)
        Me.lsthair.Sorted = True
        Me.lsthair.TabIndex = 64
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(694, 575)
        Me.Controls.Add(Me.txtsearch1)
        Me.Controls.Add(Me.lblstatus)
        Me.Controls.Add(Me.lblprogress)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.tab)
        Me.Controls.Add(Me.lstplayerscache)
        Me.Controls.Add(Me.lstboots)
        Me.Controls.Add(Me.lstfaces)
        Me.Controls.Add(Me.lsthair)
        Me.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Player GDB Manager "
        Me.tab.ResumeLayout(False)
        Me.tabplayer.ResumeLayout(False)
        Me.tabplayer.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tabmap.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.tabrecovery.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Tabsettings.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Tabstad.ResumeLayout(False)
        Me.Tabstad.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.frmstadinfo.ResumeLayout(False)
        Me.frmstadinfo.PerformLayout()
        CType(Me.PicStad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabballs.ResumeLayout(False)
        Me.tabballs.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
