' Shows one collection of a project as a ListView: measuring stations, probabilistic elaborations,
' rain curves, pluviograms or hydrographs. The constructor hooks the parent project's add and
' remove notifications. On Load, SetData tests the collection's runtime type and calls the
' matching SetColums and Fill overloads, and FillSingle builds each row. Each row keeps its domain
' object in Tag and its ID text in Name. Deletion, reports, drag-and-drop and the clipboard read
' the objects back from Tag, and incremental removal finds rows by Name. SetButtonsState
' recomputes which toolbar buttons are enabled after every selection change, addition or removal.
Imports System.ComponentModel
Imports DormeTo.Hydrology.Runoff
Imports DormeTo.Hydrology.Runoff.Common
Imports DormeTo.Hydrology.Runoff.Enums
Imports DormeTo.Hydrology.Runoff.Interfaces

Namespace UserControls
Friend Class CollectionUser
    Inherits UserControl
    Implements IListControl
#Region "Proprieta'"
    ''' <summary>
    ''' Navigation object used for the active project, tree-node lookup and moves, the work area,
    ''' and the add-element menus.
    ''' </summary>
    Private _nav As Navigation
    ''' <summary>
    ''' Held as Object because it can be any of the five BaseObjectCollection(Of T) types; methods
    ''' that need the element type test it at runtime or ask BaseObjectCollection for its category,
    ''' parent or name.
    ''' </summary>
    Private _coll As Object
#End Region
    Sub New(ByVal nav As Navigation, ByVal coll As Object)
        InitializeComponent()
        _nav = nav
        _coll = coll
        ' The number format used by FillSingle empties the group separator and takes the decimal
        ' separator from the invariant culture, so numeric columns formatted with it do not follow
        ' the user's regional settings; it must be set before SetDelegates because the add
        ' callback can call FillSingle.
        provider = New Globalization.NumberFormatInfo
        provider.NumberGroupSeparator = ""
        provider.NumberDecimalSeparator = Globalization.NumberFormatInfo.InvariantInfo.NumberDecimalSeparator
        ' Registers the row-update callbacks on the owning project as soon as the control exists,
        ' before Load fills the list.
        SetDelegates(False)
    End Sub
    Private Sub SetDelegates(ByVal remove As Boolean)
        ' GetCollectionParent's result is cast to Project, so the collection must belong to a
        ' Project; the remove flag is passed straight in as the index of the project's
        ' ElementoAggiunto and ElementoEliminato properties along with each handler.
        Dim p = CType(BaseObjectCollection(Of IBaseObject).GetCollectionParent(_coll), Project)
        p.ElementoAggiunto(remove) = AddressOf ElementoAggiunto
        p.ElementoEliminato(remove) = AddressOf ElementoEliminato
    End Sub
    Private Sub CollectionUser_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call SetHelp(HelpProvider1)
        ' These keys are the ImageKey values that FillSingle assigns, so a renamed key here leaves
        ' rows without an icon.
        SmallImageList.Images.Add("curvapioggia", My.Resources.resources.SmallCurvaPioggia16)
        SmallImageList.Images.Add("pluviogramma", My.Resources.resources.SmallPluviogramma16)
        SmallImageList.Images.Add("idrogramma", My.Resources.resources.SmallIdrogramma16)
        SmallImageList.Images.Add("stazionemisura", My.Resources.resources.SmallStazioneMisura16)
        SmallImageList.Images.Add("elaborazione", My.Resources.resources.SmallElaborazione16)
        LargeImageList.Images.Add("curvapioggia", My.Resources.resources.CurvaPioggia)
        LargeImageList.Images.Add("pluviogramma", My.Resources.resources.Pluviogramma)
        LargeImageList.Images.Add("idrogramma", My.Resources.resources.Idrogramma)
        LargeImageList.Images.Add("stazionemisura", My.Resources.resources.StazioneMisura)
        LargeImageList.Images.Add("elaborazione", My.Resources.resources.Elaborazione)

        ' View mode and grid lines are restored from user settings, the same settings the view
        ' menu and grid button write back.
        ListView1.View = My.Settings.ListViewMode
        ListView1.GridLines = My.Settings.ShowListViewGridLines
        Call SetData()
        ' The add button's tooltip names the element kind and the active project; a category
        ' outside these five cases keeps whatever tooltip the designer set.
        Select Case BaseObjectCollection(Of BaseObject).GetCollectionType(_coll)
            Case CategoriaOggetto.ins_stazioni
                ToolStripButtonAddElement.ToolTipText = "Aggiungi stazione di misura al progetto " & _nav.ActiveProject.Nome
            Case CategoriaOggetto.ins_elaborazioni
                ToolStripButtonAddElement.ToolTipText = "Aggiungi elaborazione probabilistica al progetto " & _nav.ActiveProject.Nome
            Case CategoriaOggetto.ins_curve
                ToolStripButtonAddElement.ToolTipText = "Aggiungi curva di pioggia al progetto " & _nav.ActiveProject.Nome
            Case CategoriaOggetto.ins_pluviogrammi
                ToolStripButtonAddElement.ToolTipText = "Aggiungi pluviogramma al progetto " & _nav.ActiveProject.Nome
            Case CategoriaOggetto.ins_idrogrammi
                ToolStripButtonAddElement.ToolTipText = "Aggiungi Idrogramma al progetto " & _nav.ActiveProject.Nome
        End Select
        ' Runs after SetData so that counts and selection reflect the filled list.
        Call SetButtonsState()
    End Sub
    Private Sub SetData()
        ' With no collection the list gets neither columns nor rows.
        If _coll Is Nothing Then Exit Sub
        ' The chain of TypeOf tests selects the typed overloads; a collection of any other element
        ' type gets no columns and no rows.
        If TypeOf _coll Is BaseObjectCollection(Of IStazioneMisura) Then
            Call SetColums(CType(_coll, BaseObjectCollection(Of IStazioneMisura)))
            Call Fill(CType(_coll, BaseObjectCollection(Of IStazioneMisura)))
        ElseIf TypeOf _coll Is BaseObjectCollection(Of IElaborazione) Then
            Call SetColums(CType(_coll, BaseObjectCollection(Of IElaborazione)))
            Call Fill(CType(_coll, BaseObjectCollection(Of IElaborazione)))
        ElseIf TypeOf _coll Is BaseObjectCollection(Of ICurvaPioggia) Then
            Call SetColums(CType(_coll, BaseObjectCollection(Of ICurvaPioggia)))
            Call Fill(CType(_coll, BaseObjectCollection(Of ICurvaPioggia)))
        ElseIf TypeOf _coll Is BaseObjectCollection(Of IPluviogramma) Then
            Call SetColums(CType(_coll, BaseObjectCollection(Of IPluviogramma)))
            Call Fill(CType(_coll, BaseObjectCollection(Of IPluviogramma)))
        ElseIf TypeOf _coll Is BaseObjectCollection(Of IIdrogramma) Then
            Call SetColums(CType(_coll, BaseObjectCollection(Of IIdrogramma)))
            Call Fill(CType(_coll, BaseObjectCollection(Of IIdrogramma)))
        End If
    End Sub
    Private Sub SetColums(ByVal c As BaseObjectCollection(Of IStazioneMisura))
        ' Clearing first means a repeated call replaces the columns instead of appending
        ' duplicates.
        If ListView1.Columns.Count > 0 Then
            ListView1.Columns.Clear()
        End If
        ' Column order must match FillSingle for stations: Nome is the item text, Tipo the generic
        ' name, then code, basin, municipality, elevation and durations present; the widths given
        ' here act as minimums in ResizeColumns.
        With ListView1.Columns
            ' aggiungo tutte le colonne utili
            .Add("Nome", "Nome", 100, HorizontalAlignment.Center, -1)
            .Add("Tipo", "Tipo", 100, HorizontalAlignment.Center, -1)
            .Add("Codice", "Codice", 50, HorizontalAlignment.Center, -1)
            .Add("Bacino", "Bacino", 80, HorizontalAlignment.Center, -1)
            .Add("Comune", "Comune", 80, HorizontalAlignment.Center, -1)
            .Add("Quota", "Quota", 50, HorizontalAlignment.Center, -1)
            .Add("Serie", " Serie presenti", 100, HorizontalAlignment.Center, -1)
        End With
    End Sub
    Private Sub SetColums(ByVal c As BaseObjectCollection(Of IElaborazione))
        If ListView1.Columns.Count > 0 Then
            ListView1.Columns.Clear()
        End If
        ' Matches the elaboration subitems in FillSingle: present and valid descriptions, then the
        ' source data name, or "nd" or "-".
        With ListView1.Columns
            ' aggiungo tutte le colonne utili
            .Add("Nome", "Nome", 100, HorizontalAlignment.Center, -1)
            .Add("Tipo", "Tipo", 100, HorizontalAlignment.Center, -1)
            .Add("ElabPresenti", "Elaborazioni presenti", 100, HorizontalAlignment.Center, -1)
            .Add("Elabvalide", "Elaborazioni valide", 100, HorizontalAlignment.Center, -1)
            .Add("Staz", "Stazione di misura", 100, HorizontalAlignment.Center, -1)
        End With
    End Sub
    Private Sub SetColums(ByVal c As BaseObjectCollection(Of ICurvaPioggia))
        If ListView1.Columns.Count > 0 Then
            ListView1.Columns.Clear()
        End If
        ' Matches the rain curve subitems: a and n, then the name of the probabilistic
        ' elaboration, or "nd" or "-".
        With ListView1.Columns
            ' aggiungo tutte le colonne utili
            .Add("Nome", "Nome", 100, HorizontalAlignment.Center, -1)
            .Add("Tipo", "Tipo", 100, HorizontalAlignment.Center, -1)
            .Add("a", "a", 50, HorizontalAlignment.Center, -1)
            .Add("n", "n", 50, HorizontalAlignment.Center, -1)
            .Add("Elab", "Elaborazione probabilistica", 100, HorizontalAlignment.Center, -1)
        End With
    End Sub
    Private Sub SetColums(ByVal c As BaseObjectCollection(Of IPluviogramma))
        If ListView1.Columns.Count > 0 Then
            ListView1.Columns.Clear()
        End If
        ' Matches the pluviogram subitems: rain curve, subtype, duration, interval and total
        ' depth.
        With ListView1.Columns
            ' aggiungo tutte le colonne utili
            .Add("Nome", "Nome", 100, HorizontalAlignment.Center, -1)
            .Add("Tipo", "Tipo", 100, HorizontalAlignment.Center, -1)
            .Add("CurvaPioggia", "Curva di pioggia", 100, HorizontalAlignment.Center, -1)
            .Add("Sottotipo", "Sottotipo", 100, HorizontalAlignment.Center, -1)
            .Add("Durata", "Durata", 50, HorizontalAlignment.Center, -1)
            .Add("Intervallo", "Intervallo", 50, HorizontalAlignment.Center, -1)
            .Add("AltezzaTotale", "Altezza totale", 50, HorizontalAlignment.Center, -1)
        End With
    End Sub
    Private Sub SetColums(ByVal c As BaseObjectCollection(Of IIdrogramma))
        If ListView1.Columns.Count > 0 Then
            ListView1.Columns.Clear()
        End If
        ' Matches the hydrograph subitems: input pluviogram, time step DT, then peak flow, peak
        ' time and the two coefficients, which only SCSCN objects fill.
        With ListView1.Columns
            ' aggiungo tutte le colonne utili
            .Add("Nome", "Nome", 100, HorizontalAlignment.Center, -1)
            .Add("Tipo", "Tipo", 100, HorizontalAlignment.Center, -1)
            .Add("Pluviogramma", "Pluviogramma", 100, HorizontalAlignment.Center, -1)
            .Add("Intervallo", "Interv. di calcolo (min)", 50, HorizontalAlignment.Center, -1)
            .Add("Qmax", "Qmax (mc/s)", 50, HorizontalAlignment.Center, -1)
            .Add("IstantePicco", "Istante picco (ore)", 50, HorizontalAlignment.Center, -1)
            .Add("CDefl", "Coeff. deflusso", 50, HorizontalAlignment.Center, -1)
            .Add("CUdom", "Coeff. udom. (mc/s/kmq)", 50, HorizontalAlignment.Center, -1)
        End With
    End Sub
    ''' <summary>
    ''' Builds one row for any element type. The text is Nome, Tag keeps the object, and Name is the
    ''' ID text that ElementoEliminato uses with RemoveByKey. The first subitem is always
    ''' NomeGenerico, and the remaining subitems depend on the runtime type.
    ''' </summary>
    Private Function FillSingle(ByVal baseobj As IBaseObject) As ListViewItem
        Dim lvItem As New ListViewItem(baseobj.Nome)
        lvItem.Tag = baseobj
        lvItem.Name = baseobj.ID.ToString
        Dim lvSubItem As ListViewItem.ListViewSubItem = New ListViewItem.ListViewSubItem(lvItem, baseobj.NomeGenerico)
        lvItem.SubItems.Add(lvSubItem)
        ' A station implementation other than StazioneMisura gets only the name and type columns;
        ' the other five cells stay blank.
        If TypeOf baseobj Is IStazioneMisura Then
            Dim stazione = CType(baseobj, IStazioneMisura)
            lvItem.ImageKey = "stazionemisura"
            If TypeOf stazione Is StazioneMisura Then
                Dim staz = CType(stazione, StazioneMisura)
                lvSubItem = New ListViewItem.ListViewSubItem(lvItem, staz.CodiceStazione)
                lvItem.SubItems.Add(lvSubItem)
                lvSubItem = New ListViewItem.ListViewSubItem(lvItem, staz.Bacino)
                lvItem.SubItems.Add(lvSubItem)
                lvSubItem = New ListViewItem.ListViewSubItem(lvItem, staz.Comune)
                lvItem.SubItems.Add(lvSubItem)
                ' Elevation is formatted with the current culture, because no provider is passed
                ' here, unlike the curve and pluviogram numbers.
                lvSubItem = New ListViewItem.ListViewSubItem(lvItem, staz.Quota.ToString(Helper.StringaFormato(1)))
                lvItem.SubItems.Add(lvSubItem)
                lvSubItem = New ListViewItem.ListViewSubItem(lvItem, staz.DuratePresenti)
                lvItem.SubItems.Add(lvSubItem)
            End If
        ElseIf TypeOf baseobj Is IElaborazione Then
            Dim e = CType(baseobj, IElaborazione)
            lvItem.ImageKey = "elaborazione"
            lvSubItem = New ListViewItem.ListViewSubItem(lvItem, e.DescrElaborazioniPresenti)
            lvItem.SubItems.Add(lvSubItem)
            lvSubItem = New ListViewItem.ListViewSubItem(lvItem, e.DescrElaborazioniValide)
            lvItem.SubItems.Add(lvSubItem)
            ' The third cell is "-" for elaborations that are not ElabStimaMista, and "nd" when an
            ' ElabStimaMista has no Dati yet.
            If TypeOf e Is ElabStimaMista Then
                If CType(e, ElabStimaMista).Dati IsNot Nothing Then
                    lvSubItem = New ListViewItem.ListViewSubItem(lvItem, CType(CType(e, ElabStimaMista).Dati, IBaseObject).Nome)
                Else
                    lvSubItem = New ListViewItem.ListViewSubItem(lvItem, "nd")
                End If
            Else
                lvSubItem = New ListViewItem.ListViewSubItem(lvItem, "-")
            End If
            lvItem.SubItems.Add(lvSubItem)
        ElseIf TypeOf baseobj Is ICurvaPioggia Then
            Dim cp = CType(baseobj, ICurvaPioggia)
            lvItem.ImageKey = "curvapioggia"
            ' Both a and n are formatted with the nbDecA decimal setting and the invariant-style
            ' provider.
            lvSubItem = New ListViewItem.ListViewSubItem(lvItem, cp.a.ToString(Helper.StringaFormato(Helper.nbDecA), provider))
            lvItem.SubItems.Add(lvSubItem)
            lvSubItem = New ListViewItem.ListViewSubItem(lvItem, cp.n.ToString(Helper.StringaFormato(Helper.nbDecA), provider))
            lvItem.SubItems.Add(lvSubItem)
            ' Same rule as for elaborations: "-" when the curve is not CurvaPioggiaStat, and "nd"
            ' when its ElabPioggia is missing.
            If TypeOf cp Is CurvaPioggiaStat Then
                If CType(cp, CurvaPioggiaStat).ElabPioggia IsNot Nothing Then
                    lvSubItem = New ListViewItem.ListViewSubItem(lvItem, CType(CType(cp, CurvaPioggiaStat).ElabPioggia, IBaseObject).Nome)
                Else
                    lvSubItem = New ListViewItem.ListViewSubItem(lvItem, "nd")
                End If
            Else
                lvSubItem = New ListViewItem.ListViewSubItem(lvItem, "-")
            End If
            lvItem.SubItems.Add(lvSubItem)
        ElseIf TypeOf baseobj Is IPluviogramma Then
            Dim Pluviogramma = CType(baseobj, IPluviogramma)
            lvItem.ImageKey = "pluviogramma"
            ' The local variable shadows the class name; the TypeOf test is against the concrete
            ' Pluviogramma class. Other implementations show "-" for both the rain curve and the
            ' subtype.
            If TypeOf Pluviogramma Is Pluviogramma Then
                If (CType(Pluviogramma, Pluviogramma).Pioggia IsNot Nothing) Then
                    lvSubItem = New ListViewItem.ListViewSubItem(lvItem, CType(CType(Pluviogramma, Pluviogramma).Pioggia, IBaseObject).Nome)
                Else
                    lvSubItem = New ListViewItem.ListViewSubItem(lvItem, "nd")
                End If
                lvItem.SubItems.Add(lvSubItem)
                lvSubItem = New ListViewItem.ListViewSubItem(lvItem, CType(Pluviogramma, Pluviogramma).DescrTipo)
                lvItem.SubItems.Add(lvSubItem)
            Else
                lvSubItem = New ListViewItem.ListViewSubItem(lvItem, "-")
                lvItem.SubItems.Add(lvSubItem)
                lvSubItem = New ListViewItem.ListViewSubItem(lvItem, "-")
                lvItem.SubItems.Add(lvSubItem)
            End If
            lvSubItem = New ListViewItem.ListViewSubItem(lvItem, Pluviogramma.Durata.ToString(Helper.StringaFormato(Helper.nbDecTempi), provider))
            lvItem.SubItems.Add(lvSubItem)
            ' Interval uses plain ToString, so its text follows the current culture, unlike
            ' duration and total depth.
            lvSubItem = New ListViewItem.ListViewSubItem(lvItem, Pluviogramma.Intervallo.ToString)
            lvItem.SubItems.Add(lvSubItem)
            lvSubItem = New ListViewItem.ListViewSubItem(lvItem, Pluviogramma.AltezzaTotale.ToString(Helper.StringaFormato(1), provider))
            lvItem.SubItems.Add(lvSubItem)
        ElseIf TypeOf baseobj Is IIdrogramma Then
            Dim iid = CType(baseobj, IIdrogramma)
            lvItem.ImageKey = "idrogramma"
            ' Only SCSCN models carry an input rain reference; other hydrographs show "-", and an
            ' SCSCN without input shows "nd".
            If TypeOf iid Is SCSCN Then
                Dim scsModel = CType(iid, SCSCN)
                If Not scsModel.InputPioggia Is Nothing Then
                    lvSubItem = New ListViewItem.ListViewSubItem(lvItem, CType(scsModel.InputPioggia, IBaseObject).Nome)
                Else
                    lvSubItem = New ListViewItem.ListViewSubItem(lvItem, "nd")
                End If
            Else
                lvSubItem = New ListViewItem.ListViewSubItem(lvItem, "-")
            End If
            lvItem.SubItems.Add(lvSubItem)
            ' DT goes in the column headed as the calculation interval in minutes, printed with
            ' the default ToString.
            lvSubItem = New ListViewItem.ListViewSubItem(lvItem, iid.DT.ToString())
            lvItem.SubItems.Add(lvSubItem)
            ' Non-SCSCN hydrographs still add four "-" cells so that every row has as many
            ' subitems as there are columns.
            If TypeOf iid Is SCSCN Then
                Dim scsModel = CType(iid, SCSCN)
                lvSubItem = New ListViewItem.ListViewSubItem(lvItem, scsModel.Qmax.ToString(Helper.StringaFormato(1), provider))
                lvItem.SubItems.Add(lvSubItem)
                lvSubItem = New ListViewItem.ListViewSubItem(lvItem, scsModel.TempoPicco.ToString(Helper.StringaFormato(Helper.nbDecTempi), provider))
                lvItem.SubItems.Add(lvSubItem)
                lvSubItem = New ListViewItem.ListViewSubItem(lvItem, scsModel.CoeffDeflusso.ToString(Helper.StringaFormato(2), provider))
                lvItem.SubItems.Add(lvSubItem)
                lvSubItem = New ListViewItem.ListViewSubItem(lvItem, scsModel.CoeffUdom.ToString(Helper.StringaFormato(2), provider))
                lvItem.SubItems.Add(lvSubItem)
            Else
                lvSubItem = New ListViewItem.ListViewSubItem(lvItem, "-")
                lvItem.SubItems.Add(lvSubItem)
                lvSubItem = New ListViewItem.ListViewSubItem(lvItem, "-")
                lvItem.SubItems.Add(lvSubItem)
                lvSubItem = New ListViewItem.ListViewSubItem(lvItem, "-")
                lvItem.SubItems.Add(lvSubItem)
                lvSubItem = New ListViewItem.ListViewSubItem(lvItem, "-")
                lvItem.SubItems.Add(lvSubItem)
            End If
        End If
        Return lvItem
    End Function
    ''' <summary>
    ''' Adds one row per element in the collection's enumeration order, then widens columns once for
    ''' the whole batch.
    ''' </summary>
    Private Sub Fill(ByVal c As BaseObjectCollection(Of IStazioneMisura))
        For Each e In c
            ListView1.Items.Add(Me.FillSingle(e))
        Next
        Call Me.ResizeColumns()
    End Sub
    Private Sub Fill(ByVal c As BaseObjectCollection(Of IElaborazione))
        For Each e In c
            ListView1.Items.Add(Me.FillSingle(e))
        Next
        Call Me.ResizeColumns()
    End Sub
    Private Sub Fill(ByVal c As BaseObjectCollection(Of ICurvaPioggia))
        For Each e In c
            ListView1.Items.Add(Me.FillSingle(e))
        Next
        Call Me.ResizeColumns()
    End Sub
    Private Sub Fill(ByVal c As BaseObjectCollection(Of IPluviogramma))
        For Each e In c
            ListView1.Items.Add(Me.FillSingle(e))
        Next
        Call Me.ResizeColumns()
    End Sub
    Private Sub Fill(ByVal c As BaseObjectCollection(Of IIdrogramma))
        For Each e In c
            ListView1.Items.Add(Me.FillSingle(e))
        Next
        Call Me.ResizeColumns()
    End Sub
    ''' <summary>
    ''' Each column ends as wide as the largest of its current width, its header and its content.
    ''' For example, a column at 50 that needs 80 for the header and 60 for content goes 50 to 80 in
    ''' the first pass and stays 80 in the second, because neither pass may shrink it.
    ''' </summary>
    Protected Sub ResizeColumns()
        Dim old As Integer
        For Each ch As ColumnHeader In ListView1.Columns
            old = ch.Width
            ch.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            If ch.Width < old Then ch.Width = old
        Next
        For Each ch As ColumnHeader In ListView1.Columns
            old = ch.Width
            ch.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            If ch.Width < old Then ch.Width = old
        Next
    End Sub
    ''' <summary>
    ''' Label is Nothing when the user leaves the edit unchanged or cancels it, so nothing is
    ''' written back.
    ''' </summary>
    Private Sub ListView1_AfterLabelEdit(sender As Object, e As LabelEditEventArgs) Handles ListView1.AfterLabelEdit
        If e.Label Is Nothing Then Exit Sub
        If e.Label.Length > 0 Then
            ' controllare che il nome non contenga caratteri proibiti
            Dim forbidden As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz1234567890-_/<> " & Chr(8)
            Dim c() As Char = e.Label.ToCharArray()
            For i = 0 To c.Length - 1
                If forbidden.IndexOf(c(i)) = -1 Then
                    e.CancelEdit = True
                    MessageBox.Show("Caratteri non validi")
                    Exit Sub
                End If
            Next
            ' The new name goes onto the object in Tag; since CancelEdit stays False, the ListView
            ' keeps the edited text as the row label.
            CType(ListView1.Items.Item(e.Item).Tag, IBaseObject).Nome = e.Label
        Else
            e.CancelEdit = True
        End If
    End Sub
    Private Sub ListView1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ListView1.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' Delete hands the selection, or Nothing when none is selected, to the project; this
            ' handler does not touch ListView1, and rows leave the list in ElementoEliminato.
            _nav.ActiveProject.RemoveElement(GetSelectedBaseObjects(), False)
        End If
    End Sub
    ''' <summary>
    ''' Returns Nothing for an empty selection. Otherwise it returns whatever ListToObject builds
    ''' from the selected Tag objects, which is the form RemoveElement receives.
    ''' </summary>
    Private Function GetSelectedBaseObjects() As Object
        If ListView1.SelectedItems.Count = 0 Then Return Nothing
        Dim l As New List(Of IBaseObject)
        For Each l0 As ListViewItem In ListView1.SelectedItems
            l.Add(CType(l0.Tag, IBaseObject))
        Next
        Return BaseObjectCollection(Of BaseObject).ListToObject(l)
    End Function
    ''' <summary>
    ''' Unlike GetSelectedBaseObjects, an empty selection gives an empty list rather than Nothing.
    ''' </summary>
    Private Function GetSelectedBaseObjectsList() As List(Of IBaseObject)
        Dim l As New List(Of IBaseObject)
        For Each l0 As ListViewItem In ListView1.SelectedItems
            l.Add(CType(l0.Tag, IBaseObject))
        Next
        Return l
    End Function
    ''' <summary>
    ''' Yields an object only when exactly one row is selected, which is the condition for reports
    ''' and for moving items.
    ''' </summary>
    Private Function GetSingleBaseObjectSelected() As IBaseObject
        Dim l = GetSelectedBaseObjectsList()
        If l.Count = 1 Then
            Return l(0)
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' The List(Of Object) built here is the drag payload and the clipboard content; DragOver and
    ''' DragDrop look for exactly this type.
    ''' </summary>
    Private Function GetSelectedObjectsList() As List(Of Object)
        Dim l As New List(Of Object)
        For Each l0 As ListViewItem In ListView1.SelectedItems
            l.Add(l0.Tag)
        Next
        Return l
    End Function
    Private Sub ListView1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseDoubleClick
        ' Double-clicking a row selects the matching navigation tree node; blank space or an
        ' object with no node does nothing.
        Dim l0 = ListView1.GetItemAt(e.X, e.Y)
        If l0 IsNot Nothing Then
            Dim bs = CType(l0.Tag, IBaseObject)
            Dim tn = _nav.GetBaseObjectNode(bs)
            If tn IsNot Nothing Then _nav.TreeViewNav.SelectedNode = tn
        End If
    End Sub
    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        ' The title strip shows the collection's name as returned by GetCollectionName.
        Helper.DrawWindowTitle(e.Graphics, BaseObjectCollection(Of BaseObject).GetCollectionName(_coll))
    End Sub
    Private Sub ElementoAggiunto(sender As Object, e As RunoffEventArgs.InsiemeModificatoEventArgs)
        ' New elements are always appended at the end, whatever position they hold in the
        ' collection, and columns are not resized.
        ListView1.Items.Add(FillSingle(e.Elemento))
        Call SetButtonsState()
    End Sub
    Private Sub ElementoEliminato(sender As Object, e As RunoffEventArgs.InsiemeModificatoEventArgs)
        ' The ID text matches the Name set in FillSingle; if no row has that key, nothing is
        ' removed.
        ListView1.Items.RemoveByKey(e.Elemento.ID.ToString)
        Call SetButtonsState()
    End Sub
