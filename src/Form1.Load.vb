' Runs once when the form opens: it checks the trial and registration state kept under
' HKEY_CURRENT_USER\Software\Register\Options, loads the settings, bank, band, log and subtitle
' files, and fills the controls from the first Initial record. The licence check comes first and
' may end the application before any file is read. Each file-open call is followed by a test of
' the shared Failure flag, which lets the user create the missing file or exit. Later steps read
' values that earlier steps set, such as DataNo, BandDataNo and lblPrioNo, so the order of the
' blocks matters.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Font
Imports System.Drawing.Text
Imports System.Reflection

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer = 0
        Dim productType As String = ""
        Dim today As Date = Date.Parse(Now)
        Dim kizongen_type As String = ""
        Dim fPassWd As New PaswardInput
        Dim fTrial As New TrialInput
        Dim day As Integer = 30
        Dim ver As Integer = 1100
        ' Turns today's date, as yyyyMMdd read as a number, into a stamp by multiplying by 30 and
        ' subtracting 1111. Later days always give larger stamps, so comparing stamps compares
        ' days.
        productType = CDbl(today.ToString("yyyyMMdd")) * 30 - 1111

        today = today.AddDays(day)
        ' The same formula applied 30 days ahead gives the end of a fresh trial window. This is
        ' the value written to ProductType whenever a trial is started or restarted.
        kizongen_type = CDbl(today.ToString("yyyyMMdd")) * 30 - 1111

        ' With no ProductType value this is treated as a first run: a 30-day window is stored,
        ' InstallKey and Trial are cleared, and the current version number is recorded.
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Register\Options", "ProductType", Nothing) Is Nothing Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Register\Options", "ProductType", kizongen_type)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Register\Options", "InstallKey", "")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Register\Options", "Trial", "")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Register\Options", "Version", ver)
        Else

            ' These values are read before any reset below, so installKeyr holds the key as it was
            ' when the form opened.
            Dim productTyper As Object = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Register\Options", "ProductType", Nothing)
            Dim installKeyr As Object = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Register\Options", "InstallKey", Nothing)
            Dim trialr As Object = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Register\Options", "Trial", Nothing)
            ' A missing Version value restarts the trial window and clears Trial, but InstallKey
            ' is kept.
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Register\Options", "Version", Nothing) Is Nothing Then

                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Register\Options", "ProductType", kizongen_type)
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Register\Options", "Trial", "")
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Register\Options", "Version", ver)

            Else

                ' A stored version lower than ver (1100) gets a fresh 30-day window, so each newer
                ' build restarts the trial. An equal or higher version leaves the stored values
                ' alone.
                If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Register\Options", "Version", Nothing) < ver Then
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Register\Options", "ProductType", kizongen_type)
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Register\Options", "Trial", "")
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Register\Options", "Version", ver)

                End If
            End If

            ' The date checks below run only when the stored InstallKey differs from the fixed key
            ' string. A registered copy skips straight to loading files.
            If installKeyr <> "S354600" Then
                ' The values are read again because the branches above may have just rewritten
                ' ProductType and Trial.
                Dim productTypec As Object = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Register\Options", "ProductType", Nothing)
                Dim installKeyc As Object = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Register\Options", "InstallKey", Nothing)
                Dim trialc As Object = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Register\Options", "Trial", Nothing)
                ' Locks the copy when today's stamp has passed the stored end stamp, when the
                ' stored end lies further ahead than a new 30-day window would, or when Trial was
                ' already marked "999".
                If (productType > productTypec) Or
                (productTypec > kizongen_type) Or
                trialc = "999" Then
                    ' Writing "999" keeps the copy locked on later starts, even if the date tests
                    ' would pass again.
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Register\Options", "Trial", "999")
                    fPassWd.ShowDialog()
                    If fPassWd.DialogResult = System.Windows.Forms.DialogResult.OK Then
                        fPassWd.Dispose()
                    End If

                    ' Once the password dialog closes, the registry is read again. Unless
                    ' InstallKey now equals the key, End stops the whole application here.
                    If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Register\Options", "InstallKey", Nothing) <> "S354600" Then End


                Else

                    ' Inside the trial window only the trial dialog is shown, and loading goes on
                    ' whatever it returns.
                    fTrial.ShowDialog()
                    If fTrial.DialogResult = System.Windows.Forms.DialogResult.OK Then
                        fTrial.Dispose()
                    End If
                End If


            End If
        End If

        ' インニシヤルーファイル オープン
        InitialFileOpen()

        ' Making a missing data file below saves Initial.csv from these controls, so they get the
        ' loaded settings first, as DataBaseFileMake does before it saves.
        InitialComboSet()

        ' バンクーファイル オープン
        BankFileOpen()

        Dim msgAns As System.Windows.Forms.DialogResult

        ' ファイルがない場合、エラーメッセージで終了か新規作成か確認
        If Failure = True Then
            ' Yes creates a new bank file and carries on. No ends the process at once through
            ' Environment.Exit(0), so no later loading step runs.
            msgAns = MessageBox.Show("バンクファイルを新規作成しますか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            Select Case msgAns
                Case System.Windows.Forms.DialogResult.Yes
                    BankFileMake()
                Case System.Windows.Forms.DialogResult.No
                    Environment.Exit(0)
            End Select
        End If

        ' バンドーファイル オープン
        BandFileOpen()
        ' ファイルがない場合、エラーメッセージで終了か新規作成か確認
        If Failure = True AndAlso Failure = True Then
            ' Same pattern for the band file: create it on Yes, exit the process on No.
            msgAns = MessageBox.Show("バンドファイルを新規作成しますか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            Select Case msgAns
                Case System.Windows.Forms.DialogResult.Yes
                    BandFileMake()
                Case System.Windows.Forms.DialogResult.No
                    Environment.Exit(0)
            End Select
        End If

        ' ログーファイル オープン
        LogFileOpen()


        ' ファイルがない場合、エラーメッセージで終了か新規作成か確認
        If Failure = True AndAlso Failure = True Then
            ' Same pattern for the log file.
            msgAns = MessageBox.Show("ログファイルを新規作成しますか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            Select Case msgAns
                Case System.Windows.Forms.DialogResult.Yes
                    LogFileMake()
                Case System.Windows.Forms.DialogResult.No
                    Environment.Exit(0)
            End Select
        End If

        ' サブタイトルーファイル オープン
        SubtitleFileOpen()

        ' ファイルがない場合、エラーメッセージで終了か新規作成か確認
        If Failure = True AndAlso Failure = True Then
            ' Here Yes calls DataBaseFileMake rather than a subtitle-specific maker.
            Select Case MessageBox.Show("サブタイトルファイルを新規作成しますか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                Case System.Windows.Forms.DialogResult.Yes
                    DataBaseFileMake()
                Case System.Windows.Forms.DialogResult.No
                    Environment.Exit(0)
            End Select
        End If
        '    デフォルトパス
        Radio8600_Path = System.IO.Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location)
        '   サブタイトルーファイル更新
        SubtitleFileKousin()
        '   サブタイトル名　表示
        Subtitle_ListBox()
        '   通信ポート　選択表示
        cmbPort.Text = Initial(1).I_Com
        '   通信速度　選択表示
        cmbBps.Text = Initial(1).I_Bps
        '   優先チャンネル選択表示
        If Initial(1).I_PrioOption = "True" Then
            OptionCheckBox.Checked = True
        Else
            OptionCheckBox.Checked = False
        End If

        '   周波数　表示
        lblFrequency.Text = Space(10 - Len(Format(Val(Initial(1).I_Frequency), "0.00000"))) & Format(Val(Initial(1).I_Frequency), "0.00000")
        '   トラックバースクロール　位置セット
        vsbTune.Value = (-1) * (Val(Initial(1).I_Frequency) * 100000)
        '   周波数ステップ　表示
        lblStep.Text = Space(5 - Len(Initial(1).I_Step)) & Microsoft.VisualBasic.Left(Initial(1).I_Step, Len(Initial(1).I_Step) - 1)
        '   モード　表示
        If Initial(1).I_Auto = "OFF" Then
            ' The stored mode name is shown only when automatic mode is OFF. Any other value shows
            ' "AUTO".
            lblMode.Text = Initial(1).I_Mode
        Else
            lblMode.Text = "AUTO"
        End If
        '   アッテネーター　表示
        If Initial(1).I_Att = "OFF" Then
            lblAtt.Text = ""
        Else
            lblAtt.Text = "ATT"
        End If
        '   微調ステップ　選択表示
        cmbAdjStep.Text = Initial(1).I_StepAdj
        '   微調　表示
        If Initial(1).I_Adj = "OFF" Then
            lblAdj.Text = ""
        Else
            lblAdj.Text = "ADJ"
        End If
        '   ノイズリミッター　表示
        If Initial(1).I_Nl = "OFF" Then
            lblNl.Text = ""
        Else
            lblNl.Text = "NL"
        End If
        '   AFC　表示
        If Initial(1).I_Afc = "OFF" Then
            lblAfc.Text = ""
        Else
            lblAfc.Text = "AFC"
        End If
        '   優先　表示
        If Initial(1).I_PrioSet = "OFF" Then
            lblPrio.Text = ""
        Else
            lblPrio.Text = "PRIO"
        End If
        '   シフト　表示
        lblShift.Text = ""
        '   スケルチレベル　表示
        lblSql.Text = ""
        '   ＮＯＷ モード　表示
        lblNow.Text = Initial(1).I_Now

        ' データーバンクナンバーーセット
        If CDbl(Mid(Initial(1).I_DataNo, 5)) > Data_Size - 1 Then
            Initial(1).I_DataNo = "DATA" & Data_Size - 1
        End If
        lblBankNo.Text = Initial(1).I_DataNo
        ' DataNo becomes the DataBank index used for the memory labels below and for the grid
        ' search at the end.
        DataNo = Mid(Initial(1).I_DataNo, 5)

        ' バンドナンバーセット
        Select Case Initial(1).I_BandNo
            Case "BAND-A"
                BandDataNo = 0
            Case "BAND-B"
                BandDataNo = 1
            Case "BAND-C"
                BandDataNo = 2
            Case "BAND-D"
                BandDataNo = 3
            Case "BAND-E"
                BandDataNo = 4
            Case "BAND-F"
                BandDataNo = 5
            Case "BAND-G"
                BandDataNo = 6
            Case "BAND-H"
                BandDataNo = 7
            Case "BAND-I"
                BandDataNo = 8
            Case "BAND-J"
                BandDataNo = 9
            Case "BAND-a"
                BandDataNo = 10
            Case "BAND-b"
                BandDataNo = 11
            Case "BAND-c"
                BandDataNo = 12
            Case "BAND-d"
                BandDataNo = 13
            Case "BAND-e"
                BandDataNo = 14
            Case "BAND-f"
                BandDataNo = 15
            Case "BAND-g"
                BandDataNo = 16
            Case "BAND-h"
                BandDataNo = 17
            Case "BAND-i"
                BandDataNo = 18
            Case "BAND-j"
                BandDataNo = 19
        End Select

        '   バンド　オープン
        BandOpen = "ON"
        '   メモリーナンバー 表示
        lblMemoryNo.Text = Space(4 - Len(Str(DataBank(DataNo).MemoryNo))) & Str(DataBank(DataNo).MemoryNo)
        lblMemoryName.Text = DataBank(DataNo).MemoryName
        '   メモリータイトルー  表示
        lblMemoryTitle.Text = DataBank(DataNo).MemoryTitle
        '   データーバンク  選択表示
        cmbWriteBank.Text = Initial(1).I_WriteBank
        '   書込ステップ  選択表示
        cmbStep.Text = Initial(1).I_Step
        '   優先間隔  選択表示
        CmbPrioInterval.Text = Initial(1).I_PrioInterval

        '   優先表示
        '   優先ナンバー　選択表示
        txtPrioBank.Text = Microsoft.VisualBasic.Right(DataBank(CInt(lblPrioNo.Text)).BankNo, 1)
        txtPrioCh.Text = DataBank(lblPrioNo.Text).MemoryNo
        txtPrioMemoryName.Text = DataBank(lblPrioNo.Text).MemoryName
        '   シフトーデーター　選択表示
        cmbShiftData.Text = Initial(1).I_ShiftData

        '   ディレイ　セット
        TrackBarDelay.Value = Microsoft.VisualBasic.Left(Initial(1).I_Delay, Len(Initial(1).I_Delay) - 1)
        '   ディレイーハイグライト　表示 
        If TrackBarDelay.Value = 0 Then
            ' A delay of 0 is shown as OFF.
            DelayHyouji.Text = "OFF"
        Else
            DelayHyouji.Text = Microsoft.VisualBasic.Left(Initial(1).I_Delay, Len(Initial(1).I_Delay) - 1) & "s"
        End If
        '   ポーズ　セット
        TrackBarPause.Value = Microsoft.VisualBasic.Left(Initial(1).I_Pause, Len(Initial(1).I_Pause) - 1)
        '   ポーズーハイグライト　表示 
        If TrackBarPause.Value = 60 Then
            ' For pause, the top value 60 means OFF, not zero.
            PauseHyouji.Text = "OFF"
        Else
            PauseHyouji.Text = TrackBarPause.Value & "s"
        End If
        '   レベル　セット
        TrackBarLevel.Value = Initial(1).I_Level
        '   レベルーハイグライト　表示 
        LevelHyouji.Text = Initial(1).I_Level
        '   スキャンーレベル　表示（スケルチを越えたレベルを表示する）
        ScanLevel = CInt(Initial(1).I_Level)
        '   スピード　セット
        TrackBarSpeed.Value = Initial(1).I_Speed
        '   スピードーハイグライト　表示 
        SpeedHyouji.Text = Initial(1).I_Speed

        ' Each step up in speed shortens ScanDelay by 10, from 90 at speed 1 down to 10 at speed
        ' 9, with speed 10 set to 1. A speed outside 1 to 10 leaves ScanDelay unchanged.
        Select Case TrackBarSpeed.Value

            Case 10 '	(10)0s
                ScanDelay = 1
            Case 9 '	(9)1s
                ScanDelay = 10
            Case 8 '	(8)1/2s
                ScanDelay = 20
            Case 7 '	(7)1/4s
                ScanDelay = 30
            Case 6 '	(6)1/8s
                ScanDelay = 40
            Case 5 '	(5)1/10s
                ScanDelay = 50
            Case 4 '	(4)1/12s
                ScanDelay = 60
            Case 3 '	(3)1/14s
                ScanDelay = 70
            Case 2 '	(2)1/16s
                ScanDelay = 80
            Case 1 '	(1)1/18s
                ScanDelay = 90
        End Select

        '   バックグラウンドーイルミネーション　セット
        TrackBarLcd.Value = Initial(1).I_Briteness
        '   バックグラウンドーイルミネーション　表示
        LcdHyouji.Text = Initial(1).I_Briteness
        TabArea.SelectedTab = BankBandEditPage

        ' Index order matches BandDataNo and the bank function codes: 0 to 9 are uppercase A to J,
        ' and 10 to 19 are lowercase a to j.
        AR8600No(0) = "A"
        AR8600No(1) = "B"
        AR8600No(2) = "C"
        AR8600No(3) = "D"
        AR8600No(4) = "E"
        AR8600No(5) = "F"
        AR8600No(6) = "G"
        AR8600No(7) = "H"
        AR8600No(8) = "I"
        AR8600No(9) = "J"
        AR8600No(10) = "a"
        AR8600No(11) = "b"
        AR8600No(12) = "c"
        AR8600No(13) = "d"
        AR8600No(14) = "e"
        AR8600No(15) = "f"
        AR8600No(16) = "g"
        AR8600No(17) = "h"
        AR8600No(18) = "i"
        AR8600No(19) = "j"

        ' Bank titles follow the same index order as AR8600No.
        ARWriteTitleData(0) = "BANK-A"
        ARWriteTitleData(1) = "BANK-B"
        ARWriteTitleData(2) = "BANK-C"
        ARWriteTitleData(3) = "BANK-D"
        ARWriteTitleData(4) = "BANK-E"
        ARWriteTitleData(5) = "BANK-F"
        ARWriteTitleData(6) = "BANK-G"
        ARWriteTitleData(7) = "BANK-H"
        ARWriteTitleData(8) = "BANK-I"
        ARWriteTitleData(9) = "BANK-J"
        ARWriteTitleData(10) = "BANK-a"
        ARWriteTitleData(11) = "BANK-b"
        ARWriteTitleData(12) = "BANK-c"
        ARWriteTitleData(13) = "BANK-d"
        ARWriteTitleData(14) = "BANK-e"
        ARWriteTitleData(15) = "BANK-f"
        ARWriteTitleData(16) = "BANK-g"
        ARWriteTitleData(17) = "BANK-h"
        ARWriteTitleData(18) = "BANK-i"
        ARWriteTitleData(19) = "BANK-j"


        ' The colour settings are stored as text. CInt raises an error if a value is not numeric.
        Color1 = CInt(Initial(1).I_Color1)
        Color2 = CInt(Initial(1).I_Color2)
        Color3 = CInt(Initial(1).I_Color3)
        Color4 = CInt(Initial(1).I_Color4)
        TrackBarColor1.Value = Color1
        TrackBarColor2.Value = Color2
        TrackBarColor3.Value = Color3
        TrackBarColor4.Value = Color4

        ' 初期ボタン選択
        Select Case Initial(1).I_Function
            ' A bank function sets lblFunction to the bank index and replaces the lblBankNo text
            ' set earlier from I_DataNo. BAND and DIAL only set lblFunction, and any other value
            ' leaves it as it was.
            Case "BANK-A"
                lblFunction.Text = 0
                lblBankNo.Text = "BANK-A"
                lblBankTitle.Text = BankName(0)
            Case "BANK-B"
                lblFunction.Text = 1
                lblBankNo.Text = "BANK-B"
                lblBankTitle.Text = BankName(1)
            Case "BANK-C"
                lblFunction.Text = 2
                lblBankNo.Text = "BANK-C"
                lblBankTitle.Text = BankName(2)
            Case "BANK-D"
                lblFunction.Text = 3
                lblBankNo.Text = "BANK-D"
                lblBankTitle.Text = BankName(3)
            Case "BANK-E"
                lblFunction.Text = 4
                lblBankNo.Text = "BANK-E"
                lblBankTitle.Text = BankName(4)
            Case "BANK-F"
                lblFunction.Text = 5
                lblBankNo.Text = "BANK-F"
                lblBankTitle.Text = BankName(5)
            Case "BANK-G"
                lblFunction.Text = 6
                lblBankNo.Text = "BANK-G"
                lblBankTitle.Text = BankName(6)
            Case "BANK-H"
                lblFunction.Text = 7
                lblBankNo.Text = "BANK-H"
                lblBankTitle.Text = BankName(7)
            Case "BANK-I"
                lblFunction.Text = 8
                lblBankNo.Text = "BANK-I"
                lblBankTitle.Text = BankName(8)
            Case "BANK-J"
                lblFunction.Text = 9
                lblBankNo.Text = "BANK-J"
                lblBankTitle.Text = BankName(9)
            Case "BANK-a"
                lblFunction.Text = 10
                lblBankNo.Text = "BANK-a"
                lblBankTitle.Text = BankName(10)
            Case "BANK-b"
                lblFunction.Text = 11
                lblBankNo.Text = "BANK-b"
                lblBankTitle.Text = BankName(11)
            Case "BANK-c"
                lblFunction.Text = 12
                lblBankNo.Text = "BANK-c"
                lblBankTitle.Text = BankName(12)
            Case "BANK-d"
                lblFunction.Text = 13
                lblBankNo.Text = "BANK-d"
                lblBankTitle.Text = BankName(13)
            Case "BANK-e"
                lblFunction.Text = 14
                lblBankNo.Text = "BANK-e"
                lblBankTitle.Text = BankName(14)
            Case "BANK-f"
                lblFunction.Text = 15
                lblBankNo.Text = "BANK-f"
                lblBankTitle.Text = BankName(15)
            Case "BANK-g"
                lblFunction.Text = 16
                lblBankNo.Text = "BANK-g"
                lblBankTitle.Text = BankName(16)
            Case "BANK-h"
                lblFunction.Text = 17
                lblBankNo.Text = "BANK-h"
                lblBankTitle.Text = BankName(17)
            Case "BANK-i"
                lblFunction.Text = 18
                lblBankNo.Text = "BANK-i"
                lblBankTitle.Text = BankName(18)
            Case "BANK-j"
                lblFunction.Text = 19
                lblBankNo.Text = "BANK-j"
                lblBankTitle.Text = BankName(19)
            Case "BAND"
                lblFunction.Text = "BAND"
            Case "DIAL"
                lblFunction.Text = "DIAL"
        End Select

        ' Runs after lblFunction is set, because the action taken depends on that label.
        FunctionAction()

        ' Looks in grid column 14 for the row whose value equals DataNo. It selects the first
        ' match and runs the bank header click handling. If no row matches, nothing is selected.
        For i = 0 To Bank_Size - 1
            If DataNo = DataGridViewBank.Item(14, i).Value Then
                DataGridViewBank.CurrentCell = DataGridViewBank.Item(0, i)
                DataGridViewBank.Rows(i).Selected = True
                Call BankHeaderMouseClick()
                Exit For
            End If
        Next

        ' The Graphics objects are created once here and kept in fields for later drawing on the
        ' panel and the dial group box.
        PanelBox = Panel0.CreateGraphics
        DialBox = Dial_GroupBox.CreateGraphics

        ' The port is closed as the final step of loading.
        PortClose()


    End Sub


#End Region

End Class
