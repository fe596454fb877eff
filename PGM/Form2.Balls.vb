' Loads, edits and saves the ball list and the per-team home ball map of a game database folder
' rooted at gdbpath. readballmap turns balls\map.txt into ball entries in lstball. viewball copies
' the selected entry into the name, model and texture fields, and updateball writes edits back.
' saveballs rewrites map.txt, either flat with letter headers or grouped by texture folder through
' the dtree TreeView (fill_dtree, then maptree, then savetree). The changeball flag is shared:
' while it is set, field events don't write back and home ball changes are ignored. The file also
' has stadium handlers, a close prompt and the item and stad list classes.
Imports System.IO
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Private Sub lstboots_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstboots.SelectedIndexChanged
        ' The cast needs lstboots to hold item objects.
        MsgBox(CType(lstboots.SelectedItem, item).t)
    End Sub

    Private Sub txtstadium_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtstadium.TextChanged
        viewteamstad()
    End Sub
    ''' <summary>
    ''' Each hair entry is rebuilt with the same id, name and tid but with t set to -1. The work is
    ''' saved before the change and again after it.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' This throwaway ListBox only collects the rebuilt entries, so that lsthair can be cleared
        ' and refilled with one AddRange.
        Dim temp As New ListBox
        If MsgBox("This will make all your hair opaque" & vbCrLf & "Save will automatically be made before performing this operation", MsgBoxStyle.Information + MsgBoxStyle.OkCancel, "Opaque Hair") = MsgBoxResult.Cancel Then Exit Sub
        savec()
        For i As Long = 0 To lsthair.Items.Count - 1
            With CType(lsthair.Items.Item(i), item)
                temp.Items.Add(New item(.id, .name, .tid, -1))
            End With
        Next
        lsthair.Items.Clear()
        lsthair.Items.AddRange(temp.Items)
        savec()
        viewplayer()
    End Sub
    ''' <summary>
    ''' Stores selectedstadium in teamlist at the selected team's id. A team must be selected, or
    ''' the cast yields Nothing and reading .id fails.
    ''' </summary>
    Private Sub updatestad()
        teamlist(CInt(CType(lstteams.SelectedItem, item).id)) = selectedstadium
    End Sub

    Private Sub cmdmanagestad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdmanagestad.Click
        With frmstad
            .target = selectedstadium
            .ShowDialog()
            ' An empty stadname after the dialog means no stadium was chosen, so nothing is
            ' changed or marked for saving.
            If Len(.stadname) > 0 Then
                viewplayer()
                selectedstadium = .stadname
                ' Setting the text raises TextChanged, which calls viewteamstad before updatestad
                ' records the new name.
                txtstadium.Text = .stadname
                updatestad()
                enabletabsave(tab.SelectedIndex)
            End If
        End With
    End Sub

    Private Sub cmdimportstad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdimportstad.Click
        Dim ret As DialogResult
        Dim path As String = ""
        With FolderBrowserDialog1
            .Description = "Select Stadium Folder"
            .SelectedPath = gdbpath & "stadiums\"
            .ShowNewFolderButton = False
            ret = .ShowDialog()
            ' The folder dialog's path is kept only if it is non-empty. Cancel is checked
            ' separately below.
            If Len(.SelectedPath) > 0 Then
                path = .SelectedPath
            End If
        End With
        ' Only Cancel stops the import. Any other dialog result goes on with the chosen path.
        If ret = Windows.Forms.DialogResult.Cancel Then Exit Sub
        importstad(path)
        updatestad()
        enabletabsave(tab.SelectedIndex)
    End Sub
    ''' <summary>
    ''' Fills lsthomeball with stad(team id, ball name) pairs from home_map.txt, and fills
    ''' cmbHomeBall with the ball names from map.txt. If home_map.txt is missing, the method returns
    ''' before either list is cleared, so both keep their earlier contents.
    ''' </summary>
    Private Sub readHomeballmap()
        If Not File.Exists(gdbpath & "balls\home_map.txt") Then Exit Sub
        Dim rb As Scripting.TextStream = fso.OpenTextFile(gdbpath & "balls\home_map.txt", , False)
        Dim line As String
        lsthomeball.Items.Clear()

        While Not rb.AtEndOfStream
            line = rb.ReadLine
            ' A line is used only if it contains a comma and doesn't start with "#", so comment,
            ' header and blank lines are skipped.
            If InStr(line, ",") And Not line.StartsWith("#") Then
                lsthomeball.Items.Add(New stad(getidmap(line), getnamemap(line)))
            End If
        End While
        rb.Close()
        rb = Nothing

        rb = fso.OpenTextFile(gdbpath & "balls\map.txt", , False)
        cmbHomeBall.Items.Clear()
        ' The "#None" entry comes first. cmbHomeBall_SelectedIndexChanged treats that text as
        ' "remove this team's home ball".
        cmbHomeBall.Items.Add(New stad(-1, "#None"))
        While Not rb.AtEndOfStream
            line = rb.ReadLine
            If InStr(line, ",") And Not line.StartsWith("#") Then
                cmbHomeBall.Items.Add(getballnamemap(line))
            End If
        End While
        rb.Close()
        rb = Nothing
    End Sub


    Private Sub Form2_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' While ToolStripMenuItem2 is enabled, the form asks before closing. Choosing Cancel sets
        ' e.Cancel and keeps the form open.
        If ToolStripMenuItem2.Enabled Then
            If MsgBox("Unsaved Changes will be lost", MsgBoxStyle.Critical + MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "Exit?") = MsgBoxResult.Cancel Then e.Cancel = True
        End If
    End Sub

