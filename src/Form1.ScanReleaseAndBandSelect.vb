' Copies edited rows of the bank and band grids back into the DataBank and DataBand arrays, and
' loads a chosen band into the display labels and tuning variables. The release button writes each
' bank row, then rebuilds the bank list and scan data, re-enables hardware scan and switches scan
' off. A band column-header click reloads all twenty bands from the grid and refreshes the band
' list box. A row-header click selects one band and sets the Att, Mode, Step and Frequency change
' flags to "ON". If BandOpen is "ON", the stored BandDataNo is used instead of the grid's current
' row, for that one call only.
Imports System.IO.Ports
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "　宣言"


#End Region

#Region "バンクをクリック"

    ''' <summary>
    ''' Each grid row is written to the DataBank element whose index is in column 14, not to element
    ''' i, so a re-sorted grid still updates the right records. The step in column 5 loses its last
    ''' character, so "12.5k" is stored as "12.5".
    ''' </summary>
    Private Sub cmdRelease_Click(sender As Object, e As EventArgs) Handles cmdRelease.Click
        Dim i As Integer = 0
        Try
            For i = 0 To Bank_Size - 1
                DataBank(DataGridViewBank.Item(14, i).Value).Check = False
                DataBank(DataGridViewBank.Item(14, i).Value).Prio = DataGridViewBank.Item(1, i).Value
                DataBank(DataGridViewBank.Item(14, i).Value).Frequency = DataGridViewBank.Item(2, i).Value
                DataBank(DataGridViewBank.Item(14, i).Value).Auto = DataGridViewBank.Item(3, i).Value
                DataBank(DataGridViewBank.Item(14, i).Value).Mode = DataGridViewBank.Item(4, i).Value
                DataBank(DataGridViewBank.Item(14, i).Value).M_Step = Strings.Left(DataGridViewBank.Item(5, i).Value, Len(DataGridViewBank.Item(5, i).Value) - 1)
                DataBank(DataGridViewBank.Item(14, i).Value).Att = DataGridViewBank.Item(6, i).Value
                DataBank(DataGridViewBank.Item(14, i).Value).Now_Date = DataGridViewBank.Item(7, i).Value
                DataBank(DataGridViewBank.Item(14, i).Value).Now_Time = DataGridViewBank.Item(8, i).Value
                DataBank(DataGridViewBank.Item(14, i).Value).Sql = DataGridViewBank.Item(9, i).Value
                DataBank(DataGridViewBank.Item(14, i).Value).BankNo = DataGridViewBank.Item(10, i).Value
                ' The bank code picks the button whose caption becomes BankTitle: BANK-A to BANK-J
                ' map to cmdBank0 to cmdBank9, and BANK-a to BANK-j map to cmdBank10 to cmdBank19.
                ' Any other code leaves BankTitle unchanged.
                Select Case DataBank(DataGridViewBank.Item(14, i).Value).BankNo
                    Case "BANK-A"
                        DataBank(DataGridViewBank.Item(14, i).Value).BankTitle = cmdBank0.Text

                    Case "BANK-B"
                        DataBank(DataGridViewBank.Item(14, i).Value).BankTitle = cmdBank1.Text

                    Case "BANK-C"
                        DataBank(DataGridViewBank.Item(14, i).Value).BankTitle = cmdBank2.Text

                    Case "BANK-D"
                        DataBank(DataGridViewBank.Item(14, i).Value).BankTitle = cmdBank3.Text

                    Case "BANK-E"
                        DataBank(DataGridViewBank.Item(14, i).Value).BankTitle = cmdBank4.Text

                    Case "BANK-F"
                        DataBank(DataGridViewBank.Item(14, i).Value).BankTitle = cmdBank5.Text

                    Case "BANK-G"
                        DataBank(DataGridViewBank.Item(14, i).Value).BankTitle = cmdBank6.Text

                    Case "BANK-H"
                        DataBank(DataGridViewBank.Item(14, i).Value).BankTitle = cmdBank7.Text

                    Case "BANK-I"
                        DataBank(DataGridViewBank.Item(14, i).Value).BankTitle = cmdBank8.Text

                    Case "BANK-J"
                        DataBank(DataGridViewBank.Item(14, i).Value).BankTitle = cmdBank9.Text

                    Case "BANK-a"
                        DataBank(DataGridViewBank.Item(14, i).Value).BankTitle = cmdBank10.Text

                    Case "BANK-b"
                        DataBank(DataGridViewBank.Item(14, i).Value).BankTitle = cmdBank11.Text

                    Case "BANK-c"
                        DataBank(DataGridViewBank.Item(14, i).Value).BankTitle = cmdBank12.Text

                    Case "BANK-d"
                        DataBank(DataGridViewBank.Item(14, i).Value).BankTitle = cmdBank13.Text

                    Case "BANK-e"
                        DataBank(DataGridViewBank.Item(14, i).Value).BankTitle = cmdBank14.Text

                    Case "BANK-f"
                        DataBank(DataGridViewBank.Item(14, i).Value).BankTitle = cmdBank15.Text

                    Case "BANK-g"
                        DataBank(DataGridViewBank.Item(14, i).Value).BankTitle = cmdBank16.Text

                    Case "BANK-h"
                        DataBank(DataGridViewBank.Item(14, i).Value).BankTitle = cmdBank17.Text

                    Case "BANK-i"
                        DataBank(DataGridViewBank.Item(14, i).Value).BankTitle = cmdBank18.Text

                    Case "BANK-j"
                        DataBank(DataGridViewBank.Item(14, i).Value).BankTitle = cmdBank19.Text

                End Select
                DataBank(DataGridViewBank.Item(14, i).Value).MemoryNo = DataGridViewBank.Item(11, i).Value
                DataBank(DataGridViewBank.Item(14, i).Value).MemoryTitle = DataGridViewBank.Item(12, i).Value
                DataBank(DataGridViewBank.Item(14, i).Value).MemoryName = DataGridViewBank.Item(13, i).Value
            Next
        Catch
            ' Any exception ends the loop at the failing row with this notice. Rows written before
            ' it keep their new values.
            MessageBox.Show("バンクデータ書込み完了後クリックしてください。")
        Finally
            ' Finally runs after success and after failure, so the bank list, the scan data and
            ' the scan buttons are rebuilt either way.
            BankMake(lblFunction.Text, 0)
            Call Bank_ListBox()
            ScanMake()
            cmdHardScan.Enabled = True
            ScanSw = "OFF"
            ScanCmdOFF()
        End Try
    End Sub

#End Region

#Region "バンドをクリック"

    ''' <summary>
    ''' Unlike the bank grid, rows map by position, so grid rows 0 to 19 fill DataBand(0) to
    ''' DataBand(19) directly, and the grid must hold at least twenty rows.
    ''' </summary>
    Private Sub DataGridViewBand_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViewBand.ColumnHeaderMouseClick

        Dim H As Integer = 0
        For H = 0 To 19
            DataBand(H).BandNo = DataGridViewBand.Item(0, H).Value
            DataBand(H).BandAuto = DataGridViewBand.Item(1, H).Value
            DataBand(H).BandMode = DataGridViewBand.Item(2, H).Value
            ' The trailing unit character is stripped here the same way as for the bank step, so
            ' "5k" becomes "5", and an empty cell an empty step.
            DataBand(H).BandStep = Strings.Left(DataGridViewBand.Item(3, H).Value, Math.Max(Len(DataGridViewBand.Item(3, H).Value) - 1, 0))
            DataBand(H).BandAtt = DataGridViewBand.Item(4, H).Value
            DataBand(H).F_Frequency = DataGridViewBand.Item(5, H).Value
            DataBand(H).E_Frequency = DataGridViewBand.Item(6, H).Value
            DataBand(H).BandTitle = DataGridViewBand.Item(7, H).Value
        Next H


        Call Band_ListBox()


    End Sub

    Private Sub DataGridViewBand_RowHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViewBand.RowHeaderMouseClick
        ' A row-header click only delegates, so the band selection logic lives in one routine.
        BandHeaderMouseClick()
    End Sub

    Private Sub BandHeaderMouseClick()
        Dim StepText As String = ""

        Dim Dno As Integer = 0
        ' Only while the port is open are the labels turned black and the bar repainted. The step
        ' label stays gray in AUTO mode. The 27-pixel bar is drawn 8 pixels above Panel2's top,
        ' 996 pixels wide, with red 255 and green taken from Color1.
        If Port = "Open" Then
            lblBandTitle.ForeColor = Color.Black
            lblLowFQ.ForeColor = Color.Black
            lblHighFQ.ForeColor = Color.Black
            lblFrequency.ForeColor = Color.Black
            lblMemoryNo.ForeColor = Color.Black


            If lblMode.Text = "AUTO" Then
                lblStep.ForeColor = Color.Gray
            Else
                lblStep.ForeColor = Color.Black
            End If

            Using BarPen As New Pen(Color.FromArgb(255, Color1, 0), 27)
                PanelBox.DrawLine(BarPen, 0, Panel2.Location.Y - 8, 996, Panel2.Location.Y - 8)
            End Using
        End If

        ' BandOpen is a one-shot switch: it makes this call reuse the stored BandDataNo and then
        ' resets itself to "OFF".
        If BandOpen = "ON" Then
            Dno = BandDataNo
            BandOpen = "OFF"
        Else
            Dno = DataGridViewBand.CurrentCellAddress.Y
        End If

        lblBandNo.Text = "BAND-" & DataGridViewBand.Item(0, Dno).Value
        ' The band letter in column 0 gives the array index: A to J become 0 to 9, and a to j
        ' become 10 to 19. The same letter is also stored in Initial(1).I_BandNo. Any other letter
        ' leaves BandDataNo at its previous value, so the lines below show the previous band's
        ' data.
        Select Case DataGridViewBand.Item(0, Dno).Value
            Case "A"
                BandDataNo = 0
                Initial(1).I_BandNo = "BAND-A"
            Case "B"
                BandDataNo = 1
                Initial(1).I_BandNo = "BAND-B"
            Case "C"
                BandDataNo = 2
                Initial(1).I_BandNo = "BAND-C"
            Case "D"
                BandDataNo = 3
                Initial(1).I_BandNo = "BAND-D"
            Case "E"
                BandDataNo = 4
                Initial(1).I_BandNo = "BAND-E"
            Case "F"
                BandDataNo = 5
                Initial(1).I_BandNo = "BAND-F"
            Case "G"
                BandDataNo = 6
                Initial(1).I_BandNo = "BAND-G"
            Case "H"
                BandDataNo = 7
                Initial(1).I_BandNo = "BAND-H"
            Case "I"
                BandDataNo = 8
                Initial(1).I_BandNo = "BAND-I"
            Case "J"
                BandDataNo = 9
                Initial(1).I_BandNo = "BAND-J"
            Case "a"
                BandDataNo = 10
                Initial(1).I_BandNo = "BAND-a"
            Case "b"
                BandDataNo = 11
                Initial(1).I_BandNo = "BAND-b"
            Case "c"
                BandDataNo = 12
                Initial(1).I_BandNo = "BAND-c"
            Case "d"
                BandDataNo = 13
                Initial(1).I_BandNo = "BAND-d"
            Case "e"
                BandDataNo = 14
                Initial(1).I_BandNo = "BAND-e"
            Case "f"
                BandDataNo = 15
                Initial(1).I_BandNo = "BAND-f"
            Case "g"
                BandDataNo = 16
                Initial(1).I_BandNo = "BAND-g"
            Case "h"
                BandDataNo = 17
                Initial(1).I_BandNo = "BAND-h"
            Case "i"
                BandDataNo = 18
                Initial(1).I_BandNo = "BAND-i"
            Case "j"
                BandDataNo = 19
                Initial(1).I_BandNo = "BAND-j"
        End Select
        lblBandTitle.Text = DataBand(BandDataNo).BandTitle


        ' Values other than "ON" and "OFF" leave lblAtt as it was, but AttChange is raised in
        ' every case.
        Select Case DataBand(BandDataNo).BandAtt
            Case "ON"
                lblAtt.Text = "ATT"
            Case "OFF"
                lblAtt.Text = ""
        End Select
        AttChange = "ON"


        StepText = DataBand(BandDataNo).BandStep
        cmbStep.Text = StepText & "k"
        ' The step is right-aligned in five characters, so "12.5" shows as " 12.5". The combo box
        ' gets the unit back, giving "12.5k".
        lblStep.Text = Space(5 - StepText.Length) & StepText

        ' In AUTO the step is grayed out. StepChange is raised only for a manual mode, while
        ' ModeChange is raised in every case.
        Select Case DataBand(BandDataNo).BandAuto
            Case "ON"
                lblMode.Text = "AUTO"
                lblStep.ForeColor = Color.Gray
            Case "OFF"
                lblMode.Text = DataBand(BandDataNo).BandMode
                lblStep.ForeColor = Color.Black
                StepChange = "ON"
        End Select
        ModeChange = "ON"


        ' The stored step is divided by 1000, so "12.5" gives 0.0125. An empty step gives 0
        ' through Val.
        BandStep = Val(DataBand(BandDataNo).BandStep) / 1000
        LowFQ = DataBand(BandDataNo).F_Frequency
        HighFQ = DataBand(BandDataNo).E_Frequency
        ' The start frequency is passed through AdjBeginning together with the step. It is shown
        ' with five decimals and padded to ten characters, so 145.5 becomes " 145.50000".
        Beginning = AdjBeginning(DataBand(BandDataNo).F_Frequency, DataBand(BandDataNo).BandStep)
        lblFrequency.Text = Space(10 - Len(Format(Beginning, "0.00000"))) & Format(Beginning, "0.00000")
        FrequencyChange = "ON"

        ' MidFQ is the midpoint of the band, for example 144 and 146 give 145. It labels the
        ' middle of the scope scale.
        MidFQ = ((HighFQ - LowFQ) / 2) + LowFQ

        ' The edge labels use five decimals, while the three scope labels use two, so 144.0125
        ' reads "144.01125"… on the edges and "144.01" on the scope.
        lblLowFQ.Text = Format(LowFQ, "0.00000")
        lblHighFQ.Text = Format(HighFQ, "0.00000")
        lblScope_F.Text = Format(LowFQ, "0.00")
        lblScope_M.Text = Format(MidFQ, "0.00")
        lblScope_E.Text = Format(HighFQ, "0.00")

    End Sub

#End Region


End Class
