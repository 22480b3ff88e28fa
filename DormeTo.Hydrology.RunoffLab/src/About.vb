''' <summary>
''' Informazioni sul programma: nome e versione.
''' </summary>
Public Class About

    Private Sub About_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Title and label both read the program name from application settings, so changing that
        ' setting renames this dialog.
        Me.Text = String.Format("Informazioni su {0}", My.Settings.NomeProgramma)
        LabelProgramma.Text = My.Settings.NomeProgramma
        ' The version shown is the running application's assembly version.
        LabelVersione.Text = String.Format("Versione {0}", My.Application.Info.Version.ToString)
    End Sub

    Private Sub OKButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

End Class