End Class
Partial Public Class Form2
    ''' <summary>
    ''' Reads map.txt twice. The first pass only counts lines, so the second pass can move
    ''' ProgressBar1 in proportion, up to 80.
    ''' </summary>
    Private Sub readballmap()
        Dim cu As Long = 0, ttl As Long = 0
        SplashScreen.lblstatus.Text = "Loading Balls Entries"
        SplashScreen.lblstatus.Refresh()

        Dim rb As Scripting.TextStream = fso.OpenTextFile(gdbpath & "balls\map.txt", , False)
        While Not rb.AtEndOfStream
            rb.SkipLine()
            ttl += 1
        End While
        rb.Close()
        rb = Nothing
        rb = fso.OpenTextFile(gdbpath & "balls\map.txt", , False)
        lstball.Items.Clear()
        Dim line As String
        While Not rb.AtEndOfStream
            cu += 1
            SplashScreen.ProgressBar1.Value = (cu / ttl) * 80
            line = rb.ReadLine
            If InStr(line, ",") And Not line.StartsWith("#") Then
                ' The name, model and texture are each parsed from the same line by their own map
                ' helper.
                lstball.Items.Add(New ball(getballnamemap(line), getballmodelmap(line), getballtexturemap(line)))
            End If
        End While
        rb.Close()
        rb = Nothing
        SplashScreen.ProgressBar1.Value = 100
        SplashScreen.ProgressBar2.Value = 90
        ' The first ball is selected and shown only when at least one entry was read.
        If lstball.Items.Count > 0 Then
            lstball.SelectedIndex = 0
            viewball()
        End If
    End Sub
    ''' <summary>
    ''' The model and texture combos are filled first, because viewball looks up the ball's texture
    ''' in cmbbtext.
    ''' </summary>
    Private Sub loadballs()
        fill_cmbmdl()
        fill_cmbbtext()
        readballmap()

    End Sub
    Private Sub lstball_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstball.SelectedIndexChanged
        viewball()
    End Sub
    Private Sub fill_cmbmdl()
        cmbbmdl.Items.Clear()
        ' Only .bin files directly inside balls\mdl are listed. Each entry's name is relative to
        ' mdl\ and its path is the full file path.
        For Each fil As String In Directory.GetFiles(gdbpath & "balls\mdl", "*.bin")
            cmbbmdl.Items.Add(New namepath(relpath(fil, gdbpath & "balls\mdl\"), fil))
        Next
    End Sub
    Private Sub fill_cmbbtext()
        cmbbtext.Items.Clear()
        fill_textfiles(gdbpath & "balls\")
    End Sub
    ''' <summary>
    ''' Walks the folders depth-first. Subfolders are handled before the current folder's own files,
    ''' so deeper textures enter cmbbtext ahead of their parent's.
    ''' </summary>
    Private Sub fill_textfiles(ByVal dir)
        For Each sd As String In Directory.GetDirectories(dir)
            fill_textfiles(sd)
        Next
        ' Folders whose path relative to balls\ begins with "mdl" hold models, so their files are
        ' never offered as textures.
        If Not relpath(dir, gdbpath & "balls\").StartsWith("mdl") Then
            For Each fil As String In Directory.GetFiles(dir)
                If fso.GetExtensionName(fil) = "bmp" Or fso.GetExtensionName(fil) = "png" Then
                    cmbbtext.Items.Add(New namepath(relpath(fil, gdbpath & "balls\"), fil))
                End If
            Next
        End If
    End Sub
    Public Sub viewball()
        If lstball.SelectedIndex = -1 Then Exit Sub
        ' changeball is set so that the change events raised by filling the fields don't call
        ' updateball and write the half-filled state back.
        changeball = True
        txtbname.Text = CType(lstball.SelectedItem, ball).name
        cmbbmdl.Text = CType(lstball.SelectedItem, ball).model
        ' If the stored texture has no exact match in cmbbtext, the index becomes -1, and
        ' updateball then does nothing until a texture is picked.
        cmbbtext.SelectedIndex = cmbbtext.FindStringExact(CType(lstball.SelectedItem, ball).texture)
        changeball = False
    End Sub
    Private Sub updateball()
        ' Nothing is written back while viewball is filling the fields or while no ball or no
        ' texture is selected.
        If cmbbtext.SelectedIndex = -1 Or lstball.SelectedIndex = -1 Or changeball Then Exit Sub
        ' The entry is replaced with a new ball so that the list shows the new name. It is selected
        ' again, since a sorted list may move it (Mono does).
        Dim b As New ball(txtbname.Text, CType(cmbbmdl.SelectedItem, namepath).name, CType(cmbbtext.SelectedItem, namepath).name)
        lstball.Items(lstball.SelectedIndex) = b
        lstball.SelectedItem = b
        enabletabsave(5)
    End Sub

    Private Sub cmdsaveball_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        updateball()
    End Sub

    ''' <summary>
    ''' Opens the texture manager. A file returned in sfile is selected in cmbbtext, which through
    ''' SelectedIndexChanged also updates the current ball.
    ''' </summary>
    Private Sub cmdtextmanager_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdtextmanager.Click
        Dim ret As DialogResult
        With frmball
            ret = .ShowDialog()
            If Len(.sfile) > 0 Then
                cmbbtext.SelectedIndex = cmbbtext.FindStringExact(.sfile)
            End If
        End With
        ' A Cancel result skips marking the tab for saving, but any selection made above remains.
        If ret = Windows.Forms.DialogResult.Cancel Then Exit Sub
        enabletabsave(5)
    End Sub

    Private Sub cmbbmdl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbbmdl.SelectedIndexChanged
        updateball()
    End Sub

    Private Sub cmbbtext_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbbtext.SelectedIndexChanged
        ' Errors from updateball or from loading the image are ignored, so a missing or unreadable
        ' texture leaves the preview as it was.
        On Error Resume Next
        updateball()
        ' Backslashes are replaced with the platform's separator, so the stored relative layout
        ' also loads where "/" is the separator.
        PictureBox2.Load(CType(cmbbtext.SelectedItem, namepath).path.Replace("\", IO.Path.DirectorySeparatorChar))
    End Sub

    Private Sub cmdaddnewball_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdaddnewball.Click
        Dim ctr As Integer = 1
        Dim str As String = "New Ball"
        ' Picks the first free name. For example, if "New Ball" and "New Ball 1" exist, the loop
        ' ends with "New Ball 2".
        Do While lstball.FindStringExact(str) > -1
            str = "New Ball " & ctr
            ctr += 1
        Loop
        ' The first model and texture entries are used as defaults, so both combos must be
        ' non-empty.
        lstball.Items.Add(New ball(str, cmbbmdl.Items.Item(0).ToString, cmbbtext.Items.Item(0).ToString))
        ' The new ball is found by name, since the list may be sorted and not append it at the
        ' end.
        lstball.SelectedIndex = lstball.FindStringExact(str)
        enabletabsave(5)
        lblnumballs.Text = lstball.Items.Count & " balls"
    End Sub

    Private Sub cmddelball_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmddelball.Click
        If lstball.SelectedIndex = -1 Then Exit Sub
        If MsgBox("Are you sure you want to delete " & lstball.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, "Confirm") = MsgBoxResult.No Then Exit Sub
        ' The index is taken before the selection moves. Deleting index 0 of three entries first
        ' selects index 1, which becomes index 0 after RemoveAt.
        Dim nodeind = lstball.SelectedIndex
        Select Case nodeind
            Case -1
                Exit Sub
            Case Else
                If lstball.SelectedIndex - 1 >= 0 Then
                    lstball.SelectedIndex -= 1
                ElseIf lstball.SelectedIndex + 1 < lstball.Items.Count Then
                    lstball.SelectedIndex += 1
                Else
                    lstball.SelectedIndex = -1
                End If
        End Select
        Dim nextball As Object = lstball.SelectedItem
        lstball.Items.RemoveAt(nodeind)
        ' The neighbour stays selected (Mono moves the selection on RemoveAt), and the fields show it.
        lstball.SelectedItem = nextball
        viewball()
        enabletabsave(5)
        lblnumballs.Text = lstball.Items.Count & " balls"
    End Sub

    Private Sub cmdaddmodel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdaddmodel.Click
        Dim ret As DialogResult
        Dim filepath As String
        With OpenFileDialog1
            .Title = "Choose your .bin file"
            .Filter = "All supported Files (*.bin)|*.bin"
            .FileName = ""
            ret = .ShowDialog()
            filepath = .FileName
        End With
        If ret = Windows.Forms.DialogResult.Cancel Then Exit Sub
        If Len(filepath) = 0 Then Exit Sub
        ' From here on, any failure, such as an unreadable source file or a failed copy, shows
        ' "Import failed" with the error text.
        On Error GoTo errhandle
        Dim filename As String
        filename = FileIO.FileSystem.GetFileInfo(filepath).Name
        If File.Exists(gdbpath & "balls\mdl\" & filename) Then
            If MsgBox(gdbpath & "balls\mdl\" & filename & " already exists" & vbCrLf & "Overwrite It?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Overwrite") = MsgBoxResult.No Then Exit Sub
        End If
        File.Copy(filepath, gdbpath & "balls\mdl\" & filename, True)
        ' The combo is refilled so the copied file appears. Selecting it fires
        ' cmbbmdl_SelectedIndexChanged, which assigns the model to the current ball.
        fill_cmbmdl()
        If cmbbmdl.Items.Count > 0 Then cmbbmdl.SelectedIndex = cmbbmdl.FindStringExact(filename)
        enabletabsave(5)
        Exit Sub
errhandle:
        MsgBox("Import failed" & vbCrLf & Err.Description, MsgBoxStyle.Critical)
    End Sub

    Sub saveballs()
        PictureBox2.Focus()
        lblprogress.Text = "Saving Ball(s)..."
        lblprogress.Refresh()
        Dim ctr As Integer = 0
        Dim currchar As Char
        If My.Settings.organiseball Then
            ' Organised save: the folder tree under balls (without mdl) is rebuilt, each ball's
            ' line is placed under its texture's folder node, and the tree is then written out.
            dtree.Nodes.Clear()
            Dim bpath As String = gdbpath & "balls"
            fill_dtree(bpath, dtree.Nodes.Add(bpath, bpath.Replace(gdbpath, "")))
            For Each bl As ball In lstball.Items
                ctr += 1
                ProgressBar1.Value = (ctr / lstball.Items.Count) * 100
                maptree(dtree.Nodes.Item(gdbpath & "balls"), bl)
            Next
            ' CreateTextFile with True overwrites any existing map.txt.
            fsostream = fso.CreateTextFile(gdbpath & "balls\map.txt", True)
            fsostream.WriteLine("# File Generated by Player GDB Manager by Galrito")
            fsostream.WriteLine("# Last updated on " & Now() & vbCrLf)
            savetree(dtree.Nodes.Item(gdbpath & "balls"), fsostream)
        Else
            fsostream = fso.CreateTextFile(gdbpath & "balls\map.txt", True)
            fsostream.WriteLine("# File Generated by Player GDB Manager by Galrito")
            fsostream.WriteLine("# Last updated on " & Now() & vbCrLf)
            For Each bl As ball In lstball.Items
                ' A "# X" header is written each time the first character changes. Letters are
                ' grouped only as far as the list order keeps them together. A ball with no name
                ' gets no header.
                If bl.name <> "" AndAlso currchar <> bl.name(0) Then
                    currchar = bl.name(0)
                    fsostream.WriteLine(vbCrLf & "# " & currchar)
                End If
                ctr += 1
                ProgressBar1.Value = (ctr / lstball.Items.Count) * 100
                ' Each line has the form "name","model","texture", with every field in double
                ' quotes.
                fsostream.WriteLine("""" & bl.name & """,""" & bl.model & """,""" & bl.texture & """")
            Next
        End If
        fsostream.Close()
        fsostream = Nothing
        ProgressBar1.Value = 0
        lblprogress.Text = "Ball(s) Saved"
    End Sub

    Private Sub tabball_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabballs.Enter
        lblnumballs.Text = lstball.Items.Count & " balls"
        tabballs.ImageKey = "balls.gif"

    End Sub
    Private Sub tabball_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabballs.Leave
        tabballs.ImageKey = "balls-p.gif"
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        ' FindString matches by prefix. When nothing matches it returns -1, which clears the
        ' selection.
        lstball.SelectedIndex = lstball.FindString(sender.text)
    End Sub
    ''' <summary>
    ''' Adds one node for each folder below dir, except one whose relative path is exactly "mdl".
    ''' For balls\a\b, the key is "a\b" and the text is "a\b\", the form that maptree compares
    ''' against.
    ''' </summary>
    Private Sub fill_dtree(ByVal dir, ByVal parent)
        For Each sd As String In Directory.GetDirectories(dir)
            If relpath(sd, gdbpath & "balls\") <> "mdl" Then
                Dim tnode As TreeNode = parent.Nodes.Add(relpath(sd, gdbpath & "balls\"), relpath(sd, gdbpath & "balls\") & "\")
                fill_dtree(sd, tnode)
            End If
        Next
    End Sub
    Private Sub fill_files(ByVal sd As String, ByVal p As TreeNode)
        ' Adds one node for each .bmp file in sd, keyed by its path relative to balls\ and showing
        ' the file name.
        For Each fil As String In Directory.GetFiles(sd, "*.bmp")
            p.Nodes.Add(fil.Replace(gdbpath & "balls\", ""), FileIO.FileSystem.GetFileInfo(fil).Name)
        Next
    End Sub
    Private Sub dtree_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles dtree.AfterSelect

    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Places every ball into the current dtree and writes the tree to balls\test.txt, not to
        ' map.txt.
        For Each bl As ball In lstball.Items
            maptree(dtree.Nodes.Item(gdbpath & "balls"), bl)
        Next

        fsostream = fso.CreateTextFile(gdbpath & "balls\test.txt", True)
        fsostream.WriteLine("# File Generated by Player GDB Manager by Galrito")
        fsostream.WriteLine("# Last updated on " & Now & vbCrLf)
        savetree(dtree.Nodes.Item(gdbpath & "balls"), fsostream)
    End Sub
    ''' <summary>
    ''' Searches the whole tree recursively and adds the ball's map line as a child of each node
    ''' whose text matches the ball's texture folder.
    ''' </summary>
    Private Sub maptree(ByVal p As TreeNode, ByVal b As ball)
        ' This is the texture's folder relative to balls\ with a trailing "\". For example,
        ' texture "a\b.png" gives "a\", which is compared without case against the folder node
        ' text.
        ' A texture with no folder lies in balls\ itself, so its line goes under the root node.
        Dim path As String = relpath(FileIO.FileSystem.GetFileInfo(gdbpath & "balls\" & b.texture.ToLower).DirectoryName, gdbpath & "balls\") & "\"
        If p.Text.ToLower = path.ToLower Or (p.Level = 0 And b.texture.IndexOf("\") = -1) Then
            ' Image index 1 marks a node as a ball line. savetree writes only leaves that carry
            ' this mark.
            p.Nodes.Add("", """" & b.name & """,""" & b.model & """,""" & b.texture & """", 1)
        End If
        For Each n As TreeNode In p.Nodes
            maptree(n, b)
        Next
    End Sub
    ''' <summary>
    ''' Writes the tree depth-first. Each node with children gets a header before its contents:
    ''' "###_&lt;tab&gt;name&lt;tab&gt;_###" for direct children of the root, and "# name" deeper
    ''' down, with "\" turned into spaces, so "a\b\" becomes "# a b ". Folder nodes with no balls
    ''' have no children and no mark, so they write nothing.
    ''' </summary>
    Private Sub savetree(ByVal p As TreeNode, ByVal fstream As Scripting.TextStream)
        If p.Nodes.Count > 0 Then
            For Each n As TreeNode In p.Nodes
                If n.Nodes.Count > 0 Then
                    If n.Level = 1 Then
                        fstream.WriteLine(vbCrLf & "###_" & vbTab & n.Text.Replace("\", " ") & vbTab & "_###")
                    Else
                        fstream.WriteLine(vbCrLf & "# " & n.Text.Replace("\", " "))
                    End If
                    savetree(n, fstream)
                Else
                    If n.ImageIndex = 1 Then
                        fstream.WriteLine(n.Text)
                    End If
                End If
            Next
        End If
    End Sub

    Private Sub txtbname_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtbname.KeyPress
        ' Any keypress marks the tab for saving. The matching KeyUp then writes the new name back
        ' through updateball.
        enabletabsave(5)
    End Sub

    Private Sub txtbname_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtbname.KeyUp
        updateball()
    End Sub

    Private Sub Form2_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
    End Sub

    Private Sub cmdExportPck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExportPck.Click
        For Each i As item In lstplayers.Items
            ' getsetting returns either the found item, whose ToString is its name, or the string
            ' "#None". A player counts if any of the first three maps has an entry for them.
            If getsetting(i.id, 0).ToString <> "#None" Or getsetting(i.id, 1).ToString <> "#None" Or getsetting(i.id, 2).ToString <> "#None" Then
                lsttest.Items.Add(GetPlayerName(i.id))
            End If
        Next
    End Sub
    ''' <summary>
    ''' Searches lstmap(mid) in order and returns the first entry whose id equals pid, or "#None" if
    ''' none does.
    ''' </summary>
    Private Function getsetting(ByVal pid, ByVal mid) As Object
        For Each i As item In lstmap(mid).Items
            If i.id = pid Then Return i
        Next
        Return "#None"
    End Function
    Private Sub cmdImportPck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImportPck.Click

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ListView1.Items.Add("")
        ListView1.Items.Item(0).SubItems.Add("face")
        ListView1.Items.Item(0).SubItems.Add("hair")
        ListView1.Items.Item(0).SubItems.Add("boots")

        ListView1.Items.Add("")
        ListView1.Items.Item(1).SubItems.Add("face")
        ListView1.Items.Item(1).SubItems.Add("hair")
        ListView1.Items.Item(1).SubItems.Add("boots")
    End Sub

    Private Sub lsthomeball_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lsthomeball.Click

    End Sub
    ''' <summary>
    ''' Removes only the first home ball entry for the selected team, then shows "#None" in the
    ''' combo.
    ''' </summary>
    Private Sub removehomeball()
        For i As Integer = 0 To lsthomeball.Items.Count - 1
            If CType(lsthomeball.Items.Item(i), stad).id = CType(lstteams.SelectedItem, item).id Then
                lsthomeball.Items.RemoveAt(i)
                Exit For
            End If
        Next
        cmbHomeBall.Text = "#None"
        enabletabsave(tab.SelectedIndex)
    End Sub
    Private Sub cmdDelHomeBall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelHomeBall.Click
        removehomeball()
    End Sub

    Private Sub cmbHomeBall_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHomeBall.SelectedIndexChanged
        ' While changeball is set, combo changes are not recorded as home ball choices.
        If changeball Then Exit Sub
        If cmbHomeBall.Text = "#None" Then
            removehomeball()
            Exit Sub
        End If
        Dim found As Boolean = False
        ' The team's existing entry is replaced, or a new one is added. For team 12 with "ballA",
        ' choosing "ballB" stores stad(12, "ballB").
        For i As Integer = 0 To lsthomeball.Items.Count - 1
            If CType(lsthomeball.Items.Item(i), stad).id = CType(lstteams.SelectedItem, item).id Then
                lsthomeball.Items.Item(i) = New stad(CType(lstteams.SelectedItem, item).id, cmbHomeBall.Text)
                found = True
                Exit For
            End If
        Next
        If Not found Then lsthomeball.Items.Add(New stad(CType(lstteams.SelectedItem, item).id, cmbHomeBall.Text))
        enabletabsave(tab.SelectedIndex)
    End Sub

    ''' <summary>
    ''' A general list entry. Each constructor fills more of id, name, tid and t, and ToString
    ''' returns name, so list boxes show the name.
    ''' </summary>
    Public Class item
        Public name As String
        Public id As Long
        Public tid As Long
        Public t As Long
        Public str As String
        Public save As Boolean = False
        Public Sub New(ByVal pid As Long, ByVal nm As String)
            name = nm
            id = pid
        End Sub
        Public Sub New(ByVal pid As Long, ByVal nm As String, ByVal t1 As Long)
            name = nm
            id = pid
            tid = t1
        End Sub
        Public Sub New(ByVal pid As Long, ByVal nm As String, ByVal t1 As Long, ByVal t2 As Long)
            name = nm
            id = pid
            tid = t1
            t = t2
        End Sub
        ''' <summary>
        ''' This constructor also builds str from the id, the name in double quotes, and the team
        ''' name for t. For id 5, name X and team Y, str is 5"X"Y.
        ''' </summary>
        Public Sub New(ByVal pid As Long, ByVal nm As String, ByVal t1 As Long, ByVal t2 As Long, ByVal s As Boolean)
            name = nm
            id = pid
            tid = t1
            t = t2
            With Me
                .str = .id & """" & .name & """" & GetTeamName(.t)
            End With
            save = s
        End Sub
        Public Overrides Function ToString() As String
            Return name
        End Function
    End Class

    ''' <summary>
    ''' An id paired with a name. ToString returns fname, so lists and lookups by text use the name.
    ''' </summary>
    Public Class stad
        Public fname As String
        Public id As Long
        Public Sub New(ByVal pid As Long, ByVal nm As String)
            fname = nm
            id = pid
        End Sub
        Public Overrides Function ToString() As String
            Return fname
        End Function
    End Class
End Class
