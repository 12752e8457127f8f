Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Microsoft Windows Form-Designer verwendet die folgende Prozedur
    'Kann mit dem Form-Designer modifiziert werden.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeChannelGroups()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.hpMain.SetShowHelp(Me.txtTHCh7, True)
        Me.txtTHCh7.Size = New System.Drawing.Size(41, 20)
        Me.txtTHCh7.TabIndex = 2
        Me.txtTHCh7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.gbOnCh7.Controls.Add(Me.rbCHOFF7)
        Me.gbOnCh7.Controls.Add(Me.rbCHON7)
        Me.hpMain.SetHelpKeyword(Me.gbOnCh7, "Channel Settings")
        Me.gbOnCh7.Location = New System.Drawing.Point(9, 132)
        Me.gbOnCh7.Name = "gbOnCh7"
        Me.hpMain.SetShowHelp(Me.gbOnCh7, True)
        Me.gbOnCh7.Size = New System.Drawing.Size(62, 57)
        Me.gbOnCh7.TabIndex = 20
        Me.gbOnCh7.TabStop = False
        Me.gbOnCh7.Text = "Channel"
        Me.rbCHOFF7.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbCHOFF7, "Kanaleinstellungen")
        Me.rbCHOFF7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbCHOFF7.Location = New System.Drawing.Point(6, 36)
        Me.rbCHOFF7.Name = "rbCHOFF7"
        Me.hpMain.SetShowHelp(Me.rbCHOFF7, True)
        Me.rbCHOFF7.Size = New System.Drawing.Size(45, 17)
        Me.rbCHOFF7.TabIndex = 1
        Me.rbCHOFF7.TabStop = True
        Me.rbCHOFF7.Text = "OFF"
        Me.rbCHOFF7.UseVisualStyleBackColor = True
        Me.rbCHON7.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbCHON7, "Kanaleinstellungen")
        Me.rbCHON7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbCHON7.Location = New System.Drawing.Point(6, 19)
        Me.rbCHON7.Name = "rbCHON7"
        Me.hpMain.SetShowHelp(Me.rbCHON7, True)
        Me.rbCHON7.Size = New System.Drawing.Size(41, 17)
        Me.rbCHON7.TabIndex = 0
        Me.rbCHON7.TabStop = True
        Me.rbCHON7.Text = "ON"
        Me.rbCHON7.UseVisualStyleBackColor = True
        Me.rbAlarmOffCh7.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbAlarmOffCh7, "Channel Settings")
        Me.rbAlarmOffCh7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbAlarmOffCh7.Location = New System.Drawing.Point(93, 190)
        Me.rbAlarmOffCh7.Name = "rbAlarmOffCh7"
        Me.hpMain.SetShowHelp(Me.rbAlarmOffCh7, True)
        Me.rbAlarmOffCh7.Size = New System.Drawing.Size(45, 17)
        Me.rbAlarmOffCh7.TabIndex = 1
        Me.rbAlarmOffCh7.TabStop = True
        Me.rbAlarmOffCh7.Text = "OFF"
        Me.rbAlarmOffCh7.UseVisualStyleBackColor = True
        Me.rbAlarmOnCh7.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbAlarmOnCh7, "Channel Settings")
        Me.rbAlarmOnCh7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbAlarmOnCh7.Location = New System.Drawing.Point(47, 190)
        Me.rbAlarmOnCh7.Name = "rbAlarmOnCh7"
        Me.hpMain.SetShowHelp(Me.rbAlarmOnCh7, True)
        Me.rbAlarmOnCh7.Size = New System.Drawing.Size(41, 17)
        Me.rbAlarmOnCh7.TabIndex = 0
        Me.rbAlarmOnCh7.TabStop = True
        Me.rbAlarmOnCh7.Text = "ON"
        Me.rbAlarmOnCh7.UseVisualStyleBackColor = True
        Me.lblGainCh7.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblGainCh7, "Channel Settings")
        Me.lblGainCh7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblGainCh7.Location = New System.Drawing.Point(8, 58)
        Me.lblGainCh7.Name = "lblGainCh7"
        Me.hpMain.SetShowHelp(Me.lblGainCh7, True)
        Me.lblGainCh7.Size = New System.Drawing.Size(32, 13)
        Me.lblGainCh7.TabIndex = 12
        Me.lblGainCh7.Text = "Gain:"
        Me.lblGainCh7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbGainCh7.FormattingEnabled = True
        Me.hpMain.SetHelpKeyword(Me.cbGainCh7, "Channel Settings")
        Me.cbGainCh7.Items.AddRange(New Object() {"0 dB", "20 dB", "40 dB", "60 dB"})
        Me.cbGainCh7.Location = New System.Drawing.Point(41, 55)
        Me.cbGainCh7.Name = "cbGainCh7"
        Me.hpMain.SetShowHelp(Me.cbGainCh7, True)
        Me.cbGainCh7.Size = New System.Drawing.Size(54, 21)
        Me.cbGainCh7.TabIndex = 11
        Me.lblSUCh7.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblSUCh7, "Channel Settings")
        Me.lblSUCh7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSUCh7.Location = New System.Drawing.Point(110, 103)
        Me.lblSUCh7.Name = "lblSUCh7"
        Me.hpMain.SetShowHelp(Me.lblSUCh7, True)
        Me.lblSUCh7.Size = New System.Drawing.Size(28, 26)
        Me.lblSUCh7.TabIndex = 10
        Me.lblSUCh7.Text = "mV" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "m/s²"
        Me.lblSUCh7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtSenCH7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.hpMain.SetHelpKeyword(Me.txtSenCH7, "Channel Settings")
        Me.txtSenCH7.Location = New System.Drawing.Point(65, 106)
        Me.txtSenCH7.MaxLength = 6
        Me.txtSenCH7.Name = "txtSenCH7"
        Me.txtSenCH7.ReadOnly = True
        Me.hpMain.SetShowHelp(Me.txtSenCH7, True)
        Me.txtSenCH7.Size = New System.Drawing.Size(42, 20)
        Me.txtSenCH7.TabIndex = 9
        Me.txtSenCH7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblSenCh7.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblSenCh7, "Channel Settings")
        Me.lblSenCh7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSenCh7.Location = New System.Drawing.Point(8, 109)
        Me.lblSenCh7.Name = "lblSenCh7"
        Me.hpMain.SetShowHelp(Me.lblSenCh7, True)
        Me.lblSenCh7.Size = New System.Drawing.Size(57, 13)
        Me.lblSenCh7.TabIndex = 4
        Me.lblSenCh7.Text = "Sensitivity:"
        Me.lblSenCh7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbDUCh7.FormattingEnabled = True
        Me.hpMain.SetHelpKeyword(Me.cbDUCh7, "Channel Settings")
        Me.cbDUCh7.Items.AddRange(New Object() {"V", "m/s²", "N", "Pa", "kPa"})
        Me.cbDUCh7.Location = New System.Drawing.Point(81, 80)
        Me.cbDUCh7.Name = "cbDUCh7"
        Me.hpMain.SetShowHelp(Me.cbDUCh7, True)
        Me.cbDUCh7.Size = New System.Drawing.Size(56, 21)
        Me.cbDUCh7.TabIndex = 1
        Me.gbCh6.Controls.Add(Me.Label7)
        Me.gbCh6.Controls.Add(Me.cbxHPCh6)
        Me.gbCh6.Controls.Add(Me.sbCh6)
        Me.gbCh6.Controls.Add(Me.txtFilterCh6)
        Me.gbCh6.Controls.Add(Me.txtVCh6)
        Me.gbCh6.Controls.Add(Me.lblDUCh6)
        Me.gbCh6.Controls.Add(Me.lblAlarmCh6)
        Me.gbCh6.Controls.Add(Me.lblTHCh6)
        Me.gbCh6.Controls.Add(Me.gbIEPECh6)
        Me.gbCh6.Controls.Add(Me.txtTHCh6)
        Me.gbCh6.Controls.Add(Me.gbOnCh6)
        Me.gbCh6.Controls.Add(Me.rbAlarmOffCh6)
        Me.gbCh6.Controls.Add(Me.rbAlarmOnCh6)
        Me.gbCh6.Controls.Add(Me.lblGainCh6)
        Me.gbCh6.Controls.Add(Me.cbGainCh6)
        Me.gbCh6.Controls.Add(Me.lblSUCh6)
        Me.gbCh6.Controls.Add(Me.txtSenCH6)
        Me.gbCh6.Controls.Add(Me.lblSenCh6)
        Me.gbCh6.Controls.Add(Me.cbDUCh6)
        Me.gbCh6.Enabled = False
        Me.hpMain.SetHelpKeyword(Me.gbCh6, "Channel Settings")
        Me.gbCh6.Location = New System.Drawing.Point(158, 249)
        Me.gbCh6.Name = "gbCh6"
        Me.hpMain.SetShowHelp(Me.gbCh6, True)
        Me.gbCh6.Size = New System.Drawing.Size(146, 237)
        Me.gbCh6.TabIndex = 5
        Me.gbCh6.TabStop = False
        Me.gbCh6.Text = "Channel 6"
        Me.Label7.AutoSize = True
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(97, 58)
        Me.Label7.Name = "Label7"
        Me.hpMain.SetShowHelp(Me.Label7, True)
        Me.Label7.Size = New System.Drawing.Size(25, 13)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "HP:"
        Me.cbxHPCh6.AutoSize = True
        Me.cbxHPCh6.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbxHPCh6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cbxHPCh6.Location = New System.Drawing.Point(124, 58)
        Me.cbxHPCh6.Name = "cbxHPCh6"
        Me.hpMain.SetShowHelp(Me.cbxHPCh6, True)
        Me.cbxHPCh6.Size = New System.Drawing.Size(15, 14)
        Me.cbxHPCh6.TabIndex = 28
        Me.cbxHPCh6.UseVisualStyleBackColor = True
        Me.sbCh6.BackgroundImage = CType(resources.GetObject("sbCh6.BackgroundImage"), System.Drawing.Image)
        Me.sbCh6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.hpMain.SetHelpKeyword(Me.sbCh6, "Channel Settings")
        Me.sbCh6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.sbCh6.Location = New System.Drawing.Point(8, 48)
        Me.sbCh6.Momentanwert = 0
        Me.sbCh6.Name = "sbCh6"
        Me.hpMain.SetShowHelp(Me.sbCh6, True)
        Me.sbCh6.Size = New System.Drawing.Size(130, 4)
        Me.sbCh6.TabIndex = 27
        Me.sbCh6.TabStop = False
        Me.txtFilterCh6.BackColor = System.Drawing.SystemColors.Window
        Me.txtFilterCh6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFilterCh6.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.hpMain.SetHelpKeyword(Me.txtFilterCh6, "Channel Settings")
        Me.txtFilterCh6.Location = New System.Drawing.Point(8, 17)
        Me.txtFilterCh6.Name = "txtFilterCh6"
        Me.hpMain.SetShowHelp(Me.txtFilterCh6, True)
        Me.txtFilterCh6.Size = New System.Drawing.Size(130, 13)
        Me.txtFilterCh6.TabIndex = 26
        Me.txtFilterCh6.Text = "undefined - undefined"
        Me.txtFilterCh6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtVCh6.BackColor = System.Drawing.SystemColors.Window
        Me.txtVCh6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtVCh6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtVCh6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.txtVCh6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.hpMain.SetHelpKeyword(Me.txtVCh6, "Channel Settings")
        Me.txtVCh6.Location = New System.Drawing.Point(8, 32)
        Me.txtVCh6.Name = "txtVCh6"
        Me.hpMain.SetShowHelp(Me.txtVCh6, True)
        Me.txtVCh6.Size = New System.Drawing.Size(130, 15)
        Me.txtVCh6.TabIndex = 25
        Me.txtVCh6.Text = "-"
        Me.txtVCh6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblDUCh6.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblDUCh6, "Channel Settings")
        Me.lblDUCh6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDUCh6.Location = New System.Drawing.Point(8, 83)
        Me.lblDUCh6.Name = "lblDUCh6"
        Me.hpMain.SetShowHelp(Me.lblDUCh6, True)
        Me.lblDUCh6.Size = New System.Drawing.Size(66, 13)
        Me.lblDUCh6.TabIndex = 24
        Me.lblDUCh6.Text = "Display Unit:"
        Me.lblDUCh6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAlarmCh6.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblAlarmCh6, "Channel Settings")
        Me.lblAlarmCh6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAlarmCh6.Location = New System.Drawing.Point(8, 192)
        Me.lblAlarmCh6.Name = "lblAlarmCh6"
        Me.hpMain.SetShowHelp(Me.lblAlarmCh6, True)
        Me.lblAlarmCh6.Size = New System.Drawing.Size(36, 13)
        Me.lblAlarmCh6.TabIndex = 22
        Me.lblAlarmCh6.Text = "Alarm:"
        Me.lblAlarmCh6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTHCh6.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblTHCh6, "Channel Settings")
        Me.lblTHCh6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTHCh6.Location = New System.Drawing.Point(8, 212)
        Me.lblTHCh6.Name = "lblTHCh6"
        Me.hpMain.SetShowHelp(Me.lblTHCh6, True)
        Me.lblTHCh6.Size = New System.Drawing.Size(57, 13)
        Me.lblTHCh6.TabIndex = 3
        Me.lblTHCh6.Text = "Threshold:"
        Me.lblTHCh6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.gbIEPECh6.Controls.Add(Me.rbIEPEOFF6)
        Me.gbIEPECh6.Controls.Add(Me.rbIEPEON6)
        Me.hpMain.SetHelpKeyword(Me.gbIEPECh6, "Channel Settings")
        Me.gbIEPECh6.Location = New System.Drawing.Point(77, 132)
        Me.gbIEPECh6.Name = "gbIEPECh6"
        Me.hpMain.SetShowHelp(Me.gbIEPECh6, True)
        Me.gbIEPECh6.Size = New System.Drawing.Size(62, 57)
        Me.gbIEPECh6.TabIndex = 21
        Me.gbIEPECh6.TabStop = False
        Me.gbIEPECh6.Text = "IEPE"
        Me.rbIEPEOFF6.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbIEPEOFF6, "Kanaleinstellungen")
        Me.rbIEPEOFF6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbIEPEOFF6.Location = New System.Drawing.Point(6, 36)
        Me.rbIEPEOFF6.Name = "rbIEPEOFF6"
        Me.hpMain.SetShowHelp(Me.rbIEPEOFF6, True)
        Me.rbIEPEOFF6.Size = New System.Drawing.Size(45, 17)
        Me.rbIEPEOFF6.TabIndex = 1
        Me.rbIEPEOFF6.TabStop = True
        Me.rbIEPEOFF6.Text = "OFF"
        Me.rbIEPEOFF6.UseVisualStyleBackColor = True
        Me.rbIEPEON6.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbIEPEON6, "Kanaleinstellungen")
        Me.rbIEPEON6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbIEPEON6.Location = New System.Drawing.Point(6, 19)
        Me.rbIEPEON6.Name = "rbIEPEON6"
        Me.hpMain.SetShowHelp(Me.rbIEPEON6, True)
        Me.rbIEPEON6.Size = New System.Drawing.Size(41, 17)
        Me.rbIEPEON6.TabIndex = 0
        Me.rbIEPEON6.TabStop = True
        Me.rbIEPEON6.Text = "ON"
        Me.rbIEPEON6.UseVisualStyleBackColor = True
        Me.txtTHCh6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.hpMain.SetHelpKeyword(Me.txtTHCh6, "Channel Settings")
        Me.txtTHCh6.Location = New System.Drawing.Point(66, 209)
        Me.txtTHCh6.MaxLength = 5
        Me.txtTHCh6.Name = "txtTHCh6"
        Me.txtTHCh6.ReadOnly = True
        Me.hpMain.SetShowHelp(Me.txtTHCh6, True)
        Me.txtTHCh6.Size = New System.Drawing.Size(41, 20)
        Me.txtTHCh6.TabIndex = 2
        Me.txtTHCh6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.gbOnCh6.Controls.Add(Me.rbCHOFF6)
        Me.gbOnCh6.Controls.Add(Me.rbCHON6)
        Me.hpMain.SetHelpKeyword(Me.gbOnCh6, "Channel Settings")
        Me.gbOnCh6.Location = New System.Drawing.Point(9, 132)
        Me.gbOnCh6.Name = "gbOnCh6"
        Me.hpMain.SetShowHelp(Me.gbOnCh6, True)
        Me.gbOnCh6.Size = New System.Drawing.Size(62, 57)
        Me.gbOnCh6.TabIndex = 20
        Me.gbOnCh6.TabStop = False
        Me.gbOnCh6.Text = "Channel"
        Me.rbCHOFF6.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbCHOFF6, "Kanaleinstellungen")
        Me.rbCHOFF6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbCHOFF6.Location = New System.Drawing.Point(6, 36)
        Me.rbCHOFF6.Name = "rbCHOFF6"
        Me.hpMain.SetShowHelp(Me.rbCHOFF6, True)
        Me.rbCHOFF6.Size = New System.Drawing.Size(45, 17)
        Me.rbCHOFF6.TabIndex = 1
        Me.rbCHOFF6.TabStop = True
        Me.rbCHOFF6.Text = "OFF"
        Me.rbCHOFF6.UseVisualStyleBackColor = True
        Me.rbCHON6.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbCHON6, "Kanaleinstellungen")
        Me.rbCHON6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbCHON6.Location = New System.Drawing.Point(6, 19)
        Me.rbCHON6.Name = "rbCHON6"
        Me.hpMain.SetShowHelp(Me.rbCHON6, True)
        Me.rbCHON6.Size = New System.Drawing.Size(41, 17)
        Me.rbCHON6.TabIndex = 0
        Me.rbCHON6.TabStop = True
        Me.rbCHON6.Text = "ON"
        Me.rbCHON6.UseVisualStyleBackColor = True
        Me.rbAlarmOffCh6.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbAlarmOffCh6, "Channel Settings")
        Me.rbAlarmOffCh6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbAlarmOffCh6.Location = New System.Drawing.Point(93, 190)
        Me.rbAlarmOffCh6.Name = "rbAlarmOffCh6"
        Me.hpMain.SetShowHelp(Me.rbAlarmOffCh6, True)
        Me.rbAlarmOffCh6.Size = New System.Drawing.Size(45, 17)
        Me.rbAlarmOffCh6.TabIndex = 1
        Me.rbAlarmOffCh6.TabStop = True
        Me.rbAlarmOffCh6.Text = "OFF"
        Me.rbAlarmOffCh6.UseVisualStyleBackColor = True
        Me.rbAlarmOnCh6.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbAlarmOnCh6, "Channel Settings")
        Me.rbAlarmOnCh6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbAlarmOnCh6.Location = New System.Drawing.Point(47, 190)
        Me.rbAlarmOnCh6.Name = "rbAlarmOnCh6"
        Me.hpMain.SetShowHelp(Me.rbAlarmOnCh6, True)
        Me.rbAlarmOnCh6.Size = New System.Drawing.Size(41, 17)
        Me.rbAlarmOnCh6.TabIndex = 0
        Me.rbAlarmOnCh6.TabStop = True
        Me.rbAlarmOnCh6.Text = "ON"
        Me.rbAlarmOnCh6.UseVisualStyleBackColor = True
        Me.lblGainCh6.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblGainCh6, "Channel Settings")
        Me.lblGainCh6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblGainCh6.Location = New System.Drawing.Point(8, 58)
        Me.lblGainCh6.Name = "lblGainCh6"
        Me.hpMain.SetShowHelp(Me.lblGainCh6, True)
        Me.lblGainCh6.Size = New System.Drawing.Size(32, 13)
        Me.lblGainCh6.TabIndex = 12
        Me.lblGainCh6.Text = "Gain:"
        Me.lblGainCh6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbGainCh6.FormattingEnabled = True
        Me.hpMain.SetHelpKeyword(Me.cbGainCh6, "Channel Settings")
        Me.cbGainCh6.Items.AddRange(New Object() {"0 dB", "20 dB", "40 dB", "60 dB"})
        Me.cbGainCh6.Location = New System.Drawing.Point(41, 55)
        Me.cbGainCh6.Name = "cbGainCh6"
        Me.hpMain.SetShowHelp(Me.cbGainCh6, True)
        Me.cbGainCh6.Size = New System.Drawing.Size(54, 21)
        Me.cbGainCh6.TabIndex = 11
        Me.lblSUCh6.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblSUCh6, "Channel Settings")
        Me.lblSUCh6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSUCh6.Location = New System.Drawing.Point(110, 103)
        Me.lblSUCh6.Name = "lblSUCh6"
        Me.hpMain.SetShowHelp(Me.lblSUCh6, True)
        Me.lblSUCh6.Size = New System.Drawing.Size(28, 26)
        Me.lblSUCh6.TabIndex = 10
        Me.lblSUCh6.Text = "mV" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "m/s²"
        Me.lblSUCh6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtSenCH6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.hpMain.SetHelpKeyword(Me.txtSenCH6, "Channel Settings")
        Me.txtSenCH6.Location = New System.Drawing.Point(65, 106)
        Me.txtSenCH6.MaxLength = 6
        Me.txtSenCH6.Name = "txtSenCH6"
        Me.txtSenCH6.ReadOnly = True
        Me.hpMain.SetShowHelp(Me.txtSenCH6, True)
        Me.txtSenCH6.Size = New System.Drawing.Size(42, 20)
        Me.txtSenCH6.TabIndex = 9
        Me.txtSenCH6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblSenCh6.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblSenCh6, "Channel Settings")
        Me.lblSenCh6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSenCh6.Location = New System.Drawing.Point(8, 109)
        Me.lblSenCh6.Name = "lblSenCh6"
        Me.hpMain.SetShowHelp(Me.lblSenCh6, True)
        Me.lblSenCh6.Size = New System.Drawing.Size(57, 13)
        Me.lblSenCh6.TabIndex = 4
        Me.lblSenCh6.Text = "Sensitivity:"
        Me.lblSenCh6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbDUCh6.FormattingEnabled = True
        Me.hpMain.SetHelpKeyword(Me.cbDUCh6, "Channel Settings")
        Me.cbDUCh6.Items.AddRange(New Object() {"V", "m/s²", "N", "Pa", "kPa"})
        Me.cbDUCh6.Location = New System.Drawing.Point(81, 80)
        Me.cbDUCh6.Name = "cbDUCh6"
        Me.hpMain.SetShowHelp(Me.cbDUCh6, True)
        Me.cbDUCh6.Size = New System.Drawing.Size(56, 21)
        Me.cbDUCh6.TabIndex = 1
        Me.gbCh3.Controls.Add(Me.Label3)
        Me.gbCh3.Controls.Add(Me.cbxHPCh3)
        Me.gbCh3.Controls.Add(Me.sbCh3)
        Me.gbCh3.Controls.Add(Me.txtFilterCh3)
        Me.gbCh3.Controls.Add(Me.txtVCh3)
        Me.gbCh3.Controls.Add(Me.lblDUCh3)
        Me.gbCh3.Controls.Add(Me.lblAlarmCh3)
        Me.gbCh3.Controls.Add(Me.rbAlarmOffCh3)
        Me.gbCh3.Controls.Add(Me.lblTHCh3)
        Me.gbCh3.Controls.Add(Me.gbIEPECh3)
        Me.gbCh3.Controls.Add(Me.txtTHCh3)
        Me.gbCh3.Controls.Add(Me.gbOnCh3)
        Me.gbCh3.Controls.Add(Me.rbAlarmOnCh3)
        Me.gbCh3.Controls.Add(Me.lblGainCh3)
        Me.gbCh3.Controls.Add(Me.cbGainCh3)
        Me.gbCh3.Controls.Add(Me.lblSUCh3)
        Me.gbCh3.Controls.Add(Me.txtSenCH3)
        Me.gbCh3.Controls.Add(Me.lblSenCh3)
        Me.gbCh3.Controls.Add(Me.cbDUCh3)
        Me.gbCh3.Enabled = False
        Me.hpMain.SetHelpKeyword(Me.gbCh3, "Channel Settings")
        Me.gbCh3.Location = New System.Drawing.Point(310, 6)
        Me.gbCh3.Name = "gbCh3"
        Me.hpMain.SetShowHelp(Me.gbCh3, True)
        Me.gbCh3.Size = New System.Drawing.Size(146, 237)
        Me.gbCh3.TabIndex = 2
        Me.gbCh3.TabStop = False
        Me.gbCh3.Text = "Channel 3"
        Me.Label3.AutoSize = True
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(97, 58)
        Me.Label3.Name = "Label3"
        Me.hpMain.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(25, 13)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "HP:"
        Me.cbxHPCh3.AutoSize = True
        Me.cbxHPCh3.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbxHPCh3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cbxHPCh3.Location = New System.Drawing.Point(121, 52)
        Me.cbxHPCh3.Name = "cbxHPCh3"
        Me.hpMain.SetShowHelp(Me.cbxHPCh3, True)
        Me.cbxHPCh3.Size = New System.Drawing.Size(15, 14)
        Me.cbxHPCh3.TabIndex = 28
        Me.cbxHPCh3.UseVisualStyleBackColor = True
        Me.sbCh3.BackgroundImage = CType(resources.GetObject("sbCh3.BackgroundImage"), System.Drawing.Image)
        Me.sbCh3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.hpMain.SetHelpKeyword(Me.sbCh3, "Channel Settings")
        Me.sbCh3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.sbCh3.Location = New System.Drawing.Point(8, 48)
        Me.sbCh3.Momentanwert = 0
        Me.sbCh3.Name = "sbCh3"
        Me.hpMain.SetShowHelp(Me.sbCh3, True)
        Me.sbCh3.Size = New System.Drawing.Size(130, 4)
        Me.sbCh3.TabIndex = 27
        Me.sbCh3.TabStop = False
        Me.txtFilterCh3.BackColor = System.Drawing.SystemColors.Window
        Me.txtFilterCh3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFilterCh3.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.hpMain.SetHelpKeyword(Me.txtFilterCh3, "Channel Settings")
        Me.txtFilterCh3.Location = New System.Drawing.Point(8, 17)
        Me.txtFilterCh3.Name = "txtFilterCh3"
        Me.hpMain.SetShowHelp(Me.txtFilterCh3, True)
        Me.txtFilterCh3.Size = New System.Drawing.Size(130, 13)
        Me.txtFilterCh3.TabIndex = 26
        Me.txtFilterCh3.Text = "undefined - undefined"
        Me.txtFilterCh3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtVCh3.BackColor = System.Drawing.SystemColors.Window
        Me.txtVCh3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtVCh3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtVCh3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.txtVCh3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.hpMain.SetHelpKeyword(Me.txtVCh3, "Channel Settings")
        Me.txtVCh3.Location = New System.Drawing.Point(8, 32)
        Me.txtVCh3.Name = "txtVCh3"
        Me.hpMain.SetShowHelp(Me.txtVCh3, True)
        Me.txtVCh3.Size = New System.Drawing.Size(130, 15)
        Me.txtVCh3.TabIndex = 25
        Me.txtVCh3.Text = "-"
        Me.txtVCh3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblDUCh3.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblDUCh3, "Channel Settings")
        Me.lblDUCh3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDUCh3.Location = New System.Drawing.Point(8, 83)
        Me.lblDUCh3.Name = "lblDUCh3"
        Me.hpMain.SetShowHelp(Me.lblDUCh3, True)
        Me.lblDUCh3.Size = New System.Drawing.Size(66, 13)
        Me.lblDUCh3.TabIndex = 24
        Me.lblDUCh3.Text = "Display Unit:"
        Me.lblDUCh3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAlarmCh3.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblAlarmCh3, "Channel Settings")
        Me.lblAlarmCh3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAlarmCh3.Location = New System.Drawing.Point(8, 192)
        Me.lblAlarmCh3.Name = "lblAlarmCh3"
        Me.hpMain.SetShowHelp(Me.lblAlarmCh3, True)
        Me.lblAlarmCh3.Size = New System.Drawing.Size(36, 13)
        Me.lblAlarmCh3.TabIndex = 22
        Me.lblAlarmCh3.Text = "Alarm:"
        Me.lblAlarmCh3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rbAlarmOffCh3.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbAlarmOffCh3, "Channel Settings")
        Me.rbAlarmOffCh3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbAlarmOffCh3.Location = New System.Drawing.Point(93, 190)
        Me.rbAlarmOffCh3.Name = "rbAlarmOffCh3"
        Me.hpMain.SetShowHelp(Me.rbAlarmOffCh3, True)
        Me.rbAlarmOffCh3.Size = New System.Drawing.Size(45, 17)
        Me.rbAlarmOffCh3.TabIndex = 1
        Me.rbAlarmOffCh3.TabStop = True
        Me.rbAlarmOffCh3.Text = "OFF"
        Me.rbAlarmOffCh3.UseVisualStyleBackColor = True
        Me.lblTHCh3.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblTHCh3, "Channel Settings")
        Me.lblTHCh3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTHCh3.Location = New System.Drawing.Point(8, 212)
        Me.lblTHCh3.Name = "lblTHCh3"
        Me.hpMain.SetShowHelp(Me.lblTHCh3, True)
        Me.lblTHCh3.Size = New System.Drawing.Size(57, 13)
        Me.lblTHCh3.TabIndex = 3
        Me.lblTHCh3.Text = "Threshold:"
        Me.lblTHCh3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.gbIEPECh3.Controls.Add(Me.rbIEPEOFF3)
        Me.gbIEPECh3.Controls.Add(Me.rbIEPEON3)
        Me.hpMain.SetHelpKeyword(Me.gbIEPECh3, "Channel Settings")
        Me.gbIEPECh3.Location = New System.Drawing.Point(77, 132)
        Me.gbIEPECh3.Name = "gbIEPECh3"
        Me.hpMain.SetShowHelp(Me.gbIEPECh3, True)
        Me.gbIEPECh3.Size = New System.Drawing.Size(62, 57)
        Me.gbIEPECh3.TabIndex = 21
        Me.gbIEPECh3.TabStop = False
        Me.gbIEPECh3.Text = "IEPE"
        Me.rbIEPEOFF3.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbIEPEOFF3, "Kanaleinstellungen")
        Me.rbIEPEOFF3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbIEPEOFF3.Location = New System.Drawing.Point(6, 36)
        Me.rbIEPEOFF3.Name = "rbIEPEOFF3"
        Me.hpMain.SetShowHelp(Me.rbIEPEOFF3, True)
        Me.rbIEPEOFF3.Size = New System.Drawing.Size(45, 17)
        Me.rbIEPEOFF3.TabIndex = 1
        Me.rbIEPEOFF3.TabStop = True
        Me.rbIEPEOFF3.Text = "OFF"
        Me.rbIEPEOFF3.UseVisualStyleBackColor = True
        Me.rbIEPEON3.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbIEPEON3, "Kanaleinstellungen")
        Me.rbIEPEON3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbIEPEON3.Location = New System.Drawing.Point(6, 19)
        Me.rbIEPEON3.Name = "rbIEPEON3"
        Me.hpMain.SetShowHelp(Me.rbIEPEON3, True)
        Me.rbIEPEON3.Size = New System.Drawing.Size(41, 17)
        Me.rbIEPEON3.TabIndex = 0
        Me.rbIEPEON3.TabStop = True
        Me.rbIEPEON3.Text = "ON"
        Me.rbIEPEON3.UseVisualStyleBackColor = True
        Me.txtTHCh3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.hpMain.SetHelpKeyword(Me.txtTHCh3, "Channel Settings")
        Me.txtTHCh3.Location = New System.Drawing.Point(66, 209)
        Me.txtTHCh3.MaxLength = 5
        Me.txtTHCh3.Name = "txtTHCh3"
        Me.txtTHCh3.ReadOnly = True
        Me.hpMain.SetShowHelp(Me.txtTHCh3, True)
        Me.txtTHCh3.Size = New System.Drawing.Size(41, 20)
        Me.txtTHCh3.TabIndex = 2
        Me.txtTHCh3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.gbOnCh3.Controls.Add(Me.rbCHOFF3)
        Me.gbOnCh3.Controls.Add(Me.rbCHON3)
        Me.hpMain.SetHelpKeyword(Me.gbOnCh3, "Channel Settings")
        Me.gbOnCh3.Location = New System.Drawing.Point(9, 132)
        Me.gbOnCh3.Name = "gbOnCh3"
        Me.hpMain.SetShowHelp(Me.gbOnCh3, True)
        Me.gbOnCh3.Size = New System.Drawing.Size(62, 57)
        Me.gbOnCh3.TabIndex = 20
        Me.gbOnCh3.TabStop = False
        Me.gbOnCh3.Text = "Channel"
        Me.rbCHOFF3.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbCHOFF3, "Kanaleinstellungen")
        Me.rbCHOFF3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbCHOFF3.Location = New System.Drawing.Point(6, 36)
        Me.rbCHOFF3.Name = "rbCHOFF3"
        Me.hpMain.SetShowHelp(Me.rbCHOFF3, True)
        Me.rbCHOFF3.Size = New System.Drawing.Size(45, 17)
        Me.rbCHOFF3.TabIndex = 1
        Me.rbCHOFF3.TabStop = True
        Me.rbCHOFF3.Text = "OFF"
        Me.rbCHOFF3.UseVisualStyleBackColor = True
        Me.rbCHON3.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbCHON3, "Kanaleinstellungen")
        Me.rbCHON3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbCHON3.Location = New System.Drawing.Point(6, 19)
        Me.rbCHON3.Name = "rbCHON3"
        Me.hpMain.SetShowHelp(Me.rbCHON3, True)
        Me.rbCHON3.Size = New System.Drawing.Size(41, 17)
        Me.rbCHON3.TabIndex = 0
        Me.rbCHON3.TabStop = True
        Me.rbCHON3.Text = "ON"
        Me.rbCHON3.UseVisualStyleBackColor = True
        Me.rbAlarmOnCh3.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbAlarmOnCh3, "Channel Settings")
        Me.rbAlarmOnCh3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbAlarmOnCh3.Location = New System.Drawing.Point(47, 190)
        Me.rbAlarmOnCh3.Name = "rbAlarmOnCh3"
        Me.hpMain.SetShowHelp(Me.rbAlarmOnCh3, True)
        Me.rbAlarmOnCh3.Size = New System.Drawing.Size(41, 17)
        Me.rbAlarmOnCh3.TabIndex = 0
        Me.rbAlarmOnCh3.TabStop = True
        Me.rbAlarmOnCh3.Text = "ON"
        Me.rbAlarmOnCh3.UseVisualStyleBackColor = True
        Me.lblGainCh3.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblGainCh3, "Channel Settings")
        Me.lblGainCh3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblGainCh3.Location = New System.Drawing.Point(8, 58)
        Me.lblGainCh3.Name = "lblGainCh3"
        Me.hpMain.SetShowHelp(Me.lblGainCh3, True)
        Me.lblGainCh3.Size = New System.Drawing.Size(32, 13)
        Me.lblGainCh3.TabIndex = 12
        Me.lblGainCh3.Text = "Gain:"
        Me.cbGainCh3.FormattingEnabled = True
        Me.hpMain.SetHelpKeyword(Me.cbGainCh3, "Channel Settings")
        Me.cbGainCh3.Items.AddRange(New Object() {"0 dB", "20 dB", "40 dB", "60 dB"})
        Me.cbGainCh3.Location = New System.Drawing.Point(41, 55)
        Me.cbGainCh3.Name = "cbGainCh3"
        Me.hpMain.SetShowHelp(Me.cbGainCh3, True)
        Me.cbGainCh3.Size = New System.Drawing.Size(54, 21)
        Me.cbGainCh3.TabIndex = 11
        Me.lblSUCh3.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblSUCh3, "Channel Settings")
        Me.lblSUCh3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSUCh3.Location = New System.Drawing.Point(110, 103)
        Me.lblSUCh3.Name = "lblSUCh3"
        Me.hpMain.SetShowHelp(Me.lblSUCh3, True)
        Me.lblSUCh3.Size = New System.Drawing.Size(28, 26)
        Me.lblSUCh3.TabIndex = 10
        Me.lblSUCh3.Text = "mV" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "m/s²"
        Me.lblSUCh3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtSenCH3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.hpMain.SetHelpKeyword(Me.txtSenCH3, "Channel Settings")
        Me.txtSenCH3.Location = New System.Drawing.Point(65, 106)
        Me.txtSenCH3.MaxLength = 6
        Me.txtSenCH3.Name = "txtSenCH3"
        Me.txtSenCH3.ReadOnly = True
        Me.hpMain.SetShowHelp(Me.txtSenCH3, True)
        Me.txtSenCH3.Size = New System.Drawing.Size(42, 20)
        Me.txtSenCH3.TabIndex = 9
        Me.txtSenCH3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblSenCh3.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblSenCh3, "Channel Settings")
        Me.lblSenCh3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSenCh3.Location = New System.Drawing.Point(8, 109)
        Me.lblSenCh3.Name = "lblSenCh3"
        Me.hpMain.SetShowHelp(Me.lblSenCh3, True)
        Me.lblSenCh3.Size = New System.Drawing.Size(57, 13)
        Me.lblSenCh3.TabIndex = 4
        Me.lblSenCh3.Text = "Sensitivity:"
        Me.lblSenCh3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbDUCh3.FormattingEnabled = True
        Me.hpMain.SetHelpKeyword(Me.cbDUCh3, "Channel Settings")
        Me.cbDUCh3.Items.AddRange(New Object() {"V", "m/s²", "N", "Pa", "kPa"})
        Me.cbDUCh3.Location = New System.Drawing.Point(81, 80)
        Me.cbDUCh3.Name = "cbDUCh3"
        Me.hpMain.SetShowHelp(Me.cbDUCh3, True)
        Me.cbDUCh3.Size = New System.Drawing.Size(56, 21)
        Me.cbDUCh3.TabIndex = 1
        Me.gbCh8.Controls.Add(Me.Label9)
        Me.gbCh8.Controls.Add(Me.cbxHPCh8)
        Me.gbCh8.Controls.Add(Me.sbCh8)
        Me.gbCh8.Controls.Add(Me.txtFilterCh8)
        Me.gbCh8.Controls.Add(Me.txtVCh8)
        Me.gbCh8.Controls.Add(Me.lblDUCh8)
        Me.gbCh8.Controls.Add(Me.lblAlarmCh8)
        Me.gbCh8.Controls.Add(Me.lblTHCh8)
        Me.gbCh8.Controls.Add(Me.gbIEPECh8)
        Me.gbCh8.Controls.Add(Me.txtTHCh8)
        Me.gbCh8.Controls.Add(Me.gbOnCh8)
        Me.gbCh8.Controls.Add(Me.rbAlarmOffCh8)
        Me.gbCh8.Controls.Add(Me.rbAlarmOnCh8)
        Me.gbCh8.Controls.Add(Me.lblGainCh8)
        Me.gbCh8.Controls.Add(Me.cbGainCh8)
        Me.gbCh8.Controls.Add(Me.lblSUCh8)
        Me.gbCh8.Controls.Add(Me.txtSenCH8)
        Me.gbCh8.Controls.Add(Me.lblSenCh8)
        Me.gbCh8.Controls.Add(Me.cbDUCh8)
        Me.gbCh8.Enabled = False
        Me.hpMain.SetHelpKeyword(Me.gbCh8, "Channel Settings")
        Me.gbCh8.Location = New System.Drawing.Point(462, 249)
        Me.gbCh8.Name = "gbCh8"
        Me.hpMain.SetShowHelp(Me.gbCh8, True)
        Me.gbCh8.Size = New System.Drawing.Size(146, 237)
        Me.gbCh8.TabIndex = 7
        Me.gbCh8.TabStop = False
        Me.gbCh8.Text = "Channel 8"
        Me.Label9.AutoSize = True
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(97, 58)
        Me.Label9.Name = "Label9"
        Me.hpMain.SetShowHelp(Me.Label9, True)
        Me.Label9.Size = New System.Drawing.Size(25, 13)
        Me.Label9.TabIndex = 29
        Me.Label9.Text = "HP:"
        Me.cbxHPCh8.AutoSize = True
        Me.cbxHPCh8.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbxHPCh8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cbxHPCh8.Location = New System.Drawing.Point(124, 58)
        Me.cbxHPCh8.Name = "cbxHPCh8"
        Me.hpMain.SetShowHelp(Me.cbxHPCh8, True)
        Me.cbxHPCh8.Size = New System.Drawing.Size(15, 14)
        Me.cbxHPCh8.TabIndex = 28
        Me.cbxHPCh8.UseVisualStyleBackColor = True
        Me.sbCh8.BackgroundImage = CType(resources.GetObject("sbCh8.BackgroundImage"), System.Drawing.Image)
        Me.sbCh8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.hpMain.SetHelpKeyword(Me.sbCh8, "Channel Settings")
        Me.sbCh8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.sbCh8.Location = New System.Drawing.Point(8, 48)
        Me.sbCh8.Momentanwert = 0
        Me.sbCh8.Name = "sbCh8"
        Me.hpMain.SetShowHelp(Me.sbCh8, True)
        Me.sbCh8.Size = New System.Drawing.Size(130, 4)
        Me.sbCh8.TabIndex = 27
        Me.sbCh8.TabStop = False
        Me.txtFilterCh8.BackColor = System.Drawing.SystemColors.Window
        Me.txtFilterCh8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFilterCh8.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.hpMain.SetHelpKeyword(Me.txtFilterCh8, "Channel Settings")
        Me.txtFilterCh8.Location = New System.Drawing.Point(8, 17)
        Me.txtFilterCh8.Name = "txtFilterCh8"
        Me.hpMain.SetShowHelp(Me.txtFilterCh8, True)
        Me.txtFilterCh8.Size = New System.Drawing.Size(130, 13)
        Me.txtFilterCh8.TabIndex = 26
        Me.txtFilterCh8.Text = "undefined - undefined"
        Me.txtFilterCh8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtVCh8.BackColor = System.Drawing.SystemColors.Window
        Me.txtVCh8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtVCh8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtVCh8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.txtVCh8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.hpMain.SetHelpKeyword(Me.txtVCh8, "Channel Settings")
        Me.txtVCh8.Location = New System.Drawing.Point(8, 32)
        Me.txtVCh8.Name = "txtVCh8"
        Me.hpMain.SetShowHelp(Me.txtVCh8, True)
        Me.txtVCh8.Size = New System.Drawing.Size(130, 15)
        Me.txtVCh8.TabIndex = 25
        Me.txtVCh8.Text = "-"
        Me.txtVCh8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblDUCh8.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblDUCh8, "Channel Settings")
        Me.lblDUCh8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDUCh8.Location = New System.Drawing.Point(8, 83)
        Me.lblDUCh8.Name = "lblDUCh8"
        Me.hpMain.SetShowHelp(Me.lblDUCh8, True)
        Me.lblDUCh8.Size = New System.Drawing.Size(66, 13)
        Me.lblDUCh8.TabIndex = 24
        Me.lblDUCh8.Text = "Display Unit:"
        Me.lblDUCh8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAlarmCh8.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblAlarmCh8, "Channel Settings")
        Me.lblAlarmCh8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAlarmCh8.Location = New System.Drawing.Point(8, 192)
        Me.lblAlarmCh8.Name = "lblAlarmCh8"
        Me.hpMain.SetShowHelp(Me.lblAlarmCh8, True)
        Me.lblAlarmCh8.Size = New System.Drawing.Size(36, 13)
        Me.lblAlarmCh8.TabIndex = 22
        Me.lblAlarmCh8.Text = "Alarm:"
        Me.lblAlarmCh8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTHCh8.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblTHCh8, "Channel Settings")
        Me.lblTHCh8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTHCh8.Location = New System.Drawing.Point(8, 212)
        Me.lblTHCh8.Name = "lblTHCh8"
        Me.hpMain.SetShowHelp(Me.lblTHCh8, True)
        Me.lblTHCh8.Size = New System.Drawing.Size(57, 13)
        Me.lblTHCh8.TabIndex = 3
        Me.lblTHCh8.Text = "Threshold:"
        Me.lblTHCh8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.gbIEPECh8.Controls.Add(Me.rbIEPEOFF8)
        Me.gbIEPECh8.Controls.Add(Me.rbIEPEON8)
        Me.hpMain.SetHelpKeyword(Me.gbIEPECh8, "Channel Settings")
        Me.gbIEPECh8.Location = New System.Drawing.Point(77, 132)
        Me.gbIEPECh8.Name = "gbIEPECh8"
        Me.hpMain.SetShowHelp(Me.gbIEPECh8, True)
        Me.gbIEPECh8.Size = New System.Drawing.Size(62, 57)
        Me.gbIEPECh8.TabIndex = 21
        Me.gbIEPECh8.TabStop = False
        Me.gbIEPECh8.Text = "IEPE"
        Me.rbIEPEOFF8.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbIEPEOFF8, "Kanaleinstellungen")
        Me.rbIEPEOFF8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbIEPEOFF8.Location = New System.Drawing.Point(6, 36)
        Me.rbIEPEOFF8.Name = "rbIEPEOFF8"
        Me.hpMain.SetShowHelp(Me.rbIEPEOFF8, True)
        Me.rbIEPEOFF8.Size = New System.Drawing.Size(45, 17)
        Me.rbIEPEOFF8.TabIndex = 1
        Me.rbIEPEOFF8.TabStop = True
        Me.rbIEPEOFF8.Text = "OFF"
        Me.rbIEPEOFF8.UseVisualStyleBackColor = True
        Me.rbIEPEON8.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbIEPEON8, "Kanaleinstellungen")
        Me.rbIEPEON8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbIEPEON8.Location = New System.Drawing.Point(6, 19)
        Me.rbIEPEON8.Name = "rbIEPEON8"
        Me.hpMain.SetShowHelp(Me.rbIEPEON8, True)
        Me.rbIEPEON8.Size = New System.Drawing.Size(41, 17)
        Me.rbIEPEON8.TabIndex = 0
        Me.rbIEPEON8.TabStop = True
        Me.rbIEPEON8.Text = "ON"
        Me.rbIEPEON8.UseVisualStyleBackColor = True
        Me.txtTHCh8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.hpMain.SetHelpKeyword(Me.txtTHCh8, "Channel Settings")
        Me.txtTHCh8.Location = New System.Drawing.Point(66, 209)
        Me.txtTHCh8.MaxLength = 5
        Me.txtTHCh8.Name = "txtTHCh8"
        Me.txtTHCh8.ReadOnly = True
        Me.hpMain.SetShowHelp(Me.txtTHCh8, True)
        Me.txtTHCh8.Size = New System.Drawing.Size(41, 20)
        Me.txtTHCh8.TabIndex = 2
        Me.txtTHCh8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.gbOnCh8.Controls.Add(Me.rbCHOFF8)
    End Sub
End Class
