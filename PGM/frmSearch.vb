''' <summary>
''' A dialog that lists every player whose id followed by name contains the keyword, scanning ids 0
''' to 4783 and 32768 to 32952 on the first timer tick after load. Picking a result, by OK or
''' double-click, selects that player in Form2's player list and shows its player tab. The keyword
''' must be set before that first tick.
''' </summary>
Public Class frmSearch

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        viewplayer()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Dispose()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Dispose()

    End Sub


    Private Class player
        Public name As String
        Public team As String
        Public id As Long

        Public Sub New(ByVal pid As Long, ByVal nm As String, ByVal tm As String)
            name = nm
            id = pid
            team = tm
        End Sub

        Public Overrides Function ToString() As String
            ' This is the text lstsearch shows for each result: the id, a tab, the name, three
            ' tabs, then the team name.
            Return CStr(id) & vbTab & name & vbTab & vbTab & vbTab & team

        End Function
    End Class

    Public keyword As String
    Private Sub search()
        ' A keyword that is Nothing also has length 0, so nothing is listed and the label is left
        ' as it was.
        If Len(keyword) = 0 Then Exit Sub
        Dim i As Long
        Dim idx As Long

        lblprogress.Text = "Searching"
        lblprogress.Refresh()
        For i = 0 To 4783
            ProgressBar1.Value = i / 4783 * 100
            ProgressBar1.Refresh()
            ' The id digits are joined in front of the name, so a keyword such as "12" matches ids
            ' like 12 or 120 as well as names.
            If InStr(common.encode((i & (OptionFile.GetPlayerName(i))).ToLower), common.encode(keyword.ToLower)) > 0 Then
                lstsearch.Items.Add(New player(i, OptionFile.GetPlayerName(i), common.getplayerteamname(i)))
                lstsearch.Refresh()

            End If
        Next i

        For idx = 32768 To 32952
            ' The bar here is idx/32952, so it starts near 99 (32768/32952*100 is about 99.4), not
            ' at 0.
            ProgressBar1.Value = idx / 32952 * 100
            ProgressBar1.Refresh()
            If InStr(common.encode((idx & (OptionFile.GetPlayerName(idx))).ToLower), common.encode(keyword.ToLower)) > 0 Then
                lstsearch.Items.Add(New player(idx, OptionFile.GetPlayerName(idx), common.getplayerteamname(idx)))
                lstsearch.Refresh()
            End If
        Next

        ' The count covers matches from both ranges.
        lblprogress.Text = lstsearch.Items.Count & " matches"

    End Sub

    Private Sub frmSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Timer1.Start()
    End Sub

    Private Sub viewplayer()
        Dim i As Long
        ' With nothing selected this does nothing and the dialog stays open.
        If lstsearch.SelectedIndex > -1 Then
            Form2.cmbcat.SelectedIndex = 0
            Form2.cmbteam.SelectedIndex = Form2.cmbteam.Items.Count - 1
            For i = 0 To Form2.lstplayers.Items.Count - 1
                ' For example, with 200 entries, i = 99 gives 50.
                ProgressBar1.Value = (i + 1) / (Form2.lstplayers.Items.Count) * 100
                If CType(Form2.lstplayers.Items(i), Form2.item).id = CType(lstsearch.SelectedItem, player).id Then
                    Form2.lstplayers.SelectedIndex = i
                    ProgressBar1.Value = 100
                    Exit For
                End If
            Next
            ' The bar is reset whether or not a matching id was found; with no match, lstplayers
            ' keeps its previous selection.
            ProgressBar1.Value = 0
            Form2.tab.SelectedIndex = 0
            Form2.tabplayer.Show()
            ' The result is set before Dispose so that the modal loop ends as on a button, and the
            ' main window is enabled again (under Mono as well).
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Dispose()
        End If
    End Sub

    Private Sub lstsearch_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstsearch.DoubleClick
        viewplayer()

    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        search()
        ' Stopping after the search returns makes the scan run only once per load.
        Timer1.Stop()

    End Sub

    Private Sub lstsearch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstsearch.SelectedIndexChanged

    End Sub
End Class
