' Shows and drives licence activation for the service manager passed in. On load a background
' worker checks connectivity. If the licence fails its check, a connection exists and the passport
' check passes, a second worker queries the activation status. The chosen status is kept in
' `stato`. CheckStato rebuilds every label, group box and button state from `stato`,
' `_licenzaValida`, `_connessioneDisponibile` and `_connessioneControllata`, so each path that
' changes one of them ends by calling it. Activation goes online through its own worker, or
' offline through a request file and a licence file.
Imports AlroNix.Common.Service.wcfWeldeVel

Public Class Attivazione
    ''' <summary>
    ''' Keeps the service manager for every licence and activation call; `_swAttivabile` starts
    ''' False, so the activation button stays hidden until CheckStato sees an activatable status.
    ''' </summary>
    Public Sub New(ByVal sm As ServiceManager)
        ' Chiamata richiesta dalla finestra di progettazione.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        _sm = sm
        _swAttivabile = False
    End Sub
    Private _sm As ServiceManager
    ''' <summary>
    ''' Written on the worker thread in BackgroundWorker1_DoWork and read on the UI thread only
    ''' after that worker completes.
    ''' </summary>
    Private _connessioneDisponibile As Boolean
    ''' <summary>
    ''' Stays False until the first connectivity check completes, so until then CheckStato keeps
    ''' both offline buttons disabled whatever the connection state.
    ''' </summary>
    Private _connessioneControllata As Boolean = False
    ''' <summary>
    ''' Refreshed from CheckWithoutTimeLimit both when the connectivity check completes and on every
    ''' CheckStato call.
    ''' </summary>
    Private _licenzaValida As Boolean
    ''' <summary>
    ''' Decides the final visibility of ButtonRichiestaAttivazione in CheckStato, overriding the
    ''' connection-based visibility set earlier in that method.
    ''' </summary>
    Private _swAttivabile As Boolean
    Public Delegate Sub InizializzaChiaveDelegate()
    Dim InitChiave As InizializzaChiaveDelegate
    Private WithEvents tmr As New Timers.Timer(1000)
    ''' <summary>
    ''' Status the display is built from; it is replaced by a queried status, by a user choice among
    ''' several, or by a new empty instance when no online query is made.
    ''' </summary>
    Private stato As ServiceStatoAttivazione
    ''' <summary>
    ''' When not empty, CheckStato shows this text for a non-Software activatable status and hides
    ''' or disables all three activation controls.
    ''' </summary>
    Private msgKeyError As String
    Private Sub Attivazione_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        tmr.Stop()
    End Sub
    Private Sub Attivazione_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The help file sits beside the executable; the keyword set here is reused by the online
        ' help menu item.
        HelpProvider1.HelpNamespace = IO.Path.Combine(ServiceManager.GetExecutablePath, My.Settings.helpFile)
        HelpProvider1.SetHelpKeyword(Me, "Attivazione_IT.htm")

        Trace.WriteLine("Caricamento pagina attivazione")
        ' The connectivity worker's completion is posted to this UI thread, so it cannot run
        ' before Load returns and the label texts below are always set first.
        StartInitialize()
        LabelWait.Text = ServiceManager.Resmanager.GetString("Frase027").ToUpper
        Label1.Text = ServiceManager.Resmanager.GetString("Frase028") & ":"
        GroupBox1.Text = ServiceManager.Resmanager.GetString("Frase029")
        ButtonRichiestaAttivazione.Text = ServiceManager.Resmanager.GetString("Frase030")
        ButtonCreaRichiesta.Text = ServiceManager.Resmanager.GetString("Frase031")
        ButtonInserisciFile.Text = ServiceManager.Resmanager.GetString("Frase032")
        GroupBox2.Text = ServiceManager.Resmanager.GetString("Frase035")
        Label2.Text = ServiceManager.Resmanager.GetString("Frase036") & ":"
        Label10.Text = ServiceManager.Resmanager.GetString("Frase037") & ":"
        Label3.Text = ServiceManager.Resmanager.GetString("Frase038") & ":"
        Label4.Text = ServiceManager.Resmanager.GetString("Frase039") & ":"
        Label5.Text = ServiceManager.Resmanager.GetString("Frase040") & ":"
        Label6.Text = ServiceManager.Resmanager.GetString("Frase041") & ":"
        Label7.Text = ServiceManager.Resmanager.GetString("Frase042") & ":"
        Label8.Text = ServiceManager.Resmanager.GetString("Frase043") & ":"
        Label9.Text = ServiceManager.Resmanager.GetString("Frase044") & ":"
        Label11.Text = ServiceManager.Resmanager.GetString("Frase045") & ":"
    End Sub
    Private Sub StartInitialize()
        ' Resets the status strip to the red "checking" state before each new check, including
        ' reloads from the menu.
        ToolStripStatusLabelMessage.Text = ServiceManager.Resmanager.GetString("Frase001")
        ToolStripStatusLabelMessage.Image = My.Resources.bullet_triangle_red

        Trace.WriteLine("Controllo stato connessione")

        ' BackgroundWorker1 must not be busy, because RunWorkerAsync throws
        ' InvalidOperationException when it is.
        BackgroundWorker1.RunWorkerAsync()

    End Sub


    Private Sub ButtonRichiestaAttivazione_Click(sender As Object, e As EventArgs) Handles ButtonRichiestaAttivazione.Click
        ' The same busy-worker rule holds here; the request sends whatever status is currently in
        ' `stato`.
        BackgroundWorker3.RunWorkerAsync()
    End Sub

    Private Sub BackgroundWorker3_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker3.DoWork
        ' Runs off the UI thread and reads `stato` as it stands when the click happened; the
        ' result must convert to Boolean in the completion handler.
        e.Result = _sm.RichiestaAttivazione(stato)
    End Sub

    Private Sub BackgroundWorker3_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker3.RunWorkerCompleted
        ' On success CheckStato runs first, so the licence check is re-read and the display
        ' updated before the confirmation message appears.
        If Convert.ToBoolean(e.Result) Then
            CheckStato()
            MessageBox.Show(ServiceManager.Resmanager.GetString("Frase006"), My.Settings.MessageboxCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show(ServiceManager.Resmanager.GetString("Frase007"), My.Settings.MessageboxCaption, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub BackgroundWorker4_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker4.DoWork
        ' Returns an array of statuses; the completion handler below expects at least one element.
        e.Result = _sm.QueryStatoAttivazione
    End Sub

    Private Sub BackgroundWorker4_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker4.RunWorkerCompleted
        Dim stati() As ServiceStatoAttivazione
        stati = e.Result
        ' With more than one status the user picks one; on cancel `stato` keeps its previous
        ' value.
        If stati.Length > 1 Then
            ''chiave USB multipla. il cliente deve scegliere quale usare
            Dim scelta As New Selezione(stati)
            ' Shown without an owner, unlike the matching dialog in BackgroundWorker2's
            ' completion.
            scelta.ShowDialog()
            If scelta.DialogResult = Windows.Forms.DialogResult.OK Then
                stato = scelta.Selezionato
            Else
                MessageBox.Show("Attivazione annullata", "Messaggio", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

        Else
            stato = stati(0)
        End If

        ' Runs whether or not a status was picked in the dialog above.
        CheckStato()
        MessageBox.Show(ServiceManager.Resmanager.GetString("Frase006"), My.Settings.MessageboxCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    ''' <summary>
    ''' Order matters: the licence check comes first because the group boxes, the licence data and
    ''' the status colour depend on it, and `_swAttivabile` is settled in the branches before the
    ''' final button visibility.
    ''' </summary>
    Private Sub CheckStato()

        LabelWait.Visible = False
        Label1.Visible = True
        PictureBox1.Visible = True

        ' Re-read on each call, so a licence inserted or deleted since the last check shows up
        ' here.
        _licenzaValida = _sm.License.CheckWithoutTimeLimit

        GroupBox1.Visible = Not _licenzaValida

        If _licenzaValida Then LeggiDatiLicenza()

        GroupBox2.Visible = _licenzaValida

        ButtonRichiestaAttivazione.Visible = _connessioneDisponibile

        ' Offline buttons are enabled only after a completed check that found no connection:
        ' before the check both flags give False, online gives False, offline gives True.
        ButtonInserisciFile.Enabled = Not _connessioneDisponibile AndAlso _connessioneControllata

        ButtonCreaRichiesta.Enabled = Not _connessioneDisponibile AndAlso _connessioneControllata

        Trace.WriteLine("Inizio procedura check stato:")
        Trace.WriteLine(String.Format("_connessioneDisponibile: {0}", _connessioneDisponibile))
        Trace.WriteLine(String.Format("_connessioneControllata: {0}", _connessioneControllata))
        Trace.WriteLine(String.Format("_licenzaValida: {0}", _licenzaValida))
        Trace.WriteLine(String.Format("ButtonInserisciFile.Enabled: {0}", ButtonInserisciFile.Enabled))
        Trace.WriteLine(String.Format("ButtonCreaRichiesta.Enabled: {0}", ButtonCreaRichiesta.Enabled))
        Trace.WriteLine("Fine procedura check stato:")

        If _licenzaValida Then
            PictureBox1.Image = My.Resources.bullet_green_32
            Label1.Text = ServiceManager.Resmanager.GetString("Frase008").ToUpper
            Label1.ForeColor = Color.DarkGreen
        Else
            PictureBox1.Image = My.Resources.bullet_red_32
            Label1.Text = ServiceManager.Resmanager.GetString("Frase009").ToUpper
            Label1.ForeColor = Color.Red
        End If

        ' Placeholder for the five counters; each branch below overwrites only the counters it has
        ' data for.
        Dim nd As String = ServiceManager.Resmanager.GetString("Frase010").ToUpper

        LabelTipoAttivazione.Text = ServiceManager.Resmanager.GetString("Frase011") & ": " & nd
        LabelLicRilasciate.Text = ServiceManager.Resmanager.GetString("Frase012") & ": " & nd
        LabelLicDisponibili.Text = ServiceManager.Resmanager.GetString("Frase013") & ": " & nd
        LabelCambiEseguiti.Text = ServiceManager.Resmanager.GetString("Frase014") & ": " & nd
        LabelCambiDisponibili.Text = ServiceManager.Resmanager.GetString("Frase015") & ": " & nd

        ' A non-empty program name marks a status from the online service; each result shows its
        ' own message and fills in a different subset of the counters.
        If Not String.IsNullOrEmpty(stato.NomeProgramma) Then  'servizio di licenza online presente
            If stato.Risultato = ServiceRisultatoAttivazione.IdentitàNonValida Then
                LabelStato.Text = ServiceManager.Resmanager.GetString("Frase016")
            ElseIf stato.Risultato = ServiceRisultatoAttivazione.IdentitàSconosciuta Then
                LabelStato.Text = ServiceManager.Resmanager.GetString("Frase017")
            ElseIf stato.Risultato = ServiceRisultatoAttivazione.SoftwareNonAttivabile Then
                LabelStato.Text = ServiceManager.Resmanager.GetString("Frase018")
            ElseIf stato.Risultato = ServiceRisultatoAttivazione.HardwareBloccato Then
                LabelStato.Text = ServiceManager.Resmanager.GetString("Frase019")
                LabelTipoAttivazione.Text = ServiceManager.Resmanager.GetString("Frase011") & ": " & stato.Tipo.ToString
            ElseIf stato.Risultato = ServiceRisultatoAttivazione.MaxAttivazioniRaggiunte Then
                LabelStato.Text = ServiceManager.Resmanager.GetString("Frase021")
                LabelTipoAttivazione.Text = ServiceManager.Resmanager.GetString("Frase011") & ": " & stato.Tipo.ToString
                LabelCambiEseguiti.Text = ServiceManager.Resmanager.GetString("Frase014") & ": " & stato.CambiEseguiti.ToString
                LabelCambiDisponibili.Text = ServiceManager.Resmanager.GetString("Frase015") & ": " & stato.CambiPossibili.ToString

            ElseIf stato.Risultato = ServiceRisultatoAttivazione.SoftwareAttivabile Then
                LabelStato.Text = ServiceManager.Resmanager.GetString("Frase020")
                ' An activation of a previous version appends a second line to the same message.
                If stato.AttivazioneVersionePrecedente Then
                    LabelStato.Text &= Environment.NewLine & ServiceManager.Resmanager.GetString("Frase022")
                End If
                LabelTipoAttivazione.Text = ServiceManager.Resmanager.GetString("Frase011") & ": " & stato.Tipo.ToString
                _swAttivabile = True
                ' Software activations show licences released and available; change counts appear
                ' only when the licence maximum has been exceeded.
                If stato.Tipo = ServiceTipoAttivazione.Software Then
                    LabelLicRilasciate.Text = ServiceManager.Resmanager.GetString("Frase012") & ": " & stato.LicenzeRilasciate.ToString
                    LabelLicDisponibili.Text = ServiceManager.Resmanager.GetString("Frase013") & ": " & stato.LicenzeSoftwareDisponibili.ToString
                    If stato.LicenzeMaxSuperate Then
                        LabelCambiEseguiti.Text = ServiceManager.Resmanager.GetString("Frase014") & ": " & stato.CambiEseguiti.ToString
                        LabelCambiDisponibili.Text = ServiceManager.Resmanager.GetString("Frase015") & ": " & stato.CambiPossibili.ToString
                    End If
                Else
                    If msgKeyError <> String.Empty Then
                        LabelStato.Text = msgKeyError
                        ButtonRichiestaAttivazione.Visible = False
                        ButtonCreaRichiesta.Enabled = False
                        ButtonInserisciFile.Enabled = False

                        _swAttivabile = False
                    End If
                End If

            End If
        Else
            ' Without an online status, a valid licence gets its own message and an offline
            ' machine another; with an invalid licence and a connection LabelStato keeps its
            ' previous text.
            If _licenzaValida Then
                LabelStato.Text = ServiceManager.Resmanager.GetString("Frase024")
            ElseIf Not _connessioneDisponibile Then
                LabelStato.Text = ServiceManager.Resmanager.GetString("Frase025")
            End If
        End If

        ' Final say on the online activation button: only a status that reached the
        ' SoftwareAttivabile branch without a key error shows it.
        ButtonRichiestaAttivazione.Visible = _swAttivabile


    End Sub

    ''' <summary>
    ''' Copies owner and software data from the licence; called only when the licence check passed.
    ''' </summary>
    Private Sub LeggiDatiLicenza()
        LabelCodiceCliente.Text = _sm.License.DatiIntestazione.CodiceCliente.ToString
        LabelIntestazione.Text = _sm.License.DatiIntestazione.Intestazione
        LabelIndirizzo.Text = _sm.License.DatiIntestazione.Indirizzo
        LabelLocalità.Text = _sm.License.DatiIntestazione.Località
        LabelNazione.Text = _sm.License.DatiIntestazione.Nazione
        LabelPartitaIva.Text = _sm.License.DatiIntestazione.PartitaIva
        LabelCodiceFiscale.Text = _sm.License.DatiIntestazione.CodiceFiscale
        LabelEmail.Text = _sm.License.DatiIntestazione.Email
        LabelCodiceProgramma.Text = _sm.License.DatiSoftware.Codice.ToString
        LabelCodiceUnivoco.Text = _sm.License.DatiSoftware.SoftwareCode
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub ButtonCreaRichiesta_Click(sender As Object, e As EventArgs) Handles ButtonCreaRichiesta.Click
        ' Only writes the request file; no CheckStato follows.
        _sm.CreaFileRichiestaAttivazione()
    End Sub

    Private Sub ButtonInserisciFile_Click(sender As Object, e As EventArgs) Handles ButtonInserisciFile.Click
        ' CheckStato runs right after insertion so the new licence's validity and data are shown.
        _sm.InserisciFileLicenza()
        CheckStato()
    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Stores into the field rather than e.Result; the completion handler reads it after the
        ' worker finishes.
        _connessioneDisponibile = _sm.ConnessioneDisponibile
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Trace.WriteLine(String.Format("Connessione disponibile: {0}", _connessioneDisponibile))
        If _connessioneDisponibile Then
            ToolStripStatusLabelMessage.Text = "Connessione disponibile"
            ToolStripStatusLabelMessage.Image = My.Resources.bullet_triangle_green
        Else
            ToolStripStatusLabelMessage.Text = "Connessione non disponibile"
            ToolStripStatusLabelMessage.Image = My.Resources.bullet_triangle_red
        End If
        ' Set before CheckStato so the offline buttons can become enabled.
        _connessioneControllata = True
        _licenzaValida = _sm.License.CheckWithoutTimeLimit
        ' Online status is queried only for an invalid licence with a connection. For example, a
        ' valid licence skips the query, resets `stato` and ends in the message for a valid
        ' licence.
        If Not _licenzaValida AndAlso _connessioneDisponibile Then

            Trace.WriteLine("Licenza non valida e connessione disponibile")

            If ServiceManager.MyPassport.CheckPassport Then

                Trace.WriteLine("Controllo passport effettuato. Inizio procedura attivazione")
                ' CheckStato below still runs now with the current `stato`; BackgroundWorker2's
                ' completion calls it again with the queried status.
                BackgroundWorker2.RunWorkerAsync()
            Else
                Trace.WriteLine("Controllo passport non effettuato.")
                ' A fresh status keeps an earlier online result from being shown again.
                stato = New ServiceStatoAttivazione

            End If
        Else

            Trace.WriteLine("Licenza valida o connessione non disponibile")

            stato = New ServiceStatoAttivazione

        End If

        CheckStato()

    End Sub

    Private Sub BackgroundWorker2_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        ' Same query as BackgroundWorker4, run on a worker thread.
        e.Result = _sm.QueryStatoAttivazione
    End Sub


    Private Sub BackgroundWorker2_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        Dim stati() As ServiceStatoAttivazione
        stati = e.Result

        ' More than one status means a choice; the dialog is owned by and centred on this form.
        If stati.Length > 1 Then
            ''chiave USB multipla. il cliente deve scegliere quale usare
            Dim scelta As New Selezione(stati)
            scelta.StartPosition = FormStartPosition.CenterParent
            scelta.ShowDialog(Me)
            If scelta.DialogResult = Windows.Forms.DialogResult.OK Then
                stato = scelta.Selezionato
            Else
                MessageBox.Show("Attivazione annullata", "Messaggio", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

        Else
            stato = stati(0)
        End If

        CheckStato()

    End Sub

    Private Sub ButtonInfo_Click(sender As Object, e As EventArgs)
        Dim a As New AboutBox
        a.ShowDialog(Me)
    End Sub

    Private Sub AboutGsSentryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutGsSentryToolStripMenuItem.Click
        Dim a As New AboutBox
        a.ShowDialog(Me)
    End Sub

    Private Sub CloseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CloseToolStripMenuItem.Click
        Me.Close()
    End Sub


    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        ' Reload repeats the whole connectivity and status sequence from the start.
        StartInitialize()
    End Sub

    Private Sub OnlineHelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OnlineHelpToolStripMenuItem.Click
        ' Opens the file and topic set in Load.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, HelpProvider1.GetHelpKeyword(Me))
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        Dim d As New DialogProxy
        d.ShowDialog(Me)
    End Sub

    Private Sub ToolStripMenuItemDeleteLicense_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemDeleteLicense.Click
        ' Deletion runs only on Yes; the same Frase054 message also confirms a credential reset
        ' below.
        If MessageBox.Show(ServiceManager.Resmanager.GetString("Frase053"), My.Settings.MessageboxCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
            _sm.License.DeleteLicense()
            MessageBox.Show(ServiceManager.Resmanager.GetString("Frase054"), My.Settings.MessageboxCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub ToolStripMenuItemResetCredentials_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemResetCredentials.Click
        If MessageBox.Show(ServiceManager.Resmanager.GetString("Frase070"), My.Settings.MessageboxCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
            ' The passport reset result picks the message; the passport check is what gates the
            ' online status query after the connectivity check.
            If ServiceManager.MyPassport.ResetPassport() Then
                MessageBox.Show(ServiceManager.Resmanager.GetString("Frase054"), My.Settings.MessageboxCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show(ServiceManager.Resmanager.GetString("Frase071"), My.Settings.MessageboxCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        End If
    End Sub

End Class
