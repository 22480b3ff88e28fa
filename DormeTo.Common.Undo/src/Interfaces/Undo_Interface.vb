Namespace Interfaces
    ''' <summary>
    ''' Interfaccia dichiarata per tenere traccia delle modifiche all'interno del programma.
    ''' Al momento NON è utilizzato per l'uso delle tre classi base Stack, StackProperty e StackObject.
    ''' </summary>
    Public Interface IRecordable
        ''' <summary>
        ''' Questa variabile è un delegate che permette con un evento di notificare la modifica degli attributi interni della classe. 
        ''' </summary>
        Property ModifiedData As ModifiedDataDelegate
        ''' <summary>
        ''' Questa variabile permette di accedere alla variabile globale che gestisce messa in pila delle modifiche.
        ''' </summary>
        ''' <value>MainUndoRedo</value>
        ''' <returns>MainUndoRedo</returns>
        Property UndoReference As MainUndoRedo
    End Interface
    ''' <summary>
    ''' Interfaccia per la gestione della duplicazione degli elementi 
    ''' </summary>
    Public Interface IMainObject
        ''' <summary>
        ''' Funzione che effettuare la duplicazione del'elemento.
        ''' </summary>
        ''' <returns>Ritorna un IMainObject</returns>
        Function Clone() As IMainObject
    End Interface
End Namespace
