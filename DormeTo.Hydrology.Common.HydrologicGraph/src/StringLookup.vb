' Hidden-string lookups (see README, "Hidden texts"): they return String.Empty.

Friend Module StringLookup
    ''' <summary>
    ''' The id argument is never read, so every id, including negative or unassigned ones, gives the
    ''' same result as GetString.
    ''' </summary>
    Friend Function yu(ByVal id As Integer) As String
        Return String.Empty
    End Function

    Friend Function GetString(ByVal id As Integer) As String
        Return String.Empty
    End Function
End Module

''' <summary>
''' Each field is ReadOnly and set in its declaration, so its value is fixed once the module is
''' first used and no other code can reassign it.
''' </summary>
Friend Module MXSR
    Friend ReadOnly Graph_UserControl_Asse_Setting_Title As String = String.Empty
    Friend ReadOnly Graph_UserControl_Grafico_Setting_Title As String = String.Empty
    Friend ReadOnly Graph_UserControl_Legend_Setting_Title As String = String.Empty
    Friend ReadOnly Graph_UserControl_Serie_Setting_Title As String = String.Empty
    Friend ReadOnly Negative_Height_Stratigraphy_Error As String = String.Empty
End Module

Friend Module XSR
    Friend ReadOnly Graph_Help_Axis As String = String.Empty
    Friend ReadOnly Graph_Help_Legend As String = String.Empty
    Friend ReadOnly Graph_Help_PageGraphic As String = String.Empty
    Friend ReadOnly Graph_Help_Serie_InsertUpdate As String = String.Empty
End Module

Namespace Common
    ''' <summary>
    ''' Declared inside the Common namespace, so callers reach these fields through that namespace.
    ''' </summary>
    Friend Module Descrizioni
        Friend ReadOnly DescrizioneIt0002 As String = String.Empty
        Friend ReadOnly DescrizioneIt0003 As String = String.Empty
    End Module
End Namespace
