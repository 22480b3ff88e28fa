' Wraps a WinForms Panel as a drawing surface with margins and re-raises its paint, resize and
' mouse events with the DrawArea itself as sender. Client code draws in RedrawGraph with the
' supplied Graphics and recomputes scales in RescaleGraph. ClientWidth and ClientHeight follow the
' panel's current size minus the margins, and disposing the DrawArea disposes the panel.
Namespace GraphElements
    ''' <summary>
    ''' Класс области рисования
    ''' </summary>
    Public Class DrawArea
        Inherits BaseArea
        Implements IDisposable

#Region "Dispose"

        ''' <summary>
        ''' Set after the first Dispose so later calls don't dispose the panel again.
        ''' </summary>
        Private disposed As Boolean = False

        ''' <summary>
        ''' The panel is disposed only when disposing is True, which is what the public Dispose
        ''' passes.
        ''' </summary>
        Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposed Then
                If disposing Then
                    ' Освободим управляемые объекты
                    _surface.Dispose()

                End If

            End If
            Me.disposed = True
        End Sub

        Public Overloads Sub Dispose() Implements IDisposable.Dispose
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub

#End Region

#Region "Const"

        Public Const MinBorderWidth As Single = 15

#End Region

#Region "Events"

        Public Event RescaleGraph(ByVal sender As Object, ByVal e As EventArgs)
        Public Event RedrawGraph(ByVal sender As Object, ByVal e As PaintEventArgs)
        Public Event MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        Public Event MouseLeave(ByVal sender As Object, ByVal e As EventArgs)
        Public Event MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs)
        Public Event MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs)

#End Region

#Region "Private members"

        ''' <summary>
        ''' WithEvents lets the Handles clauses below attach to this panel, which is created in the
        ''' constructor and released by Dispose.
        ''' </summary>
        Private WithEvents _surface As Panel

#End Region

#Region "Ctor"

        ''' <summary>
        ''' Конструктор класса
        ''' </summary>
        ''' <param name="container">Контейнер, в который будут помещен элемент</param>
        Public Sub New(ByVal container As Control, ByVal left As Single, ByVal right As Single, ByVal top As Single, ByVal bottom As Single)

            MyBase.New(left, right, top, bottom)
            _surface = New Panel()
            _surface.AllowDrop = True
            ' Without a container the panel is left unparented and undocked at its own size. With
            ' one, the panel fills the container, so container resizes reach HandleRescaleGraph.
            If Not container Is Nothing Then
                _surface.Dock = DockStyle.Fill
                Call container.Controls.Add(_surface)
            End If
        End Sub

        ''' <summary>
        ''' Конструктор класса
        ''' </summary>
        ''' <param name="container">Контейнер, в который будут помещен элемент</param>
        Public Sub New(ByVal container As Control)
            Me.New(container, 0, 0, 0, 0)
        End Sub

#End Region

#Region "Properties"

        Public ReadOnly Property Surface() As Panel
            Get
                Return _surface
            End Get
        End Property

        Public Overrides ReadOnly Property ClientWidth() As Single
            Get
                ' Read on each call, so it tracks resizes; for example, a 300-wide panel with
                ' margins of 20 and 10 gives 270.
                Return _surface.Width - _leftMargin - _rightMargin
            End Get
        End Property

        Public Overrides ReadOnly Property ClientHeight() As Single
            Get
                Return _surface.Height - _topMargin - _bottomMargin
            End Get
        End Property

#End Region

#Region "Events handling"

        Private Sub DrawArea_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles _surface.MouseClick
            ' Each forwarder replaces the panel as sender with this DrawArea, so subscribers see
            ' the graph object rather than the control.
            RaiseEvent MouseClick(Me, e)
        End Sub

        Private Sub DrawArea_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles _surface.MouseDoubleClick
            RaiseEvent MouseDoubleClick(Me, e)
        End Sub

        Private Sub DrawArea_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _surface.MouseLeave
            ' Passes EventArgs.Empty instead of the panel's own arguments, as HandleRescaleGraph
            ' also does.
            RaiseEvent MouseLeave(Me, EventArgs.Empty)
        End Sub

        Private Sub DrawArea_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles _surface.MouseMove

            ' Set on every move so the pointer shows a cross while over the surface.
            _surface.Cursor = Cursors.Cross
            RaiseEvent MouseMove(Me, e)
        End Sub

        Private Sub HandleRedrawGraph(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) _
        Handles _surface.Paint
            ' The original PaintEventArgs is passed on so handlers draw with the panel's Graphics
            ' and clip rectangle.
            RaiseEvent RedrawGraph(Me, e)
        End Sub

        Private Sub HandleRescaleGraph(ByVal sender As Object, ByVal e As System.EventArgs) Handles _surface.Resize
            RaiseEvent RescaleGraph(Me, EventArgs.Empty)
        End Sub

#End Region

    End Class
End Namespace
