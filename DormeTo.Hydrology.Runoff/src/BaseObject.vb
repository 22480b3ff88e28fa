' Base class for the runoff model objects: gives each a Guid identity, a name, a description and a
' parent link, and derives its type, category and display label by testing its own runtime type.
' The Nome and Descrizione setters report changes through the ModifiedData delegate for undo
' before storing the value. The Nome setter then raises NomeChanged. Event and undo delegates are
' excluded from serialization, so they must be set again after an object is deserialized.
' Subclasses supply Copy, Match, IsCalcolato and CreateReport, and can use CopyProperties to carry
' the shared fields into a copy.
Imports DormeTo.Hydrology.Runoff.Interfaces
Imports DormeTo.Hydrology.Runoff.Enums
Imports DormeTo.Common.Undo
Imports DormeTo.Hydrology.Runoff.Delegates
Imports DormeTo.Hydrology.Runoff.Localization

<Serializable> _
Public MustInherit Class BaseObject
  Implements IBaseObject, IDescription, IDisposable

  ' Per rilevare chiamate ridondanti
  Private disposedValue As Boolean = False ' Per rilevare chiamate ridondanti

  ' IDisposable
  Protected Overridable Sub Dispose(disposing As Boolean)
    If Not Me.disposedValue Then
    End If
    ' The flag is set on every call, so after the first call it is already True.
    Me.disposedValue = True
  End Sub

