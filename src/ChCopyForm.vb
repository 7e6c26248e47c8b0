Public Class ChCopyForm

    ''' <summary>
    ''' Starts on BANK-A so that OK never hands the caller an empty SelectedItem.
    ''' </summary>
    Private Sub ChCopyForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbCopyDataBank.SelectedIndex = 0
    End Sub

End Class
