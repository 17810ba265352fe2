''' <summary>
''' The About dialog that the About button and the tray menu open: the program's name and version.
''' </summary>
Public Class About

    Private Sub About_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lab_name.Text = My.Application.Info.Title & " " & My.Application.Info.Version.ToString
    End Sub

    Private Sub but_ok_Click(sender As Object, e As EventArgs) Handles but_ok.Click
        Close()
    End Sub
End Class
