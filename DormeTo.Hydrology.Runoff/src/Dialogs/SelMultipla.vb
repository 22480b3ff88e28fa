' Dialog for ticking several objects in a checklist and writing the ticked ones back into a list
' the caller supplies. On load it lists the given collection and pre-ticks items already in that
' list. OK replaces the list's contents, and Cancel leaves the list untouched.
Imports DormeTo.Hydrology.Runoff.Interfaces
Imports DormeTo.Hydrology.Runoff.Common
Namespace Dialogs
Public Class SelMultipla

    Private oElenco As System.Collections.IEnumerable
    Private oSelezione As IList(Of IBaseObject)
    Private par As IBaseObject
    Public Sub New(ByVal elenco As System.Collections.IEnumerable, ByVal sel As IList(Of IBaseObject), ByVal parent As IBaseObject)
        Me.InitializeComponent()
        oElenco = elenco
        oSelezione = sel
        Me.par = parent
    End Sub
    ''' <summary>
    ''' Returns the same list instance that was passed to the constructor, so callers already
    ''' holding it see the result too.
    ''' </summary>
    Public ReadOnly Property Selezione As IList(Of IBaseObject)
        Get
            Return Me.oSelezione
        End Get
    End Property
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        ' Clearing first makes the ticked items replace the earlier selection rather than add to
        ' it.
        oSelezione.Clear()
        For Each elem As IBaseObject In Me.CheckedListBox1.CheckedItems
            oSelezione.Add(elem)
        Next
        Me.Close()
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub SelMultipla_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For Each elem As IBaseObject In oElenco
            ' The parent object, compared by reference, is never offered as a choice.
            If elem IsNot par Then
                Me.CheckedListBox1.Items.Add(elem, oSelezione.Contains(elem))
            End If
        Next
    End Sub
    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles PictureBox1.Paint
        Helper.DrawWindowTitle(e.Graphics, "SelMultipla")
    End Sub
End Class
End Namespace
