' Keeps a list of numbers together with summary statistics (sum, mean, sample standard deviation,
' min, max, coefficient of variation, skewness), which StatisticheCampione recomputes after edits.
' Mutating methods first call the ModifiedData delegate with the parent so the undo system can
' record the state, then change the list, then raise the multicast StatoSerie delegate with the
' kind of change. Bulk operations (EraseAndAdd, loading from a text file) turn the shared
' MainUndoRedo.AddToHistory flag off while they reset and refill the list, and restore it
' afterwards. The statistics fields keep their default zero values until the first edit or an
' explicit StatisticheCampione call.
Imports System.IO
Imports DormeTo.Common.Undo
Imports DormeTo.Common.Undo.Interfaces
Imports DormeTo.Common.Undo.Enums
''' <summary>
''' Serie di dati numerici
''' </summary>
Public Class Serie
    Implements IRecordable

#Region "Fields"

    ''' <summary>
    ''' Passed both as sender and as target in every undo notification, so the undo system works on
    ''' the owner rather than on this series.
    ''' </summary>
    Private _parente As Object
    Private _serie As List(Of Double)
    ''' <summary>
    ''' Cached results written only by StatisticheCampione and ResetDati; the getters below return
    ''' them without recomputing.
    ''' </summary>
    Private _somma As Double
    Private _media As Double
    Private _sqm As Double
    Private _min As Double
    Private _max As Double
    Private _cv As Double
    Private _ca As Double
    ''' <summary>
    ''' Undo callback; when Nothing, edits run without any undo notification.
    ''' </summary>
    Private _modifciData As ModifiedDataDelegate
    Private _undorif As MainUndoRedo
    ''' <summary>
    ''' Multicast listener list, built up and taken apart through the StatoSerie property setter.
    ''' </summary>
    Private _statoSerie As Delegates.StatoSerieDelegate

#End Region

#Region "Constructors"

    ''' <summary>
    ''' The list is stored by reference, not copied, so the caller and this series share the same
    ''' data.
    ''' </summary>
    Sub New(ByVal value As List(Of Double), ByVal parent As Object)
        _parente = parent
        _serie = value
    End Sub

    ''' <summary>
    ''' Serie vuota, i dati si aggiungono con AddDato.
    ''' </summary>
    Sub New(ByVal parent As Object)
        ' The new series has an empty list, but its statistics stay zero until the first edit or
        ' StatisticheCampione call.
        Me.New(New List(Of Double), parent)
    End Sub

#End Region

