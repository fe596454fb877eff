Imports System.Drawing
Imports System.Drawing.Imaging

''' <summary>
''' The tests drive the Balls tab of Main on the UI thread. Each one starts the program, optionally
''' with a setup routine that writes files under Gdb, and checks both the controls and the files
''' left on disk.
''' </summary>
Public Class BallsTests
    ''' <summary>
    ''' Writes a blank PNG of size by size pixels and creates its folders first. The tests use the
    ''' distinct sizes to tell which texture a preview is showing.
    ''' </summary>
    Private Shared Sub Image(ByVal relative As String, ByVal size As Integer)
        Dim full As String = Path.Combine(Gdb, relative)
        Directory.CreateDirectory(Path.GetDirectoryName(full))
        Using b As New Bitmap(size, size)
            b.Save(full, ImageFormat.Png)
        End Using
    End Sub

    ''' <summary>Two texture folders, two models and three balls.</summary>
    Private Shared Sub TwoFolders()
        ' The two textures differ in size, 24 against 20, so a preview's Image.Size shows which
        ' file was loaded.
        Image("balls/textures/teamgeist.png", 24)
        Image("balls/classic/roteiro.png", 20)
        Put("balls/mdl/ball2.bin", "second model")
        ' Both lines are appended after the Fevernova entry that the map already holds, and they
        ' are written out of name order, Roteiro before Teamgeist.
        File.AppendAllText(Path.Combine(Gdb, "balls", "map.txt"), """Adidas Roteiro"",""ball2.bin"",""classic\roteiro.png""" & vbCrLf & """Teamgeist"",""ball.bin"",""textures\teamgeist.png""" & vbCrLf)
    End Sub

    ''' <summary>
    ''' Returns the display text of every ball in list order, so the tests can compare the order
    ''' after sorting, renaming or deleting.
    ''' </summary>
    Private Shared Function Names() As String()
        Return Main.lstball.Items.Cast(Of Object).Select(Function(x) x.ToString()).ToArray()
    End Function


    <Fact>
    Public Sub ChoosingABallShowsItsModelTextureAndPreview()
        StartProgram(AddressOf TwoFolders)
        OnUI(Sub()
                 ' Models are sorted before the comparison because their order is not checked.
                 ' Textures are compared as listed, so classic\ comes before textures\.
                 Assert.Equal({"ball.bin", "ball2.bin"}, Main.cmbbmdl.Items.Cast(Of Object).Select(Function(x) x.ToString()).OrderBy(Function(x) x))
                 Assert.Equal({"classic\roteiro.png", "textures\fevernova.png", "textures\teamgeist.png"}, Main.cmbbtext.Items.Cast(Of Object).Select(Function(x) x.ToString()))
                 ' Typing "team" selects Teamgeist although the name starts with a capital, and
                 ' the name, model and texture fields follow the selection.
                 Main.TextBox2.Text = "team"
                 Assert.Equal("Teamgeist", Main.txtbname.Text)
                 Assert.Equal("ball.bin", Main.cmbbmdl.Text)
                 Assert.Equal("textures\teamgeist.png", Main.cmbbtext.Text)
                 ' 24 by 24 proves the preview is teamgeist.png, not the 20-pixel roteiro.png.
                 Assert.Equal(New Size(24, 24), Main.PictureBox2.Image.Size)
             End Sub)
    End Sub

    <Fact>
    Public Sub EditingABallUpdatesItsEntryAndMarksTheTab()
        StartProgram(AddressOf TwoFolders)
        OnUI(Sub()
                 Main.TextBox2.Text = "fever"
                 Main.txtbname.Text = "Fevernova II"
                 ' Setting Text does not raise KeyUp, so the handler that applies the rename is
                 ' called directly.
                 CallPrivate(Main, "txtbname_KeyUp", Main.txtbname, New KeyEventArgs(Keys.I))
                 Main.cmbbmdl.SelectedIndex = Main.cmbbmdl.FindStringExact("ball2.bin")
                 Dim b As Global.PGM.Form2.ball = CType(Main.lstball.SelectedItem, Global.PGM.Form2.ball)
                 Assert.Equal({"Fevernova II", "ball2.bin", "textures\fevernova.png"}, {b.name, b.model, b.texture})
                 Assert.Equal("Balls*", Main.tabballs.Text)
                 ' A name that sorts before another ball keeps the renamed ball the one edited.
                 Main.TextBox2.Text = "team"
                 Main.txtbname.Text = "Azteca"
                 CallPrivate(Main, "txtbname_KeyUp", Main.txtbname, New KeyEventArgs(Keys.A))
                 Main.cmbbmdl.SelectedIndex = Main.cmbbmdl.FindStringExact("ball2.bin")
                 b = CType(Main.lstball.SelectedItem, Global.PGM.Form2.ball)
                 Assert.Equal({"Azteca", "ball2.bin", "textures\teamgeist.png"}, {b.name, b.model, b.texture})
                 ' After the rename the list is re-sorted by name. Azteca, formerly Teamgeist,
                 ' moves from last to second place, and Fevernova II moves to index 2 unchanged.
                 Assert.Equal({"Adidas Roteiro", "Azteca", "Fevernova II"}, Names())
                 b = CType(Main.lstball.Items(2), Global.PGM.Form2.ball)
                 Assert.Equal({"Fevernova II", "ball2.bin", "textures\fevernova.png"}, {b.name, b.model, b.texture})
                 ' A ball whose name is cleared is still saved.
                 Main.txtbname.Text = ""
                 CallPrivate(Main, "txtbname_KeyUp", Main.txtbname, New KeyEventArgs(Keys.Back))
                 Main.tab.SelectedTab = Main.tabballs
                 Main.SaveToolStripMenuItem.PerformClick()
             End Sub)
        ' Three balls are saved, including the renamed one whose name is now empty, which is
        ' written with an empty first field.
        Assert.Equal(3, Lines("balls/map.txt").Length)
        Assert.Contains(""""",""ball2.bin"",""textures\teamgeist.png""", Lines("balls/map.txt"))
    End Sub

    <Fact>
    Public Sub NewBallsTakeTheNextFreeNameAndDeletingAsksFirst()
        StartProgram()
        OnUI(Sub()
                 ' Two adds give "New Ball" and then "New Ball 1". Each new ball gets
                 ' textures\fevernova.png as its texture.
                 Press(Main.cmdaddnewball)
                 Press(Main.cmdaddnewball)
                 Assert.Equal({"Fevernova", "New Ball", "New Ball 1"}, Names())
                 Assert.Equal("textures\fevernova.png", CType(Main.lstball.SelectedItem, Global.PGM.Form2.ball).texture)
                 ' The queued "No" answers the delete confirmation, so the ball stays.
                 Answers.Enqueue("No")
                 Press(Main.cmddelball)
                 Assert.Equal(3, Main.lstball.Items.Count)
                 ' With no queued answer the delete goes ahead, and the prompt names the selected
                 ' ball.
                 Press(Main.cmddelball)
                 Assert.Equal("Are you sure you want to delete New Ball 1?", Messages.Last())
                 Assert.Equal({"Fevernova", "New Ball"}, Names())
                 ' Deleting the first ball selects the next one, and the fields show it.
                 Press(Main.cmdaddnewball)
                 Main.lstball.SelectedIndex = 0
                 Press(Main.cmddelball)
                 Assert.Equal({"New Ball", "New Ball"}, {Main.lstball.Text, Main.txtbname.Text})
                 Press(Main.cmddelball)
                 Assert.Equal({"New Ball 1", "New Ball 1"}, {Main.lstball.Text, Main.txtbname.Text})
             End Sub)
    End Sub

    <Fact>
    Public Sub AddingAModelCopiesItIntoMdlAndAsksBeforeOverwriting()
        StartProgram()
        Dim source As String = Path.Combine(Game, "jabulani.bin")
        File.WriteAllText(source, "model")
        OnUI(Sub()
                 ' The queued path answers the file prompt that cmdaddmodel opens. The model is
                 ' copied into balls\mdl and selected by its file name.
                 Answers.Enqueue(source)
                 Press(Main.cmdaddmodel)
                 Assert.Equal("jabulani.bin", Main.cmbbmdl.Text)
                 File.WriteAllText(source, "changed")
                 Answers.Enqueue(source)
                 ' The second import of the changed source answers "No" to the overwrite prompt,
                 ' so the copy in mdl still reads "model".
                 Answers.Enqueue("No")
                 Press(Main.cmdaddmodel)
                 Assert.EndsWith("already exists" & vbCrLf & "Overwrite It?", Messages.Last())
             End Sub)
        Assert.Equal("model", File.ReadAllText(Path.Combine(Gdb, "balls", "mdl", "jabulani.bin")))
    End Sub

    <Fact>
    Public Sub TheTextureManagerImportsIntoANewFolderAndSetsTheTexture()
        StartProgram()
        Dim source As String = Path.Combine(Game, "tango.png")
        Using b As New Bitmap(12, 12)
            b.Save(source, ImageFormat.Png)
        End Using
        Dim folders As New List(Of String)
        OnUI(Sub()
                 ' The handler runs inside the texture manager dialog when cmdtextmanager opens
                 ' it, and it must close the dialog itself.
                 OnForm = OnDialog(Of Global.PGM.frmball)(Sub(m)
                                             ' The folder list is captured on opening, before
                                             ' retro exists.
                                             folders.AddRange(m.lstfolders.Items.Cast(Of Object).Select(Function(x) x.ToString()))
                                             Assert.Equal("fevernova.png", m.lstfiles.Text)
                                             ' "retro" answers the folder-name prompt. The new
                                             ' folder shows as balls\textures\retro\, under the
                                             ' folder that was showing fevernova.png.
                                             Answers.Enqueue("retro")
                                             Press(m.cmdnewfolder)
                                             m.lstfolders.SelectedIndex = m.lstfolders.FindStringExact("balls\textures\retro\")
                                             Answers.Enqueue(source)
                                             Press(m.cmdimportfile)
                                             Assert.Equal("tango.png", m.lstfiles.Text)
                                             Assert.Equal(New Size(12, 12), m.PictureBox1.Image.Size)
                                             m.OK_Button.PerformClick()
                                         End Sub)
                 Press(Main.cmdtextmanager)
                 Assert.Equal({"balls\", "balls\textures\"}, folders)
                 ' The chosen texture is stored relative to the balls folder.
                 Assert.Equal("textures\retro\tango.png", CType(Main.lstball.SelectedItem, Global.PGM.Form2.ball).texture)
             End Sub)
        Assert.True(File.Exists(Path.Combine(Gdb, "balls", "textures", "retro", "tango.png")))
    End Sub

    <Fact>
    Public Sub DeletingATextureFolderDropsTheBallsThatUseIt()
        StartProgram(AddressOf TwoFolders)
        OnUI(Sub()
                 OnForm = OnDialog(Of Global.PGM.frmball)(Sub(m)
                                             ' Deleting classic\ drops Adidas Roteiro, which uses
                                             ' classic\roteiro.png, and deleting teamgeist.png
                                             ' drops Teamgeist.
                                             m.lstfolders.SelectedIndex = m.lstfolders.FindStringExact("balls\classic\")
                                             Press(m.cmddelfolder)
                                             m.lstfolders.SelectedIndex = m.lstfolders.FindStringExact("balls\textures\")
                                             m.lstfiles.SelectedIndex = m.lstfiles.FindStringExact("teamgeist.png")
                                             Press(m.cmddelfile)
                                             ' A file that cannot be deleted is reported and keeps its balls.
                                             m.lstfiles.SelectedIndex = m.lstfiles.FindStringExact("fevernova.png")
                                             Dim locked As String = Path.Combine(Gdb, "balls", "textures", "fevernova.png")
                                             ' chattr +i sets the Linux immutable flag so the
                                             ' delete fails. The Finally block clears it even if
                                             ' the press throws, so the folder can still be
                                             ' removed later.
                                             Process.Start("chattr", "+i """ & locked & """").WaitForExit()
                                             Try
                                                 Press(m.cmddelfile)
                                             Finally
                                                 Process.Start("chattr", "-i """ & locked & """").WaitForExit()
                                             End Try
                                             Assert.EndsWith("Deletion failed", Messages.Last())
                                             ' Cancel does not undo the deletions: the folder, the
                                             ' file and the two map entries are already gone.
                                             m.Cancel_Button.PerformClick()
                                         End Sub)
                 Press(Main.cmdtextmanager)
                 Assert.Equal({"Fevernova"}, Names())
             End Sub)
        Assert.False(Directory.Exists(Path.Combine(Gdb, "balls", "classic")))
        Assert.False(File.Exists(Path.Combine(Gdb, "balls", "textures", "teamgeist.png")))
        Assert.Equal({"""Fevernova"",""ball.bin"",""textures\fevernova.png"""}, Lines("balls/map.txt"))
    End Sub

    <Fact>
    Public Sub SavingWritesAFlatListOrOneGroupedByTextureFolder()
        StartProgram(Sub()
                         TwoFolders()
                         Image("balls/plain.png", 8)
                         File.AppendAllText(Path.Combine(Gdb, "balls", "map.txt"), """Plain"",""ball.bin"",""plain.png""" & vbCrLf)
                     End Sub)
        OnUI(Sub()
                 Main.tab.SelectedTab = Main.tabballs
                 ' organiseball is a shared setting, so it is set before each save and reset to
                 ' False afterwards, to keep other tests on the flat layout.
                 Global.PGM.My.MySettings.Default.organiseball = False
                 Main.enabletabsave(5)
                 Main.SaveToolStripMenuItem.PerformClick()
             End Sub)
        ' Blank lines and the "# Last" line are filtered out, so the comparison covers only the
        ' header and the ball lines.
        Dim flat As String() = File.ReadAllLines(Path.Combine(Gdb, "balls", "map.txt")).Where(Function(l) l <> "" AndAlso Not l.StartsWith("# Last")).ToArray()
        ' The flat layout sorts balls by name under a "# " header for each first letter.
        Assert.Equal({"# File Generated by Player GDB Manager by Galrito", "# A", """Adidas Roteiro"",""ball2.bin"",""classic\roteiro.png""",
                      "# F", """Fevernova"",""ball.bin"",""textures\fevernova.png""", "# P", """Plain"",""ball.bin"",""plain.png""", "# T", """Teamgeist"",""ball.bin"",""textures\teamgeist.png"""}, flat)
        OnUI(Sub()
                 Global.PGM.My.MySettings.Default.organiseball = True
                 Main.enabletabsave(5)
                 Main.SaveToolStripMenuItem.PerformClick()
                 Global.PGM.My.MySettings.Default.organiseball = False
             End Sub)
        Dim grouped As String() = File.ReadAllLines(Path.Combine(Gdb, "balls", "map.txt")).Where(Function(l) l <> "" AndAlso Not l.StartsWith("# Last")).ToArray()
        ' The grouped layout puts a "###_" header above each texture folder, with the balls inside
        ' it sorted by name. Plain, whose texture has no folder, comes last with no header.
        Assert.Equal({"# File Generated by Player GDB Manager by Galrito", "###_" & vbTab & "classic " & vbTab & "_###", """Adidas Roteiro"",""ball2.bin"",""classic\roteiro.png""",
                      "###_" & vbTab & "textures " & vbTab & "_###", """Fevernova"",""ball.bin"",""textures\fevernova.png""", """Teamgeist"",""ball.bin"",""textures\teamgeist.png""", """Plain"",""ball.bin"",""plain.png"""}, grouped)
    End Sub
End Class
