''' <summary>
''' Empty class body; it declares the type and adds nothing else.
''' </summary>
Public Class SubtitleDeleteForm

End Class
