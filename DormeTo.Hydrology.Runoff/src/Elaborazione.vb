Imports System.Drawing.Drawing2D
Imports DormeTo.Hydrology.Runoff.Enums
Imports DormeTo.Hydrology.Runoff.Helper
Imports DormeTo.Common.Undo
Imports DormeTo.Common.Undo.Enums
Imports DormeTo.Common.Report
Imports System.ComponentModel
Imports DormeTo.Hydrology.Common.HydrologicGraph.GraphElements
Imports DormeTo.Hydrology.Common.HydrologicGraph
Imports DormeTo.Hydrology.Common.HydrologicGraph.Enums
Imports DormeTo.Common.Report.Enums
Imports DormeTo.Common.Report.Helper
Imports DormeTo.Hydrology.Runoff.RunoffEventArgs
Imports DormeTo.Hydrology.Runoff.Interfaces
Imports System.IO
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Windows.Forms
Imports System.Reflection

''' <summary>
'''  Oggetto di elaborazione di una <see cref="StazioneMisura">Stazione di Misura</see>
''' </summary>
<Serializable()> _
Public MustInherit Class Elaborazione
    Inherits BaseObject
    Implements IElaborazione

    ''' <summary>
    ''' This is not saved with the object, so it is Nothing after loading, and subscribers must
    ''' register again.
    ''' </summary>
    <NonSerialized()> _
    Private _elaborazioneModificataDelegate As Delegates.ElaborazioneModificataDelegate

    ''' <summary>
    '''  Delegato impostato per notificare modifiche all'elaborazione corrente
    ''' </summary>
    ''' <remarks>Utilizzato per aggiornare successivamente il nodo nella <see cref="Project">Tree View Elaborazioni</see></remarks>
    Public Property ElaborazioneModificata(ByVal [remove] As Boolean) As Delegates.ElaborazioneModificataDelegate Implements IElaborazione.ElaborazioneModificata
        Get
            Return _elaborazioneModificataDelegate
        End Get
        Set(ByVal value As Delegates.ElaborazioneModificataDelegate)
            If [remove] Then
                ' Delegate.Remove returns Nothing once the last handler is gone, so after that the
                ' getter yields Nothing and callers must test it before Invoke.
                _elaborazioneModificataDelegate = CType([Delegate].Remove(ElaborazioneModificata(False), value), Delegates.ElaborazioneModificataDelegate)
            Else
                ' Delegate.Combine with a Nothing current value returns value itself, so the first
                ' subscriber needs no special case.
                _elaborazioneModificataDelegate = CType([Delegate].Combine(ElaborazioneModificata(False), value), Delegates.ElaborazioneModificataDelegate)
            End If
        End Set
    End Property

    ''' <summary>
    '''  Effettua il calcolo elaborazione
    ''' </summary>
    ''' <remarks>
    '''   Metodo Protected da non utilizzare mai al di fuori del Contesto dell'Oggetto stesso
    ''' </remarks>
    Protected MustOverride Sub Calcolo()

    ''' <summary>
    '''  Proprietà che indica se la stazione associata ha più durate ripetute
    ''' </summary>
    ''' <returns>Boolean</returns>
    ''' <remarks>
    '''  Il controllo sulla durata ripetuta serve per testare se la Curva di Possibilità Pluviometrica
    ''' puo essere variata secondo la durata che l'utente decide di utilizzare. Proprio per questo il problema
    ''' di avere 3 o piu piogge puo essere risolto solo con i dati ossequiosi della Durta Ripetuta.
    ''' </remarks>
    Public MustOverride ReadOnly Property DurateRipetute() As Boolean Implements IElaborazione.DurateRipetute

    ''' <summary>
    '''  Proprietà che indica il numero di Elaborazioni Valide, per il calcolo delle Curve Segnalatrici 
    ''' </summary>
    ''' <returns>Integer</returns>
    Public MustOverride ReadOnly Property ElaborazioniValide() As Integer Implements IElaborazione.ElaborazioniValide

    ''' <summary>
    ''' Valid only with at least 3 valid elaborations and no repeated durations; failing either rule
    ''' gives False.
    ''' </summary>
    Public ReadOnly Property ElaborazioneStatisticaValida() As Boolean Implements IElaborazione.ElaborazioneStatisticaValida
        Get
            If ElaborazioniValide < 3 Then Return False
            If DurateRipetute Then Return False
            Return True
        End Get
    End Property

    ''' <summary>
    '''  Proprietà che indica lo stato di elaborazione e fornisce messaggi all'utente
    ''' </summary>
    ''' <returns>String</returns>
    ''' <remarks>Dipendentemente dalle caratteristiche della stazione di misura associata, mostra messaggi in base allo scritp seguente.</remarks>
    Public MustOverride ReadOnly Property StatoElaborazione() As String Implements IElaborazione.StatoElaborazione

    ''' <summary>
    '''  Descrizione del metodo di elaborazione
    ''' </summary>
    Public MustOverride ReadOnly Property TipoElaborazione() As String Implements IElaborazione.TipoElaborazione

    ''' <summary>
    '''  Elenco delle stime effettuate, una per durata
    ''' </summary>
    Public MustOverride ReadOnly Property SerieElaborazioni() As IEnumerable Implements IElaborazione.SerieElaborazioni

    ''' <summary>
    '''  Durate di tutte le stime presenti
    ''' </summary>
    Public MustOverride ReadOnly Property DescrElaborazioniPresenti() As String Implements IElaborazione.DescrElaborazioniPresenti

    ''' <summary>
    '''  Durate delle sole stime calcolate
    ''' </summary>
    Public MustOverride ReadOnly Property DescrElaborazioniValide() As String Implements IElaborazione.DescrElaborazioniValide

    ''' <summary>
    '''  Punti (durata, altezza) della curva di possibilità pluviometrica al tempo di ritorno indicato
    ''' </summary>
    Public MustOverride Function PuntiCurva(ByVal periodo As Double) As List(Of CurvaPioggia.Punto) Implements IElaborazione.PuntiCurva

    ''' <summary>
    '''  Scrive l'elaborazione nel report
    ''' </summary>
    Friend MustOverride Sub GenerateReport(ByVal rep As Report, ByVal includiDip As Boolean, ByVal addGraph As Boolean, ByVal theoryRef As Boolean, ByVal isMainReport As Boolean) Implements IElaborazione.GenerateReport


    ''' <summary>
    ''' Metódo que genera la Relación Calculada/Dibujada
    ''' </summary>
    Public Overrides Sub CreateReport(ByVal includiDip As Boolean, ByVal addGraph As Boolean, ByVal theoryRef As Boolean)
        Dim rpt As Report
        Dim path As String = GetFullPath(Nome, My.Computer.FileSystem.SpecialDirectories.Desktop)
        ' GetFullPath returning an empty string ends the method without creating a report.
        Select Case path
            Case String.Empty
                Exit Sub
            Case Else
                rpt = New Report(path, Orientamento.Portrait, "Document - " & Nome, True)
                GenerateReport(rpt, includiDip, addGraph, theoryRef, True)
                rpt.Close()
        End Select
    End Sub

