''' <summary>
''' Checks the bank grid: switching banks, editing frequency cells, renaming bank buttons, deleting
''' rows, adding the shown frequency and listing the search bands. Session tests call Open before
''' acting and read what the seeded receiver holds. Harness tests start the form with h.Start and
''' inspect stored records and private fields directly. Any confirmation dialog must be answered
''' with h.Answer before the click that raises it.
''' </summary>
Public Class BankGridTests

    <Fact>
    Public Sub BankButtonShowsThatBanksChannels()
        Using s As New Session()
            Dim f = s.F
            s.Open()
            f.cmdBank1.PerformClick()
            Assert.Equal("BANK-B", f.lblBankNo.Text)
            ' Column 2 holds the frequency, always formatted with five decimals, so 80 MHz reads
            ' "80.00000".
            Assert.Equal("80.00000", CStr(f.DataGridViewBank(2, 0).Value))
        End Using
    End Sub

    <Fact>
    Public Sub EditingAFrequencyCellChangesTheRecord()
        Using h As New Harness()
            Dim f = h.Start()
            f.DataGridViewBank.CurrentCell = f.DataGridViewBank(2, 1)
            f.DataGridViewBank(2, 1).Value = "127.5"
            Assert.Equal("127.50000", CStr(f.DataGridViewBank(2, 1).Value))
            Assert.Equal(127.5, h.Record("DataBank", 1, "Frequency"))
            ' A malformed entry does not reject the edit: "128.5.1" is stored as 128.5, so the
            ' text from the second dot on is dropped.
            f.DataGridViewBank(2, 1).Value = "128.5.1"
            Assert.Equal(128.5, h.Record("DataBank", 1, "Frequency"))
        End Using
    End Sub

    <Fact>
    Public Sub BankTitleBoxRenamesTheBankButton()
        Using h As New Harness()
            Dim f = h.Start()
            f.Bank1Title.Text = "BROADCAST"
            Assert.Equal("BROADCAST", f.cmdBank1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DeletingFromTheContextMenuRemovesTheRow()
        Using h As New Harness()
            Dim f = h.Start()
            f.DataGridViewBank.CurrentCell = f.DataGridViewBank(2, 2)
            ' The OK answer is queued first because the confirmation dialog appears during the
            ' click.
            h.Answer(DialogResult.OK)
            f.BankDeleteToolStripMenuItem.PerformClick()
            Dim freqs = Harness.Column(f.DataGridViewBank, 2)
            Assert.Equal({"145.50000", "126.20000"}, freqs)
            f.DataGridViewBank.CurrentCell = f.DataGridViewBank(2, 0) ' the channel shown above the grid
            h.Answer(DialogResult.OK)
            f.BankDeleteToolStripMenuItem.PerformClick()
            ' Deleting row 0, the channel shown above the grid, moves the DataNo field to 1.
            Assert.Equal(1, h.Field("DataNo"))
        End Using
    End Sub

    <Fact>
    Public Sub TheOnlyRecordCannotBeDeleted()
        Using h As New Harness()
            ' Keeps only the second line of Bank.csv, which leaves a single record at 126.2 MHz.
            File.WriteAllLines(Path.Combine(h.Folder, "Bank.csv"), {File.ReadAllLines(Path.Combine(h.Folder, "Bank.csv"))(1)})
            Dim f = h.Start()
            h.Answer(DialogResult.OK)
            f.BankDeleteToolStripMenuItem.PerformClick()
            ' The last dialog seen is an OK-only message, and the one record stays in the grid.
            Assert.StartsWith("MessageBoxForm::OK", h.Seen.Last())
            Assert.Equal("126.20000", CStr(f.DataGridViewBank(2, 0).Value))
        End Using
    End Sub

    <Fact>
    Public Sub AddStoresTheShownFrequencyInTheChosenBank()
        Using s As New Session()
            Dim f = s.F
            s.Open()
            f.cmbWriteBank.Text = "BANK-B"
            f.cmdAdd.PerformClick()
            f.cmdBank1.PerformClick()
            Dim freqs = Harness.Column(f.DataGridViewBank, 2)
            Assert.Equal({"80.00000", "145.50000"}, freqs)
        End Using
    End Sub

    <Fact>
    Public Sub BandButtonShowsTheTwentyBands()
        Using s As New Session()
            Dim f = s.F
            s.Open()
            f.cmdBand.PerformClick()
            Assert.Equal("BAND", f.lblFunction.Text)
            Assert.Equal(20, f.DataGridViewBand.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        End Using
    End Sub

End Class
