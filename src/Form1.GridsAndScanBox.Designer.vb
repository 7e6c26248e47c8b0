Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponentPart3()
    Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()

    Bank8Title.Location = New System.Drawing.Point(281, 124)
    Bank8Title.MaxLength = 8
    Bank8Title.Name = "Bank8Title"
    Bank8Title.Size = New System.Drawing.Size(84, 19)
    Bank8Title.TabIndex = 9
    Bank8Title.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'Bank7Title
    '
    Bank7Title.BackColor = System.Drawing.Color.White
    Bank7Title.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Bank7Title.ForeColor = System.Drawing.Color.Black
    Bank7Title.Location = New System.Drawing.Point(191, 124)
    Bank7Title.MaxLength = 8
    Bank7Title.Name = "Bank7Title"
    Bank7Title.Size = New System.Drawing.Size(84, 19)
    Bank7Title.TabIndex = 8
    Bank7Title.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'Bank6Title
    '
    Bank6Title.BackColor = System.Drawing.Color.White
    Bank6Title.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Bank6Title.ForeColor = System.Drawing.Color.Black
    Bank6Title.Location = New System.Drawing.Point(101, 124)
    Bank6Title.MaxLength = 8
    Bank6Title.Name = "Bank6Title"
    Bank6Title.Size = New System.Drawing.Size(84, 19)
    Bank6Title.TabIndex = 7
    Bank6Title.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'Bank5Title
    '
    Bank5Title.BackColor = System.Drawing.Color.White
    Bank5Title.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Bank5Title.ForeColor = System.Drawing.Color.Black
    Bank5Title.Location = New System.Drawing.Point(11, 124)
    Bank5Title.MaxLength = 8
    Bank5Title.Name = "Bank5Title"
    Bank5Title.Size = New System.Drawing.Size(84, 19)
    Bank5Title.TabIndex = 6
    Bank5Title.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'TexPanelFileName
    '
    TexPanelFileName.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    TexPanelFileName.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    TexPanelFileName.Location = New System.Drawing.Point(6, 5)
    TexPanelFileName.Name = "TexPanelFileName"
    TexPanelFileName.ReadOnly = True
    TexPanelFileName.Size = New System.Drawing.Size(980, 19)
    TexPanelFileName.TabIndex = 0
    TexPanelFileName.TabStop = False
    ToolTip1.SetToolTip(TexPanelFileName, "表示ファイルの保存先パス")
    '
    'Bank1Title
    '
    Bank1Title.BackColor = System.Drawing.Color.White
    Bank1Title.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Bank1Title.ForeColor = System.Drawing.Color.Black
    Bank1Title.Location = New System.Drawing.Point(101, 64)
    Bank1Title.MaxLength = 8
    Bank1Title.Name = "Bank1Title"
    Bank1Title.Size = New System.Drawing.Size(84, 19)
    Bank1Title.TabIndex = 2
    Bank1Title.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'Bank0Title
    '
    Bank0Title.BackColor = System.Drawing.Color.White
    Bank0Title.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Bank0Title.ForeColor = System.Drawing.Color.Black
    Bank0Title.Location = New System.Drawing.Point(11, 64)
    Bank0Title.MaxLength = 8
    Bank0Title.Name = "Bank0Title"
    Bank0Title.Size = New System.Drawing.Size(84, 19)
    Bank0Title.TabIndex = 1
    Bank0Title.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'lblPause
    '
    lblPause.AutoSize = True
    lblPause.BackColor = System.Drawing.Color.Transparent
    lblPause.Location = New System.Drawing.Point(134, 188)
    lblPause.Name = "lblPause"
    lblPause.Size = New System.Drawing.Size(34, 12)
    lblPause.TabIndex = 0
    lblPause.Text = "FREE"
    '
    'lbldelay
    '
    lbldelay.AutoSize = True
    lbldelay.BackColor = System.Drawing.Color.Transparent
    lbldelay.Location = New System.Drawing.Point(27, 188)
    lbldelay.Name = "lbldelay"
    lbldelay.Size = New System.Drawing.Size(41, 12)
    lbldelay.TabIndex = 0
    lbldelay.Text = "DELAY"
    ToolTip1.SetToolTip(lbldelay, "ディレイタイム設定")
    '
    'SerialPort1
    '
    SerialPort1.StopBits = System.IO.Ports.StopBits.Two
    '
    'BankCopyToolStripMenuItem
    '
    BankCopyToolStripMenuItem.BackColor = System.Drawing.Color.Orange
    BankCopyToolStripMenuItem.Name = "BankCopyToolStripMenuItem"
    BankCopyToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
    BankCopyToolStripMenuItem.Text = "COPY"
    '
    'BankContextMenuStrip1
    '
    BankContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {BankCopyToolStripMenuItem, BankDeleteToolStripMenuItem, WriteToolStripMenuItem})
    BankContextMenuStrip1.Name = "BankContextMenuStrip1"
    BankContextMenuStrip1.Size = New System.Drawing.Size(168, 70)
    '
    'BankDeleteToolStripMenuItem
    '
    BankDeleteToolStripMenuItem.BackColor = System.Drawing.Color.Orange
    BankDeleteToolStripMenuItem.Name = "BankDeleteToolStripMenuItem"
    BankDeleteToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
    BankDeleteToolStripMenuItem.Text = "DELETE"
    '
    'WriteToolStripMenuItem
    '
    WriteToolStripMenuItem.BackColor = System.Drawing.Color.Orange
    WriteToolStripMenuItem.Name = "WriteToolStripMenuItem"
    WriteToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
    WriteToolStripMenuItem.Text = "WRITE TO AR8600"
    '
    'BandContextMenuStrip1
    '
    BandContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {BandDeleteToolStripMenuItem})
    BandContextMenuStrip1.Name = "BandContextMenuStrip1"
    BandContextMenuStrip1.Size = New System.Drawing.Size(113, 26)
    '
    'BandDeleteToolStripMenuItem
    '
    BandDeleteToolStripMenuItem.BackColor = System.Drawing.Color.Orange
    BandDeleteToolStripMenuItem.Name = "BandDeleteToolStripMenuItem"
    BandDeleteToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
    BandDeleteToolStripMenuItem.Text = "DELETE"
    '
    'DataGridViewBank
    '
    DataGridViewBank.AllowUserToResizeColumns = False
    DataGridViewBank.AllowUserToResizeRows = False
    DataGridViewBank.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
    DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    DataGridViewBank.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
    DataGridViewBank.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    DataGridViewBank.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Column1, Column2, Column3, Column18, Column12, Column13, Column4, Column5, Column6, Column7, Column8, Column9, Column35, Column10, Column11})
    DataGridViewBank.ContextMenuStrip = BankContextMenuStrip1
    DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
    DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    DataGridViewBank.DefaultCellStyle = DataGridViewCellStyle2
    DataGridViewBank.GridColor = System.Drawing.Color.SteelBlue
    DataGridViewBank.Location = New System.Drawing.Point(6, 27)
    DataGridViewBank.MultiSelect = False
    DataGridViewBank.Name = "DataGridViewBank"
    DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    DataGridViewBank.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
    DataGridViewBank.RowHeadersWidth = 32
    DataGridViewBank.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
    DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
    DataGridViewBank.RowsDefaultCellStyle = DataGridViewCellStyle4
    DataGridViewBank.RowTemplate.Height = 19
    DataGridViewBank.Size = New System.Drawing.Size(980, 247)
    DataGridViewBank.TabIndex = 0
    DataGridViewBank.TabStop = False
    '
    'Column1
    '
    Column1.HeaderText = "SCAN"
    Column1.Name = "Column1"
    Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
    Column1.ToolTipText = "ｽｷｬﾝの指定"
    Column1.Width = 44
    '
    'Column2
    '
    Column2.HeaderText = "PRIO"
    Column2.Name = "Column2"
    Column2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
    Column2.ToolTipText = "優先ﾁｬﾝﾈﾙの指定"
    Column2.Width = 43
    '
    'Column3
    '
    DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
    Column3.DefaultCellStyle = DataGridViewCellStyle5
    Column3.HeaderText = "FREQ"
    Column3.MaxInputLength = 10
    Column3.Name = "Column3"
    Column3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
    Column3.ToolTipText = "周波数の指定"
    Column3.Width = 74
    '
    'Column18
    '
    DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Column18.DefaultCellStyle = DataGridViewCellStyle6
    Column18.HeaderText = "AUTO"
    Column18.Items.AddRange(New Object() {"ON", "OFF"})
    Column18.Name = "Column18"
    Column18.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Column18.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
    Column18.ToolTipText = "ｵｰﾄﾓｰﾄﾞの指定"
    Column18.Width = 50
    '
    'Column12
    '
    DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Column12.DefaultCellStyle = DataGridViewCellStyle7
    Column12.HeaderText = "MODE"
    Column12.Items.AddRange(New Object() {"WFM", "NFM", "AM", "USB", "LSB", "CW", "SFM", "WAM", "NAM"})
    Column12.Name = "Column12"
    Column12.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Column12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
    Column12.ToolTipText = "受信ﾓｰﾄﾞの指定"
    Column12.Width = 60
    '
    'Column13
    '
    DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
    Column13.DefaultCellStyle = DataGridViewCellStyle8
    Column13.HeaderText = "STEP"
    Column13.Items.AddRange(New Object() {"0.05k", "0.1k", "0.2k", "0.5k", "1k", "2k", "5k", "6.25k", "8.33k", "9k", "10k", "12.5k", "20k", "25k", "30k", "50k", "100k", "125k"})
    Column13.Name = "Column13"
    Column13.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Column13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
    Column13.ToolTipText = "周波数ｽﾃｯﾌﾟの指定"
    Column13.Width = 57
    '
    'Column4
    '
    DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Column4.DefaultCellStyle = DataGridViewCellStyle9
    Column4.HeaderText = "ATT"
    Column4.Items.AddRange(New Object() {"ON", "OFF"})
    Column4.Name = "Column4"
    Column4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
    Column4.ToolTipText = "ｱｯﾃﾈｰﾀの指定"
    Column4.Width = 50
    '
    'Column5
    '
    DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle10.Format = "d"
    DataGridViewCellStyle10.NullValue = Nothing
    Column5.DefaultCellStyle = DataGridViewCellStyle10
    Column5.HeaderText = "DATE"
    Column5.Name = "Column5"
    Column5.ReadOnly = True
    Column5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
    Column5.ToolTipText = "受信日付"
    Column5.Width = 80
    '
    'Column6
    '
    DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle11.Format = "t"
    DataGridViewCellStyle11.NullValue = Nothing
    Column6.DefaultCellStyle = DataGridViewCellStyle11
    Column6.HeaderText = "TIME"
    Column6.Name = "Column6"
    Column6.ReadOnly = True
    Column6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
    Column6.ToolTipText = "受信時刻"
    Column6.Width = 40
    '
    'Column7
    '
    DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
    Column7.DefaultCellStyle = DataGridViewCellStyle12
    Column7.HeaderText = "SQL"
    Column7.Name = "Column7"
    Column7.ReadOnly = True
    Column7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
    Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    Column7.ToolTipText = "受信ﾚﾍﾞﾙ"
    Column7.Width = 34
    '
    'Column8
    '
    DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Column8.DefaultCellStyle = DataGridViewCellStyle13
    Column8.HeaderText = "BANK"
    Column8.Items.AddRange(New Object() {"BANK-A", "BANK-B", "BANK-C", "BANK-D", "BANK-E", "BANK-F", "BANK-G", "BANK-H", "BANK-I", "BANK-J", "BANK-a", "BANK-b", "BANK-c", "BANK-d", "BANK-e", "BANK-f", "BANK-g", "BANK-h", "BANK-i", "BANK-j"})
    Column8.Name = "Column8"
    Column8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
    Column8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
    Column8.ToolTipText = "保存するBANKの指定"
    Column8.Width = 75
    '
    'Column9
    '
    DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Column9.DefaultCellStyle = DataGridViewCellStyle14
    Column9.HeaderText = "CH"
    Column9.Name = "Column9"
    Column9.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
    Column9.ToolTipText = "ﾁｬﾝﾈﾙNoの指定"
    Column9.Width = 34
    '
    'Column35
    '
    Column35.HeaderText = "MEMORYTITLE"
    Column35.MaxInputLength = 12
    Column35.Name = "Column35"
    Column35.ToolTipText = "AR8600のﾒﾓﾘﾀｲﾄﾙ"
    Column35.Width = 96
    '
    'Column10
    '
    Column10.HeaderText = "MEMORYNAME (PC SUBTITLE)"
    Column10.MaxInputLength = 100
    Column10.Name = "Column10"
    Column10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
    Column10.ToolTipText = "PCに保存されるﾒﾓﾘﾀｲﾄﾙ"
    Column10.Width = 764
    '
    'Column11
    '
    Column11.HeaderText = "DATANO"
    Column11.Name = "Column11"
    Column11.ReadOnly = True
    Column11.Visible = False
    '
    'TabArea
    '
    TabArea.Controls.Add(BankBandEditPage)
    TabArea.Controls.Add(PanelEditPage)
    TabArea.Controls.Add(LogPage)
    TabArea.Location = New System.Drawing.Point(3, 428)
    TabArea.Name = "TabArea"
    TabArea.SelectedIndex = 0
    TabArea.Size = New System.Drawing.Size(1000, 298)
    TabArea.TabIndex = 0
    TabArea.TabStop = False
    '
    'BankBandEditPage
    '
    BankBandEditPage.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    BankBandEditPage.Controls.Add(cmdRelease)
    BankBandEditPage.Controls.Add(cmdSelect)
    BankBandEditPage.Controls.Add(TexBandFileName)
    BankBandEditPage.Controls.Add(TexBankFileName)
    BankBandEditPage.Controls.Add(DataGridViewBand)
    BankBandEditPage.Controls.Add(DataGridViewTemp)
    BankBandEditPage.Controls.Add(DataGridViewBank)
    BankBandEditPage.ForeColor = System.Drawing.Color.Black
    BankBandEditPage.Location = New System.Drawing.Point(4, 22)
    BankBandEditPage.Name = "BankBandEditPage"
    BankBandEditPage.Padding = New System.Windows.Forms.Padding(3)
    BankBandEditPage.Size = New System.Drawing.Size(992, 272)
    BankBandEditPage.TabIndex = 1
    BankBandEditPage.Text = "MEMORY EDIT"
    '
    'cmdRelease
    '
    cmdRelease.BackColor = System.Drawing.Color.White
    cmdRelease.ForeColor = System.Drawing.Color.Black
    cmdRelease.Location = New System.Drawing.Point(44, 4)
    cmdRelease.Name = "cmdRelease"
    cmdRelease.Size = New System.Drawing.Size(34, 20)
    cmdRelease.TabIndex = 0
    cmdRelease.TabStop = False
    cmdRelease.Text = "R"
    ToolTip1.SetToolTip(cmdRelease, "SCAN全解除")
    cmdRelease.UseVisualStyleBackColor = False
    '
    'cmdSelect
    '
    cmdSelect.BackColor = System.Drawing.Color.White
    cmdSelect.ForeColor = System.Drawing.Color.Black
    cmdSelect.Location = New System.Drawing.Point(7, 4)
    cmdSelect.Name = "cmdSelect"
    cmdSelect.Size = New System.Drawing.Size(34, 20)
    cmdSelect.TabIndex = 0
    cmdSelect.TabStop = False
    cmdSelect.Text = "S"
    ToolTip1.SetToolTip(cmdSelect, "SCAN全選択")
    cmdSelect.UseVisualStyleBackColor = False
    '
    'TexBandFileName
    '
    TexBandFileName.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    TexBandFileName.Location = New System.Drawing.Point(6, 5)
    TexBandFileName.Name = "TexBandFileName"
    TexBandFileName.ReadOnly = True
    TexBandFileName.Size = New System.Drawing.Size(980, 19)
    TexBandFileName.TabIndex = 0
    TexBandFileName.TabStop = False
    ToolTip1.SetToolTip(TexBandFileName, "表示ファイルの保存先パス")
    '
    'TexBankFileName
    '
    TexBankFileName.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    TexBankFileName.Location = New System.Drawing.Point(83, 5)
    TexBankFileName.Name = "TexBankFileName"
    TexBankFileName.ReadOnly = True
    TexBankFileName.Size = New System.Drawing.Size(903, 19)
    TexBankFileName.TabIndex = 0
    TexBankFileName.TabStop = False
    ToolTip1.SetToolTip(TexBankFileName, "表示ファイルの保存先パス")
    '
    'DataGridViewBand
    '
    DataGridViewBand.AllowUserToAddRows = False
    DataGridViewBand.AllowUserToDeleteRows = False
    DataGridViewBand.AllowUserToResizeColumns = False
    DataGridViewBand.AllowUserToResizeRows = False
    DataGridViewBand.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle15.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Black
    DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    DataGridViewBand.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
    DataGridViewBand.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    DataGridViewBand.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Column14, Column38, Column15, Column16, Column36, Column19, Column20, Column21})
    DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle16.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Black
    DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    DataGridViewBand.DefaultCellStyle = DataGridViewCellStyle16
    DataGridViewBand.GridColor = System.Drawing.Color.SteelBlue
    DataGridViewBand.Location = New System.Drawing.Point(6, 27)
    DataGridViewBand.Name = "DataGridViewBand"
    DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle17.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    DataGridViewBand.RowHeadersDefaultCellStyle = DataGridViewCellStyle17
    DataGridViewBand.RowHeadersWidth = 30
    DataGridViewBand.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
    DataGridViewCellStyle18.ForeColor = System.Drawing.Color.Black
    DataGridViewBand.RowsDefaultCellStyle = DataGridViewCellStyle18
    DataGridViewBand.RowTemplate.Height = 19
    DataGridViewBand.Size = New System.Drawing.Size(534, 250)
    DataGridViewBand.TabIndex = 0
    '
    'Column14
    '
    DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Column14.DefaultCellStyle = DataGridViewCellStyle19
    Column14.HeaderText = "BAND"
    Column14.MaxInputLength = 2
    Column14.Name = "Column14"
    Column14.ReadOnly = True
    Column14.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
    Column14.Width = 46
    '
    'Column38
    '
    DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Column38.DefaultCellStyle = DataGridViewCellStyle20
    Column38.HeaderText = "AUTO"
    Column38.Items.AddRange(New Object() {"ON", "OFF"})
    Column38.Name = "Column38"
    Column38.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Column38.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
    Column38.Width = 50
    '
    'Column15
    '
    Column15.HeaderText = "MODE"
    Column15.Items.AddRange(New Object() {"WFM", "NFM", "AM", "USB", "LSB", "CW", "SFM", "WAM", "NAM"})
    Column15.Name = "Column15"
    Column15.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
    Column15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
    Column15.ToolTipText = "受信ﾓｰﾄﾞの指定"
    Column15.Width = 55
    '
    'Column16
    '
    DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
    Column16.DefaultCellStyle = DataGridViewCellStyle21
    Column16.HeaderText = "STEP"
    Column16.Items.AddRange(New Object() {"0.05k", "0.1k", "0.2k", "0.5k", "1k", "2k", "5k", "6.25k", "8.33k", "9k", "10k", "12.5k", "20k", "25k", "30k", "50k", "100k", "125k"})
    Column16.Name = "Column16"
    Column16.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
    Column16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
    Column16.ToolTipText = "周波数ｽﾃｯﾌﾟの指定"
    Column16.Width = 57
    '
    'Column36
    '
    DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Column36.DefaultCellStyle = DataGridViewCellStyle22
    Column36.HeaderText = "ATT"
    Column36.Items.AddRange(New Object() {"OFF", "ON"})
    Column36.Name = "Column36"
    Column36.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Column36.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
    Column36.Width = 50
    '
    'Column19
    '
    DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
    Column19.DefaultCellStyle = DataGridViewCellStyle23
    Column19.HeaderText = "     →"
    Column19.MaxInputLength = 10
    Column19.Name = "Column19"
    Column19.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
    Column19.ToolTipText = "開始周波数"
    Column19.Width = 74
    '
    'Column20
    '
    DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
    Column20.DefaultCellStyle = DataGridViewCellStyle24
    Column20.HeaderText = "     ←"
    Column20.MaxInputLength = 10
    Column20.Name = "Column20"
    Column20.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
    Column20.ToolTipText = "終了周波数"
    Column20.Width = 74
    '
    'Column21
    '
    Column21.HeaderText = "BANDTITLE"
    Column21.MaxInputLength = 12
    Column21.Name = "Column21"
    Column21.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
    '
    'DataGridViewTemp
    '
    DataGridViewTemp.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle25.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    DataGridViewCellStyle25.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle25.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    DataGridViewTemp.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle25
    DataGridViewTemp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    DataGridViewTemp.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Column24, Column28, Column23, Column29, Column30, Column31, Column32, Column25, Column26, Column22, Column33, Column37, Column27, Column34})
    DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle26.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    DataGridViewCellStyle26.ForeColor = System.Drawing.Color.Black
    DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    DataGridViewTemp.DefaultCellStyle = DataGridViewCellStyle26
    DataGridViewTemp.GridColor = System.Drawing.Color.SteelBlue
    DataGridViewTemp.Location = New System.Drawing.Point(543, 27)
    DataGridViewTemp.Name = "DataGridViewTemp"
    DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle27.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    DataGridViewCellStyle27.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    DataGridViewTemp.RowHeadersDefaultCellStyle = DataGridViewCellStyle27
    DataGridViewTemp.RowHeadersWidth = 30
    DataGridViewTemp.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
    DataGridViewCellStyle28.ForeColor = System.Drawing.Color.Black
    DataGridViewTemp.RowsDefaultCellStyle = DataGridViewCellStyle28
    DataGridViewTemp.RowTemplate.Height = 19
    DataGridViewTemp.Size = New System.Drawing.Size(444, 250)
    DataGridViewTemp.TabIndex = 0
    '
    'Column24
    '
    DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Column24.DefaultCellStyle = DataGridViewCellStyle29
    Column24.HeaderText = "SCAN"
    Column24.Name = "Column24"
    Column24.Visible = False
    '
    'Column28
    '
    DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Column28.DefaultCellStyle = DataGridViewCellStyle30
    Column28.HeaderText = "PRIO"
    Column28.Name = "Column28"
    Column28.Visible = False
    '
    'Column23
    '
    DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
    Column23.DefaultCellStyle = DataGridViewCellStyle31
    Column23.HeaderText = "FREQ"
    Column23.MaxInputLength = 10
    Column23.Name = "Column23"
    Column23.ReadOnly = True
    Column23.ToolTipText = "周波数"
    Column23.Width = 74
    '
    'Column29
    '
    DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Column29.DefaultCellStyle = DataGridViewCellStyle32
    Column29.HeaderText = "MODE"
    Column29.Name = "Column29"
    Column29.Visible = False
    '
    'Column30
    '
    DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
    Column30.DefaultCellStyle = DataGridViewCellStyle33
    Column30.HeaderText = "STEP"
    Column30.Name = "Column30"
    Column30.Visible = False
    '
    'Column31
    '
    DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Column31.DefaultCellStyle = DataGridViewCellStyle34
    Column31.HeaderText = "ATT"
    Column31.Name = "Column31"
    Column31.Visible = False
    '
    'Column32
    '
    DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Column32.DefaultCellStyle = DataGridViewCellStyle35
    Column32.HeaderText = "DATE"
    Column32.Name = "Column32"
    Column32.Visible = False
    '
    'Column25
    '
    DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle36.Format = "t"
    DataGridViewCellStyle36.NullValue = Nothing
    Column25.DefaultCellStyle = DataGridViewCellStyle36
    Column25.HeaderText = "TIME"
    Column25.Name = "Column25"
    Column25.ReadOnly = True
    Column25.Width = 43
    '
    'Column26
    '
    DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
    Column26.DefaultCellStyle = DataGridViewCellStyle37
    Column26.HeaderText = "SQL"
    Column26.Name = "Column26"
    Column26.ReadOnly = True
    Column26.ToolTipText = "受信ﾚﾍﾞﾙ"
    Column26.Width = 36
    '
    'Column22
    '
    DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Column22.DefaultCellStyle = DataGridViewCellStyle38
    Column22.HeaderText = "BANK"
    Column22.Items.AddRange(New Object() {"BANK-A", "BANK-B", "BANK-C", "BANK-D", "BANK-E", "BANK-F", "BANK-G", "BANK-H", "BANK-I", "BANK-J", "BANK-a", "BANK-b", "BANK-c", "BANK-d", "BANK-e", "BANK-f", "BANK-g", "BANK-h", "BANK-i", "BANK-j", "TEMP"})
    Column22.Name = "Column22"
    Column22.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Column22.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
    Column22.ToolTipText = "保存する場合BANKを指定"
    Column22.Width = 75
    '
    'Column33
    '
    DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Column33.DefaultCellStyle = DataGridViewCellStyle39
    Column33.HeaderText = "CH"
    Column33.Name = "Column33"
    Column33.Visible = False
    '
    'Column37
    '
    Column37.HeaderText = "MEMORYTITLE"
    Column37.MaxInputLength = 12
    Column37.Name = "Column37"
    Column37.Width = 98
    '
    'Column27
    '
    Column27.HeaderText = "MEMORYNAME (PC SUBTITLE)"
    Column27.MaxInputLength = 100
    Column27.Name = "Column27"
    Column27.Width = 764
    '
    'Column34
    '
    Column34.HeaderText = "DATANO"
    Column34.Name = "Column34"
    Column34.Visible = False
    '
    'LogPage
    '
    LogPage.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    LogPage.Controls.Add(TexLogFileName)
    LogPage.Controls.Add(txtLog)
    LogPage.Controls.Add(TxtMemo_org)
    LogPage.Location = New System.Drawing.Point(4, 22)
    LogPage.Name = "LogPage"
    LogPage.Padding = New System.Windows.Forms.Padding(3)
    LogPage.Size = New System.Drawing.Size(992, 272)
    LogPage.TabIndex = 4
    LogPage.Text = "LOG"
    '
    'TexLogFileName
    '
    TexLogFileName.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    TexLogFileName.Location = New System.Drawing.Point(6, 5)
    TexLogFileName.Name = "TexLogFileName"
    TexLogFileName.ReadOnly = True
    TexLogFileName.Size = New System.Drawing.Size(980, 19)
    TexLogFileName.TabIndex = 0
    TexLogFileName.TabStop = False
    ToolTip1.SetToolTip(TexLogFileName, "表示ファイルの保存先パス")
    '
    'txtLog
    '
    txtLog.BackColor = System.Drawing.Color.White
    txtLog.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    txtLog.ForeColor = System.Drawing.Color.Black
    txtLog.Location = New System.Drawing.Point(6, 27)
    txtLog.Multiline = True
    txtLog.Name = "txtLog"
    txtLog.ScrollBars = System.Windows.Forms.ScrollBars.Both
    txtLog.Size = New System.Drawing.Size(490, 242)
    txtLog.TabIndex = 0
    txtLog.TabStop = False
    ToolTip1.SetToolTip(txtLog, "前回までの受信記録")
    txtLog.WordWrap = False
    '
    'TxtMemo_org
    '
    TxtMemo_org.BackColor = System.Drawing.Color.White
    TxtMemo_org.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    TxtMemo_org.ForeColor = System.Drawing.Color.Black
    TxtMemo_org.Location = New System.Drawing.Point(497, 27)
    TxtMemo_org.Multiline = True
    TxtMemo_org.Name = "TxtMemo_org"
    TxtMemo_org.ScrollBars = System.Windows.Forms.ScrollBars.Both
    TxtMemo_org.Size = New System.Drawing.Size(490, 242)
    TxtMemo_org.TabIndex = 0
    TxtMemo_org.TabStop = False
    ToolTip1.SetToolTip(TxtMemo_org, "今回の受信記録")
    TxtMemo_org.WordWrap = False
    '
    'vsbTune
    '
    vsbTune.Location = New System.Drawing.Point(274, 14)
    vsbTune.Maximum = -100
    vsbTune.Minimum = -300000000
    vsbTune.Name = "vsbTune"
    vsbTune.Size = New System.Drawing.Size(19, 77)
    vsbTune.TabIndex = 0
    ToolTip1.SetToolTip(vsbTune, "マウスホイールで周波数変更")
    vsbTune.Value = -300000000
    '
    'TxtMemo
    '
    TxtMemo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    TxtMemo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    TxtMemo.ForeColor = System.Drawing.Color.Black
    TxtMemo.Location = New System.Drawing.Point(6, 14)
    TxtMemo.Multiline = True
    TxtMemo.Name = "TxtMemo"
    TxtMemo.ReadOnly = True
    TxtMemo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    TxtMemo.Size = New System.Drawing.Size(386, 66)
    TxtMemo.TabIndex = 0
    TxtMemo.TabStop = False
    ToolTip1.SetToolTip(TxtMemo, "受信データ")
    TxtMemo.WordWrap = False
    '
    'Scan_GroupBox
    '
    Scan_GroupBox.BackColor = System.Drawing.Color.Transparent
    Scan_GroupBox.Controls.Add(SpeedHyouji)
    Scan_GroupBox.Controls.Add(PauseHyouji)
    Scan_GroupBox.Controls.Add(DelayHyouji)
    Scan_GroupBox.Controls.Add(AgcHyouji)
    Scan_GroupBox.Controls.Add(Label41)
    Scan_GroupBox.Controls.Add(LevelHyouji)
    Scan_GroupBox.Controls.Add(cmdHardScan)
    Scan_GroupBox.Controls.Add(cmdBank19)
    Scan_GroupBox.Controls.Add(Label9)
    Scan_GroupBox.Controls.Add(Label8)
    Scan_GroupBox.Controls.Add(lbldelay)
    Scan_GroupBox.Controls.Add(lblPause)
    Scan_GroupBox.Controls.Add(lblsj)
    Scan_GroupBox.Controls.Add(lblsi)
    Scan_GroupBox.Controls.Add(lblsh)
    Scan_GroupBox.Controls.Add(lblsg)
    Scan_GroupBox.Controls.Add(lblsf)
    Scan_GroupBox.Controls.Add(lblse)
    Scan_GroupBox.Controls.Add(lblsd)
    Scan_GroupBox.Controls.Add(lblsc)
    Scan_GroupBox.Controls.Add(lblsb)
    Scan_GroupBox.Controls.Add(lblsa)
    Scan_GroupBox.Controls.Add(lblJ)
    Scan_GroupBox.Controls.Add(lblI)
    Scan_GroupBox.Controls.Add(lblH)
    Scan_GroupBox.Controls.Add(lblG)
    Scan_GroupBox.Controls.Add(lblF)
    Scan_GroupBox.Controls.Add(lblE)
    Scan_GroupBox.Controls.Add(lblD)
    Scan_GroupBox.Controls.Add(lblC)
    Scan_GroupBox.Controls.Add(lblB)
    Scan_GroupBox.Controls.Add(lblA)
    Scan_GroupBox.Controls.Add(rdoScope)
    Scan_GroupBox.Controls.Add(rdoNormal)
    Scan_GroupBox.Controls.Add(lblSpeedDisp)
    Scan_GroupBox.Controls.Add(cmdBand)
    Scan_GroupBox.Controls.Add(cmdBank18)
    Scan_GroupBox.Controls.Add(cmdBank17)
    Scan_GroupBox.Controls.Add(cmdBank16)
    Scan_GroupBox.Controls.Add(cmdBank15)
    Scan_GroupBox.Controls.Add(cmdBank14)
    Scan_GroupBox.Controls.Add(cmdBank13)
    Scan_GroupBox.Controls.Add(cmdBank12)
    Scan_GroupBox.Controls.Add(cmdBank11)
    Scan_GroupBox.Controls.Add(cmdBank10)
    Scan_GroupBox.Controls.Add(cmdBank9)
    Scan_GroupBox.Controls.Add(cmdBank8)
    Scan_GroupBox.Controls.Add(cmdBank7)
    Scan_GroupBox.Controls.Add(cmdBank6)
    Scan_GroupBox.Controls.Add(cmdBank5)
    Scan_GroupBox.Controls.Add(cmdBank4)
    Scan_GroupBox.Controls.Add(cmdBank3)
    Scan_GroupBox.Controls.Add(cmdBank2)
    Scan_GroupBox.Controls.Add(cmdBank1)
    Scan_GroupBox.Controls.Add(cmdBank0)
    Scan_GroupBox.Controls.Add(cmdSoftScan)
    Scan_GroupBox.Controls.Add(TrackBarPause)
    Scan_GroupBox.Controls.Add(TrackBarDelay)
    Scan_GroupBox.Controls.Add(TrackBarLevel)
    Scan_GroupBox.Controls.Add(TrackBarSpeed)
    Scan_GroupBox.ForeColor = System.Drawing.Color.White
    Scan_GroupBox.Location = New System.Drawing.Point(156, 160)
    Scan_GroupBox.Name = "Scan_GroupBox"
    Scan_GroupBox.Size = New System.Drawing.Size(441, 264)
    Scan_GroupBox.TabIndex = 0
    Scan_GroupBox.TabStop = False
    Scan_GroupBox.Text = "MEMORY"
    '
    'SpeedHyouji
    '
    SpeedHyouji.AutoSize = True
    SpeedHyouji.BackColor = System.Drawing.Color.Transparent
    SpeedHyouji.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    SpeedHyouji.ForeColor = System.Drawing.Color.White
    SpeedHyouji.Location = New System.Drawing.Point(307, 188)
    SpeedHyouji.Name = "SpeedHyouji"
    SpeedHyouji.Size = New System.Drawing.Size(11, 12)
    SpeedHyouji.TabIndex = 105
    SpeedHyouji.Text = "0"
    '
    'PauseHyouji
    '
    PauseHyouji.AutoSize = True
    PauseHyouji.BackColor = System.Drawing.Color.Transparent
    PauseHyouji.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    PauseHyouji.ForeColor = System.Drawing.Color.White
    PauseHyouji.Location = New System.Drawing.Point(176, 188)
    PauseHyouji.Name = "PauseHyouji"
    PauseHyouji.Size = New System.Drawing.Size(11, 12)
    PauseHyouji.TabIndex = 0
    PauseHyouji.Text = "0"
    '
    'DelayHyouji
    '
    DelayHyouji.AutoSize = True
    DelayHyouji.BackColor = System.Drawing.Color.Transparent
    DelayHyouji.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    DelayHyouji.ForeColor = System.Drawing.Color.White
    DelayHyouji.Location = New System.Drawing.Point(73, 188)
    DelayHyouji.Name = "DelayHyouji"
    DelayHyouji.Size = New System.Drawing.Size(11, 12)
    DelayHyouji.TabIndex = 0
    DelayHyouji.Text = "0"
    '
    'AgcHyouji
    '
    AgcHyouji.AutoSize = True
    AgcHyouji.BackColor = System.Drawing.Color.Transparent
    AgcHyouji.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    AgcHyouji.ForeColor = System.Drawing.Color.White
    AgcHyouji.Location = New System.Drawing.Point(412, 167)
    AgcHyouji.Name = "AgcHyouji"
    AgcHyouji.Size = New System.Drawing.Size(11, 12)
    AgcHyouji.TabIndex = 0
    AgcHyouji.Text = "0"
    '
    'Label41
    '
    Label41.AutoSize = True
    Label41.BackColor = System.Drawing.Color.Transparent
    Label41.Location = New System.Drawing.Point(337, 167)
    Label41.Name = "Label41"
    Label41.Size = New System.Drawing.Size(67, 12)
    Label41.TabIndex = 0
    Label41.Text = "AGC LEVEL"
    ToolTip1.SetToolTip(Label41, "受信レベル")
    '
    'LevelHyouji
    '
    LevelHyouji.AutoSize = True
    LevelHyouji.BackColor = System.Drawing.Color.Transparent
    LevelHyouji.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    LevelHyouji.ForeColor = System.Drawing.Color.White
    LevelHyouji.Location = New System.Drawing.Point(412, 188)
    LevelHyouji.Name = "LevelHyouji"
    LevelHyouji.Size = New System.Drawing.Size(11, 12)
    LevelHyouji.TabIndex = 0
    LevelHyouji.Text = "0"
    '
    'cmdHardScan
    '
    cmdHardScan.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    cmdHardScan.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    cmdHardScan.ForeColor = System.Drawing.Color.Black
    cmdHardScan.Location = New System.Drawing.Point(223, 228)
    cmdHardScan.Name = "cmdHardScan"
    cmdHardScan.Size = New System.Drawing.Size(210, 28)
    cmdHardScan.TabIndex = 0
    cmdHardScan.TabStop = False
    cmdHardScan.Text = "HARDWARE SCAN MAX37 CH/S"
    ToolTip1.SetToolTip(cmdHardScan, "ハードウエアスキャンのONーOFF")
    cmdHardScan.UseVisualStyleBackColor = False
    '
    'cmdBank19
    '
    cmdBank19.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    cmdBank19.ForeColor = System.Drawing.Color.Black
    cmdBank19.Location = New System.Drawing.Point(351, 131)
    cmdBank19.Name = "cmdBank19"
    cmdBank19.Size = New System.Drawing.Size(86, 20)
    cmdBank19.TabIndex = 0
    cmdBank19.TabStop = False
    cmdBank19.Text = "AR8600-j"
    cmdBank19.UseVisualStyleBackColor = False
    '
    'Label9
    '
    Label9.AutoSize = True
    Label9.BackColor = System.Drawing.Color.Transparent
    Label9.Location = New System.Drawing.Point(337, 188)
    Label9.Name = "Label9"
    Label9.Size = New System.Drawing.Size(74, 12)
    Label9.TabIndex = 0
    Label9.Text = "LEVEL SCAN"
    '
    'Label8
    '
    Label8.AutoSize = True
    Label8.BackColor = System.Drawing.Color.Transparent
    Label8.Location = New System.Drawing.Point(229, 188)
    Label8.Name = "Label8"
    Label8.Size = New System.Drawing.Size(76, 12)
    Label8.TabIndex = 0
    Label8.Text = "SCAN SPEED"
    '
    'lblsj
    '
    lblsj.AutoSize = True
    lblsj.BackColor = System.Drawing.Color.Transparent
    lblsj.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    lblsj.Location = New System.Drawing.Point(371, 120)
    lblsj.Name = "lblsj"
    lblsj.Size = New System.Drawing.Size(41, 11)
    lblsj.TabIndex = 0
    lblsj.Text = "BANK-j"
    '
    'lblsi
    '
    lblsi.AutoSize = True
    lblsi.BackColor = System.Drawing.Color.Transparent
    lblsi.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    lblsi.Location = New System.Drawing.Point(285, 120)
    lblsi.Name = "lblsi"
    lblsi.Size = New System.Drawing.Size(41, 11)
    lblsi.TabIndex = 0
    lblsi.Text = "BANK-i"
    '
    'lblsh
    '
    lblsh.AutoSize = True
    lblsh.BackColor = System.Drawing.Color.Transparent
    lblsh.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    lblsh.Location = New System.Drawing.Point(199, 120)
    lblsh.Name = "lblsh"
    lblsh.Size = New System.Drawing.Size(45, 11)
    lblsh.TabIndex = 0
    lblsh.Text = "BANK-h"
    '
    'lblsg
    '
    lblsg.AutoSize = True
    lblsg.BackColor = System.Drawing.Color.Transparent
    lblsg.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    lblsg.Location = New System.Drawing.Point(113, 120)
    lblsg.Name = "lblsg"
    lblsg.Size = New System.Drawing.Size(44, 11)
    lblsg.TabIndex = 0
    lblsg.Text = "BANK-g"
    '
    'lblsf
    '
    lblsf.AutoSize = True
    lblsf.BackColor = System.Drawing.Color.Transparent
    lblsf.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    lblsf.Location = New System.Drawing.Point(27, 120)
    lblsf.Name = "lblsf"
    lblsf.Size = New System.Drawing.Size(42, 11)
    lblsf.TabIndex = 0
    lblsf.Text = "BANK-f"
    '
    'lblse
    '
    lblse.AutoSize = True
    lblse.BackColor = System.Drawing.Color.Transparent
    lblse.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    lblse.Location = New System.Drawing.Point(371, 85)
    lblse.Name = "lblse"
    lblse.Size = New System.Drawing.Size(45, 11)
    lblse.TabIndex = 0
    lblse.Text = "BANK-e"
    '
    'lblsd
    '
    lblsd.AutoSize = True
    lblsd.BackColor = System.Drawing.Color.Transparent
    lblsd.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    lblsd.Location = New System.Drawing.Point(285, 85)
    lblsd.Name = "lblsd"
    lblsd.Size = New System.Drawing.Size(44, 11)
    lblsd.TabIndex = 0
    lblsd.Text = "BANK-d"
    '
    'lblsc
    '
    lblsc.AutoSize = True
    lblsc.BackColor = System.Drawing.Color.Transparent
    lblsc.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    lblsc.Location = New System.Drawing.Point(199, 85)
    lblsc.Name = "lblsc"
    lblsc.Size = New System.Drawing.Size(45, 11)
    lblsc.TabIndex = 0
    lblsc.Text = "BANK-c"
    '
    'lblsb
    '
    lblsb.AutoSize = True
    lblsb.BackColor = System.Drawing.Color.Transparent
    lblsb.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    lblsb.Location = New System.Drawing.Point(113, 85)
    lblsb.Name = "lblsb"
    lblsb.Size = New System.Drawing.Size(44, 11)
    lblsb.TabIndex = 0
    lblsb.Text = "BANK-b"
    '
    'lblsa
    '
    lblsa.AutoSize = True
    lblsa.BackColor = System.Drawing.Color.Transparent
    lblsa.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    lblsa.Location = New System.Drawing.Point(27, 85)
    lblsa.Name = "lblsa"
    lblsa.Size = New System.Drawing.Size(44, 11)
    lblsa.TabIndex = 0
    lblsa.Text = "BANK-a"
    '
    'lblJ
    '
    lblJ.AutoSize = True
    lblJ.BackColor = System.Drawing.Color.Transparent
    lblJ.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    lblJ.Location = New System.Drawing.Point(371, 50)
    lblJ.Name = "lblJ"
    lblJ.Size = New System.Drawing.Size(45, 11)
    lblJ.TabIndex = 0
    lblJ.Text = "BANK-J"
    '
    'lblI
    '
    lblI.AutoSize = True
    lblI.BackColor = System.Drawing.Color.Transparent
    lblI.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    lblI.Location = New System.Drawing.Point(285, 50)
    lblI.Name = "lblI"
    lblI.Size = New System.Drawing.Size(42, 11)
    lblI.TabIndex = 0
    lblI.Text = "BANK-I"
    '
    'lblH
    '
    lblH.AutoSize = True
    lblH.BackColor = System.Drawing.Color.Transparent
    lblH.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    lblH.Location = New System.Drawing.Point(199, 50)
    lblH.Name = "lblH"
    lblH.Size = New System.Drawing.Size(46, 11)
    lblH.TabIndex = 0
    lblH.Text = "BANK-H"
    '
    'lblG
    '
    lblG.AutoSize = True
    lblG.BackColor = System.Drawing.Color.Transparent
    lblG.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    lblG.Location = New System.Drawing.Point(113, 50)
    lblG.Name = "lblG"
    lblG.Size = New System.Drawing.Size(46, 11)
    lblG.TabIndex = 0
    lblG.Text = "BANK-G"
    '
    'lblF
    '
    lblF.AutoSize = True
    lblF.BackColor = System.Drawing.Color.Transparent
    lblF.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    lblF.Location = New System.Drawing.Point(27, 50)
    lblF.Name = "lblF"
    lblF.Size = New System.Drawing.Size(45, 11)
    lblF.TabIndex = 0
    lblF.Text = "BANK-F"
    '
    'lblE
    '
    lblE.AutoSize = True
    lblE.BackColor = System.Drawing.Color.Transparent
    lblE.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    lblE.Location = New System.Drawing.Point(371, 15)
    lblE.Name = "lblE"
    lblE.Size = New System.Drawing.Size(45, 11)
    lblE.TabIndex = 0
    lblE.Text = "BANK-E"
    '
    'lblD
    '
    lblD.AutoSize = True
    lblD.BackColor = System.Drawing.Color.Transparent
    lblD.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    lblD.Location = New System.Drawing.Point(285, 15)
    lblD.Name = "lblD"
    lblD.Size = New System.Drawing.Size(46, 11)
    lblD.TabIndex = 0
    lblD.Text = "BANK-D"
    '
    'lblC
    '
    lblC.AutoSize = True
    lblC.BackColor = System.Drawing.Color.Transparent
    lblC.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    lblC.Location = New System.Drawing.Point(199, 15)
    lblC.Name = "lblC"
    lblC.Size = New System.Drawing.Size(46, 11)
    lblC.TabIndex = 0
    lblC.Text = "BANK-C"
    '
    'lblB
    '
    lblB.AutoSize = True
    lblB.BackColor = System.Drawing.Color.Transparent
    lblB.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    lblB.Location = New System.Drawing.Point(113, 15)
    lblB.Name = "lblB"
  End Sub
End Class
