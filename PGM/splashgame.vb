''' <summary>
''' Modal game-picker dialog: the combo box starts at PES6, and OK copies its text into the public
''' game field before closing.
''' </summary>
Public Class splashgame
    Public game As String
    Private Sub OK_Button_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        ' On Cancel, game keeps its prior value, so read it only after an OK result.
        game = cmb.Text
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub splashgame_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmb.Text = "PES6"
    End Sub
End Class
