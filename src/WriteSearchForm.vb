''' <summary>
''' Empty class body; declares the type only, with no behaviour added.
''' </summary>
Public Class WriteSearchForm

End Class
