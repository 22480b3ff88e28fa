' A Windows Forms dialog for maintaining the zones held in a Regioni collection. The constructor
' loads the default collection, or creates and saves a new one, and that one instance is shared by
' every handler and exposed through Dati. The list view is rebuilt from Elenco after each add,
' delete or edit, and each item carries its Zona in Tag so handlers can get from a row back to the
' data. Changes are saved by the OK button, or through a Yes/No/Cancel prompt when the form is
' closed any other way.
Imports DormeTo.Hydrology.RegioniTcev.My

Namespace Dialogs
    Public Partial Class RgnManager

#Region "Member Data"
        Private m_Datas As Regioni
        ''' <summary>
        ''' Set once OK or Cancel has already decided how the dialog ends, so FormClosing skips the
        ''' save prompt.
        ''' </summary>
        Private MsgSave As Boolean
#End Region

#Region "Constructors"
        Public Sub New()

            ' This call is required by the designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.

            m_Datas = Regioni.LoadDefault()
            ' A missing default collection is replaced by a new instance, which is written out at
            ' once so a later load can find it.
            If m_Datas Is Nothing Then
                m_Datas = New Regioni()
                m_Datas.Save()
            End If

            MsgSave = False

        End Sub
#End Region

#Region "Public Read Only Properties"
        Public ReadOnly Property Dati As Regioni
            Get
                ' Returns the live instance the dialog edits, so after Cancel it still holds the
                ' unsaved in-memory changes.
                Return m_Datas
            End Get
        End Property
#End Region

#Region "Private Events Handlers"
        Private Sub RgnManager_Load(ByVal sender As Object,
                                    ByVal e As System.EventArgs) Handles MyBase.Load


            UpDateListView()
            m_SetEnable()

        End Sub

        Private Sub Handle_ButtonClick(ByVal sender As Object,
                                       ByVal e As System.EventArgs) Handles OkButton.Click,
                                                                            CancelButton.Click
            If sender Is Me.OkButton Then
                m_Datas.Save()
            End If
            ' Setting the flag before Close means Cancel closes without asking and without saving.
            MsgSave = True
            Me.Close()

        End Sub
        Private Sub RgnManager_FormClosing(sender As Object,
                                           e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
            If Not MsgSave Then
                ' Yes saves and closes, No closes without saving, and only Cancel keeps the form
                ' open.
                e.Cancel = AskForSave() = System.Windows.Forms.DialogResult.Cancel
            End If
        End Sub
        Private Function AskForSave() As System.Windows.Forms.DialogResult
            Dim iResult As DialogResult
            iResult = MessageBox.Show("Tutte le modifiche non salvate saranno perse." & vbCrLf & "Vuoi salvare i dati?", "Salva Modelli", System.Windows.Forms.MessageBoxButtons.YesNoCancel, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1)

            Select Case iResult
                Case System.Windows.Forms.DialogResult.Yes
                    m_Datas.Save()
                    Return iResult
            End Select

            Return iResult
        End Function
#End Region

        Private Sub UpDateListView()
            Me.ZoneListView.Items.Clear()
            For Each zona As Zona In m_Datas.Elenco
                Dim li As ListViewItem = New ListViewItem(zona.Nome)
                li.ImageIndex = 0
                ' The Tag lets SelezionaZona and the button handlers recover the Zona behind a
                ' row.
                li.Tag = zona
                Me.ZoneListView.Items.Add(li)
            Next
        End Sub

        Private Sub SelezionaZona(ByVal zona As Zona)
            For Each li As ListViewItem In Me.ZoneListView.Items
                ' Matching is by reference, so the row found after a rebuild is the one for the
                ' same object that was edited.
                If CType(li.Tag, Zona) Is zona Then
                    Me.ZoneListView.Select()
                    li.Selected = True
                    Exit Sub
                End If
            Next
        End Sub

        Private Sub ZoneListView_KeyUp(ByVal sender As Object,
                                       ByVal e As System.Windows.Forms.KeyEventArgs) Handles ZoneListView.KeyUp
            If e.KeyCode = Keys.Delete Then
                ' Delete goes through the same click handler as the button, so it gets the same
                ' confirmation.
                Me.DelZonaButton.PerformClick()
            End If
        End Sub

        Private Sub ZoneListView_MouseDoubleClick(ByVal sender As Object,
                                                  ByVal e As System.Windows.Forms.MouseEventArgs) Handles ZoneListView.MouseDoubleClick

            Dim li As ListViewItem = ZoneListView.GetItemAt(e.Location.X, e.Location.Y)
            ' A double click on empty space returns no item and does nothing.
            If li Is Nothing Then Exit Sub
            m_EditZona(CType(li.Tag, Zona))

        End Sub

        Private Sub m_EditZona(ByVal zona As Zona)
            Dim zonaBox As New EditZona(zona)
            With zonaBox
                .ShowDialog(Me)
            End With
            ' The list is rebuilt because the edit may have changed the zone's name, and then the
            ' edited zone is selected again.
            UpDateListView()
            SelezionaZona(zona)
        End Sub

        Private Sub m_SetEnable()
            Me.DelZonaButton.Enabled = Me.ZoneListView.SelectedItems.Count > 0
            ' Edit needs exactly one selection, while Delete works on any number of selected rows.
            Me.EditZonaButton.Enabled = Me.ZoneListView.SelectedItems.Count = 1
        End Sub

        Private Sub ZoneListView_SelectedIndexChanged(ByVal sender As Object,
                                                      ByVal e As System.EventArgs) Handles ZoneListView.SelectedIndexChanged
            m_SetEnable()

        End Sub

        Private Sub m_HandleClick(ByVal sender As Object,
                                  ByVal e As EventArgs) Handles AddZonaButton.Click,
                                                                           DelZonaButton.Click,
                                                                           EditZonaButton.Click


            If sender Is Me.AddZonaButton Then
                Dim zona As Zona = m_Datas.AddZona()
                UpDateListView()
            ElseIf sender Is Me.DelZonaButton Then
                Dim iResult As DialogResult
                iResult = MessageBox.Show("Sei sicuro di voler rimuovere la regione selezionata?", "Elimina Zona", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button2)
                If iResult = System.Windows.Forms.DialogResult.Yes Then
                    For Each li As ListViewItem In Me.ZoneListView.SelectedItems
                        ' Only Elenco changes inside the loop, so the SelectedItems being
                        ' enumerated stay intact until the rebuild.
                        m_Datas.Elenco.Remove(CType(li.Tag, Zona))
                    Next
                    UpDateListView()
                    ' The rebuilt list has no selection, so the button states are refreshed to
                    ' match.
                    m_SetEnable()
                End If
            ElseIf sender Is Me.EditZonaButton Then
                If Me.ZoneListView.SelectedItems.Count > 0 Then
                    ' The Edit button is enabled only for a single selection, so the first
                    ' selected row is the one to edit.
                    Dim zona As Zona = CType(Me.ZoneListView.SelectedItems(0).Tag, Zona)
                    m_EditZona(zona)

                End If
            End If

        End Sub
    End Class
End Namespace
