Imports DormeTo.Hydrology.RegioniTcev.Dialogs

Namespace UserControls
''' <summary>
''' Descrizione della zona su una riga, con il pulsante che apre DescrOggetto per modificarla
''' </summary>
Public Class DescrUser
    Private m_Element As Zona

    Public Property Element() As Zona
        Get
            Return m_Element
        End Get

        Set(ByVal Value As Zona)
            m_Element = Value
            If Value IsNot Nothing Then
                TextBoxDescrizione.Text = FormattaDescr(m_Element.Descrizione)
            Else
                TextBoxDescrizione.Text = ""
            End If
        End Set

    End Property

    Private Sub ButtonCambiaDescrizione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCambiaDescrizione.Click
        If (m_Element Is Nothing) Then
            Return
        End If
        Dim descriz As New DescrOggetto(Me.m_Element, 5000)
        descriz.ShowDialog()

        If descriz.DialogResult <> DialogResult.OK Then
            Exit Sub
        End If
        TextBoxDescrizione.Text = FormattaDescr(m_Element.Descrizione)
    End Sub

    ''' <summary>
    ''' Solo la prima riga, seguita da "..." se la descrizione ne ha altre
    ''' </summary>
    Private Function FormattaDescr(ByVal descrizione As String) As String
        If (descrizione = String.Empty) Then
            Return String.Empty
        End If

        If (descrizione.IndexOf(System.Environment.NewLine) <> -1) Then
            Return descrizione.Substring(0, descrizione.IndexOf(System.Environment.NewLine)) + "..."
        End If
        Return descrizione
    End Function
End Class
End Namespace
