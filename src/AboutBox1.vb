''' <summary>
''' Ajuda > Sobre: título, versão, copyright, empresa e descrição tirados de My.Application.Info.
''' </summary>
Public NotInheritable Class AboutBox1

    ''' <summary>
    ''' Runs on each load and fills the caption and labels from the assembly information that
    ''' My.Application.Info exposes.
    ''' </summary>
    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = String.Format("Sobre {0}", My.Application.Info.Title)
        Me.LabelProductName.Text = My.Application.Info.Title
        Me.LabelVersion.Text = String.Format("Versão {0}", My.Application.Info.Version.ToString)
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        Me.LabelCompanyName.Text = My.Application.Info.CompanyName
        Me.TextBoxDescription.Text = My.Application.Info.Description
    End Sub

End Class
