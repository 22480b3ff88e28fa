Imports System
Imports System.Collections.Generic
Imports System.IO
Imports System.Windows.Forms
Imports System.Runtime.Serialization.Formatters.Binary

Namespace Service.Stazioni
<Serializable()> _
Public Class SelezionePluviografi : Inherits List(Of Pluviografo)

    Friend Sub Save()

        Dim dlg As New SaveFileDialog()

        With dlg
            .Filter = "Dati stazioni di misura (*.szn)|*.szn"
            .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
            .Title = "Salva dati stazioni"
            .FileName = "Dati stazioni"
        End With

        Using dlgHandle As SaveFileDialog = dlg

            If dlgHandle.ShowDialog() = DialogResult.OK Then

                Using stream As Stream = File.Open(dlgHandle.FileName, FileMode.Create, FileAccess.Write, FileShare.None)

                    Dim formatter As New BinaryFormatter()
                    formatter.Serialize(stream, Me)

                End Using

            End If

        End Using

    End Sub

    Friend Shared Function Open() As SelezionePluviografi

        Open = Nothing

        Dim dlg As New OpenFileDialog()

        With dlg
            .Filter = "Dati stazioni di misura (*.szn)|*.szn"
            .Title = "Apri dati stazioni"
            .Multiselect = False
            .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
        End With

        Using dlgHandle As OpenFileDialog = dlg

            If dlgHandle.ShowDialog() = DialogResult.OK Then

                Using stream As Stream = File.Open(dlgHandle.FileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)

                    Dim formatter As New BinaryFormatter()
                    Try
                        Open = DirectCast(formatter.Deserialize(stream), SelezionePluviografi)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, My.Settings.AppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                End Using

            End If

        End Using

    End Function

End Class
End Namespace
