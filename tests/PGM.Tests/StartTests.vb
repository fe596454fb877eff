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
             End Sub)
    End Sub
End Class
