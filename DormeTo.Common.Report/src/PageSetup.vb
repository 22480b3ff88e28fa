''' <summary>
''' Margini della pagina in cm, come nelle impostazioni del rapporto.
''' </summary>
Public NotInheritable Class PageSetup

    Public Shared ReadOnly Property MarginLeft As Single
        Get
            Return My.Settings.MarginLeft
        End Get
    End Property

    Public Shared ReadOnly Property MarginRight As Single
        Get
            Return My.Settings.MarginRight
        End Get
    End Property

End Class
