' Drives scanning from the form's buttons, grids and timers. Bank buttons choose a bank, and the
' band button switches to band mode. The soft-scan toggle either builds ScanBank from the ticked
' bank-grid rows through ScanMake or loads the current band row's settings, then sets ScanSw and
' Scan to "ON" and calls ScanCmdON. The hard-scan toggle locks or unlocks most controls around
' ScanCmdON and ScanCmdOFF. Shared string flags such as ScanSw, HardScan, Kakikomi and Prio hold
' the state, and Kakikomi decides whether a squelch change may start Timer7.
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Filled only by ScanMake; entries 0 to Scandata_Size - 1 belong to the latest build.
    ''' </summary>
    Dim ScanBank() As ScanBankData

    Private Sub CmdBank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBank19.Click, cmdBank18.Click, cmdBank17.Click, cmdBank16.Click, cmdBank15.Click, cmdBank14.Click, cmdBank13.Click, cmdBank12.Click, cmdBank11.Click, cmdBank10.Click, cmdBank9.Click, cmdBank8.Click, cmdBank7.Click, cmdBank6.Click, cmdBank5.Click, cmdBank4.Click, cmdBank3.Click, cmdBank2.Click, cmdBank1.Click, cmdBank0.Click

        ' The button name minus its first seven characters is the bank index, so "cmdBank12"
        ' yields "12".
        lblFunction.Text = Mid(CType(sender, Button).Name, 8)
        SentAtt = 0
        SentAuto = 0
        SentMd = 0
        Kiroku = "NO"
        ' Kakikomi is cleared only while soft scan is off, so picking a bank during a soft scan
        ' keeps the "OK" that lets LblSql_TextChanged start Timer7.
        If ScanSw = "OFF" Then
            Kakikomi = "NO"
        End If

        ' Indices 0 to 9 map to upper-case letters A to J and 10 to 19 to lower-case a to j; the
        ' title comes from BankName at the same index.
        Select Case lblFunction.Text
            Case "0"
                lblBankNo.Text = "BANK-A"
                lblBankTitle.Text = BankName(0)
            Case "1"
                lblBankNo.Text = "BANK-B"
                lblBankTitle.Text = BankName(1)
            Case "2"
                lblBankNo.Text = "BANK-C"
                lblBankTitle.Text = BankName(2)
            Case "3"
                lblBankNo.Text = "BANK-D"
                lblBankTitle.Text = BankName(3)
            Case "4"
                lblBankNo.Text = "BANK-E"
                lblBankTitle.Text = BankName(4)
            Case "5"
                lblBankNo.Text = "BANK-F"
                lblBankTitle.Text = BankName(5)
            Case "6"
                lblBankNo.Text = "BANK-G"
                lblBankTitle.Text = BankName(6)
            Case "7"
                lblBankNo.Text = "BANK-H"
                lblBankTitle.Text = BankName(7)
            Case "8"
                lblBankNo.Text = "BANK-I"
                lblBankTitle.Text = BankName(8)
            Case "9"
                lblBankNo.Text = "BANK-J"
                lblBankTitle.Text = BankName(9)
            Case "10"
                lblBankNo.Text = "BANK-a"
                lblBankTitle.Text = BankName(10)
            Case "11"
                lblBankNo.Text = "BANK-b"
                lblBankTitle.Text = BankName(11)
            Case "12"
                lblBankNo.Text = "BANK-c"
                lblBankTitle.Text = BankName(12)
            Case "13"
                lblBankNo.Text = "BANK-d"
                lblBankTitle.Text = BankName(13)
            Case "14"
                lblBankNo.Text = "BANK-e"
                lblBankTitle.Text = BankName(14)
            Case "15"
                lblBankNo.Text = "BANK-f"
                lblBankTitle.Text = BankName(15)
            Case "16"
                lblBankNo.Text = "BANK-g"
                lblBankTitle.Text = BankName(16)
            Case "17"
                lblBankNo.Text = "BANK-h"
                lblBankTitle.Text = BankName(17)
            Case "18"
                lblBankNo.Text = "BANK-i"
                lblBankTitle.Text = BankName(18)
            Case "19"
                lblBankNo.Text = "BANK-j"
                lblBankTitle.Text = BankName(19)
        End Select
        ' Repaints a 27-pixel band across x 0 to 996, 8 pixels above Panel2, in red 255, green
        ' Color1, blue 0; CmdBand_Click and cmdHardScan_Click draw the same line.
        PanelBox.DrawLine(New Pen(Color.FromArgb(255, Color1, 0), 27), 0, Panel2.Location.Y - 8, 996, Panel2.Location.Y - 8)

    End Sub
    Private Sub CmdBand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBand.Click

        lblBandTitle.ForeColor = Color.Black
        lblLowFQ.ForeColor = Color.Black
        lblHighFQ.ForeColor = Color.Black
        lblFrequency.ForeColor = Color.Black
        lblMemoryNo.ForeColor = Color.Black
        ' In AUTO mode the step label is greyed.
        If lblMode.Text = "AUTO" Then
            lblStep.ForeColor = Color.Gray
        Else
            lblStep.ForeColor = Color.Black
        End If
        lblFunction.Text = "BAND"
        Temp_Size = 0
        PanelBox.DrawLine(New Pen(Color.FromArgb(255, Color1, 0), 27), 0, Panel2.Location.Y - 8, 996, Panel2.Location.Y - 8)
    End Sub

    Private Sub CmdSoftScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSoftScan.Click
        SoftScan()
    End Sub
    Private Sub lblSpeedDisp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSpeedDisp.Click
        SoftScan()
    End Sub
    ''' <summary>
    ''' Toggles the software scan on ScanSw: from "OFF" it starts a bank or band scan, from "ON" it
    ''' stops and restores the bank-row selection.
    ''' </summary>
    Private Sub SoftScan()
        Dim R As Integer = 0
        ' R is the band grid's current row, read for the band branch's column values.
        R = DataGridViewBand.CurrentCellAddress.Y
        If ScanSw = "OFF" Then
            cmdHardScan.Enabled = False
            ' Any function other than BAND or DIAL is treated as a bank scan; DIAL does nothing.
            If lblFunction.Text <> "BAND" And lblFunction.Text <> "DIAL" Then
                ' Scandata_Size here is the count already stored when the test runs; ScanMake then
                ' recounts it from the grid.
                If Scandata_Size > 1 Then
                    Kakikomi = "OK"
                    ScanMake()
                    lblScope_F.Text = Format(Bank_FQ_Min, "0.00")
                    lblScope_M.Text = Format(Bank_FQ_Mid, "0.00")
                    lblScope_E.Text = Format(Bank_FQ_Max, "0.00")
                    lblAdj.Text = ""
                    Initial(1).I_Adj = "OFF"
                    ScanSw = "ON"
                    Scan = "ON"
                    ScanCmdON()
                Else
                    Exit Sub
                End If
            ElseIf lblFunction.Text = "BAND" Then
                ' Rounds the band's first frequency up to a whole multiple of the band step (see
                ' AdjBeginning).
                Beginning = AdjBeginning(DataBand(BandDataNo).F_Frequency, DataBand(BandDataNo).BandStep)
                ' Right-aligns the step in five characters, e.g. "25" becomes "   25"; Space
                ' raises an exception if the step text is longer than five characters.
                lblStep.Text = Space(5 - Len(DataBand(BandDataNo).BandStep)) & DataBand(BandDataNo).BandStep
                lblScope_F.Text = Format(LowFQ, "0.00")
                lblScope_M.Text = Format(MidFQ, "0.00")
                lblScope_E.Text = Format(HighFQ, "0.00")
                lblAdj.Text = ""
                Initial(1).I_Adj = "OFF"
                ' Band grid columns used here: 1 is the auto flag, 2 the mode, 4 the attenuator.
                If DataGridViewBand.Item(1, R).Value = "ON" Then
                    lblMode.Text = "AUTO"
                Else
                    lblMode.Text = DataGridViewBand.Item(2, R).Value
                End If
                ModeChange = "ON"
                If DataGridViewBand.Item(4, R).Value = "ON" Then
                    lblAtt.Text = "ATT"
                Else
                    lblAtt.Text = ""
                End If
                If lblMode.Text = "AUTO" Then
                    lblStep.ForeColor = Color.Gray
                Else
                    lblStep.ForeColor = Color.Black
                End If
                AttChange = "ON"
                ScanSw = "ON"
                Scan = "ON"
                ScanCmdON()
            ElseIf lblFunction.Text = "DIAL" Then
                Exit Sub
            End If
        ElseIf ScanSw = "ON" Then
            cmdHardScan.Enabled = True
            ScanSw = "OFF"
            ScanCmdOFF()
            Timer22.Interval = 100
            Timer22.Enabled = True
        End If

    End Sub
    Private Sub Timer22_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer22.Tick
        ' Row.Text is taken as the row index; disabling the timer on its first tick makes it a
        ' one-shot.
        DataGridViewBank.Rows(Row.Text).Selected = True
        Timer22.Enabled = False
    End Sub
    ''' <summary>
    ''' Toggles the hardware scan on HardScan; starting locks the speed, delay, priority and grid
    ''' controls, and stopping unlocks them.
    ''' </summary>
    Private Sub cmdHardScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHardScan.Click
        Dim R As Integer = 0
        R = DataGridViewBand.CurrentCellAddress.Y
        If HardScan = "OFF" Then
            Call ScanCmdON()
            lblPrio.Text = ""
            Timer3.Enabled = False
            cmdBand.Enabled = False
            TrackBarDelay.Enabled = False
            TrackBarPause.Enabled = False
            TrackBarSpeed.Enabled = False
            TrackBarLevel.Enabled = False
            DelayHyouji.Enabled = False
            PauseHyouji.Enabled = False
            SpeedHyouji.Enabled = False
            LevelHyouji.Enabled = False
            cmdPrioSet.Enabled = False
            CmbPrioInterval.Enabled = False
            txtPrioBank.Enabled = False
            txtPrioCh.Enabled = False
            txtPrioMemoryName.Enabled = False
            ' Forces normal display mode and locks the choice for the rest of the hard scan.
            rdoNormal.Checked = True
            rdoScope.Checked = False
            rdoNormal.Enabled = False
            rdoScope.Enabled = False
            cmdSoftScan.Enabled = False
            lblSpeedDisp.Enabled = False
            DataGridViewBand.Enabled = False
            DataGridViewTemp.Enabled = False
            lblFrequency.Text = lblFrequency.Text
            lblAtt.Text = ""
            AttChange = "ON"
            lblAdj.Text = ""
            Initial(1).I_Adj = "OFF"
            lblNl.Text = ""
            NoiseLimitChange = "ON"
            lblAfc.Text = ""
            AfcChange = "ON"
            ' Records which hard scan is running so the matching OFF flag is set when it stops.
            If lblFunction.Text <> "BAND" Then
                BankHardScanSw = "ON"
            Else
                BandHardScanSw = "ON"
            End If
            HardScan = "ON"
            PanelBox.DrawLine(New Pen(Color.FromArgb(255, Color1, 0), 27), 0, Panel2.Location.Y - 8, 996, Panel2.Location.Y - 8)
        ElseIf HardScan = "ON" Then
            Call ScanCmdOFF()
            cmdBand.Enabled = True
            TrackBarDelay.Enabled = True
            TrackBarPause.Enabled = True
            TrackBarSpeed.Enabled = True
            TrackBarLevel.Enabled = True
            DelayHyouji.Enabled = True
            PauseHyouji.Enabled = True
            SpeedHyouji.Enabled = True
            LevelHyouji.Enabled = True
            cmdPrioSet.Enabled = True
            CmbPrioInterval.Enabled = True
            txtPrioBank.Enabled = True
            txtPrioCh.Enabled = True
            txtPrioMemoryName.Enabled = True
            rdoNormal.Enabled = True
            rdoScope.Enabled = True
            cmdSoftScan.Enabled = True
            lblSpeedDisp.Enabled = True
            DataGridViewBand.Enabled = True
            DataGridViewTemp.Enabled = True
            If lblFunction.Text <> "BAND" Then
                BankHardScanSwOFF = "ON"
                ' Shows bank row 0's frequency with five decimals, right-aligned to ten
                ' characters: "145.5" becomes "145.50000", nine characters, so one space leads.
                lblFrequency.Text = Space(10 - Len(Format(Val(DataGridViewBank.Item(2, 0).Value), "0.00000"))) + Format(Val(DataGridViewBank.Item(2, 0).Value), "0.00000")
            Else
                ' In band mode the band labels turn grey; CmdBand_Click turns them black again.
                lblBandTitle.ForeColor = Color.Gray
                lblLowFQ.ForeColor = Color.Gray
                lblHighFQ.ForeColor = Color.Gray
                BandHardScanSwOFF = "ON"
                ' Band mode shows column 5 of the band row that was current when the button was
                ' pressed.
                lblFrequency.Text = Space(10 - Len(Format(Val(DataGridViewBand.Item(5, R).Value), "0.00000"))) + Format(Val(DataGridViewBand.Item(5, R).Value), "0.00000")
            End If
            HardScan = "OFF"
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds ScanBank from the grid rows ticked in column 0. With no row ticked the array keeps
    ''' the entries of an earlier build, so readers must bound loops by Scandata_Size, not by the
    ''' array length.
    ''' </summary>
    Private Sub ScanMake()
        Dim x As Integer = 0
        Scandata_Size = 0
        For x = 0 To Bank_Size - 1
            If DataGridViewBank(1, x).Value = True Then
                ' With several rows ticked in column 1 the last one wins; with none ticked
                ' PrioPosition keeps its earlier value.
                PrioPosition = x
            End If
            If DataGridViewBank(0, x).Value = True Then
                ' The array grows by one element per ticked row, so its length tracks
                ' Scandata_Size only when at least one row is ticked.
                ReDim Preserve ScanBank(Scandata_Size)
                ScanBank(Scandata_Size).Frequency = DataGridViewBank.Item(2, x).Value
                ScanBank(Scandata_Size).Auto = DataGridViewBank.Item(3, x).Value
                ScanBank(Scandata_Size).Mode = DataGridViewBank.Item(4, x).Value
                ' The step cell's last character is dropped, so "100" followed by one unit
                ' character stores 100; an empty cell defaults to 25.
                If Len(DataGridViewBank.Item(5, x).Value) > 0 Then
                    ScanBank(Scandata_Size).M_Step = Microsoft.VisualBasic.Left(DataGridViewBank.Item(5, x).Value, Len(DataGridViewBank.Item(5, x).Value) - 1)
                Else
                    ScanBank(Scandata_Size).M_Step = 25
                End If
                ScanBank(Scandata_Size).Att = DataGridViewBank.Item(6, x).Value
                ScanBank(Scandata_Size).BankNo = DataGridViewBank.Item(10, x).Value
                ScanBank(Scandata_Size).MemoryNo = DataGridViewBank.Item(11, x).Value
                ScanBank(Scandata_Size).MemoryTitle = DataGridViewBank.Item(12, x).Value
                ScanBank(Scandata_Size).MemoryName = DataGridViewBank.Item(13, x).Value
                ScanBank(Scandata_Size).List_to_Bank = DataGridViewBank.Item(14, x).Value
                ' Keeps the grid row index so a scan entry can be traced back to its row.
                ScanBank(Scandata_Size).View_to_List = x
                Scandata_Size += 1
            End If

        Next
    End Sub
    Private Sub Timer6_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer6.Tick
        ' Speed is counted between ticks and then zeroed, so the label shows the count per Timer6
        ' interval.
        lblSpeedDisp.Text = Speed
        Speed = 0
    End Sub
    Private Sub CmdPrioSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrioSet.Click

        ' Toggles PRIO; only switching it on reloads the interval, and any text other than "" or
        ' "PRIO" is left alone.
        Select Case lblPrio.Text
            Case "PRIO"
                lblPrio.Text = ""
            Case ""
                lblPrio.Text = "PRIO"
                ' The combo text minus its last character is seconds, so "5" plus one unit
                ' character gives 5000 ms; an empty text or a zero value raises an exception.
                Timer3.Interval = CDbl(Microsoft.VisualBasic.Left(CmbPrioInterval.Text, Len(CmbPrioInterval.Text) - 1)) * 1000
        End Select
    End Sub


    Private Sub CmbPrioInterval_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbPrioInterval.SelectedIndexChanged
        ' Applies the same conversion on every selection, so a new interval takes effect even
        ' while PRIO is already on.
        Timer3.Interval = CDbl(Microsoft.VisualBasic.Left(CmbPrioInterval.Text, Len(CmbPrioInterval.Text) - 1)) * 1000
    End Sub
    ''' <summary>
    ''' Runs only while neither write button is highlighted and PrioListening is "OFF". It copies the
    ''' current display state into the Temp fields and then raises Prio.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick

        If cmdWriteBank.BackColor = Color.White And cmdWriteSearch.BackColor = Color.White Then

            If PrioListening = "OFF" Then

                TempFunction = lblFunction.Text
                TempMode = lblMode.Text
                TempAtt = lblAtt.Text
                TempAdj = lblAdj.Text
                TempFrequency = lblFrequency.Text
                ' Trimmed because SoftScan pads lblStep to five characters.
                TempStep = Trim(lblStep.Text)
                TempDialStep = cmbStep.Text
                TempDialStepAdj = cmbAdjStep.Text
                TempBandNo = lblBandNo.Text
                TempBandName = lblBandTitle.Text
                TempBandLowFQ = lblLowFQ.Text
                TempBandHighFQ = lblHighFQ.Text
                TempBankNo = lblBankNo.Text
                TempBankTitle = lblBankTitle.Text
                TempMemoryTitle = lblMemoryTitle.Text
                TempBankMemoryNo = lblMemoryNo.Text
                TempBankMemoryName = lblMemoryName.Text

                Prio = "ON"
            End If
        End If


    End Sub
    ''' <summary>
    ''' Rounds Frequency_org (MHz) up to the next multiple of BandStep_kHz: 145.51 with a 25 kHz
    ''' step gives 5820.4 steps, rounded up to 5821 × 0.025 = 145.525, while 145.5 gives exactly
    ''' 5820 steps and stays 145.5.
    ''' </summary>
    Private Function AdjBeginning(ByVal Frequency_org As String, ByVal BandStep_kHz As Decimal) As String
        Dim AdjFQ As Decimal = 0
        Dim BandStep_MHz As Decimal = 0
        Dim StepCount As Decimal = 0
        BandStep_MHz = Val(BandStep_kHz) / 1000
        ' The string frequency is converted to Decimal here; a zero step makes the Decimal
        ' division throw.
        StepCount = Frequency_org / BandStep_MHz
        If (StepCount - Int(StepCount)) = 0 Then
            AdjFQ = StepCount * BandStep_MHz
        Else
            AdjFQ = (Int(StepCount) + 1) * BandStep_MHz
        End If
        ' The Decimal result is returned as a String through implicit conversion.
        Return AdjFQ
    End Function


    ''' <summary>
    ''' Only when the port is open and the squelch label reads "SQL" does Timer7 get an interval: 1
    ''' ms in scope mode, 500 ms otherwise.
    ''' </summary>
    Private Sub LblSql_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSql.TextChanged
        If Port = "Open" And lblSql.Text = "SQL" Then
            If rdoScope.Checked = True Then
                Timer7.Interval = 1
            Else
                Timer7.Interval = 500
            End If
            ' Timer7 starts only if it is idle and Kakikomi is "OK", which SoftScan sets when a
            ' bank scan begins.
            If Timer7.Enabled = False And Kakikomi = "OK" Then
                Timer7.Enabled = True
            End If
        End If
    End Sub
End Class
