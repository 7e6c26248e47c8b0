' Turns the form's memory table DataBank and search-band table DataBand into text command lines,
' stored in ARWriteData and ARWriteSearchData. ARWriteDataMake scans the first Data_Size entries
' of DataBank and drops those marked Del. It writes one line per kept entry, moves the kept
' entries to the front of DataBank, and lowers Data_Size to their count. ARWriteSearchDataMake
' writes exactly twenty band lines. Both turn mode names into digits 0 to 8 and OFF/ON into 0/1,
' and after ARWriteDataMake, ARWriteData(i) describes DataBank(i) for every i below Data_Size.
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Builds one memory line per entry not marked Del. For example, BankNo ending in "A", MemoryNo
    ''' 5, Frequency 145.5, Auto "OFF", Mode "NFM", M_Step "12.5", Att "ON" and title "RPT" give
    ''' "A05 RF145.50000 AU0 MD1 ST12.5 AT1 TMRPT".
    ''' </summary>
    Private Sub ARWriteDataMake()
        ' Next free slot in both ARWriteData and DataBank; it counts kept entries only.
        Dim MemoryCount As Integer = 0
        Dim J = 0

        ' The codes are held as digit strings such as "1". Because they are declared outside the
        ' loop, an entry whose Mode, Auto or Att matches no case reuses the previous kept entry's
        ' code, or "" before any match.
        Dim CMD_MD As String = ""
        Dim CMD_AU As String = ""
        Dim CMD_AT As String = ""

        For J = 0 To Data_Size - 1
            If DataBank(J).Del = False Then
                Select Case DataBank(J).Mode
                    Case "WFM"
                        CMD_MD = 0
                    Case "NFM"
                        CMD_MD = 1
                    Case "AM"
                        CMD_MD = 2
                    Case "USB"
                        CMD_MD = 3
                    Case "LSB"
                        CMD_MD = 4
                    Case "CW"
                        CMD_MD = 5
                    Case "SFM"
                        CMD_MD = 6
                    Case "WAM"
                        CMD_MD = 7
                    Case "NAM"
                        CMD_MD = 8

                End Select

                Select Case DataBank(J).Auto
                    Case "OFF"
                        CMD_AU = 0
                    Case "ON"
                        CMD_AU = 1
                End Select
                Select Case DataBank(J).Att
                    Case "OFF"
                        CMD_AT = 0
                    Case "ON"
                        CMD_AT = 1

                End Select

                ' With Auto on, the MD and ST fields are left out of the line; otherwise they sit
                ' between AU and AT.
                If CMD_AU = 0 Then
                    ARWriteData(MemoryCount) = Microsoft.VisualBasic.Right(DataBank(J).BankNo, 1) & Format(DataBank(J).MemoryNo, "00") & Space(1) _
                        & "RF" & Format(DataBank(J).Frequency, "0.00000") & Space(1) & "AU" & CMD_AU & Space(1) _
                        & "MD" & CMD_MD & Space(1) & "ST" & DataBank(J).M_Step & Space(1) _
                        & "AT" & CMD_AT & Space(1) & "TM" & DataBank(J).MemoryTitle


                ElseIf CMD_AU = 1 Then
                    ' Example: the entry above with Auto "ON" gives "A05 RF145.50000 AU1 AT1
                    ' TMRPT".
                    ARWriteData(MemoryCount) = Microsoft.VisualBasic.Right(DataBank(J).BankNo, 1) & Format(DataBank(J).MemoryNo, "00") & Space(1) _
                        & "RF" & Format(DataBank(J).Frequency, "0.00000") & Space(1) & "AU" & CMD_AU & Space(1) _
                         & "AT" & CMD_AT & Space(1) & "TM" & DataBank(J).MemoryTitle

                End If
                ' Kept entries are compacted in place. MemoryCount never exceeds J, so no unread
                ' entry is overwritten. Del is copied too, since the slot may be a deleted one.
                DataBank(MemoryCount).Del = DataBank(J).Del
                ' Check, Prio, Sql, Now_Date and Now_Time never appear in the line, but they move
                ' with the entry so the compacted table keeps them.
                DataBank(MemoryCount).Check = DataBank(J).Check
                DataBank(MemoryCount).Prio = DataBank(J).Prio
                DataBank(MemoryCount).Frequency = DataBank(J).Frequency
                DataBank(MemoryCount).Auto = DataBank(J).Auto
                DataBank(MemoryCount).Mode = DataBank(J).Mode
                DataBank(MemoryCount).M_Step = DataBank(J).M_Step
                DataBank(MemoryCount).Att = DataBank(J).Att
                DataBank(MemoryCount).Now_Date = DataBank(J).Now_Date
                DataBank(MemoryCount).Now_Time = DataBank(J).Now_Time
                DataBank(MemoryCount).Sql = DataBank(J).Sql

                DataBank(MemoryCount).BankNo = DataBank(J).BankNo
                DataBank(MemoryCount).BankTitle = DataBank(J).BankTitle
                DataBank(MemoryCount).MemoryNo = DataBank(J).MemoryNo
                DataBank(MemoryCount).MemoryTitle = DataBank(J).MemoryTitle
                DataBank(MemoryCount).MemoryName = DataBank(J).MemoryName

                MemoryCount += 1
            End If
        Next
        ' Entries from Data_Size upward may still hold stale copies of moved entries; only the
        ' first Data_Size count from here on.
        Data_Size = MemoryCount

    End Sub

    ''' <summary>
    ''' Builds the twenty SE lines in ARWriteSearchData(0 to 19) from DataBand(0 to 19), for example
    ''' "A SL0.54000 SU1.60200 ST9 AU1 MD7 AT0 TTAM BCAST".
    ''' </summary>
    Private Sub ARWriteSearchDataMake()
        Dim J = 0

        ' As in ARWriteDataMake, a Mode, Auto or Att value matching no case keeps the previous
        ' band's code.
        Dim CMD_MD As String = ""
        Dim CMD_AU As String = ""
        Dim CMD_AT As String = ""
        Dim CMD_TT As String = ""

        ' All twenty bands are written whatever their contents; unlike memories, no band is
        ' skipped.
        For J = 0 To 19
            Select Case DataBand(J).BandMode
                Case "WFM"
                    CMD_MD = 0
                Case "NFM"
                    CMD_MD = 1
                Case "AM"
                    CMD_MD = 2
                Case "USB"
                    CMD_MD = 3
                Case "LSB"
                    CMD_MD = 4
                Case "CW"
                    CMD_MD = 5
                Case "SFM"
                    CMD_MD = 6
                Case "WAM"
                    CMD_MD = 7
                Case "NAM"
                    CMD_MD = 8

            End Select

            Select Case DataBand(J).BandAuto
                Case "OFF"
                    CMD_AU = 0
                Case "ON"
                    CMD_AU = 1
            End Select
            Select Case DataBand(J).BandAtt
                Case "OFF"
                    CMD_AT = 0
                Case "ON"
                    CMD_AT = 1

            End Select

            ' 空白のタイトルは "BAND-" とバンド記号にする
            If Trim(DataBand(J).BandTitle) = "" Then
                CMD_TT = "BAND-" & Microsoft.VisualBasic.Right(DataBand(J).BandNo, 1)
            Else
                CMD_TT = DataBand(J).BandTitle
            End If

            ' Only the last character of BandNo is used. The limits go out in MHz and the step in
            ' kHz, as DataBand holds them.
            ARWriteSearchData(J) = Microsoft.VisualBasic.Right(DataBand(J).BandNo, 1) & Space(1) _
                & "SL" & Format(DataBand(J).F_Frequency, "0.00000") & Space(1) _
                & "SU" & Format(DataBand(J).E_Frequency, "0.00000") & Space(1) _
                & "ST" & DataBand(J).BandStep & Space(1) & "AU" & CMD_AU & Space(1) _
                & "MD" & CMD_MD & Space(1) & "AT" & CMD_AT & Space(1) & "TT" & CMD_TT

        Next

    End Sub
End Class
