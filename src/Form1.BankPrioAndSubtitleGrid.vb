' Handles the main form's bank grid and subtitle grid. It lets the user pick one priority entry,
' filters keystrokes while two bank columns are edited, copies subtitle grid edits into the
' Subtitle array, flags subtitle rows for deletion, and writes the bank grid back into DataBank.
' Column 14 of the bank grid holds the DataBank index for each row, and every handler that changes
' DataBank goes through that column. cmdSelect_Click writes the grid into DataBank and then always
' rebuilds the views through BankMake, Bank_ListBox and ScanMake.
Imports System.Data.OleDb
Imports System.Math
Imports System.IO.Ports

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Declarations"

    '8600で使用する変数を定義
    Dim ListBank() As ListBankData          'ListBank():、LISTデータ

#End Region

#Region "DataGridViewBank_CellClick(：セルをクリック)"

    Private Sub DataGridViewBank_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewBank.CellClick
        Dim i As Integer
        Dim a As Integer
        Dim z As Integer
        Dim nn As Integer
        ' z is the clicked row and nn its column. The header row is not counted, so z = 0 is the
        ' first data row.
        z = DataGridViewBank.CurrentCellAddress.Y
        nn = DataGridViewBank.CurrentCellAddress.X
        Select Case nn
            Case 0          'クリックしたセルの列が0但し最上段のカラムは列番号に含まれない

                ' A click in column 0 rebuilds the scan with ScanMake and changes no data.
                ScanMake()
            Case 1          'クリックしたセルの列が1の場合:
                ' Clearing every DataBank flag, every ListBank flag and every grid checkbox first
                ' leaves exactly one priority set. Without this, earlier selections would stay
                ' flagged.
                For i = 0 To Data_Size - 1 '全てのDataBand(i).PRIOをFALSE
                    DataBank(i).Prio = False
                Next i
                For a = 0 To Bank_Size - 1 'LISTデータのPRIOをFALSE
                    ListBank(a).Prio = False
                    DataGridViewBank.Item(1, a).Value = False
                Next a

                ' PrioPosition keeps the grid row, not the DataBank index. The two can differ,
                ' which is why the index is read from column 14.
                PrioPosition = z 'PRIO設定位置はO

                ' lblPrioNo must hold the DataBank index before PrioMake runs, because PrioMake
                ' reads its index back from this label.
                lblPrioNo.Text = DataGridViewBank.Item(14, z).Value
                DataBank(lblPrioNo.Text).Prio = True

                PrioMake()

        End Select
    End Sub
#End Region

#Region "PrioMake()(：PRIOセルをクリックしたときの処理)"

    Private Sub PrioMake()
        ' Reads the DataBank index from lblPrioNo.Text through Val, so a label text of "12" copies
        ' DataBank(12) into PrioData(0).
        PrioData(0).Auto = DataBank(Val(lblPrioNo.Text)).Auto
        PrioData(0).Frequency = DataBank(Val(lblPrioNo.Text)).Frequency
        ' Auto "ON" shows the mode as "AUTO" and "OFF" copies the stored mode. Any other Auto
        ' value leaves PrioData(0).Mode unchanged.
        Select Case DataBank(Val(lblPrioNo.Text)).Auto
            Case "ON"
                PrioData(0).Mode = "AUTO"
            Case "OFF"
                PrioData(0).Mode = DataBank(Val(lblPrioNo.Text)).Mode
        End Select
        PrioData(0).M_Step = DataBank(Val(lblPrioNo.Text)).M_Step
        PrioData(0).Att = DataBank(Val(lblPrioNo.Text)).Att
        PrioData(0).BankNo = DataBank(Val(lblPrioNo.Text)).BankNo
        PrioData(0).BankTitle = DataBank(Val(lblPrioNo.Text)).BankTitle
        PrioData(0).MemoryNo = DataBank(Val(lblPrioNo.Text)).MemoryNo
        PrioData(0).MemoryTitle = DataBank(Val(lblPrioNo.Text)).MemoryTitle
        PrioData(0).MemoryName = DataBank(Val(lblPrioNo.Text)).MemoryName


        ' Stores the DataBank index as text, so the priority entry can be traced back to its
        ' source record.
        PrioData(0).List_to_Bank = lblPrioNo.Text

        ' Keeps only the last character of BankNo, so "BANK-C" shows as "C".
        txtPrioBank.Text = Microsoft.VisualBasic.Right(DataBank(lblPrioNo.Text).BankNo, 1)
        txtPrioCh.Text = DataBank(lblPrioNo.Text).MemoryNo
        txtPrioMemoryName.Text = DataBank(lblPrioNo.Text).MemoryName

    End Sub
