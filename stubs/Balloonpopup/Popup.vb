' Stand-in for tools\Balloonpopup.exe: shows the title and the text it is given for a few seconds,
' then exits.
Public Class Popup
    Shared Sub Main(ByVal args() As String)
        Dim shown As New Popup
        shown.Text = args(0)
        shown.lab_text.Text = args(1)
        Application.Run(shown)
    End Sub

    Private Sub timer_close_Tick(sender As Object, e As EventArgs) Handles timer_close.Tick
        Close()
    End Sub
End Class
