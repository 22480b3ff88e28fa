' A picker dialog fills a list box with the objects passed in, preselects the given one, and
' exposes the choice through Selezione. The constructor builds a hidden chart form around a graph
' drawn on its panel. The graph button shows that form and plots the selected item on the shared
' graph. The chart form is disposed together with the dialog.
Imports DormeTo.Hydrology.Common.HydrologicGraph.UserControls
Imports DormeTo.Hydrology.Runoff.Interfaces
Imports DormeTo.Hydrology.Common.HydrologicGraph

Namespace Dialogs

    Public Class SelezioneOggetti

        Private ReadOnly _elenco As IEnumerable
        Private _selezione As IBaseObject
        Private _form As FormGrafico
        Private _graph As Grafico

        Public Sub New(ByVal elenco As IEnumerable, ByVal sel As IBaseObject)

            ' Chiamata richiesta da Progettazione form.
            Me.InitializeComponent()
            ' The chart form is created once and reused for every plot instead of being rebuilt
            ' per click.
            _form = New FormGrafico()
            _graph = CurvaPioggia.CurvaPioggiaToImage(_form.PanelGrafico)
            _form.Graph = _graph
            _elenco = elenco
            _selezione = sel
            ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().

        End Sub

        Private Sub PictureBox1_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
            Common.Helper.DrawWindowTitle(e.Graphics, "Select object")
        End Sub

        Private Sub Progettazione(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

            Dim loop1 As IBaseObject

            ' Each item is converted to IBaseObject as it is read, so any other item raises
            ' InvalidCastException during Load.
            For Each loop1 In _elenco
                ListBox1.Items.Add(loop1)
            Next

            ListBox1.DisplayMember = "LabelObject"
            If Selezione IsNot Nothing Then _
                ListBox1.SelectedItem = Selezione
            ' The button's state depends on the first item alone, and an empty list disables it.
            ButtonGrafico.Enabled = (ListBox1.Items.Count() > 0 AndAlso TypeOf ListBox1.Items.Item(0) Is IPlottable)
        End Sub

        Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

            DialogResult = DialogResult.OK
            ' If nothing is selected, Selezione becomes Nothing even though the result is OK.
            _selezione = DirectCast(ListBox1.SelectedItem, IBaseObject)
            Close()

        End Sub

        Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

            DialogResult = DialogResult.Cancel
            Close()

        End Sub

        Private Sub SelezioneOggetti_Disposed(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Disposed

            ' A chart form the user has already closed is disposed by then, so IsDisposed prevents
            ' a second Dispose.
            If _form IsNot Nothing AndAlso Not _form.IsDisposed Then _form.Dispose()

        End Sub

        Private Sub ListBox1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick

            ' A double-click goes through the OK handler, so it sets the same result and
            ' selection.
            OK_Button.PerformClick()

        End Sub

        Private Sub ButtonGrafico_Click(sender As System.Object, e As System.EventArgs) Handles ButtonGrafico.Click

            Dim obj = ListBox1.SelectedItem
            If obj IsNot Nothing Then
                Dim plot = DirectCast(ListBox1.SelectedItem, IPlottable)
                ' Show is called only while the form is hidden, and passing Me makes the dialog
                ' its owner.
                If Not _form.Visible Then

                    _form.Show(Me)

                End If
                plot.Plot(_graph)
                _form.UpdateMenu()
            End If

        End Sub

        ''' <summary>
        ''' This holds the preselection until OK replaces it, and Cancel leaves it unchanged.
        ''' </summary>
        Public ReadOnly Property Selezione() As IBaseObject
            Get
                Return _selezione
            End Get
        End Property


    End Class
End Namespace
