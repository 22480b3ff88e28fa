Imports AlroNix.Common.Service.wcfWeldeVel

''' <summary>
''' Scelta di uno tra più stati di attivazione restituiti dal servizio (chiave USB multipla).
''' </summary>
Public Class Selezione
    Private _stati() As ServiceStatoAttivazione

    ''' <summary>
    ''' Stato scelto dall'utente; letto dopo OK.
    ''' </summary>
    Public ReadOnly Property Selezionato As ServiceStatoAttivazione
        Get
            Return _stati(ListBoxStati.SelectedIndex)
        End Get
    End Property

    Public Sub New(ByVal stati() As ServiceStatoAttivazione)
        ' Chiamata richiesta dalla finestra di progettazione.
        InitializeComponent()
        _stati = stati
        For Each s As ServiceStatoAttivazione In stati
            ListBoxStati.Items.Add(String.Format("{0} {1} - {2}", s.NomeProgramma, s.Versione, s.Tipo))
        Next
        ListBoxStati.SelectedIndex = 0
    End Sub

End Class
