' Wraps a Grafico in a toolbar window. Assigning Graph wires everything else: it builds one
' drop-down button per series, toggles the Y2 axis button and creates the Print helper. Buttons
' open modal FormContainer editors for the graph, its legend, its axes or a series, or run print
' and image-save actions. Events raised by the graph update the coordinate and description labels,
' and Load decides whether help is offered. Graph must be set before any toolbar button is used,
' because _graph and _print stay Nothing until then.
Imports System.IO
Imports System.Windows.Forms
Imports DormeTo.Hydrology.Common.HydrologicGraph.Common
Imports DormeTo.Hydrology.Common.HydrologicGraph.GraphEventArgs
Imports DormeTo.Hydrology.Common.HydrologicGraph.GraphElements

Namespace UserControls
Public Class FormGrafico

#Region "Costruttori"

	''' <summary>
	''' Costruttore vuoto necessario affinché a tempo di progettazione VS riconosca il tipo tra la libreria
	''' <example>
	''' <code>Dim frmVS As New FormGrafico</code>
	''' </example>
	''' </summary>
	''' <remarks></remarks>
	Sub New()

		'Necessario chiamare questo evento iniziale
		InitializeComponent()

	End Sub
#End Region

#Region "Proprieta"


	''' <summary>
	''' Proprieta che restituisce il <see cref="Grafico"/>
	''' </summary>
	Private WithEvents _graph As Grafico
	''' <summary>
	''' The setter needs a non-Nothing value, since it reads AsseY2Abilitato at once.
	''' </summary>
	Public Property Graph As Grafico
		Get
			Return _graph
		End Get
		Set(value As Grafico)
			_graph = value
			Me.AxisY2Button.Enabled = _graph.AsseY2Abilitato

			' The upper bound is Count - 1, so the array has exactly Count slots; an empty series
			' list gives a zero-length array and an empty drop-down.
			Dim pulsanti(value.ElencoSerie.Count - 1) As ToolStripButton

			For Each s In value.ElencoSerie
				Dim tmp As New ToolStripButton
				tmp.AutoSize = True
				tmp.Width = 200
				tmp.Text = s.NomeSerie
				' The Tag keeps the Serie so MostraProprietaSerie can open it and UpdateMenu can
				' re-read its name.
				tmp.Tag = s
				AddHandler tmp.Click, AddressOf MostraProprietaSerie
				pulsanti(value.ElencoSerie.IndexOf(s)) = tmp
			Next
			Me.SeriesDropDownButton.DropDownItems.Clear()
			Me.SeriesDropDownButton.DropDownItems.AddRange(pulsanti)
			' A new Print is created on every assignment, so printing always targets the current
			' graph.
			_print = New Common.Print(_graph)
		End Set
	End Property
#End Region

#Region "Methods"

	''' <summary>
	''' Artifitio per aggiornare le sequenze di caratteri del menu
	''' </summary>
	Public Sub UpdateMenu()
		' Re-reads names from each button's Tag after series are renamed; the cast assumes the
		' drop-down holds only the buttons built by the Graph setter.
		For Each ris As ToolStripButton In SeriesDropDownButton.DropDownItems
			ris.Text = CType(ris.Tag, Serie).NomeSerie
		Next
	End Sub

#End Region

