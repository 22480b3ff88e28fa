' Sostituto del servizio web delle stazioni di misura (il proxy generato
' AlroNix.HydroService.it.valdedor.www.HydroService manca e il server non è raggiungibile): lavora in
' processo sul file stazioni.xml copiato accanto al programma. L'accesso accetta ogni utente e
' password non vuoti; i crediti sono a pagamento: il saldo vale 0 e solo la chiamata di un test
' (ImpostaCrediti) lo cambia.

Imports System.IO

Namespace Global.AlroNix.HydroService.it.valdedor.www

  ''' <summary>
  ''' Criteri di ricerca delle stazioni (legati ai controlli di Filtri).
  ''' </summary>
  Public Class CriteriRicerca
    Public Property cnd_numStazioni As Integer
    Public Property cnd_numMinimo As Integer
    Public Property cnd_diffQuota As Integer
    Public Property cnd_dimMinima As Boolean
    Public Property cnd_dimMinimaSerieBrevi As Boolean
    Public Property cnd_quota As Boolean
    Public Property cnd_escludiPluviometri As Boolean
    Public Property cnd_escludiSenzaDati As Boolean
    Public Property cnd_soloStazioniSerie1_24 As Boolean
  End Class

  Public Class ParametriTcev
    Public Property Ls As Double
    Public Property Ts As Double
    Public Property L1 As Double
    Public Property NomeZona As String
    Public Property NomeSottoZona As String
    Public Property Territorio As String
  End Class

  ''' <summary>
  ''' Serie dei massimi annuali di una durata; Tcev vale Nothing dove il file non ha parametri.
  ''' </summary>
  Public Class SerieStazione
    Public Property IdDurata As Integer
    Public Property DescrDurata As String
    Public Property DurataMinuti As Integer
    Public Property Anni As Integer()
    Public Property Altezze As Double()
    Public Property Tcev As ParametriTcev
  End Class

  Public Class Stazione
    Public Property Codice As Integer
    Public Property Denominazione As String
    Public Property Latitudine As Double
    Public Property Longitudine As Double
    Public Property Quota As Double
    Public Property IdRegione As Integer
    Public Property Pluviometro As Boolean
    Public Property Serie As SerieStazione()
  End Class

  Public Class HydroService

    Private Shared _crediti As Integer = 0
    Private Shared _dati As XElement
    Private Shared ReadOnly _avvisi As New List(Of KeyValuePair(Of Integer, String))

    ''' <summary>
    ''' Solo per i test: imposta il saldo dei crediti.
    ''' </summary>
    Public Shared Sub ImpostaCrediti(ByVal crediti As Integer)
      _crediti = crediti
    End Sub

    Private Shared ReadOnly Property Dati As XElement
      Get
        If _dati Is Nothing Then _dati = XElement.Load(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "stazioni.xml"))
        Return _dati
      End Get
    End Property

#Region " Account e crediti "

    Public Function IsAccountValido(ByVal userID As String, ByVal password As String) As Boolean
      Return Not String.IsNullOrEmpty(userID) AndAlso Not String.IsNullOrEmpty(password)
    End Function

    ''' <summary>
    ''' Codice utente positivo ricavato dal nome; 0 per un account non valido.
    ''' </summary>
    Public Function GetUserIDFromAccount(ByVal userID As String, ByVal password As String) As Integer
      If Not IsAccountValido(userID, password) Then Return 0
      Dim id As Integer = 0
      For Each c As Char In userID
        id = (id * 31 + AscW(c)) Mod 999983
      Next
      Return id + 1
    End Function

    Public Function GetCreditiDisponibili(ByVal userID As String, ByVal password As String, ByVal idUtente As Integer) As Integer
      Return If(IsAccountValido(userID, password), _crediti, 0)
    End Function

    Public Function GetCreditiStazioneRunoff() As Integer
      Return CInt(Dati.@creditiStazione)
    End Function

    Public Sub RemoveCrediti(ByVal userID As String, ByVal password As String, ByVal idUtente As Integer, ByVal crediti As Integer, ByVal idServizio As Integer, ByVal descrizione As String)
      If Not IsAccountValido(userID, password) OrElse crediti > _crediti Then Throw New InvalidOperationException("Credito non sufficiente")
      _crediti -= crediti
    End Sub

#End Region

