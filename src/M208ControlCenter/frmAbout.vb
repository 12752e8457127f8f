Imports System.IO

Public Class frmAbout

    Private Sub About_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Ändern Sie den Titel Dieses Formulars über Projekt->Eigenschaften ->Anwendung->Titel der Assembly
        Dim ApplicationTitle As String
        ' With an empty title the assembly name is used, and only the text after its last dot is
        ' cut, so "Foo.Bar" yields "Foo".
        If My.Application.Info.Title <> "" Then
            ApplicationTitle = My.Application.Info.Title
        Else
            ApplicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = My.Resources.strInfo & " " & ApplicationTitle
        ' Stellen Sie die Version dynamisch zusammen, indem Sie My.Application.Info verwenden.
        LabelCopyright.Text = My.Application.Info.Copyright
        LabelVersion.Text = "Version: " + My.Application.Info.Version.ToString
        Me.BackgroundImage = My.Resources.BlaueLinien
        Me.BackgroundImageLayout = ImageLayout.Tile
        lblLizenz.Text = My.Resources.strSoftwarelicense & ": " & strProductversion
    End Sub

    Private Sub LabelVersion_Click(sender As Object, e As EventArgs) Handles LabelVersion.Click
        ' Show opens the form modelessly, so this dialog stays open beside it.
        Versionsanzeige.Show()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub llPELSANOR_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles llPELSANOR.LinkClicked
        System.Diagnostics.Process.Start(My.Resources.strWebpageadress)
        llPELSANOR.LinkVisited = True
        Me.Close()
    End Sub

    Private Sub pbPELSANOR_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbPELSANOR.MouseClick
        ' Same action as the link label, but it does not mark any link as visited.
        System.Diagnostics.Process.Start(My.Resources.strWebpageadress)
        Me.Close()
    End Sub

    Private Sub lblLizenz_Click(sender As Object, e As EventArgs) Handles lblLizenz.Click
        frmProgrammlizenz.Show()
    End Sub

End Class
