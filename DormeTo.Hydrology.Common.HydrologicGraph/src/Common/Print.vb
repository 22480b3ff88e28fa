' Wraps the Windows Forms print preview, page setup and print dialogs around the PrintedPage
' document of one Grafico. Each public method reads PrintedPage afresh when called, so it acts on
' whatever document the graph holds at that moment. Preview and setup catch any exception and show
' its message in an error box. ShowPrintDialog catches nothing, so its exceptions reach the
' caller.
Imports System.Windows.Forms.DialogResult
Imports System.Drawing.Printing


Namespace Common
Public Class Print

    Dim _g As Grafico

    Private WithEvents PrintPreviewDialog1 As PrintPreviewDialog
    Private WithEvents PageSetupDialog1 As PageSetupDialog
    Private WithEvents PrintDialog1 As PrintDialog

    ''' <summary>
    ''' The dialogs are built once here and reused on every call; the preview window starts hidden
    ''' with a 400 by 300 client area.
    ''' </summary>
    Public Sub New(ByVal g As Grafico)
        _g = g

        Me.PrintPreviewDialog1 = New PrintPreviewDialog

        Me.PrintPreviewDialog1.Name = StringLookup.GetString(6786)
        Me.PrintDialog1 = New PrintDialog
        Me.PrintDialog1.UseEXDialog = True
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Visible = False
        Me.PageSetupDialog1 = New PageSetupDialog

        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.Icon = My.Resources.IconResource
        Me.PrintPreviewDialog1.Enabled = True

    End Sub

    Public Sub PrintPreview()
        Try
            Me.PrintPreviewDialog1.Document = _g.PrintedPage
            Me.PrintPreviewDialog1.ShowDialog()

        Catch ex As InvalidPrinterException
            ' A printer error gets the same box and caption as any other exception.
            MessageBox.Show(ex.Message, StringLookup.GetString(6806), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Catch ex As Exception
            MessageBox.Show(ex.Message, StringLookup.GetString(6806), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub

    Public Sub PrintSetup()
        Try
            Me.PageSetupDialog1.Document = _g.PrintedPage
            ' Seeded with the document's current settings so the dialog opens showing them.
            Me.PageSetupDialog1.PageSettings = _g.PrintedPage.DefaultPageSettings
            Me.PageSetupDialog1.PrinterSettings = _g.PrintedPage.PrinterSettings
            ' Settings are copied back only on OK; Cancel leaves the document unchanged.
            If Me.PageSetupDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                _g.PrintedPage.DefaultPageSettings = Me.PageSetupDialog1.PageSettings
                _g.PrintedPage.PrinterSettings = Me.PageSetupDialog1.PrinterSettings
            End If
        Catch ex As InvalidPrinterException
            MessageBox.Show(ex.Message, StringLookup.GetString(6833), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Catch ex As Exception
            MessageBox.Show(ex.Message, StringLookup.GetString(6833), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub

    Public Sub ShowPrintDialog()
        Me.PrintDialog1.Document = _g.PrintedPage
        If Me.PrintDialog1.ShowDialog = DialogResult.OK Then
            ' Printing starts only after the user confirms with OK.
            _g.PrintedPage.Print()
        End If
    End Sub

End Class
End Namespace