#Region "Properties"

    Public ReadOnly Property Parent As Object
        Get
            Return _parente
        End Get
    End Property

    ''' <summary>
    ''' Returns the live list; editing it directly skips undo recording, events and the statistics
    ''' refresh.
    ''' </summary>
    Public ReadOnly Property Campione() As List(Of Double)
        Get
            Return _serie
        End Get
    End Property

    Public ReadOnly Property NumeroDati() As Integer
        Get
            Return _serie.Count
        End Get
    End Property

    Public ReadOnly Property Somma() As Double
        Get
            Return _somma
        End Get
    End Property

    Public ReadOnly Property Media() As Double
        Get
            Return _media
        End Get
    End Property

    Public ReadOnly Property Sqm() As Double
        Get
            Return _sqm
        End Get
    End Property

    Public ReadOnly Property Min() As Double
        Get
            Return _min
        End Get
    End Property

    Public ReadOnly Property Max() As Double
        Get
            Return _max
        End Get
    End Property

    Public ReadOnly Property CoeffVariazione() As Double
        Get
            Return _cv
        End Get
    End Property

    Public ReadOnly Property CoeffAsimmetria() As Double
        Get
            Return _ca
        End Get
    End Property

    Public ReadOnly Property DatiPresenti() As Boolean
        Get
            Return _serie.Count > 0
        End Get
    End Property

    ''' <summary>
    ''' Restituisce il campione in un array
    ''' </summary>
    Public ReadOnly Property ArrayDati() As Double()
        Get
            ' With an empty series the upper bound is -1, which gives a zero-length array.
            Dim copia(_serie.Count - 1) As Double
            _serie.CopyTo(copia)
            Return copia
        End Get
    End Property

    ''' <summary>
    ''' Assigning adds a handler with Delegate.Combine; assigning with remove = True takes it out
    ''' with Delegate.Remove. The getter ignores the argument.
    ''' </summary>
    Public Property StatoSerie(Optional ByVal remove As Boolean = False) As Delegates.StatoSerieDelegate
        Get
            Return _statoSerie
        End Get
        Set(ByVal value As Delegates.StatoSerieDelegate)
            If Not remove Then
                _statoSerie = CType([Delegate].Combine(_statoSerie, value), Delegates.StatoSerieDelegate)
            Else
                _statoSerie = CType([Delegate].Remove(_statoSerie, value), Delegates.StatoSerieDelegate)
            End If
        End Set
    End Property

#End Region

#Region "Methods"

    Public Sub AddDato(ByVal value As Double)
        'modifica Undo
        If Not (_modifciData Is Nothing) Then
            ' The undo notification goes out before the list changes, so the state it records is
            ' the one before the edit.
            ModifiedData.Invoke(_parente, New UndoEventArgs.ModifiedEventArgs(My.Resources.UnDoString1, ChangeType.Updated, Me._parente, Mode.Normal))
        End If
        _serie.Add(value)
        'ok calcola statistiche
        StatisticheCampione()
        If Not _statoSerie Is Nothing Then
            StatoSerie(False).Invoke(Me, New StatEventArgs.StatoSerieEventArgs(Enums.TipoStatoSerie.DatoImmesso))
        End If
    End Sub

    ''' <summary>
    ''' Add data to serie 
    ''' </summary>
    ''' <param name="values">List of value</param>
    Public Sub AddDato(ByVal values As List(Of Double))
        ' Count before adding, used below to tell whether anything was added at all.
        Dim nd As Integer = Me.NumeroDati
        'modifica Undo
        If Not (_modifciData Is Nothing) Then
            ModifiedData.Invoke(_parente, New UndoEventArgs.ModifiedEventArgs(My.Resources.UnDoString2, ChangeType.Updated, Me._parente, Mode.Normal))
        End If
        For Each Valore As Double In values
            _serie.Add(Valore)
        Next
        If Me.NumeroDati > nd Then
            StatisticheCampione()
            If Not _statoSerie Is Nothing Then
                StatoSerie(False).Invoke(Me, New StatEventArgs.StatoSerieEventArgs(Enums.TipoStatoSerie.GruppoDatiImmessi))
            End If
        Else
            ' Nothing was added (empty input), so the undo entry opened above is withdrawn with
            ' Mode.Cancel, and no statistics refresh or event follows.
            If Not ModifiedData Is Nothing Then
                ModifiedData.Invoke(_parente, New UndoEventArgs.ModifiedEventArgs(Mode.Cancel))
            End If
        End If
    End Sub

    Public Sub RemoveDato(ByVal index As Integer)
        ' An out-of-range index is silently ignored: no undo entry, no change, no event.
        If index >= 0 AndAlso index <= Me._serie.Count - 1 Then
            'modifica Undo
            If Not (_modifciData Is Nothing) Then
                ModifiedData.Invoke(_parente, New UndoEventArgs.ModifiedEventArgs(My.Resources.UnDoString4, ChangeType.Updated, Me._parente, Mode.Normal))
            End If
            _serie.RemoveAt(index)
            StatisticheCampione()
            If Not _statoSerie Is Nothing Then
                StatoSerie(False).Invoke(Me, New StatEventArgs.StatoSerieEventArgs(Enums.TipoStatoSerie.DatoRimosso))
            End If
        End If
    End Sub

    Public Sub ChangeDato(ByVal index As Integer, ByVal value As Double)
        If index >= 0 AndAlso index <= Me._serie.Count - 1 Then
            'modifica Undo
            If Not (_modifciData Is Nothing) Then
                ModifiedData.Invoke(_parente, New UndoEventArgs.ModifiedEventArgs(My.Resources.UnDoString15, ChangeType.Updated, Me._parente, Mode.Normal))
            End If
            ' Same guard as RemoveDato, so an invalid index leaves the series and its listeners
            ' untouched.
            _serie(index) = value
            StatisticheCampione()
            If Not _statoSerie Is Nothing Then
                StatoSerie(False).Invoke(Me, New StatEventArgs.StatoSerieEventArgs(Enums.TipoStatoSerie.DatoModificato))
            End If
        End If
    End Sub

    Public Sub EraseAndAdd(ByVal values As List(Of Double))
        ' Saves the caller's AddToHistory setting so it can be put back after the inner reset.
        Dim state As Boolean = MainUndoRedo.AddToHistory

        'modifica Undo
        If Not (_modifciData Is Nothing) Then
            ModifiedData.Invoke(_parente, New UndoEventArgs.ModifiedEventArgs(My.Resources.UnDoString3, ChangeType.Updated, Me._parente, Mode.Normal))
        End If
        MainUndoRedo.AddToHistory = False
        ' ResetDati sends its own undo notification and raises Azzerata before the new values
        ' arrive, so listeners see two events for one call.
        ResetDati()
        For Each Valore As Double In values
            _serie.Add(Valore)
        Next
        StatisticheCampione()
        MainUndoRedo.AddToHistory = state

        If Not _statoSerie Is Nothing Then
            StatoSerie(False).Invoke(Me, New StatEventArgs.StatoSerieEventArgs(Enums.TipoStatoSerie.GruppoDatiModificati))
        End If
    End Sub

    Public Sub ResetDati()
        'modifica Undo
        If Not (_modifciData Is Nothing) Then
            ModifiedData.Invoke(_parente, New UndoEventArgs.ModifiedEventArgs(My.Resources.UnDoString16, ChangeType.Updated, Me._parente, Mode.Normal))
        End If
        _serie.Clear()
        ' Matches what StatisticheCampione gives for an empty list: zero sum, NaN for the derived
        ' measures, and inverted infinite bounds so that any first value becomes both min and max.
        _somma = 0.0
        _media = Double.NaN
        _cv = Double.NaN
        _sqm = Double.NaN
        _ca = Double.NaN
        _min = Double.PositiveInfinity
        _max = Double.NegativeInfinity
        If Not _statoSerie Is Nothing Then
            StatoSerie(False).Invoke(Me, New StatEventArgs.StatoSerieEventArgs(Enums.TipoStatoSerie.Azzerata))
        End If
    End Sub

    Public Sub StatisticheCampione()
        'Calcola le statistiche relative al campione
        _somma = 0.0 : _media = 0.0 : Dim i As Double
        _min = Double.PositiveInfinity : _max = Double.NegativeInfinity
        ' With N = 0 the mean is 0/0 = NaN; with N = 1 the variance divides 0 by 0, so sqm is NaN.
        Dim N As Integer = Me.NumeroDati
        ' calcola la media della serie
        For Each i In _serie
            If i < _min Then _min = i
            If i > _max Then _max = i
            _somma += i
        Next i
        ' Computed only after the loop has filled _somma.
        _media = _somma / N
        'calcolo varianza
        _sqm = 0.0
        For Each i In _serie
            _sqm += (i - _media) ^ 2
        Next i
        ' Sample standard deviation with an N - 1 divisor: for 1, 2, 6 the mean is 3, the squared
        ' deviations sum to 4 + 1 + 9 = 14, and sqrt(14 / 2) ≈ 2.646, which also gives a cv of
        ' about 0.882.
        _sqm = Math.Sqrt(_sqm / (N - 1))
        'calcola il coefficente di variazione
        _cv = _sqm / _media
        ' When every value is equal, sqm is 0; with fewer than two values it is NaN. Either way
        ' the test fails and _ca is set to NaN.
        If _sqm > 0 Then
            ' calcola il coefficiente di asimmetria
            Dim s3 As Double = 0.0
            For Each i In _serie
                ' Each deviation is standardised by sqm before cubing, so the sum does not depend
                ' on the scale of the data.
                s3 += ((i - _media) / Me._sqm) ^ 3
            Next i
            ' Unbiased skewness, N/((N-1)(N-2)) times the sum of cubed standardized deviations.
            ' Values 1, 2, 6 give mean 3, sqm about 2.646, cubed z sum about 0.972, so _ca is about
            ' 3/2 × 0.972 ≈ 1.458.
            _ca = CDbl(N) / CDbl((N - 1) * (N - 2)) * s3
        Else
            _ca = Double.NaN
        End If
    End Sub

#Region "i/o"

    ''' <summary>
    ''' Carica dati da file txt
    ''' </summary>
    Public Sub LeggiTxt()
        ' InvariantCulture is used so the file format does not depend on the machine's regional
        ' settings.
        Dim d As New OpenFileDialog : Dim oRead As StreamReader = Nothing
        Dim q As String : Dim valore As Double
        Dim Formato As System.Globalization.NumberFormatInfo
        Formato = System.Globalization.CultureInfo.InvariantCulture.NumberFormat
        d.Filter = My.Resources.FiltroTXT
        d.Title = My.Resources.UnDoString7
        If d.ShowDialog = DialogResult.OK Then
            Try
                ' Only opening the file is guarded; on failure the user sees the error and the
                ' method returns before any undo notification or reset.
                oRead = New StreamReader(d.FileName)
            Catch ex As Exception
                MessageBox.Show(ex.Message, My.Resources.UnDoErrorTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            If oRead Is Nothing Then Exit Sub
            Dim oldModifiedDataState As Boolean = MainUndoRedo.AddToHistory
            If Not ModifiedData Is Nothing Then
                ModifiedData.Invoke(_parente, New UndoEventArgs.ModifiedEventArgs(My.Resources.UnDoString5, ChangeType.Updated, Me._parente, Mode.Normal))
            End If
            ' The undo entry above covers the whole load; history is switched off while ResetDati
            ' and the refill run.
            MainUndoRedo.AddToHistory = False
            Me.ResetDati()
            Do Until oRead.EndOfStream
                Try
                    q = oRead.ReadLine
                    ' Commas become dots before parsing, so "3,5" reads as 3.5, but "1,234.5"
                    ' becomes "1.234.5", fails to parse and is skipped.
                    valore = Double.Parse(q.Replace(","c, "."c), Formato)
                    ' A zero is rejected by throwing FormatException, which the catch below
                    ' swallows, so zero lines are dropped just like blank or unparsable ones.
                    If valore <> 0.0 Then
                        Me._serie.Add(valore)
                    Else
                        Throw New FormatException             'lo devo gestire io....
                    End If
                Catch nexc As System.ArgumentNullException
                Catch fexc As System.FormatException
                Catch oexc As System.OverflowException
                End Try
            Loop
            oRead.Close()
            MainUndoRedo.AddToHistory = oldModifiedDataState
            ' Statistics are recomputed once, after every line is read and the history flag is
            ' back to its earlier value.
            Me.StatisticheCampione()
            If Not _statoSerie Is Nothing Then
                StatoSerie(False).Invoke(Me, New StatEventArgs.StatoSerieEventArgs(Enums.TipoStatoSerie.DatiCaricati))
            End If
        End If
    End Sub

    Public Sub SalvaTxt()
        Dim d As New SaveFileDialog : Dim i As Double
        Dim Formato As System.Globalization.NumberFormatInfo
        Formato = System.Globalization.CultureInfo.InvariantCulture.NumberFormat
        d.Filter = My.Resources.FiltroTXT
        d.AddExtension = True : d.DefaultExt = ".txt"
        d.ValidateNames = True : d.Title = My.Resources.UnDoString6
        d.OverwritePrompt = True
        If d.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Writes one value per line in invariant format, the layout LeggiTxt reads, though
            ' zero values would be dropped on reload.
            Dim w As New StreamWriter(d.FileName)
            For Each i In _serie
                ' No undo notification is sent here because saving leaves the series unchanged.
                w.WriteLine(i.ToString(Formato))
            Next
            w.Close()
            If Not _statoSerie Is Nothing Then
                StatoSerie(False).Invoke(Me, New StatEventArgs.StatoSerieEventArgs(Enums.TipoStatoSerie.DatiSalvati))
            End If
        End If
    End Sub

#End Region

#Region "Ordinamento"

    ''' <summary>
    ''' Ordina i valori in ordine crescente(preferibilmente) o decrescente
    ''' </summary>
    Public Sub Ordina(ByVal tipo As Enums.TipoOrdinamento)
        'modifica Undo
        If Not (_modifciData Is Nothing) Then
            ' The undo label is the resource text followed by the enum name of the requested
            ' order.
            ModifiedData.Invoke(_parente, New UndoEventArgs.ModifiedEventArgs(My.Resources.UnDoString14 & tipo.ToString, ChangeType.Updated, Me._parente, Mode.Normal))
        End If
        ' True is passed for Crescente and False for any other value; the statistics are not
        ' recomputed because none of them depend on the order of the values.
        _serie.Sort(New DoubleComparer(tipo = Enums.TipoOrdinamento.Crescente))
        If Not _statoSerie Is Nothing Then
            StatoSerie(False).Invoke(Me, New StatEventArgs.StatoSerieEventArgs(Enums.TipoStatoSerie.DatiOrdinati))
        End If
    End Sub

#End Region

#Region "UndoRed"
    ''' <summary>
    ''' Set by the undo system; the mutating methods invoke it before each change.
    ''' </summary>
    Public Property ModifiedData() As ModifiedDataDelegate Implements IRecordable.ModifiedData
        Get
            Return _modifciData
        End Get
        Set(ByVal value As ModifiedDataDelegate)
            _modifciData = value
        End Set
    End Property

    ''' <summary>
    ''' Only stored and returned here.
    ''' </summary>
    Public Property UndoReference() As MainUndoRedo Implements IRecordable.UndoReference
        Get
            Return _undorif
        End Get
        Set(ByVal value As MainUndoRedo)
            _undorif = value
        End Set
    End Property

#End Region

#End Region

End Class
