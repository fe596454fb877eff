Imports System.Drawing

Public Class StadiumsTests
    ''' <summary>
    ''' The seven subfolders a stadium needs. The import test builds a complete stadium from all of
    ''' them and an incomplete one from the first alone.
    ''' </summary>
    Private Shared ReadOnly Weathers As String() = {"1_day_fine", "2_day_rain", "3_day_snow", "4_night_fine", "5_night_rain", "6_night_snow", "adboards_tex"}

    ''' <summary>
    ''' Switches to the stadium tab, picks category 0 and types the search text. The tests rely on
    ''' this selecting the matching team; for example, "Ars" gives Arsenal.
    ''' </summary>
    Private Shared Sub ChooseTeam(ByVal name As String)
        Main.tab.SelectedTab = Main.Tabstad
        Main.cmbcatteam.SelectedIndex = 0
        Main.txtsearchteam.Text = name
    End Sub


    <Fact>
    Public Sub ChoosingATeamShowsItsStadiumInfoAndPreview()
        StartProgram()
        OnUI(Sub()
                 ' Arsenal starts with Highbury, whose info supplies built, capacity and city, and
                 ' whose preview is 32 by 32.
                 ChooseTeam("Ars")
                 Assert.Equal("Arsenal", Main.lstteams.Text)
                 Assert.Equal("Highbury", Main.txtstadium.Text)
                 Assert.Equal({"1913", "38419", "London"}, {Main.txtstadbuilt.Text, Main.txtstadcap.Text, Main.txtstadcity.Text})
                 Assert.Equal(New Size(32, 32), Main.PicStad.Image.Size)
                 ' Category 1 lists national teams first. England has no stadium, so the field
                 ' shows #None and the picture becomes a 16 by 16 image.
                 Main.cmbcatteam.SelectedIndex = 1
                 Assert.Equal({"England", "Brazil"}, Main.lstteams.Items.Cast(Of Object).Take(2).Select(Function(x) x.ToString()))
                 Assert.Equal("#None", Main.txtstadium.Text)
                 Assert.Equal(New Size(16, 16), Main.PicStad.Image.Size)
             End Sub)
    End Sub

    <Fact>
    Public Sub ClearingAndSavingLeaveTheTeamOutOfTheMap()
        StartProgram()
        OnUI(Sub()
                 ChooseTeam("Ars")
                 ' Clearing marks the tab as Teams*, which means unsaved; the save then writes the
                 ' map.
                 Press(Main.cmdstadx)
                 Assert.Equal("#None", Main.txtstadium.Text)
                 Assert.Equal("Teams*", Main.Tabstad.Text)
                 Main.SaveToolStripMenuItem.PerformClick()
             End Sub)
        ' Arsenal was the only team in the stadium map, so clearing it leaves the file empty.
        Assert.Empty(Lines("stadiums/map.txt"))
    End Sub

    <Fact>
    Public Sub TheManagerEditsRenamesAndAssignsStadiums()
        ' Put runs before the start, so an Emirates folder holding only a built line exists when
        ' the program loads.
        StartProgram(Sub() Put("stadiums/Emirates/info.txt", "built = 2006"))
        Dim listed As New List(Of String)
        OnUI(Sub()
                 ChooseTeam("Chel")
                 ' The dialog handler records the stadium list, picks Emirates, edits its city,
                 ' then presses Button1 and OK. The stadium picked in the dialog ends up assigned
                 ' to Chelsea, team 65.
                 OnForm = OnDialog(Of Global.PGM.frmstad)(Sub(m)
                                      listed.AddRange(m.lststad.Items.Cast(Of Object).Select(Function(x) x.ToString()))
                                      m.lststad.SelectedIndex = m.lststad.FindStringExact("Emirates")
                                      m.txtstadcity.Text = "Islington"
                                      ' Setting Text from code raises no KeyUp, so the private
                                      ' KeyUp handler is invoked by hand to register the edit.
                                      CallPrivate(m, "txtstadcity_KeyUp", m.txtstadcity, New KeyEventArgs(Keys.A))
                                      m.Button1.PerformClick()
                                      m.OK_Button.PerformClick()
                                  End Sub)
                 Press(Main.cmdmanagestad)
                 Assert.Equal({"Emirates", "Highbury"}, listed)
                 Assert.Equal("Emirates", Main.txtstadium.Text)
                 Assert.Equal("Islington", Main.txtstadcity.Text)
                 Assert.Equal("Emirates", Main.teamlist(65))
                 ChooseTeam("Ars")
                 ' The queued name answers the prompt from cmddel, which renames Highbury to it.
                 ' Pressing Cancel afterwards does not undo the rename.
                 Answers.Enqueue("Arsenal Stadium")
                 OnForm = OnDialog(Of Global.PGM.frmstad)(Sub(m)
                                      Assert.Equal("Highbury", m.lststad.Text)
                                      m.cmddel.PerformClick()
                                      m.Cancel_Button.PerformClick()
                                  End Sub)
                 Press(Main.cmdmanagestad)
                 Assert.Equal("Arsenal Stadium", Main.teamlist(64))
             End Sub)
        ' The city edit is written into the stadium's info file.
        Assert.Contains("city = Islington", File.ReadAllLines(Path.Combine(Gdb, "stadiums", "Emirates", "info.txt")))
        Assert.True(File.Exists(Path.Combine(Gdb, "stadiums", "Arsenal Stadium", "preview.png")))
        Assert.False(Directory.Exists(Path.Combine(Gdb, "stadiums", "Highbury")))
        ' The renamed line is accepted from either the Lines helper or the file under Gdb read
        ' directly.
        Assert.Contains("64,""Arsenal Stadium""" & vbTab & "#Arsenal", Lines("stadiums/map.txt").Concat(File.ReadAllLines(Path.Combine(Gdb, "stadiums", "map.txt"))))
    End Sub

    <Fact>
    Public Sub DeletingAStadiumRemovesItsFolderAndTheTeamsEntries()
        StartProgram()
        OnUI(Sub()
                 ChooseTeam("Ars")
                 OnForm = OnDialog(Of Global.PGM.frmstad)(Sub(m)
                                      ' cmddelfolder removes Highbury's folder, Arsenal's teamlist
                                      ' entry and the stadlist key. Pressing Cancel afterwards
                                      ' does not bring them back.
                                      m.cmddelfolder.PerformClick()
                                      m.Cancel_Button.PerformClick()
                                  End Sub)
                 Press(Main.cmdmanagestad)
                 Assert.False(Main.teamlist.ContainsKey(64))
                 Assert.False(Main.stadlist.ContainsKey("Highbury"))
             End Sub)
        Assert.False(Directory.Exists(Path.Combine(Gdb, "stadiums", "Highbury")))
        ' With Arsenal's entry gone, the stadium map is empty on disk even though no save was
        ' pressed.
        Assert.Empty(Lines("stadiums/map.txt"))
    End Sub

    <Fact>
    Public Sub ImportingCopiesACompleteStadiumAndRefusesAnIncompleteOne()
        Dim complete As String = Path.Combine(Path.GetTempPath(), "stad-" & Guid.NewGuid().ToString("N"), "New Ground")
        For Each w As String In Weathers
            Directory.CreateDirectory(Path.Combine(complete, w))
        Next
        ' The info keys are capitalised here, and a line without "=" sits between them. The
        ' expected fields show that the capitalised keys are read and that the line without "=" is
        ' not taken as the built value.
        File.WriteAllText(Path.Combine(complete, "info.txt"), "Built = 2001" & vbCrLf & "Built for Leeds United" & vbCrLf & "Capacity = 30000" & vbCrLf & "City = Leeds")
        Dim incomplete As String = Path.Combine(Path.GetDirectoryName(complete), "Broken")
        ' Broken has only the first weather folder, so the import must refuse it and name a
        ' missing folder such as adboards_tex.
        Directory.CreateDirectory(Path.Combine(incomplete, "1_day_fine"))
        StartProgram()
        OnUI(Sub()
                 ChooseTeam("Chel")
                 Answers.Enqueue(incomplete)
                 Press(Main.cmdimportstad)
                 Assert.StartsWith("Required Folder(s) missing", Messages.Last())
                 Assert.Contains("adboards_tex", Messages.Last())
                 Assert.False(Directory.Exists(Path.Combine(Gdb, "stadiums", "Broken")))
                 ' Two answers are queued: the stadium folder, then the name it is copied under.
                 Answers.Enqueue(complete)
                 Answers.Enqueue("Leeds Road")
                 Press(Main.cmdimportstad)
                 ' The imported stadium is assigned to Chelsea, and its info fills the fields
                 ' right away.
                 Assert.Equal("Leeds Road", Main.teamlist(65))
                 Assert.Equal({"2001", "30000", "Leeds"}, {Main.txtstadbuilt.Text, Main.txtstadcap.Text, Main.txtstadcity.Text})
             End Sub)
        ' The whole folder is copied, including the last required subfolder.
        Assert.True(Directory.Exists(Path.Combine(Gdb, "stadiums", "Leeds Road", "adboards_tex")))
    End Sub

    <Fact>
    Public Sub HomeBallsAreChosenRemovedAndSavedWithTheStadiums()
        StartProgram()
        OnUI(Sub()
                 ChooseTeam("Chel")
                 ' #None comes before the ball names.
                 Assert.Equal({"#None", "Fevernova"}, Main.cmbHomeBall.Items.Cast(Of Object).Select(Function(x) x.ToString()))
                 ' A ball search that finds nothing leaves the home ball free to change.
                 Main.TextBox2.Text = "zz"
                 ' Chelsea gets Fevernova. Arsenal gets it too but then loses it to
                 ' cmdDelHomeBall, so only Chelsea's choice is saved.
                 Main.cmbHomeBall.SelectedIndex = 1
                 ChooseTeam("Ars")
                 Main.cmbHomeBall.SelectedIndex = 1
                 Press(Main.cmdDelHomeBall)
                 Assert.Equal("#None", Main.cmbHomeBall.Text)
                 Main.SaveToolStripMenuItem.PerformClick()
             End Sub)
        ' Home balls are saved to a map of their own: the team id and ball name, then the team
        ' name after a tab. The stadium map is written alongside with Arsenal's line unchanged.
        Assert.Equal({"65,""Fevernova""" & vbTab & "#Chelsea"}, Lines("balls/home_map.txt"))
        Assert.Equal({"64,""Highbury""" & vbTab & "#Arsenal"}, Lines("stadiums/map.txt"))
        ' After the restart, Chelsea's home ball is read back into the combo.
        StartProgramOnSameInstall()
        OnUI(Sub()
                 ChooseTeam("Chel")
                 Assert.Equal("Fevernova", Main.cmbHomeBall.Text)
             End Sub)
    End Sub
End Class