End Class

''' <summary>
'''  Oggetto di elaborazione di una <see cref="StazioneMisura">Stazione di Misura</see> Per Stima Mista.
''' </summary>
''' <remarks>
'''  Deriva da <see cref="Elaborazione">Elaborazione</see>
''' </remarks>
<Serializable()> _
Public MustInherit Class ElabStimaMista
    Inherits Elaborazione
    Protected _dati As IStazioneMisura

    ''' <summary>
    ''' This is not saved, so a loaded object always starts with no copy in progress.
    ''' </summary>
    <NonSerialized()> _
    Private _copyInProgress As Boolean

    ''' <summary>
    '''  Proprietà utilizzata per impostare la Stazione di Misura da elaborare
    ''' </summary>
    ''' <value>IStazioneMisura</value>
    ''' <returns>StazioneMisura</returns>
    ''' <remarks>
    '''  Lanciando interamente l'impostazione della proprieta la farà in un unica LargeUnDo
    ''' raccogliendo le <see cref="DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs">ModifiedEventArgs</see> di 
    ''' tutte le Modifiche che vengono effettuate durante l'impostazione della nuova elaborazione.
    ''' </remarks>
    Public Overridable Property Dati() As IStazioneMisura
        Get
            Return _dati
        End Get
        Set(ByVal value As IStazioneMisura)
            ' Assigning the same station does nothing: no undo entry, no recalculation and no
            ' change notice.
            If Not MainUndoRedo.PropertyCompare(_dati, value) Then
                With Me
                    ' Handlers are detached while _dati still holds the old station and reattached
                    ' after the assignment, so only the new station can call
                    ' _dati_StazioneModificata.
                    .SetDelegates(True)
                    Dim undoStr As String = String.Empty
                    ' When clearing, the text names the old station; when setting, the new one. If
                    ' both are Nothing, undoStr stays empty.
                    If (value Is Nothing AndAlso Not _dati Is Nothing) Then
                        undoStr = "Relocated elaboration -> " & _dati.Nome & " to " & Me.Nome
                    ElseIf Not value Is Nothing Then
                        undoStr = "Set elaboration -> " & value.Nome & " at " & Me.Nome
                    End If
                    If Not ModifiedData Is Nothing Then
                        ' The undo notice is raised before _dati changes, so a listener still
                        ' reads the old station through Dati.
                        If Not MainUndoRedo.PropertyCompare(_dati, value) Then ModifiedData.Invoke(Me, New UndoEventArgs.ModifiedEventArgs(undoStr, ChangeType.Property, "", Mode.Undo))
                    End If
                    _dati = value
                    .SetDelegates(False)
                    ' Calcolo runs only for a real station and not during a copy; clearing the
                    ' station leaves previous results untouched.
                    If Not value Is Nothing AndAlso Not CopyInProgress Then
                        Calcolo()
                    End If
                    ' The copy flag covers a single assignment and is reset on every change,
                    ' whether or not a station was set.
                    CopyInProgress = False
                End With
                ' The change notice comes after Calcolo, so listeners see the recalculated state.
                If Not Me.ElaborazioneModificata(False) Is Nothing Then Me.ElaborazioneModificata(False).Invoke(Me, New ElaborazioneModificataEventArgs(TipoModificaElaborazione.SostituzioneStazione))
            End If
        End Set
    End Property

    Protected MustOverride Sub _dati_StazioneModificata(ByVal sender As Object, ByVal e As StazioneModificataEventArgs)

    ''' <summary>
    '''  Assegna i riferimenti ad un Stazione caricata da file
    ''' </summary>
    ''' <remarks>
    '''  Una volta che un elaborazione viene caricata da file, le stazioni cosi come tutti gli altri componenti
    ''' vanno ricollegati questo processo viene effettuato dal Load senza LargeUndo. Quindi per ogni LoadProjectv
    ''' portare avanti questo processo occore effettuarlo manualmente.
    ''' </remarks>
    Public MustOverride Sub RiassegnaRiferimentiStazione()

    Public Overrides ReadOnly Property DurateRipetute() As Boolean
        Get
            ' This is False for Nothing and for any IStazioneMisura that is not a StazioneMisura.
            Return (TypeOf _dati Is StazioneMisura) AndAlso DirectCast(_dati, StazioneMisura).DurateRipetute
        End Get
    End Property

    Public Overrides ReadOnly Property StatoElaborazione() As String
        Get
            Dim ParameterA As String
            Dim ParameterB As String
            Dim ParameterC As String
            Dim ParameterD As String
            Dim ParameterE As String
            Dim ratio As Integer
            If ElaborazioneStatisticaValida Then Return String.Empty
            Dim str2 As String = String.Empty
            Dim str As String = String.Empty
            If ElaborazioniValide < 3 Then
                Dim valide As Integer = ElaborazioniValide
                ' For example, valide = 1 gives ratio 2 and "Calculated with just 1 value :
                ' warning: missing 2 values to reach 3". Valide = 2 gives "Calculated with 2
                ' values - warning: still missing 1 value to reach 3".
                ratio = 3 - valide
                ParameterA = "Calculated with "
                ParameterD = "warning: missing "
                ParameterB = "- "
                ParameterC = "values"
                ParameterE = "values"
                If valide = 1 Then
                    ParameterA = "Calculated with just "
                    ParameterB = ": "
                    ParameterC = "value"
                End If
                If ratio = 1 Then
                    ParameterD = "warning: still missing "
                    ParameterE = "value"
                End If
                str2 = ParameterA & valide.ToString() & " " & ParameterC & " " & ParameterB & ParameterD & ratio.ToString() & " " & ParameterE & " to reach 3"
            End If

            ' This text is appended straight after the count message, with no separator.
            If Me.DurateRipetute Then str = "insufficient parameters"
            Return str2 & str
        End Get
    End Property

    Public Overrides ReadOnly Property IsCalcolato() As Boolean
        Get
            ' This is False while no station is assigned.
            Return (Dati IsNot Nothing AndAlso Dati.IsCalcolato)
        End Get
    End Property

    ''' <summary>
    '''  Proprietà che indica se e stata lanciata una procedura di Copia dati da una <see cref="ElabStimaMista">Stima Mista</see> 
    ''' </summary>
    ''' <returns>Boolean</returns>
    Public Property CopyInProgress() As Boolean
        Get
            Return _copyInProgress
        End Get
        Set(ByVal value As Boolean)
            _copyInProgress = value
        End Set
    End Property

    ''' <summary>
    ''' Pass True to detach the handler from the current station and False to attach it; with no
    ''' station, nothing happens.
    ''' </summary>
    Protected Sub SetDelegates(ByVal [remove] As Boolean)
        If Not _dati Is Nothing Then
            _dati([remove]) = New Delegates.StazioneModificataDelegate(AddressOf _dati_StazioneModificata)
        End If
    End Sub

    ''' <summary>
    ''' Reattaches the station handler after loading, because handlers are not restored from the
    ''' stream.
    ''' </summary>
    <OnDeserialized()> _
    Private Sub AfterDeserialization(ByVal context As StreamingContext)
        SetDelegates(False)
    End Sub

    ''' <summary>
    ''' Detaches from the station so it no longer calls back into a disposed elaborazione.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
        SetDelegates(True)
    End Sub

    Friend Shared Function PrepareChart(ByVal PictureBox As Panel) As Grafico
        Dim mXY As New Grafico(Hydrology.Common.HydrologicGraph.Enums.TipoGrafico.Dispersione, PictureBox)
        mXY.TipoStampa = ModoStampa.Colore
        mXY.LegendaGrafico.StartPos = StartPosLeg.Destra
        Dim bS As Serie
        bS = New Serie(TipoSerie.PuntoLinea, False, True, True, False) With {.DrawLabels = False, .NomeSerie = "link", .SpessoreLinea = 2, .ZOrder = 0}
        mXY.AddSerie(bS)
        bS = New Serie(TipoSerie.Lineare, True, False, False, False) With {.DrawLabels = False, .DimIndicatore = 4, .NomeSerie = "samples", .ZOrder = 1}
        mXY.AddSerie(bS)
        Return mXY
    End Function

    ''' <summary>
    ''' The Panel is not placed on any form; it only gives the chart its width and height.
    ''' </summary>
    Friend Shared Function PrepareChart(ByVal width As Integer, ByVal height As Integer) As Grafico
        Dim Grafico As New Panel
        Grafico.Size = New Size(width, height)
        Return PrepareChart(Grafico)
    End Function
End Class
