Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Panel6.Size = New System.Drawing.Size(1, 5)
        Me.Panel6.TabIndex = 0
        Me.Panel16.BackColor = System.Drawing.Color.Black
        Me.Panel16.ForeColor = System.Drawing.Color.Black
        Me.Panel16.Location = New System.Drawing.Point(318, 67)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(1, 3)
        Me.Panel16.TabIndex = 0
        Me.Panel5.BackColor = System.Drawing.Color.Black
        Me.Panel5.ForeColor = System.Drawing.Color.Black
        Me.Panel5.Location = New System.Drawing.Point(258, 65)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1, 5)
        Me.Panel5.TabIndex = 0
        Me.Panel15.BackColor = System.Drawing.Color.Black
        Me.Panel15.ForeColor = System.Drawing.Color.Black
        Me.Panel15.Location = New System.Drawing.Point(198, 67)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(1, 3)
        Me.Panel15.TabIndex = 0
        Me.Panel4.BackColor = System.Drawing.Color.Black
        Me.Panel4.ForeColor = System.Drawing.Color.Black
        Me.Panel4.Location = New System.Drawing.Point(138, 65)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1, 5)
        Me.Panel4.TabIndex = 0
        Me.Panel14.BackColor = System.Drawing.Color.Black
        Me.Panel14.ForeColor = System.Drawing.Color.Black
        Me.Panel14.Location = New System.Drawing.Point(78, 67)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(1, 3)
        Me.Panel14.TabIndex = 0
        Me.Panel3.BackColor = System.Drawing.Color.Black
        Me.Panel3.ForeColor = System.Drawing.Color.Black
        Me.Panel3.Location = New System.Drawing.Point(18, 65)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1, 5)
        Me.Panel3.TabIndex = 0
        Me.Panel11.BackColor = System.Drawing.Color.Black
        Me.Panel11.ForeColor = System.Drawing.Color.Black
        Me.Panel11.Location = New System.Drawing.Point(978, 65)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(1, 5)
        Me.Panel11.TabIndex = 0
        Me.Panel13.BackColor = System.Drawing.Color.Black
        Me.Panel13.ForeColor = System.Drawing.Color.Black
        Me.Panel13.Location = New System.Drawing.Point(978, 88)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(1, 20)
        Me.Panel13.TabIndex = 0
        Me.Panel12.BackColor = System.Drawing.Color.Black
        Me.Panel12.ForeColor = System.Drawing.Color.Black
        Me.Panel12.Location = New System.Drawing.Point(18, 88)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(1, 20)
        Me.Panel12.TabIndex = 0
        Me.lblScope_E.AutoSize = True
        Me.lblScope_E.BackColor = System.Drawing.Color.Transparent
        Me.lblScope_E.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblScope_E.ForeColor = System.Drawing.Color.Black
        Me.lblScope_E.Location = New System.Drawing.Point(953, 114)
        Me.lblScope_E.Name = "lblScope_E"
        Me.lblScope_E.Size = New System.Drawing.Size(11, 11)
        Me.lblScope_E.TabIndex = 0
        Me.lblScope_E.Text = "0"
        Me.lblScope_M.AutoSize = True
        Me.lblScope_M.BackColor = System.Drawing.Color.Transparent
        Me.lblScope_M.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblScope_M.ForeColor = System.Drawing.Color.Black
        Me.lblScope_M.Location = New System.Drawing.Point(490, 114)
        Me.lblScope_M.Name = "lblScope_M"
        Me.lblScope_M.Size = New System.Drawing.Size(11, 11)
        Me.lblScope_M.TabIndex = 0
        Me.lblScope_M.Text = "0"
        Me.lblScope_F.AutoSize = True
        Me.lblScope_F.BackColor = System.Drawing.Color.Transparent
        Me.lblScope_F.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblScope_F.ForeColor = System.Drawing.Color.Black
        Me.lblScope_F.Location = New System.Drawing.Point(10, 114)
        Me.lblScope_F.Name = "lblScope_F"
        Me.lblScope_F.Size = New System.Drawing.Size(11, 11)
        Me.lblScope_F.TabIndex = 0
        Me.lblScope_F.Text = "0"
        Me.lblMHz3.AutoSize = True
        Me.lblMHz3.BackColor = System.Drawing.Color.Transparent
        Me.lblMHz3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))

        Me.lblMHz3.ForeColor = System.Drawing.Color.Black
        Me.lblMHz3.Location = New System.Drawing.Point(856, 38)
        Me.lblMHz3.Name = "lblMHz3"
        Me.lblMHz3.Size = New System.Drawing.Size(31, 13)
        Me.lblMHz3.TabIndex = 0
        Me.lblMHz3.Text = "MHz"
        Me.lblMHz3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblAtt.AutoSize = True
        Me.lblAtt.BackColor = System.Drawing.Color.Transparent
        Me.lblAtt.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))

        Me.lblAtt.ForeColor = System.Drawing.Color.Black
        Me.lblAtt.Location = New System.Drawing.Point(56, 5)
        Me.lblAtt.Name = "lblAtt"
        Me.lblAtt.Size = New System.Drawing.Size(31, 13)
        Me.lblAtt.TabIndex = 0
        Me.lblAtt.Text = "ATT"
        Me.lblMode.AutoSize = True
        Me.lblMode.BackColor = System.Drawing.Color.Transparent
        Me.lblMode.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))

        Me.lblMode.ForeColor = System.Drawing.Color.Black
        Me.lblMode.Location = New System.Drawing.Point(14, 5)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(40, 13)
        Me.lblMode.TabIndex = 0
        Me.lblMode.Text = "AUTO"
        Me.lblNow.AutoSize = True
        Me.lblNow.BackColor = System.Drawing.Color.Transparent
        Me.lblNow.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))

        Me.lblNow.ForeColor = System.Drawing.Color.Black
        Me.lblNow.Location = New System.Drawing.Point(825, 5)
        Me.lblNow.Name = "lblNow"
        Me.lblNow.Size = New System.Drawing.Size(165, 15)
        Me.lblNow.TabIndex = 0
        Me.lblNow.Text = "2017/12/01 12:00:00"
        Me.lblPrioNo.AutoSize = True
        Me.lblPrioNo.BackColor = System.Drawing.Color.Transparent
        Me.lblPrioNo.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))

        Me.lblPrioNo.ForeColor = System.Drawing.Color.Black
        Me.lblPrioNo.Location = New System.Drawing.Point(780, 4)
        Me.lblPrioNo.Name = "lblPrioNo"
        Me.lblPrioNo.Size = New System.Drawing.Size(45, 13)
        Me.lblPrioNo.TabIndex = 0
        Me.lblPrioNo.Text = "PrioNo"
        Me.lblPrioNo.Visible = False
        Me.lblNl.AutoSize = True
        Me.lblNl.BackColor = System.Drawing.Color.Transparent
        Me.lblNl.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))

        Me.lblNl.ForeColor = System.Drawing.Color.Black
        Me.lblNl.Location = New System.Drawing.Point(208, 5)
        Me.lblNl.Name = "lblNl"
        Me.lblNl.Size = New System.Drawing.Size(22, 13)
        Me.lblNl.TabIndex = 0
        Me.lblNl.Text = "NL"
        Me.lblFunction.AutoSize = True
        Me.lblFunction.BackColor = System.Drawing.Color.Transparent
        Me.lblFunction.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))

        Me.lblFunction.ForeColor = System.Drawing.Color.Black
        Me.lblFunction.Location = New System.Drawing.Point(700, 4)
        Me.lblFunction.Name = "lblFunction"
        Me.lblFunction.Size = New System.Drawing.Size(57, 13)
        Me.lblFunction.TabIndex = 0
        Me.lblFunction.Text = "Function"
        Me.lblFunction.Visible = False
        Me.lblSql.AutoSize = True
        Me.lblSql.BackColor = System.Drawing.Color.Transparent
        Me.lblSql.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))

        Me.lblSql.ForeColor = System.Drawing.Color.Black
        Me.lblSql.Location = New System.Drawing.Point(280, 5)
        Me.lblSql.Name = "lblSql"
        Me.lblSql.Size = New System.Drawing.Size(31, 13)
        Me.lblSql.TabIndex = 0
        Me.lblSql.Text = "SQL"
        Me.lblAdj.AutoSize = True
        Me.lblAdj.BackColor = System.Drawing.Color.Transparent
        Me.lblAdj.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))

        Me.lblAdj.ForeColor = System.Drawing.Color.Black
        Me.lblAdj.Location = New System.Drawing.Point(91, 5)
        Me.lblAdj.Name = "lblAdj"
        Me.lblAdj.Size = New System.Drawing.Size(30, 13)
        Me.lblAdj.TabIndex = 0
        Me.lblAdj.Text = "ADJ"
        Me.lblPrio.AutoSize = True
        Me.lblPrio.BackColor = System.Drawing.Color.Transparent
        Me.lblPrio.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))

        Me.lblPrio.ForeColor = System.Drawing.Color.Black
        Me.lblPrio.Location = New System.Drawing.Point(126, 5)
        Me.lblPrio.Name = "lblPrio"
        Me.lblPrio.Size = New System.Drawing.Size(35, 13)
        Me.lblPrio.TabIndex = 0
        Me.lblPrio.Text = "PRIO"
        Me.lblyajirusi.AutoSize = True
        Me.lblyajirusi.BackColor = System.Drawing.Color.Transparent
        Me.lblyajirusi.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))

        Me.lblyajirusi.ForeColor = System.Drawing.Color.Black
        Me.lblyajirusi.Location = New System.Drawing.Point(634, 26)
        Me.lblyajirusi.Name = "lblyajirusi"
        Me.lblyajirusi.Size = New System.Drawing.Size(34, 24)
        Me.lblyajirusi.TabIndex = 0
        Me.lblyajirusi.Text = "→"
        Me.lblyajirusi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMHz2.AutoSize = True
        Me.lblMHz2.BackColor = System.Drawing.Color.Transparent
        Me.lblMHz2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))

        Me.lblMHz2.ForeColor = System.Drawing.Color.Black
        Me.lblMHz2.Location = New System.Drawing.Point(602, 38)
        Me.lblMHz2.Name = "lblMHz2"
        Me.lblMHz2.Size = New System.Drawing.Size(31, 13)
        Me.lblMHz2.TabIndex = 0
        Me.lblMHz2.Text = "MHz"
        Me.lblMHz2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblFrequency.AutoSize = True
        Me.lblFrequency.BackColor = System.Drawing.Color.Transparent
        Me.lblFrequency.Font = New System.Drawing.Font("MS UI Gothic", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))

        Me.lblFrequency.ForeColor = System.Drawing.Color.Black
        Me.lblFrequency.Location = New System.Drawing.Point(10, 20)
        Me.lblFrequency.Name = "lblFrequency"
        Me.lblFrequency.Size = New System.Drawing.Size(196, 37)
        Me.lblFrequency.TabIndex = 0
        Me.lblFrequency.Text = "1260.20000"
        Me.lblFrequency.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblStep.AutoSize = True
        Me.lblStep.BackColor = System.Drawing.Color.Transparent
        Me.lblStep.Font = New System.Drawing.Font("MS UI Gothic", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))

        Me.lblStep.ForeColor = System.Drawing.Color.Black
        Me.lblStep.Location = New System.Drawing.Point(212, 20)
        Me.lblStep.Name = "lblStep"
        Me.lblStep.Size = New System.Drawing.Size(74, 37)
        Me.lblStep.TabIndex = 0
        Me.lblStep.Text = "100"
        Me.lblStep.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMemoryNo.AutoSize = True
        Me.lblMemoryNo.BackColor = System.Drawing.Color.Transparent
        Me.lblMemoryNo.Font = New System.Drawing.Font("MS UI Gothic", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))

        Me.lblMemoryNo.ForeColor = System.Drawing.Color.Black
        Me.lblMemoryNo.Location = New System.Drawing.Point(322, 20)
        Me.lblMemoryNo.Name = "lblMemoryNo"
        Me.lblMemoryNo.Size = New System.Drawing.Size(55, 37)
        Me.lblMemoryNo.TabIndex = 0
        Me.lblMemoryNo.Text = "00"
        Me.lblMemoryNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMemoryName.AutoSize = True
        Me.lblMemoryName.BackColor = System.Drawing.Color.Transparent
        Me.lblMemoryName.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))

        Me.lblMemoryName.ForeColor = System.Drawing.Color.Black
        Me.lblMemoryName.Location = New System.Drawing.Point(420, 28)
        Me.lblMemoryName.Name = "lblMemoryName"
        Me.lblMemoryName.Size = New System.Drawing.Size(140, 24)
        Me.lblMemoryName.TabIndex = 0
        Me.lblMemoryName.Text = "Radio-3000A"
        Me.lblMemoryName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLowFQ.AutoSize = True
        Me.lblLowFQ.BackColor = System.Drawing.Color.Transparent
        Me.lblLowFQ.Font = New System.Drawing.Font("MS UI Gothic", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))

        Me.lblLowFQ.ForeColor = System.Drawing.Color.Black
        Me.lblLowFQ.Location = New System.Drawing.Point(416, 18)
        Me.lblLowFQ.Name = "lblLowFQ"
        Me.lblLowFQ.Size = New System.Drawing.Size(177, 37)
        Me.lblLowFQ.TabIndex = 0
        Me.lblLowFQ.Text = "117.97500"
        Me.lblLowFQ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMemoryTitle.AutoSize = True
        Me.lblMemoryTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblMemoryTitle.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))


        Me.lblMemoryTitle.Location = New System.Drawing.Point(505, 4)
        Me.lblMemoryTitle.Name = "lblMemoryTitle"
        Me.lblMemoryTitle.Size = New System.Drawing.Size(104, 15)
        Me.lblMemoryTitle.TabIndex = 0
        Me.lblMemoryTitle.Text = "MEMORYTITLE"
        Me.lblBankNo.AutoSize = True
        Me.lblBankNo.BackColor = System.Drawing.Color.Transparent
        Me.lblBankNo.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))

        Me.lblBankNo.ForeColor = System.Drawing.Color.Black
        Me.lblBankNo.Location = New System.Drawing.Point(330, 4)
        Me.lblBankNo.Name = "lblBankNo"
        Me.lblBankNo.Size = New System.Drawing.Size(62, 15)
        Me.lblBankNo.TabIndex = 0
        Me.lblBankNo.Text = "BANK-A"
        Me.lblBandNo.AutoSize = True
        Me.lblBandNo.BackColor = System.Drawing.Color.Transparent
        Me.lblBandNo.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))


        Me.lblBandNo.Location = New System.Drawing.Point(330, 4)
        Me.lblBandNo.Name = "lblBandNo"
        Me.lblBandNo.Size = New System.Drawing.Size(63, 15)
        Me.lblBandNo.TabIndex = 0
        Me.lblBandNo.Text = "BAND-A"
        Me.lblBankTitle.AutoSize = True
        Me.lblBankTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblBankTitle.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))

        Me.lblBankTitle.Location = New System.Drawing.Point(410, 4)
        Me.lblBankTitle.Name = "lblBankTitle"
        Me.lblBankTitle.Size = New System.Drawing.Size(83, 15)
        Me.lblBankTitle.TabIndex = 0
        Me.lblBankTitle.Text = "BANKTITLE"
        Me.lblBandTitle.AutoSize = True
        Me.lblBandTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblBandTitle.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))

        Me.lblBandTitle.Location = New System.Drawing.Point(410, 4)
        Me.lblBandTitle.Name = "lblBandTitle"
        Me.lblBandTitle.Size = New System.Drawing.Size(84, 15)
        Me.lblBandTitle.TabIndex = 0
        Me.lblBandTitle.Text = "BANDTITLE"
        Me.PrintPreviewDialogLog.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialogLog.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialogLog.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialogLog.Document = Me.PrintDocumentLog
        Me.PrintPreviewDialogLog.Enabled = True
        Me.PrintPreviewDialogLog.Icon = CType(resources.GetObject("PrintPreviewDialogLog.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialogLog.Name = "PrintPreviewDialogLog"
        Me.PrintPreviewDialogLog.UseAntiAlias = True
        Me.PrintPreviewDialogLog.Visible = False
        Me.PrintDocumentBand.DocumentName = "ＢＡＮＤデータ"
        Me.PageSetupDialogBand.Document = Me.PrintDocumentBand
        Me.PageSetupDialogBand.EnableMetric = True
        Me.PrintDialogLog.AllowSelection = True
        Me.PrintDialogLog.AllowSomePages = True
        Me.PrintDialogLog.Document = Me.PrintDocumentLog
        Me.PrintDialogLog.UseEXDialog = True
        Me.PrintPreviewDialogBand.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialogBand.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialogBand.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialogBand.Document = Me.PrintDocumentBand
        Me.PrintPreviewDialogBand.Enabled = True
        Me.PrintPreviewDialogBand.Icon = CType(resources.GetObject("PrintPreviewDialogBand.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialogBand.Name = "PrintPreviewDialogBand"
        Me.PrintPreviewDialogBand.UseAntiAlias = True
        Me.PrintPreviewDialogBand.Visible = False
        Me.OpenFileDialogLog.DefaultExt = "txt"
        Me.OpenFileDialogLog.FileName = "Log"
        Me.OpenFileDialogLog.Filter = "テキストファイル(*.txt)|*.txt"
        Me.PrintDialogBand.AllowSelection = True
        Me.PrintDialogBand.AllowSomePages = True
        Me.PrintDialogBand.Document = Me.PrintDocumentBand
        Me.PrintDialogBand.UseEXDialog = True
        Me.OpenFileDialogBand.DefaultExt = "csv"
        Me.OpenFileDialogBand.FileName = "Band"
        Me.OpenFileDialogBand.Filter = "テキストファイル(*.csv)|*.csv"
        Me.OpenFileDialogBank.DefaultExt = "csv"
        Me.OpenFileDialogBank.FileName = "Bank"
        Me.OpenFileDialogBank.Filter = "テキストファイル(*.csv)|*.csv"
        Me.SaveFileDialogComment.DefaultExt = "csv"
        Me.SaveFileDialogComment.FileName = "Comment"
        Me.SaveFileDialogComment.Filter = "テキストファイル(*.csv)|*.csv"
        Me.OpenFileDialogComment.DefaultExt = "csv"
        Me.OpenFileDialogComment.FileName = "Comment"
        Me.OpenFileDialogComment.Filter = "テキストファイル(*.csv)|*.csv"
        Me.OpenFileDialogSubtitle.DefaultExt = "csv"
        Me.OpenFileDialogSubtitle.FileName = "OpenFileDialog1"
        Me.OpenFileDialogSubtitle.Filter = "テキストファイル(*.csv)|*.csv"
        Me.SaveFileDialogSubtitle.DefaultExt = "csv"
        Me.SaveFileDialogSubtitle.Filter = "テキストファイル(*.csv)|*.csv"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.ClientSize = My.MySettings.Default.MyClientSize
        Me.Controls.Add(Me.Memo_GroupBox)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Setting_GroupBox)
        Me.Controls.Add(Me.Shift_GroupBox)
        Me.Controls.Add(Me.TabArea)
        Me.Controls.Add(Me.Scan_GroupBox)
        Me.Controls.Add(Me.Dial_GroupBox)
        Me.Controls.Add(Me.Prio_GroupBox)
        Me.Controls.Add(Me.Panel0)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("ClientSize", My.MySettings.Default, "MyClientSize", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(1024, 2048)
        Me.MinimumSize = New System.Drawing.Size(1024, 200)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Radio-8600"
        Me.Setting_GroupBox.ResumeLayout(False)
        Me.Setting_GroupBox.PerformLayout()
        CType(Me.TrackBarLcd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Shift_GroupBox.ResumeLayout(False)
        Me.Shift_GroupBox.PerformLayout()
        Me.PanelEditPage.ResumeLayout(False)
        Me.PanelEditPage.PerformLayout()
        CType(Me.TrackBarColor4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBarColor3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBarColor2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBarColor1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewDataBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SubtitleContextMenuStrip1.ResumeLayout(False)
        Me.BankContextMenuStrip1.ResumeLayout(False)
        Me.BandContextMenuStrip1.ResumeLayout(False)
        CType(Me.DataGridViewBank, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabArea.ResumeLayout(False)
        Me.BankBandEditPage.ResumeLayout(False)
        Me.BankBandEditPage.PerformLayout()
        CType(Me.DataGridViewBand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewTemp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LogPage.ResumeLayout(False)
        Me.LogPage.PerformLayout()
        Me.Scan_GroupBox.ResumeLayout(False)
        Me.Scan_GroupBox.PerformLayout()
        CType(Me.TrackBarPause, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBarDelay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBarLevel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBarSpeed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Dial_GroupBox.ResumeLayout(False)
        Me.Dial_GroupBox.PerformLayout()
        Me.Memo_GroupBox.ResumeLayout(False)
        Me.Memo_GroupBox.PerformLayout()
        Me.Prio_GroupBox.ResumeLayout(False)
        Me.Prio_GroupBox.PerformLayout()
        Me.Panel0.ResumeLayout(False)
        Me.Panel0.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
