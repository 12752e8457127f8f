Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeChannelGroupsAndGrid()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.gbOnCh8.Controls.Add(Me.rbCHON8)
        Me.hpMain.SetHelpKeyword(Me.gbOnCh8, "Channel Settings")
        Me.gbOnCh8.Location = New System.Drawing.Point(9, 132)
        Me.gbOnCh8.Name = "gbOnCh8"
        Me.hpMain.SetShowHelp(Me.gbOnCh8, True)
        Me.gbOnCh8.Size = New System.Drawing.Size(62, 57)
        Me.gbOnCh8.TabIndex = 20
        Me.gbOnCh8.TabStop = False
        Me.gbOnCh8.Text = "Channel"
        '
        'rbCHOFF8
        '
        Me.rbCHOFF8.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbCHOFF8, "Kanaleinstellungen")
        Me.rbCHOFF8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbCHOFF8.Location = New System.Drawing.Point(6, 36)
        Me.rbCHOFF8.Name = "rbCHOFF8"
        Me.hpMain.SetShowHelp(Me.rbCHOFF8, True)
        Me.rbCHOFF8.Size = New System.Drawing.Size(45, 17)
        Me.rbCHOFF8.TabIndex = 1
        Me.rbCHOFF8.TabStop = True
        Me.rbCHOFF8.Text = "OFF"
        Me.rbCHOFF8.UseVisualStyleBackColor = True
        '
        'rbCHON8
        '
        Me.rbCHON8.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbCHON8, "Kanaleinstellungen")
        Me.rbCHON8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbCHON8.Location = New System.Drawing.Point(6, 19)
        Me.rbCHON8.Name = "rbCHON8"
        Me.hpMain.SetShowHelp(Me.rbCHON8, True)
        Me.rbCHON8.Size = New System.Drawing.Size(41, 17)
        Me.rbCHON8.TabIndex = 0
        Me.rbCHON8.TabStop = True
        Me.rbCHON8.Text = "ON"
        Me.rbCHON8.UseVisualStyleBackColor = True
        '
        'rbAlarmOffCh8
        '
        Me.rbAlarmOffCh8.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbAlarmOffCh8, "Channel Settings")
        Me.rbAlarmOffCh8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbAlarmOffCh8.Location = New System.Drawing.Point(93, 190)
        Me.rbAlarmOffCh8.Name = "rbAlarmOffCh8"
        Me.hpMain.SetShowHelp(Me.rbAlarmOffCh8, True)
        Me.rbAlarmOffCh8.Size = New System.Drawing.Size(45, 17)
        Me.rbAlarmOffCh8.TabIndex = 1
        Me.rbAlarmOffCh8.TabStop = True
        Me.rbAlarmOffCh8.Text = "OFF"
        Me.rbAlarmOffCh8.UseVisualStyleBackColor = True
        '
        'rbAlarmOnCh8
        '
        Me.rbAlarmOnCh8.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbAlarmOnCh8, "Channel Settings")
        Me.rbAlarmOnCh8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbAlarmOnCh8.Location = New System.Drawing.Point(47, 190)
        Me.rbAlarmOnCh8.Name = "rbAlarmOnCh8"
        Me.hpMain.SetShowHelp(Me.rbAlarmOnCh8, True)
        Me.rbAlarmOnCh8.Size = New System.Drawing.Size(41, 17)
        Me.rbAlarmOnCh8.TabIndex = 0
        Me.rbAlarmOnCh8.TabStop = True
        Me.rbAlarmOnCh8.Text = "ON"
        Me.rbAlarmOnCh8.UseVisualStyleBackColor = True
        '
        'lblGainCh8
        '
        Me.lblGainCh8.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblGainCh8, "Channel Settings")
        Me.lblGainCh8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblGainCh8.Location = New System.Drawing.Point(8, 58)
        Me.lblGainCh8.Name = "lblGainCh8"
        Me.hpMain.SetShowHelp(Me.lblGainCh8, True)
        Me.lblGainCh8.Size = New System.Drawing.Size(32, 13)
        Me.lblGainCh8.TabIndex = 12
        Me.lblGainCh8.Text = "Gain:"
        Me.lblGainCh8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbGainCh8
        '
        Me.cbGainCh8.FormattingEnabled = True
        Me.hpMain.SetHelpKeyword(Me.cbGainCh8, "Channel Settings")
        Me.cbGainCh8.Items.AddRange(New Object() {"0 dB", "20 dB", "40 dB", "60 dB"})
        Me.cbGainCh8.Location = New System.Drawing.Point(41, 55)
        Me.cbGainCh8.Name = "cbGainCh8"
        Me.hpMain.SetShowHelp(Me.cbGainCh8, True)
        Me.cbGainCh8.Size = New System.Drawing.Size(54, 21)
        Me.cbGainCh8.TabIndex = 11
        '
        'lblSUCh8
        '
        Me.lblSUCh8.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblSUCh8, "Channel Settings")
        Me.lblSUCh8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSUCh8.Location = New System.Drawing.Point(110, 103)
        Me.lblSUCh8.Name = "lblSUCh8"
        Me.hpMain.SetShowHelp(Me.lblSUCh8, True)
        Me.lblSUCh8.Size = New System.Drawing.Size(28, 26)
        Me.lblSUCh8.TabIndex = 10
        Me.lblSUCh8.Text = "mV" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "m/s²"
        Me.lblSUCh8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSenCH8
        '
        Me.txtSenCH8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.hpMain.SetHelpKeyword(Me.txtSenCH8, "Channel Settings")
        Me.txtSenCH8.Location = New System.Drawing.Point(65, 106)
        Me.txtSenCH8.MaxLength = 6
        Me.txtSenCH8.Name = "txtSenCH8"
        Me.txtSenCH8.ReadOnly = True
        Me.hpMain.SetShowHelp(Me.txtSenCH8, True)
        Me.txtSenCH8.Size = New System.Drawing.Size(42, 20)
        Me.txtSenCH8.TabIndex = 9
        Me.txtSenCH8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSenCh8
        '
        Me.lblSenCh8.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblSenCh8, "Channel Settings")
        Me.lblSenCh8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSenCh8.Location = New System.Drawing.Point(8, 109)
        Me.lblSenCh8.Name = "lblSenCh8"
        Me.hpMain.SetShowHelp(Me.lblSenCh8, True)
        Me.lblSenCh8.Size = New System.Drawing.Size(57, 13)
        Me.lblSenCh8.TabIndex = 4
        Me.lblSenCh8.Text = "Sensitivity:"
        Me.lblSenCh8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbDUCh8
        '
        Me.cbDUCh8.FormattingEnabled = True
        Me.hpMain.SetHelpKeyword(Me.cbDUCh8, "Channel Settings")
        Me.cbDUCh8.Items.AddRange(New Object() {"V", "m/s²", "N", "Pa", "kPa"})
        Me.cbDUCh8.Location = New System.Drawing.Point(81, 80)
        Me.cbDUCh8.Name = "cbDUCh8"
        Me.hpMain.SetShowHelp(Me.cbDUCh8, True)
        Me.cbDUCh8.Size = New System.Drawing.Size(56, 21)
        Me.cbDUCh8.TabIndex = 1
        '
        'gbCh5
        '
        Me.gbCh5.Controls.Add(Me.Label5)
        Me.gbCh5.Controls.Add(Me.cbxHPCh5)
        Me.gbCh5.Controls.Add(Me.sbCh5)
        Me.gbCh5.Controls.Add(Me.txtFilterCh5)
        Me.gbCh5.Controls.Add(Me.txtVCh5)
        Me.gbCh5.Controls.Add(Me.lblDUCh5)
        Me.gbCh5.Controls.Add(Me.lblAlarmCh5)
        Me.gbCh5.Controls.Add(Me.lblTHCh5)
        Me.gbCh5.Controls.Add(Me.gbIEPECh5)
        Me.gbCh5.Controls.Add(Me.txtTHCh5)
        Me.gbCh5.Controls.Add(Me.gbOnCh5)
        Me.gbCh5.Controls.Add(Me.rbAlarmOffCh5)
        Me.gbCh5.Controls.Add(Me.rbAlarmOnCh5)
        Me.gbCh5.Controls.Add(Me.lblGainCh5)
        Me.gbCh5.Controls.Add(Me.cbGainCh5)
        Me.gbCh5.Controls.Add(Me.lblSUCh5)
        Me.gbCh5.Controls.Add(Me.txtSenCH5)
        Me.gbCh5.Controls.Add(Me.lblSenCh5)
        Me.gbCh5.Controls.Add(Me.cbDUCh5)
        Me.gbCh5.Enabled = False
        Me.hpMain.SetHelpKeyword(Me.gbCh5, "Channel Settings")
        Me.gbCh5.Location = New System.Drawing.Point(6, 249)
        Me.gbCh5.Name = "gbCh5"
        Me.hpMain.SetShowHelp(Me.gbCh5, True)
        Me.gbCh5.Size = New System.Drawing.Size(146, 237)
        Me.gbCh5.TabIndex = 4
        Me.gbCh5.TabStop = False
        Me.gbCh5.Text = "Channel 5"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(97, 58)
        Me.Label5.Name = "Label5"
        Me.hpMain.SetShowHelp(Me.Label5, True)
        Me.Label5.Size = New System.Drawing.Size(25, 13)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "HP:"
        '
        'cbxHPCh5
        '
        Me.cbxHPCh5.AutoSize = True
        Me.cbxHPCh5.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbxHPCh5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cbxHPCh5.Location = New System.Drawing.Point(124, 58)
        Me.cbxHPCh5.Name = "cbxHPCh5"
        Me.hpMain.SetShowHelp(Me.cbxHPCh5, True)
        Me.cbxHPCh5.Size = New System.Drawing.Size(15, 14)
        Me.cbxHPCh5.TabIndex = 27
        Me.cbxHPCh5.UseVisualStyleBackColor = True
        '
        'sbCh5
        '
        Me.sbCh5.BackgroundImage = CType(resources.GetObject("sbCh5.BackgroundImage"), System.Drawing.Image)
        Me.sbCh5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.hpMain.SetHelpKeyword(Me.sbCh5, "Channel Settings")
        Me.sbCh5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.sbCh5.Location = New System.Drawing.Point(8, 48)
        Me.sbCh5.Momentanwert = 0
        Me.sbCh5.Name = "sbCh5"
        Me.hpMain.SetShowHelp(Me.sbCh5, True)
        Me.sbCh5.Size = New System.Drawing.Size(130, 4)
        Me.sbCh5.TabIndex = 26
        Me.sbCh5.TabStop = False
        '
        'txtFilterCh5
        '
        Me.txtFilterCh5.BackColor = System.Drawing.SystemColors.Window
        Me.txtFilterCh5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFilterCh5.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.hpMain.SetHelpKeyword(Me.txtFilterCh5, "Channel Settings")
        Me.txtFilterCh5.Location = New System.Drawing.Point(8, 17)
        Me.txtFilterCh5.Name = "txtFilterCh5"
        Me.hpMain.SetShowHelp(Me.txtFilterCh5, True)
        Me.txtFilterCh5.Size = New System.Drawing.Size(130, 13)
        Me.txtFilterCh5.TabIndex = 25
        Me.txtFilterCh5.Text = "undefined - undefined"
        Me.txtFilterCh5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtVCh5
        '
        Me.txtVCh5.BackColor = System.Drawing.SystemColors.Window
        Me.txtVCh5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtVCh5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtVCh5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.txtVCh5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.hpMain.SetHelpKeyword(Me.txtVCh5, "Channel Settings")
        Me.txtVCh5.Location = New System.Drawing.Point(8, 32)
        Me.txtVCh5.Name = "txtVCh5"
        Me.hpMain.SetShowHelp(Me.txtVCh5, True)
        Me.txtVCh5.Size = New System.Drawing.Size(130, 15)
        Me.txtVCh5.TabIndex = 24
        Me.txtVCh5.Text = "-"
        Me.txtVCh5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDUCh5
        '
        Me.lblDUCh5.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblDUCh5, "Channel Settings")
        Me.lblDUCh5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDUCh5.Location = New System.Drawing.Point(8, 83)
        Me.lblDUCh5.Name = "lblDUCh5"
        Me.hpMain.SetShowHelp(Me.lblDUCh5, True)
        Me.lblDUCh5.Size = New System.Drawing.Size(66, 13)
        Me.lblDUCh5.TabIndex = 23
        Me.lblDUCh5.Text = "Display Unit:"
        Me.lblDUCh5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAlarmCh5
        '
        Me.lblAlarmCh5.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblAlarmCh5, "Channel Settings")
        Me.lblAlarmCh5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAlarmCh5.Location = New System.Drawing.Point(8, 192)
        Me.lblAlarmCh5.Name = "lblAlarmCh5"
        Me.hpMain.SetShowHelp(Me.lblAlarmCh5, True)
        Me.lblAlarmCh5.Size = New System.Drawing.Size(36, 13)
        Me.lblAlarmCh5.TabIndex = 22
        Me.lblAlarmCh5.Text = "Alarm:"
        Me.lblAlarmCh5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTHCh5
        '
        Me.lblTHCh5.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblTHCh5, "Channel Settings")
        Me.lblTHCh5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTHCh5.Location = New System.Drawing.Point(5, 206)
        Me.lblTHCh5.Name = "lblTHCh5"
        Me.hpMain.SetShowHelp(Me.lblTHCh5, True)
        Me.lblTHCh5.Size = New System.Drawing.Size(57, 13)
        Me.lblTHCh5.TabIndex = 3
        Me.lblTHCh5.Text = "Threshold:"
        Me.lblTHCh5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbIEPECh5
        '
        Me.gbIEPECh5.Controls.Add(Me.rbIEPEOFF5)
        Me.gbIEPECh5.Controls.Add(Me.rbIEPEON5)
        Me.hpMain.SetHelpKeyword(Me.gbIEPECh5, "Channel Settings")
        Me.gbIEPECh5.Location = New System.Drawing.Point(77, 132)
        Me.gbIEPECh5.Name = "gbIEPECh5"
        Me.hpMain.SetShowHelp(Me.gbIEPECh5, True)
        Me.gbIEPECh5.Size = New System.Drawing.Size(62, 57)
        Me.gbIEPECh5.TabIndex = 21
        Me.gbIEPECh5.TabStop = False
        Me.gbIEPECh5.Text = "IEPE"
        '
        'rbIEPEOFF5
        '
        Me.rbIEPEOFF5.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbIEPEOFF5, "Kanaleinstellungen")
        Me.rbIEPEOFF5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbIEPEOFF5.Location = New System.Drawing.Point(6, 36)
        Me.rbIEPEOFF5.Name = "rbIEPEOFF5"
        Me.hpMain.SetShowHelp(Me.rbIEPEOFF5, True)
        Me.rbIEPEOFF5.Size = New System.Drawing.Size(45, 17)
        Me.rbIEPEOFF5.TabIndex = 1
        Me.rbIEPEOFF5.TabStop = True
        Me.rbIEPEOFF5.Text = "OFF"
        Me.rbIEPEOFF5.UseVisualStyleBackColor = True
        '
        'rbIEPEON5
        '
        Me.rbIEPEON5.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbIEPEON5, "Kanaleinstellungen")
        Me.rbIEPEON5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbIEPEON5.Location = New System.Drawing.Point(6, 19)
        Me.rbIEPEON5.Name = "rbIEPEON5"
        Me.hpMain.SetShowHelp(Me.rbIEPEON5, True)
        Me.rbIEPEON5.Size = New System.Drawing.Size(41, 17)
        Me.rbIEPEON5.TabIndex = 0
        Me.rbIEPEON5.TabStop = True
        Me.rbIEPEON5.Text = "ON"
        Me.rbIEPEON5.UseVisualStyleBackColor = True
        '
        'txtTHCh5
        '
        Me.txtTHCh5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.hpMain.SetHelpKeyword(Me.txtTHCh5, "Channel Settings")
        Me.txtTHCh5.Location = New System.Drawing.Point(66, 209)
        Me.txtTHCh5.MaxLength = 5
        Me.txtTHCh5.Name = "txtTHCh5"
        Me.txtTHCh5.ReadOnly = True
        Me.hpMain.SetShowHelp(Me.txtTHCh5, True)
        Me.txtTHCh5.Size = New System.Drawing.Size(41, 20)
        Me.txtTHCh5.TabIndex = 2
        Me.txtTHCh5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'gbOnCh5
        '
        Me.gbOnCh5.Controls.Add(Me.rbCHOFF5)
        Me.gbOnCh5.Controls.Add(Me.rbCHON5)
        Me.hpMain.SetHelpKeyword(Me.gbOnCh5, "Channel Settings")
        Me.gbOnCh5.Location = New System.Drawing.Point(9, 132)
        Me.gbOnCh5.Name = "gbOnCh5"
        Me.hpMain.SetShowHelp(Me.gbOnCh5, True)
        Me.gbOnCh5.Size = New System.Drawing.Size(62, 57)
        Me.gbOnCh5.TabIndex = 20
        Me.gbOnCh5.TabStop = False
        Me.gbOnCh5.Text = "Channel"
        '
        'rbCHOFF5
        '
        Me.rbCHOFF5.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbCHOFF5, "Kanaleinstellungen")
        Me.rbCHOFF5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbCHOFF5.Location = New System.Drawing.Point(6, 36)
        Me.rbCHOFF5.Name = "rbCHOFF5"
        Me.hpMain.SetShowHelp(Me.rbCHOFF5, True)
        Me.rbCHOFF5.Size = New System.Drawing.Size(45, 17)
        Me.rbCHOFF5.TabIndex = 1
        Me.rbCHOFF5.TabStop = True
        Me.rbCHOFF5.Text = "OFF"
        Me.rbCHOFF5.UseVisualStyleBackColor = True
        '
        'rbCHON5
        '
        Me.rbCHON5.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbCHON5, "Kanaleinstellungen")
        Me.rbCHON5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbCHON5.Location = New System.Drawing.Point(6, 19)
        Me.rbCHON5.Name = "rbCHON5"
        Me.hpMain.SetShowHelp(Me.rbCHON5, True)
        Me.rbCHON5.Size = New System.Drawing.Size(41, 17)
        Me.rbCHON5.TabIndex = 0
        Me.rbCHON5.TabStop = True
        Me.rbCHON5.Text = "ON"
        Me.rbCHON5.UseVisualStyleBackColor = True
        '
        'rbAlarmOffCh5
        '
        Me.rbAlarmOffCh5.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbAlarmOffCh5, "Channel Settings")
        Me.rbAlarmOffCh5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbAlarmOffCh5.Location = New System.Drawing.Point(93, 190)
        Me.rbAlarmOffCh5.Name = "rbAlarmOffCh5"
        Me.hpMain.SetShowHelp(Me.rbAlarmOffCh5, True)
        Me.rbAlarmOffCh5.Size = New System.Drawing.Size(45, 17)
        Me.rbAlarmOffCh5.TabIndex = 1
        Me.rbAlarmOffCh5.TabStop = True
        Me.rbAlarmOffCh5.Text = "OFF"
        Me.rbAlarmOffCh5.UseVisualStyleBackColor = True
        '
        'rbAlarmOnCh5
        '
        Me.rbAlarmOnCh5.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbAlarmOnCh5, "Channel Settings")
        Me.rbAlarmOnCh5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbAlarmOnCh5.Location = New System.Drawing.Point(47, 190)
        Me.rbAlarmOnCh5.Name = "rbAlarmOnCh5"
        Me.hpMain.SetShowHelp(Me.rbAlarmOnCh5, True)
        Me.rbAlarmOnCh5.Size = New System.Drawing.Size(41, 17)
        Me.rbAlarmOnCh5.TabIndex = 0
        Me.rbAlarmOnCh5.TabStop = True
        Me.rbAlarmOnCh5.Text = "ON"
        Me.rbAlarmOnCh5.UseVisualStyleBackColor = True
        '
        'lblGainCh5
        '
        Me.lblGainCh5.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblGainCh5, "Channel Settings")
        Me.lblGainCh5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblGainCh5.Location = New System.Drawing.Point(5, 52)
        Me.lblGainCh5.Name = "lblGainCh5"
        Me.hpMain.SetShowHelp(Me.lblGainCh5, True)
        Me.lblGainCh5.Size = New System.Drawing.Size(32, 13)
        Me.lblGainCh5.TabIndex = 12
        Me.lblGainCh5.Text = "Gain:"
        Me.lblGainCh5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbGainCh5
        '
        Me.cbGainCh5.FormattingEnabled = True
        Me.hpMain.SetHelpKeyword(Me.cbGainCh5, "Channel Settings")
        Me.cbGainCh5.Items.AddRange(New Object() {"0 dB", "20 dB", "40 dB", "60 dB"})
        Me.cbGainCh5.Location = New System.Drawing.Point(41, 55)
        Me.cbGainCh5.Name = "cbGainCh5"
        Me.hpMain.SetShowHelp(Me.cbGainCh5, True)
        Me.cbGainCh5.Size = New System.Drawing.Size(54, 21)
        Me.cbGainCh5.TabIndex = 11
        '
        'lblSUCh5
        '
        Me.lblSUCh5.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblSUCh5, "Channel Settings")
        Me.lblSUCh5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSUCh5.Location = New System.Drawing.Point(110, 103)
        Me.lblSUCh5.Name = "lblSUCh5"
        Me.hpMain.SetShowHelp(Me.lblSUCh5, True)
        Me.lblSUCh5.Size = New System.Drawing.Size(28, 26)
        Me.lblSUCh5.TabIndex = 10
        Me.lblSUCh5.Text = "mV" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "m/s²"
        Me.lblSUCh5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSenCH5
        '
        Me.txtSenCH5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.hpMain.SetHelpKeyword(Me.txtSenCH5, "Channel Settings")
        Me.txtSenCH5.Location = New System.Drawing.Point(65, 106)
        Me.txtSenCH5.MaxLength = 6
        Me.txtSenCH5.Name = "txtSenCH5"
        Me.txtSenCH5.ReadOnly = True
        Me.hpMain.SetShowHelp(Me.txtSenCH5, True)
        Me.txtSenCH5.Size = New System.Drawing.Size(42, 20)
        Me.txtSenCH5.TabIndex = 9
        Me.txtSenCH5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSenCh5
        '
        Me.lblSenCh5.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblSenCh5, "Channel Settings")
        Me.lblSenCh5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSenCh5.Location = New System.Drawing.Point(8, 109)
        Me.lblSenCh5.Name = "lblSenCh5"
        Me.hpMain.SetShowHelp(Me.lblSenCh5, True)
        Me.lblSenCh5.Size = New System.Drawing.Size(57, 13)
        Me.lblSenCh5.TabIndex = 4
        Me.lblSenCh5.Text = "Sensitivity:"
        Me.lblSenCh5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbDUCh5
        '
        Me.cbDUCh5.FormattingEnabled = True
        Me.hpMain.SetHelpKeyword(Me.cbDUCh5, "Channel Settings")
        Me.cbDUCh5.Items.AddRange(New Object() {"V", "m/s²", "N", "Pa", "kPa"})
        Me.cbDUCh5.Location = New System.Drawing.Point(81, 80)
        Me.cbDUCh5.Name = "cbDUCh5"
        Me.hpMain.SetShowHelp(Me.cbDUCh5, True)
        Me.cbDUCh5.Size = New System.Drawing.Size(56, 21)
        Me.cbDUCh5.TabIndex = 1
        '
        'gbCh4
        '
        Me.gbCh4.Controls.Add(Me.Label4)
        Me.gbCh4.Controls.Add(Me.cbxHPCh4)
        Me.gbCh4.Controls.Add(Me.sbCh4)
        Me.gbCh4.Controls.Add(Me.txtFilterCh4)
        Me.gbCh4.Controls.Add(Me.txtVCh4)
        Me.gbCh4.Controls.Add(Me.lblDUCh4)
        Me.gbCh4.Controls.Add(Me.lblAlarmCh4)
        Me.gbCh4.Controls.Add(Me.lblTHCh4)
        Me.gbCh4.Controls.Add(Me.gbIEPECh4)
        Me.gbCh4.Controls.Add(Me.txtTHCh4)
        Me.gbCh4.Controls.Add(Me.gbOnCh4)
        Me.gbCh4.Controls.Add(Me.rbAlarmOffCh4)
        Me.gbCh4.Controls.Add(Me.rbAlarmOnCh4)
        Me.gbCh4.Controls.Add(Me.lblGainCh4)
        Me.gbCh4.Controls.Add(Me.cbGainCh4)
        Me.gbCh4.Controls.Add(Me.lblSUCh4)
        Me.gbCh4.Controls.Add(Me.txtSenCH4)
        Me.gbCh4.Controls.Add(Me.lblSenCh4)
        Me.gbCh4.Controls.Add(Me.cbDUCh4)
        Me.gbCh4.Enabled = False
        Me.hpMain.SetHelpKeyword(Me.gbCh4, "Channel Settings")
        Me.gbCh4.Location = New System.Drawing.Point(462, 6)
        Me.gbCh4.Name = "gbCh4"
        Me.hpMain.SetShowHelp(Me.gbCh4, True)
        Me.gbCh4.Size = New System.Drawing.Size(146, 237)
        Me.gbCh4.TabIndex = 3
        Me.gbCh4.TabStop = False
        Me.gbCh4.Text = "Channel 4"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(97, 58)
        Me.Label4.Name = "Label4"
        Me.hpMain.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(25, 13)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "HP:"
        '
        'cbxHPCh4
        '
        Me.cbxHPCh4.AutoSize = True
        Me.cbxHPCh4.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbxHPCh4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cbxHPCh4.Location = New System.Drawing.Point(124, 58)
        Me.cbxHPCh4.Name = "cbxHPCh4"
        Me.hpMain.SetShowHelp(Me.cbxHPCh4, True)
        Me.cbxHPCh4.Size = New System.Drawing.Size(15, 14)
        Me.cbxHPCh4.TabIndex = 28
        Me.cbxHPCh4.UseVisualStyleBackColor = True
        '
        'sbCh4
        '
        Me.sbCh4.BackgroundImage = CType(resources.GetObject("sbCh4.BackgroundImage"), System.Drawing.Image)
        Me.sbCh4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.hpMain.SetHelpKeyword(Me.sbCh4, "Channel Settings")
        Me.sbCh4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.sbCh4.Location = New System.Drawing.Point(8, 48)
        Me.sbCh4.Momentanwert = 0
        Me.sbCh4.Name = "sbCh4"
        Me.hpMain.SetShowHelp(Me.sbCh4, True)
        Me.sbCh4.Size = New System.Drawing.Size(130, 4)
        Me.sbCh4.TabIndex = 27
        Me.sbCh4.TabStop = False
        '
        'txtFilterCh4
        '
        Me.txtFilterCh4.BackColor = System.Drawing.SystemColors.Window
        Me.txtFilterCh4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFilterCh4.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.hpMain.SetHelpKeyword(Me.txtFilterCh4, "Channel Settings")
        Me.txtFilterCh4.Location = New System.Drawing.Point(8, 17)
        Me.txtFilterCh4.Name = "txtFilterCh4"
        Me.hpMain.SetShowHelp(Me.txtFilterCh4, True)
        Me.txtFilterCh4.Size = New System.Drawing.Size(130, 13)
        Me.txtFilterCh4.TabIndex = 26
        Me.txtFilterCh4.Text = "undefined - undefined"
        Me.txtFilterCh4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtVCh4
        '
        Me.txtVCh4.BackColor = System.Drawing.SystemColors.Window
        Me.txtVCh4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtVCh4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtVCh4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.txtVCh4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.hpMain.SetHelpKeyword(Me.txtVCh4, "Channel Settings")
        Me.txtVCh4.Location = New System.Drawing.Point(8, 32)
        Me.txtVCh4.Name = "txtVCh4"
        Me.hpMain.SetShowHelp(Me.txtVCh4, True)
        Me.txtVCh4.Size = New System.Drawing.Size(130, 15)
        Me.txtVCh4.TabIndex = 25
        Me.txtVCh4.Text = "-"
        Me.txtVCh4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDUCh4
        '
        Me.lblDUCh4.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblDUCh4, "Channel Settings")
        Me.lblDUCh4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDUCh4.Location = New System.Drawing.Point(8, 83)
        Me.lblDUCh4.Name = "lblDUCh4"
        Me.hpMain.SetShowHelp(Me.lblDUCh4, True)
        Me.lblDUCh4.Size = New System.Drawing.Size(66, 13)
        Me.lblDUCh4.TabIndex = 24
        Me.lblDUCh4.Text = "Display Unit:"
        Me.lblDUCh4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAlarmCh4
        '
        Me.lblAlarmCh4.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblAlarmCh4, "Channel Settings")
        Me.lblAlarmCh4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAlarmCh4.Location = New System.Drawing.Point(8, 192)
        Me.lblAlarmCh4.Name = "lblAlarmCh4"
        Me.hpMain.SetShowHelp(Me.lblAlarmCh4, True)
        Me.lblAlarmCh4.Size = New System.Drawing.Size(36, 13)
        Me.lblAlarmCh4.TabIndex = 22
        Me.lblAlarmCh4.Text = "Alarm:"
        Me.lblAlarmCh4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTHCh4
        '
        Me.lblTHCh4.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblTHCh4, "Channel Settings")
        Me.lblTHCh4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTHCh4.Location = New System.Drawing.Point(8, 212)
        Me.lblTHCh4.Name = "lblTHCh4"
        Me.hpMain.SetShowHelp(Me.lblTHCh4, True)
        Me.lblTHCh4.Size = New System.Drawing.Size(57, 13)
        Me.lblTHCh4.TabIndex = 3
        Me.lblTHCh4.Text = "Threshold:"
        Me.lblTHCh4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbIEPECh4
        '
        Me.gbIEPECh4.Controls.Add(Me.rbIEPEOFF4)
        Me.gbIEPECh4.Controls.Add(Me.rbIEPEON4)
        Me.hpMain.SetHelpKeyword(Me.gbIEPECh4, "Channel Settings")
        Me.gbIEPECh4.Location = New System.Drawing.Point(77, 132)
        Me.gbIEPECh4.Name = "gbIEPECh4"
        Me.hpMain.SetShowHelp(Me.gbIEPECh4, True)
        Me.gbIEPECh4.Size = New System.Drawing.Size(62, 57)
        Me.gbIEPECh4.TabIndex = 21
        Me.gbIEPECh4.TabStop = False
        Me.gbIEPECh4.Text = "IEPE"
        '
        'rbIEPEOFF4
        '
        Me.rbIEPEOFF4.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbIEPEOFF4, "Kanaleinstellungen")
        Me.rbIEPEOFF4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbIEPEOFF4.Location = New System.Drawing.Point(6, 36)
        Me.rbIEPEOFF4.Name = "rbIEPEOFF4"
        Me.hpMain.SetShowHelp(Me.rbIEPEOFF4, True)
        Me.rbIEPEOFF4.Size = New System.Drawing.Size(45, 17)
        Me.rbIEPEOFF4.TabIndex = 1
        Me.rbIEPEOFF4.TabStop = True
        Me.rbIEPEOFF4.Text = "OFF"
        Me.rbIEPEOFF4.UseVisualStyleBackColor = True
        '
        'rbIEPEON4
        '
        Me.rbIEPEON4.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbIEPEON4, "Kanaleinstellungen")
        Me.rbIEPEON4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbIEPEON4.Location = New System.Drawing.Point(6, 19)
        Me.rbIEPEON4.Name = "rbIEPEON4"
        Me.hpMain.SetShowHelp(Me.rbIEPEON4, True)
        Me.rbIEPEON4.Size = New System.Drawing.Size(41, 17)
        Me.rbIEPEON4.TabIndex = 0
        Me.rbIEPEON4.TabStop = True
        Me.rbIEPEON4.Text = "ON"
        Me.rbIEPEON4.UseVisualStyleBackColor = True
        '
        'txtTHCh4
        '
        Me.txtTHCh4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.hpMain.SetHelpKeyword(Me.txtTHCh4, "Channel Settings")
        Me.txtTHCh4.Location = New System.Drawing.Point(66, 209)
        Me.txtTHCh4.MaxLength = 5
        Me.txtTHCh4.Name = "txtTHCh4"
        Me.txtTHCh4.ReadOnly = True
        Me.hpMain.SetShowHelp(Me.txtTHCh4, True)
        Me.txtTHCh4.Size = New System.Drawing.Size(41, 20)
        Me.txtTHCh4.TabIndex = 2
        Me.txtTHCh4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'gbOnCh4
        '
        Me.gbOnCh4.Controls.Add(Me.rbCHOFF4)
        Me.gbOnCh4.Controls.Add(Me.rbCHON4)
        Me.hpMain.SetHelpKeyword(Me.gbOnCh4, "Channel Settings")
        Me.gbOnCh4.Location = New System.Drawing.Point(9, 132)
        Me.gbOnCh4.Name = "gbOnCh4"
        Me.hpMain.SetShowHelp(Me.gbOnCh4, True)
        Me.gbOnCh4.Size = New System.Drawing.Size(62, 57)
        Me.gbOnCh4.TabIndex = 20
        Me.gbOnCh4.TabStop = False
        Me.gbOnCh4.Text = "Channel"
        '
        'rbCHOFF4
        '
        Me.rbCHOFF4.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbCHOFF4, "Kanaleinstellungen")
        Me.rbCHOFF4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbCHOFF4.Location = New System.Drawing.Point(6, 36)
        Me.rbCHOFF4.Name = "rbCHOFF4"
        Me.hpMain.SetShowHelp(Me.rbCHOFF4, True)
        Me.rbCHOFF4.Size = New System.Drawing.Size(45, 17)
        Me.rbCHOFF4.TabIndex = 1
        Me.rbCHOFF4.TabStop = True
        Me.rbCHOFF4.Text = "OFF"
        Me.rbCHOFF4.UseVisualStyleBackColor = True
        '
        'rbCHON4
        '
        Me.rbCHON4.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbCHON4, "Kanaleinstellungen")
        Me.rbCHON4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbCHON4.Location = New System.Drawing.Point(6, 19)
        Me.rbCHON4.Name = "rbCHON4"
        Me.hpMain.SetShowHelp(Me.rbCHON4, True)
        Me.rbCHON4.Size = New System.Drawing.Size(41, 17)
        Me.rbCHON4.TabIndex = 0
        Me.rbCHON4.TabStop = True
        Me.rbCHON4.Text = "ON"
        Me.rbCHON4.UseVisualStyleBackColor = True
        '
        'rbAlarmOffCh4
        '
        Me.rbAlarmOffCh4.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbAlarmOffCh4, "Channel Settings")
        Me.rbAlarmOffCh4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbAlarmOffCh4.Location = New System.Drawing.Point(93, 190)
        Me.rbAlarmOffCh4.Name = "rbAlarmOffCh4"
        Me.hpMain.SetShowHelp(Me.rbAlarmOffCh4, True)
        Me.rbAlarmOffCh4.Size = New System.Drawing.Size(45, 17)
        Me.rbAlarmOffCh4.TabIndex = 1
        Me.rbAlarmOffCh4.TabStop = True
        Me.rbAlarmOffCh4.Text = "OFF"
        Me.rbAlarmOffCh4.UseVisualStyleBackColor = True
        '
        'rbAlarmOnCh4
        '
        Me.rbAlarmOnCh4.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbAlarmOnCh4, "Channel Settings")
        Me.rbAlarmOnCh4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbAlarmOnCh4.Location = New System.Drawing.Point(47, 190)
        Me.rbAlarmOnCh4.Name = "rbAlarmOnCh4"
        Me.hpMain.SetShowHelp(Me.rbAlarmOnCh4, True)
        Me.rbAlarmOnCh4.Size = New System.Drawing.Size(41, 17)
        Me.rbAlarmOnCh4.TabIndex = 0
        Me.rbAlarmOnCh4.TabStop = True
        Me.rbAlarmOnCh4.Text = "ON"
        Me.rbAlarmOnCh4.UseVisualStyleBackColor = True
        '
        'lblGainCh4
        '
        Me.lblGainCh4.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblGainCh4, "Channel Settings")
        Me.lblGainCh4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblGainCh4.Location = New System.Drawing.Point(8, 58)
        Me.lblGainCh4.Name = "lblGainCh4"
        Me.hpMain.SetShowHelp(Me.lblGainCh4, True)
        Me.lblGainCh4.Size = New System.Drawing.Size(32, 13)
        Me.lblGainCh4.TabIndex = 12
        Me.lblGainCh4.Text = "Gain:"
        '
        'cbGainCh4
        '
        Me.cbGainCh4.FormattingEnabled = True
        Me.hpMain.SetHelpKeyword(Me.cbGainCh4, "Channel Settings")
        Me.cbGainCh4.Items.AddRange(New Object() {"0 dB", "20 dB", "40 dB", "60 dB"})
        Me.cbGainCh4.Location = New System.Drawing.Point(41, 55)
        Me.cbGainCh4.Name = "cbGainCh4"
        Me.hpMain.SetShowHelp(Me.cbGainCh4, True)
        Me.cbGainCh4.Size = New System.Drawing.Size(54, 21)
        Me.cbGainCh4.TabIndex = 11
        '
        'lblSUCh4
        '
        Me.lblSUCh4.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblSUCh4, "Channel Settings")
        Me.lblSUCh4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSUCh4.Location = New System.Drawing.Point(110, 103)
        Me.lblSUCh4.Name = "lblSUCh4"
        Me.hpMain.SetShowHelp(Me.lblSUCh4, True)
        Me.lblSUCh4.Size = New System.Drawing.Size(28, 26)
        Me.lblSUCh4.TabIndex = 10
        Me.lblSUCh4.Text = "mV" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "m/s²"
        Me.lblSUCh4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSenCH4
        '
        Me.txtSenCH4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.hpMain.SetHelpKeyword(Me.txtSenCH4, "Channel Settings")
        Me.txtSenCH4.Location = New System.Drawing.Point(65, 106)
        Me.txtSenCH4.MaxLength = 6
        Me.txtSenCH4.Name = "txtSenCH4"
        Me.txtSenCH4.ReadOnly = True
        Me.hpMain.SetShowHelp(Me.txtSenCH4, True)
        Me.txtSenCH4.Size = New System.Drawing.Size(42, 20)
        Me.txtSenCH4.TabIndex = 9
        Me.txtSenCH4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSenCh4
        '
        Me.lblSenCh4.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblSenCh4, "Channel Settings")
        Me.lblSenCh4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSenCh4.Location = New System.Drawing.Point(8, 109)
        Me.lblSenCh4.Name = "lblSenCh4"
        Me.hpMain.SetShowHelp(Me.lblSenCh4, True)
        Me.lblSenCh4.Size = New System.Drawing.Size(57, 13)
        Me.lblSenCh4.TabIndex = 4
        Me.lblSenCh4.Text = "Sensitivity:"
        Me.lblSenCh4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbDUCh4
        '
        Me.cbDUCh4.FormattingEnabled = True
        Me.hpMain.SetHelpKeyword(Me.cbDUCh4, "Channel Settings")
        Me.cbDUCh4.Items.AddRange(New Object() {"V", "m/s²", "N", "Pa", "kPa"})
        Me.cbDUCh4.Location = New System.Drawing.Point(81, 80)
        Me.cbDUCh4.Name = "cbDUCh4"
        Me.hpMain.SetShowHelp(Me.cbDUCh4, True)
        Me.cbDUCh4.Size = New System.Drawing.Size(56, 21)
        Me.cbDUCh4.TabIndex = 1
        '
        'tpChannels
        '
        Me.tpChannels.Controls.Add(Me.dgvChannels)
        Me.tpChannels.Location = New System.Drawing.Point(4, 22)
        Me.tpChannels.Name = "tpChannels"
        Me.hpMain.SetShowHelp(Me.tpChannels, True)
        Me.tpChannels.Size = New System.Drawing.Size(614, 492)
        Me.tpChannels.TabIndex = 2
        Me.tpChannels.Text = "Channels"
        Me.tpChannels.UseVisualStyleBackColor = True
        '
        'dgvChannels
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvChannels.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvChannels.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    End Sub
End Class
