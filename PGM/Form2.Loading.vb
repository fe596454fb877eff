' Startup and loading for the main form. Form2_Load asks which game to manage, shows the splash
' screen and runs loadprog. loadprog finds the game executable and option file, opens the option
' file, creates the map folders and files, and fills the faces, hair, boots, balls and stadium
' lists. Most loaders read a map.txt twice: one pass counts lines for the splash progress bar, and
' one pass parses the entries. loadprog must run first, because it sets up the shared arrays
' lstmap, targetfolder and txt that readmap and updatemap index by 0, 1 and 2.
Option Explicit On
Imports System.IO
Imports Microsoft.Win32
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hooks hover images onto buttons that are direct children of each tab page, or one level down
    ''' inside a GroupBox; buttons nested any deeper are not hooked. Each call adds the handlers
    ''' again, and loadprog makes the only call.
    ''' </summary>
    Private Sub addbuttonevents()
        For Each c1 As Control In tab.Controls
            For Each c As Control In c1.Controls
                If TypeOf c Is GroupBox Then
                    For Each cc As Control In c.Controls
                        If TypeOf cc Is Button Then
                            AddHandler cc.MouseEnter, AddressOf ButtonsMouseEnter
                            AddHandler cc.MouseLeave, AddressOf ButtonsMouseLeave
                        End If
                    Next
                End If
                If TypeOf c Is Button Then
                    AddHandler c.MouseEnter, AddressOf ButtonsMouseEnter
                    AddHandler c.MouseLeave, AddressOf ButtonsMouseLeave
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Sender is late-bound, so this works for any control with an Image property. With On Error
    ''' Resume Next, a missing hover.jpg leaves the current image in place.
    ''' </summary>
    Private Sub ButtonsMouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error Resume Next
        Dim old As Image = sender.Image
        sender.Image = Image.FromFile(My.Application.Info.DirectoryPath & "\bin\styles\hover.jpg")
        ' The replaced image is released, so that its file is not held open.
        If sender.Image IsNot old And old IsNot Nothing Then old.Dispose()
    End Sub
    ''' <summary>
    ''' Mirror of ButtonsMouseEnter, restoring normal.jpg and releasing the hover image it replaces.
    ''' </summary>
    Private Sub ButtonsMouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error Resume Next
        Dim old As Image = sender.Image
        sender.Image = Image.FromFile(My.Application.Info.DirectoryPath & "\bin\styles\normal.jpg")
        If sender.Image IsNot old And old IsNot Nothing Then old.Dispose()
    End Sub
    ''' <summary>
    ''' Each tab page updates the save menu items when it gains focus.
    ''' </summary>
    Private Sub addtabevents()
        For Each tabs As Control In tab.TabPages
            AddHandler tabs.Enter, AddressOf tabEnter
            AddHandler tabs.Leave, AddressOf tabLeave
        Next
    End Sub

    ''' <summary>
    ''' An asterisk in a page title marks unsaved changes. If it appears after the first character,
    ''' all three save items are enabled. Otherwise the single save item stays off, and the loop
    ''' turns the other two back on when any page title holds an asterisk.
    ''' </summary>
    Private Sub tabEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        If sender.text.indexof("*") > 0 Then
            SaveToolStripMenuItem.Enabled = True
            ToolStripMenuItem2.Enabled = True
            SaveToolStripMenuItem1.Enabled = True
        Else
            SaveToolStripMenuItem.Enabled = False
            ToolStripMenuItem2.Enabled = False
            SaveToolStripMenuItem1.Enabled = False
            For Each tabs As Control In tab.TabPages
                If tabs.Text.IndexOf("*") > -1 Then
                    ToolStripMenuItem2.Enabled = True
                    SaveToolStripMenuItem1.Enabled = True
                End If
            Next
        End If
    End Sub
    Private Sub tabLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        If sender.text.indexof("*") Then
        End If
    End Sub
    ''' <summary>
    ''' Silently registers the archive control with regsvr32, using a path relative to the current
    ''' directory, before any other loading.
    ''' </summary>
    Sub loadprog()
        Call Shell("regsvr32 /s bin/UnRarOCX.ocx")
        ' If the registry key is absent, OpenSubKey gives Nothing and GetValue fails. Resume Next
        ' then leaves pesdir as it was, and the file check below asks for the executable instead.
        On Error Resume Next
        If game = "PES6" Then
            pesdir = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\KONAMIPES6\PES6\", False).GetValue("installdir") & "pes6.exe"
            ofdir = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) + "\KONAMI\Pro Evolution Soccer 6\save\folder1\KONAMI-WIN32PES6OPT"
        Else
            pesdir = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\KONAMIWEXU\WEXU\", False).GetValue("installdir") & "we2007.exe"
            ofdir = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) + "\KONAMI\Winning Eleven Pro Evolution Soccer 2007\save\folder1\KONAMI-WIN32WEXUOPT"
        End If
        ' From here on an error is reported, and loading goes on with the next step.
        On Error GoTo loaderr
        ' Only the first game choice falls back to asking for the executable. Both choices fall
        ' back to asking for the option file.
        If game = "PES6" Then
            If Not File.Exists(pesdir) Then
                MsgBox("Choose your PES6.exe", MsgBoxStyle.Exclamation, "Error")
                With OpenFileDialog1
                    .Title = "Select your PES6.exe"
                    .FileName = ""
                    .ShowDialog()
                    pesdir = .FileName
                End With
            End If
        End If
        If Not File.Exists(ofdir) Then
            With OpenFileDialog1
                .Title = "Select your PES6/WE2007 OPTION FILE"
                .FileName = ""
                .ShowDialog()
                ofdir = .FileName
            End With
        End If
        ' The paths are saved before the option file is opened, so a path that OpenOF rejects is
        ' still stored.
        My.Settings.opdir = ofdir
        My.Settings.pesdir = pesdir
        My.Settings.Save()
        ' A failed open or team read ends loading early, leaving the map lists empty.
        If Not OptionFile.OpenOF(ofdir) Then
            Exit Sub
        End If
        If game = "PES6" Then
            If Not OptionFile.ReadNatTeams(pesdir) Then
                Exit Sub
            End If
        End If
        If game = "PES6" Then
            If Not OptionFile.ReadNationality(pesdir) Then
                Exit Sub
            End If
        End If
        Dim i As Integer
        ' One SortedList for each of the three player map types: faces, hair and boots.
        For i = 0 To 2
            plist(i) = New SortedList
        Next
        Call setgdb()

        ' Index 0, 1 and 2 link each map type to its list box, its folder name and its text box,
        ' so that readmap and updatemap can work by index alone.
        lstmap(0) = lstfaces
        lstmap(1) = lsthair
        lstmap(2) = lstboots

        targetfolder(0) = "Faces"
        targetfolder(1) = "Hair"
        targetfolder(2) = "Boots"
        targetfolder(3) = "stadiums"
        targetfolder(4) = "balls"

        txt(0) = txtface
        txt(1) = txthair
        txt(2) = txtboots

        MakeSureDirectoryPathExists(gdbpath + "\stadiums\")
        MakeSureDirectoryPathExists(gdbpath + "\faces\")
        MakeSureDirectoryPathExists(gdbpath + "\boots\")
        MakeSureDirectoryPathExists(gdbpath + "\hair\")

        ' Creates an empty map.txt for faces, hair and boots on first run, so that readmap always
        ' has a file to open.
        For i = 0 To 2
            If Not File.Exists(gdbpath & targetfolder(i) & "\map.txt") Then
                fso.CreateTextFile(gdbpath & targetfolder(i) & "\map.txt")
            End If
        Next
        If Not File.Exists(gdbpath & "stadiums\map.txt") Then
            fso.CreateTextFile(gdbpath & "stadiums\map.txt")
        End If
        fill_lstdbbackup()
        fill_lstfilesbk()
        addbuttonevents()
        addtabevents()
        Call fill_lstteam()
        Call readallmap()
        Call loadballs()
        Call readHomeballmap()
        Call loadstadiums()

        ' The team combo starts on its last entry.
        cmbcatteam.SelectedIndex = 0
        cmbcat.SelectedIndex = 0
        cmbteam.SelectedIndex = cmbteam.Items.Count - 1

        cmbmapview.SelectedIndex = 0

        ' Each backup is copied only when it doesn't exist yet, so the first snapshot taken is
        ' never overwritten later.
        MakeSureDirectoryPathExists(My.Application.Info.DirectoryPath & "\Backup\")
        If Not File.Exists(My.Application.Info.DirectoryPath & "\Backup\map-faces.txt") Then
            File.Copy(gdbpath & "Faces\map.txt", My.Application.Info.DirectoryPath & "\Backup\map-faces.txt", True)
        End If
        If Not File.Exists(My.Application.Info.DirectoryPath & "\Backup\map-hair.txt") Then
            File.Copy(gdbpath & "Hair\map.txt", My.Application.Info.DirectoryPath & "\Backup\map-hair.txt", True)
        End If
        If Not File.Exists(My.Application.Info.DirectoryPath & "\Backup\map-boots.txt") Then
            File.Copy(gdbpath & "Boots\map.txt", My.Application.Info.DirectoryPath & "\Backup\map-boots.txt", True)
        End If
        If Not File.Exists(My.Application.Info.DirectoryPath & "\Backup\map-stadiums.txt") Then
            File.Copy(gdbpath & "stadiums\map.txt", My.Application.Info.DirectoryPath & "\Backup\map-stadiums.txt", True)
        End If
        If Not File.Exists(My.Application.Info.DirectoryPath & "\Backup\map-balls.txt") Then
            File.Copy(gdbpath & "balls\map.txt", My.Application.Info.DirectoryPath & "\Backup\map-balls.txt", True)
        End If
        Exit Sub
' Reports the error, then Resume Next goes on with the statement after the one that failed, so one
' bad step doesn't stop the rest of loading.
loaderr:
        MsgBox("An error occurred while loading application" & vbCrLf & Err.Description, MsgBoxStyle.Critical, "Error Loading")
        Resume Next
    End Sub
    ''' <summary>
    ''' Fills teamlist from the stadium map, using the parsed id as key and the stadium name as
    ''' value, then loads each stadium folder's details.
    ''' </summary>
    Private Sub loadstadiums()
        Dim lc As Long = 0
        Dim linecount As Long = 0
        SplashScreen.lblstatus.Text = "Loading Stadiums Entries"
        SplashScreen.lblstatus.Refresh()

        Dim dr As Scripting.TextStream
        dr = fso.OpenTextFile(gdbpath & "stadiums\map.txt")
        ' The first pass only counts lines, so that progress can be a fraction. An empty file
        ' skips the second loop and never divides by zero.
        Do While Not dr.AtEndOfStream
            dr.SkipLine()
            linecount = linecount + 1
        Loop
        dr.Close()
        dr = Nothing
        dr = fso.OpenTextFile(gdbpath & "stadiums\map.txt")
        teamlist.Clear()
        While Not dr.AtEndOfStream
            lc += 1
            ' Stadium entries fill only 80 percent of the bar; it is set to 100 after the info
            ' load.
            SplashScreen.ProgressBar1.Value = (lc / linecount) * 80
            Dim line As String = dr.ReadLine()
            ' InStr gives the comma's position, and the Boolean tests act as -1 or 0 in the
            ' bitwise And. For "12,Arena", 3 And -1 And -1 is 3, which is nonzero, so the line is
            ' kept. A leading "#" or a non-numeric first character gives 0, so the line is
            ' skipped.
            If InStr(line, ",") And Not line.StartsWith("#") And IsNumeric(Strings.Left(line, 1)) Then
                ' Where ids repeat, the first line wins, and later duplicates are ignored.
                If Not teamlist.ContainsKey(CInt(getidmap(line))) Then
                    teamlist.Add(CInt(getidmap(line)), getstadnamemap(line))
                End If
            End If
        End While
        dr.Close()
        dr = Nothing
        SplashScreen.lblstatus.Text = "Loading Stadiums Info"
        SplashScreen.lblstatus.Refresh()
        loadstadiuminfo(gdbpath & "stadiums\")
        SplashScreen.ProgressBar1.Value = 100
        SplashScreen.ProgressBar2.Value = 80
    End Sub


    ''' <summary>
    ''' Adds one stadlist entry per subfolder, keyed by folder name. A folder without info.txt still
    ''' gets an entry, with empty built, capacity and city.
    ''' </summary>
    Private Sub loadstadiuminfo(ByVal dir)
        stadlist.Clear()
        For Each d As String In IO.Directory.GetDirectories(dir)
            Dim built As String = ""
            Dim capacity As String = ""
            Dim city As String = ""
            If File.Exists(d & "\info.txt") Then
                fsostream = fso.OpenTextFile(d & "\info.txt")
                Do While Not fsostream.AtEndOfStream
                    Dim s As String = fsostream.ReadLine()
                    ' Keys match with case and spaces ignored. The value is the text between the
                    ' first and second "=", cut at "#" and trimmed: "Capacity = 45000 # approx"
                    ' gives "45000". A later line with the same key overrides an earlier one.
                    If s.Trim().ToLower().Replace(" ", "").StartsWith("built=") Then
                        If Trim(Split(s, "=")(1)).IndexOf("#") > -1 Then
                            built = Trim(Split(s, "=")(1)).Split("#")(0).Trim()
                        Else
                            built = Trim(Split(s, "=")(1))
                        End If
                    End If
                    If s.Trim().ToLower().Replace(" ", "").StartsWith("capacity=") Then
                        If Trim(Split(s, "=")(1)).IndexOf("#") > -1 Then
                            capacity = Trim(Split(s, "=")(1)).Split("#")(0).Trim()
                        Else
                            capacity = Trim(Split(s, "=")(1))
                        End If
                    End If
                    If s.Trim().ToLower().Replace(" ", "").StartsWith("city=") Then
                        If Trim(Split(s, "=")(1)).IndexOf("#") > -1 Then
                            city = Trim(Split(s, "=")(1)).Split("#")(0).Trim()
                        Else
                            city = Trim(Split(s, "=")(1))
                        End If
                    End If
                Loop
                fsostream.Close()
                fsostream = Nothing
            End If
            stadlist.Add(IO.Path.GetFileName(d), New stadinfo(built, capacity, city))

        Next
    End Sub

    ''' <summary>
    ''' Removes the temp folder and everything in it. Reload then discards any settings changed in
    ''' memory but not saved.
    ''' </summary>
    Private Sub Form2_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        If Directory.Exists(My.Application.Info.DirectoryPath & "\temp") Then Directory.Delete(My.Application.Info.DirectoryPath & "\temp", True)
        My.Settings.Reload()
    End Sub

    Private Sub Form2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ER
        Me.Text = "Player GDB Manager " & String.Format("Version {0}", My.Application.Info.Version.ToString)
        ' The form stays hidden while the game chooser is open. Cancel ends the whole process at
        ' once.
        Me.Hide()
        Dim ds As DialogResult
        With splashgame
            ds = .ShowDialog()
            game = .game
        End With
        If ds = Windows.Forms.DialogResult.Cancel Then
            End
        End If

        SplashScreen.Show()
        SplashScreen.Refresh()
        loadprog()



        Me.Show()
        SplashScreen.Hide()
        ' Associates the .pgk extension with this executable, passing the opened file as a quoted
        ' argument. This needs write access to the classes root; failure jumps to ER.
        Dim myKey, myKey1, mykey2 As RegistryKey
        myKey = Registry.ClassesRoot
        myKey1 = myKey.CreateSubKey(".pgk")
        myKey1.SetValue("", "myNewExtention")
        mykey2 = myKey.CreateSubKey("myNewExtention\Shell\open\command")
        mykey2.SetValue("", """" & Application.ExecutablePath & """ ""%1""")
        Exit Sub
ER:
        MsgBox("An error occurred while loading application" & vbCrLf & Err.Description, MsgBoxStyle.Critical, "Error Loading")
    End Sub
    ''' <summary>
    ''' Loads the three player maps in index order, moving the overall bar to 25, 50 and 75 after
    ''' each one.
    ''' </summary>
    Private Sub readallmap()
        SplashScreen.lblstatus.Text = "Loading Faces map.txt entries"
        SplashScreen.lblstatus.Refresh()
        readmap(gdbpath, 0)
        SplashScreen.ProgressBar2.Value = 25
        SplashScreen.lblstatus.Text = "Loading Hair map.txt entries"
        SplashScreen.lblstatus.Refresh()
        readmap(gdbpath, 1)
        SplashScreen.ProgressBar2.Value = 50
        SplashScreen.lblstatus.Text = "Loading Boots map.txt entries"
        SplashScreen.lblstatus.Refresh()
        readmap(gdbpath, 2)
        SplashScreen.ProgressBar2.Value = 75
    End Sub

    ''' <summary>
    ''' Replaces the list for map type index with one item per valid line. Each item holds the id,
    ''' the name, the player's team, a value from gettmap, and False; entries added in updatemap
    ''' carry True instead.
    ''' </summary>
    Private Sub readmap(ByVal mpath As String, ByVal index As Integer)
        Dim lc As Long = 0
        Dim linecount As Long = 0

        Dim dr As Scripting.TextStream
        dr = fso.OpenTextFile(mpath & targetfolder(index) & "\map.txt")
        Do While Not dr.AtEndOfStream
            dr.SkipLine()
            linecount = linecount + 1
        Loop
        dr.Close()
        dr = Nothing
        dr = fso.OpenTextFile(mpath & targetfolder(index) & "\map.txt")

        lstmap(index).Items.Clear()
        While Not dr.AtEndOfStream
            lc += 1
            SplashScreen.ProgressBar1.Value = (lc / linecount) * 100
            Dim line As String = dr.ReadLine()
            If InStr(line, ",") And Not line.StartsWith("#") And IsNumeric(Strings.Left(line, 1)) Then
                lstmap(index).Items.Add(New item(getidmap(line), getnamemap(line), getplayerteamid(getidmap(line), True), gettmap(line), False))
            End If
        End While
        dr.Close()
        dr = Nothing

    End Sub
    ''' <summary>
    ''' Replaces the selected player's entry in one map list. The first item with a matching id is
    ''' removed. A new item is then added unless the selection is "#None", so choosing "#None"
    ''' clears the player's mapping.
    ''' </summary>
    Private Sub updatemap(ByVal index)
        For i As Double = 0 To lstmap(index).Items.Count - 1
            If CType(lstplayers.SelectedItem, item).id = CType(lstmap(index).Items.Item(i), item).id Then
                lstmap(index).Items.RemoveAt(i)
                Exit For
            End If
        Next
        ' Only hair takes a numeric value. The text is clamped to 0..255, and 255 is stored as -1,
        ' the same as an empty or non-numeric value: "300" becomes 255 and then -1, while "12"
        ' stays 12.
        If index = 1 Then
            Dim hr As Integer
            If IsNumeric(txthairt.Text) And Len(txthairt.Text) > 0 Then
                If CInt(txthairt.Text) > 255 Then txthairt.Text = 255
                If CInt(txthairt.Text) < 0 Then txthairt.Text = 0
                hr = CInt(txthairt.Text)
                If hr >= 255 Then hr = -1
                If selection(index) <> "#None" Then lstmap(index).Items.Add(New item(CType(lstplayers.SelectedItem, item).id, selection(index), getplayerteamid(CType(lstplayers.SelectedItem, item).id, True), hr, True))
            Else
                If selection(index) <> "#None" Then lstmap(index).Items.Add(New item(CType(lstplayers.SelectedItem, item).id, selection(index), getplayerteamid(CType(lstplayers.SelectedItem, item).id, True), -1, True))
            End If
        Else
            If selection(index) <> "#None" Then lstmap(index).Items.Add(New item(CType(lstplayers.SelectedItem, item).id, selection(index), getplayerteamid(CType(lstplayers.SelectedItem, item).id, True), -1, True))
        End If
        ' Updates the save state of the current tab after the change.
        enabletabsave(tab.SelectedIndex)
    End Sub
    ''' <summary>
    ''' The first call scans the option file's two player id ranges and skips empty names. The
    ''' result is cached in lstplayerscache, so later calls copy the cache instead of scanning
    ''' again.
    ''' </summary>
    Private Sub fill_playerslist()
        lstplayers.Items.Clear()
        SplashScreen.lblstatus.Text = "Loading All Players"
        SplashScreen.lblstatus.Refresh()
        lblprogress.Text = "Loading All Player(s)"
        lblprogress.Refresh()
        If lstplayerscache.Items.Count > 0 Then
            ProgressBar1.Value = 50
            lstplayers.Items.AddRange(lstplayerscache.Items)
            ProgressBar1.Value = 100
        Else
            Dim pid As Long
            Dim pname As String
            For pid = 0 To 4783
                SplashScreen.ProgressBar1.Value = (pid / 4783) * 100
                ProgressBar1.Value = (pid / 4783) * 100
                ProgressBar1.Refresh()

                pname = OptionFile.GetPlayerName(pid)
                If pname <> "" Then
                    lstplayers.Items.Add(New item(pid, pname))
                End If
            Next
            ' The progress here is pid divided by 32952, so the bar already starts near full for
            ' this second range.
            For pid = 32768 To 32952
                SplashScreen.ProgressBar1.Value = (pid / 32952) * 100
                ProgressBar1.Value = (pid / 32952) * 100
                ProgressBar1.Refresh()
                pname = OptionFile.GetPlayerName(pid)
                If pname <> "" Then
                    lstplayers.Items.Add(New item(pid, pname))
                End If
            Next

            lstplayerscache.Items.AddRange(lstplayers.Items)
            SplashScreen.ProgressBar2.Value = 100
        End If

        ProgressBar1.Value = 0

        lblprogress.Text = "Player(s) Loaded"
    End Sub

End Class
