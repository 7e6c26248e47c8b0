' Holds structures the form uses for banks, bands, start-up settings, lists, names and scans, and
' prints three documents: the bank grid, the DataBand array and the log text. Each print or
' preview menu handler resets a shared cursor (PrintBankIndex, PrintBandIndex or StrPrint) before
' opening its dialog. The matching PrintPage handler draws from that cursor, advances it and sets
' HasMorePages until the data runs out. Page-setup handlers give shared page-settings objects to
' their dialogs, and print handlers copy them onto the documents. Other handlers keep text boxes
' scrolled to the end, size grids to the form and open other windows.
Imports System.IO.Ports
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '**********************
    'サブルーチン *
    '**********************
#Region "サブルーチン"

    ''Delegateの宣言 #### AddDataDelegate ####
    Delegate Sub AddDataDelegate(ByVal str As String)

#Region " Windows フォーム デザイナで必要です。 "

    '印刷関連 ここから -1
    '印刷関連 ここまで -1

#End Region

#Region "---***== Structure宣言 ==***---"

    ''Memory検索の構造体 #### BankData ####
    Private Structure BankData
        ''' <summary>
        ''' Frequency, MemoryNo and Sql are numeric, while the mode, step, attenuator and bank
        ''' fields are text; ListBankData below repeats this layout with List_to_Bank, a Single, in
        ''' place of WriteData.
        ''' </summary>
        Dim Check As Boolean
        Dim Prio As Boolean
        Dim Frequency As Double
        Dim Auto As String
        Dim Mode As String
        Dim M_Step As String
        Dim Att As String
        Dim Now_Date As Date '日付
        Dim Now_Time As Date '時間
        Dim Sql As Single
        Dim BankNo As String
        Dim BankTitle As String
        Dim MemoryNo As Double
        Dim MemoryTitle As String
        Dim MemoryName As String
        Dim WriteData As String
        Dim Del As Boolean 'スクラッチデータのテンプ離床に使用する
    End Structure

    ''' <summary>
    ''' The band printout reads these fields from DataBand entries: F_Frequency and E_Frequency
    ''' print as a range joined by an arrow, BandStep gets a "k" suffix, and a BandAtt of exactly
    ''' "OFF" prints ATT-OFF while any other value prints ATT-ON.
    ''' </summary>
    Private Structure BandData

        Dim BandNo As String
        Dim BandAuto As String
        Dim BandMode As String
        Dim BandStep As String
        Dim BandAtt As String
        Dim F_Frequency As Double
        Dim E_Frequency As Double
        Dim BandTitle As String
        Dim Del As Boolean 'スクラッチデータのテンプ離床に使用する

    End Structure

    ''Band表示及びワーク用の構造体配列の構造体 #### Band_Size ####

    ''初期設定の構造体 #### InitialData ####
    Private Structure InitialData
        ''' <summary>
        ''' Every setting is held as a String, so numeric ones must be converted by whoever reads
        ''' them. The two bank groups hold forty entries each (I_cmdBank1 to 40 and I_PanelBank1 to
        ''' 40), and the split group holds ten, lettered A to J.
        ''' </summary>
        Dim I_BankFile As String
        Dim I_BandFile As String
        Dim I_LogFile As String
        Dim I_SubtitleFile As String
        Dim I_Com As String
        Dim I_Bps As String
        Dim I_Function As String
        Dim I_Frequency As String
        Dim I_Auto As String
        Dim I_Mode As String
        Dim I_Step As String
        Dim I_Att As String
        Dim I_Adj As String
        Dim I_StepAdj As String
        Dim I_Nl As String
        Dim I_Afc As String
        Dim I_Now As String
        Dim I_DataNo As String
        Dim I_BandNo As String
        Dim I_Delay As String
        Dim I_Pause As String
        Dim I_Speed As String
        Dim I_Level As String
        Dim I_PrioSet As String
        Dim I_PrioInterval As String
        Dim I_PrioOption As String
        Dim I_ShiftData As String
        Dim I_WriteBank As String
        Dim I_Briteness As String
        Dim I_Color1 As String
        Dim I_Color2 As String
        Dim I_Color3 As String
        Dim I_Color4 As String
        'パネルkバンクNo追加　ここから
        Dim I_cmdBank1 As String
        Dim I_cmdBank2 As String
        Dim I_cmdBank3 As String
        Dim I_cmdBank4 As String
        Dim I_cmdBank5 As String
        Dim I_cmdBank6 As String
        Dim I_cmdBank7 As String
        Dim I_cmdBank8 As String
        Dim I_cmdBank9 As String
        Dim I_cmdBank10 As String
        Dim I_cmdBank11 As String
        Dim I_cmdBank12 As String
        Dim I_cmdBank13 As String
        Dim I_cmdBank14 As String
        Dim I_cmdBank15 As String
        Dim I_cmdBank16 As String
        Dim I_cmdBank17 As String
        Dim I_cmdBank18 As String
        Dim I_cmdBank19 As String
        Dim I_cmdBank20 As String
        Dim I_cmdBank21 As String
        Dim I_cmdBank22 As String
        Dim I_cmdBank23 As String
        Dim I_cmdBank24 As String
        Dim I_cmdBank25 As String
        Dim I_cmdBank26 As String
        Dim I_cmdBank27 As String
        Dim I_cmdBank28 As String
        Dim I_cmdBank29 As String
        Dim I_cmdBank30 As String
        Dim I_cmdBank31 As String
        Dim I_cmdBank32 As String
        Dim I_cmdBank33 As String
        Dim I_cmdBank34 As String
        Dim I_cmdBank35 As String
        Dim I_cmdBank36 As String
        Dim I_cmdBank37 As String
        Dim I_cmdBank38 As String
        Dim I_cmdBank39 As String
        Dim I_cmdBank40 As String
        '個別設定部　ここから
        Dim I_PanelBank1 As String
        Dim I_PanelBank2 As String
        Dim I_PanelBank3 As String
        Dim I_PanelBank4 As String
        Dim I_PanelBank5 As String
        Dim I_PanelBank6 As String
        Dim I_PanelBank7 As String
        Dim I_PanelBank8 As String
        Dim I_PanelBank9 As String
        Dim I_PanelBank10 As String
        Dim I_PanelBank11 As String
        Dim I_PanelBank12 As String
        Dim I_PanelBank13 As String
        Dim I_PanelBank14 As String
        Dim I_PanelBank15 As String
        Dim I_PanelBank16 As String
        Dim I_PanelBank17 As String
        Dim I_PanelBank18 As String
        Dim I_PanelBank19 As String
        Dim I_PanelBank20 As String
        Dim I_PanelBank21 As String
        Dim I_PanelBank22 As String
        Dim I_PanelBank23 As String
        Dim I_PanelBank24 As String
        Dim I_PanelBank25 As String
        Dim I_PanelBank26 As String
        Dim I_PanelBank27 As String
        Dim I_PanelBank28 As String
        Dim I_PanelBank29 As String
        Dim I_PanelBank30 As String
        Dim I_PanelBank31 As String
        Dim I_PanelBank32 As String
        Dim I_PanelBank33 As String
        Dim I_PanelBank34 As String
        Dim I_PanelBank35 As String
        Dim I_PanelBank36 As String
        Dim I_PanelBank37 As String
        Dim I_PanelBank38 As String
        Dim I_PanelBank39 As String
        Dim I_PanelBank40 As String
        '分配設定　ここから
        Dim I_BankA_Split As String
        Dim I_BankB_Split As String
        Dim I_BankC_Split As String
        Dim I_BankD_Split As String
        Dim I_BankE_Split As String
        Dim I_BankF_Split As String
        Dim I_BankG_Split As String
        Dim I_BankH_Split As String
        Dim I_BankI_Split As String
        Dim I_BankJ_Split As String

    End Structure

    ''ListBankData構造体
    Private Structure ListBankData
        Dim Check As Boolean
        Dim Prio As Boolean
        Dim Frequency As Double
        Dim Auto As String
        Dim Mode As String
        Dim M_Step As String
        Dim Att As String
        Dim Now_Date As Date '日付
        Dim Now_Time As Date '時間
        Dim Sql As Single
        Dim BankNo As String
        Dim BankTitle As String
        Dim MemoryNo As Double
        Dim MemoryTitle As String
        Dim MemoryName As String
        Dim List_to_Bank As Single
        Dim Del As Boolean 'スクラッチデータのテンプ離床に使用する
    End Structure

    ''MemoryNameData構造体
    Private Structure MemoryNameData
        ''' <summary>
        ''' A reduced bank record that keeps only the frequency, the two memory name strings and the
        ''' Del flag.
        ''' </summary>
        Dim Frequency As Double
        Dim MemoryTitle As String
        Dim MemoryName As String
        Dim Del As Boolean
    End Structure

    ''ScanBankData構造体
    Private Structure ScanBankData
        ''' <summary>
        ''' Carries the tuning and naming fields of BankData without its flags, dates or Sql value,
        ''' and adds WriteDataShort plus List_to_Bank and View_to_List as Single values.
        ''' </summary>
        Dim Frequency As Double
        Dim Auto As String
        Dim Mode As String
        Dim M_Step As String
        Dim Att As String
        Dim BankNo As String
        Dim BankTitle As String
        Dim MemoryNo As Double
        Dim MemoryTitle As String
        Dim MemoryName As String
        Dim WriteDataShort As String
        Dim List_to_Bank As Single
        Dim View_to_List As Single
    End Structure

#End Region

#Region "---***== 印刷関連 ==***---"

    '印刷関連 ここから -3
    Private PrintBandIndex As Integer '印刷時に使用するデータ配列用インデックス
    ''' <summary>
    ''' Both indexes are cursors that a menu handler zeroes and a PrintPage handler advances by one
    ''' per printed row; PrintBandIndex is reset by both the band print handler and the band preview
    ''' handler.
    ''' </summary>
    Private PrintBankIndex As Integer '印刷時に使用するバンクグリッド行用インデックス
    '印刷関連 ここまで -3
    ''印刷用の文字列バッファ
    Private StrPrint As String

    ''' <summary>
    ''' Prints the rows of the bank grid starting at PrintBankIndex, which persists across calls, so
    ''' each page continues where the previous one stopped. Callers reset it to 0 before every print
    ''' or preview.
    ''' </summary>
    Private Sub PrintDocumentBank_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocumentBank.PrintPage

        Dim i As Integer
        Dim x, y, dy As Integer
        Dim ItemNum As Integer
        Dim prt As String

        ' Rows start at the top-left corner of the margin, and each column is drawn at a fixed
        ' horizontal offset from the left margin.
        x = e.MarginBounds.Left
        y = e.MarginBounds.Top
        Dim height As Integer = e.MarginBounds.Height
        Dim fnt As New Font("MS UI Gothic", 8)

        ' dy is the measured height of one character, rounded to a whole number, and ItemNum is
        ' the number of rows that fit in the margin height, truncated: a 900-high margin with dy
        ' 13 gives Int(69.2) = 69 rows per page.
        dy = e.Graphics.MeasureString("#", fnt).Height
        ItemNum = Int(height / dy)

        Dim itemIndex As Integer = 0
        ' The grid shows Bank_Size rows, the same bound ScanMake uses. Columns: 2 FREQ, 4 MODE,
        ' 5 STEP, 6 ATT, 10 BANK, 11 CH, 12 MEMORYTITLE, 13 MEMORYNAME.
        For i = PrintBankIndex To Bank_Size - 1
            With DataGridViewBank.Rows(i)
                prt = .Cells(10).Value
                e.Graphics.DrawString(prt, fnt, Brushes.Black, x, y + itemIndex * dy)
                prt = .Cells(11).Value
                e.Graphics.DrawString(prt, fnt, Brushes.Black, x + 45, y + itemIndex * dy)
                ' Val reads the leading number of the cell text, so "145.5" prints as
                ' "145.50000MHz" and a blank or non-numeric cell prints as "0.00000MHz".
                prt = Format(Val(.Cells(2).Value), "0.00000") & "MHz"
                e.Graphics.DrawString(prt, fnt, Brushes.Black, x + 70, y + itemIndex * dy)
                prt = .Cells(4).Value
                e.Graphics.DrawString(prt, fnt, Brushes.Black, x + 145, y + itemIndex * dy)
                prt = .Cells(5).Value
                e.Graphics.DrawString(prt, fnt, Brushes.Black, x + 180, y + itemIndex * dy)
                ' Only a value of exactly "OFF" prints ATT-OFF; any other value prints ATT-ON.
                If .Cells(6).Value = "OFF" Then
                    prt = "ATT-OFF   "
                Else
                    prt = "ATT-ON"
                End If
                e.Graphics.DrawString(prt, fnt, Brushes.Black, x + 218, y + itemIndex * dy)
                prt = .Cells(12).Value
                e.Graphics.DrawString(prt, fnt, Brushes.Black, x + 265, y + itemIndex * dy)
                prt = .Cells(13).Value
                e.Graphics.DrawString(prt, fnt, Brushes.Black, x + 345, y + itemIndex * dy)
                itemIndex += 1
                ' Advancing the shared cursor as each row is drawn makes the next call resume at
                ' the first row not yet printed.
                PrintBankIndex += 1
                ' A page closes once ItemNum rows are drawn: with ItemNum 69, the rows at
                ' itemIndex 0 to 68 print, then HasMorePages asks for another call. If less than
                ' one row fits, one row still prints per page.
                If ItemNum - itemIndex < 1 Then
                    e.HasMorePages = True
                    ' The font is created anew for each page, so both exit paths dispose it.
                    fnt.Dispose()
                    Return
                End If
            End With
        Next
        ' Running past the last row ends the document and leaves PrintBankIndex at Bank_Size until
        ' a menu handler zeroes it again.
        e.HasMorePages = False
        itemIndex = 0
        fnt.Dispose()

    End Sub

    Private Sub 印刷プレビューToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 印刷プレビューToolStripMenuItem.Click

        ' Finds the preview dialog's own tool strip by control name and hides its print button, so
        ' this window only previews. If no control has that name, the cast gives Nothing and the
        ' strip is left as it is.
        Dim PrintBank_TS As ToolStrip = TryCast(PrintPreviewDialogBank.Controls("toolStrip1"), ToolStrip)
        If PrintBank_TS IsNot Nothing Then
            PrintBank_TS.Items("printToolStripButton").Visible = False
        End If
        ' Applying the shared page settings first lays out the preview pages the same way a print
        ' would.
        PrintDocumentBank.DefaultPageSettings = PageSettingBank
        PrintBankIndex = 0 '最初から印刷する指定
        ' ShowDialog renders the pages by calling PrintDocumentBank_PrintPage repeatedly, which
        ' consumes the cursor just reset.
        PrintPreviewDialogBank.ShowDialog()

    End Sub

    Private Sub ページ設定ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ページ設定ToolStripMenuItem.Click

        ' The dialog edits the shared PageSettingBank object in place, and the print and preview
        ' handlers assign that same object to the document, so changes made here apply to later
        ' runs.
        PageSetupDialogBank.PageSettings = PageSettingBank
        PageSetupDialogBank.ShowDialog()

    End Sub

    Private Sub 印刷ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 印刷ToolStripMenuItem.Click

        Try
            PrintDocumentBank.DefaultPageSettings = PageSettingBank
            PrintBankIndex = 0 '最初から印刷する指定
            ' Attaching the document lets the dialog store the chosen printer in the document's
            ' printer settings before Print runs.
            PrintDialogBank.Document = PrintDocumentBank
            If PrintDialogBank.ShowDialog() = DialogResult.OK Then
                ' Mono's print preview leaves its own controller on the document: print to the printer again.
                PrintDocumentBank.PrintController = New System.Drawing.Printing.StandardPrintController()
                PrintDocumentBank.Print()
            End If
        Catch ex As Exception
            ' Any exception from the dialog or the print run, such as having no printer, is shown
            ' to the user instead of propagating.
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub PrintDocumentBand_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocumentBand.PrintPage

        Dim i As Integer
        ' LineTab adds 3 to the arrow and end-frequency columns and 6 to every column after them,
        ' so the mode column sits at x + 224.
        Dim LineTab As Integer = 3
        Dim x, y, dy As Integer
        Dim ItemNum As Integer
        Dim prt As String

        x = e.MarginBounds.Left
        y = e.MarginBounds.Top
        Dim height As Integer = e.MarginBounds.Height
        Dim fnt As New Font("MS UI Gothic", 8)

        dy = e.Graphics.MeasureString("#", fnt).Height
        ItemNum = Int(height / dy)

        Dim itemIndex As Integer = 0
        ' Reads DataBand entries rather than grid cells, from the shared cursor up to Band_Size -
        ' 1.
        For i = PrintBandIndex To Band_Size - 1 '印刷関連 ここまで -1
            With DataBand(i)
                prt = .BandNo
                e.Graphics.DrawString(prt, fnt, Brushes.Black, x, y + itemIndex * dy)
                ' Hz is copied literally after five decimals, so 145.5 prints as "145.50000Hz";
                ' with the arrow between them, the two frequencies print as a start-to-end range.
                prt = Format(.F_Frequency, "0.00000Hz")
                e.Graphics.DrawString(prt, fnt, Brushes.Black, x + 57, y + itemIndex * dy)
                prt = "→"
                e.Graphics.DrawString(prt, fnt, Brushes.Black, x + 123 + LineTab, y + itemIndex * dy)
                prt = Format(.E_Frequency, "0.00000Hz")
                e.Graphics.DrawString(prt, fnt, Brushes.Black, x + 148 + LineTab, y + itemIndex * dy)
                prt = .BandMode
                e.Graphics.DrawString(prt, fnt, Brushes.Black, x + 218 + LineTab + LineTab, y + itemIndex * dy)
                ' The step is printed with a k appended to its stored text.
                prt = .BandStep & "k"
                e.Graphics.DrawString(prt, fnt, Brushes.Black, x + 255 + LineTab + LineTab, y + itemIndex * dy)
                ' As in the bank printout, only exactly "OFF" yields ATT-OFF.
                If .BandAtt = "OFF" Then
                    prt = "ATT-OFF   "
                Else
                    prt = "ATT-ON"
                End If
                e.Graphics.DrawString(prt, fnt, Brushes.Black, x + 293 + LineTab + LineTab, y + itemIndex * dy)
                prt = .BandTitle
                e.Graphics.DrawString(prt, fnt, Brushes.Black, x + 354 + LineTab + LineTab, y + itemIndex * dy)
                itemIndex += 1
                PrintBandIndex += 1
                ' Paging works as in the bank printout, with PrintBandIndex as the cursor.
                If ItemNum - itemIndex < 1 Then
                    e.HasMorePages = True
                    fnt.Dispose()
                    Return
                End If
            End With
        Next
        e.HasMorePages = False
        itemIndex = 0
        fnt.Dispose()

    End Sub

    Private Sub 印刷プレビューToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 印刷プレビューToolStripMenuItem1.Click

        ' Hides the preview's print button by control name, as the bank preview does.
        Dim PrintBand_TS As ToolStrip = TryCast(PrintPreviewDialogBand.Controls("toolStrip1"), ToolStrip)
        If PrintBand_TS IsNot Nothing Then
            PrintBand_TS.Items("printToolStripButton").Visible = False
        End If
        PrintBandIndex = 0 '最初から印刷する指定
        ' ShowDialog renders the pages through PrintDocumentBand_PrintPage, starting at the row
        ' just reset.
        PrintPreviewDialogBand.ShowDialog()

    End Sub

    Private Sub ページ設定ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ページ設定ToolStripMenuItem1.Click

        ' The dialog edits the shared PageSettingBand object, which the band print handler then
        ' assigns to the document.
        PageSetupDialogBand.PageSettings = PageSettingBand
        PageSetupDialogBand.ShowDialog()

    End Sub

    Private Sub 印刷ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 印刷ToolStripMenuItem1.Click

        Try
            PrintDocumentBand.DefaultPageSettings = PageSettingBand
            PrintBandIndex = 0 '最初から印刷する指定
            PrintDialogBand.Document = PrintDocumentBand
            If PrintDialogBand.ShowDialog() = DialogResult.OK Then
                ' Replaces any controller a preview left on the document so that this run goes to
                ' the printer.
                PrintDocumentBand.PrintController = New System.Drawing.Printing.StandardPrintController()
                PrintDocumentBand.Print()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub ページ設定ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ページ設定ToolStripMenuItem2.Click

        PageSetupDialogLog.PageSettings = PageSettingLog
        ' Landscape is forced on the shared settings each time, so the dialog always opens with
        ' landscape selected, even if portrait was chosen before.
        PageSetupDialogLog.PageSettings.Landscape = True
        PageSetupDialogLog.ShowDialog()

    End Sub

    Private Sub 印刷ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 印刷ToolStripMenuItem2.Click

        Try
            PrintDocumentLog.DefaultPageSettings = PageSettingLog
            ' StrPrint holds the log text still to be printed; loading all of it here starts
            ' output at the first character.
            StrPrint = txtLog.Text
            PrintDialogLog.Document = PrintDocumentLog
            If PrintDialogLog.ShowDialog() = DialogResult.OK Then
                PrintDocumentLog.PrintController = New System.Drawing.Printing.StandardPrintController()
                PrintDocumentLog.Print()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub PrintDocumentLog_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocumentLog.PrintPage

        Dim fnt As New Font("MS UI Gothic", 8)
        Dim strFormat As New StringFormat
        Dim rectF As New RectangleF(e.MarginBounds.Left, e.MarginBounds.Top, e.MarginBounds.Width, e.MarginBounds.Height)
        ' The layout box is one font line shorter than the margin: a 900-high margin with a
        ' 12-unit line measures the text inside 888.
        Dim sizeF As New SizeF(e.MarginBounds.Width, e.MarginBounds.Height - fnt.GetHeight(e.Graphics))
        Dim charsFitted As Integer, linesFitted As Integer
        ' MeasureString wraps StrPrint at the margin width and reports how many characters and
        ' lines fit in that box.
        e.Graphics.MeasureString(StrPrint, fnt, sizeF, strFormat, charsFitted, linesFitted)

        ' Only the prefix that fits is drawn, wrapped inside the full margin rectangle.
        Dim prt As String = StrPrint.Substring(0, charsFitted)
        e.Graphics.DrawString(prt, fnt, Brushes.Black, rectF, strFormat)

        ' The unprinted rest becomes StrPrint for the next page: a 5000-character log with 3000
        ' fitted leaves 2000 characters, starting at character 3000.
        If charsFitted < StrPrint.Length Then
            StrPrint = StrPrint.Substring(charsFitted)
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            ' After the last page the full log text is restored, so a following print or preview
            ' begins at the start.
            StrPrint = txtLog.Text
        End If
        fnt.Dispose()
        strFormat.Dispose()

    End Sub

    Private Sub 印刷プレビューToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 印刷プレビューToolStripMenuItem2.Click

        Dim PrintLog_TS As ToolStrip = TryCast(PrintPreviewDialogLog.Controls("toolStrip1"), ToolStrip)
        If PrintLog_TS IsNot Nothing Then
            PrintLog_TS.Items("printToolStripButton").Visible = False
        End If
        ' Reloads the whole log, since preview rendering consumes StrPrint page by page.
        StrPrint = txtLog.Text
        PrintPreviewDialogLog.ShowDialog()

    End Sub

#End Region

#Region "---***== 各TextBox TextChanged ==***---"

    ''' <summary>
    ''' Putting the caret after the last character and scrolling to it brings the newest log text
    ''' into view whenever the box is shown.
    ''' </summary>
    Private Sub TxtLog_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLog.VisibleChanged

        txtLog.SelectionStart = txtLog.TextLength
        txtLog.ScrollToCaret()

    End Sub

    ''' <summary>
    ''' Each change scrolls to the end so that appended text stays visible; TxtMemo and TxtMessage
    ''' below work the same way.
    ''' </summary>
    Private Sub TxtMemo_org_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtMemo_org.TextChanged

        TxtMemo_org.SelectionStart = TxtMemo_org.TextLength
        TxtMemo_org.ScrollToCaret()

    End Sub

    Private Sub TxtMemo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtMemo.TextChanged

        TxtMemo.SelectionStart = TxtMemo.TextLength
        TxtMemo.ScrollToCaret()

    End Sub
    Private Sub TxtMessage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtMessage.TextChanged

        TxtMessage.SelectionStart = TxtMessage.TextLength
        TxtMessage.ScrollToCaret()

    End Sub

#End Region

#Region "---***== FormサイズとTabSheet等の比率 ==***---"

    ''Formサイズ変更
    Private Sub Form1_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged

        ' Below a height of 564 nothing is resized, which keeps TabArea at least 94 high and the
        ' grids at least 36. A 700-high form gives TabArea 230, the bank, band and temp grids and
        ' both text boxes 172, and the database grid 150.
        If Me.Height >= 564 Then
            TabArea.Height = Me.Height - 470
            DataGridViewBank.Height = TabArea.Height - 58
            DataGridViewBand.Height = TabArea.Height - 58
            DataGridViewTemp.Height = TabArea.Height - 58
            DataGridViewDataBase.Height = TabArea.Height - 80
            txtLog.Height = TabArea.Height - 58
            TxtMemo_org.Height = TabArea.Height - 58

        End If

    End Sub

#End Region

#Region "---***== Help ==***---"

    ''ヘルプメニュー
    Private Sub BANKDIAL操作方法ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BANKDIAL操作方法ToolStripMenuItem.Click

        ' Each click creates and shows a new modeless window without keeping a reference, so
        ' several can be open at once.
        Dim bankman As New BankManual
        bankman.Show()

    End Sub

    Private Sub BANK操作方法２ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BANK操作方法２ToolStripMenuItem.Click

        Dim bankman As New BankManual2
        bankman.Show()

    End Sub

    Private Sub BAND操作方法ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAND操作方法ToolStripMenuItem.Click

        Dim bandman As New BandManual
        bandman.Show()

    End Sub

    Private Sub Radio8600のバージョン情報ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radio8600のバージョン情報ToolStripMenuItem1.Click

        ' ShowDialog blocks until the box closes; the instance is then disposed only when its
        ' result is Cancel.
        Dim ver As New VersionBox
        ver.ShowDialog()
        If ver.DialogResult = DialogResult.Cancel Then ver.Dispose()

    End Sub

#End Region

#End Region

End Class
