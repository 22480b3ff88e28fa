Imports DormeTo.Stat.Serie
Imports DormeTo.Stat.StatEventArgs
Imports DormeTo.Stat.Delegates

Namespace UserControls


Partial Public Class SerieUser
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents ConfirmButton2 As System.Windows.Forms.Button
    Friend WithEvents CancelButton2 As System.Windows.Forms.Button

#Region "Eventi"
#End Region
#Region "Proprietà"
    ''' <summary>
    ''' Assigning rebinds the list, navigator and statistics. Assigning Nothing leaves the previous
    ''' bindings and statistics displayed.
    ''' </summary>
    Public Property SerieDati() As Serie
        Get
            Return _serie

        End Get
        Set(ByVal value As Serie)
            _serie = value
            BindSerieData()
        End Set
    End Property
#End Region

#Region "Metodi"
    Private Sub ConfigureControls(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The decimal count is read from nbDecDato when this runs.
        SerieListBox.FormatString = KeyPressFilter.CreateZeroPrefix(SettingsAccessor.Settings.nbDecDato)
        AddHandler NameTextBox.KeyPress, AddressOf KeyPressFilter.AllowOnlyNumeric
    End Sub

    Private Sub SetStatisticsHandler(ByVal enabled As Boolean)
        If Not _serie Is Nothing Then
            ' Does nothing while no series is set.
            _serie(enabled) = New StatoSerieDelegate(AddressOf RaiseStatoSerieModificato)
        End If
    End Sub

    Private Sub BindSerieData()
        If Not _serie Is Nothing Then
            ' Confirm and cancel start disabled for every newly bound series.
            ConfirmButton2.Enabled = False
            CancelButton2.Enabled = False
            ' The handler is passed False before the list is bound and statistics are recomputed.
            ' Only HandleSerieDataChanged passes True.
            SetStatisticsHandler(False)
            SerieBindingSource.DataSource = _serie.Campione
            NavigationBar.BindingSource = SerieBindingSource
            SerieListBox.DataSource = SerieBindingSource
            _serie.StatisticheCampione()
            RefreshStatistics()
        End If
    End Sub

    Private Sub HandleSerieDataChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        SetStatisticsHandler(True)
    End Sub

    Private Sub RaiseStatoSerieModificato(ByVal sender As Object, ByVal e As DormeTo.Stat.StatEventArgs.StatoSerieEventArgs)
        ' The host is notified before the list rebinds. ResetBindings(False) refreshes values
        ' without rereading the item schema.
        RaiseEvent StatoSerieModificato(sender, e)
        SerieBindingSource.ResetBindings(False)
        RefreshStatistics()
    End Sub

#Region "Modifica/Lettura scrittura txt"
    ''' <summary>
    ''' Both buttons share this handler, so the sender decides which call runs.
    ''' </summary>
    Private Sub LoadOrSaveText(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveButton.Click, LeggiTxtToolStripButton.Click
        If sender Is SaveButton Then
            _serie.LeggiTxt()
        Else
            _serie.SalvaTxt()
        End If
    End Sub
#End Region
#Region "Rimuovi dato"

    Private Sub RemoveCurrentDato(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteDataToolStripButton.Click
        ' Removes the item at the navigator's current position. BindingSource.Position is -1 when
        ' the list is empty.
        _serie.RemoveDato(SerieBindingSource.Position)
        SerieBindingSource.ResetBindings(False)
    End Sub
#End Region
#End Region
End Class
End Namespace