#Region "Events"

	''' <summary>
	''' One handler for five buttons; the sender picks which part of the graph the modal editor
	''' shows.
	''' </summary>
	Private Sub SelezionaOggetto(ByVal sender As Object, ByVal e As EventArgs) Handles GraphPropertiesButton.Click, LegendButton.Click, AxisXButton.Click, AxisYButton.Click, AxisY2Button.Click
		Dim fc As FormContainer
		If sender Is Me.GraphPropertiesButton Then
			fc = New FormContainer(_graph)

		ElseIf sender Is Me.LegendButton Then
			'Visualizza Legenda
			fc = New FormContainer(_graph.LegendaGrafico)

		ElseIf sender Is Me.AxisXButton Then
			'Visualizza Asse X
			fc = New FormContainer(_graph.AsseX)


		ElseIf sender Is Me.AxisYButton Then
			' Visualizza Asse Y
			fc = New FormContainer(_graph.AsseY)


		ElseIf sender Is Me.AxisY2Button Then
			' Visualizza Asse Y2
			fc = New FormContainer(_graph.AsseY2)

		End If

		' fc stays Nothing when the sender is none of the five buttons.
		If fc Is Nothing Then
			Exit Sub
		End If

		' The dialog is modal with this form as owner and is disposed once it closes.
		fc.ShowDialog(Me)
		fc.Dispose()
	End Sub
	Private Sub MostraProprietaSerie(ByVal sender As Object, ByVal e As EventArgs)
		Dim fc As FormContainer
		Dim rs As ToolStripButton = sender

		fc = New FormContainer(rs.Tag)
		fc.ShowDialog()
		fc.Dispose()
	End Sub
	Private Sub CloseButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CloseButton.Click

		' Hiding keeps the instance and its graph, so the form can be shown again.
		Me.Hide()

	End Sub
	Private Sub _graph_CoordinateGrafico(sender As Object, e As CoordinateGraficoEventArgs) Handles _graph.CoordinateGrafico
		CoordinateLabel.Text = StringLookup.yu(5421) & e.Coordinate
	End Sub
	Private Sub _graph_LeaveGraph(sender As Object, e As EventArgs) Handles _graph.LeaveGraph
		CoordinateLabel.Text = ""
	End Sub
	Private Sub _graph_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles _graph.SelectionChanged
		Dim so As IGraphElement = e.SelectedObject
		' With no selection the description label is hidden and emptied.
		If so Is Nothing Then
			Me.DescriptionLabel.Visible = False
			Me.DescriptionLabel.Text = ""
		Else
			Me.DescriptionLabel.Text = StringLookup.yu(5434) & e.SelectedObject.Descrizione
			Me.DescriptionLabel.Visible = True
		End If
	End Sub
#Region "Toolbar1"


	''' <summary>
	''' Nothing until Graph is assigned; the print buttons depend on it.
	''' </summary>
	Private _print As Common.Print
	Private Sub ToolStripButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles PreviewButton.Click, PrintSetupButton.Click, PrintButton.Click
		If sender Is Me.PreviewButton Then
			_print.PrintPreview()
		ElseIf sender Is Me.PrintSetupButton Then
			_print.PrintSetup()
		ElseIf sender Is Me.PrintButton Then
			_print.ShowPrintDialog()
		End If
	End Sub
#End Region

#Region "Toolbar2"


	''' <summary>
	''' Any sender other than SaveEmfButton saves a raster image.
	''' </summary>
	Private Sub ToolStripButtonClick2(ByVal sender As Object, ByVal e As EventArgs) Handles SaveEmfButton.Click, SaveRasterButton.Click
		If sender Is Me.SaveEmfButton Then
			_graph.SalvaEmf()
		Else
			_graph.SalvaRaster()
		End If
	End Sub
#End Region

#End Region

    Private Sub FormGrafico_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load


        ' Help Online ---------------------------------------------------------

        ' -- Help da file locale (Chiave di registro omessa)

        If Grafico.HelpFileName = String.Empty = False Then
            ' Help is offered only when HelpFileName is non-empty and that file exists in the
            ' startup folder.
            If System.IO.File.Exists(Path.Combine(Application.StartupPath, Grafico.HelpFileName)) = True Then

                ' The inner Path.Combine already returns a rooted path, so the outer call returns
                ' it unchanged: the same file checked above.
                Me.HelpProvider.HelpNamespace = Path.Combine(Application.StartupPath, Path.Combine(Application.StartupPath, Grafico.HelpFileName))
                Me.HelpProvider.SetHelpKeyword(Me, StringLookup.yu(5457))
                Me.HelpProvider.SetHelpNavigator(Me, HelpNavigator.Topic)
                Me.HelpButton.Visible = True

            Else
                Me.HelpButton.Visible = False

			End If
		Else
			Me.HelpButton.Visible = False
		End If

    End Sub
    Private Sub ToolStripButtonHelp_Click(sender As Object, e As EventArgs) Handles HelpButton.Click

        ' Uses the keyword and namespace stored during Load.
        Dim key As String = Me.HelpProvider.GetHelpKeyword(Me)
        Help.ShowHelp(Me, Me.HelpProvider.HelpNamespace, HelpNavigator.Topic, key)
    End Sub

End Class
End Namespace
