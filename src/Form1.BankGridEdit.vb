' Keeps the bank memory grid, the DataBank records and the tuning display in step. Selecting a row
' copies that row's frequency, step, mode, attenuator and memory fields into the display labels
' and the tuning scrollbar. It also sets string flags such as FrequencyChange, StepChange and
' ModeChange to "ON". Editing a cell writes the value back into the DataBank record whose index is
' held in column 14, reformats the frequency and memory-number columns, then rebuilds the bank and
' scan data through BankMake and ScanMake. Editing the row at index Bank_Size appends a new
' record, with defaults taken from the current display.
Imports System.Runtime.InteropServices
Imports System.Runtime.CompilerServices
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '**********************************************
    Private Sub BankHeaderMouseClick()
        ' Takes the grid's current row as the selection and records it in BankSelectRowNonScan.
        ' The row is loaded onto the display only while ScanSw is "OFF" and the index is at most
        ' Bank_Size - 1, which leaves out the grid's new-entry row. fq holds the row's frequency,
        ' and fq_Step its step text without the last character.
        Dim fq As Decimal = 0
        Dim fq_Step As String = ""
        Dim i As Integer

        i = DataGridViewBank.CurrentCellAddress.Y

        BankSelectRowNonScan = i
        ' The reset to black and Kakikomi = "OK" happen whenever Port is "Open", even when the row
        ' load below is skipped. lblStep is grayed in AUTO mode, matching the gray given when a
        ' row with Auto "ON" is loaded.
        If Port = "Open" Then
            Kakikomi = "OK"
            lblSql.Text = ""
            lblFrequency.ForeColor = Color.Black
            lblMemoryNo.ForeColor = Color.Black
            lblMemoryName.ForeColor = Color.Black
            lblBankTitle.ForeColor = Color.Black
            lblMemoryTitle.ForeColor = Color.Black
            If lblMode.Text = "AUTO" Then
                lblStep.ForeColor = Color.Gray
            Else
                lblStep.ForeColor = Color.Black
            End If
        End If

        '**** BANK_NON-SCAN  SELECT ROW ****
        '*
        If ScanSw = "OFF" And i <= Bank_Size - 1 Then
            ' Val of "145.5" gives 145.5, which Format turns into "145.50000" (nine characters);
            ' one space pads it to ten for right alignment. The scrollbar then receives -14550000,
            ' the frequency scaled by 100000 and negated. Non-numeric text reads as 0.
            fq = Val(DataGridViewBank(2, i).Value)
            lblFrequency.Text = Space(10 - Len(Format(fq, "0.00000"))) & Format(fq, "0.00000")
            vsbTune.Value = Convert.ToInt32(-1 * fq * 100000)
            FrequencyChange = "ON"

            '*** BANK FUNCTION
            '*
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

            ' Only the exact text "OFF" clears the attenuator label; every other value shows
            ' "ATT".
            If DataGridViewBank(6, i).Value = "OFF" Then
                lblAtt.Text = ""
            Else
                lblAtt.Text = "ATT"
            End If
            AttChange = "ON"

            ' cmbStep gets column 5's full text, while lblStep gets it minus the last character,
            ' right-aligned in five places. For example, four characters of step text keep three,
            ' preceded by two spaces.
            cmbStep.Text = DataGridViewBank(5, i).Value
            fq_Step = Strings.Left(CStr(DataGridViewBank(5, i).Value), _
                              Len(DataGridViewBank(5, i).Value) - 1)
            lblStep.Text = Space(5 - fq_Step.Length) & fq_Step
            ' Column 3 is the Auto flag. "ON" forces AUTO and grays the step; when cmdAdj shows
            ' FromArgb(255, Color3, 0), it also clears lblAdj and sets Initial(1).I_Adj to "OFF".
            ' "OFF" takes the mode from column 4 and sets StepChange. Any other value leaves
            ' lblMode unchanged, though ModeChange is still set.
            If DataGridViewBank(3, i).Value = "ON" Then
                lblMode.Text = "AUTO"
                lblStep.ForeColor = Color.Gray
                ' auto mozou
                If cmdAdj.BackColor = Color.FromArgb(255, Color3, 0) Then
                    lblAdj.Text = ""
                    Initial(1).I_Adj = "OFF"
                End If
            ElseIf DataGridViewBank(3, i).Value = "OFF" Then
                lblMode.Text = DataGridViewBank(4, i).Value
                lblStep.ForeColor = Color.Black
                StepChange = "ON"
            End If
            ModeChange = "ON"
            ' The padding is four minus the cell text's length, so "007" gets one space ahead of
            ' the Str result.
            lblMemoryNo.Text = Space(4 - Len(DataGridViewBank(11, i).Value)) & _
                                   Str(DataGridViewBank(11, i).Value)
            lblMemoryTitle.Text = CStr(DataGridViewBank(12, i).Value)
            lblMemoryName.Text = CStr(DataGridViewBank(13, i).Value)
            ' DataNo takes column 14, the row's index into DataBank. That index is what ties a
            ' grid row to its record in the edit handler below.
            Row.Text = CStr(i)
            DataNo = CType(Val(DataGridViewBank(14, i).Value), Integer)

            ' The scope labels show the bank-wide Bank_FQ_Min/Mid/Max with two decimals, the same
            ' for every row.
            lblScope_F.Text = Format(Bank_FQ_Min, "0.00")
            lblScope_M.Text = Format(Bank_FQ_Mid, "0.00")
            lblScope_E.Text = Format(Bank_FQ_Max, "0.00")
        End If
    End Sub

    '**********************************************
    Private Sub DataGridViewBank_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridViewBank.CellValueChanged
        ' The edited location comes from CurrentCellAddress rather than from e. A row below
        ' Bank_Size is an existing record. The row equal to Bank_Size is the entry row and appends
        ' a record. Higher rows are ignored.
        Dim fq_Step As String = ""
        Dim i As Integer = 0
        Dim j As Integer = 0

        i = DataGridViewBank.CurrentCellAddress.Y
        j = DataGridViewBank.CurrentCellAddress.X

        '---- DATA CHANGE -----------------------
        If i < Bank_Size Then
            Try
                ' Each column case copies the edited cell into the DataBank record indexed by
                ' column 14. Most cases then rewrite column 2 to five decimals and column 11 to
                ' three digits, so 7 becomes "007"; cases 7 to 10 skip that.
                Select Case j
                    Case 0
                        DataBank(CType(DataGridViewBank(14, i).Value, Integer)).Check = DataGridViewBank(0, i).Value
                        DataGridViewBank(2, i).Value = Format(
                        Val(DataGridViewBank(2, i).Value), "0.00000")
                        DataGridViewBank(11, i).Value = Format(
                        Val(DataGridViewBank(11, i).Value), "000")
                    ' Column 1 is not stored in DataBank; only the two columns are reformatted.
                    Case 1
                        DataGridViewBank(2, i).Value = Format(
                        Val(DataGridViewBank(2, i).Value), "0.00000")
                        DataGridViewBank(11, i).Value = Format(
                        Val(DataGridViewBank(11, i).Value), "000")
                    Case 2
                        Select Case True
                            ' The stored frequency is clamped to 0.1–2999.9, so 3500 is stored as
                            ' 2999.9 and 0.05 as 0.1. Text that is not a number is stored as Val
                            ' reads it, as the cell shows it below.
                            Case Val(DataGridViewBank(2, i).Value) < 0.1
                                DataBank(CType(DataGridViewBank(14, i).Value, Integer)).Frequency = CDbl("0.10000")
                            Case 2999.9 < Val(DataGridViewBank(2, i).Value)
                                DataBank(CType(DataGridViewBank(14, i).Value, Integer)).Frequency = CDbl("2999.90000")
                            Case Else
                                DataBank(CType(DataGridViewBank(14, i).Value, Integer)).Frequency = Val(DataGridViewBank(2, i).Value)
                        End Select
                        DataGridViewBank(2, i).Value = Format(
                        Val(DataGridViewBank(2, i).Value), "0.00000")
                        DataGridViewBank(11, i).Value = Format(
                        Val(DataGridViewBank(11, i).Value), "000")
                    Case 3
                        DataBank(CType(DataGridViewBank(14, i).Value, Integer)).Auto = DataGridViewBank(3, i).Value
                        DataGridViewBank(2, i).Value = Format(
                        Val(DataGridViewBank(2, i).Value), "0.00000")
                        DataGridViewBank(11, i).Value = Format(
                        Val(DataGridViewBank(11, i).Value), "000")
                    Case 4
                        DataBank(CType(DataGridViewBank(14, i).Value, Integer)).Mode = DataGridViewBank(4, i).Value
                        DataGridViewBank(2, i).Value = Format(
                        Val(DataGridViewBank(2, i).Value), "0.00000")
                        DataGridViewBank(11, i).Value = Format(
                        Val(DataGridViewBank(11, i).Value), "000")
                    ' The step is stored without its last character, the same trim
                    ' BankHeaderMouseClick applies for lblStep, so the record and the label agree.
                    Case 5
                        fq_Step = CStr(DataGridViewBank(5, i).Value)
                        DataBank(CType(DataGridViewBank(14, i).Value, Integer)).M_Step = _
                                 Strings.Left(fq_Step, fq_Step.Length - 1)
                        DataGridViewBank(2, i).Value = Format(
                        Val(DataGridViewBank(2, i).Value), "0.00000")
                        DataGridViewBank(11, i).Value = Format(
                        Val(DataGridViewBank(11, i).Value), "000")
                    Case 6
                        DataBank(CType(DataGridViewBank(14, i).Value, Integer)).Att = DataGridViewBank(6, i).Value
                        DataGridViewBank(2, i).Value = Format(
                        Val(DataGridViewBank(2, i).Value), "0.00000")
                        DataGridViewBank(11, i).Value = Format(
                        Val(DataGridViewBank(11, i).Value), "000")

                    ' Date and time are stored as the cell text. Sql goes through CSng, so
                    ' non-numeric text throws and is caught below, leaving Sql unchanged.
                    Case 7
                        DataBank(CType(DataGridViewBank(14, i).Value, Integer)).Now_Date = DataGridViewBank(7, i).Value
                    Case 8
                        DataBank(CType(DataGridViewBank(14, i).Value, Integer)).Now_Time = DataGridViewBank(8, i).Value
                    Case 9
                        DataBank(CType(DataGridViewBank(14, i).Value, Integer)).Sql = CSng(DataGridViewBank(9, i).Value)
                    ' A new bank number moves the record to another bank, so the bank data, the
                    ' list box and the scan list are rebuilt at once. If the software scan is
                    ' running (button in FromArgb(255, Color3, 0)) and Scandata_Size is at most 1,
                    ' the scan is stopped: the command is turned off, Timer4 and Timer5 are
                    ' disabled, and ScanSw and Scan are set to "OFF".
                    Case 10
                        DataBank(CType(DataGridViewBank(14, i).Value, Integer)).BankNo = DataGridViewBank(10, i).Value
                        BankMake(lblFunction.Text, 0)
                        '「バンク登録」に反映
                        Bank_ListBox()
                        ScanMake()
                        If cmdSoftScan.BackColor = Color.FromArgb(255, Color3, 0) And Scandata_Size <= 1 Then

                            ScanCmdOFF()
                            Timer4.Enabled = False
                            Timer5.Enabled = False
                            ScanSw = "OFF"
                            Scan = "OFF"
                        End If
                    Case 11
                        DataBank(CType(DataGridViewBank(14, i).Value, Integer)).MemoryNo = DataGridViewBank(11, i).Value
                        DataGridViewBank(11, i).Value = Format(
                        Val(DataGridViewBank(11, i).Value), "000")
                        DataGridViewBank(2, i).Value = Format(
                        Val(DataGridViewBank(2, i).Value), "0.00000")
                    Case 12
                        DataBank(CType(DataGridViewBank(14, i).Value, Integer)).MemoryTitle = DataGridViewBank(12, i).Value
                        DataGridViewBank(2, i).Value = Format(
                        Val(DataGridViewBank(2, i).Value), "0.00000")
                        DataGridViewBank(11, i).Value = Format(
                        Val(DataGridViewBank(11, i).Value), "000")
                    Case 13
                        DataBank(CType(DataGridViewBank(14, i).Value, Integer)).MemoryName = DataGridViewBank(13, i).Value
                        DataGridViewBank(2, i).Value = Format(
                        Val(DataGridViewBank(2, i).Value), "0.00000")
                        DataGridViewBank(11, i).Value = Format(
                        Val(DataGridViewBank(11, i).Value), "000")
                End Select
            Catch ex As Exception

            End Try

            ' An exception in any case is swallowed and skips the rest of that case. BankMake and
            ' ScanMake still run after every edit, so a column 10 edit rebuilds twice.
            BankMake(lblFunction.Text, 0)
            ScanMake()
        ElseIf i = Bank_Size Then
            ' ReDim Preserve to upper bound Data_Size adds one slot after the last record and
            ' keeps the existing ones. Data_Size counts the records and is raised only once the
            ' slot is filled.
            ReDim Preserve DataBank(Data_Size)
            DataBank(Data_Size).Check = True
            DataBank(Data_Size).Prio = False
            ' Clamped to 0.1–2999.9 as an edited frequency is.
            DataBank(Data_Size).Frequency = Math.Min(Math.Max(Val(DataGridViewBank(2, i).Value), 0.1), 2999.9)
            ' In AUTO the new record gets Auto "ON" with mode "AM"; otherwise it gets Auto "OFF"
            ' and the mode shown on the display.
            If lblMode.Text = "AUTO" Then
                DataBank(Data_Size).Auto = "ON"
                DataBank(Data_Size).Mode = "AM"
            Else
                DataBank(Data_Size).Auto = "OFF"
                DataBank(Data_Size).Mode = lblMode.Text
            End If
            ' The step comes from lblStep with its padding trimmed. The date is written as
            ' yyyy/MM/dd and the time as 24-hour HH:mm, both from the current clock.
            DataBank(Data_Size).M_Step = LTrim(lblStep.Text)
            DataBank(Data_Size).Att = "OFF"
            DataBank(Data_Size).Now_Date = Format(Now, "yyyy/MM/dd")
            DataBank(Data_Size).Now_Time = Format(Now, "HH:mm")
            DataBank(Data_Size).Sql = 0
            DataBank(Data_Size).BankNo = lblBankNo.Text
            DataBank(Data_Size).BankTitle = "NEW BANK"
            ' MemoryNo is the number of bank rows before this one, so a bank with 12 rows gives
            ' the new record 12.
            DataBank(Data_Size).MemoryNo = Bank_Size
            DataBank(Data_Size).MemoryTitle = "NEW TITLE"
            DataBank(Data_Size).MemoryName = "NEW MEMORY"
            DataBank(Data_Size).Del = False
            ' BankTitle starts as "NEW BANK" and is replaced by the text of the bank button
            ' matching BankNo. A BankNo outside the twenty listed keeps "NEW BANK".
            Select Case DataBank(Data_Size).BankNo
                Case "BANK-A" : DataBank(Data_Size).BankTitle = cmdBank0.Text
                Case "BANK-B" : DataBank(Data_Size).BankTitle = cmdBank1.Text
                Case "BANK-C" : DataBank(Data_Size).BankTitle = cmdBank2.Text
                Case "BANK-D" : DataBank(Data_Size).BankTitle = cmdBank3.Text
                Case "BANK-E" : DataBank(Data_Size).BankTitle = cmdBank4.Text
                Case "BANK-F" : DataBank(Data_Size).BankTitle = cmdBank5.Text
                Case "BANK-G" : DataBank(Data_Size).BankTitle = cmdBank6.Text
                Case "BANK-H" : DataBank(Data_Size).BankTitle = cmdBank7.Text
                Case "BANK-I" : DataBank(Data_Size).BankTitle = cmdBank8.Text
                Case "BANK-J" : DataBank(Data_Size).BankTitle = cmdBank9.Text
                Case "BANK-a" : DataBank(Data_Size).BankTitle = cmdBank10.Text
                Case "BANK-b" : DataBank(Data_Size).BankTitle = cmdBank11.Text
                Case "BANK-c" : DataBank(Data_Size).BankTitle = cmdBank12.Text
                Case "BANK-d" : DataBank(Data_Size).BankTitle = cmdBank13.Text
                Case "BANK-e" : DataBank(Data_Size).BankTitle = cmdBank14.Text
                Case "BANK-f" : DataBank(Data_Size).BankTitle = cmdBank15.Text
                Case "BANK-g" : DataBank(Data_Size).BankTitle = cmdBank16.Text
                Case "BANK-h" : DataBank(Data_Size).BankTitle = cmdBank17.Text
                Case "BANK-i" : DataBank(Data_Size).BankTitle = cmdBank18.Text
                Case "BANK-j" : DataBank(Data_Size).BankTitle = cmdBank19.Text
            End Select
            ' The count is raised before the rebuild, so BankMake and ScanMake see the new record.
            Data_Size += 1

            BankMake(lblFunction.Text, 0)
            ' 「バンク登録」に反映
            Bank_ListBox()
            ScanMake()
        End If
    End Sub

End Class
