''' <summary>
''' Richiesta delle credenziali dell'utente per il servizio di attivazione e per quello delle stazioni (AlroNix.HydroService).
''' </summary>
Public Class Credenziali

    Public ReadOnly Property UserID As String
        Get
            Return TextBoxUserID.Text
        End Get
    End Property

    Public ReadOnly Property Password As String
        Get
            Return TextBoxPassword.Text
        End Get
    End Property

End Class
