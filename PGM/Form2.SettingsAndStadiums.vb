' Manages the settings tab, the map summary and the team-to-stadium tab of the main form. Each
' setting is written straight into My.Settings and then copied back into its text box. Stadiums
' are assigned through the teamlist dictionary, which is keyed by team id, and the selectedstadium
' field that these methods share. Stadium metadata is kept in stadlist, keyed by the stadium
' folder name. importstad copies a stadium folder under gdbpath and registers it there. savestad
' rewrites stadiums\map.txt and balls\home_map.txt from teamlist and lsthomeball.
Imports System.IO
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each tab's Enter handler shows its active icon, and its Leave handler restores the matching
    ''' "-p" image.
    ''' </summary>
    Private Sub tabrecovery_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabrecovery.Leave
        tabrecovery.ImageKey = "recovery-p.gif"
    End Sub
    Private Sub Tabmap_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tabmap.Enter
        Tabmap.ImageKey = "map.gif"
        ' The counts are recomputed on every entry, so imports made since the last visit show up.
        ' They come from the three lstmap list boxes, the teamlist keys and the stadlist keys.
        lblnummap.Text = lstmap(0).Items.Count & " entries in Faces map.txt" & vbCrLf & lstmap(1).Items.Count & " entries in Hair map.txt" & vbCrLf & lstmap(2).Items.Count & " entries in Boots map.txt" & vbCrLf & vbCrLf & teamlist.GetKeyList.Count & " entries in stadium map.txt" & vbCrLf & stadlist.GetKeyList.Count & " stadium Folders"

    End Sub
    Private Sub Tabmap_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tabmap.Leave
        Tabmap.ImageKey = "map-p.gif"
    End Sub

    Private Sub Tabstad_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tabstad.Enter
        Tabstad.ImageKey = "stad.gif"
    End Sub

    Private Sub Tabstad_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tabstad.Leave
        Tabstad.ImageKey = "stad-p.gif"
    End Sub

    ''' <summary>
    ''' The untyped index picks the pack kind. Indexes 0 and 1 start the dialog in facesdir, 2
    ''' starts it in bootsdir, and the same index also picks the common.targetfolder text shown in
    ''' the description.
    ''' </summary>
    Private Sub loadpack(ByVal index)
        Dim dr As DialogResult
        Dim mappath As String = ""
        Dim path As String = ""
        With FolderBrowserDialog1
            If index = 0 Or index = 1 Then
                If My.Settings.facesdir <> "" Then .SelectedPath = My.Settings.facesdir
            End If
            If index = 2 Then
                If My.Settings.bootsdir <> "" Then .SelectedPath = My.Settings.bootsdir
            End If
            .ShowNewFolderButton = False
            .Description = "Choose your " & common.targetfolder(index) & " pack"
            dr = .ShowDialog()
            ' A nonzero length converts to True, so path stays empty when nothing was chosen.
            If Len(FolderBrowserDialog1.SelectedPath) Then
                path = FolderBrowserDialog1.SelectedPath
            End If
        End With
        ' Cancel exits before any search, even when a starting path was preset.
        If dr = DialogResult.Cancel Then
            Exit Sub
        End If
        If path = "" Then
            Exit Sub
        End If
        ' Only the top level of the chosen folder is searched. The first .txt file whose name
        ' lowercases to "map.txt" is used, so "MAP.TXT" also matches.
        For Each file As String In Directory.GetFiles(path, "*.txt")
            If FileIO.FileSystem.GetFileInfo(file).Name.ToLower = "map.txt" Then
                mappath = file
                Exit For
            End If
        Next
        If mappath = "" Then
            MsgBox("map.txt not found", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
        ' The import form's fields must be set before ShowDialog, because the form opens modally
        ' and loadpack resumes only after it closes.
        With importpack
            .index = index
            .packpath = path
            .mappath = mappath
            .ShowDialog()
        End With

    End Sub
    ''' <summary>
    ''' Only the index is handed over here; no pack folder or map path is set before the modal
    ''' dialog.
    ''' </summary>
    Private Sub loadpacknomap(ByVal index)
        With Importnomap
            .index = index
            .ShowDialog()
        End With
    End Sub

    ''' <summary>
    ''' This is called on entering the tab and after each change, so the boxes always show the
    ''' stored values. If the stored flag differs from the box, assigning Checked raises
    ''' CheckedChanged, which writes the same value back.
    ''' </summary>
    Private Sub loadsettings()
        txtpesdir.Text = My.Settings.pesdir
        txtof.Text = My.Settings.opdir
        txtfacesdir.Text = My.Settings.facesdir
        txtbootsdir.Text = My.Settings.bootsdir
        chkorganiseball.Checked = My.Settings.organiseball
    End Sub

    Private Sub Tabsettings_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tabsettings.Enter
        loadsettings()
        Tabsettings.ImageKey = "settings.gif"
    End Sub

    ''' <summary>
    ''' The full path of the chosen executable is stored in pesdir. The dialog starts from the path
    ''' held in the option-file box.
    ''' </summary>
    Private Sub cmdpesdir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdpesdir.Click
        Dim dr As DialogResult
        With OpenFileDialog1
            .InitialDirectory = txtof.Text
            .Title = "Select your PES6.exe"
            .Filter = ".exe(*.exe)|*.exe"
            ' FileName is cleared so that a cancelled dialog leaves it empty, and the Len check
            ' then keeps the previous setting.
            .FileName = ""
            dr = .ShowDialog
            If Len(.FileName) > 0 Then
                My.Settings.pesdir = .FileName
            End If
        End With
        If dr = DialogResult.Cancel Then
            Exit Sub
        End If
        ' The current tab index is passed to enabletabsave, and the text boxes are then refreshed
        ' from My.Settings.
        enabletabsave(tab.SelectedIndex)
        loadsettings()
    End Sub

    Private Sub cmdof_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdof.Click
        Dim dr As DialogResult
        With OpenFileDialog1
            .InitialDirectory = txtof.Text
            .Title = "Select your PES6 OPTION FILE"
            ' The option file has no extension, so a filter left by another dialog is cleared.
            .Filter = ""
            .FileName = ""
            dr = .ShowDialog
            If Len(.FileName) > 0 Then
                My.Settings.opdir = .FileName
            End If
        End With
        If dr = DialogResult.Cancel Then
            Exit Sub
        End If
        enabletabsave(tab.SelectedIndex)
        loadsettings()
    End Sub

    Private Sub cmdfaceset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdfaceset.Click
        Dim dr As DialogResult
        With FolderBrowserDialog1
            ' The current box value is the starting folder. Because SelectedPath keeps it after
            ' Cancel, the setting is never blanked.
            .SelectedPath = txtfacesdir.Text
            .Description = "Select your Faces/Hair Files game directory"
            dr = .ShowDialog()
            If Len(.SelectedPath) > 0 Then
                My.Settings.facesdir = .SelectedPath
            End If
        End With
        If dr = DialogResult.Cancel Then
            Exit Sub
        End If
        enabletabsave(tab.SelectedIndex)
        loadsettings()
    End Sub

    Private Sub cmdbootsset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdbootsset.Click
        Dim dr As DialogResult
        With FolderBrowserDialog1
            .SelectedPath = txtbootsdir.Text
            .Description = "Select your Boots Files game directory"
            dr = .ShowDialog()
            If Len(.SelectedPath) > 0 Then
                My.Settings.bootsdir = .SelectedPath
            End If
        End With
        If dr = DialogResult.Cancel Then
            Exit Sub
        End If
        enabletabsave(tab.SelectedIndex)
        loadsettings()
    End Sub

    ''' <summary>
    ''' The setting is written on every change, including changes that loadsettings makes when it
    ''' copies the stored value in.
    ''' </summary>
    Private Sub chkorganiseball_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkorganiseball.CheckedChanged
        My.Settings.organiseball = chkorganiseball.Checked
        enabletabsave(tab.SelectedIndex)
    End Sub

    Private Sub Tabsettings_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tabsettings.Leave
        Tabsettings.ImageKey = "settings-p.gif"
    End Sub

    ''' <summary>
    ''' Once e.Handled is True nothing below resets it, so every key is blocked while the hair box
    ''' shows "#None". Otherwise digits and backspace always pass.
    ''' </summary>
    Private Sub txthairt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txthairt.KeyPress
        If txthair.Text = "#None" Then
            e.Handled = True
        End If
        If Not Char.IsDigit(e.KeyChar) And Not Asc(e.KeyChar) = Asc(vbBack) Then
            ' The control's AccessibleName picks one extra character that may pass. For example,
            ' "Money" also allows "." so "12.5" can be typed, while any other name allows only
            ' digits and backspace.
            Select Case sender.AccessibleName
                Case "Money"
                    If Not Asc(e.KeyChar) = Asc(".") Then e.Handled = True
                Case "Negative"
                    If Not Asc(e.KeyChar) = Asc("-") Then e.Handled = True
                Case "NegativeDecimal"
                    If Not (Asc(e.KeyChar) = Asc(".") Or Asc(e.KeyChar) = Asc("-")) Then e.Handled = True
                Case Else
                    e.Handled = True
            End Select
        End If
    End Sub

    Private Sub lsthair_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The t field of the selected item is shown.
        MsgBox(CType(lsthair.SelectedItem, item).t)
    End Sub

    Private Sub txthairt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txthairt.TextChanged
        ' Every edit refreshes map entry 1, which matches the hair count in the map summary.
        updatemap(1)
    End Sub

    Private Sub txtsearchlst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtsearchlst.Click
        ' The whole text is selected on click, so the next typed search replaces it.
        sender.SelectionStart = 0
        sender.SelectionLength = Len(sender.Text)
    End Sub


    Private Sub txtsearchlst_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtsearchlst.TextChanged
        ' FindString matches the start of an item's text and ignores case. When nothing matches,
        ' the current selection is left as it was.
        If lstplayers.FindString(txtsearchlst.Text) > -1 Then
            lstplayers.SelectedIndex = lstplayers.FindString(txtsearchlst.Text)
        End If
    End Sub

    Private Sub lstfaces_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstfaces.SelectedIndexChanged
        MsgBox(OptionFile.GetTeamName(CType(lstfaces.SelectedItem, item).tid))
    End Sub

    Private Sub cmbcatteam_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbcatteam.SelectedIndexChanged
        ' The category index is mapped to an inclusive range of team ids. For example, index 3
        ' lists ids 57 to 63, which is seven teams, and any index outside 0 to 4 leaves the list
        ' unchanged.
        Select Case cmbcatteam.SelectedIndex
            Case 0
                fill_lstteams(0, 203)
            Case 1
                fill_lstteams(0, 56)
            Case 2
                fill_lstteams(64, 183)
            Case 3
                fill_lstteams(57, 63)
            Case 4
                fill_lstteams(184, 203)
        End Select
    End Sub

    ''' <summary>
    ''' Selecting item 0 raises lstteams.SelectedIndexChanged, so the first team's stadium and home
    ''' ball are loaded at once. An empty range leaves the list with no selection.
    ''' </summary>
    Private Sub fill_lstteams(ByVal s, ByVal e)

        lstteams.Items.Clear()
        For i As Long = s To e
            lstteams.Items.Add(New item(i, OptionFile.GetTeamName(i)))
        Next
        If lstteams.Items.Count > 0 Then
            lstteams.SelectedIndex = 0
        End If
    End Sub
    Sub viewteam()
        lblteamname.Text = lstteams.Text
        ' The fields are reset to "#None" first, so a team with no teamlist entry never shows the
        ' previous team's stadium.
        txtstadium.Text = "#None"
        selectedstadium = "#None"
        If teamlist.ContainsKey(CInt(CType(lstteams.SelectedItem, item).id)) Then
            selectedstadium = teamlist(CInt(CType(lstteams.SelectedItem, item).id))
            txtstadium.Text = teamlist(CInt(CType(lstteams.SelectedItem, item).id))
        End If
    End Sub
    Private Sub lstteams_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstteams.SelectedIndexChanged

        ' changeball is True only while cmbHomeBall is filled in here, and it is reset afterwards.
        changeball = True
        viewteam()
        cmbHomeBall.Text = "#None"
        ' The loop does not stop at a match, so the last lsthomeball entry with this team id wins.
        ' With no match the combo shows "#None".
        For i As Integer = 0 To lsthomeball.Items.Count - 1
            If CType(lsthomeball.Items(i), stad).id = CType(lstteams.SelectedItem, item).id Then
                cmbHomeBall.Text = CType(lsthomeball.Items(i), stad).fname
            End If
        Next

        changeball = False
    End Sub

    Private Sub txtsearchteam_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtsearchteam.Click
        sender.SelectionStart = 0
        sender.SelectionLength = Len(sender.Text)
    End Sub

    Private Sub txtsearchteam_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtsearchteam.TextChanged
        If lstteams.FindString(txtsearchteam.Text) > -1 Then
            lstteams.SelectedIndex = lstteams.FindString(txtsearchteam.Text)
        End If
    End Sub

    Private Sub cmdstadx_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdstadx.Click
        ' Clearing an empty assignment returns early, so the tab is not marked for saving.
        If txtstadium.Text = "#None" Then
            Exit Sub
        End If
        txtstadium.Text = "#None"
        selectedstadium = "#None"
        updateteamlist()
        enabletabsave(tab.SelectedIndex)
    End Sub
    ''' <summary>
    ''' The current selectedstadium is written for the selected team, and the key is added if
    ''' absent. "#None" is stored as a value rather than removing the key, and savestad skips such
    ''' entries.
    ''' </summary>
    Private Sub updateteamlist()
        If teamlist.ContainsKey(CInt(CType(lstteams.SelectedItem, item).id)) Then
            teamlist(CInt(CType(lstteams.SelectedItem, item).id)) = selectedstadium
        Else
            teamlist.Add(CInt(CType(lstteams.SelectedItem, item).id), selectedstadium)
        End If
        enabletabsave(tab.SelectedIndex)
    End Sub

    ''' <summary>
    ''' The source folder must contain all seven weather and adboard subfolders. It is then copied
    ''' under gdbpath as stadiums\&lt;name&gt;, its info.txt is read into stadlist, and the result
    ''' is assigned to the selected team.
    ''' </summary>
    Private Sub importstad(ByVal dir)
        Dim built, capacity, city As String
        Dim dirlist(6) As String
        Dim dirfound(6) As Boolean

        dirlist(0) = "1_day_fine"
        dirlist(1) = "2_day_rain"
        dirlist(2) = "3_day_snow"
        dirlist(3) = "4_night_fine"
        dirlist(4) = "5_night_rain"
        dirlist(5) = "6_night_snow"
        dirlist(6) = "adboards_tex"

        For Each dir2 In Directory.GetDirectories(dir)
            For i As Long = 0 To 6
                ' The subfolder's own name is compared. All seven folders must exist, and extra
                ' folders are ignored.
                If IO.Path.GetFileName(dir2) = dirlist(i) Then
                    dirfound(i) = True
                End If
            Next
        Next
        ' A newline-separated list of the missing folder names is built for the error message.
        Dim miss As String = ""
        For i As Long = 0 To 6
            If dirfound(i) = False Then
                miss &= dirlist(i) & vbCrLf
            End If
        Next
        If Len(Trim(miss)) > 0 Then
            MsgBox("Required Folder(s) missing" & vbCrLf & vbCrLf & miss & vbCrLf & vbCrLf & "Import failed", MsgBoxStyle.Critical, "Import Failed")
            Exit Sub
        End If
        ' The default name is the source folder's own name. A cancelled InputBox returns an empty
        ' string, which ends the import.
        Dim name = InputBox("Enter name you want for this Stadium", "Name of Stadium", FileIO.FileSystem.GetDirectoryInfo(dir).Name)
        If name = "" Then Exit Sub
        ' gdbpath is joined without a separator, so it must already end with one.
        Dim newdir1 = gdbpath & "stadiums"
        Dim newdir2 = newdir1 & "\" & name
        If MsgBox("Stadium will be saved as " & vbCrLf & quotes & newdir2 & quotes, MsgBoxStyle.Information + MsgBoxStyle.OkCancel, "Import information") = MsgBoxResult.Cancel Then
            Exit Sub
        End If
        If IO.Directory.Exists(newdir2) Then
            If MsgBox(quotes & newdir2 & quotes & vbCrLf & "already exists" & vbCrLf & vbCrLf & "Overwrite it?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "Overwrite") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        ' With overwrite True, an existing target folder is merged: files with the same name are
        ' replaced and other files stay.
        FileIO.FileSystem.CopyDirectory(dir, newdir2, True)
        ' These defaults are kept when info.txt is missing or lacks a key.
        built = "0"
        capacity = "0"
        city = "None"
        If IO.File.Exists(dir & "\info.txt") = True Then
            fsostream = fso.OpenTextFile(dir & "\info.txt", Scripting.IOMode.ForReading)
            Dim line As String
            Do While (fsostream.AtEndOfStream <> True)
                line = fsostream.ReadLine

                ' Matching is by lowercase prefix, and a later matching line overwrites an earlier
                ' one. For example "Capacity = 45000" gives capacity = "45000". A line without "="
                ' is skipped.
                If line.ToLower.StartsWith("built") And InStr(line, "=") > 0 Then
                    ' Index 1 of the split is the text between the first and second "=". For
                    ' example, "city = a=b" gives "a".
                    built = Trim(Split(line, "=")(1))
                End If

                If line.ToLower.StartsWith("capacity") And InStr(line, "=") > 0 Then
                    capacity = Trim(Split(line, "=")(1))
                End If

                If line.ToLower.StartsWith("city") And InStr(line, "=") > 0 Then
                    city = Trim(Split(line, "=")(1))
                End If
            Loop
            fsostream.Close()
            fsostream = Nothing
        End If

        'update list
        If stadlist.ContainsKey(Replace(newdir2, gdbpath & "stadiums\", "")) Then
            stadlist(Replace(newdir2, gdbpath & "stadiums\", "")) = New stadinfo(built, capacity, city)
        Else
            stadlist.Add(Replace(newdir2, gdbpath & "stadiums\", ""), New stadinfo(built, capacity, city))
        End If
        selectedstadium = Replace(newdir2, gdbpath & "stadiums\", "")
        txtstadium.Text = Replace(newdir2, gdbpath & "stadiums\", "")
        ' The imported stadium is assigned to the team currently selected in lstteams.
        updateteamlist()

        MsgBox(quotes & newdir2 & quotes & " Imported", MsgBoxStyle.Information, "Import successful")
    End Sub
    Private Sub cmdchangestad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdchangestad.Click
        Dim dr As DialogResult
        Dim path As String = ""
        Dim selectedstad As String
        With FolderBrowserDialog1
            .Description = "Select Stadium Folder"
            ' Browsing starts inside the stadiums folder, so an existing stadium can simply be
            ' picked.
            .SelectedPath = gdbpath & "stadiums\"
            .ShowNewFolderButton = False
            dr = .ShowDialog()
            If Len(.SelectedPath) > 0 Then
                path = .SelectedPath
            End If
        End With
        If dr = DialogResult.Cancel Then
            Exit Sub
        End If
        ' The stadiums root itself is not a stadium, so picking it, or a path that no longer
        ' exists, does nothing.
        If path = gdbpath & "stadiums\" Or path = gdbpath & "stadiums" Or Not Directory.Exists(path) Then
            Exit Sub
        End If
        ' A folder is accepted directly only when it sits under gdbpath & "stadiums\" and its
        ' immediate parent is named stadiums. For example, "stadiums\A\B" has the parent "A" and
        ' leads to the import prompt, as does any folder outside gdbpath. StartsWith here is
        ' case-sensitive.
        If Not path.StartsWith(gdbpath & "stadiums\") Or FileIO.FileSystem.GetDirectoryInfo(path).Parent.ToString.ToLower <> "stadiums" Then
            If MsgBox("Folder not found in " & quotes & "GDB\Stadiums\" & quotes & vbCrLf & vbCrLf & "Import it?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "Import stadium?") = MsgBoxResult.No Then Exit Sub
            importstad(path)

        Else
            ' The key is the path with the stadiums prefix removed, which matches the stadlist and
            ' teamlist naming.
            selectedstad = Replace(path, gdbpath & "stadiums\", "")
            selectedstadium = selectedstad
            txtstadium.Text = selectedstad
            updateteamlist()
        End If
    End Sub
    ''' <summary>
    ''' The info fields and placeholder image are reset first. The info frame is re-enabled only
    ''' after the stadium folder is found, and preview.png is preferred over preview.bmp.
    ''' </summary>
    Sub viewteamstad()
        txtstadbuilt.Text = ""
        txtstadcap.Text = ""
        txtstadcity.Text = ""
        frmstadinfo.Enabled = False
        ' Backslashes are mapped to the platform's separator character before loading.
        PicStad.Load((My.Application.Info.DirectoryPath & "\bin\no_stad.gif").Replace("\", IO.Path.DirectorySeparatorChar))
        If txtstadium.Text = "#None" Then
            Exit Sub
        End If
        ' A name kept in teamlist whose folder is gone shows an error and leaves the info frame
        ' disabled.
        If Not Directory.Exists(gdbpath & "stadiums\" & selectedstadium) Then
            MsgBox("Error loading stadium files")
            Exit Sub
        End If
        If stadlist.ContainsKey(selectedstadium) Then
            Dim x As stadinfo = stadlist(selectedstadium)

            txtstadbuilt.Text = x.built
            txtstadcap.Text = x.capacity
            txtstadcity.Text = x.city
        End If
        If File.Exists(gdbpath & "stadiums\" & selectedstadium & "\preview.png") Then
            PicStad.Load((gdbpath & "stadiums\" & selectedstadium & "\preview.png").Replace("\", IO.Path.DirectorySeparatorChar))
        Else
            If System.IO.File.Exists(gdbpath & "stadiums\" & selectedstadium & "\preview.bmp") Then
                PicStad.Load((gdbpath & "stadiums\" & selectedstadium & "\preview.bmp").Replace("\", IO.Path.DirectorySeparatorChar))
            End If
        End If
        frmstadinfo.Enabled = True
    End Sub

    Private Sub txtstadium_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        viewteamstad()
    End Sub

    ''' <summary>
    ''' Both map files are rebuilt completely, teamlist into stadiums\map.txt and lsthomeball into
    ''' balls\home_map.txt. Any error jumps to er, which reports it and closes the open stream.
    ''' </summary>
    Sub savestad()

        Dim rc As Long 'details record count
        Dim c As Long

        On Error GoTo er
        rc = teamlist.GetKeyList.Count
        c = 0
        Dim i As Integer

        ' Overwrite is True and the unicode flag is False, so any existing map.txt is replaced
        ' with an ASCII file.
        fsostream = fso.CreateTextFile(gdbpath & "stadiums\map.txt", True, False)
        fsostream.WriteLine("# File Generated by Player GDB Manager by Galrito")
        fsostream.WriteLine("# Last updated on " & Now() & vbCrLf)
        For Each i In teamlist.GetKeyList
            c += 1
            ' When teamlist is empty the loop body never runs, so the division by rc = 0 is never
            ' reached. With 50 teams, the 10th gives 10 / 50 * 100 = 20.
            ProgressBar1.Value = c / rc * 100
            If teamlist(i) <> "#None" Then
                ' Each line has the form id,"folder", then a tab and #team name. For example, team
                ' 12 with stadium Arena gives 12,"Arena"<tab>#<team name>.
                fsostream.WriteLine(i & ",""" & teamlist(i) & """" & vbTab & "#" & OptionFile.GetTeamName(i))
            End If
        Next i
        fsostream.Close()

        'home ball mapping
        fsostream = Nothing
        ' Every lsthomeball entry is written as id,"file", then a tab and #team name. Unlike the
        ' stadium map, nothing is filtered out.
        fsostream = fso.CreateTextFile(gdbpath & "balls\home_map.txt", True, False)
        fsostream.WriteLine("# File Generated by Player GDB Manager by Galrito")
        fsostream.WriteLine("# Last updated on " & Now() & vbCrLf)
        For Each ball As stad In lsthomeball.Items
            fsostream.WriteLine(ball.id & ",""" & ball.fname & """" & vbTab & "#" & OptionFile.GetTeamName(ball.id))
        Next
        fsostream.Close()
        fsostream = Nothing
        ProgressBar1.Value = 0
        Exit Sub
' The stream is closed on failure so the file is not left open for the next save.
er:     MsgBox("Stadiums\map.txt could not be saved" & vbCrLf & Err.Description & vbCrLf & "Save aborted", MsgBoxStyle.Critical, "Save aborted")
        If fsostream IsNot Nothing Then fsostream.Close() : fsostream = Nothing


    End Sub

End Class
