Imports DormeTo.Common.Undo
Imports DormeTo.Common.Undo.Enums
Imports DormeTo.Common.Undo.Interfaces
Imports DormeTo.Common.Undo.UndoEventArgs
Imports DormeTo.Hydrology.Runoff.Interfaces
Imports DormeTo.Hydrology.RunoffLab.RunoffEventArgs

''' <summary>
''' Area di lavoro: i progetti aperti. È l'oggetto principale della cronologia (undo/redo): ogni
''' modifica registrata ne conserva una copia (Clone).
''' </summary>
<Serializable()> _
Friend Class ElencoProgetti
    Implements IRecordable, IMainObject

#Region "Dichiarazioni"

    Private ReadOnly _progetti As New List(Of Project)
    ''' <summary>
    ''' Numera i nuovi progetti.
    ''' </summary>
    Private _contatore As Integer

    <NonSerialized()> Private _projectAdded As ProjectEventDelegate
    <NonSerialized()> Private _projectRemoved As ProjectEventDelegate
    <NonSerialized()> Private _modifiedData As ModifiedDataDelegate
    <NonSerialized()> Private _undoReference As MainUndoRedo

#End Region

#Region "Proprietà"

    Friend ReadOnly Property Progetti() As List(Of Project)
        Get
            Return _progetti
        End Get
    End Property

    Friend ReadOnly Property Count() As Integer
        Get
            Return _progetti.Count
        End Get
    End Property

    ''' <summary>
    ''' True se tutti i progetti aperti sono salvati.
    ''' </summary>
    Friend ReadOnly Property Saved() As Boolean
        Get
            Return Me(_progetti)
        End Get
    End Property

    ''' <summary>
    ''' True se tutti i progetti della lista sono salvati.
    ''' </summary>
    Default Friend ReadOnly Property Item(ByVal l As List(Of Project)) As Boolean
        Get
            For Each p As Project In l
                If Not p.Saved Then Return False
            Next
            Return True
        End Get
    End Property

#End Region

#Region "Eventi"

    ''' <summary>
    ''' Assegnare aggiunge il gestore; con remove = True lo toglie.
    ''' </summary>
    Friend Property ProjectAdded(Optional ByVal remove As Boolean = False) As ProjectEventDelegate
        Get
            Return _projectAdded
        End Get
        Set(ByVal value As ProjectEventDelegate)
            If remove Then
                _projectAdded = CType([Delegate].Remove(_projectAdded, value), ProjectEventDelegate)
            Else
                _projectAdded = CType([Delegate].Combine(_projectAdded, value), ProjectEventDelegate)
            End If
        End Set
    End Property

    Friend Property ProjectRemoved(Optional ByVal remove As Boolean = False) As ProjectEventDelegate
        Get
            Return _projectRemoved
        End Get
        Set(ByVal value As ProjectEventDelegate)
            If remove Then
                _projectRemoved = CType([Delegate].Remove(_projectRemoved, value), ProjectEventDelegate)
            Else
                _projectRemoved = CType([Delegate].Combine(_projectRemoved, value), ProjectEventDelegate)
            End If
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

    Private Sub Registra(ByVal messaggio As String, ByVal tipo As ChangeType, ByVal valore As Object)
        If _modifiedData IsNot Nothing Then _modifiedData.Invoke(Me, New ModifiedEventArgs(messaggio, tipo, valore))
    End Sub

#End Region

