Imports System.Drawing
Imports System.Drawing.Imaging

''' <summary>
''' Tests importing a folder of textures (a pack) into the GDB, with and without a map.txt. Each
''' test builds the pack in its own temp folder, starts the program and queues answers that Driver's
''' dialog answering consumes in the order the dialogs open, so each Enqueue must come before the
''' action that opens its dialog. OnForm drives the program's own import form while it is shown and
''' records what the form displays. The assertions then read the copied files and the map.txt lines.
''' </summary>
Public Class PacksTests
    Private Shared Function NewFolder(ByVal name As String) As String
        ' The "N" GUID format gives 32 hex digits with no hyphens, so each call gets a new, empty
        ' folder.
        Dim folder As String = Path.Combine(Path.GetTempPath(), name & "-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>A .bin that is a BMP image, which the OFdll stand-in takes as its texture.</summary>
    Private Shared Sub Texture(ByVal file As String, ByVal height As Integer)
        ' Bitmap.Save does not make folders, so the parents are created first.
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        ' Width is always 64; callers pass 128 for face files and 64 for hair files, and the
        ' no-map test reads 64 by 64 back from the preview.
        Using b As New Bitmap(64, height)
            b.Save(file, ImageFormat.Bmp)
        End Using
    End Sub

    Private Shared Function Entry(ByVal index As Integer, ByVal id As Long) As String
        ' SingleOrDefault returns Nothing when no entry has the id and throws if two entries share
        ' it.
        Return Global.PGM.common.lstmap(index).Items.Cast(Of Global.PGM.Form2.item)().Where(Function(i) i.id = id).Select(Function(i) i.name).SingleOrDefault()
    End Function

    <Fact>
    Public Sub APackWithMapTxtImportsItsPresentEntriesAndSkipsOnesOutsideIt()
        Dim pack As String = NewFolder("facepack")
        Texture(Path.Combine(pack, "Chelsea", "John Terry.bin"), 128)
        Texture(Path.Combine(pack, "Arsenal", "Gilberto Silva.bin"), 128)
        ' This file is written beside the pack folder so that the "..\outside.bin" entry names a
        ' file that really exists.
        File.WriteAllText(Path.Combine(Path.GetDirectoryName(pack), "outside.bin"), "x")
        ' The pack's entries are two present files, one that climbs out of the pack and one whose
        ' file is absent.
        File.WriteAllText(Path.Combine(pack, "map.txt"), "2,""Chelsea\John Terry.bin""" & vbCrLf & "3,""Arsenal\Gilberto Silva.bin""" & vbCrLf & "9,""..\outside.bin""" & vbCrLf & "7,""Gone\Makelele.bin""" & vbCrLf)
        Dim status As New List(Of String)
        StartProgram()
        OnUI(Sub()
                 ' The first run gets a folder with no map.txt and must stop with a message, so
                 ' OnForm is set only afterwards.
                 Answers.Enqueue(NewFolder("nomap"))
                 Main.PackWithMaptxtToolStripMenuItem.PerformClick()
                 Assert.Equal("map.txt not found", Messages.Last())
                 ' Selects each row to record its status label, then imports everything and closes
                 ' the form so that PerformClick can return.
                 OnForm = Function(f)
                              If TypeOf f IsNot Global.PGM.importpack Then Return False
                              Dim p As Global.PGM.importpack = CType(f, Global.PGM.importpack)
                              For i As Integer = 0 To p.lstpack.Items.Count - 1
                                  p.lstpack.SelectedIndex = i
                                  status.Add(p.lblpackstatus.Text)
                              Next
                              p.cmdmoveall.PerformClick()
                              p.Close()
                              Return True
                          End Function
                 Answers.Enqueue(pack)
                 Main.PackWithMaptxtToolStripMenuItem.PerformClick()
             End Sub)
        ' The outside entry shows Present because its file exists, yet the check below shows it is
        ' not copied.
        Assert.Equal({"Present", "Present", "Present", "Missing"}, status)
        Assert.True(File.Exists(Path.Combine(Gdb, "Faces", "Chelsea", "John Terry.bin")))
        ' Ids 3 and 2 are added beside the existing id 1, grouped so that Arsenal comes before
        ' Chelsea; ids 9 and 7 are not added.
        Assert.Equal({"1,""Arsenal\Ashley Cole.bin""" & vbTab & "# Ashley Cole", "3,""Arsenal\Gilberto Silva.bin""" & vbTab & "# Gilberto Silva", "2,""Chelsea\John Terry.bin""" & vbTab & "# John Terry"}, Lines("Faces/map.txt"))
        Assert.False(File.Exists(Path.Combine(Gdb, "outside.bin")))
    End Sub

    <Fact>
    Public Sub APackWithoutMapTxtMatchesFilesToPlayersByTheirPath()
        Dim pack As String = NewFolder("hairpack")
        ' Folder names carry the player names, one written with an underscore. The face texture is
        ' 128 high, and unknown.bin is not an image.
        Texture(Path.Combine(pack, "John_Terry", "hair.bin"), 64)
        Texture(Path.Combine(pack, "Claude Makelele", "hair.str"), 64)
        Texture(Path.Combine(pack, "Ledley King", "face.bin"), 128)
        File.WriteAllText(Path.Combine(pack, "Ledley King", "unknown.bin"), "no texture")
        Dim listed As New List(Of String)
        Dim faces As New List(Of String)
        Dim report As String = Nothing
        StartProgram()
        OnUI(Sub()
                 ' Handles two forms: the report form, whose log is kept, and the import form,
                 ' which is driven to the end.
                 OnForm = Function(f)
                              If TypeOf f Is Global.PGM.reportpack Then
                                  report = CType(f, Global.PGM.reportpack).txtlog.Text
                                  f.Close()
                                  Return True
                              End If
                              If TypeOf f IsNot Global.PGM.Importnomap Then Return False
                              Dim p As Global.PGM.Importnomap = CType(f, Global.PGM.Importnomap)
                              ' The player list fills after the form shows, so messages are pumped
                              ' until it has rows.
                              Do While p.lstplayers.Items.Count = 0
                                  Application.DoEvents()
                              Loop
                              ' The pack folder answers the folder dialog, and "No" answers the
                              ' message box that loading raises.
                              Answers.Enqueue(pack)
                              Answers.Enqueue("No")
                              Press(p.cmdloadpack)
                              ' With the starting target only the two hair files are listed;
                              ' face.bin and the non-image are not.
                              listed.AddRange(p.lstfiles.Items.Cast(Of Object).Select(Function(x) x.ToString()).OrderBy(Function(x) x))
                              ' Selecting the underscore folder's file picks "John Terry", so
                              ' underscores match spaces in names.
                              p.lstfiles.SelectedIndex = p.lstfiles.FindStringExact("John_Terry\hair.bin")
                              Assert.Equal("John Terry", p.lstplayers.Text)
                              Assert.Equal(New Size(64, 64), p.PictureBox1.Image.Size)
                              ' Each change of target raises a message box, and each gets a queued
                              ' "No".
                              Answers.Enqueue("No")
                              p.cmbtarget.SelectedIndex = 0
                              faces.AddRange(p.lstfiles.Items.Cast(Of Object).Select(Function(x) x.ToString()))
                              Answers.Enqueue("No")
                              p.cmbtarget.SelectedIndex = 1
                              Press(p.cmdmoveall)
                              ' The report form opens after the move, so messages are pumped until
                              ' OnForm has recorded its log.
                              Do While report Is Nothing
                                  Application.DoEvents()
                              Loop
                              p.Close()
                              Return True
                          End Function
                 Main.PackWithoutMaptxtToolStripMenuItem1.PerformClick()
             End Sub)
        Assert.Equal({"Claude Makelele\hair.str", "John_Terry\hair.bin"}, listed)
        Assert.Equal({"Ledley King\face.bin"}, faces)
        Assert.Contains("Claude Makelele (Chelsea)", report)
        Assert.True(File.Exists(Path.Combine(Gdb, "Hair", "John_Terry", "hair.bin")))
        Assert.True(File.Exists(Path.Combine(Gdb, "Hair", "Claude Makelele", "hair.str")))
        ' Imported files keep their pack-relative paths, and the ids come from the matched
        ' players.
        Assert.Contains("2,""John_Terry\hair.bin""" & vbTab & "# John Terry", Lines("Hair/map.txt"))
        Assert.Contains("7,""Claude Makelele\hair.str""" & vbTab & "# Claude Makelele", Lines("Hair/map.txt"))
    End Sub
End Class
