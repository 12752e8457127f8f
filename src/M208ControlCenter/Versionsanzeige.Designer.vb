<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Versionsanzeige
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen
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
        Me.btnSchliessen = New System.Windows.Forms.Button()
        Me.txtVersion = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'btnSchliessen
        '
        Me.btnSchliessen.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnSchliessen.BackColor = System.Drawing.SystemColors.Control
        Me.btnSchliessen.Location = New System.Drawing.Point(97, 240)
        Me.btnSchliessen.Name = "btnSchliessen"
        Me.btnSchliessen.Size = New System.Drawing.Size(101, 24)
        Me.btnSchliessen.TabIndex = 0
        Me.btnSchliessen.Text = "Close"
        Me.btnSchliessen.UseVisualStyleBackColor = False
        '
        'txtVersion
        '
        Me.txtVersion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVersion.Location = New System.Drawing.Point(12, 12)
        Me.txtVersion.MaxLength = 0
        Me.txtVersion.Multiline = True
        Me.txtVersion.Name = "txtVersion"
        Me.txtVersion.ReadOnly = True
        Me.txtVersion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtVersion.Size = New System.Drawing.Size(270, 222)
        Me.txtVersion.TabIndex = 1
        '
        'Versionsanzeige
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.BlaueLinien
        Me.ClientSize = New System.Drawing.Size(294, 281)
        Me.Controls.Add(Me.txtVersion)
        Me.Controls.Add(Me.btnSchliessen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(550, 305)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(300, 305)
        Me.Name = "Versionsanzeige"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSchliessen As System.Windows.Forms.Button
    Friend WithEvents txtVersion As System.Windows.Forms.TextBox
End Class
