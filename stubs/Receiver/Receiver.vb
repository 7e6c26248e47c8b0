' Stand-in for the AR8600 communications receiver and its cable.
'
' A small console program that plays the receiver on one end of a pseudo-terminal pair made by
' socat (raw, echo off). It reads command lines ending CR LF and answers each with exactly one
' line ending CR LF (MA answers ten, EX answers none), from its own state:
' a tuned frequency and settings, 20 memory banks with titles and splits, 1000 memory channels
' and 20 search bands, loaded from a small seed file at start and changed by write commands.
' While a hardware scan (MSx / SSx) runs it also sends, every 200 ms, an LC line for the next
' active frequency in that bank or band. Active frequencies are given on the command line.
'
' Usage: mono AR8600Stand-in.exe <pty path> <seed file> [active MHz ...]
Option Strict On
Option Explicit On

Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Threading

Module Receiver

    ''' <summary>Bank and search-band letters in the receiver's order: index 0-9 A-J, 10-19 a-j.</summary>
    Private Const Letters As String = "ABCDEFGHIJabcdefghij"
    Private Const ModeNames As String = "WFM NFM AM USB LSB CW SFM WAM NAM"
    Private Const LevelOpen As Integer = &HA0
    Private Const LevelOpenAtt As Integer = &H80
    Private Const LevelNoise As Integer = &H10
    Private Const ScanTickMs As Integer = 200

    Private Class Channel
        Public Hz As Long
        Public StepHz As Long = 12500
        Public Auto As Integer
        Public Mode As Integer = 1
        Public Att As Integer
        Public Title As String = ""
    End Class

    Private Class SearchBand
        Public LowHz As Long
        Public HighHz As Long
        Public StepHz As Long = 5000
        Public Auto As Integer = 1
        Public Mode As Integer = 1
        Public Att As Integer
        Public Title As String = ""
    End Class

    ' ---- the receiver's state; every access holds Gate ----
    Private ReadOnly Gate As New Object()
    Private ReadOnly Titles(19) As String
    ''' <summary>Channels in banks A-J; bank a-j (index + 10) holds 100 minus that.</summary>
    Private ReadOnly UpperSize(9) As Integer
    ''' <summary>Memory channels by key letter + two digits, e.g. "A05".</summary>
    Private ReadOnly Memory As New Dictionary(Of String, Channel)()
    Private ReadOnly Bands(19) As SearchBand
    Private ReadOnly Active As New List(Of Long)()

    Private TunedHz As Long = 145500000
    Private TunedMode As Integer = 1
    Private TunedAuto As Integer = 1
    Private TunedAtt As Integer
    Private TunedStepHz As Long = 12500
    Private NoiseLimit As Integer
    Private Afc As Integer
    Private Shift As String = ""
    Private LcdLevel As String = ""
    Private ScanDelay As String = ""
    Private ScanPause As String = ""

    ''' <summary>Next memory slot (0-999) the MA page walk sends.</summary>
    Private WalkSlot As Integer
    ''' <summary>"" when idle, "MR" for a memory-bank scan, "SS" for a search-band scan.</summary>
    Private ScanKind As String = ""
    Private ScanIndex As Integer
    Private ScanTurn As Integer
    Private Finished As Boolean

    Private Output As FileStream
    Private LineEncoding As Encoding

    Function Main(ByVal args As String()) As Integer
        If args.Length < 2 Then
            Console.Error.WriteLine("usage: mono AR8600Stand-in.exe <pty path> <seed file> [active MHz ...]")
            Return 2
        End If
        For i = 0 To 19
            Titles(i) = "BANK-" & Letters(i)
            Bands(i) = New SearchBand()
        Next
        For i = 0 To 9
            UpperSize(i) = 50
        Next
        Try
            LoadSeed(args(1))
            For i = 2 To args.Length - 1
                Active.Add(MHzToHz(args(i)))
            Next
        Catch ex As Exception
            Console.Error.WriteLine("AR8600 stand-in: " & ex.Message)
            Return 2
        End Try

        ' The receiver's titles are Shift-JIS, as the program reads them (code page 932).
        Try
            LineEncoding = Encoding.GetEncoding(932)
        Catch ex As Exception
            LineEncoding = Encoding.GetEncoding(28591)
        End Try

        ' Two plain streams on the same pty: one blocks in Read while the other writes.
        Dim input As New FileStream(args(0), FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
        Output = New FileStream(args(0), FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
        Console.Error.WriteLine("AR8600 stand-in on " & args(0) & ", " & Memory.Count & " channels, active: " &
                                String.Join(" ", Active.ConvertAll(Function(hz) HzToMHz(hz))))

        Dim scanTimer As New System.Threading.Timer(AddressOf ScanTick, Nothing, ScanTickMs, ScanTickMs)
        Try
            Do
                Dim command As String = ReadCommand(input)
                If command Is Nothing Then Exit Do
                SyncLock Gate
                    Dim replies As List(Of String) = Answer(command)
                    For Each reply In replies
                        SendLine(reply)
                    Next
                End SyncLock
            Loop
        Finally
            SyncLock Gate
                Finished = True
            End SyncLock
            scanTimer.Dispose()
        End Try
        Return 0
    End Function

    ''' <summary>One command line without its CR LF, or Nothing when the other end has gone.</summary>
    Private Function ReadCommand(ByVal input As Stream) As String
        Dim bytes As New List(Of Byte)()
        Do
            Dim b As Integer
            Try
                b = input.ReadByte()
            Catch ex As IOException
                b = -1
            End Try
            If b < 0 Then
                If bytes.Count = 0 Then Return Nothing
                Exit Do
            End If
            If b = 10 Then Exit Do
            bytes.Add(CByte(b))
        Loop
        Do While bytes.Count > 0 AndAlso bytes(bytes.Count - 1) = 13
            bytes.RemoveAt(bytes.Count - 1)
        Loop
        Return LineEncoding.GetString(bytes.ToArray())
    End Function

    ''' <summary>Sends one whole line; callers hold Gate, so lines never interleave.</summary>
    Private Sub SendLine(ByVal text As String)
        Dim data As Byte() = LineEncoding.GetBytes(text & vbCr & vbLf)
        Output.Write(data, 0, data.Length)
        Output.Flush()
    End Sub

    ''' <summary>The reply lines for one command; none for EX.</summary>
    Private Function Answer(ByVal command As String) As List(Of String)
        Dim replies As New List(Of String)()
        Dim head As String = If(command.Length >= 2, command.Substring(0, 2), command)
        Dim rest As String = If(command.Length > 2, command.Substring(2), "")

        ' A title, split or search transfer, a memory write or a scan start begins a new
        ' transfer, so the next MA page walk starts again from the first channel (A00).
        Select Case head
            Case "TB", "MW", "SR", "SE", "MQ", "MX", "MS", "SS"
                WalkSlot = 0
        End Select

        Select Case head
            Case "EX"
                ' EX leaves remote control: no reply, and the receiver stays on for the next session.
                If rest = "" Then
                    ScanKind = ""
                    Return replies
                End If
                replies.Add("")
            Case "LM"
                replies.Add("LM%" & SignalLevel().ToString("X2"))
            Case "MA"
                For n = 1 To 10
                    replies.Add(MemoryLine(WalkSlot))
                    WalkSlot = (WalkSlot + 1) Mod 1000
                Next
            Case "TB"
                replies.Add(TitleCommand(rest))
            Case "MW"
                replies.Add(SplitCommand(rest))
            Case "MQ"
                ClearBank(rest)
                replies.Add("")
            Case "MX"
                WriteChannel(rest)
                replies.Add("")
            Case "SR"
                replies.Add(SearchLine(rest))
            Case "SE"
                WriteSearch(rest)
                replies.Add("")
            Case "MS", "SS"
                Dim i As Integer = LetterIndex(rest)
                If i >= 0 Then
                    ScanKind = If(head = "MS", "MR", "SS")
                    ScanIndex = i
                    ScanTurn = 0
                    TunedHz = ScanRestHz()
                End If
                replies.Add("")
            Case "VF"
                ' Any VF ends a hardware scan; with a frequency it also tunes there.
                ScanKind = ""
                If rest <> "" Then
                    Dim hz As Long
                    If TryMHz(rest, hz) Then TunedHz = hz
                End If
                replies.Add("")
            Case "MD"
                Dim m As Integer
                If Integer.TryParse(rest, m) AndAlso m >= 0 AndAlso m <= 8 Then
                    TunedMode = m
                    TunedAuto = 0
                End If
                replies.Add("")
            Case "AU"
                TunedAuto = If(rest = "1", 1, 0)
                replies.Add("")
            Case "ST"
                Dim hz As Long
                If TryKHz(rest, hz) AndAlso hz > 0 Then TunedStepHz = hz
                replies.Add("")
            Case "AT"
                TunedAtt = If(rest = "1", 1, 0)
                replies.Add("")
            Case "NL"
                NoiseLimit = If(rest = "1", 1, 0)
                replies.Add("")
            Case "AF"
                Afc = If(rest = "1", 1, 0)
                replies.Add("")
            Case "SH"
                Shift = rest
                replies.Add("")
            Case "LB"
                LcdLevel = rest
                replies.Add("")
            Case "DD"
                ScanDelay = rest
                replies.Add("")
            Case "DP"
                ScanPause = rest
                replies.Add("")
            Case Else
                replies.Add("")
        End Select
        Return replies
    End Function

    ' ---- level ----

    Private Function SignalLevel() As Integer
        If Not Active.Contains(TunedHz) Then Return LevelNoise
        Return If(TunedAtt = 1, LevelOpenAtt, LevelOpen)
    End Function

    ' ---- banks: titles, splits, channels ----

    Private Function LetterIndex(ByVal text As String) As Integer
        If text.Length < 1 Then Return -1
        Return Letters.IndexOf(text(0))
    End Function

    ''' <summary>Channels bank i holds: A-J their split, a-j the rest of the pair's 100.</summary>
    Private Function BankSize(ByVal i As Integer) As Integer
        Return If(i < 10, UpperSize(i), 100 - UpperSize(i - 10))
    End Function

    Private Function TitleCommand(ByVal rest As String) As String
        Dim i As Integer = LetterIndex(rest)
        If i < 0 Then Return ""
        If rest.Length = 1 Then Return "TB" & Letters(i) & Titles(i)
        Titles(i) = rest.Substring(1)
        Return ""
    End Function

    ''' <summary>"MWx" reads "MW x:nn y:mm"; "MWxnn" gives bank x nn channels, its partner the rest.</summary>
    Private Function SplitCommand(ByVal rest As String) As String
        Dim i As Integer = LetterIndex(rest)
        If i < 0 Then Return ""
        Dim partner As Integer = (i + 10) Mod 20
        If rest.Length = 1 Then
            Return "MW " & Letters(i) & ":" & BankSize(i).ToString("00") & " " &
                   Letters(partner) & ":" & BankSize(partner).ToString("00")
        End If
        Dim n As Integer
        If Integer.TryParse(rest.Substring(1), n) AndAlso n >= 10 AndAlso n <= 90 AndAlso n Mod 10 = 0 Then
            UpperSize(i Mod 10) = If(i < 10, n, 100 - n)
        End If
        Return ""
    End Function

    Private Sub ClearBank(ByVal rest As String)
        Dim i As Integer = LetterIndex(rest)
        If i < 0 Then Return
        Dim gone As New List(Of String)()
        For Each key In Memory.Keys
            If key(0) = Letters(i) Then gone.Add(key)
        Next
        For Each key In gone
            Memory.Remove(key)
        Next
    End Sub

    ''' <summary>The MA line for memory slot 0-999: banks A..J then a..j, each 0..size-1.</summary>
    Private Function MemoryLine(ByVal slot As Integer) As String
        Dim bank As Integer = 0
        Do While slot >= BankSize(bank)
            slot -= BankSize(bank)
            bank += 1
        Loop
        Dim key As String = Letters(bank) & slot.ToString("00")
        Dim c As Channel = Nothing
        If Not Memory.TryGetValue(key, c) Then Return "MX" & key & " ---"
        Return "MX" & key & " MP0 RF" & c.Hz.ToString("0000000000") & " ST" & c.StepHz.ToString("000000") &
               " AU" & c.Auto & " MD" & c.Mode & " AT" & c.Att & " TM" & c.Title
    End Function

    ''' <summary>"x nn RF&lt;MHz&gt; AU&lt;n&gt; [MD&lt;n&gt; ST&lt;kHz&gt;] AT&lt;n&gt; TM&lt;title&gt;" (fields optional but RF).</summary>
    Private Sub WriteChannel(ByVal rest As String)
        If rest.Length < 3 OrElse LetterIndex(rest) < 0 Then Return
        Dim ch As Integer
        If Not Integer.TryParse(rest.Substring(1, 2), NumberStyles.None, CultureInfo.InvariantCulture, ch) Then Return
        Dim key As String = rest.Substring(0, 3)
        Dim fields As Dictionary(Of String, String) = FieldsOf(rest.Substring(3), "TM")
        Dim c As Channel = Nothing
        If Not Memory.TryGetValue(key, c) Then
            If Not fields.ContainsKey("RF") Then Return
            c = New Channel()
        End If
        Dim v As String = Nothing
        Dim hz As Long
        If fields.TryGetValue("RF", v) Then
            If Not TryMHz(v, hz) Then Return
            c.Hz = hz
        End If
        If fields.TryGetValue("ST", v) AndAlso TryKHz(v, hz) AndAlso hz > 0 Then c.StepHz = hz
        If fields.TryGetValue("AU", v) Then c.Auto = If(v = "1", 1, 0)
        If fields.TryGetValue("MD", v) Then c.Mode = ModeOf(v)
        If fields.TryGetValue("AT", v) Then c.Att = If(v = "1", 1, 0)
        If fields.TryGetValue("TM", v) Then c.Title = v
        Memory(key) = c
    End Sub

    ' ---- search bands ----

    Private Function SearchLine(ByVal rest As String) As String
        Dim i As Integer = LetterIndex(rest)
        If i < 0 Then Return ""
        Dim b As SearchBand = Bands(i)
        Return "SR" & Letters(i) & " SL" & b.LowHz.ToString("0000000000") & " SU" & b.HighHz.ToString("0000000000") &
               " ST" & b.StepHz.ToString("000000") & " AU" & b.Auto & " MD" & b.Mode & " AT" & b.Att & " TT" & b.Title
    End Function

    ''' <summary>"x SL&lt;MHz&gt; SU&lt;MHz&gt; ST&lt;kHz&gt; AU&lt;n&gt; MD&lt;n&gt; AT&lt;n&gt; TT&lt;title&gt;".</summary>
    Private Sub WriteSearch(ByVal rest As String)
        Dim i As Integer = LetterIndex(rest)
        If i < 0 Then Return
        Dim fields As Dictionary(Of String, String) = FieldsOf(rest.Substring(1), "TT")
        Dim b As SearchBand = Bands(i)
        Dim v As String = Nothing
        Dim hz As Long
        If fields.TryGetValue("SL", v) AndAlso TryMHz(v, hz) Then b.LowHz = hz
        If fields.TryGetValue("SU", v) AndAlso TryMHz(v, hz) Then b.HighHz = hz
        If fields.TryGetValue("ST", v) AndAlso TryKHz(v, hz) AndAlso hz > 0 Then b.StepHz = hz
        If fields.TryGetValue("AU", v) Then b.Auto = If(v = "1", 1, 0)
        If fields.TryGetValue("MD", v) Then b.Mode = ModeOf(v)
        If fields.TryGetValue("AT", v) Then b.Att = If(v = "1", 1, 0)
        If fields.TryGetValue("TT", v) Then b.Title = v
    End Sub

    ''' <summary>
    ''' Splits " K1v1 K2v2 ... &lt;titleKey&gt;title" into key/value pairs: two-letter keys, the title
    ''' running from its key to the end of the line (it may hold spaces).
    ''' </summary>
    Private Function FieldsOf(ByVal text As String, ByVal titleKey As String) As Dictionary(Of String, String)
        Dim result As New Dictionary(Of String, String)()
        Dim at As Integer = (" " & text).IndexOf(" " & titleKey, StringComparison.Ordinal)
        Dim head As String = text
        If at >= 0 Then
            result(titleKey) = (" " & text).Substring(at + 1 + titleKey.Length)
            head = (" " & text).Substring(0, at)
        End If
        For Each token In head.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            If token.Length >= 2 Then result(token.Substring(0, 2)) = token.Substring(2)
        Next
        Return result
    End Function

    ' ---- hardware scan ----

    ''' <summary>Active frequencies in the scanned bank's channels or band's range, with channel numbers.</summary>
    Private Function ScanHits() As List(Of KeyValuePair(Of Long, Integer))
        Dim hits As New List(Of KeyValuePair(Of Long, Integer))()
        If ScanKind = "MR" Then
            For ch = 0 To BankSize(ScanIndex) - 1
                Dim c As Channel = Nothing
                If Memory.TryGetValue(Letters(ScanIndex) & ch.ToString("00"), c) AndAlso Active.Contains(c.Hz) Then
                    hits.Add(New KeyValuePair(Of Long, Integer)(c.Hz, ch))
                End If
            Next
        ElseIf ScanKind = "SS" Then
            Dim b As SearchBand = Bands(ScanIndex)
            Dim sorted As New List(Of Long)(Active)
            sorted.Sort()
            For Each hz In sorted
                If hz >= b.LowHz AndAlso hz <= b.HighHz Then hits.Add(New KeyValuePair(Of Long, Integer)(hz, 0))
            Next
        End If
        Return hits
    End Function

    ''' <summary>Where a scan with nothing to stop on rests: the band's low edge, or the bank's first channel.</summary>
    Private Function ScanRestHz() As Long
        If ScanKind = "SS" Then Return Bands(ScanIndex).LowHz
        For ch = 0 To BankSize(ScanIndex) - 1
            Dim c As Channel = Nothing
            If Memory.TryGetValue(Letters(ScanIndex) & ch.ToString("00"), c) Then Return c.Hz
        Next
        Return TunedHz
    End Function

    ''' <summary>Every 200 ms of a scan: stop on the next active frequency and report it in an LC line.</summary>
    Private Sub ScanTick(ByVal state As Object)
        SyncLock Gate
            If Finished OrElse ScanKind = "" Then Return
            Dim hits As List(Of KeyValuePair(Of Long, Integer)) = ScanHits()
            If hits.Count = 0 Then
                TunedHz = ScanRestHz()
                Return
            End If
            Dim hit As KeyValuePair(Of Long, Integer) = hits(ScanTurn Mod hits.Count)
            ScanTurn += 1
            TunedHz = hit.Key
            Try
                If ScanKind = "MR" Then
                    SendLine("LC MR " & Letters(ScanIndex) & "  " & hit.Value.ToString("00") & " RF" & hit.Key.ToString("0000000000"))
                Else
                    SendLine("LC SS" & Letters(ScanIndex) & " 00 RF" & hit.Key.ToString("0000000000"))
                End If
            Catch ex As IOException
                ScanKind = ""
            End Try
        End SyncLock
    End Sub

    ' ---- numbers ----

    Private Function ModeOf(ByVal text As String) As Integer
        Dim n As Integer
        If Integer.TryParse(text, n) AndAlso n >= 0 AndAlso n <= 8 Then Return n
        Dim names As String() = ModeNames.Split(" "c)
        Dim i As Integer = Array.IndexOf(names, text.ToUpperInvariant())
        If i < 0 Then Throw New FormatException("unknown mode " & text)
        Return i
    End Function

    Private Function TryMHz(ByVal text As String, ByRef hz As Long) As Boolean
        Dim v As Decimal
        If Not Decimal.TryParse(text.Trim().Replace(","c, "."c), NumberStyles.Float, CultureInfo.InvariantCulture, v) Then Return False
        If v < 0 OrElse v > 9999 Then Return False
        hz = CLng(Math.Round(v * 1000000D))
        Return True
    End Function

    ''' <summary>Kilohertz as the program sends them ("12.5", "25k"), to hertz.</summary>
    Private Function TryKHz(ByVal text As String, ByRef hz As Long) As Boolean
        Dim v As Decimal
        Dim t As String = text.Trim().TrimEnd("k"c, "K"c).Replace(","c, "."c)
        If Not Decimal.TryParse(t, NumberStyles.Float, CultureInfo.InvariantCulture, v) Then Return False
        If v < 0 OrElse v > 999999 Then Return False
        hz = CLng(Math.Round(v * 1000D))
        Return True
    End Function

    Private Function MHzToHz(ByVal text As String) As Long
        Dim hz As Long
        If Not TryMHz(text, hz) Then Throw New FormatException("not a frequency in MHz: " & text)
        Return hz
    End Function

    Private Function KHzToHz(ByVal text As String) As Long
        Dim hz As Long
        If Not TryKHz(text, hz) Then Throw New FormatException("not a step in kHz: " & text)
        Return hz
    End Function

    Private Function HzToMHz(ByVal hz As Long) As String
        Return (hz / 1000000D).ToString("0.0#####", CultureInfo.InvariantCulture)
    End Function

    Private Function Flag(ByVal text As String) As Integer
        If text = "1" Then Return 1
        If text = "0" Then Return 0
        Throw New FormatException("expected 0 or 1, not " & text)
    End Function

    ' ---- seed file (format: see the comments at the top of seed.txt) ----

    ''' <summary>The first n whitespace-separated words of a line, then the rest of it (may be "").</summary>
    Private Function Words(ByVal line As String, ByVal n As Integer) As String()
        Dim result(n) As String
        Dim rest As String = line.Trim()
        For k = 0 To n - 1
            Dim gap As Integer = rest.IndexOfAny(New Char() {" "c, ControlChars.Tab})
            If gap < 0 Then
                result(k) = rest
                rest = ""
            Else
                result(k) = rest.Substring(0, gap)
                rest = rest.Substring(gap).TrimStart()
            End If
        Next
        result(n) = rest
        Return result
    End Function

    Private Sub LoadSeed(ByVal path As String)
        Dim number As Integer = 0
        For Each raw In File.ReadAllLines(path, Encoding.UTF8)
            number += 1
            Dim line As String = raw.Trim()
            If line = "" OrElse line.StartsWith("#") Then Continue For
            Try
                Dim w As String() = Words(line, 1)
                Select Case w(0).ToLowerInvariant()
                    Case "title"
                        w = Words(line, 2)
                        Titles(SeedLetter(w(1))) = w(2)
                    Case "split"
                        w = Words(line, 3)
                        Dim i As Integer = SeedLetter(w(1))
                        Dim n As Integer = Integer.Parse(w(2), CultureInfo.InvariantCulture)
                        If i >= 10 OrElse n < 10 OrElse n > 90 OrElse n Mod 10 <> 0 Then
                            Throw New FormatException("split takes A-J and 10..90 in tens")
                        End If
                        UpperSize(i) = n
                    Case "channel"
                        w = Words(line, 7)
                        If w(1).Length <> 3 Then Throw New FormatException("channel is a letter and two digits")
                        SeedLetter(w(1).Substring(0, 1))
                        Dim ch As Integer = Integer.Parse(w(1).Substring(1), NumberStyles.None, CultureInfo.InvariantCulture)
                        Memory(w(1)) = New Channel With {
                            .Hz = MHzToHz(w(2)), .Mode = ModeOf(w(3)), .StepHz = KHzToHz(w(4)),
                            .Auto = Flag(w(5)), .Att = Flag(w(6)), .Title = w(7)}
                    Case "band"
                        w = Words(line, 8)
                        Bands(SeedLetter(w(1))) = New SearchBand With {
                            .LowHz = MHzToHz(w(2)), .HighHz = MHzToHz(w(3)), .StepHz = KHzToHz(w(4)),
                            .Auto = Flag(w(5)), .Mode = ModeOf(w(6)), .Att = Flag(w(7)), .Title = w(8)}
                    Case Else
                        Throw New FormatException("unknown record " & w(0))
                End Select
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is OverflowException
                Throw New FormatException(path & " line " & number & ": " & ex.Message)
            End Try
        Next
    End Sub

    Private Function SeedLetter(ByVal text As String) As Integer
        Dim i As Integer = If(text.Length = 1, Letters.IndexOf(text(0)), -1)
        If i < 0 Then Throw New FormatException("bank letter must be one of " & Letters)
        Return i
    End Function

End Module
