Namespace Dialogs
Friend Class Credenziali

  ''' <summary>
  ''' Credenziali immesse dall'utente; DataLink le verifica col servizio solo dopo OK.
  ''' </summary>
  Public ReadOnly Property UserID() As String
    Get
      Return TextBoxUserID.Text
    End Get
  End Property

  Public ReadOnly Property Password() As String
    Get
      Return TextBoxPassword.Text
    End Get
  End Property

End Class
End Namespace
