' Shows the first line of an IDescription element's Descrizione text and lets the user edit it
' through the DescrOggetto dialog, refreshing the summary only when the dialog returns OK.
Imports DormeTo.Hydrology.Runoff.Interfaces
Imports DormeTo.Hydrology.Runoff.Dialogs

Namespace UserControls
Public Class DescrUser
    Private m_Element As IDescription

    Public Property Element() As IDescription
        Get
            Return m_Element
        End Get

        Set(ByVal Value As IDescription)
            m_Element = Value
            ' Assigning Nothing clears the box, so the control can be unbound.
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
        Dim descriz As New DormeTo.Hydrology.Runoff.Dialogs.DescrOggetto(Me.m_Element, 5000)
        descriz.ShowDialog()
        descriz.Dispose()

        ' On any result other than OK the box keeps its previous text.
        If descriz.DialogResult <> DialogResult.OK Then
            Exit Sub
        End If
        TextBoxDescrizione.Text = FormattaDescr(m_Element.Descrizione)
    End Sub

    Private Function FormattaDescr(ByVal descrizione As String) As String

        ' VB string equality treats Nothing as equal to String.Empty, so a null description also
        ' returns an empty string.
        If (descrizione = String.Empty) Then
            Return String.Empty
        End If

        ' Only the first line is kept, with "..." appended, e.g. "Basin A" + NewLine + "notes"
        ' becomes "Basin A...".
        If (descrizione.IndexOf(System.Environment.NewLine) <> -1) Then
            Return descrizione.Substring(0, descrizione.IndexOf(System.Environment.NewLine)) + "..."
        End If
        Return descrizione
    End Function
End Class
End Namespace
