''' <summary>
''' Parametri stimati della distribuzione di Gumbel; NaN indica un valore non calcolato, come in
''' <see cref="DatiTcev"/>. Si parte da Empty.
''' </summary>
<Serializable()>
Public Structure DatiGumbel
#Region "Fields"
    Private _alfa As Double
    Private _epsilon As Double
#End Region 'Fields

#Region "Properties"
    Public ReadOnly Property Alfa As Double
        Get
            Return _alfa
        End Get
    End Property

    Public ReadOnly Property Epsilon As Double
        Get
            Return _epsilon
        End Get
    End Property

    Public ReadOnly Property IsCalcolato As Boolean
        Get
            Return Not Double.IsNaN(_alfa) AndAlso Not Double.IsNaN(_epsilon)
        End Get
    End Property

    Public Shared ReadOnly Property Empty As DatiGumbel
        Get
            Return New DatiGumbel(Double.NaN, Double.NaN)
        End Get
    End Property
#End Region 'Properties

#Region "Methods"
    Public Sub New(alfa As Double, eps As Double)
        _alfa = alfa
        _epsilon = eps
    End Sub

    ''' <summary>
    ''' Come DatiTcev.Match: un NaN non è mai uguale, quindi Empty non corrisponde a Empty.
    ''' </summary>
    Public Function Match(dati As DatiGumbel) As Boolean
        If dati.Alfa <> _alfa Then Return False
        If dati.Epsilon <> _epsilon Then Return False
        Return True
    End Function
#End Region 'Methods

End Structure
