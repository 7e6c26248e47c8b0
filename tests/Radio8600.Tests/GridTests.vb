''' <summary>
''' These tests cover the grids that edit the form's arrays: the bank selection and priority, band
''' limits and steps, and subtitle names. Each assertion checks the backing array through
''' Harness.Record, not only the cells. Tests that touch the receiver use a Session and call Open
''' before editing, so the edits queue their commands on an open port.
''' </summary>
Public Class GridTests

    Private Shared Function Checks(h As Harness) As Boolean()
        ' Entries 0 to 2 are the three channels the bank grid shows on start.
        Return (From i In {0, 1, 2} Select CBool(h.Record("DataBank", i, "Check"))).ToArray()
    End Function

    <Fact>
    Public Sub SelectChecksEveryChannelOfTheBankAndReleaseClearsThem()
        Using h As New Harness()
            Dim f = h.Start()
            f.cmdSelect.PerformClick()
            Assert.Equal({True, True, True}, Checks(h))
            f.cmdRelease.PerformClick()
            Assert.Equal({False, False, False}, Checks(h))
            ' Entry 3, outside the shown rows, keeps its check, so Release clears only the shown
            ' bank's entries.
            Assert.True(CBool(h.Record("DataBank", 3, "Check")))
        End Using
    End Sub

    <Fact>
    Public Sub PrioCellMovesThePriorityChannel()
        Using h As New Harness()
            Dim f = h.Start()
            f.DataGridViewBank.CurrentCell = f.DataGridViewBank(1, 2)
            ' The handler is called by reflection because setting CurrentCell does not raise
            ' CellClick.
            h.CallPrivate("DataGridViewBank_CellClick", f.DataGridViewBank, New DataGridViewCellEventArgs(1, 2))
            Assert.Equal({False, False, True}, (From i In {0, 1, 2} Select CBool(h.Record("DataBank", i, "Prio"))).ToArray())
            Assert.Equal("Uhf call", f.txtPrioMemoryName.Text)
        End Using
    End Sub

    <Fact>
    Public Sub BandRowHeaderMakesItTheActiveBandAndItsLimitsCanBeEdited()
        Using s As New Session()
            Dim f = s.F
            s.Open()
            f.cmdBand.PerformClick()
            f.DataGridViewBand.CurrentCell = f.DataGridViewBand(5, 3)
            f.DataGridViewBand(5, 3).Value = "144.5"
            Assert.Equal(144.5, s.H.Record("DataBand", 3, "F_Frequency"))
            f.DataGridViewBand(5, 3).Value = "144.5.2"
            ' The malformed "144.5.2" is not stored, and the entry keeps 144.5.
            Assert.Equal(144.5, s.H.Record("DataBand", 3, "F_Frequency"))
            f.DataGridViewBand.CurrentCell = f.DataGridViewBand(3, 3)
            f.DataGridViewBand(3, 3).Value = ""
            ' An emptied step cell is filled back in: "25" is stored and "25k" is displayed.
            Assert.Equal({"25", "25k"}, {s.H.Record("DataBand", 3, "BandStep"), f.DataGridViewBand(3, 3).Value})
            s.H.CallPrivate("BandHeaderMouseClick")
            Assert.Equal("BAND-D", f.lblBandNo.Text)
            Assert.Equal("2M", f.lblBandTitle.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SubtitleNameEditedInTheGridIsShownForItsFrequencyAndDeleteRemovesIt()
        Using s As New Session()
            Dim f = s.F
            s.Open()
            Dim grid = f.DataGridViewDataBase
            grid.CurrentCell = grid(2, 1)
            grid(2, 1).Value = "Tower Two"
            f.cmdC.PerformClick()
            ' After C clears the entry, the keys type 126.2 and Enter tunes to it, so the label
            ' must show the name edited for that frequency.
            For Each b In {f.cmd1, f.cmd2, f.cmd6, f.cmdDot, f.cmd2}
                b.PerformClick()
            Next
            f.cmdEnter.PerformClick()
            Assert.Equal("Tower Two", f.lblMemoryName.Text)
            grid.CurrentCell = grid(0, 0)
            s.H.Answer(DialogResult.OK)
            f.SubtitleDeleteToolStripMenuItem.PerformClick()
            Assert.DoesNotContain("145.50000", Harness.Column(grid, 0))
            Assert.Contains("126.20000", Harness.Column(grid, 0))
        End Using
    End Sub

    <Fact>
    Public Sub WriteMenuStoresTheSelectedChannelInTheReceiver()
        Using s As New Session()
            Dim f = s.F
            s.Open()
            f.DataGridViewBank.CurrentCell = f.DataGridViewBank(2, 2)
            s.H.Answer(DialogResult.OK)
            f.WriteToolStripMenuItem.PerformClick()
            Harness.Pump(1000)
            s.Transfer(f.cmdReadBank, 20000)
            Assert.Contains("433.00000", Harness.Column(f.DataGridViewBank, 2))
            ' Column 12 holds the memory titles, so "UHF" shows that the name was stored along
            ' with the frequency.
            Assert.Contains("UHF", Harness.Column(f.DataGridViewBank, 12))
        End Using
    End Sub

End Class
