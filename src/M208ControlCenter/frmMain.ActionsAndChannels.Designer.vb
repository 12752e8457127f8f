Imports System.Xml.Serialization
Imports System.IO.Ports
Imports System.ComponentModel

Imports M208Libary

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeActionsAndChannels()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.lblSerNo.Size = New System.Drawing.Size(76, 13)
        Me.lblSerNo.TabIndex = 16
        Me.lblSerNo.Text = "Serial Number:"
        '
        'lblBaudrate
        '
        Me.lblBaudrate.AutoSize = True
        Me.lblBaudrate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.hpMain.SetHelpKeyword(Me.lblBaudrate, "Device Settings")
        Me.hpMain.SetHelpNavigator(Me.lblBaudrate, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.lblBaudrate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBaudrate.Location = New System.Drawing.Point(65, 43)
        Me.lblBaudrate.Name = "lblBaudrate"
        Me.hpMain.SetShowHelp(Me.lblBaudrate, True)
        Me.lblBaudrate.Size = New System.Drawing.Size(53, 13)
        Me.lblBaudrate.TabIndex = 14
        Me.lblBaudrate.Text = "Baudrate:"
        '
        'lblComPort
        '
        Me.lblComPort.AutoSize = True
        Me.lblComPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.hpMain.SetHelpKeyword(Me.lblComPort, "Device Settings")
        Me.hpMain.SetHelpNavigator(Me.lblComPort, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.lblComPort.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblComPort.Location = New System.Drawing.Point(68, 16)
        Me.lblComPort.Name = "lblComPort"
        Me.hpMain.SetShowHelp(Me.lblComPort, True)
        Me.lblComPort.Size = New System.Drawing.Size(50, 13)
        Me.lblComPort.TabIndex = 13
        Me.lblComPort.Text = "ComPort:"
        '
        'gbActions
        '
        Me.gbActions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbActions.Controls.Add(Me.btnTempEvents)
        Me.gbActions.Controls.Add(Me.btnRefresh)
        Me.gbActions.Controls.Add(Me.btnCheckTeds)
        Me.gbActions.Controls.Add(Me.btnChangeName)
        Me.gbActions.Controls.Add(Me.btnLoad)
        Me.gbActions.Controls.Add(Me.btnClear)
        Me.gbActions.Location = New System.Drawing.Point(478, 6)
        Me.gbActions.Name = "gbActions"
        Me.hpMain.SetShowHelp(Me.gbActions, True)
        Me.gbActions.Size = New System.Drawing.Size(130, 246)
        Me.gbActions.TabIndex = 29
        Me.gbActions.TabStop = False
        Me.gbActions.Text = "Actions"
        '
        'btnTempEvents
        '
        Me.btnTempEvents.Location = New System.Drawing.Point(6, 173)
        Me.btnTempEvents.Name = "btnTempEvents"
        Me.hpMain.SetShowHelp(Me.btnTempEvents, True)
        Me.btnTempEvents.Size = New System.Drawing.Size(119, 25)
        Me.btnTempEvents.TabIndex = 25
        Me.btnTempEvents.Text = "Temperature Events"
        Me.btnTempEvents.UseVisualStyleBackColor = True
        '
        'btnRefresh
        '
        Me.btnRefresh.Enabled = False
        Me.btnRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.hpMain.SetHelpKeyword(Me.btnRefresh, "Device Settings")
        Me.hpMain.SetHelpNavigator(Me.btnRefresh, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.btnRefresh.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRefresh.Location = New System.Drawing.Point(6, 49)
        Me.btnRefresh.Name = "btnRefresh"
        Me.hpMain.SetShowHelp(Me.btnRefresh, True)
        Me.btnRefresh.Size = New System.Drawing.Size(119, 25)
        Me.btnRefresh.TabIndex = 24
        Me.btnRefresh.Text = "Refresh Device"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'btnCheckTeds
        '
        Me.btnCheckTeds.Enabled = False
        Me.hpMain.SetHelpKeyword(Me.btnCheckTeds, "Device Settings")
        Me.hpMain.SetHelpNavigator(Me.btnCheckTeds, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.btnCheckTeds.Location = New System.Drawing.Point(6, 142)
        Me.btnCheckTeds.Name = "btnCheckTeds"
        Me.hpMain.SetShowHelp(Me.btnCheckTeds, True)
        Me.btnCheckTeds.Size = New System.Drawing.Size(119, 25)
        Me.btnCheckTeds.TabIndex = 23
        Me.btnCheckTeds.Text = "Load TEDS"
        Me.btnCheckTeds.UseVisualStyleBackColor = True
        '
        'btnChangeName
        '
        Me.btnChangeName.Enabled = False
        Me.btnChangeName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.hpMain.SetHelpKeyword(Me.btnChangeName, "Device Settings")
        Me.hpMain.SetHelpNavigator(Me.btnChangeName, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.btnChangeName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnChangeName.Location = New System.Drawing.Point(6, 111)
        Me.btnChangeName.Name = "btnChangeName"
        Me.hpMain.SetShowHelp(Me.btnChangeName, True)
        Me.btnChangeName.Size = New System.Drawing.Size(119, 25)
        Me.btnChangeName.TabIndex = 21
        Me.btnChangeName.Text = "Change Name"
        Me.btnChangeName.UseVisualStyleBackColor = True
        '
        'btnLoad
        '
        Me.btnLoad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.hpMain.SetHelpKeyword(Me.btnLoad, "Device Settings")
        Me.hpMain.SetHelpNavigator(Me.btnLoad, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.btnLoad.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnLoad.Location = New System.Drawing.Point(6, 18)
        Me.btnLoad.Name = "btnLoad"
        Me.hpMain.SetShowHelp(Me.btnLoad, True)
        Me.btnLoad.Size = New System.Drawing.Size(119, 25)
        Me.btnLoad.TabIndex = 4
        Me.btnLoad.Text = "Load Devices"
        Me.btnLoad.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Enabled = False
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.hpMain.SetHelpKeyword(Me.btnClear, "Device Settings")
        Me.hpMain.SetHelpNavigator(Me.btnClear, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.btnClear.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnClear.Location = New System.Drawing.Point(6, 80)
        Me.btnClear.Name = "btnClear"
        Me.hpMain.SetShowHelp(Me.btnClear, True)
        Me.btnClear.Size = New System.Drawing.Size(119, 25)
        Me.btnClear.TabIndex = 22
        Me.btnClear.Text = "Clear all"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'tpDeviceChannels
        '
        Me.tpDeviceChannels.Controls.Add(Me.gbCh1)
        Me.tpDeviceChannels.Controls.Add(Me.gbCh2)
        Me.tpDeviceChannels.Controls.Add(Me.gbCh7)
        Me.tpDeviceChannels.Controls.Add(Me.gbCh6)
        Me.tpDeviceChannels.Controls.Add(Me.gbCh3)
        Me.tpDeviceChannels.Controls.Add(Me.gbCh8)
        Me.tpDeviceChannels.Controls.Add(Me.gbCh5)
        Me.tpDeviceChannels.Controls.Add(Me.gbCh4)
        Me.hpMain.SetHelpNavigator(Me.tpDeviceChannels, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.tpDeviceChannels.Location = New System.Drawing.Point(4, 22)
        Me.tpDeviceChannels.Name = "tpDeviceChannels"
        Me.tpDeviceChannels.Padding = New System.Windows.Forms.Padding(3)
        Me.hpMain.SetShowHelp(Me.tpDeviceChannels, True)
        Me.tpDeviceChannels.Size = New System.Drawing.Size(614, 492)
        Me.tpDeviceChannels.TabIndex = 1
        Me.tpDeviceChannels.Text = "Device Channels"
        Me.tpDeviceChannels.UseVisualStyleBackColor = True
        '
        'gbCh1
        '
        Me.gbCh1.Controls.Add(Me.cbxHPCh1)
        Me.gbCh1.Controls.Add(Me.sbCh1)
        Me.gbCh1.Controls.Add(Me.txtFilterCh1)
        Me.gbCh1.Controls.Add(Me.txtVCh1)
        Me.gbCh1.Controls.Add(Me.lblDUCh1)
        Me.gbCh1.Controls.Add(Me.lblAlarmCh1)
        Me.gbCh1.Controls.Add(Me.gbIEPECh1)
        Me.gbCh1.Controls.Add(Me.gbOnCh1)
        Me.gbCh1.Controls.Add(Me.lblTHCh1)
        Me.gbCh1.Controls.Add(Me.txtTHCh1)
        Me.gbCh1.Controls.Add(Me.rbAlarmOffCh1)
        Me.gbCh1.Controls.Add(Me.rbAlarmOnCh1)
        Me.gbCh1.Controls.Add(Me.lblGainCh1)
        Me.gbCh1.Controls.Add(Me.cbGainCh1)
        Me.gbCh1.Controls.Add(Me.lblSUCh1)
        Me.gbCh1.Controls.Add(Me.txtSenCH1)
        Me.gbCh1.Controls.Add(Me.lblSenCh1)
        Me.gbCh1.Controls.Add(Me.cbDUCh1)
        Me.gbCh1.Controls.Add(Me.Label1)
        Me.gbCh1.Enabled = False
        Me.hpMain.SetHelpKeyword(Me.gbCh1, "Channel Settings")
        Me.gbCh1.Location = New System.Drawing.Point(6, 6)
        Me.gbCh1.Name = "gbCh1"
        Me.hpMain.SetShowHelp(Me.gbCh1, True)
        Me.gbCh1.Size = New System.Drawing.Size(146, 237)
        Me.gbCh1.TabIndex = 0
        Me.gbCh1.TabStop = False
        Me.gbCh1.Text = "Channel 1"
        '
        'cbxHPCh1
        '
        Me.cbxHPCh1.AutoSize = True
        Me.cbxHPCh1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbxHPCh1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cbxHPCh1.Location = New System.Drawing.Point(122, 58)
        Me.cbxHPCh1.Name = "cbxHPCh1"
        Me.hpMain.SetShowHelp(Me.cbxHPCh1, True)
        Me.cbxHPCh1.Size = New System.Drawing.Size(15, 14)
        Me.cbxHPCh1.TabIndex = 25
        Me.cbxHPCh1.UseVisualStyleBackColor = True
        '
        'sbCh1
        '
        Me.sbCh1.BackgroundImage = CType(resources.GetObject("sbCh1.BackgroundImage"), System.Drawing.Image)
        CType(Me.sbCh1,System.Windows.Forms.PictureBox).BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.hpMain.SetHelpKeyword(Me.sbCh1, "Channel Settings")
        Me.sbCh1.Location = New System.Drawing.Point(8, 48)
        Me.sbCh1.Momentanwert = 0
        Me.sbCh1.Name = "sbCh1"
        Me.hpMain.SetShowHelp(Me.sbCh1, True)
        Me.sbCh1.Size = New System.Drawing.Size(130, 4)
        CType(Me.sbCh1,System.Windows.Forms.PictureBox).TabIndex = 24
        CType(Me.sbCh1,System.Windows.Forms.PictureBox).TabStop = False
        '
        'txtFilterCh1
        '
        Me.txtFilterCh1.BackColor = System.Drawing.SystemColors.Window
        Me.txtFilterCh1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFilterCh1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.hpMain.SetHelpKeyword(Me.txtFilterCh1, "Channel Settings")
        Me.txtFilterCh1.Location = New System.Drawing.Point(8, 17)
        Me.txtFilterCh1.Name = "txtFilterCh1"
        Me.hpMain.SetShowHelp(Me.txtFilterCh1, True)
        Me.txtFilterCh1.Size = New System.Drawing.Size(130, 13)
        Me.txtFilterCh1.TabIndex = 23
        Me.txtFilterCh1.Text = "undefined - undefined"
        Me.txtFilterCh1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtVCh1
        '
        Me.txtVCh1.BackColor = System.Drawing.SystemColors.Window
        Me.txtVCh1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtVCh1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtVCh1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.txtVCh1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.hpMain.SetHelpKeyword(Me.txtVCh1, "Channel Settings")
        Me.txtVCh1.Location = New System.Drawing.Point(8, 32)
        Me.txtVCh1.Name = "txtVCh1"
        Me.hpMain.SetShowHelp(Me.txtVCh1, True)
        Me.txtVCh1.Size = New System.Drawing.Size(130, 15)
        Me.txtVCh1.TabIndex = 22
        Me.txtVCh1.Text = "-"
        Me.txtVCh1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDUCh1
        '
        Me.lblDUCh1.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblDUCh1, "Channel Settings")
        Me.lblDUCh1.Location = New System.Drawing.Point(8, 83)
        Me.lblDUCh1.Name = "lblDUCh1"
        Me.hpMain.SetShowHelp(Me.lblDUCh1, True)
        Me.lblDUCh1.Size = New System.Drawing.Size(66, 13)
        Me.lblDUCh1.TabIndex = 21
        Me.lblDUCh1.Text = "Display Unit:"
        Me.lblDUCh1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAlarmCh1
        '
        Me.lblAlarmCh1.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblAlarmCh1, "Channel Settings")
        Me.lblAlarmCh1.Location = New System.Drawing.Point(8, 192)
        Me.lblAlarmCh1.Name = "lblAlarmCh1"
        Me.hpMain.SetShowHelp(Me.lblAlarmCh1, True)
        Me.lblAlarmCh1.Size = New System.Drawing.Size(36, 13)
        Me.lblAlarmCh1.TabIndex = 20
        Me.lblAlarmCh1.Text = "Alarm:"
        Me.lblAlarmCh1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbIEPECh1
        '
        Me.gbIEPECh1.Controls.Add(Me.rbIEPEOFF1)
        Me.gbIEPECh1.Controls.Add(Me.rbIEPEON1)
        Me.hpMain.SetHelpKeyword(Me.gbIEPECh1, "Channel Settings")
        Me.gbIEPECh1.Location = New System.Drawing.Point(77, 132)
        Me.gbIEPECh1.Name = "gbIEPECh1"
        Me.hpMain.SetShowHelp(Me.gbIEPECh1, True)
        Me.gbIEPECh1.Size = New System.Drawing.Size(62, 57)
        Me.gbIEPECh1.TabIndex = 19
        Me.gbIEPECh1.TabStop = False
        Me.gbIEPECh1.Text = "IEPE"
        '
        'rbIEPEOFF1
        '
        Me.rbIEPEOFF1.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbIEPEOFF1, "Kanaleinstellungen")
        Me.rbIEPEOFF1.Location = New System.Drawing.Point(6, 36)
        Me.rbIEPEOFF1.Name = "rbIEPEOFF1"
        Me.hpMain.SetShowHelp(Me.rbIEPEOFF1, True)
        Me.rbIEPEOFF1.Size = New System.Drawing.Size(45, 17)
        Me.rbIEPEOFF1.TabIndex = 1
        Me.rbIEPEOFF1.TabStop = True
        Me.rbIEPEOFF1.Text = "OFF"
        Me.rbIEPEOFF1.UseVisualStyleBackColor = True
        '
        'rbIEPEON1
        '
        Me.rbIEPEON1.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbIEPEON1, "Kanaleinstellungen")
        Me.rbIEPEON1.Location = New System.Drawing.Point(6, 19)
        Me.rbIEPEON1.Name = "rbIEPEON1"
        Me.hpMain.SetShowHelp(Me.rbIEPEON1, True)
        Me.rbIEPEON1.Size = New System.Drawing.Size(41, 17)
        Me.rbIEPEON1.TabIndex = 0
        Me.rbIEPEON1.TabStop = True
        Me.rbIEPEON1.Text = "ON"
        Me.rbIEPEON1.UseVisualStyleBackColor = True
        '
        'gbOnCh1
        '
        Me.gbOnCh1.Controls.Add(Me.rbCHOFF1)
        Me.gbOnCh1.Controls.Add(Me.rbCHON1)
        Me.hpMain.SetHelpKeyword(Me.gbOnCh1, "Channel Settings")
        Me.gbOnCh1.Location = New System.Drawing.Point(9, 132)
        Me.gbOnCh1.Name = "gbOnCh1"
        Me.hpMain.SetShowHelp(Me.gbOnCh1, True)
        Me.gbOnCh1.Size = New System.Drawing.Size(62, 57)
        Me.gbOnCh1.TabIndex = 18
        Me.gbOnCh1.TabStop = False
        Me.gbOnCh1.Text = "Channel"
        '
        'rbCHOFF1
        '
        Me.rbCHOFF1.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbCHOFF1, "Kanaleinstellungen")
        Me.rbCHOFF1.Location = New System.Drawing.Point(6, 36)
        Me.rbCHOFF1.Name = "rbCHOFF1"
        Me.hpMain.SetShowHelp(Me.rbCHOFF1, True)
        Me.rbCHOFF1.Size = New System.Drawing.Size(45, 17)
        Me.rbCHOFF1.TabIndex = 1
        Me.rbCHOFF1.TabStop = True
        Me.rbCHOFF1.Text = "OFF"
        Me.rbCHOFF1.UseVisualStyleBackColor = True
        '
        'rbCHON1
        '
        Me.rbCHON1.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbCHON1, "Kanaleinstellungen")
        Me.rbCHON1.Location = New System.Drawing.Point(6, 19)
        Me.rbCHON1.Name = "rbCHON1"
        Me.hpMain.SetShowHelp(Me.rbCHON1, True)
        Me.rbCHON1.Size = New System.Drawing.Size(41, 17)
        Me.rbCHON1.TabIndex = 0
        Me.rbCHON1.TabStop = True
        Me.rbCHON1.Text = "ON"
        Me.rbCHON1.UseVisualStyleBackColor = True
        '
        'lblTHCh1
        '
        Me.lblTHCh1.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblTHCh1, "Channel Settings")
        Me.lblTHCh1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTHCh1.Location = New System.Drawing.Point(8, 212)
        Me.lblTHCh1.Name = "lblTHCh1"
        Me.hpMain.SetShowHelp(Me.lblTHCh1, True)
        Me.lblTHCh1.Size = New System.Drawing.Size(57, 13)
        Me.lblTHCh1.TabIndex = 3
        Me.lblTHCh1.Text = "Threshold:"
        Me.lblTHCh1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTHCh1
        '
        Me.txtTHCh1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.hpMain.SetHelpKeyword(Me.txtTHCh1, "Channel Settings")
        Me.txtTHCh1.Location = New System.Drawing.Point(66, 209)
        Me.txtTHCh1.MaxLength = 5
        Me.txtTHCh1.Name = "txtTHCh1"
        Me.txtTHCh1.ReadOnly = True
        Me.hpMain.SetShowHelp(Me.txtTHCh1, True)
        Me.txtTHCh1.Size = New System.Drawing.Size(41, 20)
        Me.txtTHCh1.TabIndex = 2
        Me.txtTHCh1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'rbAlarmOffCh1
        '
        Me.rbAlarmOffCh1.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbAlarmOffCh1, "Channel Settings")
        Me.rbAlarmOffCh1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbAlarmOffCh1.Location = New System.Drawing.Point(93, 190)
        Me.rbAlarmOffCh1.Name = "rbAlarmOffCh1"
        Me.hpMain.SetShowHelp(Me.rbAlarmOffCh1, True)
        Me.rbAlarmOffCh1.Size = New System.Drawing.Size(45, 17)
        Me.rbAlarmOffCh1.TabIndex = 1
        Me.rbAlarmOffCh1.TabStop = True
        Me.rbAlarmOffCh1.Text = "OFF"
        Me.rbAlarmOffCh1.UseVisualStyleBackColor = True
        '
        'rbAlarmOnCh1
        '
        Me.rbAlarmOnCh1.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbAlarmOnCh1, "Channel Settings")
        Me.rbAlarmOnCh1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbAlarmOnCh1.Location = New System.Drawing.Point(47, 190)
        Me.rbAlarmOnCh1.Name = "rbAlarmOnCh1"
        Me.hpMain.SetShowHelp(Me.rbAlarmOnCh1, True)
        Me.rbAlarmOnCh1.Size = New System.Drawing.Size(41, 17)
        Me.rbAlarmOnCh1.TabIndex = 0
        Me.rbAlarmOnCh1.TabStop = True
        Me.rbAlarmOnCh1.Text = "ON"
        Me.rbAlarmOnCh1.UseVisualStyleBackColor = True
        '
        'lblGainCh1
        '
        Me.lblGainCh1.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblGainCh1, "Channel Settings")
        Me.lblGainCh1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblGainCh1.Location = New System.Drawing.Point(8, 58)
        Me.lblGainCh1.Name = "lblGainCh1"
        Me.hpMain.SetShowHelp(Me.lblGainCh1, True)
        Me.lblGainCh1.Size = New System.Drawing.Size(32, 13)
        Me.lblGainCh1.TabIndex = 12
        Me.lblGainCh1.Text = "Gain:"
        '
        'cbGainCh1
        '
        Me.cbGainCh1.FormattingEnabled = True
        Me.hpMain.SetHelpKeyword(Me.cbGainCh1, "Channel Settings")
        Me.cbGainCh1.Items.AddRange(New Object() {"0 dB", "20 dB", "40 dB", "60 dB"})
        Me.cbGainCh1.Location = New System.Drawing.Point(41, 55)
        Me.cbGainCh1.Name = "cbGainCh1"
        Me.hpMain.SetShowHelp(Me.cbGainCh1, True)
        Me.cbGainCh1.Size = New System.Drawing.Size(54, 21)
        Me.cbGainCh1.TabIndex = 11
        '
        'lblSUCh1
        '
        Me.lblSUCh1.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblSUCh1, "Channel Settings")
        Me.lblSUCh1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSUCh1.Location = New System.Drawing.Point(110, 103)
        Me.lblSUCh1.Name = "lblSUCh1"
        Me.hpMain.SetShowHelp(Me.lblSUCh1, True)
        Me.lblSUCh1.Size = New System.Drawing.Size(28, 26)
        Me.lblSUCh1.TabIndex = 10
        Me.lblSUCh1.Text = "mV" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "m/s²"
        Me.lblSUCh1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSenCH1
        '
        Me.txtSenCH1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.hpMain.SetHelpKeyword(Me.txtSenCH1, "Channel Settings")
        Me.txtSenCH1.Location = New System.Drawing.Point(65, 106)
        Me.txtSenCH1.MaxLength = 6
        Me.txtSenCH1.Name = "txtSenCH1"
        Me.txtSenCH1.ReadOnly = True
        Me.hpMain.SetShowHelp(Me.txtSenCH1, True)
        Me.txtSenCH1.Size = New System.Drawing.Size(42, 20)
        Me.txtSenCH1.TabIndex = 9
        Me.txtSenCH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSenCh1
        '
        Me.lblSenCh1.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblSenCh1, "Channel Settings")
        Me.lblSenCh1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSenCh1.Location = New System.Drawing.Point(8, 109)
        Me.lblSenCh1.Name = "lblSenCh1"
        Me.hpMain.SetShowHelp(Me.lblSenCh1, True)
        Me.lblSenCh1.Size = New System.Drawing.Size(57, 13)
        Me.lblSenCh1.TabIndex = 4
        Me.lblSenCh1.Text = "Sensitivity:"
        Me.lblSenCh1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbDUCh1
        '
        Me.cbDUCh1.FormattingEnabled = True
        Me.hpMain.SetHelpKeyword(Me.cbDUCh1, "Channel Settings")
        Me.cbDUCh1.Items.AddRange(New Object() {"V", "m/s²", "N", "Pa", "kPa"})
        Me.cbDUCh1.Location = New System.Drawing.Point(81, 80)
        Me.cbDUCh1.Name = "cbDUCh1"
        Me.hpMain.SetShowHelp(Me.cbDUCh1, True)
        Me.cbDUCh1.Size = New System.Drawing.Size(56, 21)
        Me.cbDUCh1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(97, 58)
        Me.Label1.Name = "Label1"
        Me.hpMain.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(25, 13)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "HP:"
        '
        'gbCh2
        '
        Me.gbCh2.Controls.Add(Me.Label2)
        Me.gbCh2.Controls.Add(Me.cbxHPCh2)
        Me.gbCh2.Controls.Add(Me.sbCh2)
        Me.gbCh2.Controls.Add(Me.txtFilterCh2)
        Me.gbCh2.Controls.Add(Me.txtVCh2)
        Me.gbCh2.Controls.Add(Me.lblDUCh2)
        Me.gbCh2.Controls.Add(Me.lblAlarmCh2)
        Me.gbCh2.Controls.Add(Me.lblTHCh2)
        Me.gbCh2.Controls.Add(Me.gbIEPECh2)
        Me.gbCh2.Controls.Add(Me.rbAlarmOnCh2)
        Me.gbCh2.Controls.Add(Me.txtTHCh2)
        Me.gbCh2.Controls.Add(Me.gbOnCh2)
        Me.gbCh2.Controls.Add(Me.rbAlarmOffCh2)
        Me.gbCh2.Controls.Add(Me.lblGainCh2)
        Me.gbCh2.Controls.Add(Me.cbGainCh2)
        Me.gbCh2.Controls.Add(Me.lblSUCh2)
        Me.gbCh2.Controls.Add(Me.txtSenCH2)
        Me.gbCh2.Controls.Add(Me.lblSenCh2)
        Me.gbCh2.Controls.Add(Me.cbDUCh2)
        Me.gbCh2.Enabled = False
        Me.hpMain.SetHelpKeyword(Me.gbCh2, "Channel Settings")
        Me.gbCh2.Location = New System.Drawing.Point(158, 6)
        Me.gbCh2.Name = "gbCh2"
        Me.hpMain.SetShowHelp(Me.gbCh2, True)
        Me.gbCh2.Size = New System.Drawing.Size(146, 237)
        Me.gbCh2.TabIndex = 1
        Me.gbCh2.TabStop = False
        Me.gbCh2.Text = "Channel 2"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(97, 58)
        Me.Label2.Name = "Label2"
        Me.hpMain.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(25, 13)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "HP:"
        '
        'cbxHPCh2
        '
        Me.cbxHPCh2.AutoSize = True
        Me.cbxHPCh2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbxHPCh2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cbxHPCh2.Location = New System.Drawing.Point(124, 58)
        Me.cbxHPCh2.Name = "cbxHPCh2"
        Me.hpMain.SetShowHelp(Me.cbxHPCh2, True)
        Me.cbxHPCh2.Size = New System.Drawing.Size(15, 14)
        Me.cbxHPCh2.TabIndex = 27
        Me.cbxHPCh2.UseVisualStyleBackColor = True
        '
        'sbCh2
        '
        Me.sbCh2.BackgroundImage = CType(resources.GetObject("sbCh2.BackgroundImage"), System.Drawing.Image)
        CType(Me.sbCh2,System.Windows.Forms.PictureBox).BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.hpMain.SetHelpKeyword(Me.sbCh2, "Channel Settings")
        CType(Me.sbCh2,System.Windows.Forms.PictureBox).ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.sbCh2.Location = New System.Drawing.Point(8, 48)
        Me.sbCh2.Momentanwert = 0
        Me.sbCh2.Name = "sbCh2"
        Me.hpMain.SetShowHelp(Me.sbCh2, True)
        Me.sbCh2.Size = New System.Drawing.Size(130, 4)
        CType(Me.sbCh2,System.Windows.Forms.PictureBox).TabIndex = 26
        CType(Me.sbCh2,System.Windows.Forms.PictureBox).TabStop = False
        '
        'txtFilterCh2
        '
        Me.txtFilterCh2.BackColor = System.Drawing.SystemColors.Window
        Me.txtFilterCh2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFilterCh2.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.hpMain.SetHelpKeyword(Me.txtFilterCh2, "Channel Settings")
        Me.txtFilterCh2.Location = New System.Drawing.Point(8, 17)
        Me.txtFilterCh2.Name = "txtFilterCh2"
        Me.hpMain.SetShowHelp(Me.txtFilterCh2, True)
        Me.txtFilterCh2.Size = New System.Drawing.Size(130, 13)
        Me.txtFilterCh2.TabIndex = 25
        Me.txtFilterCh2.Text = "undefined - undefined"
        Me.txtFilterCh2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtVCh2
        '
        Me.txtVCh2.BackColor = System.Drawing.SystemColors.Window
        Me.txtVCh2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtVCh2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtVCh2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.txtVCh2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.hpMain.SetHelpKeyword(Me.txtVCh2, "Channel Settings")
        Me.txtVCh2.Location = New System.Drawing.Point(8, 32)
        Me.txtVCh2.Name = "txtVCh2"
        Me.hpMain.SetShowHelp(Me.txtVCh2, True)
        Me.txtVCh2.Size = New System.Drawing.Size(130, 15)
        Me.txtVCh2.TabIndex = 24
        Me.txtVCh2.Text = "-"
        Me.txtVCh2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDUCh2
        '
        Me.lblDUCh2.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblDUCh2, "Channel Settings")
        Me.lblDUCh2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDUCh2.Location = New System.Drawing.Point(8, 83)
        Me.lblDUCh2.Name = "lblDUCh2"
        Me.hpMain.SetShowHelp(Me.lblDUCh2, True)
        Me.lblDUCh2.Size = New System.Drawing.Size(66, 13)
        Me.lblDUCh2.TabIndex = 23
        Me.lblDUCh2.Text = "Display Unit:"
        Me.lblDUCh2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAlarmCh2
        '
        Me.lblAlarmCh2.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblAlarmCh2, "Channel Settings")
        Me.lblAlarmCh2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAlarmCh2.Location = New System.Drawing.Point(8, 192)
        Me.lblAlarmCh2.Name = "lblAlarmCh2"
        Me.hpMain.SetShowHelp(Me.lblAlarmCh2, True)
        Me.lblAlarmCh2.Size = New System.Drawing.Size(36, 13)
        Me.lblAlarmCh2.TabIndex = 22
        Me.lblAlarmCh2.Text = "Alarm:"
        Me.lblAlarmCh2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTHCh2
        '
        Me.lblTHCh2.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblTHCh2, "Channel Settings")
        Me.lblTHCh2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTHCh2.Location = New System.Drawing.Point(8, 212)
        Me.lblTHCh2.Name = "lblTHCh2"
        Me.hpMain.SetShowHelp(Me.lblTHCh2, True)
        Me.lblTHCh2.Size = New System.Drawing.Size(57, 13)
        Me.lblTHCh2.TabIndex = 3
        Me.lblTHCh2.Text = "Threshold:"
        Me.lblTHCh2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbIEPECh2
        '
        Me.gbIEPECh2.Controls.Add(Me.rbIEPEOFF2)
        Me.gbIEPECh2.Controls.Add(Me.rbIEPEON2)
        Me.hpMain.SetHelpKeyword(Me.gbIEPECh2, "Channel Settings")
        Me.gbIEPECh2.Location = New System.Drawing.Point(77, 132)
        Me.gbIEPECh2.Name = "gbIEPECh2"
        Me.hpMain.SetShowHelp(Me.gbIEPECh2, True)
        Me.gbIEPECh2.Size = New System.Drawing.Size(62, 57)
        Me.gbIEPECh2.TabIndex = 21
        Me.gbIEPECh2.TabStop = False
        Me.gbIEPECh2.Text = "IEPE"
        '
        'rbIEPEOFF2
        '
        Me.rbIEPEOFF2.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbIEPEOFF2, "Kanaleinstellungen")
        Me.rbIEPEOFF2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbIEPEOFF2.Location = New System.Drawing.Point(6, 36)
        Me.rbIEPEOFF2.Name = "rbIEPEOFF2"
        Me.hpMain.SetShowHelp(Me.rbIEPEOFF2, True)
        Me.rbIEPEOFF2.Size = New System.Drawing.Size(45, 17)
        Me.rbIEPEOFF2.TabIndex = 1
        Me.rbIEPEOFF2.TabStop = True
        Me.rbIEPEOFF2.Text = "OFF"
        Me.rbIEPEOFF2.UseVisualStyleBackColor = True
        '
        'rbIEPEON2
        '
        Me.rbIEPEON2.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbIEPEON2, "Kanaleinstellungen")
        Me.rbIEPEON2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbIEPEON2.Location = New System.Drawing.Point(6, 19)
        Me.rbIEPEON2.Name = "rbIEPEON2"
        Me.hpMain.SetShowHelp(Me.rbIEPEON2, True)
        Me.rbIEPEON2.Size = New System.Drawing.Size(41, 17)
        Me.rbIEPEON2.TabIndex = 0
        Me.rbIEPEON2.TabStop = True
        Me.rbIEPEON2.Text = "ON"
        Me.rbIEPEON2.UseVisualStyleBackColor = True
        '
        'rbAlarmOnCh2
        '
        Me.rbAlarmOnCh2.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbAlarmOnCh2, "Channel Settings")
        Me.rbAlarmOnCh2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbAlarmOnCh2.Location = New System.Drawing.Point(47, 190)
        Me.rbAlarmOnCh2.Name = "rbAlarmOnCh2"
        Me.hpMain.SetShowHelp(Me.rbAlarmOnCh2, True)
        Me.rbAlarmOnCh2.Size = New System.Drawing.Size(41, 17)
        Me.rbAlarmOnCh2.TabIndex = 0
        Me.rbAlarmOnCh2.TabStop = True
        Me.rbAlarmOnCh2.Text = "ON"
        Me.rbAlarmOnCh2.UseVisualStyleBackColor = True
        '
        'txtTHCh2
        '
        Me.txtTHCh2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.hpMain.SetHelpKeyword(Me.txtTHCh2, "Channel Settings")
        Me.txtTHCh2.Location = New System.Drawing.Point(66, 209)
        Me.txtTHCh2.MaxLength = 5
        Me.txtTHCh2.Name = "txtTHCh2"
        Me.txtTHCh2.ReadOnly = True
        Me.hpMain.SetShowHelp(Me.txtTHCh2, True)
        Me.txtTHCh2.Size = New System.Drawing.Size(41, 20)
        Me.txtTHCh2.TabIndex = 2
        Me.txtTHCh2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'gbOnCh2
        '
        Me.gbOnCh2.Controls.Add(Me.rbCHOFF2)
        Me.gbOnCh2.Controls.Add(Me.rbCHON2)
        Me.hpMain.SetHelpKeyword(Me.gbOnCh2, "Channel Settings")
        Me.gbOnCh2.Location = New System.Drawing.Point(9, 132)
        Me.gbOnCh2.Name = "gbOnCh2"
        Me.hpMain.SetShowHelp(Me.gbOnCh2, True)
        Me.gbOnCh2.Size = New System.Drawing.Size(62, 57)
        Me.gbOnCh2.TabIndex = 20
        Me.gbOnCh2.TabStop = False
        Me.gbOnCh2.Text = "Channel"
        '
        'rbCHOFF2
        '
        Me.rbCHOFF2.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbCHOFF2, "Kanaleinstellungen")
        Me.rbCHOFF2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbCHOFF2.Location = New System.Drawing.Point(6, 36)
        Me.rbCHOFF2.Name = "rbCHOFF2"
        Me.hpMain.SetShowHelp(Me.rbCHOFF2, True)
        Me.rbCHOFF2.Size = New System.Drawing.Size(45, 17)
        Me.rbCHOFF2.TabIndex = 1
        Me.rbCHOFF2.TabStop = True
        Me.rbCHOFF2.Text = "OFF"
        Me.rbCHOFF2.UseVisualStyleBackColor = True
        '
        'rbCHON2
        '
        Me.rbCHON2.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbCHON2, "Kanaleinstellungen")
        Me.rbCHON2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbCHON2.Location = New System.Drawing.Point(6, 19)
        Me.rbCHON2.Name = "rbCHON2"
        Me.hpMain.SetShowHelp(Me.rbCHON2, True)
        Me.rbCHON2.Size = New System.Drawing.Size(41, 17)
        Me.rbCHON2.TabIndex = 0
        Me.rbCHON2.TabStop = True
        Me.rbCHON2.Text = "ON"
        Me.rbCHON2.UseVisualStyleBackColor = True
        '
        'rbAlarmOffCh2
        '
        Me.rbAlarmOffCh2.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbAlarmOffCh2, "Channel Settings")
        Me.rbAlarmOffCh2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbAlarmOffCh2.Location = New System.Drawing.Point(93, 190)
        Me.rbAlarmOffCh2.Name = "rbAlarmOffCh2"
        Me.hpMain.SetShowHelp(Me.rbAlarmOffCh2, True)
        Me.rbAlarmOffCh2.Size = New System.Drawing.Size(45, 17)
        Me.rbAlarmOffCh2.TabIndex = 1
        Me.rbAlarmOffCh2.TabStop = True
        Me.rbAlarmOffCh2.Text = "OFF"
        Me.rbAlarmOffCh2.UseVisualStyleBackColor = True
        '
        'lblGainCh2
        '
        Me.lblGainCh2.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblGainCh2, "Channel Settings")
        Me.lblGainCh2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblGainCh2.Location = New System.Drawing.Point(8, 58)
        Me.lblGainCh2.Name = "lblGainCh2"
        Me.hpMain.SetShowHelp(Me.lblGainCh2, True)
        Me.lblGainCh2.Size = New System.Drawing.Size(32, 13)
        Me.lblGainCh2.TabIndex = 12
        Me.lblGainCh2.Text = "Gain:"
        '
        'cbGainCh2
        '
        Me.cbGainCh2.FormattingEnabled = True
        Me.hpMain.SetHelpKeyword(Me.cbGainCh2, "Channel Settings")
        Me.cbGainCh2.Items.AddRange(New Object() {"0 dB", "20 dB", "40 dB", "60 dB"})
        Me.cbGainCh2.Location = New System.Drawing.Point(41, 55)
        Me.cbGainCh2.Name = "cbGainCh2"
        Me.hpMain.SetShowHelp(Me.cbGainCh2, True)
        Me.cbGainCh2.Size = New System.Drawing.Size(54, 21)
        Me.cbGainCh2.TabIndex = 11
        '
        'lblSUCh2
        '
        Me.lblSUCh2.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblSUCh2, "Channel Settings")
        Me.lblSUCh2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSUCh2.Location = New System.Drawing.Point(110, 103)
        Me.lblSUCh2.Name = "lblSUCh2"
        Me.hpMain.SetShowHelp(Me.lblSUCh2, True)
        Me.lblSUCh2.Size = New System.Drawing.Size(28, 26)
        Me.lblSUCh2.TabIndex = 10
        Me.lblSUCh2.Text = "mV" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "m/s²"
        Me.lblSUCh2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSenCH2
        '
        Me.txtSenCH2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.hpMain.SetHelpKeyword(Me.txtSenCH2, "Channel Settings")
        Me.txtSenCH2.Location = New System.Drawing.Point(65, 106)
        Me.txtSenCH2.MaxLength = 6
        Me.txtSenCH2.Name = "txtSenCH2"
        Me.txtSenCH2.ReadOnly = True
        Me.hpMain.SetShowHelp(Me.txtSenCH2, True)
        Me.txtSenCH2.Size = New System.Drawing.Size(42, 20)
        Me.txtSenCH2.TabIndex = 9
        Me.txtSenCH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSenCh2
        '
        Me.lblSenCh2.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblSenCh2, "Channel Settings")
        Me.lblSenCh2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSenCh2.Location = New System.Drawing.Point(8, 109)
        Me.lblSenCh2.Name = "lblSenCh2"
        Me.hpMain.SetShowHelp(Me.lblSenCh2, True)
        Me.lblSenCh2.Size = New System.Drawing.Size(57, 13)
        Me.lblSenCh2.TabIndex = 4
        Me.lblSenCh2.Text = "Sensitivity:"
        Me.lblSenCh2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbDUCh2
        '
        Me.cbDUCh2.FormattingEnabled = True
        Me.hpMain.SetHelpKeyword(Me.cbDUCh2, "Channel Settings")
        Me.cbDUCh2.Items.AddRange(New Object() {"V", "m/s²", "N", "Pa", "kPa"})
        Me.cbDUCh2.Location = New System.Drawing.Point(81, 80)
        Me.cbDUCh2.Name = "cbDUCh2"
        Me.hpMain.SetShowHelp(Me.cbDUCh2, True)
        Me.cbDUCh2.Size = New System.Drawing.Size(56, 21)
        Me.cbDUCh2.TabIndex = 1
        '
        'gbCh7
        '
        Me.gbCh7.Controls.Add(Me.Label8)
        Me.gbCh7.Controls.Add(Me.cbxHPCh7)
        Me.gbCh7.Controls.Add(Me.sbCh7)
        Me.gbCh7.Controls.Add(Me.txtFilterCh7)
        Me.gbCh7.Controls.Add(Me.txtVCh7)
        Me.gbCh7.Controls.Add(Me.lblDUCh7)
        Me.gbCh7.Controls.Add(Me.lblAlarmCh7)
        Me.gbCh7.Controls.Add(Me.lblTHCh7)
        Me.gbCh7.Controls.Add(Me.gbIEPECh7)
        Me.gbCh7.Controls.Add(Me.txtTHCh7)
        Me.gbCh7.Controls.Add(Me.gbOnCh7)
        Me.gbCh7.Controls.Add(Me.rbAlarmOffCh7)
        Me.gbCh7.Controls.Add(Me.rbAlarmOnCh7)
        Me.gbCh7.Controls.Add(Me.lblGainCh7)
        Me.gbCh7.Controls.Add(Me.cbGainCh7)
        Me.gbCh7.Controls.Add(Me.lblSUCh7)
        Me.gbCh7.Controls.Add(Me.txtSenCH7)
        Me.gbCh7.Controls.Add(Me.lblSenCh7)
        Me.gbCh7.Controls.Add(Me.cbDUCh7)
        Me.gbCh7.Enabled = False
        Me.hpMain.SetHelpKeyword(Me.gbCh7, "Channel Settings")
        Me.gbCh7.Location = New System.Drawing.Point(310, 249)
        Me.gbCh7.Name = "gbCh7"
        Me.hpMain.SetShowHelp(Me.gbCh7, True)
        Me.gbCh7.Size = New System.Drawing.Size(146, 237)
        Me.gbCh7.TabIndex = 6
        Me.gbCh7.TabStop = False
        Me.gbCh7.Text = "Channel 7"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(97, 58)
        Me.Label8.Name = "Label8"
        Me.hpMain.SetShowHelp(Me.Label8, True)
        Me.Label8.Size = New System.Drawing.Size(25, 13)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "HP:"
        '
        'cbxHPCh7
        '
        Me.cbxHPCh7.AutoSize = True
        Me.cbxHPCh7.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbxHPCh7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cbxHPCh7.Location = New System.Drawing.Point(124, 58)
        Me.cbxHPCh7.Name = "cbxHPCh7"
        Me.hpMain.SetShowHelp(Me.cbxHPCh7, True)
        Me.cbxHPCh7.Size = New System.Drawing.Size(15, 14)
        Me.cbxHPCh7.TabIndex = 28
        Me.cbxHPCh7.UseVisualStyleBackColor = True
        '
        'sbCh7
        '
        Me.sbCh7.BackgroundImage = CType(resources.GetObject("sbCh7.BackgroundImage"), System.Drawing.Image)
        CType(Me.sbCh7,System.Windows.Forms.PictureBox).BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.hpMain.SetHelpKeyword(Me.sbCh7, "Channel Settings")
        CType(Me.sbCh7,System.Windows.Forms.PictureBox).ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.sbCh7.Location = New System.Drawing.Point(8, 48)
        Me.sbCh7.Momentanwert = 0
        Me.sbCh7.Name = "sbCh7"
        Me.hpMain.SetShowHelp(Me.sbCh7, True)
        Me.sbCh7.Size = New System.Drawing.Size(130, 4)
        CType(Me.sbCh7,System.Windows.Forms.PictureBox).TabIndex = 27
        CType(Me.sbCh7,System.Windows.Forms.PictureBox).TabStop = False
        '
        'txtFilterCh7
        '
        Me.txtFilterCh7.BackColor = System.Drawing.SystemColors.Window
        Me.txtFilterCh7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFilterCh7.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.hpMain.SetHelpKeyword(Me.txtFilterCh7, "Channel Settings")
        Me.txtFilterCh7.Location = New System.Drawing.Point(8, 17)
        Me.txtFilterCh7.Name = "txtFilterCh7"
        Me.hpMain.SetShowHelp(Me.txtFilterCh7, True)
        Me.txtFilterCh7.Size = New System.Drawing.Size(130, 13)
        Me.txtFilterCh7.TabIndex = 26
        Me.txtFilterCh7.Text = "undefined - undefined"
        Me.txtFilterCh7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtVCh7
        '
        Me.txtVCh7.BackColor = System.Drawing.SystemColors.Window
        Me.txtVCh7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtVCh7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtVCh7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.txtVCh7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.hpMain.SetHelpKeyword(Me.txtVCh7, "Channel Settings")
        Me.txtVCh7.Location = New System.Drawing.Point(8, 32)
        Me.txtVCh7.Name = "txtVCh7"
        Me.hpMain.SetShowHelp(Me.txtVCh7, True)
        Me.txtVCh7.Size = New System.Drawing.Size(130, 15)
        Me.txtVCh7.TabIndex = 25
        Me.txtVCh7.Text = "-"
        Me.txtVCh7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDUCh7
        '
        Me.lblDUCh7.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblDUCh7, "Channel Settings")
        Me.lblDUCh7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDUCh7.Location = New System.Drawing.Point(8, 83)
        Me.lblDUCh7.Name = "lblDUCh7"
        Me.hpMain.SetShowHelp(Me.lblDUCh7, True)
        Me.lblDUCh7.Size = New System.Drawing.Size(66, 13)
        Me.lblDUCh7.TabIndex = 24
        Me.lblDUCh7.Text = "Display Unit:"
        Me.lblDUCh7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAlarmCh7
        '
        Me.lblAlarmCh7.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblAlarmCh7, "Channel Settings")
        Me.lblAlarmCh7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAlarmCh7.Location = New System.Drawing.Point(8, 192)
        Me.lblAlarmCh7.Name = "lblAlarmCh7"
        Me.hpMain.SetShowHelp(Me.lblAlarmCh7, True)
        Me.lblAlarmCh7.Size = New System.Drawing.Size(36, 13)
        Me.lblAlarmCh7.TabIndex = 22
        Me.lblAlarmCh7.Text = "Alarm:"
        Me.lblAlarmCh7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTHCh7
        '
        Me.lblTHCh7.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblTHCh7, "Channel Settings")
        Me.lblTHCh7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTHCh7.Location = New System.Drawing.Point(8, 212)
        Me.lblTHCh7.Name = "lblTHCh7"
        Me.hpMain.SetShowHelp(Me.lblTHCh7, True)
        Me.lblTHCh7.Size = New System.Drawing.Size(57, 13)
        Me.lblTHCh7.TabIndex = 3
        Me.lblTHCh7.Text = "Threshold:"
        Me.lblTHCh7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbIEPECh7
        '
        Me.gbIEPECh7.Controls.Add(Me.rbIEPEOFF7)
        Me.gbIEPECh7.Controls.Add(Me.rbIEPEON7)
        Me.hpMain.SetHelpKeyword(Me.gbIEPECh7, "Channel Settings")
        Me.gbIEPECh7.Location = New System.Drawing.Point(77, 132)
        Me.gbIEPECh7.Name = "gbIEPECh7"
        Me.hpMain.SetShowHelp(Me.gbIEPECh7, True)
        Me.gbIEPECh7.Size = New System.Drawing.Size(62, 57)
        Me.gbIEPECh7.TabIndex = 21
        Me.gbIEPECh7.TabStop = False
        Me.gbIEPECh7.Text = "IEPE"
        '
        'rbIEPEOFF7
        '
        Me.rbIEPEOFF7.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbIEPEOFF7, "Kanaleinstellungen")
        Me.rbIEPEOFF7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbIEPEOFF7.Location = New System.Drawing.Point(6, 36)
        Me.rbIEPEOFF7.Name = "rbIEPEOFF7"
        Me.hpMain.SetShowHelp(Me.rbIEPEOFF7, True)
        Me.rbIEPEOFF7.Size = New System.Drawing.Size(45, 17)
        Me.rbIEPEOFF7.TabIndex = 1
        Me.rbIEPEOFF7.TabStop = True
        Me.rbIEPEOFF7.Text = "OFF"
        Me.rbIEPEOFF7.UseVisualStyleBackColor = True
        '
        'rbIEPEON7
        '
        Me.rbIEPEON7.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.rbIEPEON7, "Kanaleinstellungen")
        Me.rbIEPEON7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbIEPEON7.Location = New System.Drawing.Point(6, 19)
        Me.rbIEPEON7.Name = "rbIEPEON7"
        Me.hpMain.SetShowHelp(Me.rbIEPEON7, True)
        Me.rbIEPEON7.Size = New System.Drawing.Size(41, 17)
        Me.rbIEPEON7.TabIndex = 0
        Me.rbIEPEON7.TabStop = True
        Me.rbIEPEON7.Text = "ON"
        Me.rbIEPEON7.UseVisualStyleBackColor = True
        '
        'txtTHCh7
        '
        Me.txtTHCh7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.hpMain.SetHelpKeyword(Me.txtTHCh7, "Channel Settings")
        Me.txtTHCh7.Location = New System.Drawing.Point(66, 209)
        Me.txtTHCh7.MaxLength = 5
        Me.txtTHCh7.Name = "txtTHCh7"
        Me.txtTHCh7.ReadOnly = True
    End Sub

#End Region

End Class
