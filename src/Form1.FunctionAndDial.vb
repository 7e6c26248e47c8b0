' Runs the receiver window's front panel: the FUNCTION switch between band, dial and memory views,
' the mode, ATT, ADJ, NL and AFC toggles, the keypad, the shift up/down pair and the tuning scroll
' bar. Most handlers store the setting in Initial(1), set a string flag such as ModeChange,
' AttChange or FrequencyChange to "ON" for other code to read, and set lblFunction.Text to "DIAL".
' Frequencies are shown in MHz as ten-character, right-aligned text with five decimals, and
' vsbTune.Value holds the negated frequency times 100000. After the frequency changes, handlers
' search the Subtitle array for an exact match and show its memory name, or "Unknown". Shared
' state sits in form-level string fields holding "ON" or "OFF", so every test compares text.
Partial Public Class Form1
    Inherits Form

#Region "FunctionAction機能ボタンを押した時の処理"
    ''' <summary>
    ''' Rebuilds the panel for the view named in lblFunction.Text. "BAND" shows the band limits and
    ''' the band and temp grids, and "DIAL" shows only the memory name and disables both scan
    ''' buttons. Any other text is treated as a bank name: it is passed to BankMake, and the result
    ''' feeds Bank_ListBox and ScanMake.
    ''' </summary>
    Private Sub FunctionAction()
        'FUNCTIONボタンの動作。LED表示 (BanadSelect) 
        Dim KK As Integer = 0
        Select Case lblFunction.Text
            Case "BAND"
                MemoryEreaWhite()
                ' Entering BAND always clears ScanSw, so the "OFF" test that follows always holds
                ' here and the hard-scan button is always re-enabled.
                If ScanSw = "ON" Then
                    ScanSw = "OFF"
                End If
                If ScanSw = "OFF" Then
                    cmdHardScan.Enabled = True
                End If
                ' Inside this case lblFunction.Text is always "BAND", so BandHardScanSw follows
                ' HardScan alone.
                If HardScan = "ON" AndAlso lblFunction.Text = "BAND" Then
                    BandHardScanSw = "ON"
                End If
                If HardScan = "OFF" Then
                    cmdSoftScan.Enabled = True
                End If

                lblBankNo.Visible = False
                lblBankTitle.Visible = False
                lblMemoryTitle.Visible = False
                lblMemoryNo.Visible = False
                lblCH.Visible = False
                lblMemoryName.Visible = False

                lblBandNo.Visible = True
                lblBandTitle.Visible = True
                lblLowFQ.Visible = True
                lblMHz2.Visible = True
                lblyajirusi.Visible = True
                lblHighFQ.Visible = True
                lblMHz3.Visible = True

                cmdShiftUp.Enabled = False
                TextShiftUp.Enabled = False
                cmdShiftDown.Enabled = False
                TextShiftDown.Enabled = False

                ' The scan sliders and their readouts come back only while the hard-scan button is
                ' white. The step combos below need both scan buttons to be white.
                If cmdHardScan.BackColor = Color.White Then
                    TrackBarDelay.Enabled = True
                    TrackBarPause.Enabled = True
                    TrackBarSpeed.Enabled = True
                    TrackBarLevel.Enabled = True
                    DelayHyouji.Enabled = True
                    PauseHyouji.Enabled = True
                    SpeedHyouji.Enabled = True
                    LevelHyouji.Enabled = True
                End If

                If cmdSoftScan.BackColor = Color.White And cmdHardScan.BackColor = Color.White Then
                    cmbStep.Enabled = True
                    cmbAdjStep.Enabled = True
                End If

                DataGridViewBank.Visible = False
                DataGridViewBand.Visible = True
                DataGridViewTemp.Visible = True
                TexBankFileName.Visible = False
                TexBandFileName.Visible = True
                cmdSelect.Visible = False
                cmdRelease.Visible = False
                rdoNormal.Enabled = True
                rdoScope.Enabled = True

                ' The grids are loaded before BandDataNo is used as a row index, so BandDataNo
                ' must name a row that exists after loading; otherwise Rows(BandDataNo) and the
                ' cell lookup throw.
                Band_ListBox()
                Temp_ListBox()

                '画面スクロール後のバンド画面表示
                DataGridViewBand.FirstDisplayedScrollingRowIndex = BandDataNo
                DataGridViewBand.CurrentCell = DataGridViewBand(0, BandDataNo)
                DataGridViewBand.Rows(BandDataNo).Selected = True
                ' Runs after the row is selected and made current, so it sees BandDataNo's row as
                ' the current cell.
                BandHeaderMouseClick()

            Case "DIAL"
                ' Dial view hides both the bank and band groups of labels except lblMemoryName,
                ' which the Subtitle search below fills.
                MemoryEreaWhite()

                lblBankNo.Visible = False
                lblBankTitle.Visible = False
                lblMemoryTitle.Visible = False
                lblMemoryNo.Visible = False
                lblCH.Visible = False
                lblMemoryName.Visible = True

                lblBandNo.Visible = False
                lblBandTitle.Visible = False
                lblLowFQ.Visible = False
                lblMHz2.Visible = False
                lblyajirusi.Visible = False
                lblHighFQ.Visible = False
                lblMHz3.Visible = False

                TrackBarDelay.Enabled = False
                TrackBarPause.Enabled = False
                TrackBarSpeed.Enabled = False
                TrackBarLevel.Enabled = False
                LevelHyouji.Enabled = False
                cmbStep.Enabled = True
                cmbAdjStep.Enabled = True
                TexBandFileName.Visible = False
                TexBankFileName.Visible = False
                cmdSelect.Visible = True
                cmdRelease.Visible = True
                cmdSelect.Enabled = False
                cmdRelease.Enabled = False
                rdoNormal.Enabled = False
                rdoScope.Enabled = False

                ' Both scan buttons stay disabled in dial view. Only the BAND and memory branches
                ' re-enable them, depending on ScanSw and HardScan.
                cmdSoftScan.Enabled = False
                cmdHardScan.Enabled = False

                'ダイアル操作の為スクロールバーにフォーカスを移す
                vsbTune.Focus()

                '左上の周波数表示（0.100 MHzなど)
                lblScope_F.Text = "0.1"
                ' The scope axis is fixed to the full tuning range: 0.1 to 3000 MHz, with 1500 as
                ' the middle mark.
                lblScope_M.Text = "1500.0"
                lblScope_E.Text = "3000.0"

                lblFunction.Text = "DIAL"

                ' This is a linear search for a Subtitle entry whose Frequency equals the
                ' displayed value. Val skips the leading padding, so " 145.00000" gives 145. Each
                ' miss writes "Unknown" and the first match overwrites it and stops. With
                ' Subtitle_Size 0, ii is -1 and the body never runs, so the label keeps its old
                ' text.
                Dim ii As Integer = Subtitle_Size - 1
                KK = 0
                Do Until KK > ii
                    If Val(lblFrequency.Text) = Subtitle(KK).Frequency Then
                        lblMemoryName.Text = Subtitle(KK).MemoryName
                        Exit Do
                    Else
                        lblMemoryName.Text = "Unknown"
                    End If
                    KK = KK + 1
                Loop

                ' While the port is open, this draws a 27-pixel bar from x 0 to 996, placed 8
                ' pixels above Panel2's top. Its colour has full red, green from Color1 and no
                ' blue.
                If Port = "Open" Then
                    Using BarPen As New Pen(Color.FromArgb(&HFF, Color1, &H0), 27)
                        PanelBox.DrawLine(BarPen, 0, Panel2.Location.Y - 8, 996, Panel2.Location.Y - 8)
                    End Using
                End If

                ' All panel labels go back to black text on entering dial view. CmdShift_Click
                ' does the same.
                lblBandTitle.ForeColor = Color.Black
                lblLowFQ.ForeColor = Color.Black
                lblHighFQ.ForeColor = Color.Black
                lblFrequency.ForeColor = Color.Black
                lblMemoryNo.ForeColor = Color.Black
                lblMemoryName.ForeColor = Color.Black
                lblBankTitle.ForeColor = Color.Black
                lblMemoryTitle.ForeColor = Color.Black
                lblStep.ForeColor = Color.Black

            Case Else      ' It's MEMORY
                ' Here lblFunction.Text holds a bank name rather than "BAND" or "DIAL".
                MemoryEreaWhite()

                ' Unlike BAND, this branch does not clear ScanSw. While a scan is running, the
                ' hard-scan, Select and Release buttons are therefore not enabled.
                If ScanSw = "OFF" Then
                    cmdHardScan.Enabled = True
                End If
                If HardScan = "OFF" Then
                    cmdSoftScan.Enabled = True
                    cmdPrioSet.Enabled = True
                End If
                ' In this branch lblFunction.Text is never "BAND", so BankHardScanSw follows
                ' HardScan alone.
                If HardScan = "ON" AndAlso lblFunction.Text <> "BAND" Then
                    BankHardScanSw = "ON"
                End If

                lblBandNo.Visible = False
                lblBandTitle.Visible = False
                lblLowFQ.Visible = False
                lblMHz2.Visible = False
                lblyajirusi.Visible = False
                lblHighFQ.Visible = False
                lblMHz3.Visible = False
                lblBankNo.Visible = True
                lblBankTitle.Visible = True
                lblMemoryTitle.Visible = True
                lblMemoryNo.Visible = True
                lblCH.Visible = True
                lblMemoryName.Visible = True

                cmdShiftUp.Enabled = False
                TextShiftUp.Enabled = False
                cmdShiftDown.Enabled = False
                TextShiftDown.Enabled = False

                If cmdHardScan.BackColor = Color.White Then
                    TrackBarDelay.Enabled = True
                    TrackBarPause.Enabled = True
                    TrackBarSpeed.Enabled = True
                    TrackBarLevel.Enabled = True
                    DelayHyouji.Enabled = True
                    PauseHyouji.Enabled = True
                    SpeedHyouji.Enabled = True
                    LevelHyouji.Enabled = True
                End If

                If cmdSoftScan.BackColor = Color.White And cmdHardScan.BackColor = Color.White Then
                    cmbStep.Enabled = True
                    cmbAdjStep.Enabled = True
                End If

                DataGridViewBand.Visible = False
                DataGridViewTemp.Visible = False
                DataGridViewBank.Visible = True

                TexBandFileName.Visible = False
                TexBankFileName.Visible = True
                cmdSelect.Visible = True
                cmdRelease.Visible = True
                If ScanSw = "OFF" Then
                    cmdSelect.Enabled = True
                    cmdRelease.Enabled = True
                End If
                ' Memory view forces the normal display and locks both radio buttons.
                rdoNormal.Checked = True
                rdoNormal.Enabled = False
                rdoScope.Enabled = False

                ' The order matters: the bank is built from the name first, then listed, then
                ' turned into scan data. Scandata_Size and Bank_FQ_Min, Mid and Max are read only
                ' after these calls.
                BankMake(lblFunction.Text, 0)
                Bank_ListBox()

                'スキャンデータ作成
                ScanMake()

                Ch = 0
                ' If the soft-scan button shows the colour built from Color3 and the new scan data
                ' has one entry or none, scanning is stopped: the scan state is reset, both timers
                ' are halted and both flags are set to "OFF".
                If cmdSoftScan.BackColor = Color.FromArgb(&HFF, Color3, &H0) And Scandata_Size <= 1 Then
                    ScanCmdOFF() 'スキャン状態をデフォルトに戻す
                    Timer4.Enabled = False
                    Timer5.Enabled = False
                    ScanSw = "OFF"
                    Scan = "OFF"
                End If

                '左上の周波数表示（0.100 MHzなど)
                lblScope_F.Text = Format(Bank_FQ_Min, "0.00")
                lblScope_M.Text = Format(Bank_FQ_Mid, "0.00")
                lblScope_E.Text = Format(Bank_FQ_Max, "0.00")

        End Select
    End Sub