#Region " IBaseObject "

  Private _id As Guid
  Protected _nome As String
  Protected _descrizione As String
  Public Sub New()
    ' Each construction gets a fresh Guid; because _id is serialized and has no setter, a
    ' deserialized object keeps its stored value and a copy built through New gets its own.
    _id = System.Guid.NewGuid()
  End Sub

  Public Sub Dispose() Implements IDisposable.Dispose, IBaseObject.Dispose
    ' Non modificare questo codice. Inserire il codice di ripulitura in Dispose(ByVal disposing As Boolean).
    Dispose(True)
    GC.SuppressFinalize(Me)
  End Sub

  Public ReadOnly Property ID As Guid Implements IBaseObject.ID
    Get
      Return _id
    End Get
  End Property

  Public Overridable Property Nome As String Implements IBaseObject.Nome
    Get
      Return _nome
    End Get
    Set(ByVal Value As String)
      ' The undo notice is raised only when a ModifiedData handler is attached and PropertyCompare
      ' reports that the old and new names differ; it is sent before the field changes, and its
      ' message carries the new name.
      If Not ModifiedData Is Nothing Then
        If Not MainUndoRedo.PropertyCompare(Me._nome, Value) Then
          ModifiedData.Invoke(Me, New UndoEventArgs.ModifiedEventArgs(My.Resources.ModifiedData.NomeModificato & Value, DormeTo.Common.Undo.Enums.ChangeType.Modified, My.Resources.ModifiedData.Rinomina, DormeTo.Common.Undo.Enums.Mode.Model))
        End If
      End If
      ' The value is stored whether or not a notice was sent.
      Me._nome = Value
      ' NomeChanged fires after the store, so handlers read the new Nome and NomeCompleto.
      If Not _nomeChanged Is Nothing Then
        _nomeChanged.Invoke(Me, EventArgs.Empty)
      End If
    End Set
  End Property

  Public Overridable Property Descrizione As String Implements IBaseObject.Descrizione
    Get
      Return _descrizione
    End Get
    Set(ByVal Value As String)
      If Not ModifiedData Is Nothing Then
        If Not MainUndoRedo.PropertyCompare(Me._descrizione, Value) Then
          ' Unlike Nome, the message identifies the object through NomeCompleto, which at this
          ' point still shows the current name.
          ModifiedData.Invoke(Me, New UndoEventArgs.ModifiedEventArgs(My.Resources.ModifiedData.DescrOggModificata & NomeCompleto, DormeTo.Common.Undo.Enums.ChangeType.Modified, My.Resources.ModifiedData.ModificaDescrizione, DormeTo.Common.Undo.Enums.Mode.Model))
        End If
      End If
      ' Descrizione raises no change event of its own.
      Me._descrizione = Value
    End Set
  End Property

  Public ReadOnly Property NomeOggetto() As String Implements IBaseObject.NomeOggetto
    Get
      Return Me.Nome
    End Get
  End Property


  Private _parent As Object


  Property Parent As Object Implements IBaseObject.Parent
    Get
      Return _parent
    End Get
    Set(value As Object)
      _parent = value
    End Set
  End Property

  Public MustOverride Function Copy() As IBaseObject Implements IBaseObject.Copy

  Public MustOverride ReadOnly Property IsCalcolato As Boolean Implements IBaseObject.IsCalcolato

  ''' <summary>
  ''' Testo con cui l'oggetto compare negli elenchi di selezione (nome e tipo).
  ''' </summary>
  Public ReadOnly Property LabelObject As String Implements IBaseObject.LabelObject
    Get
      Return NomeCompleto
    End Get
  End Property

#End Region

  Public ReadOnly Property TipoOggetto As TipoOggetto Implements IOggettoGeneric.TipoOggetto
    Get
      ' Checks run in order and the first match wins, so a class deriving from another listed
      ' class must be tested before its base; an object matching none returns the enum's default
      ' value.
      If TypeOf Me Is CombinazioneCurve Then Return Enums.TipoOggetto.CombinazioneCurve

      If TypeOf Me Is CurvaPioggiaStat Then Return Enums.TipoOggetto.CurvaPioggiaDaElaborazione

      If TypeOf Me Is CurvaPioggia Then Return Enums.TipoOggetto.CurvaPioggia

      If TypeOf Me Is CurvaPioggiaDiretta Then Return Enums.TipoOggetto.CurvaPioggiaDiretta

      If TypeOf Me Is SerieOsservazioni Then Return Enums.TipoOggetto.Serie

      If TypeOf Me Is StazioneMisura Then Return Enums.TipoOggetto.StazioneMisura

      If TypeOf Me Is ElabGumbel Then Return Enums.TipoOggetto.ElabGumbel

      If TypeOf Me Is ElabTcev_Liv0 Then Return Enums.TipoOggetto.ElabTcev_Liv0

      If TypeOf Me Is ElabTcev_Liv1 Then Return Enums.TipoOggetto.ElabTcev_Liv1

      If TypeOf Me Is ElabTcev_Liv2 Then Return Enums.TipoOggetto.ElabTcev_Liv2

      If TypeOf Me Is ElabTcev_Liv3 Then Return Enums.TipoOggetto.ElabTcev_Liv3

      If TypeOf Me Is Pluviogramma Then Return Enums.TipoOggetto.Pluviogramma_Sintetico

      If TypeOf Me Is PluvOsservato Then Return Enums.TipoOggetto.Pluviogramma_Osservato

      If TypeOf Me Is SCSCN Then Return Enums.TipoOggetto.Idrogramma_SCS

    End Get
  End Property


  Public ReadOnly Property CategoriaOggetto As CategoriaOggetto Implements IOggettoGeneric.CategoriaOggetto
    Get
      ' Tests interfaces rather than classes; an object implementing several of them gets the
      ' first category listed.
      If TypeOf Me Is ICurvaPioggia Then Return Enums.CategoriaOggetto.CurvaPioggia

      If TypeOf Me Is ISerie Then Return Enums.CategoriaOggetto.Serie

      If TypeOf Me Is IStazioneMisura Then Return Enums.CategoriaOggetto.StazioneMisura

      If TypeOf Me Is IElaborazione Then Return Enums.CategoriaOggetto.Elaborazione

      If TypeOf Me Is IPluviogramma Then Return Enums.CategoriaOggetto.Pluviogramma

      If TypeOf Me Is IIdrogramma Then Return Enums.CategoriaOggetto.Idrogramma

    End Get
  End Property

  Public Overridable ReadOnly Property NomeGenerico As String Implements IOggettoGeneric.NomeGenerico
    Get
      ' First match wins here too, so the order of the tests decides the label for derived
      ' classes.
      If TypeOf Me Is StazioneMisura Then Return "Stazione"

      If TypeOf Me Is CurvaPioggiaStat Then Return "Z(d) "

      If TypeOf Me Is CombinazioneCurve Then Return "Curva pioggia composta"

      If TypeOf Me Is CurvaPioggia Then Return "Curva pioggia"

      If TypeOf Me Is CurvaPioggiaDiretta Then Return "Curva caricamento dal file"

      If TypeOf Me Is SerieOsservazioni Then Return "Serie osservazioni"

      If TypeOf Me Is ElabGumbel Then Return "Elaborazione"

      If TypeOf Me Is ElabTcev_Liv0 Then Return "Elaborazione TCEV Level 0"

      If TypeOf Me Is ElabTcev_Liv1 Then Return "Elaborazione TCEV Level 1"

      If TypeOf Me Is ElabTcev_Liv2 Then Return "Elaborazione TCEV Level 2"

      If TypeOf Me Is ElabTcev_Liv3 Then Return "Elaborazione TCEV Level 3"

      If TypeOf Me Is PluvOsservato Then Return "Pluviogramma osservato"

      If TypeOf Me Is Pluviogramma Then Return "Pluviogramma"

      If TypeOf Me Is SCSCN Then Return "Idrogramma SCS-CN"

      ' With no match NomeCompleto ends in an empty pair of brackets, for example "Rete () ".
      Return ""
    End Get

  End Property

  Public ReadOnly Property NomeCompleto As String Implements IOggettoGeneric.NomeCompleto
    Get
      ' For Nome "P1" on a StazioneMisura this gives "P1 (Stazione) ", with a trailing space; a
      ' Nothing Nome concatenates as empty, giving " (Stazione) ".
      Return Me.Nome & " (" & NomeGenerico & ") "
    End Get
  End Property


#Region " Eventi "

  ''' <summary>
  ''' Excluded from serialization, so a deserialized object starts with no NomeChanged handlers.
  ''' </summary>
  <NonSerialized()> _
  Private _nomeChanged As GenericEventDelegate

  ''' <summary>
  ''' The optional remove flag picks the setter's action. False combines the assigned delegate into
  ''' the chain, and True removes it, so assignment never replaces the chain outright. Combining
  ''' into an empty chain yields just the new delegate, and removing the last one leaves Nothing.
  ''' </summary>
  Public Property NomeChanged(Optional remove As Boolean = False) As GenericEventDelegate Implements IBaseObject.NomeChanged
    Get
      Return _nomeChanged
    End Get
    Set(value As GenericEventDelegate)
      If Not remove Then
        _nomeChanged = CType([Delegate].Combine(Me.NomeChanged(False), value), GenericEventDelegate)
      Else
        _nomeChanged = CType([Delegate].Remove(Me.NomeChanged(False), value), GenericEventDelegate)
      End If
    End Set
  End Property


#End Region

#Region " Undo "
  ''' <summary>
  ''' Not serialized; ModifiedData and UndoReference are Nothing after deserialization until they
  ''' are assigned again.
  ''' </summary>
  <NonSerialized()> _
  Private _modifiedData As ModifiedDataDelegate

  <NonSerialized()> _
  Private _undoReference As MainUndoRedo

  Public Property ModifiedData() As ModifiedDataDelegate Implements IBaseObject.ModifiedData
    Get
      Return _modifiedData
    End Get
    Set(value As ModifiedDataDelegate)
      ' Plain assignment replaces any earlier handler, unlike NomeChanged, which combines.
      _modifiedData = value
    End Set
  End Property

  Public Property UndoReference() As MainUndoRedo Implements IBaseObject.UndoReference
    Get
      Return _undoReference
    End Get
    Set(value As MainUndoRedo)
      _undoReference = value
    End Set
  End Property

  Public MustOverride Function Match(ByVal el As IBaseObject) As Boolean Implements IBaseObject.Match

#End Region

#Region " Report "

  Public MustOverride Sub CreateReport(ByVal includiDip As Boolean, ByVal addGraph As Boolean, ByVal theoryRef As Boolean) Implements IBaseObject.CreateReport

#End Region
  ''' <summary>
  ''' Assigns through the public setters, so any handlers already attached to the target fire as for
  ''' an ordinary edit. ID is not copied, and the target ends up referring to the same Parent
  ''' object.
  ''' </summary>
  Protected Sub CopyProperties(newBaseObject As BaseObject)
    newBaseObject.Nome = Nome
    newBaseObject.Descrizione = Descrizione
    newBaseObject.Parent = Parent
  End Sub
End Class