#Region " Regioni "

    ''' <summary>
    ''' Regioni con stazioni nel file e numero di stazioni con dati.
    ''' </summary>
    Public Function GetStatDati() As DataTable
      Dim t As New DataTable("StatDati")
      t.Columns.Add("ID", GetType(Integer))
      t.Columns.Add("Regione", GetType(String))
      t.Columns.Add("Dati presenti", GetType(Integer))
      For Each r As XElement In Dati.<regione>
        Dim n As Integer = Dati.<stazione>.Where(Function(s) s.@regione = r.@id AndAlso s.<serie>.Any).Count
        If n > 0 Then t.Rows.Add(CInt(r.@id), r.@nome, n)
      Next
      Return t
    End Function

    Public Function GetRegioniMancanti() As DataTable
      Dim t As New DataTable("RegioniMancanti")
      t.Columns.Add("ID", GetType(Integer))
      t.Columns.Add("Denominazione", GetType(String))
      For Each r As XElement In Dati.<regione>
        If Not Dati.<stazione>.Any(Function(s) s.@regione = r.@id AndAlso s.<serie>.Any) Then t.Rows.Add(CInt(r.@id), r.@nome)
      Next
      Return t
    End Function

    ''' <summary>
    ''' Registra la richiesta di avviso per i dati di una regione.
    ''' </summary>
    Public Sub AddAvvisoRegione(ByVal idRegione As Integer, ByVal email As String)
      _avvisi.Add(New KeyValuePair(Of Integer, String)(idRegione, email))
    End Sub

#End Region

#Region " Stazioni "

    ''' <summary>
    ''' Le cnd_numStazioni stazioni più vicine al punto (lat, lon) che soddisfano i criteri. La quota
    ''' di riferimento vale solo con cnd_quota; la dimensione minima riguarda ogni serie di almeno
    ''' un'ora, e anche le più brevi con cnd_dimMinimaSerieBrevi.
    ''' </summary>
    Public Function CercaStazioni(ByVal lat As Double, ByVal lon As Double, ByVal quota As Integer, ByVal criteri As CriteriRicerca) As Stazione()
      Dim serie124 As Integer() = {6, 7, 8, 9, 10}
      Return (From s In Dati.<stazione>.Select(AddressOf LeggiStazione)
              Where Not (criteri.cnd_escludiPluviometri AndAlso s.Pluviometro) _
                AndAlso Not (criteri.cnd_escludiSenzaDati AndAlso s.Serie.Length = 0) _
                AndAlso Not (criteri.cnd_soloStazioniSerie1_24 AndAlso Not serie124.All(Function(d) s.Serie.Any(Function(x) x.IdDurata = d))) _
                AndAlso Not (criteri.cnd_dimMinima AndAlso s.Serie.Any(Function(x) (criteri.cnd_dimMinimaSerieBrevi OrElse x.DurataMinuti >= 60) AndAlso x.Altezze.Length < criteri.cnd_numMinimo)) _
                AndAlso Not (criteri.cnd_quota AndAlso Math.Abs(s.Quota - quota) > criteri.cnd_diffQuota)
              Order By Distanza(lat, lon, s.Latitudine, s.Longitudine)).Take(criteri.cnd_numStazioni).ToArray
    End Function

    Private Function LeggiStazione(ByVal s As XElement) As Stazione
      Dim c As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
      Dim territorio As String = Dati.<regione>.First(Function(r) r.@id = s.@regione).@nome
      Dim serie As New List(Of SerieStazione)
      For Each x As XElement In s.<serie>
        Dim d As XElement = Dati.<durata>.First(Function(r) r.@id = x.@durata)
        Dim h As Double() = x.Value.Split({" "c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(v) Double.Parse(v, c)).ToArray
        Dim tcev As ParametriTcev = Nothing
        If x.@ls IsNot Nothing Then tcev = New ParametriTcev With {.Ls = Double.Parse(x.@ls, c), .Ts = Double.Parse(x.@ts, c), .L1 = Double.Parse(x.@l1, c), .NomeZona = x.@zona, .NomeSottoZona = x.@sottozona, .Territorio = territorio}
        serie.Add(New SerieStazione With {.IdDurata = CInt(x.@durata), .DescrDurata = d.@descr, .DurataMinuti = CInt(d.@minuti),
                                          .Anni = Enumerable.Range(CInt(x.@anno), h.Length).ToArray, .Altezze = h, .Tcev = tcev})
      Next
      Return New Stazione With {.Codice = CInt(s.@codice), .Denominazione = s.@nome, .Latitudine = Double.Parse(s.@lat, c), .Longitudine = Double.Parse(s.@lon, c),
                                .Quota = Double.Parse(s.@quota, c), .IdRegione = CInt(s.@regione), .Pluviometro = s.@pluviometro = "1", .Serie = serie.ToArray}
    End Function

    ''' <summary>
    ''' Distanza sul cerchio massimo, in km.
    ''' </summary>
    Private Shared Function Distanza(ByVal lat1 As Double, ByVal lon1 As Double, ByVal lat2 As Double, ByVal lon2 As Double) As Double
      Dim r As Double = Math.PI / 180
      Dim a As Double = Math.Sin((lat2 - lat1) * r / 2) ^ 2 + Math.Cos(lat1 * r) * Math.Cos(lat2 * r) * Math.Sin((lon2 - lon1) * r / 2) ^ 2
      Return 12742 * Math.Asin(Math.Sqrt(a))
    End Function

#End Region

  End Class

End Namespace
