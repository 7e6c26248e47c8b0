' Records squelch-open events for the receiver. When the squelch label reads SQL, a one-shot timer
' tick does one of three things. In the BAND function while scanning, it appends a TEMP entry to
' DataBank and DataGridViewTemp. In other functions with hard scan off, it stamps date, time and
' signal level onto an existing bank row. In DIAL it does neither. Each of these branches then
' calls LogKiroku, which builds fixed-width lines from the front-panel labels and appends a dated
' line to TxtMemo_org and a time-only line to TxtMemo, skipping a repeat of the same frequency
' within the same minute. Data_Size and Temp_Size are shared counters: each new DataBank entry is
' written at index Data_Size before the counters advance.
Partial Public Class Form1
	Inherits Form

	'[ﾒﾓﾘｰ登録用変数]「DataBank」
	Dim DataBank() As BankData
	Dim DataBankTemp() As BankData

	'[ﾒﾓﾘｰ名登録用変数]「Subtitle」


#Region "[Frequency]Log Kiroku"

	'**************************************************************
	'[Frequency]Log Kiroku
	'**************************************************************
	Private Sub Timer7_Tick(sender As Object, e As EventArgs) Handles Timer7.Tick

		' ii indexes the Subtitle lookup in both BAND branches.
		Dim ii As Integer = 0


		'DIAL ﾓｰﾄﾞ時 SQL Open をログ記録
		If lblFunction.Text = "DIAL" And lblSql.Text = "SQL" Then

			' In DIAL only the text log is written; no DataBank entry or grid row is made.
			LogKiroku()

			'============================================================ 
			'[BAND]メモリーされた周波数を一時的にMessage Boxに記録 
			'============================================================ 
		ElseIf lblFunction.Text = "BAND" And ScanSw = "ON" And lblSql.Text = "SQL" Then

			'更新したDataGridViewTemp用データのセット
			ReDim Preserve DataBank(Data_Size)

			'各項目のセット
			DataBank(Data_Size).Check = True
			' ReDim Preserve above sets the upper bound to Data_Size, so the array grows by one
			' and the new element sits at index Data_Size; with Data_Size 3, entries 0 to 2 are
			' kept and index 3 is filled here.
			DataBank(Data_Size).Prio = False
			DataBank(Data_Size).Frequency = lblFrequency.Text

			' Mode is written only when a fixed mode is shown; in AUTO only the Auto flag is set
			' and Mode keeps the new element's value.
			If lblMode.Text = "AUTO" Then
				DataBank(Data_Size).Auto = "ON"
			Else
				DataBank(Data_Size).Auto = "OFF"
				DataBank(Data_Size).Mode = lblMode.Text
			End If

			DataBank(Data_Size).M_Step = Trim(lblStep.Text)

			'ATT項目をTXT(ON/OFF)でセットする
			If lblAtt.Text = "" Then
				' An empty ATT label means off; any other text counts as on.
				DataBank(Data_Size).Att = "OFF"

			Else
				DataBank(Data_Size).Att = "ON"

			End If
			DataBank(Data_Size).Now_Date = Format(Now(), "yyyy/MM/dd")
			DataBank(Data_Size).Now_Time = Format(Now(), "HH:mm")
			' Sql holds the ProgressBar value at the moment of the tick, the level shown in the
			' log as well.
			DataBank(Data_Size).Sql = ProgressBar.Value
			' Every entry made here is tagged bank TEMP and memory 0.
			DataBank(Data_Size).BankNo = "TEMP"
			DataBank(Data_Size).MemoryNo = "0"


			'メモリーネーム用データベースと周波数を比較し一致した場合は対応したメモネームを表示
			For ii = 0 To Subtitle_Size - 1
				' Each non-matching entry resets the fields to Unknown and the first match
				' overwrites them and leaves the loop, so the result is the first match or
				' Unknown. Val compares numerically, so label "145.5" matches 145.50000, and
				' non-numeric text gives 0. When Subtitle_Size is 0 the loop does not run: the
				' labels keep their previous text, MemoryTitle and MemoryName stay unset, and
				' Frequency keeps the value converted from the label above.
				If Val(lblFrequency.Text) = Subtitle(ii).Frequency Then
					lblMemoryTitle.Text = Subtitle(ii).MemoryTitle
					lblMemoryName.Text = Subtitle(ii).MemoryName
					DataBank(Data_Size).Frequency = Subtitle(ii).Frequency
					DataBank(Data_Size).MemoryTitle = Subtitle(ii).MemoryTitle
					DataBank(Data_Size).MemoryName = Subtitle(ii).MemoryName
					Exit For
				Else
					lblMemoryTitle.Text = "Unknown"
					lblMemoryName.Text = "Unknown"
					DataBank(Data_Size).Frequency = Val(lblFrequency.Text)
					DataBank(Data_Size).MemoryTitle = "Unknown"
					DataBank(Data_Size).MemoryName = "Unknown"


				End If
			Next ii


			DataBank(Data_Size).Del = False
			' Cells follow the DataGridViewTemp column order: frequency to five decimals (145.5
			' gives "145.50000") and squelch to three digits (7 gives "007"). The last cell
			' carries the DataBank index, so the row can be traced back to its entry.
			DataGridViewTemp.Rows.Add(DataBank(Data_Size).Check, DataBank(Data_Size).Prio, Format(DataBank(Data_Size).Frequency, "0.00000"), DataBank(Data_Size).Mode, DataBank(Data_Size).M_Step, DataBank(Data_Size).Att, DataBank(Data_Size).Now_Date, DataBank(Data_Size).Now_Time, Format(DataBank(Data_Size).Sql, "000"), DataBank(Data_Size).BankNo, DataBank(Data_Size).MemoryNo, DataBank(Data_Size).MemoryTitle, DataBank(Data_Size).MemoryName, Data_Size)


			' The counters advance only after the row is added, so Data_Size is again the next
			' free index.
			Data_Size = Data_Size + 1
			Temp_Size = Temp_Size + 1

			' LogKiroku reads the labels the lookup has just set.
			LogKiroku()

			'============================================================ 
			'[BAND]メモリーデータをハードスキャンでMessage Boxに記録
			'============================================================ 
		ElseIf lblFunction.Text = "BAND" And HardScan = "ON" And lblSql.Text = "SQL" Then

			'更新したDataGridViewTemp用データのセット
			ReDim Preserve DataBank(Data_Size)

			'各項目のセット
			DataBank(Data_Size).Check = True
			DataBank(Data_Size).Prio = False
			DataBank(Data_Size).Frequency = lblFrequency.Text
			' Hard scan stores fixed auto, AM and step 25, whatever the mode and step labels show.
			DataBank(Data_Size).Auto = "ON"
			DataBank(Data_Size).Mode = "AM"

			DataBank(Data_Size).M_Step = "25"
			'ATT項目をTXT(ON/OFF)でセットする
			If lblAtt.Text = "" Then
				DataBank(Data_Size).Att = "OFF"
			Else
				DataBank(Data_Size).Att = "ON"
			End If
			DataBank(Data_Size).Now_Date = Format(Now(), "yyyy/MM/dd")
			DataBank(Data_Size).Now_Time = Format(Now(), "HH:mm")
			DataBank(Data_Size).Sql = ProgressBar.Value
			DataBank(Data_Size).BankNo = "TEMP"
			DataBank(Data_Size).MemoryNo = "0"
			' The labels are reset first, so they stay Unknown when nothing matches, including
			' when Subtitle_Size is 0.
			lblMemoryTitle.Text = "Unknown"
			lblMemoryName.Text = "Unknown"

			' There is no Exit For, so every entry is checked and the last match wins. CDbl throws
			' on non-numeric label text, unlike Val in the branch above.
			For ii = 0 To Subtitle_Size - 1
				If Subtitle(ii).Frequency = CDbl(lblFrequency.Text) Then
					lblMemoryTitle.Text = Subtitle(ii).MemoryTitle
					lblMemoryName.Text = Subtitle(ii).MemoryName

				End If
			Next ii
			' The stored names are copied from the labels after the lookup, so the entry and the
			' display agree.
			DataBank(Data_Size).MemoryTitle = lblMemoryTitle.Text
			DataBank(Data_Size).MemoryName = lblMemoryName.Text


			DataBank(Data_Size).Del = False
			DataGridViewTemp.Rows.Add(DataBank(Data_Size).Check, DataBank(Data_Size).Prio, Format(DataBank(Data_Size).Frequency, "0.00000"), DataBank(Data_Size).Mode, DataBank(Data_Size).M_Step, DataBank(Data_Size).Att, DataBank(Data_Size).Now_Date, DataBank(Data_Size).Now_Time, Format(DataBank(Data_Size).Sql, "000"), DataBank(Data_Size).BankNo, DataBank(Data_Size).MemoryNo, DataBank(Data_Size).MemoryTitle, DataBank(Data_Size).MemoryName, Data_Size)

			Data_Size = Data_Size + 1
			Temp_Size = Temp_Size + 1

			LogKiroku()

			'============================================================ 
			'SCANﾓｰﾄﾞ時　記録 
			'============================================================ 
		ElseIf (lblFunction.Text <> "DIAL") And (lblFunction.Text <> "BAND") And (Bank_Size > 0) And (lblSql.Text = "SQL") Then

			' With hard scan on, no bank row is stamped, but the log line below is still written.
			If HardScan = "OFF" Then
				If ScanSw = "ON" Then



					' Stamps only when Kiroku is OK and TempCh addresses an existing bank row.
					' DataNo selects the DataBank entry and TempCh the grid row, so the two must
					' point at the same memory.
					If (Kiroku = "OK") And (TempCh <= Bank_Size - 1) And (Bank_Size > 0) Then

						DataBank(DataNo).Now_Date = Format(Now(), "yyyy/MM/dd")
						DataBank(DataNo).Now_Time = Format(Now(), "HH:mm")
						DataBank(DataNo).Sql = ProgressBar.Value
						If TempCh > Bank_Size - 1 Then TempCh = Bank_Size - 1
						' Columns 7, 8 and 9 of DataGridViewBank hold date, time and squelch;
						' reordering the grid's columns means changing these indexes.
						DataGridViewBank.Item(7, TempCh).Value = Format(Now(), "yyyy/MM/dd")
						DataGridViewBank.Item(8, TempCh).Value = Format(Now(), "HH:mm")
						DataGridViewBank.Item(9, TempCh).Value = Format(ProgressBar.Value, "000")
					End If
				ElseIf ScanSw = "OFF" And Bank_Size > 0 Then

					' Without scanning, the grid row comes from BankSelectRowNonScan instead of
					' TempCh, and Kiroku is not checked.
					DataBank(DataNo).Now_Date = Format(Now(), "yyyy/MM/dd")
					DataBank(DataNo).Now_Time = Format(Now(), "HH:mm")
					DataBank(DataNo).Sql = ProgressBar.Value
					DataGridViewBank.Item(7, BankSelectRowNonScan).Value = Format(Now(), "yyyy/MM/dd")
					DataGridViewBank.Item(8, BankSelectRowNonScan).Value = Format(Now(), "HH:mm")
					DataGridViewBank.Item(9, BankSelectRowNonScan).Value = Format(ProgressBar.Value, "000")
				End If

				' Refresh repaints the grid so the new stamps show at once.
				DataGridViewBank.Refresh()
			End If

			'************************************************************* 
			'ﾃｷｽﾄ出力記録 
			'************************************************************* 
			LogKiroku()

		End If

		' The timer disables itself on every tick, whichever branch ran or none, so each enabling
		' yields at most one record.
		Timer7.Enabled = False
	End Sub
	'=============================================================
	'SQL OPEN 実験場所　RICH TEXT BOX 記録
	'=============================================================
	Private Sub LogKiroku()
		' Holds the name cut to the width of the short TxtMemo line; each layout uses its own
		' limit of 15, 16 or 18 characters.
		Dim ShortMemoryName As String = ""

		' Nothing is logged unless Port is "Open" and rdoNormal is checked; otherwise the text
		' boxes and the last-logged values stay untouched.
		If Port = "Open" And rdoNormal.Checked = True Then
			' The frequency text and the HH:mm minute are compared with the last logged pair
			' below. A line is appended only when either differs, so repeated opens on one
			' frequency within the same minute produce one line.
			LogFrequency = lblFrequency.Text
			LogMinute = Format(Now, "HH:mm")
			'============================================================ 
			'[BAND]メモリーされた周波数を一時的にMessage Boxに記録 
			'============================================================ 
			If lblFunction.Text = "BAND" And ScanSw = "ON" Then
				' Columns are padded with Space(width minus length): frequency right-aligned in 11
				' characters ("145.50000", 9 characters, gets 2 spaces), mode in 5, squelch in 4,
				' and title left-aligned in 13. Space raises ArgumentException for a negative
				' count, so any field longer than its width makes this line throw.
				Dim DatedLine As String = Format(Now(), "yyyy/MM/dd HH:mm") & Space(11 - Len(lblFrequency.Text)) & lblFrequency.Text & _
								  Space(5 - Len(lblMode.Text)) & lblMode.Text & Space(4 - Len(Format(ProgressBar.Value, "000"))) & Format(ProgressBar.Value, "000") & Space(1) & lblMemoryTitle.Text & Space(13 - Len(lblMemoryTitle.Text)) & lblMemoryName.Text
				If Len(lblMemoryName.Text) > 15 Then
					ShortMemoryName = Strings.Left(lblMemoryName.Text, 15)
				Else
					ShortMemoryName = lblMemoryName.Text
				End If
				Dim TimeLine As String = Format(Now(), "HH:mm") & Space(11 - Len(lblFrequency.Text)) & lblFrequency.Text & _
								  Space(5 - Len(lblMode.Text)) & lblMode.Text & Space(4 - Len(Format(ProgressBar.Value, "000"))) & Format(ProgressBar.Value, "000") & Space(1) & lblMemoryTitle.Text & Space(13 - Len(lblMemoryTitle.Text)) & ShortMemoryName
				' The last-logged pair is updated even when nothing is appended; the values are
				' then unchanged.
				If LastLogFrequency <> LogFrequency Or LastLogMinute <> LogMinute Then
					TxtMemo_org.Text = TxtMemo_org.Text & vbCrLf & DatedLine
					TxtMemo.Text = TxtMemo.Text & vbCrLf & TimeLine
				End If
				LastLogFrequency = LogFrequency
				LastLogMinute = LogMinute

			ElseIf lblFunction.Text <> "BAND" And ScanSw = "ON" Then
				' Same layout as the BAND scan branch: mode and memory title columns with the name
				' cut to 15.
				Dim DatedLine As String = Format(Now(), "yyyy/MM/dd HH:mm") & Space(11 - Len(lblFrequency.Text)) & lblFrequency.Text & _
								  Space(5 - Len(lblMode.Text)) & lblMode.Text & Space(4 - Len(Format(ProgressBar.Value, "000"))) & Format(ProgressBar.Value, "000") & Space(1) & lblMemoryTitle.Text & Space(13 - Len(lblMemoryTitle.Text)) & lblMemoryName.Text
				If Len(lblMemoryName.Text) > 15 Then
					ShortMemoryName = Strings.Left(lblMemoryName.Text, 15)
				Else
					ShortMemoryName = lblMemoryName.Text
				End If
				Dim TimeLine As String = Format(Now(), "HH:mm") & Space(11 - Len(lblFrequency.Text)) & lblFrequency.Text & _
								  Space(5 - Len(lblMode.Text)) & lblMode.Text & Space(4 - Len(Format(ProgressBar.Value, "000"))) & Format(ProgressBar.Value, "000") & Space(1) & lblMemoryTitle.Text & Space(13 - Len(lblMemoryTitle.Text)) & ShortMemoryName
				If LastLogFrequency <> LogFrequency Or LastLogMinute <> LogMinute Then
					TxtMemo_org.Text = TxtMemo_org.Text & vbCrLf & DatedLine
					TxtMemo.Text = TxtMemo.Text & vbCrLf & TimeLine
				End If
				LastLogFrequency = LogFrequency
				LastLogMinute = LogMinute

			ElseIf lblFunction.Text = "BAND" And HardScan = "ON" Then
				' Reached only when ScanSw is not ON, so if both flags are ON the scan layout
				' above wins. This layout leaves 5 blanks where the mode would be and follows the
				' squelch with lblBandNo and the name, with no title column.
				Dim DatedLine As String = Format(Now(), "yyyy/MM/dd HH:mm") & Space(11 - Len(lblFrequency.Text)) & lblFrequency.Text & _
								  Space(5) & Space(4 - Len(Format(ProgressBar.Value, "000"))) & Format(ProgressBar.Value, "000") & Space(1) & lblBandNo.Text & Space(1) & lblMemoryName.Text

				If Len(lblMemoryName.Text) > 18 Then
					ShortMemoryName = Strings.Left(lblMemoryName.Text, 18)
				Else
					ShortMemoryName = lblMemoryName.Text
				End If
				Dim TimeLine As String = Format(Now(), "HH:mm") & Space(11 - Len(lblFrequency.Text)) & lblFrequency.Text & _
								  Space(5) & Space(4 - Len(Format(ProgressBar.Value, "000"))) & Format(ProgressBar.Value, "000") & Space(1) & lblBandNo.Text & Space(1) & ShortMemoryName
				If LastLogFrequency <> LogFrequency Or LastLogMinute <> LogMinute Then
					TxtMemo_org.Text = TxtMemo_org.Text & vbCrLf & DatedLine
					TxtMemo.Text = TxtMemo.Text & vbCrLf & TimeLine
				End If
				LastLogFrequency = LogFrequency
				LastLogMinute = LogMinute

			ElseIf lblFunction.Text <> "BAND" And HardScan = "ON" Then
				' Bank layout: bank number, then the memory number right-aligned after "No" in 2
				' characters; memory "7" gives "   No 7" (3 spaces from 4 minus the label length,
				' then 1 space before the digit).
				Dim DatedLine As String = Format(Now(), "yyyy/MM/dd HH:mm") & Space(11 - Len(lblFrequency.Text)) & lblFrequency.Text & _
								  Space(5) & Space(4 - Len(Format(ProgressBar.Value, "000"))) & Format(ProgressBar.Value, "000") & Space(1) & lblBankNo.Text & Space(1) & Space(4 - Len(lblMemoryNo.Text)) & "No" & Space(2 - Trim(lblMemoryNo.Text).Length) & Trim(lblMemoryNo.Text) & Space(1) & lblMemoryName.Text
				If Len(lblMemoryName.Text) > 16 Then
					ShortMemoryName = Strings.Left(lblMemoryName.Text, 16)
				Else
					ShortMemoryName = lblMemoryName.Text
				End If
				Dim TimeLine As String = Format(Now(), "HH:mm") & Space(11 - Len(lblFrequency.Text)) & lblFrequency.Text & _
								  Space(5) & Space(4 - Len(Format(ProgressBar.Value, "000"))) & Format(ProgressBar.Value, "000") & Space(1) & lblBankNo.Text & Space(1) & Space(4 - Len(lblMemoryNo.Text)) & "No" & Space(2 - Trim(lblMemoryNo.Text).Length) & Trim(lblMemoryNo.Text) & Space(1) & ShortMemoryName
				If LastLogFrequency <> LogFrequency Or LastLogMinute <> LogMinute Then
					TxtMemo_org.Text = TxtMemo_org.Text & vbCrLf & DatedLine
					TxtMemo.Text = TxtMemo.Text & vbCrLf & TimeLine
				End If
				LastLogFrequency = LogFrequency
				LastLogMinute = LogMinute


			ElseIf lblFunction.Text <> "BAND" And ScanSw = "OFF" And HardScan = "OFF" Then
				' Covers DIAL and other non-BAND functions when neither flag is ON; a BAND
				' function with both flags off matches no branch and logs nothing.
				Dim DatedLine As String = Format(Now(), "yyyy/MM/dd HH:mm") & Space(11 - Len(lblFrequency.Text)) & lblFrequency.Text & _
								  Space(5 - Len(lblMode.Text)) & lblMode.Text & Space(4 - Len(Format(ProgressBar.Value, "000"))) & Format(ProgressBar.Value, "000") & Space(1) & lblMemoryTitle.Text & Space(13 - Len(lblMemoryTitle.Text)) & lblMemoryName.Text


				If Len(lblMemoryName.Text) > 15 Then
					ShortMemoryName = Strings.Left(lblMemoryName.Text, 15)
				Else
					ShortMemoryName = lblMemoryName.Text
				End If

				Dim TimeLine As String = Format(Now(), "HH:mm") & Space(11 - Len(lblFrequency.Text)) & lblFrequency.Text & _
					  Space(5 - Len(lblMode.Text)) & lblMode.Text & Space(4 - Len(Format(ProgressBar.Value, "000"))) & Format(ProgressBar.Value, "000") & Space(1) & lblMemoryTitle.Text & Space(13 - Len(lblMemoryTitle.Text)) & ShortMemoryName

				If LastLogFrequency <> LogFrequency Or LastLogMinute <> LogMinute Then
					TxtMemo_org.Text = TxtMemo_org.Text & vbCrLf & DatedLine
					TxtMemo.Text = TxtMemo.Text & vbCrLf & TimeLine
				End If
				LastLogFrequency = LogFrequency
				LastLogMinute = LogMinute

			End If

		End If

	End Sub

#End Region


#Region "[CMD]Memory Ereaコントロール"

	' *******************************************************************************
	' [Button]CMD　ﾒﾓﾘｰｴﾘｱ変更
	' *******************************************************************************
	Private Sub CmbWriteBank_Click(sender As Object, e As EventArgs) Handles cmbWriteBank.Click
		' MemoryEreaWhite runs first; setting DIAL then sends the next Timer7 tick to the DIAL
		' branch.
		MemoryEreaWhite()
		lblFunction.Text = "DIAL"
	End Sub

#End Region


	Private Sub DataGridViewBank_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViewBank.ColumnHeaderMouseClick
		ScanMake()
	End Sub

	Private Sub DataGridViewBank_RowHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViewBank.RowHeaderMouseClick
		BankHeaderMouseClick()
	End Sub


End Class
