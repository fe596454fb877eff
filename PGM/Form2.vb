' Declares the designer-backed form that holds the controls for a tabbed editor covering player
' faces, hair and boots, stadium maps, balls, backups and settings, along with the working state
' those pages share. The controls are declared WithEvents, so any method with a matching Handles
' clause receives their events. The sorted lists, selection arrays and file-system object kept
' here are shared by the form's methods instead of being passed between them. The constructor
' builds the control tree, and Dispose releases the component container before handing off to the
' base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets any code in the same assembly reach these controls directly, and WithEvents
    ''' re-attaches Handles-bound handlers whenever one of these fields is assigned a new control.
    ''' </summary>
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblprogress As System.Windows.Forms.Label
    Friend WithEvents lblstatus As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents tab As System.Windows.Forms.TabControl
    Friend WithEvents tabplayer As System.Windows.Forms.TabPage
    Friend WithEvents lblpinfo2 As System.Windows.Forms.Label
    Friend WithEvents lblpinfo3 As System.Windows.Forms.Label
    Friend WithEvents cmdface1 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtboots As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txthair As System.Windows.Forms.TextBox
    Friend WithEvents cmdfacex As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdfacemanager As System.Windows.Forms.Button
    Friend WithEvents txtface As System.Windows.Forms.TextBox
    Friend WithEvents cmdhairmanager As System.Windows.Forms.Button
    Friend WithEvents cmdbootsmanager As System.Windows.Forms.Button
    Friend WithEvents cmdhairx As System.Windows.Forms.Button
    Friend WithEvents cmdhair As System.Windows.Forms.Button
    Friend WithEvents cmdbootsx As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Tabmap As System.Windows.Forms.TabPage
    Friend WithEvents txtsearchmap As System.Windows.Forms.TextBox
    Friend WithEvents cmbmapview As System.Windows.Forms.ComboBox
    Friend WithEvents cmdfindmap As System.Windows.Forms.Button
    Friend WithEvents tabrecovery As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmddelbackupdb As System.Windows.Forms.Button
    Friend WithEvents cmdbackupdb As System.Windows.Forms.Button
    Friend WithEvents cmdrestoredb As System.Windows.Forms.Button
    Friend WithEvents lstdbbackup As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmddelbackup As System.Windows.Forms.Button
    Friend WithEvents cmdbackup As System.Windows.Forms.Button
    Friend WithEvents cmdrestore As System.Windows.Forms.Button
    Friend WithEvents lstfilesbk As System.Windows.Forms.ListBox
    Friend WithEvents txtsearch1 As System.Windows.Forms.TextBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CleanUpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FacesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HairToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuReorganisefiles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FacesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HairToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tabsettings As System.Windows.Forms.TabPage
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtbootsdir As System.Windows.Forms.TextBox
    Friend WithEvents txtfacesdir As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdmanagestad As System.Windows.Forms.Button
    Friend WithEvents cmdimportstad As System.Windows.Forms.Button
    Friend WithEvents tabballs As System.Windows.Forms.TabPage
    Friend WithEvents txtbname As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmbbtext As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbbmdl As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents lstball As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdtextmanager As System.Windows.Forms.Button
    Friend WithEvents cmdaddmodel As System.Windows.Forms.Button
    Friend WithEvents cmddelball As System.Windows.Forms.Button
    Friend WithEvents cmdaddnewball As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblnumballs As System.Windows.Forms.Label
    Friend WithEvents dtree As System.Windows.Forms.TreeView
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents chkorganiseball As System.Windows.Forms.CheckBox
    Friend WithEvents cmdrestoreoriginal As System.Windows.Forms.Button
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents lblpinfo1 As System.Windows.Forms.Label
    Friend WithEvents lstplayers As System.Windows.Forms.ListBox
    Friend WithEvents cmbcat As System.Windows.Forms.ComboBox
    Friend WithEvents txtsearchlst As System.Windows.Forms.TextBox
    Friend WithEvents cmbteam As System.Windows.Forms.ComboBox
    Friend WithEvents cmdExportPck As System.Windows.Forms.Button
    Friend WithEvents cmdImportPck As System.Windows.Forms.Button
    Friend WithEvents lsttest As System.Windows.Forms.ListBox
    ''' <summary>
    ''' The ListView's columns use the ColumnHeader fields around it (Player, Face, Hair, Boots,
    ''' selectplayer). Button1 sits among those declarations, so field order here says nothing about
    ''' column order.
    ''' </summary>
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents Player As System.Windows.Forms.ColumnHeader
    Friend WithEvents Face As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Hair As System.Windows.Forms.ColumnHeader
    Friend WithEvents Boots As System.Windows.Forms.ColumnHeader
    Friend WithEvents selectplayer As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbHomeBall As System.Windows.Forms.ComboBox
    Friend WithEvents lsthomeball As System.Windows.Forms.ListBox
    Friend WithEvents cmdDelHomeBall As System.Windows.Forms.Button

#Region "Declarations"
    ''' <summary>
    ''' This is Public, unlike the working fields below, so code outside the form can set or read
    ''' it. Nothing here checks its value. In the fields below, selection(2) and plist(2) each have
    ''' three slots, indices 0 to 2, because VB declares the upper bound. The plist slots stay
    ''' Nothing until a SortedList is assigned to each one. fso is created by its field initializer,
    ''' which runs during construction before InitializeComponent.
    ''' </summary>
    Public game As String
    'Game PES5 or WE9 version
    Dim mapid As Integer
    'Stadium Map ID to search and display in listview
    Dim fso As Scripting.FileSystemObject = New Scripting.FileSystemObjectClass
    'FileSystemObject for Handling Files and Folders
    Dim fsostream As Scripting.TextStream
    'Text 
    Dim selection(2) As String
    'Represents Player Manuel Selection Info (Team/ID Number/Name) it is used for Manuel Player Editing
    Dim selectedstadium As String
    'Selected Stadium Name
    Dim plist(2) As SortedList 'PlayerList SortedList
    'Hold current Players in Faces Hair and Boots Listview Boxes 

    Public teamlist As New SortedList
    ''' <summary>
    ''' teamlist and stadlist are created with the form, so they are never Nothing unless they are
    ''' reassigned. Being Public, other forms can fill or read them. A SortedList keeps its entries
    ''' ordered by key, throws on Add with a duplicate key, and rejects a Nothing key.
    ''' </summary>
    Public stadlist As New SortedList 'StadiumList SortedList
    ''' <summary>
    ''' Like stadlist, this exists from construction and keeps entries in key order. Adding the same
    ''' ball key twice through Add throws, whereas assigning through the indexer replaces the
    ''' existing entry.
    ''' </summary>
    Public ballslist As New SortedList 'BallsList SortedList
    ''' <summary>
    ''' This starts as False, the Boolean default, and stays False until some code sets it. It acts
    ''' as a form-wide flag rather than a value passed between calls.
    ''' </summary>
    Dim changeball As Boolean
    'Changing Balls
    Private tabdw As Long
    ''' <summary>
    ''' tabdw and tabdh are 64-bit Long values that start at 0. Any code reading them before
    ''' assignment must handle that zero, for example when dividing by them.
    ''' </summary>
    Private tabdh As Long
#End Region

    ''' <summary>
    ''' InitializeComponent must run before anything touches a control field, because until then
    ''' every control field is Nothing. Code added to this constructor therefore belongs after the
    ''' call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, not during finalization. In that
        ' case the container, and every component registered in it, is disposed. The IsNot Nothing
        ' test covers a form whose designer code never created the container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the form's window handle and child controls are
        ' released even when components is Nothing or disposing is False.
        MyBase.Dispose(disposing)
    End Sub

End Class
