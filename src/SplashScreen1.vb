''' <summary>
''' Sets the splash title to the product name and shows three version parts, e.g. Version 1.2.3.
''' </summary>
Public NotInheritable Class SplashScreen1

    Private Sub SplashScreen1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ApplicationTitle.Text = My.Application.Info.ProductName
        Version.Text = String.Format("Version {0}", My.Application.Info.Version.ToString(3))
    End Sub

End Class
