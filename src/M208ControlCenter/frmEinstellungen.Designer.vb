<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEinstellungen
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.gbComport = New System.Windows.Forms.GroupBox
        Me.cbBaudrate = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cbComPort = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.gbLoadDevices = New System.Windows.Forms.GroupBox
        Me.rbRS232 = New System.Windows.Forms.RadioButton
        Me.rbInifile = New System.Windows.Forms.RadioButton
        Me.gbAlarmsound = New System.Windows.Forms.GroupBox
        Me.rbASOff = New System.Windows.Forms.RadioButton
        Me.rbASOn = New System.Windows.Forms.RadioButton
        Me.gbRefreshRate = New System.Windows.Forms.GroupBox
        Me.rbRR5 = New System.Windows.Forms.RadioButton
        Me.rbRR15 = New System.Windows.Forms.RadioButton
        Me.rbRR3 = New System.Windows.Forms.RadioButton
        Me.rbRR1 = New System.Windows.Forms.RadioButton
        Me.rbRR2 = New System.Windows.Forms.RadioButton
        Me.btnClose = New System.Windows.Forms.Button
        Me.hpEinstellungen = New System.Windows.Forms.HelpProvider
        Me.gbTempMoni = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtULTemp = New System.Windows.Forms.TextBox
        Me.txtLLTemp = New System.Windows.Forms.TextBox
        Me.rbTMOFF = New System.Windows.Forms.RadioButton
        Me.rbTMON = New System.Windows.Forms.RadioButton
        Me.gbComport.SuspendLayout()
        Me.gbLoadDevices.SuspendLayout()
        Me.gbAlarmsound.SuspendLayout()
        Me.gbRefreshRate.SuspendLayout()
        Me.gbTempMoni.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbComport
        '
        Me.gbComport.BackgroundImage = My.Resources.Resources.BlaueLinien
        Me.gbComport.Controls.Add(Me.cbBaudrate)
        Me.gbComport.Controls.Add(Me.Label2)
        Me.gbComport.Controls.Add(Me.cbComPort)
        Me.gbComport.Controls.Add(Me.Label1)
        Me.hpEinstellungen.SetHelpKeyword(Me.gbComport, "Program Settings")
        Me.hpEinstellungen.SetHelpNavigator(Me.gbComport, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.gbComport.Location = New System.Drawing.Point(3, 6)
        Me.gbComport.Name = "gbComport"
        Me.hpEinstellungen.SetShowHelp(Me.gbComport, True)
        Me.gbComport.Size = New System.Drawing.Size(228, 42)
        Me.gbComport.TabIndex = 0
        Me.gbComport.TabStop = False
        Me.gbComport.Text = "Communication Settings"
        '
        'cbBaudrate
        '
        Me.cbBaudrate.FormattingEnabled = True
        Me.hpEinstellungen.SetHelpKeyword(Me.cbBaudrate, "Program Settings")
        Me.hpEinstellungen.SetHelpNavigator(Me.cbBaudrate, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.cbBaudrate.Items.AddRange(New Object() {"19200", "38400", "57600", "115200"})
        Me.cbBaudrate.Location = New System.Drawing.Point(158, 16)
        Me.cbBaudrate.Name = "cbBaudrate"
        Me.hpEinstellungen.SetShowHelp(Me.cbBaudrate, True)
        Me.cbBaudrate.Size = New System.Drawing.Size(63, 21)
        Me.cbBaudrate.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.hpEinstellungen.SetHelpKeyword(Me.Label2, "Program Settings")
        Me.hpEinstellungen.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.Label2.Location = New System.Drawing.Point(107, 19)
        Me.Label2.Name = "Label2"
        Me.hpEinstellungen.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Baudrate:"
        '
        'cbComPort
        '
        Me.cbComPort.FormattingEnabled = True
        Me.hpEinstellungen.SetHelpKeyword(Me.cbComPort, "Program Settings")
        Me.hpEinstellungen.SetHelpNavigator(Me.cbComPort, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.cbComPort.Location = New System.Drawing.Point(41, 16)
        Me.cbComPort.Name = "cbComPort"
        Me.hpEinstellungen.SetShowHelp(Me.cbComPort, True)
        Me.cbComPort.Size = New System.Drawing.Size(60, 21)
        Me.cbComPort.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.hpEinstellungen.SetHelpKeyword(Me.Label1, "Program Settings")
        Me.hpEinstellungen.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.Label1.Location = New System.Drawing.Point(6, 19)
        Me.Label1.Name = "Label1"
        Me.hpEinstellungen.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Port:"
        '
        'gbLoadDevices
        '
        Me.gbLoadDevices.BackgroundImage = My.Resources.Resources.BlaueLinien
        Me.gbLoadDevices.Controls.Add(Me.rbRS232)
        Me.gbLoadDevices.Controls.Add(Me.rbInifile)
        Me.hpEinstellungen.SetHelpKeyword(Me.gbLoadDevices, "Program Settings")
        Me.hpEinstellungen.SetHelpNavigator(Me.gbLoadDevices, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.gbLoadDevices.Location = New System.Drawing.Point(3, 54)
        Me.gbLoadDevices.Name = "gbLoadDevices"
        Me.hpEinstellungen.SetShowHelp(Me.gbLoadDevices, True)
        Me.gbLoadDevices.Size = New System.Drawing.Size(110, 63)
        Me.gbLoadDevices.TabIndex = 1
        Me.gbLoadDevices.TabStop = False
        Me.gbLoadDevices.Text = "Load Devices from"
        '
        'rbRS232
        '
        Me.rbRS232.AutoSize = True
        Me.rbRS232.BackColor = System.Drawing.Color.Transparent
        Me.hpEinstellungen.SetHelpKeyword(Me.rbRS232, "Program Settings")
        Me.hpEinstellungen.SetHelpNavigator(Me.rbRS232, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.rbRS232.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbRS232.Location = New System.Drawing.Point(7, 44)
        Me.rbRS232.Name = "rbRS232"
        Me.hpEinstellungen.SetShowHelp(Me.rbRS232, True)
        Me.rbRS232.Size = New System.Drawing.Size(61, 17)
        Me.rbRS232.TabIndex = 1
        Me.rbRS232.TabStop = True
        Me.rbRS232.Text = "RS 232"
        Me.rbRS232.UseVisualStyleBackColor = False
        '
        'rbInifile
        '
        Me.rbInifile.AutoSize = True
        Me.rbInifile.BackColor = System.Drawing.Color.Transparent
        Me.hpEinstellungen.SetHelpKeyword(Me.rbInifile, "Program Settings")
        Me.hpEinstellungen.SetHelpNavigator(Me.rbInifile, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.rbInifile.Location = New System.Drawing.Point(7, 20)
        Me.rbInifile.Name = "rbInifile"
        Me.hpEinstellungen.SetShowHelp(Me.rbInifile, True)
        Me.rbInifile.Size = New System.Drawing.Size(55, 17)
        Me.rbInifile.TabIndex = 0
        Me.rbInifile.TabStop = True
        Me.rbInifile.Text = "Ini File"
        Me.rbInifile.UseVisualStyleBackColor = False
        '
        'gbAlarmsound
        '
        Me.gbAlarmsound.BackgroundImage = My.Resources.Resources.BlaueLinien
        Me.gbAlarmsound.Controls.Add(Me.rbASOff)
        Me.gbAlarmsound.Controls.Add(Me.rbASOn)
        Me.hpEinstellungen.SetHelpKeyword(Me.gbAlarmsound, "Program Settings")
        Me.hpEinstellungen.SetHelpNavigator(Me.gbAlarmsound, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.gbAlarmsound.Location = New System.Drawing.Point(119, 54)
        Me.gbAlarmsound.Name = "gbAlarmsound"
        Me.hpEinstellungen.SetShowHelp(Me.gbAlarmsound, True)
        Me.gbAlarmsound.Size = New System.Drawing.Size(111, 63)
        Me.gbAlarmsound.TabIndex = 2
        Me.gbAlarmsound.TabStop = False
        Me.gbAlarmsound.Text = "Alarm Sound"
        '
        'rbASOff
        '
        Me.rbASOff.AutoSize = True
        Me.rbASOff.BackColor = System.Drawing.Color.Transparent
        Me.hpEinstellungen.SetHelpKeyword(Me.rbASOff, "Program Settings")
        Me.hpEinstellungen.SetHelpNavigator(Me.rbASOff, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.rbASOff.Location = New System.Drawing.Point(7, 44)
        Me.rbASOff.Name = "rbASOff"
        Me.hpEinstellungen.SetShowHelp(Me.rbASOff, True)
        Me.rbASOff.Size = New System.Drawing.Size(45, 17)
        Me.rbASOff.TabIndex = 1
        Me.rbASOff.TabStop = True
        Me.rbASOff.Text = "OFF"
        Me.rbASOff.UseVisualStyleBackColor = False
        '
        'rbASOn
        '
        Me.rbASOn.AutoSize = True
        Me.rbASOn.BackColor = System.Drawing.Color.Transparent
        Me.hpEinstellungen.SetHelpKeyword(Me.rbASOn, "Program Settings")
        Me.hpEinstellungen.SetHelpNavigator(Me.rbASOn, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.rbASOn.Location = New System.Drawing.Point(7, 20)
        Me.rbASOn.Name = "rbASOn"
        Me.hpEinstellungen.SetShowHelp(Me.rbASOn, True)
        Me.rbASOn.Size = New System.Drawing.Size(41, 17)
        Me.rbASOn.TabIndex = 0
        Me.rbASOn.TabStop = True
        Me.rbASOn.Text = "ON"
        Me.rbASOn.UseVisualStyleBackColor = False
        '
        'gbRefreshRate
        '
        Me.gbRefreshRate.BackgroundImage = My.Resources.Resources.BlaueLinien
        Me.gbRefreshRate.Controls.Add(Me.rbRR5)
        Me.gbRefreshRate.Controls.Add(Me.rbRR15)
        Me.gbRefreshRate.Controls.Add(Me.rbRR3)
        Me.gbRefreshRate.Controls.Add(Me.rbRR1)
        Me.gbRefreshRate.Controls.Add(Me.rbRR2)
        Me.hpEinstellungen.SetHelpKeyword(Me.gbRefreshRate, "Program Settings")
        Me.hpEinstellungen.SetHelpNavigator(Me.gbRefreshRate, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.gbRefreshRate.Location = New System.Drawing.Point(2, 123)
        Me.gbRefreshRate.Name = "gbRefreshRate"
        Me.hpEinstellungen.SetShowHelp(Me.gbRefreshRate, True)
        Me.gbRefreshRate.Size = New System.Drawing.Size(228, 46)
        Me.gbRefreshRate.TabIndex = 3
        Me.gbRefreshRate.TabStop = False
        Me.gbRefreshRate.Text = "Refresh Rate [seconds]"
        '
        'rbRR5
        '
        Me.rbRR5.AutoSize = True
        Me.rbRR5.BackColor = System.Drawing.Color.Transparent
        Me.hpEinstellungen.SetHelpKeyword(Me.rbRR5, "Program Settings")
        Me.hpEinstellungen.SetHelpNavigator(Me.rbRR5, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.rbRR5.Location = New System.Drawing.Point(177, 19)
        Me.rbRR5.Name = "rbRR5"
        Me.hpEinstellungen.SetShowHelp(Me.rbRR5, True)
        Me.rbRR5.Size = New System.Drawing.Size(31, 17)
        Me.rbRR5.TabIndex = 5
        Me.rbRR5.TabStop = True
        Me.rbRR5.Text = "5"
        Me.rbRR5.UseVisualStyleBackColor = False
        '
        'rbRR15
        '
        Me.rbRR15.AutoSize = True
        Me.rbRR15.BackColor = System.Drawing.Color.Transparent
        Me.hpEinstellungen.SetHelpKeyword(Me.rbRR15, "Program Settings")
        Me.hpEinstellungen.SetHelpNavigator(Me.rbRR15, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.rbRR15.Location = New System.Drawing.Point(57, 19)
        Me.rbRR15.Name = "rbRR15"
        Me.hpEinstellungen.SetShowHelp(Me.rbRR15, True)
        Me.rbRR15.Size = New System.Drawing.Size(40, 17)
        Me.rbRR15.TabIndex = 4
        Me.rbRR15.TabStop = True
        Me.rbRR15.Text = "1.5"
        Me.rbRR15.UseVisualStyleBackColor = False
        '
        'rbRR3
        '
        Me.rbRR3.AutoSize = True
        Me.rbRR3.BackColor = System.Drawing.Color.Transparent
        Me.hpEinstellungen.SetHelpKeyword(Me.rbRR3, "Program Settings")
        Me.hpEinstellungen.SetHelpNavigator(Me.rbRR3, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.rbRR3.Location = New System.Drawing.Point(140, 19)
        Me.rbRR3.Name = "rbRR3"
        Me.hpEinstellungen.SetShowHelp(Me.rbRR3, True)
        Me.rbRR3.Size = New System.Drawing.Size(31, 17)
        Me.rbRR3.TabIndex = 3
        Me.rbRR3.TabStop = True
        Me.rbRR3.Text = "3"
        Me.rbRR3.UseVisualStyleBackColor = False
        '
        'rbRR1
        '
        Me.rbRR1.AutoSize = True
        Me.rbRR1.BackColor = System.Drawing.Color.Transparent
        Me.hpEinstellungen.SetHelpKeyword(Me.rbRR1, "Program Settings")
        Me.hpEinstellungen.SetHelpNavigator(Me.rbRR1, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.rbRR1.Location = New System.Drawing.Point(20, 19)
        Me.rbRR1.Name = "rbRR1"
        Me.hpEinstellungen.SetShowHelp(Me.rbRR1, True)
        Me.rbRR1.Size = New System.Drawing.Size(31, 17)
        Me.rbRR1.TabIndex = 2
        Me.rbRR1.TabStop = True
        Me.rbRR1.Text = "1"
        Me.rbRR1.UseVisualStyleBackColor = False
        '
        'rbRR2
        '
        Me.rbRR2.AutoSize = True
        Me.rbRR2.BackColor = System.Drawing.Color.Transparent
        Me.hpEinstellungen.SetHelpKeyword(Me.rbRR2, "Program Settings")
        Me.hpEinstellungen.SetHelpNavigator(Me.rbRR2, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.rbRR2.Location = New System.Drawing.Point(103, 19)
        Me.rbRR2.Name = "rbRR2"
        Me.hpEinstellungen.SetShowHelp(Me.rbRR2, True)
        Me.rbRR2.Size = New System.Drawing.Size(31, 17)
        Me.rbRR2.TabIndex = 1
        Me.rbRR2.TabStop = True
        Me.rbRR2.Text = "2"
        Me.rbRR2.UseVisualStyleBackColor = False
        '
        'btnClose
        '
        Me.hpEinstellungen.SetHelpKeyword(Me.btnClose, "Program Settings")
        Me.hpEinstellungen.SetHelpNavigator(Me.btnClose, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.btnClose.Location = New System.Drawing.Point(119, 258)
        Me.btnClose.Name = "btnClose"
        Me.hpEinstellungen.SetShowHelp(Me.btnClose, True)
        Me.btnClose.Size = New System.Drawing.Size(111, 23)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'gbTempMoni
        '
        Me.gbTempMoni.BackgroundImage = My.Resources.Resources.BlaueLinien
        Me.gbTempMoni.Controls.Add(Me.Label4)
        Me.gbTempMoni.Controls.Add(Me.Label3)
        Me.gbTempMoni.Controls.Add(Me.txtULTemp)
        Me.gbTempMoni.Controls.Add(Me.txtLLTemp)
        Me.gbTempMoni.Controls.Add(Me.rbTMOFF)
        Me.gbTempMoni.Controls.Add(Me.rbTMON)
        Me.gbTempMoni.Location = New System.Drawing.Point(3, 175)
        Me.gbTempMoni.Name = "gbTempMoni"
        Me.hpEinstellungen.SetShowHelp(Me.gbTempMoni, True)
        Me.gbTempMoni.Size = New System.Drawing.Size(229, 77)
        Me.gbTempMoni.TabIndex = 5
        Me.gbTempMoni.TabStop = False
        Me.gbTempMoni.Text = "Device Temperature Monitoring"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(91, 48)
        Me.Label4.Name = "Label4"
        Me.hpEinstellungen.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(79, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Upper limit [°C]:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(91, 22)
        Me.Label3.Name = "Label3"
        Me.hpEinstellungen.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(79, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Lower limit [°C]:"
        '
        'txtULTemp
        '
        Me.txtULTemp.BackColor = System.Drawing.Color.White
        Me.txtULTemp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtULTemp.Location = New System.Drawing.Point(176, 45)
        Me.txtULTemp.Name = "txtULTemp"
        Me.txtULTemp.ReadOnly = True
        Me.hpEinstellungen.SetShowHelp(Me.txtULTemp, True)
        Me.txtULTemp.Size = New System.Drawing.Size(41, 20)
        Me.txtULTemp.TabIndex = 3
        Me.txtULTemp.Text = "999"
        Me.txtULTemp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLLTemp
        '
        Me.txtLLTemp.BackColor = System.Drawing.Color.White
        Me.txtLLTemp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtLLTemp.Location = New System.Drawing.Point(176, 19)
        Me.txtLLTemp.Name = "txtLLTemp"
        Me.txtLLTemp.ReadOnly = True
        Me.hpEinstellungen.SetShowHelp(Me.txtLLTemp, True)
        Me.txtLLTemp.Size = New System.Drawing.Size(41, 20)
        Me.txtLLTemp.TabIndex = 2
        Me.txtLLTemp.Text = "999"
        Me.txtLLTemp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'rbTMOFF
        '
        Me.rbTMOFF.AutoSize = True
        Me.rbTMOFF.BackColor = System.Drawing.Color.Transparent
        Me.rbTMOFF.Location = New System.Drawing.Point(12, 46)
        Me.rbTMOFF.Name = "rbTMOFF"
        Me.hpEinstellungen.SetShowHelp(Me.rbTMOFF, True)
        Me.rbTMOFF.Size = New System.Drawing.Size(45, 17)
        Me.rbTMOFF.TabIndex = 1
        Me.rbTMOFF.TabStop = True
        Me.rbTMOFF.Text = "OFF"
        Me.rbTMOFF.UseVisualStyleBackColor = False
        '
        'rbTMON
        '
        Me.rbTMON.AutoSize = True
        Me.rbTMON.BackColor = System.Drawing.Color.Transparent
        Me.rbTMON.Location = New System.Drawing.Point(12, 20)
        Me.rbTMON.Name = "rbTMON"
        Me.hpEinstellungen.SetShowHelp(Me.rbTMON, True)
        Me.rbTMON.Size = New System.Drawing.Size(41, 17)
        Me.rbTMON.TabIndex = 0
        Me.rbTMON.TabStop = True
        Me.rbTMON.Text = "ON"
        Me.rbTMON.UseVisualStyleBackColor = False
        '
        'frmEinstellungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.BlaueLinien
        Me.ClientSize = New System.Drawing.Size(234, 286)
        Me.Controls.Add(Me.gbTempMoni)
        Me.Controls.Add(Me.gbRefreshRate)
        Me.Controls.Add(Me.gbLoadDevices)
        Me.Controls.Add(Me.gbComport)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.gbAlarmsound)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.hpEinstellungen.SetHelpKeyword(Me, "Program Settings")
        Me.hpEinstellungen.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(240, 310)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(240, 310)
        Me.Name = "frmEinstellungen"
        Me.hpEinstellungen.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "M208 Control Center Settings"
        Me.gbComport.ResumeLayout(False)
        Me.gbComport.PerformLayout()
        Me.gbLoadDevices.ResumeLayout(False)
        Me.gbLoadDevices.PerformLayout()
        Me.gbAlarmsound.ResumeLayout(False)
        Me.gbAlarmsound.PerformLayout()
        Me.gbRefreshRate.ResumeLayout(False)
        Me.gbRefreshRate.PerformLayout()
        Me.gbTempMoni.ResumeLayout(False)
        Me.gbTempMoni.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbComport As System.Windows.Forms.GroupBox
    Friend WithEvents gbLoadDevices As System.Windows.Forms.GroupBox
    Friend WithEvents gbAlarmsound As System.Windows.Forms.GroupBox
    Friend WithEvents gbRefreshRate As System.Windows.Forms.GroupBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents cbBaudrate As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbComPort As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rbRS232 As System.Windows.Forms.RadioButton
    Friend WithEvents rbInifile As System.Windows.Forms.RadioButton
    Friend WithEvents rbASOff As System.Windows.Forms.RadioButton
    Friend WithEvents rbASOn As System.Windows.Forms.RadioButton
    Friend WithEvents rbRR5 As System.Windows.Forms.RadioButton
    Friend WithEvents rbRR15 As System.Windows.Forms.RadioButton
    Friend WithEvents rbRR3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbRR1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbRR2 As System.Windows.Forms.RadioButton
    Friend WithEvents hpEinstellungen As System.Windows.Forms.HelpProvider
    Friend WithEvents gbTempMoni As System.Windows.Forms.GroupBox
    Friend WithEvents rbTMOFF As System.Windows.Forms.RadioButton
    Friend WithEvents rbTMON As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtULTemp As System.Windows.Forms.TextBox
    Friend WithEvents txtLLTemp As System.Windows.Forms.TextBox
End Class
