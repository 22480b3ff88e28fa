' A user control that edits a PluvOsservato. SetData binds the object: it fills the name box, the
' interval and the description, wraps the object's Pluviogramma in a Serie for SerieUser1, and
' links undo. State changes from the series editor, plus the object's error and calculated
' notifications, update the status label and whether the graph button is enabled. The graph is
' drawn into a separate FormGrafico window that InitializeProprieta builds and the reset menu item
' rebuilds. Handlers that read Osservato without a check expect SetData to have run first.
#Region " Importazioni "

Imports DormeTo.Common.Undo
Imports DormeTo.Stat
Imports DormeTo.Stat.Enums
Imports DormeTo.Stat.UserControls
Imports DormeTo.Common.Undo.Interfaces
Imports DormeTo.Hydrology.Common.HydrologicGraph
Imports DormeTo.Hydrology.Common.HydrologicGraph.UserControls
Imports DormeTo.Hydrology.Runoff.Common
Imports DormeTo.Hydrology.Runoff.Enums
Imports DormeTo.Hydrology.Runoff.Delegates
Imports DormeTo.Hydrology.Runoff.RunoffEventArgs

#End Region

Namespace UserControls
''' <summary>
''' Contenitore di pluviogramma osservato
''' </summary>
Partial Public Class PluvOsservUser
    Implements ICtrl

#Region " Proprietà "
    ''' <summary>
    ''' Riferimento al pluviogramma osservato
    ''' </summary>
    Private WithEvents Osservato As PluvOsservato

#End Region

#Region " Costruttori "

    Public Sub New()
        Me.InitializeComponent()

        ' The format has no group separator and the invariant decimal separator, so 1234.5 would
        ' format as "1234.5" rather than "1.234,5" or "1,234.5".
        Me.FormatoNumeri = New System.Globalization.NumberFormatInfo()
        Me.FormatoNumeri.NumberGroupSeparator = ""
        Me.FormatoNumeri.NumberDecimalSeparator = System.Globalization.NumberFormatInfo.InvariantInfo.NumberDecimalSeparator

        Me.InitializeProprieta()
    End Sub

#End Region

#Region " Metodi di inizializzazione "

    Private FormatoNumeri As System.Globalization.NumberFormatInfo
    ''' <summary>
    ''' GraficoPluv is created on the panel of UserControlFormGrafico and set as its Graph, so these
    ''' two fields are always replaced together.
    ''' </summary>
    Private GraficoPluv As Grafico
    Private UserControlFormGrafico As FormGrafico
    ''' <summary>
    ''' Inizializza le proprieta
    ''' </summary>
    ''' <remarks>Inizializza le proprieta</remarks>
    Private Sub InitializeProprieta()
        ' Each call builds a new form and graph; the reset handler disposes the old form before
        ' calling this again.
        Me.UserControlFormGrafico = New FormGrafico()
        Me.GraficoPluv = PluvBase.CreaGrafico(Me.UserControlFormGrafico.PanelGrafico)
        Me.UserControlFormGrafico.Graph = Me.GraficoPluv
    End Sub

#End Region

#Region " Eventi "
    ''' <summary>
    ''' Causato quando un valore della proprietà viene modificato.
    ''' </summary>
    Public Event ChangeRef As ICtrl.ChangeRefEventHandler Implements ICtrl.ChangeRef
    ''' <summary>
    ''' Causato quando bisogna mostrare un riferimento all'utente.
    ''' </summary>
    Public Event RefLinkInvoke As ICtrl.RefLinkInvokeEventHandler Implements ICtrl.RefLinkInvoke
#End Region

