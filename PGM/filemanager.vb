Public Class filemanager
    Public searchfile As String
    Public index As Long
    Public sfile As String

    ''' <summary>
    ''' Lists every file under gdbpath & targetfolder(index) by its path relative to that folder,
    ''' as map.txt holds it, for example "Team\Player.bin".
    ''' </summary>
    Private Sub fill_files(ByVal dir As String, ByVal rel As String)
        For Each d As String In IO.Directory.GetDirectories(dir)
            fill_files(d, rel & IO.Path.GetFileName(d) & "\")
        Next
        For Each f As String In IO.Directory.GetFiles(dir)
            If rel <> "" Or IO.Path.GetFileName(f).ToLower <> "map.txt" Then lstfiles.Items.Add(rel & IO.Path.GetFileName(f))
        Next
    End Sub

    Private Sub filemanager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sfile = ""
        lstfiles.Items.Clear()
        fill_files(gdbpath & targetfolder(index), "")
        lstfiles.SelectedIndex = lstfiles.FindStringExact(searchfile)
    End Sub

    ''' <summary>
    ''' sfile is a plain field, so the caller still reads it after Dispose.
    ''' </summary>
    Private Sub cmdok()
        If lstfiles.SelectedIndex = -1 Then Exit Sub
        sfile = lstfiles.Text
        DialogResult = Windows.Forms.DialogResult.OK
        Dispose()
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        cmdok()
    End Sub

    Private Sub lstfiles_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstfiles.DoubleClick
        cmdok()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        sfile = ""
        DialogResult = Windows.Forms.DialogResult.Cancel
        Dispose()
    End Sub
End Class
