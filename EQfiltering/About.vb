''' <summary>
''' Shows the application's version, read from the assembly information, in lblVersion when the form
''' loads.
''' </summary>
Public Class About

    Private Sub About_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        lblVersion.Text = "Version " + My.Application.Info.Version.ToString
    End Sub

End Class
