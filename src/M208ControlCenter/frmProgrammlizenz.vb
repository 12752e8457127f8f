''' <summary>
''' Shows and replaces the program license. On load, it labels the current license tier from the
''' shared intProductversion and lists the devices held in dtUnlDevices. When the user confirms a
''' key file, it resets that shared state to the basic tier, reads the file and passes its text,
''' together with a seven-character piece of the file name, to DecodeKey. The tier and device labels
''' are then rebuilt from whatever DecodeKey left in the shared variables. Any failure during
''' loading shows an error and leaves the basic tier with no device list. The two product-page
''' controls open a web page and close the form.
''' </summary>
Public Class frmProgrammlizenz

#Region "Ereignis-Prozeduren"

    Private Sub frmProgrammlizenz_Load( _
            ByVal sender As Object, _
            ByVal e As EventArgs _
            ) Handles MyBase.Load

        'Programmlizenzbezeichnung angeben
        Select Case intProductversion
            ' Tiers 0 to 3 have their own names; any other value falls back to the basic label, so
            ' an unknown version never shows as a higher tier.
            Case 0
                Me.lblProductversion.Text = _
                My.Resources.strSoftwarelicense & ": " & _
                 "Basic"
            Case 1
                Me.lblProductversion.Text = _
                My.Resources.strSoftwarelicense & ": " & _
                 "Full"
            Case 2
                Me.lblProductversion.Text = _
                My.Resources.strSoftwarelicense & ": " & _
                 "Basic & TEDS-Editor"
            Case 3
                Me.lblProductversion.Text = _
                My.Resources.strSoftwarelicense & ": " & _
                 "Basic & Logger"
            Case Else
                Me.lblProductversion.Text = _
                My.Resources.strSoftwarelicense & ": " & _
                 "Basic"
        End Select

        'zugelassene Geräte angeben
        If dtUnlDevices.Rows.Count = 0 Then
            ' An empty device table is shown as the any-device text rather than as a blank label.
            Me.lblAD.Text = My.Resources.strAnyDevice
        Else
            For Each drUnl As DataRow In dtUnlDevices.Rows
                ' Each device number from the first column is padded to six digits and followed by
                ' a space, e.g. 4711 becomes "004711 "; the text is appended to whatever the label
                ' already holds.
                Me.lblAD.Text = Me.lblAD.Text & _
                 Format(drUnl.Item(0), "000000") & " "
            Next
        End If

        'HelpProvider Pfad auf Programmpfad setzen
        Dim strAbsoluterPfadZurExe As String
        Dim strExePfad As String
        strAbsoluterPfadZurExe = _
         System.Reflection.Assembly.GetExecutingAssembly. _
         Location
        strExePfad = System.IO.Path. _
         GetDirectoryName(strAbsoluterPfadZurExe)
        ' The resource text is appended directly to the directory with no separator added, so any
        ' separator must come from the resource text itself.
        Me.hpLizenz.HelpNamespace = _
         strExePfad & My.Resources.strHelpProvider

        'globale Variable setzen
        bSet = True

    End Sub

    ''' <summary>
    ''' The dialog's result is not checked here; loading happens only in the FileOk handler, which
    ''' runs when the user confirms a file.
    ''' </summary>
    Private Sub btnLoadKey_Click( _
            ByVal sender As Object, _
            ByVal e As EventArgs _
            ) Handles btnLoadKey.Click

        'Dialog zur Schlüsselauswahl anzeigen
        Me.ofdProductKey.ShowDialog()

    End Sub

    Private Sub ofdProductKey_FileOk( _
            ByVal sender As Object, _
            ByVal e As System.ComponentModel.CancelEventArgs _
            ) Handles ofdProductKey.FileOk

        'gewählten Produktschlüssel laden
        Try
            'Zurücksetzen auf Basis Lizenz
            intProductversion = 0
            ' All shared license state is cleared before reading, so values from the previous
            ' license cannot mix with the new key.
            strReferencekey = ""
            strProductkey = ""
            dtUnlDevices.Clear()
            Me.lblAD.Text = ""
            Try
                ' If strPKeyContent was never assigned, reading its Length raises
                ' NullReferenceException, which is swallowed so the reset carries on.
                Array.Clear(strPKeyContent, 0, strPKeyContent.Length - 1)
            Catch ex As NullReferenceException

            End Try

            'Lizenzdatei laden
            Dim swProduct As New IO.StreamReader(ofdProductKey.FileName, System.Text.Encoding.UTF8)
            'vorläufigen Key einlesen
            strProductkey = Replace(swProduct.ReadToEnd, vbCrLf, "")
            swProduct.Close()

            'Dateiname erzeugen
            Dim strSplit() As String = Split(ofdProductKey.FileName, "\")
            Dim strName As String = strSplit(strSplit.Length - 1)
            ' Takes seven characters starting two past the first "A" in the file name. For
            ' example, "KeyA_1234567.lic" has its "A" at index 3, so reading starts at 5 and gives
            ' "1234567". With no "A", reading starts at 1, and a name that is too short throws,
            ' which ends in the reset below.
            strName = strName.Substring(strName.IndexOf("A") + 2, 7)

            'Key Dekodieren
            DecodeKey(strProductkey, strName)

            'Programmlizenzbezeichnung angeben
            Select Case intProductversion
                ' This is the same tier mapping as in the Load handler, repeated so the label
                ' shows the tier DecodeKey has just set.
                Case 0
                    Me.lblProductversion.Text = _
                     My.Resources.strSoftwarelicense & ": " & _
                     "Basic"
                Case 1
                    Me.lblProductversion.Text = _
                     My.Resources.strSoftwarelicense & ": " & _
                     "Full"
                Case 2
                    Me.lblProductversion.Text = _
                     My.Resources.strSoftwarelicense & ": " & _
                     "Basic and TEDS-Editor"
                Case 3
                    Me.lblProductversion.Text = _
                     My.Resources.strSoftwarelicense & ": " & _
                     "Basic and DataLogger"
                Case Else
                    Me.lblProductversion.Text = _
                     My.Resources.strSoftwarelicense & ": " & _
                     "Basic"
            End Select

            'zugelassene Geräte angeben
            If dtUnlDevices.Rows.Count = 0 Then
                Me.lblAD.Text = "Any Device"
            Else
                ' The label was emptied during the reset, so only the newly decoded devices are
                ' listed.
                For Each drUnl As DataRow In dtUnlDevices.Rows
                    Me.lblAD.Text = Me.lblAD.Text & _
                     Format(drUnl.Item(0), "000000") & _
                     " "
                Next
            End If

        Catch ex As Exception
            ' Any exception from reading, name parsing or decoding lands here; the state is reset
            ' again because DecodeKey may already have changed it before failing.
            MessageBox.Show( _
                 My.Resources.strKeyLoadError, _
                 "M208 Control Center", _
                 MessageBoxButtons.OK)
            'Zurücksetzen auf Base Lizenz
            intProductversion = 0
            strReferencekey = ""
            strProductkey = ""
            dtUnlDevices.Clear()
            Try
                Array.Clear( _
                 strPKeyContent, _
                 0, _
                 strPKeyContent.Length - 1)
            Catch ex1 As NullReferenceException

            End Try
            Me.lblProductversion.Text = _
             My.Resources.strSoftwarelicense & ": Basic"
            Me.lblAD.Text = My.Resources.strAnyDevice
        End Try

    End Sub

    Private Sub pbPELSANOR_PV_Click( _
            ByVal sender As Object, _
            ByVal e As EventArgs _
            ) Handles pbPELSANOR_PV.Click

        'Produktseite öffnen
        Process.Start(My.Resources.strWebpageadress)
        ' The address is opened with the system's default handler, and the form then closes at
        ' once.
        Me.Close()

    End Sub

    Private Sub llblPELSANOR_PV_Click( _
            ByVal sender As Object, _
            ByVal e As EventArgs _
            ) Handles llblPELSANOR_PV.Click

        'Produktseite öffnen
        Process.Start(My.Resources.strWebpageadress)
        Me.llblPELSANOR_PV.LinkVisited = True
        Me.Close()

    End Sub

    Private Sub btnClose_Click( _
            ByVal sender As Object, _
            ByVal e As EventArgs _
            ) Handles btnClose.Click

        'Formular schließen
        Me.Close()

    End Sub

#End Region

End Class
