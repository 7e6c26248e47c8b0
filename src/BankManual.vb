''' <summary>
''' Form1 creates a new instance and shows it modelessly each time its menu item is clicked.
''' </summary>
Public Class BankManual

End Class
