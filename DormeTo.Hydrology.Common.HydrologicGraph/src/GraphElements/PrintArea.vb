Namespace GraphElements
	''' <summary>
	''' Rettangolo Area di Stampa per cui si sa solo 
	''' qual'è il rettangolo disponibile per la stampa ma non si sa quale parte dello schema
	''' grafico 'è stata inquadrata.
	''' </summary>
	Public Class PrintArea
		Inherits BaseArea
#Region "Attributi"
		''' <summary>
		''' Rettangolo area di stampa assegnato dal device
		''' </summary>
		''' <remarks>Indica l'area massima disponibile per la stampa</remarks>
		Private _printRect As Rectangle

		''' <summary>
		''' Rettangolo d'inquadratura
		''' </summary>
		Private _geoRect As Rectangle

#End Region

#Region "Costruttori"
		''' <summary>
		''' Area di stampa data la pagina del device e il rettangolo interno ai margini.
		''' </summary>
		Public Sub New(ByVal page As Rectangle, ByVal margins As Rectangle)
			MyBase.New(margins.Left - page.Left, page.Right - margins.Right, margins.Top - page.Top, page.Bottom - margins.Bottom)
			_printRect = page
		End Sub
#End Region

#Region "Propietà della Classe"
		''' <summary>
		''' Indica l'altezza utile definita come l'altezza areadi stampa meno i margini
		''' </summary>
		Public Overrides ReadOnly Property ClientHeight() As Single
			Get
				' Usable height is the device rectangle minus the top and bottom margins. Nothing
				' clamps it, so margins larger than the page give a negative height.
				Return _printRect.Height - _topMargin - _bottomMargin
			End Get
		End Property

		''' <summary>
		''' Indica la larghezza utile ,definita come la larghezza area di stampa
		''' meno i margini
		''' </summary>
		Public Overrides ReadOnly Property ClientWidth() As Single
			Get
				' The same rule applies across: a width of 800 with margins of 50 and 30 gives
				' 720.
				Return _printRect.Width - _leftMargin - _rightMargin
			End Get
		End Property
#End Region
	End Class
End Namespace
