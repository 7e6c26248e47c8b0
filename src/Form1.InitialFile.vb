' Keeps the form's startup settings in Initial.csv beside the executable and moves them between
' that file, the Initial array and the controls. InitialFileOpen reads two records, a header row
' into Initial(0) and the settings into Initial(1). If the read fails it offers to fill in
' defaults, and it then sets up the ten bank split pairs. InitialComboSet copies part of
' Initial(1) into the combos. InitialFileClose rebuilds the header, gathers the current label,
' track bar and combo state into Initial(1) and rewrites the whole file, both when the form closes
' and after a new bank file is chosen.
Imports VB = Microsoft.VisualBasic
Imports System.IO.Ports
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Dim Subtitle() As MemoryNameData
    Dim SubtitleTemp() As MemoryNameData


    Dim PanelBox As Graphics        '表示エリア描写領域サービス
    Dim DialBox As Graphics         'メータ描写領域サービス

    Dim Color1 As Integer           '退避カラー１
    Dim Color2 As Integer           '退避カラー２
    Dim Color3 As Integer           '退避カラー３
    Dim Color4 As Integer           '退避カラー４

    ''' <summary>
    ''' Folder compared with the folder of a chosen bank file: a file inside it is stored by name
    ''' only, any other by full path.
    ''' </summary>
    Dim Radio8600_Path As String    'System file path

    ''' <summary>
    ''' Set from the folder of the file picked in the bank file dialog.
    ''' </summary>
    Dim BankFile_Path As String     'System file path

    Dim SubtitleFile_Path As String

    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        ' Application.Exit raises FormClosing on the open form, so the save prompt below still
        ' appears and can still cancel the exit.
        Application.Exit()
    End Sub
    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Port = "Close"
        ' Yes saves the bank, band, log, subtitle and settings files in that order, No closes
        ' without saving, and Cancel keeps the form open.
        Select Case MessageBox.Show("データを保存して終了しますか？", "確認", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Case Windows.Forms.DialogResult.Yes
                BankFileClose()
                BandFileClose()
                LogFileClose()
                SubtitleFileClose()
                ' Runs while the controls still exist, which matters because InitialFileClose
                ' reads its values straight from labels, combos and track bars.
                InitialFileClose()
            Case Windows.Forms.DialogResult.No
            Case Windows.Forms.DialogResult.Cancel
                e.Cancel = True    '終了処理を中止する
        End Select
    End Sub
    Private Sub Form1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' FormClosed only follows a FormClosing that was not cancelled, so the drawing surfaces
        ' are released only once the form is really closing.
        PanelBox.Dispose()      '表示エリア描写解放
        DialBox.Dispose()       'メータ描写解放
    End Sub

    ''' <summary>
    ''' Loads Initial.csv from beside the executable, where InitialFileClose writes it, into
    ''' Initial(0) and Initial(1). The first record is the header line written by
    ''' InitialFileClose and the second holds the settings. Initial must already have room for
    ''' indices 0 and 1.
    ''' </summary>
    Private Sub InitialFileOpen()
        Dim FileNo As Integer
        Dim MyCount As Integer

        ' FreeFile gives the next unused file number, and the Finally block closes it on both the
        ' success and failure paths.
        FileNo = FreeFile()

        Try
            ' A missing or locked file throws here and goes straight to the Catch, leaving Initial
            ' untouched.
            FileOpen(FileNo, My.Application.Info.DirectoryPath & "\Initial.csv", OpenMode.Input)

            MyCount = 0
            ' Runs exactly twice: MyCount 0 reads the header row and MyCount 1 the settings, after
            ' which MyCount becomes 2 and the loop ends.
            Do
                ' Input reads values by position, so these 43 reads must stay in the same order as
                ' the fields in InitialFileClose's WriteLine; adding or moving a field means
                ' changing both places.
                Input(FileNo, Initial(MyCount).I_BankFile)
                Input(FileNo, Initial(MyCount).I_BandFile)
                Input(FileNo, Initial(MyCount).I_LogFile)
                Input(FileNo, Initial(MyCount).I_SubtitleFile)
                Input(FileNo, Initial(MyCount).I_Com)
                Input(FileNo, Initial(MyCount).I_Bps)
                Input(FileNo, Initial(MyCount).I_Function)
                Input(FileNo, Initial(MyCount).I_Frequency)
                Input(FileNo, Initial(MyCount).I_Auto)
                Input(FileNo, Initial(MyCount).I_Mode)
                Input(FileNo, Initial(MyCount).I_Step)
                Input(FileNo, Initial(MyCount).I_Att)
                Input(FileNo, Initial(MyCount).I_Adj)
                Input(FileNo, Initial(MyCount).I_StepAdj)
                Input(FileNo, Initial(MyCount).I_Nl)
                Input(FileNo, Initial(MyCount).I_Afc)
                Input(FileNo, Initial(MyCount).I_Now)
                Input(FileNo, Initial(MyCount).I_DataNo)
                Input(FileNo, Initial(MyCount).I_BandNo)
                Input(FileNo, Initial(MyCount).I_Delay)
                Input(FileNo, Initial(MyCount).I_Pause)
                Input(FileNo, Initial(MyCount).I_Speed)
                Input(FileNo, Initial(MyCount).I_Level)
                Input(FileNo, Initial(MyCount).I_PrioSet)
                Input(FileNo, Initial(MyCount).I_PrioInterval)
                Input(FileNo, Initial(MyCount).I_PrioOption)
                Input(FileNo, Initial(MyCount).I_ShiftData)
                Input(FileNo, Initial(MyCount).I_WriteBank)
                Input(FileNo, Initial(MyCount).I_Briteness)
                Input(FileNo, Initial(MyCount).I_Color1)
                Input(FileNo, Initial(MyCount).I_Color2)
                Input(FileNo, Initial(MyCount).I_Color3)
                Input(FileNo, Initial(MyCount).I_Color4)
                Input(FileNo, Initial(MyCount).I_BankA_Split)
                Input(FileNo, Initial(MyCount).I_BankB_Split)
                Input(FileNo, Initial(MyCount).I_BankC_Split)
                Input(FileNo, Initial(MyCount).I_BankD_Split)
                Input(FileNo, Initial(MyCount).I_BankE_Split)
                Input(FileNo, Initial(MyCount).I_BankF_Split)
                Input(FileNo, Initial(MyCount).I_BankG_Split)
                Input(FileNo, Initial(MyCount).I_BankH_Split)
                Input(FileNo, Initial(MyCount).I_BankI_Split)
                Input(FileNo, Initial(MyCount).I_BankJ_Split)

                MyCount = MyCount + 1

            Loop Until MyCount > 1
        Catch
            ' Any read error lands here, including a file that ends before all 86 values of the
            ' two records are read.
            MessageBox.Show("初期設定ﾃﾞｰﾀが開けませんでした！")
            Select Case MessageBox.Show("新規設定ﾃﾞｰﾀを作成しますか", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                ' Yes sets all 43 fields of Initial(1), so nothing from a partly read file
                ' survives. Initial(0) is left alone because InitialFileClose rebuilds the header
                ' before writing.
                Case Windows.Forms.DialogResult.Yes
                    'System file parameters
                    Initial(1).I_BankFile = "Bank.csv"
                    Initial(1).I_BandFile = "Band.csv"
                    Initial(1).I_LogFile = "Log.txt"
                    Initial(1).I_SubtitleFile = "Subtitle.csv"

                    'Com data
                    Initial(1).I_Com = "COM1"               'シリアルポート
                    Initial(1).I_Bps = "9600"               '通信速度

                    'Mode data
                    Initial(1).I_Function = "BANK-A"
                    Initial(1).I_Frequency = "126.2000"
                    Initial(1).I_Auto = "ON"                'AUTO ON/OFF
                    Initial(1).I_Mode = "AM"                'MODE
                    ' Written in the same "number plus k" form that InitialFileClose produces by
                    ' appending "k" to lblStep.
                    Initial(1).I_Step = "50k"               'STEP
                    Initial(1).I_Att = "OFF"                'ATT ON/OFF
                    Initial(1).I_Adj = "OFF"                'ADJ ON/OFF
                    Initial(1).I_StepAdj = "7k"            'ADJ STEP
                    Initial(1).I_Nl = "OFF"                 'NL ON/OFF
                    Initial(1).I_Afc = "OFF"                'AFC ON/OFF
                    Initial(1).I_Now = VB.Format(Now, "yyyy/MM/dd/HH:mm:ss")
                    ' Gives "DATA0", the same shape InitialFileClose saves with "DATA" & DataNo.
                    Initial(1).I_DataNo = "DATA" & 0
                    Initial(1).I_BandNo = "BAND-A"

                    'ScanData
                    Initial(1).I_Delay = "3s"             'Delay sec
                    Initial(1).I_Pause = "60s"              'Pause sec
                    Initial(1).I_Speed = "8"                'ScanSpeed
                    Initial(1).I_Level = "10"               'Level
                    Initial(1).I_PrioSet = "OFF"             'Prio
                    Initial(1).I_PrioInterval = "10s"        'PrioInterval
                    ' CStr(False) yields "False", the same text a Boolean OptionCheckBox.Checked
                    ' becomes when InitialFileClose saves it.
                    Initial(1).I_PrioOption = CStr(False)    'PrioOption
                    Initial(1).I_ShiftData = "8.0M"          'ShiftData
                    Initial(1).I_WriteBank = "A"             'Scan Update Bank

                    'Colorltness
                    Initial(1).I_Briteness = "8"
                    Initial(1).I_Color1 = "217"
                    Initial(1).I_Color2 = "110"
                    Initial(1).I_Color3 = "165"
                    Initial(1).I_Color4 = "227"

                    Initial(1).I_BankA_Split = "50"
                    Initial(1).I_BankB_Split = "50"
                    Initial(1).I_BankC_Split = "50"
                    Initial(1).I_BankD_Split = "50"
                    Initial(1).I_BankE_Split = "50"
                    Initial(1).I_BankF_Split = "50"
                    Initial(1).I_BankG_Split = "50"
                    Initial(1).I_BankH_Split = "50"
                    Initial(1).I_BankI_Split = "50"
                    Initial(1).I_BankJ_Split = "50"

                Case Windows.Forms.DialogResult.No
                    ' ExitThread does not leave this method, so the split setup below still runs
                    ' with whatever Initial(1) holds.
                    Application.ExitThread()
            End Select
        Finally
            FileClose(FileNo)
        End Try

        ' Each bank's combo gets the saved share and its partner label gets the rest. For example
        ' "70" gives 100 - 70 = 30, and text that Val cannot read as a number counts as 0, so the
        ' partner shows 100.
        cmbBank0Split.Text = Initial(1).I_BankA_Split
        Bank10Split.Text = 100 - Val(Initial(1).I_BankA_Split)

        cmbBank1Split.Text = Initial(1).I_BankB_Split
        Bank11Split.Text = 100 - Val(Initial(1).I_BankB_Split)

        cmbBank2Split.Text = Initial(1).I_BankC_Split
        Bank12Split.Text = 100 - Val(Initial(1).I_BankC_Split)

        cmbBank3Split.Text = Initial(1).I_BankD_Split
        Bank13Split.Text = 100 - Val(Initial(1).I_BankD_Split)

        cmbBank4Split.Text = Initial(1).I_BankE_Split
        Bank14Split.Text = 100 - Val(Initial(1).I_BankE_Split)

        cmbBank5Split.Text = Initial(1).I_BankF_Split
        Bank15Split.Text = 100 - Val(Initial(1).I_BankF_Split)

        cmbBank6Split.Text = Initial(1).I_BankG_Split
        Bank16Split.Text = 100 - Val(Initial(1).I_BankG_Split)

        cmbBank7Split.Text = Initial(1).I_BankH_Split
        Bank17Split.Text = 100 - Val(Initial(1).I_BankH_Split)

        cmbBank8Split.Text = Initial(1).I_BankI_Split
        Bank18Split.Text = 100 - Val(Initial(1).I_BankI_Split)

        cmbBank9Split.Text = Initial(1).I_BankJ_Split
        Bank19Split.Text = 100 - Val(Initial(1).I_BankJ_Split)
    End Sub

    ''' <summary>
    ''' One handler serves the ten split combos. Bank N's combo holds its share of the bank pair,
    ''' and Bank(10+N)Split shows 100 minus it, as InitialFileOpen sets them.
    ''' </summary>
    Private Sub BankSplit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBank0Split.SelectedIndexChanged, cmbBank1Split.SelectedIndexChanged, cmbBank2Split.SelectedIndexChanged, cmbBank3Split.SelectedIndexChanged, cmbBank4Split.SelectedIndexChanged, cmbBank5Split.SelectedIndexChanged, cmbBank6Split.SelectedIndexChanged, cmbBank7Split.SelectedIndexChanged, cmbBank8Split.SelectedIndexChanged, cmbBank9Split.SelectedIndexChanged

        'バンク分割変更処理
        ' "cmbBank3Split" pairs with "Bank13Split": the digit at position 8 names the bank.
        Dim Combo As System.Windows.Forms.ComboBox = DirectCast(sender, System.Windows.Forms.ComboBox)
        ' The Controls string indexer searches only PanelEditPage's direct children, so each
        ' partner label must sit directly on that page; a name not found there returns Nothing.
        ' Choosing "40" sets the partner to 60.
        PanelEditPage.Controls("Bank1" & Mid(Combo.Name, 8, 1) & "Split").Text = 100 - Val(Combo.Text)

    End Sub

    ''' <summary>
    ''' Puts the loaded settings into the setting combos, from which InitialFileClose saves them.
    ''' </summary>
    Private Sub InitialComboSet()
        ' Only these seven settings go into combos; the split combos are filled by InitialFileOpen
        ' instead.
        cmbPort.Text = Initial(1).I_Com                         'PORT
        cmbBps.Text = Initial(1).I_Bps                           'BPS"
        cmbAdjStep.Text = Initial(1).I_StepAdj                  '調整ステップ（AdjStep）
        cmbWriteBank.Text = Initial(1).I_WriteBank                           'バンク書込
        cmbStep.Text = Initial(1).I_Step                        'ステップ（Step）

        CmbPrioInterval.Text = Initial(1).I_PrioInterval        '優先チャンネルの間隔
        cmbShiftData.Text = Initial(1).I_ShiftData              'シフトデータ
    End Sub

    ''' <summary>
    ''' The four file name fields of Initial(1) are not read from any control here, so they keep the
    ''' values loaded at startup or set by the bank file menu handler.
    ''' </summary>
    Private Sub InitialFileClose()
        Dim MyCount As Integer
        Dim FileNo As Integer

        FileNo = FreeFile()

        'Header set
        Initial(0).I_BankFile = "BankFileName"
        Initial(0).I_BandFile = "BandFileName"
        Initial(0).I_LogFile = "LogFileName"
        Initial(0).I_SubtitleFile = "SubtitleFileName"
        Initial(0).I_Com = "Com"                'シリアルポート
        Initial(0).I_Bps = "Bps"                '通信速度
        Initial(0).I_Function = "Function"      'BANK-A
        Initial(0).I_Frequency = "Frequency"    '周波数
        Initial(0).I_Auto = "Auto"              'AUTO ON/OFF
        Initial(0).I_Mode = "Mode"              'MODE
        Initial(0).I_Step = "Step"              'STEP
        Initial(0).I_Att = "Att"                'ATT ON/OFF
        Initial(0).I_Adj = "Adj"                'ADJ ON/OFF
        Initial(0).I_StepAdj = "StepAdj"        'ADJ STEP
        Initial(0).I_Nl = "Nl"                  'NL ON/OFF
        Initial(0).I_Afc = "Afc"                'AFC ON/OFF
        Initial(0).I_Now = "Now"                '保存時間
        Initial(0).I_DataNo = "DataNo"          'データファイル番号
        Initial(0).I_BandNo = "BandDataNo"      'バンドデータファイル番号
        Initial(0).I_Delay = "DelayTime(0s:Delay OFF)"           'Delay sec
        Initial(0).I_Pause = "PauseTime(60s:Pause OFF)"          'Pause sec
        Initial(0).I_Speed = "ScanSpeed"        'ScanSpeed
        Initial(0).I_Level = "Level"
        Initial(0).I_PrioSet = "PrioSet"
        Initial(0).I_PrioInterval = "PrioInterval"
        Initial(0).I_PrioOption = "PrioOption"        '1:PrioInterval sec:0
        Initial(0).I_ShiftData = "ShiftData"           'ShiftData
        Initial(0).I_WriteBank = "WriteBank"           'ScanUpdate Bank

        Initial(0).I_Briteness = "Briteness"
        Initial(0).I_Color1 = "Color1"
        Initial(0).I_Color2 = "Color2"
        Initial(0).I_Color3 = "Color3"
        Initial(0).I_Color4 = "Color4"

        Initial(0).I_BankA_Split = "BANK A_Split"
        Initial(0).I_BankB_Split = "BANK B_Split"
        Initial(0).I_BankC_Split = "BANK C_Split"
        Initial(0).I_BankD_Split = "BANK D_Split"
        Initial(0).I_BankE_Split = "BANK E_Split"
        Initial(0).I_BankF_Split = "BANK F_Split"
        Initial(0).I_BankG_Split = "BANK G_Split"
        Initial(0).I_BankH_Split = "BANK H_Split"
        Initial(0).I_BankI_Split = "BANK I_Split"
        Initial(0).I_BankJ_Split = "BANK J_Split"

        'System file parameters

        'Com data
        Initial(1).I_Com = cmbPort.Text               'シリアルポート
        Initial(1).I_Bps = cmbBps.Text                '通信速度

        'Select Function
        Select Case lblFunction.Text
            Case 0
                Initial(1).I_Function = "BANK-A"
            Case 1
                Initial(1).I_Function = "BANK-B"
            Case 2
                Initial(1).I_Function = "BANK-C"
            Case 3
                Initial(1).I_Function = "BANK-D"
            Case 4
                Initial(1).I_Function = "BANK-E"
            Case 5
                Initial(1).I_Function = "BANK-F"
            Case 6
                Initial(1).I_Function = "BANK-G"
            Case 7
                Initial(1).I_Function = "BANK-H"
            Case 8
                Initial(1).I_Function = "BANK-I"
            Case 9
                Initial(1).I_Function = "BANK-J"
            Case 10
                Initial(1).I_Function = "BANK-a"
            Case 11
                Initial(1).I_Function = "BANK-b"
            Case 12
                Initial(1).I_Function = "BANK-c"
            Case 13
                Initial(1).I_Function = "BANK-d"
            Case 14
                Initial(1).I_Function = "BANK-e"
            Case 15
                Initial(1).I_Function = "BANK-f"
            Case 16
                Initial(1).I_Function = "BANK-g"
            Case 17
                Initial(1).I_Function = "BANK-h"
            Case 18
                Initial(1).I_Function = "BANK-i"
            Case 19
                Initial(1).I_Function = "BANK-j"
            Case "BAND" : Initial(1).I_Function = "BAND"
            Case "DIAL" : Initial(1).I_Function = "DIAL"
        End Select

        Initial(1).I_Frequency = Trim(lblFrequency.Text)    '周波数

        'AUTO
        If lblMode.Text = "AUTO" Then
            Initial(1).I_Auto = "ON"
        Else
            Initial(1).I_Auto = "OFF"   'MODE
            Initial(1).I_Mode = lblMode.Text
        End If
        ' A step label of "50" is saved as "50k", the form InitialComboSet puts back into cmbStep.
        Initial(1).I_Step = Trim(lblStep.Text) & "k"               'STEP

        ' For ATT, ADJ, NL, AFC and PRIO, an empty label means off and any text at all means on.
        If lblAtt.Text = "" Then      'ATT ON/OFF
            Initial(1).I_Att = "OFF"
        Else
            Initial(1).I_Att = "ON"
        End If
        If lblAdj.Text = "" Then
            Initial(1).I_Adj = "OFF"    'ADJ ON/OFF
        Else
            Initial(1).I_Adj = "ON"
        End If
        Initial(1).I_StepAdj = cmbAdjStep.Text  'AdJSTEP

        If lblNl.Text = "" Then
            Initial(1).I_Nl = "OFF"     'NL ON/OFF
        Else
            Initial(1).I_Nl = "ON"
        End If
        If lblAfc.Text = "" Then
            Initial(1).I_Afc = "OFF"     'AFC ON/OFF
        Else
            Initial(1).I_Afc = "ON"
        End If
        If lblPrio.Text = "" Then
            Initial(1).I_PrioSet = "OFF"     'PRIO SET
        Else
            Initial(1).I_PrioSet = "ON"
        End If

        Initial(1).I_Now = lblNow.Text
        ' A DataNo of 3 is saved as "DATA3".
        Initial(1).I_DataNo = "DATA" & DataNo
        Initial(1).I_BandNo = lblBandNo.Text           'バンドｵｽﾞﾃﾞｰﾀファイル番号

        Initial(1).I_Delay = TrackBarDelay.Value & "s"       'ディレイうぇｲﾄ時間
        Initial(1).I_Pause = TrackBarPause.Value & "s"       'ポーズうぇｲﾄ時間
        ' Integer track bar values become text when stored in the string fields, so a speed of 8
        ' is saved as "8".
        Initial(1).I_Speed = TrackBarSpeed.Value         'スキャンスピード

        Initial(1).I_Level = TrackBarLevel.Value         'LEVEL

        'Prio
        Initial(1).I_PrioInterval = CmbPrioInterval.Text
        ' The Boolean becomes "True" or "False", matching the default's CStr(False).
        Initial(1).I_PrioOption = OptionCheckBox.Checked     'OptionCheckBox

        Initial(1).I_ShiftData = cmbShiftData.Text           'シフトデータ
        Initial(1).I_WriteBank = cmbWriteBank.Text           'スキャンアップデートバンク

        'Color data
        Initial(1).I_Briteness = TrackBarLcd.Value   'colorバリュー
        Initial(1).I_Color1 = TrackBarColor1.Value   'colorバリュー
        Initial(1).I_Color2 = TrackBarColor2.Value   'colorバリュー
        Initial(1).I_Color3 = TrackBarColor3.Value   'colorバリュー
        Initial(1).I_Color4 = TrackBarColor4.Value   'colorバリュー

        ' Only the combo side of each split pair is saved; the partner label is rebuilt as 100
        ' minus this value on load.
        Initial(1).I_BankA_Split = cmbBank0Split.Text  'バンクAスプリット
        Initial(1).I_BankB_Split = cmbBank1Split.Text  'バンクBスプリット
        Initial(1).I_BankC_Split = cmbBank2Split.Text  'バンクCスプリット
        Initial(1).I_BankD_Split = cmbBank3Split.Text  'バンクDスプリット
        Initial(1).I_BankE_Split = cmbBank4Split.Text  'バンクEスプリット
        Initial(1).I_BankF_Split = cmbBank5Split.Text  'バンクFスプリット
        Initial(1).I_BankG_Split = cmbBank6Split.Text  'バンクGスプリット
        Initial(1).I_BankH_Split = cmbBank7Split.Text  'バンクHスプリット
        Initial(1).I_BankI_Split = cmbBank8Split.Text  'バンクIスプリット
        Initial(1).I_BankJ_Split = cmbBank9Split.Text  'バンクJスプリット

        Try
            ' Output mode empties the file or creates it. WriteLine then writes each record as one
            ' comma-separated line with strings in quotes, which is the form Input reads back.
            FileOpen(FileNo, My.Application.Info.DirectoryPath & "\Initial.csv", OpenMode.Output)
            MyCount = 0
            ' Writes Initial(0) then Initial(1), two records in the same order InitialFileOpen
            ' reads them.
            Do
                WriteLine(FileNo, _
            Initial(MyCount).I_BankFile, Initial(MyCount).I_BandFile, Initial(MyCount).I_LogFile, _
            Initial(MyCount).I_SubtitleFile, Initial(MyCount).I_Com, Initial(MyCount).I_Bps, _
            Initial(MyCount).I_Function, Initial(MyCount).I_Frequency, Initial(MyCount).I_Auto, _
            Initial(MyCount).I_Mode, Initial(MyCount).I_Step, Initial(MyCount).I_Att, Initial(MyCount).I_Adj, _
            Initial(MyCount).I_StepAdj, Initial(MyCount).I_Nl, Initial(MyCount).I_Afc, _
            Initial(MyCount).I_Now, Initial(MyCount).I_DataNo, Initial(MyCount).I_BandNo, _
            Initial(MyCount).I_Delay, Initial(MyCount).I_Pause, Initial(MyCount).I_Speed, _
            Initial(MyCount).I_Level, Initial(MyCount).I_PrioSet, Initial(MyCount).I_PrioInterval, Initial(MyCount).I_PrioOption, _
            Initial(MyCount).I_ShiftData, Initial(MyCount).I_WriteBank, Initial(MyCount).I_Briteness, _
            Initial(MyCount).I_Color1, Initial(MyCount).I_Color2, Initial(MyCount).I_Color3, Initial(MyCount).I_Color4, _
            Initial(MyCount).I_BankA_Split, Initial(MyCount).I_BankB_Split, Initial(MyCount).I_BankC_Split, Initial(MyCount).I_BankD_Split, Initial(MyCount).I_BankE_Split, Initial(MyCount).I_BankF_Split, Initial(MyCount).I_BankG_Split, _
            Initial(MyCount).I_BankH_Split, Initial(MyCount).I_BankI_Split, Initial(MyCount).I_BankJ_Split)

                MyCount = MyCount + 1
            Loop Until MyCount > 1
        Catch
            ' The failure is only reported; Initial keeps the values gathered above.
            MessageBox.Show("終了時データが書き込めませんでした！")
        Finally
            FileClose(FileNo)
        End Try

    End Sub

    Private Sub バンクファイルを開くToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles バンクファイルを開くToolStripMenuItem.Click
        ' The empty Then branch is the allowed path: work goes on only when Port is "Close".
        If Port = "Close" Then
        Else
            MessageBox.Show("ポートクローズ後、おこなってください")
            Exit Sub
        End If

        ' Yes saves the current bank data before the file dialog opens, so that save stands even
        ' if the dialog is then cancelled.
        Select Case MessageBox.Show("現在のバンクデータを保存しますか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            Case Windows.Forms.DialogResult.Yes : BankFileClose()
            Case Windows.Forms.DialogResult.No
        End Select

        OpenFileDialogBank.Title = "バンクファイルを選択してください"
        ' The dialog starts on the stored bank file name, which may be a bare name or a full path.
        OpenFileDialogBank.FileName = Initial(1).I_BankFile
        If OpenFileDialogBank.ShowDialog() = Windows.Forms.DialogResult.OK Then

            BankFile_Path = System.IO.Path.GetDirectoryName(OpenFileDialogBank.FileName)
            Dim OldBankFile As String = Initial(1).I_BankFile
            ' If a chosen file's folder equals Radio8600_Path, only its name, such as "Bank2.csv",
            ' is stored; a file elsewhere keeps its full path.
            If BankFile_Path = Radio8600_Path Then
                Initial(1).I_BankFile = System.IO.Path.GetFileName(OpenFileDialogBank.FileName)
            Else
                Initial(1).I_BankFile = OpenFileDialogBank.FileName
            End If

            BankFileOpen()
            ' A file that cannot be read leaves the current data, so it keeps its own name.
            If Failure Then Initial(1).I_BankFile = OldBankFile
            ' Saves the new or restored bank file name at once, together with every other current
            ' setting.
            InitialFileClose()

            ' "0" is the function value that InitialFileClose maps to BANK-A, so the view is
            ' rebuilt on the first bank.
            lblFunction.Text = "0"

            BankMake(lblFunction.Text, 0)
            Bank_ListBox()
            FunctionAction()
            PortClose()
            TabArea.SelectedTab = BankBandEditPage
        Else
            ' On Cancel, I_BankFile and Initial.csv are left as they were.
            Exit Sub
        End If
    End Sub

End Class
