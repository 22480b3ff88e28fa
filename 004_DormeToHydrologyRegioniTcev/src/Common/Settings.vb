Namespace Common
    ''' <summary>
    ''' Impostazioni della libreria
    ''' </summary>
    Friend NotInheritable Class Settings
        Friend Shared ReadOnly Property tp As My.MySettings
            Get
                Return My.MySettings.Default
            End Get
        End Property
    End Class
End Namespace
