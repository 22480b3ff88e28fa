Namespace UserControls

    ''' <summary>
    ''' Editor di un oggetto del progetto, mostrato quando il suo nodo è selezionato nell'albero.
    ''' Il programma segue i collegamenti con ChangeRef, apre l'oggetto collegato con RefLinkInvoke
    ''' e passa il nuovo nome con SetName.
    ''' </summary>
    Public Interface ICtrl
        ''' <summary>
        ''' Il collegamento dell'oggetto è cambiato; sender è il nuovo oggetto collegato o Nothing.
        ''' </summary>
        Event ChangeRef(ByVal sender As Object, ByVal e As EventArgs)
        ''' <summary>
        ''' Richiesta di aprire l'oggetto collegato, passato come sender.
        ''' </summary>
        Event RefLinkInvoke(ByVal sender As Object, ByVal e As EventArgs)
        Sub SetName(ByVal value As String)
    End Interface

    ''' <summary>
    ''' Editor di un'elaborazione a stima mista, che riceve la stazione trascinata sulla sua casella.
    ''' </summary>
    Public Interface ICtrlStimaMista
        ReadOnly Property Elab As ElabStimaMista
    End Interface

End Namespace
