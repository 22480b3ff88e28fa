Option Strict On
Option Explicit On

Namespace Service.Stazioni
''' <summary>
''' One value of a series: a year, a date that may be Nothing, and Altezza, all fixed at
''' construction. Serializable is needed because station files store it with BinaryFormatter.
''' </summary>
<Serializable()> _
Public Class Dato

    Private _anno As Integer
    Public ReadOnly Property Anno() As Integer
        Get
            Return Me._anno
        End Get
    End Property

    Private _data As Nullable(Of Date)
    Public ReadOnly Property Data() As Nullable(Of Date)
        Get
            Return Me._data
        End Get
    End Property

    Private _altezza As Double
    Public ReadOnly Property Altezza() As Double
        Get
            Return Me._altezza
        End Get
    End Property

    Public Sub New(ByVal anno As Integer, ByVal data As Nullable(Of Date), ByVal altezza As Double)
        Me._anno = anno
        Me._data = data
        Me._altezza = altezza
    End Sub

End Class
End Namespace