#End Region

#Region "Mode AM AUTO WFM"
    ''' <summary>
    ''' One handler serves all ten mode buttons, and the button caption becomes the mode. The four
    ''' modes below clear AFC, because cmdAfc_Click accepts AFC only in the other six.
    ''' </summary>
    Private Sub CmdMode_Click(sender As Object, e As EventArgs) Handles cmdLsb.Click, cmdWfm.Click,
                         cmdSfm.Click, cmdCw.Click, cmdAm.Click, cmdUsb.Click, cmdNfm.Click, cmdNam.Click, cmdWam.Click, cmdAut.Click

        'モード
        Initial(1).I_Mode = CType(sender, Button).Text
        lblMode.Text = CType(sender, Button).Text

        'WFM,LSB,USB,CW 押すとAFCボタンＯＦＦ
        If lblMode.Text = "WFM" Or lblMode.Text = "USB" Or lblMode.Text = "LSB" Or lblMode.Text = "CW" Then
            lblAfc.Text = ""
            Initial(1).I_Afc = "OFF"
        End If
        ' Other code picks up the new mode through ModeChange.
        ModeChange = "ON"
        lblFunction.Text = "DIAL"

    End Sub
#End Region

#Region "ATT"
    ''' <summary>
    ''' Toggles between "ATT" and an empty label. Any other label text changes nothing, yet
    ''' AttChange is still raised.
    ''' </summary>
    Private Sub CmdAtt_Click(sender As Object, e As EventArgs) Handles cmdAtt.Click
        Select Case lblAtt.Text
            Case "ATT"
                lblAtt.Text = ""
                Initial(1).I_Att = "OFF"
            Case ""
                lblAtt.Text = "ATT"
                Initial(1).I_Att = "ON"
        End Select
        AttChange = "ON"
        lblFunction.Text = "DIAL"
    End Sub
