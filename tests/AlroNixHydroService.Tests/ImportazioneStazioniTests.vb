Imports System.IO
Imports System.Reflection
Imports Xunit
Imports AlroNix.HydroService.Dialogs
Imports AlroNix.HydroService.Service
Imports AlroNix.HydroService.Service.Stazioni
Imports AlroNix.HydroService.it.valdedor.www
Imports Servizio = AlroNix.HydroService.it.valdedor.www.HydroService
Imports Impostazioni = AlroNix.HydroService.My.MySettings

''' <summary>
''' Ricerca e importazione delle stazioni di misura: accesso, ricerca sulla mappa, pagamento in
''' CheckOut, file .szn. I dialoghi modali che il codice apre li chiude il Risponditore.
''' </summary>
Public Class ImportazioneStazioniTests
  Implements IDisposable

  ''' <summary>
  ''' xUnit builds a new instance for every test, so each test gets its own Desktop folder and
  ''' removes it in Dispose.
  ''' </summary>
  Private ReadOnly _cartella As String = Path.Combine(Path.GetTempPath(), "hydroservice-" & Guid.NewGuid.ToString("N"))

  Public Sub New()
    ' The .szn dialogs open on the Desktop, which must exist.
    Directory.CreateDirectory(_cartella)
    ' Pointing the Desktop variable at the temporary folder keeps the saved .szn files out of the
    ' real Desktop.
    Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", _cartella)
    ' DataLink's one-time settings upgrade reloads the settings: it runs before the test sets its own.
    Dim aggiornamento As New DataLink
    ' With status warnings off, no extra message box opens. Saved credentials for user 7 let
    ' CheckAccount pass without asking. Zeroed credits reset the shared balance, so each test sets
    ' the credits it needs.
    Impostazioni.Default.MostraAvvisoStato = False
    Impostazioni.Default.Credentials = New Crypto().EncodeData(7, "utente", "segreta")
    Servizio.ImpostaCrediti(0)
  End Sub

  Public Sub Dispose() Implements IDisposable.Dispose
    Directory.Delete(_cartella, True)
  End Sub

  ''' <summary>
  ''' Markers without a Stazione tag are skipped. Codes are sorted, so the assertions do not depend
  ''' on marker order on the first overlay.
  ''' </summary>
  Private Shared Function Codici(ByVal f As MainForm) As Integer()
    Return f.GMapControl1.Overlays(0).Markers.Select(Function(m) TryCast(m.Tag, Stazione)).Where(Function(s) s IsNot Nothing).Select(Function(s) s.Codice).OrderBy(Function(c) c).ToArray
  End Function

  ''' <summary>
  ''' Clic del mouse sul marcatore della stazione.
  ''' </summary>
  Private Shared Sub Clic(ByVal f As MainForm, ByVal codice As Integer)
    ' The marker's map position is converted to control coordinates. OnMouseClick is protected, so
    ' it is called through reflection to run the same handler as a real left click.
    Dim m = f.GMapControl1.Overlays(0).Markers.First(Function(x) TypeOf x.Tag Is Stazione AndAlso CType(x.Tag, Stazione).Codice = codice)
    Dim p As Point = f.GMapControl1.FromLatLngToLocal(m.Position)
    GetType(Control).GetMethod("OnMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.GMapControl1, {New MouseEventArgs(MouseButtons.Left, 1, p.X, p.Y, 0)})
  End Sub

  <Fact>
  Public Sub TreStazioniPagateSalvateERiaperte()
    Dim ws As New Servizio
    ' Credits are set to exactly three runoff stations' worth, so paying for the three chosen
    ' stations must leave zero, as checked below.
    Servizio.ImpostaCrediti(3 * ws.GetCreditiStazioneRunoff)
    Dim dl As New DataLink
    ' An empty user name answers an unexpected credentials dialog, so the check fails instead of waiting.
    Using New Risponditore(utente:=String.Empty)
      Assert.True(dl.CheckAccount())
    End Using

    Using f As New MainForm(dl)
      f.Show()
      Assert.Equal({1001, 1002, 1003, 1004, 1005, 1006, 1007, 1008}, Codici(f))
      ' Each click selects a station. After the purchase, the selection must hold exactly these
      ' three codes.
      For Each c As Integer In {1001, 1006, 1008}
        Clic(f, c)
      Next
      Dim file As String = Path.Combine(_cartella, "Dati stazioni.szn")
      ' The Risponditore answers Yes to message boxes and presses Procedi in CheckOut. It also
      ' types this path into the save dialog.
      Using New Risponditore(file)
        f.ToolStripButtonProcedi.PerformClick()
      End Using

      Assert.True(f.DatiDisponibili)
      Assert.Equal(0, ws.GetCreditiDisponibili("utente", "segreta", 7))
      Dim sel As SelezionePluviografi = f.DatiSelezionati
      Assert.Equal({1001, 1006, 1008}, sel.Select(Function(p) p.Codice).OrderBy(Function(c) c).ToArray)
      Dim p1001 As Pluviografo = sel.First(Function(p) p.Codice = 1001)
      Assert.Equal({3, 5, 6, 7, 8, 9, 10}, p1001.Serie.Select(Function(s) s.IdDurata).ToArray)
      Assert.Null(p1001.Serie(0).ParametriTcev)
      Assert.Equal(30, p1001.Serie(2).NumeroDati)

      Dim aperta As SelezionePluviografi
      ' Open shows a file dialog, and the Risponditore gives it the file just saved.
      Using New Risponditore(file)
        aperta = SelezionePluviografi.Open()
      End Using
      ' The reopened file must keep the station order. For each series it must keep the duration,
      ' every year:height pair and, where present, the TCEV parameters and subzone.
      Assert.Equal(sel.Select(Function(p) p.Codice), aperta.Select(Function(p) p.Codice))
      For i As Integer = 0 To sel.Count - 1
        For j As Integer = 0 To sel(i).Serie.Count - 1
          Dim a As Serie = sel(i).Serie(j), b As Serie = aperta(i).Serie(j)
          Assert.Equal(a.IdDurata, b.IdDurata)
          Assert.Equal(a.SerieDati.Select(Function(d) d.Anno & ":" & d.Altezza), b.SerieDati.Select(Function(d) d.Anno & ":" & d.Altezza))
          If a.ParametriTcev IsNot Nothing Then
            Assert.Equal({a.ParametriTcev.Ls, a.ParametriTcev.Ts, a.ParametriTcev.L1}, {b.ParametriTcev.Ls, b.ParametriTcev.Ts, b.ParametriTcev.L1})
            Assert.Equal(a.ParametriTcev.NomeSottoZona, b.ParametriTcev.NomeSottoZona)
          End If
        Next
      Next
    End Using
  End Sub

  <Fact>
  Public Sub SenzaCreditiIlPagamentoERifiutato()
    ' ImpostaCrediti is not called here, so the zero credits set by the constructor stay in force.
    Dim dl As New DataLink
    Using New Risponditore(utente:=String.Empty)
      Assert.True(dl.CheckAccount())
    End Using
    Using f As New MainForm(dl)
      f.Show()
      Clic(f, 1001)
      ' In CheckOut, Procedi is pressed first and, if the dialog stays open, Annulla. The refused
      ' payment must write no file to the folder.
      Using New Risponditore(Path.Combine(_cartella, "x.szn"))
        f.ToolStripButtonProcedi.PerformClick()
      End Using
      Assert.False(f.DatiDisponibili)
      Assert.Null(f.DatiSelezionati)
      Assert.Empty(Directory.GetFiles(_cartella))
    End Using
  End Sub

  <Fact>
  Public Sub LaRicercaSegueICriteriDiFiltri()
    Using f As New MainForm(New DataLink)
      f.Show()
      ' Each Button2 click reapplies the criteria, and the map markers are read after it.
      Dim flt As Filtri = f.FormFiltri
      flt.Show()
      flt.CheckBoxEscludiPluviometri.Checked = True
      flt.Button2.PerformClick()
      ' Excluding rain gauges drops station 1003 from the eight shown.
      Assert.Equal({1001, 1002, 1004, 1005, 1006, 1007, 1008}, Codici(f))

      ' Reference altitude 300 m, +/- 200 m by default.
      flt.CheckBoxCondQuota.Checked = True
      flt.TextBoxQuota.Text = "300"
      flt.Button2.PerformClick()
      ' 300 ± 200 keeps stations between 100 and 500 m, which leaves 1001 and 1007.
      Assert.Equal({1001, 1007}, Codici(f))

      flt.CheckBoxEscludiSenzaDati.Checked = True
      flt.Button2.PerformClick()
      ' Of those two, only 1001 has data.
      Assert.Equal({1001}, Codici(f))
      flt.Close()
    End Using
  End Sub

  <Fact>
  Public Sub QuotaVuotaTieneLaQuotaPrecedente()
    ' The filter dialog starts with a reference altitude of 300.
    Using flt As New Filtri(New CriteriRicerca, 300)
      flt.Show()
      flt.CheckBoxCondQuota.Checked = True
      ' An empty altitude text must not overwrite the previous value: after both buttons, Quota is
      ' still 300.
      flt.TextBoxQuota.Text = String.Empty
      flt.Button2.PerformClick()
      flt.Button1.PerformClick()
      Assert.Equal(300, flt.Quota)
    End Using
  End Sub

  <Fact>
  Public Sub CredenzialiImmesseSalvateSoloSeValide()
    ' With no saved credentials, CheckAccount has to ask. The empty user name makes the login
    ' fail, and nothing may be saved.
    Impostazioni.Default.Credentials = String.Empty
    Using New Risponditore(utente:=String.Empty)
      Assert.False(New DataLink().CheckAccount())
    End Using
    Assert.Equal(String.Empty, Impostazioni.Default.Credentials)

    Dim dl As New DataLink
    ' The default Risponditore enters utente/segreta. Once these are accepted, the saved value
    ' must decode to them and to the user id DataLink obtained.
    Using New Risponditore()
      Assert.True(dl.CheckAccount())
    End Using
    Dim salvate As New Crypto
    salvate.DecodeData(Impostazioni.Default.Credentials)
    Assert.Equal({dl.IdUtente.ToString, "utente", "segreta"}, {salvate.IdUtente.ToString, salvate.UserID, salvate.Password})
  End Sub

End Class
