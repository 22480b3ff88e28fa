Namespace Enums

#Region "ENUMERATORS"

    ''' <summary>
    ''' Names the history action under way: Undo and Redo move through recorded changes, the others
    ''' alter the record.
    ''' </summary>
    Public Enum StackOperation
        ''' <summary>Operazione iniziata con un comando Undo</summary>
        Undo
        ''' <summary>Operazione iniziata con un comando Redo</summary>
        Redo
        ''' <summary>Viene aggiunto alla cronologia delle modifiche un nuovo elemento</summary>
        Add
        ''' <summary>Viene rimosso alla cronologia delle modifiche un elemento</summary>
        Remove
        ''' <summary>Viene indicato una nuova istanza della procedura.</summary>
        NewIstance
        ''' <summary>Viene indicata la cancellazione della cronologia delle modifiche </summary>
        Clear
    End Enum
    ''' <summary>
    ''' Kind of edit a history entry records; None, being zero, is the default.
    ''' </summary>
    Public Enum ChangeType
        ''' <summary>
        ''' Non è riportato nessun evento Modificato (Chiave identificativa).
        ''' </summary>
        None
        ''' <summary>
        ''' E' stata effettuata una modifica, editando le proprità del veicolo.
        ''' </summary>
        EditProperty
        ''' <summary>
        ''' E' stata effettuata una modifica, e si è dovuto aggiungere un nuovo elemento.
        ''' </summary>
        AddObject
        ''' <summary>
        ''' E' stata effettuata una modifica, e si è dovuto cancellare un elemento.
        ''' </summary>
        RemoveObject
    End Enum
    ''' <summary>
    ''' Only adding or removing an object, without the property-edit case of ChangeType.
    ''' </summary>
    Public Enum Mode
        Add
        Remove
    End Enum

#End Region
End Namespace
