Option Strict On
Option Explicit On

Imports System
Imports System.Collections.Generic

Namespace Service.Stazioni
''' <summary>
''' One duration's series of values for a station, with the DatiTCEV given at construction.
''' </summary>
<Serializable()> _
Public Class Serie

    ''' <summary>
    ''' Pluviografo tests this id against its accepted set when counting series.
    ''' </summary>
    Private _idDurata As Integer
    Public ReadOnly Property IdDurata() As Integer
        Get
            Return Me._idDurata
        End Get
    End Property

    ''' <summary>
    ''' Created empty and never reassigned. SerieDati exposes the live list, and NumeroDati is its
    ''' current count, which Pluviografo compares with DimMinimaSerie.
    ''' </summary>
    Private _serieDati As List(Of Dato)
    Public ReadOnly Property SerieDati() As List(Of Dato)
        Get
            Return Me._serieDati
        End Get
    End Property
    Public ReadOnly Property NumeroDati() As Integer
        Get
            Return Me._serieDati.Count
        End Get
    End Property

    Private _descrDurata As String
    Public ReadOnly Property DescrDurata() As String
        Get
            Return Me._descrDurata
        End Get
    End Property

    Private _durataMinuti As Integer
    Public ReadOnly Property DurataMinuti() As Integer
        Get
            Return Me._durataMinuti
        End Get
    End Property

    ''' <summary>
    ''' Stored as passed, so it is Nothing if the constructor received Nothing. DatiTCEV is in the
    ''' binder's allowed list, so it is saved and loaded with the series in station files.
    ''' </summary>
    Private _parametriTcev As DatiTCEV
    Public ReadOnly Property ParametriTcev() As DatiTCEV
        Get
            Return Me._parametriTcev
        End Get
    End Property

    Public Sub New(ByVal idDurata As Integer, ByVal descrDurata As String, ByVal durataMinuti As Integer, ByVal tcev As DatiTCEV)
        Me._idDurata = idDurata
        Me._descrDurata = descrDurata
        Me._durataMinuti = durataMinuti
        Me._serieDati = New List(Of Dato)()
        Me._parametriTcev = tcev
    End Sub

End Class
End Namespace
