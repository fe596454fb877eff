''' <summary>
''' Checks the map view and the GDB clean-up commands against a fresh copy of the sample install.
''' Each test passes StartProgram an optional action that seeds or edits GDB files before the
''' program loads them. It then drives Form2 through OnUI and reads the results from the message
''' texts in Messages and from the files left on disk.
''' </summary>
Public Class MapToolsTests
    <Fact>
    Public Sub TheMapViewShowsEachMapAndFindsTextIgnoringCase()
        StartProgram()
        OnUI(Sub()
                 Main.tab.SelectedTab = Main.Tabmap
                 ' The label has one line per map, and the sample install has two Faces entries
                 ' and one Hair entry.
                 Assert.StartsWith("2 entries in Faces map.txt" & vbCrLf & "1 entries in Hair map.txt", Main.lblnummap.Text)
                 Main.cmbmapview.SelectedIndex = 3
                 Assert.Contains("64,""Highbury""", Main.txtmapview.Text)
                 Main.cmbmapview.SelectedIndex = 4
                 Assert.Contains("""Fevernova""", Main.txtmapview.Text)
                 Main.cmbmapview.SelectedIndex = 0
                 ' Setting the text alone selects the first match, and the lower-case query finds
                 ' "Arsenal", so matching ignores case.
                 Main.txtsearchmap.Text = "arsenal"
                 Dim first As Integer = Main.txtmapview.Text.IndexOf("Arsenal")
                 Assert.Equal(first, Main.txtmapview.SelectionStart)
                 ' Enter moves the selection to the next match, found by searching from one past
                 ' the first.
                 CallPrivate(Main, "txtsearchmap_KeyPress", Main.txtsearchmap, New KeyPressEventArgs(ChrW(13)))
                 Assert.Equal(Main.txtmapview.Text.IndexOf("Arsenal", first + 1), Main.txtmapview.SelectionStart)
             End Sub)
    End Sub

    <Fact>
    Public Sub CleanUpFilesOnlyDeletesTheFilesNoEntryNames()
        StartProgram(Sub()
                         ' No Faces entry names either file: one is in a new subfolder and one is
                         ' at the Faces root, so the count is 2.
                         Put("Faces/Old/unused.bin", "x")
                         Put("Faces/stray.bin", "x")
                     End Sub)
        OnUI(Sub() Main.FacesFilesOnlyToolStripMenuItem.PerformClick())
        Assert.Equal("2 unused files deleted", Messages.Last())
        ' Paths are cut to be relative to Faces (prefix plus separator) and sorted, so enumeration
        ' order does not matter.
        Assert.Equal({"Arsenal/Ashley Cole.bin", "Arsenal/Gilberto Silva.bin", "map.txt"},
                     Directory.GetFiles(Path.Combine(Gdb, "Faces"), "*", SearchOption.AllDirectories).Select(Function(f) f.Substring(Path.Combine(Gdb, "Faces").Length + 1)).OrderBy(Function(f) f))
        Assert.False(Directory.Exists(Path.Combine(Gdb, "Faces_tobedeleted")))
    End Sub

    <Fact>
    Public Sub CleanUpMapOnlyDropsEntriesWhoseFileIsMissing()
        StartProgram(Sub()
                         ' Both appended entries name files the install lacks, so each command
                         ' drops exactly one entry.
                         File.AppendAllText(Path.Combine(Gdb, "Hair", "map.txt"), "2,""Chelsea\John Terry.bin""" & vbCrLf)
                         File.AppendAllText(Path.Combine(Gdb, "Boots", "map.txt"), "2,""Gone.png""" & vbCrLf)
                     End Sub)
        OnUI(Sub() Main.MaptxtOnlyToolStripMenuItem.PerformClick())
        Assert.Equal("1 inavalid entries deleted", Messages.Last())
        ' The surviving entry keeps its 128 field and is rewritten with a tab and a name comment.
        Assert.Equal({"1,""Arsenal\Ashley Cole.bin"",128" & vbTab & "# Ashley Cole"}, Lines("Hair/map.txt"))
        OnUI(Sub() Main.BootsToolStripMenuItem.PerformClick())
        Assert.Equal("1 inavalid entries deleted", Messages.Last())
        Assert.Equal({"1,""Blue Boots.png""" & vbTab & "# Ashley Cole"}, Lines("Boots/map.txt"))
    End Sub

    <Fact>
    Public Sub ReorganiseMovesEntriesToTeamAndPlayerNames()
        StartProgram(Sub()
                         Put("Faces/Misc/terry.bin", "terry")
                         ' Id 3 loses its face file and id 2 points to a file under Misc; the
                         ' expected map drops id 3 and moves id 2's file under its team and player
                         ' name.
                         File.Delete(Path.Combine(Gdb, "Faces", "Arsenal", "Gilberto Silva.bin"))
                         File.AppendAllText(Path.Combine(Gdb, "Faces", "map.txt"), "2,""Misc\terry.bin""" & vbCrLf)
                     End Sub)
        OnUI(Sub() Main.FacesToolStripMenuItem1.PerformClick())
        Assert.Equal("terry", File.ReadAllText(Path.Combine(Gdb, "Faces", "Chelsea", "John Terry.bin")))
        Assert.Equal({"1,""Arsenal\Ashley Cole.bin""" & vbTab & "# Ashley Cole", "2,""Chelsea\John Terry.bin""" & vbTab & "# John Terry"}, Lines("Faces/map.txt"))
    End Sub

    <Fact>
    Public Sub MakeAllHairOpaqueDropsTheTransparencyField()
        StartProgram()
        ' The expected line has no ,128 field, the same form PlayersTests expects for a stored
        ' 255.
        OnUI(Sub() Main.ToolStripMenuItem3.PerformClick())
        Assert.Equal({"1,""Arsenal\Ashley Cole.bin""" & vbTab & "# Ashley Cole"}, Lines("Hair/map.txt"))
    End Sub
End Class
