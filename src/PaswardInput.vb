''' <summary>
''' Whenever the password text changes, writes to the current user's InstallKey registry value the
''' text's last character followed by the number in its first six characters times 300, so "123456"
''' stores "637036800".
''' </summary>
Public Class PaswardInput

    Private Sub Password_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Password.TextChanged

        Dim ID As Object = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Register\Options", "InstallKey", Nothing)
        Dim IntPass As Integer = 0
        IntPass = Val(Microsoft.VisualBasic.Left(Password.Text, 6)) * 300
        ID = Microsoft.VisualBasic.Right(Password.Text, 1) & IntPass
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Register\Options", "InstallKey", ID)

    End Sub

End Class
