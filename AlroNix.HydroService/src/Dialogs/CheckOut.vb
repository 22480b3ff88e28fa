' Modal checkout for a station selection. It shows the stations in a grid and works out the credit
' cost as station count times the per-station price from the web service. It compares that cost
' with the user's balance and, after confirmation, deducts the credits and optionally saves the
' selection. The constructor receives the DataLink whose credentials authenticate every service
' call, and the Load handler fetches both amounts once. After ShowDialog returns, the caller reads
' PagamentoEseguito to learn whether a deduction happened. A DialogResult of OK is set only on
' that path.
Imports AlroNix.HydroService.Service
Imports AlroNix.HydroService.Service.Stazioni
Imports AlroNix.HydroService.it.valdedor.www

Namespace Dialogs
Friend Class CheckOut

  Private _dati As SelezionePluviografi
  ''' <summary>
  ''' Supplies UserID, Password and IdUtente for the service calls, so its CheckAccount must already
  ''' have filled them.
  ''' </summary>
  Private _mainData As DataLink
  ''' <summary>
  ''' Both amounts are fetched once at load. The pay button compares these cached values and does
  ''' not query the balance again.
  ''' </summary>
  Private _creditoRichiesto As Integer
  Private _creditoDisponibile As Integer
  ''' <summary>
  ''' Set right after RemoveCrediti returns, before the save prompt. It stays True even if the user
  ''' declines saving or the save throws.
  ''' </summary>
  Private _pagamentoEseguito As Boolean

  Public ReadOnly Property PagamentoEseguito() As Boolean
    Get
      Return _pagamentoEseguito
    End Get
  End Property

  Public Sub New(ByVal main As DataLink, ByVal sel As SelezionePluviografi)
    InitializeComponent()
    _mainData = main
    _dati = sel
    _pagamentoEseguito = False
  End Sub

  ''' <summary>
  ''' Worked example: 5 selected stations at a price of 3 credits each require 15. With a balance of
  ''' 10, the top-up link is shown and the pay button refuses.
  ''' </summary>
  Private Sub CheckOut_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    ' The grid auto-generates columns from the item properties. FormatDataGrid looks them up by
    ' name, and a missing name returns Nothing and throws there.
    BindingSource1.DataSource = _dati
    DataGridView1.DataSource = BindingSource1
    FormatDataGrid()

    Dim ws As New it.valdedor.www.HydroService
    _creditoRichiesto = _dati.Count * ws.GetCreditiStazioneRunoff
    _creditoDisponibile = ws.GetCreditiDisponibili(_mainData.UserID, _mainData.Password, _mainData.IdUtente)

    TextBoxCreditiRichiesti.Text = _creditoRichiesto.ToString
    TextBoxCreditiDisponibili.Text = _creditoDisponibile.ToString
    ' The top-up link is visible only when the balance is below the required amount.
    LinkLabel1.Visible = _creditoDisponibile < _creditoRichiesto

  End Sub

  Private Sub FormatDataGrid()

    Dim cellStyleCenter As New DataGridViewCellStyle With {.Alignment = DataGridViewContentAlignment.MiddleCenter}
    Dim cellStyleRight As New DataGridViewCellStyle With {.Alignment = DataGridViewContentAlignment.MiddleRight}
    ' The copy constructor inherits the right alignment. A new NumberFormatInfo is
    ' culture-independent, so 1234.5678 shows as "1,234.568" with n3 whatever the system locale.
    Dim digSty3 As New DataGridViewCellStyle(cellStyleRight) With {.Format = "n3", .FormatProvider = New System.Globalization.NumberFormatInfo}
    Dim digSty1 As New DataGridViewCellStyle(cellStyleRight) With {.Format = "n1", .FormatProvider = New System.Globalization.NumberFormatInfo}
    Dim errSty As New DataGridViewCellStyle(cellStyleCenter) With {.ForeColor = Color.Red, .BackColor = Color.LightYellow}

    DataGridView1.Columns("Codice").HeaderText = "ID"
    DataGridView1.Columns("Codice").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
    ' The red-on-yellow style applies to the whole ID column, not just to particular rows.
    DataGridView1.Columns("Codice").DefaultCellStyle = errSty

    DataGridView1.Columns("Denominazione").HeaderText = "Denominazione"
    DataGridView1.Columns("Denominazione").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
    DataGridView1.Columns("Denominazione").FillWeight = 100

    DataGridView1.Columns("Latitudine").HeaderText = "Lat"
    DataGridView1.Columns("Latitudine").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
    DataGridView1.Columns("Latitudine").DefaultCellStyle = digSty3

    DataGridView1.Columns("Longitudine").HeaderText = "Lon"
    DataGridView1.Columns("Longitudine").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
    DataGridView1.Columns("Longitudine").DefaultCellStyle = digSty3

    DataGridView1.Columns("Altitudine").HeaderText = "Quota"
    DataGridView1.Columns("Altitudine").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
    DataGridView1.Columns("Altitudine").DefaultCellStyle = digSty1

    DataGridView1.Columns("NumeroSerie").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
    DataGridView1.Columns("NumeroSerie").DefaultCellStyle = cellStyleCenter
    DataGridView1.Columns("NumeroSerie").HeaderText = "Serie totali"

    DataGridView1.Columns("NumeroSerieRunoff").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
    DataGridView1.Columns("NumeroSerieRunoff").DefaultCellStyle = cellStyleCenter
    DataGridView1.Columns("NumeroSerieRunoff").HeaderText = "Serie utilizzabili"

    ' These columns stay bound but are hidden from the user.
    DataGridView1.Columns("NumeroSerieValide").Visible = False
    DataGridView1.Columns("IsStazioneSenzaDati").Visible = False
    DataGridView1.Columns("ShowAlertStazione").Visible = False

  End Sub

  ''' <summary>
  ''' Opens the configured site address through the shell so the system's default handler takes it.
  ''' Any failure is shown in a message box instead of propagating.
  ''' </summary>
  Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
    Try
      Dim myProcess As New Process()
      myProcess.StartInfo.FileName = My.Settings.UrlSito
      myProcess.StartInfo.WindowStyle = ProcessWindowStyle.Maximized
      myProcess.StartInfo.UseShellExecute = True
      myProcess.Start()
    Catch ex As Exception
      MessageBox.Show(ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Sub

  ''' <summary>
  ''' When the balance is insufficient, or the user answers No, the dialog stays open. Only a
  ''' completed deduction sets OK, which closes the modal form.
  ''' </summary>
  Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click

    If _creditoDisponibile >= _creditoRichiesto Then
      Dim msg As DialogResult = MessageBox.Show(String.Format("Continuando saranno detratti dal tuo conto {0} crediti. Procedere?", _creditoRichiesto), _
                                                My.Settings.AppName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
      If msg = DialogResult.Yes Then

        Dim ws As New it.valdedor.www.HydroService
        ' The deduction passes a fixed operation code of 4 and a description. If this call throws,
        ' _pagamentoEseguito stays False and the dialog does not close.
        ws.RemoveCrediti(_mainData.UserID, _mainData.Password, _mainData.IdUtente, _creditoRichiesto, 4, "Operazione Runoff Lab")
        _pagamentoEseguito = True

        Dim rispPos As DialogResult = MessageBox.Show("Salvare i dati delle stazioni selezionate in un file autonomo (consigliato)?", _
                                                My.Settings.AppName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        If rispPos = DialogResult.Yes Then _dati.Save()

        Me.DialogResult = Windows.Forms.DialogResult.OK
      End If
    Else
      MessageBox.Show("Credito disponibile non sufficiente. Effettuare una ricarica sul sito www.valdedor.it", My.Settings.AppName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End If

  End Sub

  Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
    ' Cancelling leaves PagamentoEseguito False, so the caller sees that no credits were taken.
    Me.DialogResult = Windows.Forms.DialogResult.Cancel
  End Sub
End Class
End Namespace
