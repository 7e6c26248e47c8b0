Imports System.Diagnostics
Imports System.Drawing

''' <summary>
''' The receiver's stand-in on one end of a socat pty pair whose other end is the link COM1 in the
''' working folder, the port Initial.csv names. Both processes are killed in Dispose.
''' </summary>
Friend Class StandIn
    Implements IDisposable

    Private ReadOnly RunDir As String = Path.Combine(Path.GetTempPath(), "rx-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Socat As Process
    Private ReadOnly Receiver As Process
    Private Ready As Boolean

    Public Sub New(folder As String)
        Dim repo = AppDomain.CurrentDomain.BaseDirectory
        Do Until Directory.Exists(Path.Combine(repo, "stubs"))
            repo = Path.GetDirectoryName(repo.TrimEnd("/"c))
        Loop
        Directory.CreateDirectory(RunDir)
        Dim com1 = Path.Combine(folder, "COM1"), rx = Path.Combine(RunDir, "rx")
        Try
            Socat = Run("socat", $"pty,raw,echo=0,link={com1} pty,raw,echo=0,link={rx}")
            Harness.WaitFor(Function() File.Exists(com1) AndAlso File.Exists(rx), 5000)
            Receiver = Run("mono", $"{repo}/stubs/Receiver/bin/Debug/net48/AR8600Stand-in.exe {rx} {repo}/stubs/seed.txt 145.5 126.2")
            AddHandler Receiver.ErrorDataReceived, Sub(s, e) If e.Data IsNot Nothing AndAlso e.Data.StartsWith("AR8600 stand-in on") Then Ready = True
            Receiver.BeginErrorReadLine()
            Assert.True(Harness.WaitFor(Function() Ready, 10000), "the stand-in did not start")
        Catch
            Dispose()
            Throw
        End Try
    End Sub

    Private Shared Function Run(file As String, args As String) As Process
        Dim psi As New ProcessStartInfo(file, args) With {.UseShellExecute = False, .RedirectStandardError = True}
        psi.EnvironmentVariables.Remove("LD_PRELOAD")
        Return Process.Start(psi)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each p In {Receiver, Socat}
            Try
                If p IsNot Nothing AndAlso Not p.HasExited Then p.Kill() : p.WaitForExit(5000)
            Catch
            End Try
        Next
        Try
            Directory.Delete(RunDir, True)
        Catch
        End Try
    End Sub
End Class

''' <summary>A Harness with the stand-in on COM1; the form is closed before the stand-in stops.</summary>
Friend Class Session
    Implements IDisposable

    Public ReadOnly H As New Harness()
    Public ReadOnly Rx As StandIn
    Public ReadOnly F As Form1

    Public Sub New()
        Try
            Rx = New StandIn(H.Folder)
            F = H.Start()
        Catch
            Dispose()
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Opens the port as the user does and waits for the first level reply: LM goes out only once
    ''' the settings the opening queues have been sent, so none of their replies is still due (a
    ''' transfer started earlier would count each of them as one of its own acknowledgements).
    ''' </summary>
    Public Sub Open()
        F.cmdOpen.PerformClick()
        Assert.Equal(Color.Red, F.cmdOpen.BackColor)
        Assert.True(Harness.WaitFor(Function() F.ProgressBar.Value > 0), "no level reply")
    End Sub

    ''' <summary>Clicks a transfer button, answers its dialog OK and waits until the button shows its progress and then its name again.</summary>
    Public Sub Transfer(button As Button, Optional ms As Integer = 10000)
        Dim name = button.Text
        H.Answer(DialogResult.OK)
        button.PerformClick()
        Assert.True(Harness.WaitFor(Function() button.Text <> name), "the transfer did not start")
        Assert.True(Harness.WaitFor(Function() button.Text = name AndAlso button.BackColor = Color.White, ms), button.Text)
    End Sub

    ''' <summary>Turns the serial monitor (CHECK) on, so each command sent and each reply is shown in TxtMessage.</summary>
    Public Sub Monitor()
        F.cmdCheck.PerformClick()
        Assert.True(Harness.WaitFor(Function() CInt(H.Field("SrialCheck")) = 1))
        Assert.True(Harness.WaitFor(Function() F.TxtMessage.Text.Contains(">LM")), "no reply logged")
    End Sub

    ''' <summary>Closes the port with its button, as the user does, before the form and the stand-in go.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If F IsNot Nothing AndAlso F.cmdOpen.BackColor = Color.Red Then
            F.cmdOpen.PerformClick()
            Harness.WaitFor(Function() F.cmdOpen.BackColor = Color.DodgerBlue, 5000)
        End If
        H.Dispose()
        Rx?.Dispose()
    End Sub
End Class

Public Class ReceiverTests

    <Fact>
    Public Sub OpeningThePortPollsTheLevelIntoTheSMeterAndSqlLabel()
        Using s As New Session()
            s.Open()
            Assert.True(Harness.WaitFor(Function() s.F.ProgressBar.Value = 160 AndAlso s.F.lblSql.Text = "SQL"), s.F.ProgressBar.Value & " " & s.F.lblSql.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ReadAllBankFillsTheBanksWithTheReceiversChannelsAndTitles()
        Using s As New Session()
            s.Open()
            s.Transfer(s.F.cmdReadBank, 20000)
            Assert.Equal("AIR BAND", s.F.cmdBank0.Text)
            Assert.Equal("2M HAM", s.F.cmdBank1.Text)
            Assert.Equal({"118.10000", "119.10000", "126.20000", "121.50000"}, Harness.Column(s.F.DataGridViewBank, 2))
            Assert.Equal({"TOKYO TWR", "APPROACH", "TOWER", "EMERGENCY"}, Harness.Column(s.F.DataGridViewBank, 12))
        End Using
    End Sub

    <Fact>
    Public Sub WriteAllBankStoresTheFilesBanksInTheReceiver()
        Using s As New Session()
            s.Open()
            s.F.DataGridViewBank.CurrentCell = s.F.DataGridViewBank(2, 0)
            s.H.Answer(DialogResult.OK)
            s.F.BankDeleteToolStripMenuItem.PerformClick()
            s.Transfer(s.F.cmdWriteBank, 20000)
            s.F.cmdBank0.PerformClick()
            Assert.Equal({"126.20000", "433.00000"}, Harness.Column(s.F.DataGridViewBank, 2))
            s.Transfer(s.F.cmdReadBank, 20000)
            Assert.Equal("HAM", s.F.cmdBank0.Text)
            Assert.Equal({"126.20000", "433.00000"}, Harness.Column(s.F.DataGridViewBank, 2))
            Assert.Equal({"TOWER", "UHF"}, Harness.Column(s.F.DataGridViewBank, 12))
        End Using
    End Sub

    <Fact>
    Public Sub ALineOfAMemoryDumpEndsTheNoReplyCheck()
        Using h As New Harness()
            Dim f = h.Start()
            f.Timer21.Enabled = True
            h.CallPrivate("AddData", "MXA00 MP0 RF0145500000 ST012500 AU0 MD1 AT0 TMCALL")
            Assert.False(f.Timer21.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub OpeningAMissingPortShowsTheOpenErrorAndLeavesThePortClosed()
        Using h As New Harness()
            Dim f = h.Start()
            f.cmbPort.Text = Path.Combine(h.Folder, "NO-SUCH-PORT")
            f.cmdOpen.PerformClick()
            Assert.Contains(h.Seen, Function(x) x.Contains(":ポートオープンエラー:"))
            Assert.Equal(Color.DodgerBlue, f.cmdOpen.BackColor)
            Assert.Equal("Close", h.Field("Port"))
        End Using
    End Sub

    <Fact>
    Public Sub ReadBandSearchShowsTheReceiversTwentyBands()
        Using s As New Session()
            s.Open()
            s.Transfer(s.F.cmdReadSearch)
            Dim g = s.F.DataGridViewBand
            Assert.Equal({"A", "ON", "WAM", "9k", "OFF", "0.54000", "1.60200", "AM BCAST"}, From c As DataGridViewCell In g.Rows(0).Cells Select CStr(c.Value))
            Assert.Equal({"AM BCAST", "FM BCAST", "AIR BAND", "2M HAM", "70CM HAM", "CB", "10M HAM", "6M HAM", "BUSINESS", "TAXI",
                          "MIL AIR", "DIGITAL", "SPECIFIED", "UHF PMR", "23CM HAM", "80M HAM", "40M HAM", "20M HAM", "JJY", "MARINE"}, Harness.Column(g, 7))
            Assert.Equal("abcdefghij", String.Concat(Harness.Column(g, 0).Skip(10)))
        End Using
    End Sub

    <Fact>
    Public Sub WriteBandSearchStoresTheEditedBandInTheReceiver()
        Using s As New Session()
            s.Open()
            s.F.cmdBand.PerformClick()
            Dim g = s.F.DataGridViewBand
            For Each edit In {(7, "SHORT WAVE"), (4, "ON"), (6, "1.70000")}
                g.CurrentCell = g(edit.Item1, 0)
                g.CurrentCell.Value = edit.Item2
            Next
            Harness.Pump(1000) ' the band's settings go out as the edits queue them
            s.Transfer(s.F.cmdWriteSearch)
            s.Transfer(s.F.cmdReadSearch)
            Assert.Equal({"A", "ON", "WAM", "9k", "ON", "0.54000", "1.70000", "SHORT WAVE"}, From c As DataGridViewCell In g.Rows(0).Cells Select CStr(c.Value))
            Assert.Equal({"B", "ON", "WFM", "100k", "OFF", "76.00000", "108.00000", "FM BCAST"}, From c As DataGridViewCell In g.Rows(1).Cells Select CStr(c.Value))
        End Using
    End Sub

End Class
