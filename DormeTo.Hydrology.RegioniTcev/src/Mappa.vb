''' <summary>
''' Dialog form that displays a zone's map image: the constructor keeps the Zona before building
''' controls, Load copies its Mappa into PictureBox1 when one exists, and the OK and Cancel handlers
''' set DialogResult and close.
''' </summary>
Public Class Mappa
    Private _zone As Zona

    Public Sub New(ByVal myZone As Zona)
        _zone = myZone
        InitializeComponent()
    End Sub

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Mappa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If _zone.Mappa IsNot Nothing Then
            PictureBox1.Image = _zone.Mappa
        End If
    End Sub

End Class
