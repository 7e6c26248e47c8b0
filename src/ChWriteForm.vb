''' <summary>
''' Declares the public class; its body adds no members or event handlers.
''' </summary>
Public Class ChWriteForm

End Class
