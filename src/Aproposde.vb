Public NotInheritable Class Aproposde

#Region "Évènements liés au chargement de la fiche About Us"

    ''' <summary>
    ''' Replaces the texts these labels were given in the designer.
    ''' </summary>
    Private Sub Aproposde_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Initialisation des différents labels de l'interface
        LabelProd.Text = "MBC-AN Interface"
        ' Read from the assembly through My.Application.Info: Mono's Control.ProductVersion and
        ' Control.CompanyName don't read the assembly's attributes.
        LabelVer.Text = My.Application.Info.Version.ToString()
        LabelCR.Text = My.Application.Info.Copyright
        LabelSoc.Text = My.Application.Info.CompanyName
        ' Stays above every other window, other applications included, until it is closed.
        Me.TopMost = True   ' Mise en avant plan (Avant les autres)

    End Sub

#End Region

#Region "Évènements liés à la méthode de clôture l'interface About Us"
    ' Fermeture de la fiche About Us
    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

#End Region

#Region "Evènements liés a l'utilisation du lien du site Pridatra"

    Private Sub LinkSite_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkSite.LinkClicked
        ' Mono on Linux can't open an address through the shell (Win32Exception): xdg-open hands it
        ' to the default browser there.
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            System.Diagnostics.Process.Start("xdg-open", "http://www.pridatra.com/")
        Else
            System.Diagnostics.Process.Start("http://www.pridatra.com/")   ' Ouvre le lien the Pridatra
        End If
    End Sub

#End Region


    Private Sub TextBoxDes_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxDes.TextChanged

    End Sub

    Private Sub LabelProd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelProd.Click

    End Sub
End Class
