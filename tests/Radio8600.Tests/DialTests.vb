''' <summary>
''' Drives the main form's keypad, mode and attenuator buttons, squelch display and memo log. Type
''' clears the entry, clicks one button per character and presses Enter. Session tests then wait for
''' the command text to appear in TxtMessage. Harness tests call private methods and set fields to
''' reach states without a receiver.
''' </summary>
Public Class DialTests

    Private Shared Sub Type(f As Form1, keys As String)
        f.cmdC.PerformClick()
        For Each k In keys
            ' A digit is found as the button named "cmd" plus that digit, searching nested
            ' controls. A missing name makes the index 0 lookup throw.
            Dim b = If(k = "."c, f.cmdDot, DirectCast(f.Controls.Find("cmd" & k, True)(0), Button))
            b.PerformClick()
        Next
        f.cmdEnter.PerformClick()
    End Sub

    <Fact>
    Public Sub KeypadEntryTunesTheReceiverAndShowsTheSubtitleName()
        Using s As New Session()
            Dim f = s.F
            s.Open()
            s.Monitor()
            Type(f, "126.2")
            Assert.Equal("126.20000", f.lblFrequency.Text.Trim())
            Assert.Equal("Tower", f.lblMemoryName.Text)
            ' WaitFor polls, so the sent VF command may reach TxtMessage after the click returns.
            Assert.True(Harness.WaitFor(Function() f.TxtMessage.Text.Contains("VF 126.20000")), f.TxtMessage.Text)
        End Using
    End Sub

    <Fact>
    Public Sub KeypadEntryAboveTheRangeIsHeldAt3000()
        Using s As New Session()
            s.Open()
            Type(s.F, "3500")
            ' 3500 is above the range, so the entry is held at 3000.00000.
            Assert.Equal("3000.00000", s.F.lblFrequency.Text)
            ' Pressing Enter with nothing typed clears the frequency label.
            Type(s.F, "")
            Assert.Equal("", s.F.lblFrequency.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ModeAndAttButtonsSendTheirCommands()
        Using s As New Session()
            Dim f = s.F
            s.Open()
            s.Monitor()
            f.cmdAm.PerformClick()
            Assert.Equal("AM", f.lblMode.Text)
            ' AM is index 2 in the mode list WFM, NFM, AM, so it is sent as MD2.
            Assert.True(Harness.WaitFor(Function() f.TxtMessage.Text.Contains("MD2")), f.TxtMessage.Text)
            f.cmdAtt.PerformClick()
            Assert.Equal("ATT", f.lblAtt.Text)
            Assert.True(Harness.WaitFor(Function() f.TxtMessage.Text.Contains("AT1")), f.TxtMessage.Text)
            f.cmdAtt.PerformClick()
            Assert.Equal("", f.lblAtt.Text)
        End Using
    End Sub

    <Fact>
    Public Sub LevelAboveTheSliderOpensTheSquelchAndBelowClosesIt()
        Using h As New Harness()
            Dim f = h.Start()
            h.CallPrivate("AddData", "LM%A0")
            Assert.Equal("SQL", f.lblSql.Text)
            h.CallPrivate("AddData", "LM%40")
            Assert.Equal("", f.lblSql.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SquelchHitIsWrittenToTheMemo()
        Using h As New Harness()
            Dim f = h.Start()
            h.SetField("Port", "Open")
            h.SetField("ScanSw", "ON")
            h.CallPrivate("LogKiroku")
            h.SetField("Port", "Close")
            Dim line = f.TxtMemo_org.Text.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries).Last()
            ' Expected line: date, time, frequency with five decimals, mode, then CALL and Calling
            ' at the end.
            Assert.Matches("^\d{4}/\d\d/\d\d \d\d:\d\d +145\.50000 +NFM .*CALL +Calling$", line)
        End Using
    End Sub

End Class
