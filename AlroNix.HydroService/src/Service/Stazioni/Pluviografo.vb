Option Strict On
Option Explicit On

Imports System.Collections.Generic
Imports System.Linq

Namespace Service.Stazioni
''' <summary>
''' A station with its position and its list of series. It is Serializable because
''' SelezionePluviografi saves the whole graph with BinaryFormatter.
''' </summary>
<Serializable()> _
Public Class Pluviografo

    Private _codice As Integer
    Public ReadOnly Property Codice() As Integer
        Get
            Return Me._codice
        End Get
    End Property

    Private _denominazione As String
    Public ReadOnly Property Denominazione() As String
        Get
            Return Me._denominazione
        End Get
    End Property

    Private _latitudine As Double
    Public ReadOnly Property Latitudine() As Double
        Get
            Return Me._latitudine
        End Get
    End Property

    Private _longitudine As Double
    Public ReadOnly Property Longitudine() As Double
        Get
            Return Me._longitudine
        End Get
    End Property

    Private _altitudine As Double
    Public ReadOnly Property Altitudine() As Double
        Get
            Return Me._altitudine
        End Get
    End Property

    ''' <summary>
    ''' Created empty in the constructor and not reassigned. Serie hands out the live list, so
    ''' callers fill it directly.
    ''' </summary>
    Private _serieOsservazioni As List(Of Serie)
    Public ReadOnly Property Serie() As List(Of Serie)
        Get
            Return Me._serieOsservazioni
        End Get
    End Property
    Public ReadOnly Property NumeroSerie() As Integer
        Get
            Return Me._serieOsservazioni.Count
        End Get
    End Property
    ''' <summary>
    ''' Counts series whose IdDurata is in the accepted set; a series with IdDurata 11 is not
    ''' counted.
    ''' </summary>
    Public ReadOnly Property NumeroSerieRunoff() As Integer
        Get
            Return Me._serieOsservazioni.Where(Function(x) IsSerieValidaRunoff(x.IdDurata)).Select(Function(x) x).Count
        End Get
    End Property
    ''' <summary>
    ''' Adds a length test: with DimMinimaSerie at 20, a series with id 3 and 19 values is left out.
    ''' </summary>
    Public ReadOnly Property NumeroSerieValide() As Integer
        Get
            Return Me._serieOsservazioni.Where(Function(x) IsSerieValidaRunoff(x.IdDurata) AndAlso x.NumeroDati >= My.Settings.DimMinimaSerie).Select(Function(x) x).Count
        End Get
    End Property
    Public ReadOnly Property IsStazioneSenzaDati() As Boolean
        Get
            Return Me._serieOsservazioni.Count = 0
        End Get
    End Property
    ''' <summary>
    ''' True when fewer than three series are both accepted and long enough. This includes a station
    ''' with no series, where the count is 0.
    ''' </summary>
    Public ReadOnly Property ShowAlertStazione() As Boolean
        Get
            Return Me.NumeroSerieValide < 3
        End Get
    End Property

    Public Sub New(ByVal denominazione As String, ByVal codice As Integer, ByVal lat As Double, ByVal lon As Double, ByVal alt As Double)
        Me._denominazione = denominazione
        Me._codice = codice
        Me._latitudine = lat
        Me._longitudine = lon
        Me._altitudine = alt
        Me._serieOsservazioni = New List(Of Serie)()
    End Sub

    ''' <summary>
    ''' Accepts ids 1 to 10, 12 and 13. The list is rebuilt on every call, once for each series
    ''' counted.
    ''' </summary>
    Private Function IsSerieValidaRunoff(ByVal idDurata As Integer) As Boolean
        Return New List(Of Integer)({1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 12, 13}).Contains(idDurata)
    End Function

End Class
End Namespace
