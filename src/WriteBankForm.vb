''' <summary>
''' Empty class body; it declares the type and adds no behaviour.
''' </summary>
Public Class WriteBankForm

End Class
