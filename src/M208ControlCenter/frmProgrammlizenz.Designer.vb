<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProgrammlizenz
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProgrammlizenz))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.llblPELSANOR_PV = New System.Windows.Forms.LinkLabel
        Me.pbPELSANOR_PV = New System.Windows.Forms.PictureBox
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblAD = New System.Windows.Forms.Label
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.btnLoadKey = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.lblProductversion = New System.Windows.Forms.Label
        Me.ofdProductKey = New System.Windows.Forms.OpenFileDialog
        Me.hpLizenz = New System.Windows.Forms.HelpProvider
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.pbPELSANOR_PV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackgroundImage = My.Resources.Resources.BlaueLinien
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 46.2585!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 53.7415!))
        Me.TableLayoutPanel1.Controls.Add(Me.llblPELSANOR_PV, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.pbPELSANOR_PV, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lblProductversion, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hpLizenz.SetHelpKeyword(Me.TableLayoutPanel1, "Produktschlüssel")
        Me.hpLizenz.SetHelpNavigator(Me.TableLayoutPanel1, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 22.44898!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 77.55102!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.hpLizenz.SetShowHelp(Me.TableLayoutPanel1, True)
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(294, 126)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'llblPELSANOR_PV
        '
        Me.llblPELSANOR_PV.AutoSize = True
        Me.llblPELSANOR_PV.BackColor = System.Drawing.Color.Transparent
        Me.llblPELSANOR_PV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.llblPELSANOR_PV.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.hpLizenz.SetHelpKeyword(Me.llblPELSANOR_PV, "Product Key")
        Me.hpLizenz.SetHelpNavigator(Me.llblPELSANOR_PV, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.llblPELSANOR_PV.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.llblPELSANOR_PV.Location = New System.Drawing.Point(3, 92)
        Me.llblPELSANOR_PV.Name = "llblPELSANOR_PV"
        Me.hpLizenz.SetShowHelp(Me.llblPELSANOR_PV, True)
        Me.llblPELSANOR_PV.Size = New System.Drawing.Size(129, 34)
        Me.llblPELSANOR_PV.TabIndex = 6
        Me.llblPELSANOR_PV.TabStop = True
        Me.llblPELSANOR_PV.Text = "www.PELSANOR.example"
        Me.llblPELSANOR_PV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbPELSANOR_PV
        '
        Me.pbPELSANOR_PV.BackColor = System.Drawing.Color.Transparent
        Me.pbPELSANOR_PV.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbPELSANOR_PV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hpLizenz.SetHelpKeyword(Me.pbPELSANOR_PV, "Product Key")
        Me.hpLizenz.SetHelpNavigator(Me.pbPELSANOR_PV, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.pbPELSANOR_PV.Image = CType(resources.GetObject("pbPELSANOR_PV.Image"), System.Drawing.Image)
        Me.pbPELSANOR_PV.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.pbPELSANOR_PV.Location = New System.Drawing.Point(3, 23)
        Me.pbPELSANOR_PV.Name = "pbPELSANOR_PV"
        Me.hpLizenz.SetShowHelp(Me.pbPELSANOR_PV, True)
        Me.pbPELSANOR_PV.Size = New System.Drawing.Size(129, 66)
        Me.pbPELSANOR_PV.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbPELSANOR_PV.TabIndex = 5
        Me.pbPELSANOR_PV.TabStop = False
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.BackgroundImage = My.Resources.Resources.BlaueLinien
        Me.TableLayoutPanel2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 39.7351!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.2649!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblAD, 1, 0)
        Me.hpLizenz.SetHelpKeyword(Me.TableLayoutPanel2, "Product Key")
        Me.hpLizenz.SetHelpNavigator(Me.TableLayoutPanel2, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(138, 23)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.hpLizenz.SetShowHelp(Me.TableLayoutPanel2, True)
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(153, 66)
        Me.TableLayoutPanel2.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hpLizenz.SetHelpKeyword(Me.Label1, "Product Key")
        Me.hpLizenz.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.Label1.Location = New System.Drawing.Point(5, 2)
        Me.Label1.Name = "Label1"
        Me.hpLizenz.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(52, 62)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Activated devices:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAD
        '
        Me.lblAD.AutoSize = True
        Me.lblAD.BackColor = System.Drawing.Color.Transparent
        Me.lblAD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hpLizenz.SetHelpKeyword(Me.lblAD, "Product Key")
        Me.hpLizenz.SetHelpNavigator(Me.lblAD, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.lblAD.Location = New System.Drawing.Point(65, 2)
        Me.lblAD.Name = "lblAD"
        Me.hpLizenz.SetShowHelp(Me.lblAD, True)
        Me.lblAD.Size = New System.Drawing.Size(83, 62)
        Me.lblAD.TabIndex = 1
        Me.lblAD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.BackgroundImage = My.Resources.Resources.BlaueLinien
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.btnLoadKey, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.btnClose, 1, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(138, 95)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.hpLizenz.SetShowHelp(Me.TableLayoutPanel3, True)
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(153, 28)
        Me.TableLayoutPanel3.TabIndex = 8
        '
        'btnLoadKey
        '
        Me.btnLoadKey.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hpLizenz.SetHelpKeyword(Me.btnLoadKey, "Product Key")
        Me.hpLizenz.SetHelpNavigator(Me.btnLoadKey, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.btnLoadKey.Location = New System.Drawing.Point(3, 3)
        Me.btnLoadKey.Name = "btnLoadKey"
        Me.hpLizenz.SetShowHelp(Me.btnLoadKey, True)
        Me.btnLoadKey.Size = New System.Drawing.Size(70, 22)
        Me.btnLoadKey.TabIndex = 0
        Me.btnLoadKey.Text = "Load Key"
        Me.btnLoadKey.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hpLizenz.SetHelpKeyword(Me.btnClose, "Product Key")
        Me.hpLizenz.SetHelpNavigator(Me.btnClose, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.btnClose.Location = New System.Drawing.Point(79, 3)
        Me.btnClose.Name = "btnClose"
        Me.hpLizenz.SetShowHelp(Me.btnClose, True)
        Me.btnClose.Size = New System.Drawing.Size(71, 22)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblProductversion
        '
        Me.lblProductversion.AutoSize = True
        Me.lblProductversion.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.SetColumnSpan(Me.lblProductversion, 2)
        Me.lblProductversion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblProductversion.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.hpLizenz.SetHelpKeyword(Me.lblProductversion, "Product Key")
        Me.hpLizenz.SetHelpNavigator(Me.lblProductversion, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.lblProductversion.Location = New System.Drawing.Point(3, 0)
        Me.lblProductversion.Name = "lblProductversion"
        Me.hpLizenz.SetShowHelp(Me.lblProductversion, True)
        Me.lblProductversion.Size = New System.Drawing.Size(288, 20)
        Me.lblProductversion.TabIndex = 9
        Me.lblProductversion.Text = "Software Licence:"
        Me.lblProductversion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ofdProductKey
        '
        Me.ofdProductKey.Filter = "Belvora licence file|*.mlf"
        Me.ofdProductKey.Title = "Load a Belvora License File"
        '
        'frmProgrammlizenz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(294, 126)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.hpLizenz.SetHelpKeyword(Me, "Product Key")
        Me.hpLizenz.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(300, 150)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(300, 150)
        Me.Name = "frmProgrammlizenz"
        Me.hpLizenz.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "M208 Control Center Software License"
        Me.TopMost = True
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.pbPELSANOR_PV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pbPELSANOR_PV As System.Windows.Forms.PictureBox
    Friend WithEvents llblPELSANOR_PV As System.Windows.Forms.LinkLabel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblAD As System.Windows.Forms.Label
    Friend WithEvents lblProductversion As System.Windows.Forms.Label
    Friend WithEvents btnLoadKey As System.Windows.Forms.Button
    Friend WithEvents ofdProductKey As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents hpLizenz As System.Windows.Forms.HelpProvider
End Class
