''' <summary>
''' Trial notice shown by Form1_Load on every start during the trial. It only informs: it reads
''' and writes nothing, and loading goes on whatever the result.
''' </summary>
Public Class TrialInput

End Class
