Imports DormeTo.Common.Undo
Imports DormeTo.Common.Undo.Enums
Imports DormeTo.Common.Undo.UndoEventArgs
Imports DormeTo.Hydrology.Runoff.Interfaces

''' <summary>
''' Curva pioggia che partecipa a una <see cref="CombinazioneCurve">combinazione</see> con il suo
''' peso percentuale. Cambiare il peso ricalcola la combinazione.
''' </summary>
<Serializable()>
Public Class CurvaPonderata

    Private _curva As ICurvaPioggia
    Private _parent As CombinazioneCurve
    Private _peso As Integer

    Public Sub New(ByVal curva As ICurvaPioggia, ByVal parent As CombinazioneCurve)
        _curva = curva
        _parent = parent
    End Sub

    Public ReadOnly Property Curva As ICurvaPioggia
        Get
            Return _curva
        End Get
    End Property

    ''' <summary>
    ''' Peso della curva in percento; la combinazione è valida quando i pesi sommano 100.
    ''' </summary>
    Public Property Peso As Integer
        Get
            Return _peso
        End Get
        Set(ByVal value As Integer)
            If MainUndoRedo.PropertyCompare(_peso, value) Then Return
            If _parent.ModifiedData IsNot Nothing Then _parent.ModifiedData.Invoke(_parent, New ModifiedEventArgs("Modificato peso " & _curva.Nome & " in " & _parent.NomeCompleto, ChangeType.Property, _peso, Mode.Normal))
            _peso = value
            _parent.CalcolaCurvalaPioggia()
        End Set
    End Property

    ''' <summary>
    ''' Punti della curva con l'altezza della curva moltiplicata per il peso: con peso 50 la
    ''' curva 20·t dà 10 mm a 1 ora. Una curva senza punti non ne dà.
    ''' </summary>
    Public ReadOnly Property PuntiCurvaPesati As List(Of CurvaPioggia.Punto)
        Get
            Dim punti As New List(Of CurvaPioggia.Punto)
            If TypeOf _curva Is CurvaPioggia AndAlso _curva.CurvaCalcolata Then
                For Each p As CurvaPioggia.Punto In DirectCast(_curva, CurvaPioggia).PuntiCurva
                    punti.Add(New CurvaPioggia.Punto(p.DurataMinuti, _curva.AltezzaPioggia(p.Durata) * _peso / 100))
                Next
            End If
            Return punti
        End Get
    End Property

End Class
