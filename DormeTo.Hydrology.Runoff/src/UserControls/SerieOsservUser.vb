' Editor control for one observed series: it shows the series name, a duration in minutes set
' either in a numeric box or through preset radio buttons, a data grid wrapped in a Serie, and a
' separate graph form. SetData must run first, because it stores the SerieOsservazioni that the
' handlers read and links the grid data and chart settings to the undo manager. Grid edits arrive
' as status events, are translated into series-modification kinds and passed to the delegate
' returned by serieOsserv(False). SerieModificata, registered on the series through that indexer,
' keeps the graph button and any open graph in step with the data count. The graph form and its
' Grafico are built in the constructor, rebuilt on a settings reset and disposed with the control.
Imports System.Globalization
Imports DormeTo.Hydrology.Common.HydrologicGraph.UserControls
Imports DormeTo.Stat
Imports DormeTo.Stat.Enums
Imports DormeTo.Stat.StatEventArgs
Imports DormeTo.Hydrology.Common.HydrologicGraph
Imports DormeTo.Common.Undo
Imports DormeTo.Hydrology.Runoff.Delegates
Imports DormeTo.Hydrology.Runoff.RunoffEventArgs
Imports DormeTo.Hydrology.Runoff.Enums

Namespace UserControls
Public Class SerieOsservUser


    Implements ICtrl

    Private formatoNumeri As NumberFormatInfo
    Private graficoSerie As Grafico
    Private formGraf As FormGrafico
    Public Event ChangeRef As ICtrl.ChangeRefEventHandler Implements ICtrl.ChangeRef
    Public Event RefLinkInvoke As ICtrl.RefLinkInvokeEventHandler Implements ICtrl.RefLinkInvoke
    Public Event SerieRimossa(ByVal sender As Object, ByVal e As System.EventArgs)

#Region "Costruttore"

    Public Sub New()


        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        formatoNumeri = New NumberFormatInfo
        ' With no group separator and the invariant decimal separator, 1234.5 formats as "1234.5"
        ' rather than "1,234.5".
        formatoNumeri.NumberGroupSeparator = ""
        formatoNumeri.NumberDecimalSeparator = NumberFormatInfo.InvariantInfo.NumberDecimalSeparator

        InizializzaGrafico()

    End Sub

#End Region

#Region "Metodi Private"


    ''' <summary>
    ''' The Grafico lives in the form's panel and is shared with the graph button handler, which
    ''' draws the series into it.
    ''' </summary>
    Private Sub InizializzaGrafico()
        'Inizializzo la form Grafico
        formGraf = New FormGrafico
        graficoSerie = SerieOsservazioni.LoadDefaultChart(formGraf.PanelGrafico)
        formGraf.Graph = graficoSerie

    End Sub


    Private Sub SerieOsservUser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Common.Helper.SetHelp(HelpProvider1)

        AddHandler DurataNumericUpDown.KeyPress, AddressOf Common.Helper.OnlyNumber
        ' serieOsserv is read here without a Nothing check, so SetData has to be called before the
        ' control loads.
        GraficoToolStripButton.Enabled = (serieOsserv.Dati.Count > 0)
    End Sub

    ''' <summary>
    ''' Hands a SerieModificata delegate to the series indexer under the given flag; SetData passes
    ''' False and disposal passes True.
    ''' </summary>
    Private Sub DurataUnitControl(ByVal val As Boolean)
        If serieOsserv IsNot Nothing Then
            serieOsserv(val) = New SerieModificataDelegate(AddressOf SerieModificata)
        End If
    End Sub


#End Region