#End Region

#Region "ADJボタン（ADJデータ調整)"
    Private Sub cmbAdjStep_Click(sender As Object, e As EventArgs) Handles cmbAdjStep.Click
        lblFunction.Text = "DIAL"
    End Sub
    ''' <summary>
    ''' Toggles ADJ without raising a change flag. Its effect shows up in VsbTune_Scroll, which
    ''' snaps the dial through AdjBeginning while the label reads "ADJ".
    ''' </summary>
    Private Sub cmdAdj_Click(sender As Object, e As EventArgs) Handles cmdAdj.Click
        Select Case lblAdj.Text
            Case "ADJ"
                lblAdj.Text = ""
                Initial(1).I_Adj = "OFF"
            Case ""
                lblAdj.Text = "ADJ"
                Initial(1).I_Adj = "ON"
        End Select
        lblFunction.Text = "DIAL"
    End Sub
#End Region

#Region "NLボタン（ノイズリミテーション)"
    ''' <summary>
    ''' Same toggle pattern as ATT, and NoiseLimitChange is raised on every click.
    ''' </summary>
    Private Sub cmdNl_Click(sender As Object, e As EventArgs) Handles cmdNl.Click
        Select Case lblNl.Text
            Case "NL"
                lblNl.Text = ""
                Initial(1).I_Nl = "OFF"
            Case ""
                lblNl.Text = "NL"
                Initial(1).I_Nl = "ON"
        End Select
        NoiseLimitChange = "ON"
        lblFunction.Text = "DIAL"
    End Sub
#End Region

#Region "AFCボタン　（AUTO,NFM,SFM,WAM,AM,NAMの時のみにＯＮする)"
    ''' <summary>
    ''' In WFM, USB, LSB, CW or any other mode text, a click does nothing at all, not even the
    ''' switch to DIAL.
    ''' </summary>
    Private Sub cmdAfc_Click(sender As Object, e As EventArgs) Handles cmdAfc.Click

        If lblMode.Text = "AUTO" Or lblMode.Text = "NFM" Or lblMode.Text = "SFM" Or lblMode.Text = "WAM" Or lblMode.Text = "AM" Or lblMode.Text = "NAM" Then
            Select Case lblAfc.Text
                Case "AFC"
                    lblAfc.Text = ""
                    Initial(1).I_Afc = "OFF"
                Case ""
                    lblAfc.Text = "AFC"
                    Initial(1).I_Afc = "ON"
            End Select
            AfcChange = "ON"
            lblFunction.Text = "DIAL"
        End If
    End Sub
#End Region

#Region "STEP"
    Private Sub cmbStep_Click(sender As Object, e As EventArgs) Handles cmbStep.Click
        lblFunction.Text = "DIAL"
    End Sub

    Private Sub cmbStep_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbStep.SelectedIndexChanged
        ' Drops the last character of the step text and right-aligns the rest to five characters,
        ' so "12.5k" becomes " 12.5". VsbTune_MouseHover reads this label back with Val.
        lblStep.Text = Space(5 - Len(Strings.Left(cmbStep.Text, Len(cmbStep.Text) - 1))) & Strings.Left(cmbStep.Text, Len(cmbStep.Text) - 1)
    End Sub
#End Region

#Region "数字キー押した時の処理0-9 ． ｃ bs enter"

    ''' <summary>
    ''' After clearing, Enter finds no number and exits without tuning.
    ''' </summary>
    Private Sub Cmdc_Click(sender As Object, e As EventArgs) Handles cmdC.Click
        lblFrequency.Text = ""
        lblFunction.Text = "DIAL"
    End Sub
    Private Sub CmdNumber_Click(sender As Object, e As EventArgs) Handles cmd0.Click, cmd1.Click, cmd2.Click, cmd3.Click, cmd4.Click, cmd5.Click, cmd6.Click, cmd7.Click,
                                                        cmd8.Click, cmd9.Click, cmdDot.Click

        ' Entry is capped at ten characters, the width of the formatted display. The text Enter
        ' leaves is already ten characters, such as " 145.00000", so no key is accepted until C or
        ' BS shortens it.
        If Len(lblFrequency.Text) < 10 Then
            lblFrequency.Text = lblFrequency.Text & CType(sender, Button).Text
        End If
        lblFunction.Text = "DIAL"

    End Sub
    Private Sub CmdEnter_Click(sender As Object, e As EventArgs) Handles cmdEnter.Click
        Dim EnteredFrequency As Decimal
        ' Text that is not a number, such as an empty entry after C or BS or text with two dots,
        ' is left on the display and nothing is tuned.
        If Not Decimal.TryParse(lblFrequency.Text, EnteredFrequency) Then Exit Sub
        Dim KK As Integer = 0

        'クリックした数字が0.1以上3000以下の場合
        If EnteredFrequency <= 0.1 Then
            EnteredFrequency = 0.1D
        ElseIf EnteredFrequency >= 3000 Then
            EnteredFrequency = 3000
        End If
        ' The five-decimal text is padded to ten characters, so 145 becomes "145.00000" with one
        ' leading space.
        lblFrequency.Text = Space(10 - Len(Format(EnteredFrequency, "0.00000"))) & Format(EnteredFrequency, "0.00000")

        'Enterした時の、TrackBarＳｙｎｃ
        If Val(lblFrequency.Text) >= 3000 Then
            lblFrequency.Text = "3000.00000"
            vsbTune.Value = -300000000
        ElseIf 0.1 < Val(lblFrequency.Text) < 3000 Then
            ' Syncs the scroll bar to the entered value, so 145 MHz gives -14500000.
            vsbTune.Value = -1 * Val(lblFrequency.Text) * 100000

            'Enterした時の、TrackBarＳｙｎｃ
        ElseIf Val(lblFrequency.Text) <= 0.1 Then
            lblFrequency.Text = "0.10000"
            vsbTune.Value = -100
        End If
        ' Raised directly whatever view was showing, since LblFrequency_TextChanged raises it only
        ' in DIAL.
        FrequencyChange = "ON"

        lblFunction.Text = "DIAL"

        Dim ii As Integer = Subtitle_Size - 1
        KK = 0
        Do Until KK > ii
            If Val(lblFrequency.Text) = Subtitle(KK).Frequency Then
                lblMemoryName.Text = Subtitle(KK).MemoryName
                Exit Do
            Else
                lblMemoryName.Text = "Unknown"
            End If
            KK = KK + 1
        Loop

        ' The bar is drawn here whether or not the port is open, unlike in FunctionAction.
        Using BarPen As New Pen(Color.FromArgb(&HFF, Color1, &H0), 27)
            PanelBox.DrawLine(BarPen, 0, Panel2.Location.Y - 8, 996, Panel2.Location.Y - 8)
        End Using

    End Sub
    Private Sub Cmdbs_Click(sender As Object, e As EventArgs) Handles cmdBs.Click
        ' Removes the last character. An empty display is left as it is.
        If Len(lblFrequency.Text) > 0 Then
            lblFrequency.Text = Mid(lblFrequency.Text, 1, Len(lblFrequency.Text) - 1)
        End If
        lblFunction.Text = "DIAL"

    End Sub
