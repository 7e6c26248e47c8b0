Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。

    'Windows フォーム デザイナーで必要です。最初の部分でコントロールを作成し、Part2 から Part5 がそのプロパティを設定します。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Setting_GroupBox = New System.Windows.Forms.GroupBox()
        Me.OptionCheckBox = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TxtMessage = New System.Windows.Forms.TextBox()
        Me.cmdCheck = New System.Windows.Forms.Button()
        Me.cmbBps = New System.Windows.Forms.ComboBox()
        Me.cmbPort = New System.Windows.Forms.ComboBox()
        Me.lblBps = New System.Windows.Forms.Label()
        Me.lblPort = New System.Windows.Forms.Label()
        Me.cmdOpen = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Bank4Title = New System.Windows.Forms.TextBox()
        Me.Bank3Title = New System.Windows.Forms.TextBox()
        Me.Bank2Title = New System.Windows.Forms.TextBox()
        Me.PrintDialogBank = New System.Windows.Forms.PrintDialog()
        Me.PrintDocumentBank = New System.Drawing.Printing.PrintDocument()
        Me.PageSetupDialogBank = New System.Windows.Forms.PageSetupDialog()
        Me.ログファイルを開くToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFileDialogBank = New System.Windows.Forms.SaveFileDialog()
        Me.ファイルToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.バンクファイルの作成ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.バンドファイルの作成ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ログファイルの作成ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.バンクファイルを開くToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.バンドファイルを開くToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.PRINTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.バンクデータ印刷ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ページ設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.印刷ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.バンドデータ印刷ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ページ設定ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.印刷ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ログデータ印刷ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ページ設定ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.印刷ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HELPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Radio8600の操作方法ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Radio8600のバージョン情報ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFileDialogBand = New System.Windows.Forms.SaveFileDialog()
        Me.SaveFileDialogLog = New System.Windows.Forms.SaveFileDialog()
        Me.lblShiftStep = New System.Windows.Forms.Label()
        Me.Shift_GroupBox = New System.Windows.Forms.GroupBox()
        Me.cmdShift = New System.Windows.Forms.Button()
        Me.cmbShiftData = New System.Windows.Forms.ComboBox()
        Me.cmdShiftUp = New System.Windows.Forms.Button()
        Me.cmdShiftDown = New System.Windows.Forms.Button()
        Me.rdoNormal = New System.Windows.Forms.RadioButton()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.lblSpeedDisp = New System.Windows.Forms.Label()
        Me.cmdBand = New System.Windows.Forms.Button()
        Me.PanelEditPage = New System.Windows.Forms.TabPage()
        Me.Bank1Title = New System.Windows.Forms.TextBox()
        Me.Bank0Title = New System.Windows.Forms.TextBox()
        Me.lblPause = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.lbldelay = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.BankCopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BankContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.BankDeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BandContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.BandDeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataGridViewBank = New CellValueGridView()
        Me.TabArea = New System.Windows.Forms.TabControl()
        Me.BankBandEditPage = New System.Windows.Forms.TabPage()
        Me.DataGridViewTemp = New CellValueGridView()
        Me.DataGridViewBand = New CellValueGridView()
        Me.LogPage = New System.Windows.Forms.TabPage()
        Me.txtLog = New System.Windows.Forms.TextBox()
        Me.vsbTune = New System.Windows.Forms.VScrollBar()
        Me.TxtMemo = New System.Windows.Forms.TextBox()
        Me.Scan_GroupBox = New System.Windows.Forms.GroupBox()
        Me.cmdBank19 = New System.Windows.Forms.Button()
        Me.cmdBank18 = New System.Windows.Forms.Button()
        Me.cmdBank17 = New System.Windows.Forms.Button()
        Me.cmdBank16 = New System.Windows.Forms.Button()
        Me.cmdBank15 = New System.Windows.Forms.Button()
        Me.cmdBank14 = New System.Windows.Forms.Button()
        Me.cmdBank13 = New System.Windows.Forms.Button()
        Me.cmdBank12 = New System.Windows.Forms.Button()
        Me.cmdBank11 = New System.Windows.Forms.Button()
        Me.cmdBank10 = New System.Windows.Forms.Button()
        Me.cmdBank9 = New System.Windows.Forms.Button()
        Me.cmdBank8 = New System.Windows.Forms.Button()
        Me.cmdBank7 = New System.Windows.Forms.Button()
        Me.cmdBank6 = New System.Windows.Forms.Button()
        Me.cmdBank5 = New System.Windows.Forms.Button()
        Me.cmdBank4 = New System.Windows.Forms.Button()
        Me.cmdBank3 = New System.Windows.Forms.Button()
        Me.cmdBank2 = New System.Windows.Forms.Button()
        Me.cmdBank1 = New System.Windows.Forms.Button()
        Me.cmdBank0 = New System.Windows.Forms.Button()
        Me.cmdSoftScan = New System.Windows.Forms.Button()
        Me.TrackBarPause = New System.Windows.Forms.TrackBar()
        Me.TrackBarDelay = New System.Windows.Forms.TrackBar()
        Me.Dial_GroupBox = New System.Windows.Forms.GroupBox()
        Me.lblDialStep = New System.Windows.Forms.Label()
        Me.cmdEnter = New System.Windows.Forms.Button()
        Me.cmdBs = New System.Windows.Forms.Button()
        Me.cmdC = New System.Windows.Forms.Button()
        Me.cmdDot = New System.Windows.Forms.Button()
        Me.cmd0 = New System.Windows.Forms.Button()
        Me.cmd3 = New System.Windows.Forms.Button()
        Me.cmd2 = New System.Windows.Forms.Button()
        Me.cmd1 = New System.Windows.Forms.Button()
        Me.cmd6 = New System.Windows.Forms.Button()
        Me.cmd5 = New System.Windows.Forms.Button()
        Me.cmd4 = New System.Windows.Forms.Button()
        Me.cmd9 = New System.Windows.Forms.Button()
        Me.cmd8 = New System.Windows.Forms.Button()
        Me.cmd7 = New System.Windows.Forms.Button()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.cmbWriteBank = New System.Windows.Forms.ComboBox()
        Me.lblMemoryWrite = New System.Windows.Forms.Label()
        Me.cmdAtt = New System.Windows.Forms.Button()
        Me.cmdCw = New System.Windows.Forms.Button()
        Me.cmdUsb = New System.Windows.Forms.Button()
        Me.cmdLsb = New System.Windows.Forms.Button()
        Me.cmdAm = New System.Windows.Forms.Button()
        Me.cmdWfm = New System.Windows.Forms.Button()
        Me.cmdNfm = New System.Windows.Forms.Button()
        Me.Memo_GroupBox = New System.Windows.Forms.GroupBox()
        Me.txtPrioBank = New System.Windows.Forms.TextBox()
        Me.lblPrioInterval = New System.Windows.Forms.Label()
        Me.Prio_GroupBox = New System.Windows.Forms.GroupBox()
        Me.txtPrioMemoryName = New System.Windows.Forms.TextBox()
        Me.CmbPrioInterval = New System.Windows.Forms.ComboBox()
        Me.cmdPrioSet = New System.Windows.Forms.Button()
        Me.PrintPreviewDialogBank = New System.Windows.Forms.PrintPreviewDialog()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PageSetupDialogLog = New System.Windows.Forms.PageSetupDialog()
        Me.PrintDocumentLog = New System.Drawing.Printing.PrintDocument()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl256 = New System.Windows.Forms.Label()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.lbl224 = New System.Windows.Forms.Label()
        Me.lbl192 = New System.Windows.Forms.Label()
        Me.lbl160 = New System.Windows.Forms.Label()
        Me.lbl128 = New System.Windows.Forms.Label()
        Me.lbl96 = New System.Windows.Forms.Label()
        Me.lbl64 = New System.Windows.Forms.Label()
        Me.lbl0 = New System.Windows.Forms.Label()
        Me.lbl32 = New System.Windows.Forms.Label()
        Me.lblHighFQ = New System.Windows.Forms.Label()
        Me.Panel0 = New System.Windows.Forms.Panel()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.lblScope_E = New System.Windows.Forms.Label()
        Me.lblScope_M = New System.Windows.Forms.Label()
        Me.lblScope_F = New System.Windows.Forms.Label()
        Me.lblMemoryName = New System.Windows.Forms.Label()
        Me.lblyajirusi = New System.Windows.Forms.Label()
        Me.lblMHz3 = New System.Windows.Forms.Label()
        Me.lblMHz2 = New System.Windows.Forms.Label()
        Me.lblCH = New System.Windows.Forms.Label()
        Me.lblkHz1 = New System.Windows.Forms.Label()
        Me.lblMHz1 = New System.Windows.Forms.Label()
        Me.lblAtt = New System.Windows.Forms.Label()
        Me.lblMode = New System.Windows.Forms.Label()
        Me.lblMemoryNo = New System.Windows.Forms.Label()
        Me.lblStep = New System.Windows.Forms.Label()
        Me.lblFrequency = New System.Windows.Forms.Label()
        Me.lblNow = New System.Windows.Forms.Label()
        Me.lblPrioNo = New System.Windows.Forms.Label()
        Me.lblBandTitle = New System.Windows.Forms.Label()
        Me.lblBandNo = New System.Windows.Forms.Label()
        Me.lblBankNo = New System.Windows.Forms.Label()
        Me.lblNl = New System.Windows.Forms.Label()
        Me.lblFunction = New System.Windows.Forms.Label()
        Me.lblSql = New System.Windows.Forms.Label()
        Me.lblShift = New System.Windows.Forms.Label()
        Me.lblAdj = New System.Windows.Forms.Label()
        Me.lblPrio = New System.Windows.Forms.Label()
        Me.lblLowFQ = New System.Windows.Forms.Label()
        Me.PrintPreviewDialogLog = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDocumentBand = New System.Drawing.Printing.PrintDocument()
        Me.PageSetupDialogBand = New System.Windows.Forms.PageSetupDialog()
        Me.PrintDialogLog = New System.Windows.Forms.PrintDialog()
        Me.PrintPreviewDialogBand = New System.Windows.Forms.PrintPreviewDialog()
        Me.OpenFileDialogLog = New System.Windows.Forms.OpenFileDialog()
        Me.PrintDialogBand = New System.Windows.Forms.PrintDialog()
        Me.OpenFileDialogBand = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialogBank = New System.Windows.Forms.OpenFileDialog()
        Me.txtPrioCh = New System.Windows.Forms.TextBox()
        Me.TxtMemo_org = New System.Windows.Forms.TextBox()
        Me.Timer8 = New System.Windows.Forms.Timer(Me.components)
        Me.バンクファイルを保存ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.バンドファイルを保存ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ログファイルを保存ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFileDialogComment = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialogComment = New System.Windows.Forms.OpenFileDialog()
        Me.cmdAdj = New System.Windows.Forms.Button()
        Me.Timer9 = New System.Windows.Forms.Timer(Me.components)
        Me.印刷プレビューToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.印刷プレビューToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.印刷プレビューToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TexBandFileName = New System.Windows.Forms.TextBox()
        Me.TexBankFileName = New System.Windows.Forms.TextBox()
        Me.TexLogFileName = New System.Windows.Forms.TextBox()
        Me.TexPanelFileName = New System.Windows.Forms.TextBox()
        Me.BANKDIAL操作方法ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BAND操作方法ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdNam = New System.Windows.Forms.Button()
        Me.cmdWam = New System.Windows.Forms.Button()
        Me.cmdSfm = New System.Windows.Forms.Button()
        Me.cmdAut = New System.Windows.Forms.Button()
        Me.cmbStep = New System.Windows.Forms.ComboBox()
        Me.cmdReadBank = New System.Windows.Forms.Button()
        Me.Timer10 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer11 = New System.Windows.Forms.Timer(Me.components)
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Bank19Title = New System.Windows.Forms.TextBox()
        Me.Bank18Title = New System.Windows.Forms.TextBox()
        Me.Bank17Title = New System.Windows.Forms.TextBox()
        Me.Bank16Title = New System.Windows.Forms.TextBox()
        Me.Bank15Title = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Bank14Title = New System.Windows.Forms.TextBox()
        Me.Bank13Title = New System.Windows.Forms.TextBox()
        Me.Bank12Title = New System.Windows.Forms.TextBox()
        Me.Bank11Title = New System.Windows.Forms.TextBox()
        Me.Bank10Title = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Bank9Title = New System.Windows.Forms.TextBox()
        Me.Bank8Title = New System.Windows.Forms.TextBox()
        Me.Bank7Title = New System.Windows.Forms.TextBox()
        Me.Bank6Title = New System.Windows.Forms.TextBox()
        Me.Bank5Title = New System.Windows.Forms.TextBox()
        Me.rdoScope = New System.Windows.Forms.RadioButton()
        Me.cmdHardScan = New System.Windows.Forms.Button()
        Me.Timer7 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer12 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer13 = New System.Windows.Forms.Timer(Me.components)
        Me.WriteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdWriteBank = New System.Windows.Forms.Button()
        Me.lblA = New System.Windows.Forms.Label()
        Me.lblsj = New System.Windows.Forms.Label()
        Me.lblsi = New System.Windows.Forms.Label()
        Me.lblsh = New System.Windows.Forms.Label()
        Me.lblsg = New System.Windows.Forms.Label()
        Me.lblsf = New System.Windows.Forms.Label()
        Me.lblse = New System.Windows.Forms.Label()
        Me.lblsd = New System.Windows.Forms.Label()
        Me.lblsc = New System.Windows.Forms.Label()
        Me.lblsb = New System.Windows.Forms.Label()
        Me.lblsa = New System.Windows.Forms.Label()
        Me.lblJ = New System.Windows.Forms.Label()
        Me.lblI = New System.Windows.Forms.Label()
        Me.lblH = New System.Windows.Forms.Label()
        Me.lblG = New System.Windows.Forms.Label()
        Me.lblF = New System.Windows.Forms.Label()
        Me.lblE = New System.Windows.Forms.Label()
        Me.lblD = New System.Windows.Forms.Label()
        Me.lblC = New System.Windows.Forms.Label()
        Me.lblB = New System.Windows.Forms.Label()
        Me.OpenFileDialogSubtitle = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialogSubtitle = New System.Windows.Forms.SaveFileDialog()
        Me.サブタイトルファイルの作成ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.サブタイトルファイルを開くToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.サブタイトルファイルを保存ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DataGridViewDataBase = New CellValueGridView()
        Me.SubtitleContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SubtitleDeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblBankTitle = New System.Windows.Forms.Label()
        Me.cmdWriteSearch = New System.Windows.Forms.Button()
        Me.cmdReadSearch = New System.Windows.Forms.Button()
        Me.Timer14 = New System.Windows.Forms.Timer(Me.components)
        Me.TrackBarLevel = New System.Windows.Forms.TrackBar()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmdAfc = New System.Windows.Forms.Button()
        Me.cmdNl = New System.Windows.Forms.Button()
        Me.lblAfc = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbAdjStep = New System.Windows.Forms.ComboBox()
        Me.Timer15 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer16 = New System.Windows.Forms.Timer(Me.components)
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TrackBarSpeed = New System.Windows.Forms.TrackBar()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TrackBarLcd = New System.Windows.Forms.TrackBar()
        Me.LevelHyouji = New System.Windows.Forms.Label()
        Me.cmdRedraw = New System.Windows.Forms.Button()
        Me.TrackBarColor4 = New System.Windows.Forms.TrackBar()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TrackBarColor3 = New System.Windows.Forms.TrackBar()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TrackBarColor2 = New System.Windows.Forms.TrackBar()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TrackBarColor1 = New System.Windows.Forms.TrackBar()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.LcdHyouji = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Bank19Split = New System.Windows.Forms.TextBox()
        Me.Bank18Split = New System.Windows.Forms.TextBox()
        Me.Bank17Split = New System.Windows.Forms.TextBox()
        Me.Bank16Split = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Bank14Split = New System.Windows.Forms.TextBox()
        Me.Bank13Split = New System.Windows.Forms.TextBox()
        Me.Bank12Split = New System.Windows.Forms.TextBox()
        Me.Bank11Split = New System.Windows.Forms.TextBox()
        Me.Bank10Split = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Timer17 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer18 = New System.Windows.Forms.Timer(Me.components)
        Me.cmbBank0Split = New System.Windows.Forms.ComboBox()
        Me.cmbBank9Split = New System.Windows.Forms.ComboBox()
        Me.cmbBank8Split = New System.Windows.Forms.ComboBox()
        Me.cmbBank7Split = New System.Windows.Forms.ComboBox()
        Me.cmbBank6Split = New System.Windows.Forms.ComboBox()
        Me.cmbBank5Split = New System.Windows.Forms.ComboBox()
        Me.cmbBank4Split = New System.Windows.Forms.ComboBox()
        Me.cmbBank3Split = New System.Windows.Forms.ComboBox()
        Me.cmbBank2Split = New System.Windows.Forms.ComboBox()
        Me.cmbBank1Split = New System.Windows.Forms.ComboBox()
        Me.Bank15Split = New System.Windows.Forms.TextBox()
        Me.Timer19 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer20 = New System.Windows.Forms.Timer(Me.components)
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TextShiftDown = New System.Windows.Forms.TextBox()
        Me.TextShiftUp = New System.Windows.Forms.TextBox()
        Me.AgcHyouji = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.lblMemoryTitle = New System.Windows.Forms.Label()
        Me.SpeedHyouji = New System.Windows.Forms.Label()
        Me.PauseHyouji = New System.Windows.Forms.Label()
        Me.DelayHyouji = New System.Windows.Forms.Label()
        Me.BANK操作方法２ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdRelease = New System.Windows.Forms.Button()
        Me.cmdSelect = New System.Windows.Forms.Button()
        Me.TEST = New System.Windows.Forms.Label()
        Me.Timer21 = New System.Windows.Forms.Timer(Me.components)
        Me.Row = New System.Windows.Forms.Label()
        Me.Timer22 = New System.Windows.Forms.Timer(Me.components)
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column38 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Column36 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column18 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column35 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column22 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Column33 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column37 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column39 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column17 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Setting_GroupBox.SuspendLayout()
        CType(Me.TrackBarLcd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.Shift_GroupBox.SuspendLayout()
        Me.PanelEditPage.SuspendLayout()
        CType(Me.TrackBarColor4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBarColor3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBarColor2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBarColor1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewDataBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SubtitleContextMenuStrip1.SuspendLayout()
        Me.BankContextMenuStrip1.SuspendLayout()
        Me.BandContextMenuStrip1.SuspendLayout()
        CType(Me.DataGridViewBank, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabArea.SuspendLayout()
        Me.BankBandEditPage.SuspendLayout()
        CType(Me.DataGridViewBand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewTemp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LogPage.SuspendLayout()
        Me.Scan_GroupBox.SuspendLayout()
        CType(Me.TrackBarPause, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBarDelay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBarLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBarSpeed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Dial_GroupBox.SuspendLayout()
        Me.Memo_GroupBox.SuspendLayout()
        Me.Prio_GroupBox.SuspendLayout()
        Me.Panel0.SuspendLayout()
        Me.SuspendLayout()
        '
        'Setting_GroupBox
        '
        Me.Setting_GroupBox.BackColor = System.Drawing.Color.Transparent
        Me.Setting_GroupBox.Controls.Add(Me.lblPort)
        Me.Setting_GroupBox.Controls.Add(Me.cmbPort)
        Me.Setting_GroupBox.Controls.Add(Me.lblBps)
        Me.Setting_GroupBox.Controls.Add(Me.cmbBps)
        Me.Setting_GroupBox.Controls.Add(Me.cmdOpen)
        Me.Setting_GroupBox.Controls.Add(Me.cmdCheck)
        Me.Setting_GroupBox.Controls.Add(Me.OptionCheckBox)
        Me.Setting_GroupBox.Controls.Add(Me.Label39)
        Me.Setting_GroupBox.Controls.Add(Me.TxtMessage)
        Me.Setting_GroupBox.Controls.Add(Me.Label10)
        Me.Setting_GroupBox.Controls.Add(Me.LcdHyouji)
        Me.Setting_GroupBox.Controls.Add(Me.TrackBarLcd)
        Me.Setting_GroupBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Setting_GroupBox.ForeColor = System.Drawing.Color.White
        Me.Setting_GroupBox.Location = New System.Drawing.Point(3, 160)
        Me.Setting_GroupBox.Name = "Setting_GroupBox"
        Me.Setting_GroupBox.Size = New System.Drawing.Size(148, 180)
        Me.Setting_GroupBox.TabIndex = 0
        Me.Setting_GroupBox.TabStop = False
        Me.Setting_GroupBox.Text = "SETUP"
        Me.lblPort.AutoSize = True
        Me.lblPort.Location = New System.Drawing.Point(6, 18)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.Size = New System.Drawing.Size(29, 12)
        Me.lblPort.TabIndex = 0
        Me.lblPort.Text = "PORT"
        Me.cmbPort.FormattingEnabled = True
        Me.cmbPort.Items.AddRange(New Object() {"COM1", "COM2", "COM3", "COM4", "COM5", "COM6", "COM7", "COM8", "COM9"})
        Me.cmbPort.Location = New System.Drawing.Point(40, 14)
        Me.cmbPort.Name = "cmbPort"
        Me.cmbPort.Size = New System.Drawing.Size(102, 20)
        Me.cmbPort.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmbPort, "通信ポート選択")
        Me.lblBps.AutoSize = True
        Me.lblBps.Location = New System.Drawing.Point(6, 40)
        Me.lblBps.Name = "lblBps"
        Me.lblBps.Size = New System.Drawing.Size(23, 12)
        Me.lblBps.TabIndex = 0
        Me.lblBps.Text = "BPS"
        Me.cmbBps.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBps.FormattingEnabled = True
        Me.cmbBps.Items.AddRange(New Object() {"4800", "9600", "19200"})
        Me.cmbBps.Location = New System.Drawing.Point(40, 36)
        Me.cmbBps.Name = "cmbBps"
        Me.cmbBps.Size = New System.Drawing.Size(102, 20)
        Me.cmbBps.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cmbBps, "通信速度選択")
        Me.cmdOpen.BackColor = System.Drawing.Color.DodgerBlue
        Me.cmdOpen.ForeColor = System.Drawing.Color.Black
        Me.cmdOpen.Location = New System.Drawing.Point(6, 59)
        Me.cmdOpen.Name = "cmdOpen"
        Me.cmdOpen.Size = New System.Drawing.Size(136, 21)
        Me.cmdOpen.TabIndex = 3
        Me.cmdOpen.Text = "PORT OPEN"
        Me.ToolTip1.SetToolTip(Me.cmdOpen, "通信ポートのオープン・クローズ")
        Me.cmdOpen.UseVisualStyleBackColor = False
        Me.cmdCheck.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdCheck.ForeColor = System.Drawing.Color.Black
        Me.cmdCheck.Location = New System.Drawing.Point(6, 83)
        Me.cmdCheck.Name = "cmdCheck"
        Me.cmdCheck.Size = New System.Drawing.Size(60, 21)
        Me.cmdCheck.TabIndex = 4
        Me.cmdCheck.Text = "CHECK"
        Me.ToolTip1.SetToolTip(Me.cmdCheck, "送受信データの表示")
        Me.cmdCheck.UseVisualStyleBackColor = False
        Me.OptionCheckBox.AutoSize = True
        Me.OptionCheckBox.Location = New System.Drawing.Point(72, 87)
        Me.OptionCheckBox.Name = "OptionCheckBox"
        Me.OptionCheckBox.Size = New System.Drawing.Size(15, 14)
        Me.OptionCheckBox.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.OptionCheckBox, "ポートクローズ時に優先チャンネルを確認")
        Me.OptionCheckBox.UseVisualStyleBackColor = True
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(88, 88)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(30, 12)
        Me.Label39.TabIndex = 0
        Me.Label39.Text = "PRIO"
        Me.TxtMessage.Location = New System.Drawing.Point(6, 108)
        Me.TxtMessage.Multiline = True
        Me.TxtMessage.Name = "TxtMessage"
        Me.TxtMessage.ReadOnly = True
        Me.TxtMessage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtMessage.Size = New System.Drawing.Size(136, 32)
        Me.TxtMessage.TabIndex = 0
        Me.TxtMessage.TabStop = False
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 150)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(23, 12)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "LCD"
        Me.LcdHyouji.AutoSize = True
        Me.LcdHyouji.Location = New System.Drawing.Point(32, 150)
        Me.LcdHyouji.Name = "LcdHyouji"
        Me.LcdHyouji.Size = New System.Drawing.Size(11, 12)
        Me.LcdHyouji.TabIndex = 0
        Me.LcdHyouji.Text = "0"
        Me.TrackBarLcd.AutoSize = False
        Me.TrackBarLcd.Location = New System.Drawing.Point(48, 144)
        Me.TrackBarLcd.Name = "TrackBarLcd"
        Me.TrackBarLcd.Size = New System.Drawing.Size(94, 30)
        Me.TrackBarLcd.TabIndex = 0
        Me.TrackBarLcd.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TrackBarLcd, "液晶の明るさ")
        '
        'cmdReadBank
        '
        Me.cmdReadBank.BackColor = System.Drawing.Color.White
        Me.cmdReadBank.ForeColor = System.Drawing.Color.Black
        Me.cmdReadBank.Location = New System.Drawing.Point(3, 344)
        Me.cmdReadBank.Name = "cmdReadBank"
        Me.cmdReadBank.Size = New System.Drawing.Size(148, 19)
        Me.cmdReadBank.TabIndex = 0
        Me.cmdReadBank.Text = "READ ALL BANK"
        Me.cmdReadBank.UseVisualStyleBackColor = False
        Me.cmdWriteBank.BackColor = System.Drawing.Color.White
        Me.cmdWriteBank.ForeColor = System.Drawing.Color.Black
        Me.cmdWriteBank.Location = New System.Drawing.Point(3, 364)
        Me.cmdWriteBank.Name = "cmdWriteBank"
        Me.cmdWriteBank.Size = New System.Drawing.Size(148, 19)
        Me.cmdWriteBank.TabIndex = 0
        Me.cmdWriteBank.Text = "WRITE ALL BANK"
        Me.cmdWriteBank.UseVisualStyleBackColor = False
        Me.cmdReadSearch.BackColor = System.Drawing.Color.White
        Me.cmdReadSearch.ForeColor = System.Drawing.Color.Black
        Me.cmdReadSearch.Location = New System.Drawing.Point(3, 384)
        Me.cmdReadSearch.Name = "cmdReadSearch"
        Me.cmdReadSearch.Size = New System.Drawing.Size(148, 19)
        Me.cmdReadSearch.TabIndex = 0
        Me.cmdReadSearch.Text = "READ BAND SEARCH"
        Me.cmdReadSearch.UseVisualStyleBackColor = False
        Me.cmdWriteSearch.BackColor = System.Drawing.Color.White
        Me.cmdWriteSearch.ForeColor = System.Drawing.Color.Black
        Me.cmdWriteSearch.Location = New System.Drawing.Point(3, 404)
        Me.cmdWriteSearch.Name = "cmdWriteSearch"
        Me.cmdWriteSearch.Size = New System.Drawing.Size(148, 19)
        Me.cmdWriteSearch.TabIndex = 0
        Me.cmdWriteSearch.Text = "WRITE BAND SEARCH"
        Me.cmdWriteSearch.UseVisualStyleBackColor = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルToolStripMenuItem, Me.PRINTToolStripMenuItem, Me.HELPToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1008, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.ファイルToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem5})
        Me.ファイルToolStripMenuItem.Name = "ファイルToolStripMenuItem"
        Me.ファイルToolStripMenuItem.Text = "FILE"
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.バンクファイルを開くToolStripMenuItem, Me.バンドファイルを開くToolStripMenuItem, Me.ログファイルを開くToolStripMenuItem, Me.サブタイトルファイルを開くToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Text = "開く"
        Me.バンクファイルを開くToolStripMenuItem.Name = "バンクファイルを開くToolStripMenuItem"
        Me.バンクファイルを開くToolStripMenuItem.Text = "バンクファイルを開く"
        Me.バンドファイルを開くToolStripMenuItem.Name = "バンドファイルを開くToolStripMenuItem"
        Me.バンドファイルを開くToolStripMenuItem.Text = "バンドファイルを開く"
        Me.ログファイルを開くToolStripMenuItem.Name = "ログファイルを開くToolStripMenuItem"
        Me.ログファイルを開くToolStripMenuItem.Text = "ログファイルを開く"
        Me.サブタイトルファイルを開くToolStripMenuItem.Name = "サブタイトルファイルを開くToolStripMenuItem"
        Me.サブタイトルファイルを開くToolStripMenuItem.Text = "サブタイトルファイルを開く"
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.バンクファイルを保存ToolStripMenuItem1, Me.バンドファイルを保存ToolStripMenuItem1, Me.ログファイルを保存ToolStripMenuItem1, Me.サブタイトルファイルを保存ToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Text = "名前を付けて保存"
        Me.バンクファイルを保存ToolStripMenuItem1.Name = "バンクファイルを保存ToolStripMenuItem1"
        Me.バンクファイルを保存ToolStripMenuItem1.Text = "バンクファイルを保存"
        Me.バンドファイルを保存ToolStripMenuItem1.Name = "バンドファイルを保存ToolStripMenuItem1"
        Me.バンドファイルを保存ToolStripMenuItem1.Text = "バンドファイルを保存"
        Me.ログファイルを保存ToolStripMenuItem1.Name = "ログファイルを保存ToolStripMenuItem1"
        Me.ログファイルを保存ToolStripMenuItem1.Text = "ログファイルを保存"
        Me.サブタイトルファイルを保存ToolStripMenuItem.Name = "サブタイトルファイルを保存ToolStripMenuItem"
        Me.サブタイトルファイルを保存ToolStripMenuItem.Text = "サブタイトルファイルを保存"
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.バンクファイルの作成ToolStripMenuItem, Me.バンドファイルの作成ToolStripMenuItem, Me.ログファイルの作成ToolStripMenuItem, Me.サブタイトルファイルの作成ToolStripMenuItem})
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "新規作成"
        Me.バンクファイルの作成ToolStripMenuItem.Name = "バンクファイルの作成ToolStripMenuItem"
        Me.バンクファイルの作成ToolStripMenuItem.Text = "バンクファイルの作成"
        Me.バンドファイルの作成ToolStripMenuItem.Name = "バンドファイルの作成ToolStripMenuItem"
        Me.バンドファイルの作成ToolStripMenuItem.Text = "バンドファイルの作成"
        Me.ログファイルの作成ToolStripMenuItem.Name = "ログファイルの作成ToolStripMenuItem"
        Me.ログファイルの作成ToolStripMenuItem.Text = "ログファイルの作成"
        Me.サブタイトルファイルの作成ToolStripMenuItem.Name = "サブタイトルファイルの作成ToolStripMenuItem"
        Me.サブタイトルファイルの作成ToolStripMenuItem.Text = "サブタイトルファイルの作成"
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Text = "終了"
        Me.PRINTToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.バンクデータ印刷ToolStripMenuItem, Me.バンドデータ印刷ToolStripMenuItem, Me.ログデータ印刷ToolStripMenuItem})
        Me.PRINTToolStripMenuItem.Name = "PRINTToolStripMenuItem"
        Me.PRINTToolStripMenuItem.Text = "PRINT"
        Me.バンクデータ印刷ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.印刷プレビューToolStripMenuItem, Me.ページ設定ToolStripMenuItem, Me.印刷ToolStripMenuItem})
        Me.バンクデータ印刷ToolStripMenuItem.Name = "バンクデータ印刷ToolStripMenuItem"
        Me.バンクデータ印刷ToolStripMenuItem.Text = "バンクデータ印刷"
        Me.印刷プレビューToolStripMenuItem.Name = "印刷プレビューToolStripMenuItem"
        Me.印刷プレビューToolStripMenuItem.Text = "印刷プレビュー"
        Me.ページ設定ToolStripMenuItem.Name = "ページ設定ToolStripMenuItem"
        Me.ページ設定ToolStripMenuItem.Text = "ページ設定"
        Me.印刷ToolStripMenuItem.Name = "印刷ToolStripMenuItem"
        Me.印刷ToolStripMenuItem.Text = "印刷"
        Me.バンドデータ印刷ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.印刷プレビューToolStripMenuItem1, Me.ページ設定ToolStripMenuItem1, Me.印刷ToolStripMenuItem1})
        Me.バンドデータ印刷ToolStripMenuItem.Name = "バンドデータ印刷ToolStripMenuItem"
        Me.バンドデータ印刷ToolStripMenuItem.Text = "バンドデータ印刷"
        Me.印刷プレビューToolStripMenuItem1.Name = "印刷プレビューToolStripMenuItem1"
        Me.印刷プレビューToolStripMenuItem1.Text = "印刷プレビュー"
        Me.ページ設定ToolStripMenuItem1.Name = "ページ設定ToolStripMenuItem1"
        Me.ページ設定ToolStripMenuItem1.Text = "ページ設定"
        Me.印刷ToolStripMenuItem1.Name = "印刷ToolStripMenuItem1"
        Me.印刷ToolStripMenuItem1.Text = "印刷"
        Me.ログデータ印刷ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.印刷プレビューToolStripMenuItem2, Me.ページ設定ToolStripMenuItem2, Me.印刷ToolStripMenuItem2})
        Me.ログデータ印刷ToolStripMenuItem.Name = "ログデータ印刷ToolStripMenuItem"
        Me.ログデータ印刷ToolStripMenuItem.Text = "ログデータ印刷"
        Me.印刷プレビューToolStripMenuItem2.Name = "印刷プレビューToolStripMenuItem2"
        Me.印刷プレビューToolStripMenuItem2.Text = "印刷プレビュー"
        Me.ページ設定ToolStripMenuItem2.Name = "ページ設定ToolStripMenuItem2"
        Me.ページ設定ToolStripMenuItem2.Text = "ページ設定"
        Me.印刷ToolStripMenuItem2.Name = "印刷ToolStripMenuItem2"
        Me.印刷ToolStripMenuItem2.Text = "印刷"
        Me.HELPToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Radio8600の操作方法ToolStripMenuItem, Me.Radio8600のバージョン情報ToolStripMenuItem1})
        Me.HELPToolStripMenuItem.Name = "HELPToolStripMenuItem"
        Me.HELPToolStripMenuItem.Text = "HELP"
        Me.Radio8600の操作方法ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BANKDIAL操作方法ToolStripMenuItem, Me.BANK操作方法２ToolStripMenuItem, Me.BAND操作方法ToolStripMenuItem})
        Me.Radio8600の操作方法ToolStripMenuItem.Name = "Radio8600の操作方法ToolStripMenuItem"
        Me.Radio8600の操作方法ToolStripMenuItem.Text = "Radio8600の操作方法"
        Me.BANKDIAL操作方法ToolStripMenuItem.Name = "BANKDIAL操作方法ToolStripMenuItem"
        Me.BANKDIAL操作方法ToolStripMenuItem.Text = "BANK・DIAL操作方法"
        Me.BANK操作方法２ToolStripMenuItem.Name = "BANK操作方法２ToolStripMenuItem"
        Me.BANK操作方法２ToolStripMenuItem.Text = "BANK操作方法２"
        Me.BAND操作方法ToolStripMenuItem.Name = "BAND操作方法ToolStripMenuItem"
        Me.BAND操作方法ToolStripMenuItem.Text = "BAND操作方法"
        Me.Radio8600のバージョン情報ToolStripMenuItem1.Name = "Radio8600のバージョン情報ToolStripMenuItem1"
        Me.Radio8600のバージョン情報ToolStripMenuItem1.Text = "Radio8600のバージョン情報"
        '
        'Shift_GroupBox
        '
        Me.Shift_GroupBox.BackColor = System.Drawing.Color.Transparent
        Me.Shift_GroupBox.Controls.Add(Me.cmdShift)
        Me.Shift_GroupBox.Controls.Add(Me.lblShiftStep)
        Me.Shift_GroupBox.Controls.Add(Me.cmbShiftData)
        Me.Shift_GroupBox.Controls.Add(Me.cmdShiftUp)
        Me.Shift_GroupBox.Controls.Add(Me.TextShiftUp)
        Me.Shift_GroupBox.Controls.Add(Me.cmdShiftDown)
        Me.Shift_GroupBox.Controls.Add(Me.TextShiftDown)
        Me.Shift_GroupBox.ForeColor = System.Drawing.Color.White
        Me.Shift_GroupBox.Location = New System.Drawing.Point(603, 298)
        Me.Shift_GroupBox.Name = "Shift_GroupBox"
        Me.Shift_GroupBox.Size = New System.Drawing.Size(399, 37)
        Me.Shift_GroupBox.TabIndex = 0
        Me.Shift_GroupBox.TabStop = False
        Me.cmdShift.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdShift.ForeColor = System.Drawing.Color.Black
        Me.cmdShift.Location = New System.Drawing.Point(6, 11)
        Me.cmdShift.Name = "cmdShift"
        Me.cmdShift.Size = New System.Drawing.Size(60, 20)
        Me.cmdShift.TabIndex = 0
        Me.cmdShift.TabStop = False
        Me.cmdShift.Text = "SHIFT"
        Me.ToolTip1.SetToolTip(Me.cmdShift, "シフト機能のON/OFF")
        Me.cmdShift.UseVisualStyleBackColor = False
        Me.lblShiftStep.AutoSize = True
        Me.lblShiftStep.Location = New System.Drawing.Point(72, 15)
        Me.lblShiftStep.Name = "lblShiftStep"
        Me.lblShiftStep.Size = New System.Drawing.Size(35, 12)
        Me.lblShiftStep.TabIndex = 0
        Me.lblShiftStep.Text = "WIDTH"
        Me.TextShiftUp.Location = New System.Drawing.Point(228, 11)
        Me.TextShiftUp.Name = "TextShiftUp"
        Me.TextShiftUp.ReadOnly = True
        Me.TextShiftUp.Size = New System.Drawing.Size(62, 19)
        Me.TextShiftUp.TabIndex = 0
        Me.TextShiftUp.TabStop = False
        Me.TextShiftDown.Location = New System.Drawing.Point(334, 11)
        Me.TextShiftDown.Name = "TextShiftDown"
        Me.TextShiftDown.ReadOnly = True
        Me.TextShiftDown.Size = New System.Drawing.Size(59, 19)
        Me.TextShiftDown.TabIndex = 0
        Me.TextShiftDown.TabStop = False
        '
        'PanelEditPage: the titles of banks A-E and their captions
        '
        Me.Bank2Title.BackColor = System.Drawing.Color.White
        Me.Bank2Title.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bank2Title.ForeColor = System.Drawing.Color.Black
        Me.Bank2Title.Location = New System.Drawing.Point(191, 64)
        Me.Bank2Title.MaxLength = 8
        Me.Bank2Title.Name = "Bank2Title"
        Me.Bank2Title.Size = New System.Drawing.Size(84, 19)
        Me.Bank2Title.TabIndex = 3
        Me.Bank2Title.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Bank3Title.BackColor = System.Drawing.Color.White
        Me.Bank3Title.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bank3Title.ForeColor = System.Drawing.Color.Black
        Me.Bank3Title.Location = New System.Drawing.Point(281, 64)
        Me.Bank3Title.MaxLength = 8
        Me.Bank3Title.Name = "Bank3Title"
        Me.Bank3Title.Size = New System.Drawing.Size(84, 19)
        Me.Bank3Title.TabIndex = 4
        Me.Bank3Title.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Bank4Title.BackColor = System.Drawing.Color.White
        Me.Bank4Title.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bank4Title.ForeColor = System.Drawing.Color.Black
        Me.Bank4Title.Location = New System.Drawing.Point(371, 64)
        Me.Bank4Title.MaxLength = 8
        Me.Bank4Title.Name = "Bank4Title"
        Me.Bank4Title.Size = New System.Drawing.Size(84, 19)
        Me.Bank4Title.TabIndex = 5
        Me.Bank4Title.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Location = New System.Drawing.Point(19, 30)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 12)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "ARBANK-A"
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Location = New System.Drawing.Point(110, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 12)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "ARBANK-B"
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(200, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "ARBANK-C"
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(290, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 12)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "ARBANK-D"
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(380, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "ARBANK-E"
        '
        'Dialogs, printing, serial port
        '
        Me.SaveFileDialogBank.DefaultExt = "csv"
        Me.SaveFileDialogBank.Filter = "テキストファイル(*.csv)|*.csv"
        Me.SaveFileDialogBand.DefaultExt = "csv"
        Me.SaveFileDialogBand.Filter = "テキストファイル(*.csv)|*.csv"
        Me.SaveFileDialogLog.DefaultExt = "txt"
        Me.SaveFileDialogLog.Filter = "テキストファイル(*.txt)|*.txt"
        Me.PrintDocumentBank.DocumentName = "ＢＡＮＫデータ"
        Me.PageSetupDialogBank.Document = Me.PrintDocumentBank
        Me.PageSetupDialogBank.EnableMetric = True
        Me.PrintDialogBank.AllowSelection = True
        Me.PrintDialogBank.AllowSomePages = True
        Me.PrintDialogBank.Document = Me.PrintDocumentBank
        Me.PrintDialogBank.UseEXDialog = True
        Me.Controls.Add(Me.cmdReadBank)
        Me.Controls.Add(Me.cmdWriteBank)
        Me.Controls.Add(Me.cmdReadSearch)
        Me.Controls.Add(Me.cmdWriteSearch)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.cmbShiftData.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShiftData.FormattingEnabled = True
        Me.cmbShiftData.Items.AddRange(New Object() {"400k", "500k", "600k", "1.6M", "5.0M", "8.0M", "10.0M"})
        Me.cmbShiftData.Location = New System.Drawing.Point(112, 11)
        Me.cmbShiftData.Name = "cmbShiftData"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cmbShiftData.Size = New System.Drawing.Size(58, 21)
        Me.cmbShiftData.TabIndex = 0
        Me.cmbShiftData.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmbShiftData, "シフト周波数選択")
        Me.cmdShiftUp.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdShiftUp.ForeColor = System.Drawing.Color.Black
        Me.cmdShiftUp.Location = New System.Drawing.Point(186, 11)
        Me.cmdShiftUp.Name = "cmdShiftUp"
        Me.cmdShiftUp.Size = New System.Drawing.Size(40, 20)
        Me.cmdShiftUp.TabIndex = 0
        Me.cmdShiftUp.TabStop = False
        Me.cmdShiftUp.Text = "↑"
        Me.ToolTip1.SetToolTip(Me.cmdShiftUp, "シフト周波数上側")
        Me.cmdShiftUp.UseVisualStyleBackColor = False
        Me.cmdShiftDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdShiftDown.ForeColor = System.Drawing.Color.Black
        Me.cmdShiftDown.Location = New System.Drawing.Point(292, 11)
        Me.cmdShiftDown.Name = "cmdShiftDown"
        Me.cmdShiftDown.Size = New System.Drawing.Size(40, 20)
        Me.cmdShiftDown.TabIndex = 0
        Me.cmdShiftDown.TabStop = False
        Me.cmdShiftDown.Text = "↓"
        Me.ToolTip1.SetToolTip(Me.cmdShiftDown, "シフト周波数下側")
        Me.cmdShiftDown.UseVisualStyleBackColor = False
        Me.rdoNormal.AutoSize = True
        Me.rdoNormal.BackColor = System.Drawing.Color.Transparent
        Me.rdoNormal.Checked = True
        Me.rdoNormal.ForeColor = System.Drawing.Color.White
        Me.rdoNormal.Location = New System.Drawing.Point(183, 165)
        Me.rdoNormal.Name = "rdoNormal"
        Me.rdoNormal.Size = New System.Drawing.Size(78, 16)
        Me.rdoNormal.TabIndex = 0
        Me.rdoNormal.TabStop = True
        Me.rdoNormal.Text = "FREE OFF"
        Me.ToolTip1.SetToolTip(Me.rdoNormal, "受信で停止")
        Me.rdoNormal.UseVisualStyleBackColor = False
        Me.lblSpeedDisp.AutoSize = True
        Me.lblSpeedDisp.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSpeedDisp.ForeColor = System.Drawing.Color.Black
        Me.lblSpeedDisp.Location = New System.Drawing.Point(139, 235)
        Me.lblSpeedDisp.Name = "lblSpeedDisp"
        Me.lblSpeedDisp.Size = New System.Drawing.Size(11, 12)
        Me.lblSpeedDisp.TabIndex = 0
        Me.lblSpeedDisp.Text = "0"
        Me.lblSpeedDisp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdBand.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdBand.ForeColor = System.Drawing.Color.Black
        Me.cmdBand.Location = New System.Drawing.Point(7, 162)
        Me.cmdBand.Name = "cmdBand"
        Me.cmdBand.Size = New System.Drawing.Size(171, 20)
        Me.cmdBand.TabIndex = 0
        Me.cmdBand.TabStop = False
        Me.cmdBand.Text = "SEARCH　MODE"
        Me.ToolTip1.SetToolTip(Me.cmdBand, "サーチモード選択")
        Me.cmdBand.UseVisualStyleBackColor = False
        Me.PanelEditPage.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PanelEditPage.Controls.Add(Me.cmbBank9Split)
        Me.PanelEditPage.Controls.Add(Me.cmbBank8Split)
        Me.PanelEditPage.Controls.Add(Me.cmbBank7Split)
        Me.PanelEditPage.Controls.Add(Me.cmbBank6Split)
        Me.PanelEditPage.Controls.Add(Me.cmbBank5Split)
        Me.PanelEditPage.Controls.Add(Me.cmbBank4Split)
        Me.PanelEditPage.Controls.Add(Me.cmbBank3Split)
        Me.PanelEditPage.Controls.Add(Me.cmbBank2Split)
        Me.PanelEditPage.Controls.Add(Me.cmbBank1Split)
        Me.PanelEditPage.Controls.Add(Me.cmbBank0Split)
        Me.PanelEditPage.Controls.Add(Me.Label29)
        Me.PanelEditPage.Controls.Add(Me.Label30)
        Me.PanelEditPage.Controls.Add(Me.Label36)
        Me.PanelEditPage.Controls.Add(Me.Label37)
        Me.PanelEditPage.Controls.Add(Me.Label38)
        Me.PanelEditPage.Controls.Add(Me.Bank19Split)
        Me.PanelEditPage.Controls.Add(Me.Bank18Split)
        Me.PanelEditPage.Controls.Add(Me.Bank17Split)
        Me.PanelEditPage.Controls.Add(Me.Bank16Split)
        Me.PanelEditPage.Controls.Add(Me.Bank15Split)
        Me.PanelEditPage.Controls.Add(Me.Label24)
        Me.PanelEditPage.Controls.Add(Me.Label25)
        Me.PanelEditPage.Controls.Add(Me.Label26)
        Me.PanelEditPage.Controls.Add(Me.Label27)
        Me.PanelEditPage.Controls.Add(Me.Label28)
        Me.PanelEditPage.Controls.Add(Me.Bank14Split)
        Me.PanelEditPage.Controls.Add(Me.Bank13Split)
        Me.PanelEditPage.Controls.Add(Me.Bank12Split)
        Me.PanelEditPage.Controls.Add(Me.Bank11Split)
        Me.PanelEditPage.Controls.Add(Me.Bank10Split)
        Me.PanelEditPage.Controls.Add(Me.Label19)
        Me.PanelEditPage.Controls.Add(Me.Label20)
        Me.PanelEditPage.Controls.Add(Me.Label21)
        Me.PanelEditPage.Controls.Add(Me.Label22)
        Me.PanelEditPage.Controls.Add(Me.Label23)
        Me.PanelEditPage.Controls.Add(Me.Label18)
        Me.PanelEditPage.Controls.Add(Me.Label17)
        Me.PanelEditPage.Controls.Add(Me.Label16)
        Me.PanelEditPage.Controls.Add(Me.Label15)
        Me.PanelEditPage.Controls.Add(Me.Label14)
        Me.PanelEditPage.Controls.Add(Me.cmdRedraw)
        Me.PanelEditPage.Controls.Add(Me.TrackBarColor4)
        Me.PanelEditPage.Controls.Add(Me.Label13)
        Me.PanelEditPage.Controls.Add(Me.TrackBarColor3)
        Me.PanelEditPage.Controls.Add(Me.Label12)
        Me.PanelEditPage.Controls.Add(Me.TrackBarColor2)
        Me.PanelEditPage.Controls.Add(Me.Label11)
        Me.PanelEditPage.Controls.Add(Me.TrackBarColor1)
        Me.PanelEditPage.Controls.Add(Me.Label73)
        Me.PanelEditPage.Controls.Add(Me.DataGridViewDataBase)
        Me.PanelEditPage.Controls.Add(Me.Label5)
        Me.PanelEditPage.Controls.Add(Me.Label56)
        Me.PanelEditPage.Controls.Add(Me.Label57)
        Me.PanelEditPage.Controls.Add(Me.Label58)
        Me.PanelEditPage.Controls.Add(Me.Label59)
        Me.PanelEditPage.Controls.Add(Me.Label60)
        Me.PanelEditPage.Controls.Add(Me.Bank19Title)
        Me.PanelEditPage.Controls.Add(Me.Bank18Title)
        Me.PanelEditPage.Controls.Add(Me.Bank17Title)
        Me.PanelEditPage.Controls.Add(Me.Bank16Title)
        Me.PanelEditPage.Controls.Add(Me.Bank15Title)
        Me.PanelEditPage.Controls.Add(Me.Label76)
        Me.PanelEditPage.Controls.Add(Me.Label77)
        Me.PanelEditPage.Controls.Add(Me.Label78)
        Me.PanelEditPage.Controls.Add(Me.Label79)
        Me.PanelEditPage.Controls.Add(Me.Label80)
        Me.PanelEditPage.Controls.Add(Me.Bank14Title)
        Me.PanelEditPage.Controls.Add(Me.Bank13Title)
        Me.PanelEditPage.Controls.Add(Me.Bank12Title)
        Me.PanelEditPage.Controls.Add(Me.Bank11Title)
        Me.PanelEditPage.Controls.Add(Me.Bank10Title)
        Me.PanelEditPage.Controls.Add(Me.Label31)
        Me.PanelEditPage.Controls.Add(Me.Label32)
        Me.PanelEditPage.Controls.Add(Me.Label33)
        Me.PanelEditPage.Controls.Add(Me.Label34)
        Me.PanelEditPage.Controls.Add(Me.Label35)
        Me.PanelEditPage.Controls.Add(Me.Bank9Title)
        Me.PanelEditPage.Controls.Add(Me.Bank8Title)
        Me.PanelEditPage.Controls.Add(Me.Bank7Title)
        Me.PanelEditPage.Controls.Add(Me.Bank6Title)
        Me.PanelEditPage.Controls.Add(Me.Bank5Title)
        Me.PanelEditPage.Controls.Add(Me.TexPanelFileName)
        Me.PanelEditPage.Controls.Add(Me.Label6)
        Me.PanelEditPage.Controls.Add(Me.Label4)
        Me.PanelEditPage.Controls.Add(Me.Label3)
        Me.PanelEditPage.Controls.Add(Me.Label2)
        Me.PanelEditPage.Controls.Add(Me.Label1)
        Me.PanelEditPage.Controls.Add(Me.Bank4Title)
        Me.PanelEditPage.Controls.Add(Me.Bank3Title)
        Me.PanelEditPage.Controls.Add(Me.Bank2Title)
        Me.PanelEditPage.Controls.Add(Me.Bank1Title)
        Me.PanelEditPage.Controls.Add(Me.Bank0Title)
        Me.PanelEditPage.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PanelEditPage.ForeColor = System.Drawing.Color.White
        Me.PanelEditPage.Location = New System.Drawing.Point(4, 22)
        Me.PanelEditPage.Name = "PanelEditPage"
        Me.PanelEditPage.Padding = New System.Windows.Forms.Padding(3)
        Me.PanelEditPage.Size = New System.Drawing.Size(992, 272)
        Me.PanelEditPage.TabIndex = 3
        Me.PanelEditPage.Text = "PANEL EDIT"
        Me.cmbBank9Split.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbBank9Split.FormattingEnabled = True
        Me.cmbBank9Split.Items.AddRange(New Object() {"10", "20", "30", "40", "50", "60", "70", "80", "90"})
        Me.cmbBank9Split.Location = New System.Drawing.Point(420, 102)
        Me.cmbBank9Split.Name = "cmbBank9Split"
        Me.cmbBank9Split.Size = New System.Drawing.Size(35, 20)
        Me.cmbBank9Split.TabIndex = 30
        Me.ToolTip1.SetToolTip(Me.cmbBank9Split, "Jバンクの分割設定")
        Me.cmbBank8Split.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbBank8Split.FormattingEnabled = True
        Me.cmbBank8Split.Items.AddRange(New Object() {"10", "20", "30", "40", "50", "60", "70", "80", "90"})
        Me.cmbBank8Split.Location = New System.Drawing.Point(330, 102)
        Me.cmbBank8Split.Name = "cmbBank8Split"
        Me.cmbBank8Split.Size = New System.Drawing.Size(35, 20)
        Me.cmbBank8Split.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.cmbBank8Split, "Iバンクの分割設定")
        Me.cmbBank7Split.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbBank7Split.FormattingEnabled = True
        Me.cmbBank7Split.Items.AddRange(New Object() {"10", "20", "30", "40", "50", "60", "70", "80", "90"})
        Me.cmbBank7Split.Location = New System.Drawing.Point(240, 102)
        Me.cmbBank7Split.Name = "cmbBank7Split"
        Me.cmbBank7Split.Size = New System.Drawing.Size(35, 20)
        Me.cmbBank7Split.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.cmbBank7Split, "Hバンクの分割設定")
        Me.cmbBank6Split.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbBank6Split.FormattingEnabled = True
        Me.cmbBank6Split.Items.AddRange(New Object() {"10", "20", "30", "40", "50", "60", "70", "80", "90"})
        Me.cmbBank6Split.Location = New System.Drawing.Point(150, 102)
        Me.cmbBank6Split.Name = "cmbBank6Split"
        Me.cmbBank6Split.Size = New System.Drawing.Size(35, 20)
        Me.cmbBank6Split.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.cmbBank6Split, "Gバンクの分割設定")
        Me.cmbBank5Split.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbBank5Split.FormattingEnabled = True
        Me.cmbBank5Split.Items.AddRange(New Object() {"10", "20", "30", "40", "50", "60", "70", "80", "90"})
        Me.cmbBank5Split.Location = New System.Drawing.Point(60, 102)
        Me.cmbBank5Split.Name = "cmbBank5Split"
        Me.cmbBank5Split.Size = New System.Drawing.Size(35, 20)
        Me.cmbBank5Split.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.cmbBank5Split, "Fバンクの分割設定")
        Me.cmbBank4Split.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbBank4Split.FormattingEnabled = True
        Me.cmbBank4Split.Items.AddRange(New Object() {"10", "20", "30", "40", "50", "60", "70", "80", "90"})
        Me.cmbBank4Split.Location = New System.Drawing.Point(420, 42)
        Me.cmbBank4Split.Name = "cmbBank4Split"
        Me.cmbBank4Split.Size = New System.Drawing.Size(35, 20)
        Me.cmbBank4Split.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.cmbBank4Split, "Eバンクの分割設定")
        Me.cmbBank3Split.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbBank3Split.FormattingEnabled = True
        Me.cmbBank3Split.Items.AddRange(New Object() {"10", "20", "30", "40", "50", "60", "70", "80", "90"})
        Me.cmbBank3Split.Location = New System.Drawing.Point(330, 42)
        Me.cmbBank3Split.Name = "cmbBank3Split"
        Me.cmbBank3Split.Size = New System.Drawing.Size(35, 20)
        Me.cmbBank3Split.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.cmbBank3Split, "Dバンクの分割設定")
        Me.cmbBank2Split.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbBank2Split.FormattingEnabled = True
        Me.cmbBank2Split.Items.AddRange(New Object() {"10", "20", "30", "40", "50", "60", "70", "80", "90"})
        Me.cmbBank2Split.Location = New System.Drawing.Point(240, 42)
        Me.cmbBank2Split.Name = "cmbBank2Split"
        Me.cmbBank2Split.Size = New System.Drawing.Size(35, 20)
        Me.cmbBank2Split.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.cmbBank2Split, "Cバンクの分割設定")
        Me.cmbBank1Split.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbBank1Split.FormattingEnabled = True
        Me.cmbBank1Split.Items.AddRange(New Object() {"10", "20", "30", "40", "50", "60", "70", "80", "90"})
        Me.cmbBank1Split.Location = New System.Drawing.Point(150, 42)
        Me.cmbBank1Split.Name = "cmbBank1Split"
        Me.cmbBank1Split.Size = New System.Drawing.Size(35, 20)
        Me.cmbBank1Split.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.cmbBank1Split, "Bバンクの分割設定")
        Me.cmbBank0Split.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbBank0Split.FormattingEnabled = True
        Me.cmbBank0Split.Items.AddRange(New Object() {"10", "20", "30", "40", "50", "60", "70", "80", "90"})
        Me.cmbBank0Split.Location = New System.Drawing.Point(60, 42)
        Me.cmbBank0Split.Name = "cmbBank0Split"
        Me.cmbBank0Split.Size = New System.Drawing.Size(35, 20)
        Me.cmbBank0Split.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.cmbBank0Split, "Aバンクの分割設定")
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Gray
        Me.Label29.Location = New System.Drawing.Point(381, 227)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(35, 12)
        Me.Label29.TabIndex = 332
        Me.Label29.Text = "SPLIT"
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Gray
        Me.Label30.Location = New System.Drawing.Point(291, 227)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(35, 12)
        Me.Label30.TabIndex = 331
        Me.Label30.Text = "SPLIT"
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Gray
        Me.Label36.Location = New System.Drawing.Point(201, 227)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(35, 12)
        Me.Label36.TabIndex = 330
        Me.Label36.Text = "SPLIT"
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Gray
        Me.Label37.Location = New System.Drawing.Point(111, 227)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(35, 12)
        Me.Label37.TabIndex = 329
        Me.Label37.Text = "SPLIT"
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Gray
        Me.Label38.Location = New System.Drawing.Point(19, 227)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(35, 12)
        Me.Label38.TabIndex = 328
        Me.Label38.Text = "SPLIT"
        Me.Bank19Split.BackColor = System.Drawing.Color.LightYellow
        Me.Bank19Split.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bank19Split.ForeColor = System.Drawing.Color.Black
        Me.Bank19Split.Location = New System.Drawing.Point(435, 223)
        Me.Bank19Split.MaxLength = 2
        Me.Bank19Split.Name = "Bank19Split"
        Me.Bank19Split.ReadOnly = True
        Me.Bank19Split.Size = New System.Drawing.Size(20, 19)
        Me.Bank19Split.TabIndex = 40
        Me.Bank19Split.Text = "0"
        Me.Bank19Split.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Bank18Split.BackColor = System.Drawing.Color.LightYellow
        Me.Bank18Split.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bank18Split.ForeColor = System.Drawing.Color.Black
        Me.Bank18Split.Location = New System.Drawing.Point(345, 223)
        Me.Bank18Split.MaxLength = 2
        Me.Bank18Split.Name = "Bank18Split"
        Me.Bank18Split.ReadOnly = True
        Me.Bank18Split.Size = New System.Drawing.Size(20, 19)
        Me.Bank18Split.TabIndex = 39
        Me.Bank18Split.Text = "0"
        Me.Bank18Split.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Bank17Split.BackColor = System.Drawing.Color.LightYellow
        Me.Bank17Split.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bank17Split.ForeColor = System.Drawing.Color.Black
        Me.Bank17Split.Location = New System.Drawing.Point(255, 223)
        Me.Bank17Split.MaxLength = 2
        Me.Bank17Split.Name = "Bank17Split"
        Me.Bank17Split.ReadOnly = True
        Me.Bank17Split.Size = New System.Drawing.Size(20, 19)
        Me.Bank17Split.TabIndex = 38
        Me.Bank17Split.Text = "0"
        Me.Bank17Split.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Bank16Split.BackColor = System.Drawing.Color.LightYellow
        Me.Bank16Split.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bank16Split.ForeColor = System.Drawing.Color.Black
        Me.Bank16Split.Location = New System.Drawing.Point(165, 223)
        Me.Bank16Split.MaxLength = 2
        Me.Bank16Split.Name = "Bank16Split"
        Me.Bank16Split.ReadOnly = True
        Me.Bank16Split.Size = New System.Drawing.Size(20, 19)
        Me.Bank16Split.TabIndex = 37
        Me.Bank16Split.Text = "0"
        Me.Bank16Split.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Bank15Split.BackColor = System.Drawing.Color.LightYellow
        Me.Bank15Split.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bank15Split.ForeColor = System.Drawing.Color.Black
        Me.Bank15Split.Location = New System.Drawing.Point(75, 223)
        Me.Bank15Split.MaxLength = 2
        Me.Bank15Split.Name = "Bank15Split"
        Me.Bank15Split.ReadOnly = True
        Me.Bank15Split.Size = New System.Drawing.Size(20, 19)
        Me.Bank15Split.TabIndex = 36
        Me.Bank15Split.Text = "0"
        Me.Bank15Split.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Gray
        Me.Label24.Location = New System.Drawing.Point(381, 167)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(35, 12)
        Me.Label24.TabIndex = 322
        Me.Label24.Text = "SPLIT"
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Gray
        Me.Label25.Location = New System.Drawing.Point(291, 167)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(35, 12)
        Me.Label25.TabIndex = 321
        Me.Label25.Text = "SPLIT"
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Gray
        Me.Label26.Location = New System.Drawing.Point(201, 167)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(35, 12)
        Me.Label26.TabIndex = 320
        Me.Label26.Text = "SPLIT"
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Gray
        Me.Label27.Location = New System.Drawing.Point(111, 167)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(35, 12)
        Me.Label27.TabIndex = 319
        Me.Label27.Text = "SPLIT"
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Gray
        Me.Label28.Location = New System.Drawing.Point(19, 167)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(35, 12)
        Me.Label28.TabIndex = 318
        Me.Label28.Text = "SPLIT"
        Me.Bank14Split.BackColor = System.Drawing.Color.LightYellow
        Me.Bank14Split.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bank14Split.ForeColor = System.Drawing.Color.Black
        Me.Bank14Split.Location = New System.Drawing.Point(435, 163)
        Me.Bank14Split.MaxLength = 2
        Me.Bank14Split.Name = "Bank14Split"
        Me.Bank14Split.ReadOnly = True
        Me.Bank14Split.Size = New System.Drawing.Size(20, 19)
        Me.Bank14Split.TabIndex = 35
        Me.Bank14Split.Text = "0"
        Me.Bank14Split.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Bank13Split.BackColor = System.Drawing.Color.LightYellow
        Me.Bank13Split.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bank13Split.ForeColor = System.Drawing.Color.Black
        Me.Bank13Split.Location = New System.Drawing.Point(345, 163)
        Me.Bank13Split.MaxLength = 2
        Me.Bank13Split.Name = "Bank13Split"
        Me.Bank13Split.ReadOnly = True
        Me.Bank13Split.Size = New System.Drawing.Size(20, 19)
        Me.Bank13Split.TabIndex = 34
        Me.Bank13Split.Text = "0"
        Me.Bank13Split.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Bank12Split.BackColor = System.Drawing.Color.LightYellow
        Me.Bank12Split.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bank12Split.ForeColor = System.Drawing.Color.Black
        Me.Bank12Split.Location = New System.Drawing.Point(255, 163)
        Me.Bank12Split.MaxLength = 2
        Me.Bank12Split.Name = "Bank12Split"
        Me.Bank12Split.ReadOnly = True
        Me.Bank12Split.Size = New System.Drawing.Size(20, 19)
        Me.Bank12Split.TabIndex = 33
        Me.Bank12Split.Text = "0"
        Me.Bank12Split.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Bank11Split.BackColor = System.Drawing.Color.LightYellow
        Me.Bank11Split.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bank11Split.ForeColor = System.Drawing.Color.Black
        Me.Bank11Split.Location = New System.Drawing.Point(165, 163)
        Me.Bank11Split.MaxLength = 2
        Me.Bank11Split.Name = "Bank11Split"
        Me.Bank11Split.ReadOnly = True
        Me.Bank11Split.Size = New System.Drawing.Size(20, 19)
        Me.Bank11Split.TabIndex = 32
        Me.Bank11Split.Text = "0"
        Me.Bank11Split.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Bank10Split.BackColor = System.Drawing.Color.LightYellow
        Me.Bank10Split.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bank10Split.ForeColor = System.Drawing.Color.Black
        Me.Bank10Split.Location = New System.Drawing.Point(75, 163)
        Me.Bank10Split.MaxLength = 2
        Me.Bank10Split.Name = "Bank10Split"
        Me.Bank10Split.ReadOnly = True
        Me.Bank10Split.Size = New System.Drawing.Size(20, 19)
        Me.Bank10Split.TabIndex = 31
        Me.Bank10Split.Text = "0"
        Me.Bank10Split.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Gray
        Me.Label19.Location = New System.Drawing.Point(381, 107)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(35, 12)
        Me.Label19.TabIndex = 312
        Me.Label19.Text = "SPLIT"
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Gray
        Me.Label20.Location = New System.Drawing.Point(291, 107)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(35, 12)
        Me.Label20.TabIndex = 311
        Me.Label20.Text = "SPLIT"
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Gray
        Me.Label21.Location = New System.Drawing.Point(201, 107)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(35, 12)
        Me.Label21.TabIndex = 310
        Me.Label21.Text = "SPLIT"
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Gray
        Me.Label22.Location = New System.Drawing.Point(111, 107)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(35, 12)
        Me.Label22.TabIndex = 309
        Me.Label22.Text = "SPLIT"
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Gray
        Me.Label23.Location = New System.Drawing.Point(19, 107)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(35, 12)
        Me.Label23.TabIndex = 308
        Me.Label23.Text = "SPLIT"
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Gray
        Me.Label18.Location = New System.Drawing.Point(381, 47)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(35, 12)
        Me.Label18.TabIndex = 302
        Me.Label18.Text = "SPLIT"
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Gray
        Me.Label17.Location = New System.Drawing.Point(291, 47)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(35, 12)
        Me.Label17.TabIndex = 301
        Me.Label17.Text = "SPLIT"
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Gray
        Me.Label16.Location = New System.Drawing.Point(201, 47)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(35, 12)
        Me.Label16.TabIndex = 300
        Me.Label16.Text = "SPLIT"
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Gray
        Me.Label15.Location = New System.Drawing.Point(111, 47)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(35, 12)
        Me.Label15.TabIndex = 299
        Me.Label15.Text = "SPLIT"
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Gray
        Me.Label14.Location = New System.Drawing.Point(19, 47)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(35, 12)
        Me.Label14.TabIndex = 298
        Me.Label14.Text = "SPLIT"
        Me.cmdRedraw.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdRedraw.ForeColor = System.Drawing.Color.Black
        Me.cmdRedraw.Location = New System.Drawing.Point(459, 236)
        Me.cmdRedraw.Name = "cmdRedraw"
        Me.cmdRedraw.Size = New System.Drawing.Size(69, 30)
        Me.cmdRedraw.TabIndex = 0
        Me.cmdRedraw.TabStop = False
        Me.cmdRedraw.Text = "STANDARD" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  COLOR"
        Me.ToolTip1.SetToolTip(Me.cmdRedraw, "標準色に戻す")
        Me.cmdRedraw.UseVisualStyleBackColor = False
        Me.TrackBarColor4.Location = New System.Drawing.Point(457, 193)
        Me.TrackBarColor4.Maximum = 255
        Me.TrackBarColor4.Minimum = 199
        Me.TrackBarColor4.Name = "TrackBarColor4"
        Me.TrackBarColor4.Size = New System.Drawing.Size(73, 45)
        Me.TrackBarColor4.TabIndex = 0
        Me.TrackBarColor4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TrackBarColor4, "データグリッド部の背景色")
        Me.TrackBarColor4.Value = 227
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Gray
        Me.Label13.Location = New System.Drawing.Point(470, 180)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(49, 11)
        Me.Label13.TabIndex = 291
        Me.Label13.Text = "COLOR４"
        Me.TrackBarColor3.Location = New System.Drawing.Point(457, 143)
        Me.TrackBarColor3.Maximum = 205
        Me.TrackBarColor3.Minimum = 125
        Me.TrackBarColor3.Name = "TrackBarColor3"
        Me.TrackBarColor3.Size = New System.Drawing.Size(73, 45)
        Me.TrackBarColor3.TabIndex = 0
        Me.TrackBarColor3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TrackBarColor3, "ボタンの背景色")
        Me.TrackBarColor3.Value = 165
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Gray
        Me.Label12.Location = New System.Drawing.Point(470, 130)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(49, 11)
        Me.Label12.TabIndex = 289
        Me.Label12.Text = "COLOR３"
        Me.TrackBarColor2.Location = New System.Drawing.Point(457, 93)
        Me.TrackBarColor2.Maximum = 150
        Me.TrackBarColor2.Minimum = 70
        Me.TrackBarColor2.Name = "TrackBarColor2"
        Me.TrackBarColor2.Size = New System.Drawing.Size(73, 45)
        Me.TrackBarColor2.TabIndex = 0
        Me.TrackBarColor2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TrackBarColor2, "操作部の背景色")
        Me.TrackBarColor2.Value = 110
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Gray
        Me.Label11.Location = New System.Drawing.Point(470, 80)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(49, 11)
        Me.Label11.TabIndex = 287
        Me.Label11.Text = "COLOR２"
        Me.TrackBarColor1.Location = New System.Drawing.Point(457, 43)
        Me.TrackBarColor1.Maximum = 255
        Me.TrackBarColor1.Minimum = 177
        Me.TrackBarColor1.Name = "TrackBarColor1"
        Me.TrackBarColor1.Size = New System.Drawing.Size(73, 45)
        Me.TrackBarColor1.TabIndex = 0
        Me.TrackBarColor1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TrackBarColor1, "表示部の背景色")
        Me.TrackBarColor1.Value = 217
        Me.Label73.AutoSize = True
        Me.Label73.BackColor = System.Drawing.Color.Transparent
        Me.Label73.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label73.ForeColor = System.Drawing.Color.Gray
        Me.Label73.Location = New System.Drawing.Point(470, 30)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(49, 11)
        Me.Label73.TabIndex = 284
        Me.Label73.Text = "COLOR１"
        Me.DataGridViewDataBase.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DataGridViewDataBase.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewDataBase.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3, Me.Column39, Me.DataGridViewTextBoxColumn12, Me.Column17})
        Me.DataGridViewDataBase.ContextMenuStrip = Me.SubtitleContextMenuStrip1
        Me.DataGridViewDataBase.GridColor = System.Drawing.Color.SteelBlue
        Me.DataGridViewDataBase.Location = New System.Drawing.Point(534, 47)
        Me.DataGridViewDataBase.Name = "DataGridViewDataBase"
        Me.DataGridViewDataBase.RowHeadersWidth = 34
        Me.DataGridViewDataBase.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        Me.DataGridViewDataBase.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewDataBase.RowTemplate.Height = 19
        Me.DataGridViewDataBase.Size = New System.Drawing.Size(450, 221)
        Me.DataGridViewDataBase.TabIndex = 0
        Me.DataGridViewDataBase.TabStop = False
        Me.ToolTip1.SetToolTip(Me.DataGridViewDataBase, "パソコンに保存するチャンエル名")
        DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn3.HeaderText = "FREQ"
        Me.DataGridViewTextBoxColumn3.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.ToolTipText = "周波数"
        Me.DataGridViewTextBoxColumn3.Width = 74
        Me.Column39.HeaderText = "MEMORYTITLE"
        Me.Column39.MaxInputLength = 12
        Me.Column39.Name = "Column39"
        Me.Column39.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column39.Width = 92
        DataGridViewCellStyle3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn12.HeaderText = "MEMORYNAME (PC SUBTITLE )"
        Me.DataGridViewTextBoxColumn12.MaxInputLength = 100
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn12.Width = 764
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.NullValue = False
        Me.Column17.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column17.HeaderText = "DEL"
        Me.Column17.Name = "Column17"
        Me.Column17.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column17.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column17.Visible = False
        Me.SubtitleContextMenuStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.SubtitleContextMenuStrip1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SubtitleContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SubtitleDeleteToolStripMenuItem})
        Me.SubtitleContextMenuStrip1.Name = "DataBaseContextMenuStrip1"
        Me.SubtitleContextMenuStrip1.Size = New System.Drawing.Size(119, 26)
        Me.SubtitleDeleteToolStripMenuItem.BackColor = System.Drawing.Color.Orange
        Me.SubtitleDeleteToolStripMenuItem.Name = "SubtitleDeleteToolStripMenuItem"
        Me.SubtitleDeleteToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.SubtitleDeleteToolStripMenuItem.Text = "DELETE"
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Location = New System.Drawing.Point(540, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(169, 12)
        Me.Label5.TabIndex = 282
        Me.Label5.Text = "MEMORYNAME (PC SUBTITLE)"
        Me.Label56.AutoSize = True
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.Gray
        Me.Label56.Location = New System.Drawing.Point(380, 210)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(61, 12)
        Me.Label56.TabIndex = 280
        Me.Label56.Text = "ARBANK-j"
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.Gray
        Me.Label57.Location = New System.Drawing.Point(290, 210)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(61, 12)
        Me.Label57.TabIndex = 279
        Me.Label57.Text = "ARBANK-i"
        Me.Label58.AutoSize = True
        Me.Label58.BackColor = System.Drawing.Color.Transparent
        Me.Label58.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.Gray
        Me.Label58.Location = New System.Drawing.Point(200, 210)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(64, 12)
        Me.Label58.TabIndex = 278
        Me.Label58.Text = "ARBANK-h"
        Me.Label59.AutoSize = True
        Me.Label59.BackColor = System.Drawing.Color.Transparent
        Me.Label59.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.Gray
        Me.Label59.Location = New System.Drawing.Point(110, 210)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(64, 12)
        Me.Label59.TabIndex = 277
        Me.Label59.Text = "ARBANK-g"
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.Gray
        Me.Label60.Location = New System.Drawing.Point(19, 210)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(62, 12)
        Me.Label60.TabIndex = 276
        Me.Label60.Text = "ARBANK-f"
        Me.Bank19Title.BackColor = System.Drawing.Color.White
        Me.Bank19Title.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bank19Title.ForeColor = System.Drawing.Color.Black
        Me.Bank19Title.Location = New System.Drawing.Point(371, 244)
        Me.Bank19Title.MaxLength = 8
        Me.Bank19Title.Name = "Bank19Title"
        Me.Bank19Title.Size = New System.Drawing.Size(84, 19)
        Me.Bank19Title.TabIndex = 20
        Me.Bank19Title.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Bank18Title.BackColor = System.Drawing.Color.White
        Me.Bank18Title.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bank18Title.ForeColor = System.Drawing.Color.Black
        Me.Bank18Title.Location = New System.Drawing.Point(281, 244)
        Me.Bank18Title.MaxLength = 8
        Me.Bank18Title.Name = "Bank18Title"
        Me.Bank18Title.Size = New System.Drawing.Size(84, 19)
        Me.Bank18Title.TabIndex = 19
        Me.Bank18Title.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Bank17Title.BackColor = System.Drawing.Color.White
        Me.Bank17Title.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bank17Title.ForeColor = System.Drawing.Color.Black
        Me.Bank17Title.Location = New System.Drawing.Point(191, 244)
        Me.Bank17Title.MaxLength = 8
        Me.Bank17Title.Name = "Bank17Title"
        Me.Bank17Title.Size = New System.Drawing.Size(84, 19)
        Me.Bank17Title.TabIndex = 18
        Me.Bank17Title.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Bank16Title.BackColor = System.Drawing.Color.White
        Me.Bank16Title.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bank16Title.ForeColor = System.Drawing.Color.Black
        Me.Bank16Title.Location = New System.Drawing.Point(101, 244)
        Me.Bank16Title.MaxLength = 8
        Me.Bank16Title.Name = "Bank16Title"
        Me.Bank16Title.Size = New System.Drawing.Size(84, 19)
        Me.Bank16Title.TabIndex = 17
        Me.Bank16Title.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Bank15Title.BackColor = System.Drawing.Color.White
        Me.Bank15Title.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bank15Title.ForeColor = System.Drawing.Color.Black
        Me.Bank15Title.Location = New System.Drawing.Point(11, 244)
        Me.Bank15Title.MaxLength = 8
        Me.Bank15Title.Name = "Bank15Title"
        Me.Bank15Title.Size = New System.Drawing.Size(84, 19)
        Me.Bank15Title.TabIndex = 16
        Me.Bank15Title.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label76.AutoSize = True
        Me.Label76.BackColor = System.Drawing.Color.Transparent
        Me.Label76.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label76.ForeColor = System.Drawing.Color.Gray
        Me.Label76.Location = New System.Drawing.Point(381, 150)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(64, 12)
        Me.Label76.TabIndex = 240
        Me.Label76.Text = "ARBANK-e"
        Me.Label77.AutoSize = True
        Me.Label77.BackColor = System.Drawing.Color.Transparent
        Me.Label77.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label77.ForeColor = System.Drawing.Color.Gray
        Me.Label77.Location = New System.Drawing.Point(291, 150)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(64, 12)
        Me.Label77.TabIndex = 239
        Me.Label77.Text = "ARBANK-d"
        Me.Label78.AutoSize = True
        Me.Label78.BackColor = System.Drawing.Color.Transparent
        Me.Label78.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label78.ForeColor = System.Drawing.Color.Gray
        Me.Label78.Location = New System.Drawing.Point(201, 150)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(64, 12)
        Me.Label78.TabIndex = 238
        Me.Label78.Text = "ARBANK-c"
        Me.Label79.AutoSize = True
        Me.Label79.BackColor = System.Drawing.Color.Transparent
        Me.Label79.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label79.ForeColor = System.Drawing.Color.Gray
        Me.Label79.Location = New System.Drawing.Point(111, 150)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(64, 12)
        Me.Label79.TabIndex = 237
        Me.Label79.Text = "ARBANK-b"
        Me.Label80.AutoSize = True
        Me.Label80.BackColor = System.Drawing.Color.Transparent
        Me.Label80.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label80.ForeColor = System.Drawing.Color.Gray
        Me.Label80.Location = New System.Drawing.Point(19, 150)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(64, 12)
        Me.Label80.TabIndex = 236
        Me.Label80.Text = "ARBANK-a"
        Me.Bank14Title.BackColor = System.Drawing.Color.White
        Me.Bank14Title.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bank14Title.ForeColor = System.Drawing.Color.Black
        Me.Bank14Title.Location = New System.Drawing.Point(371, 184)
        Me.Bank14Title.MaxLength = 8
        Me.Bank14Title.Name = "Bank14Title"
        Me.Bank14Title.Size = New System.Drawing.Size(84, 19)
        Me.Bank14Title.TabIndex = 15
        Me.Bank14Title.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Bank13Title.BackColor = System.Drawing.Color.White
        Me.Bank13Title.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bank13Title.ForeColor = System.Drawing.Color.Black
        Me.Bank13Title.Location = New System.Drawing.Point(281, 184)
        Me.Bank13Title.MaxLength = 8
        Me.Bank13Title.Name = "Bank13Title"
        Me.Bank13Title.Size = New System.Drawing.Size(84, 19)
        Me.Bank13Title.TabIndex = 14
        Me.Bank13Title.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Bank12Title.BackColor = System.Drawing.Color.White
        Me.Bank12Title.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bank12Title.ForeColor = System.Drawing.Color.Black
        Me.Bank12Title.Location = New System.Drawing.Point(191, 184)
        Me.Bank12Title.MaxLength = 8
        Me.Bank12Title.Name = "Bank12Title"
        Me.Bank12Title.Size = New System.Drawing.Size(84, 19)
        Me.Bank12Title.TabIndex = 13
        Me.Bank12Title.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Bank11Title.BackColor = System.Drawing.Color.White
        Me.Bank11Title.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bank11Title.ForeColor = System.Drawing.Color.Black
        Me.Bank11Title.Location = New System.Drawing.Point(101, 184)
        Me.Bank11Title.MaxLength = 8
        Me.Bank11Title.Name = "Bank11Title"
        Me.Bank11Title.Size = New System.Drawing.Size(84, 19)
        Me.Bank11Title.TabIndex = 12
        Me.Bank11Title.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Bank10Title.BackColor = System.Drawing.Color.White
        Me.Bank10Title.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bank10Title.ForeColor = System.Drawing.Color.Black
        Me.Bank10Title.Location = New System.Drawing.Point(11, 184)
        Me.Bank10Title.MaxLength = 8
        Me.Bank10Title.Name = "Bank10Title"
        Me.Bank10Title.Size = New System.Drawing.Size(84, 19)
        Me.Bank10Title.TabIndex = 11
        Me.Bank10Title.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Gray
        Me.Label31.Location = New System.Drawing.Point(380, 90)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(65, 12)
        Me.Label31.TabIndex = 200
        Me.Label31.Text = "ARBANK-J"
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Gray
        Me.Label32.Location = New System.Drawing.Point(290, 90)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(61, 12)
        Me.Label32.TabIndex = 199
        Me.Label32.Text = "ARBANK-I"
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Gray
        Me.Label33.Location = New System.Drawing.Point(200, 90)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(66, 12)
        Me.Label33.TabIndex = 198
        Me.Label33.Text = "ARBANK-H"
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Gray
        Me.Label34.Location = New System.Drawing.Point(110, 90)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(66, 12)
        Me.Label34.TabIndex = 197
        Me.Label34.Text = "ARBANK-G"
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Gray
        Me.Label35.Location = New System.Drawing.Point(19, 90)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(65, 12)
        Me.Label35.TabIndex = 196
        Me.Label35.Text = "ARBANK-F"
        Me.Bank9Title.BackColor = System.Drawing.Color.White
        Me.Bank9Title.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bank9Title.ForeColor = System.Drawing.Color.Black
        Me.Bank9Title.Location = New System.Drawing.Point(371, 124)
        Me.Bank9Title.MaxLength = 8
        Me.Bank9Title.Name = "Bank9Title"
        Me.Bank9Title.Size = New System.Drawing.Size(84, 19)
        Me.Bank9Title.TabIndex = 10
        Me.Bank9Title.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Bank8Title.BackColor = System.Drawing.Color.White
        Me.Bank8Title.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bank8Title.ForeColor = System.Drawing.Color.Black
    End Sub

End Class