#End Region

#Region "DataGridViewBank_EditingControlShowing(：セル編集時)"
    'BANK
    Private Sub DataGridViewBank_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridViewBank.EditingControlShowing

        Dim txBox As DataGridViewTextBoxEditingControl

        ' Only text box editors get the key filter. Other editor types are skipped.
        If TypeOf e.Control Is DataGridViewTextBoxEditingControl Then

            Dim dgv As DataGridView = CType(sender, DataGridView)
            txBox = CType(e.Control, DataGridViewTextBoxEditingControl)
            'いったん削除して再び追加する
            RemoveHandler txBox.KeyPress, AddressOf BankdataGridViewTextBox_KeyPress

            ' The grid reuses one editing control across cells. Removing the handler on every edit
            ' and adding it back only for Column3 and Column9 keeps the filter out of other
            ' columns and stops it from being attached twice.
            If dgv.CurrentCell.OwningColumn.Name = "Column3" Or
                         dgv.CurrentCell.OwningColumn.Name = "Column9" Then
                AddHandler txBox.KeyPress,
                             AddressOf BankdataGridViewTextBox_KeyPress
            End If

        End If

    End Sub
    'BankからListBankの編集へ移行
    Private Sub BankdataGridViewTextBox_KeyPress(
                     ByVal sender As Object,
                     ByVal e As System.Windows.Forms.KeyPressEventArgs)

        ' Lets through digits, "." and Backspace and swallows every other key. For example,
        ' "145.5" can be typed, but "a" is dropped.
        If (e.KeyChar < "0"c Or "9"c < e.KeyChar) AndAlso e.KeyChar <> "."c AndAlso e.KeyChar <> ControlChars.Back Then
            '数字と.、バックスペース以外の時は、イベントをキャンセルする
            e.Handled = True
        ElseIf e.KeyChar = ControlChars.Cr Then
            e.Handled = True
        End If

    End Sub
#End Region


