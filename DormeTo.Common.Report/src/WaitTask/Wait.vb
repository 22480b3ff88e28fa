Imports System.Threading

Namespace Global.AlroNix.Common.WaitTask

  ''' <summary>
  ''' Finestra di attesa su un thread proprio (stazioni di AlroNix.HydroService, rapporti), così resta visibile mentre il thread chiamante è
  ''' occupato. ShowWait la apre e restituisce il thread; HideWait la chiude.
  ''' </summary>
  Public NotInheritable Class Wait

    Private Shared ReadOnly _finestre As New Dictionary(Of Thread, Form)

    Public Shared Function ShowWait(ByVal messaggio As String) As Thread
      Dim pronta As New ManualResetEvent(False)
      Dim th As New Thread(Sub()
                             Dim f As New Form With {.FormBorderStyle = FormBorderStyle.FixedSingle, .ControlBox = False, .ShowInTaskbar = False, .TopMost = True,
                                                     .StartPosition = FormStartPosition.CenterScreen, .ClientSize = New Size(300, 60)}
                             f.Controls.Add(New Label With {.Text = messaggio, .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter})
                             AddHandler f.Shown, Sub() pronta.Set()
                             SyncLock _finestre
                               _finestre(Thread.CurrentThread) = f
                             End SyncLock
                             Application.Run(f)
                           End Sub)
      th.IsBackground = True
      th.SetApartmentState(ApartmentState.STA)
      th.Start()
      ' Returns once the window is shown, so HideWait always finds it.
      pronta.WaitOne()
      Return th
    End Function

    ''' <summary>
    ''' Chiude la finestra del thread dopo averne mostrato lo stato finale, e attende il thread.
    ''' </summary>
    Public Shared Sub HideWait(ByVal th As Thread, ByVal stato As String)
      Dim f As Form
      SyncLock _finestre
        f = _finestre(th)
        _finestre.Remove(th)
      End SyncLock
      f.Invoke(Sub()
                 f.Controls(0).Text = stato
                 f.Close()
               End Sub)
      th.Join()
    End Sub

  End Class

End Namespace
