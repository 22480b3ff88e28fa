' A dialog that lets the user pick, or register, an "intestazione" tied to the current license,
' then returns it through the Intestazione property. Loading starts a chain of background workers:
' BackgroundWorker1 checks the connection, BackgroundWorker2 loads the used intestazioni, and
' BackgroundWorker3 adds a new one and then restarts BackgroundWorker2. The constructor's intCheck
' value drives an unattended mode in which a matching row is confirmed automatically, or a missing
' one is offered for creation. A connection failure in that mode cancels the dialog.
Imports System.Windows
Imports System.ComponentModel
Public Class SelIntestazione
    ''' <summary>
    ''' Result read by callers. It stays empty unless OK is clicked, and Cancel resets it to empty.
    ''' </summary>
    Private _intestazione As String
    Private _sm As ServiceManager
    ''' <summary>
    ''' When non-empty, the intestazione to look for (or create) without user selection. Empty means
    ''' interactive use.
    ''' </summary>
    Private _intCheck As String

    Public ReadOnly Property Intestazione() As String
        Get
            Return _intestazione
        End Get
    End Property

    Public Sub New(sm As ServiceManager, intCheck As String)
        ' This call is required by the designer.
        InitializeComponent()
        _intestazione = String.Empty
        _sm = sm
        _intCheck = intCheck
    End Sub

    ''' <summary>
    ''' The connection check must finish before anything else happens, because each later step is
    ''' started from the previous worker's completion handler.
    ''' </summary>
    Private Sub SelIntestazione_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not ServiceManager.HideWindow Is Nothing Then
            ServiceManager.HideWindow.Invoke(String.Empty)
        End If

        Label1.Text = "Controllo della connessione in corso..."
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        _intestazione = TextBoxIntEsistente.Text
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        _intestazione = String.Empty
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        e.Result = _sm.ConnessioneDisponibile()
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' On success the chain moves on to loading the list. On failure the dialog stays open with
        ' selection and adding disabled.
        If (Convert.ToBoolean(e.Result)) Then
            Label1.Text = "Controllo stato licenza in corso. Attendere..."
            BackgroundWorker2.RunWorkerAsync()
        Else
            OK_Button.Enabled = False
            GroupBox1.Enabled = False
            Label1.Text = "Connessione non disponibile. Impossibile continuare"
            ' In unattended mode the dialog cannot wait for the user, so it reports the error and
            ' closes through the form's CancelButton.
            If Not _intCheck = String.Empty Then
                MessageBox.Show("Impossibile verificare l'intestazione del progetto per assenza di connessione.", "Connessione non disponibile", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.CancelButton.PerformClick()
            End If
        End If
    End Sub

    Private Sub BackgroundWorker2_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        ' CodiceCliente is converted to an integer, so a non-numeric value makes the worker fail.
        Dim ClienteID As Integer = Convert.ToInt32(_sm.License.DatiIntestazione.CodiceCliente)
        Dim SoftwareID As Integer = _sm.License.DatiSoftware.Codice

        e.Result = _sm.Servizio.GetElencoIntestazioniUsate(ClienteID, SoftwareID)

    End Sub

    ''' <summary>
    ''' Runs after the first load and again after every successful insert, so the grid, counters and
    ''' automatic check are refreshed each time.
    ''' </summary>
    Private Sub BackgroundWorker2_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        Dim dt As DataTable = CType(e.Result, DataTable)

        Me.BindingSourceIntestazioni.DataSource = dt
        Me.DataGridView1.DataSource = Me.BindingSourceIntestazioni
        Me.BindingNavigator1.BindingSource = Me.BindingSourceIntestazioni
        Label1.Text = String.Empty

        ' Clearing first is required because this handler can run more than once, and binding
        ' "Text" a second time to the same control would throw.
        TextBoxIntEsistente.DataBindings.Clear()
        ' Binding the text box to the current row makes it follow the grid selection, so OK
        ' returns the selected row's Intestazione.
        TextBoxIntEsistente.DataBindings.Add("Text", Me.BindingSourceIntestazioni, "Intestazione")

        FormatDataGrid()
        SetDati(dt)
        CheckIntestazioneEsistente()
    End Sub

    ''' <summary>
    ''' Totals come from the NumElementi column of the first row, or from the service when there are
    ''' no rows yet. For example, 3 rows with NumElementi 5 give 5 total, 3 used and 2 available,
    ''' which enables the add group. With 0 rows and a service total of 4, all 4 are available.
    ''' </summary>
    Private Sub SetDati(dt As DataTable)
        Dim intTotali As Integer
        Dim intUtilizzate As Integer
        Dim intDisponibili As Integer

        If dt.Rows.Count = 0 Then
            Dim ClienteID As Integer = Convert.ToInt32(_sm.License.DatiIntestazione.CodiceCliente)
            Dim SoftwareID As Integer = _sm.License.DatiSoftware.Codice
            intTotali = _sm.Servizio.GetNumeroIntestazioni(ClienteID, SoftwareID)
        Else
            intTotali = Convert.ToInt32(dt.Rows(0)("NumElementi"))
        End If

        intUtilizzate = dt.Rows.Count
        intDisponibili = (intTotali - intUtilizzate)

        TextBoxIntTotali.Text = intTotali.ToString()
        TextBoxIntUtilizzate.Text = intUtilizzate.ToString()
        TextBoxIntDisponibili.Text = intDisponibili.ToString()

        ' Adding is allowed only while at least one intestazione remains available.
        GroupBox1.Enabled = (intDisponibili > 0)
    End Sub

    ''' <summary>
    ''' If intCheck is already in the grid, that row becomes current and OK is clicked, so the
    ''' dialog closes returning it. Otherwise intCheck is put in the new-intestazione box and the
    ''' add flow starts, which still asks the user to confirm.
    ''' </summary>
    Private Sub CheckIntestazioneEsistente()
        If Not _intCheck = String.Empty Then
            For Each myRow As DataGridViewRow In DataGridView1.Rows
                If CType(myRow.DataBoundItem, DataRowView).Row("Intestazione").ToString() = _intCheck Then
                    ' Setting the position moves the bound text box to this row before OK copies
                    ' its text.
                    Me.BindingSourceIntestazioni.Position = Me.DataGridView1.Rows.IndexOf(myRow)
                    Me.OK_Button.PerformClick()
                    Exit Sub
                End If
            Next
            TextBoxNewInt.Text = _intCheck
            ButtonAddIntestazione.PerformClick()
        End If
    End Sub

    Private Sub FormatDataGrid()
        Dim style As New DataGridViewCellStyle()
        style.Alignment = DataGridViewContentAlignment.MiddleLeft
        style.ForeColor = Color.DarkBlue
        style.BackColor = Color.WhiteSmoke

        ' These columns come from the service's DataTable and are hidden, leaving only
        ' Intestazione visible.
        DataGridView1.Columns("ClienteID").Visible = False
        DataGridView1.Columns("ArticoloID").Visible = False
        DataGridView1.Columns("NumElementi").Visible = False

        DataGridView1.Columns("Intestazione").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        DataGridView1.Columns("Intestazione").FillWeight = 100
        DataGridView1.Columns("Intestazione").HeaderText = "Intestazioni create"
        DataGridView1.Columns("Intestazione").DefaultCellStyle = style
    End Sub

    Private Sub ButtonAddIntestazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAddIntestazione.Click
        Dim textint As String = TextBoxNewInt.Text()
        ' Starts as Yes, so names of 5 or more characters skip the short-name warning and go
        ' straight to the final confirmation.
        Dim reply As DialogResult = DialogResult.Yes
        ' For example, "ABCD" (4 characters) triggers the warning, and its default button is No.
        If textint.Length < 5 Then
            reply = MessageBox.Show(
                                       "L'intestazione specificata (" + textint + ") ha una lunghezza inferiore a 5 caratteri. Continuare ugualmente?",
                                       "Richiesta conferma",
                                       MessageBoxButtons.YesNo,
                                       MessageBoxIcon.Question,
                                       MessageBoxDefaultButton.Button2
                                   )
        End If
        If reply = DialogResult.Yes Then
            If (MessageBox.Show(
                                    "A  T  T  E  N  Z  I  O  N  E !" + Environment.NewLine + Environment.NewLine +
                                    "L'intestazione specificata (" + textint + ") sarà aggiunta alla lista" + Environment.NewLine +
                                    "delle Intestazioni gestite con la licenza posseduta." + Environment.NewLine +
                                    "Procedere con l'inserimento?",
                                     "Richiesta conferma",
                                     MessageBoxButtons.YesNo,
                                     MessageBoxIcon.Question,
                                     MessageBoxDefaultButton.Button2
                                ) = DialogResult.Yes
               ) Then
                Label1.Text = "Creazione della nuova intestazione in corso..."
                ' The insert runs in the background. The result is handled in
                ' BackgroundWorker3_RunWorkerCompleted.
                BackgroundWorker3.RunWorkerAsync()
            End If
        End If
    End Sub

    Private Sub BackgroundWorker3_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker3.DoWork
        Dim ClienteID As Integer = Convert.ToInt32(_sm.License.DatiIntestazione.CodiceCliente)
        Dim SoftwareID As Integer = _sm.License.DatiSoftware.Codice

        ' The service returns an integer that the completion handler reads, where 0 means the
        ' insert failed.
        e.Result = _sm.Servizio.AddLimteSoftwareIntestazione(ClienteID, SoftwareID, TextBoxNewInt.Text)
    End Sub

    Private Sub BackgroundWorker3_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker3.RunWorkerCompleted
        Dim result As Integer = Convert.ToInt32(e.Result)
        Label1.Text = String.Empty

        ' The message suggests that a duplicate name is one possible cause of a 0 result.
        If result = 0 Then
            MessageBox.Show("Inserimento della nuova intestazione non riuscito." + Environment.NewLine + "L'intestazione scelta potrebbe essere già presente nell'elenco delle intestazioni utilizzate.", "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            TextBoxNewInt.Text = String.Empty
            MessageBox.Show("Inserimento della nuova intestazione completato correttamente", "Operazione eseguita", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Label1.Text = "Verifica dei dati inseriti in corso. Attendere..."
            ' Reloading the list runs CheckIntestazioneEsistente again. In unattended mode, the
            ' newly added name is then found and confirmed automatically.
            BackgroundWorker2.RunWorkerAsync()
        End If
    End Sub

    Private Sub TextBoxNewInt_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxNewInt.KeyPress
        ' Double-quote characters typed into the new-intestazione box are discarded.
        If e.KeyChar = ControlChars.Quote Then
            e.Handled = True
        End If
    End Sub
End Class
