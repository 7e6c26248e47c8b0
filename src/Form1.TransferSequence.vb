' Runs the radio's multi-step transfers (read all banks, write all banks, read band search, write
' band search) as chains of WinForms timers. Each step sets a shared string flag to "ON" and
' starts a 200 ms timer. That timer polls until the flag, or a matching End flag, shows the step
' is done, then disables itself and starts the next step or restores the form. While a transfer
' runs, the panels and the four transfer buttons are disabled. Timer18 blinks the active button
' and Timer20 shows progress on it; every end handler stops both.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form




    ''' <summary>
    ''' Read step for bank splits: loads the ten bank letters A to J into BankSplitStok and prepares
    ''' the raw read buffers. The flag is raised only after that, so the step starts with ready
    ''' data; Timer16 then polls for its end.
    ''' </summary>
    Private Sub ReadSplitAction()
        BankSplitStok(0) = "A"
        BankSplitStok(1) = "B"
        BankSplitStok(2) = "C"
        BankSplitStok(3) = "D"
        BankSplitStok(4) = "E"
        BankSplitStok(5) = "F"
        BankSplitStok(6) = "G"
        BankSplitStok(7) = "H"
        BankSplitStok(8) = "I"
        BankSplitStok(9) = "J"

        AR8600ReadSplitRawDataInitialization()
        AR8600ReadSplit = "ON"
        Timer16.Interval = 200
        Timer16.Enabled = True

    End Sub
    ''' <summary>
    ''' Waits for AR8600ReadSplit to drop to "OFF". The timer disables itself before calling
    ''' ReadAction, so the next step starts exactly once even if more ticks were queued.
    ''' </summary>
    Private Sub Timer16_Tick(sender As Object, e As EventArgs) Handles Timer16.Tick
        If AR8600ReadSplit = "OFF" Then
            Timer16.Enabled = False
            ReadAction()
        End If

    End Sub
    ''' <summary>
    ''' Final read step: the bank data read. Timer9 then waits on the separate AR8600ReadDataEnd
    ''' flag, not on AR8600ReadData.
    ''' </summary>
    Private Sub ReadAction()
        AR8600ReadRawDataInitialization()
        AR8600ReadData = "ON"
        Timer9.Interval = 200
        Timer9.Enabled = True

    End Sub
    ''' <summary>
    ''' Completion is signalled by AR8600ReadDataEnd becoming "ON". Setting it back to "OFF" first
    ''' keeps a later read from ending on its first tick.
    ''' </summary>
    Private Sub Timer9_Tick(sender As Object, e As EventArgs) Handles Timer9.Tick
        If AR8600ReadDataEnd = "ON" Then
            AR8600ReadDataEnd = "OFF"
            Timer9.Enabled = False
            Scan_GroupBox.Enabled = True
            Dial_GroupBox.Enabled = True
            Prio_GroupBox.Enabled = True
            Shift_GroupBox.Enabled = True
            Memo_GroupBox.Enabled = True
            cmdReadBank.Enabled = True
            cmdWriteBank.Enabled = True
            cmdReadSearch.Enabled = True
            cmdWriteSearch.Enabled = True
            ' Both indicator timers are stopped before the button text and colour are reset, so no
            ' later blink or progress tick repaints them.
            Timer18.Enabled = False
            Timer20.Enabled = False
            cmdReadBank.BackColor = Color.White
            cmdReadBank.Text = "READ ALL BANK"
            ' Builds the bank data and list display from the finished read. This runs before the
            ' priority fields below, which read DataBank(0).
            ARBankMake()
            BankMake("0", 0)
            Bank_ListBox()

            ' Resets priority to bank A, channel 0. It copies that entry's memory name and marks
            ' DataBank(0) as the priority entry before PrioMake runs.
            lblFunction.Text = 0
            lblPrioNo.Text = 0
            txtPrioBank.Text = "A"
            txtPrioCh.Text = 0
            txtPrioMemoryName.Text = DataBank(0).MemoryName
            DataBank(0).Prio = True
            PrioMake()

        End If

    End Sub
    ''' <summary>
    ''' Asks for confirmation. Only OK starts the write chain, which begins before the dialog form
    ''' is disposed.
    ''' </summary>
    Private Sub cmdWriteBank_Click(sender As Object, e As EventArgs) Handles cmdWriteBank.Click
        Dim Frm As New WriteBankForm
        Frm.ShowDialog()
        If Frm.DialogResult = Windows.Forms.DialogResult.OK Then
            Delete8600Action()
            Frm.Dispose()

        ElseIf Frm.DialogResult = Windows.Forms.DialogResult.Cancel Then
            Frm.Dispose()


        End If

    End Sub
    ''' <summary>
    ''' First step of the write chain: delete, then split (Timer12), then data (Timer17), then
    ''' titles (Timer10), then finish (Timer11). DelAllData holds 20 entries: upper-case A to J at
    ''' indices 0–9 and lower-case a to j at 10–19, each followed by "%%".
    ''' </summary>
    Private Sub Delete8600Action()

        DelAllData(0) = "A%%"
        DelAllData(1) = "B%%"
        DelAllData(2) = "C%%"
        DelAllData(3) = "D%%"
        DelAllData(4) = "E%%"
        DelAllData(5) = "F%%"
        DelAllData(6) = "G%%"
        DelAllData(7) = "H%%"
        DelAllData(8) = "I%%"
        DelAllData(9) = "J%%"

        DelAllData(10) = "a%%"
        DelAllData(11) = "b%%"
        DelAllData(12) = "c%%"
        DelAllData(13) = "d%%"
        DelAllData(14) = "e%%"
        DelAllData(15) = "f%%"
        DelAllData(16) = "g%%"
        DelAllData(17) = "h%%"
        DelAllData(18) = "i%%"
        DelAllData(19) = "j%%"


        ' Every write step raises its own flag together with Recieved = "OK". Timer20 shows
        ' RecievedNo as that step's progress.
        Delete8600 = "ON"
        Recieved = "OK"
        Timer12.Interval = 200
        Timer12.Enabled = True

        ' Locks every panel and transfer button so no second transfer can start mid-chain. Only
        ' Timer11's end handler unlocks them.
        Scan_GroupBox.Enabled = False
        Dial_GroupBox.Enabled = False
        Prio_GroupBox.Enabled = False
        Shift_GroupBox.Enabled = False
        Memo_GroupBox.Enabled = False
        cmdReadBank.Enabled = False
        cmdWriteBank.Enabled = False
        cmdReadSearch.Enabled = False
        cmdWriteSearch.Enabled = False

        ' The blink and progress timers start once for the whole write chain and keep running
        ' across its four steps.
        Timer18.Interval = 200
        Timer18.Enabled = True
        Timer20.Interval = 10
        Timer20.Enabled = True

    End Sub
    ''' <summary>
    ''' Moves to the split step once Delete8600 reads "OFF", disabling this timer first so the step
    ''' runs once.
    ''' </summary>
    Private Sub Timer12_Tick(sender As Object, e As EventArgs) Handles Timer12.Tick
        If Delete8600 = "OFF" Then
            Timer12.Enabled = False
            Split8600Action()

        End If

    End Sub

    ''' <summary>
    ''' Builds 20 split entries from the form's current controls, as the bank letter followed by the
    ''' control's text. For example, if cmbBank0Split.Text is "50", SplitData(0) becomes "A50".
    ''' Indices 0–9 come from the cmbBank0–9Split controls, and 10–19 use lower-case letters with
    ''' Bank10–19Split.
    ''' </summary>
    Private Sub Split8600Action()

        SplitData(0) = "A" & cmbBank0Split.Text
        SplitData(1) = "B" & cmbBank1Split.Text
        SplitData(2) = "C" & cmbBank2Split.Text
        SplitData(3) = "D" & cmbBank3Split.Text
        SplitData(4) = "E" & cmbBank4Split.Text
        SplitData(5) = "F" & cmbBank5Split.Text
        SplitData(6) = "G" & cmbBank6Split.Text
        SplitData(7) = "H" & cmbBank7Split.Text
        SplitData(8) = "I" & cmbBank8Split.Text
        SplitData(9) = "J" & cmbBank9Split.Text

        SplitData(10) = "a" & Bank10Split.Text
        SplitData(11) = "b" & Bank11Split.Text
        SplitData(12) = "c" & Bank12Split.Text
        SplitData(13) = "d" & Bank13Split.Text
        SplitData(14) = "e" & Bank14Split.Text
        SplitData(15) = "f" & Bank15Split.Text
        SplitData(16) = "g" & Bank16Split.Text
        SplitData(17) = "h" & Bank17Split.Text
        SplitData(18) = "i" & Bank18Split.Text
        SplitData(19) = "j" & Bank19Split.Text
        Split8600 = "ON"
        Recieved = "OK"
        Timer17.Interval = 200
        Timer17.Enabled = True

    End Sub
    ''' <summary>
    ''' Moves to the data write once Split8600 reads "OFF".
    ''' </summary>
    Private Sub Timer17_Tick(sender As Object, e As EventArgs) Handles Timer17.Tick
        If Split8600 = "OFF" Then
            Timer17.Enabled = False
            WriteAction()

        End If
    End Sub
    ''' <summary>
    ''' ARWriteDataMake must build the outgoing data before Write8600 is raised. Progress for this
    ''' step is shown against Data_Size rather than a fixed 20.
    ''' </summary>
    Private Sub WriteAction()
        ARWriteDataMake()
        Write8600 = "ON"
        Recieved = "OK"
        Timer10.Interval = 200
        Timer10.Enabled = True

    End Sub
    ''' <summary>
    ''' Moves to the title write once Write8600 reads "OFF".
    ''' </summary>
    Private Sub Timer10_Tick(sender As Object, e As EventArgs) Handles Timer10.Tick
        If Write8600 = "OFF" Then
            Timer10.Enabled = False
            WriteTitleAction()
        End If
    End Sub
    ''' <summary>
    ''' Builds the title data, then raises WriteTitle8600 for the last write step.
    ''' </summary>
    Private Sub WriteTitleAction()
        ARWriteTitleDataMake()
        WriteTitle8600 = "ON"
        Recieved = "OK"
        Timer11.Interval = 200
        Timer11.Enabled = True

    End Sub
    ''' <summary>
    ''' End of the write chain. It unlocks the form and restores the button, but unlike the read
    ''' ends it rebuilds no lists.
    ''' </summary>
    Private Sub Timer11_Tick(sender As Object, e As EventArgs) Handles Timer11.Tick
        If WriteTitle8600 = "OFF" Then
            Timer11.Enabled = False
            Scan_GroupBox.Enabled = True
            Dial_GroupBox.Enabled = True
            Prio_GroupBox.Enabled = True
            Shift_GroupBox.Enabled = True
            Memo_GroupBox.Enabled = True
            cmdReadBank.Enabled = True
            cmdWriteBank.Enabled = True
            cmdReadSearch.Enabled = True
            cmdWriteSearch.Enabled = True
            Timer18.Enabled = False
            Timer20.Enabled = False
            cmdWriteBank.BackColor = Color.White
            cmdWriteBank.Text = "WRITE ALL BANK"

        End If
    End Sub


    ''' <summary>
    ''' Only OK starts the band-search read.
    ''' </summary>
    Private Sub cmdReadSearch_Click(sender As Object, e As EventArgs) Handles cmdReadSearch.Click
        Dim Frm As New ReadSearchForm
        Frm.ShowDialog()
        If Frm.DialogResult = Windows.Forms.DialogResult.OK Then

            ReadSearch()
            Frm.Dispose()

        ElseIf Frm.DialogResult = Windows.Forms.DialogResult.Cancel Then
            Frm.Dispose()


        End If

    End Sub
    ''' <summary>
    ''' Single-step transfer: clears the search buffers, raises the flag, and locks the form like
    ''' the bank transfers do. Timer13 waits on AR8600ReadSearchDataEnd.
    ''' </summary>
    Private Sub ReadSearch()
        AR8600SearchRawDataInitialization()
        AR8600ReadSearchData = "ON"
        Timer13.Interval = 200
        Timer13.Enabled = True
        Scan_GroupBox.Enabled = False
        Dial_GroupBox.Enabled = False
        Prio_GroupBox.Enabled = False
        Shift_GroupBox.Enabled = False
        Memo_GroupBox.Enabled = False
        cmdReadBank.Enabled = False
        cmdWriteBank.Enabled = False
        cmdReadSearch.Enabled = False
        cmdWriteSearch.Enabled = False

        Timer18.Interval = 200
        Timer18.Enabled = True
        Timer20.Interval = 10
        Timer20.Enabled = True

    End Sub
    ''' <summary>
    ''' Resets the End flag so the next search read does not finish at once. It then restores the
    ''' form and builds and shows the band data, with lblFunction set to "BAND".
    ''' </summary>
    Private Sub Timer13_Tick(sender As Object, e As EventArgs) Handles Timer13.Tick
        If AR8600ReadSearchDataEnd = "ON" Then
            AR8600ReadSearchDataEnd = "OFF"
            Timer13.Enabled = False
            Scan_GroupBox.Enabled = True
            Dial_GroupBox.Enabled = True
            Prio_GroupBox.Enabled = True
            Shift_GroupBox.Enabled = True
            Memo_GroupBox.Enabled = True
            cmdReadBank.Enabled = True
            cmdWriteBank.Enabled = True
            cmdReadSearch.Enabled = True
            cmdWriteSearch.Enabled = True
            Timer18.Enabled = False
            Timer20.Enabled = False
            cmdReadSearch.BackColor = Color.White
            cmdReadSearch.Text = "READ BAND SEARCH"
            DataBandDataMake()
            lblFunction.Text = "BAND"
            Band_ListBox()

        End If


    End Sub
    ''' <summary>
    ''' Only OK starts the band-search write.
    ''' </summary>
    Private Sub cmdWriteSearch_Click(sender As Object, e As EventArgs) Handles cmdWriteSearch.Click
        Dim Frm As New WriteSearchForm
        Frm.ShowDialog()
        If Frm.DialogResult = Windows.Forms.DialogResult.OK Then

            WriteSearchAction()
            Frm.Dispose()

        ElseIf Frm.DialogResult = Windows.Forms.DialogResult.Cancel Then
            Frm.Dispose()


        End If

    End Sub
    ''' <summary>
    ''' Builds the search data before raising WriteSearch8600, so the step starts with it ready. The
    ''' rest of the setup matches the other single-step transfers.
    ''' </summary>
    Private Sub WriteSearchAction()
        ARWriteSearchDataMake()
        WriteSearch8600 = "ON"
        Recieved = "OK"
        Timer15.Interval = 200
        Timer15.Enabled = True
        Scan_GroupBox.Enabled = False
        Dial_GroupBox.Enabled = False
        Prio_GroupBox.Enabled = False
        Shift_GroupBox.Enabled = False
        Memo_GroupBox.Enabled = False
        cmdReadBank.Enabled = False
        cmdWriteBank.Enabled = False
        cmdReadSearch.Enabled = False
        cmdWriteSearch.Enabled = False

        Timer18.Interval = 200
        Timer18.Enabled = True
        Timer20.Interval = 10
        Timer20.Enabled = True

    End Sub
    ''' <summary>
    ''' Ends the band-search write once WriteSearch8600 reads "OFF", then unlocks the form and
    ''' restores the button.
    ''' </summary>
    Private Sub Timer15_Tick(sender As Object, e As EventArgs) Handles Timer15.Tick
        If WriteSearch8600 = "OFF" Then
            Timer15.Enabled = False
            Scan_GroupBox.Enabled = True
            Dial_GroupBox.Enabled = True
            Prio_GroupBox.Enabled = True
            Shift_GroupBox.Enabled = True
            Memo_GroupBox.Enabled = True
            cmdReadBank.Enabled = True
            cmdWriteBank.Enabled = True
            cmdReadSearch.Enabled = True
            cmdWriteSearch.Enabled = True
            Timer18.Enabled = False
            Timer20.Enabled = False
            cmdWriteSearch.BackColor = Color.White
            cmdWriteSearch.Text = "WRITE BAND SEARCH"
        End If


    End Sub
    ''' <summary>
    ''' Blinks the button of the running transfer every 200 ms. The step timer that is enabled says
    ''' which transfer runs: Timer8, Timer16 and Timer9 for READ ALL BANK, Timer12, Timer17, Timer10
    ''' and Timer11 for WRITE ALL BANK, Timer13 for READ BAND SEARCH and Timer15 for WRITE BAND
    ''' SEARCH. The end handlers stop this timer and set the button back to White.
    ''' </summary>
    Private Sub Timer18_Tick(sender As Object, e As EventArgs) Handles Timer18.Tick
        Dim FlashColor As Color

        '転送中ボタンの点滅処理
        If Flashing = "OFF" Then
            ' Flashing flips on each tick, so one full on/off cycle takes two ticks (400 ms at 200
            ' ms). Color3 is the green component and must lie in 0–255, or FromArgb throws.
            Flashing = "ON"
            FlashColor = Color.FromArgb(255, Color3, 0)
        Else
            Flashing = "OFF"
            FlashColor = Color.White
        End If

        ' ElseIf order means the first enabled group wins. Only one chain can be running because
        ' the buttons that start the others are disabled.
        If Timer8.Enabled = True Or Timer16.Enabled = True Or Timer9.Enabled = True Then
            cmdReadBank.BackColor = FlashColor
        ElseIf Timer12.Enabled = True Or Timer17.Enabled = True Or Timer10.Enabled = True Or Timer11.Enabled = True Then
            cmdWriteBank.BackColor = FlashColor
        ElseIf Timer13.Enabled = True Then
            cmdReadSearch.BackColor = FlashColor
        ElseIf Timer15.Enabled = True Then
            cmdWriteSearch.BackColor = FlashColor
        End If

    End Sub
    ''' <summary>
    ''' Shows the progress of the running step on its button every 10 ms. Each step has its own
    ''' counter: ARTitleNo, ARSplitNo and ARReadNo count the replies of the reads, ARReadSearchNo
    ''' those of the band-search read, and RecievedNo the acknowledgements of every write step. The
    ''' end handlers stop this timer and put the button text back.
    ''' </summary>
    Private Sub Timer20_Tick(sender As Object, e As EventArgs) Handles Timer20.Tick

        '転送中ボタンの進行表示
        If Timer8.Enabled = True Then
            cmdReadBank.Text = "READ TITLE " & ARTitleNo & "/20"
        ElseIf Timer16.Enabled = True Then
            cmdReadBank.Text = "READ SPLIT " & ARSplitNo & "/10"
        ElseIf Timer9.Enabled = True Then
            ' No total is shown for the bank read, only the running ARReadNo count.
            cmdReadBank.Text = "READ BANK " & ARReadNo
        ElseIf Timer12.Enabled = True Then
            cmdWriteBank.Text = "DELETE BANK " & RecievedNo & "/20"
        ElseIf Timer17.Enabled = True Then
            cmdWriteBank.Text = "WRITE SPLIT " & RecievedNo & "/20"
        ElseIf Timer10.Enabled = True Then
            ' Data_Size is the total for the data-write step, unlike the fixed 20 of the delete,
            ' split and title steps.
            cmdWriteBank.Text = "WRITE BANK " & RecievedNo & "/" & Data_Size
        ElseIf Timer11.Enabled = True Then
            cmdWriteBank.Text = "WRITE TITLE " & RecievedNo & "/20"
        ElseIf Timer13.Enabled = True Then
            cmdReadSearch.Text = "READ BAND " & ARReadSearchNo & "/20"
        ElseIf Timer15.Enabled = True Then
            cmdWriteSearch.Text = "WRITE BAND " & RecievedNo & "/20"
        End If

    End Sub
End Class
