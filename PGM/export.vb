''' <summary>
''' Dialog form whose OK and Cancel buttons set the matching DialogResult and close it, so a modal
''' caller can tell which was chosen; Button1 adds placeholder rows to gridPlayers.
''' </summary>
Public Class export

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

   
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click


        ' Inserts just above the last row, with the name suffixed by the row count read before
        ' inserting; with 3 rows it goes in at index 2 with suffix "3", and an empty grid gives
        ' index -1, which Insert rejects.
        Me.gridPlayers.Rows.Insert(Me.gridPlayers.Rows.Count - 1, 1, "Adam Hammil" & Me.gridPlayers.Rows.Count.ToString, 0, 1, 0)


    End Sub

    Private Sub export_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub gridPlayers_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridPlayers.CellContentClick

    End Sub

  
End Class
