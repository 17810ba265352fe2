''' <summary>Jobs 5 to 8: transfers and installs to the stand-in phone, and the rules they rest on.</summary>
Public Class TransferTests
    Inherits Harness

    ''' <summary>
    ''' Index 1 is /sdcard/Download/, the second entry loaded from destlist.txt, yet the files are
    ''' looked for under /mnt/sdcard/Download, the folder OnPhone resolves for that choice.
    ''' </summary>
    <Fact>
    Public Sub TransferPushesEveryFileToTheChosenFolderAndTicksItsRow()
        Dim form As Mainform = Loaded()
        form.com_dest.SelectedIndex = 1
        Drop(form, LocalFile("a.txt", 10), LocalFile("b.txt", 20))
        form.but_transfer.PerformClick()
        Assert.True(File.Exists(OnPhone("/mnt/sdcard/Download/a.txt")) AndAlso File.Exists(OnPhone("/mnt/sdcard/Download/b.txt")))
        Assert.All(form.ListViewapk.Items.Cast(Of ListViewItem), Sub(row) Assert.True(row.Checked))
    End Sub

    <Fact>
    Public Sub NoDestinationOrOneThatIsNoFolderOnThePhoneGivesAMessage()
        Dim form As Mainform = Loaded()
        Drop(form, LocalFile("a.txt", 10))
        File.WriteAllText(OnPhone("/mnt/sdcard/Download/seen.txt"), "")
        form.com_dest.Items.AddRange({"sdcard/Download/", "/sdcard/Download/seen.txt", "/sdcard/Nowhere/"})
        ' After AddRange the list holds the three loaded entries plus three more, so 3, 4 and 5
        ' are the path without a leading slash, the existing file and the missing folder, while -1
        ' means nothing is selected.
        For Each pick As Integer In {-1, 3, 4, 5}
            form.com_dest.SelectedIndex = pick
            ' Answer is set up before the click so the message box gets OK and its text comes
            ' back; each pick needs its own Answer because each click shows one message.
            Dim message As Task(Of String) = Answer(DialogResult.OK)
            form.but_transfer.PerformClick()
            Assert.Equal(If(pick = -1, "No destination has been selected", "Destination selected is not valid or does not excists"), message.Result)
        Next
        ' None of the four picks may send the file or tick its row.
        Assert.False(File.Exists(OnPhone("/mnt/sdcard/Download/a.txt")))
        Assert.False(form.ListViewapk.Items(0).Checked)
    End Sub

    <Fact>
    Public Sub InstallModeInstallsEveryApkAndRefreshCountsIt()
        Dim form As Mainform = Loaded()
        ' Choosing install mode relabels the transfer button, so the label is checked before any
        ' file is dropped.
        form.rad_apkinstall.Checked = True
        Assert.Equal("Install", form.but_transfer.Text)
        ' The text file rides along to show install mode does not stop on it; only game.apk is
        ' checked under /data/app, and the refresh writes the user app count into inf_userapps.
        Drop(form, LocalFile("game.apk", 100), LocalFile("readme.txt", 10))
        form.but_transfer.PerformClick()
        form.but_refresh.PerformClick()
        Assert.Equal("2", form.inf_userapps.Text)
        Assert.True(File.Exists(OnPhone("/data/app/game.apk")))
    End Sub

    <Fact>
    Public Sub SystemInstallRefusesNamesWithSpacesAndCopiesOthersIntoSystemApp()
        Dim form As Mainform = Loaded()
        form.rad_apkinstall.Checked = True
        form.chk_installsystem.Checked = True
        ' Remount is clicked before the transfer because the system install writes into
        ' /system/app.
        form.but_remount.PerformClick()
        ' The spaced name sits between two good ones, so the row ticks True, False, True show one
        ' refusal skips that file and the rest still install.
        Drop(form, LocalFile("Tool.apk", 100), LocalFile("My Game.apk", 100), LocalFile("Kit.apk", 100))
        Dim refusal As Task(Of String) = Answer(DialogResult.OK)
        form.but_transfer.PerformClick()
        Assert.Equal("No spaces allowed in system APK files", refusal.Result)
        Assert.False(File.Exists(OnPhone("/system/app/My Game.apk")))
        Assert.True(File.Exists(OnPhone("/system/app/Tool.apk")))
        Assert.Equal({True, False, True}, form.ListViewapk.Items.Cast(Of ListViewItem).Select(Function(row) row.Checked))
    End Sub

    <Fact>
    Public Sub AutoTransferSendsADroppedFileAtOnce()
        Dim form As Mainform = Loaded()
        ' No destination is picked here, yet the file lands in /mnt/sdcard, the same folder the
        ' stop test expects from a plain transfer.
        form.chk_autotransfer.Checked = True
        Drop(form, LocalFile("a.txt", 10))
        Assert.True(File.Exists(OnPhone("/mnt/sdcard/a.txt")))
    End Sub

    <Fact>
    Public Sub StopEndsTheTransferEarlyAndNotTheNextOne()
        Dim form As Mainform = Loaded()
        Drop(form, {"a", "b", "c"}.Select(Function(name) LocalFile(name & ".txt", 10)).ToArray())
        ' WhenShown waits for the progress window and presses its stop button as soon as it shows,
        ' so the first transfer ends before c.txt is pushed.
        Dim stopped As Task(Of String) = WhenShown("ShowProgress", Function(progress)
                                                                       DirectCast(progress, Mainform.ShowProgress).but_stop.PerformClick()
                                                                       Return ""
                                                                   End Function)
        form.but_transfer.PerformClick()
        ' Waiting here makes sure the stop click has run before the phone is checked.
        stopped.Wait()
        Assert.False(File.Exists(OnPhone("/mnt/sdcard/c.txt")))
        ' This second click gets no stop, so all three files must arrive: the stop from the first
        ' transfer must not carry over.
        form.but_transfer.PerformClick()
        Assert.All({"a", "b", "c"}, Sub(name) Assert.True(File.Exists(OnPhone("/mnt/sdcard/" & name & ".txt"))))
    End Sub

    <Fact>
    Public Sub AutoClearSendsAllFilesAndEmptiesTheList()
        Dim form As Mainform = Loaded()
        ' The list may only empty after the transfer, since all three files must still reach the
        ' phone.
        form.chk_autoclear.Checked = True
        Drop(form, {"a", "b", "c"}.Select(Function(name) LocalFile(name & ".txt", 10)).ToArray())
        form.but_transfer.PerformClick()
        Assert.Equal(0, form.ListViewapk.Items.Count)
        Assert.All({"a", "b", "c"}, Sub(name) Assert.True(File.Exists(OnPhone("/mnt/sdcard/" & name & ".txt"))))
    End Sub
End Class
