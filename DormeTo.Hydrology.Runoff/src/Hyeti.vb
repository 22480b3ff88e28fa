' Three serializable ElabTcev variants differ only in the estimate level their constructor stores
' in _tipo. Each Copy builds a fresh instance of its own class, so the level comes from New. It
' fills that instance's Elaborazioni with per-item copies, then passes it to CopyProperties.
Imports DormeTo.Hydrology.Runoff.Enums
Imports DormeTo.Hydrology.Runoff.Interfaces

<Serializable> Public Class ElabTcev_Liv0
    Inherits ElabTcev
    Sub New()
        _tipo = TipoStimaTcev.Livello_0
    End Sub
    Public Overrides Function Copy() As IBaseObject
        Dim _t As New ElabTcev_Liv0
        ' Adds each element's Copy result rather than the element itself.
        For Each item In Elaborazioni
            _t.Elaborazioni.Add(item.Copy())
        Next
        ' Runs only after Elaborazioni is filled, with the new instance as target.
        CopyProperties(_t)
        Return _t
    End Function

End Class

<Serializable> Public Class ElabTcev_Liv1
    Inherits ElabTcev
    Sub New()
        _tipo = TipoStimaTcev.Livello_1
    End Sub
    Public Overrides Function Copy() As IBaseObject
        ' Creating ElabTcev_Liv1 here, not the base type, is what keeps the level at Livello_1.
        Dim _t As New ElabTcev_Liv1
        For Each item In Elaborazioni
            _t.Elaborazioni.Add(item.Copy())
        Next
        CopyProperties(_t)
        Return _t
    End Function

End Class
<Serializable> Public Class ElabTcev_Liv2
    Inherits ElabTcev
    Sub New()
        _tipo = TipoStimaTcev.Livello_2
    End Sub
    Public Overrides Function Copy() As IBaseObject
        ' Same pattern, yielding Livello_2 through the constructor.
        Dim _t As New ElabTcev_Liv2
        For Each item In Elaborazioni
            _t.Elaborazioni.Add(item.Copy())
        Next
        CopyProperties(_t)
        Return _t
    End Function

End Class
