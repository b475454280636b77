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
        ' The shell opens the address in the default browser.
        System.Diagnostics.Process.Start("http://www.pridatra.com/")   ' Ouvre le lien the Pridatra
    End Sub

#End Region


    Private Sub TextBoxDes_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxDes.TextChanged

    End Sub

    Private Sub LabelProd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelProd.Click

    End Sub
End Class
