' Timer2's tick handler works as a one-request-per-tick dispatcher for a device on SerialPort1.
' Other form code raises "ON" string flags, and each tick walks them in a fixed priority order,
' writes the first matching command ending in CR LF, and usually sets that flag back to "OFF".
' While SrialCheck is 1, each command is also appended to TxtMessage. When no flag is pending, the
' tick either hands control to Timer1 (port "Close") or polls with "LM". It then refreshes
' buttons, label colours, Timer3 and a marker bar on PanelBox, and disables itself, so every run
' is a single shot that something must re-arm.
Imports System.IO.Ports
Imports System.Threading

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '定期的にデータを取得
    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        ' PrioFrequency carries PrioData(0).Frequency into the display formatting. YajirusiFreq is
        ' set to "END" only when a band sweep wraps, and the drawing section reads it to clear the
        ' bar.
        Dim PrioFrequency As Decimal = Nothing
        Dim ModeDigit As String = ""
        Dim YajirusiFreq As String = ""
        ' BandRow and TempRow take the current-cell row of their grids at the moment the matching
        ' flag is handled, not when the flag was raised.
        Dim BandRow As Integer
        Dim TempRow As Integer
        ' ONsw is a local, so it starts as "ON" on every tick and does not carry over between
        ' ticks.
        Dim ONsw As String = "ON"
        ' This runs before any dispatch, so Kiroku moves from "NO" to "OK" on every tick while
        ' Delay is "Run", even on ticks that exit early.
        If Kiroku = "NO" And Delay = "Run" Then Kiroku = "OK"
        ' SrialCheckSw flips the logging switch. If SrialCheck was 0 it becomes 1 and this "LM" is
        ' logged; if it was 1 it becomes 0 and the "LM" goes out unlogged.
        If SrialCheckSw = "ON" Then
            SrialCheckSw = "OFF"
            If SrialCheck = 1 Then
                SrialCheck = 0
            Else
                SrialCheck = 1
            End If
            ' "LM" is written whatever the new logging state is; only the echo into TxtMessage
            ' depends on it.
            SerialPort1.Write("LM" & vbCrLf)
            If SrialCheck = 1 Then
                Me.TxtMessage.Text &= vbCrLf & "LM"
            Else
            End If
            ' Exiting here skips the status refresh, the drawing and BotanBackColor for this tick,
            ' and the timer stays off until it is re-enabled.
            Timer2.Enabled = False
            Exit Sub
        ElseIf LcdBritnessChange = "ON" Then
            ' The brightness label text is sent exactly as displayed, with no trimming or range
            ' check.
            SerialPort1.Write("LB" & Me.LcdHyouji.Text & vbCrLf)
            If SrialCheck = 1 Then
                Me.TxtMessage.Text &= vbCrLf & "LB" & Me.LcdHyouji.Text
            Else
            End If
            LcdBritnessChange = "OFF"
        ElseIf DelayChange = "ON" Then
            ' The delay slider maps as 0 to "DD0", 1..9 to ten times the value in two digits (3
            ' gives "DD30"), and 10 to "DD99". Any other value sends nothing, but the flag is
            ' still cleared below.
            If (Me.TrackBarDelay.Value = 0) Then
                SerialPort1.Write("DD0" & vbCrLf)
                If SrialCheck = 1 Then
                    Me.TxtMessage.Text &= vbCrLf & "DD0"
                Else
                End If
            ElseIf 0 < Me.TrackBarDelay.Value And Me.TrackBarDelay.Value < 10 Then
                SerialPort1.Write("DD" & Format(Me.TrackBarDelay.Value * 10, "00") & vbCrLf)
                If SrialCheck = 1 Then
                    Me.TxtMessage.Text &= vbCrLf & "DD" & Format(Me.TrackBarDelay.Value * 10, "00")
                Else
                End If
            ElseIf Me.TrackBarDelay.Value = 10 Then
                SerialPort1.Write("DD99" & vbCrLf)
                If SrialCheck = 1 Then
                    Me.TxtMessage.Text &= vbCrLf & "DD99"
                Else
                End If
            End If
            DelayChange = "OFF"
        ElseIf PauseChange = "ON" Then
            ' The pause slider sends "DP0" at 60 and otherwise its value in at least two digits,
            ' so 5 gives "DP05" and 45 gives "DP45".
            If Me.TrackBarPause.Value = 60 Then
                SerialPort1.Write("DP0" & vbCrLf)
                If SrialCheck = 1 Then
                    Me.TxtMessage.Text &= vbCrLf & "DP0"
                Else
                End If
            Else
                SerialPort1.Write("DP" & Format(Me.TrackBarPause.Value, "00") & vbCrLf)
                If SrialCheck = 1 Then
                    Me.TxtMessage.Text &= vbCrLf & "DP" & Format(Me.TrackBarPause.Value, "00")
                Else
                End If
            End If
            PauseChange = "OFF"
        ElseIf LevelChange = "ON" Then
            ' The level command prefix follows the function label: "BAND" uses SB, "DIAL" uses DB,
            ' and any other text, including a bank index, uses XB. Zero is sent as a bare "0";
            ' other levels are padded to three digits, so ScanLevel 45 in BAND gives "SB045".
            If lblFunction.Text = "BAND" Then
                If ScanLevel = 0 Then
                    SerialPort1.Write("SB0" & vbCrLf)
                    If SrialCheck = 1 Then
                        Me.TxtMessage.Text &= vbCrLf & "SB0"
                    Else
                    End If
                Else
                    SerialPort1.Write("SB" & Format(ScanLevel, "000") & vbCrLf)
                    If SrialCheck = 1 Then
                        Me.TxtMessage.Text &= vbCrLf & "SB" & Format(ScanLevel, "000")
                    Else
                    End If
                End If
            ElseIf lblFunction.Text = "DIAL" Then
                If ScanLevel = 0 Then
                    SerialPort1.Write("DB0" & vbCrLf)
                    If SrialCheck = 1 Then
                        Me.TxtMessage.Text &= vbCrLf & "DB0"
                    Else
                    End If
                Else

                    SerialPort1.Write("DB" & Format(ScanLevel, "000") & vbCrLf)
                    If SrialCheck = 1 Then
                        Me.TxtMessage.Text &= vbCrLf & "DB" & Format(ScanLevel, "000")
                    Else
                    End If
                End If
            Else
                If ScanLevel = 0 Then
                    SerialPort1.Write("XB0" & vbCrLf)
                    If SrialCheck = 1 Then
                        Me.TxtMessage.Text &= vbCrLf & "XB0"
                    Else
                    End If
                Else


                    SerialPort1.Write("XB" & Format(ScanLevel, "000") & vbCrLf)
                    If SrialCheck = 1 Then
                        Me.TxtMessage.Text &= vbCrLf & "XB" & Format(ScanLevel, "000")
                    Else
                    End If
                End If
            End If
            LevelChange = "OFF"
        ElseIf ModeChange = "ON" Then
            ' A mode change is written only while the port is open, but ModeChange is cleared
            ' either way, so a change requested with the port shut is dropped.
            If SerialPort1.IsOpen Then
                ' "AUTO" sends AU1. The modes WFM, NFM, AM, USB, LSB, CW, SFM, WAM and NAM send
                ' MD0 to MD8 in that order. A label outside this list sends nothing.
                Select Case Me.lblMode.Text
                    Case "AUTO"
                        SerialPort1.Write("AU1" & vbCrLf)
                        If SrialCheck = 1 Then
                            Me.TxtMessage.Text &= vbCrLf & "AU1"
                        Else
                        End If
                    Case "WFM"
                        SerialPort1.Write("MD0" & vbCrLf)
                        If SrialCheck = 1 Then
                            Me.TxtMessage.Text &= vbCrLf & "MD0"
                        Else
                        End If
                    Case "NFM"
                        SerialPort1.Write("MD1" & vbCrLf)
                        If SrialCheck = 1 Then
                            Me.TxtMessage.Text &= vbCrLf & "MD1"
                        Else
                        End If
                    Case "AM"
                        SerialPort1.Write("MD2" & vbCrLf)
                        If SrialCheck = 1 Then
                            Me.TxtMessage.Text &= vbCrLf & "MD2"
                        Else
                        End If
                    Case "USB"
                        SerialPort1.Write("MD3" & vbCrLf)
                        If SrialCheck = 1 Then
                            Me.TxtMessage.Text &= vbCrLf & "MD3"
                        Else
                        End If
                    Case "LSB"
                        SerialPort1.Write("MD4" & vbCrLf)
                        If SrialCheck = 1 Then
                            Me.TxtMessage.Text &= vbCrLf & "MD4"
                        Else
                        End If
                    Case "CW"
                        SerialPort1.Write("MD5" & vbCrLf)
                        If SrialCheck = 1 Then
                            Me.TxtMessage.Text &= vbCrLf & "MD5"
                        Else
                        End If
                    Case "SFM"
                        SerialPort1.Write("MD6" & vbCrLf)
                        If SrialCheck = 1 Then
                            Me.TxtMessage.Text &= vbCrLf & "MD6"
                        Else
                        End If
                    Case "WAM"
                        SerialPort1.Write("MD7" & vbCrLf)
                        If SrialCheck = 1 Then
                            Me.TxtMessage.Text &= vbCrLf & "MD7"
                        Else
                        End If
                    Case "NAM"
                        SerialPort1.Write("MD8" & vbCrLf)
                        If SrialCheck = 1 Then
                            Me.TxtMessage.Text &= vbCrLf & "MD8"
                        Else
                        End If
                End Select
            End If
            ModeChange = "OFF"
        ElseIf StepChange = "ON" Then

            ' lblStep is stored right-aligned with leading spaces (padded to five characters
            ' elsewhere in this handler), so Trim is what keeps the spaces out of the "ST"
            ' command.
            SerialPort1.Write("ST" & Trim(Me.lblStep.Text) & vbCrLf)
            If SrialCheck = 1 Then
                Me.TxtMessage.Text &= vbCrLf & "ST" & Trim(Me.lblStep.Text)
            Else
            End If

            StepChange = "OFF"
        ElseIf AttChange = "ON" Then
            ' An empty attenuator label sends AT0 and "ATT" sends AT1. Any other text sends
            ' nothing but still clears AttChange.
            Select Case Me.lblAtt.Text
                Case ""
                    SerialPort1.Write("AT0" & vbCrLf)
                    If SrialCheck = 1 Then
                        Me.TxtMessage.Text &= vbCrLf & "AT0"
                    Else
                    End If
                Case "ATT"
                    SerialPort1.Write("AT1" & vbCrLf)
                    If SrialCheck = 1 Then
                        Me.TxtMessage.Text &= vbCrLf & "AT1"
                    Else
                    End If
                Case Else
            End Select
            AttChange = "OFF"
        ElseIf AdjValueChange = "ON" Then
            ' The last character of the combo text is dropped, so an entry such as "10k" becomes
            ' "SH10". The text must not be empty: Len - 1 would be -1, and Left raises an
            ' ArgumentException for a negative length.
            SerialPort1.Write("SH" & Microsoft.VisualBasic.Left(Me.cmbAdjStep.Text, Len(Me.cmbAdjStep.Text) - 1) & vbCrLf)
            If SrialCheck = 1 Then
                Me.TxtMessage.Text &= vbCrLf & "SH" & Microsoft.VisualBasic.Left(Me.cmbAdjStep.Text, Len(Me.cmbAdjStep.Text) - 1)
            Else
            End If
            AdjValueChange = "OFF"
        ElseIf AdjChange = "ON" Then
            ' Unlike AdjValueChange, this sends the fixed "SH+" with no value from the form.
            SerialPort1.Write("SH+" & vbCrLf)
            If SrialCheck = 1 Then
                Me.TxtMessage.Text &= vbCrLf & "SH+"
            Else
            End If
            AdjChange = "OFF"
        ElseIf NoiseLimitChange = "ON" Then
            ' An empty noise-limit label sends NL0 and "NL" sends NL1; any other text sends
            ' nothing.
            Select Case Me.lblNl.Text
                Case ""
                    SerialPort1.Write("NL0" & vbCrLf)
                    If SrialCheck = 1 Then
                        Me.TxtMessage.Text &= vbCrLf & "NL0"
                    Else
                    End If
                Case "NL"
                    SerialPort1.Write("NL1" & vbCrLf)
                    If SrialCheck = 1 Then
                        Me.TxtMessage.Text &= vbCrLf & "NL1"
                    Else
                    End If
                Case Else
            End Select
            NoiseLimitChange = "OFF"
        ElseIf AfcChange = "ON" Then
            ' An empty AFC label sends AF0 and "AFC" sends AF1; any other text sends nothing.
            Select Case Me.lblAfc.Text
                Case ""
                    SerialPort1.Write("AF0" & vbCrLf)
                    If SrialCheck = 1 Then
                        Me.TxtMessage.Text &= vbCrLf & "AF0"
                    Else
                    End If
                Case "AFC"
                    SerialPort1.Write("AF1" & vbCrLf)
                    If SrialCheck = 1 Then
                        Me.TxtMessage.Text &= vbCrLf & "AF1"
                    Else
                    End If
                Case Else
            End Select
            AfcChange = "OFF"
        ElseIf FrequencyChange = "ON" Then
            ' Val skips the leading padding and parses the number, so a label of " 145.00000" goes
            ' out as "VF145". The log line below shows the raw label text instead.
            SerialPort1.Write("VF" & Val(Me.lblFrequency.Text) & vbCrLf)
            If SrialCheck = 1 Then
                Me.TxtMessage.Text &= vbCrLf & "VF" & Me.lblFrequency.Text
            Else
            End If
            FrequencyChange = "OFF"

        ElseIf SelectTempMemory = "ON" Then
            ' Recalling a temporary-memory row sends several commands in one tick, using column 5
            ' (attenuator), 3 (mode), 4 (step) and 2 (frequency) of the current row. The frequency
            ' is always written last, after attenuator, auto and mode settings.
            TempRow = DataGridViewTemp.CurrentCellAddress.Y
            ' The cell value is matched as text. Anything other than "OFF" or "ON" leaves the
            ' attenuator alone.
            Select Case Me.DataGridViewTemp.Item(5, TempRow).Value
                Case "OFF"
                    SerialPort1.Write("AT0" & vbCrLf)
                    If SrialCheck = 1 Then
                        Me.TxtMessage.Text &= vbCrLf & "AT0"
                    Else
                    End If
                Case "ON"
                    SerialPort1.Write("AT1" & vbCrLf)
                    If SrialCheck = 1 Then
                        Me.TxtMessage.Text &= vbCrLf & "AT1"
                    Else
                    End If
            End Select
            ' An "AUTO" row sends only AU1 and skips the step and mode. Every other row first
            ' switches auto off with AU0 and then sends its own step and mode.
            If (Me.DataGridViewTemp.Item(3, TempRow).Value = "AUTO") Then
                SerialPort1.Write("AU1" & vbCrLf)
                If SrialCheck = 1 Then
                    Me.TxtMessage.Text &= vbCrLf & "AU1"
                Else
                End If
            ElseIf Me.DataGridViewTemp.Item(3, TempRow).Value <> "AUTO" Then
                SerialPort1.Write("AU0" & vbCrLf)
                If SrialCheck = 1 Then
                    Me.TxtMessage.Text &= vbCrLf & "AU0"
                Else
                End If

                ' The step cell is sent as stored, without the Trim used for the step label.
                SerialPort1.Write("ST" & Me.DataGridViewTemp.Item(4, TempRow).Value & vbCrLf)
                If SrialCheck = 1 Then
                    Me.TxtMessage.Text &= vbCrLf & "ST" & Me.DataGridViewTemp.Item(4, TempRow).Value
                Else
                End If

                Select Case Me.DataGridViewTemp.Item(3, TempRow).Value
                    Case "WFM"
                        SerialPort1.Write("MD0" & vbCrLf)
                        If SrialCheck = 1 Then
                            Me.TxtMessage.Text &= vbCrLf & "MD0"
                        Else
                        End If
                    Case "NFM"
                        SerialPort1.Write("MD1" & vbCrLf)
                        If SrialCheck = 1 Then
                            Me.TxtMessage.Text &= vbCrLf & "MD1"
                        Else
                        End If
                    Case "AM"
                        SerialPort1.Write("MD2" & vbCrLf)
                        If SrialCheck = 1 Then
                            Me.TxtMessage.Text &= vbCrLf & "MD2"
                        Else
                        End If
                    Case "USB"
                        SerialPort1.Write("MD3" & vbCrLf)
                        If SrialCheck = 1 Then
                            Me.TxtMessage.Text &= vbCrLf & "MD3"
                        Else
                        End If
                    Case "LSB"
                        SerialPort1.Write("MD4" & vbCrLf)
                        If SrialCheck = 1 Then
                            Me.TxtMessage.Text &= vbCrLf & "MD4"
                        Else
                        End If
                    Case "CW"
                        SerialPort1.Write("MD5" & vbCrLf)
                        If SrialCheck = 1 Then
                            Me.TxtMessage.Text &= vbCrLf & "MD5"
                        Else
                        End If
                    Case "SFM"
                        SerialPort1.Write("MD6" & vbCrLf)
                        If SrialCheck = 1 Then
                            Me.TxtMessage.Text &= vbCrLf & "MD6"
                        Else
                        End If
                    Case "WAM"
                        SerialPort1.Write("MD7" & vbCrLf)
                        If SrialCheck = 1 Then
                            Me.TxtMessage.Text &= vbCrLf & "MD7"
                        Else
                        End If
                    Case "NAM"
                        SerialPort1.Write("MD8" & vbCrLf)
                        If SrialCheck = 1 Then
                            Me.TxtMessage.Text &= vbCrLf & "MD8"
                        Else
                        End If
                End Select
            End If
            ' VF is written for every recalled row, whether AUTO or not.
            SerialPort1.Write("VF" & Me.DataGridViewTemp.Item(2, TempRow).Value & vbCrLf)
            If SrialCheck = 1 Then
                Me.TxtMessage.Text &= vbCrLf & "VF" & Me.DataGridViewTemp.Item(2, TempRow).Value
            Else
            End If
            SelectTempMemory = "OFF"
        ElseIf PrioBegin = "ON" Then
            ' Starting priority switches the display from band layout to memory layout and shows
            ' PrioData(0). It does not send mode, step or attenuator here. It raises ModeChange,
            ' StepChange and AttChange instead, and because those branches come earlier in this
            ' chain, the following ticks send them one per tick after this tick has tuned.
            PrioNow = "ON"
            Me.lblBandNo.Visible = False
            Me.lblBandTitle.Visible = False
            Me.lblLowFQ.Visible = False
            Me.lblMHz2.Visible = False
            Me.lblyajirusi.Visible = False
            Me.lblHighFQ.Visible = False
            Me.lblMHz3.Visible = False
            Me.lblBankNo.Visible = True
            Me.lblBankTitle.Visible = True
            Me.lblMemoryTitle.Visible = True
            Me.lblMemoryNo.Visible = True
            Me.lblCH.Visible = True
            Me.lblMemoryName.Visible = True
            PrioFrequency = PrioData(0).Frequency

            ' The frequency is shown with five decimals, right-aligned in ten characters. For
            ' example, 145.5 formats to "145.50000" (nine characters) and gets one leading space.
            ' Text longer than ten characters would give Space a negative count, which raises an
            ' ArgumentException.
            Me.lblFrequency.Text = Space(10 - Len(Format(PrioFrequency, "0.00000"))) & Format(PrioFrequency, "0.00000")
            ' Str puts a leading space before a non-negative number, so MemoryNo 7 becomes " 7"
            ' (two characters) and is padded to "   7".
            Me.lblMemoryNo.Text = Space(4 - Len(Str(PrioData(0).MemoryNo))) & Str(PrioData(0).MemoryNo)
            Me.lblBankNo.Text = PrioData(0).BankNo
            Me.lblBankTitle.Text = PrioData(0).BankTitle
            Me.lblMemoryTitle.Text = PrioData(0).MemoryTitle
            Me.lblMemoryName.Text = PrioData(0).MemoryName
            ' Mode and step are touched only when the saved TempMode differs from the priority
            ' memory's mode. An "ON" auto flag shows "AUTO". Otherwise the memory's mode is shown,
            ' and the step is updated only when its numeric value differs. ModeChange is raised
            ' whenever this block runs, even when the auto flag is neither "ON" nor "OFF".
            If TempMode <> PrioData(0).Mode Then
                Select Case PrioData(0).Auto
                    Case "ON"
                        Me.lblMode.Text = "AUTO"

                    Case "OFF"
                        Me.lblMode.Text = PrioData(0).Mode
                        ' Val compares the steps as numbers, so texts such as "5" and "5.0" count
                        ' as equal and raise no StepChange.
                        If Val(TempStep) = Val(PrioData(0).M_Step) Then
                        Else
                            Me.lblStep.Text = Space(5 - Len(PrioData(0).M_Step)) & PrioData(0).M_Step
                            Me.cmbStep.Text = PrioData(0).M_Step & "k"
                            StepChange = "ON"
                        End If
                    Case Else
                End Select
                ModeChange = "ON"
            End If
            ' The label takes the priority memory's attenuator when it differs from the saved one.
            If TempAtt <> IIf(PrioData(0).Att = "ON", "ATT", "") Then
                Select Case PrioData(0).Att
                    Case "OFF"
                        Me.lblAtt.Text = ""
                    Case "ON"
                        Me.lblAtt.Text = "ATT"
                    Case Else
                End Select
                AttChange = "ON"
            End If
            ' If the saved frequency already equals the priority frequency, only the "LM" poll
            ' goes out and the device is not retuned.
            If Val(TempFrequency) = PrioData(0).Frequency Then
                SerialPort1.Write("LM" & vbCrLf)
                If SrialCheck = 1 Then
                    Me.TxtMessage.Text &= vbCrLf & "LM"
                Else
                End If
            Else
                SerialPort1.Write("VF" & PrioData(0).Frequency & vbCrLf)
                If SrialCheck = 1 Then
                    Me.TxtMessage.Text &= vbCrLf & "VF" & PrioData(0).Frequency
                Else
                End If
            End If
            ' PrioBegin is cleared before the port-state branch, so a start is handled once even
            ' if the port is closed below.
            PrioBegin = "OFF"

            ' With the port open, priority simply continues as listening. With it "Close", control
            ' moves to bank selection and Timer1.
            If Port = "Open" Then
                PrioListening = "ON"

            ElseIf Port = "Close" Then
                ' The bank name becomes a numeric function index. Upper-case BANK-A to BANK-J give
                ' 0 to 9 and lower-case BANK-a to BANK-j give 10 to 19; any other name leaves
                ' lblFunction unchanged. After this the label holds a number, so a later
                ' LevelChange would use the XB prefix.
                Select Case PrioData(0).BankNo
                    Case "BANK-A"
                        Me.lblFunction.Text = 0
                    Case "BANK-B"
                        Me.lblFunction.Text = 1
                    Case "BANK-C"
                        Me.lblFunction.Text = 2
                    Case "BANK-D"
                        Me.lblFunction.Text = 3
                    Case "BANK-E"
                        Me.lblFunction.Text = 4
                    Case "BANK-F"
                        Me.lblFunction.Text = 5
                    Case "BANK-G"
                        Me.lblFunction.Text = 6
                    Case "BANK-H"
                        Me.lblFunction.Text = 7
                    Case "BANK-I"
                        Me.lblFunction.Text = 8
                    Case "BANK-J"
                        Me.lblFunction.Text = 9
                    Case "BANK-a"
                        Me.lblFunction.Text = 10
                    Case "BANK-b"
                        Me.lblFunction.Text = 11
                    Case "BANK-c"
                        Me.lblFunction.Text = 12
                    Case "BANK-d"
                        Me.lblFunction.Text = 13
                    Case "BANK-e"
                        Me.lblFunction.Text = 14
                    Case "BANK-f"
                        Me.lblFunction.Text = 15
                    Case "BANK-g"
                        Me.lblFunction.Text = 16
                    Case "BANK-h"
                        Me.lblFunction.Text = 17
                    Case "BANK-i"
                        Me.lblFunction.Text = 18
                    Case "BANK-j"
                        Me.lblFunction.Text = 19
                    Case Else

                End Select
                ' PrioPosition must be a valid row of DataGridViewBank, or the indexer raises an
                ' ArgumentOutOfRangeException. DataNo is read from column 14 of that row.
                Me.DataGridViewBank.Rows(PrioPosition).Selected = True
                DataNo = Me.DataGridViewBank.Item(14, PrioPosition).Value
                If SerialPort1.IsOpen Then
                    ' "EX" is written before Close so it still reaches the device, and both steps
                    ' are skipped when the port is already shut.
                    SerialPort1.Write("EX" & vbCrLf)
                    SerialPort1.Close()
                End If
                ' Timer1 takes over after 100 ms. Timer2 is turned off and the method exits before
                ' the refresh section runs.
                Timer1.Interval = 100
                Timer1.Enabled = True
                Timer2.Enabled = False
                Exit Sub
            End If


        ElseIf PrioDialEnd = "ON" Then
            ' Ending priority puts back the state saved in the Temp variables. A "BAND" function
            ' restores the band labels and band layout. "DIAL" shows only the memory name. Any
            ' other function restores the bank and memory labels but leaves their visibility as it
            ' was.
            PrioNow = "OFF"
            Select Case TempFunction
                Case "BAND"
                    Me.lblFunction.Text = "BAND"
                    Me.lblAdj.Text = TempAdj
                    Me.lblBandNo.Text = TempBandNo
                    Me.lblBandTitle.Text = TempBandName

                    Me.lblLowFQ.Text = TempBandLowFQ
                    Me.lblHighFQ.Text = TempBandHighFQ

                    Me.lblBandNo.Visible = True
                    Me.lblBandTitle.Visible = True
                    Me.lblLowFQ.Visible = True
                    Me.lblMHz2.Visible = True
                    Me.lblyajirusi.Visible = True
                    Me.lblHighFQ.Visible = True
                    Me.lblMHz3.Visible = True
                    Me.lblBankNo.Visible = False
                    Me.lblBankTitle.Visible = False
                    Me.lblMemoryTitle.Visible = False
                    Me.lblMemoryNo.Visible = False
                    Me.lblCH.Visible = False
                    Me.lblMemoryName.Visible = False
                Case "DIAL"
                    Me.lblFunction.Text = "DIAL"
                    Me.lblAdj.Text = TempAdj
                    Me.lblMemoryName.Text = TempBankMemoryName

                    Me.lblBandNo.Visible = False
                    Me.lblBandTitle.Visible = False
                    Me.lblLowFQ.Visible = False
                    Me.lblMHz2.Visible = False
                    Me.lblyajirusi.Visible = False
                    Me.lblHighFQ.Visible = False
                    Me.lblMHz3.Visible = False
                    Me.lblBankNo.Visible = False
                    Me.lblBankTitle.Visible = False
                    Me.lblMemoryTitle.Visible = False
                    Me.lblMemoryNo.Visible = False
                    Me.lblCH.Visible = False
                    Me.lblMemoryName.Visible = True

                Case Else
                    Me.lblAdj.Text = TempAdj
                    Me.lblBankNo.Text = TempBankNo
                    Me.lblBankTitle.Text = TempBankTitle
                    Me.lblMemoryTitle.Text = TempMemoryTitle
                    Me.lblMemoryNo.Text = TempBankMemoryNo
                    Me.lblMemoryName.Text = TempBankMemoryName
            End Select

            ' This uses the same TempMode-versus-priority test as the start branch, so mode and
            ' step are restored exactly when priority changed them. The resulting ModeChange and
            ' StepChange are sent on later ticks.
            If TempMode <> PrioData(0).Mode Then

                Me.lblMode.Text = TempMode
                If Val(TempStep) = Val(PrioData(0).M_Step) Then
                Else
                    Me.lblStep.Text = Space(5 - Len(TempStep)) & TempStep
                    Me.cmbStep.Text = TempDialStep
                    StepChange = "ON"
                End If

                ModeChange = "ON"
            End If
            ' The saved attenuator comes back when the priority memory's one differs from it.
            If TempAtt <> Me.lblAtt.Text Then
                Me.lblAtt.Text = TempAtt
                AttChange = "ON"
            End If


            ' With equal frequencies only "LM" is sent. Otherwise the saved frequency text is
            ' shown as it was saved, and it is sent with its padding trimmed.
            If Val(TempFrequency) = PrioData(0).Frequency Then
                SerialPort1.Write("LM" & vbCrLf)
                If SrialCheck = 1 Then
                    Me.TxtMessage.Text &= vbCrLf & "LM"
                Else
                End If
            Else
                Me.lblFrequency.Text = TempFrequency
                SerialPort1.Write("VF" & Trim(TempFrequency) & vbCrLf)
                If SrialCheck = 1 Then
                    Me.TxtMessage.Text &= vbCrLf & "VF" & Trim(TempFrequency)
                Else
                End If

            End If
            PrioDialEnd = "OFF"

        ElseIf BankHardScanSw = "ON" Then
            ' Only the last character of the bank label is sent, so "BANK-C" gives "MSC" and
            ' "BANK-c" gives "MSc".
            SerialPort1.Write("MS" & Microsoft.VisualBasic.Right(Me.lblBankNo.Text, 1) & vbCrLf)
            If SrialCheck = 1 Then
                Me.TxtMessage.Text &= vbCrLf & "MS" & Microsoft.VisualBasic.Right(Me.lblBankNo.Text, 1)
            Else
            End If
            BankHardScanSw = "OFF"
        ElseIf BankHardScanSwOFF = "ON" Then
            ' A bare "VF" with no frequency is what ends a bank hardware scan. The band variant
            ' further down sends the same.
            SerialPort1.Write("VF" & vbCrLf)
            If SrialCheck = 1 Then
                Me.TxtMessage.Text &= vbCrLf & "VF"
            Else
            End If
            BankHardScanSwOFF = "OFF"
        ElseIf BandHardScanSw = "ON" Then

            ' The band scan sends column 0 of the grid's current row, read at the moment this tick
            ' runs.
            BandRow = DataGridViewBand.CurrentCellAddress.Y
            SerialPort1.Write("SS" & Me.DataGridViewBand.Item(0, BandRow).Value & vbCrLf)
            If SrialCheck = 1 Then
                Me.TxtMessage.Text &= vbCrLf & "SS" & Me.DataGridViewBand.Item(0, BandRow).Value
            Else
            End If
            BandHardScanSw = "OFF"
        ElseIf BandHardScanSwOFF = "ON" Then
            SerialPort1.Write("VF" & vbCrLf)
            If SrialCheck = 1 Then
                Me.TxtMessage.Text &= vbCrLf & "VF"
            Else
            End If
            BandHardScanSwOFF = "OFF"

        ElseIf AR8600ReadTitle = "ON" Then

            ' The batch read and write branches exit with Timer2 off and skip the refresh section.
            ' The three read flags (title, split, data) are left "ON", so every re-enabling of
            ' Timer2 repeats the request with whatever index ARTitleNo or ARSplitNo holds at that
            ' time.
            SerialPort1.Write("TB" & AR8600No(ARTitleNo) & vbCrLf)
            If SrialCheck = 1 Then
                Me.TxtMessage.Text &= vbCrLf & "TB" & AR8600No(ARTitleNo)
            Else
            End If
            Timer2.Enabled = False
            Exit Sub
        ElseIf AR8600ReadSplit = "ON" Then
            SerialPort1.Write("MW" & BankSplitStok(ARSplitNo) & vbCrLf)
            If SrialCheck = 1 Then
                Me.TxtMessage.Text &= vbCrLf & "MW" & BankSplitStok(ARSplitNo)
            Else
            End If
            Timer2.Enabled = False

            Exit Sub
        ElseIf AR8600ReadData = "ON" Then
            SerialPort1.Write("MA" & vbCrLf)
            If SrialCheck = 1 Then
                Me.TxtMessage.Text &= vbCrLf & "MA"
            Else
            End If
            Timer2.Enabled = False
            Exit Sub
        ElseIf Delete8600 = "ON" And Recieved = "OK" Then
            SerialPort1.Write("MQ" & DelAllData(RecievedNo) & vbCrLf)
            If SrialCheck = 1 Then
                Me.TxtMessage.Text &= vbCrLf & "MQ" & DelAllData(RecievedNo)
            Else
            End If
            Recieved = "NO"
            Timer2.Enabled = False
            Exit Sub
        ElseIf Split8600 = "ON" And Recieved = "OK" Then
            SerialPort1.Write("MW" & SplitData(RecievedNo) & vbCrLf)
            If SrialCheck = 1 Then
                Me.TxtMessage.Text &= vbCrLf & "MW" & SplitData(RecievedNo)
            Else
            End If
            Recieved = "NO"
            Timer2.Enabled = False
            Exit Sub
        ElseIf Write8600 = "ON" And Recieved = "OK" Then
            SerialPort1.Write("MX" & ARWriteData(RecievedNo) & vbCrLf)
            If SrialCheck = 1 Then
                Me.TxtMessage.Text &= vbCrLf & "MX" & ARWriteData(RecievedNo)
            Else
            End If
            Recieved = "NO"
            Timer2.Enabled = False
            Exit Sub

        ElseIf WriteTitle8600 = "ON" And Recieved = "OK" Then
            SerialPort1.Write("TB" & ARWriteTitleData(RecievedNo) & vbCrLf)
            If SrialCheck = 1 Then
                Me.TxtMessage.Text &= vbCrLf & "TB" & ARWriteTitleData(RecievedNo)
            Else
            End If
            Recieved = "NO"
            Timer2.Enabled = False
            Exit Sub
        ElseIf AR8600ReadSearchData = "ON" Then
            ' Unlike the other batch reads, this clears its own flag, so each request sends one
            ' "SR".
            SerialPort1.Write("SR" & AR8600No(ARReadSearchNo) & vbCrLf)
            If SrialCheck = 1 Then
                Me.TxtMessage.Text &= vbCrLf & "SR" & AR8600No(ARReadSearchNo)
            Else
            End If
            AR8600ReadSearchData = "OFF"
            Timer2.Enabled = False
            Exit Sub
        ElseIf WriteSearch8600 = "ON" And Recieved = "OK" Then
            SerialPort1.Write("SE" & ARWriteSearchData(RecievedNo) & vbCrLf)
            If SrialCheck = 1 Then
                Me.TxtMessage.Text &= vbCrLf & "SE" & ARWriteSearchData(RecievedNo)
            Else
            End If
            Recieved = "NO"
            Timer2.Enabled = False
            Exit Sub
        ElseIf ChWrite8600 = "ON" Then
            ' This is a one-shot write. It does not exit early, so the refresh and drawing section
            ' still runs on this tick.
            SerialPort1.Write("MX" & ChWriteData & vbCrLf)
            If SrialCheck = 1 Then
                Me.TxtMessage.Text &= vbCrLf & "MX" & ChWriteData
            Else
            End If
            ChWrite8600 = "OFF"
        ElseIf Scan = "ON" And Me.lblFunction.Text = "BAND" Then
            ' A band sweep sends one frequency per request and then moves Beginning on. For
            ' example, with start 100.0, BandStep 0.5 and end 101.0, three requests send 100.0,
            ' 100.5 and 101.0. After the last one, Beginning is reset through AdjBeginning and the
            ' bar is marked for clearing.
            Me.lblFrequency.Text = Space(10 - Len(Format(Beginning, "0.00000"))) & Format(Beginning, "0.00000")
            SerialPort1.Write("VF" & Beginning & vbCrLf)
            If SrialCheck = 1 Then
                Me.TxtMessage.Text &= vbCrLf & "VF" & Beginning
            Else
            End If

            ' TempBeginning keeps the frequency just sent, because Beginning already points at the
            ' next step when this tick ends.
            TempBeginning = Beginning
            If Beginning < DataBand(BandDataNo).E_Frequency Then

                Beginning += BandStep


            ElseIf Beginning >= DataBand(BandDataNo).E_Frequency Then
                Beginning = AdjBeginning(DataBand(BandDataNo).F_Frequency, DataBand(BandDataNo).BandStep)

                YajirusiFreq = "END"
            End If
            ' Scan is cleared, so each step of the sweep needs Scan raised again.
            Scan = "OFF"
        ElseIf Scan = "ON" And Me.lblFunction.Text <> "BAND" Then
            ' An out-of-range channel index is pulled back to the last entry. For example, with
            ' Scandata_Size 5, a Ch of 7 becomes 4.
            If Ch > Scandata_Size - 1 Then Ch = Scandata_Size - 1
            ' SentAtt remembers the last attenuator command sent during the scan (1 = AT0, 2 =
            ' AT1), so AT is only sent when a channel's setting differs from the previous one.
            If ScanBank(Ch).Att = "OFF" And Me.SentAtt <> 1 Then
                Me.lblAtt.Text = ""
                SerialPort1.Write("AT0" & vbCrLf)
                If SrialCheck = 1 Then
                    Me.TxtMessage.Text &= vbCrLf & "AT0"
                Else
                End If
                SentAtt = 1
            End If
            If ScanBank(Ch).Att = "ON" And Me.SentAtt <> 2 Then
                Me.lblAtt.Text = "ATT"
                SerialPort1.Write("AT1" & vbCrLf)
                If SrialCheck = 1 Then
                    Me.TxtMessage.Text &= vbCrLf & "AT1"
                Else
                End If
                SentAtt = 2
            End If
            ' An AUTO channel sends AU1 only when the previous channel was not AUTO, and it greys
            ' the step label because no step is sent for it.
            If ScanBank(Ch).Auto = "ON" Then
                If SentAuto <> 1 Then
                    Me.lblMode.Text = "AUTO"
                    SerialPort1.Write("AU1" & vbCrLf)
                    If SrialCheck = 1 Then
                        Me.TxtMessage.Text &= vbCrLf & "AU1"
                    Else
                    End If
                    Me.lblStep.ForeColor = System.Drawing.Color.Gray
                    SentAuto = 1
                End If

                ' Resetting SentMd to 0 forces the next non-AUTO channel to resend its MD command,
                ' even if its mode matches the one before AUTO.
                SentMd = 0
                ONsw = "OFF"

            Else

                ' Each mode sets its digit and label on every channel, but the MD command itself
                ' is written only when SentMd shows a different previous mode.
                Select Case ScanBank(Ch).Mode
                    Case "WFM"
                        ModeDigit = "0"
                        Me.lblMode.Text = "WFM"
                        ' SentMd holds the mode index plus one (WFM = 1 to NAM = 9), so MD is
                        ' skipped when consecutive channels share a mode.
                        If Me.SentMd <> 1 Then
                            SerialPort1.Write("MD" & ModeDigit & vbCrLf)
                            If SrialCheck = 1 Then
                                Me.TxtMessage.Text &= vbCrLf & "MD" & ModeDigit
                            Else
                            End If
                        End If
                        SentMd = 1
                    Case "NFM"
                        ModeDigit = "1"
                        Me.lblMode.Text = "NFM"
                        If Me.SentMd <> 2 Then
                            SerialPort1.Write("MD" & ModeDigit & vbCrLf)
                            If SrialCheck = 1 Then
                                Me.TxtMessage.Text &= vbCrLf & "MD" & ModeDigit
                            Else
                            End If
                        End If
                        SentMd = 2
                    Case "AM"
                        ModeDigit = "2"
                        Me.lblMode.Text = "AM"
                        If SentMd <> 3 Then
                            SerialPort1.Write("MD" & ModeDigit & vbCrLf)
                            If SrialCheck = 1 Then
                                Me.TxtMessage.Text &= vbCrLf & "MD" & ModeDigit
                            Else
                            End If
                        End If
                        SentMd = 3
                    Case "USB"
                        ModeDigit = "3"
                        Me.lblMode.Text = "USB"
                        If SentMd <> 4 Then
                            SerialPort1.Write("MD" & ModeDigit & vbCrLf)
                            If SrialCheck = 1 Then
                                Me.TxtMessage.Text &= vbCrLf & "MD" & ModeDigit
                            Else
                            End If
                        End If
                        SentMd = 4
                    Case "LSB"
                        ModeDigit = "4"
                        Me.lblMode.Text = "LSB"
                        If Me.SentMd <> 5 Then
                            SerialPort1.Write("MD" & ModeDigit & vbCrLf)
                            If SrialCheck = 1 Then
                                Me.TxtMessage.Text &= vbCrLf & "MD" & ModeDigit
                            Else
                            End If
                        End If
                        SentMd = 5
                    Case "CW"
                        ModeDigit = "5"
                        Me.lblMode.Text = "CW"
                        If SentMd <> 6 Then
                            SerialPort1.Write("MD" & ModeDigit & vbCrLf)
                            If SrialCheck = 1 Then
                                Me.TxtMessage.Text &= vbCrLf & "MD" & ModeDigit
                            Else
                            End If
                        End If
                        SentMd = 6
                    Case "SFM"
                        ModeDigit = "6"
                        Me.lblMode.Text = "SFM"
                        If Me.SentMd <> 7 Then
                            SerialPort1.Write("MD" & ModeDigit & vbCrLf)
                            If SrialCheck = 1 Then
                                Me.TxtMessage.Text &= vbCrLf & "MD" & ModeDigit
                            Else
                            End If
                        End If
                        SentMd = 7
                    Case "WAM"
                        ModeDigit = "7"
                        Me.lblMode.Text = "WAM"
                        If Me.SentMd <> 8 Then
                            SerialPort1.Write("MD" & ModeDigit & vbCrLf)
                            If SrialCheck = 1 Then
                                Me.TxtMessage.Text &= vbCrLf & "MD" & ModeDigit
                            Else
                            End If
                        End If
                        SentMd = 8
                    Case "NAM"
                        ModeDigit = "8"
                        Me.lblMode.Text = "NAM"
                        If SentMd <> 9 Then
                            SerialPort1.Write("MD" & ModeDigit & vbCrLf)
                            If SrialCheck = 1 Then
                                Me.TxtMessage.Text &= vbCrLf & "MD" & ModeDigit
                            Else
                            End If
                        End If
                        SentMd = 9
                End Select
                If ONsw = "OFF" Then

                    ' "OF00" is written only while ONsw reads "OFF"; ONsw is then put back to
                    ' "ON".
                    SerialPort1.Write("OF00" & vbCrLf)
                    If SrialCheck = 1 Then
                        Me.TxtMessage.Text &= vbCrLf & "OF00"
                    Else
                    End If
                    ONsw = "ON"
                End If

                ' The step is compared with the label before the label takes it.
                If ScanBank(Ch).M_Step <> Trim(Me.lblStep.Text) Then
                    SerialPort1.Write("ST" & ScanBank(Ch).M_Step & vbCrLf)
                    If SrialCheck = 1 Then
                        Me.TxtMessage.Text &= vbCrLf & "ST" & ScanBank(Ch).M_Step
                    Else
                    End If
                End If
                ' The step label is re-rendered black and right-aligned to five characters,
                ' matching the padding that Trim removes when a step is sent.
                Me.lblStep.ForeColor = System.Drawing.Color.Black
                Me.lblStep.Text = Space(5 - Len(ScanBank(Ch).M_Step)) & ScanBank(Ch).M_Step

                Me.cmbStep.Text = ScanBank(Ch).M_Step & "k"
                ' Clearing SentAuto makes the next AUTO channel send AU1 again.
                SentAuto = 0

            End If
            ' Every scanned channel gets a VF, even when its mode, step and attenuator commands
            ' were skipped.
            Me.lblFrequency.Text = Space(10 - Len(Format(ScanBank(Ch).Frequency, "0.00000"))) & Format(ScanBank(Ch).Frequency, "0.00000")
            SerialPort1.Write("VF" & ScanBank(Ch).Frequency & vbCrLf)
            If SrialCheck = 1 Then
                Me.TxtMessage.Text &= vbCrLf & "VF" & ScanBank(Ch).Frequency
            Else
            End If

            Me.lblBankNo.Text = ScanBank(Ch).BankNo
            Me.lblMemoryNo.Text = Space(4 - Len(Str(ScanBank(Ch).MemoryNo))) & Str(ScanBank(Ch).MemoryNo)
            Me.lblMemoryTitle.Text = ScanBank(Ch).MemoryTitle
            Me.lblMemoryName.Text = ScanBank(Ch).MemoryName

            ' Row, TempCh and BankSelectRowNonScan all take the channel's list position, while
            ' DataNo takes its bank position, so the bank view can follow the scan.
            Row.Text = ScanBank(Ch).View_to_List

            DataNo = ScanBank(Ch).List_to_Bank
            TempCh = ScanBank(Ch).View_to_List
            BankSelectRowNonScan = ScanBank(Ch).View_to_List
            ' Ch cycles through the scan list. With Scandata_Size 3 it goes 0, 1, 2, 0, and the
            ' return to 0 lets the drawing section clear the bar.
            If Ch < Scandata_Size - 1 Then
                Ch += 1
            ElseIf Ch = Scandata_Size - 1 Then
                Ch = 0
            End If

            Scan = "OFF"
        ElseIf Port = "Close" Then
            ' The button colour tells which scan was running. Pale yellow (255, 255, 224) ends a
            ' bank scan and (255, Color3, 0) ends a band scan; each then sends its bare "VF" on
            ' the next tick.
            If HardScan = "ON" And Me.cmdBand.BackColor = Color.FromArgb(255, 255, 224) Then
                HardScan = "OFF"
                BankHardScanSwOFF = "ON"
                Exit Sub
            ElseIf HardScan = "ON" And Me.cmdBand.BackColor = Color.FromArgb(255, Color3, 0) Then
                HardScan = "OFF"
                BandHardScanSwOFF = "ON"
                Exit Sub
            ElseIf OptionCheckBox.Checked = True And OptionPrioStarted = 0 Then
                PrioBegin = "ON"
                OptionPrioStarted = 1
                Exit Sub
            Else
                Timer1.Interval = 100
                Timer1.Enabled = True
                Exit Sub
            End If
        Else
            ' The default poll waits ScanDelay milliseconds before "LM", except when ScanDelay is
            ' 1. Thread.Sleep runs inside this handler, so the tick does not return until the wait
            ' ends.
            If ScanDelay <> 1 Then
                System.Threading.Thread.Sleep(ScanDelay)
            Else

            End If
            SerialPort1.Write("LM" & vbCrLf)
            If SrialCheck = 1 Then
                Me.TxtMessage.Text &= vbCrLf & "LM"
            Else
            End If

        End If

        ' The status refresh runs only while Port is "Open". Bank and search read/write buttons
        ' are disabled while priority, a software scan or a hardware scan is active.
        If Port = "Open" Then
            If lblPrio.Text = "PRIO" Or ScanSw = "ON" Or HardScan = "ON" Then

                Me.cmdReadBank.Enabled = False
                Me.cmdWriteBank.Enabled = False
                Me.cmdReadSearch.Enabled = False
                Me.cmdWriteSearch.Enabled = False

            Else
                Me.cmdReadBank.Enabled = True
                Me.cmdWriteBank.Enabled = True
                Me.cmdReadSearch.Enabled = True
                Me.cmdWriteSearch.Enabled = True
            End If
            ' A software scan shows all labels in black, with the step grey for AUTO. A hardware
            ' scan with "SQL" shown keeps only frequency and memory number black; without it,
            ' every label is grey.
            If ScanSw = "ON" Then
                Me.lblBandTitle.ForeColor = Color.Black
                Me.lblLowFQ.ForeColor = Color.Black
                Me.lblHighFQ.ForeColor = Color.Black
                Me.lblFrequency.ForeColor = Color.Black
                Me.lblMemoryNo.ForeColor = Color.Black
                Me.lblMemoryName.ForeColor = Color.Black
                Me.lblBankTitle.ForeColor = Color.Black
                Me.lblMemoryTitle.ForeColor = Color.Black
                If lblMode.Text = "AUTO" Then
                    Me.lblStep.ForeColor = Color.Gray
                Else
                    Me.lblStep.ForeColor = Color.Black

                End If
            ElseIf HardScan = "ON" And lblSql.Text = "SQL" Then
                Me.lblBandTitle.ForeColor = Color.Gray
                Me.lblLowFQ.ForeColor = Color.Gray
                Me.lblHighFQ.ForeColor = Color.Gray
                Me.lblStep.ForeColor = Color.Gray
                Me.lblMemoryName.ForeColor = Color.Gray
                Me.lblFrequency.ForeColor = Color.Black
                Me.lblMemoryNo.ForeColor = Color.Black
                Me.lblBankTitle.ForeColor = Color.Gray
                Me.lblMemoryTitle.ForeColor = Color.Gray
            ElseIf HardScan = "ON" And lblSql.Text = "" Then
                Me.lblBandTitle.ForeColor = Color.Gray
                Me.lblLowFQ.ForeColor = Color.Gray
                Me.lblHighFQ.ForeColor = Color.Gray
                Me.lblStep.ForeColor = Color.Gray
                Me.lblMemoryName.ForeColor = Color.Gray
                Me.lblFrequency.ForeColor = Color.Gray
                Me.lblMemoryNo.ForeColor = Color.Gray
                Me.lblBankTitle.ForeColor = Color.Gray
                Me.lblMemoryTitle.ForeColor = Color.Gray
            End If

            ' Timer3 runs while the priority label reads "PRIO" and stops when it is empty. Any
            ' other text leaves it unchanged.
            Select Case lblPrio.Text
                Case "PRIO"
                    Timer3.Enabled = True

                Case ""
                    Timer3.Enabled = False

            End Select
        End If
        ' Now() is converted to text with the current culture's date and time format.
        Me.lblNow.Text = Now()

        ' The bar is drawn only with the port open, no priority active and no hardware scan. The
        ' AGC label shows the raw ProgressBar value.
        If Port = "Open" And PrioNow = "OFF" And HardScan = "OFF" Then
            Me.AgcHyouji.Text = ProgressBar.Value

            Select Case Me.lblFunction.Text

                Case "DIAL"
                    ' In DIAL the position is the frequency times a fixed factor, so a frequency
                    ' of 1000 lands at about 471.5.
                    X_position = 0.4715127701375246 * Val(Me.lblFrequency.Text)
                Case "BAND"
                    ' In BAND the LowFQ..HighFQ range is stretched over 0..960, so LowFQ 100,
                    ' HighFQ 200 and a frequency of 125 give 240. Equal bounds would divide by
                    ' zero, so the bar is centred at 480 instead.
                    If HighFQ - LowFQ = 0 Then
                        X_position = 480
                    Else
                        X_position = 960 / (HighFQ - LowFQ) * (Val(Me.lblFrequency.Text) - LowFQ)
                    End If
                Case Else
                    ' Other functions use the same 0..960 scaling over the scope labels' range,
                    ' and also fall back to 480 when the range is zero.
                    If Val(Me.lblScope_E.Text) - Val(Me.lblScope_F.Text) = 0 Then
                        X_position = 480
                    Else
                        X_position = 960 / (Val(Me.lblScope_E.Text) - Val(Me.lblScope_F.Text)) * (Val(Me.lblFrequency.Text) - Val(Me.lblScope_F.Text))
                    End If

            End Select
            ' The bar height is the progress value divided by 13, so a value of 130 draws a
            ' 10-pixel bar.
            BarHeight = CDec(ProgressBar.Value / 13)
            If (Val(Me.lblScope_F.Text) <= X_position <= Val(Me.lblScope_E.Text)) Then

                ' A 20-pixel-wide stroke in the background colour first wipes the bar row. Then a
                ' red bar of BarHeight rises from Panel2's top edge, with short blue and white
                ' ticks just below it. The 18-pixel offset keeps positions 0..960 inside x
                ' 18..978.
                Me.PanelBox.DrawLine(New Pen(Color.FromArgb(255, Color1, 0), 20), 0, Me.Panel2.Location.Y - 10, 996, Me.Panel2.Location.Y - 10)
                Me.PanelBox.DrawLine(New Pen(Color.Red, 3), 18 + Int(X_position), Me.Panel2.Location.Y, 18 + Int(X_position), Me.Panel2.Location.Y - BarHeight)
                Me.PanelBox.DrawLine(New Pen(Color.Blue, 3), 18 + Int(X_position), Me.Panel2.Location.Y + 1, 18 + Int(X_position), Me.Panel2.Location.Y + 3)
                Me.PanelBox.DrawLine(New Pen(Color.White, 3), 18 + Int(X_position), Me.Panel2.Location.Y + 3, 18 + Int(X_position), Me.Panel2.Location.Y + 5)
            End If
            ' When a band sweep wraps or a channel scan returns to index 0, both the bar row and
            ' the thin line at the tick marks are wiped, so the previous pass's markers disappear.
            If YajirusiFreq = "END" Or (Ch = 0 And Me.lblFunction.Text <> "BAND") Then

                Me.PanelBox.DrawLine(New Pen(Color.FromArgb(255, Color1, 0), 20), 0, Me.Panel2.Location.Y - 10, 996, Me.Panel2.Location.Y - 10)

                Me.PanelBox.DrawLine(New Pen(Color.FromArgb(255, Color1, 0), 2), 0, Me.Panel2.Location.Y + 4, 996, Me.Panel2.Location.Y + 4)
                YajirusiFreq = ""

            End If
            ' The 18-pixel margins on both sides are painted over last, with 25-pixel strokes, so
            ' nothing drawn outside x 18..978 stays visible.
            Me.PanelBox.DrawLine(New Pen(Color.FromArgb(255, Color1, 0), 25), 0, Me.Panel2.Location.Y - 8, 18, Me.Panel2.Location.Y - 8)

            Me.PanelBox.DrawLine(New Pen(Color.FromArgb(255, Color1, 0), 25), 978, Me.Panel2.Location.Y - 8, 996, Me.Panel2.Location.Y - 8)

        Else
        End If

        ' BotanBackColor runs on every tick that gets this far, including ticks with the port
        ' closed.
        BotanBackColor()

        ' Turning Timer2 off makes each tick a single shot. The next command is sent only when
        ' other code enables the timer again.
        Timer2.Enabled = False


    End Sub
End Class
