''' <summary>
''' Holds seven Double values (L1, T1, L2, T2, Ls, Ts, media), where NaN marks a value that has not
''' been computed yet. The EmptyLiv helpers build a new record from an older one: each keeps some of
''' the older values and resets the rest to NaN. The setters change fields on the instance they are
''' called on. Match compares all seven fields.
''' </summary>
<Serializable()>
Public Structure DatiTcev
#Region "Fields"
    Private _L1 As Double
    Private _T1 As Double
    Private _L2 As Double
    Private _T2 As Double
    Private _Ls As Double
    Private _Ts As Double
    Private _media As Double
#End Region 'Fields

#Region "Properties"
    Public ReadOnly Property L1 As Double
        Get
            Return _L1
        End Get
    End Property
#End Region 'Properties

    Public ReadOnly Property T1 As Double
        Get
            Return _T1
        End Get
    End Property

    Public ReadOnly Property L2 As Double
        Get
            Return _L2
        End Get
    End Property
    Public ReadOnly Property T2 As Double
        Get
            Return _T2
        End Get
    End Property
    Public ReadOnly Property Ls As Double
        Get
            Return _Ls
        End Get
    End Property
    Public ReadOnly Property Ts As Double
        Get
            Return _Ts
        End Get
    End Property
    Public ReadOnly Property Media As Double
        Get
            Return _media
        End Get
    End Property
#Region "Methods"
    ''' <summary>
    ''' Returns True only when none of L1, T1, L2 and T2 is NaN. Ls, Ts and media are not checked,
    ''' so a record from EmptyLiv3 still reports False even though it keeps media.
    ''' </summary>
    Public ReadOnly Property IsCalcolato As Boolean
        Get
            If Double.IsNaN(_L1) Then Return False
            If Double.IsNaN(_T1) Then Return False
            If Double.IsNaN(_L2) Then Return False
            If Double.IsNaN(_T2) Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property

    Public Shared ReadOnly Property Empty As DatiTcev
        Get
            Return New DatiTcev(Double.NaN, Double.NaN, Double.NaN, Double.NaN, Double.NaN, Double.NaN, Double.NaN)
        End Get
    End Property

    ''' <summary>
    ''' Keeps only Ls and Ts from oldValue and resets everything else to NaN.
    ''' </summary>
    Public Shared ReadOnly Property EmptyLiv1(ByVal oldValue As DatiTcev) As DatiTcev
        Get
            Return New DatiTcev(Double.NaN, Double.NaN, Double.NaN, Double.NaN, oldValue.Ls, oldValue.Ts, Double.NaN)
        End Get
    End Property
    ''' <summary>
    ''' Same as EmptyLiv1, but L1 is also carried over from oldValue.
    ''' </summary>
    Public Shared ReadOnly Property EmptyLiv2(ByVal oldValue As DatiTcev) As DatiTcev
        Get
            Return New DatiTcev(oldValue.L1, Double.NaN, Double.NaN, Double.NaN, oldValue.Ls, oldValue.Ts, Double.NaN)
        End Get
    End Property
    ''' <summary>
    ''' Same as EmptyLiv2, but media is also kept, so only T1, L2 and T2 become NaN.
    ''' </summary>
    Public Shared ReadOnly Property EmptyLiv3(ByVal oldValue As DatiTcev) As DatiTcev
        Get
            Return New DatiTcev(oldValue.L1, Double.NaN, Double.NaN, Double.NaN, oldValue.Ls, oldValue.Ts, oldValue.Media)
        End Get
    End Property
    ''' <summary>
    ''' DatiTcev is a structure, so calling a setter on a copy leaves the original variable
    ''' unchanged.
    ''' </summary>
    Public Sub SetLs(value As Double)
        _Ls = value
    End Sub
    Public Sub SetTs(value As Double)
        _Ts = value
    End Sub
    Public Sub SetL1(value As Double)
        _L1 = value
    End Sub
    Public Sub SetMedia(value As Double)
        _media = value
    End Sub
    ''' <summary>
    ''' The Empty helpers pass values by position, so the fifth and sixth arguments must stay Ls and
    ''' Ts.
    ''' </summary>
    Public Sub New(l1 As Double, t1 As Double, l2 As Double, t2 As Double, ls As Double, ts As Double, media As Double)
        Me._L1 = l1
        Me._T1 = t1
        Me._L2 = l2
        Me._T2 = t2
        Me._Ls = ls
        Me._Ts = ts
        Me._media = media

    End Sub

    ''' <summary>
    ''' The &lt;&gt; test is True whenever either side is NaN, so any record with a NaN field never
    ''' matches. For example, Empty.Match(Empty) returns False.
    ''' </summary>
    Public Function Match(dati As DormeTo.Hydrology.Runoff.DatiTcev) As Boolean

        If dati.Ls <> Me._Ls Then Return False
        If dati.Ts <> Me._Ts Then Return False
        If dati.L1 <> Me._L1 Then Return False
        If dati.T1 <> Me._T1 Then Return False
        If dati.L2 <> Me._L2 Then Return False
        If dati.T2 <> Me._T2 Then Return False
        If dati.Media <> Me._media Then Return False
        Return True
    End Function

#End Region 'Methods

End Structure
