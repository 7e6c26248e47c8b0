' Reads one line of serial input from SerialPort1 and hands it to AddData on the UI thread; the
' WithEvents fields are the form's controls, timers and grid columns. If reading fails, the
' exception message travels the same path as received text.
Imports System.IO.Ports

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets Handles clauses on other methods of this form bind to these controls'
    ''' events.
    ''' </summary>
    Friend WithEvents BANK操作方法２ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents cmdRelease As Button
    Friend WithEvents cmdSelect As Button
    Friend WithEvents TEST As Label
    Friend WithEvents Timer21 As Timer
    Friend WithEvents Row As Label
    Friend WithEvents Timer22 As Timer
    Friend WithEvents Column14 As DataGridViewTextBoxColumn
    Friend WithEvents Column38 As DataGridViewComboBoxColumn
    Friend WithEvents Column15 As DataGridViewComboBoxColumn
    Friend WithEvents Column16 As DataGridViewComboBoxColumn
    Friend WithEvents Column36 As DataGridViewComboBoxColumn
    Friend WithEvents Column19 As DataGridViewTextBoxColumn
    Friend WithEvents Column20 As DataGridViewTextBoxColumn
    Friend WithEvents Column21 As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewCheckBoxColumn
    Friend WithEvents Column2 As DataGridViewCheckBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column18 As DataGridViewComboBoxColumn
    Friend WithEvents Column12 As DataGridViewComboBoxColumn
    Friend WithEvents Column13 As DataGridViewComboBoxColumn
    Friend WithEvents Column4 As DataGridViewComboBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Column8 As DataGridViewComboBoxColumn
    Friend WithEvents Column9 As DataGridViewTextBoxColumn
    Friend WithEvents Column35 As DataGridViewTextBoxColumn
    Friend WithEvents Column10 As DataGridViewTextBoxColumn
    Friend WithEvents Column11 As DataGridViewTextBoxColumn
    Friend WithEvents Column24 As DataGridViewTextBoxColumn
    Friend WithEvents Column28 As DataGridViewTextBoxColumn
    Friend WithEvents Column23 As DataGridViewTextBoxColumn
    Friend WithEvents Column29 As DataGridViewTextBoxColumn
    Friend WithEvents Column30 As DataGridViewTextBoxColumn
    Friend WithEvents Column31 As DataGridViewTextBoxColumn
    Friend WithEvents Column32 As DataGridViewTextBoxColumn
    Friend WithEvents Column25 As DataGridViewTextBoxColumn
    Friend WithEvents Column26 As DataGridViewTextBoxColumn
    Friend WithEvents Column22 As DataGridViewComboBoxColumn
    Friend WithEvents Column33 As DataGridViewTextBoxColumn
    Friend WithEvents Column37 As DataGridViewTextBoxColumn
    Friend WithEvents Column27 As DataGridViewTextBoxColumn
    Friend WithEvents Column34 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents Column39 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As DataGridViewTextBoxColumn
    Friend WithEvents Column17 As DataGridViewCheckBoxColumn

    '受信時の処理
    Private Sub SerialPort1_DataReceived(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        '受信文字列
        Dim buf As String

        ' AddData must accept the single argument passed in the array below; a new delegate is
        ' made on each event.
        Dim d As New AddDataDelegate(AddressOf AddData)

        Try
            ' The encoding is set before every read, so incoming bytes are decoded as code page
            ' 932 (Shift_JIS).
            SerialPort1.Encoding = System.Text.Encoding.GetEncoding(932)
            ' ReadLine blocks this worker thread until the port's NewLine sequence arrives, or
            ' throws if the read timeout expires.
            buf = SerialPort1.ReadLine()
        Catch ex As Exception
            ' A timeout or port error message replaces the data, so AddData receives it as if it
            ' were a received line.
            buf = ex.Message
        End Try

        ' DataReceived runs on a secondary thread, so the call is marshalled to TxtMessage's UI
        ' thread; BeginInvoke queues it without waiting, leaving the receive thread free.
        TxtMessage.BeginInvoke(d, New Object() {buf})

    End Sub
End Class