#End Region

#Region "SHIFT Data"

    Private Sub CmbShiftData_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbShiftData.SelectedIndexChanged

        ' Each new selection is written to Initial(1) at once. CmdShiftUp_Click and
        ' CmdShiftDown_Click read the combo itself.
        Initial(1).I_ShiftData = cmbShiftData.Text

    End Sub
    Private Sub CmdShift_Click(sender As Object, e As EventArgs) Handles cmdShift.Click
        lblBandTitle.ForeColor = Color.Black
        lblLowFQ.ForeColor = Color.Black
        lblHighFQ.ForeColor = Color.Black
        lblFrequency.ForeColor = Color.Black
        lblMemoryNo.ForeColor = Color.Black
        lblMemoryName.ForeColor = Color.Black
        lblBankTitle.ForeColor = Color.Black
        lblMemoryTitle.ForeColor = Color.Black
        lblStep.ForeColor = Color.Black

        ' Toggles shift mode. Turning it on locks the dial and scan groups and the offset combo,
        ' and enables the up/down pair. Turning it off resets ShiftON, ShiftBase and both boxes,
        ' so the next Up or Down press sets a new base.
        Select Case lblShift.Text
            Case "SHIFT"
                Dial_GroupBox.Enabled = True
                Scan_GroupBox.Enabled = True
                lblShift.Text = ""
                cmbShiftData.Enabled = True

                cmdShiftUp.Enabled = False
                TextShiftUp.Enabled = False
                cmdShiftDown.Enabled = False
                TextShiftDown.Enabled = False

                ShiftON = "OFF"
                ShiftBase = ""
                TextShiftUp.Text = ""
                TextShiftDown.Text = ""

            Case ""
                Scan_GroupBox.Enabled = False
                Dial_GroupBox.Enabled = False
                lblShift.Text = "SHIFT"
                cmbShiftData.Enabled = False

                cmdShiftUp.Enabled = True
                TextShiftUp.Enabled = True
                cmdShiftDown.Enabled = True
                TextShiftDown.Enabled = True

                lblBankNo.Visible = False
                lblBandNo.Visible = False
                lblBankTitle.Visible = False
                lblBandTitle.Visible = False
                lblMemoryTitle.Visible = False

        End Select
    End Sub

    ''' <summary>
    ''' The offset comes from the combo text minus its last character. "600k" gives 600/1000 = 0.6
    ''' MHz and "5M" gives 5; any other suffix keeps the number as it is. On the first press
    ''' (ShiftON "OFF") the current frequency becomes the upper value and the lower value is current
    ''' minus offset. For example, 145 MHz with 600k gives 145.00000 and 144.40000, and nothing is
    ''' retuned.
    ''' </summary>
    Private Sub CmdShiftUp_Click(sender As Object, e As EventArgs) Handles cmdShiftUp.Click

        Dim shiftdata As String = ""
        Dim ShiftOffset As Decimal = 0
        Dim KK As Integer = 0

        shiftdata = CStr(cmbShiftData.SelectedItem)
        ShiftOffset = CType(Val(Strings.Left(shiftdata, Len(shiftdata) - 1)), Decimal)

        Select Case Strings.Right(shiftdata, 1)
            Case "k"
                ShiftOffset = (ShiftOffset / 1000)
            Case "M"
                ShiftOffset = (ShiftOffset)
        End Select

        If ShiftON = "OFF" Then
            ShiftON = "ON"
            ShiftBase = "Up"

            ShiftUpFrequency = CType(Val(lblFrequency.Text), Decimal)
            TextShiftUp.Text = Format((ShiftUpFrequency), "0.00000")

            ShiftDownFrequency = CType(Val(lblFrequency.Text) - ShiftOffset, Decimal)
            TextShiftDown.Text = Format((ShiftDownFrequency), "0.00000")

        Else
            ' Later presses retune the display to the stored upper value and raise every change
            ' flag, so mode, step, ATT, AFC and frequency are all marked changed together.
            lblFrequency.Text = Space(10 - Len(Format(ShiftUpFrequency, "0.00000"))) & Format(ShiftUpFrequency, "0.00000")

            ModeChange = "ON"
            StepChange = "ON"
            AttChange = "ON"
            AfcChange = "ON"
            FrequencyChange = "ON"

        End If

        ' Runs on every press, including the first one, which leaves the display unchanged.
        Dim ii As Integer = Subtitle_Size - 1
        KK = 0
        Do Until KK > ii
            If Val(lblFrequency.Text) = Subtitle(KK).Frequency Then
                lblMemoryName.Text = Subtitle(KK).MemoryName
                Exit Do
            Else
                lblMemoryName.Text = "Unknown"
            End If
            KK = KK + 1
        Loop

    End Sub

    ''' <summary>
    ''' Mirror of CmdShiftUp_Click: the first press stores the current frequency as the lower value
    ''' and adds the offset for the upper one. For example, 145 MHz with 600k gives 145.60000. Later
    ''' presses retune to the lower value.
    ''' </summary>
    Private Sub CmdShiftDown_Click(sender As Object, e As EventArgs) Handles cmdShiftDown.Click

        Dim shiftdata As String = ""
        Dim ShiftOffset As Decimal = 0
        Dim KK As Integer = 0

        shiftdata = CStr(cmbShiftData.SelectedItem)
        ShiftOffset = CType(Val(Strings.Left(shiftdata, Len(shiftdata) - 1)), Decimal)

        Select Case Strings.Right(shiftdata, 1)
            Case "k"
                ShiftOffset = ShiftOffset / 1000
            Case "M"
                ShiftOffset = ShiftOffset
        End Select

        If ShiftON = "OFF" Then
            ShiftON = "ON"
            ShiftBase = "Down"

            ShiftDownFrequency = CType(Val(lblFrequency.Text), Decimal)
            TextShiftDown.Text = Format((ShiftDownFrequency), "0.00000")

            ShiftUpFrequency = CType(Val(lblFrequency.Text) + ShiftOffset, Decimal)
            TextShiftUp.Text = Format((ShiftUpFrequency), "0.00000")

        Else

            lblFrequency.Text = Space(10 - Len(Format(ShiftDownFrequency, "0.00000"))) & Format(ShiftDownFrequency, "0.00000")
            ModeChange = "ON"
            StepChange = "ON"
            AttChange = "ON"
            AfcChange = "ON"
            FrequencyChange = "ON"

        End If

        Dim ii As Integer = Subtitle_Size - 1
        KK = 0
        Do Until KK > ii
            If Val(lblFrequency.Text) = Subtitle(KK).Frequency Then
                lblMemoryName.Text = Subtitle(KK).MemoryName
                Exit Do
            Else
                lblMemoryName.Text = "Unknown"
            End If
            KK = KK + 1
        Loop

    End Sub
