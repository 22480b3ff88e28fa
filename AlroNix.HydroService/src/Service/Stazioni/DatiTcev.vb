' Immutable, serializable record of three numeric parameters for one station and duration, plus
' zone and territory names. Every value is set once in the constructor and exposed through
' read-only properties.
Namespace Service.Stazioni
<Serializable()> _
Public Class DatiTCEV
  ''' <summary>
  ''' These fields are assigned only in the constructor. No range check is made, so any Double,
  ''' including NaN, is kept as given.
  ''' </summary>
  Private _Ls As Double
  Private _Ts As Double
  Private _L1 As Double
  Private _idStazione As Integer
  Private _idDurata As Integer
  Private _nomeZona As String
  Private _nomeSottoZona As String
  Private _territorio As String

  Public ReadOnly Property Ls() As Double
    Get
      Return _Ls
    End Get
  End Property

  Public ReadOnly Property Ts() As Double
    Get
      Return _Ts
    End Get
  End Property

  Public ReadOnly Property L1() As Double
    Get
      Return _L1
    End Get
  End Property

  Public ReadOnly Property IdStazione() As Integer
    Get
      Return _idStazione
    End Get
  End Property

  Public ReadOnly Property IdDurata() As Integer
    Get
      Return _idDurata
    End Get
  End Property

  Public ReadOnly Property NomeZona() As String
    Get
      Return _nomeZona
    End Get
  End Property

  Public ReadOnly Property NomeSottoZona() As String
    Get
      Return _nomeSottoZona
    End Get
  End Property

  Public ReadOnly Property Territorio() As String
    Get
      Return _territorio
    End Get
  End Property

  ''' <summary>
  ''' Arguments are copied in order without validation. Adjacent parameters share types (three
  ''' Doubles, two Integers, three Strings), so swapping them still compiles.
  ''' </summary>
  Public Sub New(ByVal ls As Double, ByVal ts As Double, ByVal l1 As Double, ByVal idStazione As Integer, ByVal idDurata As Integer, ByVal nomeZona As String, ByVal nomeSottoZona As String, ByVal territorio As String)
    _Ls = ls
    _Ts = ts
    _L1 = l1
    _idStazione = idStazione
    _idDurata = idDurata
    _nomeZona = nomeZona
    _nomeSottoZona = nomeSottoZona
    _territorio = territorio
  End Sub

End Class
End Namespace
