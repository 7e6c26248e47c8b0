' Keeps the twenty bank titles, the DataBank records and the bank grid in step, and starts the
' menu's copy, delete, write and bank-read actions. A title edit is pushed to the matching cmdBank
' button, to BankName and to every DataBank record of that bank. Copy and delete reach a record
' through column 14 of the selected grid row, which holds its DataBank index, and then rebuild the
' views with BankMake, Bank_ListBox and ScanMake in that order. The write action only builds
' ChWriteData and raises the ChWrite8600 flag. The read action raises AR8600ReadTitle, disables
' the panels and starts timers, and Timer8 hands over to ReadSplitAction once that flag reads
' "OFF".
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves all twenty title boxes. The sender's Name picks which button caption and
    ''' BankName slot take the new text, so BankNTitle always pairs with cmdBankN and BankName(N).
    ''' </summary>
    Private Sub BankTitle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bank0Title.TextChanged, Bank1Title.TextChanged, Bank2Title.TextChanged, Bank3Title.TextChanged, Bank4Title.TextChanged, Bank5Title.TextChanged, Bank6Title.TextChanged, Bank7Title.TextChanged, Bank8Title.TextChanged, Bank9Title.TextChanged, Bank10Title.TextChanged, Bank11Title.TextChanged, Bank12Title.TextChanged, Bank13Title.TextChanged, Bank14Title.TextChanged, Bank15Title.TextChanged, Bank16Title.TextChanged, Bank17Title.TextChanged, Bank18Title.TextChanged, Bank19Title.TextChanged

        'バンクタイトル変更処理
        Dim k As Integer = 0

        Select Case DirectCast(sender, System.Windows.Forms.TextBox).Name

            Case "Bank0Title"

                cmdBank0.Text = DirectCast(sender, System.Windows.Forms.TextBox).Text
                BankName(0) = DirectCast(sender, System.Windows.Forms.TextBox).Text

            Case "Bank1Title"

                cmdBank1.Text = DirectCast(sender, System.Windows.Forms.TextBox).Text
                BankName(1) = DirectCast(sender, System.Windows.Forms.TextBox).Text


            Case "Bank2Title"

                cmdBank2.Text = DirectCast(sender, System.Windows.Forms.TextBox).Text
                BankName(2) = DirectCast(sender, System.Windows.Forms.TextBox).Text


            Case "Bank3Title"

                cmdBank3.Text = DirectCast(sender, System.Windows.Forms.TextBox).Text
                BankName(3) = DirectCast(sender, System.Windows.Forms.TextBox).Text


            Case "Bank4Title"

                cmdBank4.Text = DirectCast(sender, System.Windows.Forms.TextBox).Text
                BankName(4) = DirectCast(sender, System.Windows.Forms.TextBox).Text


            Case "Bank5Title"

                cmdBank5.Text = DirectCast(sender, System.Windows.Forms.TextBox).Text
                BankName(5) = DirectCast(sender, System.Windows.Forms.TextBox).Text


            Case "Bank6Title"

                cmdBank6.Text = DirectCast(sender, System.Windows.Forms.TextBox).Text
                BankName(6) = DirectCast(sender, System.Windows.Forms.TextBox).Text


            Case "Bank7Title"

                cmdBank7.Text = DirectCast(sender, System.Windows.Forms.TextBox).Text
                BankName(7) = DirectCast(sender, System.Windows.Forms.TextBox).Text


            Case "Bank8Title"

                cmdBank8.Text = DirectCast(sender, System.Windows.Forms.TextBox).Text
                BankName(8) = DirectCast(sender, System.Windows.Forms.TextBox).Text


            Case "Bank9Title"

                cmdBank9.Text = DirectCast(sender, System.Windows.Forms.TextBox).Text
                BankName(9) = DirectCast(sender, System.Windows.Forms.TextBox).Text


            Case "Bank10Title"

                cmdBank10.Text = DirectCast(sender, System.Windows.Forms.TextBox).Text
                BankName(10) = DirectCast(sender, System.Windows.Forms.TextBox).Text


            Case "Bank11Title"

                cmdBank11.Text = DirectCast(sender, System.Windows.Forms.TextBox).Text
                BankName(11) = DirectCast(sender, System.Windows.Forms.TextBox).Text


            Case "Bank12Title"

                cmdBank12.Text = DirectCast(sender, System.Windows.Forms.TextBox).Text
                BankName(12) = DirectCast(sender, System.Windows.Forms.TextBox).Text


            Case "Bank13Title"

                cmdBank13.Text = DirectCast(sender, System.Windows.Forms.TextBox).Text
                BankName(13) = DirectCast(sender, System.Windows.Forms.TextBox).Text


            Case "Bank14Title"

                cmdBank14.Text = DirectCast(sender, System.Windows.Forms.TextBox).Text
                BankName(14) = DirectCast(sender, System.Windows.Forms.TextBox).Text


            Case "Bank15Title"

                cmdBank15.Text = DirectCast(sender, System.Windows.Forms.TextBox).Text
                BankName(15) = DirectCast(sender, System.Windows.Forms.TextBox).Text


            Case "Bank16Title"

                cmdBank16.Text = DirectCast(sender, System.Windows.Forms.TextBox).Text
                BankName(16) = DirectCast(sender, System.Windows.Forms.TextBox).Text


            Case "Bank17Title"

                cmdBank17.Text = DirectCast(sender, System.Windows.Forms.TextBox).Text
                BankName(17) = DirectCast(sender, System.Windows.Forms.TextBox).Text


            Case "Bank18Title"

                cmdBank18.Text = DirectCast(sender, System.Windows.Forms.TextBox).Text
                BankName(18) = DirectCast(sender, System.Windows.Forms.TextBox).Text


            Case "Bank19Title"

                cmdBank19.Text = DirectCast(sender, System.Windows.Forms.TextBox).Text
                BankName(19) = DirectCast(sender, System.Windows.Forms.TextBox).Text

        End Select

        ' The loop copies every title box into the records, not only the sender, so each record
        ' ends up with its bank's current title. Upper-case BANK-A to BANK-J use boxes 0 to 9 and
        ' lower-case BANK-a to BANK-j use boxes 10 to 19; for example, a record with BankNo
        ' "BANK-c" takes Bank12Title.Text. A BankNo that matches none of these keeps its old
        ' title, and with Data_Size 0 the loop does not run.
        For k = 0 To Data_Size - 1

            If DataBank(k).BankNo = "BANK-A" Then DataBank(k).BankTitle = Bank0Title.Text
            If DataBank(k).BankNo = "BANK-B" Then DataBank(k).BankTitle = Bank1Title.Text
            If DataBank(k).BankNo = "BANK-C" Then DataBank(k).BankTitle = Bank2Title.Text
            If DataBank(k).BankNo = "BANK-D" Then DataBank(k).BankTitle = Bank3Title.Text
            If DataBank(k).BankNo = "BANK-E" Then DataBank(k).BankTitle = Bank4Title.Text
            If DataBank(k).BankNo = "BANK-F" Then DataBank(k).BankTitle = Bank5Title.Text
            If DataBank(k).BankNo = "BANK-G" Then DataBank(k).BankTitle = Bank6Title.Text
            If DataBank(k).BankNo = "BANK-H" Then DataBank(k).BankTitle = Bank7Title.Text
            If DataBank(k).BankNo = "BANK-I" Then DataBank(k).BankTitle = Bank8Title.Text
            If DataBank(k).BankNo = "BANK-J" Then DataBank(k).BankTitle = Bank9Title.Text

            If DataBank(k).BankNo = "BANK-a" Then DataBank(k).BankTitle = Bank10Title.Text
            If DataBank(k).BankNo = "BANK-b" Then DataBank(k).BankTitle = Bank11Title.Text
            If DataBank(k).BankNo = "BANK-c" Then DataBank(k).BankTitle = Bank12Title.Text
            If DataBank(k).BankNo = "BANK-d" Then DataBank(k).BankTitle = Bank13Title.Text
            If DataBank(k).BankNo = "BANK-e" Then DataBank(k).BankTitle = Bank14Title.Text
            If DataBank(k).BankNo = "BANK-f" Then DataBank(k).BankTitle = Bank15Title.Text
            If DataBank(k).BankNo = "BANK-g" Then DataBank(k).BankTitle = Bank16Title.Text
            If DataBank(k).BankNo = "BANK-h" Then DataBank(k).BankTitle = Bank17Title.Text
            If DataBank(k).BankNo = "BANK-i" Then DataBank(k).BankTitle = Bank18Title.Text
            If DataBank(k).BankNo = "BANK-j" Then DataBank(k).BankTitle = Bank19Title.Text

        Next k


    End Sub

    ''' <summary>
    ''' Appends a copy of the selected row's record as a new DataBank entry, in the bank chosen in
    ''' ChCopyForm. CurrentCellAddress.Y is only a grid position; the source record is found through
    ''' the index stored in column 14 of that row.
    ''' </summary>
    Private Sub BankCopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BankCopyToolStripMenuItem.Click
        'メニューコピー処理

        Dim ChCopyFrm As New ChCopyForm
        Dim Copy_No As Integer = 0

        Copy_No = DataGridViewBank.CurrentCellAddress.Y ' 現在のカーソル位置を返す
        ChCopyFrm.ShowDialog()
        If ChCopyFrm.DialogResult = DialogResult.OK Then
            'OKボタンの処理
            ReDim Preserve DataBank(Data_Size)
            ' ReDim Preserve with upper bound Data_Size adds one slot at index Data_Size and keeps
            ' the existing entries. For example, with Data_Size 5 the array becomes indexes 0 to 5
            ' and the copy lands in slot 5.
            DataBank(Data_Size).Check = DataBank(DataGridViewBank.Item(14, Copy_No).Value).Check
            ' The copy is always created without Prio, so copying adds no further priority record.
            DataBank(Data_Size).Prio = False
            DataBank(Data_Size).Del = DataBank(DataGridViewBank.Item(14, Copy_No).Value).Del
            DataBank(Data_Size).Frequency = DataBank(DataGridViewBank.Item(14, Copy_No).Value).Frequency
            DataBank(Data_Size).Auto = DataBank(DataGridViewBank.Item(14, Copy_No).Value).Auto
            DataBank(Data_Size).Mode = DataBank(DataGridViewBank.Item(14, Copy_No).Value).Mode
            DataBank(Data_Size).M_Step = DataBank(DataGridViewBank.Item(14, Copy_No).Value).M_Step
            DataBank(Data_Size).Att = DataBank(DataGridViewBank.Item(14, Copy_No).Value).Att
            DataBank(Data_Size).Now_Date = DataBank(DataGridViewBank.Item(14, Copy_No).Value).Now_Date
            DataBank(Data_Size).Now_Time = DataBank(DataGridViewBank.Item(14, Copy_No).Value).Now_Time
            DataBank(Data_Size).Sql = DataBank(DataGridViewBank.Item(14, Copy_No).Value).Sql

            ' BankNo comes from the dialog's combo selection, so the copy can go to a different
            ' bank than its source. Its BankTitle is then taken from that bank's button caption,
            ' which BankTitle_TextChanged keeps equal to the title box. A selection that matches
            ' no case assigns no BankTitle.
            DataBank(Data_Size).BankNo = ChCopyFrm.cmbCopyDataBank.SelectedItem

            Select Case DataBank(Data_Size).BankNo

                Case "BANK-A"
                    DataBank(Data_Size).BankTitle = cmdBank0.Text
                Case "BANK-B"
                    DataBank(Data_Size).BankTitle = cmdBank1.Text
                Case "BANK-C"
                    DataBank(Data_Size).BankTitle = cmdBank2.Text
                Case "BANK-D"
                    DataBank(Data_Size).BankTitle = cmdBank3.Text
                Case "BANK-E"
                    DataBank(Data_Size).BankTitle = cmdBank4.Text
                Case "BANK-F"
                    DataBank(Data_Size).BankTitle = cmdBank5.Text
                Case "BANK-G"
                    DataBank(Data_Size).BankTitle = cmdBank6.Text
                Case "BANK-H"
                    DataBank(Data_Size).BankTitle = cmdBank7.Text
                Case "BANK-I"
                    DataBank(Data_Size).BankTitle = cmdBank8.Text
                Case "BANK-J"
                    DataBank(Data_Size).BankTitle = cmdBank9.Text

                Case "BANK-a"
                    DataBank(Data_Size).BankTitle = cmdBank10.Text
                Case "BANK-b"
                    DataBank(Data_Size).BankTitle = cmdBank11.Text
                Case "BANK-c"
                    DataBank(Data_Size).BankTitle = cmdBank12.Text
                Case "BANK-d"
                    DataBank(Data_Size).BankTitle = cmdBank13.Text
                Case "BANK-e"
                    DataBank(Data_Size).BankTitle = cmdBank14.Text
                Case "BANK-f"
                    DataBank(Data_Size).BankTitle = cmdBank15.Text
                Case "BANK-g"
                    DataBank(Data_Size).BankTitle = cmdBank16.Text
                Case "BANK-h"
                    DataBank(Data_Size).BankTitle = cmdBank17.Text
                Case "BANK-i"
                    DataBank(Data_Size).BankTitle = cmdBank18.Text
                Case "BANK-j"
                    DataBank(Data_Size).BankTitle = cmdBank19.Text

            End Select

            DataBank(Data_Size).MemoryNo = DataBank(DataGridViewBank.Item(14, Copy_No).Value).MemoryNo
            DataBank(Data_Size).MemoryTitle = DataBank(DataGridViewBank.Item(14, Copy_No).Value).MemoryTitle
            DataBank(Data_Size).MemoryName = DataBank(DataGridViewBank.Item(14, Copy_No).Value).MemoryName

            ' Data_Size goes up only after every field is filled, because it counts the used slots
            ' and the loops in this class run from 0 to Data_Size - 1.
            Data_Size += 1

            ' As after a delete, the bank view, list and scan data are rebuilt.
            BankMake(lblFunction.Text, 0)
            Bank_ListBox()
            ScanMake()
            ' The dialog is disposed in both the OK and Cancel branches; on OK this happens after
            ' the rebuild.
            ChCopyFrm.Dispose()
        ElseIf ChCopyFrm.DialogResult = DialogResult.Cancel Then
            'キャンセルボタンの処理

            ChCopyFrm.Dispose()

        End If

    End Sub

    ''' <summary>
    ''' Deletes by setting Del on the record rather than removing it, so Data_Size and every
    ''' DataBank index, including those held in grid column 14, stay unchanged.
    ''' </summary>
    Private Sub BankDeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BankDeleteToolStripMenuItem.Click
        'メニュー削除処理

        Dim ChDeleteFrm As New ChDeleteForm
        Dim Sub_Data_No As Integer = 0
        Dim J As Integer = 0
        Dim Data_Count As Integer = 0

        ' Only records with Del False are counted. If exactly one remains, the delete is refused
        ' before the dialog opens, so this handler never removes the last live record. For
        ' example, three records with one already deleted give Data_Count 2, and the delete goes
        ' ahead.
        For J = 0 To Data_Size - 1
            'データ件数のカウント処理
            If DataBank(J).Del = False Then Data_Count += 1
        Next J

        If Data_Count = 1 Then
            MessageBox.Show("最低一つのバンクデータが必要であるため、削除できません。")
            Exit Sub
        End If

        Sub_Data_No = DataGridViewBank.CurrentCellAddress.Y
        ChDeleteFrm.ShowDialog()
        If ChDeleteFrm.DialogResult = DialogResult.OK Then
            'OKボタンの処理

            DataBank(DataGridViewBank.Item(14, Sub_Data_No).Value).Del = True

            ' DataNo holds a DataBank index, not a grid row, which is why it is compared with the
            ' column 14 value.
            If Val(DataGridViewBank.Item(14, Sub_Data_No).Value) = DataNo Then
                '上段の受信データでの削除処理
                ' The shown entry moves to the row above, or from the top row to the one below.
                If Sub_Data_No = 0 Then
                    DataNo = Val(DataGridViewBank.Item(14, 1).Value)
                Else
                    DataNo = DataGridViewBank.Item(14, Sub_Data_No - 1).Value
                End If
            End If

            ' If the deleted record held Prio, the flag passes to the first record in array order
            ' whose Del is False. The deleted record already has Del True at this point, so it is
            ' skipped. For example, deleting record 0 while it holds Prio moves Prio to record 1
            ' if that record is live. The deleted record keeps its own Prio value.
            If DataBank(DataGridViewBank.Item(14, Sub_Data_No).Value).Prio = True Then
                For J = 0 To Data_Size - 1
                    If DataBank(J).Del = False Then
                        DataBank(J).Prio = True
                        Exit For
                    End If
                Next J
            End If

            ' The views are rebuilt only after Del, DataNo and Prio are all updated, so the grid,
            ' the list and the scan data show the new state. BankMake gets lblFunction.Text and 0,
            ' the same as in the copy path.
            BankMake(lblFunction.Text, 0)

            Bank_ListBox()

            ScanMake()
            ChDeleteFrm.Dispose()

        ElseIf ChDeleteFrm.DialogResult = DialogResult.Cancel Then
            'キャンセルボタンの処理

            ChDeleteFrm.Dispose()

        End If

    End Sub

    ''' <summary>
    ''' Builds ChWriteData for the selected row and, on OK, sets ChWrite8600 to "ON"; the write
    ''' itself is not done here. Unlike copy and delete, the record is read from ListBank using the
    ''' grid row index directly, not from DataBank through column 14.
    ''' </summary>
    Private Sub WriteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WriteToolStripMenuItem.Click
        'メニュー書き込み処理

        Dim ChWriteFrm As New ChWriteForm
        Dim WSub_Data_No As Integer = 0
        Dim DataMode As String

        WSub_Data_No = DataGridViewBank.CurrentCellAddress.Y
        ChWriteFrm.ShowDialog()

        ' Mode names map to 0 to 8 in the order WFM, NFM, AM, USB, LSB, CW, SFM, WAM, NAM.
        ' DataMode is a String, so the number is stored as its text. An unknown mode leaves
        ' DataMode empty, and the MD field then carries no digit.
        DataMode = ""
        Select Case ListBank(WSub_Data_No).Mode

            Case "WFM"
                DataMode = 0
            Case "NFM"
                DataMode = 1
            Case "AM"
                DataMode = 2
            Case "USB"
                DataMode = 3
            Case "LSB"
                DataMode = 4
            Case "CW"
                DataMode = 5
            Case "SFM"
                DataMode = 6
            Case "WAM"
                DataMode = 7
            Case "NAM"
                DataMode = 8

        End Select

        'AR8600用書き込みテキスト作成
        ChWriteData = Microsoft.VisualBasic.Right(ListBank(WSub_Data_No).BankNo, 1) & Format(ListBank(WSub_Data_No).MemoryNo, "00") &
            Space(1) & "RF" & ListBank(WSub_Data_No).Frequency &
            Space(1) & "MD" & DataMode &
            Space(1) & "ST" & ListBank(WSub_Data_No).M_Step &
            Space(1) & "TM" & ListBank(WSub_Data_No).MemoryTitle

        ' ChWriteData has already been rebuilt above, whichever button was pressed; only OK raises
        ' ChWrite8600. For example, BankNo "BANK-b", a numeric MemoryNo of 7 and mode AM give text
        ' that starts "b07 RF" plus the frequency, then " MD2", then " ST" with the step and " TM"
        ' with the memory title.
        If ChWriteFrm.DialogResult = DialogResult.OK Then
            'OKボタンの処理

            'AR8600書き込み開始処理へ

            ChWrite8600 = "ON"
            ChWriteFrm.Dispose()

        ElseIf ChWriteFrm.DialogResult = DialogResult.Cancel Then
            'キャンセルボタンの処理

            '今回は、キャンセル時には何もしない。

            ChWriteFrm.Dispose()

        End If

    End Sub

    ''' <summary>
    ''' Clears the twenty title slots, indexes 0 to 19, so no text from an earlier read remains.
    ''' ReadTitleAction calls this first, and the array needs an upper bound of at least 19.
    ''' </summary>
    Private Sub AR8600ReadTitleRawDataInitialization()

        Dim J As Integer

        'AR8600メニュー読み込み用Titleデータ初期化処理

        For J = 0 To 19
            AR8600ReadTitleRawData(J) = ""
        Next J

    End Sub

    ''' <summary>
    ''' Clears split slots 0 to 9, ten entries in all, to empty strings.
    ''' </summary>
    Private Sub AR8600ReadSplitRawDataInitialization()

        Dim J As Integer

        'AR8600割り込み読み込み用Splitデータ初期化処理

        For J = 0 To 9
            AR8600ReadSplitRawData(J) = ""
        Next J

    End Sub

    ''' <summary>
    ''' Clears indexes 0 to 1000, which is 1001 entries, so AR8600ReadRawData needs an upper bound
    ''' of at least 1000 or the loop throws IndexOutOfRangeException.
    ''' </summary>
    Private Sub AR8600ReadRawDataInitialization()

        Dim J As Integer

        'AR8600メニュー読み込み用データ初期化処理

        For J = 0 To 1000
            AR8600ReadRawData(J) = ""
        Next J

    End Sub

    ''' <summary>
    ''' Clears AR8600SearchRawData indexes 0 to 19 to empty strings.
    ''' </summary>
    Private Sub AR8600SearchRawDataInitialization()

        Dim J As Integer

        'AR8600スキャンデータ書き込み用データ初期化処理

        For J = 0 To 19
            AR8600SearchRawData(J) = ""
        Next J

    End Sub


    ''' <summary>
    ''' Opens ReadBankForm modally and starts the title read only on OK. Both the OK and the Cancel
    ''' branch dispose the dialog.
    ''' </summary>
    Private Sub cmdReadBank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadBank.Click
        'バンク読み込みメニューボタン

        Dim RDBankFrm As New ReadBankForm

        RDBankFrm.ShowDialog()

        If RDBankFrm.DialogResult = DialogResult.OK Then
            'OKボタンの処理

            'AR8600読み込み開始処理

            ReadTitleAction()
            RDBankFrm.Dispose()

        ElseIf RDBankFrm.DialogResult = DialogResult.Cancel Then
            'キャンセルボタンの処理

            '今回は、キャンセル時には何もしない。

            RDBankFrm.Dispose()

        End If

    End Sub

    ''' <summary>
    ''' The title buffer is cleared and AR8600ReadTitle is set to "ON" before Timer8 is enabled, so
    ''' Timer8 waits for the read instead of moving straight to ReadSplitAction because of a
    ''' leftover "OFF". The group boxes and the write and search buttons are disabled here, and this
    ''' method does not enable them again.
    ''' </summary>
    Private Sub ReadTitleAction()

        'メニューバー系の使用禁止

        AR8600ReadTitleRawDataInitialization()

        AR8600ReadTitle = "ON"
        Timer8.Interval = 200
        Timer8.Enabled = True

        Scan_GroupBox.Enabled = False
        Dial_GroupBox.Enabled = False
        Prio_GroupBox.Enabled = False
        Shift_GroupBox.Enabled = False
        Memo_GroupBox.Enabled = False

        cmdWriteBank.Enabled = False
        cmdReadSearch.Enabled = False
        cmdWriteSearch.Enabled = False

        ' Timer18 and Timer20 are started last, at 200 ms and 10 ms, after the panels and buttons
        ' are disabled.
        Timer18.Interval = 200
        Timer18.Enabled = True
        Timer20.Interval = 10
        Timer20.Enabled = True


    End Sub

    ''' <summary>
    ''' Checks AR8600ReadTitle every 200 ms and only reads it. Once the flag is "OFF", the timer
    ''' stops itself before it calls ReadSplitAction, so the hand-over runs once per read rather
    ''' than on every later tick.
    ''' </summary>
    Private Sub Timer8_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer8.Tick

        '8600フルメニュー表示・・表示完了後、★マーク付け処理へ

        If AR8600ReadTitle = "OFF" Then
            Timer8.Enabled = False

            '★マーク付け処理へ

            ReadSplitAction()

        End If

    End Sub


End Class
