Imports DormeTo.Hydrology.Runoff.Interfaces
''' <summary> Classe che rappresenta la collection generica</summary>
<Serializable()> _
Public Class BaseObjectCollection(Of T As IBaseObject)
    Inherits System.Collections.Generic.List(Of T)
    Implements ICollMovable(Of T)

    Private _parent
    ''' <summary> Proprietà che rappresenta il padre </summary>
    Public Property Parent() As Object Implements ICollMovable(Of T).Parent
        Get
            Return Me._parent
        End Get
        Set(ByVal value As Object)
            Me._parent = value
        End Set
    End Property

    ''' <summary>
    ''' This counter belongs to each instance and only grows. Suffixes are therefore not reused
    ''' after items are removed, and they can skip numbers.
    ''' </summary>
    Private max As Integer
    ''' <summary> Proprietà che restituisce il nome nella collection </summary>
    Public ReadOnly Property Nome() As String Implements ICollMovable(Of T).Nome
        Get
            ' TypeOf matches the exact closed generic type. A list declared over a concrete
            ' class instead of the interface falls through to String.Empty, as an ISerie list
            ' also does here.
            If TypeOf CObj(Me) Is BaseObjectCollection(Of ICurvaPioggia) Then
                Return Res("nome_spie")
            ElseIf TypeOf CObj(Me) Is BaseObjectCollection(Of IPluviogramma) Then
                Return Res("nome_plg")
            ElseIf TypeOf CObj(Me) Is BaseObjectCollection(Of IIdrogramma) Then
                Return Res("nome_idr")
            ElseIf TypeOf CObj(Me) Is BaseObjectCollection(Of IStazioneMisura) Then
                Return Res("nome_serie")
            ElseIf TypeOf CObj(Me) Is BaseObjectCollection(Of IElaborazione) Then
                Return Res("nome_elab")
            Else
                Return String.Empty
            End If
        End Get
    End Property

    ''' <summary> Metodo per l'aggiunta di un oggetto </summary>
    ''' <param name="value">oggetto da aggiungere alla collection</param>
    Public Shadows Sub Add(ByVal value As T) Implements ICollMovable(Of T).Add
        ' An empty or missing name and a name already in the list are both renamed here. A
        ' duplicate keeps its name plus the divider and the counter, and an empty name starts
        ' from NomeGenerico. For example, adding a second "Idr" when max is 0 gives "Idr", the
        ' "nome_serie_divisore" text, then "1".
        If value.Nome Is Nothing OrElse value.Nome = String.Empty OrElse EsisteNome(value.Nome) Then
            max += 1
            ' The same test is repeated to tell apart the two reasons the block was entered.
            If (EsisteNome(value.Nome)) Then
                value.Nome = value.Nome & Res("nome_serie_divisore") & max.ToString
            Else
                value.Nome = value.NomeGenerico & Res("nome_serie_divisore") & max.ToString
            End If
        End If
        ' The item receives the collection's owner, not the collection itself. This happens
        ' only once, when the item is added, so a later change of Parent does not reach items
        ' already in the list.
        value.Parent = Parent
        MyBase.Add(value)
    End Sub
    ''' <summary>
    ''' Metodo che verifica l'esistenza di un oggetto nella collection confrontando tutti i parametri
    ''' </summary>
    ''' <param name="value">variabile di tipo IBaseObject. Oggetto da verificare.</param>
    ''' <returns>variabile boolean. True se l'oggetto è presente.</returns>
    Public Function ContainsLike(ByVal value As T) As Boolean
        If Me.Count <= 0 Then Return False
        ' GetRange returns a shallow copy of the range, so the loop walks a snapshot of the
        ' list rather than the list itself.
        For Each item As IBaseObject In Me.GetRange(0, Me.Count)
            If item.Match(value) Then Return True
        Next
        Return False
    End Function
    ''' <summary> Metodo che ritorna il getMach della fase </summary>
    ''' <param name="value">fase da cercare</param>
    ''' <returns>fase trovata</returns>
    ''' <remarks></remarks>
    Public Function GetMatch(ByVal value As T) As T
        If value Is Nothing Then Return Nothing
        If Me.Count <= 0 Then Return Nothing
        For Each fase As IBaseObject In Me.GetRange(0, Me.Count)
            If fase.Match(value) Then Return CType(fase, T)
        Next
        ' When no item matches by content, the lookup falls back to an equal Nome.
        Return GetByName(value)
    End Function
    ''' <summary> Metodo che ritorna la fase con il nome specificato </summary>
    ''' <param name="value">la fase da cercare</param>
    ''' <returns>la fase trovata</returns>
    ''' <remarks></remarks>
    Public Function GetByName(ByVal value As T) As T
        If value Is Nothing Then Return Nothing
        If Me.Count <= 0 Then Return Nothing
        For Each fase As IBaseObject In Me.GetRange(0, Me.Count)
            If fase.Nome = value.Nome Then Return CType(fase, T)
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Metodo che verifica se è già presente
    ''' </summary>
    ''' <param name="nome">IN: Nome parametro</param>
    ''' <returns>boolean con il controllo eseguito</returns>
    ''' <remarks>la funzione è privata e non esposta</remarks>
    Private Function EsisteNome(ByVal nome As String) As Boolean
        If Me.Count <= 0 Then Return False
        For Each fase As IBaseObject In Me.GetRange(0, Me.Count)
            If fase.Nome = nome Then Return True
        Next
        Return False
    End Function

    ''' <summary> Metodo che ritorna i tipi correlati alla collection </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Types() As List(Of Type)
        ' These are the six closed list types tested by the shared helpers below.
        Dim list As New List(Of Type)
        list.Add(GetType(BaseObjectCollection(Of ISerie)))
        list.Add(GetType(BaseObjectCollection(Of IStazioneMisura)))
        list.Add(GetType(BaseObjectCollection(Of IElaborazione)))
        list.Add(GetType(BaseObjectCollection(Of ICurvaPioggia)))
        list.Add(GetType(BaseObjectCollection(Of IPluviogramma)))
        list.Add(GetType(BaseObjectCollection(Of IIdrogramma)))
        Return list
    End Function

    ''' <summary> Metodo che restituisce il tipo </summary>
    ''' <param name="value"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetCollectionType(ByVal value As Object) As Enums.CategoriaOggetto
        ' This overload is chosen when the argument's static type is Object. A variable typed
        ' as IBaseObject picks the overload below, even when it holds a collection.
        If TypeOf value Is BaseObjectCollection(Of ICurvaPioggia) Then
            Return Enums.CategoriaOggetto.CurvaPioggia
        ElseIf TypeOf value Is BaseObjectCollection(Of IPluviogramma) Then
            Return Enums.CategoriaOggetto.Pluviogramma
        ElseIf TypeOf value Is BaseObjectCollection(Of IIdrogramma) Then
            Return Enums.CategoriaOggetto.Idrogramma
        ElseIf TypeOf value Is BaseObjectCollection(Of IStazioneMisura) Then
            Return Enums.CategoriaOggetto.StazioneMisura
        ElseIf TypeOf value Is BaseObjectCollection(Of ISerie) Then
            Return Enums.CategoriaOggetto.Serie
        ElseIf TypeOf value Is BaseObjectCollection(Of IElaborazione) Then
            Return Enums.CategoriaOggetto.Elaborazione
        End If
        Return Enums.CategoriaOggetto.Nessuno
    End Function

    ''' <summary> Metodo che restituisce il nome della collection </summary>
    ''' <param name="value"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetCollectionName(ByVal value As Object) As String
        If TypeOf value Is BaseObjectCollection(Of ICurvaPioggia) Then
            Return Res("nome_spie")
        ElseIf TypeOf value Is BaseObjectCollection(Of IPluviogramma) Then
            Return Res("nome_plg")
        ElseIf TypeOf value Is BaseObjectCollection(Of IIdrogramma) Then
            Return Res("nome_idr")
        ElseIf TypeOf value Is BaseObjectCollection(Of IStazioneMisura) Then
            Return Res("nome_serie")
        ElseIf TypeOf value Is BaseObjectCollection(Of ISerie) Then
            ' ISerie and IElaborazione lists share the same display key.
            Return Res("nome_elab")
        ElseIf TypeOf value Is BaseObjectCollection(Of IElaborazione) Then
            Return Res("nome_elab")
        Else
            Return Res("g_misssed")
        End If
    End Function

    ''' <summary>
    ''' Metodo che restituisce il tipo della collection(basta dare un oggetto della collection e vede il tipo)
    ''' </summary>
    ''' <param name="value"></param>
    ''' <returns></returns>
    ''' <remarks>ES: GetCollectionType(ColIdr(0))</remarks>
    Public Shared Function GetCollectionType(ByVal value As IBaseObject) As Enums.CategoriaOggetto
        ' The first matching interface wins. An object implementing more than one of these
        ' interfaces gets the category tested earliest, so reordering these branches changes
        ' the result.
        If TypeOf value Is ICurvaPioggia Then
            Return Enums.CategoriaOggetto.CurvaPioggia
        ElseIf TypeOf value Is IPluviogramma Then
            Return Enums.CategoriaOggetto.Pluviogramma
        ElseIf TypeOf value Is IIdrogramma Then
            Return Enums.CategoriaOggetto.Idrogramma
        ElseIf TypeOf value Is IStazioneMisura Then
            Return Enums.CategoriaOggetto.StazioneMisura
        ElseIf TypeOf value Is ISerie Then
            Return Enums.CategoriaOggetto.Serie
        ElseIf TypeOf value Is IElaborazione Then
            Return Enums.CategoriaOggetto.Elaborazione
        End If
        Return Enums.CategoriaOggetto.Nessuno
    End Function
    ''' <summary>
    ''' Metodo che ottiene il padre di una collection.
    ''' </summary>
    ''' <param name="value"></param>
    ''' <returns>l'oggetto padre,
    ''' sarà possibile fare il cast tramite CType function</returns>
    Public Shared Function GetCollectionParent(ByVal value As Object) As Object
        If TypeOf value Is BaseObjectCollection(Of ICurvaPioggia) Then
            Return CType(value, BaseObjectCollection(Of ICurvaPioggia)).Parent
        ElseIf TypeOf value Is BaseObjectCollection(Of IPluviogramma) Then
            Return CType(value, BaseObjectCollection(Of IPluviogramma)).Parent
        ElseIf TypeOf value Is BaseObjectCollection(Of IIdrogramma) Then
            Return CType(value, BaseObjectCollection(Of IIdrogramma)).Parent
        ElseIf TypeOf value Is BaseObjectCollection(Of IStazioneMisura) Then
            Return CType(value, BaseObjectCollection(Of IStazioneMisura)).Parent
        ElseIf TypeOf value Is BaseObjectCollection(Of ISerie) Then
            Return CType(value, BaseObjectCollection(Of ISerie)).Parent
        ElseIf TypeOf value Is BaseObjectCollection(Of IElaborazione) Then
            Return CType(value, BaseObjectCollection(Of IElaborazione)).Parent
        End If
        ' Anything that is not one of the six list types yields Nothing.
        Return Nothing
    End Function
    ''' <summary>
    ''' Ritorna il numero di elementi in una Collection di BaseObject
    ''' </summary>
    ''' <param name="value">la parte di cui contare le fasi</param>
    ''' <returns>il numero di fasi</returns>
    Public Shared Function CountElement(ByVal value As Object) As Integer
        If TypeOf value Is BaseObjectCollection(Of ICurvaPioggia) Then
            Return CType(value, BaseObjectCollection(Of ICurvaPioggia)).Count
        ElseIf TypeOf value Is BaseObjectCollection(Of IPluviogramma) Then
            Return CType(value, BaseObjectCollection(Of IPluviogramma)).Count
        ElseIf TypeOf value Is BaseObjectCollection(Of IIdrogramma) Then
            Return CType(value, BaseObjectCollection(Of IIdrogramma)).Count
        ElseIf TypeOf value Is BaseObjectCollection(Of IStazioneMisura) Then
            Return CType(value, BaseObjectCollection(Of IStazioneMisura)).Count
        ElseIf TypeOf value Is BaseObjectCollection(Of ISerie) Then
            Return CType(value, BaseObjectCollection(Of ISerie)).Count
        ElseIf TypeOf value Is BaseObjectCollection(Of IElaborazione) Then
            Return CType(value, BaseObjectCollection(Of IElaborazione)).Count
        Else
            ' Nothing in an Integer function is 0. A value that is not one of these lists
            ' therefore reports the same count as an empty list.
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Metodo che crea una copia della collection su una normale collection
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CopyToCollection() As Collection
        ' A Visual Basic Collection is 1-based, and the items are stored without keys.
        Dim coll As New Collection
        For Each fase As IBaseObject In Me.GetRange(0, Me.Count)
            coll.Add(fase)
        Next
        Return coll
    End Function
    ''' <summary> Metodo che copia l'array in un oggetto </summary>
    ''' <param name="l">variabile di tipo List(Of IBaseObject). Lista delle fasi di cui effettuare la copia.</param>
    ''' <returns>variabile Generica</returns>
    Public Shared Function ListToObject(ByVal l As List(Of IBaseObject))
        Dim old As Object = Nothing
        ' This throws if l is Nothing. An empty list, or a first item of none of these types,
        ' returns Nothing.
        If l.Count <= 0 Then Return Nothing
        ' Owner and list type are both taken from the first item. Every later item must
        ' implement the same interface, or the cast in For Each fails.
        old = l.Item(0).Parent
        If TypeOf l.Item(0) Is ISerie Then
            Dim o = New BaseObjectCollection(Of ISerie)
            o.Parent = old
            For Each fase As ISerie In l
                ' Items pass through Add, so they may be renamed and they all receive the
                ' first item's Parent.
                o.Add(fase)
            Next
            Return o
        ElseIf TypeOf l.Item(0) Is IStazioneMisura Then
            Dim o = New BaseObjectCollection(Of IStazioneMisura)
            o.Parent = old
            For Each fase As IStazioneMisura In l
                o.Add(fase)
            Next
            Return o
        ElseIf TypeOf l.Item(0) Is IElaborazione Then
            Dim o = New BaseObjectCollection(Of IElaborazione)
            o.Parent = old
            For Each fase As IElaborazione In l
                o.Add(fase)
            Next
            Return o
        ElseIf TypeOf l.Item(0) Is ICurvaPioggia Then
            Dim o = New BaseObjectCollection(Of ICurvaPioggia)
            o.Parent = old
            For Each fase As ICurvaPioggia In l
                o.Add(fase)
            Next
            Return o
        ElseIf TypeOf l.Item(0) Is IPluviogramma Then
            Dim o = New BaseObjectCollection(Of IPluviogramma)
            o.Parent = old
            For Each fase As IPluviogramma In l
                o.Add(fase)
            Next
            Return o
        ElseIf TypeOf l.Item(0) Is IIdrogramma Then
            Dim o = New BaseObjectCollection(Of IIdrogramma)
            o.Parent = old
            For Each fase As IIdrogramma In l
                o.Add(fase)
            Next
            Return o
        End If
        Return Nothing
    End Function

    Public Function Move(ByVal value As T, ByVal newIndex As Integer) As Boolean Implements ICollMovable(Of T).Move
        ' newIndex is the item's final position. For A,B,C, Move(A,2) removes A to give B,C,
        ' then inserts it at 2 to give B,C,A. The call returns False when the index is outside
        ' 0 to Count-1 or when the item is already there.
        If newIndex < 0 OrElse newIndex > Me.Count - 1 OrElse Me.IndexOf(value) = newIndex Then Return False

        ' Remove drops only the first element equal to value. When value is not in the list,
        ' nothing is removed, and Insert then adds it without Add's renaming or Parent
        ' assignment.
        Me.Remove(value)
        Me.Insert(newIndex, value)
        Return True
    End Function
End Class