#Region "Drag & Drop"
    ''' <summary>
    ''' Drag threshold box around the last press, or Rectangle.Empty when no press is active.
    ''' </summary>
    Dim dragBoxFromMouseDown As Rectangle
    Private Sub ListView1_MouseDown(sender As Object, e As MouseEventArgs) Handles ListView1.MouseDown
        ' Remember the point where the mouse down occurred. The DragSize indicates
        ' the size that the mouse can move before a drag event should be started.
        Dim dragSize As Size = SystemInformation.DragSize

        ' Create a rectangle using the DragSize, with the mouse position being
        ' at the center of the rectangle.
        dragBoxFromMouseDown = New Rectangle(New Point(CInt(e.X - (dragSize.Width / 2)), _
                                                            CInt(e.Y - (dragSize.Height / 2))), dragSize)
    End Sub
    Private Sub ListView1_MouseUp(sender As Object, e As MouseEventArgs) Handles ListView1.MouseUp
        ' Reset the drag rectangle when the mouse button is raised.
        dragBoxFromMouseDown = Rectangle.Empty
    End Sub
    Private Sub ListView1_MouseMove(sender As Object, e As MouseEventArgs) Handles ListView1.MouseMove
        ' A drag can start only while the pointer is over an item.
        If (ListView1.GetItemAt(e.X, e.Y)) Is Nothing Then Exit Sub
        ' If the mouse moves outside the rectangle, start the drag.
        If ((e.Button = MouseButtons.Left) _
                    AndAlso (dragBoxFromMouseDown <> Rectangle.Empty) _
                    And (Not dragBoxFromMouseDown.Contains(e.X, e.Y))) Then
            ' Proceed with the drag and drop, passing in the list item.
            ListView1.DoDragDrop(GetSelectedObjectsList(), DragDropEffects.Copy)
        End If
    End Sub

    Private Sub ListView1_DragOver(sender As Object, e As DragEventArgs) Handles ListView1.DragOver
        ' The drop target's category is compared with the first dragged object only; the rest of
        ' the list is not checked.
        Dim catt = BaseObjectCollection(Of BaseObject).GetCollectionType(_coll)
        ' When the data is not a List(Of Object), the effect is left as it was.
        If e.Data.GetDataPresent(GetType(List(Of Object))) Then
            Dim l = CType(e.Data.GetData(GetType(List(Of Object))), List(Of Object))
            If l.Count = 0 Then
                e.Effect = DragDropEffects.None
            ElseIf TypeOf l(0) Is IStazioneMisura AndAlso catt = CategoriaOggetto.ins_stazioni Then
                e.Effect = DragDropEffects.Copy
            ElseIf TypeOf l(0) Is IElaborazione AndAlso catt = CategoriaOggetto.ins_elaborazioni Then
                e.Effect = DragDropEffects.Copy
            ElseIf TypeOf l(0) Is ICurvaPioggia AndAlso catt = CategoriaOggetto.ins_curve Then
                e.Effect = DragDropEffects.Copy
            ElseIf TypeOf l(0) Is IPluviogramma AndAlso catt = CategoriaOggetto.ins_pluviogrammi Then
                e.Effect = DragDropEffects.Copy
            ElseIf TypeOf l(0) Is IIdrogramma AndAlso catt = CategoriaOggetto.ins_idrogrammi Then
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.None
            End If
        End If
    End Sub

    Private Sub ListView1_DragDrop(sender As Object, e As DragEventArgs) Handles ListView1.DragDrop
        ' Dropped objects are copied into the project that owns this collection.
        Dim p = CType(BaseObjectCollection(Of IBaseObject).GetCollectionParent(_coll), Project)
        Dim l As New List(Of IBaseObject)
        If e.Data.GetDataPresent(GetType(List(Of Object))) Then
            Dim l0 = CType(e.Data.GetData(GetType(List(Of Object))), List(Of Object))
            Dim ll As New List(Of IBaseObject)
            ' The loop variable is typed IBaseObject, so a dropped element of any other type fails
            ' the cast.
            For Each el As IBaseObject In l0
                ll.Add(el)
            Next
            _nav.MyWorkArea.CopyElement(ll, p)
        End If
    End Sub
#End Region
#Region "Context menu"
    ''' <summary>
    ''' "Lista" maps to SmallIcon and "Elenco" to List; the chosen view is stored in the same
    ''' setting that Load reads.
    ''' </summary>
    Private Sub VisualizzaMenuItem_Click(sender As Object, e As EventArgs) Handles IconeToolStripMenuItem.Click, TitoliToolStripMenuItem.Click, ElencoToolStripMenuItem.Click, DettagliToolStripMenuItem.Click, ListaToolStripMenuItem.Click
        If sender Is IconeToolStripMenuItem Then
            ListView1.View = View.LargeIcon
        ElseIf sender Is TitoliToolStripMenuItem Then
            ListView1.View = View.Tile
        ElseIf sender Is ElencoToolStripMenuItem Then
            ListView1.View = View.List
        ElseIf sender Is DettagliToolStripMenuItem Then
            ListView1.View = View.Details
        ElseIf sender Is ListaToolStripMenuItem Then
            ListView1.View = View.SmallIcon
        End If
        My.MySettings.Default.ListViewMode = ListView1.View
    End Sub

    Private Sub ToolStripButton1_DropDownOpening(sender As Object, e As EventArgs) Handles ToolStripButton1.DropDownOpening
        ' Marks exactly one view item as checked, the one matching the current view.
        IconeToolStripMenuItem.Checked = (ListView1.View = View.LargeIcon)
        TitoliToolStripMenuItem.Checked = (ListView1.View = View.Tile)
        ElencoToolStripMenuItem.Checked = (ListView1.View = View.List)
        DettagliToolStripMenuItem.Checked = (ListView1.View = View.Details)
        ListaToolStripMenuItem.Checked = (ListView1.View = View.SmallIcon)
    End Sub
    ''' <summary>
    ''' Shared by the toolbar buttons and by the "Incolla in" items created in
    ''' ToolStripButtonElementExport_DropDownOpening, which reach the last branch through their
    ''' Project tag.
    ''' </summary>
    Private Sub ToolStripButton_Click(sender As Object, e As EventArgs) Handles ToolStripButtonDuplica.Click, ToolStripButtonChiudiElemento.Click, ReportToolStripButton.ButtonClick, ToolStripButtonAddElement.Click, ToolStripButtonGriglia.Click
        If sender Is ToolStripButtonGriglia Then
            ' Reads the button's Checked state, stores it in settings, then applies it.
            My.Settings.ShowListViewGridLines = ToolStripButtonGriglia.Checked
            ListView1.GridLines = My.Settings.ShowListViewGridLines
        ElseIf sender Is ToolStripButtonDuplica Then
            ' Duplicating copies the selection into the same project that owns this collection.
            _nav.MyWorkArea.CopyElement(GetSelectedBaseObjectsList(), CType(BaseObjectCollection(Of BaseObject).GetCollectionParent(_coll), Project))
        ElseIf sender Is ToolStripButtonChiudiElemento Then
            _nav.ActiveProject.RemoveElement(GetSelectedBaseObjects(), False)
        ElseIf sender Is ReportToolStripButton Then
            ' A report needs exactly one selected object; an uncomputed object gets a message
            ' instead of a report.
            Dim obj = GetSingleBaseObjectSelected()
            If obj IsNot Nothing Then
                If obj.IsCalcolato Then
                    obj.CreateReport(My.Settings.AddReferenceReport, My.Settings.AddImageToReport, My.Settings.AddTheoryCalls)
                Else
                    MessageBox.Show("Rapporto non disponibile", "Azione annullata", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        ElseIf TypeOf sender Is ToolStripMenuItem Then
            Dim t = CType(sender, ToolStripMenuItem)
            If TypeOf t.Tag Is Project Then
                _nav.MyWorkArea.CopyElement(GetSelectedBaseObjectsList(), CType(t.Tag, Project))
            End If
        End If
    End Sub

    Private Sub ToolStripButtonElementExport_DropDownOpening(sender As Object, e As EventArgs) Handles ToolStripButtonElementExport.DropDownOpening
        ' The menu is rebuilt every time it opens, listing each project in the work area except
        ' the active one, with the target project in Tag.
        ToolStripButtonElementExport.DropDownItems.Clear()
        For Each p In _nav.MyWorkArea.Progetti
            If p IsNot _nav.ActiveProject Then
                Dim newi = New ToolStripMenuItem()
                newi.Size = New System.Drawing.Size(152, 22)
                newi.Text = "Incolla in " & p.Nome
                newi.Tag = p
                ToolStripButtonElementExport.DropDownItems.Add(newi)
                ' The handler is attached only to the new items; cleared items are not reused.
                AddHandler newi.Click, AddressOf ToolStripButton_Click
            End If
        Next
    End Sub

    Private Sub ToolStripButtonAddElement_DropDownOpening(sender As Object, e As EventArgs) Handles ToolStripButtonAddElement.DropDownOpening
        _nav.PopulateAddElementMenu(CType(sender, ToolStripDropDownButton))
    End Sub
    Private Sub SetButtonsState()
        ' Called after load, on every selection change and on each add or remove, so that enabled
        ' states always reflect the current selection.
        ToolStripButtonGriglia.Checked = My.Settings.ShowListViewGridLines
        ToolStripButtonDuplica.Enabled = (ListView1.SelectedItems.Count > 0)
        ToolStripButtonChiudiElemento.Enabled = (ListView1.SelectedItems.Count > 0)
        ToolStripButtonElementExport.Enabled = (ListView1.SelectedItems.Count > 0)
        Dim obj = GetSingleBaseObjectSelected()
        ' Report needs one selected, computed object; the tooltip then names it with NomeCompleto.
        ReportToolStripButton.Enabled = obj IsNot Nothing AndAlso obj.IsCalcolato
        If ReportToolStripButton.Enabled Then ReportToolStripButton.ToolTipText = "Genera rapporto su " & obj.NomeCompleto
        ' AndAlso ensures that SelectedItems(0) is read only when exactly one row is selected.
        ' With three rows and index 2 selected, up is enabled and down is not, because 2 < 2 is
        ' false.
        MoveUpToolStripButton.Enabled = (GetSingleBaseObjectSelected() IsNot Nothing) AndAlso ListView1.Items.IndexOf(ListView1.SelectedItems(0)) > 0
        MoveDownToolStripButton.Enabled = (GetSingleBaseObjectSelected() IsNot Nothing) AndAlso ListView1.Items.IndexOf(ListView1.SelectedItems(0)) < ListView1.Items.Count - 1
    End Sub
    Private Sub ListView1_ItemSelectionChanged(sender As Object, e As ListViewItemSelectionChangedEventArgs) Handles ListView1.ItemSelectionChanged
        Call SetButtonsState()
    End Sub


    Private Sub ReportToolStripButton_DropDownOpening(sender As Object, e As EventArgs) Handles ReportToolStripButton.DropDownOpening
        ' The check marks mirror the current report options each time the menu opens; the click
        ' handlers below store each item's Checked state and save the settings at once.
        AggiungiGraficiToolStripMenuItem.Checked = My.Settings.AddImageToReport
        RapportiOggettiCollegatiToolStripMenuItem.Checked = My.Settings.AddReferenceReport
        AggiungiTeoriaToolStripMenuItem.Checked = My.Settings.AddTheoryCalls
    End Sub

    Private Sub AggiungiGraficiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AggiungiGraficiToolStripMenuItem.Click
        My.Settings.AddImageToReport = AggiungiGraficiToolStripMenuItem.Checked
        My.Settings.Save()
    End Sub

    Private Sub RapportiOggettiCollegatiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RapportiOggettiCollegatiToolStripMenuItem.Click
        My.Settings.AddReferenceReport = RapportiOggettiCollegatiToolStripMenuItem.Checked
        My.Settings.Save()
    End Sub

    Private Sub AggiungiTeoriaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AggiungiTeoriaToolStripMenuItem.Click
        My.Settings.AddTheoryCalls = AggiungiTeoriaToolStripMenuItem.Checked
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' The navigation tree node is moved first, and MoveNode's returned index, -1 meaning no move,
    ''' is reused as the row's new list index; this requires rows to stay in the same order as the
    ''' tree nodes.
    ''' </summary>
    Private Sub MoveUpDownToolStripButton_Click(sender As Object, e As EventArgs) Handles MoveUpToolStripButton.Click, MoveDownToolStripButton.Click
        Dim obj = GetSingleBaseObjectSelected()
        If obj IsNot Nothing Then
            Dim lv = ListView1.SelectedItems(0)
            Dim tn = _nav.GetBaseObjectNode(obj)
            Dim newindex As Integer
            If sender Is MoveUpToolStripButton Then
                newindex = _nav.MoveNode(tn, Navigation.Direction.Up, False)
            Else
                newindex = _nav.MoveNode(tn, Navigation.Direction.Down, False)
            End If
            If newindex <> -1 Then
                ' Removing and reinserting the same item keeps its Tag and key; reselecting it
                ' keeps the move buttons usable for the next step.
                lv.Remove()
                ListView1.Items.Insert(newindex, lv)
                lv.Selected = True
            End If
        End If
    End Sub
#End Region
#Region "menu contestuale"
    Private Sub ContextMenu_Click(sender As Object, e As EventArgs) Handles EliminaElementiToolStripMenuItem.Click, DuplicaElementiToolStripMenuItem.Click, AggiungiElementoToolStripMenuItem.Click, IncollaToolStripMenuItem.Click, TagliaToolStripMenuItem.Click, CopiaToolStripMenuItem.Click, RapportoToolStripMenuItem.Click
        ' This item does nothing itself; its submenu is filled in ContextMenuStrip1_Opening.
        If sender Is AggiungiElementoToolStripMenuItem Then
        ElseIf sender Is DuplicaElementiToolStripMenuItem Then
            ' Duplicate and delete go through the toolbar buttons with PerformClick, so the
            ' context menu shares their logic.
            ToolStripButtonDuplica.PerformClick()
        ElseIf sender Is EliminaElementiToolStripMenuItem Then
            ToolStripButtonChiudiElemento.PerformClick()
        ElseIf sender Is TagliaToolStripMenuItem Then
            ' Cut and copy differ only in the operation type stored with the selected objects; the
            ' event lets listeners react to the clipboard change.
            Clipboard.SetDataObject(New DataObject(New PasteArgs(PasteArgs.OpType.Cut, GetSelectedObjectsList)))
            RaiseEvent CutCopyAction(Me, System.EventArgs.Empty)
        ElseIf sender Is CopiaToolStripMenuItem Then
            Clipboard.SetDataObject(New DataObject(New PasteArgs(PasteArgs.OpType.Copy, GetSelectedObjectsList)))
            RaiseEvent CutCopyAction(Me, System.EventArgs.Empty)
        ElseIf sender Is IncollaToolStripMenuItem Then
            Dim p = CType(BaseObjectCollection(Of BaseObject).GetCollectionParent(_coll), Project)
            ' Pasting targets the project that owns this collection.
            _nav.MyWorkArea.IncollaElementi(p)
            RaiseEvent CutCopyAction(Me, System.EventArgs.Empty)
        ElseIf sender Is RapportoToolStripMenuItem Then
            Dim obj = GetSingleBaseObjectSelected()
            If obj IsNot Nothing Then
                If obj.IsCalcolato Then
                    obj.CreateReport(My.Settings.AddReferenceReport, My.Settings.AddImageToReport, My.Settings.AddTheoryCalls)
                Else
                    MessageBox.Show("Rapporto non disponibile", "Azione annullata", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        End If
    End Sub

    Private Sub ContextMenuStrip1_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuStrip1.Opening
        _nav.PopulateAddElementMenu(AggiungiElementoToolStripMenuItem)
        DuplicaElementiToolStripMenuItem.Enabled = (ListView1.SelectedItems.Count > 0)
        EliminaElementiToolStripMenuItem.Enabled = (ListView1.SelectedItems.Count > 0)
        CopiaToolStripMenuItem.Enabled = (ListView1.SelectedItems.Count > 0)
        TagliaToolStripMenuItem.Enabled = (ListView1.SelectedItems.Count > 0)
        ' Paste is enabled only when ElencoProgetti.ClipboardHasBaseObjectData reports data for
        ' this collection's category.
        IncollaToolStripMenuItem.Enabled = ElencoProgetti.ClipboardHasBaseObjectData(BaseObjectCollection(Of BaseObject).GetCollectionType(_coll))
        Dim obj = GetSingleBaseObjectSelected()
        RapportoToolStripMenuItem.Enabled = obj IsNot Nothing AndAlso obj.IsCalcolato
        ' When enabled, the report item's caption names the single selected object.
        If RapportoToolStripMenuItem.Enabled Then RapportoToolStripMenuItem.Text = "Rapporto " & obj.Nome
    End Sub
#End Region

#Region "Interface implementation"
    Public ReadOnly Property Count As Integer Implements IListControl.Count
        Get
            Return ListView1.Items.Count
        End Get
    End Property

    Public ReadOnly Property CountSelected As Integer Implements IListControl.CountSelected
        Get
            Return ListView1.SelectedItems.Count
        End Get
    End Property
    Public Function GetSelected() As List(Of Object) Implements IListControl.GetSelected
        Return GetSelectedObjectsList()
    End Function
    Public ReadOnly Property HasElement As Boolean Implements IListControl.HasElement
        Get
            Return Me.Count > 0
        End Get
    End Property

    Public ReadOnly Property HasElementSelected As Boolean Implements IListControl.HasElementSelected
        Get
            Return Me.CountSelected > 0
        End Get
    End Property
    ''' <summary>
    ''' Categories without a case of their own, including ins_elaborazioni, return the generic
    ''' "insieme".
    ''' </summary>
    Public ReadOnly Property GroupDescription As String Implements IListControl.GroupDescription
        Get
            Dim ret As String
            Select Case BaseObjectCollection(Of BaseObject).GetCollectionType(_coll)
                Case CategoriaOggetto.ins_stazioni
                    ret = "insieme stazioni di misura"
                Case CategoriaOggetto.ins_curve
                    ret = "insieme curve di pioggia"
                Case CategoriaOggetto.ins_pluviogrammi
                    ret = "insieme pluviogrammi"
                Case CategoriaOggetto.ins_idrogrammi
                    ret = "insieme idrogrammi"
                Case Else
                    ret = "insieme"
            End Select
            Return ret
        End Get
    End Property

    Public Sub SelectAll() Implements IListControl.SelectAll
        ' Each row selected here raises ItemSelectionChanged, so the button states are recomputed
        ' on every row.
        Me.Focus()
        For Each lvi As ListViewItem In ListView1.Items
            lvi.Selected = True
        Next
    End Sub
    Public ReadOnly Property ListView As System.Windows.Forms.ListView Implements IListControl.ListView
        Get
            Return ListView1
        End Get
    End Property
    ''' <summary>
    ''' Raised after cut, copy and paste from the context menu.
    ''' </summary>
    Public Event CutCopyAction As IListControl.CutCopyActionEventHandler Implements IListControl.CutCopyAction
#End Region
    ''' <summary>
    ''' Assigned in the constructor and read by FillSingle when formatting numbers.
    ''' </summary>
    Private provider As Globalization.NumberFormatInfo
End Class
End Namespace
