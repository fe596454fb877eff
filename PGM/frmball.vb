''' <summary>
''' Lets the user pick a ball texture image (.png or .bmp) from the folder tree under gdbpath's
''' balls folder, and also create subfolders, import images and delete folders or files. On load it
''' fills the folder list recursively and preselects the folder and file of Form2's current texture.
''' Selecting a folder lists its images, and selecting a file previews it. On OK the chosen path
''' goes into sfile, relative to the balls folder, with DialogResult OK. Deletions also rewrite
''' Form2's lstball, keeping only entries whose texture does not refer to the removed item, then
''' save and redisplay through Form2.
''' </summary>
Public Class frmball

    ''' <summary>
    ''' Cleared on load, so it stays empty unless a file is confirmed with OK or a double-click.
    ''' </summary>
    Public sfile As String
    Private Sub selectfile()
        If lstfiles.SelectedIndex = -1 Then Exit Sub
        ' Uses the same relpath base as deletefile, so a chosen texture can later be matched
        ' against ball entries.
        sfile = relpath(CType(lstfiles.SelectedItem, Form2.namepath).path, gdbpath & "balls\")
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        selectfile()

    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub frmball_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        fill_lstfolders()
        sfile = ""
    End Sub

    Private Sub fill_lstfolders()
        lstfolders.Items.Clear()
        fill_textfolders(gdbpath & "balls\")
        Dim textname As String = ""
        Dim foldername As String = ""
        Dim stexture As String = CType(Form2.cmbbtext.SelectedItem, Form2.namepath).path
        ' Made relative to gdbpath with a trailing backslash, the same form fill_textfolders gives
        ' folder names, so FindStringExact can match them.
        foldername = relpath(FileIO.FileSystem.GetFileInfo(stexture).DirectoryName, gdbpath) & "\"
        textname = FileIO.FileSystem.GetFileInfo(stexture).Name


        ' Setting the folder index raises lstfolders_SelectedIndexChanged, which runs viewfiles.
        ' So lstfiles already holds that folder's images when the next line searches it, and this
        ' order must be kept.
        lstfolders.SelectedIndex = lstfolders.FindStringExact(foldername)
        lstfiles.SelectedIndex = lstfiles.FindStringExact(textname)

        ' Falls back to the first folder. Its change event refills lstfiles and selects the first
        ' image, so the file fallback below then has nothing left to do.
        If lstfolders.SelectedIndex = -1 And lstfolders.Items.Count > 0 Then
            lstfolders.SelectedIndex = 0
        End If
        If lstfiles.SelectedIndex = -1 And lstfiles.Items.Count > 0 Then
            lstfiles.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Depth-first: each folder's subfolders are added before the folder itself, so deeper folders
    ''' come first and the balls root comes last.
    ''' </summary>
    Private Sub fill_textfolders(ByVal dir)

        Dim tdir As String
        Dim dirs() As String = IO.Directory.GetDirectories(dir)
        For i As Integer = 0 To dirs.Length - 1
            tdir = dirs(i)
            fill_textfolders(tdir)
        Next
        Dim rdir As String = relpath(dir, gdbpath)
        If Not rdir.EndsWith("\") Then rdir &= "\"
        ' The prefix test also skips every subfolder below balls\mdl.
        If Not rdir.StartsWith("balls\mdl") Then lstfolders.Items.Add(New Form2.namepath(rdir, dir))
    End Sub
    Private Sub viewfiles()
        lstfiles.Items.Clear()
        ' The total counts every file, not only images, so the bar follows all files. With 4 files
        ' the bar reads 50 after the second. With no files the loop never runs, so there is no
        ' division by zero.
        Dim total As Long = IO.Directory.GetFiles(CType(lstfolders.SelectedItem, Form2.namepath).path).Length
        Dim done As Long = 0
        For Each ffile As String In IO.Directory.GetFiles(CType(lstfolders.SelectedItem, Form2.namepath).path)
            done += 1
            ProgressBar1.Value = (done / total) * 100
            ' The extension test is case-sensitive, so a file ending in ".PNG" is not listed.
            If FileIO.FileSystem.GetFileInfo(ffile).Extension = ".png" Or FileIO.FileSystem.GetFileInfo(ffile).Extension = ".bmp" Then lstfiles.Items.Add(New Form2.namepath(FileIO.FileSystem.GetFileInfo(ffile).Name, ffile))
        Next
        ' Selecting the first image raises lstfiles_SelectedIndexChanged, which loads its preview.
        If lstfiles.Items.Count > 0 Then lstfiles.SelectedIndex = 0
        ProgressBar1.Value = 0
    End Sub

    Private Sub lstfolders_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstfolders.SelectedIndexChanged
        ' Clearing the list for a refill leaves no folder to show.
        If lstfolders.SelectedIndex = -1 Then Exit Sub
        ' The placeholder is shown before the refill and stays there if the folder holds no
        ' images.
        PictureBox1.Load((My.Application.Info.DirectoryPath & "\bin\no_stad.gif").Replace("\", IO.Path.DirectorySeparatorChar))
        viewfiles()

    End Sub


    Private Sub lstfiles_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstfiles.DoubleClick
        selectfile()
    End Sub

    Private Sub lstfiles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstfiles.SelectedIndexChanged
        If lstfiles.SelectedIndex = -1 Then Exit Sub
        PictureBox1.Load(CType(lstfiles.SelectedItem, Form2.namepath).path.Replace("\", IO.Path.DirectorySeparatorChar))
    End Sub

    Private Sub newfolder()
        Dim fld As String = CType(lstfolders.SelectedItem, Form2.namepath).path
        Dim nfolder = InputBox("Enter the name of folder", "Enter the name of folder")


        ' An empty result, as InputBox returns on Cancel, exits without creating anything.
        If Len(nfolder) = 0 Then Exit Sub

        On Error GoTo err
        If IO.Directory.Exists(fld & "\" & Trim(nfolder)) Then
            MsgBox(fld & "\" & Trim(nfolder) & " already exists", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If MsgBox("Create folder """ & Trim(nfolder) & """", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Confirm Creation") = MsgBoxResult.Cancel Then Exit Sub
        IO.Directory.CreateDirectory(fld & "\" & Trim(nfolder))

        ' The rebuilt folder list selects Form2's texture folder again, not the new folder.
        fill_lstfolders()
        Exit Sub
err:
        MsgBox("An error occurred " & vbCrLf & Err.Description & vbCrLf & "Folder creation aborted", MsgBoxStyle.Critical)

    End Sub
    Private Sub cmdnewfolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdnewfolder.Click
        newfolder()
    End Sub

    Private Sub import()
        Dim r As DialogResult
        Dim filename As String
        Dim sfile As String
        With OpenFileDialog1
            .Title = "Choose your texture file"
            .Filter = "All supported Files (*.png;*.bmp)|*.png;*.bmp"
            .FileName = ""
            r = .ShowDialog
            filename = Trim(.FileName)
        End With


        If r = Windows.Forms.DialogResult.Cancel Then Exit Sub
        If Len(filename) = 0 Then Exit Sub
        ' The copy keeps the source file's name and goes into the currently selected folder.
        sfile = CType(lstfolders.SelectedItem, Form2.namepath).path & "\" & FileIO.FileSystem.GetFileInfo(filename).Name

        If MsgBox("File will be saved as " & vbCrLf & sfile, MsgBoxStyle.Information + MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
        If IO.File.Exists(sfile) Then

            If MsgBox(sfile & vbCrLf & "already exists!" & vbCrLf & "Overwrite it?", MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Overwrite?") = MsgBoxResult.No Then Exit Sub
        End If

        On Error GoTo err
        ' Overwrite is allowed because any existing file has already been confirmed by the user
        ' above.
        IO.File.Copy(filename, sfile, True)
        ' A new entry is added, once the file is copied, only for a new name. Overwriting keeps the
        ' existing entry.
        If Form2.cmbbtext.FindStringExact(relpath(sfile, gdbpath & "balls\")) = -1 Then Form2.cmbbtext.Items.Add(New Form2.namepath(relpath(sfile, gdbpath & "balls\"), sfile))
        viewfiles()

        Exit Sub

err:    MsgBox("An error occured while importing file" & vbCrLf & "File not imported", MsgBoxStyle.Critical, "Error")
    End Sub
    Private Sub cmdimportfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdimportfile.Click
        import()
    End Sub
    Private Sub deletefolder()
        ' Runs before lstball is read and again after it is rebuilt.
        Form2.saveballs()
        Dim lb As ListBox = Form2.lstball
        ' Removing "balls\" gives the folder's prefix in the form textures use, for example
        ' "red\".
        Dim tname As String = CType(lstfolders.SelectedItem, Form2.namepath).name.Replace("balls\", "")
        Dim cnt As Integer = 0
        ' Kept entries are collected here, and lstball is only replaced after the directory is
        ' deleted. A No answer or a failed delete leaves it unchanged.
        Dim lb2 As New ListBox
        For i As Long = 0 To lb.Items.Count - 1
            ' An index of 0 means the texture starts with the folder prefix, ignoring case. So
            ' "red\" matches "red\a.png" and also "red\dark\b.png" from subfolders, which the
            ' recursive delete removes too.
            If CType(lb.Items(i), Form2.ball).texture.ToLower.IndexOf(tname.ToLower) = 0 Then
                cnt = cnt + 1
            Else
                lb2.Items.Add(lb.Items(i))
            End If

        Next


        If MsgBox(cnt & " entrie(s) in balls map.txt are associated with files in " & vbCrLf & CType(lstfolders.SelectedItem, Form2.namepath).path & vbCrLf & vbCrLf & "Deletion will also delete all entries in map.txt related to files in this directory, Continue?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Confirm Folder Deletion") = MsgBoxResult.No Then Exit Sub

        On Error GoTo err
        ' Recursive, so all files and subfolders go with it.
        IO.Directory.Delete(CType(lstfolders.SelectedItem, Form2.namepath).path, True)
        lb.Items.Clear()
        For i As Long = 0 To lb2.Items.Count - 1
            lb.Items.Add(lb2.Items(i))
        Next

        Form2.saveballs()
        Form2.viewball()
        fill_lstfolders()
        Exit Sub
err:    MsgBox("An error occurred" & vbCrLf & Err.Description & vbCrLf & "Deletion failed", MsgBoxStyle.Critical, "Error")
    End Sub
    Private Sub cmddelfolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmddelfolder.Click
        ' The root is recognised only by its list name, "balls\" in any case.
        If CType(lstfolders.SelectedItem, Form2.namepath).name.ToLower = "balls\" Then
            MsgBox("Root folder cannot be deleted", MsgBoxStyle.Critical, "Access Denied")
            Exit Sub
        End If
        deletefolder()
    End Sub


    Private Sub cmddelfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmddelfile.Click
        If lstfiles.SelectedIndex = -1 Then Exit Sub
        ' SelectedItem is an Object, so .path here is resolved late, at run time.
        deletefile(lstfiles.SelectedItem.path)
    End Sub
    ''' <summary>
    ''' The parameter is untyped, so it arrives as Object and is converted where it is used as a
    ''' path.
    ''' </summary>
    Private Sub deletefile(ByVal sfile)
        Form2.saveballs()
        Dim lb As ListBox = Form2.lstball
        Dim lb2 As New ListBox
        Dim cnt As Long = 0
        Dim rfile As String = relpath(sfile, gdbpath & "balls\")
        Dim p As String = ""
        MsgBox(rfile)
        For i As Long = 0 To lb.Items.Count - 1
            ' Unlike folder deletion, this needs an exact match, ignoring case, on the path
            ' relative to the balls folder.
            If CType(lb.Items(i), Form2.ball).texture.ToLower = rfile.ToLower Then
                cnt = cnt + 1
            Else
                lb2.Items.Add(lb.Items(i))
            End If

        Next


        If MsgBox(cnt & " entrie(s) in balls map.txt are associated with this file " & vbCrLf & sfile & vbCrLf & vbCrLf & "Deletion will also delete these related entries" & vbCrLf & "Continue with deletion?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Confirm File Deletion") = MsgBoxResult.No Then Exit Sub

        On Error GoTo err
        IO.File.Delete(sfile)
        lb.Items.Clear()
        For i As Long = 0 To lb2.Items.Count - 1
            lb.Items.Add(lb2.Items(i))
        Next
        Form2.saveballs()
        ' Only file deletion reloads the map before redisplaying. Folder deletion goes straight to
        ' viewball.
        Form2.loadmap()
        Form2.viewball()
        viewfiles()
        Exit Sub
err:    MsgBox("An error occurred" & vbCrLf & Err.Description & vbCrLf & "Deletion failed", MsgBoxStyle.Critical, "Error")
    End Sub

End Class
