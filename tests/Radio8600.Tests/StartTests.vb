''' <summary>
''' Checks the form as Harness.Start leaves it: the grid and bank buttons filled from the first
''' bank, the keypad and log memo inside the client area, and each write-bank name fitting the list
''' rows. Each test disposes its harness through Using.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub LoadShowsTheRecordsOfTheFirstBankInTheGrid()
        Using h As New Harness()
            Dim f = h.Start()
            Assert.Equal("0", f.lblFunction.Text)
            Assert.Equal("BANK-A", f.lblBankNo.Text)
            Dim freqs = Harness.Column(f.DataGridViewBank, 2)
            Assert.Equal({"145.50000", "126.20000", "433.00000"}, freqs)
            ' Column 12 of row 1 holds the name, and row 1 is the 126.2 channel that the scan
            ' tests treat as TOWER.
            Assert.Equal("TOWER", f.DataGridViewBank(12, 1).Value)
            Assert.Equal("HAM", f.cmdBank0.Text)
            Assert.Equal("FM", f.cmdBank1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub KeypadAndLogMemoFitInTheWindow()
        Using h As New Harness()
            Dim f = h.Start()
            For Each c As Control In {f.cmdEnter, f.TxtMemo}
                ' The control's client rectangle is mapped to the screen and then back into form
                ' coordinates, so controls nested in panels are compared in the same frame as the
                ' form's client rectangle.
                Dim r = f.RectangleToClient(c.RectangleToScreen(c.ClientRectangle))
                Assert.True(f.ClientRectangle.Contains(r), c.Name & " at " & r.ToString() & " outside " & f.ClientRectangle.ToString())
            Next
        End Using
    End Sub

    <Fact>
    Public Sub WriteBankNamesFitTheirListRowsAndTheBox()
        Using h As New Harness()
            Dim c = h.Start().cmbWriteBank
            ' The room for text assumes a vertical scroll bar is shown and subtracts a 3D border
            ' on both sides, so names must fit even in that narrowest case.
            Dim textWidth = c.ClientSize.Width - SystemInformation.VerticalScrollBarWidth - 2 * SystemInformation.Border3DSize.Width
            For Each name As String In c.Items
                ' Size.Empty leaves the measurement unconstrained, and NoPadding measures the bare
                ' text without the renderer's side padding.
                Dim size = TextRenderer.MeasureText(name, c.Font, Drawing.Size.Empty, TextFormatFlags.NoPadding)
                Assert.True(size.Height <= c.ItemHeight AndAlso size.Width <= textWidth,
                            name & " is " & size.ToString() & " for rows of " & c.ItemHeight & " and a text area of " & textWidth)
            Next
        End Using
    End Sub

End Class
