' Shows results for a Tcev object passed to the constructor and hands that object to the Calcoli1
' control when the form loads. The window is taller for the TCEV distribution than for any other.
Imports DormeTo.HydrologicRisk.Tcev.Enums
Imports DormeTo.Hydrology.Runoff.Common

Namespace Dialogs
Public Class CalcoliStat
    Dim stat As DormeTo.HydrologicRisk.Tcev.Tcev

    Sub New(ByVal stat As DormeTo.HydrologicRisk.Tcev.Tcev)

        InitializeComponent()
        Me.stat = stat
    End Sub


    ''' <summary>
    ''' One handler serves both buttons, and the sender decides between closing with OK and opening
    ''' this form's help topic.
    ''' </summary>
    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click, HelpButton1.Click
        If sender Is OK_Button Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            Help.ShowHelp(Me, Me.HelpProvider1.HelpNamespace, HelpNavigator.Topic, Me.HelpProvider1.GetHelpKeyword(Me))

        End If

    End Sub

    ''' <summary>
    ''' SetTcev uses the stat that the constructor stored, so construction must finish before Load
    ''' runs.
    ''' </summary>
    Private Sub CalcoliStat_Load(sender As System.Object, e As EventArgs) Handles Me.Load
        DormeTo.Hydrology.Runoff.Common.Helper.SetHelp(HelpProvider1)
        Me.Calcoli1.SetTcev(stat)

        If stat.DistribuzioneCorrente = TipoDistribuzione.TCEV Then
            Me.Size = New Size(460, 460)
        Else
            Me.Size = New Size(460, 300)
        End If
    End Sub
End Class
End Namespace
