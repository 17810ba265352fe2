''' <summary>Jobs 1 and 14: the program started through its entry point, and the tray.</summary>
Public Class StartTests
    Inherits Harness

    <Fact>
    Public Sub StartCentresTheWindowAndShowsThePhoneAndTheDestinations()
        Dim shown As String = Nothing
        RunProgram(Sub(form)
                       shown = form.Invoke(Function() String.Join("|", form.Location.X - (Screen.PrimaryScreen.Bounds.Width - form.Width) \ 2,
                           form.inf_deviceid.Text, form.inf_device.Text, String.Join(",", form.com_dest.Items.Cast(Of String)), form.com_dest.SelectedIndex))
                       form.Invoke(Sub() form.Button1.PerformClick())
                   End Sub)
        Assert.Equal("0|SP4100A1B2C3|Stand-in Phone|/sdcard/,/sdcard/Download/,/mnt/sdcard/|0", shown)
    End Sub

    <Fact>
    Public Sub ClosingHidesToTheTrayAndExitQuits()
        RunProgram(Sub(form)
                       ' Windows raises Resize when Close minimises the window; Mono under Xvfb does not, so the test does.
                       form.Invoke(Sub()
                                       form.Close()
                                       Raise(form, "OnResize", EventArgs.Empty)
                                   End Sub)
                       Assert.False(form.Invoke(Function() form.Visible))
                       Assert.True(form.NotifyIcon1.Visible)
                       Thread.Sleep(1000)
                       Assert.True(ProgramRunning)
                       form.Invoke(Sub() form.ExitToolStripMenuItem.PerformClick())
                   End Sub)
    End Sub
End Class
