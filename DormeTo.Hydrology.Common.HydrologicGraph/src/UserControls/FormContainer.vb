' Hosts one editor user control for a graph element (a series, a graph page, an axis or a legend)
' in a dialog. The constructor picks the editor from the runtime type of the passed object, hands
' the object to it and builds the window title. The Load handler then sizes the window from the
' editor's minimum size and docks the editor into the layout. Help is offered only when the help
' file named on Grafico exists beside the executable. Closing through the close button also saves
' the settings.
Imports System.IO
Imports DormeTo.Hydrology.Common.HydrologicGraph.GraphElements

Namespace UserControls
Public Class FormContainer
    Private UserControlToModify As UserControl
    Private SettingTitle As String

    ''' <summary>
    ''' The type checks run in the order Serie, Grafico, Asse, Legenda; for any other object no
    ''' editor and no title are assigned.
    ''' </summary>
    Public Sub New(graphObject As Object)

        ' Chiamata richiesta dalla finestra di progettazione.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        Dim setSerie = If(TypeOf graphObject Is Serie, True, False)
        If setSerie Then
            Dim value = DirectCast(graphObject, Serie)
            Dim serieControl = New UsrSerie() With {
                                                    .SerieDati = value
                                                    }
            UserControlToModify = serieControl
            ' The title is a resource prefix followed by the series name; an axis gets its type
            ' description and a legend gets the prefix alone.
            SettingTitle = MXSR.Graph_UserControl_Serie_Setting_Title & value.NomeSerie
        Else
            Dim seriePage = If(TypeOf graphObject Is Grafico, True, False)
            If seriePage Then
                Dim value = DirectCast(graphObject, Grafico)
                Dim graphPage As New UsrGrafico With {
                                                     .DatiGrafico = value
                                                     }
                UserControlToModify = graphPage
                SettingTitle = MXSR.Graph_UserControl_Grafico_Setting_Title & value.Titolo
            Else
                Dim isAxis = If(TypeOf graphObject Is Asse, True, False)
                If isAxis Then
                    Dim value = DirectCast(graphObject, Asse)
                    Dim assControl = New UsrAsse() With {
                                                         .AsseGrafico = value
                                                        }
                    UserControlToModify = assControl
                    SettingTitle = MXSR.Graph_UserControl_Asse_Setting_Title & value.DescrizioneTipo
                Else
                    Dim isLegend = If(TypeOf graphObject Is Legenda, True, False)
                    If isLegend Then
                        Dim value As Legenda = DirectCast(graphObject, Legenda)
                        Dim legendControl = New UsrStileLegenda With {
                                                                      .LegendaGrafico = value
                                                                      }
                        UserControlToModify = legendControl
                        SettingTitle = MXSR.Graph_UserControl_Legend_Setting_Title
                    End If
                End If
            End If

        End If

    End Sub
    ''' <summary>
    ''' Both buttons share this handler and are told apart by comparing sender with each button
    ''' instance.
    ''' </summary>
    Private Sub ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseButton.Click, HelpButton.Click
        If sender Is CloseButton Then
            Me.Close()
            ' Settings are saved every time the close button is used, after the form has been
            ' asked to close.
            SettingsAccess.Settings.Save()
        ElseIf sender Is HelpButton Then
            ' The namespace and keyword used here were stored by ConfigureHelp, and the help
            ' button is visible only when that setup succeeded.
            Help.ShowHelp(Me, HelpManager.HelpNamespace, HelpNavigator.TopicId, HelpManager.GetHelpKeyword(Me))
        End If

    End Sub
    Private Sub FormContainer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ConfigureHelp()
        Me.Text = SettingTitle
        ' The client area is the editor's minimum size plus 5 pixels of width and 40 of height;
        ' for example, a 300x200 minimum gives a 305x240 client area.
        Me.ClientSize = New System.Drawing.Size(UserControlToModify.MinimumSize.Width + 5,
                                                UserControlToModify.MinimumSize.Height + 40)
        UserControlToModify.Dock = DockStyle.Fill
        MainLayout.Controls.Add(UserControlToModify)
        MainLayout.SetCellPosition(UserControlToModify, New TableLayoutPanelCellPosition(0, 0))
    End Sub

    Private Sub ConfigureHelp()
        ' Help is enabled only when the file name is not empty and the file exists in the
        ' application startup folder.
        If Not Grafico.HelpFileName = String.Empty AndAlso File.Exists(Path.Combine(Application.StartupPath, Grafico.HelpFileName)) Then
            HelpButton.Visible = True
            HelpManager.HelpNamespace = IO.Path.Combine(Application.StartupPath, Grafico.HelpFileName)
            HelpManager.SetHelpNavigator(Me, HelpNavigator.TopicId)
            ' The help keyword follows the editor type chosen in the constructor, so each kind of
            ' element opens its own topic.
            If TypeOf UserControlToModify Is UsrSerie Then
                HelpManager.SetHelpKeyword(Me, XSR.Graph_Help_Serie_InsertUpdate)
            ElseIf TypeOf UserControlToModify Is UsrGrafico Then
                HelpManager.SetHelpKeyword(Me, XSR.Graph_Help_PageGraphic)
            ElseIf TypeOf UserControlToModify Is UsrAsse Then
                HelpManager.SetHelpKeyword(Me, XSR.Graph_Help_Axis)
            ElseIf TypeOf UserControlToModify Is UsrStileLegenda Then
                HelpManager.SetHelpKeyword(Me, XSR.Graph_Help_Legend)
            End If
        Else
            HelpButton.Visible = False
        End If
    End Sub

    Private Sub ShowNegativeHeightError(ByVal sender As Object, ByVal e As EventArgs)
        MessageBox.Show(MXSR.Negative_Height_Stratigraphy_Error)
    End Sub
End Class
End Namespace
