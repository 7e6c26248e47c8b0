''' <summary>
''' The DataGridView of Form1's four grids. On .NET it is the plain grid. Mono raises
''' CellValueChanged for each value that Rows.Add puts in a new row and for every assignment,
''' even of an equal value, where .NET raises it only when a cell's value really changes. Form1's
''' handlers write cells of their own grid, so on Mono they would call themselves without end.
''' Here Mono's extra events are left out, so the handlers run as they do on .NET. Mono also
''' draws no text in a text cell lower than 21 pixels, so there its rows are made 22 pixels high.
''' </summary>
Friend Class CellValueGridView
    Inherits DataGridView

    Private Shared ReadOnly OnMono As Boolean = Type.GetType("Mono.Runtime") IsNot Nothing
    Private ReadOnly LastValue As New Dictionary(Of DataGridViewCell, Object)
    Private AddingRow As Integer = -1
    Private AddingColumn As Integer = 0

    Protected Overrides Sub OnRowsAdded(ByVal e As DataGridViewRowsAddedEventArgs)
        AddingRow = e.RowIndex
        AddingColumn = 0
        If OnMono Then
            For i = e.RowIndex To e.RowIndex + e.RowCount - 1
                Rows(i).Height = Math.Max(Rows(i).Height, 22)
            Next
        End If
        MyBase.OnRowsAdded(e)
    End Sub

    Protected Overrides Sub OnCellValueChanged(ByVal e As DataGridViewCellEventArgs)
        If Not OnMono OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then
            MyBase.OnCellValueChanged(e)
            Exit Sub
        End If
        Dim cell As DataGridViewCell = Rows(e.RowIndex).Cells(e.ColumnIndex)
        Dim known As Boolean = LastValue.ContainsKey(cell)
        Dim same As Boolean = known AndAlso Object.Equals(LastValue(cell), cell.Value)
        LastValue(cell) = cell.Value
        ' Rows.Add sets the new row's cells in column order, each with one event.
        If e.RowIndex = AddingRow And e.ColumnIndex >= AddingColumn Then
            AddingColumn = e.ColumnIndex + 1
            Exit Sub
        End If
        AddingRow = -1
        If Not same Then MyBase.OnCellValueChanged(e)
    End Sub

    Protected Overrides Sub OnRowsRemoved(ByVal e As DataGridViewRowsRemovedEventArgs)
        If Rows.Count <= 1 Then LastValue.Clear()
        MyBase.OnRowsRemoved(e)
    End Sub
End Class
