' Fills the bank, band, temp and panel grids from the in-memory record arrays, switches the tuning
' controls off and on around a scan, and opens the serial port along with the controls and colours
' that go with it. BankMake must run before Bank_ListBox: it copies the non-deleted records of one
' bank from DataBank into ListBank and sets Bank_Size and the Bank_FQ_ range, and Bank_ListBox
' then reads only ListBank. ScanCmdON and ScanCmdOFF work as a pair: the second re-enables what
' the first disabled and moves the tuning bar to the shown frequency. CmdOpen_Click uses the
' button's own BackColor as its open or closed state.
Imports System.IO.Ports
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Disables every control that could change frequency, mode, step, bank or port while a scan
    ''' runs.
    ''' </summary>
    Private Sub ScanCmdON()
        cmbPort.Enabled = False
        cmbBps.Enabled = False
        cmdReadBank.Enabled = False
        cmdReadSearch.Enabled = False
        cmdWriteSearch.Enabled = False
        cmdWriteBank.Enabled = False
        cmdAut.Enabled = False
        cmdWfm.Enabled = False
        cmdNfm.Enabled = False
        cmdAm.Enabled = False
        cmdUsb.Enabled = False
        cmdLsb.Enabled = False
        cmdCw.Enabled = False
        cmdSfm.Enabled = False
        cmdWam.Enabled = False
        cmdNam.Enabled = False
        cmdAtt.Enabled = False
        cmdAdj.Enabled = False
        cmdNl.Enabled = False
        cmdAfc.Enabled = False
        cmbWriteBank.Enabled = False
        cmdAdd.Enabled = False
        cmd0.Enabled = False
        cmd1.Enabled = False
        cmd2.Enabled = False
        cmd3.Enabled = False
        cmd4.Enabled = False
        cmd5.Enabled = False
        cmd6.Enabled = False
        cmd7.Enabled = False
        cmd8.Enabled = False
        cmd9.Enabled = False
        cmdDot.Enabled = False
        cmdC.Enabled = False
        cmdBs.Enabled = False
        cmdEnter.Enabled = False
        cmbStep.Enabled = False
        cmbAdjStep.Enabled = False
        vsbTune.Enabled = False
        TrackBarLcd.Enabled = False
        cmdShift.Enabled = False
        cmbShiftData.Enabled = False
        cmdShiftUp.Enabled = False
        cmdShiftDown.Enabled = False
        TextShiftUp.Enabled = False
        TextShiftDown.Enabled = False
        cmdSelect.Enabled = False
        cmdRelease.Enabled = False
        ' Cell selection stops a click from picking a whole bank row during the scan; ScanCmdOFF
        ' restores row-header selection.
        DataGridViewBank.SelectionMode = DataGridViewSelectionMode.CellSelect
    End Sub
    ''' <summary>
    ''' Re-enables the controls ScanCmdON disabled, plus cmdBand, but leaves cmbPort and cmbBps off,
    ''' because CmdOpen_Click locks them for as long as the port is open.
    ''' </summary>
    Private Sub ScanCmdOFF()
        cmdReadBank.Enabled = True
        cmdReadSearch.Enabled = True
        cmdWriteSearch.Enabled = True
        cmdWriteBank.Enabled = True
        cmdAut.Enabled = True
        cmdWfm.Enabled = True
        cmdNfm.Enabled = True
        cmdAm.Enabled = True
        cmdUsb.Enabled = True
        cmdLsb.Enabled = True
        cmdCw.Enabled = True
        cmdSfm.Enabled = True
        cmdWam.Enabled = True
        cmdNam.Enabled = True
        cmdAtt.Enabled = True
        cmdAdj.Enabled = True
        cmdNl.Enabled = True
        cmdAfc.Enabled = True
        cmbWriteBank.Enabled = True
        cmdAdd.Enabled = True
        cmbAdjStep.Enabled = True
        cmd0.Enabled = True
        cmd1.Enabled = True
        cmd2.Enabled = True
        cmd3.Enabled = True
        cmd4.Enabled = True
        cmd5.Enabled = True
        cmd6.Enabled = True
        cmd7.Enabled = True
        cmd8.Enabled = True
        cmd9.Enabled = True
        cmdDot.Enabled = True
        cmdC.Enabled = True
        cmdBs.Enabled = True
        cmdEnter.Enabled = True
        cmbStep.Enabled = True
        vsbTune.Enabled = True
        cmdBand.Enabled = True
        TrackBarLcd.Enabled = True
        cmdShift.Enabled = True
        cmbShiftData.Enabled = True
        cmdShiftUp.Enabled = True
        cmdShiftDown.Enabled = True
        TextShiftUp.Enabled = True
        TextShiftDown.Enabled = True
        cmdSelect.Enabled = True
        cmdRelease.Enabled = True
        DataGridViewBank.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
        ' Val returns 0 for empty or non-numeric text, so the bar is moved only when a positive
        ' frequency is shown.
        If Val(lblFrequency.Text) > 0 Then
            ' The shown frequency has five decimals, so multiplying by 100000 gives a whole
            ' number, and negating it puts higher frequencies toward the top of the vertical bar.
            ' For example, 145.50000 gives -14550000. The value must lie within the bar's
            ' Minimum..Maximum, or the assignment throws.
            vsbTune.Value = -1 * Val(lblFrequency.Text) * 100000
        End If
    End Sub
    ''' <summary>
    ''' Copies the live records of one bank from DataBank into ListBank, in DataBank order, and
    ''' works out that bank's frequency range. SelectBank is compared as text with the bank index: 0
    ''' for BANK-A to 9 for BANK-J, and 10 to 19 for the lower-case BANK-a to BANK-j. When Re_number
    ''' is 1, each copied record's MemoryNo in DataBank is rewritten to its position in the bank, so
    ''' the numbers become 0, 1, 2 and so on with no gaps.
    ''' </summary>
    Private Sub BankMake(SelectBank As String, Re_number As Integer)
        Dim i As Integer = 0
        Dim B_Bank As String = ""
        ' Max starts at 0 and Min at 2100 so that the first copied frequency replaces both. These
        ' seeds also serve as the sentinels tested after the loop.
        Bank_FQ_Max = 0
        Bank_FQ_Min = 2100
        ' Bank_Size is both the count of ListBank entries and the next free ListBank index.
        Bank_Size = 0
        For i = 0 To Data_Size - 1
            Select Case DataBank(i).BankNo
                Case "BANK-A"
                    B_Bank = 0
                Case "BANK-B"
                    B_Bank = 1
                Case "BANK-C"
                    B_Bank = 2
                Case "BANK-D"
                    B_Bank = 3
                Case "BANK-E"
                    B_Bank = 4
                Case "BANK-F"
                    B_Bank = 5
                Case "BANK-G"
                    B_Bank = 6
                Case "BANK-H"
                    B_Bank = 7
                Case "BANK-I"
                    B_Bank = 8
                Case "BANK-J"
                    B_Bank = 9
                Case "BANK-a"
                    B_Bank = 10
                Case "BANK-b"
                    B_Bank = 11
                Case "BANK-c"
                    B_Bank = 12
                Case "BANK-d"
                    B_Bank = 13
                Case "BANK-e"
                    B_Bank = 14
                Case "BANK-f"
                    B_Bank = 15
                Case "BANK-g"
                    B_Bank = 16
                Case "BANK-h"
                    B_Bank = 17
                Case "BANK-i"
                    B_Bank = 18
                Case "BANK-j"
                    B_Bank = 19
            End Select
            ' TEMP records match no bank name, so the extra test keeps them out. Records flagged
            ' deleted are skipped as well.
            If SelectBank = B_Bank And DataBank(i).Del = False And DataBank(i).BankNo <> "TEMP" Then
                If Re_number = 1 Then
                    ' Renumbering happens before the copy, so ListBank also receives the new
                    ' number.
                    DataBank(i).MemoryNo = Bank_Size
                End If
                ' ReDim Preserve grows ListBank by one slot per match and copies the array each
                ' time. After the loop, its upper bound is Bank_Size - 1.
                ReDim Preserve ListBank(Bank_Size)
                ListBank(Bank_Size).Check = DataBank(i).Check
                ListBank(Bank_Size).Prio = DataBank(i).Prio
                ListBank(Bank_Size).Del = False
                ListBank(Bank_Size).Frequency = DataBank(i).Frequency
                ListBank(Bank_Size).Auto = DataBank(i).Auto
                ListBank(Bank_Size).Mode = DataBank(i).Mode
                ListBank(Bank_Size).M_Step = DataBank(i).M_Step
                ListBank(Bank_Size).Att = DataBank(i).Att
                ListBank(Bank_Size).Now_Date = DataBank(i).Now_Date
                ListBank(Bank_Size).Now_Time = DataBank(i).Now_Time
                ListBank(Bank_Size).Sql = DataBank(i).Sql
                ListBank(Bank_Size).BankNo = DataBank(i).BankNo
                ListBank(Bank_Size).MemoryNo = DataBank(i).MemoryNo
                ListBank(Bank_Size).MemoryTitle = DataBank(i).MemoryTitle
                ListBank(Bank_Size).MemoryName = DataBank(i).MemoryName
                ' List_to_Bank keeps the DataBank index, so each ListBank entry can be traced back
                ' to its source record.
                ListBank(Bank_Size).List_to_Bank = i
                If Bank_FQ_Max < ListBank(Bank_Size).Frequency Then
                    Bank_FQ_Max = ListBank(Bank_Size).Frequency
                End If
                If Bank_FQ_Min > ListBank(Bank_Size).Frequency Then
                    Bank_FQ_Min = ListBank(Bank_Size).Frequency
                End If
                ' Mid is recomputed after each entry. With 145.0 and 433.0 copied, it is (433 -
                ' 145) / 2 + 145 = 289.
                Bank_FQ_Mid = (Bank_FQ_Max - Bank_FQ_Min) / 2 + Bank_FQ_Min
                Bank_Size += 1
            End If
        Next
        ' An empty bank leaves Max at 0, and the range then falls back to 0..2100 with a mid of
        ' 1050.
        If Bank_FQ_Max = 0 Then
            Bank_FQ_Max = 2100
            Bank_FQ_Mid = 1050
            Bank_FQ_Min = 0
        End If
        ' Min is still 2100 when no copied frequency was below 2100. For example, a single entry
        ' at 2500 gives Max 2500 and Min 2100, and that case is also reset to the default 0..2100
        ' range.
        If Bank_FQ_Min = 2100 Then
            Bank_FQ_Max = 2100
            Bank_FQ_Mid = 1050
            Bank_FQ_Min = 0
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the bank grid from ListBank, ordered by memory number. For each number from 0 to
    ''' 999 it scans all Bank_Size entries, so entries sharing a number all appear in ListBank
    ''' order, and entries numbered outside 0 to 999 get no row. This costs 1000 times Bank_Size
    ''' comparisons.
    ''' </summary>
    Private Sub Bank_ListBox()
        Dim i As Integer = 0
        Dim MemoryNumber As Integer = 0
        Dim GridRow As Integer = 0
        TexBankFileName.Text = Initial(1).I_BankFile
        DataGridViewBank.Rows.Clear()
        For MemoryNumber = 0 To 999
            For i = 0 To Bank_Size - 1
                If ListBank(i).MemoryNo = MemoryNumber Then
                    ' Values are given in the grid's column order, and the last column carries
                    ' List_to_Bank, the DataBank index. The frequency is shown with five decimals,
                    ' the step gets a k suffix and the memory number is padded to three digits, so
                    ' 7 shows as 007.
                    DataGridViewBank.Rows.Add(ListBank(i).Check,
                                            ListBank(i).Prio,
                                            Format(ListBank(i).Frequency, "0.00000"),
                                            ListBank(i).Auto,
                                            ListBank(i).Mode,
                                            ListBank(i).M_Step & "k",
                                            ListBank(i).Att,
                                            Format(ListBank(i).Now_Date, "yyyy/MM/dd"),
                                            Format(ListBank(i).Now_Time, "HH:mm"),
                                            Format(ListBank(i).Sql, "000"),
                                            ListBank(i).BankNo,
                                            Format(ListBank(i).MemoryNo, "000"),
                                            ListBank(i).MemoryTitle,
                                            ListBank(i).MemoryName,
                                            ListBank(i).List_to_Bank)
                    ' GridRow is the grid row index of the row just added, so PrioPosition ends
                    ' on the row of the last priority entry. If there is none, it keeps its
                    ' earlier value.
                    If ListBank(i).Prio = True Then
                        PrioPosition = GridRow
                    End If
                    GridRow += 1
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Fills the band grid with exactly twenty rows, DataBand(0) to DataBand(19), so DataBand must
    ''' hold at least twenty entries.
    ''' </summary>
    Private Sub Band_ListBox()
        Dim i As Integer = 0
        TexBandFileName.Text = Initial(1).I_BandFile
        DataGridViewBand.Rows.Clear()
        For i = 0 To 19
            ' Only the last character of BandNo is shown in the first column, and both edge
            ' frequencies are shown with five decimals.
            DataGridViewBand.Rows.Add(Microsoft.VisualBasic.Right(DataBand(i).BandNo, 1),
                                    DataBand(i).BandAuto,
                                    DataBand(i).BandMode,
                                    DataBand(i).BandStep & "k",
                                    DataBand(i).BandAtt,
                                    Format(DataBand(i).F_Frequency, "0.00000"),
                                    Format(DataBand(i).E_Frequency, "0.00000"),
                                    DataBand(i).BandTitle)
        Next
    End Sub
    ''' <summary>
    ''' Clears the temp grid, then walks every DataBank record, acting only on those whose BankNo is
    ''' TEMP.
    ''' </summary>
    Private Sub Temp_ListBox()
        Dim i As Integer = 0
        DataGridViewTemp.Rows.Clear()
        For i = 0 To Data_Size - 1
            If DataBank(i).BankNo = "TEMP" Then
                ' Each TEMP record is flagged deleted here, whatever its earlier state, and
                ' BankMake also leaves TEMP records out.
                DataBank(i).Del = True
            End If
            If DataBank(i).BankNo = "TEMP" And DataBank(i).Del = False Then
                DataGridViewTemp.Rows.Add(DataBank(i).Check,
                                        DataBank(i).Prio,
                                        DataBank(i).Frequency,
                                        DataBank(i).Mode,
                                        DataBank(i).M_Step,
                                        DataBank(i).Att,
                                        DataBank(i).Now_Date,
                                        DataBank(i).Now_Time,
                                        DataBank(i).Sql,
                                        DataBank(i).BankNo,
                                        DataBank(i).MemoryNo,
                                        DataBank(i).MemoryTitle,
                                        DataBank(i).MemoryName, i)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Lists every subtitle that is not flagged deleted: the frequency with five decimals, then the
    ''' title and the name. Deleted entries stay in the array but get no row, so grid row numbers
    ''' need not match Subtitle indexes.
    ''' </summary>
    Private Sub Subtitle_ListBox()
        Dim i As Integer
        TexPanelFileName.Text = Initial(1).I_SubtitleFile
        DataGridViewDataBase.Rows.Clear()
        For i = 0 To Subtitle_Size - 1
            If Subtitle(i).Del = False Then
                DataGridViewDataBase.Rows.Add(Format(Subtitle(i).Frequency, "0.00000"),
                                              Subtitle(i).MemoryTitle,
                                              Subtitle(i).MemoryName)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Acts on the button's BackColor: DodgerBlue means closed and runs the open path, and Red
    ''' means open. On open, it configures and opens SerialPort1, starts a reader thread under Mono,
    ''' then enables and recolours the controls and starts the timers. Any exception during the open
    ''' shows its message and returns before Port is set to Open, so no control is changed.
    ''' </summary>
    Private Sub CmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        Select Case cmdOpen.BackColor
            Case Color.DodgerBlue
                Try
                    With SerialPort1
                        .PortName = cmbPort.Text
                        ' BaudRate is converted from the combo text. Non-numeric text throws, and
                        ' the Catch below reports it.
                        .BaudRate = cmbBps.Text
                        .DataBits = 8
                        .DtrEnable = True
                        ' Parity 0 is Parity.None, so the frame is 8 data bits, no parity and two
                        ' stop bits, with DTR and RTS asserted.
                        .Parity = 0
                        .RtsEnable = True
                        .StopBits = 2
                    End With
                    If SerialPort1.IsOpen = True Then
                        ' The message says the port is already open. The handler then leaves
                        ' without changing any control.
                        MessageBox.Show(SerialPort1.PortName & "は既にオープンされています。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    SerialPort1.Open()
                    ' Mono never raises DataReceived, so there a worker hands each waiting line to
                    ' its handler while the port is open, as .NET does from its own thread.
                    If Type.GetType("Mono.Runtime") IsNot Nothing Then
                        ' IsBackground lets the process exit without waiting for this thread.
                        Dim receiver As New System.Threading.Thread(
                            Sub()
                                ' Any exception, such as one raised when the port closes during a
                                ' read, ends the thread without a message.
                                Try
                                    Do While SerialPort1.IsOpen
                                        ' Nothing is passed as the event args, so the handler must
                                        ' not read e. Sleeping 5 ms when no bytes are waiting
                                        ' keeps the loop from spinning.
                                        If SerialPort1.BytesToRead > 0 Then SerialPort1_DataReceived(SerialPort1, Nothing) Else System.Threading.Thread.Sleep(5)
                                    Loop
                                Catch
                                End Try
                            End Sub) With {.IsBackground = True}
                        receiver.Start()
                    End If
                    ' Logs that the named port was opened.
                    AddData(" --- " & SerialPort1.PortName & "オープン")
                Catch ex As Exception
                    MessageBox.Show(ex.Message,
                                    "ポートオープンエラー",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Error)
                    Exit Sub
                End Try
                ' This is reached only after a successful open, because the Catch exits.
                Port = "Open"
                'GroupBox---------------------------------
                Scan_GroupBox.Enabled = True
                Dial_GroupBox.Enabled = True
                Prio_GroupBox.Enabled = True
                Shift_GroupBox.Enabled = True
                Memo_GroupBox.Enabled = True
                TabArea.Enabled = True
                'Cmd--------------------------------------
                cmbPort.Enabled = False
                cmbBps.Enabled = False
                TrackBarLcd.Enabled = True
                cmdReadBank.Enabled = True
                cmdWriteBank.Enabled = True
                cmdReadSearch.Enabled = True
                cmdWriteSearch.Enabled = True
                TxtMessage.Enabled = True
                cmbStep.Enabled = True
                cmbAdjStep.Enabled = True
                'Check
                cmdCheck.Enabled = True
                OptionCheckBox.Enabled = True
                'Color------------------------------------
                TrackBarColor1.Enabled = True
                TrackBarColor2.Enabled = True
                TrackBarColor3.Enabled = True
                TrackBarColor4.Enabled = True
                cmdRedraw.Enabled = True
                ' Color1 to Color4 each serve as the green component, so each must lie in 0..255
                ' or FromArgb throws ArgumentException.
                Panel0.BackColor = Color.FromArgb(255, Color1, 0)
                BankBandEditPage.BackColor = Color.FromArgb(224, Color4, 224)
                PanelEditPage.BackColor = Color.FromArgb(224, Color4, 224)
                LogPage.BackColor = Color.FromArgb(224, Color4, 224)
                'Cmd--------------------------------------------
                cmdOpen.ForeColor = Color.White
                cmdOpen.BackColor = Color.Red
                cmbPort.ForeColor = Color.Black
                cmbPort.BackColor = Color.White
                cmbBps.ForeColor = Color.Black
                cmbBps.BackColor = Color.White
                cmdReadBank.ForeColor = Color.Black
                cmdReadBank.BackColor = Color.White
                cmdReadSearch.ForeColor = Color.Black
                cmdReadSearch.BackColor = Color.White
                cmdWriteSearch.ForeColor = Color.Black
                cmdWriteSearch.BackColor = Color.White
                cmdWriteBank.ForeColor = Color.Black
                cmdWriteBank.BackColor = Color.White
                TxtMessage.ForeColor = Color.Black
                TxtMessage.BackColor = Color.White

                'カラー変更-------------------------------------------
                MemoryEreaWhite()
                cmdSoftScan.ForeColor = Color.Black
                cmdSoftScan.BackColor = Color.White
                cmdHardScan.ForeColor = Color.Black
                cmdHardScan.BackColor = Color.White
                cmdAut.ForeColor = Color.Black
                cmdAut.BackColor = Color.White
                cmdWfm.ForeColor = Color.Black
                cmdWfm.BackColor = Color.White
                cmdNfm.ForeColor = Color.Black
                cmdNfm.BackColor = Color.White
                cmdAm.ForeColor = Color.Black
                cmdAm.BackColor = Color.White
                cmdUsb.ForeColor = Color.Black
                cmdUsb.BackColor = Color.White
                cmdLsb.ForeColor = Color.Black
                cmdLsb.BackColor = Color.White
                cmdCw.ForeColor = Color.Black
                cmdCw.BackColor = Color.White
                cmdSfm.ForeColor = Color.Black
                cmdSfm.BackColor = Color.White
                cmdWam.ForeColor = Color.Black
                cmdWam.BackColor = Color.White
                cmdNam.ForeColor = Color.Black
                cmdNam.BackColor = Color.White
                cmdAtt.ForeColor = Color.Black
                cmdAtt.BackColor = Color.White
                cmdAdj.ForeColor = Color.Black
                cmdAdj.BackColor = Color.White
                cmdNl.ForeColor = Color.Black
                cmdNl.BackColor = Color.White
                cmdAfc.ForeColor = Color.Black
                cmdAfc.BackColor = Color.White
                cmbWriteBank.ForeColor = Color.Black
                cmbWriteBank.BackColor = Color.White
                cmdAdd.ForeColor = Color.Black
                cmdAdd.BackColor = Color.White
                cmbStep.ForeColor = Color.Black
                cmbStep.BackColor = Color.White
                cmbAdjStep.ForeColor = Color.Black
                cmbAdjStep.BackColor = Color.White
                cmd0.ForeColor = Color.Black
                cmd0.BackColor = Color.White
                cmd1.ForeColor = Color.Black
                cmd1.BackColor = Color.White
                cmd2.ForeColor = Color.Black
                cmd2.BackColor = Color.White
                cmd3.ForeColor = Color.Black
                cmd3.BackColor = Color.White
                cmd4.ForeColor = Color.Black
                cmd4.BackColor = Color.White
                cmd5.ForeColor = Color.Black
                cmd5.BackColor = Color.White
                cmd6.ForeColor = Color.Black
                cmd6.BackColor = Color.White
                cmd7.ForeColor = Color.Black
                cmd7.BackColor = Color.White
                cmd8.ForeColor = Color.Black
                cmd8.BackColor = Color.White
                cmd9.ForeColor = Color.Black
                cmd9.BackColor = Color.White
                cmdDot.ForeColor = Color.Black
                cmdDot.BackColor = Color.White
                cmdC.ForeColor = Color.Black
                cmdC.BackColor = Color.White
                cmdBs.ForeColor = Color.Black
                cmdBs.BackColor = Color.White
                cmdEnter.ForeColor = Color.Black
                cmdEnter.BackColor = Color.White
                lblSpeedDisp.ForeColor = Color.Black
                lblSpeedDisp.BackColor = Color.White

                cmdPrioSet.ForeColor = Color.Black
                cmdPrioSet.BackColor = Color.White
                CmbPrioInterval.ForeColor = Color.Black
                CmbPrioInterval.BackColor = Color.White
                txtPrioBank.ForeColor = Color.Black
                txtPrioBank.BackColor = Color.White
                txtPrioCh.ForeColor = Color.Black
                txtPrioCh.BackColor = Color.White
                txtPrioMemoryName.ForeColor = Color.Black
                txtPrioMemoryName.BackColor = Color.White

                cmdShift.ForeColor = Color.Black
                cmdShift.BackColor = Color.White
                cmbShiftData.ForeColor = Color.Black
                cmbShiftData.BackColor = Color.White
                cmdShiftUp.ForeColor = Color.Black
                cmdShiftUp.BackColor = Color.White
                TextShiftUp.ForeColor = Color.Black
                TextShiftUp.BackColor = Color.White
                cmdShiftDown.ForeColor = Color.Black
                cmdShiftDown.BackColor = Color.White
                TextShiftDown.ForeColor = Color.Black
                TextShiftDown.BackColor = Color.White

                'Memo-----------------------------------------
                TxtMemo.ForeColor = Color.Black
                TxtMemo.BackColor = Color.White

                'SetupColor------------------------------------
                Me.BackColor = Color.FromArgb(60, Color2, 180)
                TrackBarDelay.BackColor = Color.FromArgb(60, Color2, 180)
                TrackBarPause.BackColor = Color.FromArgb(60, Color2, 180)
                TrackBarSpeed.BackColor = Color.FromArgb(60, Color2, 180)
                TrackBarLevel.BackColor = Color.FromArgb(60, Color2, 180)
                TrackBarLcd.BackColor = Color.FromArgb(60, Color2, 180)


                ' PrioMake is called only when DataBank holds records.
                If Data_Size > 0 Then
                    Call PrioMake()
                End If
                SrialCheck = 0 'シリアルポートの状態をデフォルトにする
                cmdCheck.ForeColor = Color.Blue
                cmdCheck.BackColor = Color.FromArgb(255, Color3, 0)
                Timer6.Interval = 1000
                Timer6.Enabled = True
                ' Every change flag is set to ON together after the open. Timer21 is enabled after
                ' them, so its first tick, a second later, finds all of them ON.
                AttChange = "ON"
                AdjValueChange = "ON"
                ModeChange = "ON"
                NoiseLimitChange = "ON"
                AfcChange = "ON"
                DelayChange = "ON"
                PauseChange = "ON"
                FrequencyChange = "ON"
                BotanBackColor()
                TrackBarBackColor()
                HyouBackColor()
                Timer21.Interval = 1000
                Timer21.Enabled = True
                Kakikomi = "OK"
            Case Color.Red
                ' In the open state only Port changes here. The button colour and the SerialPort1
                ' connection are left as they are.
                Port = "Close"
        End Select
    End Sub

    ''' <summary>
    ''' This runs on every text change, including changes made by code, so any assignment that
    ''' changes lblFunction.Text triggers FunctionAction.
    ''' </summary>
    Private Sub LblFunction_TextChanged(sender As Object, e As EventArgs) Handles lblFunction.TextChanged
        ' FunctionAction runs synchronously inside the event, so it sees the new lblFunction.Text.
        Call FunctionAction()
    End Sub
End Class
