''' <summary>
''' Informazioni sul programma, lette dagli attributi dell'assembly.
''' </summary>
Public Class AboutBox

    ''' <summary>
    ''' Fills the caption and labels from the assembly attributes each time the form loads. The
    ''' version is shown in its full four-part form.
    ''' </summary>
    Private Sub AboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = My.Application.Info.Title
        Me.LabelProductName.Text = My.Application.Info.ProductName
        Me.LabelVersion.Text = My.Application.Info.Version.ToString
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        Me.LabelCompanyName.Text = My.Application.Info.CompanyName
    End Sub

End Class
