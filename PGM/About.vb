''' <summary>
''' Shows the application's product name and "Version" plus its full version string when the form
''' loads.
''' </summary>
Public Class About

    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblname.Text = My.Application.Info.ProductName
        lblversion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
    End Sub

End Class
