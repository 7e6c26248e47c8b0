' Keeps the band and memory data arrays in step with edits made in two grids. An edit in the band
' grid copies the cell into the matching field of DataBand for that row and replaces an emptied
' cell with a default. It then redraws the mode, step, attenuator, frequency and title labels from
' the active band DataBand(BandDataNo) and sets string change flags to "ON". An editing hook
' attaches a key filter that limits two named columns to numeric keys. An edit in the temp grid is
' copied into the DataBank entry whose index sits in column 13 of the same row.
Imports System
Imports System.IO.Ports
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Declare variable "
#Region " Bank / Band Combobox "
#End Region

#Region " BAND "

#End Region
#End Region

#Region " Band DataGrid "
    ''' <summary>
    ''' Row and column come from CurrentCellAddress rather than from e, so this relies on the edited
    ''' cell being the current one. Each case writes into DataBand(CellRow), but the labels are
    ''' redrawn from DataBand(BandDataNo). When a row other than the active band is edited, the
    ''' labels are redrawn with the active band's unchanged values. Writing a default back into the
    ''' grid raises this event again for the same cell.
    ''' </summary>
    Private Sub DataGridViewBand_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewBand.CellValueChanged
        Dim CellRow As Integer = 0
        Dim CellColumn As Integer = 0
        Dim BandStepTemp As String = ""

        CellRow = DataGridViewBand.CurrentCellAddress.Y
        CellColumn = DataGridViewBand.CurrentCellAddress.X

        Select Case CellColumn
            Case 0
                ' Stores the number with a "BAND-" prefix, e.g. "03" becomes "BAND-03".
                DataBand(CellRow).BandNo = "BAND-" & Me.DataGridViewBand(0, CellRow).Value
                If Len(Me.DataGridViewBand(0, CellRow).Value) = 0 Then
                    ' An empty number falls back to the row index in two digits, e.g. row 3 gives
                    ' "03". The write to the cell re-enters this case, which then stores
                    ' "BAND-03".
                    DataBand(CellRow).BandNo = Format(CellRow, "00")
                    Me.DataGridViewBand(0, CellRow).Value = Format(CellRow, "00")
                End If
            Case 1
                DataBand(CellRow).BandAuto = Me.DataGridViewBand(1, CellRow).Value
                If Len(Me.DataGridViewBand(1, CellRow).Value) = 0 Then
                    DataBand(CellRow).BandAuto = "ON"
                    Me.DataGridViewBand(1, CellRow).Value = "ON"
                End If
                ' Only "ON" and "OFF" are acted on; any other text leaves the labels as they were,
                ' while ModeChange is still set.
                If DataBand(BandDataNo).BandAuto = "ON" Then
                    lblMode.Text = "AUTO"
                    lblStep.ForeColor = Color.Gray
                ElseIf DataBand(BandDataNo).BandAuto = "OFF" Then
                    lblMode.Text = DataBand(BandDataNo).BandMode
                    lblStep.ForeColor = Color.Black
                    StepChange = "ON"
                End If
                ModeChange = "ON"
            ' Same label logic as the auto column, so a change to one case should be made in both.
            ' An empty mode defaults to "AM".
            Case 2
                DataBand(CellRow).BandMode = Me.DataGridViewBand(2, CellRow).Value
                If Len(Me.DataGridViewBand(2, CellRow).Value) = 0 Then
                    DataBand(CellRow).BandMode = "AM"
                    Me.DataGridViewBand(2, CellRow).Value = "AM"
                End If
                If DataBand(BandDataNo).BandAuto = "ON" Then
                    lblMode.Text = "AUTO"
                    lblStep.ForeColor = Color.Gray
                ElseIf DataBand(BandDataNo).BandAuto = "OFF" Then
                    lblMode.Text = DataBand(BandDataNo).BandMode
                    lblStep.ForeColor = Color.Black
                    StepChange = "ON"
                End If
                ModeChange = "ON"
            Case 3
                BandStepTemp = Me.DataGridViewBand(3, CellRow).Value
                ' Drops the last character, the "k" suffix shown in the grid, e.g. "12.5k" is
                ' stored as "12.5". An emptied cell gives an empty step, replaced just below.
                DataBand(CellRow).BandStep = Microsoft.VisualBasic.Left(BandStepTemp, Math.Max(Len(BandStepTemp) - 1, 0))
                If Len(Me.DataGridViewBand(3, CellRow).Value) = 0 Then
                    DataBand(CellRow).BandStep = "25"
                    ' Written with its "k", since this write comes back through the line above.
                    Me.DataGridViewBand(3, CellRow).Value = "25k"
                End If
                ' The step labels follow the active band. lblStep is right-aligned to five
                ' characters, e.g. "12.5" shows as " 12.5".
                BandStepTemp = Me.DataBand(BandDataNo).BandStep
                cmbStep.Text = BandStepTemp & "k"
                lblStep.Text = Space(5 - BandStepTemp.Length) & BandStepTemp
                StepChange = "ON"
            Case 4
                DataBand(CellRow).BandAtt = Me.DataGridViewBand(4, CellRow).Value
                If Len(Me.DataGridViewBand(4, CellRow).Value) = 0 Then
                    DataBand(CellRow).BandAtt = "OFF"
                    Me.DataGridViewBand(4, CellRow).Value = "OFF"
                End If
                ' The label shows "ATT" only for "ON" and is blanked for "OFF"; other values leave
                ' it unchanged.
                Select Case DataBand(BandDataNo).BandAtt
                    Case "ON"
                        lblAtt.Text = "ATT"
                    Case "OFF"
                        lblAtt.Text = ""
                End Select
                AttChange = "ON"
            Case 5
                ' Val reads the typed text as a number, so text the key filter lets through, such
                ' as "1.2.3" or ".", gives its leading number or 0.
                Select Case Val(Me.DataGridViewBand(5, CellRow).Value)
                    ' A start frequency outside 0.1 to 2999.9 resets to the bottom of the range,
                    ' e.g. typing 3000 stores "0.10000".
                    Case Is < 0.1
                        DataBand(CellRow).F_Frequency = "0.10000"
                    Case Is > 2999.9
                        DataBand(CellRow).F_Frequency = "0.10000"
                    Case Else
                        DataBand(CellRow).F_Frequency = Val(Me.DataGridViewBand(5, CellRow).Value)
                End Select
                ' Rewrites the cell with five decimals, e.g. "80" becomes "80.00000".
                Me.DataGridViewBand(5, CellRow).Value = Format(DataBand(CellRow).F_Frequency, "0.00000")
                If Len(Me.DataGridViewBand(5, CellRow).Value) = 0 Then
                    DataBand(CellRow).F_Frequency = "0.10000"
                    Me.DataGridViewBand(5, CellRow).Value = "0.10000"
                End If

                ' Recomputes the tuning values of the active band. The step text is divided by
                ' 1000, e.g. "12.5" gives 0.0125. Beginning is the start frequency passed through
                ' AdjBeginning together with the step text.
                BandStep = Val(DataBand(BandDataNo).BandStep) / 1000
                LowFQ = DataBand(BandDataNo).F_Frequency
                HighFQ = DataBand(BandDataNo).E_Frequency
                Beginning = AdjBeginning(DataBand(BandDataNo).F_Frequency, DataBand(BandDataNo).BandStep)

                ' Right-aligns to ten characters, e.g. "80.00000" gets two leading spaces.
                lblFrequency.Text = Space(10 - Len(Format(Beginning, "0.00000"))) & Format(Beginning, "0.00000")
                FrequencyChange = "ON"

                ' Midpoint of the band, e.g. low 80 and high 108 give 14 + 80 = 94.
                MidFQ = ((HighFQ - LowFQ) / 2) + LowFQ

                lblLowFQ.Text = Format(LowFQ, "0.00000")
                lblHighFQ.Text = Format(HighFQ, "0.00000")

                ' The scope labels use two decimals, e.g. 94 shows as "94.00".
                lblScope_F.Text = Format(LowFQ, "0.00")
                lblScope_M.Text = Format(MidFQ, "0.00")
                lblScope_E.Text = Format(HighFQ, "0.00")
            Case 6
                ' Val reads the typed text as a number, so text the key filter lets through, such
                ' as "1.2.3" or ".", gives its leading number or 0.
                Select Case Val(Me.DataGridViewBand(6, CellRow).Value)
                    ' An end frequency out of range resets to the top, 2999.9, rather than to 0.1
                    ' as the start does.
                    Case Is < 0.1
                        DataBand(CellRow).E_Frequency = "2999.90000"
                    Case Is > 2999.9
                        DataBand(CellRow).E_Frequency = "2999.90000"
                    Case Else
                        DataBand(CellRow).E_Frequency = Val(Me.DataGridViewBand(6, CellRow).Value)
                End Select
                Me.DataGridViewBand(6, CellRow).Value = Format(DataBand(CellRow).E_Frequency, "0.00000")
                If Len(Me.DataGridViewBand(6, CellRow).Value) = 0 Then
                    DataBand(CellRow).E_Frequency = "2999.90000"
                    Me.DataGridViewBand(6, CellRow).Value = "2999.90000"
                End If

                ' Repeats the recompute from the start-frequency case line for line, so a change
                ' to one should be made in both.
                BandStep = Val(DataBand(BandDataNo).BandStep) / 1000
                LowFQ = DataBand(BandDataNo).F_Frequency
                HighFQ = DataBand(BandDataNo).E_Frequency
                Beginning = AdjBeginning(DataBand(BandDataNo).F_Frequency, DataBand(BandDataNo).BandStep)

                lblFrequency.Text = Space(10 - Len(Format(Beginning, "0.00000"))) & Format(Beginning, "0.00000")
                FrequencyChange = "ON"

                MidFQ = ((HighFQ - LowFQ) / 2) + LowFQ

                lblLowFQ.Text = Format(LowFQ, "0.00000")
                lblHighFQ.Text = Format(HighFQ, "0.00000")

                lblScope_F.Text = Format(LowFQ, "0.00")
                lblScope_M.Text = Format(MidFQ, "0.00")
                lblScope_E.Text = Format(HighFQ, "0.00")
            Case 7
                DataBand(CellRow).BandTitle = Me.DataGridViewBand(7, CellRow).Value
                ' An empty title defaults to "BAND-" plus the number cell, e.g. "03" gives
                ' "BAND-03".
                If Me.DataGridViewBand(7, CellRow).Value = "" Then
                    DataBand(CellRow).BandTitle = "BAND-" & Me.DataGridViewBand(0, CellRow).Value
                    Me.DataGridViewBand(7, CellRow).Value = "BAND-" & Me.DataGridViewBand(0, CellRow).Value
                End If
                lblBandTitle.Text = DataBand(BandDataNo).BandTitle
        End Select
    End Sub
    'DataGrid Event
    Private Sub DataGridViewBand_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles DataGridViewBand.EditingControlShowing
        ' The editing TextBox is reused from cell to cell, so the filter is removed first each
        ' time. This keeps at most one subscription and leaves the filter off in every column
        ' other than "Column19" and "Column20".
        If TypeOf (e.Control) Is DataGridViewTextBoxEditingControl Then
            Dim dataGridView As DataGridView = CType(sender, DataGridView)
            Dim tb As DataGridViewTextBoxEditingControl = CType(e.Control, DataGridViewTextBoxEditingControl)
            RemoveHandler tb.KeyPress, New System.Windows.Forms.KeyPressEventHandler(AddressOf BanddataGridViewTextBox_KeyPress)
            If dataGridView.CurrentCell.OwningColumn.Name = "Column19" Or dataGridView.CurrentCell.OwningColumn.Name = "Column20" Then
                AddHandler tb.KeyPress, New System.Windows.Forms.KeyPressEventHandler(AddressOf BanddataGridViewTextBox_KeyPress)
            End If
        End If
    End Sub

    Private Sub BanddataGridViewTextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        ' Lets through digits, the period and backspace; every other key, Enter included, is
        ' marked handled and dropped.
        If e.KeyChar < "0"c Or e.KeyChar > "9"c Then
            If Not e.KeyChar = "."c Then
                If Not e.KeyChar = Microsoft.VisualBasic.vbBack Then
                    e.Handled = True
                End If
            End If
        End If

        If e.KeyChar = Microsoft.VisualBasic.vbCr Then
            e.Handled = True
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Column 13 of the row holds the index into DataBank. Each handled column copies its cell into
    ''' one field of that entry. Like the band grid, this reads the position from
    ''' CurrentCellAddress.
    ''' </summary>
    Private Sub DataGridViewTemp_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewTemp.CellValueChanged
        Dim CellRow As Integer = 0
        Dim CellColumn As Integer = 0

        CellRow = DataGridViewTemp.CurrentCellAddress.Y
        CellColumn = DataGridViewTemp.CurrentCellAddress.X

        Select Case CellColumn
            Case 2
                DataBank(Me.DataGridViewTemp(13, CellRow).Value).Frequency = Me.DataGridViewTemp(2, CellRow).Value
            Case 7
                DataBank(Me.DataGridViewTemp(13, CellRow).Value).Now_Time = Me.DataGridViewTemp(7, CellRow).Value
            Case 8
                DataBank(Me.DataGridViewTemp(13, CellRow).Value).Sql = Me.DataGridViewTemp(8, CellRow).Value
            Case 9
                DataBank(Me.DataGridViewTemp(13, CellRow).Value).BankNo = Me.DataGridViewTemp(9, CellRow).Value
                ' The upper-case banks "BANK-A" to "BANK-J" take their title from cmdBank0 to
                ' cmdBank9, and the lower-case "BANK-a" to "BANK-j" from cmdBank10 to cmdBank19.
                ' Any other value leaves BankTitle unchanged.
                Select Case DataBank(Me.DataGridViewTemp(13, CellRow).Value).BankNo
                    Case "BANK-A"
                        DataBank(Me.DataGridViewTemp(13, CellRow).Value).BankTitle = cmdBank0.Text
                    Case "BANK-B"
                        DataBank(Me.DataGridViewTemp(13, CellRow).Value).BankTitle = cmdBank1.Text
                    Case "BANK-C"
                        DataBank(Me.DataGridViewTemp(13, CellRow).Value).BankTitle = cmdBank2.Text
                    Case "BANK-D"
                        DataBank(Me.DataGridViewTemp(13, CellRow).Value).BankTitle = cmdBank3.Text
                    Case "BANK-E"
                        DataBank(Me.DataGridViewTemp(13, CellRow).Value).BankTitle = cmdBank4.Text
                    Case "BANK-F"
                        DataBank(Me.DataGridViewTemp(13, CellRow).Value).BankTitle = cmdBank5.Text
                    Case "BANK-G"
                        DataBank(Me.DataGridViewTemp(13, CellRow).Value).BankTitle = cmdBank6.Text
                    Case "BANK-H"
                        DataBank(Me.DataGridViewTemp(13, CellRow).Value).BankTitle = cmdBank7.Text
                    Case "BANK-I"
                        DataBank(Me.DataGridViewTemp(13, CellRow).Value).BankTitle = cmdBank8.Text
                    Case "BANK-J"
                        DataBank(Me.DataGridViewTemp(13, CellRow).Value).BankTitle = cmdBank9.Text
                    Case "BANK-a"
                        DataBank(Me.DataGridViewTemp(13, CellRow).Value).BankTitle = cmdBank10.Text
                    Case "BANK-b"
                        DataBank(Me.DataGridViewTemp(13, CellRow).Value).BankTitle = cmdBank11.Text
                    Case "BANK-c"
                        DataBank(Me.DataGridViewTemp(13, CellRow).Value).BankTitle = cmdBank12.Text
                    Case "BANK-d"
                        DataBank(Me.DataGridViewTemp(13, CellRow).Value).BankTitle = cmdBank13.Text
                    Case "BANK-e"
                        DataBank(Me.DataGridViewTemp(13, CellRow).Value).BankTitle = cmdBank14.Text
                    Case "BANK-f"
                        DataBank(Me.DataGridViewTemp(13, CellRow).Value).BankTitle = cmdBank15.Text
                    Case "BANK-g"
                        DataBank(Me.DataGridViewTemp(13, CellRow).Value).BankTitle = cmdBank16.Text
                    Case "BANK-h"
                        DataBank(Me.DataGridViewTemp(13, CellRow).Value).BankTitle = cmdBank17.Text
                    Case "BANK-i"
                        DataBank(Me.DataGridViewTemp(13, CellRow).Value).BankTitle = cmdBank18.Text
                    Case "BANK-j"
                        DataBank(Me.DataGridViewTemp(13, CellRow).Value).BankTitle = cmdBank19.Text
                End Select
            Case 11
                DataBank(Me.DataGridViewTemp(13, CellRow).Value).MemoryTitle = Me.DataGridViewTemp(11, CellRow).Value
                Return
            Case 12
                DataBank(Me.DataGridViewTemp(13, CellRow).Value).MemoryName = Me.DataGridViewTemp(12, CellRow).Value
            ' Edits in these columns, and in any column not listed above, change nothing in
            ' DataBank.
            Case 3, 4, 5, 6, 10
        End Select
    End Sub

End Class
