''' <summary>
''' Read-only version dialog, kept topmost without a taskbar entry.
''' </summary>
Public Class Versionsanzeige

    ''' <summary>
    ''' Initialisierung langanhaltender Daten oder Ressourcen.
    ''' </summary>
    ''' <param name="sender">Sender des Events.</param>
    ''' <param name="e">Bezugsparameter des Events.</param>
    Private Sub Versionsanzeige_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ''Fenster Titeländerung, Übersetzung
        Me.Text = My.Resources.strVersionhistory & " M208 Control Center"
        'Suche nach Index bei Substring leer, ohne Klammerung
        Dim intIndex As Integer = My.Resources.Version.IndexOf("[")
        ' The Version resource must contain "[": everything before the first one is dropped, and
        ' without one IndexOf returns -1 and Substring throws.
        txtVersion.Text = "Aktuelle Programmversion:" & vbCrLf & strProgrammversion & vbCrLf & "M208 Klassenbibliotheksversion: " & M208Libary.M208.LibVersion & vbCrLf & "---------------------------------------------------------------------------" & vbCrLf & My.Resources.Version.Substring(intIndex)
    End Sub

    ''' <summary>
    ''' Schließen des Versionsanzeige-Dialogs
    ''' </summary>
    ''' <param name="sender">Sender des Events.</param>
    ''' <param name="e">Bezugsparameter des Events.</param>
    Private Sub btnSchliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSchliessen.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Schließen des Versionsanzeige-Dialogs und aktivieren des Haupt-Toolstrip-Buttons
    ''' </summary>
    ''' <param name="sender">Sender des Events.</param>
    ''' <param name="e">Bezugsparameter des Events.</param>
    Private Sub Versionsanzeige_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close path, including the title-bar close box, so the main window's button
        ' is re-enabled however the dialog ends.
        frmMain.btnTempEvents.Enabled = True
    End Sub
End Class
