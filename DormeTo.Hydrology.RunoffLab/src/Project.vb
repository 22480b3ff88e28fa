Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports AlroNix.HydroService.Service.Stazioni
Imports DormeTo.Common.Undo
Imports DormeTo.Common.Undo.Enums
Imports DormeTo.Common.Undo.Interfaces
Imports DormeTo.Common.Undo.UndoEventArgs
Imports DormeTo.Hydrology.Runoff
Imports DormeTo.Hydrology.Runoff.Interfaces
Imports DormeTo.Hydrology.RunoffLab.RunoffEventArgs

''' <summary>
''' Progetto: dati descrittivi e i cinque insiemi di oggetti (stazioni di misura, elaborazioni
''' probabilistiche, curve di pioggia, pluviogrammi, idrogrammi). Si salva su file con
''' BinaryFormatter; i gestori degli eventi e il collegamento all'undo non si salvano.
''' </summary>
<Serializable()> _
Friend Class Project
    Implements IRecordable, IDescription

#Region "Dichiarazioni"

    ''' <summary>
    ''' Estensione e filtro dei file di progetto per le finestre di apertura e salvataggio.
    ''' </summary>
    Friend Const Estensione As String = ".rlp"
    Friend Const FiltroFile As String = "Progetti Runoff Lab (*.rlp)|*.rlp"

    Private _id As Guid = Guid.NewGuid
    Private _nome As String
    Private _descrizione As String = String.Empty
    Private _progettista As String = String.Empty
    Private _committente As String = String.Empty
    Private _dataCreazione As Date = Now
    Private _dataUltimaModifica As Date = Now
    Private _saved As Boolean
    Private _fileName As String = String.Empty
    Private ReadOnly _stazioniMisura As New BaseObjectCollection(Of IStazioneMisura)
    Private ReadOnly _elabStatistiche As New BaseObjectCollection(Of IElaborazione)
    Private ReadOnly _curvePioggia As New BaseObjectCollection(Of ICurvaPioggia)
    Private ReadOnly _pluviogrammi As New BaseObjectCollection(Of IPluviogramma)
    Private ReadOnly _idrogrammi As New BaseObjectCollection(Of IIdrogramma)
    Private _datiHydronline As SelezionePluviografi

    <NonSerialized()> Private _elementoAggiunto As InsiemeModificatoDelegate
    <NonSerialized()> Private _elementoEliminato As InsiemeModificatoDelegate
    <NonSerialized()> Private _nomeChanged As GenericEventDelegate
    <NonSerialized()> Private _modifiedData As ModifiedDataDelegate
    <NonSerialized()> Private _undoReference As MainUndoRedo

#End Region

    Friend Sub New(ByVal nome As String)
        _nome = nome
        _stazioniMisura.Parent = Me
        _elabStatistiche.Parent = Me
        _curvePioggia.Parent = Me
        _pluviogrammi.Parent = Me
        _idrogrammi.Parent = Me
    End Sub

#Region "Proprietà"

    Friend ReadOnly Property ID() As Guid
        Get
            Return _id
        End Get
    End Property

    ''' <summary>
    ''' Il cambio di nome si registra nella cronologia prima dell'assegnazione e poi si notifica con
    ''' NomeChanged; un nome uguale non registra nulla.
    ''' </summary>
    Friend Property Nome() As String
        Get
            Return _nome
        End Get
        Set(ByVal value As String)
            If MainUndoRedo.PropertyCompare(_nome, value) Then Return
            If _modifiedData IsNot Nothing Then _modifiedData.Invoke(Me, New ModifiedEventArgs("Rinomina progetto " & _nome, ChangeType.Modified, value))
            _nome = value
            If _nomeChanged IsNot Nothing Then _nomeChanged.Invoke(Me, EventArgs.Empty)
        End Set
    End Property

    Public Property Descrizione() As String Implements IDescription.Descrizione
        Get
            Return _descrizione
        End Get
        Set(ByVal value As String)
            If MainUndoRedo.PropertyCompare(_descrizione, value) Then Return
            If _modifiedData IsNot Nothing Then _modifiedData.Invoke(Me, New ModifiedEventArgs("Modifica descrizione progetto " & _nome, ChangeType.Modified, value))
            _descrizione = value
        End Set
    End Property

    Public ReadOnly Property NomeOggetto() As String Implements IDescription.NomeOggetto
        Get
            Return _nome
        End Get
    End Property

    Friend Property Progettista() As String
        Get
            Return _progettista
        End Get
        Set(ByVal value As String)
            If MainUndoRedo.PropertyCompare(_progettista, value) Then Return
            If _modifiedData IsNot Nothing Then _modifiedData.Invoke(Me, New ModifiedEventArgs("Modifica progettista progetto " & _nome, ChangeType.Modified, value))
            _progettista = value
        End Set
    End Property

    Friend Property Committente() As String
        Get
            Return _committente
        End Get
        Set(ByVal value As String)
            If MainUndoRedo.PropertyCompare(_committente, value) Then Return
            If _modifiedData IsNot Nothing Then _modifiedData.Invoke(Me, New ModifiedEventArgs("Modifica committente progetto " & _nome, ChangeType.Modified, value))
            _committente = value
        End Set
    End Property

    Friend ReadOnly Property DataCreazione() As Date
        Get
            Return _dataCreazione
        End Get
    End Property

    Friend ReadOnly Property DataUltimaModifica() As Date
        Get
            Return _dataUltimaModifica
        End Get
    End Property

    ''' <summary>
    ''' False dopo ogni modifica registrata (Navigation), True dopo il salvataggio o l'apertura.
    ''' </summary>
    Friend Property Saved() As Boolean
        Get
            Return _saved
        End Get
        Set(ByVal value As Boolean)
            _saved = value
        End Set
    End Property

    ''' <summary>
    ''' File del progetto; vuoto finché il progetto non è salvato.
    ''' </summary>
    Friend Property FileName() As String
        Get
            Return _fileName
        End Get
        Set(ByVal value As String)
            _fileName = value
        End Set
    End Property

    ''' <summary>
    ''' Testo della barra di stato: nome e numero di elementi di ciascun gruppo.
    ''' </summary>
    Friend ReadOnly Property ProprietàProgetto() As String
        Get
            Return String.Format("{0} - {1}: {2}, {3}: {4}, {5}: {6}, {7}: {8}, {9}: {10}", _nome, _
                                 My.Settings.NomeGruppoStz, _stazioniMisura.Count, My.Settings.NomeGruppoPrb, _elabStatistiche.Count, _
                                 My.Settings.NomeGruppoCur, _curvePioggia.Count, My.Settings.NomeGruppoPlu, _pluviogrammi.Count, _
                                 My.Settings.NomeGruppoIdr, _idrogrammi.Count)
        End Get
    End Property

    Friend ReadOnly Property StazioniMisura() As BaseObjectCollection(Of IStazioneMisura)
        Get
            Return _stazioniMisura
        End Get
    End Property

    Friend ReadOnly Property ElabStatistiche() As BaseObjectCollection(Of IElaborazione)
        Get
            Return _elabStatistiche
        End Get
    End Property

    Friend ReadOnly Property CurvePioggia() As BaseObjectCollection(Of ICurvaPioggia)
        Get
            Return _curvePioggia
        End Get
    End Property

    Friend ReadOnly Property Pluviogrammi() As BaseObjectCollection(Of IPluviogramma)
        Get
            Return _pluviogrammi
        End Get
    End Property

    Friend ReadOnly Property Idrogrammi() As BaseObjectCollection(Of IIdrogramma)
        Get
            Return _idrogrammi
        End Get
    End Property

    ''' <summary>
    ''' Stazioni scaricate dal servizio o lette da file (.szn), da cui si leggono i parametri TCEV
    ''' regionali.
    ''' </summary>
    Friend Property DatiHydronline() As SelezionePluviografi
        Get
            Return _datiHydronline
        End Get
        Set(ByVal value As SelezionePluviografi)
            _datiHydronline = value
        End Set
    End Property

    ''' <summary>
    ''' Numero di elementi dell'insieme indicato (0 se non è un insieme del progetto).
    ''' </summary>
    Default Friend ReadOnly Property Item(ByVal insieme As Object) As Integer
        Get
            Return BaseObjectCollection(Of IBaseObject).CountElement(insieme)
        End Get
    End Property

#End Region

#Region "Eventi"

    ''' <summary>
    ''' Assegnare aggiunge il gestore; con remove = True lo toglie.
    ''' </summary>
    Friend Property ElementoAggiunto(Optional ByVal remove As Boolean = False) As InsiemeModificatoDelegate
        Get
            Return _elementoAggiunto
        End Get
        Set(ByVal value As InsiemeModificatoDelegate)
            If remove Then
                _elementoAggiunto = CType([Delegate].Remove(_elementoAggiunto, value), InsiemeModificatoDelegate)
            Else
                _elementoAggiunto = CType([Delegate].Combine(_elementoAggiunto, value), InsiemeModificatoDelegate)
            End If
        End Set
    End Property

    Friend Property ElementoEliminato(Optional ByVal remove As Boolean = False) As InsiemeModificatoDelegate
        Get
            Return _elementoEliminato
        End Get
        Set(ByVal value As InsiemeModificatoDelegate)
            If remove Then
                _elementoEliminato = CType([Delegate].Remove(_elementoEliminato, value), InsiemeModificatoDelegate)
            Else
                _elementoEliminato = CType([Delegate].Combine(_elementoEliminato, value), InsiemeModificatoDelegate)
            End If
        End Set
    End Property

    Friend Property NomeChanged() As GenericEventDelegate
        Get
            Return _nomeChanged
        End Get
        Set(ByVal value As GenericEventDelegate)
            _nomeChanged = value
        End Set
    End Property

    Public Property ModifiedData() As ModifiedDataDelegate Implements IRecordable.ModifiedData
        Get
            Return _modifiedData
        End Get
        Set(ByVal value As ModifiedDataDelegate)
            _modifiedData = value
        End Set
    End Property

    Public Property UndoReference() As MainUndoRedo Implements IRecordable.UndoReference
        Get
            Return _undoReference
        End Get
        Set(ByVal value As MainUndoRedo)
            _undoReference = value
        End Set
    End Property

#End Region

#Region "Elementi"

    ''' <summary>
    ''' Crea un nuovo oggetto del tipo indicato e lo aggiunge al suo insieme.
    ''' </summary>
    Friend Function AddElement(ByVal tipo As Runoff.Enums.TipoOggetto) As IBaseObject
        Dim el As IBaseObject = Nothing
        Select Case tipo
            Case Runoff.Enums.TipoOggetto.Stazione
                el = New StazioneMisura
            Case Runoff.Enums.TipoOggetto.ElaborazioneGumbel
                el = New ElabGumbel
            Case Runoff.Enums.TipoOggetto.ElaborazioneTcev
                el = New ElabTcev_Liv0
            Case Runoff.Enums.TipoOggetto.ElaborazioneTcev2
                el = New ElabTcev_Liv1
            Case Runoff.Enums.TipoOggetto.ElaborazioneTcev3
                el = New ElabTcev_Liv2
            Case Runoff.Enums.TipoOggetto.ElaborazioneTcev4
                el = New ElabTcev_Liv3
            Case Runoff.Enums.TipoOggetto.CurvaPioggiaCalc
                el = New CurvaPioggiaStat
            Case Runoff.Enums.TipoOggetto.CurvaPioggiaPunti
                el = New CurvaPioggia
            Case Runoff.Enums.TipoOggetto.CurvaPioggiaDiretta
                el = New CurvaPioggiaDiretta
            Case Runoff.Enums.TipoOggetto.CurvePioggiaComb
                el = New CombinazioneCurve
            Case Runoff.Enums.TipoOggetto.PluviogrammaOsservato
                el = New PluvOsservato
            Case Runoff.Enums.TipoOggetto.PluviogrammaSintetico
                el = New Pluviogramma
            Case Runoff.Enums.TipoOggetto.IdrogrammaScs
                el = New SCSCN
        End Select
        If _modifiedData IsNot Nothing Then _modifiedData.Invoke(Me, New ModifiedEventArgs("Aggiunta " & el.NomeGenerico & " al progetto " & _nome, ChangeType.Add, el))
        InserisciElemento(el, True)
        Return el
    End Function

    ''' <summary>
    ''' Aggiunge un oggetto esistente al suo insieme (che gli assegna il progetto come padre e un
    ''' nome univoco) e lo notifica; non registra nella cronologia, lo fa il chiamante.
    ''' </summary>
    Friend Sub InserisciElemento(ByVal el As IBaseObject, ByVal singolo As Boolean)
        If TypeOf el Is IStazioneMisura Then
            _stazioniMisura.Add(CType(el, IStazioneMisura))
        ElseIf TypeOf el Is IElaborazione Then
            _elabStatistiche.Add(CType(el, IElaborazione))
        ElseIf TypeOf el Is ICurvaPioggia Then
            _curvePioggia.Add(CType(el, ICurvaPioggia))
        ElseIf TypeOf el Is IPluviogramma Then
            _pluviogrammi.Add(CType(el, IPluviogramma))
        ElseIf TypeOf el Is IIdrogramma Then
            _idrogrammi.Add(CType(el, IIdrogramma))
        End If
        If _elementoAggiunto IsNot Nothing Then _elementoAggiunto.Invoke(Me, New InsiemeModificatoEventArgs(el, singolo))
    End Sub

    ''' <summary>
    ''' Rimuove un elemento (singolo = True) oppure tutti gli elementi di un insieme o di una lista.
    ''' Un valore Nothing non rimuove nulla.
    ''' </summary>
    Friend Sub RemoveElement(ByVal obj As Object, ByVal singolo As Boolean)
        Dim l As New List(Of IBaseObject)
        If TypeOf obj Is IBaseObject Then
            l.Add(CType(obj, IBaseObject))
        ElseIf TypeOf obj Is IEnumerable Then
            For Each el As IBaseObject In CType(obj, IEnumerable)
                l.Add(el)
            Next
        End If
        If l.Count = 0 Then Return
        If _modifiedData IsNot Nothing Then _modifiedData.Invoke(Me, New ModifiedEventArgs("Eliminazione di " & l(0).Nome & If(l.Count > 1, " e altri elementi", "") & " dal progetto " & _nome, ChangeType.Remove, obj))
        For Each el As IBaseObject In l
            If TypeOf el Is IStazioneMisura Then
                _stazioniMisura.Remove(CType(el, IStazioneMisura))
            ElseIf TypeOf el Is IElaborazione Then
                _elabStatistiche.Remove(CType(el, IElaborazione))
            ElseIf TypeOf el Is ICurvaPioggia Then
                _curvePioggia.Remove(CType(el, ICurvaPioggia))
            ElseIf TypeOf el Is IPluviogramma Then
                _pluviogrammi.Remove(CType(el, IPluviogramma))
            ElseIf TypeOf el Is IIdrogramma Then
                _idrogrammi.Remove(CType(el, IIdrogramma))
            End If
            If _elementoEliminato IsNot Nothing Then _elementoEliminato.Invoke(Me, New InsiemeModificatoEventArgs(el, singolo))
        Next
    End Sub

    ''' <summary>
    ''' Ogni stazione della selezione diventa una StazioneMisura con una serie di osservazioni per
    ''' ogni serie la cui durata il servizio identifica con un codice noto (vedi DurataMinuti).
    ''' </summary>
    Friend Sub ImportaStazioni(ByVal sc As SelezionePluviografi)
        If _modifiedData IsNot Nothing Then _modifiedData.Invoke(Me, New ModifiedEventArgs("Importazione stazioni di misura nel progetto " & _nome, ChangeType.Add, sc))
        For Each p As Pluviografo In sc
            Dim s As New StazioneMisura
            s.Nome = p.Denominazione
            s.CodiceStazione = p.Codice.ToString
            s.Quota = CSng(p.Altitudine)
            s.Latitudine = p.Latitudine.ToString
            s.Longitudine = p.Longitudine.ToString
            For Each serie In p.Serie
                Dim durata As Integer = DurataMinuti(serie.IdDurata)
                If durata > 0 Then
                    Dim so As SerieOsservazioni = s.AddSerie()
                    so.Durata = durata
                    For Each d In serie.SerieDati
                        so.Dati.Add(d.Altezza)
                    Next
                End If
            Next
            InserisciElemento(s, False)
        Next
    End Sub

    ''' <summary>
    ''' Durata in minuti dal codice di durata del servizio stazioni (inverso di
    ''' Navigation.GetIdDurataFomDurata); 0 per un codice sconosciuto.
    ''' </summary>
    Private Shared Function DurataMinuti(ByVal idDurata As Integer) As Integer
        Select Case idDurata
            Case 1 : Return 5
            Case 2 : Return 10
            Case 3 : Return 15
            Case 4 : Return 20
            Case 5 : Return 30
            Case 6 : Return 60
            Case 7 : Return 180
            Case 8 : Return 360
            Case 9 : Return 720
            Case 10 : Return 1440
            Case 12 : Return 2880
            Case 13 : Return 4320
            Case Else : Return 0
        End Select
    End Function

#End Region

#Region "File"

    ''' <summary>
    ''' Salva nel file del progetto; un progetto mai salvato chiede il nome del file.
    ''' </summary>
    Friend Sub Save()
        If _fileName = String.Empty Then
            SaveAs()
            Return
        End If
        _dataUltimaModifica = Now
        Using fs As New FileStream(_fileName, FileMode.Create, FileAccess.Write)
            Dim bf As New BinaryFormatter
            bf.Serialize(fs, Me)
        End Using
        _saved = True
    End Sub

    Friend Sub SaveAs()
        Using dlg As New SaveFileDialog
            dlg.Filter = FiltroFile
            dlg.FileName = _nome
            dlg.Title = "Salva progetto " & _nome
            If dlg.ShowDialog = DialogResult.OK Then
                _fileName = dlg.FileName
                Save()
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Legge un progetto da file. I tipi si risolvono con MainSerializationBinder.
    ''' </summary>
    Friend Shared Function Open(ByVal path As String) As Project
        Dim p As Project
        Using fs As New FileStream(path, FileMode.Open, FileAccess.Read, FileShare.Read)
            Dim bf As New BinaryFormatter
            bf.Binder = New MainSerializationBinder
            p = CType(bf.Deserialize(fs), Project)
        End Using
        p._fileName = path
        p._saved = True
        Return p
    End Function

    Friend Shared Function GetProjectName(ByVal path As String) As String
        Return IO.Path.GetFileNameWithoutExtension(path)
    End Function

    ''' <summary>
    ''' Copia del progetto con i suoi elementi e i collegamenti tra di essi, con un nuovo ID e senza
    ''' file.
    ''' </summary>
    Friend Function Copy() As Project
        Dim c As Project = Duplica(Me)
        c._id = Guid.NewGuid
        c._nome = "Copia di " & _nome
        c._fileName = String.Empty
        c._saved = False
        c._dataCreazione = Now
        Return c
    End Function

    ''' <summary>
    ''' Copia profonda per serializzazione in memoria (i campi NonSerialized non si copiano).
    ''' </summary>
    Friend Shared Function Duplica(Of T)(ByVal obj As T) As T
        Using ms As New MemoryStream
            Dim bf As New BinaryFormatter
            bf.Serialize(ms, obj)
            ms.Position = 0
            Return CType(bf.Deserialize(ms), T)
        End Using
    End Function

#End Region

End Class
