<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        Me.btnOK = New System.Windows.Forms.Button
        Me.pbPELSANOR = New System.Windows.Forms.PictureBox
        Me.tlpAbout = New System.Windows.Forms.TableLayoutPanel
        Me.tlpInfos = New System.Windows.Forms.TableLayoutPanel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.LabelCopyright = New System.Windows.Forms.Label
        Me.LabelVersion = New System.Windows.Forms.Label
        Me.lblLizenz = New System.Windows.Forms.Label
        Me.llPELSANOR = New System.Windows.Forms.LinkLabel
        CType(Me.pbPELSANOR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpAbout.SuspendLayout()
        Me.tlpInfos.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnOK.Location = New System.Drawing.Point(326, 159)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(53, 22)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'pbPELSANOR
        '
        Me.pbPELSANOR.BackColor = System.Drawing.Color.Transparent
        Me.pbPELSANOR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbPELSANOR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pbPELSANOR.Image = CType(resources.GetObject("pbPELSANOR.Image"), System.Drawing.Image)
        Me.pbPELSANOR.Location = New System.Drawing.Point(5, 5)
        Me.pbPELSANOR.Name = "pbPELSANOR"
        Me.pbPELSANOR.Size = New System.Drawing.Size(155, 146)
        Me.pbPELSANOR.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbPELSANOR.TabIndex = 1
        Me.pbPELSANOR.TabStop = False
        '
        'tlpAbout
        '
        Me.tlpAbout.BackgroundImage = My.Resources.Resources.BlaueLinien
        Me.tlpAbout.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.tlpAbout.ColumnCount = 2
        Me.tlpAbout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 42.85714!))
        Me.tlpAbout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 57.14286!))
        Me.tlpAbout.Controls.Add(Me.pbPELSANOR, 0, 0)
        Me.tlpAbout.Controls.Add(Me.btnOK, 1, 1)
        Me.tlpAbout.Controls.Add(Me.tlpInfos, 1, 0)
        Me.tlpAbout.Controls.Add(Me.llPELSANOR, 0, 1)
        Me.tlpAbout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpAbout.Location = New System.Drawing.Point(0, 0)
        Me.tlpAbout.Name = "tlpAbout"
        Me.tlpAbout.RowCount = 2
        Me.tlpAbout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 84.79532!))
        Me.tlpAbout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.20468!))
        Me.tlpAbout.Size = New System.Drawing.Size(384, 186)
        Me.tlpAbout.TabIndex = 3
        '
        'tlpInfos
        '
        Me.tlpInfos.BackgroundImage = My.Resources.Resources.BlaueLinien
        Me.tlpInfos.ColumnCount = 1
        Me.tlpInfos.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpInfos.Controls.Add(Me.Label3, 0, 4)
        Me.tlpInfos.Controls.Add(Me.Label2, 0, 0)
        Me.tlpInfos.Controls.Add(Me.LabelCopyright, 0, 1)
        Me.tlpInfos.Controls.Add(Me.LabelVersion, 0, 2)
        Me.tlpInfos.Controls.Add(Me.lblLizenz, 0, 3)
        Me.tlpInfos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpInfos.Location = New System.Drawing.Point(168, 5)
        Me.tlpInfos.Name = "tlpInfos"
        Me.tlpInfos.RowCount = 5
        Me.tlpInfos.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpInfos.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpInfos.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpInfos.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpInfos.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 55.55556!))
        Me.tlpInfos.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpInfos.Size = New System.Drawing.Size(211, 146)
        Me.tlpInfos.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Location = New System.Drawing.Point(3, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(205, 82)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Example Owner" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Example Measurement Company" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in " & _
            "Sampletown e.K." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sample Street 1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "D-00000 Sampletown" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Germany"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(205, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Programmed by Dipl.-Ing. Example Developer"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCopyright
        '
        Me.LabelCopyright.AutoSize = True
        Me.LabelCopyright.BackColor = System.Drawing.Color.Transparent
        Me.LabelCopyright.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelCopyright.Location = New System.Drawing.Point(3, 16)
        Me.LabelCopyright.Name = "LabelCopyright"
        Me.LabelCopyright.Size = New System.Drawing.Size(205, 16)
        Me.LabelCopyright.TabIndex = 4
        Me.LabelCopyright.Text = "LabelCopyright"
        Me.LabelCopyright.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelVersion
        '
        Me.LabelVersion.AutoSize = True
        Me.LabelVersion.BackColor = System.Drawing.Color.Transparent
        Me.LabelVersion.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelVersion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelVersion.Location = New System.Drawing.Point(3, 32)
        Me.LabelVersion.Name = "LabelVersion"
        Me.LabelVersion.Size = New System.Drawing.Size(205, 16)
        Me.LabelVersion.TabIndex = 6
        Me.LabelVersion.Text = "LabelVersion"
        Me.LabelVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLizenz
        '
        Me.lblLizenz.AutoSize = True
        Me.lblLizenz.BackColor = System.Drawing.Color.Transparent
        Me.lblLizenz.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblLizenz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLizenz.Location = New System.Drawing.Point(3, 48)
        Me.lblLizenz.Name = "lblLizenz"
        Me.lblLizenz.Size = New System.Drawing.Size(205, 16)
        Me.lblLizenz.TabIndex = 7
        Me.lblLizenz.Text = "Lizenz: Entwicklung"
        '
        'llPELSANOR
        '
        Me.llPELSANOR.AutoSize = True
        Me.llPELSANOR.BackColor = System.Drawing.Color.Transparent
        Me.llPELSANOR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.llPELSANOR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.llPELSANOR.Location = New System.Drawing.Point(5, 156)
        Me.llPELSANOR.Name = "llPELSANOR"
        Me.llPELSANOR.Size = New System.Drawing.Size(155, 28)
        Me.llPELSANOR.TabIndex = 5
        Me.llPELSANOR.TabStop = True
        Me.llPELSANOR.Text = "www.vendor.example"
        Me.llPELSANOR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 186)
        Me.Controls.Add(Me.tlpAbout)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(390, 210)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(390, 210)
        Me.Name = "frmAbout"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About"
        Me.TopMost = True
        CType(Me.pbPELSANOR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpAbout.ResumeLayout(False)
        Me.tlpAbout.PerformLayout()
        Me.tlpInfos.ResumeLayout(False)
        Me.tlpInfos.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents pbPELSANOR As System.Windows.Forms.PictureBox
    Friend WithEvents tlpAbout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpInfos As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LabelCopyright As System.Windows.Forms.Label
    Friend WithEvents llPELSANOR As System.Windows.Forms.LinkLabel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LabelVersion As System.Windows.Forms.Label
    Friend WithEvents lblLizenz As System.Windows.Forms.Label

End Class
