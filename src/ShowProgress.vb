Partial Class Mainform
    ''' <summary>
    ''' The progress window that wraps a transfer: it counts the files done and offers Stop, which
    ''' TransferFilesNow checks around each file. TransferFilesNow keeps the UI thread busy, so the
    ''' window runs its own message loop on a thread of its own, from New until Dispose.
    ''' </summary>
    Public Class ShowProgress
        Implements IDisposable

        Private ReadOnly main As Mainform
        Private ReadOnly window_thread As Threading.Thread
        Private ReadOnly window_shown As New Threading.ManualResetEvent(False)

        Public Sub New(ByVal main As Mainform)
            InitializeComponent()
            Me.main = main
            main.progress_filesdone = 0
            window_thread = New Threading.Thread(Sub() Application.Run(Me))
            window_thread.Start()
            window_shown.WaitOne()
        End Sub

        Private Sub ShowProgress_Shown(sender As Object, e As EventArgs) Handles Me.Shown
            timer_count.Start()
            window_shown.Set()
        End Sub

        Private Sub timer_count_Tick(sender As Object, e As EventArgs) Handles timer_count.Tick
            lab_count.Text = main.progress_filesdone & " of " & main.progress_totalfiles & " files done"
        End Sub

        Private Sub but_stop_Click(sender As Object, e As EventArgs) Handles but_stop.Click
            main.StopTransfer = True
        End Sub

        ''' <summary>Closes the window on its own thread and waits for that thread to end.</summary>
        Private Sub CloseWindow() Implements IDisposable.Dispose
            Invoke(New MethodInvoker(AddressOf Close))
            window_thread.Join()
        End Sub
    End Class
End Class
