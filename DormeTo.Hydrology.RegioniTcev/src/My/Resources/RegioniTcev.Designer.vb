Option Strict On
Option Explicit On

Namespace My.DormeTo_Hydrology_RegioniTcev.My.Resources

    '''<summary>
    '''  Filtri dei file di mappa, nelle risorse della libreria (RegioniTcev.Resources).
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module RegioniTcev

        Friend ReadOnly Property strListaBitmap() As String
            Get
                Return Global.DormeTo.Hydrology.RegioniTcev.My.Resources.Resources.Manager.GetString("strListaBitmap")
            End Get
        End Property

        Friend ReadOnly Property strListaMetafile() As String
            Get
                Return Global.DormeTo.Hydrology.RegioniTcev.My.Resources.Resources.Manager.GetString("strListaMetafile")
            End Get
        End Property
    End Module
End Namespace
