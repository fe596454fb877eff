Imports System.Drawing
Imports System.Drawing.Imaging

''' <summary>
''' Tests the Players tab: browsing by category and team, player search, importing, assigning and
''' clearing entries, the hair transparency box, and saving. Each test starts on a fresh copy of the
''' sample install and drives Form2 through OnUI. Edits change the in-memory map lists in
''' common.lstmap, which Entry inspects (index 0 for faces, 1 for hair, as these tests use them),
''' and mark the tab "Players*". Only Save writes the map files, after which the marker is cleared.
''' </summary>
Public Class PlayersTests
    Private Shared Function Entry(ByVal index As Integer, ByVal id As Long) As Global.PGM.Form2.item
        ' FirstOrDefault returns Nothing when no entry has the id, which the clearing test relies
        ' on.
        Return Global.PGM.common.lstmap(index).Items.Cast(Of Global.PGM.Form2.item)().FirstOrDefault(Function(i) i.id = id)
    End Function

    Private Shared Sub SelectPlayer(ByVal name As String)
        ' When no row matches, FindStringExact gives -1, and setting SelectedIndex to -1 clears
        ' the selection.
        Main.lstplayers.SelectedIndex = Main.lstplayers.FindStringExact(name)
    End Sub

    <Fact>
    Public Sub BrowsingATeamShowsItsPlayersAndTheChosenPlayersEntries()
        StartProgram()
        OnUI(Sub()
                 ' Category 2 lists teams without "All Players", while category 4 below adds it as
                 ' the last item.
                 Main.cmbcat.SelectedIndex = 2
                 Assert.DoesNotContain("All Players", Main.cmbteam.Items.Cast(Of Object).Select(Function(x) x.ToString()))
                 Main.cmbteam.SelectedIndex = Main.cmbteam.FindStringExact("Arsenal")
                 Assert.Equal({"Ashley Cole", "Gilberto Silva", "José Reyes"}, Main.lstplayers.Items.Cast(Of Object).Select(Function(x) x.ToString()))
                 SelectPlayer("Ashley Cole")
                 ' Player 1's face and hair entries both name the same file, and the hair's third
                 ' map field shows as 128.
                 Assert.Equal("1, Ashley Cole", Main.lblpinfo1.Text)
                 Assert.Equal("England", Main.lblpinfo2.Text)
                 Assert.Equal("Arsenal", Main.lblpinfo3.Text)
                 Assert.Equal("Arsenal\Ashley Cole.bin", Main.txtface.Text)
                 Assert.Equal("Arsenal\Ashley Cole.bin", Main.txthair.Text)
                 Assert.Equal("128", Main.txthairt.Text)
                 Assert.Equal("Blue Boots.png", Main.txtboots.Text)
                 Assert.Equal(New Size(32, 16), Main.PictureBox1.Image.Size)
                 ' Viewing changes nothing.
                 Assert.Equal("Players", Main.tabplayer.Text)
                 ' Typing alone selects the matching player; no key press is needed.
                 Main.txtsearchlst.Text = "Gil"
                 Assert.Equal("Gilberto Silva", Main.lstplayers.Text)
                 Main.cmbcat.SelectedIndex = 4
                 Assert.Equal("All Players", Main.cmbteam.Items(Main.cmbteam.Items.Count - 1).ToString())
             End Sub)
    End Sub

    <Fact>
    Public Sub SearchListsMatchingPlayersWithAccentsFoldedAndJumpsToTheChosenOne()
        StartProgram()
        Dim listed As New List(Of String)
        OnUI(Sub()
                 ' Waits for the results to fill, records them, and double-clicks the first row to
                 ' pick that player.
                 OnForm = Function(f)
                              If TypeOf f IsNot Global.PGM.frmSearch Then Return False
                              Dim s As Global.PGM.frmSearch = CType(f, Global.PGM.frmSearch)
                              Do While s.lstsearch.Items.Count = 0
                                  Application.DoEvents()
                              Loop
                              listed.AddRange(s.lstsearch.Items.Cast(Of Object).Select(Function(x) x.ToString()))
                              s.lstsearch.SelectedIndex = 0
                              CallPrivate(s, "lstsearch_DoubleClick", s.lstsearch, EventArgs.Empty)
                              Return True
                          End Function
                 ' Two letters are rejected with a message before the search form opens, so
                 ' nothing is listed.
                 Main.txtsearch1.Text = "jo"
                 CallPrivate(Main, "txtsearch1_KeyPress", Main.txtsearch1, New KeyPressEventArgs(ChrW(13)))
                 Assert.Equal("Search criteria is too short (must be 5 letters minimum)", Messages.Last())
                 Assert.Empty(listed)
                 ' Four unaccented letters pass and match "José", so accents are folded when
                 ' matching.
                 Main.txtsearch1.Text = "jose"
                 CallPrivate(Main, "txtsearch1_KeyPress", Main.txtsearch1, New KeyPressEventArgs(ChrW(13)))
                 ' Each row is tab-separated: id, name, two empty columns, then the team.
                 Assert.Equal({"6" & vbTab & "José Reyes" & vbTab & vbTab & vbTab & "Arsenal"}, listed)
                 Assert.Equal("6, José Reyes", Main.lblpinfo1.Text)
                 ' The main form is usable again once the search form has chosen a player.
                 Assert.True(Main.Enabled)
             End Sub)
    End Sub

    <Fact>
    Public Sub ImportingAFaceCopiesItUnderTheClubTeamAndPointsTheEntryAtIt()
        StartProgram()
        ' A 64 by 128 BMP at the install root, outside the GDB, so the import must copy it in.
        Dim source As String = Path.Combine(Game, "new face.bin")
        Using b As New Bitmap(64, 128)
            b.Save(source, ImageFormat.Bmp)
        End Using
        OnUI(Sub()
                 SelectPlayer("John Terry")
                 ' This path answers the open-file dialog that the import button shows.
                 Answers.Enqueue(source)
                 Main.cmdface1.PerformClick()
                 ' The copy is byte-identical and is named after the player's team and name; this
                 ' player is id 2.
                 Assert.Equal(File.ReadAllBytes(source), File.ReadAllBytes(Path.Combine(Gdb, "Faces", "Chelsea", "John Terry.bin")))
                 Assert.Equal("Chelsea\John Terry.bin", Entry(0, 2).name)
                 Assert.Equal("Chelsea\John Terry.bin", Main.txtface.Text)
                 Assert.Equal("Players*", Main.tabplayer.Text)
                 ' With no player to import for, the import reports its error.
                 Main.cmbcat.SelectedIndex = 1
                 ' Category 1 with team index 2 has no players, so there is nobody to import for.
                 Main.cmbteam.SelectedIndex = 2
                 Assert.Equal(0, Main.lstplayers.Items.Count)
                 Answers.Enqueue(source)
                 Main.cmdface1.PerformClick()
                 Assert.Equal("An error occured while importing file" & vbCrLf & "File not imported", Messages.Last())
             End Sub)
    End Sub

    <Fact>
    Public Sub TheFileManagerAssignsAnExistingFile()
        StartProgram()
        Dim offered As New List(Of String)
        OnUI(Sub()
                 ' Records the offered files, picks id 3's file and confirms, so two players share
                 ' one file.
                 OnForm = Function(f)
                              If TypeOf f IsNot Global.PGM.filemanager Then Return False
                              Dim m As Global.PGM.filemanager = CType(f, Global.PGM.filemanager)
                              offered.AddRange(m.lstfiles.Items.Cast(Of Object).Select(Function(x) x.ToString()))
                              m.lstfiles.SelectedIndex = m.lstfiles.FindStringExact("Arsenal\Gilberto Silva.bin")
                              m.OK_Button.PerformClick()
                              Return True
                          End Function
                 SelectPlayer("John Terry")
                 Main.cmdfacemanager.PerformClick()
                 ' Only files already in the GDB Faces folder are offered, here the two from the
                 ' sample install.
                 Assert.Equal({"Arsenal\Ashley Cole.bin", "Arsenal\Gilberto Silva.bin"}, offered.OrderBy(Function(x) x))
                 Assert.Equal("Arsenal\Gilberto Silva.bin", Entry(0, 2).name)
                 Assert.Equal("Arsenal\Gilberto Silva.bin", Main.txtface.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub ClearingRemovesTheEntryFromTheMap()
        StartProgram()
        OnUI(Sub()
                 SelectPlayer("Ashley Cole")
                 ' Clearing the hair removes id 1's hair entry, and the box shows "#None"; the
                 ' face entry stays.
                 Main.cmdhairx.PerformClick()
                 Assert.Equal("#None", Main.txthair.Text)
                 Assert.Null(Entry(1, 1))
                 Assert.NotNull(Entry(0, 1))
             End Sub)
    End Sub

    <Fact>
    Public Sub HairTransparencyTakesDigitsUpTo255AndStores255AsNoField()
        StartProgram()
        OnUI(Sub()
                 SelectPlayer("Ashley Cole")
                 Dim letter As New KeyPressEventArgs("a"c)
                 ' The key handler marks letters as handled, which drops them, and lets digits
                 ' through.
                 CallPrivate(Main, "txthairt_KeyPress", Main.txthairt, letter)
                 Assert.True(letter.Handled)
                 Dim digit As New KeyPressEventArgs("7"c)
                 CallPrivate(Main, "txthairt_KeyPress", Main.txthairt, digit)
                 Assert.False(digit.Handled)
                 ' Each text change updates the entry at once, so 100 is stored as 100.
                 Main.txthairt.Text = "100"
                 Assert.Equal(100, Entry(1, 1).t)
                 ' A value over 255 is clamped to 255, and 255 is stored as -1 with the file name
                 ' unchanged; the saved line then has no third field.
                 Main.txthairt.Text = "300"
                 Assert.Equal("255", Main.txthairt.Text)
                 Assert.Equal(-1, Entry(1, 1).t)
                 Assert.Equal("Arsenal\Ashley Cole.bin", Entry(1, 1).name)
             End Sub)
    End Sub

    <Fact>
    Public Sub SaveWritesTheMapsGroupedByTeamAndClearsTheMarker()
        StartProgram()
        OnUI(Sub()
                 SelectPlayer("Ashley Cole")
                 ' Any edit enables Save, and saving disables it again and removes the "*" from
                 ' the tab.
                 Main.txthairt.Text = "200"
                 Assert.True(Main.SaveToolStripMenuItem.Enabled)
                 Main.SaveToolStripMenuItem.PerformClick()
                 Assert.Equal("Players", Main.tabplayer.Text)
                 Assert.False(Main.SaveToolStripMenuItem.Enabled)
             End Sub)
        ' The "# Last" line is left out of the comparison, and so are blank lines.
        Dim hair As String() = File.ReadAllLines(Path.Combine(Gdb, "Hair", "map.txt")).Where(Function(l) l <> "" AndAlso Not l.StartsWith("# Last")).ToArray()
        ' After a header comment, entries are grouped under a "# team" line and carry the edited
        ' 200.
        Assert.Equal({"# File Generated by Player GDB Manager by Galrito", "# Arsenal", "1,""Arsenal\Ashley Cole.bin"",200" & vbTab & "# Ashley Cole"}, hair)
        ' The first byte is '#', so the file begins with no byte-order mark.
        Assert.Equal(CByte(AscW("#"c)), File.ReadAllBytes(Path.Combine(Gdb, "Hair", "map.txt"))(0))
        Dim faces As String() = File.ReadAllLines(Path.Combine(Gdb, "Faces", "map.txt"))
        ' The Faces map is rewritten too and keeps id 3's entry.
        Assert.Contains("3,""Arsenal\Gilberto Silva.bin""" & vbTab & "# Gilberto Silva", faces)
    End Sub
End Class
