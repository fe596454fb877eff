''' <summary>
''' Starts the program once and checks that loading filled each list and lookup from the install:
''' ten players, two faces, one hair and one boots entry, Highbury as team 64's stadium, and
''' Fevernova as the first ball. It also reads the registry open command for the program's own file
''' type.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub LoadprogFillsTheListsFromTheStandInInstall()
        StartProgram()
        OnUI(Sub()
                 Assert.True(Main.Visible)
                 Assert.Equal(10, Main.lstplayers.Items.Count)
                 Assert.Equal(2, Main.lstfaces.Items.Count)
                 Assert.Equal(1, Main.lsthair.Items.Count)
                 Assert.Equal(1, Main.lstboots.Items.Count)
                 Assert.Equal("Highbury", Main.teamlist(64))
                 Assert.True(Main.stadlist.ContainsKey("Highbury"))
                 Assert.Equal("Fevernova", Main.lstball.Items(0).ToString())
                 ' A .pgk file opens the program itself, with the file as its argument.
                 Assert.Equal("""" & Application.ExecutablePath & """ ""%1""", Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("myNewExtention\Shell\open\command").GetValue(""))
             End Sub)
    End Sub
End Class

Public Class MainWindowTests
    <Fact>
    Public Sub AboutShowsTheProgramsNameAndVersion()
        StartProgram()
        Dim shown As String = ""
        OnUI(Sub()
                 ' Answers False for other forms. For About, it reads the name and version and
                 ' closes the form with OK.
                 OnForm = Function(f)
                              If TypeOf f IsNot Global.PGM.About Then Return False
                              shown = CType(f, Global.PGM.About).lblname.Text & " " & CType(f, Global.PGM.About).lblversion.Text
                              CType(f, Global.PGM.About).OK_Button.PerformClick()
                              Return True
                          End Function
                 Main.AboutToolStripMenuItem.PerformClick()
             End Sub)
        ' The name and version are joined with a single space.
        Assert.Equal("Player GDB Manager Version 1.0.0.0", shown)
    End Sub

    <Fact>
    Public Sub ExitWithUnsavedChangesAsksFirst()
        StartProgram()
        OnUI(Sub()
                 ' After enabletabsave(0), exit has an unsaved change to warn about. The queued
                 ' Cancel keeps the window open.
                 Main.enabletabsave(0)
                 Answers.Enqueue("Cancel")
                 Main.ExitToolStripMenuItem.PerformClick()
                 Assert.Equal("Unsaved Changes will be lost", Messages.Last())
                 Assert.True(Main.Visible)
                 ' No answer is queued this time, and the exit goes through.
                 Main.ExitToolStripMenuItem.PerformClick()
                 Assert.False(Main.Visible)
             End Sub)
    End Sub
End Class
