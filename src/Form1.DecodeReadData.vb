' Decodes text replies already read from the receiver into the form's working tables and controls.
' ARBankMake reads three sources: the split replies in AR8600ReadSplitRawData, the memory-channel
' lines in AR8600ReadRawData and the bank-title replies in AR8600ReadTitleRawData. From them it
' fills DataBank and Data_Size, and it copies split values and titles into the bank combo boxes,
' buttons and text boxes. DataBandDataMake does the same for the search-band replies in
' AR8600SearchRawData, filling DataBand and Band_Size. Both parse by fixed character positions
' with Mid, so the raw arrays must be filled before either method runs, and ARBankMake's name
' lookup also needs Subtitle and Subtitle_Size ready. Each method resets its count and rebuilds
' its table from index 0, so a rerun replaces the earlier result rather than adding to it.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds DataBank from the memory-channel lines and refreshes the split and title controls.
    ''' It expects ten split replies, up to 1000 channel lines and twenty title replies, each in a
    ''' fixed character layout.
    ''' </summary>
    Private Sub ARBankMake()

        Dim LineIndex As Integer = 0
        Dim SubtitleIndex As Integer = 0

        ' Each split reply yields two 2-character fields. Positions 6–7 go to the bank combo box
        ' and to AR8600SplitData, and positions 11–12 go only to the matching BankNxSplit box. A
        ' reply whose characters 6–7 are "05" makes cmbBank0Split show "05". Replies 1 to 9 are
        ' handled the same way below.
        cmbBank0Split.Text = Mid(AR8600ReadSplitRawData(0), 6, 2)
        Bank10Split.Text = Mid(AR8600ReadSplitRawData(0), 11, 2)
        ' The two characters are stored as text, not as a number, so a leading zero such as in
        ' "05" is kept.
        AR8600SplitData(0) = Mid(AR8600ReadSplitRawData(0), 6, 2)

        cmbBank1Split.Text = Mid(AR8600ReadSplitRawData(1), 6, 2)
        Bank11Split.Text = Mid(AR8600ReadSplitRawData(1), 11, 2)
        AR8600SplitData(1) = Mid(AR8600ReadSplitRawData(1), 6, 2)

        cmbBank2Split.Text = Mid(AR8600ReadSplitRawData(2), 6, 2)
        Bank12Split.Text = Mid(AR8600ReadSplitRawData(2), 11, 2)
        AR8600SplitData(2) = Mid(AR8600ReadSplitRawData(2), 6, 2)

        cmbBank3Split.Text = Mid(AR8600ReadSplitRawData(3), 6, 2)
        Bank13Split.Text = Mid(AR8600ReadSplitRawData(3), 11, 2)
        AR8600SplitData(3) = Mid(AR8600ReadSplitRawData(3), 6, 2)

        cmbBank4Split.Text = Mid(AR8600ReadSplitRawData(4), 6, 2)
        Bank14Split.Text = Mid(AR8600ReadSplitRawData(4), 11, 2)
        AR8600SplitData(4) = Mid(AR8600ReadSplitRawData(4), 6, 2)

        cmbBank5Split.Text = Mid(AR8600ReadSplitRawData(5), 6, 2)
        Bank15Split.Text = Mid(AR8600ReadSplitRawData(5), 11, 2)
        AR8600SplitData(5) = Mid(AR8600ReadSplitRawData(5), 6, 2)

        cmbBank6Split.Text = Mid(AR8600ReadSplitRawData(6), 6, 2)
        Bank16Split.Text = Mid(AR8600ReadSplitRawData(6), 11, 2)
        AR8600SplitData(6) = Mid(AR8600ReadSplitRawData(6), 6, 2)

        cmbBank7Split.Text = Mid(AR8600ReadSplitRawData(7), 6, 2)
        Bank17Split.Text = Mid(AR8600ReadSplitRawData(7), 11, 2)
        AR8600SplitData(7) = Mid(AR8600ReadSplitRawData(7), 6, 2)

        cmbBank8Split.Text = Mid(AR8600ReadSplitRawData(8), 6, 2)
        Bank18Split.Text = Mid(AR8600ReadSplitRawData(8), 11, 2)
        AR8600SplitData(8) = Mid(AR8600ReadSplitRawData(8), 6, 2)

        cmbBank9Split.Text = Mid(AR8600ReadSplitRawData(9), 6, 2)
        Bank19Split.Text = Mid(AR8600ReadSplitRawData(9), 11, 2)
        AR8600SplitData(9) = Mid(AR8600ReadSplitRawData(9), 6, 2)

        ' Data_Size counts the entries built so far and is also the index of the next one. It is
        ' reset so the table is rebuilt from index 0.
        Data_Size = 0

        ' All 1000 slots are scanned. Lines of 10 characters or fewer, including empty ones, are
        ' skipped, so DataBank holds only the occupied slots, in slot order, with no gaps.
        For LineIndex = 0 To 999 Step 1
            If Len(AR8600ReadRawData(LineIndex)) > 10 Then

                ' ReDim Preserve grows the array by one element per kept line and keeps earlier
                ' entries. On the first kept line it also cuts away anything a previous run left
                ' beyond index 0.
                ReDim Preserve DataBank(Data_Size)
                DataBank(Data_Size).Check = True
                DataBank(Data_Size).Prio = False
                ' Character 3 is the bank letter and characters 4–5 the channel number. A line
                ' whose characters 3–5 are "A07" gives BankNo "BANK-A" and MemoryNo 7.
                DataBank(Data_Size).BankNo = ("BANK-" & Mid(AR8600ReadRawData(LineIndex), 3, 1))
                DataBank(Data_Size).MemoryNo = Val(Mid(AR8600ReadRawData(LineIndex), 4, 2))
                ' Characters 13–22 hold the frequency in Hz, so "0145500000" gives 145.5 (MHz).
                ' This value is also the key for the name lookup below.
                DataBank(Data_Size).Frequency = Val(Mid(AR8600ReadRawData(LineIndex), 13, 10)) / 1000000
                ' Characters 26–31 hold the step in Hz, so "012500" gives 12.5 (kHz).
                DataBank(Data_Size).M_Step = (Val(Mid(AR8600ReadRawData(LineIndex), 26, 6)) / 1000)

                ' Character 32 is a space or a plus sign, and the plus form moves every later
                ' field one position right. The two branches therefore differ only in offsets:
                ' 35/39/43/47 against 36/40/44/48. A line with any other character there leaves
                ' Auto, Mode, Att and MemoryTitle unset by this pass.
                If Mid(AR8600ReadRawData(LineIndex), 32, 1) = " " Then

                    ' Only "0" and "1" are mapped; any other character leaves Auto unset.
                    If Mid(AR8600ReadRawData(LineIndex), 35, 1) = "0" Then
                        DataBank(Data_Size).Auto = "OFF"

                    ElseIf Mid(AR8600ReadRawData(LineIndex), 35, 1) = "1" Then
                        DataBank(Data_Size).Auto = "ON"

                    End If

                    ' The one-character code is compared with numbers. Digits 0 to 8 map to the
                    ' nine mode names, while 9 matches no case and leaves Mode unset.
                    Select Case (Mid(AR8600ReadRawData(LineIndex), 39, 1))
                        Case (0)
                            DataBank(Data_Size).Mode = "WFM"

                        Case (1)
                            DataBank(Data_Size).Mode = "NFM"

                        Case (2)
                            DataBank(Data_Size).Mode = "AM"

                        Case (3)
                            DataBank(Data_Size).Mode = "USB"

                        Case (4)
                            DataBank(Data_Size).Mode = "LSB"

                        Case (5)
                            DataBank(Data_Size).Mode = "CW"

                        Case (6)
                            DataBank(Data_Size).Mode = "SFM"

                        Case (7)
                            DataBank(Data_Size).Mode = "WAM"

                        Case (8)
                            DataBank(Data_Size).Mode = "NAM"

                    End Select

                    If Mid(AR8600ReadRawData(LineIndex), 43, 1) = "0" Then
                        DataBank(Data_Size).Att = "OFF"

                    ElseIf Mid(AR8600ReadRawData(LineIndex), 43, 1) = "1" Then
                        DataBank(Data_Size).Att = "ON"

                    End If

                    ' The title runs from position 47 to the end of the line, minus the line's
                    ' final character. If "ABC" plus one trailing character follows position 46,
                    ' MemoryTitle becomes "ABC".
                    DataBank(Data_Size).MemoryTitle = Microsoft.VisualBasic.Left(Mid(AR8600ReadRawData(LineIndex), 47), Len(Mid(AR8600ReadRawData(LineIndex), 47)) - 1)

                ElseIf Mid(AR8600ReadRawData(LineIndex), 32, 1) = "+" Then

                    ' Same fields as the space branch, each one position later.
                    If Mid(AR8600ReadRawData(LineIndex), 36, 1) = "0" Then
                        DataBank(Data_Size).Auto = "OFF"
                    ElseIf Mid(AR8600ReadRawData(LineIndex), 36, 1) = "1" Then
                        DataBank(Data_Size).Auto = "ON"
                    End If

                    Select Case (Mid(AR8600ReadRawData(LineIndex), 40, 1))
                        Case (0)
                            DataBank(Data_Size).Mode = "WFM"

                        Case (1)
                            DataBank(Data_Size).Mode = "NFM"

                        Case (2)
                            DataBank(Data_Size).Mode = "AM"

                        Case (3)
                            DataBank(Data_Size).Mode = "USB"

                        Case (4)
                            DataBank(Data_Size).Mode = "LSB"

                        Case (5)
                            DataBank(Data_Size).Mode = "CW"

                        Case (6)
                            DataBank(Data_Size).Mode = "SFM"

                        Case (7)
                            DataBank(Data_Size).Mode = "WAM"

                        Case (8)
                            DataBank(Data_Size).Mode = "NAM"

                    End Select

                    If Mid(AR8600ReadRawData(LineIndex), 44, 1) = "0" Then
                        DataBank(Data_Size).Att = "OFF"

                    ElseIf Mid(AR8600ReadRawData(LineIndex), 44, 1) = "1" Then
                        DataBank(Data_Size).Att = "ON"

                    End If

                    ' The title starts at position 48 here, again dropping the line's final
                    ' character.
                    DataBank(Data_Size).MemoryTitle = Microsoft.VisualBasic.Left(Mid(AR8600ReadRawData(LineIndex), 48), Len(Mid(AR8600ReadRawData(LineIndex), 48)) - 1)

                End If

                ' Date and time come from the clock at decode time, not from the reply. Formatting
                ' to "yyyy/MM/dd" and "HH:mm" before CDate drops the time from Now_Date and the
                ' seconds from Now_Time.
                DataBank(Data_Size).Now_Date = CDate(Format(Now, "yyyy/MM/dd"))
                DataBank(Data_Size).Now_Time = CDate(Format(Now, "HH:mm"))
                ' Sql is not taken from the reply; every entry starts at 0.
                DataBank(Data_Size).Sql = 0.0F

                ' The cases pair letters A–J with title replies 0–9 and letters a–j with replies
                ' 10–19. A letter outside these twenty leaves BankTitle unset. Each title skips
                ' its first three characters, so characters 4 onward of reply 0 become the title
                ' for BANK-A.
                Select Case (DataBank(Data_Size).BankNo)
                    Case ("BANK-A")
                        DataBank(Data_Size).BankTitle = Mid(AR8600ReadTitleRawData(0), 4)

                    Case ("BANK-B")
                        DataBank(Data_Size).BankTitle = Mid(AR8600ReadTitleRawData(1), 4)

                    Case ("BANK-C")
                        DataBank(Data_Size).BankTitle = Mid(AR8600ReadTitleRawData(2), 4)

                    Case ("BANK-D")
                        DataBank(Data_Size).BankTitle = Mid(AR8600ReadTitleRawData(3), 4)

                    Case ("BANK-E")
                        DataBank(Data_Size).BankTitle = Mid(AR8600ReadTitleRawData(4), 4)

                    Case ("BANK-F")
                        DataBank(Data_Size).BankTitle = Mid(AR8600ReadTitleRawData(5), 4)

                    Case ("BANK-G")
                        DataBank(Data_Size).BankTitle = Mid(AR8600ReadTitleRawData(6), 4)

                    Case ("BANK-H")
                        DataBank(Data_Size).BankTitle = Mid(AR8600ReadTitleRawData(7), 4)

                    Case ("BANK-I")
                        DataBank(Data_Size).BankTitle = Mid(AR8600ReadTitleRawData(8), 4)

                    Case ("BANK-J")
                        DataBank(Data_Size).BankTitle = Mid(AR8600ReadTitleRawData(9), 4)

                    Case ("BANK-a")
                        DataBank(Data_Size).BankTitle = Mid(AR8600ReadTitleRawData(10), 4)

                    Case ("BANK-b")
                        DataBank(Data_Size).BankTitle = Mid(AR8600ReadTitleRawData(11), 4)

                    Case ("BANK-c")
                        DataBank(Data_Size).BankTitle = Mid(AR8600ReadTitleRawData(12), 4)

                    Case ("BANK-d")
                        DataBank(Data_Size).BankTitle = Mid(AR8600ReadTitleRawData(13), 4)

                    Case ("BANK-e")
                        DataBank(Data_Size).BankTitle = Mid(AR8600ReadTitleRawData(14), 4)

                    Case ("BANK-f")
                        DataBank(Data_Size).BankTitle = Mid(AR8600ReadTitleRawData(15), 4)

                    Case ("BANK-g")
                        DataBank(Data_Size).BankTitle = Mid(AR8600ReadTitleRawData(16), 4)

                    Case ("BANK-h")
                        DataBank(Data_Size).BankTitle = Mid(AR8600ReadTitleRawData(17), 4)

                    Case ("BANK-i")
                        DataBank(Data_Size).BankTitle = Mid(AR8600ReadTitleRawData(18), 4)

                    Case ("BANK-j")
                        DataBank(Data_Size).BankTitle = Mid(AR8600ReadTitleRawData(19), 4)

                End Select

                ' Linear search of Subtitle for an entry with exactly the same Frequency value.
                ' The first match supplies MemoryName and ends the search. Each miss writes "?",
                ' so a channel with no match ends with "?". When Subtitle_Size is 0 the loop does
                ' not run and MemoryName stays unset.
                For SubtitleIndex = 0 To (Subtitle_Size - 1)

                    If DataBank(Data_Size).Frequency = Subtitle(SubtitleIndex).Frequency Then
                        DataBank(Data_Size).MemoryName = Subtitle(SubtitleIndex).MemoryName
                        Exit For
                    Else
                        DataBank(Data_Size).MemoryName = "?"
                    End If

                Next

                DataBank(Data_Size).Del = False
                ' Entry 0 is re-marked on every kept line, while each new entry got Prio False
                ' above. After the loop only the first channel carries Prio True.
                DataBank(0).Prio = True
                ' Advancing only after the entry is complete keeps Data_Size equal to the number
                ' of entries, the highest index plus one.
                Data_Size += 1

            End If

        Next

        ' Each bank title is copied to three places: ARWriteTitleData, the cmdBankN button and the
        ' BankNTitle box. Every copy is characters 4 onward of the title reply, the same text
        ' given to BankTitle above. Replies 1 to 19 follow the same pattern.
        ARWriteTitleData(0) = Mid(AR8600ReadTitleRawData(0), 4)
        cmdBank0.Text = (Mid(AR8600ReadTitleRawData(0), 4))
        Bank0Title.Text = (Mid(AR8600ReadTitleRawData(0), 4))

        ARWriteTitleData(1) = Mid(AR8600ReadTitleRawData(1), 4)
        cmdBank1.Text = (Mid(AR8600ReadTitleRawData(1), 4))
        Bank1Title.Text = (Mid(AR8600ReadTitleRawData(1), 4))

        ARWriteTitleData(2) = Mid(AR8600ReadTitleRawData(2), 4)
        cmdBank2.Text = (Mid(AR8600ReadTitleRawData(2), 4))
        Bank2Title.Text = (Mid(AR8600ReadTitleRawData(2), 4))

        ARWriteTitleData(3) = Mid(AR8600ReadTitleRawData(3), 4)
        cmdBank3.Text = (Mid(AR8600ReadTitleRawData(3), 4))
        Bank3Title.Text = (Mid(AR8600ReadTitleRawData(3), 4))

        ARWriteTitleData(4) = Mid(AR8600ReadTitleRawData(4), 4)
        cmdBank4.Text = (Mid(AR8600ReadTitleRawData(4), 4))
        Bank4Title.Text = (Mid(AR8600ReadTitleRawData(4), 4))

        ARWriteTitleData(5) = Mid(AR8600ReadTitleRawData(5), 4)
        cmdBank5.Text = (Mid(AR8600ReadTitleRawData(5), 4))
        Bank5Title.Text = (Mid(AR8600ReadTitleRawData(5), 4))

        ARWriteTitleData(6) = Mid(AR8600ReadTitleRawData(6), 4)
        cmdBank6.Text = (Mid(AR8600ReadTitleRawData(6), 4))
        Bank6Title.Text = (Mid(AR8600ReadTitleRawData(6), 4))

        ARWriteTitleData(7) = Mid(AR8600ReadTitleRawData(7), 4)
        cmdBank7.Text = (Mid(AR8600ReadTitleRawData(7), 4))
        Bank7Title.Text = (Mid(AR8600ReadTitleRawData(7), 4))

        ARWriteTitleData(8) = Mid(AR8600ReadTitleRawData(8), 4)
        cmdBank8.Text = (Mid(AR8600ReadTitleRawData(8), 4))
        Bank8Title.Text = (Mid(AR8600ReadTitleRawData(8), 4))

        ARWriteTitleData(9) = Mid(AR8600ReadTitleRawData(9), 4)
        cmdBank9.Text = (Mid(AR8600ReadTitleRawData(9), 4))
        Bank9Title.Text = (Mid(AR8600ReadTitleRawData(9), 4))

        ARWriteTitleData(10) = Mid(AR8600ReadTitleRawData(10), 4)
        cmdBank10.Text = (Mid(AR8600ReadTitleRawData(10), 4))
        Bank10Title.Text = (Mid(AR8600ReadTitleRawData(10), 4))

        ARWriteTitleData(11) = Mid(AR8600ReadTitleRawData(11), 4)
        cmdBank11.Text = (Mid(AR8600ReadTitleRawData(11), 4))
        Bank11Title.Text = (Mid(AR8600ReadTitleRawData(11), 4))

        ARWriteTitleData(12) = Mid(AR8600ReadTitleRawData(12), 4)
        cmdBank12.Text = (Mid(AR8600ReadTitleRawData(12), 4))
        Bank12Title.Text = (Mid(AR8600ReadTitleRawData(12), 4))

        ARWriteTitleData(13) = Mid(AR8600ReadTitleRawData(13), 4)
        cmdBank13.Text = (Mid(AR8600ReadTitleRawData(13), 4))
        Bank13Title.Text = (Mid(AR8600ReadTitleRawData(13), 4))

        ARWriteTitleData(14) = Mid(AR8600ReadTitleRawData(14), 4)
        cmdBank14.Text = (Mid(AR8600ReadTitleRawData(14), 4))
        Bank14Title.Text = (Mid(AR8600ReadTitleRawData(14), 4))

        ARWriteTitleData(15) = Mid(AR8600ReadTitleRawData(15), 4)
        cmdBank15.Text = (Mid(AR8600ReadTitleRawData(15), 4))
        Bank15Title.Text = (Mid(AR8600ReadTitleRawData(15), 4))

        ARWriteTitleData(16) = Mid(AR8600ReadTitleRawData(16), 4)
        cmdBank16.Text = (Mid(AR8600ReadTitleRawData(16), 4))
        Bank16Title.Text = (Mid(AR8600ReadTitleRawData(16), 4))

        ARWriteTitleData(17) = Mid(AR8600ReadTitleRawData(17), 4)
        cmdBank17.Text = (Mid(AR8600ReadTitleRawData(17), 4))
        Bank17Title.Text = (Mid(AR8600ReadTitleRawData(17), 4))

        ARWriteTitleData(18) = Mid(AR8600ReadTitleRawData(18), 4)
        cmdBank18.Text = (Mid(AR8600ReadTitleRawData(18), 4))
        Bank18Title.Text = (Mid(AR8600ReadTitleRawData(18), 4))

        ARWriteTitleData(19) = Mid(AR8600ReadTitleRawData(19), 4)
        cmdBank19.Text = (Mid(AR8600ReadTitleRawData(19), 4))
        Bank19Title.Text = (Mid(AR8600ReadTitleRawData(19), 4))

    End Sub

    ''' <summary>
    ''' Builds DataBand from the twenty band-search replies in AR8600SearchRawData(0 to 19), in
    ''' AR8600No order, and sets Band_Size to 20.
    ''' </summary>
    Private Sub DataBandDataMake()

        Dim LineIndex As Integer = 0

        'AR8600バンドサーチデータ(SR)からDataBandを作成
        Band_Size = 0

        ' Unlike ARBankMake, no length check filters these replies. All twenty are decoded and
        ' each becomes one DataBand entry, so every reply must already be in the fixed layout.
        For LineIndex = 0 To 19 Step 1

            ' Growing by one from Band_Size 0 rebuilds DataBand from index 0 and drops rows an
            ' earlier run left beyond the current count.
            ReDim Preserve DataBand(Band_Size)
            ' Character 3 is the band letter, for example "SRA ..." gives "BAND-A".
            DataBand(Band_Size).BandNo = ("BAND-" & Mid(AR8600SearchRawData(LineIndex), 3, 1))
            ' The 10-digit limits are in Hz, for example "0000540000" gives 0.54 (MHz).
            DataBand(Band_Size).F_Frequency = Val(Mid(AR8600SearchRawData(LineIndex), 7, 10)) / 1000000
            ' The end limit uses characters 20–29 in the same Hz form, so "0030000000" gives 30
            ' (MHz).
            DataBand(Band_Size).E_Frequency = Val(Mid(AR8600SearchRawData(LineIndex), 20, 10)) / 1000000
            ' The 6-digit step is in Hz, for example "012500" gives 12.5 (kHz).
            DataBand(Band_Size).BandStep = (Val(Mid(AR8600SearchRawData(LineIndex), 33, 6)) / 1000)

            ' The digit codes match those of memory lines, with Auto at 42, mode at 46 and Att at
            ' 50. A character other than "0" or "1" leaves BandAuto unset.
            If Mid(AR8600SearchRawData(LineIndex), 42, 1) = "0" Then
                DataBand(Band_Size).BandAuto = "OFF"

            ElseIf Mid(AR8600SearchRawData(LineIndex), 42, 1) = "1" Then
                DataBand(Band_Size).BandAuto = "ON"

            End If

            ' Digits 0–8 give the same nine mode names as in ARBankMake; any other digit leaves
            ' BandMode unset.
            Select Case (Mid(AR8600SearchRawData(LineIndex), 46, 1))
                Case (0)
                    DataBand(Band_Size).BandMode = "WFM"

                Case (1)
                    DataBand(Band_Size).BandMode = "NFM"

                Case (2)
                    DataBand(Band_Size).BandMode = "AM"

                Case (3)
                    DataBand(Band_Size).BandMode = "USB"

                Case (4)
                    DataBand(Band_Size).BandMode = "LSB"

                Case (5)
                    DataBand(Band_Size).BandMode = "CW"

                Case (6)
                    DataBand(Band_Size).BandMode = "SFM"

                Case (7)
                    DataBand(Band_Size).BandMode = "WAM"

                Case (8)
                    DataBand(Band_Size).BandMode = "NAM"

            End Select

            ' Only "0" and "1" are mapped; anything else leaves BandAtt unset.
            If Mid(AR8600SearchRawData(LineIndex), 50, 1) = "0" Then
                DataBand(Band_Size).BandAtt = "OFF"

            ElseIf Mid(AR8600SearchRawData(LineIndex), 50, 1) = "1" Then
                DataBand(Band_Size).BandAtt = "ON"

            End If

            ' The title runs from position 54 to the end of the reply, without its final character.
            DataBand(Band_Size).BandTitle = Microsoft.VisualBasic.Left(Mid(AR8600SearchRawData(LineIndex), 54), Len(Mid(AR8600SearchRawData(LineIndex), 54)) - 1)

            ' Every decoded band starts with Del False, as memory entries do.
            DataBand(Band_Size).Del = False
            ' After the twentieth pass Band_Size is 20, one past the last index 19.
            Band_Size += 1

        Next

    End Sub

End Class
