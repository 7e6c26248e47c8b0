' Loads, saves and creates the band table and the text log that the form edits, keeping their file
' names in Initial(1). Band records move between DataBand and a comma-separated file through the
' VB WriteLine and Input functions, and the step field is written with a trailing "k" that is
' stripped on reading. Every handler acts only while Port equals "Close". The save and create
' paths point I_BandFile or I_LogFile at the chosen file, write the current data there, call
' InitialFileClose and then read the file back, so the screen shows what was stored. The shared
' Failure flag is set by BandFileOpen and LogFileOpen, and the log-open handler reads it to decide
' whether the new name stays.
Option Explicit On
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Directory part of the band file last chosen in a dialog. It is only compared with
    ''' Radio8600_Path to decide whether I_BandFile stores a bare name or a full path.
    ''' </summary>
    Dim BandFile_Path As String
    ''' <summary>
    ''' Staging buffer that BandFileOpen fills record by record. It persists between loads and still
    ''' holds the partial records of a failed read.
    ''' </summary>
    Dim DataBandTemp() As BandData
    ''' <summary>
    ''' Directory part of the chosen log file, compared with Radio8600_Path in the same way as
    ''' BandFile_Path.
    ''' </summary>
    Dim LogFile_Path As String

    ''' <summary>
    ''' Reads the band file named by I_BandFile into DataBand, eight fields per record, and sets
    ''' Band_Size to the record count. Any open, read or conversion error sets Failure, shows a
    ''' message and stops the load.
    ''' </summary>
    Private Sub BandFileOpen() '8600初期データ取得フリー
        Dim BandNoTemp As String = ""
        Dim BandAutoTemp As String = ""
        Dim BandModeTemp As String = ""
        Dim BandStepTemp As String = ""
        Dim BandAttTemp As String = ""
        Dim F_FrequencyTemp As String = ""
        Dim E_FrequencyTemp As String = ""
        Dim BandTitleTemp As String = ""
        Dim i As Integer = 0
        Dim band_No As Integer = 0
        ' FreeFile returns an unused VB file number. It is taken before Try so that Finally closes
        ' the same number.
        Dim BandFile As Integer = FreeFile()
        band_No = 0
        ' Cleared first so that a fault from an earlier load does not carry over. Failure is the
        ' only result that callers can check.
        Failure = False

        Try
            ' FileOpen resolves a bare name in I_BandFile against the current directory.
            FileOpen(BandFile, Initial(1).I_BandFile, OpenMode.Input)

            Do While Not EOF(BandFile)
                ' Input reads one comma-separated field per call, so these eight calls must follow
                ' the field order that BandFileClose writes. If the field count is not a multiple
                ' of eight, the last record reads past end of file and the load fails.
                Input(BandFile, BandNoTemp)
                Input(BandFile, BandAutoTemp)
                Input(BandFile, BandModeTemp)
                Input(BandFile, BandStepTemp)
                Input(BandFile, BandAttTemp)
                Input(BandFile, F_FrequencyTemp)
                Input(BandFile, E_FrequencyTemp)
                Input(BandFile, BandTitleTemp)

                ' Records go into DataBandTemp first, so a file that fails partway leaves DataBand
                ' and Band_Size untouched. Index 0 on the first record drops entries left in
                ' DataBandTemp from an earlier load.
                ReDim Preserve DataBandTemp(band_No)
                DataBandTemp(band_No).BandNo = BandNoTemp
                DataBandTemp(band_No).BandAuto = BandAutoTemp
                DataBandTemp(band_No).BandMode = BandModeTemp
                ' Drops the last character, which is the "k" that BandFileClose appends; "12.5k"
                ' becomes "12.5". An empty field gives a length of -1, which makes Left throw and
                ' fails the whole load.
                DataBandTemp(band_No).BandStep = Strings.Left(BandStepTemp, Len(BandStepTemp) - 1)
                DataBandTemp(band_No).BandAtt = BandAttTemp
                ' CDbl throws on text that is not a number, which fails the load through the same
                ' Catch.
                DataBandTemp(band_No).F_Frequency = CDbl(F_FrequencyTemp)
                DataBandTemp(band_No).E_Frequency = CDbl(E_FrequencyTemp)
                DataBandTemp(band_No).BandTitle = BandTitleTemp

                band_No += 1
            Loop

        Catch
            Failure = True
            MessageBox.Show("バンドデータが開けませんでした")
        Finally
            FileClose(BandFile)
        End Try
        ' An empty file still succeeds. Band_Size becomes 0, the copy loop does not run, and
        ' DataBand keeps its old entries.
        If Not Failure Then
            Band_Size = band_No
            With Me
                For i = 0 To Band_Size - 1
                    ' Growing the array one slot per pass also trims it. The first pass cuts
                    ' DataBand to one element, so afterwards it holds exactly Band_Size entries
                    ' even if it was longer before.
                    ReDim Preserve DataBand(i)
                    DataBand(i).BandNo = DataBandTemp(i).BandNo
                    DataBand(i).BandAuto = DataBandTemp(i).BandAuto
                    DataBand(i).BandMode = DataBandTemp(i).BandMode
                    DataBand(i).BandStep = DataBandTemp(i).BandStep
                    DataBand(i).BandAtt = DataBandTemp(i).BandAtt
                    DataBand(i).F_Frequency = DataBandTemp(i).F_Frequency
                    DataBand(i).E_Frequency = DataBandTemp(i).E_Frequency
                    DataBand(i).BandTitle = DataBandTemp(i).BandTitle
                Next
            End With
        End If
    End Sub

    ''' <summary>
    ''' Saves the band table under a name chosen in the dialog, reloads it from that file and resets
    ''' the band display to the first band.
    ''' </summary>
    Private Sub バンドファイルを保存ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles バンドファイルを保存ToolStripMenuItem1.Click
        If Port = "Close" Then

            SaveFileDialogBand.Title = "名前をつけて保存（バンドファイル）"
            SaveFileDialogBand.FileName = Initial(1).I_BandFile
            If SaveFileDialogBand.ShowDialog() = DialogResult.OK Then
                BandFile_Path = Path.GetDirectoryName(SaveFileDialogBand.FileName)
                ' A file in Radio8600_Path is stored by name only, and a file anywhere else keeps
                ' its full path. This is a plain string comparison, so the same folder spelled
                ' differently counts as elsewhere.
                If BandFile_Path = Radio8600_Path Then
                    'ファイル名のみ
                    Initial(1).I_BandFile = Path.GetFileName(SaveFileDialogBand.FileName)
                Else
                    'フルパス
                    Initial(1).I_BandFile = SaveFileDialogBand.FileName
                End If
                ' The write must come before BandFileOpen, because BandFileOpen reads from the
                ' newly set I_BandFile.
                BandFileClose()
                InitialFileClose()
                BandFileOpen()
                ' After the reload, the selection starts again at the first band and the function
                ' view is rebuilt for band mode.
                BandDataNo = 0
                lblBandNo.Text = "BAND0"
                lblFunction.Text = "BAND"
                Band_ListBox()
                FunctionAction()

                PortClose()
                TabArea.SelectedTab = BankBandEditPage
            End If

        Else
            MessageBox.Show("ポートクローズ後、おこなってください")
        End If
    End Sub

    ''' <summary>
    ''' Overwrites I_BandFile with DataBand(0) through DataBand(Band_Size - 1), one WriteLine per
    ''' band. WriteLine quotes the strings and puts commas between fields. On an error it only shows
    ''' a message and does not touch Failure.
    ''' </summary>
    Private Sub BandFileClose()
        Dim BandFile As Integer = FreeFile()
        Dim i As Integer = 0
        Try
            FileOpen(BandFile, Initial(1).I_BandFile, OpenMode.Output)
            For i = 0 To Band_Size - 1
                ' The "k" added here is the one BandFileOpen strips. The field order must match
                ' the eight Input calls there.
                WriteLine(BandFile, DataBand(i).BandNo, DataBand(i).BandAuto, DataBand(i).BandMode, DataBand(i).BandStep + "k", DataBand(i).BandAtt, DataBand(i).F_Frequency, DataBand(i).E_Frequency, DataBand(i).BandTitle)
            Next
        Catch
            MessageBox.Show("バンドデータが書き込めませんでした")
        Finally
            FileClose(BandFile)
        End Try
    End Sub

    ''' <summary>
    ''' Offers to save the current band table under its present name, then starts a new band file
    ''' through BandFileMake whichever answer is given.
    ''' </summary>
    Private Sub バンドファイルの作成ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles バンドファイルの作成ToolStripMenuItem.Click
        If Port = "Close" Then
            SaveFileDialogBand.Title = "現在のバンドファイル保存"
            SaveFileDialogBand.FileName = Initial(1).I_BandFile
            Select Case MessageBox.Show("現在のバンドデータ（" & Initial(1).I_BandFile & "）を保存しますか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                Case DialogResult.Yes
                    ' The dialog is never shown here, so its FileName still equals I_BandFile and
                    ' Yes rewrites the current data to the file it came from.
                    BandFile_Path = Path.GetDirectoryName(SaveFileDialogBand.FileName)
                    If BandFile_Path = Radio8600_Path Then
                        Initial(1).I_BandFile = Path.GetFileName(SaveFileDialogBand.FileName)
                    Else
                        'フルパス
                        Initial(1).I_BandFile = SaveFileDialogBand.FileName
                    End If
                    BandFileClose()
                Case DialogResult.No
            End Select
            ' BandFileMake checks the port again and shows its own dialog. Cancelling that dialog
            ' leaves the band table unchanged.
            BandFileMake()
        Else
            MessageBox.Show("ポートクローズ後、おこなってください")
        End If
    End Sub

    ''' <summary>
    ''' Replaces the band table with twenty built-in bands, writes them to the chosen file and
    ''' reloads them from it. Nothing changes if the dialog is cancelled.
    ''' </summary>
    Private Sub BandFileMake()
        If Port = "Close" Then
            SaveFileDialogBand.Title = "新規作成（バンドファイル）"
            ' Only a suggested name; the file actually used is whatever the dialog returns.
            SaveFileDialogBand.FileName = "BandTemp.csv"
            If SaveFileDialogBand.ShowDialog() = DialogResult.OK Then
                ' A band file of fewer bands has left DataBand that short, so it gets the twenty
                ' slots back first.
                ReDim Preserve DataBand(19)
                'BAND Data
                DataBand(0).BandNo = "BAND-A"
                ' Each band is filled in the order BandFileClose writes its fields, and BandStep
                ' is kept without the "k" suffix.
                DataBand(0).BandAuto = "ON"
                DataBand(0).BandMode = "WAM"
                DataBand(0).BandStep = "9"
                DataBand(0).BandAtt = "OFF"
                DataBand(0).F_Frequency = "0.54000"
                DataBand(0).E_Frequency = "1.60200"
                DataBand(0).BandTitle = "AM ﾎｳｿｳ"

                DataBand(1).BandNo = "BAND-B"
                DataBand(1).BandAuto = "ON"
                DataBand(1).BandMode = "WFM"
                DataBand(1).BandStep = "100"
                DataBand(1).BandAtt = "OFF"
                DataBand(1).F_Frequency = "76.00000"
                DataBand(1).E_Frequency = "107.75000"
                DataBand(1).BandTitle = "FM ﾎｳｿｳ TV1-3"

                DataBand(2).BandNo = "BAND-C"
                DataBand(2).BandAuto = "ON"
                DataBand(2).BandMode = "AM"
                DataBand(2).BandStep = "25"
                DataBand(2).BandAtt = "OFF"
                DataBand(2).F_Frequency = "118.50000"
                DataBand(2).E_Frequency = "135.90000"
                DataBand(2).BandTitle = "ｴｱﾊﾞﾝﾄﾞ VHF"

                DataBand(3).BandNo = "BAND-D"
                DataBand(3).BandAuto = "ON"
                DataBand(3).BandMode = "AM"
                DataBand(3).BandStep = "100"
                DataBand(3).BandAtt = "OFF"
                DataBand(3).F_Frequency = "225.00000"
                DataBand(3).E_Frequency = "400.00000"
                DataBand(3).BandTitle = "ｴｱﾊﾞﾝﾄﾞ UHF"

                DataBand(4).BandNo = "BAND-E"
                DataBand(4).BandAuto = "ON"
                DataBand(4).BandMode = "NFM"
                DataBand(4).BandStep = "0.05"
                DataBand(4).BandAtt = "OFF"
                DataBand(4).F_Frequency = "144.02000"
                DataBand(4).E_Frequency = "146.00000"
                DataBand(4).BandTitle = "144MHz ham"

                DataBand(5).BandNo = "BAND-F"
                DataBand(5).BandAuto = "ON"
                DataBand(5).BandMode = "NFM"
                DataBand(5).BandStep = "20"
                DataBand(5).BandAtt = "OFF"
                DataBand(5).F_Frequency = "146.02000"
                DataBand(5).E_Frequency = "150.50000"
                DataBand(5).BandTitle = "ｷﾞｮｳﾑFIRE ﾎｶ"

                DataBand(6).BandNo = "BAND-G"
                DataBand(6).BandAuto = "ON"
                DataBand(6).BandMode = "NFM"
                DataBand(6).BandStep = "20"
                DataBand(6).BandAtt = "OFF"
                DataBand(6).F_Frequency = "154.45000"
                DataBand(6).E_Frequency = "154.61000"
                DataBand(6).BandTitle = "VHF ｶﾝｲ ﾑｾﾝ"

                DataBand(7).BandNo = "BAND-H"
                DataBand(7).BandAuto = "ON"
                DataBand(7).BandMode = "NFM"
                DataBand(7).BandStep = "12.5"
                DataBand(7).BandAtt = "OFF"
                DataBand(7).F_Frequency = "468.55000"
                DataBand(7).E_Frequency = "468.85000"
                DataBand(7).BandTitle = "UHF ｶﾝｲ ﾑｾﾝ"

                DataBand(8).BandNo = "BAND-I"
                DataBand(8).BandAuto = "ON"
                DataBand(8).BandMode = "WFM"
                DataBand(8).BandStep = "100"
                DataBand(8).BandAtt = "OFF"
                DataBand(8).F_Frequency = "175.75000"
                DataBand(8).E_Frequency = "221.75000"
                DataBand(8).BandTitle = "TV 4-12ch"

                DataBand(9).BandNo = "BAND-J"
                DataBand(9).BandAuto = "ON"
                DataBand(9).BandMode = "USB"
                DataBand(9).BandStep = "0.05"
                DataBand(9).BandAtt = "OFF"
                DataBand(9).F_Frequency = "430.00000"
                DataBand(9).E_Frequency = "440.00000"
                DataBand(9).BandTitle = "430MHz ham"

                DataBand(10).BandNo = "BAND-a"
                DataBand(10).BandAuto = "ON"
                DataBand(10).BandMode = "SFM"
                DataBand(10).BandStep = "12.5"
                DataBand(10).BandAtt = "OFF"
                DataBand(10).F_Frequency = "380.21250"
                DataBand(10).E_Frequency = "381.31250"
                DataBand(10).BandTitle = "ｺｰﾄﾞﾚｽ ｵﾔｷ"

                DataBand(11).BandNo = "BAND-b"
                DataBand(11).BandAuto = "ON"
                DataBand(11).BandMode = "SFM"
                DataBand(11).BandStep = "12.5"
                DataBand(11).BandAtt = "OFF"
                DataBand(11).F_Frequency = "253.86250"
                DataBand(11).E_Frequency = "254.96250"
                DataBand(11).BandTitle = "ｺｰﾄﾞﾚｽ ｺｷ"

                DataBand(12).BandNo = "BAND-c"
                DataBand(12).BandAuto = "ON"
                DataBand(12).BandMode = "NFM"
                DataBand(12).BandStep = "12.5"
                DataBand(12).BandAtt = "OFF"
                DataBand(12).F_Frequency = "466.20000"
                DataBand(12).E_Frequency = "467.37500"
                DataBand(12).BandTitle = "ﾎﾞｳｻｲ ﾑｾﾝ"

                DataBand(13).BandNo = "BAND-d"
                DataBand(13).BandAuto = "ON"
                DataBand(13).BandMode = "NFM"
                DataBand(13).BandStep = "12.5"
                DataBand(13).BandAtt = "OFF"
                DataBand(13).F_Frequency = "412.02500"
                DataBand(13).E_Frequency = "412.32500"
                DataBand(13).BandTitle = "ｼﾝｶﾝｾﾝﾃﾞﾝﾜ1"

                DataBand(14).BandNo = "BAND-e"
                DataBand(14).BandAuto = "ON"
                DataBand(14).BandMode = "NFM"
                DataBand(14).BandStep = "12.5"
                DataBand(14).BandAtt = "OFF"
                DataBand(14).F_Frequency = "414.17500"
                DataBand(14).E_Frequency = "414.32500"
                DataBand(14).BandTitle = "ｼﾝｶﾝｾﾝﾃﾞﾝﾜ2"

                DataBand(15).BandNo = "BAND-f"
                DataBand(15).BandAuto = "ON"
                DataBand(15).BandMode = "SFM"
                DataBand(15).BandStep = "12.5"
                DataBand(15).BandAtt = "OFF"
                DataBand(15).F_Frequency = "450.01250"
                DataBand(15).E_Frequency = "451.50000"
                DataBand(15).BandTitle = "ﾀｸｼｰ ﾑｾﾝ"

                DataBand(16).BandNo = "BAND-g"
                DataBand(16).BandAuto = "ON"
                DataBand(16).BandMode = "NFM"
                DataBand(16).BandStep = "12.5"
                DataBand(16).BandAtt = "OFF"
                DataBand(16).F_Frequency = "340.85000"
                DataBand(16).E_Frequency = "399.37500"
                DataBand(16).BandTitle = "ｺｳｿｸ JR ﾎｶ"

                DataBand(17).BandNo = "BAND-h"
                DataBand(17).BandAuto = "ON"
                DataBand(17).BandMode = "WFM"
                DataBand(17).BandStep = "12.5"
                DataBand(17).BandAtt = "OFF"
                DataBand(17).F_Frequency = "797.12500"
                DataBand(17).E_Frequency = "809.75000"
                DataBand(17).BandTitle = "ﾜｲﾔﾚｽ ﾏｲｸ"

                DataBand(18).BandNo = "BAND-i"
                DataBand(18).BandAuto = "ON"
                DataBand(18).BandMode = "NFM"
                DataBand(18).BandStep = "6.25"
                DataBand(18).BandAtt = "OFF"
                DataBand(18).F_Frequency = "850.01250"
                DataBand(18).E_Frequency = "859.98750"
                DataBand(18).BandTitle = "MCA"

                DataBand(19).BandNo = "BAND-j"
                DataBand(19).BandAuto = "ON"
                DataBand(19).BandMode = "NFM"
                DataBand(19).BandStep = "12.5"
                DataBand(19).BandAtt = "OFF"
                DataBand(19).F_Frequency = "903.03750"
                DataBand(19).E_Frequency = "904.98750"
                DataBand(19).BandTitle = "ﾊﾟｰｿﾅﾙ ﾑｾﾝ"

                ' Applies the same name-only or full-path rule as the save handler.
                BandFile_Path = Path.GetDirectoryName(SaveFileDialogBand.FileName)
                If BandFile_Path = Radio8600_Path Then
                    Initial(1).I_BandFile = Path.GetFileName(SaveFileDialogBand.FileName)
                Else
                    'フルパス
                    Initial(1).I_BandFile = SaveFileDialogBand.FileName
                End If

                ' This must be set before BandFileClose, which writes exactly Band_Size entries.
                Band_Size = 20
                lblFunction.Text = "BAND"
                ' Writing and then reloading with BandFileOpen means DataBand ends up holding the
                ' values as they read back from the file.
                BandFileClose()
                lblBandNo.Text = "BAND-A"
                InitialFileClose()
                BandFileOpen()
                Band_ListBox()
            End If
        Else
            MessageBox.Show("ポートクローズ後、おこなってください")
        End If
    End Sub

    ''' <summary>
    ''' Optionally saves the current log, lets the user pick a log file and loads it into txtLog.
    ''' The new name is kept only if the load succeeds.
    ''' </summary>
    Private Sub ログファイルを開くToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ログファイルを開くToolStripMenuItem.Click

        If Port = "Close" Then
            ' Yes writes txtLog to the current I_LogFile before any file is picked, so the save
            ' happens even if the dialog below is cancelled.
            Select Case MessageBox.Show("現在のログデータを保存しますか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                Case DialogResult.Yes
                    LogFileClose()
                Case DialogResult.No
            End Select
            OpenFileDialogLog.Title = "ログファイルを選択してください"
            OpenFileDialogLog.FileName = Initial(1).I_LogFile
            If OpenFileDialogLog.ShowDialog() = DialogResult.OK Then
                LogFile_Path = Path.GetDirectoryName(OpenFileDialogLog.FileName)
                ' Kept so that a failed load can put the previous name back.
                Dim OldLogFile As String = Initial(1).I_LogFile
                If LogFile_Path = Radio8600_Path Then
                    'ファイル名のみ
                    Initial(1).I_LogFile = Path.GetFileName(OpenFileDialogLog.FileName)
                Else
                    'フルパス
                    Initial(1).I_LogFile = OpenFileDialogLog.FileName
                End If
                ' LogFileOpen reads from I_LogFile, so the new name must be in place before this
                ' call.
                LogFileOpen()
                ' A file that cannot be read leaves the current data, so it keeps its own name.
                If Failure Then Initial(1).I_LogFile = OldLogFile

                ' This runs whether or not LogFileOpen succeeded; I_LogFile holds the new name
                ' only if it did.
                InitialFileClose()
                TabArea.SelectedTab = LogPage

            End If
        Else
            MessageBox.Show("ポートクローズ後、おこなってください")
        End If

    End Sub

    ''' <summary>
    ''' Reads the first field of I_LogFile into txtLog and shows the file name. On failure it sets
    ''' Failure and leaves the screen unchanged.
    ''' </summary>
    Private Sub LogFileOpen()
        Dim LogFile As Integer
        Dim LogText As String = ""
        LogFile = FreeFile()

        Failure = False

        Try
            FileOpen(LogFile, Initial(1).I_LogFile, OpenMode.Input)
            ' Input reads a single field, which matches the one quoted string that LogFileClose
            ' writes with WriteLine. Anything after that field is ignored.
            Input(LogFile, LogText)
        Catch
            Failure = True
            MessageBox.Show("Logデータが開けませんでした")
        Finally
            FileClose(LogFile)
        End Try

        If Failure Then
        Else
            TexLogFileName.Text = Initial(1).I_LogFile
            txtLog.Text = LogText
            ' Cleared on every successful load, so a later LogFileClose adds only a line break and
            ' nothing from the previous memo.
            TxtMemo_org.Text = ""
            TabArea.SelectedTab = LogPage
        End If
    End Sub

    ''' <summary>
    ''' Saves the log under a name chosen in the dialog, records the name and reloads the log from
    ''' the new file.
    ''' </summary>
    Private Sub ログファイルを保存ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ログファイルを保存ToolStripMenuItem1.Click
        'テキストファイルにデータ書き出し
        SaveFileDialogLog.Title = "名前をつけて保存（ログファイル）"
        ' The dialog is prepared before the port check, so its title and name change even when the
        ' port is open and nothing is saved.
        SaveFileDialogLog.FileName = Initial(1).I_LogFile

        If Port = "Close" Then
            If SaveFileDialogLog.ShowDialog() = DialogResult.OK Then
                LogFile_Path = Path.GetDirectoryName(SaveFileDialogLog.FileName)
                If LogFile_Path = Radio8600_Path Then
                    'ファイル名のみ
                    Initial(1).I_LogFile = Path.GetFileName(SaveFileDialogLog.FileName)
                Else
                    'フルパス
                    Initial(1).I_LogFile = SaveFileDialogLog.FileName
                End If
                ' Writes the log to the new file, persists the name with InitialFileClose, then
                ' reads the file back with LogFileOpen.
                LogFileClose()
                InitialFileClose()
                LogFileOpen()
                TabArea.SelectedTab = LogPage

            End If
        Else
            MessageBox.Show("ポートクローズ後、おこなってください")
        End If
    End Sub

    ''' <summary>
    ''' Overwrites I_LogFile with txtLog as one quoted string. When TxtMemo has text, it appends
    ''' TxtMemo_org to txtLog after a line break and writes the file again. Errors only show a
    ''' message.
    ''' </summary>
    Private Sub LogFileClose()

        Dim LogFile As Integer
        LogFile = FreeFile()

        Try
            txtLog.Text = txtLog.Text
            ' Output mode truncates the file, so each save replaces the whole log.
            FileOpen(LogFile, Initial(1).I_LogFile, OpenMode.Output)
            WriteLine(LogFile, txtLog.Text)
        Catch
            MessageBox.Show("Logデータが書き込めませんでした")
        Finally
            FileClose(LogFile)
        End Try

        ' The condition checks TxtMemo, while the text that gets appended comes from TxtMemo_org.
        If TxtMemo.Text.Length = 0 Then
        Else
            Try
                ' The memo is added to txtLog itself, so the screen shows it too. A later save
                ' made before TxtMemo_org is cleared appends it again.
                txtLog.Text = txtLog.Text & vbCrLf & TxtMemo_org.Text
                ' Finally released the file number above, so it can be reused here. This second
                ' Output open replaces the first write.
                FileOpen(LogFile, Initial(1).I_LogFile, OpenMode.Output)
                WriteLine(LogFile, txtLog.Text)
            Catch
                MessageBox.Show("Logデータが書き込めませんでした")
            Finally
                FileClose(LogFile)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Offers to save the current log under its present name, then starts a new log through
    ''' LogFileMake whichever answer is given.
    ''' </summary>
    Private Sub ログファイルの作成ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ログファイルの作成ToolStripMenuItem.Click
        If Port = "Close" Then
            SaveFileDialogLog.Title = "現在のログファイル保存"
            SaveFileDialogLog.FileName = Initial(1).I_LogFile
            ' No dialog is shown, so the dialog's FileName still equals I_LogFile and Yes rewrites
            ' the current log to its own file.
            Select Case MessageBox.Show("現在のログデータ（" & Initial(1).I_LogFile & "）を保存しますか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                Case DialogResult.Yes
                    LogFile_Path = Path.GetDirectoryName(SaveFileDialogLog.FileName)
                    If LogFile_Path = Radio8600_Path Then
                        'ファイル名のみ
                        Initial(1).I_LogFile = Path.GetFileName(SaveFileDialogLog.FileName)
                    Else
                        'フルパス
                        Initial(1).I_LogFile = SaveFileDialogLog.FileName
                    End If
                    LogFileClose()
                Case DialogResult.No
            End Select
            LogFileMake()
        Else
            MessageBox.Show("ポートクローズ後、おこなってください")
        End If
    End Sub


    ''' <summary>
    ''' Starts an empty log in a file chosen in the dialog, writes it, records the name and reloads
    ''' it. Nothing changes if the dialog is cancelled.
    ''' </summary>
    Private Sub LogFileMake()
        If Port = "Close" Then
            SaveFileDialogLog.Title = "新規作成（ログファイル）"
            SaveFileDialogLog.FileName = "LogTemp.txt"
            If SaveFileDialogLog.ShowDialog() = DialogResult.OK Then
                LogFile_Path = Path.GetDirectoryName(SaveFileDialogLog.FileName)
                If LogFile_Path = Radio8600_Path Then
                    'ファイル名のみ
                    Initial(1).I_LogFile = Path.GetFileName(SaveFileDialogLog.FileName)
                Else
                    'フルパス
                    Initial(1).I_LogFile = SaveFileDialogLog.FileName
                End If


                ' The label shows the full dialog path here. LogFileOpen below replaces it with
                ' I_LogFile, which may be the bare name.
                TexLogFileName.Text = SaveFileDialogLog.FileName

                ' Cleared before LogFileClose so that the new file is created with an empty log
                ' instead of the previous one.
                txtLog.Text = ""
                TxtMemo_org.Text = ""

                LogFileClose()
                InitialFileClose()
                ' Reads the new file back, so txtLog, the file-name label and Failure match what
                ' was written.
                LogFileOpen()
                TabArea.SelectedTab = LogPage
            End If
        Else
            MessageBox.Show("ポートクローズ後、おこなってください")
        End If
    End Sub

End Class