#End Region

#Region "Tune"
    Private Sub VsbTune_Enter(sender As Object, e As EventArgs) Handles vsbTune.Enter
        ' Entering the scroll bar switches to DIAL only while the port is open and neither scan
        ' button is active, meaning both are white.
        If Port = "Open" And cmdSoftScan.BackColor = Color.White And cmdHardScan.BackColor = Color.White Then
            lblFunction.Text = "DIAL"
        End If
    End Sub

    Private Sub VsbTune_MouseHover(sender As Object, e As EventArgs) Handles vsbTune.MouseHover
        ' One scroll unit is 1/100000 MHz, so a step of 12.5 gives SmallChange 1250, which is
        ' 0.0125 MHz or 12.5 kHz. LargeChange is ten steps. Focus lets keys and the wheel move the
        ' bar at once.
        vsbTune.SmallChange = 100 * Val(lblStep.Text)
        vsbTune.LargeChange = 1000 * Val(lblStep.Text)
        vsbTune.Focus()
    End Sub

    Private Sub VsbTune_Scroll(sender As Object, e As ScrollEventArgs) Handles vsbTune.Scroll
        Dim KK As Integer = 0
        Dim AdjDecimal As Decimal = 0

        ' The ADJ offset is the combo text minus its last character, divided by 1000, so "5k"
        ' gives 0.005.
        AdjDecimal = CType(Val(Strings.Left(cmbAdjStep.Text, Len(cmbAdjStep.Text) - 1)) / 1000, Decimal)

        ' Tuning happens only in DIAL with the port open and both priority flags off. The Subtitle
        ' search below still runs when tuning is skipped.
        If Port = "Open" And lblFunction.Text = "DIAL" And PrioBegin = "OFF" And PrioDialEnd = "OFF" Then
            Select Case lblAdj.Text
                Case "ADJ"
                    ' With ADJ on, the raw dial value is passed as text to AdjBeginning together
                    ' with the numeric step, and the ADJ offset is added to the result.
                    TuneDecimal = CType((-1 * vsbTune.Value) / 100000, Decimal)
                    TuneDecimal = CType(AdjBeginning(CStr(TuneDecimal), CType(Val(Strings.Left(cmbStep.Text, Len(cmbStep.Text) - 1)), Decimal)), Decimal)
                    TuneDecimal += AdjDecimal
                Case ""
                    TuneDecimal = CType((-1 * vsbTune.Value) / 100000, Decimal)
            End Select

            ' The result is clamped to 0.1–3000 and formatted like the keypad entry. Value
            ' -14501250 shows " 145.01250".
            If TuneDecimal >= 3000 Then
                TuneDecimal = 3000D
            End If
            If TuneDecimal <= 0.1 Then
                TuneDecimal = 0.1D
            End If

            lblFrequency.Text = Space(10 - Len(Format(TuneDecimal, "0.00000"))) & Format(TuneDecimal, "0.00000")
        End If

        Dim ii As Integer = Subtitle_Size - 1
        KK = 0
        Do Until KK > ii
            If Val(lblFrequency.Text) = Subtitle(KK).Frequency Then
                lblMemoryName.Text = Subtitle(KK).MemoryName
                Exit Do
            Else
                lblMemoryName.Text = "Unknown"
            End If
            KK = KK + 1
        Loop

    End Sub
