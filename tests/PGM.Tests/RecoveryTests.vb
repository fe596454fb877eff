''' <summary>
''' Drives the main window's backup and restore buttons on a freshly started program and then checks
''' the folders on disk. File backups and db backups share PGM_backups, with db backups under its db
''' subfolder; Backups leaves that subfolder out, so it counts file backups alone. The
''' restore-original test clears a Backup folder beside the test assembly before starting. The
''' settings test saves settings, restarts on the same install, and then puts the saved values back
''' so they do not carry into later tests.
''' </summary>
Public Class RecoveryTests
    Private Shared Function Backups() As String()
        Return Directory.GetDirectories(Path.Combine(Gdb, "PGM_backups")).Select(Function(d) Path.GetFileName(d)).Where(Function(d) d <> "db").ToArray()
    End Function

    <Fact>
    Public Sub FilesBackupCopiesEveryFolderAndRestoreBringsThemBack()
        StartProgram()
        OnUI(Sub()
                 Press(Main.cmdbackup)
                 Assert.Equal(1, Main.lstfilesbk.Items.Count)
             End Sub)
        ' Single also asserts that the one press made exactly one backup folder.
        Dim backup As String = Path.Combine(Gdb, "PGM_backups", Backups().Single())
        For Each folder As String In {"Faces", "Hair", "Boots", "stadiums", "balls"}
            Assert.True(File.Exists(Path.Combine(backup, folder, "map.txt")), folder)
        Next
        ' Face files are copied too, not only the maps.
        Assert.True(File.Exists(Path.Combine(backup, "Faces", "Arsenal", "Ashley Cole.bin")))
        ' Damages the live install by removing one face and emptying the faces map, so the restore
        ' has something to bring back.
        File.Delete(Path.Combine(Gdb, "Faces", "Arsenal", "Ashley Cole.bin"))
        File.WriteAllText(Path.Combine(Gdb, "Faces", "map.txt"), "")
        OnUI(Sub()
                 Press(Main.cmdrestore)
                 ' Two faces again, as at the start, shows that the emptied map came back.
                 Assert.Equal(2, Main.lstfaces.Items.Count)
                 ' A db backup is not listed among the file backups.
                 Press(Main.cmdbackupdb)
                 Assert.Equal(1, Main.lstfilesbk.Items.Count)
                 ' A copy that fails leaves the current folder in place.
                 Directory.Delete(Path.Combine(backup, "balls"), True)
                 Press(Main.cmdrestore)
                 Assert.Equal("An error occured" & vbCrLf & " Restore failed", Messages.Last())
                 Press(Main.cmddelbackup)
                 Assert.Equal(0, Main.lstfilesbk.Items.Count)
             End Sub)
        ' The face deleted earlier came back with the first restore, the one that succeeded.
        Assert.True(File.Exists(Path.Combine(Gdb, "Faces", "Arsenal", "Ashley Cole.bin")))
        Assert.True(File.Exists(Path.Combine(Gdb, "balls", "map.txt")))
        ' The db backup made above is still on disk, but Backups skips the db folder. Empty
        ' therefore means the file backup folder itself is gone.
        Assert.Empty(Backups())
    End Sub

    <Fact>
    Public Sub DbBackupCopiesEachMapAndRestoreReloadsThem()
        StartProgram()
        OnUI(Sub()
                 Press(Main.cmdbackupdb)
                 Assert.Equal(1, Main.lstdbbackup.Items.Count)
             End Sub)
        ' Db backups sit one level deeper, under PGM_backups\db.
        Dim backup As String = Directory.GetDirectories(Path.Combine(Gdb, "PGM_backups", "db")).Single()
        For Each folder As String In {"Faces", "Hair", "Boots", "stadiums", "balls"}
            Assert.True(File.Exists(Path.Combine(backup, folder, "map.txt")), folder)
        Next
        ' Emptying the hair map gives the restore something visible to undo: lsthair goes back to
        ' one item.
        File.WriteAllText(Path.Combine(Gdb, "Hair", "map.txt"), "")
        OnUI(Sub()
                 Press(Main.cmdrestoredb)
                 Assert.Equal(1, Main.lsthair.Items.Count)
                 Press(Main.cmddelbackupdb)
                 Assert.Equal(0, Main.lstdbbackup.Items.Count)
             End Sub)
        ' The restored hair map matches the original one-line map, line for line.
        Assert.Equal({"1,""Arsenal\Ashley Cole.bin"",128" & vbTab & "# Ashley Cole"}, Lines("Hair/map.txt"))
        ' Deleting the db backup removes its folder from disk as well as from the list.
        Assert.False(Directory.Exists(backup))
    End Sub

    <Fact>
    Public Sub RestoreOriginalPutsBackTheMapsOfTheFirstStart()
        Dim originals As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Backup")
        ' The Backup folder beside the test assembly is removed first, so whatever
        ' restore-original brings back was taken during this run's start.
        If Directory.Exists(originals) Then Directory.Delete(originals, True)
        StartProgram()
        OnUI(Sub()
                 Main.cmdfacex.PerformClick()
                 Main.TextBox2.Text = "fever"
                 Press(Main.cmddelball)
                 Main.ToolStripMenuItem2.PerformClick()
             End Sub)
        ' By the end of those edits the balls map on disk is empty.
        Assert.Empty(Lines("balls/map.txt"))
        OnUI(Sub()
                 Press(Main.cmdrestoreoriginal)
                 Assert.Equal(1, Main.lstball.Items.Count)
             End Sub)
        ' Restore-original brings back the balls map and leaves the faces and boots maps at their
        ' starting sizes of two lines and one.
        Assert.Equal({"""Fevernova"",""ball.bin"",""textures\fevernova.png"""}, Lines("balls/map.txt"))
        Assert.Equal(2, Lines("Faces/map.txt").Length)
        Assert.Equal(1, Lines("Boots/map.txt").Length)
    End Sub

    <Fact>
    Public Sub SettingsChangedOnTheTabAreKeptAfterASaveAndARestart()
        ' A uniquely named temp folder, so the chosen directory cannot match a value left over
        ' from another run.
        Dim packs As String = Path.Combine(Path.GetTempPath(), "packs-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(packs)
        StartProgram()
        OnUI(Sub()
                 Main.tab.SelectedTab = Main.Tabsettings
                 Assert.Equal(Game & "/pes6.exe", Main.txtpesdir.Text)
                 ' Each queued answer goes to the press that follows it: first the faces folder,
                 ' then the boots folder.
                 Answers.Enqueue(packs)
                 Press(Main.cmdfaceset)
                 Answers.Enqueue(packs)
                 Press(Main.cmdbootsset)
                 Main.chkorganiseball.Checked = True
                 ' The option file dialog keeps no filter from the game exe dialog.
                 Answers.Enqueue(Game & "/pes6.exe")
                 Press(Main.cmdpesdir)
                 Answers.Enqueue(Game & "/KONAMI-WIN32PES6OPT")
                 Press(Main.cmdof)
                 Assert.Equal("", Main.OpenFileDialog1.Filter)
                 Assert.Equal({packs, packs}, {Main.txtfacesdir.Text, Main.txtbootsdir.Text})
                 ' The asterisk in the tab title marks unsaved settings until the save below.
                 Assert.Equal("Settings*", Main.Tabsettings.Text)
                 Main.SaveToolStripMenuItem.PerformClick()
             End Sub)
        ' A restart on the same install must show the saved values, not the defaults.
        StartProgramOnSameInstall()
        OnUI(Sub()
                 Main.tab.SelectedTab = Main.Tabsettings
                 Assert.Equal({packs, packs}, {Main.txtfacesdir.Text, Main.txtbootsdir.Text})
                 Assert.True(Main.chkorganiseball.Checked)
                 ' These three settings outlive a restart, as just shown, so they are put back and
                 ' saved to keep them out of later tests.
                 Global.PGM.My.MySettings.Default.facesdir = ""
                 Global.PGM.My.MySettings.Default.bootsdir = ""
                 Global.PGM.My.MySettings.Default.organiseball = False
                 Global.PGM.My.MySettings.Default.Save()
             End Sub)
    End Sub
End Class