#Region "DataGridViewDataBase_CellValueChanged(：データセル値が変化したときのメモリー名をSubtitle()に格納)"
    Private Sub DataGridViewDataBase_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewDataBase.CellValueChanged
        Dim r As Integer
        Dim C As Integer
        ' Row r indexes Subtitle directly, so the grid's row order must match the array's order.
        r = DataGridViewDataBase.CurrentCellAddress.Y    '行番号を取り出す
        C = DataGridViewDataBase.CurrentCellAddress.X    '列番号を取り出す

        ' Rows below Subtitle_Size are existing records. Only columns 0 to 2 are copied, and edits
        ' in other columns are ignored.
        If r < Subtitle_Size Then '変更元が追加レコード以外の場合
            Select Case C 'Fileに収録されていれcところだだけを変更
                Case 0
                    Subtitle(r).Frequency = DataGridViewDataBase.Item(0, r).Value
                Case 1
                    Subtitle(r).MemoryTitle = DataGridViewDataBase.Item(1, r).Value
                Case 2
                    Subtitle(r).MemoryName = DataGridViewDataBase.Item(2, r).Value
            End Select

        Else     '変更元が追加レコードのcところの場合、FrequencyとmemoryName不足情報を補い追加

            ' The row equal to Subtitle_Size is the grid's new-record row, and rows beyond it are
            ' ignored. For example, with Subtitle_Size = 5, ReDim Preserve Subtitle(5) gives slots
            ' 0 to 5, the new record goes in slot 5, and the size becomes 6.
            If r = Subtitle_Size Then
                ReDim Preserve Subtitle(Subtitle_Size)
                ' Fills defaults first, taking the frequency from lblFrequency and using a
                ' placeholder name. The edited column then overwrites its own field.
                Subtitle(Subtitle_Size).Frequency = lblFrequency.Text
                Subtitle(Subtitle_Size).MemoryName = "NEW MEMORY NAME"
                Select Case C '変更元が追加レコードの場所のみ追加
                    Case 0
                        Subtitle(Subtitle_Size).Frequency = DataGridViewDataBase.Item(0, r).Value
                    Case 1
                        Subtitle(Subtitle_Size).MemoryTitle = DataGridViewDataBase.Item(1, r).Value
                    Case 2
                        Subtitle(Subtitle_Size).MemoryName = DataGridViewDataBase.Item(2, r).Value
                End Select
                Subtitle_Size += 1
            End If
        End If
    End Sub
#End Region

#Region "SubtitleDeleteToolStripMenuItem_Click(：データセルを右クリック時のSubtitleレコード削除)"

    Private Sub SubtitleDeleteToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SubtitleDeleteToolStripMenuItem.Click
        Dim F As New SubtitleDeleteForm
        Dim Z As Integer
        ' The row is read before the dialog opens, so it is the row that was selected when the
        ' menu was used.
        Z = DataGridViewDataBase.CurrentCellAddress.Y  '現在のcell位置（行）を取得
        F.ShowDialog()     'フォームを表示

        If (F.DialogResult = DialogResult.OK) Then
            ' Only sets the delete flag. The record stays in the array, Subtitle_Size is
            ' unchanged, and Subtitle_ListBox redraws the list.
            Subtitle(Z).Del = True '削除フラグ
            Subtitle_ListBox()
            F.Dispose()
        ElseIf F.DialogResult = DialogResult.Cancel Then
            'キャンセル選択時の処理
            F.Dispose()
        End If
    End Sub

#End Region

