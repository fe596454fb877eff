Imports System.Drawing
Imports System.Drawing.Imaging

Public Class RarTests
    ''' <summary>
    ''' Returns the BMP bytes of a blank 64 by 128 bitmap. The import check compares the imported
    ''' file against a second call, so two calls must produce identical bytes.
    ''' </summary>
    Private Shared Function Face() As Byte()
        Using b As New Bitmap(64, 128), m As New MemoryStream()
            b.Save(m, ImageFormat.Bmp)
            Return m.ToArray()
        End Using
    End Function

    ''' <summary>Records the list, the progress and the file type shown, then presses OK.</summary>
    Private Shared Function Viewer(ByVal listed As List(Of String)) As Func(Of Form, Boolean)
        ' Answers False for any form that is not unrar. For unrar, the recorded order is every
        ' listed entry, then the progress value, then the file-type label.
        Return Function(f)
                   If TypeOf f IsNot Global.PGM.unrar Then Return False
                   Dim u As Global.PGM.unrar = CType(f, Global.PGM.unrar)
                   listed.AddRange(u.lstfiles.Items.Cast(Of Object).Select(Function(x) x.ToString()))
                   listed.Add(CStr(u.ProgressBar1.Value))
                   ' The first entry is selected before lblfname is read. With an empty list
                   ' nothing gets selected, and the bad-archive test expects the label read to be
                   ' empty.
                   If u.lstfiles.Items.Count > 0 Then u.lstfiles.SelectedIndex = 0
                   listed.Add(u.lblfname.Text)
                   Press(u.cmdok)
                   Return True
               End Function
    End Function

    <Fact>
    Public Sub AFaceInARarIsListedPreviewedAndImported()
        StartProgram()
        Dim archive As String = Path.Combine(Game, "faces.rar")
        ' Two entries go in, but only the .bin one is expected in the list; readme.txt is not
        ' shown.
        Rar4.Write(archive, {New KeyValuePair(Of String, Byte())("Terry\face.bin", Face()), New KeyValuePair(Of String, Byte())("readme.txt", System.Text.Encoding.ASCII.GetBytes("read me"))})
        Dim listed As New List(Of String)
        OnUI(Sub()
                 ' The imported file is named after the chosen player, so John Terry is selected
                 ' before the press.
                 Main.lstplayers.SelectedIndex = Main.lstplayers.FindStringExact("John Terry")
                 OnForm = Viewer(listed)
                 Answers.Enqueue(archive)
                 Press(Main.cmdface1)
             End Sub)
        Assert.Equal({"Terry\face.bin", "100", "File type: Faces File"}, listed)
        ' The face lands under Faces\Chelsea with the player's name, and the map item with id 2
        ' points at it.
        Assert.Equal(Face(), File.ReadAllBytes(Path.Combine(Gdb, "Faces", "Chelsea", "John Terry.bin")))
        Assert.Equal("Chelsea\John Terry.bin", Global.PGM.common.lstmap(0).Items.Cast(Of Global.PGM.Form2.item)().Single(Function(i) i.id = 2).name)
    End Sub

    <Fact>
    Public Sub AnArchiveWithAnEntryOutsideTempListsAndImportsNothing()
        StartProgram()
        Dim archive As String = Path.Combine(Game, "bad.rar")
        ' The second entry climbs out with "..\" and the whole archive is refused. Even ok.bin is
        ' not listed, progress stays 0, and nothing reaches the disk or the map.
        Rar4.Write(archive, {New KeyValuePair(Of String, Byte())("ok.bin", Face()), New KeyValuePair(Of String, Byte())("..\escape.bin", Face())})
        Dim listed As New List(Of String)
        OnUI(Sub()
                 Main.lstplayers.SelectedIndex = Main.lstplayers.FindStringExact("John Terry")
                 OnForm = Viewer(listed)
                 Answers.Enqueue(archive)
                 Press(Main.cmdface1)
             End Sub)
        Assert.Equal({"0", ""}, listed)
        ' Looks for escape.bin in the folder the test assembly runs from.
        Assert.False(File.Exists(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "escape.bin")))
        Assert.False(Directory.Exists(Path.Combine(Gdb, "Faces", "Chelsea")))
        Assert.DoesNotContain(2L, Global.PGM.common.lstmap(0).Items.Cast(Of Global.PGM.Form2.item)().Select(Function(i) i.id))
    End Sub
End Class