#Region "Codice Aggiunto"
    Private serieOsserv As SerieOsservazioni
    ''' <summary>
    ''' MetodoPubblico che riceve in ingresso la misura Evento e ne inizializza il 
    ''' corrispettivo Control Utente
    ''' </summary>
    ''' <param name="serie"></param>
    ''' <param name="undo"></param>
    ''' <remarks></remarks>
    Public Sub SetData(ByVal serie As SerieOsservazioni, ByVal undo As MainUndoRedo)

        Me.serieOsserv = serie

        ' Registered before the fields are filled, so changes made while populating already reach
        ' SerieModificata.
        DurataUnitControl(False)

        Me.TextBoxNome.Text = serie.Nome
        Me.DescrUser1.Element = serie
        Me.DurataNumericUpDown.Value = serieOsserv.Durata
        ' Setting Value only raises ValueChanged when the number differs, so the radio buttons are
        ' synced explicitly here as well.
        DurataModificata(serieOsserv.Durata)
        Me.SerieUser1.SerieDati = New Serie(serie.Dati, serie)

        ' The Serie wrapper is created once per SetData; the undo manager is linked to that
        ' instance and to the chart settings.
        undo.LinkToUndoMethod(SerieUser1.SerieDati)
        undo.LinkToUndoMethod(serieOsserv.ImpostazioniGrafico)

    End Sub

    Private Sub SerieOsservata_StatoSerieModificato(ByVal sender As Object, ByVal e As DormeTo.Stat.StatEventArgs.StatoSerieEventArgs) Handles SerieUser1.StatoSerieModificato

        ' States not listed here, if any, are ignored and reach no delegate.
        Select Case e.Stato

            Case TipoStatoSerie.SvuotamentoSerieCompleto

                serieOsserv(False).Invoke(Me.serieOsserv, New RunoffEventArgs.SerieModificataEventArgs(TipoModificaSerie.Azzerata))

            Case TipoStatoSerie.DatoEliminato

                serieOsserv(False).Invoke(Me.serieOsserv, New RunoffEventArgs.SerieModificataEventArgs(TipoModificaSerie.DatoRimosso))

            ' Both "group entered" and "group added" are reported to the series as
            ' GruppoDatiImmessi.
            Case TipoStatoSerie.GruppoDatiImmessi, TipoStatoSerie.GruppoDatiAggiunti

                serieOsserv(False).Invoke(Me.serieOsserv, New RunoffEventArgs.SerieModificataEventArgs(TipoModificaSerie.GruppoDatiImmessi))

            Case TipoStatoSerie.DatoImmesso

                serieOsserv(False).Invoke(Me.serieOsserv, New RunoffEventArgs.SerieModificataEventArgs(TipoModificaSerie.DatoImmesso))

            Case TipoStatoSerie.DatoModificato

                serieOsserv(False).Invoke(Me.serieOsserv, New RunoffEventArgs.SerieModificataEventArgs(TipoModificaSerie.DatoModificato))

            Case TipoStatoSerie.GruppoDatiModificati

                serieOsserv(False).Invoke(Me.serieOsserv, New RunoffEventArgs.SerieModificataEventArgs(TipoModificaSerie.GruppoDatiModificati))

            Case TipoStatoSerie.DatiOrdinati

                serieOsserv(False).Invoke(Me.serieOsserv, New RunoffEventArgs.SerieModificataEventArgs(TipoModificaSerie.DatiOrdinati))

        End Select

    End Sub

    Private Sub SerieModificata(ByVal sender As Object, ByVal e As SerieModificataEventArgs)

        GraficoToolStripButton.Enabled = (serieOsserv.Dati.Count > 0)

        ' With the graph open, a non-empty series is redrawn through the button's click path; an
        ' emptied series closes the form instead.
        If formGraf.Visible Then
            If GraficoToolStripButton.Enabled Then
                GraficoToolStripButton.PerformButtonClick()
            Else
                formGraf.Hide()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Pubblica il metodo necessario a modificare il nome della Misura
    ''' Evento
    ''' </summary>
    ''' <param name="value">il valore del nome</param>
    ''' <remarks></remarks>
    Public Sub SetName(ByVal value As String) Implements ICtrl.SetName
        ' The text is taken from the series' own Nome, not from value, so the series must already
        ' hold the new name; setting Text also raises TextBoxNome_TextChanged.
        Me.TextBoxNome.Text = serieOsserv.Nome
    End Sub

    ''' <summary>
    ''' Gestisce le modifiche del nome impostato sulla TextBox
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub TextBoxNome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxNome.TextChanged

        ' The cast makes the assignment bind to the Nome member as declared on BaseObject. Every
        ' keystroke is written straight to the series.
        CType(Me.serieOsserv, BaseObject).Nome = Me.TextBoxNome.Text

    End Sub

#End Region


    Private Sub SerieOsservUser_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' DurataUnitControl checks for Nothing, so disposing a control that never received data is
        ' allowed.
        DurataUnitControl(True)
        formGraf.Dispose()

    End Sub

    Private Sub DurataNumericUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DurataNumericUpDown.ValueChanged
        If serieOsserv IsNot Nothing Then
            ' Every control in GroupBox1 is cast to RadioButton; any other control type there
            ' would fail the cast.
            For Each ctrl As RadioButton In GroupBox1.Controls
                RemoveHandler ctrl.CheckedChanged, AddressOf Radio_CheckedChanged
            Next

            ' Convert.ToInt32 rounds a fractional Decimal to the nearest integer with ties to
            ' even, so 2.5 becomes 2.
            serieOsserv.Durata = Convert.ToInt32(DurataNumericUpDown.Value)
            DurataModificata(Me.serieOsserv.Durata)
        End If

    End Sub

    ''' <summary>
    ''' Maps the sender to a duration in minutes; for example RadioButton3h gives 3 × 60 = 180.
    ''' Setting Value raises DurataNumericUpDown_ValueChanged, which stores the duration and resyncs
    ''' the buttons.
    ''' </summary>
    Private Sub Radio_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If sender Is RadioButton05m Then
            DurataNumericUpDown.Value = 5
        ElseIf sender Is RadioButton10m Then
            DurataNumericUpDown.Value = 10
        ElseIf sender Is RadioButton15m Then
            DurataNumericUpDown.Value = 15
        ElseIf sender Is RadioButton20m Then
            DurataNumericUpDown.Value = 20
        ElseIf sender Is RadioButton25m Then
            DurataNumericUpDown.Value = 25
        ElseIf sender Is RadioButton30m Then
            DurataNumericUpDown.Value = 30
        ElseIf sender Is RadioButton1h Then
            DurataNumericUpDown.Value = 60
        ElseIf sender Is RadioButton3h Then
            DurataNumericUpDown.Value = 180
        ElseIf sender Is RadioButton6h Then
            DurataNumericUpDown.Value = 360
        ElseIf sender Is RadioButton12h Then
            DurataNumericUpDown.Value = 720
        ElseIf sender Is RadioButton24h Then
            DurataNumericUpDown.Value = 1440
        ElseIf sender Is RadioButton2gg Then
            DurataNumericUpDown.Value = 2880
        ElseIf sender Is RadioButton3gg Then
            DurataNumericUpDown.Value = 4320
        End If
    End Sub

    ''' <summary>
    ''' Handlers are detached while buttons are checked programmatically, so Radio_CheckedChanged
    ''' cannot write back into the numeric box mid-sync.
    ''' </summary>
    Private Sub DurataModificata(ByVal val As Integer)
        Dim element As RadioButton

        For Each element In GroupBox1.Controls
            element.Checked = False
            RemoveHandler element.CheckedChanged, AddressOf Radio_CheckedChanged
        Next

        ' A duration with no preset, such as 45, leaves every button unchecked after the clearing
        ' loop above.
        Select Case val
            Case 5
                RadioButton05m.Checked = True
            Case 10
                RadioButton10m.Checked = True
            Case 15
                RadioButton15m.Checked = True
            Case 20
                RadioButton20m.Checked = True
            Case 25
                RadioButton25m.Checked = True
            Case 30
                RadioButton30m.Checked = True
            Case 60
                RadioButton1h.Checked = True
            Case 180
                RadioButton3h.Checked = True
            Case 360
                RadioButton6h.Checked = True
            Case 720
                RadioButton12h.Checked = True
            Case 1440
                RadioButton24h.Checked = True
            Case 2880
                RadioButton2gg.Checked = True
            Case 4320
                RadioButton3gg.Checked = True
        End Select

        ' Because the loops above removed the handler first, each button ends up with exactly one
        ' Radio_CheckedChanged subscription.
        For Each element In GroupBox1.Controls
            AddHandler element.CheckedChanged, AddressOf Radio_CheckedChanged
        Next

    End Sub

    ''' <summary>
    ''' Evento scatenato in seguito alla richiesta di rimozione di una serie
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub RemoveSerieToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RemoveSerieToolStripButton.Click
        ' The series is passed as sender, so listeners know which series to remove.
        RaiseEvent SerieRimossa(serieOsserv, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Evento che lancia il grafico
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub GraficoToolStripButton_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GraficoToolStripButton.ButtonClick
        ' The panel is hidden while the series is drawn into graficoSerie and shown again
        ' afterwards.
        formGraf.PanelGrafico.Hide()

        serieOsserv.DisegnaSerie(graficoSerie)
        formGraf.PanelGrafico.Show()
        If Not formGraf.Visible Then
            ' Show is called only when the form is hidden; an open form is simply redrawn and its
            ' menu refreshed.
            formGraf.Show(Me)
        End If
        formGraf.UpdateMenu()
    End Sub

    Private Sub RipristinaImpostazioniToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RipristinaImpostazioniToolStripMenuItem.Click
        serieOsserv.ImpostazioniGrafico.Reset()
        serieOsserv.LoadDefaultSettings()
        ' The old form, open or not, is discarded and a fresh one built with the default chart, so
        ' the next draw uses the restored settings.
        formGraf.Dispose()
        InizializzaGrafico()

        ' The confirmation dialog appears only when the MostraAvvisoRipristinoGrafico user setting
        ' is on.
        If My.Settings.MostraAvvisoRipristinoGrafico Then

            Using conferma As New ConfermaImpGrafico
                conferma.ShowDialog(Me)
            End Using

        End If
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HelpToolStripButton.Click
        ' Opens the help file as a topic, using the keyword HelpProvider1 holds for this control.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, HelpProvider1.GetHelpKeyword(Me))
    End Sub
End Class
End Namespace
