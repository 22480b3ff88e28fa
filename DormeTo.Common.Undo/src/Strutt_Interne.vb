#Region "Variabili Globali"
''' <summary>
''' Struttura interna per gestire lo spostamento tra le variabili per due segnaposti
''' </summary>
Friend Structure ValuePair
    ''' <summary>
    ''' Variabile interna per identificare le cancellazioni dalla cronologia.
    ''' </summary>
    Dim FirstValue, SecondValue As Integer
End Structure
#End Region

#Region "Delegate"
''' <summary>
''' Type of IRecordable.ModifiedData; sender is the object whose attributes changed.
''' </summary>
Public Delegate Sub ModifiedDataDelegate(ByVal sender As Object, ByVal e As UndoEventArgs.ModifiedEventArgs)
#End Region
