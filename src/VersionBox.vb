''' <summary>
''' On load, fills the product-name and version labels from the running application's assembly info.
''' </summary>
Public Class VersionBox

    Private Sub VersionBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblProductName.Text = My.Application.Info.ProductName
        lblVersion.Text = "バージョン " & My.Application.Info.Version.ToString()
    End Sub

End Class
