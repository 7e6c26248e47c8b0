Imports System.Drawing.Printing

Public Class DialogAndPrintTests

    ''' <summary>The PDF files that cups-pdf has written so far.</summary>
    Private Shared Function PdfFiles() As List(Of String)
        ' cups-pdf writes into PDF/ in the home that the user database gives, not in the tests' HOME.
        Dim home = (From l In File.ReadAllLines("/etc/passwd") Let p = l.Split(":"c) Where p(0) = Environment.UserName Select p(5)).First()
        Dim dir = Path.Combine(home, "PDF")
        ' A missing PDF folder gives an empty list rather than an error, so a snapshot taken
        ' before any print can still be compared with Except.
        Return If(Directory.Exists(dir), Directory.GetFiles(dir, "*.pdf").ToList(), New List(Of String))
    End Function

    <Fact>
    Public Sub CopyMenuAddsTheSelectedRowToTheBankChosenInTheDialog()
        Using h As New Harness()
            Dim f = h.Start()
            ' Column 2, row 1 is the frequency cell of the second row in the bank grid, so the
            ' menu acts on that channel.
            f.DataGridViewBank.CurrentCell = f.DataGridViewBank(2, 1)
            ' The answer is queued before the click because the dialog is modal: PerformClick
            ' returns only after the harness timer has run this answer and set DialogResult.
            h.Answer(Sub(d)
                         CType(d, ChCopyForm).cmbCopyDataBank.SelectedItem = "BANK-B"
                         d.DialogResult = DialogResult.OK
                     End Sub)
            f.BankCopyToolStripMenuItem.PerformClick()
            Assert.Contains(h.Seen, Function(d) d.StartsWith("ChCopyForm"))
            ' The copy to another bank adds entry 4, so the count goes from 4 to 5, and the grid
            ' still shows only the current bank's three rows.
            Assert.Equal(5, h.Field("Data_Size"))
            Dim item = Function(n As String) h.Record("DataBank", 4, n)
            Assert.Equal("BANK-B", item("BankNo"))
            Assert.Equal("FM", item("BankTitle"))
            Assert.Equal("TOWER", item("MemoryTitle"))
            ' The record keeps the frequency as the number 126.2, while the grid shows it as the
            ' text "126.20000".
            Assert.Equal(126.2, item("Frequency"))
            f.DataGridViewBank.CurrentCell = f.DataGridViewBank(2, 1)
            h.Answer(Sub(d)
                         CType(d, ChCopyForm).cmbCopyDataBank.SelectedItem = "BANK-A"
                         d.DialogResult = DialogResult.OK
                     End Sub)
            f.BankCopyToolStripMenuItem.PerformClick()
            ' A copy into the shown bank puts a duplicate of the selected row next to it, so the
            ' grid goes from three rows to four.
            Assert.Equal({"145.50000", "126.20000", "126.20000", "433.00000"}, Harness.Column(f.DataGridViewBank, 2))
        End Using
    End Sub

    <Fact>
    Public Sub DeleteMenuAnsweredCancelKeepsTheRow()
        Using h As New Harness()
            Dim f = h.Start()
            f.DataGridViewBank.CurrentCell = f.DataGridViewBank(2, 1)
            h.Answer(DialogResult.Cancel)
            f.BankDeleteToolStripMenuItem.PerformClick()
            Assert.Contains(h.Seen, Function(d) d.StartsWith("ChDeleteForm"))
            ' The same three frequencies as at the start, so Cancel removed nothing.
            Assert.Equal({"145.50000", "126.20000", "433.00000"}, Harness.Column(f.DataGridViewBank, 2))
        End Using
    End Sub

    <Fact>
    Public Sub BankPrintDrawsEveryRowOfTheBankGridOnOnePage()
        Using h As New Harness()
            Dim f = h.Start()
            Dim pages = 0
            AddHandler f.PrintDocumentBank.PrintPage, Sub(s, e) pages += 1
            ' PreviewPrintController renders the pages in memory, so Print runs the PrintPage
            ' handlers without a printer.
            f.PrintDocumentBank.PrintController = New PreviewPrintController()
            f.PrintDocumentBank.Print()
            Assert.Equal(1, pages)
            ' After drawing, the print index has reached the grid's row count minus one, which
            ' shows the rows all fit on the one counted page.
            Assert.Equal(f.DataGridViewBank.Rows.Count - 1, h.Field("PrintBankIndex"))
        End Using
    End Sub

    <Fact>
    Public Sub BankPrintMenuAnsweredOkStartsFromTheFirstRowAndPrintsToThePdfQueue()
        Dim before = PdfFiles()
        Using h As New Harness()
            Dim f = h.Start()
            Dim starts As New List(Of Integer)
            AddHandler f.PrintDocumentBank.BeginPrint, Sub(s, e) starts.Add(CInt(h.Field("PrintBankIndex")))
            ' Presetting the index to 3 makes the BeginPrint snapshot prove that the menu's print
            ' resets it to 0 before drawing.
            h.SetField("PrintBankIndex", 3)
            h.Answer(DialogResult.OK)
            f.印刷ToolStripMenuItem.PerformClick()
            Assert.Contains(h.Seen, Function(d) d.StartsWith("DialogForm:Print"))
            Assert.Equal({0}, starts)
            Assert.Equal(3, h.Field("PrintBankIndex"))
            ' Success means a PDF appears that was not in the earlier snapshot, within 30 seconds.
            Assert.True(Harness.WaitFor(Function() PdfFiles().Except(before).Any(), 30000))
        End Using
    End Sub

    <Fact>
    Public Sub BankPrintAfterAPreviewStillPrintsToThePdfQueue()
        Using h As New Harness()
            Dim f = h.Start()
            Dim pages = 0
            AddHandler f.PrintDocumentBank.PrintPage, Sub(s, e) pages += 1
            h.Answer(Sub(d)
                         ' The preview is left open until at least one page has been drawn
                         ' (WaitFor keeps pumping messages meanwhile), and only then is it
                         ' cancelled.
                         Harness.WaitFor(Function() pages > 0)
                         d.DialogResult = DialogResult.Cancel
                     End Sub)
            f.印刷プレビューToolStripMenuItem.PerformClick()
            Assert.True(pages > 0)
            ' The snapshot is taken after the preview, so only a file from the real print counts.
            Dim before = PdfFiles()
            h.Answer(DialogResult.OK)
            f.印刷ToolStripMenuItem.PerformClick()
            Assert.True(Harness.WaitFor(Function() PdfFiles().Except(before).Any(), 30000))
        End Using
    End Sub

    <Fact>
    Public Sub ChangingBankASplitSetsBankaToTheRest()
        Using h As New Harness()
            Dim f = h.Start()
            ' Picking 80 for the first split sets the other split to the remainder: 100 - 80 = 20.
            f.cmbBank0Split.SelectedItem = "80"
            Assert.Equal("20", f.Bank10Split.Text)
        End Using
    End Sub

    <Fact>
    Public Sub LogPrintMenuPrintsTheWholeLogOverSeveralPages()
        Using h As New Harness()
            ' Writes 300 lines joined by CRLF inside one pair of double quotes, so the whole log
            ' is a single quoted field.
            File.WriteAllText(Path.Combine(h.Folder, "Log.txt"),
                              """" & String.Join(vbCrLf, Enumerable.Range(1, 300).Select(Function(i) "2024/01/15 14:30 145.50000 CALL line " & i)) & """" & vbCrLf)
            Dim f = h.Start()
            Dim pages = 0
            AddHandler f.PrintDocumentLog.PrintPage, Sub(s, e) pages += 1
            h.Answer(DialogResult.OK)
            f.印刷ToolStripMenuItem2.PerformClick()
            Assert.True(pages > 1)
            ' StrPrint ends holding the full log text, which shows the print read all 300 lines.
            Assert.Equal(f.txtLog.Text, h.Field("StrPrint"))
            Assert.EndsWith("line 300", f.txtLog.Text)
        End Using
    End Sub

    <Fact>
    Public Sub HelpMenuOpensTheThreeManualsAndTheVersionBox()
        Using h As New Harness()
            Dim f = h.Start()
            f.BANKDIAL操作方法ToolStripMenuItem.PerformClick()
            f.BANK操作方法２ToolStripMenuItem.PerformClick()
            f.BAND操作方法ToolStripMenuItem.PerformClick()
            ' The form names are captured before anything is closed, because closing forms changes
            ' Application.OpenForms.
            Dim open = (From o As Form In Application.OpenForms Select o.GetType().Name).ToList()
            ' The collection is copied into an ArrayList first, because closing a form removes it
            ' from OpenForms during the loop.
            For Each o As Form In New ArrayList(Application.OpenForms)
                If o IsNot f Then o.Close()
            Next
            Assert.Contains("BankManual", open)
            Assert.Contains("BankManual2", open)
            Assert.Contains("BandManual", open)
            f.Radio8600のバージョン情報ToolStripMenuItem1.PerformClick()
            Assert.Contains(h.Seen, Function(d) d.StartsWith("VersionBox"))
        End Using
    End Sub

End Class
