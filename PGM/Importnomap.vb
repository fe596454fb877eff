''' <summary>
''' Lets the user pair files from a chosen pack folder with players, then copies each file under
''' gdbpath and records it for that player in lstmap(index). A folder picked in the dialog is
''' scanned recursively into lstfiles as packfile entries: PNG files for target 2, and .bin/.str
''' files for targets 0 and 1. The .bin/.str files are sorted by the size of their extracted
''' texture. Once the form has loaded, a timer fills lstplayers from fixed player id ranges.
''' Choosing a file guesses its player by finding encoded player names inside the file's relative
''' path. The shared index field selects the target and drives scanning, previews, destinations and
''' the lstmap list, so it must match cmbtarget before a scan or import.
''' </summary>
Public Class Importnomap
    ''' <summary>
    ''' Root folder of the loaded pack; empty means none is loaded. Relative paths are cut against
    ''' it plus a backslash.
    ''' </summary>
    Public packpath As String
    ''' <summary>
    ''' Import report text; importfile appends to it and cmdmoveall_Click resets it.
    ''' </summary>
    Public log As String
    ''' <summary>
    ''' Target chosen in cmbtarget: 0 and 1 scan .bin/.str files and 2 scans PNG files. It also
    ''' indexes targetfolder and lstmap.
    ''' </summary>
    Public index As Integer

    ''' <summary>
    ''' One scanned file: its bare name, its path relative to packpath, and its full source path.
    ''' The relative path is what the list shows through ToString, what getplayer matches names
    ''' against, and what importfile uses as the destination below the target folder.
    ''' </summary>
    Private Class packfile
        Public name, spath, path As String
        Public Sub New(ByVal nm As String, ByVal sp As String, ByVal p As String)
            name = nm
            spath = sp
            path = p
        End Sub
        Public Overrides Function ToString() As String
            Return spath
        End Function
    End Class

    ''' <summary>
    ''' Adds every .png under dir, depth first. Subfolders are scanned before the files of dir
    ''' itself, so files in deeper folders appear earlier in lstfiles.
    ''' </summary>
    Private Sub getbootfiles(ByVal dir As Object)

        'Traversez de façon récursive chacun des sous-répertoires
        For Each d As String In System.IO.Directory.GetDirectories(dir)
            getbootfiles(d)
        Next

        'Traitez récursivement les fichiers de ce répertoire...
        For Each f As String In System.IO.Directory.GetFiles(dir, "*.png")
            'Maintenant, sauvegardez les infos du fichier dans les listes
            lstfiles.Items.Add(New packfile(FileIO.FileSystem.GetFileInfo(f).Name, relpath(FileIO.FileSystem.GetFileInfo(f).FullName, packpath & "\"), f))
        Next
    End Sub

    ''' <summary>
    ''' Classifies each .bin or .str file by extracting its texture to bin\temp.bmp and reading the
    ''' bitmap height: 128 counts as Faces, any other height counts as Hair, and no output file
    ''' leaves the category empty. A file whose category matches targetfolder(index), ignoring case,
    ''' is added. A file of the other category is dropped silently.
    ''' </summary>
    Private Sub getfiles(ByVal dir As Object)
        'Traversez de façon récursive chacun des sous-répertoires
        For Each d As String In System.IO.Directory.GetDirectories(dir)
            getfiles(d)
        Next

        Dim bm As System.Drawing.Bitmap
        Dim cat As String
        'Traitez récursivement les fichiers de ce répertoire...
        For Each f As String In System.IO.Directory.GetFiles(dir)
            If FileIO.FileSystem.GetFileInfo(f).Extension = ".bin" Or FileIO.FileSystem.GetFileInfo(f).Extension = ".str" Then
                ' Deleting the old temp.bmp first means an extraction that writes nothing is seen
                ' as a failure, instead of the previous file's picture being classified again.
                If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\bin\temp.bmp") = True Then System.IO.File.Delete(My.Application.Info.DirectoryPath & "\bin\temp.bmp")
                cat = ""
                ExtractFaceTexture(f, My.Application.Info.DirectoryPath & "\bin\temp.bmp")
                If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\bin\temp.bmp") = True Then
                    ' FromFile keeps the file open until the bitmap is disposed. The Dispose below
                    ' releases it, so the next file's delete of temp.bmp can succeed.
                    bm = System.Drawing.Bitmap.FromFile((My.Application.Info.DirectoryPath & "\bin\temp.bmp").Replace("\", IO.Path.DirectorySeparatorChar))
                    If bm.Height = 128 Then
                        cat = "Faces"
                    Else
                        cat = "Hair"
                    End If
                    bm.Dispose()
                Else
                    cat = ""
                End If

                If targetfolder(index).ToLower = cat.ToLower Then
                    lstfiles.Items.Add(New packfile(FileIO.FileSystem.GetFileInfo(f).Name, relpath(FileIO.FileSystem.GetFileInfo(f).FullName, packpath & "\"), f))
                Else
                    ' Only files with no extracted picture reach the rdevery and rdprompt options.
                    ' For example, a 256-high extract while targetfolder(index) is Faces is never
                    ' offered.
                    If cat = "" Then
                        If rdevery.Checked = True Then lstfiles.Items.Add(New packfile(FileIO.FileSystem.GetFileInfo(f).Name, relpath(FileIO.FileSystem.GetFileInfo(f).FullName, packpath & "\"), f))

                        If rdprompt.Checked = True Then
                            If MsgBox(f & vbCrLf & "does not seem to be a valid " & targetfolder(index) & " file" & vbCrLf & "Add it to list anyway?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Invalid file") = MsgBoxResult.Yes Then lstfiles.Items.Add(New packfile(FileIO.FileSystem.GetFileInfo(f).Name, relpath(FileIO.FileSystem.GetFileInfo(f).FullName, packpath & "\"), f))
                        End If
                    End If

                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Classifies the same way, but loads each extract into PictureBox1 and judges by the control's
    ''' height, taking 130 as Faces. Here rdevery adds every .bin/.str file, and rdprompt asks about
    ''' every mismatched or unreadable one. Relative paths come from Replace instead of relpath.
    ''' </summary>
    Private Sub getfiles1(ByVal dir As Object)

        'Traversez de façon récursive chacun des sous-répertoires
        For Each d As String In System.IO.Directory.GetDirectories(dir)
            getfiles(d)
        Next

        Dim cat As String
        'Traitez récursivement les fichiers de ce répertoire...
        For Each f As String In System.IO.Directory.GetFiles(dir)
            If FileIO.FileSystem.GetFileInfo(f).Extension = ".bin" Or FileIO.FileSystem.GetFileInfo(f).Extension = ".str" Then
                If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\bin\temp.bmp") = True Then System.IO.File.Delete(My.Application.Info.DirectoryPath & "\bin\temp.bmp")
                ' AutoSize makes the control take the loaded image's size, so its Height follows
                ' the picture.
                PictureBox1.SizeMode = PictureBoxSizeMode.AutoSize
                ExtractFaceTexture(f, My.Application.Info.DirectoryPath & "\bin\temp.bmp")
                If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\bin\temp.bmp") = True Then
                    PictureBox1.Load(My.Application.Info.DirectoryPath & "\bin\temp.bmp")
                    If PictureBox1.Height = 130 Then
                        cat = "Faces"
                    Else
                        cat = "Hair"
                    End If
                Else
                    cat = ""
                End If
                If targetfolder(index).ToLower = cat.ToLower Or rdevery.Checked = True Then
                    lstfiles.Items.Add(New packfile(FileIO.FileSystem.GetFileInfo(f).Name, Replace(FileIO.FileSystem.GetFileInfo(f).FullName, packpath & "\", ""), f))
                Else
                    If rdprompt.Checked = True Then
                        If MsgBox(f & vbCrLf & "does not seem to be a valid " & targetfolder(index) & " file" & vbCrLf & "Add it to list anyway?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Invalid file") = MsgBoxResult.Yes Then lstfiles.Items.Add(New packfile(FileIO.FileSystem.GetFileInfo(f).Name, Replace(FileIO.FileSystem.GetFileInfo(f).FullName, packpath & "\", ""), f))
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds lstfiles from packpath for the current index. An index other than 0, 1 or 2 leaves
    ''' the list empty.
    ''' </summary>
    Private Sub readpack()
        lstfiles.Items.Clear()
        If index = 2 Then getbootfiles(packpath)
        If index = 0 Or index = 1 Then getfiles(packpath)
    End Sub

    ''' <summary>
    ''' Form2.savec runs before Dispose, while this form still holds its state.
    ''' </summary>
    Private Sub Importnomap_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form2.savec()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Clears packpath so nothing is scanned until a pack is chosen. Setting SelectedIndex fires
    ''' cmbtarget_SelectedIndexChanged when the value changes, but with packpath empty that handler
    ''' only copies index back. The slow player scan is handed to Timer1 so the form can show first.
    ''' </summary>
    Private Sub loadmanager()
        packpath = ""

        cmbtarget.SelectedIndex = index
        Me.Text = "Import " & targetfolder(index) & " pack"
        Timer1.Start()
    End Sub

    Private Sub Importnomap_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadmanager()
    End Sub

    ''' <summary>
    ''' Probes ids 0 to 4783 and 32768 to 32952, and lists each id with a non-empty name together
    ''' with its team id. In the first loop the bar is set to i/4783*100, so i = 2392 gives 50.
    ''' Refresh repaints the bar because the loop holds the UI thread.
    ''' </summary>
    Private Sub fill_playerslist()
        lstplayers.Items.Clear()

        Dim i As Long
        Dim s As String
        For i = 0 To 4783
            ProgressBar1.Value = (i / 4783) * 100
            ProgressBar1.Refresh()
            s = GetPlayerName(i)
            If s <> "" Then lstplayers.Items.Add(New Form2.item(i, s, getplayerteamid(i, True)))

        Next
        For i = 32768 To 32952
            ProgressBar1.Value = (i / 32952) * 100
            ProgressBar1.Refresh()
            s = GetPlayerName(i)
            If s <> "" Then lstplayers.Items.Add(New Form2.item(i, s, getplayerteamid(i, True)))

        Next

    End Sub

    ''' <summary>
    ''' Shows the placeholder image, then preselects the player guessed by getplayer with first =
    ''' True. A result of -1 clears the player selection.
    ''' </summary>
    Private Sub lstfiles_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstfiles.SelectedIndexChanged
        PictureBox1.Load((My.Application.Info.DirectoryPath & "\bin\no_stad.gif").Replace("\", IO.Path.DirectorySeparatorChar))
        If lstfiles.SelectedIndex = -1 Then Exit Sub
        lstplayers.SelectedIndex = getplayer(lstfiles.SelectedIndex, True)

        ' From here on, a preview that fails to load is skipped and the placeholder stays.
        On Error Resume Next
        If index = 2 Then PictureBox1.Load(DirectCast(lstfiles.SelectedItem, packfile).path.Replace("\", IO.Path.DirectorySeparatorChar))

        ' temp1.bmp is removed before extracting, so an extraction that writes nothing cannot show
        ' the previous selection's picture.
        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\bin\temp1.bmp") = True Then System.IO.File.Delete(My.Application.Info.DirectoryPath & "\bin\temp1.bmp")
        If index = 0 Or index = 1 Then
            ExtractFaceTexture(DirectCast(lstfiles.SelectedItem, packfile).path, My.Application.Info.DirectoryPath & "\bin\temp1.bmp")
            If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\bin\temp1.bmp") = True Then PictureBox1.Load((My.Application.Info.DirectoryPath & "\bin\temp1.bmp").Replace("\", IO.Path.DirectorySeparatorChar))
        End If
    End Sub

    ''' <summary>
    ''' Looks for players whose encoded lowercase name, at least 4 characters long, occurs in the
    ''' file's encoded lowercase relative path after underscores become spaces. With first = True it
    ''' returns the first match; tot is never counted, so there is no ambiguity check. With first =
    ''' False it counts matches: if rows 3 and 7 both match, tot reaches 2 and the result is -1. A
    ''' single match returns its row, and no match returns -1.
    ''' </summary>
    Private Function getplayer(ByVal id As Integer, ByVal first As Boolean)
        getplayer = -1
        Dim i, tot As Integer
        Dim s1 As String
        Dim s2 As String
        tot = 0
        For i = 0 To lstplayers.Items.Count - 1
            s2 = encode(DirectCast(lstplayers.Items(i), Form2.item).name.ToLower)
            s1 = encode(DirectCast(lstfiles.Items(id), packfile).spath.ToLower)
            ' The length floor keeps very short names from matching fragments of unrelated paths.
            If InStr(Replace(s1, "_", " "), s2) > 0 And s2.Length >= 4 Then
                getplayer = i
                If first = True Then Exit For
                tot = tot + 1
            End If
        Next
        If tot > 1 Then getplayer = -1
    End Function


    ''' <summary>
    ''' FindString matches a prefix of the list text. When nothing matches, the current selection is
    ''' kept.
    ''' </summary>
    Private Sub txtsearchlst_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtsearchlst.TextChanged
        If lstplayers.FindString(txtsearchlst.Text) > -1 Then lstplayers.SelectedIndex = lstplayers.FindString(txtsearchlst.Text)
    End Sub

    ''' <summary>
    ''' After a successful import the file leaves the list and the first remaining one is selected.
    ''' That selection reruns the preview and the player guess.
    ''' </summary>
    Private Sub cmdmove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdmove.Click
        If lstfiles.SelectedIndex = -1 Or lstplayers.SelectedIndex = -1 Then Exit Sub
        If importfile(lstfiles.SelectedIndex, lstplayers.SelectedIndex) = True Then
            MsgBox("File imported", MsgBoxStyle.Information, "Success")
            lstfiles.Items.RemoveAt(lstfiles.SelectedIndex)
            If lstfiles.Items.Count > 0 Then lstfiles.SelectedIndex = 0 Else lstfiles.SelectedIndex = -1
        Else
            MsgBox("File import failed", MsgBoxStyle.Information, "Failure")
        End If
    End Sub

    ''' <summary>
    ''' Copies file id to gdbpath\targetfolder(index)\spath and records player pid in lstmap(index),
    ''' returning True. It returns False when pid is -1, when the user declines a prompt, or when an
    ''' error occurs. A pid of -1 and every confirmed attempt are written to log; a declined first
    ''' confirmation is not.
    ''' </summary>
    Private Function importfile(ByVal id, ByVal pid)
        importfile = False
        Dim fi As packfile = DirectCast(lstfiles.Items(id), packfile)
        If pid = -1 Then
            log &= "<> """ & fi.spath & """ not imported. (too many player matches or no player match with file)" & vbCrLf
            Return False
        End If
        Dim pi As Form2.item = DirectCast(lstplayers.Items(pid), Form2.item)
        If chkauto.Checked = False Then
            If MsgBox(pi.id & ", " & pi.ToString & " (" & GetTeamName(pi.tid) & ")" &
                vbCrLf & vbCrLf & "will be assigned the file" & vbCrLf & vbCrLf & """" & fi.spath & """" & vbCrLf & vbCrLf & vbCrLf & "Is it okay?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Confirm entry") = MsgBoxResult.No Then Return False
        End If

        log &= "> " & pi.id & ", " & pi.ToString & " (" & GetTeamName(pi.tid) & ")  " & vbTab & "- """ & fi.spath & """" & vbCrLf

        Dim nfile As String
        Dim nfolder As String

        ' Later failures, such as a failed directory creation or copy, jump to fin and return
        ' False after the log line above was already written.
        On Error GoTo fin



        ' nfolder drops the file name from spath. For example, spath "a\b\x.bin" with name "x.bin"
        ' leaves the suffix "a\b\".
        nfolder = gdbpath & targetfolder(index) & "\" & Replace(fi.spath, fi.name, "")
        nfile = gdbpath & targetfolder(index) & "\" & fi.spath
        Call MakeSureDirectoryPathExists(nfolder)

        If chkoverwritefile.Checked = False Then
            If System.IO.File.Exists(nfile) = True Then
                If MsgBox(nfile & " already exists" & vbCrLf & "Overwrite it?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Overwrite") = MsgBoxResult.No Then Return False
            End If
        End If

        ' The copy always overwrites; the existence prompt above is where the user can stop it.
        FileIO.FileSystem.CopyFile(fi.path, nfile, True)


        Dim r As Long
        ' The first lstmap entry with the player's id is removed before the new entry is appended,
        ' so a player with one entry ends up with exactly one.
        For r = 0 To lstmap(index).Items.Count - 1
            If DirectCast(lstmap(index).Items(r), Form2.item).id = pi.id Then
                If chkoverwrite.Checked = False Then
                    If MsgBox("Player " & pi.ToString & " already has the map.txt entry" & vbCrLf & """" & lstmap(index).Items(r).ToString & """" & vbCrLf & vbCrLf & "Overwrite it?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Confirm map.txt overwrite") = MsgBoxResult.No Then Return False
                End If
                lstmap(index).Items.RemoveAt(r)
                Exit For
            End If
        Next
        ' Stripping the target folder prefix from nfile leaves fi.spath as the stored name.
        lstmap(index).Items.Add(New Form2.item(pi.id, Replace(nfile, gdbpath & targetfolder(index) & "\", ""), getplayerteamid(pi.id, True), -1))

        Return True

fin: Return False
    End Function

    ''' <summary>
    ''' Each file is matched with getplayer(j, False), so ambiguous or unmatched files get -1 and
    ''' are only logged. Failed files are collected in a throwaway ListBox and put back into
    ''' lstfiles, leaving just those for manual pairing. Progress is (j+1)/count*100, so the 3rd of
    ''' 4 files shows 75.
    ''' </summary>
    Private Sub cmdmoveall_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdmoveall.Click
        Dim bad As New ListBox
        log = "# Import started " & Now() & vbCrLf & vbCrLf
        Dim j As Long
        For j = 0 To lstfiles.Items.Count - 1
            ProgressBar1.Value = ((j + 1) / lstfiles.Items.Count) * 100
            If importfile(j, getplayer(j, False)) = False Then bad.Items.Add(lstfiles.Items(j))
        Next

        log &= vbCrLf & "# Import complete " & Now() & vbCrLf
        lstfiles.Items.Clear()
        lstfiles.Items.AddRange(bad.Items)
        ProgressBar1.Value = 0
        MsgBox("Pack imported", MsgBoxStyle.Information, "Pack Imported")
        ' The full log is handed to the reportpack form for display.
        With My.Forms.reportpack
            .txtlog.Text = log
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Shows the selected player's id, name and team, then finds the first lstmap(index) entry with
    ''' the same id. It shows that entry's stored path and a preview extracted to temp2.bmp. With no
    ''' entry, only the placeholder shows.
    ''' </summary>
    Private Sub lstplayers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstplayers.SelectedIndexChanged
        lblpackpname.Text = ""
        lblpackfname.Text = ""
        lblmaptxt.Text = ""
        PictureBox2.Load((My.Application.Info.DirectoryPath & "\bin\no_stad.gif").Replace("\", IO.Path.DirectorySeparatorChar))
        If lstplayers.SelectedIndex = -1 Then Exit Sub
        Dim pi As Form2.item = DirectCast(lstplayers.SelectedItem, Form2.item)
        lblpackpname.Text = pi.id & ", " & GetPlayerName(pi.id)
        lblpackfname.Text = GetTeamName(pi.tid)
        Dim i As Long
        For i = 0 To lstmap(index).Items.Count - 1

            If DirectCast(lstplayers.SelectedItem, Form2.item).id = DirectCast(lstmap(index).Items(i), Form2.item).id Then

                lblmaptxt.Text = """" & DirectCast(lstmap(index).Items(i), Form2.item).name & """"

                ExtractFaceTexture(gdbpath & targetfolder(index) & "\" & DirectCast(lstmap(index).Items(i), Form2.item).name, My.Application.Info.DirectoryPath & "\bin\temp2.bmp")
                If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\bin\temp2.bmp") = True Then PictureBox2.Load((My.Application.Info.DirectoryPath & "\bin\temp2.bmp").Replace("\", IO.Path.DirectorySeparatorChar))
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Fills the player list on the first tick after Load, then stops the timer so the scan runs
    ''' once.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        fill_playerslist()
        Timer1.Stop()
    End Sub

    Private Sub cmdloadpack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdloadpack.Click
        Call loadpacknomap()
    End Sub

    ''' <summary>
    ''' Opens the folder dialog at the saved faces or boots folder for the current target. A folder
    ''' is scanned only when one is chosen; on cancel, packpath keeps its earlier value.
    ''' </summary>
    Private Sub loadpacknomap()
        Dim result As DialogResult

        With FolderBrowserDialog1
            If index = 0 Or index = 1 Then
                If My.Settings.facesdir <> "" Then .SelectedPath = My.Settings.facesdir
            End If
            If index = 2 Then
                If My.Settings.bootsdir <> "" Then .SelectedPath = My.Settings.bootsdir
            End If
            .ShowNewFolderButton = False
            .Description = "Choose your " & targetfolder(index) & " pack"
            result = .ShowDialog()
            If result <> DialogResult.Cancel And Len(.SelectedPath) <> 0 Then
                packpath = .SelectedPath
            End If
        End With

        If result = DialogResult.Cancel Then Exit Sub
        If packpath = "" Then Exit Sub

        lstfiles.Items.Clear()
        readpack()

    End Sub

    ''' <summary>
    ''' Keeps index in step with the combo box and rescans a loaded pack, so the list matches the
    ''' new target's file types.
    ''' </summary>
    Private Sub cmbtarget_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbtarget.SelectedIndexChanged
        index = cmbtarget.SelectedIndex
        If packpath <> "" Then readpack()
    End Sub

    Private Sub cmddelfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmddelfile.Click
        If lstfiles.SelectedIndex = -1 Then Exit Sub
        lstfiles.Items.RemoveAt(lstfiles.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Selects the first file whose shown relative path starts with the typed text. When none does,
    ''' FindString returns -1 and the selection is cleared.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        lstfiles.SelectedIndex = lstfiles.FindString(sender.text)
    End Sub

    Private Sub lblpackfname_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblpackfname.Click

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
