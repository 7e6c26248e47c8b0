''' <summary>
''' These tests drive the File menu and start-up for the bank, band, log and subtitle files:
''' opening, saving as, creating, recovering from missing files, and saving on close so the next
''' Start reads the files back. Choose and Pick answer the modal dialogs through the Harness queue,
''' which serves answers in the order the dialogs open. Each open first tries a broken or empty file
''' and checks that the Initial record still names the previous file, and only then opens a valid
''' one. Entry 1 of the Initial array holds those file names.
''' </summary>
Public Class FileTests

    ''' <summary>
    ''' Answers a file dialog (on Mono a modal form) as a user does: types the name in its file name
    ''' box and presses its Open/Save button.
    ''' </summary>
    Friend Shared Function Choose(h As Harness, dialog As Func(Of Form1, FileDialog), name As String) As Action(Of Form)
        Return Sub(f)
                   ' Takes the name part of the file the dialog holds now, because that is the
                   ' text its file-name ComboBox shows; First throws if no box shows it.
                   Dim shown = Path.GetFileName(dialog(h.Form).FileName)
                   Dim box = (From c As Control In f.Controls Where TypeOf c Is ComboBox AndAlso c.Text = shown).First()
                   ' A full path is typed, so the folder the dialog happens to show does not
                   ' matter.
                   box.Text = Path.Combine(h.Folder, name)
                   ' The AcceptButton is the dialog's Open or Save button.
                   DirectCast(f.AcceptButton, Button).PerformClick()
               End Sub
    End Function

    ''' <summary>Clicks a File menu item that first offers to save (answered No) and then asks for a file.</summary>
    Private Shared Sub Pick(h As Harness, item As ToolStripMenuItem, dialog As Func(Of Form1, FileDialog), name As String)
        ' The save prompt opens before the file dialog, so No is queued first; swapping the two
        ' answers would give each dialog the wrong answer.
        h.Answer(DialogResult.No)
        h.Answer(Choose(h, dialog, name))
        item.PerformClick()
    End Sub

    <Fact>
    Public Sub MissingInitialFileAnsweredYesGivesTheDefaults()
        Using h As New Harness()
            File.Delete(Harness.InitialFile)
            ' Two prompts come with a missing Initial.csv: an OK-only message, then the Yes/No
            ' confirmation that accepts the defaults.
            h.Answer(DialogResult.OK)
            h.Answer(DialogResult.Yes)
            Dim f = h.Start()
            ' Filtering Seen to message boxes checks that exactly these two appeared, in this
            ' order.
            Assert.Equal({"MessageBoxForm::OK", "MessageBoxForm:確認:Yes|No"}, h.Seen.Where(Function(s) s.StartsWith("MessageBox")))
            Assert.Equal(10, f.TrackBarLevel.Value)
            Assert.Equal("7k", f.cmbAdjStep.Text)
            Assert.Equal("50", f.Bank10Split.Text)
            Assert.Equal("HAM", f.cmdBank0.Text)
        End Using
    End Sub

    <Fact>
    Public Sub MissingBankFileAnsweredYesCreatesOne()
        Using h As New Harness()
            File.Delete(Path.Combine(h.Folder, "Bank.csv"))
            ' A missing Bank.csv takes three answers: the OK message, Yes to create a file, then
            ' the save dialog naming NewBank.csv.
            h.Answer(DialogResult.OK)
            h.Answer(DialogResult.Yes)
            h.Answer(Choose(h, Function(x) x.SaveFileDialogBank, "NewBank.csv"))
            Dim f = h.Start()
            ' The created file starts with a default channel at 126.2, which is what the grid's
            ' first row then shows.
            Assert.StartsWith("#TRUE#,#TRUE#,126.2,", File.ReadAllText(Path.Combine(h.Folder, "NewBank.csv")))
            Assert.Equal("AIR BAND", f.cmdBank0.Text)
            Assert.Equal("126.20000", CStr(f.DataGridViewBank(2, 0).Value))
            Assert.Equal({"COM1", "9600", "10s"}, {f.cmbPort.Text, f.cmbBps.Text, f.CmbPrioInterval.Text})
        End Using
    End Sub

    <Fact>
    Public Sub ClosingWithYesSavesTheFilesAndTheNextStartReadsThem()
        Using h As New Harness()
            Dim f = h.Start()
            f.Bank0Title.Text = "HAMS"
            f.TrackBarLevel.Value = 42
            ' Yes answers the save prompt on closing, so the edited title and level are written
            ' before the form goes.
            h.Answer(DialogResult.Yes)
            f.Close()
            Assert.Contains("""HAMS""", File.ReadAllText(Path.Combine(h.Folder, "Bank.csv")))
            ' A new Start builds a fresh Form1 from the same folder, so these values can only have
            ' come from the saved files.
            f = h.Start()
            Assert.Equal("HAMS", f.cmdBank0.Text)
            Assert.Equal(42, f.TrackBarLevel.Value)
        End Using
    End Sub

    <Fact>
    Public Sub OpeningAnotherBankFileShowsItsBanks()
        Using h As New Harness()
            File.WriteAllText(Path.Combine(h.Folder, "Other.csv"),
                "#TRUE#,#FALSE#,118.1,""OFF"",""AM"",""25k"",""OFF"",#2024-01-15#,#0001-01-01 14:30:00#,0,""BANK-A"",""AIR"",""0"",""APP"",""Approach""" & vbCrLf)
            File.WriteAllText(Path.Combine(h.Folder, "Broken.csv"), "#TRUE#,#FALSE#,118.1" & vbCrLf)
            Dim f = h.Start()
            Pick(h, f.バンクファイルを開くToolStripMenuItem, Function(x) x.OpenFileDialogBank, "Broken.csv")
            ' After the broken file, the Initial record still names Bank.csv, so a file that fails
            ' to load is not adopted.
            Assert.Equal("Bank.csv", h.Record("Initial", 1, "I_BankFile"))
            Pick(h, f.バンクファイルを開くToolStripMenuItem, Function(x) x.OpenFileDialogBank, "Other.csv")
            Assert.Equal("AIR", f.cmdBank0.Text)
            Assert.Equal("118.10000", CStr(f.DataGridViewBank(2, 0).Value))
        End Using
    End Sub

    <Fact>
    Public Sub SavingTheBankAsWritesTheNamedFile()
        Using h As New Harness()
            Dim f = h.Start()
            h.Answer(Choose(h, Function(x) x.SaveFileDialogBank, "Copy.csv"))
            f.バンクファイルを保存ToolStripMenuItem1.PerformClick()
            ' Four lines, the same as the number of DataBank entries before any copy.
            Assert.Equal(4, File.ReadAllLines(Path.Combine(h.Folder, "Copy.csv")).Length)
        End Using
    End Sub

    <Fact>
    Public Sub SavingTheSubtitlesAsWritesTheNamedFile()
        Using h As New Harness()
            Dim f = h.Start()
            h.Answer(Choose(h, Function(x) x.SaveFileDialogSubtitle, "Names.csv"))
            f.サブタイトルファイルを保存ToolStripMenuItem.PerformClick()
            Assert.Contains("""TOWER""", File.ReadAllText(Path.Combine(h.Folder, "Names.csv")))
        End Using
    End Sub

    <Fact>
    Public Sub BandFileMenuOpensSavesAsAndCreates()
        Using h As New Harness()
            ' Other.csv is the working Band.csv with the first title changed, so a successful open
            ' shows "MW" in column 7 of row 0.
            File.WriteAllText(Path.Combine(h.Folder, "Other.csv"), File.ReadAllText(Path.Combine(h.Folder, "Band.csv")).Replace("AM BCAST", "MW"))
            File.WriteAllText(Path.Combine(h.Folder, "Broken.csv"), "BAND-A,ON" & vbCrLf)
            Dim f = h.Start()
            Pick(h, f.バンドファイルを開くToolStripMenuItem, Function(x) x.OpenFileDialogBand, "Broken.csv")
            Assert.Equal("Band.csv", h.Record("Initial", 1, "I_BandFile"))
            Pick(h, f.バンドファイルを開くToolStripMenuItem, Function(x) x.OpenFileDialogBand, "Other.csv")
            Assert.Equal("MW", f.DataGridViewBand(7, 0).Value)
            h.Answer(Choose(h, Function(x) x.SaveFileDialogBand, "Copy.csv"))
            f.バンドファイルを保存ToolStripMenuItem1.PerformClick()
            ' Twenty lines, one for each of the twenty bands.
            Assert.Equal(20, File.ReadAllLines(Path.Combine(h.Folder, "Copy.csv")).Length)
            Pick(h, f.バンドファイルの作成ToolStripMenuItem, Function(x) x.SaveFileDialogBand, "New.csv")
            ' A created band file begins with the default first band.
            Assert.StartsWith("""BAND-A"",""ON"",""WAM"",""9k""", File.ReadAllText(Path.Combine(h.Folder, "New.csv")))
        End Using
    End Sub

    <Fact>
    Public Sub LogFileMenuOpensSavesAsAndCreates()
        Using h As New Harness()
            File.WriteAllText(Path.Combine(h.Folder, "Other.txt"), """older log""" & vbCrLf)
            ' An empty log is refused just like a broken bank file, so the Initial record keeps
            ' Log.txt.
            File.WriteAllText(Path.Combine(h.Folder, "Empty.txt"), "")
            Dim f = h.Start()
            Pick(h, f.ログファイルを開くToolStripMenuItem, Function(x) x.OpenFileDialogLog, "Empty.txt")
            Assert.Equal("Log.txt", h.Record("Initial", 1, "I_LogFile"))
            Pick(h, f.ログファイルを開くToolStripMenuItem, Function(x) x.OpenFileDialogLog, "Other.txt")
            Assert.Equal("older log", f.txtLog.Text)
            h.Answer(Choose(h, Function(x) x.SaveFileDialogLog, "Copy.txt"))
            f.ログファイルを保存ToolStripMenuItem1.PerformClick()
            Assert.Contains("older log", File.ReadAllText(Path.Combine(h.Folder, "Copy.txt")))
            Pick(h, f.ログファイルの作成ToolStripMenuItem, Function(x) x.SaveFileDialogLog, "New.txt")
            ' Creating a log empties the text box and writes the new file.
            Assert.Equal("", f.txtLog.Text)
            Assert.True(File.Exists(Path.Combine(h.Folder, "New.txt")))
        End Using
    End Sub

    <Fact>
    Public Sub SubtitleFileMenuOpensAndCreates()
        Using h As New Harness()
            ' Other.csv has three fields with quoted names, while Broken.csv has only two.
            File.WriteAllText(Path.Combine(h.Folder, "Other.csv"), "433,""UHF"",""Uhf call""" & vbCrLf)
            File.WriteAllText(Path.Combine(h.Folder, "Broken.csv"), "433,UHF" & vbCrLf)
            Dim f = h.Start()
            Pick(h, f.サブタイトルファイルを開くToolStripMenuItem, Function(x) x.OpenFileDialogSubtitle, "Broken.csv")
            Assert.Equal("Subtitle.csv", h.Record("Initial", 1, "I_SubtitleFile"))
            Pick(h, f.サブタイトルファイルを開くToolStripMenuItem, Function(x) x.OpenFileDialogSubtitle, "Other.csv")
            Assert.Equal("Uhf call", f.DataGridViewDataBase(2, 0).Value)
            Pick(h, f.サブタイトルファイルの作成ToolStripMenuItem, Function(x) x.SaveFileDialogSubtitle, "New.csv")
            ' A created subtitle file holds the default entries, including the TOWER pair.
            Assert.Contains("""TOWER"",""Tower""", File.ReadAllText(Path.Combine(h.Folder, "New.csv")))
        End Using
    End Sub

End Class
