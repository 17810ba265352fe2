' Main window of a desktop tool that works with one connected Android device through the
' RegawMOD.Android ADB wrapper. It shows the device's details, collects dropped files in a list,
' and then either pushes them to a device folder or installs APKs. RefreshDevice fills the shared
' android and device fields, and the reboot buttons and TransferFilesNow reuse them. Each
' ListViewapk row keeps the full local path in column 0, which UpdateListTotals and
' TransferFilesNow read back, followed by the name, size, extension and an "X" cell that MouseDown
' treats as a remove button. Loading runs RefreshForm, which must load destlist.txt before
' GetSettings restores the saved destination index. Closing the window hides it in the tray unless
' the exit path set DoReallyExit first.
Imports Microsoft.Win32
Imports System.ComponentModel
Imports RegawMOD.Android
Imports System.Text.RegularExpressions
Imports System.IO


Public Class Mainform
    ''' <summary>
    ''' Controller singleton taken from AndroidController.Instance on every RefreshDevice;
    ''' FormClosed disposes it.
    ''' </summary>
    Dim android As AndroidController
    ''' <summary>
    ''' First connected device; it stays Nothing until RefreshDevice finds one, which is why the
    ''' reboot and remount buttons test it first.
    ''' </summary>
    Dim device As Device
    ''' <summary>
    ''' Holds the connected-device count converted to text; it is set only when a device is present.
    ''' </summary>
    Public noofdevices As String
    Dim deviceserial As String
    ''' <summary>
    ''' TransferFilesNow sets the total to the list's item count and adds one to the done count for
    ''' every item it handles, including failed and skipped ones.
    ''' </summary>
    Dim progress_totalfiles As Integer = 0
    Dim progress_filesdone As Integer = 0
    ''' <summary>
    ''' Public so other code can ask a running transfer to stop; it is checked before and after each
    ''' item, and TransferFilesNow clears it when the loop ends.
    ''' </summary>
    Public StopTransfer As Boolean = False
    ''' <summary>
    ''' Set by the Exit button and the Exit menu item just before Application.Exit, so that
    ''' FormClosing lets the close go through instead of minimizing.
    ''' </summary>
    Dim DoReallyExit As Boolean = False


    ''' <summary>
    ''' Any exception here is swallowed, so a controller that was never created does not stop the
    ''' shutdown.
    ''' </summary>
    Private Sub Mainform_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try

            android.Dispose()
            Application.Exit()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Closing is cancelled and the window minimizes to the tray unless DoReallyExit was set first
    ''' or Windows is shutting down.
    ''' Application.Exit also passes through here.
    ''' </summary>
    Private Sub Mainform_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Because Or evaluates both sides, the close reason is always read. The tray icon is
        ' disposed so that it does not stay behind after the process ends.
        If DoReallyExit Or e.CloseReason = CloseReason.WindowsShutDown Then
            NotifyIcon1.Dispose()
        Else
            ' Minimizing raises Resize, which hides the window and shows the tray icon; cancelling
            ' the event keeps the process alive.
            Me.WindowState = FormWindowState.Minimized
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Only a change to the minimized state is handled. The form is restored from the tray by
    ''' double-clicking the icon or by the Open menu item.
    ''' </summary>
    Private Sub Mainform_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If Me.WindowState = FormWindowState.Minimized Then
            Me.ShowInTaskbar = False
            Me.Hide()
            Me.NotifyIcon1.Visible = True
        End If
    End Sub

    Private Sub NotifyIcon1_DoubleClick(sender As Object, e As EventArgs) Handles NotifyIcon1.DoubleClick
        Me.Show()
        Me.WindowState = FormWindowState.Normal

    End Sub

    ''' <summary>
    ''' Adds an extra class style bit to the window's creation parameters, on top of whatever the
    ''' base form already requests.
    ''' </summary>
    Protected Overloads Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim param As CreateParams = MyBase.CreateParams
            param.ClassStyle = param.ClassStyle Or &H20000
            Return param
        End Get
    End Property

    Public Sub Mainform_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        RefreshForm(Me)

    End Sub

    Private Sub Mainform_LocationChanged(sender As Object, e As EventArgs) Handles Me.LocationChanged
        ' Keeps the log window 5 pixels below the bottom edge of the main form whenever the main
        ' form moves.
        log.Location = New Point(Me.Location.X, Me.Location.Y + Me.Height + 5)
    End Sub

    ''/////////////////////////////////////////////////////////////////////////////////
    ''///////////////////////////////// Function 
    ''/////////////////////////////////////////////////////////////////////////////////
    Public Shared Sub setup_look_n_feel(ByVal obj As Object)
        ' The parameter is late bound, so any object with Width, Height and Location works. For
        ' example, a 600x400 form on a 1920x1080 screen is placed at (660, 340).
        Dim pt As Point
        pt = New Point()

        pt.X = (Screen.PrimaryScreen.Bounds.Size.Width / 2) - (obj.Width / 2)
        pt.Y = (Screen.PrimaryScreen.Bounds.Size.Height / 2) - (obj.Height / 2)
        obj.Location = pt

    End Sub
    ''' <summary>
    ''' The order matters: the form is centred, the device read, the destination list loaded, and
    ''' then GetSettings applies the saved destination index, which needs the list items to exist.
    ''' GetSettings is Shared and writes to the default Mainform instance, not to Mainfrm. Errors
    ''' are logged and "" is returned in every case.
    ''' </summary>
    Public Function RefreshForm(ByVal Mainfrm As Object)
        Try
            setup_look_n_feel(Mainfrm)
            RefreshDevice()
            RefreshDestList()
            GetSettings()
            Return ""
        Catch ex As Exception
            AddLog("ERROR : " & ex.Message)
            Return ""
        End Try
    End Function
    Public Function RefreshDestList()
        Try
            ' destlist.txt sits next to the executable and holds one device path per line. Blank
            ' lines become empty entries in the combo box.
            Dim destfile As String = Application.StartupPath & "\destlist.txt"
            If File.Exists(destfile) Then
                Dim SR As StreamReader = New StreamReader(destfile)
                Dim Line As String

                ' The combo box is cleared only after the file is found, so a missing file leaves
                ' the previous entries in place.
                com_dest.Items.Clear()
                Do While SR.Peek <> -1
                    Line = SR.ReadLine()
                    com_dest.Items.Add(Line)
                Loop
                SR.Close()
                SR.Dispose()
            Else
                MsgBox(destfile & " Does Not Exist")

            End If
            Return ""
        Catch ex As Exception
            ' Read failures are silent here; only a missing file is reported to the user.
            Return ""
        End Try
    End Function
    Public Function RefreshDevice()
        ' Only the first connected device is used, even when several are attached. With no device,
        ' every info label reads "NA".
        Try
            android = RegawMOD.Android.AndroidController.Instance
            android.UpdateDeviceList()

            If android.HasConnectedDevices Then
                ' This local variable hides the field of the same name; the field is set through
                ' Me.deviceserial.
                Dim deviceserial As String = ""
                android.UpdateDeviceList()
                deviceserial = android.ConnectedDevices(0)

                device = android.GetConnectedDevice(deviceserial)
                Me.deviceserial = device.SerialNumber
                Dim devicename As String = device.BuildProp.GetProp("ro.product.display.model")
                ' In VB a Nothing string compares equal to "", so either case falls back to the
                ' generic model property.
                If devicename Is Nothing Or devicename = "" Then
                    devicename = device.BuildProp.GetProp("ro.product.model")
                End If
                AddLog("Device " & devicename & " is connected")
                ' Double quotes are stripped from the name so that they cannot break the quoted
                ' arguments passed to the popup helper in the tools folder.
                Shell(Application.StartupPath & "\tools\Balloonpopup.exe ""QuickDroid"" ""Device " & Replace(devicename, """", "") & " is connected""", AppWinStyle.NormalFocus)
                inf_deviceid.Text = Me.deviceserial
                inf_deviceid.ForeColor = Color.Green
                If device.HasRoot = False Then
                    AddLog("Device is not rooted")
                    inf_rooted.Text = "No"
                    inf_rooted.ForeColor = Color.Yellow
                Else
                    AddLog("Device is rooted")
                    inf_rooted.Text = "Yes"
                    inf_rooted.ForeColor = Color.Green
                End If

                noofdevices = android.ConnectedDevices.Count
                inf_device.Text = devicename

                inf_android.Text = device.BuildProp.GetProp("ro.build.version.release")

                inf_cpu.Text = device.BuildProp.GetProp("ro.product.cpu.abi")
                inf_userapps.Text = CountApps("user")
                inf_sysapps.Text = CountApps("system")

                Dim android_version As String = device.BuildProp.GetProp("ro.build.version.release").ToString

                Dim ddelim As String = " / "
                ' GetSpace returns its result as text in MB. Multiplying by 1.0 forces a numeric
                ' conversion, so an error message returned instead of a number throws here and is
                ' logged by the outer Catch.
                Dim freesystem As Double = Math.Round(GetSpace("system", "free", android_version) * 1.0, 2)
                Dim totalsystem As Double = Math.Round(GetSpace("system", "total", android_version) * 1.0, 2)
                Dim usedsystem As Double = Math.Round(totalsystem - freesystem, 2)
                inf_sysspace.Text = usedsystem & ddelim & totalsystem & " MB"

                ' Internal storage is shown in GB, so the MB value is divided by 1024; for
                ' example, "12288" becomes 12 GB.
                Dim freeintsd As Double = Math.Round(GetSpace("intsd", "free", android_version) / 1024, 2)
                Dim totalintsd As Double = Math.Round(GetSpace("intsd", "total", android_version) / 1024, 2)
                Dim usedintsd As Double = Math.Round(totalintsd - freeintsd, 2)
                inf_sdspace.Text = usedintsd & ddelim & totalintsd & " GB"

                Dim batt As Integer = device.Battery.Level()
                ' A level below 20 turns the battery text red; 20 and above is white.
                If batt < 20 Then
                    inf_battery.ForeColor = Color.Red
                Else
                    inf_battery.ForeColor = Color.White
                End If

                inf_battery.Text = batt & " %"
            Else
                inf_rooted.Text = "NA"
                inf_deviceid.Text = "NA"
                inf_battery.Text = "NA"
                inf_userapps.Text = "NA"
                inf_sysapps.Text = "NA"
                inf_device.Text = "NA"
                inf_android.Text = "NA"
                inf_cpu.Text = "NA"
                inf_sysspace.Text = "NA"
                inf_sdspace.Text = "NA"
                inf_rooted.ForeColor = Color.Red
                inf_deviceid.ForeColor = Color.Green
            End If
            Return ""

        Catch ex As Exception
            AddLog("ERROR : " & ex.Message)
            Return ""
        End Try
    End Function
    Private Sub ListViewapk_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles ListViewapk.ItemCheck
        Try
            ' Any change the user makes to a check mark is reverted, so items are checked only by
            ' code. TransferFilesNow detaches this handler while it marks an item done. The Else
            ' branch leaves the value as it is.
            If e.CurrentValue <> e.NewValue Then
                e.NewValue = e.CurrentValue
            Else
                e.NewValue = e.NewValue
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Folders in the drop are skipped. Each file adds a row with its path, name, size, uppercase
    ''' extension without the dot, and "X". No duplicate check is made, so dropping a file twice
    ''' lists it twice.
    ''' </summary>
    Private Sub ListViewapk_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListViewapk.DragDrop
        lab_droptxt.Visible = False
        Try
            If e.Data.GetDataPresent(DataFormats.FileDrop) Then
                Dim files As String() = DirectCast(e.Data.GetData(DataFormats.FileDrop), String())
                Dim strfile As String
                For Each strfile In files
                    If Directory.Exists(strfile) Then Continue For
                    Dim fileext As String = My.Computer.FileSystem.GetFileInfo(strfile).Extension.ToUpper
                    fileext = fileext.Replace(".", "")
                    Dim separator(0) As Char
                    separator(0) = "\"
                    Dim splitarray() As String
                    splitarray = strfile.Split(separator)
                    Dim filename As String = splitarray(UBound(splitarray))

                    Dim filesize As String = My.Computer.FileSystem.GetFileInfo(strfile).Length

                    ' filesize is a String, so this arithmetic goes through VB's implicit
                    ' conversion. Sizes start in KB and switch to MB above 1023 KB; for example,
                    ' 3,145,728 bytes is 3072 KB, which becomes 3 MB.
                    filesize = filesize / 1024
                    Dim filesizequalifier As String = " KB"
                    If filesize > 1023 Then
                        filesize = filesize / 1024
                        filesizequalifier = " MB"
                    End If
                    Dim roundedsize As Decimal = Decimal.Round(filesize, 2, MidpointRounding.AwayFromZero)
                    Dim li As ListViewItem = New ListViewItem(strfile)
                    li.SubItems.Add(filename)
                    li.SubItems.Add(roundedsize & filesizequalifier)
                    li.SubItems.Add(fileext)
                    li.SubItems.Add("X")
                    ListViewapk.Items.Add(li)
                Next
                UpdateListTotals()
                ' With auto-transfer on, the whole list is processed, not just the files dropped
                ' this time.
                If chk_autotransfer.Checked Then
                    Using pro As New ShowProgress(Me)
                        TransferFilesNow(pro)
                    End Using
                End If

            End If
        Catch ex As Exception
            AddLog("ERROR : " & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' This is the same drop logic as for the list. The label covers the list during a drag, so
    ''' drops that land on the label are also accepted.
    ''' </summary>
    Private Sub lab_droptxt_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lab_droptxt.DragDrop
        lab_droptxt.Visible = False
        Try
            If e.Data.GetDataPresent(DataFormats.FileDrop) Then
                Dim files As String() = DirectCast(e.Data.GetData(DataFormats.FileDrop), String())
                Dim strfile As String
                For Each strfile In files
                    If Directory.Exists(strfile) Then Continue For
                    Dim fileext As String = My.Computer.FileSystem.GetFileInfo(strfile).Extension.ToUpper
                    fileext = fileext.Replace(".", "")
                    Dim separator(0) As Char
                    separator(0) = "\"
                    Dim splitarray() As String
                    splitarray = strfile.Split(separator)
                    Dim filename As String = splitarray(UBound(splitarray))

                    Dim filesize As String = My.Computer.FileSystem.GetFileInfo(strfile).Length

                    filesize = filesize / 1024
                    Dim filesizequalifier As String = " KB"
                    If filesize > 1023 Then
                        filesize = filesize / 1024
                        filesizequalifier = " MB"
                    End If
                    Dim roundedsize As Decimal = Decimal.Round(filesize, 2, MidpointRounding.AwayFromZero)
                    Dim li As ListViewItem = New ListViewItem(strfile)
                    li.SubItems.Add(filename)
                    li.SubItems.Add(roundedsize & filesizequalifier)
                    li.SubItems.Add(fileext)

                    li.SubItems.Add("X")
                    ListViewapk.Items.Add(li)
                Next
                UpdateListTotals()
                If chk_autotransfer.Checked Then
                    Using pro As New ShowProgress(Me)
                        TransferFilesNow(pro)
                    End Using
                End If
            End If
        Catch ex As Exception
            AddLog("ERROR : " & ex.Message)
        End Try

    End Sub

    Private Sub ListViewapk_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListViewapk.DragEnter
        ' The hint label is shown as soon as a drag enters. The copy effect is offered only for
        ' file drops; other data is refused.
        lab_droptxt.Visible = True
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub ListViewapk_DragLeave(sender As Object, e As System.EventArgs) Handles ListViewapk.DragLeave
        lab_droptxt.Visible = False
    End Sub

    Private Sub lab_droptxt_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lab_droptxt.DragEnter
        lab_droptxt.Visible = True
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Sizes are read again from disk using each row's full path, so a file that has been deleted
    ''' since it was dropped makes FileInfo.Length throw and the totals stay unchanged.
    ''' </summary>
    Public Function UpdateListTotals()
        Try
            Dim filesize As Double = 0

            If ListViewapk.Items.Count = 0 Then
                totalinfo.Text = ""
            Else
                For Each itm As ListViewItem In ListViewapk.Items
                    Dim filename = itm.SubItems(0).Text
                    Dim filesizetmp As Long = My.Computer.FileSystem.GetFileInfo(filename).Length()
                    ' Each file is rounded to whole KB before it is summed, so a file under 512
                    ' bytes adds 0.
                    filesizetmp = Math.Round(filesizetmp / 1024)
                    filesize = filesize + filesizetmp
                Next
                Dim filesizequalifier As String = " KB"
                ' The units go up to GB. For example, two 600 MB files are 1,228,800 KB, which is
                ' 1200 MB and then 1.17 GB.
                If filesize > 1023 Then
                    filesize = filesize / 1024
                    filesizequalifier = " MB"
                End If
                If filesize > 1023 Then
                    filesize = filesize / 1024
                    filesizequalifier = " GB"
                End If
                Dim roundedsize As Decimal = Decimal.Round(filesize, 2, MidpointRounding.AwayFromZero)
                totalinfo.Text = "Total files : " & ListViewapk.Items.Count & " -  Total size : " & roundedsize & " " & filesizequalifier
            End If
            Return ""
        Catch ex As Exception
            Return ""
        End Try

    End Function
    Private Sub but_about_Click(sender As Object, e As EventArgs) Handles but_about.Click
        About.ShowDialog()
    End Sub

    Private Sub but_clear_Click(sender As Object, e As EventArgs) Handles but_clear.Click
        ListViewapk.Items.Clear()
        UpdateListTotals()
    End Sub

    Private Sub com_dest_SelectedIndexChanged(sender As Object, e As EventArgs) Handles com_dest.SelectedIndexChanged
        ' Saves the index, not the text, so it stays correct only while destlist.txt keeps the
        ' same order.
        My.Settings.set_dest = com_dest.SelectedIndex
    End Sub

    Private Sub but_refresh_Click(sender As Object, e As EventArgs) Handles but_refresh.Click
        RefreshDevice()
    End Sub

    Private Sub but_log_Click(sender As Object, e As EventArgs) Handles but_log.Click
        log.Show()
        log.Location = New Point(Me.Location.X, Me.Location.Y + Me.Height + 5)


    End Sub

    Private Sub but_reboot_Click(sender As Object, e As EventArgs) Handles but_reboot.Click
        ' These device actions do nothing until RefreshDevice has found a device.
        If device IsNot Nothing Then device.Reboot()
    End Sub

    Private Sub but_recovery_Click(sender As Object, e As EventArgs) Handles but_recovery.Click
        If device IsNot Nothing Then device.RebootRecovery()
    End Sub

    Private Sub but_remount_Click(sender As Object, e As EventArgs) Handles but_remount.Click
        If device IsNot Nothing Then device.FileSystem.RemountSystem(MountType.RW)
    End Sub

    Private Sub but_transfer_Click(sender As Object, e As EventArgs) Handles but_transfer.Click
        ' The transfer runs synchronously inside the Using block, so the progress object is
        ' disposed as soon as the loop ends.
        Using pro As New ShowProgress(Me)
            TransferFilesNow(pro)
        End Using
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        DoReallyExit = True
        Application.Exit()
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' Opens the destination file in its associated application. The other link reloads it
        ' after editing, because changes are not picked up automatically.
        System.Diagnostics.Process.Start(Application.StartupPath & "\destlist.txt")

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        RefreshDestList()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        DoReallyExit = True
        Application.Exit()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        About.ShowDialog()
    End Sub

    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        RefreshDevice()
    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        Me.Show()
        Me.WindowState = FormWindowState.Normal
    End Sub
    ''' <summary>
    ''' Uses pm list packages: -3 lists third-party packages, -s lists system packages, and any
    ''' apptype other than "all" or "user" counts system packages. The count is the number of
    ''' CRLF-separated non-empty lines, returned as text, or the exception message on failure.
    ''' </summary>
    Public Shared Function CountApps(ByVal apptype As String) As String
        Try
            Dim txtout As String = ""
            If apptype = "all" Then
                txtout = Adb.ExecuteAdbCommand(Adb.FormAdbCommand("shell pm list packages"))
            ElseIf apptype = "user" Then
                txtout = Adb.ExecuteAdbCommand(Adb.FormAdbCommand("shell pm list packages -3"))
            Else
                txtout = Adb.ExecuteAdbCommand(Adb.FormAdbCommand("shell pm list packages -s"))
            End If
            Dim appsArray As Array = txtout.Split(New String() {vbCr & vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Return appsArray.Length
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function


    ''' <summary>
    ''' Runs df on one mount point, strips the header words and the listed block-device names, and
    ''' turns the remaining fields into a comma list. Column 1 is total, column 3 is free, and any
    ''' other request gives column 2. The result is in MB. For example, "/system 1.5G 1.2G 300M
    ''' 4096" gives total 1.5*1024 = 1536 and free 300.
    ''' </summary>
    Function GetSpace(getfolder As String, freeortotal As String, Optional andver As String = "") As String
        Try
            Dim txtout As String = ""
            Dim folderdata As String = "/data"
            Dim foldersystem As String = "/system"
            Dim folderintsd As String = "/mnt/sdcard"
            Dim folderextsd As String = "/mnt/emmc"
            ' The Android version prefix chooses only the external SD path: "4.1" uses /extSdCard,
            ' "2." uses /mnt/sdcard/external_sd, and anything else, including 4.0, uses /mnt/emmc.
            If Strings.Left(andver, 3) = "4.1" Then
                folderextsd = "/extSdCard"
            ElseIf Strings.Left(andver, 3) = "4.0" Then
            ElseIf Strings.Left(andver, 2) = "2." Then
                folderextsd = "/mnt/sdcard/external_sd"
            Else
            End If

            If getfolder = "data" Then
                txtout = Adb.ExecuteAdbCommand(Adb.FormAdbCommand("shell df " & folderdata))
            ElseIf getfolder = "system" Then
                txtout = Adb.ExecuteAdbCommand(Adb.FormAdbCommand("shell df " & foldersystem))
            ElseIf getfolder = "intsd" Then
                txtout = Adb.ExecuteAdbCommand(Adb.FormAdbCommand("shell df " & folderintsd))
            ElseIf getfolder = "extsd" Then
                txtout = Adb.ExecuteAdbCommand(Adb.FormAdbCommand("shell df " & folderextsd))
            End If
            ' The header words and these device names are removed so that, after whitespace
            ' collapses to commas, the mount's own row starts at index 0 and its size fields
            ' follow.
            txtout = txtout.Replace("Filesystem", "")
            txtout = txtout.Replace("Size", "")
            txtout = txtout.Replace("Used", "")
            txtout = txtout.Replace("Available", "")
            txtout = txtout.Replace("Free", "")
            txtout = txtout.Replace("Blksize", "")
            txtout = txtout.Replace("Use%", "")
            txtout = txtout.Replace("Mounted", "")
            txtout = txtout.Replace("/dev/block/mmcblk0p10", "")
            txtout = txtout.Replace("/dev/block/mmcblk0p9", "")
            txtout = txtout.Replace("/dev/block/vold/259:3", "")
            txtout = txtout.Replace("/dev/block/vold/179:9", "")
            txtout = txtout.Replace("/dev/block/vold/179:25", "")
            txtout = txtout.Replace("on", "")
            txtout = Trim(txtout)
            txtout = Regex.Replace(txtout, "\s+", ",")
            If txtout.EndsWith(",") Then
                txtout = Strings.Left(txtout, txtout.Length - 1)
            End If
            If txtout.StartsWith(",") Then
                txtout = Strings.Right(txtout, txtout.Length - 1)
            End If
            ' With an unknown getfolder, txtout stays empty and Split yields a single element, so
            ' indexing column 3 or 1 throws and the Catch returns the message.
            Dim dfcolumns() As String = txtout.Split(",")
            Dim space As String = ""
            If freeortotal = "free" Then
                space = dfcolumns(3)
            ElseIf freeortotal = "total" Then
                space = dfcolumns(1)
            Else
                space = dfcolumns(2)
            End If
            ' The dot is replaced by the current culture's decimal separator, so the text converts
            ' to the same number whatever the culture.
            space = space.Replace(".", Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
            ' InStr returns a position, and any non-zero position counts as True. The suffix is
            ' detected in lower case but removed in upper case. A G value is scaled up by 1024 and
            ' rounded to whole MB.
            If InStr(space.ToLower, "g") Then
                space = space.Replace("G", "").Replace("M", "").Replace("K", "").Replace("B", "")
                space = Math.Round((space * 1024))
            ElseIf InStr(space.ToLower, "m") Then
                space = space.Replace("G", "").Replace("M", "").Replace("K", "").Replace("B", "")
            ElseIf InStr(space.ToLower, "k") Then
                space = space.Replace("G", "").Replace("M", "").Replace("K", "").Replace("B", "")
                ' A K value is divided by 1024 and rounded to whole MB. A value with no suffix
                ' letter is returned unchanged.
                space = Math.Round((space / 1024))
            End If

            Return space

        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    'Transfer 

    Function TransferFilesNow(ByVal pro As Object)
        ' The device is looked up again instead of relying on RefreshDevice, so a phone
        ' reconnected since the last refresh is still reached through the first connected device.
        Try
            Dim dev As String = android.ConnectedDevices(0)
            device = android.GetConnectedDevice(dev)
            Dim transferedok As Boolean = False
            Dim messagestring As String = ""
            progress_totalfiles = ListViewapk.Items.Count

            ' The loop runs over a copy of the items, so removing finished rows inside the loop
            ' does not disturb the enumeration.
            For Each lvi As ListViewItem In ListViewapk.Items.Cast(Of ListViewItem).ToList()
                transferedok = False

                If StopTransfer Then
                    Exit For
                End If
                Dim selectedapkin As String = lvi.SubItems(0).Text
                ' This is a plain suffix test on the path, so any name ending in "apk", with or
                ' without the dot, counts.
                Dim isapk As Boolean = selectedapkin.ToLower.EndsWith("apk")
                Dim separator(0) As Char
                separator(0) = "\"
                Dim splitarray() As String
                splitarray = selectedapkin.Split(separator)
                Dim selectedapkfile As String = splitarray(UBound(splitarray))

                If rad_filetransfer.Checked Then
                    Dim destination As String = com_dest.SelectedItem

                    Dim destination_type As RegawMOD.Android.ListingType = device.FileSystem.FileOrDirectory(destination)

                    If destination IsNot Nothing Then
                        ' The destination must be an absolute path that the device reports as a
                        ' directory. The result of PushFile is stored, but the log line is written
                        ' either way.
                        If destination.StartsWith("/") And destination_type = ListingType.DIRECTORY Then
                            transferedok = device.PushFile(selectedapkin, destination)
                            AddLog(selectedapkfile & " transfer done")
                            messagestring = ""
                        Else
                            transferedok = False
                            messagestring = "Destination selected is not valid or does not excists"
                            AddLog(messagestring)
                        End If
                    Else
                        transferedok = False
                        messagestring = "No destination has been selected"
                        AddLog(messagestring)
                    End If
                End If
                ' In install mode, files that are not APKs are skipped without a message. System
                ' mode pushes the APK into /system/app/ instead of installing it through the
                ' package manager.
                If rad_apkinstall.Checked Then
                    If isapk Then
                        If chk_installsystem.Checked Then
                            ' The file name is checked for spaces, and a name containing any is
                            ' refused before the push.
                            If InStr(selectedapkfile, " ") Then
                                MsgBox("No spaces allowed in system APK files")
                                messagestring = "ERROR: No spaces allowed in system APK files"
                                AddLog(messagestring)
                            Else
                                transferedok = device.PushFile(selectedapkin, "/system/app/")
                                messagestring = ""
                                AddLog(selectedapkfile & " has been installed")

                            End If
                        Else
                            transferedok = device.InstallApk(selectedapkin)
                            messagestring = ""
                            AddLog(selectedapkfile & " has been installed")
                        End If
                    End If
                End If
                ' Finished rows are either removed or checked, depending on the auto-clear option.
                If transferedok Then
                    If chk_autoclear.Checked Then
                        lvi.Remove()
                    Else
                        ' The handler is detached because ListViewapk_ItemCheck would otherwise
                        ' revert this programmatic check.
                        RemoveHandler ListViewapk.ItemCheck, AddressOf ListViewapk_ItemCheck
                        lvi.Checked = True
                        AddHandler ListViewapk.ItemCheck, AddressOf ListViewapk_ItemCheck
                    End If
                End If
                progress_filesdone = progress_filesdone + 1
                If StopTransfer Then
                    Exit For
                End If
            Next
            ' messagestring is overwritten for each item, so only the last item that set it
            ' decides whether a message box appears.
            If messagestring <> "" Then
                ShowMessage(messagestring)
            Else

            End If
            ' The stop flag is cleared once the loop ends, so a stop request applies only to the
            ' current run.
            StopTransfer = False
            Return ""
        Catch ex As Exception
            AddLog("ERROR : " & ex.Message)
            ShowMessage("ERROR : " & ex.Message)
            Return ""
        End Try


    End Function
    Sub ShowMessage(ByVal messagein As String)
        MsgBox(messagein)

    End Sub
    ''' <summary>
    ''' Writes to the default instance of the log form with a timestamp. All failures are swallowed,
    ''' so logging never interrupts the caller.
    ''' </summary>
    Public Shared Function AddLog(ByVal logmess As String)
        Try
            log.txt_log.AppendText(CStr(Now) & " : " & logmess & vbCrLf)
            Return ""
        Catch ex As Exception
            Return ""
        End Try

    End Function


    Private Sub chk_autotransfer_CheckedChanged(sender As Object, e As EventArgs) Handles chk_autotransfer.CheckedChanged
        If chk_autotransfer.Checked = True Then
            ' Each of these option boxes writes its state straight into My.Settings, which
            ' GetSettings reads back at load.
            My.Settings.set_autotransfer = True
        Else
            My.Settings.set_autotransfer = False
        End If
    End Sub

    Private Sub chk_autoclear_CheckedChanged(sender As Object, e As EventArgs) Handles chk_autoclear.CheckedChanged
        If chk_autoclear.Checked = True Then
            My.Settings.set_autoclear = True
        Else
            My.Settings.set_autoclear = False
        End If
    End Sub

    ''' <summary>
    ''' Click rather than CheckedChanged: the designer checks this box while the form is built, and
    ''' CheckedChanged would then overwrite the saved choice before GetSettings reads it.
    ''' </summary>
    Private Sub chk_confirmdel_Click(sender As Object, e As EventArgs) Handles chk_confirmdel.Click
        If chk_confirmdel.Checked = True Then
            My.Settings.set_confirmdelete = True
        Else
            My.Settings.set_confirmdelete = False
        End If
    End Sub

    ''' <summary>
    ''' Shared, so it always targets the default Mainform instance. Setting Checked raises the
    ''' CheckedChanged handlers, which write the same values back.
    ''' </summary>
    Public Shared Sub GetSettings()
        If My.Settings.set_autotransfer = True Then
            Mainform.chk_autotransfer.Checked = True
        Else
            Mainform.chk_autotransfer.Checked = False
        End If

        If My.Settings.set_apktosystem = True Then
            Mainform.chk_installsystem.Checked = True
        Else
            Mainform.chk_installsystem.Checked = False
        End If

        If My.Settings.set_autoclear = True Then
            Mainform.chk_autoclear.Checked = True
        Else
            Mainform.chk_autoclear.Checked = False
        End If
        If My.Settings.set_confirmdelete = True Then
            Mainform.chk_confirmdel.Checked = True
        Else
            Mainform.chk_confirmdel.Checked = False
        End If

        ' A saved index of -1 clears the selection. An index past the end of the loaded list
        ' throws, and the exception reaches RefreshForm's Catch.
        Mainform.com_dest.SelectedIndex = My.Settings.set_dest ' Integer 
    End Sub


    Private Sub chk_installsystem_CheckedChanged(sender As Object, e As EventArgs) Handles chk_installsystem.CheckedChanged
        If chk_installsystem.Checked = True Then
            My.Settings.set_apktosystem = True
        Else
            My.Settings.set_apktosystem = False
        End If
    End Sub

    ''' <summary>
    ''' The hit test finds the cell under the pointer; a cell reading "X" removes its row, after a
    ''' confirmation if chk_confirmdel is checked. The totals are recalculated after each removal.
    ''' </summary>
    Private Sub ListViewapk_MouseDown(sender As Object, e As MouseEventArgs) Handles ListViewapk.MouseDown
        Dim ht = ListViewapk.HitTest(e.X, e.Y)
        If Not IsNothing(ht.SubItem) Then
            Dim fullpath As String = ht.Item.Text
            Dim subItemData As String = ht.SubItem.Text
            If subItemData = "X" Then
                If chk_confirmdel.Checked = True Then
                    Dim msgresult As MsgBoxResult = MsgBox("Are you sure you want to remove " & vbCrLf & fullpath, MsgBoxStyle.OkCancel, "Remove file")
                    If msgresult = MsgBoxResult.Ok Then
                        ListViewapk.Items.RemoveAt(ht.Item.Index)
                        UpdateListTotals()
                    End If
                Else
                    ListViewapk.Items.RemoveAt(ht.Item.Index)
                    UpdateListTotals()
                End If

            Else
            End If
        End If
    End Sub

    Private Sub rad_apkinstall_CheckedChanged(sender As Object, e As EventArgs) Handles rad_apkinstall.CheckedChanged
        ' The button caption follows the selected mode: "Install" for APK install and "Transfer"
        ' otherwise.
        If rad_apkinstall.Checked = True Then
            but_transfer.Text = "Install"
        Else
            but_transfer.Text = "Transfer"
        End If

    End Sub

    ''' <summary>
    ''' This mirrors rad_apkinstall_CheckedChanged from the other radio button's side, giving the
    ''' same caption for the same mode.
    ''' </summary>
    Private Sub rad_filetransfer_CheckedChanged(sender As Object, e As EventArgs)
        If rad_filetransfer.Checked = True Then
            but_transfer.Text = "Transfer"
        Else
            but_transfer.Text = "Install"
        End If
    End Sub
End Class