#Region "cmdSelect_Click(：SELECT)"

    '選択クリックイベント
    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click

        Dim i As Integer

        Try
            ' Column 14 of each grid row chooses the DataBank entry to overwrite. The Check flag
            ' marks that entry for redrawing.
            For i = 0 To Bank_Size - 1        ' バンクデータ画面の件数分処理
                DataBank(DataGridViewBank(14, i).Value).Check = True '再描画に使用するフラグ

                DataBank(DataGridViewBank(14, i).Value).Prio = DataGridViewBank(1, i).Value
                DataBank(DataGridViewBank(14, i).Value).Frequency = DataGridViewBank(2, i).Value
                DataBank(DataGridViewBank(14, i).Value).Auto = DataGridViewBank(3, i).Value
                DataBank(DataGridViewBank(14, i).Value).Mode = DataGridViewBank(4, i).Value
                ' Drops the final character of the step text, so a five-character value keeps its
                ' first four. An empty step cell makes Left get a length of -1, which raises an
                ' error that goes to the Catch.
                DataBank(DataGridViewBank(14, i).Value).M_Step = Microsoft.VisualBasic.Left(DataGridViewBank(5, i).Value, Len(DataGridViewBank(5, i).Value) - 1)
                DataBank(DataGridViewBank(14, i).Value).Att = DataGridViewBank(6, i).Value

                DataBank(DataGridViewBank(14, i).Value).Now_Date = DataGridViewBank(7, i).Value
                DataBank(DataGridViewBank(14, i).Value).Now_Time = DataGridViewBank(8, i).Value
                DataBank(DataGridViewBank(14, i).Value).Sql = DataGridViewBank(9, i).Value

                DataBank(DataGridViewBank(14, i).Value).BankNo = DataGridViewBank(10, i).Value
                ' Upper-case banks A to J take their title from cmdBank0 to cmdBank9, and
                ' lower-case a to j from cmdBank10 to cmdBank19. Any other BankNo keeps its old
                ' title.
                Select Case DataBank(DataGridViewBank(14, i).Value).BankNo
                    Case "BANK-A"
                        DataBank(DataGridViewBank(14, i).Value).BankTitle = cmdBank0.Text
                    Case "BANK-B"
                        DataBank(DataGridViewBank(14, i).Value).BankTitle = cmdBank1.Text
                    Case "BANK-C"
                        DataBank(DataGridViewBank(14, i).Value).BankTitle = cmdBank2.Text
                    Case "BANK-D"
                        DataBank(DataGridViewBank(14, i).Value).BankTitle = cmdBank3.Text
                    Case "BANK-E"
                        DataBank(DataGridViewBank(14, i).Value).BankTitle = cmdBank4.Text
                    Case "BANK-F"
                        DataBank(DataGridViewBank(14, i).Value).BankTitle = cmdBank5.Text
                    Case "BANK-G"
                        DataBank(DataGridViewBank(14, i).Value).BankTitle = cmdBank6.Text
                    Case "BANK-H"
                        DataBank(DataGridViewBank(14, i).Value).BankTitle = cmdBank7.Text
                    Case "BANK-I"
                        DataBank(DataGridViewBank(14, i).Value).BankTitle = cmdBank8.Text
                    Case "BANK-J"
                        DataBank(DataGridViewBank(14, i).Value).BankTitle = cmdBank9.Text
                    Case "BANK-a"
                        DataBank(DataGridViewBank(14, i).Value).BankTitle = cmdBank10.Text
                    Case "BANK-b"
                        DataBank(DataGridViewBank(14, i).Value).BankTitle = cmdBank11.Text
                    Case "BANK-c"
                        DataBank(DataGridViewBank(14, i).Value).BankTitle = cmdBank12.Text
                    Case "BANK-d"
                        DataBank(DataGridViewBank(14, i).Value).BankTitle = cmdBank13.Text
                    Case "BANK-e"
                        DataBank(DataGridViewBank(14, i).Value).BankTitle = cmdBank14.Text
                    Case "BANK-f"
                        DataBank(DataGridViewBank(14, i).Value).BankTitle = cmdBank15.Text
                    Case "BANK-g"
                        DataBank(DataGridViewBank(14, i).Value).BankTitle = cmdBank16.Text
                    Case "BANK-h"
                        DataBank(DataGridViewBank(14, i).Value).BankTitle = cmdBank17.Text
                    Case "BANK-i"
                        DataBank(DataGridViewBank(14, i).Value).BankTitle = cmdBank18.Text
                    Case "BANK-j"
                        DataBank(DataGridViewBank(14, i).Value).BankTitle = cmdBank19.Text
                End Select
                DataBank(DataGridViewBank(14, i).Value).MemoryNo = DataGridViewBank(11, i).Value
                DataBank(DataGridViewBank(14, i).Value).MemoryTitle = DataGridViewBank(12, i).Value
                DataBank(DataGridViewBank(14, i).Value).MemoryName = DataGridViewBank(13, i).Value
            Next
        Catch
            ' Any error stops the loop at the current row. Rows already written stay changed in
            ' DataBank.
            MessageBox.Show("バンクデータ書込み完了後クリックしてください。")
        Finally
            ' Runs whether or not the loop failed, so the bank list and scan are rebuilt even
            ' after a partial write.
            BankMake(lblFunction.Text, 0)
            Bank_ListBox()
            ScanMake()
        End Try

    End Sub

#End Region

End Class