#Region "Progetti"

    Friend Function AddProgetto() As Project
        _contatore += 1
        Dim p As New Project("Progetto" & _contatore.ToString)
        Registra("Nuovo progetto " & p.Nome, ChangeType.Add, p)
        Aggiungi(p)
        Return p
    End Function

    Private Sub Aggiungi(ByVal p As Project)
        _progetti.Add(p)
        If _projectAdded IsNot Nothing Then _projectAdded.Invoke(Me, New ProjectEventArgs(p))
    End Sub

    ''' <summary>
    ''' Notifica di nuovo tutti i progetti: dopo un undo o un redo l'area di lavoro è un'altra
    ''' istanza e l'albero si ricostruisce.
    ''' </summary>
    Friend Sub AddExistingProject()
        For Each p As Project In _progetti
            If _projectAdded IsNot Nothing Then _projectAdded.Invoke(Me, New ProjectEventArgs(p))
        Next
    End Sub

    Friend Sub OpenProgetto()
        Using dlg As New OpenFileDialog
            dlg.Filter = Project.FiltroFile
            dlg.Multiselect = True
            dlg.Title = "Apri progetto"
            If dlg.ShowDialog = DialogResult.OK Then OpenProgetto(dlg.FileNames)
        End Using
    End Sub

    Friend Sub OpenProgetto(ByVal files As Array)
        Dim l As New List(Of String)
        For Each f As Object In files
            l.Add(CStr(f))
        Next
        OpenProgetto(l.ToArray)
    End Sub

    ''' <summary>
    ''' Apre i file di progetto indicati. Gli altri percorsi, come quello del programma che la riga di
    ''' comando ha all'indice 0, e i progetti già aperti si saltano.
    ''' </summary>
    Friend Sub OpenProgetto(ByVal files() As String)
        For Each f As String In files
            If DaAprire(f) Then
                Try
                    Dim p As Project = Project.Open(f)
                    Registra("Apertura progetto " & p.Nome, ChangeType.Add, p)
                    Aggiungi(p)
                    My.Settings.LastFile = f
                Catch ex As Exception
                    MessageBox.Show(ex.Message, My.Settings.MessageboxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Next
    End Sub

    ''' <summary>
    ''' True se tutti i file sono progetti da aprire (trascinamento di file sull'albero o sull'elenco).
    ''' </summary>
    Friend Function CheckOpeningProjects(ByVal files As Array) As Boolean
        For Each f As Object In files
            If Not DaAprire(CStr(f)) Then Return False
        Next
        Return files.Length > 0
    End Function

    ''' <summary>
    ''' Un file di progetto esistente e non ancora aperto.
    ''' </summary>
    Private Function DaAprire(ByVal f As String) As Boolean
        If Not String.Equals(IO.Path.GetExtension(f), Project.Estensione, StringComparison.OrdinalIgnoreCase) Then Return False
        If Not IO.File.Exists(f) Then Return False
        For Each p As Project In _progetti
            If p.FileName <> String.Empty AndAlso String.Equals(IO.Path.GetFullPath(p.FileName), IO.Path.GetFullPath(f), StringComparison.OrdinalIgnoreCase) Then Return False
        Next
        Return True
    End Function

    Friend Sub Save(ByVal l As List(Of Project))
        For Each p As Project In l
            p.Save()
        Next
    End Sub

    Friend Sub SaveAll()
        For Each p As Project In _progetti
            If Not p.Saved Then p.Save()
        Next
    End Sub

    ''' <summary>
    ''' Chiude un progetto; se non è salvato chiede se salvarlo (Annulla, o un salvataggio non
    ''' eseguito, lo lascia aperto).
    ''' </summary>
    Friend Sub ChiudiProgetto(ByVal p As Project)
        If Not p.Saved Then
            Select Case MessageBox.Show("Salvare il progetto " & p.Nome & " prima di chiuderlo?", "Conferma salvataggio progetto", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                Case DialogResult.Yes
                    p.Save()
                    If Not p.Saved Then Return
                Case DialogResult.Cancel
                    Return
            End Select
        End If
        Rimuovi(p)
    End Sub

    Friend Sub ChiudiProgetto(ByVal l As List(Of Project))
        For Each p As Project In l
            ChiudiProgetto(p)
        Next
    End Sub

    ''' <summary>
    ''' Chiude tutti i progetti; con conferma = True chiede per ciascuno non salvato se salvarlo.
    ''' </summary>
    Friend Sub ChiudiTutto(Optional ByVal conferma As Boolean = False)
        For Each p As Project In _progetti.ToArray
            If conferma Then
                ChiudiProgetto(p)
            Else
                Rimuovi(p)
            End If
        Next
    End Sub

    Private Sub Rimuovi(ByVal p As Project)
        Registra("Chiusura progetto " & p.Nome, ChangeType.Remove, p)
        _progetti.Remove(p)
        If _projectRemoved IsNot Nothing Then _projectRemoved.Invoke(Me, New ProjectEventArgs(p))
    End Sub

    ''' <summary>
    ''' Aggiunge all'area di lavoro una copia del progetto.
    ''' </summary>
    Friend Function CopyProgetto(ByVal p As Project) As Project
        Dim c As Project = p.Copy()
        Registra("Duplicazione progetto " & p.Nome, ChangeType.Add, c)
        Aggiungi(c)
        Return c
    End Function

    Friend Sub CopyProgetto(ByVal l As List(Of Project))
        For Each p As Project In l
            CopyProgetto(p)
        Next
    End Sub

#End Region

#Region "Elementi"

    ''' <summary>
    ''' Aggiunge al progetto una copia dell'elemento e la restituisce.
    ''' </summary>
    Friend Function CopyElement(ByVal el As IBaseObject, ByVal prj As Project) As IBaseObject
        Dim c As IBaseObject = el.Copy()
        If prj.ModifiedData IsNot Nothing Then prj.ModifiedData.Invoke(prj, New ModifiedEventArgs("Copia di " & el.Nome & " nel progetto " & prj.Nome, ChangeType.Add, c))
        prj.InserisciElemento(c, True)
        Return c
    End Function

    Friend Sub CopyElement(ByVal l As List(Of IBaseObject), ByVal prj As Project)
        For Each el As IBaseObject In l
            CopyElement(el, prj)
        Next
    End Sub

#End Region

#Region "Appunti"

    ''' <summary>
    ''' Incolla come nuovi progetti i progetti negli appunti.
    ''' </summary>
    Friend Sub IncollaProgetti()
        Dim pa As PasteArgs = LeggiAppunti()
        If pa Is Nothing Then Return
        For Each o As Object In pa.Oggetti
            If TypeOf o Is Project Then CopyProgetto(If(TrovaProgetto(CType(o, Project).ID), CType(o, Project)))
        Next
    End Sub

    ''' <summary>
    ''' Incolla nel progetto gli elementi negli appunti: si copiano gli originali, se ancora aperti, e
    ''' dopo un Taglia si rimuovono dal loro progetto.
    ''' </summary>
    Friend Sub IncollaElementi(ByVal prj As Project)
        Dim pa As PasteArgs = LeggiAppunti()
        If pa Is Nothing Then Return
        For Each o As Object In pa.Oggetti
            If TypeOf o Is IBaseObject Then
                Dim originale As IBaseObject = TrovaElemento(CType(o, IBaseObject))
                CopyElement(If(originale, CType(o, IBaseObject)), prj)
                If pa.Operazione = PasteArgs.OpType.Taglia AndAlso originale IsNot Nothing Then CType(originale.Parent, Project).RemoveElement(originale, True)
            End If
        Next
        ' Un taglio si incolla una volta sola.
        If pa.Operazione = PasteArgs.OpType.Taglia Then Clipboard.Clear()
    End Sub

    Private Function TrovaProgetto(ByVal id As Guid) As Project
        For Each p As Project In _progetti
            If p.ID = id Then Return p
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' L'elemento aperto con lo stesso ID e nel progetto con lo stesso ID dell'elemento negli appunti.
    ''' </summary>
    Private Function TrovaElemento(ByVal el As IBaseObject) As IBaseObject
        If Not TypeOf el.Parent Is Project Then Return Nothing
        Dim p As Project = TrovaProgetto(CType(el.Parent, Project).ID)
        If p Is Nothing Then Return Nothing
        For Each insieme As IEnumerable In New IEnumerable() {p.StazioniMisura, p.ElabStatistiche, p.CurvePioggia, p.Pluviogrammi, p.Idrogrammi}
            For Each e As IBaseObject In insieme
                If e.ID = el.ID Then Return e
            Next
        Next
        Return Nothing
    End Function

    Private Shared Function LeggiAppunti() As PasteArgs
        Dim d As IDataObject = Clipboard.GetDataObject
        If d Is Nothing OrElse Not d.GetDataPresent(GetType(PasteArgs)) Then Return Nothing
        Return CType(d.GetData(GetType(PasteArgs)), PasteArgs)
    End Function

    Friend Shared Function ClipboardHasProjectData() As Boolean
        Dim pa As PasteArgs = LeggiAppunti()
        Return pa IsNot Nothing AndAlso pa.Oggetti.Exists(Function(o) TypeOf o Is Project)
    End Function

    ''' <summary>
    ''' True se gli appunti contengono elementi della categoria indicata (di qualsiasi categoria con
    ''' Nessuno).
    ''' </summary>
    Friend Shared Function ClipboardHasBaseObjectData(Optional ByVal categoria As Runoff.Enums.CategoriaOggetto = Runoff.Enums.CategoriaOggetto.Nessuno) As Boolean
        Dim pa As PasteArgs = LeggiAppunti()
        Return pa IsNot Nothing AndAlso pa.Oggetti.Exists(Function(o) TypeOf o Is IBaseObject AndAlso _
            (categoria = Runoff.Enums.CategoriaOggetto.Nessuno OrElse CType(o, IBaseObject).CategoriaOggetto = categoria))
    End Function

#End Region

    ''' <summary>
    ''' Versione per la cronologia: copia profonda dei progetti che mantiene i gestori dell'area di
    ''' lavoro, perché Navigation sostituisce l'istanza senza ricollegarli.
    ''' </summary>
    Public Function Clone() As IMainObject Implements IMainObject.Clone
        Dim c As ElencoProgetti = Project.Duplica(Me)
        c._projectAdded = _projectAdded
        c._projectRemoved = _projectRemoved
        c._modifiedData = _modifiedData
        c._undoReference = _undoReference
        Return c
    End Function

End Class
