' Keeps the DataBank array in step with a temporary DataGridView and with the tuning display
' labels. Clicking a column header copies every grid row back into DataBank, using column 13 of
' each row as the DataBank index. Clicking a row header loads that row's frequency, mode, step and
' attenuator into the labels while scanning is off. The Add button reads those same labels back
' and appends a new DataBank entry at index Data_Size. It then grows Data_Size and rebuilds the
' bank view through BankMake and Bank_ListBox.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.ControlChars
Imports System.IO.Ports

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
#Region "Declarations"
	
#End Region
	
#Region "Datagridview Events"
	
	''' <summary>
	''' Writes the grid's current contents back into DataBank; because column 13 of each row holds
	''' the DataBank index it came from, each row lands in the right entry whatever order the rows
	''' are shown in.
	''' </summary>
	Private Sub DataGridViewTemp_ColumnHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridViewTemp.ColumnHeaderMouseClick
		Dim I As Integer
		
		' Only the first Temp_Size rows are read, so Temp_Size must not exceed the grid's row
		' count; columns 0 to 12 map one to one onto the fields set below.
		For I = 0 To Temp_Size - 1
			DataBank(DataGridViewTemp.Item(13, I).Value).Check = DataGridViewTemp.Item(0, I).Value
			DataBank(DataGridViewTemp.Item(13, I).Value).Prio = DataGridViewTemp.Item(1, I).Value
			DataBank(DataGridViewTemp.Item(13, I).Value).Frequency = DataGridViewTemp.Item(2, I).Value
			DataBank(DataGridViewTemp.Item(13, I).Value).Mode = DataGridViewTemp.Item(3, I).Value
			DataBank(DataGridViewTemp.Item(13, I).Value).M_Step = DataGridViewTemp.Item(4, I).Value
			DataBank(DataGridViewTemp.Item(13, I).Value).Att = DataGridViewTemp.Item(5, I).Value
			DataBank(DataGridViewTemp.Item(13, I).Value).Now_Date = DataGridViewTemp.Item(6, I).Value
			DataBank(DataGridViewTemp.Item(13, I).Value).Now_Time = DataGridViewTemp.Item(7, I).Value
			DataBank(DataGridViewTemp.Item(13, I).Value).Sql = DataGridViewTemp.Item(8, I).Value
			DataBank(DataGridViewTemp.Item(13, I).Value).BankNo = DataGridViewTemp.Item(9, I).Value
			DataBank(DataGridViewTemp.Item(13, I).Value).MemoryNo = DataGridViewTemp.Item(10, I).Value
			DataBank(DataGridViewTemp.Item(13, I).Value).MemoryTitle = DataGridViewTemp.Item(11, I).Value
			DataBank(DataGridViewTemp.Item(13, I).Value).MemoryName = DataGridViewTemp.Item(12, I).Value
			' BankTitle is refreshed from the caption of the matching bank button: upper-case A to
			' J name cmdBank0 to cmdBank9, and lower-case a to j name cmdBank10 to cmdBank19; a
			' BankNo matching no case leaves BankTitle as it was.
			Select Case DataBank(DataGridViewTemp.Item(13, I).Value).BankNo
				Case "BANK-A"
					DataBank(DataGridViewTemp.Item(13, I).Value).BankTitle = cmdBank0.Text
				Case "BANK-B"
					DataBank(DataGridViewTemp.Item(13, I).Value).BankTitle = cmdBank1.Text
				Case "BANK-C"
					DataBank(DataGridViewTemp.Item(13, I).Value).BankTitle = cmdBank2.Text
				Case "BANK-D"
					DataBank(DataGridViewTemp.Item(13, I).Value).BankTitle = cmdBank3.Text
				Case "BANK-E"
					DataBank(DataGridViewTemp.Item(13, I).Value).BankTitle = cmdBank4.Text
				Case "BANK-F"
					DataBank(DataGridViewTemp.Item(13, I).Value).BankTitle = cmdBank5.Text
				Case "BANK-G"
					DataBank(DataGridViewTemp.Item(13, I).Value).BankTitle = cmdBank6.Text
				Case "BANK-H"
					DataBank(DataGridViewTemp.Item(13, I).Value).BankTitle = cmdBank7.Text
				Case "BANK-I"
					DataBank(DataGridViewTemp.Item(13, I).Value).BankTitle = cmdBank8.Text
				Case "BANK-J"
					DataBank(DataGridViewTemp.Item(13, I).Value).BankTitle = cmdBank9.Text
				Case "BANK-a"
					DataBank(DataGridViewTemp.Item(13, I).Value).BankTitle = cmdBank10.Text
				Case "BANK-b"
					DataBank(DataGridViewTemp.Item(13, I).Value).BankTitle = cmdBank11.Text
				Case "BANK-c"
					DataBank(DataGridViewTemp.Item(13, I).Value).BankTitle = cmdBank12.Text
				Case "BANK-d"
					DataBank(DataGridViewTemp.Item(13, I).Value).BankTitle = cmdBank13.Text
				Case "BANK-e"
					DataBank(DataGridViewTemp.Item(13, I).Value).BankTitle = cmdBank14.Text
				Case "BANK-f"
					DataBank(DataGridViewTemp.Item(13, I).Value).BankTitle = cmdBank15.Text
				Case "BANK-g"
					DataBank(DataGridViewTemp.Item(13, I).Value).BankTitle = cmdBank16.Text
				Case "BANK-h"
					DataBank(DataGridViewTemp.Item(13, I).Value).BankTitle = cmdBank17.Text
				Case "BANK-i"
					DataBank(DataGridViewTemp.Item(13, I).Value).BankTitle = cmdBank18.Text
				Case "BANK-j"
					DataBank(DataGridViewTemp.Item(13, I).Value).BankTitle = cmdBank19.Text
			End Select
		Next I
	End Sub
	
	''' <summary>
	''' Shows the selected temporary memory on the tuning display, where CmdAdd_Click later reads
	''' these same labels to store a new entry.
	''' </summary>
	Private Sub DataGridViewTemp_RowHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridViewTemp.RowHeaderMouseClick
		Dim F As Decimal
		F = New Decimal()
		Dim S As String = ""
		Dim Y As Integer = 0
		
		rdoScope.Checked = False
		rdoNormal.Checked = True
		' The row is taken from the grid's current cell rather than from the event arguments.
		Y = DataGridViewTemp.CurrentCellAddress.Y
		' While scanning is on, only the radio buttons above are reset and the labels are left
		' alone.
		If ScanSw = "OFF" Then
			F = Val(DataGridViewTemp.Item(2, Y).Value)
			' Right-aligns the frequency in a 10-character field with five decimals; for example
			' 145.5 formats as 145.50000, nine characters, so one space is prepended.
			lblFrequency.Text = Space(10 - Len(Format(F, "0.00000"))) & Format(F, "0.00000")
			lblMode.Text = DataGridViewTemp.Item(3, Y).Value
			S = DataGridViewTemp.Item(4, Y).Value
			' The step is right-aligned to five characters the same way; for example 12.5 gets one
			' leading space, which CmdAdd_Click later removes with LTrim.
			lblStep.Text = Space(5 - Len(S)) & S
			cmbStep.Text = S & "k"
			' Any attenuator value other than OFF lights the ATT label.
			If DataGridViewTemp.Item(5, Y).Value = "OFF" Then
				lblAtt.Text = ""
			Else
				lblAtt.Text = "ATT"
			End If
			' Flags that the display now holds a value taken from the temporary grid.
			SelectTempMemory = "ON"
		End If
	End Sub
	
#End Region
	
#Region "Button Events"
	
	Private Sub CmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
		Dim S As String
		
		S = ""
		' Grows the array to upper bound Data_Size while keeping existing entries, so the new
		' record goes in the slot just past the last used one.
		ReDim Preserve DataBank(Data_Size)
		DataBank(Data_Size).Check = True
		DataBank(Data_Size).Prio = False
		DataBank(Data_Size).Frequency = lblFrequency.Text
		' An AUTO mode label is stored as the Auto flag ON with AM as the concrete mode.
		If lblMode.Text = "AUTO" Then
			DataBank(Data_Size).Auto = "ON"
			DataBank(Data_Size).Mode = "AM"
		Else
			DataBank(Data_Size).Auto = "OFF"
			DataBank(Data_Size).Mode = lblMode.Text
		End If
		' LTrim strips the padding added when the step label was right-aligned.
		DataBank(Data_Size).M_Step = LTrim(lblStep.Text)
		If lblAtt.Text = "ATT" Then
			DataBank(Data_Size).Att = "ON"
		Else
			DataBank(Data_Size).Att = "OFF"
		End If
		' The time uses a 24-hour clock.
		DataBank(Data_Size).Now_Date = Format(Now, "yyyy/MM/dd")
		DataBank(Data_Size).Now_Time = Format(Now, "HH:mm")
		' The Sql field takes the progress bar's current value.
		DataBank(Data_Size).Sql = ProgressBar.Value
		DataBank(Data_Size).BankNo = cmbWriteBank.Text
		DataBank(Data_Size).MemoryNo = Bank_Size
		DataBank(Data_Size).MemoryTitle = "NEWTITLE"
		DataBank(Data_Size).MemoryName = "NEW MEMORY NAME"
		DataBank(Data_Size).Del = False
		' S carries the bank index as the text BankMake takes.
		Select Case DataBank(Data_Size).BankNo
			' Under Option Strict Off each integer assigned to S is stored as its text, so BANK-A
			' gives "0" and BANK-j gives "19"; a bank name matching no case leaves S empty and
			' BankTitle unset.
			Case "BANK-A"
				S = 0
				DataBank(Data_Size).BankTitle = BankName(0)
			Case "BANK-B"
				S = 1
				DataBank(Data_Size).BankTitle = BankName(1)
			Case "BANK-C"
				S = 2
				DataBank(Data_Size).BankTitle = BankName(2)
			Case "BANK-D"
				S = 3
				DataBank(Data_Size).BankTitle = BankName(3)
			Case "BANK-E"
				S = 4
				DataBank(Data_Size).BankTitle = BankName(4)
			Case "BANK-F"
				S = 5
				DataBank(Data_Size).BankTitle = BankName(5)
			Case "BANK-G"
				S = 6
				DataBank(Data_Size).BankTitle = BankName(6)
			Case "BANK-H"
				S = 7
				DataBank(Data_Size).BankTitle = BankName(7)
			Case "BANK-I"
				S = 8
				DataBank(Data_Size).BankTitle = BankName(8)
			Case "BANK-J"
				S = 9
				DataBank(Data_Size).BankTitle = BankName(9)
			Case "BANK-a"
				S = 10
				DataBank(Data_Size).BankTitle = BankName(10)
			Case "BANK-b"
				S = 11
				DataBank(Data_Size).BankTitle = BankName(11)
			Case "BANK-c"
				S = 12
				DataBank(Data_Size).BankTitle = BankName(12)
			Case "BANK-d"
				S = 13
				DataBank(Data_Size).BankTitle = BankName(13)
			Case "BANK-e"
				S = 14
				DataBank(Data_Size).BankTitle = BankName(14)
			Case "BANK-f"
				S = 15
				DataBank(Data_Size).BankTitle = BankName(15)
			Case "BANK-g"
				S = 16
				DataBank(Data_Size).BankTitle = BankName(16)
			Case "BANK-h"
				S = 17
				DataBank(Data_Size).BankTitle = BankName(17)
			Case "BANK-i"
				S = 18
				DataBank(Data_Size).BankTitle = BankName(18)
			Case "BANK-j"
				S = 19
				DataBank(Data_Size).BankTitle = BankName(19)
		End Select
		' Data_Size is raised before BankMake and Bank_ListBox are called, so it already counts
		' the new entry when they run.
		Data_Size = Data_Size + 1
		BankMake(S, 0)
		Bank_ListBox()
		lblFunction.Text = "DIAL"
	End Sub
	
#End Region
	
End Class
