''' <summary>
''' Schermata iniziale, mostrata mentre si carica la maschera principale.
''' </summary>
Public Class Welcome

    ''' <summary>
    ''' Main la imposta a True a caricamento terminato: prima la schermata non si chiude.
    ''' </summary>
    Friend Shared CanClose As Boolean = False

    Private Sub Welcome_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        LabelProgramma.Text = My.Settings.NomeProgramma
        LabelVersione.Text = String.Format("Versione {0}", My.Application.Info.Version.ToString)
    End Sub

    Private Sub Welcome_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        If Not CanClose Then e.Cancel = True
    End Sub

End Class
