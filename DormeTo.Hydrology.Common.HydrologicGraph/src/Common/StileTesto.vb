Namespace Common
''' <summary>
''' Classe che gestisce uno stile di testo
''' </summary>
Public Class StileTesto
	Private _carattere As Font
	Private _dimCarattere As Single
	Private _stileCarattere As Drawing.FontStyle
	Private _colore As Color
	Private _brush As SolidBrush

	''' <summary>
	''' Costruttore
	''' </summary>
	''' <param name="type">tipo di carattere</param>
	''' <param name="dimension">dimensione</param>
	''' <param name="style">stile carattere</param>
	Public Sub New(ByVal type As Drawing.Text.GenericFontFamilies, ByVal [dimension] As Single, ByVal style As FontStyle)
		Me._dimCarattere = [dimension]
		Me._stileCarattere = style
		Me._colore = Color.Black
		Me._carattere = New Font(New Drawing.FontFamily(type), [dimension], style)
		Me._brush = New SolidBrush(Me._colore)
	End Sub

	''' <summary>
	''' Costruttore
	''' </summary>
	''' <param name="fontName">tipo di carattere</param>
	''' <param name="dimension">dimensione</param>
	''' <param name="style">stile carattere</param>
	Public Sub New(ByVal fontName As String, ByVal [dimension] As Single, ByVal style As FontStyle)
		Me._dimCarattere = [dimension]
		Me._stileCarattere = style
		Me._colore = Color.Black
		Me._carattere = New Font(fontName, [dimension], style)
		Me._brush = New SolidBrush(Me._colore)
	End Sub

	' Proprieta
	''' <summary>
	''' <para>Restituisce o imposta </para>
	''' <para>La dimensione, lo Stile e il tipo del carattere</para>
	''' </summary>
	Public Property Carattere() As Font
		Get
			Return Me._carattere
		End Get
		Set(ByVal Value As Font)
			' Value must not be Nothing, because its size and style are read right after it is
			' stored.
			Me._carattere = Value
			' SizeInPoints is used so that a font given in another unit keeps its visual size when
			' it is later rebuilt in points; for example, a 16-pixel font on a 96 DPI screen
			' becomes 12.
			Me._dimCarattere = Me._carattere.SizeInPoints
			Me._stileCarattere = Me._carattere.Style

			' Raised after all fields are updated, so handlers read the new values.
			RaiseEvent RescaleGraph(Me, EventArgs.Empty)
		End Set
	End Property

	''' <summary>
	''' <para>Restituisce o imposta </para>
	''' <para>Imposta la dimensione del carattere de stile</para>
	''' </summary>
	''' <value>Dimensione carattere</value>
	''' <returns>Dimensione carattere</returns>
	Public Property DimCarattere() As Single
		Get
			Return Me._dimCarattere
		End Get
		Set(ByVal Value As Single)
			Me._dimCarattere = Value

			' Only the name is carried over, so the rebuilt font always uses points and picks up
			' the current style.
			Dim oldCarattere As Font = Me._carattere
			Me._carattere = New Font(oldCarattere.Name, Me._dimCarattere, Me._stileCarattere)
			oldCarattere.Dispose()

			RaiseEvent RescaleGraph(Me, EventArgs.Empty)
		End Set
	End Property

	''' <summary>
	''' <para>Restituisce o imposta </para>
	''' <para>Imposta lo Stile del carattere</para>
	''' </summary>
	''' <value>Stile carattere</value>
	''' <returns>Stile carattere</returns>
	Public Property StileCarattere() As FontStyle
		Get
			Return Me._stileCarattere
		End Get
		Set(ByVal Value As FontStyle)
			Me._stileCarattere = Value

			Dim oldCarattere As Font = Me._carattere
			Me._carattere = New Font(oldCarattere.Name, Me._dimCarattere, Me._stileCarattere)
			oldCarattere.Dispose()

			RaiseEvent RescaleGraph(Me, EventArgs.Empty)
		End Set
	End Property

	''' <summary>
	''' Restituisce il pennello per disegnare il carattere
	''' </summary>
	Public ReadOnly Property Brush() As SolidBrush
		Get
			Return Me._brush
		End Get
	End Property

	''' <summary>
	''' <para>Restituisce o imposta </para>
	''' <para>Imposta il colore del carattere </para>
	''' </summary>
	Public Property Colore() As Color
		Get
			Return Me._colore
		End Get
		Set(ByVal Value As Color)
			Me._colore = Value
			' The brush is changed in place, so anyone already holding Brush draws with the new
			' colour.
			Me._brush.Color = Value

			RaiseEvent RescaleGraph(Me, EventArgs.Empty)
		End Set
	End Property

	' Campi calcolati
	''' <summary>
	''' <para>Descrizione dello stile</para>
	''' </summary>
	''' <value>tipo,dimensione e stile</value>
	''' <returns>tipo,dimensione e stile</returns>
	Public ReadOnly Property DescrizioneStile() As String
		Get
			' The bounds are 0 to 4, so the array holds five parts: name, separator, style,
			' separator and size.
			Dim str(4) As String

			str(0) = Me.Carattere.Name
			str(1) = StringLookup.yu(2721)
			str(2) = Me.StileCarattere.ToString
			str(3) = StringLookup.yu(2721)
			' ToString uses the current culture, so 8.25 may appear as "8,25".
			str(4) = Me.DimCarattere.ToString

			Return String.Concat(str)
		End Get
	End Property

	' Eventi
	''' <summary>
	''' Evento scatenato in seguito ad una modifica del pennello, dello stile o del carattere
	''' </summary>
	Public Event RescaleGraph(ByVal sender As Object, ByVal e As EventArgs)
End Class
End Namespace