#Region " EventHandler "

    ''' <summary>
    ''' Provocato quando il controllo viene caricato
    ''' </summary>
    ''' <param name="a"></param>
    ''' <param name="c"></param>
    ''' <remarks>Provocato quando il controllo viene caricato</remarks>
    Private Sub PluviogrammaOsservUser_Load(a As Object, c As EventArgs) Handles Me.Load
        Helper.SetHelp(Me.HelpProvider1)
        ' Rendi gestibile solo un carattere decimale
        AddHandler Me.IntervalloNumericUpDown.KeyPress, AddressOf Helper.NumericUpDown_KeyPress
    End Sub
    ''' <summary>
    ''' Provocato quando il controllo viene disegnato
    ''' </summary>
    ''' <param name="a"></param>
    ''' <param name="c"></param>
    ''' <remarks>Provocato quando il controllo viene disegnato</remarks>
    Private Sub PluviogrammaOsservUser_Paint(a As Object, c As PaintEventArgs) Handles PictureBox1.Paint
        ' Paint can run before SetData has assigned an object, so the title is drawn only once one
        ' exists.
        If (Me.Osservato IsNot Nothing) Then
            Helper.DrawWindowTitle(c.Graphics, Me.Osservato.NomeGenerico)
        End If
    End Sub
    ''' <summary>
    ''' Aggiunge gli eventi
    ''' </summary>
    ''' <param name="aggiungi"></param>
    ''' <remarks>Aggiunge gli eventi</remarks>
    Private Sub AddDelHandler(aggiungi As Boolean)
        Dim osserv = Me.Osservato

        If (osserv IsNot Nothing) Then
            ' The flag is passed as the index of both delegate properties together with this
            ' control's handlers; SetData passes False and Disposed passes True.
            Me.Osservato.PluviogrammaErrore(aggiungi) = New PluviogrammaErroreDelegate(AddressOf Pluv_ErroreCalcolo)
            Me.Osservato.PluviogrammaCalcolato(aggiungi) = New GenericEventDelegate(AddressOf Aggiunto_InviluppoCalcolato)
        End If
    End Sub

#End Region

#Region " Metodi di interfaccia "

    Public Sub SetData(pluv As PluvOsservato, undo As MainUndoRedo)
        Me.Osservato = pluv

        ' pluv must not be Nothing, because it is read here straight away.
        Me.GraficoToolStripButton.Enabled = Me.Osservato.IsPluviogrammaCalcolato

        Me.AddDelHandler(False)

        Me.TextBoxNome.Text = Me.Osservato.Nome
        ' Setting Value raises ValueChanged, which writes Convert.ToInt32 of it back into
        ' Intervallo; a value outside the control's Minimum and Maximum throws
        ' ArgumentOutOfRangeException.
        Me.IntervalloNumericUpDown.Value = New Decimal(Me.Osservato.Intervallo)
        Me.DescrUser1.Element = Me.Osservato
        Me.SerieUser1.SerieDati = New Serie(Me.Osservato.Pluviogramma, Me.Osservato)

        ' Rendi gestibile l'annulla/ripeti operazione
        undo.LinkToUndoMethod(Me.SerieUser1.SerieDati)
        ' ValueChanged fires only when Value actually changes, so this call pushes the shown value
        ' into the object even when it matched already. Convert.ToInt32 rounds halves to even, for
        ' example 2.5 becomes 2.
        Me.IntervalloNumericUpDown_ValueChanged(Me, EventArgs.Empty)
        ' The graph settings go to the object's own undo reference, while the series was linked to
        ' the undo passed in.
        Me.Osservato.UndoReference.LinkToUndoMethod(Me.Osservato.ImpostazioniGrafico)
    End Sub
#End Region

#Region " EventHandler "

    Private Sub Pluv_stato_StatoSerieModificato(a As Object, _
                                                    c As DormeTo.Stat.StatEventArgs.StatoSerieEventArgs) Handles SerieUser1.StatoSerieModificato
        ' Editing always shows the error. Modificata shows it only if the result is not
        ' calculated. For example, Modificata with a calculated result skips the error and instead
        ' sets the "show graph" status below.
        If (c.Stato = TipoStatoSerie.Editing) Then
            Me.Pluv_ErroreCalcolo(Me, New PluviogrammaErroreEventArgs(ErroriPluviogramma.SerieOsservazioni, Strings.DescPluvErrore))
        ElseIf (c.Stato = TipoStatoSerie.Modificata) Then
            If (Not Me.Osservato.IsPluviogrammaCalcolato) Then
                Me.Pluv_ErroreCalcolo(Me, New PluviogrammaErroreEventArgs(ErroriPluviogramma.SerieOsservazioni, Strings.DescPluvErrore))
            End If
        End If

        If (Me.Osservato.IsPluviogrammaCalcolato) Then
            Me.Aggiunto_InviluppoCalcolato(Me, EventArgs.Empty)
        End If
        Me.GraficoToolStripButton.Enabled = Me.Osservato.IsPluviogrammaCalcolato
    End Sub

    ''' <summary>
    ''' The graph form is a separate window owned by this control, so it is disposed here along with
    ''' the handler call.
    ''' </summary>
    Private Sub PluvOsservUser_Disposed(a As Object, c As EventArgs) Handles Me.Disposed
        Me.AddDelHandler(True)
        Me.UserControlFormGrafico.Dispose()
    End Sub

    Private Sub Aggiunto_InviluppoCalcolato(a As Object, c As EventArgs)
        ' The graph is redrawn only when its window is already open; PerformButtonClick runs the
        ' ButtonClick handler below.
        If (Me.UserControlFormGrafico.Visible) Then
            ' Aggiorna il grafico visualizzato
            Me.GraficoToolStripButton.PerformButtonClick()
        End If

        Me.ToolStripStatusLabel1.Image = My.Resources.Resources.beh

        Me.ToolStripStatusLabel1.Text = Strings.MostraGrafico
    End Sub

    Private Sub Pluv_ErroreCalcolo(a As Object, c As PluviogrammaErroreEventArgs)
        ' Cambia l'immagine
        Me.ToolStripStatusLabel1.Image = My.Resources.Resources.bei

        ' The text is the enum name of the error, then DoubleDot, a space and the description,
        ' such as "SerieOsservazioni" followed by the description.
        Me.ToolStripStatusLabel1.Text = c.Errore.ToString() & Strings.DoubleDot & " " & c.Descrizione
    End Sub

    Public Sub SetName(value As String) Implements ICtrl.SetName
        Me.TextBoxNome.Text = Me.Osservato.Nome
    End Sub

    Private Sub TextBoxNome_TextChanged(a As Object, c As EventArgs) Handles TextBoxNome.TextChanged
        ' Each keystroke writes the name straight to the object through its BaseObject type.
        CType(Me.Osservato, BaseObject).Nome = Me.TextBoxNome.Text
    End Sub

    Private Sub IntervalloNumericUpDown_ValueChanged(a As Object, c As EventArgs) Handles IntervalloNumericUpDown.ValueChanged
        If (Me.Osservato IsNot Nothing) Then
            ' ValueChanged can fire from the designer before SetData, when there is no object yet.
            Me.Osservato.Intervallo = Convert.ToInt32(Me.IntervalloNumericUpDown.Value)
        End If
    End Sub

    Private Sub GraficoToolStripButton_ButtonClick(a As Object, c As EventArgs) Handles GraficoToolStripButton.ButtonClick
        ' The panel is hidden while drawing and shown again afterwards. The form is shown, with
        ' this control as owner, only when it is not already visible.
        Me.UserControlFormGrafico.PanelGrafico.Hide()
        ' Disegna il grafico
        Me.Osservato.DisegnaPluviogramma(Me.GraficoPluv)
        Me.UserControlFormGrafico.PanelGrafico.Show()
        If (Not Me.UserControlFormGrafico.Visible) Then
            Me.UserControlFormGrafico.Show(Me)
        End If

        ' Aggiorna il menu del grafico
        Me.UserControlFormGrafico.UpdateMenu()
    End Sub

    Private Sub RipristinaImpostazioniToolStripMenuItem_Click(a As Object, c As EventArgs) Handles RipristinaImpostazioniToolStripMenuItem.Click
        ' The settings are reset and then initialized again, and the window is rebuilt from
        ' scratch; the new window stays hidden until the graph button is clicked.
        Me.Osservato.ImpostazioniGrafico.Reset()
        Me.Osservato.InizializzaImpostazioniGrafico()
        ' Aggiorna il grafico
        Me.UserControlFormGrafico.Dispose()
        Me.InitializeProprieta()
        ' Mostra messaggio
        If (My.Settings.MostraAvvisoRipristinoGrafico <> False) Then
            ' The notice appears only while the user setting allows it. A dialog shown with
            ' ShowDialog is not disposed when it closes, hence the explicit Dispose.
            Dim conferma As ConfermaImpGrafico = New ConfermaImpGrafico()

            ' Mostra dialogo
            conferma.ShowDialog(Me)
            conferma.Dispose()
        End If
    End Sub

    Private Sub HelpToolStripButton_Click(a As Object, c As EventArgs) Handles HelpToolStripButton.Click
        ' The help topic is the keyword registered for this control on HelpProvider1, inside its
        ' help namespace.
        Help.ShowHelp(Me, Me.HelpProvider1.HelpNamespace, HelpNavigator.Topic, Me.HelpProvider1.GetHelpKeyword(Me))
    End Sub

#End Region

End Class
End Namespace
