' Loads, saves and creates the bank file that holds the form's memory channel records, and
' switches the band file. Records pass from the file through DataBankTemp into DataBank, with
' Data_Size as the count. Bank titles go into BankName and onto the twenty bank labels and
' buttons; saving reads the button texts back into each record before writing. The shared Failure
' flag reports whether the last bank load succeeded, and on failure DataBank and the controls are
' left as they were. Saving and creating a bank file both write the data, call InitialFileClose,
' then reload with BankFileOpen, so memory matches what was written.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the bank file named in Initial(1).I_BankFile as fifteen comma-separated fields per
    ''' record, in the same order BankFileClose writes them. Records are staged in DataBankTemp
    ''' first, so a read error part way through sets Failure and leaves DataBank, Data_Size and the
    ''' controls unchanged; only a complete read is copied over.
    ''' </summary>
    Private Sub BankFileOpen()

        Dim CheckTemp As Boolean = False               'バンクデータ を取り込む
        Dim PrioTemp As Boolean = False              'バンクデータ を取り込む
        Dim FrequencyTemp As String = ""              'バンクデータ を取り込む
        Dim AutoTemp As String = ""              'バンクデータ を取り込む
        Dim ModeTemp As String = ""              'バンクデータ を取り込む
        Dim M_StepTemp As String = ""              'バンクデータ を取り込む
        Dim AttTemp As String = ""              'バンクデータ を取り込む
        Dim Now_DateTemp As Date               'バンクデータ を取り込む
        Dim Now_TimeTemp As Date               'バンクデータ を取り込む
        Dim SqlTemp As String = ""              'バンクデータ を取り込む
        Dim BankNoTemp As String = ""              'バンクデータ を取り込む
        Dim BankTitleTemp As String = ""              'バンクデータ を取り込む
        Dim MemoryNoTemp As String = ""              'バンクデータ を取り込む
        Dim MemoryTitleTemp As String = ""              'バンクデータ を取り込む
        Dim MemoryNameTemp As String = ""              'バンクデータ を取り込む

        Dim i As Integer = 0
        ' Count of records read so far and the next free index in DataBankTemp; it becomes
        ' Data_Size only after the whole file reads without error.
        Dim Temp_DataSpace As Integer = 0


        Dim FileNum As Integer = FreeFile()                         'データファイル #1 を取り込む
        Temp_DataSpace = 0

        Failure = False
        Try
            FileOpen(FileNum, Initial(1).I_BankFile, OpenMode.Input)          'データファイル #1 を取り込む
            ' Input reads one field per call, so a short last record runs past end of file, and a
            ' field that cannot convert to its variable's type raises an error; both land in the
            ' Catch.
            Do Until EOF(FileNum)                                             'データファイル #1 を取り込む
                Input(FileNum, CheckTemp)
                Input(FileNum, PrioTemp)
                Input(FileNum, FrequencyTemp)
                Input(FileNum, AutoTemp)
                Input(FileNum, ModeTemp)
                Input(FileNum, M_StepTemp)
                Input(FileNum, AttTemp)
                Input(FileNum, Now_DateTemp)
                Input(FileNum, Now_TimeTemp)
                Input(FileNum, SqlTemp)
                Input(FileNum, BankNoTemp)
                Input(FileNum, BankTitleTemp)
                Input(FileNum, MemoryNoTemp)
                Input(FileNum, MemoryTitleTemp)
                Input(FileNum, MemoryNameTemp)
                ' The array grows by one element per record, so after n records its upper bound is
                ' n - 1.
                ReDim Preserve DataBankTemp(Temp_DataSpace)  'フリースペース確保
                DataBankTemp(Temp_DataSpace).Check = CheckTemp
                DataBankTemp(Temp_DataSpace).Prio = PrioTemp
                DataBankTemp(Temp_DataSpace).Frequency = Str(FrequencyTemp)
                DataBankTemp(Temp_DataSpace).Auto = AutoTemp
                DataBankTemp(Temp_DataSpace).Mode = ModeTemp
                ' Drops the last character of the step text, undoing the "k" that BankFileClose
                ' appends, so "25k" is stored as "25". An empty step field gives Left a length of
                ' -1, which raises an error and is handled as a failed load.
                DataBankTemp(Temp_DataSpace).M_Step = Microsoft.VisualBasic.Left(M_StepTemp, Len(M_StepTemp) - 1)
                DataBankTemp(Temp_DataSpace).Att = AttTemp
                DataBankTemp(Temp_DataSpace).Now_Date = Now_DateTemp
                DataBankTemp(Temp_DataSpace).Now_Time = Now_TimeTemp
                DataBankTemp(Temp_DataSpace).Sql = SqlTemp
                DataBankTemp(Temp_DataSpace).BankNo = BankNoTemp
                DataBankTemp(Temp_DataSpace).BankTitle = BankTitleTemp
                DataBankTemp(Temp_DataSpace).MemoryNo = MemoryNoTemp
                DataBankTemp(Temp_DataSpace).MemoryTitle = MemoryTitleTemp
                DataBankTemp(Temp_DataSpace).MemoryName = MemoryNameTemp
                ' Del is not kept in the file, so every loaded record starts undeleted;
                ' BankFileClose leaves deleted records out rather than writing the flag.
                DataBankTemp(Temp_DataSpace).Del = False
                Temp_DataSpace = Temp_DataSpace + 1
            Loop
        Catch
            Failure = True
            MessageBox.Show("バンクデータが開けませんでした")
        Finally
            FileClose(FileNum)
        End Try

        ' On failure nothing below runs, so the previous DataBank, bank names and button texts
        ' stay in use.
        If Failure = True Then
        Else
            Data_Size = Temp_DataSpace

            ' Resizing to i on each pass leaves DataBank with exactly Data_Size elements, dropping
            ' any left over from a larger earlier load. With an empty file Data_Size is 0, the
            ' loop does not run and DataBank keeps its old elements, though only Data_Size of them
            ' count.
            For i = 0 To Data_Size - 1
                ReDim Preserve DataBank(i)  'フリースペース確保
                DataBank(i).Check = DataBankTemp(i).Check
                DataBank(i).Prio = DataBankTemp(i).Prio
                ' lblPrioNo ends up holding the index of the last record with Prio set; if no
                ' record has it, the label keeps its earlier text.
                If DataBank(i).Prio = True Then
                    lblPrioNo.Text = i
                End If
                DataBank(i).Frequency = DataBankTemp(i).Frequency
                DataBank(i).Auto = DataBankTemp(i).Auto
                DataBank(i).Mode = DataBankTemp(i).Mode
                DataBank(i).M_Step = DataBankTemp(i).M_Step
                DataBank(i).Att = DataBankTemp(i).Att
                DataBank(i).Now_Date = DataBankTemp(i).Now_Date
                DataBank(i).Now_Time = DataBankTemp(i).Now_Time
                DataBank(i).Sql = DataBankTemp(i).Sql
                DataBank(i).BankNo = DataBankTemp(i).BankNo
                DataBank(i).BankTitle = DataBankTemp(i).BankTitle
                DataBank(i).MemoryNo = DataBankTemp(i).MemoryNo
                DataBank(i).MemoryTitle = DataBankTemp(i).MemoryTitle
                DataBank(i).MemoryName = DataBankTemp(i).MemoryName
                DataBank(i).Del = DataBankTemp(i).Del
            Next

            ' Defaults, so a bank with no records in the file still shows its own code as its
            ' title.
            BankName(0) = "BANK-A"
            BankName(1) = "BANK-B"
            BankName(2) = "BANK-C"
            BankName(3) = "BANK-D"
            BankName(4) = "BANK-E"
            BankName(5) = "BANK-F"
            BankName(6) = "BANK-G"
            BankName(7) = "BANK-H"
            BankName(8) = "BANK-I"
            BankName(9) = "BANK-J"
            BankName(10) = "BANK-a"
            BankName(11) = "BANK-b"
            BankName(12) = "BANK-c"
            BankName(13) = "BANK-d"
            BankName(14) = "BANK-e"
            BankName(15) = "BANK-f"
            BankName(16) = "BANK-g"
            BankName(17) = "BANK-h"
            BankName(18) = "BANK-i"
            BankName(19) = "BANK-j"

            ' Each record overwrites its bank's name with its title, so when several records share
            ' a bank the last one in the file wins. A BankNo outside these twenty codes, such as
            ' "TEMP", changes no name.
            For i = 0 To Data_Size - 1
                Select Case DataBank(i).BankNo
                    Case "BANK-A"
                        BankName(0) = DataBank(i).BankTitle
                    Case "BANK-B"
                        BankName(1) = DataBank(i).BankTitle
                    Case "BANK-C"
                        BankName(2) = DataBank(i).BankTitle
                    Case "BANK-D"
                        BankName(3) = DataBank(i).BankTitle
                    Case "BANK-E"
                        BankName(4) = DataBank(i).BankTitle
                    Case "BANK-F"
                        BankName(5) = DataBank(i).BankTitle
                    Case "BANK-G"
                        BankName(6) = DataBank(i).BankTitle
                    Case "BANK-H"
                        BankName(7) = DataBank(i).BankTitle
                    Case "BANK-I"
                        BankName(8) = DataBank(i).BankTitle
                    Case "BANK-J"
                        BankName(9) = DataBank(i).BankTitle
                    Case "BANK-a"
                        BankName(10) = DataBank(i).BankTitle
                    Case "BANK-b"
                        BankName(11) = DataBank(i).BankTitle
                    Case "BANK-c"
                        BankName(12) = DataBank(i).BankTitle
                    Case "BANK-d"
                        BankName(13) = DataBank(i).BankTitle
                    Case "BANK-e"
                        BankName(14) = DataBank(i).BankTitle
                    Case "BANK-f"
                        BankName(15) = DataBank(i).BankTitle
                    Case "BANK-g"
                        BankName(16) = DataBank(i).BankTitle
                    Case "BANK-h"
                        BankName(17) = DataBank(i).BankTitle
                    Case "BANK-i"
                        BankName(18) = DataBank(i).BankTitle
                    Case "BANK-j"
                        BankName(19) = DataBank(i).BankTitle
                End Select
            Next i

            ' BankName(N) drives both the title label and the button of bank N; BankFileClose
            ' later reads the button text back as the title.
            Bank0Title.Text = BankName(0)
            cmdBank0.Text = BankName(0)
            Bank1Title.Text = BankName(1)
            cmdBank1.Text = BankName(1)
            Bank2Title.Text = BankName(2)
            cmdBank2.Text = BankName(2)
            Bank3Title.Text = BankName(3)
            cmdBank3.Text = BankName(3)
            Bank4Title.Text = BankName(4)
            cmdBank4.Text = BankName(4)
            Bank5Title.Text = BankName(5)
            cmdBank5.Text = BankName(5)
            Bank6Title.Text = BankName(6)
            cmdBank6.Text = BankName(6)
            Bank7Title.Text = BankName(7)
            cmdBank7.Text = BankName(7)
            Bank8Title.Text = BankName(8)
            cmdBank8.Text = BankName(8)
            Bank9Title.Text = BankName(9)
            cmdBank9.Text = BankName(9)
            Bank10Title.Text = BankName(10)
            cmdBank10.Text = BankName(10)
            Bank11Title.Text = BankName(11)
            cmdBank11.Text = BankName(11)
            Bank12Title.Text = BankName(12)
            cmdBank12.Text = BankName(12)
            Bank13Title.Text = BankName(13)
            cmdBank13.Text = BankName(13)
            Bank14Title.Text = BankName(14)
            cmdBank14.Text = BankName(14)
            Bank15Title.Text = BankName(15)
            cmdBank15.Text = BankName(15)
            Bank16Title.Text = BankName(16)
            cmdBank16.Text = BankName(16)
            Bank17Title.Text = BankName(17)
            cmdBank17.Text = BankName(17)
            Bank18Title.Text = BankName(18)
            cmdBank18.Text = BankName(18)
            Bank19Title.Text = BankName(19)
            cmdBank19.Text = BankName(19)
        End If
    End Sub

    ''' <summary>
    ''' Saves the current bank data under a name the user chooses and switches to that file. The
    ''' file is written from memory and then reloaded, so afterwards records with Del set or BankNo
    ''' "TEMP" are gone from memory too.
    ''' </summary>
    Private Sub バンクファイルを保存ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles バンクファイルを保存ToolStripMenuItem1.Click

        If Port = "Close" Then               '機能選択を解除する
            SaveFileDialogBank.Title = "名前をつけて保存（バンクファイル）"
            SaveFileDialogBank.FileName = Initial(1).I_BankFile
            If SaveFileDialogBank.ShowDialog() = DialogResult.OK Then
                ' A file in the Radio8600_Path directory is stored by file name alone, and a file
                ' anywhere else by its full path; every place in this file that picks a bank or
                ' band file uses the same rule.
                BankFile_Path = System.IO.Path.GetDirectoryName(SaveFileDialogBank.FileName)
                If BankFile_Path = Radio8600_Path Then
                    Initial(1).I_BankFile = System.IO.Path.GetFileName(SaveFileDialogBank.FileName)
                Else
                    Initial(1).I_BankFile = SaveFileDialogBank.FileName
                End If
                ' Order matters: the new name must be in Initial(1).I_BankFile before
                ' BankFileClose writes and BankFileOpen reads, because both use that field.
                BankFileClose()
                InitialFileClose()
                BankFileOpen()
                ' After the reload the display returns to function "0", BankMake is called on it,
                ' and then the list and function state are refreshed.
                lblFunction.Text = "0"
                BankMake(lblFunction.Text, 0)
                Bank_ListBox()
                FunctionAction()
                PortClose()
                TabArea.SelectedTab = BankBandEditPage
            End If
        Else
            MessageBox.Show("ポートクローズ後、おこなってください")
        End If

    End Sub

    ''' <summary>
    ''' Writes DataBank to Initial(1).I_BankFile, truncating the file first. Before each record is
    ''' written, its BankTitle is replaced by the trimmed text of its bank's button, so titles
    ''' edited on the buttons are both saved and updated in memory.
    ''' </summary>
    Private Sub BankFileClose()
        '------------------------------------------------------------------------------------------------
        '   データベースファイル作成
        '------------------------------------------------------------------------------------------------
        Dim FileNum As Integer = FreeFile()              'データファイル #1 に保存する
        Dim i As Integer = 0                        'データベースファイル #0 に保存する
        Dim BankTitleText As String = ""

        Try
            FileOpen(FileNum, Initial(1).I_BankFile, OpenMode.Output)   'データファイル #1 に保存する
            For i = 0 To Data_Size - 1
                ' For a BankNo outside the twenty codes, BankTitleText is not reset and keeps the
                ' title set for the previous record.
                Select Case DataBank(i).BankNo
                    Case "BANK-A"
                        BankTitleText = cmdBank0.Text
                    Case "BANK-B"
                        BankTitleText = cmdBank1.Text
                    Case "BANK-C"
                        BankTitleText = cmdBank2.Text
                    Case "BANK-D"
                        BankTitleText = cmdBank3.Text
                    Case "BANK-E"
                        BankTitleText = cmdBank4.Text
                    Case "BANK-F"
                        BankTitleText = cmdBank5.Text
                    Case "BANK-G"
                        BankTitleText = cmdBank6.Text
                    Case "BANK-H"
                        BankTitleText = cmdBank7.Text
                    Case "BANK-I"
                        BankTitleText = cmdBank8.Text
                    Case "BANK-J"
                        BankTitleText = cmdBank9.Text
                    Case "BANK-a"
                        BankTitleText = cmdBank10.Text
                    Case "BANK-b"
                        BankTitleText = cmdBank11.Text
                    Case "BANK-c"
                        BankTitleText = cmdBank12.Text
                    Case "BANK-d"
                        BankTitleText = cmdBank13.Text
                    Case "BANK-e"
                        BankTitleText = cmdBank14.Text
                    Case "BANK-f"
                        BankTitleText = cmdBank15.Text
                    Case "BANK-g"
                        BankTitleText = cmdBank16.Text
                    Case "BANK-h"
                        BankTitleText = cmdBank17.Text
                    Case "BANK-i"
                        BankTitleText = cmdBank18.Text
                    Case "BANK-j"
                        BankTitleText = cmdBank19.Text
                End Select
                DataBank(i).BankTitle = BankTitleText.TrimEnd()
                ' Records of bank "TEMP" and records marked Del are left out of the file; they
                ' stay in DataBank until the next BankFileOpen.
                If DataBank(i).BankNo = "TEMP" Then 'データベースファイル #0 に保存する
                Else
                    If DataBank(i).Del = True Then  'データベースファイル #0 に保存する
                    Else
                        ' WriteLine emits the fields comma-separated in the order BankFileOpen's
                        ' Input calls expect. Strings are quoted, and Booleans and dates use the
                        ' #...# form that Input reads back. M_Step gets its "k" back here, so "25"
                        ' is written as "25k".
                        WriteLine(FileNum, DataBank(i).Check, DataBank(i).Prio, DataBank(i).Frequency, DataBank(i).Auto,
                                  DataBank(i).Mode, DataBank(i).M_Step & "k", DataBank(i).Att, DataBank(i).Now_Date,
                                  DataBank(i).Now_Time, DataBank(i).Sql, DataBank(i).BankNo, DataBank(i).BankTitle,
                                  DataBank(i).MemoryNo, DataBank(i).MemoryTitle, DataBank(i).MemoryName)
                    End If
                End If
            Next
        Catch
            ' Unlike BankFileOpen, a write error sets no Failure flag; records already written
            ' stay in the file, and the Finally still closes it.
            MessageBox.Show("バンクデータが書き込めませんでした")
        Finally
            FileClose(FileNum)
        End Try
    End Sub

    ''' <summary>
    ''' Offers to save the current bank data to its present file, then goes on to BankFileMake
    ''' whatever the answer.
    ''' </summary>
    Private Sub バンクファイルの作成ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles バンクファイルの作成ToolStripMenuItem.Click
        If Port = "Close" Then               '機能選択を解除する
            SaveFileDialogBank.Title = "現在のバンクファイル保存"
            SaveFileDialogBank.FileName = Initial(1).I_BankFile
            Select Case MessageBox.Show("現在のバンクデータ（" & Initial(1).I_BankFile & "）を保存しますか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                Case DialogResult.Yes
                    ' The dialog is not shown here, so the path comes from the current file name.
                    ' A bare file name has no directory part and comes out unchanged from either
                    ' branch.
                    BankFile_Path = System.IO.Path.GetDirectoryName(SaveFileDialogBank.FileName)
                    If BankFile_Path = Radio8600_Path Then
                        Initial(1).I_BankFile = System.IO.Path.GetFileName(SaveFileDialogBank.FileName)
                    Else
                        Initial(1).I_BankFile = SaveFileDialogBank.FileName
                    End If
                    BankFileClose()
                Case DialogResult.No
                Case Else
            End Select
            BankFileMake()              'バンクファイルを作る
        Else
            MessageBox.Show("ポートクローズ後、おこなってください")
        End If
    End Sub
    ''' <summary>
    ''' Replaces all bank data with a single default record in a new file the user chooses; if the
    ''' dialog is cancelled, nothing changes.
    ''' </summary>
    Private Sub BankFileMake()
        If Port = "Close" Then               '機能選択を解除する
            SaveFileDialogBank.Title = "新規作成（バンクファイル）"
            SaveFileDialogBank.FileName = "BankTemp.csv"
            If SaveFileDialogBank.ShowDialog() = DialogResult.OK Then
                ' Resizing to 0 keeps only element 0 and discards every other record; each field
                ' of that element is then set, so nothing from the old data survives.
                Data_Size = 0
                ReDim Preserve DataBank(Data_Size)  'フリースペース確保
                DataBank(0).Check = True
                DataBank(0).Prio = True
                DataBank(0).Frequency = "126.20000"
                DataBank(0).Auto = "ON"
                DataBank(0).Mode = "AM"
                DataBank(0).M_Step = "25"
                DataBank(0).Att = "OFF"
                DataBank(0).Now_Date = Format(Now, "yyyy/MM/dd")
                DataBank(0).Now_Time = Format(Now, "HH:mm")
                DataBank(0).Sql = "0"
                DataBank(0).BankNo = "BANK-A"
                DataBank(0).BankTitle = "AIR BAND"
                DataBank(0).MemoryNo = "0"
                DataBank(0).MemoryTitle = "AIR TOWER"
                DataBank(0).MemoryName = "ﾀﾜｰ全国共通波"
                DataBank(0).Del = False
                Data_Size = Data_Size + 1
                ' Initial(1) holds the step with its unit as "25k", while the record holds "25"
                ' without it, matching how BankFileOpen strips the unit.
                Initial(1).I_Function = "BANK-A"
                Initial(1).I_Frequency = "126.20000"
                Initial(1).I_Auto = "ON"
                Initial(1).I_Mode = "AM"
                Initial(1).I_Step = "25k"
                Initial(1).I_Att = "OFF"
                Initial(1).I_DataNo = "DATA0"
                Initial(1).I_PrioSet = "OFF"
                BankFile_Path = System.IO.Path.GetDirectoryName(SaveFileDialogBank.FileName)
                If BankFile_Path = Radio8600_Path Then
                    Initial(1).I_BankFile = System.IO.Path.GetFileName(SaveFileDialogBank.FileName)
                Else
                    Initial(1).I_BankFile = SaveFileDialogBank.FileName
                End If
                lblFrequency.Text = "126.20000"
                lblMode.Text = "AM"
                lblStep.Text = "25"
                lblBankNo.Text = "BANK-A"
                lblPrioNo.Text = "0"
                lblMemoryNo.Text = "  0"
                lblMemoryTitle.Text = "AIR TOWER"
                lblMemoryName.Text = "ﾀﾜｰ全国共通波"
                lblFunction.Text = "0"
                ' BankName(0) and the bank 0 controls set here are replaced when BankFileOpen
                ' below reloads the file and rebuilds them from the record's BankTitle.
                BankName(0) = "AIR TOWER"
                Bank0Title.Text = DataBank(0).BankTitle
                cmdBank0.Text = DataBank(0).BankTitle
                ' The default record is written first, then InitialFileClose and BankFileOpen run,
                ' so the new file name and its data are both in place before BankMake and
                ' Bank_ListBox use them.
                BankFileClose()
                DataNo = 0
                InitialFileClose()
                BankFileOpen()
                BankMake(lblFunction.Text, 0)
                Bank_ListBox()
            End If
        Else
            MessageBox.Show("ポートクローズ後、おこなってください")
        End If
    End Sub

    ''' <summary>
    ''' Optionally saves the current band data, then lets the user pick another band file and loads
    ''' it with BandFileOpen. The chosen name goes into Initial(1).I_BandFile before that call.
    ''' </summary>
    Private Sub バンドファイルを開くToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles バンドファイルを開くToolStripMenuItem.Click
        If Port = "Close" Then               '機能選択を解除する
            Select Case MessageBox.Show("現在のバンドデータを保存しますか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                Case DialogResult.Yes
                    BandFileClose()
                Case DialogResult.No
                Case Else
            End Select

            OpenFileDialogBand.Title = "バンドファイルを選択してください"
            OpenFileDialogBand.FileName = Initial(1).I_BandFile
            If OpenFileDialogBand.ShowDialog() = DialogResult.OK Then
                BandFile_Path = System.IO.Path.GetDirectoryName(OpenFileDialogBand.FileName)
                ' Kept so the previous name can be put back if Failure is set after BandFileOpen.
                Dim OldBandFile As String = Initial(1).I_BandFile
                If BandFile_Path = Radio8600_Path Then
                    Initial(1).I_BandFile = System.IO.Path.GetFileName(OpenFileDialogBand.FileName)
                Else
                    Initial(1).I_BandFile = OpenFileDialogBand.FileName
                End If
                BandFileOpen()
                ' A file that cannot be read leaves the current data, so it keeps its own name.
                If Failure Then Initial(1).I_BandFile = OldBandFile
                ' These steps run whether or not the load failed, so the band selection resets to
                ' BAND0 and the band list and function state are refreshed either way.
                InitialFileClose()
                BandDataNo = 0
                lblFunction.Text = "BAND"
                lblBandNo.Text = "BAND0"
                Band_ListBox()
                FunctionAction()
                PortClose()
                TabArea.SelectedTab = BankBandEditPage
            End If
        Else
            MessageBox.Show("ポートクローズ後、おこなってください")
        End If
    End Sub
End Class
