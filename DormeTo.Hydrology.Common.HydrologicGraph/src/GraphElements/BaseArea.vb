' Holds the four margins of a drawing area and combines them with the client size each subclass
' reports. ClientArea places that size at the left and top margins, and DrawBorder outlines it in
' untransformed coordinates.
Imports System.Drawing.Drawing2D
Namespace GraphElements

    Public MustInherit Class BaseArea

#Region "Members"

        ''' <summary>
        ''' Margins use the same units as the surface size and are not range-checked, so margins
        ''' wider than the surface give a negative client width or height.
        ''' </summary>
        Protected _leftMargin As Single
        Protected _rightMargin As Single
        Protected _topMargin As Single
        Protected _bottomMargin As Single

        Protected _graphArea As RectangleF

#End Region

#Region "Abstract properties"

        Public MustOverride ReadOnly Property ClientWidth() As Single
        Public MustOverride ReadOnly Property ClientHeight() As Single

#End Region

#Region "Ctor"

        Public Sub New(ByVal left As Single, ByVal right As Single, ByVal top As Single, ByVal bottom As Single)
            _leftMargin = left
            _rightMargin = right
            _topMargin = top
            _bottomMargin = bottom
        End Sub

#End Region
#Region "Properties"


        Public Property LeftMargin() As Single
            Get
                Return _leftMargin
            End Get
            Set(ByVal value As Single)
                _leftMargin = value
            End Set
        End Property

        Public Property RightMargin() As Single
            Get
                Return _rightMargin
            End Get
            Set(ByVal value As Single)
                _rightMargin = value
            End Set
        End Property

        Public Property TopMargin() As Single
            Get
                Return _topMargin
            End Get
            Set(ByVal value As Single)
                _topMargin = value
            End Set
        End Property

        Public Property BottomMargin() As Single
            Get
                Return _bottomMargin
            End Get
            Set(ByVal value As Single)
                _bottomMargin = value
            End Set
        End Property

        Public Property GraphArea() As RectangleF
            Get
                Return _graphArea
            End Get
            Set(ByVal value As RectangleF)
                _graphArea = value
            End Set
        End Property
        ''' <summary>
        ''' Возвращает область рисования с учетом полей
        ''' </summary>
        Friend ReadOnly Property ClientArea() As RectangleF
            Get
                ' One is subtracted from each size because DrawRectangle covers width plus one
                ' pixels. For example, a 200-wide surface with margins of 10 and 10 gives
                ' ClientWidth 180, X 10 and Width 179, so the outline spans columns 10 to 189.
                Return New RectangleF(LeftMargin, TopMargin, ClientWidth - 1, ClientHeight - 1)
            End Get
        End Property

#End Region

        Friend Sub DrawBorder(ByVal graphics As Drawing.Graphics, ByVal borderColor As System.Drawing.Color)

            ' Clears any scale or offset set earlier on this Graphics so the border lands in plain
            ' surface coordinates. The transform stays cleared after the call, so any later
            ' drawing must set its own.
            graphics.ResetTransform()

            ' The width is tiny (0.1 / 96 ≈ 0.001 at 96 DPI), so the border is drawn as thin as
            ' the pen allows.
            Using borderPen As New Pen(borderColor, CSng(0.1 / graphics.DpiX))
                graphics.DrawRectangle(borderPen, ClientArea.X, ClientArea.Y, ClientArea.Width, ClientArea.Height)
            End Using


        End Sub
    End Class
End Namespace
