''' <summary>Jobs 1 and 14: the program started through its entry point, and the tray.</summary>
Public Class StartTests
    Inherits Harness

    <Fact>
    Public Sub StartCentresTheWindowAndShowsThePhoneAndTheDestinations()
        Dim program As Thread = Nothing
        Dim form As Mainform = StartProgram(program)
        Dim shown As String = form.Invoke(Function() String.Join("|", form.Location.X - (Screen.PrimaryScreen.Bounds.Width - form.Width) \ 2,
            form.inf_deviceid.Text, form.inf_device.Text, String.Join(",", form.com_dest.Items.Cast(Of String)), form.com_dest.SelectedIndex))
        form.Invoke(Sub() form.Button1.PerformClick())
        Assert.True(program.Join(10000))
        Assert.Equal("0|SP4100A1B2C3|Stand-in Phone|/sdcard/,/sdcard/Download/,/mnt/sdcard/|0", shown)
    End Sub

    <Fact>
    Public Sub ClosingHidesToTheTrayAndExitQuits()
        Dim program As Thread = Nothing
        Dim form As Mainform = StartProgram(program)
        ' Windows raises Resize when Close minimises the window; Mono under Xvfb does not, so the test does.
        form.Invoke(Sub()
                        form.Close()
                        Raise(form, "OnResize", EventArgs.Empty)
                    End Sub)
        Assert.False(form.Invoke(Function() form.Visible))
        Assert.True(form.NotifyIcon1.Visible)
        Assert.False(program.Join(1000))
        form.Invoke(Sub() form.ExitToolStripMenuItem.PerformClick())
        Assert.True(program.Join(10000))
    End Sub
End Class
