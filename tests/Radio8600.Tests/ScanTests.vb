Imports System.Drawing
Imports System.Reflection

Public Class ScanTests

    ''' <summary>Moves a slider as the user drags it: the value, then its Scroll event.</summary>
    Private Shared Sub Slide(bar As TrackBar, value As Integer)
        bar.Value = value
        ' Setting Value alone raises ValueChanged but not Scroll, so the protected OnScroll is
        ' invoked by reflection to make any handlers wired to Scroll run as they would for a real
        ' drag.
        GetType(TrackBar).GetMethod("OnScroll", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(bar, {EventArgs.Empty})
    End Sub

    ''' <summary>The commands sent and the replies logged since the monitor was turned on, one a line.</summary>
    Private Shared Function Lines(f As Form1) As String()
        ' Empty entries are dropped so a trailing CRLF does not add a blank last line, and callers
        ' can match whole lines with Contains.
        Return f.TxtMessage.Text.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    <Fact>
    Public Sub SoftScanStopsOnAnActiveChannelAndResumesAfterThePause()
        Using s As New Session()
            Dim f = s.F
            s.Open()
            s.Monitor()
            Slide(f.TrackBarPause, 1)
            f.DataGridViewBank(0, 1).Value = False ' TOWER out of the scan, the quiet UHF channel in
            f.DataGridViewBank(0, 2).Value = True
            f.cmbStep.Text = "25k" ' the channels' 12.5k goes out with the first of them
            f.cmdSoftScan.PerformClick()
            ' Row 2 is the only channel left in the scan, so the first stop must be 433.00000;
            ' passing the log text as the message shows the traffic when the wait fails.
            Assert.True(Harness.WaitFor(Function() f.lblFrequency.Text.Trim() = "433.00000"), f.TxtMessage.Text)
            ' The scan is expected to stop on 145.50000 with squelch open (SQL), which is the
            ' active channel.
            Assert.True(Harness.WaitFor(Function() f.lblFrequency.Text.Trim() = "145.50000" AndAlso f.lblSql.Text = "SQL"), f.TxtMessage.Text)
            ' With the pause slider at 1 s, the receiver must still be on 145.50000 after 600 ms
            ' and back on 433.00000 within the 3000 ms wait that follows.
            Harness.Pump(600)
            Assert.Equal("145.50000", f.lblFrequency.Text.Trim())
            Assert.True(Harness.WaitFor(Function() f.lblFrequency.Text.Trim() = "433.00000", 3000), f.TxtMessage.Text)
            ' Row 1 (126.2) was taken out of the scan, so no tune command for it may appear in the
            ' log.
            Assert.DoesNotContain("VF126.2", Lines(f))
            Assert.Contains("ST12.5", Lines(f))
        End Using
    End Sub

    <Fact>
    Public Sub BandSoftScanStepsFromTheBandsLowLimit()
        Using s As New Session()
            Dim f = s.F
            s.Open()
            s.Monitor()
            f.cmdBand.PerformClick()
            f.cmdSoftScan.PerformClick()
            Assert.True(Harness.WaitFor(Function() f.lblFrequency.Text.Trim() = "0.55800"), f.TxtMessage.Text)
            ' Only the first three tune commands in the band count: 0.540 is the low limit, and
            ' each later one is 9 kHz higher, so the third lands on 0.558, matching the label
            ' waited for above.
            Assert.Equal({"VF0.540", "VF0.549", "VF0.558"}, Lines(f).Where(Function(l) l.StartsWith("VF0.")).Take(3))
        End Using
    End Sub

    <Fact>
    Public Sub HardScanSendsTheBankAndStopsWithABareVF()
        Using s As New Session()
            Dim f = s.F
            s.Open()
            s.Monitor()
            f.cmdHardScan.PerformClick()
            ' Starting a hard scan is expected to send MSA as a whole log line; the receiver then
            ' stops on memory 5 at 126.20000.
            Assert.True(Harness.WaitFor(Function() Lines(f).Contains("MSA")), f.TxtMessage.Text)
            Assert.True(Harness.WaitFor(Function() f.lblFrequency.Text.Trim() = "126.20000"), f.TxtMessage.Text)
            Assert.Equal("5", f.lblMemoryNo.Text.Trim())
            f.cmdHardScan.PerformClick()
            ' Array Contains compares whole lines, so only a bare VF with no frequency satisfies
            ' this, not a line such as VF126.2.
            Assert.True(Harness.WaitFor(Function() Lines(f).Contains("VF")), f.TxtMessage.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PriorityChannelIsCheckedEveryInterval()
        Using s As New Session()
            Dim f = s.F
            s.Open()
            s.Monitor()
            Slide(f.TrackBarPause, 1) ' the priority channel is active: listen 1 s, then go back
            f.cmdAtt.PerformClick() ' the priority channel has no ATT, so it is switched off for it
            f.CmbPrioInterval.Text = "1s"
            f.cmdPrioSet.PerformClick()
            Assert.Equal("PRIO", f.lblPrio.Text)
            ' With a 1 s interval, the priority frequency has to be tuned at least twice within
            ' 8000 ms, which shows the check repeats rather than running once.
            Assert.True(Harness.WaitFor(Function() Lines(f).Count(Function(l) l = "VF126.2") >= 2, 8000), f.TxtMessage.Text)
            ' SkipWhile keeps the log from the first priority tune onward, so AT0 has to be sent
            ' at or after that point.
            Assert.Contains("AT0", Lines(f).SkipWhile(Function(l) l <> "VF126.2"))
        End Using
    End Sub

    <Fact>
    Public Sub SlidersShowTheirValuesAndSendTheirSettings()
        Using s As New Session()
            Dim f = s.F
            s.Open()
            s.Monitor()
            Slide(f.TrackBarDelay, 2)
            Slide(f.TrackBarPause, 5)
            Slide(f.TrackBarSpeed, 3)
            Slide(f.TrackBarLcd, 2)
            ' Level is set without a Scroll event, yet its label is checked at once below, while
            ' the LCD label is waited for.
            f.TrackBarLevel.Value = 120
            Assert.Equal({"2s", "5s", "3", "120"}, {f.DelayHyouji.Text, f.PauseHyouji.Text, f.SpeedHyouji.Text, f.LevelHyouji.Text})
            Assert.True(Harness.WaitFor(Function() f.LcdHyouji.Text = "2"))
            ' Delay 2 is expected as DD20, pause 5 as DP05 and LCD 2 as LB2; no command is checked
            ' for the speed slider.
            Assert.True(Harness.WaitFor(Function() {"DD20", "DP05", "LB2"}.All(Function(c) Lines(f).Contains(c))), f.TxtMessage.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ColourSlidersRecolourThePanelFormButtonsAndPages()
        Using s As New Session()
            Dim f = s.F
            s.Open()
            f.TrackBarColor1.Value = 200
            f.TrackBarColor2.Value = 90
            f.TrackBarColor3.Value = 150
            f.TrackBarColor4.Value = 210
            ' In each expected colour the slider value is the green component: 200 for the panel,
            ' 90 for the form and the level slider, 150 for the NFM button and 210 for the bank
            ' page.
            Assert.Equal(Color.FromArgb(255, 200, 0), f.Panel0.BackColor)
            Assert.Equal(Color.FromArgb(60, 90, 180), f.BackColor)
            Assert.Equal(Color.FromArgb(60, 90, 180), f.TrackBarLevel.BackColor)
            Assert.Equal(Color.FromArgb(255, 150, 0), f.cmdNfm.BackColor)
            Assert.Equal(Color.FromArgb(224, 210, 224), f.BankBandEditPage.BackColor)
        End Using
    End Sub

End Class
