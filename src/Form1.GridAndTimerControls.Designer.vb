Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmbShiftData As System.Windows.Forms.ComboBox
    Friend WithEvents cmdShiftUp As System.Windows.Forms.Button
    Friend WithEvents cmdShiftDown As System.Windows.Forms.Button
    Friend WithEvents rdoNormal As System.Windows.Forms.RadioButton
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents lblSpeedDisp As Label
    Friend WithEvents cmdBand As Button
    Friend WithEvents PanelEditPage As TabPage
    Friend WithEvents Bank1Title As TextBox
    Friend WithEvents Bank0Title As TextBox
    Friend WithEvents lblPause As Label
    Friend WithEvents Timer2 As Timer
    Friend WithEvents lbldelay As Label
    Friend WithEvents Timer1 As Timer
    Private WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents Timer4 As Timer
    Friend WithEvents Timer5 As Timer
    Friend WithEvents Timer6 As Timer
    Friend WithEvents BankCopyToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BankContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents BankDeleteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BandContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents BandDeleteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DataGridViewBank As DataGridView
    Friend WithEvents TabArea As TabControl
    Friend WithEvents BankBandEditPage As TabPage
    Friend WithEvents DataGridViewTemp As DataGridView
    Friend WithEvents DataGridViewBand As DataGridView
    Friend WithEvents LogPage As TabPage
    Friend WithEvents txtLog As TextBox
    Friend WithEvents vsbTune As VScrollBar
    Friend WithEvents TxtMemo As TextBox
    Friend WithEvents Scan_GroupBox As GroupBox
    Friend WithEvents cmdBank19 As Button
    Friend WithEvents cmdBank18 As Button
    Friend WithEvents cmdBank17 As Button
    Friend WithEvents cmdBank16 As Button
    Friend WithEvents cmdBank15 As Button
    Friend WithEvents cmdBank14 As Button
    Friend WithEvents cmdBank13 As Button
    Friend WithEvents cmdBank12 As Button
    Friend WithEvents cmdBank11 As Button
    Friend WithEvents cmdBank10 As Button
    Friend WithEvents cmdBank9 As Button
End Class
