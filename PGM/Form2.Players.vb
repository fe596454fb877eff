' Drives the player side of the editor. A category combo fills the team combo with a range of team
' ids, the team combo fills the player list, and selecting a player shows his face, hair and boots
' map entries. The three slots are indexed 0 for face, 1 for hair and 2 for boots, and the import,
' file manager and clear buttons all write the same selection and txt arrays before calling
' updatemap. Two clean-up routines save first, then either rebuild a folder keeping only mapped
' files or drop map entries whose file is missing.
Imports System.IO

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the team combo with ids s through e inclusive, each shown with its team name.
    ''' Selecting the first item raises cmbteam_SelectedIndexChanged, which fills the player list in
    ''' turn.
    ''' </summary>
    Private Sub fill_cmbteam(ByVal s, ByVal e)
        cmbteam.Items.Clear()
        Dim i As Long

        For i = s To e
            cmbteam.Items.Add(New item(i, GetTeamName(i)))
        Next
        ' The extra id 204 is appended only when the range ends at 203, so categories 0 and 4 both
        ' get it, and cmbteam_SelectedIndexChanged treats 204 as every player.
        If e = 203 Then cmbteam.Items.Add(New item(204, "All Players"))

        If cmbteam.Items.Count > 0 Then cmbteam.SelectedIndex = 0
    End Sub

    Private Sub cmbcat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbcat.SelectedIndexChanged
        ' Each category maps to a fixed id range: 0 gives 0–203, 1 gives 0–56, 2 gives 64–183, 3
        ' gives 57–63 and 4 gives 184–203. Any other index leaves the team combo unchanged.
        Select Case cmbcat.SelectedIndex
            Case 0
                fill_cmbteam(0, 203)
            Case 1
                fill_cmbteam(0, 56)
            Case 2
                fill_cmbteam(64, 183)
            Case 3
                fill_cmbteam(57, 63)
            Case 4
                fill_cmbteam(184, 203)
        End Select

    End Sub

    Private Sub cmbteam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbteam.SelectedIndexChanged
        Dim iteam As Long
        Dim i As Long
        Dim plist
        lstplayers.Items.Clear()
        iteam = CType(cmbteam.SelectedItem, item).id
        Select Case iteam
            Case 204
                fill_playerslist()
                If lstplayers.Items.Count > 0 Then lstplayers.SelectedIndex = 0
                Exit Select
            Case Else
                ' Id 205 takes its players from GetNonAffilatedList instead of a team list, and
                ' every other id asks GetTeamPlayerList.
                If iteam = 205 Then
                    plist = GetNonAffilatedList(4783)
                Else
                    plist = GetTeamPlayerList(iteam)
                End If

                ' Each list is read as 32 player-id slots, 0 to 31. A slot whose player name is
                ' empty is skipped, so a team with 25 named players shows 25 entries.
                For i = 0 To 31
                    If Len(GetPlayerName(plist(i))) > 0 Then
                        lstplayers.Items.Add(New item(plist(i), GetPlayerName(plist(i))))
                    End If
                Next i
                ' Selecting the first player raises lstplayers_SelectedIndexChanged, which
                ' refreshes the player panel through viewplayer.
                If lstplayers.Items.Count > 0 Then lstplayers.SelectedIndex = 0

        End Select
    End Sub

    ''' <summary>
    ''' Imports one file into slot index for the selected player. It picks a file, unpacks it
    ''' through the unrar form if it is a .rar, and confirms the destination. It then copies the
    ''' file into the player's team subfolder under the target folder, named after the player, and
    ''' records that relative path in selection, the text box and the map.
    ''' </summary>
    Private Sub displayimport(ByVal index)
        Dim res As DialogResult
        Dim tobecopied As String

        With OpenFileDialog1
            ' Face and hair start in the faces setting's folder and boots in the boots setting's
            ' folder. An empty setting leaves the dialog's previous folder.
            If (index = 0 Or index = 1) AndAlso My.Settings.facesdir <> "" Then .InitialDirectory = My.Settings.facesdir

            If index = 2 AndAlso My.Settings.bootsdir <> "" Then .InitialDirectory = My.Settings.bootsdir
            .Title = "Choose your " & targetfolder(index) & " file"

            If index = 2 Then
                .Filter = "All supported Files (*.png;*.rar)|*.png;*.rar"
            Else
                .Filter = "All Supported Files (*.bin;*.str;*rar)|*.bin;*.str;*.rar"
            End If

            .FileName = ""
            res = .ShowDialog
            tobecopied = .FileName

        End With
        If res = Windows.Forms.DialogResult.Cancel Then Exit Sub

        If Len(tobecopied) = 0 Then Exit Sub


        ' The extension comparison is exact, so only a lower-case .rar goes through the unrar
        ' form, and its trimmed sfile replaces the chosen path.
        If FileIO.FileSystem.GetFileInfo(tobecopied).Extension = ".rar" Then
            With unrar
                .index = index
                .path = tobecopied
                res = .ShowDialog()
                tobecopied = Trim(.sfile)
            End With

        End If
        ' res holds the unrar form's result when that form was shown, otherwise the first dialog's
        ' result, which already passed the Cancel check.
        If res = Windows.Forms.DialogResult.Cancel Then Exit Sub
        If Len(tobecopied) = 0 Then Exit Sub

        ' Set before the player is read, so that an import with no player selected is reported.
        On Error GoTo errormsg
        Dim pid As Long
        pid = CType(lstplayers.SelectedItem, item).id

        ' Face and hair files are stored as .bin and boots as .png, whatever the source file's
        ' extension.
        Dim txtendings(2) As String
        txtendings(0) = ".bin"
        txtendings(1) = ".bin"
        txtendings(2) = ".png"

        ' Example: with team name T and player name P, a face import is offered as gdbpath &
        ' targetfolder(0) & "\T\P.bin". Cancel leaves everything untouched.
        If MsgBox("File will be saved as " & vbCrLf & gdbpath & targetfolder(index) & "\" & getplayerteamname(pid) & "\" & GetPlayerName(pid) & txtendings(index), MsgBoxStyle.Information + MsgBoxStyle.OkCancel, "Confirm import") = MsgBoxResult.Cancel Then Exit Sub

        If System.IO.Directory.Exists(gdbpath & targetfolder(index) & "\" & getplayerteamname(pid).ToString.Trim & "\") = False Then System.IO.Directory.CreateDirectory(gdbpath & targetfolder(index) & "\" & getplayerteamname(pid) & "\")

        Dim destfile As String
        destfile = gdbpath & targetfolder(index) & "\" & getplayerteamname(pid).ToString.Trim & "\" & GetPlayerName(pid) & txtendings(index)


        ' Overwrites any existing file of that name. A failure here jumps to errormsg before
        ' selection, the text box or the map change.
        File.Copy(tobecopied, destfile, True)
        ProgressBar1.Value = 100
        ' selection and the text box hold the path relative to the target folder, the same form
        ' that viewplayer reads from map entry names.
        selection(index) = getplayerteamname(pid).ToString.Trim & "\" & GetPlayerName(pid) & txtendings(index)
        txt(index).Text = getplayerteamname(pid).ToString.Trim & "\" & GetPlayerName(pid) & txtendings(index)

        saveneeded = True
        updatemap(index)
        lblprogress.Text = "File Imported"
        ProgressBar1.Value = 0
        ' The application's temp folder is removed after every successful import, whether or not
        ' the unrar form was used.
        If System.IO.Directory.Exists(My.Application.Info.DirectoryPath & "\temp") Then System.IO.Directory.Delete((My.Application.Info.DirectoryPath & "\temp"), True)
        Exit Sub
errormsg:
        MsgBox("An error occured while importing file" & vbCrLf & "File not imported", MsgBoxStyle.Critical, "Error")
        lblprogress.Text = "File Import Error"

    End Sub
    Private Sub lstplayers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstplayers.SelectedIndexChanged
        viewplayer()
    End Sub

    ''' <summary>
    ''' Shows the selected player and his face, hair and boots entries, or "#None". The hair
    ''' transparency is shown with its handler detached, so viewing changes no map entry.
    ''' </summary>
    Public Sub viewplayer()
        If lstplayers.SelectedIndex = -1 Then Exit Sub
        Dim pid As Long = CType(lstplayers.SelectedItem, item).id
        lblpinfo1.Text = pid & ", " & CType(lstplayers.SelectedItem, item).name
        lblpinfo2.Text = GetPlayerNationality(pid)
        lblpinfo3.Text = getplayerteamname(pid)
        RemoveHandler txthairt.TextChanged, AddressOf txthairt_TextChanged
        txthairt.Text = ""
        ' Each slot searches its own map list for the first entry with this player's id. Setting
        ' txt(index) then raises that box's TextChanged, which for boots loads the preview image.
        For index As Integer = 0 To 2
            selection(index) = "#None"
            For Each entry As item In lstmap(index).Items
                If entry.id = pid Then
                    selection(index) = entry.name
                    ' A t of -1 is the opaque 255 that map.txt stores as no third field.
                    If index = 1 Then txthairt.Text = If(entry.t = -1, 255, entry.t)
                    Exit For
                End If
            Next
            txt(index).Text = selection(index)
        Next
        AddHandler txthairt.TextChanged, AddressOf txthairt_TextChanged
    End Sub

    Sub enabletabsave(ByVal index)
        ' Stripping any asterisk before appending one keeps a single marker however many times the
        ' tab is flagged.
        tab.TabPages.Item(index).Text = Replace(tab.TabPages.Item(index).Text, "*", "") & "*"
        SaveToolStripMenuItem.Enabled = True
        ToolStripMenuItem2.Enabled = True
        SaveToolStripMenuItem1.Enabled = True

    End Sub

    Private Sub disabletabsave(ByVal index)

        Dim ccontrol As Control

        tab.TabPages.Item(index).Text = Replace(tab.TabPages.Item(index).Text, "*", "")
        SaveToolStripMenuItem.Enabled = False
        ToolStripMenuItem2.Enabled = False
        SaveToolStripMenuItem1.Enabled = False
        ' After this tab's marker is cleared, two of the save items come back on if any tab still
        ' shows an asterisk. SaveToolStripMenuItem stays off.
        For Each ccontrol In tab.TabPages
            If ccontrol.Text.IndexOf("*") > -1 Then
                ToolStripMenuItem2.Enabled = True
                SaveToolStripMenuItem1.Enabled = True
            End If
        Next

    End Sub

    Private Sub cmdfacemanager_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdfacemanager.Click
        Dim res As DialogResult
        With filemanager
            .searchfile = selection(0)
            .index = 0
            res = .ShowDialog()
            ' A non-empty sfile is taken even when the dialog returns Cancel, but then saveneeded
            ' and updatemap are skipped. The hair and boots managers below do not check the result
            ' and always update the map.
            If Len(.sfile) > 0 Then
                selection(0) = .sfile
                txt(0).Text = .sfile
            End If
        End With

        If res = Windows.Forms.DialogResult.Cancel Then Exit Sub

        saveneeded = True
        updatemap(0)
    End Sub

    Private Sub cmdhairmanager_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdhairmanager.Click
        With filemanager
            .searchfile = selection(1)
            .index = 1
            .ShowDialog()
            If Len(.sfile) > 0 Then
                selection(1) = .sfile
                txt(1).Text = .sfile
            End If
        End With
        saveneeded = True
        updatemap(1)
    End Sub

    Private Sub cmdbootsmanager_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdbootsmanager.Click
        With filemanager
            .searchfile = selection(2)
            .index = 2
            .ShowDialog()
            If Len(.sfile) > 0 Then
                selection(2) = .sfile
                txt(2).Text = .sfile
            End If
        End With

        saveneeded = True
        updatemap(2)
    End Sub

    Private Sub cmdhairx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdhairx.Click
        ' Acts only when the slot is not already #None, so a repeated click makes no map change.
        If txthair.Text <> "#None" Then
            selection(1) = "#None"
            txthair.Text = "#None"
            updatemap(1)
        End If
    End Sub

    Private Sub cmdfacex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdfacex.Click
        If txtface.Text <> "#None" Then
            selection(0) = "#None"
            txtface.Text = "#None"
            updatemap(0)
        End If
    End Sub

    Private Sub cmdbootsx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdbootsx.Click
        If txtboots.Text <> "#None" Then
            txtboots.Text = "#None"
            selection(2) = "#None"
            updatemap(2)
        End If
    End Sub

    Private Sub cmdface_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdface1.Click
        displayimport(0)
    End Sub
    Private Sub cmdhair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdhair.Click
        displayimport(1)
    End Sub

    Private Sub cmdboots_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        displayimport(2)
    End Sub
    Private Sub txtboots_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtboots.TextChanged
        ' Errors are ignored, so a missing or unreadable image leaves the previous picture shown.
        ' Backslashes are swapped for the platform's separator, which changes nothing where that
        ' separator is already a backslash.
        On Error Resume Next
        If txtboots.Text = "#None" Then
            PictureBox1.Load((My.Application.Info.DirectoryPath & "\bin\noboots.gif").Replace("\", IO.Path.DirectorySeparatorChar))
        Else
            PictureBox1.Load((gdbpath & "Boots\" & txtboots.Text).Replace("\", IO.Path.DirectorySeparatorChar))
        End If
    End Sub

    ''' <summary>
    ''' Removes files in the target folder that no map entry points to. The folder is renamed to
    ''' name_tobedeleted, recreated empty with its map.txt, refilled by copying each mapped file
    ''' from the renamed folder, and the renamed folder is then deleted. The reported count is the
    ''' file count before minus the count after.
    ''' </summary>
    Private Sub cleanup1(ByVal index)
        Dim counter, counter1, i As Long
        Dim player As String
        ' True while the folder is being rebuilt from the moved one, which then holds the originals.
        Dim rebuilding As Boolean = False

        If MsgBox("This option will erase all files in " & targetfolder(index) & " folder not assigned to any player" & vbCrLf & vbCrLf & "Changes will be saved automatically when performing this operation" & vbCrLf & vbCrLf & "Continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Clean up " & targetfolder(index) & " files") = MsgBoxResult.No Then Exit Sub
        Call savec()
        On Error GoTo errorclean
        counter = countfiles(index)
        lblprogress.Text = "Creating " & targetfolder(index) & " temporary folder"
        ' A leftover _tobedeleted folder from an earlier run is removed first, because the rename
        ' below needs that name free.
        If System.IO.Directory.Exists(gdbpath & targetfolder(index) & "_tobedeleted\") Then System.IO.Directory.Delete(gdbpath & targetfolder(index) & "_tobedeleted", True)
        ' RenameDirectory takes only the new name, not a path, so the renamed folder stays beside
        ' where the original was.
        FileIO.FileSystem.RenameDirectory((gdbpath & targetfolder(index)).Replace("\", IO.Path.DirectorySeparatorChar), targetfolder(index) & "_tobedeleted")
        rebuilding = True
        System.IO.Directory.CreateDirectory(gdbpath & targetfolder(index))
        File.Copy(gdbpath & targetfolder(index) & "_tobedeleted\map.txt", gdbpath & targetfolder(index) & "\map.txt")
        lblprogress.Text = "Cleaning up " & targetfolder(index) & " folder"
        lblprogress.Refresh()
        For i = 0 To (lstmap(index).Items.Count - 1)
            ' Progress is (i+1)/count*100, so with 4 entries it steps 25, 50, 75, 100.
            ProgressBar1.Value = ((i + 1) / lstmap(index).Items.Count) * 100
            ProgressBar1.Refresh()
            player = CType(lstmap(index).Items.Item(i), item).name
            counter1 = CType(lstmap(index).Items.Item(i), item).id
            ' Entry names are paths relative to the folder, so MakeSureDirectoryPathExists is
            ' given each destination before the copy. Entries whose file is absent from the
            ' renamed folder are skipped rather than treated as errors.
            MakeSureDirectoryPathExists(gdbpath & targetfolder(index) & "\" & player)
            If File.Exists(gdbpath & targetfolder(index) & "_tobedeleted\" & player) Then File.Copy(gdbpath & targetfolder(index) & "_tobedeleted\" & player, gdbpath & targetfolder(index) & "\" & player, True)
        Next
        rebuilding = False
        lblprogress.Text = "Deleting temporary files"
        lblprogress.Refresh()
        ProgressBar1.Value = 100
        ProgressBar1.Refresh()
        System.IO.Directory.Delete((gdbpath & targetfolder(index) & "_tobedeleted\"), True)
        counter1 = countfiles(index)
        lblprogress.Text = "Clean up complete for " & targetfolder(index) & " Folder "
        ProgressBar1.Value = 0
        ' Example: 120 files before and 95 after reports 25 unused files deleted.
        MsgBox((counter - counter1) & " unused files deleted", MsgBoxStyle.Information, "Clean Up")
        Exit Sub

errorclean:
        ' Try to rename the moved folder back to its own name, after removing the part-built folder
        ' that holds that name. If that also fails, cleanup2 reports the files as lost (GoTo -1 ends
        ' the handling of the first error, so that the second one reaches cleanup2).
        On Error GoTo -1
        On Error GoTo cleanup2
        If rebuilding And System.IO.Directory.Exists(gdbpath & targetfolder(index)) Then System.IO.Directory.Delete(gdbpath & targetfolder(index), True)
        If System.IO.Directory.Exists(gdbpath & targetfolder(index) & "_tobedeleted\") Then FileIO.FileSystem.RenameDirectory((gdbpath & targetfolder(index) & "_tobedeleted").Replace("\", IO.Path.DirectorySeparatorChar), targetfolder(index))
        MsgBox("An error occurred with the " & targetfolder(index) & " folder" & vbCrLf & "Cleanup aborted", MsgBoxStyle.Critical, "An error occured")
        Exit Sub
cleanup2:
        MsgBox("An error occurred with the " & targetfolder(index) & " folder" & vbCrLf & "Original files lost" & vbCrLf & "Please use restore menu to restore your files", MsgBoxStyle.Critical, "An error occured")


    End Sub
    ''' <summary>
    ''' Drops map entries whose file is missing under the target folder. Surviving entries are
    ''' gathered in a scratch ListBox in their original order, then replace lstmap(index)'s items.
    ''' savec runs before the scan and again after the list is replaced.
    ''' </summary>
    Private Sub cleanupmap(ByVal index)

        If MsgBox("This option will erase all entries in " & targetfolder(index) & " map.txt with the file missing" & vbCrLf & vbCrLf & "Changes will be saved automatically when performing this operation" & vbCrLf & vbCrLf & "Continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Clean up " & targetfolder(index) & " map.txt") = MsgBoxResult.No Then Exit Sub
        Call savec()
        Dim counter1 As Long = 0
        Dim player As String
        Dim tablistbox As New ListBox
        Dim i As Long
        On Error GoTo erormsg
        lblprogress.Text = "Deleting all invalid entries in " & targetfolder(index) & " map.txt"
        lblprogress.Refresh()
        For i = 0 To (lstmap(index).Items.Count - 1)
            ProgressBar1.Value = ((i + 1) / lstmap(index).Items.Count) * 100
            ProgressBar1.Refresh()
            player = CType(lstmap(index).Items.Item(i), item).name


            ' Example: with 10 entries of which 3 point to missing files, 7 entries remain and 3
            ' are reported deleted.
            If File.Exists(gdbpath & targetfolder(index) & "\" & player) = False Then
                counter1 = counter1 + 1
            Else
                tablistbox.Items.Add(lstmap(index).Items.Item(i))

            End If
        Next
        lstmap(index).Items.Clear()
        lstmap(index).Items.AddRange(tablistbox.Items)

        ProgressBar1.Value = 100
        ProgressBar1.Refresh()
        lblprogress.Text = "Clean up complete for " & targetfolder(index) & " map.txt "
        ProgressBar1.Value = 0
        MsgBox(counter1 & " inavalid entries deleted", MsgBoxStyle.Information, "Clean Up")
        savec()
        Exit Sub
erormsg:
        MsgBox("An error occurred with the " & targetfolder(index) & " map.txt" & vbCrLf & """" & Err.Description & """" & vbCrLf & "Cleanup aborted", MsgBoxStyle.Critical, "An error occured")
    End Sub

End Class
