Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
<System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.tvDevices = New System.Windows.Forms.TreeView
        Me.tcFormMain = New System.Windows.Forms.TabControl
        Me.tpDevice = New System.Windows.Forms.TabPage
        Me.gbDevices = New System.Windows.Forms.GroupBox
        Me.dgvDevices = New System.Windows.Forms.DataGridView
        Me.gbSelDevice = New System.Windows.Forms.GroupBox
        Me.lblTemp = New System.Windows.Forms.Label
        Me.txtTemp = New System.Windows.Forms.TextBox
        Me.txtBaudrate = New System.Windows.Forms.TextBox
        Me.txtComPort = New System.Windows.Forms.TextBox
        Me.gbOverloadlimits = New System.Windows.Forms.GroupBox
        Me.cbOLOutput = New System.Windows.Forms.ComboBox
        Me.cbOLSensor = New System.Windows.Forms.ComboBox
        Me.lblOLLOutput = New System.Windows.Forms.Label
        Me.lblOLLSensor = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtNBR = New System.Windows.Forms.TextBox
        Me.gbLock = New System.Windows.Forms.GroupBox
        Me.rbLockall = New System.Windows.Forms.RadioButton
        Me.rbUnlockall = New System.Windows.Forms.RadioButton
        Me.gbCalData = New System.Windows.Forms.GroupBox
        Me.dgvCalData = New System.Windows.Forms.DataGridView
        Me.gbAlternatingDisplay = New System.Windows.Forms.GroupBox
        Me.cbChNbr = New System.Windows.Forms.ComboBox
        Me.lblStopCH2 = New System.Windows.Forms.Label
        Me.lblStopCH1 = New System.Windows.Forms.Label
        Me.rbADoff = New System.Windows.Forms.RadioButton
        Me.rbADon = New System.Windows.Forms.RadioButton
        Me.gbBeeper = New System.Windows.Forms.GroupBox
        Me.rbBeepoff = New System.Windows.Forms.RadioButton
        Me.rbBeepon = New System.Windows.Forms.RadioButton
        Me.gbDisplayModus = New System.Windows.Forms.GroupBox
        Me.rbPEAK = New System.Windows.Forms.RadioButton
        Me.rbRMS = New System.Windows.Forms.RadioButton
        Me.gbKeylock = New System.Windows.Forms.GroupBox
        Me.rbKLoff = New System.Windows.Forms.RadioButton
        Me.rbKLon = New System.Windows.Forms.RadioButton
        Me.cbSerNo = New System.Windows.Forms.ComboBox
        Me.lblName = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblSerNo = New System.Windows.Forms.Label
        Me.lblBaudrate = New System.Windows.Forms.Label
        Me.lblComPort = New System.Windows.Forms.Label
        Me.gbActions = New System.Windows.Forms.GroupBox
        Me.btnTempEvents = New System.Windows.Forms.Button
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.btnCheckTeds = New System.Windows.Forms.Button
        Me.btnChangeName = New System.Windows.Forms.Button
        Me.btnLoad = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.tpDeviceChannels = New System.Windows.Forms.TabPage
        Me.gbCh1 = New System.Windows.Forms.GroupBox
        Me.cbxHPCh1 = New System.Windows.Forms.CheckBox
        Me.sbCh1 = New SaturationBar.SaturationBar
        Me.txtFilterCh1 = New System.Windows.Forms.TextBox
        Me.txtVCh1 = New System.Windows.Forms.TextBox
        Me.lblDUCh1 = New System.Windows.Forms.Label
        Me.lblAlarmCh1 = New System.Windows.Forms.Label
        Me.gbIEPECh1 = New System.Windows.Forms.GroupBox
        Me.rbIEPEOFF1 = New System.Windows.Forms.RadioButton
        Me.rbIEPEON1 = New System.Windows.Forms.RadioButton
        Me.gbOnCh1 = New System.Windows.Forms.GroupBox
        Me.rbCHOFF1 = New System.Windows.Forms.RadioButton
        Me.rbCHON1 = New System.Windows.Forms.RadioButton
        Me.lblTHCh1 = New System.Windows.Forms.Label
        Me.txtTHCh1 = New System.Windows.Forms.TextBox
        Me.rbAlarmOffCh1 = New System.Windows.Forms.RadioButton
        Me.rbAlarmOnCh1 = New System.Windows.Forms.RadioButton
        Me.lblGainCh1 = New System.Windows.Forms.Label
        Me.cbGainCh1 = New System.Windows.Forms.ComboBox
        Me.lblSUCh1 = New System.Windows.Forms.Label
        Me.txtSenCH1 = New System.Windows.Forms.TextBox
        Me.lblSenCh1 = New System.Windows.Forms.Label
        Me.cbDUCh1 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.gbCh2 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cbxHPCh2 = New System.Windows.Forms.CheckBox
        Me.sbCh2 = New SaturationBar.SaturationBar
        Me.txtFilterCh2 = New System.Windows.Forms.TextBox
        Me.txtVCh2 = New System.Windows.Forms.TextBox
        Me.lblDUCh2 = New System.Windows.Forms.Label
        Me.lblAlarmCh2 = New System.Windows.Forms.Label
        Me.lblTHCh2 = New System.Windows.Forms.Label
        Me.gbIEPECh2 = New System.Windows.Forms.GroupBox
        Me.rbIEPEOFF2 = New System.Windows.Forms.RadioButton
        Me.rbIEPEON2 = New System.Windows.Forms.RadioButton
        Me.rbAlarmOnCh2 = New System.Windows.Forms.RadioButton
        Me.txtTHCh2 = New System.Windows.Forms.TextBox
        Me.gbOnCh2 = New System.Windows.Forms.GroupBox
        Me.rbCHOFF2 = New System.Windows.Forms.RadioButton
        Me.rbCHON2 = New System.Windows.Forms.RadioButton
        Me.rbAlarmOffCh2 = New System.Windows.Forms.RadioButton
        Me.lblGainCh2 = New System.Windows.Forms.Label
        Me.cbGainCh2 = New System.Windows.Forms.ComboBox
        Me.lblSUCh2 = New System.Windows.Forms.Label
        Me.txtSenCH2 = New System.Windows.Forms.TextBox
        Me.lblSenCh2 = New System.Windows.Forms.Label
        Me.cbDUCh2 = New System.Windows.Forms.ComboBox
        Me.gbCh7 = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.cbxHPCh7 = New System.Windows.Forms.CheckBox
        Me.sbCh7 = New SaturationBar.SaturationBar
        Me.txtFilterCh7 = New System.Windows.Forms.TextBox
        Me.txtVCh7 = New System.Windows.Forms.TextBox
        Me.lblDUCh7 = New System.Windows.Forms.Label
        Me.lblAlarmCh7 = New System.Windows.Forms.Label
        Me.lblTHCh7 = New System.Windows.Forms.Label
        Me.gbIEPECh7 = New System.Windows.Forms.GroupBox
        Me.rbIEPEOFF7 = New System.Windows.Forms.RadioButton
        Me.rbIEPEON7 = New System.Windows.Forms.RadioButton
        Me.txtTHCh7 = New System.Windows.Forms.TextBox
        Me.gbOnCh7 = New System.Windows.Forms.GroupBox
        Me.rbCHOFF7 = New System.Windows.Forms.RadioButton
        Me.rbCHON7 = New System.Windows.Forms.RadioButton
        Me.rbAlarmOffCh7 = New System.Windows.Forms.RadioButton
        Me.rbAlarmOnCh7 = New System.Windows.Forms.RadioButton
        Me.lblGainCh7 = New System.Windows.Forms.Label
        Me.cbGainCh7 = New System.Windows.Forms.ComboBox
        Me.lblSUCh7 = New System.Windows.Forms.Label
        Me.txtSenCH7 = New System.Windows.Forms.TextBox
        Me.lblSenCh7 = New System.Windows.Forms.Label
        Me.cbDUCh7 = New System.Windows.Forms.ComboBox
        Me.gbCh6 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cbxHPCh6 = New System.Windows.Forms.CheckBox
        Me.sbCh6 = New SaturationBar.SaturationBar
        Me.txtFilterCh6 = New System.Windows.Forms.TextBox
        Me.txtVCh6 = New System.Windows.Forms.TextBox
        Me.lblDUCh6 = New System.Windows.Forms.Label
        Me.lblAlarmCh6 = New System.Windows.Forms.Label
        Me.lblTHCh6 = New System.Windows.Forms.Label
        Me.gbIEPECh6 = New System.Windows.Forms.GroupBox
        Me.rbIEPEOFF6 = New System.Windows.Forms.RadioButton
        Me.rbIEPEON6 = New System.Windows.Forms.RadioButton
        Me.txtTHCh6 = New System.Windows.Forms.TextBox
        Me.gbOnCh6 = New System.Windows.Forms.GroupBox
        Me.rbCHOFF6 = New System.Windows.Forms.RadioButton
        Me.rbCHON6 = New System.Windows.Forms.RadioButton
        Me.rbAlarmOffCh6 = New System.Windows.Forms.RadioButton
        Me.rbAlarmOnCh6 = New System.Windows.Forms.RadioButton
        Me.lblGainCh6 = New System.Windows.Forms.Label
        Me.cbGainCh6 = New System.Windows.Forms.ComboBox
        Me.lblSUCh6 = New System.Windows.Forms.Label
        Me.txtSenCH6 = New System.Windows.Forms.TextBox
        Me.lblSenCh6 = New System.Windows.Forms.Label
        Me.cbDUCh6 = New System.Windows.Forms.ComboBox
        Me.gbCh3 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cbxHPCh3 = New System.Windows.Forms.CheckBox
        Me.sbCh3 = New SaturationBar.SaturationBar
        Me.txtFilterCh3 = New System.Windows.Forms.TextBox
        Me.txtVCh3 = New System.Windows.Forms.TextBox
        Me.lblDUCh3 = New System.Windows.Forms.Label
        Me.lblAlarmCh3 = New System.Windows.Forms.Label
        Me.rbAlarmOffCh3 = New System.Windows.Forms.RadioButton
        Me.lblTHCh3 = New System.Windows.Forms.Label
        Me.gbIEPECh3 = New System.Windows.Forms.GroupBox
        Me.rbIEPEOFF3 = New System.Windows.Forms.RadioButton
        Me.rbIEPEON3 = New System.Windows.Forms.RadioButton
        Me.txtTHCh3 = New System.Windows.Forms.TextBox
        Me.gbOnCh3 = New System.Windows.Forms.GroupBox
        Me.rbCHOFF3 = New System.Windows.Forms.RadioButton
        Me.rbCHON3 = New System.Windows.Forms.RadioButton
        Me.rbAlarmOnCh3 = New System.Windows.Forms.RadioButton
        Me.lblGainCh3 = New System.Windows.Forms.Label
        Me.cbGainCh3 = New System.Windows.Forms.ComboBox
        Me.lblSUCh3 = New System.Windows.Forms.Label
        Me.txtSenCH3 = New System.Windows.Forms.TextBox
        Me.lblSenCh3 = New System.Windows.Forms.Label
        Me.cbDUCh3 = New System.Windows.Forms.ComboBox
        Me.gbCh8 = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.cbxHPCh8 = New System.Windows.Forms.CheckBox
        Me.sbCh8 = New SaturationBar.SaturationBar
        Me.txtFilterCh8 = New System.Windows.Forms.TextBox
        Me.txtVCh8 = New System.Windows.Forms.TextBox
        Me.lblDUCh8 = New System.Windows.Forms.Label
        Me.lblAlarmCh8 = New System.Windows.Forms.Label
        Me.lblTHCh8 = New System.Windows.Forms.Label
        Me.gbIEPECh8 = New System.Windows.Forms.GroupBox
        Me.rbIEPEOFF8 = New System.Windows.Forms.RadioButton
        Me.rbIEPEON8 = New System.Windows.Forms.RadioButton
        Me.txtTHCh8 = New System.Windows.Forms.TextBox
        Me.gbOnCh8 = New System.Windows.Forms.GroupBox
        Me.rbCHOFF8 = New System.Windows.Forms.RadioButton
        Me.rbCHON8 = New System.Windows.Forms.RadioButton
        Me.rbAlarmOffCh8 = New System.Windows.Forms.RadioButton
        Me.rbAlarmOnCh8 = New System.Windows.Forms.RadioButton
        Me.lblGainCh8 = New System.Windows.Forms.Label
        Me.cbGainCh8 = New System.Windows.Forms.ComboBox
        Me.lblSUCh8 = New System.Windows.Forms.Label
        Me.txtSenCH8 = New System.Windows.Forms.TextBox
        Me.lblSenCh8 = New System.Windows.Forms.Label
        Me.cbDUCh8 = New System.Windows.Forms.ComboBox
        Me.gbCh5 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cbxHPCh5 = New System.Windows.Forms.CheckBox
        Me.sbCh5 = New SaturationBar.SaturationBar
        Me.txtFilterCh5 = New System.Windows.Forms.TextBox
        Me.txtVCh5 = New System.Windows.Forms.TextBox
        Me.lblDUCh5 = New System.Windows.Forms.Label
        Me.lblAlarmCh5 = New System.Windows.Forms.Label
        Me.lblTHCh5 = New System.Windows.Forms.Label
        Me.gbIEPECh5 = New System.Windows.Forms.GroupBox
        Me.rbIEPEOFF5 = New System.Windows.Forms.RadioButton
        Me.rbIEPEON5 = New System.Windows.Forms.RadioButton
        Me.txtTHCh5 = New System.Windows.Forms.TextBox
        Me.gbOnCh5 = New System.Windows.Forms.GroupBox
        Me.rbCHOFF5 = New System.Windows.Forms.RadioButton
        Me.rbCHON5 = New System.Windows.Forms.RadioButton
        Me.rbAlarmOffCh5 = New System.Windows.Forms.RadioButton
        Me.rbAlarmOnCh5 = New System.Windows.Forms.RadioButton
        Me.lblGainCh5 = New System.Windows.Forms.Label
        Me.cbGainCh5 = New System.Windows.Forms.ComboBox
        Me.lblSUCh5 = New System.Windows.Forms.Label
        Me.txtSenCH5 = New System.Windows.Forms.TextBox
        Me.lblSenCh5 = New System.Windows.Forms.Label
        Me.cbDUCh5 = New System.Windows.Forms.ComboBox
        Me.gbCh4 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cbxHPCh4 = New System.Windows.Forms.CheckBox
        Me.sbCh4 = New SaturationBar.SaturationBar
        Me.txtFilterCh4 = New System.Windows.Forms.TextBox
        Me.txtVCh4 = New System.Windows.Forms.TextBox
        Me.lblDUCh4 = New System.Windows.Forms.Label
        Me.lblAlarmCh4 = New System.Windows.Forms.Label
        Me.lblTHCh4 = New System.Windows.Forms.Label
        Me.gbIEPECh4 = New System.Windows.Forms.GroupBox
        Me.rbIEPEOFF4 = New System.Windows.Forms.RadioButton
        Me.rbIEPEON4 = New System.Windows.Forms.RadioButton
        Me.txtTHCh4 = New System.Windows.Forms.TextBox
        Me.gbOnCh4 = New System.Windows.Forms.GroupBox
        Me.rbCHOFF4 = New System.Windows.Forms.RadioButton
        Me.rbCHON4 = New System.Windows.Forms.RadioButton
        Me.rbAlarmOffCh4 = New System.Windows.Forms.RadioButton
        Me.rbAlarmOnCh4 = New System.Windows.Forms.RadioButton
        Me.lblGainCh4 = New System.Windows.Forms.Label
        Me.cbGainCh4 = New System.Windows.Forms.ComboBox
        Me.lblSUCh4 = New System.Windows.Forms.Label
        Me.txtSenCH4 = New System.Windows.Forms.TextBox
        Me.lblSenCh4 = New System.Windows.Forms.Label
        Me.cbDUCh4 = New System.Windows.Forms.ComboBox
        Me.tpChannels = New System.Windows.Forms.TabPage
        Me.dgvChannels = New System.Windows.Forms.DataGridView
        Me.msFormMain = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SettingsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ProductKeyToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.M208ManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VersionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ssFormMain = New System.Windows.Forms.StatusStrip
        Me.tsslblAction = New System.Windows.Forms.ToolStripStatusLabel
        Me.tspbAction = New System.Windows.Forms.ToolStripProgressBar
        Me.tDeviceChannelsUpdater = New System.Windows.Forms.Timer(Me.components)
        Me.niMain = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.hpMain = New System.Windows.Forms.HelpProvider
        Me.ttSaturation = New System.Windows.Forms.ToolTip(Me.components)
        Me.tTempWatcher = New System.Windows.Forms.Timer(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.tcFormMain.SuspendLayout()
        Me.tpDevice.SuspendLayout()
        Me.gbDevices.SuspendLayout()
        CType(Me.dgvDevices, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbSelDevice.SuspendLayout()
        Me.gbOverloadlimits.SuspendLayout()
        Me.gbLock.SuspendLayout()
        Me.gbCalData.SuspendLayout()
        CType(Me.dgvCalData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbAlternatingDisplay.SuspendLayout()
        Me.gbBeeper.SuspendLayout()
        Me.gbDisplayModus.SuspendLayout()
        Me.gbKeylock.SuspendLayout()
        Me.gbActions.SuspendLayout()
        Me.tpDeviceChannels.SuspendLayout()
        Me.gbCh1.SuspendLayout()
        CType(Me.sbCh1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbIEPECh1.SuspendLayout()
        Me.gbOnCh1.SuspendLayout()
        Me.gbCh2.SuspendLayout()
        CType(Me.sbCh2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbIEPECh2.SuspendLayout()
        Me.gbOnCh2.SuspendLayout()
        Me.gbCh7.SuspendLayout()
        CType(Me.sbCh7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbIEPECh7.SuspendLayout()
        Me.gbOnCh7.SuspendLayout()
        Me.gbCh6.SuspendLayout()
        CType(Me.sbCh6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbIEPECh6.SuspendLayout()
        Me.gbOnCh6.SuspendLayout()
        Me.gbCh3.SuspendLayout()
        CType(Me.sbCh3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbIEPECh3.SuspendLayout()
        Me.gbOnCh3.SuspendLayout()
        Me.gbCh8.SuspendLayout()
        CType(Me.sbCh8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbIEPECh8.SuspendLayout()
        Me.gbOnCh8.SuspendLayout()
        Me.gbCh5.SuspendLayout()
        CType(Me.sbCh5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbIEPECh5.SuspendLayout()
        Me.gbOnCh5.SuspendLayout()
        Me.gbCh4.SuspendLayout()
        CType(Me.sbCh4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbIEPECh4.SuspendLayout()
        Me.gbOnCh4.SuspendLayout()
        Me.tpChannels.SuspendLayout()
        CType(Me.dgvChannels, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.msFormMain.SuspendLayout()
        Me.ssFormMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 24)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.tvDevices)
        Me.hpMain.SetShowHelp(Me.SplitContainer1.Panel1, True)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.tcFormMain)
        Me.hpMain.SetShowHelp(Me.SplitContainer1.Panel2, True)
        Me.hpMain.SetShowHelp(Me.SplitContainer1, True)
        Me.SplitContainer1.Size = New System.Drawing.Size(784, 518)
        Me.SplitContainer1.SplitterDistance = 158
        Me.SplitContainer1.TabIndex = 4
        '
        'tvDevices
        '
        Me.tvDevices.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvDevices.Location = New System.Drawing.Point(0, 0)
        Me.tvDevices.Name = "tvDevices"
        Me.hpMain.SetShowHelp(Me.tvDevices, True)
        Me.tvDevices.ShowNodeToolTips = True
        Me.tvDevices.Size = New System.Drawing.Size(158, 518)
        Me.tvDevices.TabIndex = 2
        '
        'tcFormMain
        '
        Me.tcFormMain.Controls.Add(Me.tpDevice)
        Me.tcFormMain.Controls.Add(Me.tpDeviceChannels)
        Me.tcFormMain.Controls.Add(Me.tpChannels)
        Me.tcFormMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcFormMain.Location = New System.Drawing.Point(0, 0)
        Me.tcFormMain.Multiline = True
        Me.tcFormMain.Name = "tcFormMain"
        Me.tcFormMain.SelectedIndex = 0
        Me.hpMain.SetShowHelp(Me.tcFormMain, True)
        Me.tcFormMain.Size = New System.Drawing.Size(622, 518)
        Me.tcFormMain.TabIndex = 1
        '
        'tpDevice
        '
        Me.tpDevice.Controls.Add(Me.gbDevices)
        Me.tpDevice.Controls.Add(Me.gbSelDevice)
        Me.tpDevice.Controls.Add(Me.gbActions)
        Me.tpDevice.Location = New System.Drawing.Point(4, 22)
        Me.tpDevice.Name = "tpDevice"
        Me.tpDevice.Padding = New System.Windows.Forms.Padding(3)
        Me.hpMain.SetShowHelp(Me.tpDevice, True)
        Me.tpDevice.Size = New System.Drawing.Size(614, 492)
        Me.tpDevice.TabIndex = 0
        Me.tpDevice.Text = "Devices"
        Me.tpDevice.UseVisualStyleBackColor = True
        '
        'gbDevices
        '
        Me.gbDevices.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbDevices.Controls.Add(Me.dgvDevices)
        Me.gbDevices.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.gbDevices.Location = New System.Drawing.Point(6, 258)
        Me.gbDevices.Name = "gbDevices"
        Me.hpMain.SetShowHelp(Me.gbDevices, True)
        Me.gbDevices.Size = New System.Drawing.Size(602, 226)
        Me.gbDevices.TabIndex = 0
        Me.gbDevices.TabStop = False
        Me.gbDevices.Text = "Device List"
        '
        'dgvDevices
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDevices.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvDevices.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDevices.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgvDevices.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hpMain.SetHelpKeyword(Me.dgvDevices, "Device Settings")
        Me.hpMain.SetHelpNavigator(Me.dgvDevices, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.dgvDevices.Location = New System.Drawing.Point(3, 16)
        Me.dgvDevices.Name = "dgvDevices"
        Me.dgvDevices.ReadOnly = True
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDevices.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.hpMain.SetShowHelp(Me.dgvDevices, True)
        Me.dgvDevices.Size = New System.Drawing.Size(596, 207)
        Me.dgvDevices.TabIndex = 0
        '
        'gbSelDevice
        '
        Me.gbSelDevice.Controls.Add(Me.lblTemp)
        Me.gbSelDevice.Controls.Add(Me.txtTemp)
        Me.gbSelDevice.Controls.Add(Me.txtBaudrate)
        Me.gbSelDevice.Controls.Add(Me.txtComPort)
        Me.gbSelDevice.Controls.Add(Me.gbOverloadlimits)
        Me.gbSelDevice.Controls.Add(Me.Label6)
        Me.gbSelDevice.Controls.Add(Me.txtNBR)
        Me.gbSelDevice.Controls.Add(Me.gbLock)
        Me.gbSelDevice.Controls.Add(Me.gbCalData)
        Me.gbSelDevice.Controls.Add(Me.gbAlternatingDisplay)
        Me.gbSelDevice.Controls.Add(Me.gbBeeper)
        Me.gbSelDevice.Controls.Add(Me.gbDisplayModus)
        Me.gbSelDevice.Controls.Add(Me.gbKeylock)
        Me.gbSelDevice.Controls.Add(Me.cbSerNo)
        Me.gbSelDevice.Controls.Add(Me.lblName)
        Me.gbSelDevice.Controls.Add(Me.txtName)
        Me.gbSelDevice.Controls.Add(Me.lblSerNo)
        Me.gbSelDevice.Controls.Add(Me.lblBaudrate)
        Me.gbSelDevice.Controls.Add(Me.lblComPort)
        Me.gbSelDevice.Cursor = System.Windows.Forms.Cursors.Default
        Me.gbSelDevice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.hpMain.SetHelpKeyword(Me.gbSelDevice, "Device Settings")
        Me.hpMain.SetHelpNavigator(Me.gbSelDevice, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.gbSelDevice.Location = New System.Drawing.Point(6, 6)
        Me.gbSelDevice.Name = "gbSelDevice"
        Me.hpMain.SetShowHelp(Me.gbSelDevice, True)
        Me.gbSelDevice.Size = New System.Drawing.Size(466, 246)
        Me.gbSelDevice.TabIndex = 1
        Me.gbSelDevice.TabStop = False
        Me.gbSelDevice.Text = "Selected Device"
        '
        'lblTemp
        '
        Me.lblTemp.AutoSize = True
        Me.lblTemp.Location = New System.Drawing.Point(362, 16)
        Me.lblTemp.Name = "lblTemp"
        Me.hpMain.SetShowHelp(Me.lblTemp, True)
        Me.lblTemp.Size = New System.Drawing.Size(34, 13)
        Me.lblTemp.TabIndex = 36
        Me.lblTemp.Text = "T int.:"
        '
        'txtTemp
        '
        Me.txtTemp.BackColor = System.Drawing.SystemColors.Control
        Me.txtTemp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtTemp.Location = New System.Drawing.Point(402, 13)
        Me.txtTemp.Name = "txtTemp"
        Me.txtTemp.ReadOnly = True
        Me.hpMain.SetShowHelp(Me.txtTemp, True)
        Me.txtTemp.Size = New System.Drawing.Size(49, 20)
        Me.txtTemp.TabIndex = 35
        Me.txtTemp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtBaudrate
        '
        Me.txtBaudrate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.hpMain.SetHelpKeyword(Me.txtBaudrate, "Device Settings")
        Me.hpMain.SetHelpNavigator(Me.txtBaudrate, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.txtBaudrate.Location = New System.Drawing.Point(124, 40)
        Me.txtBaudrate.Name = "txtBaudrate"
        Me.txtBaudrate.ReadOnly = True
        Me.hpMain.SetShowHelp(Me.txtBaudrate, True)
        Me.txtBaudrate.Size = New System.Drawing.Size(59, 20)
        Me.txtBaudrate.TabIndex = 34
        Me.txtBaudrate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtComPort
        '
        Me.txtComPort.Cursor = System.Windows.Forms.Cursors.Hand
        Me.hpMain.SetHelpKeyword(Me.txtComPort, "Device Settings")
        Me.hpMain.SetHelpNavigator(Me.txtComPort, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.txtComPort.Location = New System.Drawing.Point(124, 13)
        Me.txtComPort.Name = "txtComPort"
        Me.txtComPort.ReadOnly = True
        Me.hpMain.SetShowHelp(Me.txtComPort, True)
        Me.txtComPort.Size = New System.Drawing.Size(59, 20)
        Me.txtComPort.TabIndex = 33
        Me.txtComPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'gbOverloadlimits
        '
        Me.gbOverloadlimits.Controls.Add(Me.cbOLOutput)
        Me.gbOverloadlimits.Controls.Add(Me.cbOLSensor)
        Me.gbOverloadlimits.Controls.Add(Me.lblOLLOutput)
        Me.gbOverloadlimits.Controls.Add(Me.lblOLLSensor)
        Me.gbOverloadlimits.Enabled = False
        Me.hpMain.SetHelpKeyword(Me.gbOverloadlimits, "Device Settings")
        Me.hpMain.SetHelpNavigator(Me.gbOverloadlimits, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.gbOverloadlimits.Location = New System.Drawing.Point(390, 36)
        Me.gbOverloadlimits.Name = "gbOverloadlimits"
        Me.hpMain.SetShowHelp(Me.gbOverloadlimits, True)
        Me.gbOverloadlimits.Size = New System.Drawing.Size(72, 129)
        Me.gbOverloadlimits.TabIndex = 32
        Me.gbOverloadlimits.TabStop = False
        Me.gbOverloadlimits.Text = "Overload Limits"
        '
        'cbOLOutput
        '
        Me.cbOLOutput.FormattingEnabled = True
        Me.hpMain.SetHelpKeyword(Me.cbOLOutput, "Device Settings")
        Me.hpMain.SetHelpNavigator(Me.cbOLOutput, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.cbOLOutput.Items.AddRange(New Object() {"3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cbOLOutput.Location = New System.Drawing.Point(6, 99)
        Me.cbOLOutput.Name = "cbOLOutput"
        Me.hpMain.SetShowHelp(Me.cbOLOutput, True)
        Me.cbOLOutput.Size = New System.Drawing.Size(55, 21)
        Me.cbOLOutput.TabIndex = 4
        '
        'cbOLSensor
        '
        Me.cbOLSensor.FormattingEnabled = True
        Me.hpMain.SetHelpKeyword(Me.cbOLSensor, "Device Settings")
        Me.hpMain.SetHelpNavigator(Me.cbOLSensor, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.cbOLSensor.Items.AddRange(New Object() {"3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cbOLSensor.Location = New System.Drawing.Point(6, 49)
        Me.cbOLSensor.Name = "cbOLSensor"
        Me.hpMain.SetShowHelp(Me.cbOLSensor, True)
        Me.cbOLSensor.Size = New System.Drawing.Size(55, 21)
        Me.cbOLSensor.TabIndex = 3
        '
        'lblOLLOutput
        '
        Me.lblOLLOutput.AutoSize = True
        Me.lblOLLOutput.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblOLLOutput.Location = New System.Drawing.Point(6, 83)
        Me.lblOLLOutput.Name = "lblOLLOutput"
        Me.hpMain.SetShowHelp(Me.lblOLLOutput, True)
        Me.lblOLLOutput.Size = New System.Drawing.Size(58, 13)
        Me.lblOLLOutput.TabIndex = 2
        Me.lblOLLOutput.Text = "Output [V]:"
        '
        'lblOLLSensor
        '
        Me.lblOLLSensor.AutoSize = True
        Me.lblOLLSensor.Location = New System.Drawing.Point(6, 34)
        Me.lblOLLSensor.Name = "lblOLLSensor"
        Me.hpMain.SetShowHelp(Me.lblOLLSensor, True)
        Me.lblOLLSensor.Size = New System.Drawing.Size(59, 13)
        Me.lblOLLSensor.TabIndex = 0
        Me.lblOLLSensor.Text = "Sensor [V]:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.hpMain.SetHelpKeyword(Me.Label6, "Device Settings")
        Me.hpMain.SetHelpNavigator(Me.Label6, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(24, 18)
        Me.Label6.Name = "Label6"
        Me.hpMain.SetShowHelp(Me.Label6, True)
        Me.Label6.Size = New System.Drawing.Size(23, 16)
        Me.Label6.TabIndex = 31
        Me.Label6.Text = "ID"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNBR
        '
        Me.txtNBR.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txtNBR.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.hpMain.SetHelpKeyword(Me.txtNBR, "Device Settings")
        Me.hpMain.SetHelpNavigator(Me.txtNBR, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.txtNBR.Location = New System.Drawing.Point(20, 36)
        Me.txtNBR.MaxLength = 1
        Me.txtNBR.Name = "txtNBR"
        Me.txtNBR.ReadOnly = True
        Me.hpMain.SetShowHelp(Me.txtNBR, True)
        Me.txtNBR.Size = New System.Drawing.Size(30, 24)
        Me.txtNBR.TabIndex = 30
        Me.txtNBR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'gbLock
        '
        Me.gbLock.Controls.Add(Me.rbLockall)
        Me.gbLock.Controls.Add(Me.rbUnlockall)
        Me.hpMain.SetHelpKeyword(Me.gbLock, "Device Settings")
        Me.hpMain.SetHelpNavigator(Me.gbLock, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.gbLock.Location = New System.Drawing.Point(389, 167)
        Me.gbLock.Name = "gbLock"
        Me.hpMain.SetShowHelp(Me.gbLock, True)
        Me.gbLock.Size = New System.Drawing.Size(73, 73)
        Me.gbLock.TabIndex = 28
        Me.gbLock.TabStop = False
        Me.gbLock.Text = "Lock all"
        '
        'rbLockall
        '
        Me.rbLockall.AutoSize = True
        Me.rbLockall.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.hpMain.SetHelpKeyword(Me.rbLockall, "Device Settings")
        Me.hpMain.SetHelpNavigator(Me.rbLockall, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.rbLockall.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbLockall.Location = New System.Drawing.Point(6, 19)
        Me.rbLockall.Name = "rbLockall"
        Me.hpMain.SetShowHelp(Me.rbLockall, True)
        Me.rbLockall.Size = New System.Drawing.Size(41, 17)
        Me.rbLockall.TabIndex = 10
        Me.rbLockall.TabStop = True
        Me.rbLockall.Text = "ON"
        Me.rbLockall.UseVisualStyleBackColor = True
        '
        'rbUnlockall
        '
        Me.rbUnlockall.AutoSize = True
        Me.rbUnlockall.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.hpMain.SetHelpKeyword(Me.rbUnlockall, "Device Settings")
        Me.hpMain.SetHelpNavigator(Me.rbUnlockall, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.rbUnlockall.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbUnlockall.Location = New System.Drawing.Point(6, 42)
        Me.rbUnlockall.Name = "rbUnlockall"
        Me.hpMain.SetShowHelp(Me.rbUnlockall, True)
        Me.rbUnlockall.Size = New System.Drawing.Size(45, 17)
        Me.rbUnlockall.TabIndex = 20
        Me.rbUnlockall.TabStop = True
        Me.rbUnlockall.Text = "OFF"
        Me.rbUnlockall.UseVisualStyleBackColor = True
        '
        'gbCalData
        '
        Me.gbCalData.Controls.Add(Me.dgvCalData)
        Me.gbCalData.Cursor = System.Windows.Forms.Cursors.Default
        Me.gbCalData.Enabled = False
        Me.hpMain.SetHelpKeyword(Me.gbCalData, "Geräteeinstellungen")
        Me.gbCalData.Location = New System.Drawing.Point(6, 145)
        Me.gbCalData.Name = "gbCalData"
        Me.hpMain.SetShowHelp(Me.gbCalData, True)
        Me.gbCalData.Size = New System.Drawing.Size(378, 95)
        Me.gbCalData.TabIndex = 27
        Me.gbCalData.TabStop = False
        Me.gbCalData.Text = "Calibration Data"
        '
        'dgvCalData
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCalData.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvCalData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCalData.Cursor = System.Windows.Forms.Cursors.Default
        Me.dgvCalData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hpMain.SetHelpKeyword(Me.dgvCalData, "Device Settings")
        Me.hpMain.SetHelpNavigator(Me.dgvCalData, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.dgvCalData.Location = New System.Drawing.Point(3, 16)
        Me.dgvCalData.Name = "dgvCalData"
        Me.dgvCalData.ReadOnly = True
        Me.hpMain.SetShowHelp(Me.dgvCalData, True)
        Me.dgvCalData.Size = New System.Drawing.Size(372, 76)
        Me.dgvCalData.TabIndex = 0
        '
        'gbAlternatingDisplay
        '
        Me.gbAlternatingDisplay.Controls.Add(Me.cbChNbr)
        Me.gbAlternatingDisplay.Controls.Add(Me.lblStopCH2)
        Me.gbAlternatingDisplay.Controls.Add(Me.lblStopCH1)
        Me.gbAlternatingDisplay.Controls.Add(Me.rbADoff)
        Me.gbAlternatingDisplay.Controls.Add(Me.rbADon)
        Me.gbAlternatingDisplay.Enabled = False
        Me.hpMain.SetHelpKeyword(Me.gbAlternatingDisplay, "Device Settings")
        Me.hpMain.SetHelpNavigator(Me.gbAlternatingDisplay, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.gbAlternatingDisplay.Location = New System.Drawing.Point(85, 66)
        Me.gbAlternatingDisplay.Name = "gbAlternatingDisplay"
        Me.hpMain.SetShowHelp(Me.gbAlternatingDisplay, True)
        Me.gbAlternatingDisplay.Size = New System.Drawing.Size(141, 76)
        Me.gbAlternatingDisplay.TabIndex = 25
        Me.gbAlternatingDisplay.TabStop = False
        Me.gbAlternatingDisplay.Text = "Alternating Display"
        '
        'cbChNbr
        '
        Me.cbChNbr.FormattingEnabled = True
        Me.hpMain.SetHelpKeyword(Me.cbChNbr, "Device Settings")
        Me.hpMain.SetHelpNavigator(Me.cbChNbr, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.cbChNbr.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8"})
        Me.cbChNbr.Location = New System.Drawing.Point(69, 48)
        Me.cbChNbr.Name = "cbChNbr"
        Me.hpMain.SetShowHelp(Me.cbChNbr, True)
        Me.cbChNbr.Size = New System.Drawing.Size(61, 21)
        Me.cbChNbr.TabIndex = 4
        '
        'lblStopCH2
        '
        Me.lblStopCH2.AutoSize = True
        Me.lblStopCH2.Location = New System.Drawing.Point(66, 32)
        Me.lblStopCH2.Name = "lblStopCH2"
        Me.hpMain.SetShowHelp(Me.lblStopCH2, True)
        Me.lblStopCH2.Size = New System.Drawing.Size(46, 13)
        Me.lblStopCH2.TabIndex = 3
        Me.lblStopCH2.Text = "Channel"
        '
        'lblStopCH1
        '
        Me.lblStopCH1.AutoSize = True
        Me.hpMain.SetHelpKeyword(Me.lblStopCH1, "Device Settings")
        Me.hpMain.SetHelpNavigator(Me.lblStopCH1, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.lblStopCH1.Location = New System.Drawing.Point(66, 16)
        Me.lblStopCH1.Name = "lblStopCH1"
        Me.hpMain.SetShowHelp(Me.lblStopCH1, True)
        Me.lblStopCH1.Size = New System.Drawing.Size(65, 13)
        Me.lblStopCH1.TabIndex = 2
        Me.lblStopCH1.Text = "Stop(ped) at"
        '
        'rbADoff
        '
        Me.rbADoff.AutoSize = True
        Me.rbADoff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.hpMain.SetHelpKeyword(Me.rbADoff, "Device Settings")
        Me.hpMain.SetHelpNavigator(Me.rbADoff, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.rbADoff.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbADoff.Location = New System.Drawing.Point(6, 53)
        Me.rbADoff.Name = "rbADoff"
        Me.hpMain.SetShowHelp(Me.rbADoff, True)
        Me.rbADoff.Size = New System.Drawing.Size(45, 17)
        Me.rbADoff.TabIndex = 1
        Me.rbADoff.TabStop = True
        Me.rbADoff.Text = "OFF"
        Me.rbADoff.UseVisualStyleBackColor = True
        '
        'rbADon
        '
        Me.rbADon.AutoSize = True
        Me.rbADon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.hpMain.SetHelpKeyword(Me.rbADon, "Device Settings")
        Me.hpMain.SetHelpNavigator(Me.rbADon, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.rbADon.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbADon.Location = New System.Drawing.Point(6, 30)
        Me.rbADon.Name = "rbADon"
        Me.hpMain.SetShowHelp(Me.rbADon, True)
        Me.rbADon.Size = New System.Drawing.Size(41, 17)
        Me.rbADon.TabIndex = 0
        Me.rbADon.TabStop = True
        Me.rbADon.Text = "ON"
        Me.rbADon.UseVisualStyleBackColor = True
        '
        'gbBeeper
        '
        Me.gbBeeper.Controls.Add(Me.rbBeepoff)
        Me.gbBeeper.Controls.Add(Me.rbBeepon)
        Me.gbBeeper.Enabled = False
        Me.hpMain.SetHelpKeyword(Me.gbBeeper, "Device Settings")
        Me.hpMain.SetHelpNavigator(Me.gbBeeper, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.gbBeeper.Location = New System.Drawing.Point(232, 66)
        Me.gbBeeper.Name = "gbBeeper"
        Me.hpMain.SetShowHelp(Me.gbBeeper, True)
        Me.gbBeeper.Size = New System.Drawing.Size(73, 76)
        Me.gbBeeper.TabIndex = 26
        Me.gbBeeper.TabStop = False
        Me.gbBeeper.Text = "Beeper"
        '
        'rbBeepoff
        '
        Me.rbBeepoff.AutoSize = True
        Me.rbBeepoff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.hpMain.SetHelpKeyword(Me.rbBeepoff, "Device Settings")
        Me.hpMain.SetHelpNavigator(Me.rbBeepoff, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.rbBeepoff.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbBeepoff.Location = New System.Drawing.Point(6, 53)
        Me.rbBeepoff.Name = "rbBeepoff"
        Me.hpMain.SetShowHelp(Me.rbBeepoff, True)
        Me.rbBeepoff.Size = New System.Drawing.Size(45, 17)
        Me.rbBeepoff.TabIndex = 1
        Me.rbBeepoff.TabStop = True
        Me.rbBeepoff.Text = "OFF"
        Me.rbBeepoff.UseVisualStyleBackColor = True
        '
        'rbBeepon
        '
        Me.rbBeepon.AutoSize = True
        Me.rbBeepon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.hpMain.SetHelpKeyword(Me.rbBeepon, "Device Settings")
        Me.hpMain.SetHelpNavigator(Me.rbBeepon, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.rbBeepon.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbBeepon.Location = New System.Drawing.Point(6, 30)
        Me.rbBeepon.Name = "rbBeepon"
        Me.hpMain.SetShowHelp(Me.rbBeepon, True)
        Me.rbBeepon.Size = New System.Drawing.Size(41, 17)
        Me.rbBeepon.TabIndex = 0
        Me.rbBeepon.TabStop = True
        Me.rbBeepon.Text = "ON"
        Me.rbBeepon.UseVisualStyleBackColor = True
        '
        'gbDisplayModus
        '
        Me.gbDisplayModus.Controls.Add(Me.rbPEAK)
        Me.gbDisplayModus.Controls.Add(Me.rbRMS)
        Me.gbDisplayModus.Enabled = False
        Me.gbDisplayModus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.hpMain.SetHelpKeyword(Me.gbDisplayModus, "Device Settings")
        Me.hpMain.SetHelpNavigator(Me.gbDisplayModus, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.gbDisplayModus.Location = New System.Drawing.Point(6, 66)
        Me.gbDisplayModus.Name = "gbDisplayModus"
        Me.hpMain.SetShowHelp(Me.gbDisplayModus, True)
        Me.gbDisplayModus.Size = New System.Drawing.Size(73, 76)
        Me.gbDisplayModus.TabIndex = 23
        Me.gbDisplayModus.TabStop = False
        Me.gbDisplayModus.Text = "Display Mode"
        '
        'rbPEAK
        '
        Me.rbPEAK.AutoSize = True
        Me.rbPEAK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.hpMain.SetHelpKeyword(Me.rbPEAK, "Device Settings")
        Me.hpMain.SetHelpNavigator(Me.rbPEAK, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.rbPEAK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbPEAK.Location = New System.Drawing.Point(6, 53)
        Me.rbPEAK.Name = "rbPEAK"
        Me.hpMain.SetShowHelp(Me.rbPEAK, True)
        Me.rbPEAK.Size = New System.Drawing.Size(53, 17)
        Me.rbPEAK.TabIndex = 1
        Me.rbPEAK.TabStop = True
        Me.rbPEAK.Text = "PEAK"
        Me.rbPEAK.UseVisualStyleBackColor = True
        '
        'rbRMS
        '
        Me.rbRMS.AutoSize = True
        Me.rbRMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.hpMain.SetHelpKeyword(Me.rbRMS, "Device Settings")
        Me.hpMain.SetHelpNavigator(Me.rbRMS, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.rbRMS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbRMS.Location = New System.Drawing.Point(6, 30)
        Me.rbRMS.Name = "rbRMS"
        Me.hpMain.SetShowHelp(Me.rbRMS, True)
        Me.rbRMS.Size = New System.Drawing.Size(49, 17)
        Me.rbRMS.TabIndex = 0
        Me.rbRMS.TabStop = True
        Me.rbRMS.Text = "RMS"
        Me.rbRMS.UseVisualStyleBackColor = True
        '
        'gbKeylock
        '
        Me.gbKeylock.Controls.Add(Me.rbKLoff)
        Me.gbKeylock.Controls.Add(Me.rbKLon)
        Me.gbKeylock.Enabled = False
        Me.hpMain.SetHelpKeyword(Me.gbKeylock, "Device Settings")
        Me.hpMain.SetHelpNavigator(Me.gbKeylock, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.gbKeylock.Location = New System.Drawing.Point(311, 66)
        Me.gbKeylock.Name = "gbKeylock"
        Me.hpMain.SetShowHelp(Me.gbKeylock, True)
        Me.gbKeylock.Size = New System.Drawing.Size(73, 76)
        Me.gbKeylock.TabIndex = 24
        Me.gbKeylock.TabStop = False
        Me.gbKeylock.Text = "Key Lock"
        '
        'rbKLoff
        '
        Me.rbKLoff.AutoSize = True
        Me.rbKLoff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.hpMain.SetHelpKeyword(Me.rbKLoff, "Device Settings")
        Me.hpMain.SetHelpNavigator(Me.rbKLoff, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.rbKLoff.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbKLoff.Location = New System.Drawing.Point(6, 53)
        Me.rbKLoff.Name = "rbKLoff"
        Me.hpMain.SetShowHelp(Me.rbKLoff, True)
        Me.rbKLoff.Size = New System.Drawing.Size(45, 17)
        Me.rbKLoff.TabIndex = 1
        Me.rbKLoff.TabStop = True
        Me.rbKLoff.Text = "OFF"
        Me.rbKLoff.UseVisualStyleBackColor = True
        '
        'rbKLon
        '
        Me.rbKLon.AutoSize = True
        Me.rbKLon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.hpMain.SetHelpKeyword(Me.rbKLon, "Device Settings")
        Me.hpMain.SetHelpNavigator(Me.rbKLon, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.rbKLon.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbKLon.Location = New System.Drawing.Point(6, 30)
        Me.rbKLon.Name = "rbKLon"
        Me.hpMain.SetShowHelp(Me.rbKLon, True)
        Me.rbKLon.Size = New System.Drawing.Size(41, 17)
        Me.rbKLon.TabIndex = 0
        Me.rbKLon.TabStop = True
        Me.rbKLon.Text = "ON"
        Me.rbKLon.UseVisualStyleBackColor = True
        '
        'cbSerNo
        '
        Me.cbSerNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbSerNo.FormattingEnabled = True
        Me.hpMain.SetHelpKeyword(Me.cbSerNo, "Device Settings")
        Me.hpMain.SetHelpNavigator(Me.cbSerNo, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.cbSerNo.Location = New System.Drawing.Point(271, 13)
        Me.cbSerNo.Name = "cbSerNo"
        Me.hpMain.SetShowHelp(Me.cbSerNo, True)
        Me.cbSerNo.Size = New System.Drawing.Size(72, 21)
        Me.cbSerNo.TabIndex = 19
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.hpMain.SetHelpKeyword(Me.lblName, "Geräteeinstellungen")
        Me.lblName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblName.Location = New System.Drawing.Point(189, 43)
        Me.lblName.Name = "lblName"
        Me.hpMain.SetShowHelp(Me.lblName, True)
        Me.lblName.Size = New System.Drawing.Size(38, 13)
        Me.lblName.TabIndex = 18
        Me.lblName.Text = "Name:"
        '
        'txtName
        '
        Me.txtName.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.hpMain.SetHelpKeyword(Me.txtName, "Device Settings")
        Me.hpMain.SetHelpNavigator(Me.txtName, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.txtName.Location = New System.Drawing.Point(233, 40)
        Me.txtName.MaxLength = 20
        Me.txtName.Name = "txtName"
        Me.txtName.ReadOnly = True
        Me.hpMain.SetShowHelp(Me.txtName, True)
        Me.txtName.Size = New System.Drawing.Size(151, 20)
        Me.txtName.TabIndex = 17
        Me.txtName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSerNo
        '
        Me.lblSerNo.AutoSize = True
        Me.lblSerNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.hpMain.SetHelpKeyword(Me.lblSerNo, "Device Settings")
        Me.hpMain.SetHelpNavigator(Me.lblSerNo, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.lblSerNo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSerNo.Location = New System.Drawing.Point(189, 16)
        Me.lblSerNo.Name = "lblSerNo"
        Me.hpMain.SetShowHelp(Me.lblSerNo, True)
        Me.InitializeActionsAndChannels()
        Me.InitializeChannelGroups()
        Me.InitializeChannelGroupsAndGrid()
        Me.InitializeMenusStatusAndTimers()
    End Sub

End Class
