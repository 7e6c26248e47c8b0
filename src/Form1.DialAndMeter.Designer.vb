Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ : 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.lblB.Size = New System.Drawing.Size(46, 11)
        Me.lblB.TabIndex = 0
        Me.lblB.Text = "BANK-B"
        '
        'lblA
        '
        Me.lblA.AutoSize = True
        Me.lblA.BackColor = System.Drawing.Color.Transparent
        Me.lblA.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblA.Location = New System.Drawing.Point(27, 15)
        Me.lblA.Name = "lblA"
        Me.lblA.Size = New System.Drawing.Size(46, 11)
        Me.lblA.TabIndex = 0
        Me.lblA.Text = "BANK-A"
        '
        'rdoScope
        '
        Me.rdoScope.AutoSize = True
        Me.rdoScope.ForeColor = System.Drawing.Color.White
        Me.rdoScope.Location = New System.Drawing.Point(260, 165)
        Me.rdoScope.Name = "rdoScope"
        Me.rdoScope.Size = New System.Drawing.Size(52, 16)
        Me.rdoScope.TabIndex = 0
        Me.rdoScope.Text = "FREE"
        Me.ToolTip1.SetToolTip(Me.rdoScope, "" &
        "受信をスルー")
        Me.rdoScope.UseVisualStyleBackColor = True
        '
        'cmdBank18
        '
        Me.cmdBank18.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdBank18.ForeColor = System.Drawing.Color.Black
        Me.cmdBank18.Location = New System.Drawing.Point(265, 131)
        Me.cmdBank18.Name = "cmdBank18"
        Me.cmdBank18.Size = New System.Drawing.Size(86, 20)
        Me.cmdBank18.TabIndex = 0
        Me.cmdBank18.TabStop = False
        Me.cmdBank18.Text = "AR8600-i"
        Me.cmdBank18.UseVisualStyleBackColor = False
        '
        'cmdBank17
        '
        Me.cmdBank17.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdBank17.ForeColor = System.Drawing.Color.Black
        Me.cmdBank17.Location = New System.Drawing.Point(179, 131)
        Me.cmdBank17.Name = "cmdBank17"
        Me.cmdBank17.Size = New System.Drawing.Size(86, 20)
        Me.cmdBank17.TabIndex = 0
        Me.cmdBank17.TabStop = False
        Me.cmdBank17.Text = "AR8600-h"
        Me.cmdBank17.UseVisualStyleBackColor = False
        '
        'cmdBank16
        '
        Me.cmdBank16.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdBank16.ForeColor = System.Drawing.Color.Black
        Me.cmdBank16.Location = New System.Drawing.Point(93, 131)
        Me.cmdBank16.Name = "cmdBank16"
        Me.cmdBank16.Size = New System.Drawing.Size(86, 20)
        Me.cmdBank16.TabIndex = 0
        Me.cmdBank16.TabStop = False
        Me.cmdBank16.Text = "AR8600-g"
        Me.cmdBank16.UseVisualStyleBackColor = False
        '
        'cmdBank15
        '
        Me.cmdBank15.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdBank15.ForeColor = System.Drawing.Color.Black
        Me.cmdBank15.Location = New System.Drawing.Point(7, 131)
        Me.cmdBank15.Name = "cmdBank15"
        Me.cmdBank15.Size = New System.Drawing.Size(86, 20)
        Me.cmdBank15.TabIndex = 0
        Me.cmdBank15.TabStop = False
        Me.cmdBank15.Text = "AR8600-f"
        Me.cmdBank15.UseVisualStyleBackColor = False
        '
        'cmdBank14
        '
        Me.cmdBank14.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdBank14.ForeColor = System.Drawing.Color.Black
        Me.cmdBank14.Location = New System.Drawing.Point(350, 96)
        Me.cmdBank14.Name = "cmdBank14"
        Me.cmdBank14.Size = New System.Drawing.Size(86, 20)
        Me.cmdBank14.TabIndex = 0
        Me.cmdBank14.TabStop = False
        Me.cmdBank14.Text = "AR8600-e"
        Me.cmdBank14.UseVisualStyleBackColor = False
        '
        'cmdBank13
        '
        Me.cmdBank13.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdBank13.ForeColor = System.Drawing.Color.Black
        Me.cmdBank13.Location = New System.Drawing.Point(264, 96)
        Me.cmdBank13.Name = "cmdBank13"
        Me.cmdBank13.Size = New System.Drawing.Size(86, 20)
        Me.cmdBank13.TabIndex = 0
        Me.cmdBank13.TabStop = False
        Me.cmdBank13.Text = "AR8600-d"
        Me.cmdBank13.UseVisualStyleBackColor = False
        '
        'cmdBank12
        '
        Me.cmdBank12.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdBank12.ForeColor = System.Drawing.Color.Black
        Me.cmdBank12.Location = New System.Drawing.Point(178, 96)
        Me.cmdBank12.Name = "cmdBank12"
        Me.cmdBank12.Size = New System.Drawing.Size(86, 20)
        Me.cmdBank12.TabIndex = 0
        Me.cmdBank12.TabStop = False
        Me.cmdBank12.Text = "AR8600-c"
        Me.cmdBank12.UseVisualStyleBackColor = False
        '
        'cmdBank11
        '
        Me.cmdBank11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdBank11.ForeColor = System.Drawing.Color.Black
        Me.cmdBank11.Location = New System.Drawing.Point(92, 96)
        Me.cmdBank11.Name = "cmdBank11"
        Me.cmdBank11.Size = New System.Drawing.Size(86, 20)
        Me.cmdBank11.TabIndex = 0
        Me.cmdBank11.TabStop = False
        Me.cmdBank11.Text = "AR8600-b"
        Me.cmdBank11.UseVisualStyleBackColor = False
        '
        'cmdBank10
        '
        Me.cmdBank10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdBank10.ForeColor = System.Drawing.Color.Black
        Me.cmdBank10.Location = New System.Drawing.Point(6, 96)
        Me.cmdBank10.Name = "cmdBank10"
        Me.cmdBank10.Size = New System.Drawing.Size(86, 20)
        Me.cmdBank10.TabIndex = 0
        Me.cmdBank10.TabStop = False
        Me.cmdBank10.Text = "AR8600-a"
        Me.cmdBank10.UseVisualStyleBackColor = False
        '
        'cmdBank9
        '
        Me.cmdBank9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdBank9.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBank9.ForeColor = System.Drawing.Color.Black
        Me.cmdBank9.Location = New System.Drawing.Point(350, 61)
        Me.cmdBank9.Name = "cmdBank9"
        Me.cmdBank9.Size = New System.Drawing.Size(86, 20)
        Me.cmdBank9.TabIndex = 0
        Me.cmdBank9.TabStop = False
        Me.cmdBank9.Text = "AR8600-J"
        Me.cmdBank9.UseVisualStyleBackColor = False
        '
        'cmdBank8
        '
        Me.cmdBank8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdBank8.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBank8.ForeColor = System.Drawing.Color.Black
        Me.cmdBank8.Location = New System.Drawing.Point(264, 61)
        Me.cmdBank8.Name = "cmdBank8"
        Me.cmdBank8.Size = New System.Drawing.Size(86, 20)
        Me.cmdBank8.TabIndex = 0
        Me.cmdBank8.TabStop = False
        Me.cmdBank8.Text = "AR8600-I"
        Me.cmdBank8.UseVisualStyleBackColor = False
        '
        'cmdBank7
        '
        Me.cmdBank7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdBank7.ForeColor = System.Drawing.Color.Black
        Me.cmdBank7.Location = New System.Drawing.Point(178, 61)
        Me.cmdBank7.Name = "cmdBank7"
        Me.cmdBank7.Size = New System.Drawing.Size(86, 20)
        Me.cmdBank7.TabIndex = 0
        Me.cmdBank7.TabStop = False
        Me.cmdBank7.Text = "AR8600-H"
        Me.cmdBank7.UseVisualStyleBackColor = False
        '
        'cmdBank6
        '
        Me.cmdBank6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdBank6.ForeColor = System.Drawing.Color.Black
        Me.cmdBank6.Location = New System.Drawing.Point(92, 61)
        Me.cmdBank6.Name = "cmdBank6"
        Me.cmdBank6.Size = New System.Drawing.Size(86, 20)
        Me.cmdBank6.TabIndex = 0
        Me.cmdBank6.TabStop = False
        Me.cmdBank6.Text = "AR8600-G"
        Me.cmdBank6.UseVisualStyleBackColor = False
        '
        'cmdBank5
        '
        Me.cmdBank5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdBank5.ForeColor = System.Drawing.Color.Black
        Me.cmdBank5.Location = New System.Drawing.Point(6, 61)
        Me.cmdBank5.Name = "cmdBank5"
        Me.cmdBank5.Size = New System.Drawing.Size(86, 20)
        Me.cmdBank5.TabIndex = 0
        Me.cmdBank5.TabStop = False
        Me.cmdBank5.Text = "AR8600-F"
        Me.cmdBank5.UseVisualStyleBackColor = False
        '
        'cmdBank4
        '
        Me.cmdBank4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdBank4.ForeColor = System.Drawing.Color.Black
        Me.cmdBank4.Location = New System.Drawing.Point(350, 26)
        Me.cmdBank4.Name = "cmdBank4"
        Me.cmdBank4.Size = New System.Drawing.Size(86, 20)
        Me.cmdBank4.TabIndex = 0
        Me.cmdBank4.TabStop = False
        Me.cmdBank4.Text = "AR8600-E"
        Me.cmdBank4.UseVisualStyleBackColor = False
        '
        'cmdBank3
        '
        Me.cmdBank3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdBank3.ForeColor = System.Drawing.Color.Black
        Me.cmdBank3.Location = New System.Drawing.Point(264, 26)
        Me.cmdBank3.Name = "cmdBank3"
        Me.cmdBank3.Size = New System.Drawing.Size(86, 20)
        Me.cmdBank3.TabIndex = 0
        Me.cmdBank3.TabStop = False
        Me.cmdBank3.Text = "AR8600-D"
        Me.cmdBank3.UseVisualStyleBackColor = False
        '
        'cmdBank2
        '
        Me.cmdBank2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdBank2.ForeColor = System.Drawing.Color.Black
        Me.cmdBank2.Location = New System.Drawing.Point(178, 26)
        Me.cmdBank2.Name = "cmdBank2"
        Me.cmdBank2.Size = New System.Drawing.Size(86, 20)
        Me.cmdBank2.TabIndex = 0
        Me.cmdBank2.TabStop = False
        Me.cmdBank2.Text = "AR8600-C"
        Me.cmdBank2.UseVisualStyleBackColor = False
        '
        'cmdBank1
        '
        Me.cmdBank1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdBank1.ForeColor = System.Drawing.Color.Black
        Me.cmdBank1.Location = New System.Drawing.Point(92, 26)
        Me.cmdBank1.Name = "cmdBank1"
        Me.cmdBank1.Size = New System.Drawing.Size(86, 20)
        Me.cmdBank1.TabIndex = 0
        Me.cmdBank1.TabStop = False
        Me.cmdBank1.Text = "AR8600-B"
        Me.cmdBank1.UseVisualStyleBackColor = False
        '
        'cmdBank0
        '
        Me.cmdBank0.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdBank0.ForeColor = System.Drawing.Color.Black
        Me.cmdBank0.Location = New System.Drawing.Point(6, 26)
        Me.cmdBank0.Name = "cmdBank0"
        Me.cmdBank0.Size = New System.Drawing.Size(86, 20)
        Me.cmdBank0.TabIndex = 0
        Me.cmdBank0.TabStop = False
        Me.cmdBank0.Text = "AR8600-A"
        Me.cmdBank0.UseVisualStyleBackColor = False
        '
        'cmdSoftScan
        '
        Me.cmdSoftScan.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdSoftScan.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdSoftScan.ForeColor = System.Drawing.Color.Black
        Me.cmdSoftScan.Location = New System.Drawing.Point(7, 228)
        Me.cmdSoftScan.Name = "cmdSoftScan"
        Me.cmdSoftScan.Size = New System.Drawing.Size(210, 28)
        Me.cmdSoftScan.TabIndex = 0
        Me.cmdSoftScan.TabStop = False
        Me.cmdSoftScan.Text = "SOFTWARE SCAN       CH/S"
        Me.ToolTip1.SetToolTip(Me.cmdSoftScan, "ソフトウエアスキャンのONーOFF")
        Me.cmdSoftScan.UseVisualStyleBackColor = False
        '
        'TrackBarPause
        '
        Me.TrackBarPause.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.TrackBarPause.LargeChange = 2
        Me.TrackBarPause.Location = New System.Drawing.Point(110, 199)
        Me.TrackBarPause.Maximum = 60
        Me.TrackBarPause.Name = "TrackBarPause"
        Me.TrackBarPause.Size = New System.Drawing.Size(110, 45)
        Me.TrackBarPause.TabIndex = 0
        Me.TrackBarPause.TabStop = False
        Me.TrackBarPause.TickFrequency = 6
        Me.ToolTip1.SetToolTip(Me.TrackBarPause, "ポーズタイム設定")
        Me.TrackBarPause.Value = 30
        '
        'TrackBarDelay
        '
        Me.TrackBarDelay.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.TrackBarDelay.LargeChange = 2
        Me.TrackBarDelay.Location = New System.Drawing.Point(1, 199)
        Me.TrackBarDelay.Name = "TrackBarDelay"
        Me.TrackBarDelay.Size = New System.Drawing.Size(110, 45)
        Me.TrackBarDelay.TabIndex = 0
        Me.TrackBarDelay.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TrackBarDelay, "ディレイタイムの設定")
        Me.TrackBarDelay.Value = 5
        '
        'TrackBarLevel
        '
        Me.TrackBarLevel.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.TrackBarLevel.LargeChange = 2
        Me.TrackBarLevel.Location = New System.Drawing.Point(328, 199)
        Me.TrackBarLevel.Maximum = 256
        Me.TrackBarLevel.Name = "TrackBarLevel"
        Me.TrackBarLevel.Size = New System.Drawing.Size(110, 45)
        Me.TrackBarLevel.TabIndex = 0
        Me.TrackBarLevel.TabStop = False
        Me.TrackBarLevel.TickFrequency = 25
        Me.ToolTip1.SetToolTip(Me.TrackBarLevel, "レベルスキャン設定")
        Me.TrackBarLevel.Value = 130
        '
        'TrackBarSpeed
        '
        Me.TrackBarSpeed.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.TrackBarSpeed.LargeChange = 2
        Me.TrackBarSpeed.Location = New System.Drawing.Point(219, 199)
        Me.TrackBarSpeed.Minimum = 1
        Me.TrackBarSpeed.Name = "TrackBarSpeed"
        Me.TrackBarSpeed.Size = New System.Drawing.Size(110, 45)
        Me.TrackBarSpeed.TabIndex = 0
        Me.TrackBarSpeed.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TrackBarSpeed, "スキャンスピード設定")
        Me.TrackBarSpeed.Value = 5
        '
        'Dial_GroupBox
        '
        Me.Dial_GroupBox.BackColor = System.Drawing.Color.Transparent
        Me.Dial_GroupBox.Controls.Add(Me.cmbAdjStep)
        Me.Dial_GroupBox.Controls.Add(Me.Label7)
        Me.Dial_GroupBox.Controls.Add(Me.cmdAfc)
        Me.Dial_GroupBox.Controls.Add(Me.cmdNl)
        Me.Dial_GroupBox.Controls.Add(Me.cmbStep)
        Me.Dial_GroupBox.Controls.Add(Me.cmdNam)
        Me.Dial_GroupBox.Controls.Add(Me.cmdWam)
        Me.Dial_GroupBox.Controls.Add(Me.cmdSfm)
        Me.Dial_GroupBox.Controls.Add(Me.cmdAut)
        Me.Dial_GroupBox.Controls.Add(Me.cmdAdj)
        Me.Dial_GroupBox.Controls.Add(Me.vsbTune)
        Me.Dial_GroupBox.Controls.Add(Me.lblDialStep)
        Me.Dial_GroupBox.Controls.Add(Me.cmdEnter)
        Me.Dial_GroupBox.Controls.Add(Me.cmdBs)
        Me.Dial_GroupBox.Controls.Add(Me.cmdC)
        Me.Dial_GroupBox.Controls.Add(Me.cmdDot)
        Me.Dial_GroupBox.Controls.Add(Me.cmd0)
        Me.Dial_GroupBox.Controls.Add(Me.cmd3)
        Me.Dial_GroupBox.Controls.Add(Me.cmd2)
        Me.Dial_GroupBox.Controls.Add(Me.cmd1)
        Me.Dial_GroupBox.Controls.Add(Me.cmd6)
        Me.Dial_GroupBox.Controls.Add(Me.cmd5)
        Me.Dial_GroupBox.Controls.Add(Me.cmd4)
        Me.Dial_GroupBox.Controls.Add(Me.cmd9)
        Me.Dial_GroupBox.Controls.Add(Me.cmd8)
        Me.Dial_GroupBox.Controls.Add(Me.cmd7)
        Me.Dial_GroupBox.Controls.Add(Me.cmdAdd)
        Me.Dial_GroupBox.Controls.Add(Me.cmbWriteBank)
        Me.Dial_GroupBox.Controls.Add(Me.lblMemoryWrite)
        Me.Dial_GroupBox.Controls.Add(Me.cmdAtt)
        Me.Dial_GroupBox.Controls.Add(Me.cmdCw)
        Me.Dial_GroupBox.Controls.Add(Me.cmdUsb)
        Me.Dial_GroupBox.Controls.Add(Me.cmdLsb)
        Me.Dial_GroupBox.Controls.Add(Me.cmdAm)
        Me.Dial_GroupBox.Controls.Add(Me.cmdWfm)
        Me.Dial_GroupBox.Controls.Add(Me.cmdNfm)
        Me.Dial_GroupBox.ForeColor = System.Drawing.Color.White
        Me.Dial_GroupBox.Location = New System.Drawing.Point(603, 160)
        Me.Dial_GroupBox.Name = "Dial_GroupBox"
        Me.Dial_GroupBox.Size = New System.Drawing.Size(399, 99)
        Me.Dial_GroupBox.TabIndex = 0
        Me.Dial_GroupBox.TabStop = False
        Me.Dial_GroupBox.Text = "DIAL"
        '
        'cmbAdjStep
        '
        Me.cmbAdjStep.AutoCompleteCustomSource.AddRange(New String() {"0.05k", "0.10k", "0.20k", "0.50k", "1.00k", "2.00k", "5.00k", "6.25k", "8.33k", "9.00k", "10.00k", "12.50k", "20.00k", "25.00k", "30.00k", "50.00k", "100.00k"})
        Me.cmbAdjStep.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmbAdjStep.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAdjStep.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbAdjStep.ForeColor = System.Drawing.Color.Black
        Me.cmbAdjStep.FormattingEnabled = True
        Me.cmbAdjStep.Items.AddRange(New Object() {"1k", "2k", "3k", "4k", "5k", "6k", "7k", "8k", "9k", "10k", "11k", "12k", "13k", "14k", "15k", "16k", "17k", "18k", "19k"})
        Me.cmbAdjStep.Location = New System.Drawing.Point(181, 70)
        Me.cmbAdjStep.Name = "cmbAdjStep"
        Me.cmbAdjStep.Size = New System.Drawing.Size(43, 21)
        Me.cmbAdjStep.TabIndex = 0
        Me.cmbAdjStep.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmbAdjStep, "ステップアジャスト周波数選択")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(189, 57)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(28, 12)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "ADJ"
        '
        'cmdAfc
        '
        Me.cmdAfc.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdAfc.ForeColor = System.Drawing.Color.Black
        Me.cmdAfc.Location = New System.Drawing.Point(226, 73)
        Me.cmdAfc.Name = "cmdAfc"
        Me.cmdAfc.Size = New System.Drawing.Size(44, 19)
        Me.cmdAfc.TabIndex = 0
        Me.cmdAfc.TabStop = False
        Me.cmdAfc.Text = "AFC"
        Me.ToolTip1.SetToolTip(Me.cmdAfc, "自動周波数同調機能")
        Me.cmdAfc.UseVisualStyleBackColor = False
        '
        'cmdNl
        '
        Me.cmdNl.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdNl.ForeColor = System.Drawing.Color.Black
        Me.cmdNl.Location = New System.Drawing.Point(226, 53)
        Me.cmdNl.Name = "cmdNl"
        Me.cmdNl.Size = New System.Drawing.Size(44, 19)
        Me.cmdNl.TabIndex = 0
        Me.cmdNl.TabStop = False
        Me.cmdNl.Text = "NL"
        Me.ToolTip1.SetToolTip(Me.cmdNl, "ノイズリミッタ機能")
        Me.cmdNl.UseVisualStyleBackColor = False
        '
        'cmbStep
        '
        Me.cmbStep.AutoCompleteCustomSource.AddRange(New String() {"0.05k", "0.10k", "0.20k", "0.50k", "1.00k", "2.00k", "5.00k", "6.25k", "8.33k", "9.00k", "10.00k", "12.50k", "20.00k", "25.00k", "30.00k", "50.00k", "100.00k"})
        Me.cmbStep.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmbStep.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStep.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbStep.ForeColor = System.Drawing.Color.Black
        Me.cmbStep.FormattingEnabled = True
        Me.cmbStep.Items.AddRange(New Object() {"0.05k", "0.1k", "0.2k", "0.5k", "1k", "2k", "5k", "6.25k", "8.33k", "9k", "10k", "12.5k", "20k", "25k", "30k", "50k", "100k", "125k"})
        Me.cmbStep.Location = New System.Drawing.Point(120, 70)
        Me.cmbStep.Name = "cmbStep"
        Me.cmbStep.Size = New System.Drawing.Size(58, 21)
        Me.cmbStep.TabIndex = 0
        Me.cmbStep.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmbStep, "ステップ周波数選択")
        '
        'cmdNam
        '
        Me.cmdNam.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdNam.ForeColor = System.Drawing.Color.Black
        Me.cmdNam.Location = New System.Drawing.Point(182, 33)
        Me.cmdNam.Name = "cmdNam"
        Me.cmdNam.Size = New System.Drawing.Size(44, 19)
        Me.cmdNam.TabIndex = 6
        Me.cmdNam.TabStop = False
        Me.cmdNam.Text = "NAM"
        Me.ToolTip1.SetToolTip(Me.cmdNam, "MODE")
        Me.cmdNam.UseVisualStyleBackColor = False
        '
        'cmdWam
        '
        Me.cmdWam.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdWam.ForeColor = System.Drawing.Color.Black
        Me.cmdWam.Location = New System.Drawing.Point(138, 33)
        Me.cmdWam.Name = "cmdWam"
        Me.cmdWam.Size = New System.Drawing.Size(44, 19)
        Me.cmdWam.TabIndex = 5
        Me.cmdWam.TabStop = False
        Me.cmdWam.Text = "WAM"
        Me.ToolTip1.SetToolTip(Me.cmdWam, "MODE")
        Me.cmdWam.UseVisualStyleBackColor = False
        '
        'cmdSfm
        '
        Me.cmdSfm.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdSfm.ForeColor = System.Drawing.Color.Black
        Me.cmdSfm.Location = New System.Drawing.Point(94, 33)
        Me.cmdSfm.Name = "cmdSfm"
        Me.cmdSfm.Size = New System.Drawing.Size(44, 19)
        Me.cmdSfm.TabIndex = 4
        Me.cmdSfm.TabStop = False
        Me.cmdSfm.Text = "SFM"
        Me.ToolTip1.SetToolTip(Me.cmdSfm, "MODE")
        Me.cmdSfm.UseVisualStyleBackColor = False
        '
        'cmdAut
        '
        Me.cmdAut.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdAut.ForeColor = System.Drawing.Color.Black
        Me.cmdAut.Location = New System.Drawing.Point(6, 13)
        Me.cmdAut.Name = "cmdAut"
        Me.cmdAut.Size = New System.Drawing.Size(44, 19)
        Me.cmdAut.TabIndex = 0
        Me.cmdAut.TabStop = False
        Me.cmdAut.Text = "AUTO"
        Me.ToolTip1.SetToolTip(Me.cmdAut, "MODE")
        Me.cmdAut.UseVisualStyleBackColor = False
        '
        'cmdAdj
        '
        Me.cmdAdj.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdAdj.ForeColor = System.Drawing.Color.Black
        Me.cmdAdj.Location = New System.Drawing.Point(226, 33)
        Me.cmdAdj.Name = "cmdAdj"
        Me.cmdAdj.Size = New System.Drawing.Size(44, 19)
        Me.cmdAdj.TabIndex = 0
        Me.cmdAdj.TabStop = False
        Me.cmdAdj.Text = "ADJ"
        Me.ToolTip1.SetToolTip(Me.cmdAdj, "ステップアジャスト機能")
        Me.cmdAdj.UseVisualStyleBackColor = False
        '
        'lblDialStep
        '
        Me.lblDialStep.AutoSize = True
        Me.lblDialStep.BackColor = System.Drawing.Color.Transparent
        Me.lblDialStep.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDialStep.ForeColor = System.Drawing.Color.White
        Me.lblDialStep.Location = New System.Drawing.Point(134, 57)
        Me.lblDialStep.Name = "lblDialStep"
        Me.lblDialStep.Size = New System.Drawing.Size(33, 12)
        Me.lblDialStep.TabIndex = 0
        Me.lblDialStep.Text = "STEP"
        '
        'cmdEnter
        '
        Me.cmdEnter.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdEnter.ForeColor = System.Drawing.Color.Black
        Me.cmdEnter.Location = New System.Drawing.Point(358, 53)
        Me.cmdEnter.Name = "cmdEnter"
        Me.cmdEnter.Size = New System.Drawing.Size(34, 39)
        Me.cmdEnter.TabIndex = 0
        Me.cmdEnter.TabStop = False
        Me.cmdEnter.Text = "↵"
        Me.cmdEnter.UseVisualStyleBackColor = False
        '
        'cmdBs
        '
        Me.cmdBs.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdBs.ForeColor = System.Drawing.Color.Black
        Me.cmdBs.Location = New System.Drawing.Point(358, 33)
        Me.cmdBs.Name = "cmdBs"
        Me.cmdBs.Size = New System.Drawing.Size(34, 20)
        Me.cmdBs.TabIndex = 0
        Me.cmdBs.TabStop = False
        Me.cmdBs.Text = "BS"
        Me.cmdBs.UseVisualStyleBackColor = False
        '
        'cmdC
        '
        Me.cmdC.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdC.ForeColor = System.Drawing.Color.Black
        Me.cmdC.Location = New System.Drawing.Point(358, 13)
        Me.cmdC.Name = "cmdC"
        Me.cmdC.Size = New System.Drawing.Size(34, 20)
        Me.cmdC.TabIndex = 0
        Me.cmdC.TabStop = False
        Me.cmdC.Text = "C"
        Me.cmdC.UseVisualStyleBackColor = False
        '
        'cmdDot
        '
        Me.cmdDot.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdDot.ForeColor = System.Drawing.Color.Black
        Me.cmdDot.Location = New System.Drawing.Point(337, 73)
        Me.cmdDot.Name = "cmdDot"
        Me.cmdDot.Size = New System.Drawing.Size(22, 19)
        Me.cmdDot.TabIndex = 0
        Me.cmdDot.TabStop = False
        Me.cmdDot.Text = "."
        Me.cmdDot.UseVisualStyleBackColor = False
        '
        'cmd0
        '
        Me.cmd0.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmd0.ForeColor = System.Drawing.Color.Black
        Me.cmd0.Location = New System.Drawing.Point(295, 73)
        Me.cmd0.Name = "cmd0"
        Me.cmd0.Size = New System.Drawing.Size(44, 19)
        Me.cmd0.TabIndex = 0
        Me.cmd0.TabStop = False
        Me.cmd0.Text = "0"
        Me.cmd0.UseVisualStyleBackColor = False
        '
        'cmd3
        '
        Me.cmd3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmd3.ForeColor = System.Drawing.Color.Black
        Me.cmd3.Location = New System.Drawing.Point(337, 53)
        Me.cmd3.Name = "cmd3"
        Me.cmd3.Size = New System.Drawing.Size(22, 20)
        Me.cmd3.TabIndex = 0
        Me.cmd3.TabStop = False
        Me.cmd3.Text = "3"
        Me.cmd3.UseVisualStyleBackColor = False
        '
        'cmd2
        '
        Me.cmd2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmd2.ForeColor = System.Drawing.Color.Black
        Me.cmd2.Location = New System.Drawing.Point(316, 53)
        Me.cmd2.Name = "cmd2"
        Me.cmd2.Size = New System.Drawing.Size(22, 20)
        Me.cmd2.TabIndex = 0
        Me.cmd2.TabStop = False
        Me.cmd2.Text = "2"
        Me.cmd2.UseVisualStyleBackColor = False
        '
        'cmd1
        '
        Me.cmd1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmd1.ForeColor = System.Drawing.Color.Black
        Me.cmd1.Location = New System.Drawing.Point(295, 53)
        Me.cmd1.Name = "cmd1"
        Me.cmd1.Size = New System.Drawing.Size(22, 20)
        Me.cmd1.TabIndex = 0
        Me.cmd1.TabStop = False
        Me.cmd1.Text = "1"
        Me.cmd1.UseVisualStyleBackColor = False
        '
        'cmd6
        '
        Me.cmd6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmd6.ForeColor = System.Drawing.Color.Black
        Me.cmd6.Location = New System.Drawing.Point(337, 33)
        Me.cmd6.Name = "cmd6"
        Me.cmd6.Size = New System.Drawing.Size(22, 20)
        Me.cmd6.TabIndex = 0
        Me.cmd6.TabStop = False
        Me.cmd6.Text = "6"
        Me.cmd6.UseVisualStyleBackColor = False
        '
        'cmd5
        '
        Me.cmd5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmd5.ForeColor = System.Drawing.Color.Black
        Me.cmd5.Location = New System.Drawing.Point(316, 33)
        Me.cmd5.Name = "cmd5"
        Me.cmd5.Size = New System.Drawing.Size(22, 20)
        Me.cmd5.TabIndex = 0
        Me.cmd5.TabStop = False
        Me.cmd5.Text = "5"
        Me.cmd5.UseVisualStyleBackColor = False
        '
        'cmd4
        '
        Me.cmd4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmd4.ForeColor = System.Drawing.Color.Black
        Me.cmd4.Location = New System.Drawing.Point(295, 33)
        Me.cmd4.Name = "cmd4"
        Me.cmd4.Size = New System.Drawing.Size(22, 20)
        Me.cmd4.TabIndex = 0
        Me.cmd4.TabStop = False
        Me.cmd4.Text = "4"
        Me.cmd4.UseVisualStyleBackColor = False
        '
        'cmd9
        '
        Me.cmd9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmd9.ForeColor = System.Drawing.Color.Black
        Me.cmd9.Location = New System.Drawing.Point(337, 13)
        Me.cmd9.Name = "cmd9"
        Me.cmd9.Size = New System.Drawing.Size(22, 20)
        Me.cmd9.TabIndex = 0
        Me.cmd9.TabStop = False
        Me.cmd9.Text = "9"
        Me.cmd9.UseVisualStyleBackColor = False
        '
        'cmd8
        '
        Me.cmd8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmd8.ForeColor = System.Drawing.Color.Black
        Me.cmd8.Location = New System.Drawing.Point(316, 13)
        Me.cmd8.Name = "cmd8"
        Me.cmd8.Size = New System.Drawing.Size(22, 20)
        Me.cmd8.TabIndex = 0
        Me.cmd8.TabStop = False
        Me.cmd8.Text = "8"
        Me.cmd8.UseVisualStyleBackColor = False
        '
        'cmd7
        '
        Me.cmd7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmd7.ForeColor = System.Drawing.Color.Black
        Me.cmd7.Location = New System.Drawing.Point(295, 13)
        Me.cmd7.Name = "cmd7"
        Me.cmd7.Size = New System.Drawing.Size(22, 20)
        Me.cmd7.TabIndex = 0
        Me.cmd7.TabStop = False
        Me.cmd7.Text = "7"
        Me.cmd7.UseVisualStyleBackColor = False
        '
        'cmdAdd
        '
        Me.cmdAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdAdd.ForeColor = System.Drawing.Color.Black
        Me.cmdAdd.Location = New System.Drawing.Point(72, 69)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(40, 23)
        Me.cmdAdd.TabIndex = 0
        Me.cmdAdd.TabStop = False
        Me.cmdAdd.Text = "ADD"
        Me.ToolTip1.SetToolTip(Me.cmdAdd, "現在のﾃﾞｰﾀを保存実行")
        Me.cmdAdd.UseVisualStyleBackColor = False
        '
        'cmbWriteBank
        '
        Me.cmbWriteBank.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmbWriteBank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWriteBank.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbWriteBank.ForeColor = System.Drawing.Color.Black
        Me.cmbWriteBank.FormattingEnabled = True
        Me.cmbWriteBank.Items.AddRange(New Object() {"BANK-A", "BANK-B", "BANK-C", "BANK-D", "BANK-E", "BANK-F", "BANK-G", "BANK-H", "BANK-I", "BANK-J", "BANK-a", "BANK-b", "BANK-c", "BANK-d", "BANK-e", "BANK-f", "BANK-g", "BANK-h", "BANK-i", "BANK-j"})
        Me.cmbWriteBank.Location = New System.Drawing.Point(7, 70)
        Me.cmbWriteBank.Name = "cmbWriteBank"
        Me.cmbWriteBank.Size = New System.Drawing.Size(64, 21)
        Me.cmbWriteBank.TabIndex = 0
        Me.cmbWriteBank.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmbWriteBank, "保存先のBANK指定")
        '
        'lblMemoryWrite
        '
        Me.lblMemoryWrite.AutoSize = True
        Me.lblMemoryWrite.BackColor = System.Drawing.Color.Transparent
        Me.lblMemoryWrite.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMemoryWrite.ForeColor = System.Drawing.Color.White
        Me.lblMemoryWrite.Location = New System.Drawing.Point(14, 57)
        Me.lblMemoryWrite.Name = "lblMemoryWrite"
        Me.lblMemoryWrite.Size = New System.Drawing.Size(91, 12)
        Me.lblMemoryWrite.TabIndex = 0
        Me.lblMemoryWrite.Text = "MEMORY WRITE"
        '
        'cmdAtt
        '
        Me.cmdAtt.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdAtt.ForeColor = System.Drawing.Color.Black
        Me.cmdAtt.Location = New System.Drawing.Point(226, 13)
        Me.cmdAtt.Name = "cmdAtt"
        Me.cmdAtt.Size = New System.Drawing.Size(44, 19)
        Me.cmdAtt.TabIndex = 0
        Me.cmdAtt.TabStop = False
        Me.cmdAtt.Text = "ATT"
        Me.ToolTip1.SetToolTip(Me.cmdAtt, "アッテネータ機能")
        Me.cmdAtt.UseVisualStyleBackColor = False
        '
        'cmdCw
        '
        Me.cmdCw.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdCw.ForeColor = System.Drawing.Color.Black
        Me.cmdCw.Location = New System.Drawing.Point(50, 33)
        Me.cmdCw.Name = "cmdCw"
        Me.cmdCw.Size = New System.Drawing.Size(44, 19)
        Me.cmdCw.TabIndex = 0
        Me.cmdCw.TabStop = False
        Me.cmdCw.Text = "CW"
        Me.ToolTip1.SetToolTip(Me.cmdCw, "MODE")
        Me.cmdCw.UseVisualStyleBackColor = False
        '
        'cmdUsb
        '
        Me.cmdUsb.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdUsb.ForeColor = System.Drawing.Color.Black
        Me.cmdUsb.Location = New System.Drawing.Point(182, 13)
        Me.cmdUsb.Name = "cmdUsb"
        Me.cmdUsb.Size = New System.Drawing.Size(44, 19)
        Me.cmdUsb.TabIndex = 0
        Me.cmdUsb.TabStop = False
        Me.cmdUsb.Text = "USB"
        Me.ToolTip1.SetToolTip(Me.cmdUsb, "MODE")
        Me.cmdUsb.UseVisualStyleBackColor = False
        '
        'cmdLsb
        '
        Me.cmdLsb.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdLsb.ForeColor = System.Drawing.Color.Black
        Me.cmdLsb.Location = New System.Drawing.Point(6, 33)
        Me.cmdLsb.Name = "cmdLsb"
        Me.cmdLsb.Size = New System.Drawing.Size(44, 19)
        Me.cmdLsb.TabIndex = 0
        Me.cmdLsb.TabStop = False
        Me.cmdLsb.Text = "LSB"
        Me.ToolTip1.SetToolTip(Me.cmdLsb, "MODE")
        Me.cmdLsb.UseVisualStyleBackColor = False
        '
        'cmdAm
        '
        Me.cmdAm.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdAm.ForeColor = System.Drawing.Color.Black
        Me.cmdAm.Location = New System.Drawing.Point(138, 13)
        Me.cmdAm.Name = "cmdAm"
        Me.cmdAm.Size = New System.Drawing.Size(44, 19)
        Me.cmdAm.TabIndex = 0
        Me.cmdAm.TabStop = False
        Me.cmdAm.Text = "AM"
        Me.ToolTip1.SetToolTip(Me.cmdAm, "MODE")
        Me.cmdAm.UseVisualStyleBackColor = False
        '
        'cmdWfm
        '
        Me.cmdWfm.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdWfm.ForeColor = System.Drawing.Color.Black
        Me.cmdWfm.Location = New System.Drawing.Point(50, 13)
        Me.cmdWfm.Name = "cmdWfm"
        Me.cmdWfm.Size = New System.Drawing.Size(44, 19)
        Me.cmdWfm.TabIndex = 0
        Me.cmdWfm.TabStop = False
        Me.cmdWfm.Text = "WFM"
        Me.ToolTip1.SetToolTip(Me.cmdWfm, "MODE")
        Me.cmdWfm.UseVisualStyleBackColor = False
        '
        'cmdNfm
        '
        Me.cmdNfm.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdNfm.ForeColor = System.Drawing.Color.Black
        Me.cmdNfm.Location = New System.Drawing.Point(94, 13)
        Me.cmdNfm.Name = "cmdNfm"
        Me.cmdNfm.Size = New System.Drawing.Size(44, 19)
        Me.cmdNfm.TabIndex = 0
        Me.cmdNfm.TabStop = False
        Me.cmdNfm.Text = "NFM"
        Me.ToolTip1.SetToolTip(Me.cmdNfm, "MODE")
        Me.cmdNfm.UseVisualStyleBackColor = False
        '
        'Memo_GroupBox
        '
        Me.Memo_GroupBox.BackColor = System.Drawing.Color.Transparent
        Me.Memo_GroupBox.Controls.Add(Me.TxtMemo)
        Me.Memo_GroupBox.ForeColor = System.Drawing.Color.White
        Me.Memo_GroupBox.Location = New System.Drawing.Point(603, 336)
        Me.Memo_GroupBox.Name = "Memo_GroupBox"
        Me.Memo_GroupBox.Size = New System.Drawing.Size(399, 88)
        Me.Memo_GroupBox.TabIndex = 0
        Me.Memo_GroupBox.TabStop = False
        Me.Memo_GroupBox.Text = "LOG"
        '
        'txtPrioBank
        '
        Me.txtPrioBank.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtPrioBank.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPrioBank.ForeColor = System.Drawing.Color.Black
        Me.txtPrioBank.Location = New System.Drawing.Point(158, 12)
        Me.txtPrioBank.Name = "txtPrioBank"
        Me.txtPrioBank.ReadOnly = True
        Me.txtPrioBank.Size = New System.Drawing.Size(18, 20)
        Me.txtPrioBank.TabIndex = 0
        Me.txtPrioBank.TabStop = False
        Me.txtPrioBank.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtPrioBank, "バンク")
        '
        'lblPrioInterval
        '
        Me.lblPrioInterval.AutoSize = True
        Me.lblPrioInterval.BackColor = System.Drawing.Color.Transparent
        Me.lblPrioInterval.ForeColor = System.Drawing.Color.White
        Me.lblPrioInterval.Location = New System.Drawing.Point(49, 16)
        Me.lblPrioInterval.Name = "lblPrioInterval"
        Me.lblPrioInterval.Size = New System.Drawing.Size(60, 12)
        Me.lblPrioInterval.TabIndex = 0
        Me.lblPrioInterval.Text = "INTERVAL"
        '
        'Prio_GroupBox
        '
        Me.Prio_GroupBox.BackColor = System.Drawing.Color.Transparent
        Me.Prio_GroupBox.Controls.Add(Me.txtPrioCh)
        Me.Prio_GroupBox.Controls.Add(Me.txtPrioBank)
        Me.Prio_GroupBox.Controls.Add(Me.txtPrioMemoryName)
        Me.Prio_GroupBox.Controls.Add(Me.CmbPrioInterval)
        Me.Prio_GroupBox.Controls.Add(Me.lblPrioInterval)
        Me.Prio_GroupBox.Controls.Add(Me.cmdPrioSet)
        Me.Prio_GroupBox.ForeColor = System.Drawing.Color.White
        Me.Prio_GroupBox.Location = New System.Drawing.Point(603, 260)
        Me.Prio_GroupBox.Name = "Prio_GroupBox"
        Me.Prio_GroupBox.Size = New System.Drawing.Size(399, 38)
        Me.Prio_GroupBox.TabIndex = 0
        Me.Prio_GroupBox.TabStop = False
        Me.Prio_GroupBox.Text = "PRIO"
        '
        'txtPrioCh
        '
        Me.txtPrioCh.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtPrioCh.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPrioCh.ForeColor = System.Drawing.Color.Black
        Me.txtPrioCh.Location = New System.Drawing.Point(179, 12)
        Me.txtPrioCh.Name = "txtPrioCh"
        Me.txtPrioCh.ReadOnly = True
        Me.txtPrioCh.Size = New System.Drawing.Size(20, 20)
        Me.txtPrioCh.TabIndex = 0
        Me.txtPrioCh.TabStop = False
        Me.txtPrioCh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtPrioCh, "チャンネル")
        '
        'txtPrioMemoryName
        '
        Me.txtPrioMemoryName.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtPrioMemoryName.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPrioMemoryName.ForeColor = System.Drawing.Color.Black
        Me.txtPrioMemoryName.Location = New System.Drawing.Point(202, 12)
        Me.txtPrioMemoryName.Name = "txtPrioMemoryName"
        Me.txtPrioMemoryName.ReadOnly = True
        Me.txtPrioMemoryName.Size = New System.Drawing.Size(190, 19)
        Me.txtPrioMemoryName.TabIndex = 0
        Me.txtPrioMemoryName.TabStop = False
        Me.ToolTip1.SetToolTip(Me.txtPrioMemoryName, "優先設定されているチャンネル")
        '
        'CmbPrioInterval
        '
        Me.CmbPrioInterval.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CmbPrioInterval.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbPrioInterval.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPrioInterval.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbPrioInterval.ForeColor = System.Drawing.Color.Black
        Me.CmbPrioInterval.FormattingEnabled = True
        Me.CmbPrioInterval.Items.AddRange(New Object() {"1s", "2s", "3s", "4s", "5s", "6s", "7s", "8s", "9s", "10s", "11s", "12s", "13s", "14s", "15s", "16s", "17s", "18s", "19s", "20s", "21s", "22s", "23s", "24s", "25s", "26s", "27s", "28s", "29s", "30s"})
        Me.CmbPrioInterval.Location = New System.Drawing.Point(111, 11)
        Me.CmbPrioInterval.Name = "CmbPrioInterval"
        Me.CmbPrioInterval.Size = New System.Drawing.Size(44, 21)
        Me.CmbPrioInterval.TabIndex = 0
        Me.CmbPrioInterval.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CmbPrioInterval, "インターバルタイムの指定")
        '
        'cmdPrioSet
        '
        Me.cmdPrioSet.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdPrioSet.ForeColor = System.Drawing.Color.Black
        Me.cmdPrioSet.Location = New System.Drawing.Point(6, 12)
        Me.cmdPrioSet.Name = "cmdPrioSet"
        Me.cmdPrioSet.Size = New System.Drawing.Size(40, 20)
        Me.cmdPrioSet.TabIndex = 0
        Me.cmdPrioSet.TabStop = False
        Me.cmdPrioSet.Text = "ON"
        Me.ToolTip1.SetToolTip(Me.cmdPrioSet, "優先機能のONーOFF")
        Me.cmdPrioSet.UseVisualStyleBackColor = False
        '
        'PrintPreviewDialogBank
        '
        Me.PrintPreviewDialogBank.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialogBank.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialogBank.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialogBank.Document = Me.PrintDocumentBank
        Me.PrintPreviewDialogBank.Enabled = True
        Me.PrintPreviewDialogBank.Icon = CType(resources.GetObject("PrintPreviewDialogBank.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialogBank.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialogBank.UseAntiAlias = True
        Me.PrintPreviewDialogBank.Visible = False
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.Black
        Me.Panel9.ForeColor = System.Drawing.Color.Black
        Me.Panel9.Location = New System.Drawing.Point(738, 65)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(1, 5)
        Me.Panel9.TabIndex = 0
        '
        'ProgressBar
        '
        Me.ProgressBar.BackColor = System.Drawing.Color.Gold
        Me.ProgressBar.ForeColor = System.Drawing.Color.Red
        Me.ProgressBar.Location = New System.Drawing.Point(18, 74)
        Me.ProgressBar.Maximum = 256
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(961, 10)
        Me.ProgressBar.Step = 1
        Me.ProgressBar.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.ForeColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(18, 108)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(961, 1)
        Me.Panel2.TabIndex = 0
        '
        'PageSetupDialogLog
        '
        Me.PageSetupDialogLog.Document = Me.PrintDocumentLog
        Me.PageSetupDialogLog.EnableMetric = True
        '
        'PrintDocumentLog
        '
        Me.PrintDocumentLog.DocumentName = "ＬＯＧデータ"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.ForeColor = System.Drawing.Color.Black
        Me.Panel1.Location = New System.Drawing.Point(18, 70)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(961, 1)
        Me.Panel1.TabIndex = 0
        '
        'lbl256
        '
        Me.lbl256.AutoSize = True
        Me.lbl256.BackColor = System.Drawing.Color.Transparent
        Me.lbl256.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl256.ForeColor = System.Drawing.Color.Black
        Me.lbl256.Location = New System.Drawing.Point(967, 54)
        Me.lbl256.Name = "lbl256"
        Me.lbl256.Size = New System.Drawing.Size(23, 11)
        Me.lbl256.TabIndex = 0
        Me.lbl256.Text = "256"
        '
        'Panel21
        '
        Me.Panel21.BackColor = System.Drawing.Color.Black
        Me.Panel21.ForeColor = System.Drawing.Color.Black
        Me.Panel21.Location = New System.Drawing.Point(918, 67)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(1, 3)
        Me.Panel21.TabIndex = 0
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.Black
        Me.Panel10.ForeColor = System.Drawing.Color.Black
        Me.Panel10.Location = New System.Drawing.Point(858, 65)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(1, 5)
        Me.Panel10.TabIndex = 0
        '
        'Panel20
        '
        Me.Panel20.BackColor = System.Drawing.Color.Black
        Me.Panel20.ForeColor = System.Drawing.Color.Black
        Me.Panel20.Location = New System.Drawing.Point(798, 67)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(1, 3)
        Me.Panel20.TabIndex = 0
        '
        'lbl224
        '
        Me.lbl224.AutoSize = True
        Me.lbl224.BackColor = System.Drawing.Color.Transparent
        Me.lbl224.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl224.ForeColor = System.Drawing.Color.Black
        Me.lbl224.Location = New System.Drawing.Point(847, 54)
        Me.lbl224.Name = "lbl224"
        Me.lbl224.Size = New System.Drawing.Size(23, 11)
        Me.lbl224.TabIndex = 0
        Me.lbl224.Text = "224"
        '
        'lbl192
        '
        Me.lbl192.AutoSize = True
        Me.lbl192.BackColor = System.Drawing.Color.Transparent
        Me.lbl192.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl192.ForeColor = System.Drawing.Color.Black
        Me.lbl192.Location = New System.Drawing.Point(728, 54)
        Me.lbl192.Name = "lbl192"
        Me.lbl192.Size = New System.Drawing.Size(23, 11)
        Me.lbl192.TabIndex = 0
        Me.lbl192.Text = "192"
        '
        'lbl160
        '
        Me.lbl160.AutoSize = True
        Me.lbl160.BackColor = System.Drawing.Color.Transparent
        Me.lbl160.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl160.ForeColor = System.Drawing.Color.Black
        Me.lbl160.Location = New System.Drawing.Point(608, 54)
        Me.lbl160.Name = "lbl160"
        Me.lbl160.Size = New System.Drawing.Size(23, 11)
        Me.lbl160.TabIndex = 0
        Me.lbl160.Text = "160"
        '
        'lbl128
        '
        Me.lbl128.AutoSize = True
        Me.lbl128.BackColor = System.Drawing.Color.Transparent
        Me.lbl128.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl128.ForeColor = System.Drawing.Color.Black
        Me.lbl128.Location = New System.Drawing.Point(491, 54)
        Me.lbl128.Name = "lbl128"
        Me.lbl128.Size = New System.Drawing.Size(23, 11)
        Me.lbl128.TabIndex = 0
        Me.lbl128.Text = "128"
        '
        'lbl96
        '
        Me.lbl96.AutoSize = True
        Me.lbl96.BackColor = System.Drawing.Color.Transparent
        Me.lbl96.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl96.ForeColor = System.Drawing.Color.Black
        Me.lbl96.Location = New System.Drawing.Point(371, 54)
        Me.lbl96.Name = "lbl96"
        Me.lbl96.Size = New System.Drawing.Size(17, 11)
        Me.lbl96.TabIndex = 0
        Me.lbl96.Text = "96"
        '
        'lbl64
        '
        Me.lbl64.AutoSize = True
        Me.lbl64.BackColor = System.Drawing.Color.Transparent
        Me.lbl64.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl64.ForeColor = System.Drawing.Color.Black
        Me.lbl64.Location = New System.Drawing.Point(250, 54)
        Me.lbl64.Name = "lbl64"
        Me.lbl64.Size = New System.Drawing.Size(17, 11)
        Me.lbl64.TabIndex = 0
        Me.lbl64.Text = "64"
        '
        'lbl0
        '
        Me.lbl0.AutoSize = True
        Me.lbl0.BackColor = System.Drawing.Color.Transparent
        Me.lbl0.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl0.ForeColor = System.Drawing.Color.Black
        Me.lbl0.Location = New System.Drawing.Point(14, 54)
        Me.lbl0.Name = "lbl0"
        Me.lbl0.Size = New System.Drawing.Size(11, 11)
        Me.lbl0.TabIndex = 0
        Me.lbl0.Text = "0"
        '
        'lbl32
        '
        Me.lbl32.AutoSize = True
        Me.lbl32.BackColor = System.Drawing.Color.Transparent
        Me.lbl32.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl32.ForeColor = System.Drawing.Color.Black
        Me.lbl32.Location = New System.Drawing.Point(131, 54)
        Me.lbl32.Name = "lbl32"
        Me.lbl32.Size = New System.Drawing.Size(17, 11)
        Me.lbl32.TabIndex = 0
        Me.lbl32.Text = "32"
        '
        'lblHighFQ
        '
        Me.lblHighFQ.AutoSize = True
        Me.lblHighFQ.BackColor = System.Drawing.Color.Transparent
        Me.lblHighFQ.Font = New System.Drawing.Font("MS UI Gothic", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHighFQ.ForeColor = System.Drawing.Color.Black
        Me.lblHighFQ.Location = New System.Drawing.Point(670, 18)
        Me.lblHighFQ.Name = "lblHighFQ"
        Me.lblHighFQ.Size = New System.Drawing.Size(177, 37)
        Me.lblHighFQ.TabIndex = 0
        Me.lblHighFQ.Text = "137.00000"
        Me.lblHighFQ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel0
        '
        Me.Panel0.BackColor = System.Drawing.Color.Silver
        Me.Panel0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel0.Controls.Add(Me.lblCH)
        Me.Panel0.Controls.Add(Me.lblkHz1)
        Me.Panel0.Controls.Add(Me.lblMHz1)
        Me.Panel0.Controls.Add(Me.Row)
        Me.Panel0.Controls.Add(Me.TEST)
        Me.Panel0.Controls.Add(Me.lblAfc)
        Me.Panel0.Controls.Add(Me.lblShift)
        Me.Panel0.Controls.Add(Me.Panel21)
        Me.Panel0.Controls.Add(Me.Panel10)
        Me.Panel0.Controls.Add(Me.Panel20)
        Me.Panel0.Controls.Add(Me.Panel9)
        Me.Panel0.Controls.Add(Me.Panel19)
        Me.Panel0.Controls.Add(Me.Panel8)
        Me.Panel0.Controls.Add(Me.Panel18)
        Me.Panel0.Controls.Add(Me.Panel7)
        Me.Panel0.Controls.Add(Me.Panel17)
        Me.Panel0.Controls.Add(Me.Panel6)
        Me.Panel0.Controls.Add(Me.Panel16)
        Me.Panel0.Controls.Add(Me.Panel5)
        Me.Panel0.Controls.Add(Me.Panel15)
        Me.Panel0.Controls.Add(Me.Panel4)
        Me.Panel0.Controls.Add(Me.Panel14)
        Me.Panel0.Controls.Add(Me.Panel3)
        Me.Panel0.Controls.Add(Me.Panel11)
        Me.Panel0.Controls.Add(Me.Panel13)
        Me.Panel0.Controls.Add(Me.Panel12)
        Me.Panel0.Controls.Add(Me.lblScope_E)
        Me.Panel0.Controls.Add(Me.lblScope_M)
        Me.Panel0.Controls.Add(Me.lblScope_F)
        Me.Panel0.Controls.Add(Me.ProgressBar)
        Me.Panel0.Controls.Add(Me.Panel2)
        Me.Panel0.Controls.Add(Me.Panel1)
        Me.Panel0.Controls.Add(Me.lbl256)
        Me.Panel0.Controls.Add(Me.lbl224)
        Me.Panel0.Controls.Add(Me.lbl192)
        Me.Panel0.Controls.Add(Me.lbl160)
        Me.Panel0.Controls.Add(Me.lbl128)
        Me.Panel0.Controls.Add(Me.lbl96)
        Me.Panel0.Controls.Add(Me.lbl64)
        Me.Panel0.Controls.Add(Me.lbl32)
        Me.Panel0.Controls.Add(Me.lbl0)
        Me.Panel0.Controls.Add(Me.lblMHz3)
        Me.Panel0.Controls.Add(Me.lblAtt)
        Me.Panel0.Controls.Add(Me.lblMode)
        Me.Panel0.Controls.Add(Me.lblNow)
        Me.Panel0.Controls.Add(Me.lblPrioNo)
        Me.Panel0.Controls.Add(Me.lblNl)
        Me.Panel0.Controls.Add(Me.lblFunction)
        Me.Panel0.Controls.Add(Me.lblSql)
        Me.Panel0.Controls.Add(Me.lblAdj)
        Me.Panel0.Controls.Add(Me.lblPrio)
        Me.Panel0.Controls.Add(Me.lblHighFQ)
        Me.Panel0.Controls.Add(Me.lblyajirusi)
        Me.Panel0.Controls.Add(Me.lblMHz2)
        Me.Panel0.Controls.Add(Me.lblFrequency)
        Me.Panel0.Controls.Add(Me.lblStep)
        Me.Panel0.Controls.Add(Me.lblMemoryNo)
        Me.Panel0.Controls.Add(Me.lblMemoryName)
        Me.Panel0.Controls.Add(Me.lblLowFQ)
        Me.Panel0.Controls.Add(Me.lblMemoryTitle)
        Me.Panel0.Controls.Add(Me.lblBankNo)
        Me.Panel0.Controls.Add(Me.lblBandNo)
        Me.Panel0.Controls.Add(Me.lblBankTitle)
        Me.Panel0.Controls.Add(Me.lblBandTitle)
        Me.Panel0.Location = New System.Drawing.Point(3, 25)
        Me.Panel0.Name = "Panel0"
        Me.Panel0.Size = New System.Drawing.Size(1000, 130)
        Me.Panel0.TabIndex = 0
        '
        'lblCH
        '
        Me.lblCH.AutoSize = True
        Me.lblCH.BackColor = System.Drawing.Color.Transparent
        Me.lblCH.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCH.ForeColor = System.Drawing.Color.Black
        Me.lblCH.Location = New System.Drawing.Point(394, 38)
        Me.lblCH.Name = "lblCH"
        Me.lblCH.Size = New System.Drawing.Size(24, 13)
        Me.lblCH.TabIndex = 0
        Me.lblCH.Text = "CH"
        Me.lblCH.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblkHz1
        '
        Me.lblkHz1.AutoSize = True
        Me.lblkHz1.BackColor = System.Drawing.Color.Transparent
        Me.lblkHz1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblkHz1.ForeColor = System.Drawing.Color.Black
        Me.lblkHz1.Location = New System.Drawing.Point(298, 38)
        Me.lblkHz1.Name = "lblkHz1"
        Me.lblkHz1.Size = New System.Drawing.Size(27, 13)
        Me.lblkHz1.TabIndex = 0
        Me.lblkHz1.Text = "kHz"
        Me.lblkHz1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMHz1
        '
        Me.lblMHz1.AutoSize = True
        Me.lblMHz1.BackColor = System.Drawing.Color.Transparent
        Me.lblMHz1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMHz1.ForeColor = System.Drawing.Color.Black
        Me.lblMHz1.Location = New System.Drawing.Point(196, 38)
        Me.lblMHz1.Name = "lblMHz1"
        Me.lblMHz1.Size = New System.Drawing.Size(31, 13)
        Me.lblMHz1.TabIndex = 0
        Me.lblMHz1.Text = "MHz"
        Me.lblMHz1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Row
        '
        Me.Row.AutoSize = True
        Me.Row.BackColor = System.Drawing.Color.Transparent
        Me.Row.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Row.ForeColor = System.Drawing.Color.Black
        Me.Row.Location = New System.Drawing.Point(740, 4)
        Me.Row.Name = "Row"
        Me.Row.Size = New System.Drawing.Size(30, 13)
        Me.Row.TabIndex = 1
        Me.Row.Text = "Row"
        Me.Row.Visible = False
        '
        'TEST
        '
        Me.TEST.AutoSize = True
        Me.TEST.BackColor = System.Drawing.Color.Transparent
        Me.TEST.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TEST.ForeColor = System.Drawing.Color.Black
        Me.TEST.Location = New System.Drawing.Point(640, 4)
        Me.TEST.Name = "TEST"
        Me.TEST.Size = New System.Drawing.Size(38, 13)
        Me.TEST.TabIndex = 0
        Me.TEST.Text = "TEST"
        Me.TEST.Visible = False
        '
        'lblAfc
        '
        Me.lblAfc.AutoSize = True
        Me.lblAfc.BackColor = System.Drawing.Color.Transparent
        Me.lblAfc.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAfc.ForeColor = System.Drawing.Color.Black
        Me.lblAfc.Location = New System.Drawing.Point(233, 5)
        Me.lblAfc.Name = "lblAfc"
        Me.lblAfc.Size = New System.Drawing.Size(31, 13)
        Me.lblAfc.TabIndex = 0
        Me.lblAfc.Text = "AFC"
        '
        'lblShift
        '
        Me.lblShift.AutoSize = True
        Me.lblShift.BackColor = System.Drawing.Color.Transparent
        Me.lblShift.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShift.ForeColor = System.Drawing.Color.Black
        Me.lblShift.Location = New System.Drawing.Point(164, 5)
        Me.lblShift.Name = "lblShift"
        Me.lblShift.Size = New System.Drawing.Size(41, 13)
        Me.lblShift.TabIndex = 0
        Me.lblShift.Text = "SHIFT"
        '
        'Panel19
        '
        Me.Panel19.BackColor = System.Drawing.Color.Black
        Me.Panel19.ForeColor = System.Drawing.Color.Black
        Me.Panel19.Location = New System.Drawing.Point(678, 67)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(1, 3)
        Me.Panel19.TabIndex = 0
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.Black
        Me.Panel8.ForeColor = System.Drawing.Color.Black
        Me.Panel8.Location = New System.Drawing.Point(618, 65)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(1, 5)
        Me.Panel8.TabIndex = 0
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.Black
        Me.Panel18.ForeColor = System.Drawing.Color.Black
        Me.Panel18.Location = New System.Drawing.Point(558, 67)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(1, 3)
        Me.Panel18.TabIndex = 0
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Black
        Me.Panel7.ForeColor = System.Drawing.Color.Black
        Me.Panel7.Location = New System.Drawing.Point(498, 65)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1, 5)
        Me.Panel7.TabIndex = 0
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.Black
        Me.Panel17.ForeColor = System.Drawing.Color.Black
        Me.Panel17.Location = New System.Drawing.Point(438, 67)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(1, 3)
        Me.Panel17.TabIndex = 0
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Black
        Me.Panel6.ForeColor = System.Drawing.Color.Black
        Me.Panel6.Location = New System.Drawing.Point(378, 65)
        Me.Panel6.Name = "Panel6"
    End Sub
End Class
