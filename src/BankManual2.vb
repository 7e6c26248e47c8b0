''' <summary>
''' Declares a public class with no fields, methods or other members.
''' </summary>
Public Class BankManual2

End Class
