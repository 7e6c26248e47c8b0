' Loads, saves and builds the subtitle list, a table of frequency, memory title and memory name
' held in the Subtitle array and counted by Subtitle_Size, and restores the form's controls and
' colors for the closed-port state. Every file action runs only while Port equals "Close". The
' menu handlers choose a name and store it in Initial(1).I_SubtitleFile. SubtitleFileClose then
' writes the rows not marked Del, InitialFileClose is called once the name has changed, and
' SubtitleFileOpen reads the file back so memory matches what was written. Repeated frequencies
' are marked Del and are left out of the next write, so a write followed by a read compacts the
' list.
Option Strict Off
Option Explicit On
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
#Region "グローバル変数"
    ''' <summary>
    ''' Replaces the subtitle list with one read from a chosen file. Yes first writes the current
    ''' list to its present file and then jumps into the No branch through the label, so both
    ''' answers share the file selection code. Cancelling the file dialog leaves the name, the list
    ''' and the tab unchanged, although a Yes answer has already saved the list by then.
    ''' </summary>
    Private Sub サブタイトルファイルを開くToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles サブタイトルファイルを開くToolStripMenuItem.Click
        Select Case Port
            Case "Close"
                Dim result As DialogResult
                result = MessageBox.Show("現在のサブタイトルデータを保存しますか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                'YesNo Requestに対し、Yesが選択された時
                Select Case result
                    Case System.Windows.Forms.DialogResult.Yes
                        '「はい」が選択された時の処理
                        'サブタイトルファイルを閉じる
                        SubtitleFileClose()
                        GoTo SelectSubtitleFile
                    Case System.Windows.Forms.DialogResult.No
                        '「いいえ」が選択された時の処理
SelectSubtitleFile:
                        'ファイル名を指定して、ファイル名変更ダイアログを表示する
                        OpenFileDialogSubtitle.Title = "サブタイトルファイルを選択してください"
                        ' The dialog starts at the current stored name, which may be a bare file
                        ' name or a full path.
                        OpenFileDialogSubtitle.FileName = Initial(1).I_SubtitleFile

                        ' Only OK continues. After the read, the list box is redrawn and the edit
                        ' tab is selected even when the read failed, so an unchanged list is shown
                        ' again.
                        If OpenFileDialogSubtitle.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                            '「保存」がクリックされたとき
                            'カレントディレクトリを取得する
                            SubtitleFile_Path = System.IO.Path.GetDirectoryName(OpenFileDialogSubtitle.FileName)
                            ' The previous name is kept for restoring when SubtitleFileOpen sets
                            ' Failure. The list needs no restoring, because SubtitleFileOpen
                            ' copies into Subtitle only after the whole file has been read.
                            Dim OldSubtitleFile As String = Initial(1).I_SubtitleFile
                            '同じフォルダにあればファイル名だけ、違うフォルダならフルパス名をセットする
                            If SubtitleFile_Path = Radio8600_Path Then
                                Initial(1).I_SubtitleFile = System.IO.Path.GetFileName(OpenFileDialogSubtitle.FileName)
                            Else
                                Initial(1).I_SubtitleFile = OpenFileDialogSubtitle.FileName
                            End If
                            'サブタイトルファイルを開く
                            Call SubtitleFileOpen()
                            ' A file that cannot be read leaves the current list, so it keeps its own name.
                            If Failure Then Initial(1).I_SubtitleFile = OldSubtitleFile

                            '初期化ファイルの一旦クローズ
                            Call InitialFileClose()

                            'リストボックスに書き込む
                            Call Subtitle_ListBox()

                            'サブタイトルタブへ遷移
                            TabArea.SelectedTab = PanelEditPage

                        End If
                End Select
            ' Any Port value other than "Close" only shows the warning, so the list cannot change
            ' while the port is open.
            Case Else
                MessageBox.Show("ポートクローズ後、おこなってください")
        End Select

    End Sub
    ''' <summary>
    ''' Reads the file named by Initial(1).I_SubtitleFile into Subtitle and sets Subtitle_Size. It
    ''' reports the outcome through the form-level Failure flag, which callers check afterwards.
    ''' Rows are first collected in SubtitleTemp and copied only after the read ends without error,
    ''' so a bad file leaves Subtitle and Subtitle_Size as they were.
    ''' </summary>
    Private Sub SubtitleFileOpen()
        Dim Frequency As String = ""         '読み込みデータ（周波数）
        Dim MemoryTitle As String = ""       '読み込みデータ（メモリータイトル）
        Dim MemoryName As String = ""        '読み込みデータ（メモリー名）
        Dim iLoop_B As Integer = 0
        Dim iFreeFileNumber As Integer
        Dim iTempPointer As Integer = 0

        ' FreeFile returns a number not in use, and the Finally block releases it however the Try
        ' ends.
        iFreeFileNumber = FreeFile()                           'フリーのファイル番号を取得
        iTempPointer = 0                                       'ポインタの初期化
        ' Failure is reset here so that a failure from an earlier call is not reported for this
        ' one.
        Failure = False                                        'エラーフラグの初期化

        Try
            'ファイルオープン（読込用）
            FileOpen(iFreeFileNumber, Initial(1).I_SubtitleFile, OpenMode.Input)

            'ファイルの終わりまでデータを読み込む
            Do Until EOF(iFreeFileNumber)
                '-----------------------------------------------------------------------------------------
                ' データファイルの読込（Input文を利用）
                ' ファイルの種類はINIファイル
                ' 変数iFreeの値で指定するINIファイルの一行目から読み込む
                '-----------------------------------------------------------------------------------------
                Input(iFreeFileNumber, Frequency)             '1行目を読み込み
                ' Input reads the next comma- or line-delimited field, so these three calls
                ' consume one row as WriteLine writes it in SubtitleFileClose. If the field count
                ' is not a multiple of three, the last row reads past the end, which raises an
                ' error and lands in the Catch as a failed read.
                Input(iFreeFileNumber, MemoryTitle)           '2行目を読み込み
                Input(iFreeFileNumber, MemoryName)            '3行目を読み込み

                '読み込んだデータを一時配列に格納する
                ReDim Preserve SubtitleTemp(iTempPointer)
                ' SubtitleTemp grows one element per row and is never shrunk here. After a shorter
                ' file, its tail still holds rows from an earlier read, and only the first
                ' iTempPointer elements are used below.
                SubtitleTemp(iTempPointer).Frequency = Frequency
                SubtitleTemp(iTempPointer).MemoryTitle = MemoryTitle
                SubtitleTemp(iTempPointer).MemoryName = MemoryName
                ''行ポインタをインクリメント
                iTempPointer = iTempPointer + 1
            Loop


        Catch
            'データファイルが存在しないときの処理（まっさらな情報を登録する）
            Failure = True
            ' A missing file, an open error or a read error all end here with a single message,
            ' and Subtitle is not touched.
            MessageBox.Show("サブタイトルファイルが開けませんでした")
        Finally
            ' ファイルクローズ
            FileClose(iFreeFileNumber)
        End Try

        ' An empty file counts as a success with iTempPointer 0. Subtitle_Size becomes 0 and the
        ' copy loop does not run, so Subtitle keeps its old elements but none of them are counted.
        If Failure = False Then
            '読み込んだデータを基に画面の表示を初期化する
            TexPanelFileName.Text = Initial(1).I_SubtitleFile       'タイトルバーにバンク名（SubtitleファイルのファイルName）を表示

            'サブタイトル登録数を登録
            Subtitle_Size = iTempPointer
            ' On its first pass, ReDim Preserve cuts Subtitle down to one element and then grows
            ' it by one per pass, so it ends with exactly Subtitle_Size elements. For example, a
            ' 10-row list replaced by a 3-row file ends with indices 0 to 2.
            For iLoop_B = 0 To Subtitle_Size - 1     '読み込み件数分繰り返す
                '###################################################################################################
                ReDim Preserve Subtitle(iLoop_B)                     '配列変数の要素数を動的に決定
                '###################################################################################################
                'メモリー情報を代入
                Subtitle(iLoop_B).Frequency = SubtitleTemp(iLoop_B).Frequency             '周波数に代入
                Subtitle(iLoop_B).MemoryTitle = SubtitleTemp(iLoop_B).MemoryTitle         'メモリータイトルに代入
                Subtitle(iLoop_B).MemoryName = SubtitleTemp(iLoop_B).MemoryName           'メモリー名に代入

            Next iLoop_B                                                                 'カウンタ変数の増加および判定(データファイル数）

            ' The list box is refreshed from here only on success.
            Call Subtitle_ListBox()
        End If


    End Sub
    ''' <summary>
    ''' Writes the current list under a newly chosen name and then reads it back. SubtitleFileClose
    ''' skips rows marked Del, so the read-back drops them from memory too. For example, 5 rows with
    ''' 2 marked Del are saved as 3 rows, and Subtitle_Size becomes 3.
    ''' </summary>
    Private Sub サブタイトルファイルを保存ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles サブタイトルファイルを保存ToolStripMenuItem.Click
        Select Case Port
            Case "Close"
                'ファイル名を指定して、名前を付けてタブに保存する
                SaveFileDialogSubtitle.Title = "名前をつけて保存（サブタイトルファイル）"
                SaveFileDialogSubtitle.FileName = Initial(1).I_SubtitleFile

                If SaveFileDialogSubtitle.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    '「保存」がクリックされたとき
                    'カレントディレクトリを取得する
                    SubtitleFile_Path = System.IO.Path.GetDirectoryName(SaveFileDialogSubtitle.FileName)
                    '同じフォルダにあればファイル名だけ、違うフォルダならフルパス名をセットする
                    If SubtitleFile_Path = Radio8600_Path Then
                        ' The stored name changes before any write, so both the write and the
                        ' read-back use the new file while the old file is left as it was.
                        Initial(1).I_SubtitleFile = System.IO.Path.GetFileName(SaveFileDialogSubtitle.FileName)
                    Else
                        Initial(1).I_SubtitleFile = SaveFileDialogSubtitle.FileName
                    End If

                    ' The panel shows the stored form of the name, which is a bare file name when
                    ' the folder matched.
                    TexPanelFileName.Text = Initial(1).I_SubtitleFile       'タイトルバーにバンク名（Subtitleファイル名）を表示

                    'サブタイトルファイルのクローズ
                    Call SubtitleFileClose()

                    '初期化ファイルの一旦クローズ
                    Call InitialFileClose()

                    'サブタイトルファイルを開く
                    Call SubtitleFileOpen()

                    'サブタイトルタブへ遷移
                    TabArea.SelectedTab = PanelEditPage

                End If
            ' With the port open, nothing is written and the stored name stays as it was.
            Case Else
                MessageBox.Show("ポートクローズ後、おこなってください")
        End Select

    End Sub
    ''' <summary>
    ''' Overwrites the file named by Initial(1).I_SubtitleFile with the first Subtitle_Size rows,
    ''' skipping any marked Del. Output mode creates or truncates the file, so rows not written are
    ''' gone from it. A write error only shows a message and does not set Failure, so callers cannot
    ''' tell a failed save from a good one.
    ''' </summary>
    Private Sub SubtitleFileClose()
        Dim iFreeFileNumber As Integer
        Dim iLoop As Integer = 0

        iFreeFileNumber = FreeFile()    'フリーのファイル番号を取得

        Try
            'ファイルオープン
            FileOpen(iFreeFileNumber, Initial(1).I_SubtitleFile, OpenMode.Output)

            'データを書き込む 
            For iLoop = 0 To Subtitle_Size - 1
                If Subtitle(iLoop).Del = False Then
                    ' WriteLine puts the three values on one line, separated by commas and with
                    ' strings in quotes, which is the format SubtitleFileOpen reads back with
                    ' Input.
                    WriteLine(iFreeFileNumber, Subtitle(iLoop).Frequency _
                            , Subtitle(iLoop).MemoryTitle _
                            , Subtitle(iLoop).MemoryName)
                End If
            Next iLoop

        Catch
            MessageBox.Show("サブタイトルファイルが書き込めませんでした")
        Finally
            ' Closing in Finally releases the file number even after a failed open or write.
            FileClose(iFreeFileNumber)
        End Try

    End Sub
    ''' <summary>
    ''' Optionally saves the current list, then always calls DataBaseFileMake to build a new file.
    ''' The SaveFileDialog here is given a title and a name but is never shown, so its FileName only
    ''' carries the current name into the folder check.
    ''' </summary>
    Private Sub サブタイトルファイルの作成ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles サブタイトルファイルの作成ToolStripMenuItem.Click
        Select Case Port
            Case "Close"
                'ファイル名を指定して、名前を付けてタブに保存する
                SaveFileDialogSubtitle.Title = "現在のサブタイトルファイル保存"
                SaveFileDialogSubtitle.FileName = Initial(1).I_SubtitleFile
                Dim result As DialogResult
                result = MessageBox.Show("現在のサブタイトルファイル（" & Initial(1).I_SubtitleFile & "）を保存しますか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                'YesNo Requestに対し、Yesが選択された時
                Select Case result
                    Case System.Windows.Forms.DialogResult.Yes
                        '「はい」が選択された時の処理
                        'サブタイトルファイルのクローズ
                        SubtitleFile_Path = System.IO.Path.GetDirectoryName(SaveFileDialogSubtitle.FileName)
                        If SubtitleFile_Path = Radio8600_Path Then
                            Initial(1).I_SubtitleFile = System.IO.Path.GetFileName(SaveFileDialogSubtitle.FileName)
                        Else
                            Initial(1).I_SubtitleFile = SaveFileDialogSubtitle.FileName
                        End If
                        'サブタイトルファイルを閉じる
                        SubtitleFileClose()
                    ' No skips the save, but the edit tab is still selected.
                    Case System.Windows.Forms.DialogResult.No
                        '「いいえ」が選択された時の処理
                End Select

                'サブタイトルタブへ遷移
                TabArea.SelectedTab = PanelEditPage

            Case Else
                MessageBox.Show("ポートクローズ後、おこなってください")
        End Select

        ' DataBaseFileMake checks Port on its own, so it is called outside the Select. With the
        ' port open, the warning is therefore shown by both methods.
        DataBaseFileMake()

    End Sub
    ''' <summary>
    ''' Builds a new subtitle file by appending every DataBank row to the current list, marking
    ''' repeated frequencies Del, writing the result under a chosen name and reading it back.
    ''' Existing subtitle rows come before the appended ones, so where a frequency is shared the
    ''' existing row is the one kept.
    ''' </summary>
    Private Sub DataBaseFileMake()
        Dim iLoop_B As Integer = 0
        Dim iLoop_T As Integer = 0
        Dim iLoop_S As Integer = 1
        Select Case Port
            Case "Close"
                'ファイル名を指定して、名前を付けてタブに保存する
                SaveFileDialogSubtitle.Title = "新規作成（サブタイトルファイル）"
                ' The default name is fixed rather than the current file. Cancelling leaves the
                ' list, the stored name and the file untouched.
                SaveFileDialogSubtitle.FileName = "SubtitleTemp.csv"

                If SaveFileDialogSubtitle.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    '「保存」がクリックされたとき
                    'カレントディレクトリを取得する
                    SubtitleFile_Path = System.IO.Path.GetDirectoryName(SaveFileDialogSubtitle.FileName)
                    '同じフォルダにあればファイル名だけ、違うフォルダならフルパス名をセットする
                    If SubtitleFile_Path = Radio8600_Path Then
                        Initial(1).I_SubtitleFile = System.IO.Path.GetFileName(SaveFileDialogSubtitle.FileName)
                    Else
                        Initial(1).I_SubtitleFile = SaveFileDialogSubtitle.FileName
                    End If
                    ' The panel shows the full dialog path here, while the other handlers show the
                    ' stored form of the name.
                    TexPanelFileName.Text = SaveFileDialogSubtitle.FileName

                    'まっさらな一時ファイル作成
                    For iLoop_B = 0 To Data_Size - 1
                        ' Each pass adds one slot at index Subtitle_Size, so DataBank rows follow
                        ' the existing ones in order. For example, 4 existing rows and Data_Size 3
                        ' fill indices 4 to 6 and leave Subtitle_Size at 7.
                        ReDim Preserve Subtitle(Subtitle_Size)
                        Subtitle(Subtitle_Size).Frequency = DataBank(iLoop_B).Frequency
                        Subtitle(Subtitle_Size).MemoryTitle = DataBank(iLoop_B).MemoryTitle
                        Subtitle(Subtitle_Size).MemoryName = DataBank(iLoop_B).MemoryName
                        Subtitle_Size += 1 'サブタイトル増分
                    Next iLoop_B

                    '重複データを削除する
                    For iLoop_T = 0 To Subtitle_Size - 1
                        ' The first occurrence of a frequency is kept and every later one is
                        ' marked Del. Frequencies are compared as exact numbers. Example: the
                        ' sequence A, B, A, A marks indices 2 and 3. This loop only sets Del and
                        ' never clears it.
                        For iLoop_S = iLoop_T + 1 To Subtitle_Size - 1
                            ' Example: existing f1, f2 plus DataBank f2, f3, f3 give Subtitle_Size
                            ' 5 with indices 2 and 4 marked. The write below saves three rows, and
                            ' the read-back leaves Subtitle_Size at 3.
                            If Subtitle(iLoop_T).Frequency = Subtitle(iLoop_S).Frequency Then
                                Subtitle(iLoop_S).Del = True
                            End If
                        Next iLoop_S
                    Next iLoop_T

                    'サブタイトルファイルのクローズ
                    Call SubtitleFileClose()

                    '初期化ファイルに書き込み
                    InitialComboSet()

                    '初期化ファイルの一旦クローズ
                    Call InitialFileClose()

                    'サブタイトルファイルを開く
                    Call SubtitleFileOpen()

                    'サブタイトルタブへ遷移
                    TabArea.SelectedTab = PanelEditPage
                End If
            Case Else
                MessageBox.Show("ポートクローズ後、おこなってください")
        End Select

    End Sub
    ''' <summary>
    ''' Appends to Subtitle each DataBank row whose frequency is not yet in the list, then writes
    ''' the file. It uses DataBank's Del flag as scratch space and clears it at the end. The list is
    ''' not read back, so Subtitle_Size still counts any rows already marked Del, which the write
    ''' leaves out.
    ''' </summary>
    Private Sub SubtitleFileKousin()
        Dim iLoop_B As Integer = 0
        Dim iLoop_T As Integer = 0
        Dim iLoop_S As Integer = 0

        '重複データを削除する
        For iLoop_B = 0 To Data_Size - 1
            For iLoop_T = 0 To Subtitle_Size - 1
                ' Del is reset on each inner pass and set on a match, after which Exit For stops
                ' the loop, so it ends True exactly when some subtitle has that frequency. With
                ' Subtitle_Size 0 the inner loop does not run, and each DataBank row keeps the Del
                ' value it came in with.
                DataBank(iLoop_B).Del = False
                If DataBank(iLoop_B).Frequency = Subtitle(iLoop_T).Frequency Then
                    DataBank(iLoop_B).Del = True
                    Exit For
                End If
            Next iLoop_T
        Next iLoop_B

        '未設定のデータをサブタイトルに追加
        For iLoop_S = 0 To Data_Size - 1
            ' Matching uses the list as it stood before this loop, so a new frequency repeated
            ' within DataBank is added each time. For example, DataBank f5, f5 with no f5 in
            ' Subtitle adds two rows.
            If DataBank(iLoop_S).Del = False Then
                ReDim Preserve Subtitle(Subtitle_Size)
                Subtitle(Subtitle_Size).Frequency = DataBank(iLoop_S).Frequency
                Subtitle(Subtitle_Size).MemoryTitle = DataBank(iLoop_S).MemoryTitle
                Subtitle(Subtitle_Size).MemoryName = DataBank(iLoop_S).MemoryName
                Subtitle_Size += 1 'サブタイトル増分
            End If
        Next

        'Delフラグを戻す
        For iLoop_S = 0 To Data_Size - 1
            ' Every DataBank row leaves this method with Del False, whatever the matching above
            ' set.
            DataBank(iLoop_S).Del = False
        Next

        'サブタイトルファイルのクローズ
        Call SubtitleFileClose()

    End Sub
    ''' <summary>
    ''' Puts the form into its closed-port state. It clears SrialCheck, disables the scan, dial,
    ''' priority, shift and memo groups along with the read, write and adjustment commands,
    ''' re-enables port and speed selection and the tabs, and then assigns fixed colors to each
    ''' control.
    ''' </summary>
    Private Sub PortClose()
        SrialCheck = 0  '通信時の受信フラグリセット
        Scan_GroupBox.Enabled = False
        Dial_GroupBox.Enabled = False
        Prio_GroupBox.Enabled = False
        Shift_GroupBox.Enabled = False
        Memo_GroupBox.Enabled = False

        ' TabArea, cmbPort and cmbBps are the only controls enabled here; every other Enabled
        ' assignment in this method sets False.
        TabArea.Enabled = True
        cmbPort.Enabled = True              'PORT
        cmbBps.Enabled = True                'BPS
        TrackBarLcd.Enabled = False            '画面コントラスト変更
        cmdReadBank.Enabled = False            'バンクフーム送信
        cmdWriteBank.Enabled = False          '周波数送信
        cmdReadSearch.Enabled = False           'メンテナンス情報要求
        cmdWriteSearch.Enabled = False         'オプション要求
        TxtMessage.Enabled = False
        cmbStep.Enabled = False                'ステップ設定80kHz or 8.33kHz
        cmbAdjStep.Enabled = False
        cmdCheck.Enabled = False
        OptionCheckBox.Enabled = False
        TrackBarColor1.Enabled = False
        TrackBarColor2.Enabled = False
        TrackBarColor3.Enabled = False
        TrackBarColor4.Enabled = False
        cmdRedraw.Enabled = False          'ファームウェアバージョン・GRCロックコードの表示

        'ポートCLOSE時プロパティ設定

        Me.BackColor = Color.FromArgb(60, 110, 180)
        BankBandEditPage.BackColor = Color.FromArgb(224, 227, 224)
        PanelEditPage.BackColor = Color.FromArgb(224, 227, 224)
        LogPage.BackColor = Color.FromArgb(224, 227, 224)

        TrackBarDelay.BackColor = Color.FromArgb(60, 110, 180)
        TrackBarPause.BackColor = Color.FromArgb(60, 110, 180)
        TrackBarSpeed.BackColor = Color.FromArgb(60, 110, 180)
        TrackBarLevel.BackColor = Color.FromArgb(60, 110, 180)
        TrackBarLcd.BackColor = Color.FromArgb(60, 110, 180)

        Panel0.BackColor = Color.Silver

        cmdOpen.ForeColor = Color.Black
        cmdOpen.BackColor = Color.DodgerBlue

        cmbPort.ForeColor = Color.Black
        cmbPort.BackColor = Color.White
        cmbBps.ForeColor = Color.Black
        cmbBps.BackColor = Color.White
        cmdReadBank.ForeColor = Color.Black
        cmdReadBank.BackColor = Color.FromArgb(224, 224, 224)

        cmdReadSearch.ForeColor = Color.Black
        cmdReadSearch.BackColor = Color.FromArgb(224, 224, 224)
        cmdWriteSearch.ForeColor = Color.Black
        cmdWriteSearch.BackColor = Color.FromArgb(224, 224, 224)
        cmdWriteBank.ForeColor = Color.Black
        cmdWriteBank.BackColor = Color.FromArgb(224, 224, 224)
        cmdCheck.ForeColor = Color.Black
        cmdCheck.BackColor = Color.FromArgb(224, 224, 224)
        TxtMessage.ForeColor = Color.Black
        TxtMessage.BackColor = Color.FromArgb(224, 224, 224)
        ' All twenty bank buttons, cmdBank0 to cmdBank19, get the same colors as the other command
        ' buttons here. MemoryEreaWhite sets a different scheme on these same buttons, so
        ' whichever of the two methods runs later decides what is shown.
        cmdBank0.ForeColor = Color.Black
        cmdBank0.BackColor = Color.FromArgb(224, 224, 224)
        cmdBank1.ForeColor = Color.Black
        cmdBank1.BackColor = Color.FromArgb(224, 224, 224)
        cmdBank2.ForeColor = Color.Black
        cmdBank2.BackColor = Color.FromArgb(224, 224, 224)
        cmdBank3.ForeColor = Color.Black
        cmdBank3.BackColor = Color.FromArgb(224, 224, 224)
        cmdBank4.ForeColor = Color.Black
        cmdBank4.BackColor = Color.FromArgb(224, 224, 224)
        cmdBank5.ForeColor = Color.Black
        cmdBank5.BackColor = Color.FromArgb(224, 224, 224)
        cmdBank6.ForeColor = Color.Black
        cmdBank6.BackColor = Color.FromArgb(224, 224, 224)
        cmdBank7.ForeColor = Color.Black
        cmdBank7.BackColor = Color.FromArgb(224, 224, 224)
        cmdBank8.ForeColor = Color.Black
        cmdBank8.BackColor = Color.FromArgb(224, 224, 224)
        cmdBank9.ForeColor = Color.Black
        cmdBank9.BackColor = Color.FromArgb(224, 224, 224)
        cmdBank10.ForeColor = Color.Black
        cmdBank10.BackColor = Color.FromArgb(224, 224, 224)
        cmdBank11.ForeColor = Color.Black
        cmdBank11.BackColor = Color.FromArgb(224, 224, 224)
        cmdBank12.ForeColor = Color.Black
        cmdBank12.BackColor = Color.FromArgb(224, 224, 224)
        cmdBank13.ForeColor = Color.Black
        cmdBank13.BackColor = Color.FromArgb(224, 224, 224)
        cmdBank14.ForeColor = Color.Black
        cmdBank14.BackColor = Color.FromArgb(224, 224, 224)
        cmdBank15.ForeColor = Color.Black
        cmdBank15.BackColor = Color.FromArgb(224, 224, 224)
        cmdBank16.ForeColor = Color.Black
        cmdBank16.BackColor = Color.FromArgb(224, 224, 224)
        cmdBank17.ForeColor = Color.Black
        cmdBank17.BackColor = Color.FromArgb(224, 224, 224)
        cmdBank18.ForeColor = Color.Black
        cmdBank18.BackColor = Color.FromArgb(224, 224, 224)
        cmdBank19.ForeColor = Color.Black
        cmdBank19.BackColor = Color.FromArgb(224, 224, 224)

        cmdBand.ForeColor = Color.Black
        cmdBand.BackColor = Color.FromArgb(224, 224, 224)
        cmdSoftScan.ForeColor = Color.Black
        cmdSoftScan.BackColor = Color.FromArgb(224, 224, 224)
        cmdHardScan.ForeColor = Color.Black
        cmdHardScan.BackColor = Color.FromArgb(224, 224, 224)
        lblSpeedDisp.ForeColor = Color.Black
        lblSpeedDisp.BackColor = Color.FromArgb(224, 224, 224)
        cmdAut.ForeColor = Color.Black
        cmdAut.BackColor = Color.FromArgb(224, 224, 224)
        cmdWfm.ForeColor = Color.Black
        cmdWfm.BackColor = Color.FromArgb(224, 224, 224)
        cmdNfm.ForeColor = Color.Black
        cmdNfm.BackColor = Color.FromArgb(224, 224, 224)
        cmdAm.ForeColor = Color.Black
        cmdAm.BackColor = Color.FromArgb(224, 224, 224)
        cmdUsb.ForeColor = Color.Black
        cmdUsb.BackColor = Color.FromArgb(224, 224, 224)
        cmdLsb.ForeColor = Color.Black
        cmdLsb.BackColor = Color.FromArgb(224, 224, 224)
        cmdCw.ForeColor = Color.Black
        cmdCw.BackColor = Color.FromArgb(224, 224, 224)
        cmdSfm.ForeColor = Color.Black
        cmdSfm.BackColor = Color.FromArgb(224, 224, 224)
        cmdWam.ForeColor = Color.Black
        cmdWam.BackColor = Color.FromArgb(224, 224, 224)
        cmdNam.ForeColor = Color.Black
        cmdNam.BackColor = Color.FromArgb(224, 224, 224)
        cmdAtt.ForeColor = Color.Black
        cmdAtt.BackColor = Color.FromArgb(224, 224, 224)
        cmdAdj.ForeColor = Color.Black
        cmdAdj.BackColor = Color.FromArgb(224, 224, 224)
        cmdNl.ForeColor = Color.Black
        cmdNl.BackColor = Color.FromArgb(224, 224, 224)
        cmdAfc.ForeColor = Color.Black
        cmdAfc.BackColor = Color.FromArgb(224, 224, 224)

        cmbWriteBank.ForeColor = Color.Black
        cmbWriteBank.BackColor = Color.FromArgb(224, 224, 224)
        cmdAdd.ForeColor = Color.Black
        cmdAdd.BackColor = Color.FromArgb(224, 224, 224)
        cmbStep.ForeColor = Color.Black
        cmbStep.BackColor = Color.FromArgb(224, 224, 224)
        cmbAdjStep.ForeColor = Color.Black
        cmbAdjStep.BackColor = Color.FromArgb(224, 224, 224)
        cmd0.ForeColor = Color.Black
        cmd0.BackColor = Color.FromArgb(224, 224, 224)
        cmd1.ForeColor = Color.Black
        cmd1.BackColor = Color.FromArgb(224, 224, 224)
        cmd2.ForeColor = Color.Black
        cmd2.BackColor = Color.FromArgb(224, 224, 224)
        cmd3.ForeColor = Color.Black
        cmd3.BackColor = Color.FromArgb(224, 224, 224)
        cmd4.ForeColor = Color.Black
        cmd4.BackColor = Color.FromArgb(224, 224, 224)
        cmd5.ForeColor = Color.Black
        cmd5.BackColor = Color.FromArgb(224, 224, 224)
        cmd6.ForeColor = Color.Black
        cmd6.BackColor = Color.FromArgb(224, 224, 224)
        cmd7.ForeColor = Color.Black
        cmd7.BackColor = Color.FromArgb(224, 224, 224)
        cmd8.ForeColor = Color.Black
        cmd8.BackColor = Color.FromArgb(224, 224, 224)
        cmd9.ForeColor = Color.Black
        cmd9.BackColor = Color.FromArgb(224, 224, 224)
        cmdDot.ForeColor = Color.Black
        cmdDot.BackColor = Color.FromArgb(224, 224, 224)
        cmdC.ForeColor = Color.Black
        cmdC.BackColor = Color.FromArgb(224, 224, 224)
        cmdBs.ForeColor = Color.Black
        cmdBs.BackColor = Color.FromArgb(224, 224, 224)
        cmdEnter.ForeColor = Color.Black
        cmdEnter.BackColor = Color.FromArgb(224, 224, 224)
        cmdPrioSet.ForeColor = Color.Black
        cmdPrioSet.BackColor = Color.FromArgb(224, 224, 224)
        CmbPrioInterval.ForeColor = Color.Black
        CmbPrioInterval.BackColor = Color.FromArgb(224, 224, 224)
        txtPrioBank.ForeColor = Color.Black
        txtPrioBank.BackColor = Color.FromArgb(224, 224, 224)
        txtPrioCh.ForeColor = Color.Black
        txtPrioCh.BackColor = Color.FromArgb(224, 224, 224)
        txtPrioMemoryName.ForeColor = Color.Black
        txtPrioMemoryName.BackColor = Color.FromArgb(224, 224, 224)
        cmdShift.ForeColor = Color.Black
        cmdShift.BackColor = Color.FromArgb(224, 224, 224)

        cmbShiftData.ForeColor = Color.Black
        cmbShiftData.BackColor = Color.FromArgb(224, 224, 224)
        cmdShiftUp.ForeColor = Color.Black
        cmdShiftUp.BackColor = Color.FromArgb(224, 224, 224)
        TextShiftUp.ForeColor = Color.Black
        TextShiftUp.BackColor = Color.FromArgb(224, 224, 224)
        cmdShiftDown.ForeColor = Color.Black
        cmdShiftDown.BackColor = Color.FromArgb(224, 224, 224)
        TextShiftDown.ForeColor = Color.Black
        TextShiftDown.BackColor = Color.FromArgb(224, 224, 224)
        TxtMemo.ForeColor = Color.Black
        TxtMemo.BackColor = Color.FromArgb(224, 224, 224)

    End Sub
    ''' <summary>
    ''' Sets the twenty bank buttons to black text on white and gives cmdBand its own background,
    ''' leaving every other control as it is. The result overrides the colors PortClose assigned to
    ''' these same buttons.
    ''' </summary>
    Private Sub MemoryEreaWhite()

        cmdBank0.ForeColor = Color.Black
        cmdBank0.BackColor = Color.White
        cmdBank1.ForeColor = Color.Black
        cmdBank1.BackColor = Color.White
        cmdBank2.ForeColor = Color.Black
        cmdBank2.BackColor = Color.White
        cmdBank3.ForeColor = Color.Black
        cmdBank3.BackColor = Color.White
        cmdBank4.ForeColor = Color.Black
        cmdBank4.BackColor = Color.White
        cmdBank5.ForeColor = Color.Black
        cmdBank5.BackColor = Color.White
        cmdBank6.ForeColor = Color.Black
        cmdBank6.BackColor = Color.White
        cmdBank7.ForeColor = Color.Black
        cmdBank7.BackColor = Color.White
        cmdBank8.ForeColor = Color.Black
        cmdBank8.BackColor = Color.White
        cmdBank9.ForeColor = Color.Black
        cmdBank9.BackColor = Color.White
        cmdBank10.ForeColor = Color.Black
        cmdBank10.BackColor = Color.White
        cmdBank11.ForeColor = Color.Black
        cmdBank11.BackColor = Color.White
        cmdBank12.ForeColor = Color.Black
        cmdBank12.BackColor = Color.White
        cmdBank13.ForeColor = Color.Black
        cmdBank13.BackColor = Color.White
        cmdBank14.ForeColor = Color.Black
        cmdBank14.BackColor = Color.White
        cmdBank15.ForeColor = Color.Black
        cmdBank15.BackColor = Color.White
        cmdBank16.ForeColor = Color.Black
        cmdBank16.BackColor = Color.White
        cmdBank17.ForeColor = Color.Black
        cmdBank17.BackColor = Color.White
        cmdBank18.ForeColor = Color.Black
        cmdBank18.BackColor = Color.White
        cmdBank19.ForeColor = Color.Black
        cmdBank19.BackColor = Color.White

        cmdBand.ForeColor = Color.Black
        cmdBand.BackColor = Color.FromArgb(255, 255, 224)
    End Sub

#End Region

End Class
