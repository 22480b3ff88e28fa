#Region "Imports"

Imports DormeTo.Hydrology.Common.HydrologicGraph.Enums

#End Region

Namespace GraphElements

	Public Structure Punto
		Implements IComparable
#Region "Attributi"
		''' <summary>
		''' coordinata ascissa
		''' </summary>
		Private _x As Double
		''' <summary>
		''' coordinata ordinata
		''' </summary>
		Private _y As Double
#End Region

#Region "Proprieta"
		''' <summary>
		''' coordinata ascissa
		''' </summary>
		Public ReadOnly Property X() As Double
			Get
				Return _x
			End Get
		End Property

		''' <summary>
		''' coordinata ordinata
		''' </summary>
		Public ReadOnly Property Y() As Double
			Get
				Return _y
			End Get
		End Property

		Default Public ReadOnly Property TransfY(ByVal type As ScalaAsse) As Double
			Get
				Select Case type
					Case ScalaAsse.Lineare
						Return _y
					Case ScalaAsse.Logaritmica
						' A zero value gives negative infinity and a negative value gives NaN.
						Return Math.Log10(_y)
					Case ScalaAsse.Gumbel
						' This is the Gumbel reduced variate of the probability y, which must lie
						' strictly between 0 and 1. For example, y=0.5 gives 0.367, y=0.9 gives
						' 2.250, and y=1 gives infinity.
						Return -Math.Log(Math.Log(1 / _y))
				End Select
			End Get
		End Property

		''' <summary>
		''' Coordinata ascissa trasformata in base a seconda se la scala ascisse è lineare
		''' o logaritmica 
		''' </summary>
		Public ReadOnly Property TransfX(ByVal type As ScalaAsse) As Double
			Get
				Select Case type
					Case ScalaAsse.Lineare
						Return _x
					Case ScalaAsse.Logaritmica
						Return Math.Log10(_x)
				End Select
			End Get
		End Property
#End Region

#Region "Costruttori"
		Public Sub New(ByVal x As Double, ByVal y As Double)
			_x = x
			_y = y
		End Sub
#End Region

#Region "Metodi"
		''' <summary>
		''' Ordina i punti in base all'ascissa
		''' </summary>
		Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo

			Dim po As New Punto
			po = CType(obj, Punto)
			' Points sort ascending by X only, and Y is ignored. A NaN abscissa compares equal to
			' everything.
			If (po._x > _x) Then
				Return -1
			ElseIf (po._x < _x) Then
				Return 1
			Else
				Return 0
			End If
		End Function

#End Region
	End Structure
End Namespace
