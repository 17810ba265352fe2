''' <summary>Jobs 2 and 11, and the rules of the phone's details, against the stand-in phone.</summary>
Public Class PhoneTests
    Inherits Harness

    <Fact>
    Public Sub TheStartShowsEveryDetailOfThePhoneAndLogsIt()
        Dim form As Mainform = Loaded()
        ' The expected values come from the phone's first state. /system is 1610612736 bytes,
        ' which is 1536 MB, and framework.jar takes 851862323 bytes, about 812.4 MB. The card is
        ' 12 GB, and the 2791728742-byte video is about 2.6 GB. There is one app in /data/app and
        ' three in /system/app.
        Assert.Equal({"SP4100A1B2C3", "Yes", "85 %", "Stand-in Phone", "4.1.2", "armeabi-v7a", "1", "3", "812.4 / 1536 MB", "2.6 / 12 GB"},
            {form.inf_deviceid.Text, form.inf_rooted.Text, form.inf_battery.Text, form.inf_device.Text, form.inf_android.Text, form.inf_cpu.Text,
             form.inf_userapps.Text, form.inf_sysapps.Text, form.inf_sysspace.Text, form.inf_sdspace.Text})
        Assert.Contains("Device Stand-in Phone is connected", My.Forms.log.txt_log.Text)
    End Sub

    <Fact>
    Public Sub RefreshShowsALowBatteryInRedNoRootAndTheModelWhenNoDisplayModel()
        Dim form As Mainform = Loaded()
        ' The changes are made after the load, so they only show after Refresh, which reads the
        ' phone again.
        SetProp("stub.battery", "15")
        SetProp("stub.root", "0")
        ' With the display model empty, the name falls back to ro.product.model.
        SetProp("ro.product.display.model", "")
        form.but_refresh.PerformClick()
        Assert.Equal({"15 %", "No", "SP-4100"}, {form.inf_battery.Text, form.inf_rooted.Text, form.inf_device.Text})
        Assert.Equal(Color.Red, form.inf_battery.ForeColor)
    End Sub

    <Fact>
    Public Sub WithNoPhoneEveryFieldShowsNA()
        ' The phone is detached before the form loads, so the start finds no device.
        SetProp("stub.attached", "0")
        Dim form As Mainform = Loaded()
        Assert.All({form.inf_deviceid, form.inf_rooted, form.inf_battery, form.inf_device, form.inf_android, form.inf_cpu,
                    form.inf_userapps, form.inf_sysapps, form.inf_sysspace, form.inf_sdspace}, Sub(field) Assert.Equal("NA", field.Text))
    End Sub

    <Fact>
    Public Sub RemountRebootAndRecoveryReachThePhone()
        ' Clicking these buttons with no phone attached must not reach it. reboots.txt ends up
        ' with only the two later lines.
        SetProp("stub.attached", "0")
        Dim form As Mainform = Loaded()
        form.but_remount.PerformClick()
        form.but_reboot.PerformClick()
        form.but_recovery.PerformClick()
        SetProp("stub.attached", "1")
        ' Refresh is needed so the form picks up the phone that was attached after it loaded.
        form.but_refresh.PerformClick()
        form.but_remount.PerformClick()
        Assert.Contains("stub.system=rw", File.ReadAllLines(Path.Combine(Phone, "phone.prop")))
        form.but_reboot.PerformClick()
        form.but_recovery.PerformClick()
        Assert.Equal({"reboot", "reboot recovery"}, File.ReadAllLines(Path.Combine(Phone, "reboots.txt")))
    End Sub

    <Fact>
    Public Sub GetSpaceScalesGMAndKToMB()
        ' The /data folder already exists, because the constructor's "adb devices" seeded the
        ' phone. The 716800-byte file shows in df as 700K, and this test expects 1 from GetSpace.
        File.WriteAllBytes(OnPhone("/data/notes.db"), New Byte(700 * 1024 - 1) {})
        Using form As New Mainform
            Assert.Equal(1536.0, CDbl(form.GetSpace("system", "total")))
            ' 1536 MB minus about 812.4 MB used leaves 723.6 MB.
            Assert.Equal(723.6, CDbl(form.GetSpace("system", "free")))
            Assert.Equal(1.0, CDbl(form.GetSpace("data", "used")))
        End Using
    End Sub

    <Fact>
    Public Sub GetSpaceFindsTheExternalCardByAndroidVersion()
        ' 2 GB, 3 GB and 4 GB are 2048, 3072 and 4096 MB. Each mount point gets a different size,
        ' so the result shows which one GetSpace asked df about for each Android version.
        SetProp("stub.df./extSdCard", "2147483648")
        SetProp("stub.df./mnt/sdcard/external_sd", "3221225472")
        SetProp("stub.df./mnt/emmc", "4294967296")
        Using form As New Mainform
            Assert.Equal({"2048", "3072", "4096", "4096"}, {"4.1.2", "2.3.6", "4.0.4", "5.0"}.Select(Function(v) form.GetSpace("extsd", "total", v)).ToArray())
        End Using
    End Sub
End Class
