''' <summary>
''' A dialog that lists the entries of the archive at path, extracts them into a temp folder under
''' the application directory, previews the selected entry and returns its extracted path in sfile.
''' Load clears temp and lists the archive once, only to test entry names. If the RarFileChange
''' handler flags any entry that would land outside temp, nothing is extracted. Otherwise the
''' archive is decompressed and listed again, with the handler filling the list by extension
''' according to index. Selecting an entry sets ftype, which OK compares with targetfolder(index).
''' </summary>
Public Class unrar
    ''' <summary>
    ''' Must be set before Load: 2 lists .png entries and previews them directly; any other value
    ''' lists .bin and .str entries and previews through ExtractFaceTexture.
    ''' </summary>
    Public index As Long
    Public path As String
    ''' <summary>
    ''' The extracted path of the selected entry, or "" when nothing was selected.
    ''' </summary>
    Public sfile As String
    Private fso As New Scripting.FileSystemObject
    ''' <summary>
    ''' The type found by the last preview; OK asks for confirmation when it differs from
    ''' targetfolder(index).
    ''' </summary>
    Private ftype As String = "None"
    ''' <summary>
    ''' Set by the RarFileChange handler, so it is only meaningful after a Lister or Decompress call
    ''' has run.
    ''' </summary>
    Private entriesoutside As Boolean = False

    ''' <summary>
    ''' The list shows name, the entry name inside the archive, through ToString; path is the same
    ''' entry under the temp folder.
    ''' </summary>
    Private Class item
        Public name As String
        Public path As String
        Sub New(ByVal nm As String, ByVal p As String)
            name = nm
            path = p
        End Sub

        Public Overrides Function ToString() As String
            Return name
        End Function

    End Class

    Private Sub unrar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Recreating temp keeps files from an earlier archive out of this one's previews.
        If System.IO.Directory.Exists(My.Application.Info.DirectoryPath & "\temp") Then System.IO.Directory.Delete(My.Application.Info.DirectoryPath & "\temp", True)
        System.IO.Directory.CreateDirectory(My.Application.Info.DirectoryPath & "\temp")
        entriesoutside = False
        lstfiles.Items.Clear()
        ' This listing is only a check: the list is cleared right after it, and an escaping entry
        ' stops Load before Decompress, leaving the list empty.
        UnRar1.Lister(path)
        lstfiles.Items.Clear()
        If entriesoutside Then Exit Sub
        UnRar1.Decompress(path, My.Application.Info.DirectoryPath & "\temp")
        lstfiles.Items.Clear()
        UnRar1.Lister(path)
    End Sub

    Private Function isintemp(ByVal name As String) As Boolean
        ' The trailing separator keeps a sibling folder such as "temp2" from passing the prefix
        ' test.
        Dim basedir As String = System.IO.Path.GetFullPath(My.Application.Info.DirectoryPath & "\temp").TrimEnd("\"c) & System.IO.Path.DirectorySeparatorChar
        Dim full As String
        Try
            ' GetFullPath resolves "..", so a name such as "..\x" ends up outside basedir; a name
            ' that makes it throw counts as outside.
            full = System.IO.Path.GetFullPath(basedir & name)
        Catch
            Return False
        End Try
        Return full.StartsWith(basedir, StringComparison.OrdinalIgnoreCase)
    End Function

    Private Sub UnRar1_Progression(ByVal sender As System.Object, ByVal e As AxUnRarOCX.__UnRar_ProgressionEvent) Handles UnRar1.Progression
        ProgressBar1.Value = e.pourcent
    End Sub

    Private Function cleanuppath(ByVal mypath, ByVal fileextension) As Object
        ' Keeps the path up to the end of the first match of the extension; for "a\face.bin" and
        ' ".bin" the match is at 7, so 7 + 4 - 1 = 10 characters are kept.
        cleanuppath = mypath.ToString.Substring(0, InStr(mypath, fileextension.ToString.ToLower, CompareMethod.Binary) + Len(fileextension) - 1)
    End Function

    Private Sub UnRar1_RarFileChange(ByVal sender As System.Object, ByVal e As AxUnRarOCX.__UnRar_RarFileChangeEvent) Handles UnRar1.RarFileChange
        ' Runs for every entry event, so the list is never given an escaping name.
        If Not isintemp(e.fichierEnCours.NomFichier) Then
            entriesoutside = True
            Exit Sub
        End If
        If index = 2 Then
            If fso.GetExtensionName(e.fichierEnCours.NomFichier) = "png" Then lstfiles.Items.Add(New item(cleanuppath(e.fichierEnCours.NomFichier, ".png"), cleanuppath(My.Application.Info.DirectoryPath & "\temp\" & e.fichierEnCours.NomFichier, ".png")))
        Else
            If fso.GetExtensionName(e.fichierEnCours.NomFichier) = "bin" Then lstfiles.Items.Add(New item(cleanuppath(e.fichierEnCours.NomFichier, ".bin"), cleanuppath(My.Application.Info.DirectoryPath & "\temp\" & e.fichierEnCours.NomFichier, ".bin")))
            If fso.GetExtensionName(e.fichierEnCours.NomFichier) = "str" Then lstfiles.Items.Add(New item(cleanuppath(e.fichierEnCours.NomFichier, ".str"), cleanuppath(My.Application.Info.DirectoryPath & "\temp\" & e.fichierEnCours.NomFichier, ".str")))
        End If
    End Sub

    Private Sub lstfiles_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstfiles.DoubleClick
        ' A double-click acts as OK.
        cmdok_Click()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdcancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Dispose()
    End Sub

    Private Sub cmdok_Click()
        If lstfiles.SelectedIndex > -1 Then
            sfile = DirectCast(lstfiles.SelectedItem, item).path
        Else
            sfile = ""
        End If
        ' With no successful preview, ftype is "None", so this prompt appears; answering No keeps
        ' the dialog open with sfile already set.
        If ftype.ToLower <> targetfolder(index).ToLower Then
            If MsgBox("File does not seem to be a valid " & targetfolder(index) & " file" & vbCrLf & vbCrLf & "Import it anyway?", vbCritical Or vbQuestion Or vbYesNo Or vbDefaultButton1, "Invalid file?") = vbNo Then Exit Sub
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Dispose()
    End Sub

    Private Sub cmdok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdok.Click
        cmdok_Click()
    End Sub

    Private Sub lstfiles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstfiles.SelectedIndexChanged
        ' Errors are ignored, and ftype stays "None" when no preview loads.
        On Error Resume Next
        ' Resetting first keeps a failed preview from showing the previous entry's type.
        ftype = "None"
        PictureBox1.SizeMode = PictureBoxSizeMode.AutoSize
        PictureBox1.Visible = False
        If index = 2 Then
            PictureBox1.Visible = True
            PictureBox1.Load(DirectCast(lstfiles.SelectedItem, item).path.Replace("\", IO.Path.DirectorySeparatorChar))
            ' Errors resume at the next line, so this is set for index 2 even when the image fails
            ' to load.
            ftype = "Boots"
        End If
        ' Deleting the old bitmap first means the Exists test below only sees output from this
        ' selection.
        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\bin\temp.bmp") Then System.IO.File.Delete(My.Application.Info.DirectoryPath & "\bin\temp.bmp")
        If index = 0 Or index = 1 Then
            ExtractFaceTexture(DirectCast(lstfiles.SelectedItem, item).path, My.Application.Info.DirectoryPath & "\bin\temp.bmp")
            If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\bin\temp.bmp") = True Then
                PictureBox1.Load((My.Application.Info.DirectoryPath & "\bin\temp.bmp").Replace("\", IO.Path.DirectorySeparatorChar))
                ' A 128-pixel-high texture (130 with the border that AutoSize adds on Windows) is
                ' taken as a face texture; any other height counts as hair.
                If PictureBox1.Image.Height = 128 Then
                    ftype = "Faces"
                Else
                    ftype = "Hair"
                End If
                PictureBox1.Visible = True
            End If
        End If
        lblfname.Text = "File type: " & ftype & " File"
    End Sub
End Class
