''' <summary>
''' Testi nascosti degli editor degli oggetti (k.aud): non sono nel repository e restano vuoti.
''' </summary>
Friend Module k
    Friend Function aud(ByVal id As Integer) As String
        Return String.Empty
    End Function
End Module

''' <summary>
''' Testi di PluvOsservUser: non sono nel repository e restano vuoti.
''' </summary>
Friend Module Strings
    Friend ReadOnly Property DescPluvErrore As String
        Get
            Return String.Empty
        End Get
    End Property

    Friend ReadOnly Property MostraGrafico As String
        Get
            Return String.Empty
        End Get
    End Property

    Friend ReadOnly Property DoubleDot As String
        Get
            Return String.Empty
        End Get
    End Property
End Module

Namespace My
    ''' <summary>
    ''' Testi dell'intestazione di StatGumbelUser: non sono nel repository e restano vuoti.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Friend ReadOnly Property StazioneMisura As String
            Get
                Return String.Empty
            End Get
        End Property

        Friend ReadOnly Property Del As String
            Get
                Return String.Empty
            End Get
        End Property

        Friend ReadOnly Property TipoElab As String
            Get
                Return String.Empty
            End Get
        End Property
    End Class
End Namespace
