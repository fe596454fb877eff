''' <summary>
''' A form that imports entries from a pack folder's map.txt into one target map list and copies the
''' matching files into the target folder under gdbpath. On load, loadmap copies lstmap(index) into
''' the working list lstmap1, and readmap fills lstpack from packpath\map.txt. Selecting an item in
''' either list selects the item with the same id in the other list. The move buttons run addentry,
''' which checks the paths, asks for confirmations, copies the file, and replaces or appends the
''' entry in lstmap1. Closing the form writes lstmap1 back through savelst, so packpath and index
''' must be set before the form is shown.
''' </summary>
Public Class importpack
    Dim fso As New Scripting.FileSystemObject
    Public packpath, mappath As String
    ''' <summary>
    ''' Selects both the lstmap list and the targetfolder entry this form edits; savelst writes back
    ''' to the same slot, so it must not change while the form is open.
    ''' </summary>
    Public index As Long

    ''' <summary>
    ''' Clears lst, then keeps only lines that contain a comma, do not start with "#", and begin
    ''' with a digit. For example, "# header" and "name,3" are skipped and "12,..." is kept. Each
    ''' kept line becomes a Form2.item built by the get* helpers.
    ''' </summary>
    Private Sub readmap(ByVal path As String, ByVal lst As ListBox)
        Dim textline As String
        Dim tfile As Scripting.TextStream
        tfile = fso.OpenTextFile(path & "\map.txt", Scripting.IOMode.ForReading)
        lst.Items.Clear()
        Do While Not tfile.AtEndOfStream
            textline = tfile.ReadLine
            If InStr(textline, ",") And Not textline.StartsWith("#") And IsNumeric(Microsoft.VisualBasic.Left(textline, 1)) Then

                lst.Items.Add(New Form2.item(getidmap(textline), getnamemap(textline), getplayerteamid(getidmap(textline), True), gettmap(textline)))
            End If
        Loop
        tfile.Close()
        tfile = Nothing


        ' Selecting the first item raises the list's SelectedIndexChanged handler, which for
        ' lstpack fills the pack labels and syncs lstmap1.
        If lst.Items.Count > 0 Then lst.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' The items are added to lstmap1 as the same objects, so edits stay in the working list until
    ''' savelst copies them back.
    ''' </summary>
    Private Sub loadmap()
        Dim i As Long
        lstmap1.Items.Clear()
        For i = 0 To lstmap(index).Items.Count - 1
            lstmap1.Items.Add(lstmap(index).Items(i))
        Next

    End Sub

    Private Sub loadform()
        ' lstmap1 must be filled first, because readmap's initial lstpack selection looks up the
        ' matching id in lstmap1.
        loadmap()
        readmap(packpath, lstpack)
    End Sub

    Private Sub importpack_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        savelst()
    End Sub


    Private Sub importpack_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadform()
    End Sub

    ''' <summary>
    ''' Linear search that returns the position of the first item whose id equals pid, or -1 if none
    ''' matches. With ids 5, 7, 7 and pid 7 it returns 1.
    ''' </summary>
    Private Function correspond(ByVal pid As Long, ByVal lst As ListBox) As Object
        Dim index As Object = -1
        Dim i As Long
        For i = 0 To lst.Items.Count - 1
            If pid = CType(lst.Items(i), Form2.item).id Then
                index = i
                Exit For
            End If
        Next

        Return index
    End Function


    ''' <summary>
    ''' id is a position in lstpack; idx is that item's position in lstmap1, or -1 when the target
    ''' list has no entry with the same id.
    ''' </summary>
    Private Sub addentry(ByVal id As Object)
        Dim idx As Long = correspond(CType(lstpack.Items(id), Form2.item).id, lstmap1)
        Dim mname As String
        Dim v As Form2.item
        ' Abandons the import silently if the item name would resolve outside the target folder or
        ' the pack folder, such as through ".." segments.
        If Not isinsidefolder(gdbpath & targetfolder(index), gdbpath & targetfolder(index) & "\" & CType(lstpack.Items(id), Form2.item).name) Then Exit Sub
        If Not isinsidefolder(packpath, packpath & "\" & CType(lstpack.Items(id), Form2.item).name) Then Exit Sub
        ' The replace prompt appears only for an existing entry when chkoverwrite is off;
        ' answering No leaves both the file and the list untouched.
        If idx > -1 Then
            v = lstmap1.Items(idx)
            If Not chkoverwrite.Checked Then
                If MsgBox("Replace map.txt entry" & vbCrLf & """" & Me.lstmap1.Items(idx).ToString & """ by " & vbCrLf & """" & Me.lstpack.Items(id).ToString & """ ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, CStr(v.id) & ", " & GetPlayerName(v.id)) = MsgBoxResult.No Then Exit Sub
            End If
        End If
        mname = relpath(FileIO.FileSystem.GetFileInfo(gdbpath & targetfolder(index) & "\" & CType(lstpack.Items(id), Form2.item).name).DirectoryName, gdbpath & targetfolder(index) & "\")
        ' Ensures the target file's directory exists before File.Copy, which cannot create missing
        ' folders.
        MakeSureDirectoryPathExists(gdbpath & targetfolder(index) & "\" & mname & "\")
        ' This file prompt is separate from the entry prompt, so one import can ask twice.
        If Not chkoverwritefiles.Checked Then
            If System.IO.File.Exists(gdbpath & targetfolder(index) & "\" & CType(lstpack.Items(id), Form2.item).name) Then
                If MsgBox(gdbpath & targetfolder(index) & "\" & CType(lstpack.Items(id), Form2.item).name & vbCrLf & "already exists!" & vbCrLf & "Overwrite it?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Overwrite File?") = MsgBoxResult.No Then Exit Sub
            End If
        End If
        System.IO.File.Copy(packpath & "\" & CType(lstpack.Items(id), Form2.item).name, gdbpath & targetfolder(index) & "\" & CType(lstpack.Items(id), Form2.item).name, True)


        ' Replacing at the same position keeps the list order; a new id goes to the end and
        ' becomes the selection.
        If idx > -1 Then
            lstmap1.Items.RemoveAt(idx)
            lstmap1.Items.Insert(idx, lstpack.Items(id))
            lstmap1.SelectedIndex = idx
        Else
            lstmap1.Items.Add(lstpack.Items(id))
            lstmap1.SelectedIndex = lstmap1.Items.Count - 1
        End If

    End Sub


    ''' <summary>
    ''' Resolves both paths to absolute form, and any resolution error counts as outside. For
    ''' example, base C:\a and C:\a\..\b\x resolves to C:\b\x, which is rejected.
    ''' </summary>
    Private Function isinsidefolder(ByVal basedir As String, ByVal fullname As String) As Boolean
        Try
            ' The root gets exactly one trailing separator, so a sibling folder whose name merely
            ' starts with the same text does not count as inside. An empty basedir resolves to the
            ' current directory.
            Dim root As String = System.IO.Path.GetFullPath(If(String.IsNullOrEmpty(basedir), ".", basedir)).TrimEnd("\"c, "/"c) & System.IO.Path.DirectorySeparatorChar
            Dim target As String = System.IO.Path.GetFullPath(fullname)
            Return target.StartsWith(root, StringComparison.OrdinalIgnoreCase)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub cmdmove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdmove.Click
        If lstpack.SelectedIndex = -1 Then Exit Sub
        ' Reports a missing source file before addentry, whose File.Copy would otherwise throw.
        If Not System.IO.File.Exists(packpath & "\" & CType(lstpack.SelectedItem, Form2.item).name) Then
            MsgBox(packpath & "\" & CType(lstpack.SelectedItem, Form2.item).name & vbCrLf & "not found", MsgBoxStyle.Critical, "File not found")
            Exit Sub
        End If
        addentry(lstpack.SelectedIndex)
    End Sub

    Private Sub cmdmoveall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdmoveall.Click
        Dim i As Long
        For i = 0 To lstpack.Items.Count - 1
            ' Percentage of items visited, so item 0 of 4 shows 25.
            ProgressBar1.Value = CInt(((i + 1) / lstpack.Items.Count) * 100)
            ' Missing files are skipped silently, and the success message appears even when items
            ' were skipped or declined.
            If Not System.IO.File.Exists(packpath & "\" & CType(lstpack.Items(i), Form2.item).name) Then
                Continue For
            End If
            addentry(i)
        Next
        MsgBox("Pack imported", MsgBoxStyle.Information, "Import success")
    End Sub

    Private Sub lstmap_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstmap1.SelectedIndexChanged
        Dim str As String
        Dim v As Form2.item
        ' Labels are cleared first so a cleared selection leaves them blank.
        lblmappname.Text = ""
        lblmapfname.Text = ""
        lblmapstatus.Text = ""
        If lstmap1.SelectedIndex = -1 Then Exit Sub
        v = CType(lstmap1.SelectedItem, Form2.item)
        lblmappname.Text = v.id & ", " & GetPlayerName(v.id)
        lblmapfname.Text = v.name

        ' The status describes the file in the target folder, not in the pack.
        If System.IO.File.Exists(gdbpath & targetfolder(index) & "\" & v.name) Then
            str = "Present"
        Else
            str = "Missing"
        End If

        If str = "Present" Then
            lblmapstatus.ForeColor = Color.DarkGreen
        Else
            lblmapstatus.ForeColor = Color.DarkRed
        End If
        lblmapstatus.Text = str

        ' Mirrors the selection by id; -1 clears the lstpack selection when no entry matches.
        lstpack.SelectedIndex = correspond(CType(lstmap1.SelectedItem, Form2.item).id, lstpack)

    End Sub

    Private Sub lstpack_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstpack.SelectedIndexChanged
        Dim str As String
        Dim v As Form2.item
        lblpackpname.Text = ""
        lblpackfname.Text = ""
        lblpackstatus.Text = ""
        If lstpack.SelectedIndex = -1 Then Exit Sub
        v = CType(lstpack.SelectedItem, Form2.item)
        lblpackpname.Text = v.id & ", " & GetPlayerName(v.id)
        lblpackfname.Text = v.name
        ' The status here describes the file in the pack folder.
        If System.IO.File.Exists(packpath & "\" & v.name) Then
            str = "Present"
        Else
            str = "Missing"
        End If

        If str = "Present" Then
            lblpackstatus.ForeColor = Color.DarkGreen
        Else
            lblpackstatus.ForeColor = Color.DarkRed
        End If
        lblpackstatus.Text = str

        lstmap1.SelectedIndex = correspond(CType(lstpack.SelectedItem, Form2.item).id, lstmap1)
    End Sub

    ''' <summary>
    ''' Replaces lstmap(index) with lstmap1's items in order, then calls Form2.savec and
    ''' Form2.viewplayer.
    ''' </summary>
    Private Sub savelst()
        Dim i As Long

        lstmap(index).Items.Clear()
        For i = 0 To lstmap1.Items.Count - 1
            ProgressBar1.Value = CInt(((i + 1) / lstmap1.Items.Count) * 100)
            lstmap(index).Items.Add(lstmap1.Items(i))
        Next

        Form2.savec()
        Form2.viewplayer()
    End Sub

End Class