#End Region

#Region "Frequency Text Changed"
    Private Sub LblFrequency_TextChanged(sender As Object, e As EventArgs) Handles lblFrequency.TextChanged

        ' Any change of the displayed text raises FrequencyChange only in DIAL with the port open
        ' and every priority flag off.
        If Port = "Open" And PrioBegin = "OFF" And PrioDialEnd = "OFF" And PrioListening = "OFF" And lblFunction.Text = "DIAL" Then
            FrequencyChange = "ON"
        End If

        ' While scanning with the port open, each displayed frequency change adds one to Speed.
        If Port = "Open" And ScanSw = "ON" Then
            Speed += 1
        End If

    End Sub
#End Region

#Region "rdoScope_Click"

    ''' <summary>
    ''' Each radio click clears the other button. Choosing normal also re-enables cmdPrioSet, which
    ''' memory view had enabled only when HardScan was "OFF".
    ''' </summary>
    Private Sub RdoScope_Click(sender As Object, e As EventArgs) Handles rdoScope.Click
        rdoNormal.Checked = False
    End Sub
    Private Sub RdoNormal_Click(sender As Object, e As EventArgs) Handles rdoNormal.Click
        rdoScope.Checked = False
        cmdPrioSet.Enabled = True
    End Sub
#End Region

End Class
