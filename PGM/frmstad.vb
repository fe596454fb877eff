''' <summary>
''' Lets the user pick a stadium from the keys of Form2.stadlist, showing its preview image and its
''' built, capacity and city values, and lets them edit, rename, delete or export each entry. On
''' load the list is filled and the name in target is preselected, and each selection change redraws
''' the details through viewstad. Typing in the detail boxes writes straight back into the shared
''' Form2.stadlist entry. Rename and delete also rewrite Form2.teamlist, whose values are stadium
''' names, and move or remove the matching folder under gdbpath &amp; "stadiums\". Confirming sets
''' stadname to the selected name with an OK result and disposes the form; stadname stays empty if
''' nothing was selected.
''' </summary>
Public Class frmstad
    ''' <summary>
    ''' List item for one stadium, built from a stadlist key and that stadium's folder path.
    ''' </summary>
    Public Class stad
        Public name As String
        Public path As String
        Public Sub New(ByVal nm As String, ByVal p As String)
            name = nm
            path = p
        End Sub
        ''' <summary>
        ''' The ListBox shows this text, and FindString and FindStringExact match against it, so
        ''' searches compare the stadium name only.
        ''' </summary>
        Public Overrides Function tostring() As String
            Return name
        End Function
    End Class
    Public target As String
    Private Sub cmdok()
        DialogResult = Windows.Forms.DialogResult.OK
        If lststad.SelectedIndex > -1 Then stadname = CType(lststad.SelectedItem, stad).name

        Dispose()
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Call cmdok()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Dispose()
    End Sub
    Public stadname As String
    ''' <summary>
    ''' Resets stadname, then rebuilds the list from the current stadlist keys. Each SelectedIndex
    ''' assignment raises SelectedIndexChanged, which runs viewstad.
    ''' </summary>
    Private Sub loadstad()
        stadname = ""
        lststad.Items.Clear()
        For Each stadstr As String In Form2.stadlist.GetKeyList
            lststad.Items.Add(New stad(stadstr, gdbpath & "stadiums\" & stadstr))
        Next
        If lststad.Items.Count > 0 Then
            ' If target is not found, FindStringExact returns -1, which clears the selection; the
            ' next step then falls back to the first item.
            If target <> "" Then lststad.SelectedIndex = lststad.FindStringExact(target)
        End If
        If lststad.SelectedIndex = -1 Then If lststad.Items.Count > 0 Then lststad.SelectedIndex = 0
    End Sub

    Private Sub frmstad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call loadstad()
    End Sub

    Private Sub lststad_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lststad.DoubleClick
        Call cmdok()
    End Sub
    ''' <summary>
    ''' Shows the preview image and details of the selected stadium. If neither preview file exists,
    ''' the previous image is left on screen.
    ''' </summary>
    Private Sub viewstad()
        If lststad.SelectedIndex = -1 Then Exit Sub
        Dim stadliststr As String = CType(lststad.SelectedItem, stad).name
        lbltitle.Text = stadliststr
        ' preview.png takes precedence over preview.bmp. Backslashes are swapped for the platform
        ' separator before loading.
        If IO.File.Exists(gdbpath & "stadiums\" & stadliststr & "\preview.png") = True Then
            PicStad.Load((gdbpath & "stadiums\" & stadliststr & "\preview.png").Replace("\", IO.Path.DirectorySeparatorChar))
        ElseIf IO.File.Exists(gdbpath & "stadiums\" & stadliststr & "\preview.bmp") = True Then
            PicStad.Load((gdbpath & "stadiums\" & stadliststr & "\preview.bmp").Replace("\", IO.Path.DirectorySeparatorChar))
        End If
        ' The text boxes are only overwritten when the name is still a key; otherwise they keep
        ' the last stadium's values.
        If Form2.stadlist.ContainsKey(stadliststr) Then
            Dim si As Form2.stadinfo = CType(Form2.stadlist.Item(stadliststr), Form2.stadinfo)
            txtstadbuilt.Text = si.built
            txtstadcap.Text = si.capacity
            txtstadcity.Text = si.city
        End If
    End Sub
    Private Sub lststad_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lststad.SelectedIndexChanged
        Call viewstad()
    End Sub
    ''' <summary>
    ''' Runs on every key release in the three detail boxes. It copies all three box values back
    ''' into the stadlist entry of the selected stadium.
    ''' </summary>
    Private Sub updatestadinfo()
        On Error Resume Next
        Dim si As Form2.stadinfo = CType(Form2.stadlist(CType(lststad.SelectedItem, stad).name), Form2.stadinfo)
        si.built = txtstadbuilt.Text
        si.capacity = txtstadcap.Text
        si.city = txtstadcity.Text
        ' The entry is stored back under its key so the edited copy replaces the one held in
        ' stadlist.
        Form2.stadlist(CType(lststad.SelectedItem, stad).name) = si
    End Sub
    Private Sub txtstadcap_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtstadcap.KeyUp
        updatestadinfo()
    End Sub

    Private Sub txtstadcity_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtstadcity.KeyUp
        updatestadinfo()
    End Sub

    Private Sub txtstadbuilt_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtstadbuilt.KeyUp
        updatestadinfo()
    End Sub

    ''' <summary>
    ''' Despite its name, this handles Click: it selects the whole search text so that typing
    ''' replaces it.
    ''' </summary>
    Private Sub txtsearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtsearch.Click
        sender.SelectionStart = 0
        sender.SelectionLength = Len(sender.Text)
    End Sub
    ''' <summary>
    ''' Order matters: the user confirms, savestad runs, teams are counted, then the stadium's key
    ''' and folder are removed, and finally savestad and viewteam run before the list reloads.
    ''' </summary>
    Private Sub deletestad(ByVal sname)
        If MsgBox("Are you sure you want to delete " & quotes & sname & quotes & "?" & vbCrLf & vbCrLf & _
         "Changes made to stadiums will be made before deleting this stadium", vbYesNo + vbInformation, "Confirm Deletion") = MsgBoxResult.No Then Exit Sub
        Form2.savestad()
        Dim backteamlist As SortedList = New SortedList
        Dim team As Integer = 0
        ' backteamlist keeps every team whose stadium is not sname. For example, with teams 1 and
        ' 2 on sname and team 3 elsewhere, team ends at 2 and only team 3 is copied.
        For Each teamid As Integer In Form2.teamlist.GetKeyList
            If Form2.teamlist(teamid) <> sname Then
                backteamlist.Add(teamid, Form2.teamlist(teamid))
            Else
                team += 1
            End If
        Next
        ' Teamlist is only rebuilt when some team used this stadium. Declining the second prompt
        ' leaves teamlist, stadlist and the folder unchanged.
        If team > 0 Then
            If MsgBox(team & " teams are associated with this stadium" & vbCrLf & _
                    "Proceed with deletion anyway?", vbYesNo + MsgBoxStyle.Critical + vbQuestion, "Confirm Deletion again") = MsgBoxResult.No Then Exit Sub
            Form2.teamlist.Clear()
            For Each teamid As Integer In backteamlist.GetKeyList
                Form2.teamlist.Add(teamid, backteamlist(teamid))
            Next
        End If
        Form2.stadlist.Remove(sname)
        ' The recursive delete removes the folder with all its files, including the preview and
        ' info.txt.
        IO.Directory.Delete(gdbpath & "stadiums\" & sname, True)
        Form2.savestad()
        Form2.viewteam()
        Form2.savestad()
        Call loadstad()
        lblstat.Text = "Stadium Deleted"
    End Sub
    ''' <summary>
    ''' An empty InputBox result, including Cancel, aborts before anything is saved or renamed.
    ''' </summary>
    Private Sub renamestad(ByVal sname)
        Dim t As String = InputBox("Enter new name", "Rename", sname)
        If t = "" Then Exit Sub
        Form2.savestad()
        Dim backteamlist As SortedList = New SortedList
        backteamlist.Clear()
        ' An existing folder with the new name stops the rename before the folder or either list
        ' is touched.
        If IO.Directory.Exists(gdbpath & "stadiums\" & t) Then
            MsgBox(t & " already exists", vbExclamation, "Duplicates")
            Exit Sub
        End If
        FileIO.FileSystem.RenameDirectory((gdbpath & "stadiums\" & sname).Replace("\", IO.Path.DirectorySeparatorChar), t)
        ' Teams pointing at the old name are copied with the new name; all other teams are copied
        ' as they are.
        For Each teamid As Integer In Form2.teamlist.GetKeyList
            If Form2.teamlist(teamid) = sname Then
                backteamlist.Add(teamid, t)
            Else
                backteamlist.Add(teamid, Form2.teamlist(teamid))
            End If
        Next
        ' Adds the entry under the new key before removing the old one, so the stadium's data
        ' moves to the new key.
        Form2.stadlist.Add(t, Form2.stadlist(sname))
        Form2.stadlist.Remove(sname)
        Form2.teamlist.Clear()
        For Each teamid As Integer In backteamlist.GetKeyList
            Form2.teamlist.Add(teamid, backteamlist(teamid))
        Next
        Form2.savestad()
        Form2.viewteam()
        Form2.savestad()
        Call loadstad()
        lststad.SelectedIndex = lststad.FindStringExact(t)
        If lststad.SelectedIndex = -1 Then If lststad.Items.Count > 0 Then lststad.SelectedIndex = 0
        lblstat.Text = "Stadium Renamed"
    End Sub
    Private FSO As New Scripting.FileSystemObject, fsostream As Scripting.TextStream


    Private Sub cmddelfolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmddelfolder.Click
        deletestad(CType(lststad.SelectedItem, stad).name)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Overwrites any existing info.txt in the selected stadium's folder, written as ASCII
        ' rather than Unicode.
        fsostream = FSO.CreateTextFile(gdbpath & "stadiums\" & CType(lststad.SelectedItem, stad).name & "\info.txt", True, False)
        Dim si As Form2.stadinfo = CType(Form2.stadlist(CType(lststad.SelectedItem, stad).name), Form2.stadinfo)
        ' The file has a header comment, a blank line, then one "key = value" line each for built,
        ' capacity and city.
        fsostream.Write("# Stadium information" & vbCrLf & vbCrLf & "Built = " & si.built & vbCrLf & "capacity = " & si.capacity & vbCrLf & "city = " & si.city & vbCrLf)
        fsostream.Close() : fsostream = Nothing
        lblstat.Text = "Info.txt Saved"
        Form2.viewteamstad()
    End Sub

    Private Sub cmdpic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdpic.Click
        Dim impath As String = ""
        With OpenFileDialog1
            .FileName = ""
            .Title = "Choose your preview.png"
            .Filter = "Supported Format(*.png)|*.png"
            .ShowDialog()
            If Len(.FileName) > 0 Then impath = .FileName
        End With
        If Len(impath) = 0 Then Exit Sub
        ' The extension matches in any case, as the dialog's filter does.
        If FileIO.FileSystem.GetFileInfo(impath).Extension.ToLower = ".png" Then
            IO.File.Copy(impath, gdbpath & "stadiums\" & CType(lststad.SelectedItem, stad).name & "\preview.png", True)
        End If
        Form2.viewteamstad()
        viewstad()
        lblstat.Text = "Preview.png Imported"
    End Sub

    Private Sub cmddel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmddel.Click
        renamestad(CType(lststad.SelectedItem, stad).name)
    End Sub

    Private Sub txtsearch_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtsearch.TextChanged
        ' FindString does a prefix match that ignores case, so typing "ol" selects the first name
        ' starting with "Ol". If there is no match, the current selection stays.
        If lststad.FindString(txtsearch.Text) > -1 Then lststad.SelectedIndex = lststad.FindString(txtsearch.Text)
    End Sub
End Class
