Imports System.Collections.Generic
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs Form1 as the program does: from a working folder of data files, with Initial.csv beside
''' the program's assembly and each modal dialog answered in turn. TrialInput, shown on every start after the first during the trial,
''' is always answered OK.
''' </summary>
Friend Class Harness
    Implements IDisposable

    Public ReadOnly Folder As String
    Public Shared ReadOnly InitialFile As String = Path.Combine(Path.GetDirectoryName(GetType(Form1).Assembly.Location), "Initial.csv")
    Public Form As Form1
    Private ReadOnly Answers As New Queue(Of Action(Of Form))
    Private ReadOnly Watch As New Timer With {.Interval = 100}
    Public ReadOnly Seen As New List(Of String)
    Private ReadOnly Answered As New List(Of Form)

    Public Sub New(Optional withFiles As Boolean = True)
        Folder = Path.Combine(Path.GetTempPath(), "radio8600-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        File.Delete(InitialFile)
        If withFiles Then
            For Each f In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data"))
                File.Copy(f, If(Path.GetFileName(f) = "Initial.csv", InitialFile, Path.Combine(Folder, Path.GetFileName(f))))
            Next
        End If
        Environment.CurrentDirectory = Folder
        AddHandler Watch.Tick, AddressOf AnswerOpenDialog
        Watch.Start()
    End Sub

    ''' <summary>Queues the answer to the next dialog that opens.</summary>
    Public Sub Answer(act As Action(Of Form))
        Answers.Enqueue(act)
    End Sub

    Public Sub Answer(result As DialogResult)
        Answers.Enqueue(Sub(f) f.DialogResult = result)
    End Sub

    Private Sub AnswerOpenDialog(sender As Object, e As EventArgs)
        ' Mono shows a file dialog again through the same form, so a form counts as answered only while it stays open.
        Answered.RemoveAll(Function(x) Not x.Visible)
        For Each f As Form In New ArrayList(Application.OpenForms)
            If Not f.Modal OrElse Not f.Visible OrElse Answered.Contains(f) Then Continue For
            Answered.Add(f)
            Seen.Add(f.GetType().Name & ":" & f.Text & ":" & String.Join("|", (From c As Control In f.Controls Select c.Text)))
            If TypeOf f Is TrialInput Then
                f.DialogResult = DialogResult.OK
            ElseIf Answers.Count > 0 Then
                Answers.Dequeue()(f)
            Else
                f.DialogResult = DialogResult.Cancel
            End If
        Next
    End Sub

    ''' <summary>Creates Form1 and runs its Load, as the program's start does.</summary>
    Public Function Start() As Form1
        Form = New Form1()
        Form.Show()
        Application.DoEvents()
        Return Form
    End Function

    ''' <summary>Lets the form's timers and queued calls run for the given time.</summary>
    Public Shared Sub Pump(ms As Integer)
        Dim until = DateTime.Now.AddMilliseconds(ms)
        Do While DateTime.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>Pumps until the condition holds or the time runs out.</summary>
    Public Shared Function WaitFor(cond As Func(Of Boolean), Optional ms As Integer = 10000) As Boolean
        Dim until = DateTime.Now.AddMilliseconds(ms)
        Do Until cond()
            If DateTime.Now > until Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return True
    End Function

    ''' <summary>The values of one column of a grid, without its new-row line.</summary>
    Public Shared Function Column(grid As DataGridView, col As Integer) As List(Of String)
        Return (From r As DataGridViewRow In grid.Rows Where Not r.IsNewRow Select CStr(r.Cells(col).Value)).ToList()
    End Function

    ''' <summary>Reads or writes a private member of Form1, for routines no control leads to.</summary>
    Public Function Field(name As String) As Object
        Return GetType(Form1).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Form)
    End Function

    ''' <summary>Reads one field of one entry of a private array of Form1, e.g. DataBank(1).Frequency.</summary>
    Public Function Record(array As String, index As Integer, name As String) As Object
        Dim entry = DirectCast(Field(array), Array).GetValue(index)
        Return entry.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(entry)
    End Function

    Public Sub SetField(name As String, value As Object)
        GetType(Form1).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(Form, value)
    End Sub

    Public Function CallPrivate(name As String, ParamArray args() As Object) As Object
        Return GetType(Form1).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Form, args)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Form IsNot Nothing AndAlso Not Form.IsDisposed Then
            Answer(DialogResult.No)
            Form.Close()
            Form.Dispose()
        End If
        Watch.Stop()
        Watch.Dispose()
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        File.Delete(InitialFile)
        Try
            Directory.Delete(Folder, True)
        Catch
        End Try
    End Sub
End Class
