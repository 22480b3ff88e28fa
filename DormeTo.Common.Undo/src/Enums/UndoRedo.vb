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
        ''' <summary>Altro nome di NewIstance usato dai chiamanti.</summary>
        Initialized = NewIstance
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
        ' Altri nomi usati dai chiamanti per gli stessi valori
        Updated = EditProperty
        Modified = EditProperty
        [Property] = EditProperty
        Properties = EditProperty
        PropertyChange = EditProperty
        ChangeProperty = EditProperty
        Edit = EditProperty
        ChangeItem = EditProperty
        oggetto = EditProperty
        Dati = EditProperty
        Normal = EditProperty
        ObjectSpec = EditProperty
        ObjectModified = EditProperty
        Add = AddObject
        Remove = RemoveObject
        Reset = RemoveObject
    End Enum
    ''' <summary>
    ''' Only adding or removing an object, without the property-edit case of ChangeType.
    ''' </summary>
    Public Enum Mode
        Add
        Remove
        ' Altri nomi usati dai chiamanti: registrano la modifica (Add) o la tolgono (Remove)
        Normal = Add
        mdNormal = Add
        Model = Add
        InPlace = Add
        Undo = Add
        DoOperation = Add
        Inizio = Add
        ByMember = Add
        [Default] = Add
        UndoRedo = Add
        Cancel = Remove
        Fine = Remove
    End Enum

#End Region
End Namespace
