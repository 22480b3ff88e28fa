''' <summary>Parametro della relazione di possibilità pluviometrica in vigore in una determinata regione italiana e 
''' nei rispettivi intervalli di validità temporale
''' </summary>
<Serializable()> _
Public Structure Parametro
    Implements IComparable
    Private _durata As Integer
    Private _param As Double
    Public Const nbDecPar As Integer = 5
    Public Const nbDecTempo As Integer = 3

    ''' <summary>
    ''' Values are stored as given, without range checks.
    ''' </summary>
    Public Sub New(ByVal t As Integer, ByVal value As Double)
        _durata = t
        _param = value
    End Sub


    Public ReadOnly Property Durata() As Integer
        Get
            Return _durata
        End Get
    End Property

    Public ReadOnly Property Param() As Double
        Get
            Return _param
        End Get
    End Property


    ''' <summary>
    ''' Orders by Durata alone, ignoring Param: durations 60 against 30 return 1, and equal
    ''' durations return 0.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
        Dim p0 As New Parametro
        ' Nothing is treated as a default instance with Durata 0, so positive durations compare
        ' greater than it.
        Dim p As Parametro = If(obj Is Nothing, p0, CType(obj, Parametro))
        If p.Durata > _durata Then
            Return -1
        Else
            If p.Durata < _durata Then
                Return 1
            Else
                Return 0
            End If
        End If

    End Function


End Structure
