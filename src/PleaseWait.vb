''' <summary>
''' Declares the class with no members or handlers of its own.
''' </summary>
Public Class PleaseWait

End Class
