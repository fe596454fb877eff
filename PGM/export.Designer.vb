<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class export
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.lstteams = New System.Windows.Forms.ListBox()
        Me.lstplayers = New System.Windows.Forms.ListView()
        Me.selectplayer = New System.Windows.Forms.ColumnHeader()
        Me.Player = New System.Windows.Forms.ColumnHeader()
        Me.Face = New System.Windows.Forms.ColumnHeader()
        Me.Hair = New System.Windows.Forms.ColumnHeader()
        Me.Boots = New System.Windows.Forms.ColumnHeader()
        Me.gridPlayers = New System.Windows.Forms.DataGridView()
        Me.chkplayer = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.playername = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.playerFace = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.playerHair = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.playerBoots = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.gridPlayers, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(527, 371)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'lstteams
        '
        Me.lstteams.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstteams.FormattingEnabled = True
        Me.lstteams.Location = New System.Drawing.Point(12, 19)
        Me.lstteams.Name = "lstteams"
        Me.lstteams.Size = New System.Drawing.Size(191, 379)
        Me.lstteams.TabIndex = 1
        '
        'lstplayers
        '
        Me.lstplayers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstplayers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.selectplayer, Me.Player, Me.Face, Me.Hair, Me.Boots})
        Me.lstplayers.FullRowSelect = True
        Me.lstplayers.GridLines = True
        Me.lstplayers.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstplayers.Location = New System.Drawing.Point(214, 298)
        Me.lstplayers.MultiSelect = False
        Me.lstplayers.Name = "lstplayers"
        Me.lstplayers.Size = New System.Drawing.Size(313, 102)
        Me.lstplayers.TabIndex = 2
        Me.lstplayers.UseCompatibleStateImageBehavior = False
        Me.lstplayers.View = System.Windows.Forms.View.Details
        '
        'selectplayer
        '
        Me.selectplayer.Text = ""
        Me.selectplayer.Width = 37
        '
        'Player
        '
        Me.Player.Text = "Player"
        Me.Player.Width = 97
        '
        'Face
        '
        Me.Face.Text = "Face"
        Me.Face.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Hair
        '
        Me.Hair.Text = "Hair"
        Me.Hair.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Boots
        '
        Me.Boots.Text = "Boots"
        Me.Boots.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'gridPlayers
        '
        Me.gridPlayers.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gridPlayers.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.gridPlayers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridPlayers.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.chkplayer, Me.playername, Me.playerFace, Me.playerHair, Me.playerBoots})
        Me.gridPlayers.Location = New System.Drawing.Point(214, 19)
        Me.gridPlayers.Name = "gridPlayers"
        Me.gridPlayers.Size = New System.Drawing.Size(445, 204)
        Me.gridPlayers.TabIndex = 3
        '
        'chkplayer
        '
        Me.chkplayer.HeaderText = ""
        Me.chkplayer.Name = "chkplayer"
        '
        'playername
        '
        Me.playername.HeaderText = "Player"
        Me.playername.Name = "playername"
        '
        'playerFace
        '
        Me.playerFace.HeaderText = "Face"
        Me.playerFace.Name = "playerFace"
        Me.playerFace.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.playerFace.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'playerHair
        '
        Me.playerHair.HeaderText = "Hair"
        Me.playerHair.Name = "playerHair"
        '
        'playerBoots
        '
        Me.playerBoots.HeaderText = "Boots"
        Me.playerBoots.Name = "playerBoots"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(214, 229)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 48
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'export
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(685, 412)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.gridPlayers)
        Me.Controls.Add(Me.lstplayers)
        Me.Controls.Add(Me.lstteams)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "export"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Export"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.gridPlayers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents lstteams As System.Windows.Forms.ListBox
    Friend WithEvents lstplayers As System.Windows.Forms.ListView
    Friend WithEvents selectplayer As System.Windows.Forms.ColumnHeader
    Friend WithEvents Player As System.Windows.Forms.ColumnHeader
    Friend WithEvents Face As System.Windows.Forms.ColumnHeader
    Friend WithEvents Hair As System.Windows.Forms.ColumnHeader
    Friend WithEvents Boots As System.Windows.Forms.ColumnHeader
    Friend WithEvents gridPlayers As System.Windows.Forms.DataGridView
    Friend WithEvents chkplayer As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents playername As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents playerFace As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents playerHair As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents playerBoots As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
