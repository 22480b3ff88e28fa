''' <summary>
''' Mutable integer X and Y pair, a value type visible only inside its assembly.
''' </summary>
Friend Structure Point2
    Public X As Integer
    Public Y As Integer
End Structure
