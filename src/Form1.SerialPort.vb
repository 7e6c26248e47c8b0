' Turns reply lines from the receiver on SerialPort1 into display updates and into the string
' flags and counters that the scan, dump and write routines share, and reacts when no reply
' arrives. AddData routes each line by its prefix. Signal levels drive the squelch label and the
' Timer4 and Timer5 pause logic. Multi-line replies are filed into raw arrays by running indexes
' that reset to 0 on the last expected line, and plain acknowledgements advance RecievedNo for
' whichever write operation is ON. Timer21 fires only after a silence and hands off to Timer1,
' which stops every timer and closes the port. Option Strict Off matters here because several
' lines mix strings and numbers.
Option Strict Off
Option Explicit On
Imports System.IO.Ports
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    '受信データに対するアクション

    ''' <summary>
    ''' Handles one reply line from the receiver, chosen by its first two characters. Every reply,
    ''' of any kind, stops Timer21, so Timer21 only fires when no reply has arrived. All but the
    ''' data lines of a memory dump also start Timer2.
    ''' </summary>
    Private Sub AddData(ByVal str As String)
        Dim SqlHex As String
        Dim SignalLevel As Integer
        Dim StepString As String
        Dim MemoryNumS As String
        Dim SubtitleIndex As Integer
        Dim MemoryTitle As String
        Dim MemoryName As String
        SqlHex = ""
        SignalLevel = 0
        StepString = ""
        MemoryNumS = ""
        SubtitleIndex = 0
        MemoryTitle = ""
        MemoryName = ""
        If Microsoft.VisualBasic.Left(str, 2) = "LM" Then
            SqlHex = Microsoft.VisualBasic.Mid(str, 4)
            ' Characters from the fourth on are read as hex through the &H prefix, so for example
            ' 8A gives 138. The result is capped at 256 before it reaches the progress bar.
            SignalLevel = Val("&H" & SqlHex)
            If SignalLevel > 256 Then
                SignalLevel = 256
            End If
            ProgressBar.Value = SignalLevel
            ' ScanLevel is the squelch threshold; a level equal to it counts as no signal.
            If ProgressBar.Value > ScanLevel Then
                lblSql.Text = "SQL"
            Else
                lblSql.Text = ""
            End If
            If SrialCheck = 1 Then
                TxtMessage.Text = TxtMessage.Text & vbCrLf & ">" & str
            End If
            ' The branches below form a state machine on the level. With Prio ON, the reply only
            ' arms PrioBegin and sets Delay to Run. Otherwise a level at or below ScanLevel counts
            ' as signal lost, and one above it counts as signal present.
            If Prio = "ON" Then
                PrioBegin = "ON"
                Prio = "OFF"
                Delay = "Run"
            ElseIf Prio <> "ON" And ProgressBar.Value <= ScanLevel And Delay = "Run" Then
                Pause = "Stop"
                Timer5.Enabled = False
                If PrioListening = "ON" Then
                    PrioDialEnd = "ON"
                    PrioListening = "OFF"
                    Ch = TempCh
                    Beginning = TempBeginning
                ElseIf ScanSw = "ON" Then
                    Scan = "ON"
                End If

            ElseIf Prio <> "ON" And ProgressBar.Value <= ScanLevel And Delay = "Stop" Then
                Pause = "Stop"
                If TrackBarDelay.Value = 0 Then
                    Timer4.Interval = 1
                Else
                    Timer4.Interval = TrackBarDelay.Value * 1000
                End If
                Timer4.Enabled = True
                Timer5.Enabled = False
            ElseIf Prio <> "ON" And ProgressBar.Value > ScanLevel Then
                Delay = "Stop"
                Timer4.Enabled = False
                If lblFunction.Text <> "DIAL" And lblFunction.Text <> "Band" Then
                    If Scan = "ON" Then
                        If Bank_Size > 0 Then
                            DataBank(DataNo).Sql = ProgressBar.Value
                        End If
                    End If
                End If
                ' In scope mode, scanning never pauses on a signal. A TrackBarPause value of 60
                ' starts no Timer5 and resumes nothing, so the receiver stays on the signal.
                ' Otherwise Timer5 is started only while Pause is Stop and Timer5 is off, so it
                ' starts once per pause. Once Pause has become Run, the next strong reply resumes
                ' the scan the same way as the signal-lost branch.
                If rdoScope.Checked = True Then
                    Scan = "ON"
                    Delay = "Run"
                ElseIf TrackBarPause.Value <> 60 Then
                    If Pause = "Stop" And Timer5.Enabled = False Then
                        If TrackBarPause.Value = 0 Then
                            Timer5.Interval = 1
                        Else
                            Timer5.Interval = TrackBarPause.Value * 1000
                        End If
                        Timer5.Enabled = True
                    ElseIf Pause = "Run" Then
                        If PrioListening = "ON" Then
                            PrioListening = "OFF"
                            Ch = TempCh
                            Beginning = TempBeginning
                            PrioDialEnd = "ON"
                        ElseIf ScanSw = "ON" Then
                            Scan = "ON"
                            Delay = "Run"
                        End If
                    End If
                End If
            End If
        ElseIf Microsoft.VisualBasic.Left(str, 2) = "MX" Then
            ' In a memory dump, the fifth character separates data lines from marker lines. Data
            ' lines go to AR8600ReadRawData at ARReadNo and return early.
            If Microsoft.VisualBasic.Mid(str, 5, 1) <> "9" Then
                AR8600ReadRawData(ARReadNo) = str
                If SrialCheck = 1 Then
                    TxtMessage.Text = TxtMessage.Text & vbCrLf & ">" & str
                End If
                ARReadNo += 1
                ' A data line is a reply too, so the no-reply check ends here as well.
                Timer21.Enabled = False
                Exit Sub
            ElseIf Microsoft.VisualBasic.Mid(str, 5, 1) = "9" Then
                ' The text j49 in characters 3 to 5 ends the dump. Any other marker line is stored
                ' and keeps the dump flag ON.
                If Microsoft.VisualBasic.Mid(str, 3, 3) = "j49" Then
                    AR8600ReadRawData(ARReadNo) = str
                    If SrialCheck = 1 Then
                        TxtMessage.Text = TxtMessage.Text & vbCrLf & ">" & str
                    End If
                    AR8600ReadDataEnd = "ON"
                    AR8600ReadData = "OFF"
                    ' Data_Size counts every stored line, including this one; for example, a final
                    ' line at index 40 gives 41.
                    Data_Size = ARReadNo + 1
                    ARReadNo = 0
                Else
                    AR8600ReadRawData(ARReadNo) = str
                    If SrialCheck = 1 Then
                        TxtMessage.Text = TxtMessage.Text & vbCrLf & ">" & str
                    End If
                    AR8600ReadData = "ON"
                    ARReadNo += 1
                End If
            End If
        ElseIf Microsoft.VisualBasic.Left(str, 2) = "SR" Then
            ' A search reply has 20 lines, at indexes 0 to 19, and the 20th ends the read and
            ' resets the index. An index above 19 stores nothing.
            If ARReadSearchNo < 19 Then
                AR8600SearchRawData(ARReadSearchNo) = str
                If SrialCheck = 1 Then
                    TxtMessage.Text = TxtMessage.Text & vbCrLf & ">" & str
                End If
                ARReadSearchNo += 1
                AR8600ReadSearchData = "ON"
            ElseIf ARReadSearchNo = 19 Then
                AR8600SearchRawData(ARReadSearchNo) = str
                If SrialCheck = 1 Then
                    TxtMessage.Text = TxtMessage.Text & vbCrLf & ">" & str
                End If
                AR8600ReadSearchData = "OFF"
                AR8600ReadSearchDataEnd = "ON"
                ARReadSearchNo = 0
            End If
        ElseIf Microsoft.VisualBasic.Left(str, 2) = "TB" Then
            ' ReadLine leaves the CR of the receiver's CR LF; the title is stored without it.
            AR8600ReadTitleRawData(ARTitleNo) = str.TrimEnd(ControlChars.Cr)
            If SrialCheck = 1 Then
                TxtMessage.Text = TxtMessage.Text & vbCrLf & ">" & str
            End If
            ' Titles also arrive as 20 lines; the flag goes OFF on the one stored at index 19.
            If ARTitleNo < 19 Then
                ARTitleNo += 1
            Else
                AR8600ReadTitle = "OFF"
                ARTitleNo = 0
            End If
        ElseIf Microsoft.VisualBasic.Left(str, 2) = "MW" Then
            AR8600ReadSplitRawData(ARSplitNo) = str
            If SrialCheck = 1 Then
                TxtMessage.Text = TxtMessage.Text & vbCrLf & ">" & str
            End If
            ' Split replies are 10 lines, at indexes 0 to 9.
            If ARSplitNo < 9 Then
                ARSplitNo += 1
            Else
                AR8600ReadSplit = "OFF"
                ARSplitNo = 0
            End If

        ElseIf Microsoft.VisualBasic.Left(str, 2) = "MD" Then
            ' Only digits 0 to 8 are echoed to the log, and only as the three-character code;
            ' other mode digits leave no trace.
            Select Case Microsoft.VisualBasic.Mid(str, 3, 1)
                Case "0"
                    If SrialCheck = 1 Then
                        TxtMessage.Text = TxtMessage.Text & vbCrLf & ">" & "MD0"
                    End If
                Case "1"
                    If SrialCheck = 1 Then
                        TxtMessage.Text = TxtMessage.Text & vbCrLf & ">" & "MD1"
                    End If
                Case "2"
                    If SrialCheck = 1 Then
                        TxtMessage.Text = TxtMessage.Text & vbCrLf & ">" & "MD2"
                    End If
                Case "3"
                    If SrialCheck = 1 Then
                        TxtMessage.Text = TxtMessage.Text & vbCrLf & ">" & "MD3"
                    End If
                Case "4"
                    If SrialCheck = 1 Then
                        TxtMessage.Text = TxtMessage.Text & vbCrLf & ">" & "MD4"
                    End If
                Case "5"
                    If SrialCheck = 1 Then
                        TxtMessage.Text = TxtMessage.Text & vbCrLf & ">" & "MD5"
                    End If
                Case "6"
                    If SrialCheck = 1 Then
                        TxtMessage.Text = TxtMessage.Text & vbCrLf & ">" & "MD6"
                    End If
                Case "7"
                    If SrialCheck = 1 Then
                        TxtMessage.Text = TxtMessage.Text & vbCrLf & ">" & "MD7"
                    End If
                Case "8"
                    If SrialCheck = 1 Then
                        TxtMessage.Text = TxtMessage.Text & vbCrLf & ">" & "MD8"
                    End If
            End Select

        ElseIf Microsoft.VisualBasic.Left(str, 2) = "ST" Then
            ' With Option Strict Off, the digits after ST are converted to a number, divided, and
            ' turned back into a string. For example, ST012500 gives 12.5, which is shown as "
            ' 12.5" in lblStep and as "12.5k" in cmbStep.
            StepString = Microsoft.VisualBasic.Mid(str, 3) / 1000
            lblStep.Text = Space(5 - Len(StepString)) & StepString
            cmbStep.Text = StepString & "k"
            If SrialCheck = 1 Then
                ' The log shows only the raw step digits, not the whole line.
                TxtMessage.Text = TxtMessage.Text & vbCrLf & ">" & Microsoft.VisualBasic.Mid(str, 3)
            End If
        Else
            ' LC lines are used only while cmdHardScan shows the highlight colour built from
            ' Color3. Otherwise, as with every unmatched prefix, the line is treated as an
            ' acknowledgement below.
            If cmdHardScan.BackColor = Color.FromArgb(255, Color3, 0) And Microsoft.VisualBasic.Left(str, 2) = "LC" Then
                ' Lines of 15 characters or fewer are only logged.
                If Len(str) > 15 Then
                    If cmdBand.BackColor = Color.FromArgb(255, Color3, 0) Then
                        ' In band mode, the frequency is eight digits from character 13, divided
                        ' by 10000 and right-aligned to ten characters; for example, 01455000
                        ' becomes " 145.50000".
                        lblFrequency.Text = Space(10 - Len(Format(Val(Microsoft.VisualBasic.Mid(str, 13, 8)) / 10000, "0.00000"))) & Format(Val(Microsoft.VisualBasic.Mid(str, 13, 8)) / 10000, "0.00000")
                    Else
                        ' Otherwise, characters 10 and 11 hold the memory number, and the
                        ' frequency starts two places later, at character 15.
                        If Val(Microsoft.VisualBasic.Mid(str, 10, 2)) = 0 Then
                            lblMemoryNo.Text = "   0"
                        Else
                            MemoryNumS = Val(Microsoft.VisualBasic.Mid(str, 10, 2))
                            lblMemoryNo.Text = Space(4 - Len(MemoryNumS)) & MemoryNumS
                        End If
                        lblFrequency.Text = Space(10 - Len(Format(Val(Microsoft.VisualBasic.Mid(str, 15, 8)) / 10000, "0.00000"))) & Format(Val(Microsoft.VisualBasic.Mid(str, 15, 8)) / 10000, "0.00000")
                    End If
                    MemoryTitle = "Unknown"
                    MemoryName = "Unknown"
                    ' The whole Subtitle table is searched for an exact match of the displayed
                    ' frequency. The loop never stops early, so the last match wins; with no
                    ' match, both labels read Unknown.
                    For SubtitleIndex = 0 To Subtitle_Size - 1
                        If Subtitle(SubtitleIndex).Frequency = CDbl(lblFrequency.Text) Then
                            MemoryTitle = Subtitle(SubtitleIndex).MemoryTitle
                            MemoryName = Subtitle(SubtitleIndex).MemoryName
                        End If
                    Next
                    ' Here cmdBand is tested for a light-yellow colour rather than the Color3
                    ' highlight. In that case lblFunction must hold a bank number for CInt.
                    If cmdBand.BackColor = Color.FromArgb(255, 255, 224) Then
                        lblBankTitle.Text = BankName(CInt(lblFunction.Text))
                    End If

                    lblMemoryTitle.Text = MemoryTitle
                    lblMemoryName.Text = MemoryName
                End If
                If SrialCheck = 1 Then
                    TxtMessage.Text = TxtMessage.Text & vbCrLf & ">" & str
                End If
            Else
                If SrialCheck = 1 Then
                    TxtMessage.Text = TxtMessage.Text & vbCrLf & ">" & str
                End If

                ' RecievedNo counts the replies to the active write, and each reply before the
                ' last sets Recieved to OK. For a 20-reply operation, counts 0 to 18 set OK, and
                ' the reply at count 19 turns the operation OFF and resets the counter without
                ' setting OK. All these blocks share one counter and run in turn, so two
                ' operations ON together would both advance it on the same reply.
                If Delete8600 = "ON" And RecievedNo < 19 Then
                    Recieved = "OK"
                    RecievedNo += 1
                ElseIf Delete8600 = "ON" And RecievedNo = 19 Then
                    Delete8600 = "OFF"
                    RecievedNo = 0
                End If

                If Split8600 = "ON" And RecievedNo < 19 Then
                    Recieved = "OK"
                    RecievedNo += 1
                ElseIf Split8600 = "ON" And RecievedNo = 19 Then
                    Split8600 = "OFF"
                    RecievedNo = 0
                End If

                ' A write expects Data_Size replies, taken from the last memory dump; for example,
                ' a Data_Size of 41 ends the write on the reply counted 40.
                If Write8600 = "ON" And RecievedNo < Data_Size - 1 Then
                    Recieved = "OK"
                    RecievedNo += 1
                ElseIf Write8600 = "ON" And RecievedNo = Data_Size - 1 Then
                    Write8600 = "OFF"
                    RecievedNo = 0
                End If

                If WriteTitle8600 = "ON" And RecievedNo < 19 Then
                    Recieved = "OK"
                    RecievedNo += 1
                ElseIf WriteTitle8600 = "ON" And RecievedNo = 19 Then
                    WriteTitle8600 = "OFF"
                    RecievedNo = 0
                End If

                If WriteSearch8600 = "ON" And RecievedNo < 19 Then
                    Recieved = "OK"
                    RecievedNo += 1
                ElseIf WriteSearch8600 = "ON" And RecievedNo = 19 Then
                    WriteSearch8600 = "OFF"
                    RecievedNo = 0
                End If
            End If
        End If
        ' Timer2 runs about 1 ms after every reply.
        Timer2.Interval = 1
        Timer2.Enabled = True
        Timer21.Enabled = False
    End Sub
    ''' <summary>
    ''' Runs only when no reply disabled Timer21 in time. It closes the port first, then schedules
    ''' Timer1 and disables itself before the modal message, because a WinForms timer keeps ticking
    ''' while a message box is open. Timer1 can therefore shut down before the message, which asks
    ''' the user to check power, COM port and speed, is dismissed.
    ''' </summary>
    Private Sub Timer21_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer21.Tick
        '再起動によるエラー対策
        If SerialPort1.IsOpen = True Then
            SerialPort1.Close()
            ProgressBar.Value = 0
        End If
        Timer1.Interval = 100
        Timer1.Enabled = True
        Timer21.Enabled = False
        MessageBox.Show("AR8600の電源,COMポート,通信速度を確認してください。")

    End Sub
    ''' <summary>
    ''' Every timer from Timer1 to Timer22 is disabled first, so none of them fires after the port
    ''' closes. Scan state is then reset to channel 0, and if the port is still open after
    ''' PortClose, EX is sent before closing it.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Timer2.Enabled = False
        Timer3.Enabled = False
        Timer4.Enabled = False
        Timer5.Enabled = False
        Timer6.Enabled = False
        Timer7.Enabled = False
        Timer8.Enabled = False
        Timer9.Enabled = False
        Timer10.Enabled = False
        Timer11.Enabled = False
        Timer12.Enabled = False
        Timer13.Enabled = False
        Timer14.Enabled = False
        Timer15.Enabled = False
        Timer16.Enabled = False
        Timer17.Enabled = False
        Timer18.Enabled = False
        Timer19.Enabled = False
        Timer20.Enabled = False
        Timer21.Enabled = False
        Timer22.Enabled = False

        PortClose()

        OptionPrioStarted = 0
        ScanSw = "OFF"
        Scan = "OFF"
        Ch = 0
        PrioNow = "OFF"
        If SerialPort1.IsOpen Then
            SerialPort1.Write("EX" & vbCrLf)
            SerialPort1.Close()
            ProgressBar.Value = 0
        End If
    End Sub
    ''' <summary>
    ''' Sets only the string switch SrialCheckSw; the logging in AddData tests the separate integer
    ''' SrialCheck.
    ''' </summary>
    Private Sub Cmdcheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCheck.Click
        '1:送受信 0:未送受信
        SrialCheckSw = "ON"
    End Sub
End Class
