''' <summary>
''' Empty class body; declares the type only and adds no behaviour.
''' </summary>
Public Class ReadSearchForm

End Class
