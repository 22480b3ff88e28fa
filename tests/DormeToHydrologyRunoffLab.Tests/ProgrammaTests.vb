Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports AlroNix.HydroService.Service.Stazioni
Imports DormeTo.Hydrology.Runoff
Imports DormeTo.Hydrology.Runoff.Enums
Imports DormeTo.Hydrology.Runoff.Interfaces
Imports DormeTo.Hydrology.RunoffLab.UserControls
Imports Xunit

''' <summary>
''' Il programma come lo usa l'utente: la maschera principale mostrata, i comandi della barra degli
''' strumenti, dei menu e dell'albero. I dialoghi modali li chiude il Risponditore.
''' </summary>
Public Class ProgrammaTests
    Implements IDisposable

    ''' <summary>
    ''' I dialoghi di file si aprono sul Desktop, che deve esistere: una cartella per tutti i test,
    ''' con i file di ogni test in una sua sottocartella.
    ''' </summary>
    Private Shared ReadOnly Desktop As String = Path.Combine(Path.GetTempPath(), "runofflab-desktop")
    ''' <summary>
    ''' A subfolder named by a new GUID in "N" format (32 hex digits, no hyphens), so separate tests
    ''' never share files.
    ''' </summary>
    Private ReadOnly _cartella As String = Path.Combine(Desktop, Guid.NewGuid.ToString("N"))
    Private ReadOnly _main As Main
    Private ReadOnly _nav As Navigation

    ''' <summary>
    ''' xUnit runs this before every test, so each test gets its own main window, tree and folder.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(_cartella)
        ' Points the desktop of this process at the shared folder for the file dialogs.
        Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", Desktop)
        ' I dialoghi di file di Mono riscrivono ~/.recently-used senza troncarlo e possono lasciarlo
        ' illeggibile (allora ogni dialogo dà errore): in quel caso si toglie, Mono lo ricrea.
        Dim recenti As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), ".recently-used")
        Try
            ' Loading only tests that the file parses; only XmlException deletes it, other I/O
            ' errors propagate and fail the test.
            If File.Exists(recenti) Then Call New Xml.XmlDocument().Load(recenti)
        Catch ex As Xml.XmlException
            File.Delete(recenti)
        End Try
        ' Shown so the window and its navigation control exist and are laid out before the tests
        ' use them.
        _main = New Main
        _main.Show()
        ' The navigation control is expected as the first control of the left panel; the cast
        ' throws if the layout differs.
        _nav = CType(_main.SplitContainer1.Panel1.Controls(0), Navigation)
    End Sub

    ''' <summary>
    ''' Runs after every test: disposes the main window and deletes the test's subfolder with its
    ''' files, leaving the shared desktop folder.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        _main.Dispose()
        Directory.Delete(_cartella, True)
    End Sub

    Private ReadOnly Property Progetti As List(Of Project)
        Get
            ' The work area's live list, so assertions see later changes.
            Return _nav.MyWorkArea.Progetti
        End Get
    End Property

    Private Sub Seleziona(ByVal oggetto As Object)
        ' Setting SelectedNode triggers the tree's selection handling, which opens the matching
        ' editor in the main panel, as several tests check.
        _nav.TreeViewNav.SelectedNode = _nav.GetObjectNode(oggetto)
    End Sub

    <Fact>
    Public Sub AvvioMostraIlDesktopELaVersioneDiValutazione()
        Assert.Equal("Desktop", _nav.MainNode.Text)
        Seleziona(_nav.MyWorkArea)
        Assert.IsType(Of UserWorkArea)(_main.MainPanel.Controls(0))
        Assert.Equal("0 Progetti aperti", _main.ToolStripStatusLabel.Text)
        Assert.Equal("Licenziato a: VERSIONE DI VALUTAZIONE", _main.ToolStripStatusLabelLicenza.Text)
        ' Senza file di licenza la verifica non passa.
        Assert.True(Start.IsDemoSilent(5000))
        Assert.False(Start._sm.License.Check())
    End Sub

    <Fact>
    Public Sub NuovoProgettoConICinqueGruppi()
        ' The New button adds a project, selects its node and opens its editor.
        _main.NewToolStripButton.PerformClick()
        Dim p As Project = Progetti.Single
        Dim n As TreeNode = _nav.GetProjectNode(p)
        Assert.Same(n, _nav.TreeViewNav.SelectedNode)
        ' One child node per group: stations, analyses, rain curves, pluviograms and hydrographs.
        Assert.Equal(5, n.Nodes.Count)
        Assert.IsType(Of UserProject)(_main.MainPanel.Controls(0))
        ' A new project leaves the work area unsaved.
        Assert.False(_nav.MyWorkArea.Saved)
        Assert.Equal(p.ProprietàProgetto, _main.ToolStripStatusLabel.Text)
    End Sub

    <Fact>
    Public Sub AggiungeOgniTipoDiOggettoDalMenuDelGruppo()
        ' Added through the work area, without the toolbar.
        Dim p As Project = _nav.MyWorkArea.AddProgetto()
        For Each gruppo As Object In {p.StazioniMisura, p.ElabStatistiche, p.CurvePioggia, p.Pluviogrammi, p.Idrogrammi}
            Seleziona(gruppo)
            ' Fills the add menu for the selected group.
            _nav.PopulateAddElementMenu(_nav.ToolStripButtonAddElement)
            ' A copy of the items is iterated, so changes to the dropdown during the clicks do not
            ' disturb the loop.
            For Each voce As ToolStripMenuItem In _nav.ToolStripButtonAddElement.DropDownItems.OfType(Of ToolStripMenuItem).ToList
                ' Reselected before each click, since the click selects the new object and the
                ' menu acts on the selected group.
                Seleziona(gruppo)
                voce.PerformClick()
                ' Il nuovo oggetto è selezionato e il suo editor è aperto.
                Assert.NotNull(_nav.BaseObjectSelected)
                Assert.IsAssignableFrom(Of Runoff.UserControls.ICtrl)(_main.MainPanel.Controls(0))
            Next
        Next
        ' One object per menu item, in menu order.
        Assert.Equal({GetType(StazioneMisura)}, p.StazioniMisura.Select(Function(x) x.GetType))
        Assert.Equal({GetType(ElabGumbel), GetType(ElabTcev_Liv0), GetType(ElabTcev_Liv1), GetType(ElabTcev_Liv2), GetType(ElabTcev_Liv3)}, p.ElabStatistiche.Select(Function(x) x.GetType))
        Assert.Equal({GetType(CurvaPioggiaStat), GetType(CurvaPioggia), GetType(CurvaPioggiaDiretta), GetType(CombinazioneCurve)}, p.CurvePioggia.Select(Function(x) x.GetType))
        Assert.Equal({GetType(PluvOsservato), GetType(Pluviogramma)}, p.Pluviogrammi.Select(Function(x) x.GetType))
        Assert.Equal({GetType(SCSCN)}, p.Idrogrammi.Select(Function(x) x.GetType))
        ' Child counts per group node: 1, 5, 4, 2 and 1 objects.
        Assert.Equal({1, 5, 4, 2, 1}, _nav.GetProjectNode(p).Nodes.Cast(Of TreeNode).Select(Function(g) g.Nodes.Count))
    End Sub

    ''' <summary>
    ''' Un progetto con una stazione (tre serie di 20 massimi annui), la sua elaborazione di
    ''' Gumbel, una curva di pioggia diretta (a = 30, n = 0,5), un pluviogramma sintetico della curva
    ''' e un idrogramma SCS del pluviogramma, tutti calcolati.
    ''' </summary>
    Private Function ProgettoConOggetti() As Project
        Dim p As Project = _nav.MyWorkArea.AddProgetto()
        ' AddElement returns the new object of the requested kind, cast here to its concrete type.
        Dim s = CType(p.AddElement(TipoOggetto.Stazione), StazioneMisura)
        s.CodiceStazione = "A1"
        For Each durata As Integer In {60, 180, 360}
            Dim serie = s.AddSerie()
            serie.Durata = durata
            ' Values durata/10 + ((i·7) Mod 13)·1.5 for i = 1..20; for 60, i = 1 gives 6 + 7·1.5 =
            ' 16.5 and i = 2 gives 6 + 1·1.5 = 7.5, since Mod binds looser than multiplication.
            serie.Dati.AddRange(Enumerable.Range(1, 20).Select(Function(i) durata / 10 + (i * 7 Mod 13) * 1.5))
        Next
        Dim g = CType(p.AddElement(TipoOggetto.ElaborazioneGumbel), ElabGumbel)
        Dim c = CType(p.AddElement(TipoOggetto.CurvaPioggiaDiretta), CurvaPioggiaDiretta)
        Dim pl = CType(p.AddElement(TipoOggetto.PluviogrammaSintetico), Pluviogramma)
        Dim scs = CType(p.AddElement(TipoOggetto.IdrogrammaScs), SCSCN)
        ' I dati si impostano con il progetto selezionato: nessun editor li ridisegna a ogni passo.
        Seleziona(p)
        ' Chain: station into Gumbel; curve with a = 30, n = 0.5 into a pluviogram of duration 60
        ' and step 10; pluviogram into the SCS hydrograph.
        g.Dati = s
        c.Set_a(30)
        c.Set_n(0.5)
        pl.Pioggia = c
        pl.Durata = 60
        pl.Intervallo = 10
        scs.DT = 10
        scs.InputPioggia = pl
        scs.Area = 10
        scs.CN = 80
        scs.Tlag = 30
        Return p
    End Function

    <Fact>
    Public Sub SalvaEApreUnProgettoConOggetti()
        Dim p As Project = ProgettoConOggetti()
        ' Saved into the test's own folder, which Dispose deletes.
        p.FileName = Path.Combine(_cartella, "bacino.rlp")
        Seleziona(p)
        _main.SaveToolStripButton.PerformClick()
        Assert.True(p.Saved)
        ' Risponditore answers any dialog with Cancel; a saved project must close without one.
        Using New Risponditore(Nothing, DialogResult.Cancel)
            _nav.MyWorkArea.ChiudiProgetto(p)
        End Using
        Assert.Empty(Progetti)

        ' Riaperto come dalla riga di comando del programma, in un processo che parte dalla cartella
        ' del test: lo stesso file indicato due volte si apre una volta sola.
        Dim calcolati = New IBaseObject() {p.StazioniMisura(0), p.ElabStatistiche(0), p.CurvePioggia(0), p.Pluviogrammi(0), p.Idrogrammi(0)}.Select(Function(el) el.IsCalcolato)
        Assert.DoesNotContain(False, calcolati)
        ' Numbers are formatted with each process's current culture, so both sides agree when they
        ' run under the same culture.
        Assert.Equal({String.Join("|", p.Nome, p.ID, String.Join(",", calcolati), CType(p.StazioniMisura(0), StazioneMisura).SerieDati(0).Dati.Sum, CType(p.Idrogrammi(0), SCSCN).Qmax)},
                     Apri(p.FileName, p.FileName))
    End Sub

    ''' <summary>
    ''' Righe che Apertura scrive per i file indicati.
    ''' </summary>
    Private Shared Function Apri(ParamArray files() As String) As String()
        ' The test assembly is itself the Apertura program; its file is taken from the base
        ' directory the tests run from.
        Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Path.GetFileName(Reflection.Assembly.GetExecutingAssembly.Location))
        ' Each argument is wrapped in double quotes so a path with spaces stays one argument.
        Dim psi As New ProcessStartInfo("mono", String.Join(" ", {exe}.Concat(files).Select(Function(f) """" & f & """")))
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        Using pr As Process = Process.Start(psi)
            ' Reads all output before WaitForExit, so the child cannot block on a full pipe while
            ' the test waits for it.
            Dim testo As String = pr.StandardOutput.ReadToEnd
            pr.WaitForExit()
            ' Splitting on line feed and dropping empty entries removes the trailing empty line,
            ' leaving one line per opened project.
            Return testo.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
        End Using
    End Function

    <Fact>
    Public Sub ChiudeUnProgettoSalvatoEChiedePrimaDiChiudereUnoNonSalvato()
        ' A new unsaved project: closing asks a question, and Cancel keeps it open.
        Dim p As Project = _nav.MyWorkArea.AddProgetto()
        Using New Risponditore(Nothing, DialogResult.Cancel)
            _nav.ToolStripButtonChiudiProgetto.PerformClick()
        End Using
        Assert.Single(Progetti)
        p.Saved = True
        ' Un progetto salvato si chiude senza domanda: se una domanda arriva lo stesso, Annulla
        ' lo lascia aperto e il test fallisce invece di restare in attesa.
        Using New Risponditore(Nothing, DialogResult.Cancel)
            _nav.ToolStripButtonChiudiProgetto.PerformClick()
        End Using
        Assert.Empty(Progetti)
        ' The project's tree node is removed too.
        Assert.Empty(_nav.MainNode.Nodes)
    End Sub

    <Fact>
    Public Sub ChiusoIlProgettoSelezionatoSiVedeIlDesktop()
        ' a stays open while p, selected and marked saved, is closed from the menu.
        Dim a As Project = ProgettoConOggetti()
        Dim p As Project = _nav.MyWorkArea.AddProgetto()
        Seleziona(p)
        p.Saved = True
        Using New Risponditore(Nothing, DialogResult.Cancel)
            _main.ChiudiToolStripMenuItem.PerformClick()
        End Using
        ' The root node is selected and its editor shown, with one project left.
        Assert.Same(_nav.MainNode, _nav.TreeViewNav.SelectedNode)
        Assert.IsType(Of UserWorkArea)(_main.MainPanel.Controls(0))
        Assert.Equal("1 Progetto aperto", _main.ToolStripStatusLabel.Text)
        ' Anche con un elemento del progetto selezionato, dal pulsante dell'albero.
        Seleziona(a.StazioniMisura(0))
        ' Marked saved so no question comes; the tree button closes the project that owns the
        ' selected station.
        a.Saved = True
        Using New Risponditore(Nothing, DialogResult.Cancel)
            _nav.ToolStripButtonChiudiProgetto.PerformClick()
        End Using
        Assert.Same(_nav.MainNode, _nav.TreeViewNav.SelectedNode)
        Assert.Equal("0 Progetti aperti", _main.ToolStripStatusLabel.Text)
        ' With no project open, nothing can be saved.
        Assert.False(_main.SaveToolStripButton.Enabled)
    End Sub

    <Fact>
    Public Sub CopiaEIncollaUnProgettoETagliaEIncollaUnElemento()
        Dim a As Project = ProgettoConOggetti()
        Seleziona(a)
        _main.CopyToolStripButton.PerformClick()
        ' Cut is disabled for a selected project, while copy works.
        Assert.False(_main.CutToolStripButton.Enabled)
        ' Pasting adds a copy with its own ID, whose elements belong to the copy.
        _main.PasteToolStripButton.PerformClick()
        Dim b As Project = Progetti(1)
        Assert.NotEqual(a.ID, b.ID)
        Assert.Equal(1, b.StazioniMisura.Count)
        Assert.Same(b, b.StazioniMisura(0).Parent)

        Dim s = a.StazioniMisura(0)
        Seleziona(s)
        ' Cut and paste onto b moves the station: a has none, b has two, the pasted one keeps its
        ' code, and the cut object has no tree node.
        _main.CutToolStripButton.PerformClick()
        Seleziona(b)
        _main.PasteToolStripButton.PerformClick()
        Assert.Empty(a.StazioniMisura)
        Assert.Equal(2, b.StazioniMisura.Count)
        Assert.Equal("A1", CType(b.StazioniMisura(1), StazioneMisura).CodiceStazione)
        Assert.Null(_nav.GetBaseObjectNode(s))
    End Sub

    <Fact>
    Public Sub AnnullaERipristinaLAggiuntaDiUnProgetto()
        _main.NewToolStripButton.PerformClick()
        Dim id As Guid = Progetti.Single.ID
        ' Undoing the new project removes it from the list and the tree and selects the root.
        _main.UndoToolStripButton.PerformClick()
        Assert.Empty(Progetti)
        Assert.Empty(_nav.MainNode.Nodes)
        Assert.Same(_nav.MainNode, _nav.TreeViewNav.SelectedNode)
        Assert.True(_main.RedoToolStripButton.Enabled)
        ' Redo restores a project with the same ID and selects its node.
        _main.RedoToolStripButton.PerformClick()
        Dim p As Project = Progetti.Single
        Assert.Equal(id, p.ID)
        Assert.Same(_nav.GetProjectNode(p), _nav.TreeViewNav.SelectedNode)
        ' L'area di lavoro ripristinata è collegata: un nuovo progetto si aggiunge all'albero.
        _main.NewToolStripButton.PerformClick()
        Assert.Equal(2, _nav.MainNode.Nodes.Count)
    End Sub

    <Fact>
    Public Sub RinominaIlProgettoDalSuoEditor()
        ' Adding the project alone opens its editor in the main panel, as the cast below requires.
        Dim p As Project = _nav.MyWorkArea.AddProgetto()
        Dim u = CType(_main.MainPanel.Controls(0), UserProject)
        ' Undo steps counted before typing, so the rename must add exactly one.
        Dim passi As Integer = _nav.UndoRedo.VersionList.ListaUndo.Count
        u.TextBoxNome.Text = "Bacino"
        Assert.Equal("Bacino", p.Nome)
        Assert.Equal("Bacino", _nav.GetProjectNode(p).Text)
        Assert.Equal(passi + 1, _nav.UndoRedo.VersionList.ListaUndo.Count)
    End Sub

    <Fact>
    Public Sub SpostaUnaStazioneInBasso()
        Dim p As Project = _nav.MyWorkArea.AddProgetto()
        Dim s1 = p.AddElement(TipoOggetto.Stazione)
        Dim s2 = p.AddElement(TipoOggetto.Stazione)
        Seleziona(s1)
        ' Moving the first station down swaps it with the second in both the group and the tree.
        _nav.NodeDownToolStripButton.PerformClick()
        Assert.Equal({s2, s1}, p.StazioniMisura.Cast(Of Object))
        Assert.Equal({s2, s1}, _nav.GetObjectNode(p.StazioniMisura).Nodes.Cast(Of TreeNode).Select(Function(n) n.Tag))
        ' The moved station is now last, so it cannot move further down.
        Assert.False(_nav.NodeDownToolStripButton.Enabled)
    End Sub

    <Fact>
    Public Sub DuplicaUnaCurva()
        Dim p As Project = ProgettoConOggetti()
        Dim c = p.CurvePioggia(0)
        Seleziona(c)
        ' The copy is appended after the original, with a new ID and name but the same heights,
        ' compared here at 4, and becomes the selected object.
        _nav.ToolStripButtonCopyElement.PerformClick()
        Dim copia = p.CurvePioggia(1)
        Assert.NotEqual(c.ID, copia.ID)
        Assert.NotEqual(c.Nome, copia.Nome)
        Assert.Equal(c.AltezzaPioggia(4), copia.AltezzaPioggia(4))
        Assert.Same(copia, _nav.BaseObjectSelected)
    End Sub

    <Fact>
    Public Sub RapportoDiUnaCurvaCalcolata()
        Dim p As Project = ProgettoConOggetti()
        Seleziona(p.CurvePioggia(0))
        Dim file As String = Path.Combine(_cartella, "curva.rtf")
        ' The report's target path is handed to the Risponditore.
        Using New Risponditore(file)
            _nav.ReportToolStripButton.PerformButtonClick()
        End Using
        ' FileInfo.Length throws FileNotFoundException if the report was not written, and the size
        ' check rejects an empty file.
        Assert.True(New FileInfo(file).Length > 0)
    End Sub

    ''' <summary>
    ''' Scrive un file .szn con le stazioni indicate; ognuna ha serie di durata 5 min (codice 1),
    ''' 1 ora (6) e una di codice 11, che il programma non usa.
    ''' </summary>
    Private Function FileStazioni(ByVal nome As String, ParamArray codici() As Integer) As String
        Dim sc As New SelezionePluviografi
        For Each c As Integer In codici
            ' Each station gets code c and name "Stazione c"; the other constructor values are the
            ' same for every station.
            Dim st As New Pluviografo("Stazione " & c, c, 45.0, 9.0, 100.0 + c)
            ' Series 1, 6 and 11, each with two yearly values 10·id and 12·id, so series 6 holds
            ' 60 and 72.
            For Each id As Integer In {1, 6, 11}
                Dim serie As New Serie(id, String.Empty, 0, Nothing)
                serie.SerieDati.Add(New Dato(2001, Nothing, 10.0 * id))
                serie.SerieDati.Add(New Dato(2002, Nothing, 12.0 * id))
                st.Serie.Add(serie)
            Next
            sc.Add(st)
        Next
        Dim file As String = Path.Combine(_cartella, nome)
        Using fs As New FileStream(file, FileMode.Create)
            ' The whole selection is written with BinaryFormatter, so its types must stay
            ' serializable.
            Call New BinaryFormatter().Serialize(fs, sc)
        End Using
        Return file
    End Function

    <Fact>
    Public Sub ApreUnFileDiStazioniEUnisceSoloLeStazioniNuove()
        Dim p As Project = _nav.MyWorkArea.AddProgetto()
        Using New Risponditore(FileStazioni("a.szn", 101, 102))
            ' The menu opens the file handed to the Risponditore and adds its stations to the
            ' project.
            _main.ToolStripMenuItemOpenHydronline.PerformClick()
        End Using
        Assert.Equal({"101", "102"}, p.StazioniMisura.Select(Function(s) s.CodiceStazione))
        Dim st = CType(p.StazioniMisura(0), StazioneMisura)
        ' Series 11 is not imported: only durations 5 and 60 remain, in file order.
        Assert.Equal({5, 60}, st.SerieDati.Select(Function(s) s.Durata))
        Assert.Equal({60.0, 72.0}, st.SerieDati(1).Dati)
        ' The station group node is selected after the import.
        Assert.Same(_nav.GetObjectNode(p.StazioniMisura), _nav.TreeViewNav.SelectedNode)

        ' The second file overlaps on 102, so the imported station list gains only 103.
        Using New Risponditore(FileStazioni("b.szn", 102, 103))
            _main.ToolStripMenuItemOpenHydronline.PerformClick()
        End Using
        Assert.Equal({101, 102, 103}, p.DatiHydronline.Select(Function(s) s.Codice))
    End Sub

    <Fact>
    Public Sub LeOpzioniMostranoUnaPaginaPerOgniVoce()
        ' Le eccezioni delle pagine mentre si disegnano si raccolgono qui.
        Dim errori As New List(Of String)
        Dim gestore As Threading.ThreadExceptionEventHandler = Sub(o, e) errori.Add(e.Exception.Message)
        AddHandler Application.ThreadException, gestore
        Try
            ' Shown modeless so the loop below can select each entry.
            Using d As New Dialogs.Options
                d.Show()
                Dim voci As New List(Of TreeNode)
                ' The lambda calls itself through the variable aggiungi, already assigned when it
                ' runs, adding nodes depth-first: each parent, then its children.
                Dim aggiungi As Action(Of TreeNodeCollection) = Sub(nodi)
                                                                   For Each n As TreeNode In nodi
                                                                       voci.Add(n)
                                                                       aggiungi(n.Nodes)
                                                                   Next
                                                               End Sub
                aggiungi(d.TreeView1.Nodes)
                For Each n As TreeNode In voci
                    d.TreeView1.SelectedNode = n
                    ' Pumps messages so the page for the selected entry is created and drawn.
                    Application.DoEvents()
                    ' Le voci di gruppo non hanno pagina.
                    Assert.Equal(If(n.Nodes.Count = 0, 1, 0), d.PanelOpt.Controls.Count)
                Next
            End Using
        Finally
            ' Removed even if an assertion fails, since the event is Shared.
            RemoveHandler Application.ThreadException, gestore
        End Try
        Assert.Empty(errori)
    End Sub

    <Fact>
    Public Sub LeOpzioniLiberanoLaPaginaLasciata()
        Using d As New Dialogs.Options
            d.Show()
            ' The page shown when the dialog opens.
            Dim pagina As Control = d.PanelOpt.Controls(0)
            ' Selecting entry "def" under "cal" must dispose the page left behind, not merely hide
            ' it.
            d.TreeView1.SelectedNode = d.TreeView1.Nodes("cal").Nodes("def")
            Assert.True(pagina.IsDisposed)
        End Using
    End Sub

End Class
