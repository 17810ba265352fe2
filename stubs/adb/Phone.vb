' Stand-in for adb with one Android 4.1 phone attached. The phone lives in the folder that
' ADB_STUB_PHONE names (by default adb-stub-phone in the temp folder): its properties, root, battery
' and attachment in phone.prop, its storage under fs/, its reboots in reboots.txt. A missing
' phone.prop is made anew with the phone's first state. Shell output ends lines with CR LF.
Module Phone
    ReadOnly Home As String = If(Environment.GetEnvironmentVariable("ADB_STUB_PHONE"), Path.Combine(Path.GetTempPath(), "adb-stub-phone"))
    ReadOnly PropFile As String = Path.Combine(Home, "phone.prop")
    ReadOnly Props As New Dictionary(Of String, String)

    Function Main(ByVal args() As String) As Integer
        If Not File.Exists(PropFile) Then Seed()
        For Each line As String In File.ReadAllLines(PropFile)
            Dim cut As Integer = line.IndexOf("="c)
            If cut > 0 Then Props(line.Substring(0, cut)) = line.Substring(cut + 1)
        Next
        Dim words As New List(Of String)(args)
        If words.Count = 0 Then Return Fail("adb: no command")
        ' Real adb kill-server stops the adb server; this stub does nothing here and exits with 0.
        If words(0) = "kill-server" Then Return 0
        If words(0) = "devices" Then
            Console.Write("List of devices attached" & vbLf)
            If Props("stub.attached") = "1" Then Console.Write(Props("ro.serialno") & vbTab & "device" & vbLf)
            Console.Write(vbLf)
            Return 0
        End If
        If words(0) = "-s" Then
            If words(1) <> Props("ro.serialno") Then Return Fail("error: device not found")
            words.RemoveRange(0, 2)
        End If
        If Props("stub.attached") <> "1" Then Return Fail("error: device not found")
        Select Case words(0)
            Case "shell"
                Console.Write(Shell(String.Join(" ", words.Skip(1))).Replace(vbLf, vbCrLf))
            Case "push"
                Return Push(words(1).Replace("\"c, "/"c), words(2))
            Case "install"
                Dim apk As String = words(1).Replace("\"c, "/"c)
                If Not File.Exists(apk) Then Return Fail("can't find '" & apk & "' to install")
                File.Copy(apk, OnPhone("/data/app/" & Path.GetFileName(apk)), True)
                Console.Write("Success" & vbLf)
            Case "remount"
                SetProp("stub.system", "rw")
                Console.Write("remount succeeded" & vbLf)
            Case "reboot"
                ' Real adb reboot restarts the phone. This stub only appends the command, such as
                ' "reboot recovery", to reboots.txt and sets /system back to read-only.
                File.AppendAllText(Path.Combine(Home, "reboots.txt"), String.Join(" ", words) & vbLf)
                SetProp("stub.system", "ro")
            Case Else
                Return Fail("adb: unknown command " & words(0))
        End Select
        Return 0
    End Function

    ''' <summary>Answers one line of the phone's shell; lines end with LF here.</summary>
    Function Shell(ByVal line As String) As String
        Dim word() As String = line.Split(" "c)
        Select Case True
            Case word(0) = "getprop"
                Return If(Props.ContainsKey(word(1)), Props(word(1)), "") & vbLf
            Case line = "su -c id"
                Return If(Props("stub.root") = "1", "uid=0(root) gid=0(root)", "/system/bin/sh: su: not found") & vbLf
            Case line = "dumpsys battery"
                Return "Current Battery Service state:" & vbLf & "  level: " & Props("stub.battery") & vbLf
            Case line.StartsWith("pm list packages")
                Dim listing As New Text.StringBuilder
                For Each folder As String In {"/data/app", "/system/app"}
                    If line.EndsWith(If(folder = "/data/app", "-s", "-3")) Then Continue For
                    For Each apk As String In Directory.GetFiles(OnPhone(folder), "*.apk")
                        listing.Append("package:" & Path.GetFileNameWithoutExtension(apk) & vbLf)
                    Next
                Next
                Return listing.ToString()
            Case word(0) = "df"
                Dim mount As String = "/" & OnPhone(word(1)).Substring(OnPhone("/").Length).TrimEnd("/"c)
                If Not Props.ContainsKey("stub.df." & mount) Then Return word(1) & ": No such file or directory" & vbLf
                Dim size As Long = CLng(Props("stub.df." & mount))
                Dim used As Long = If(Directory.Exists(OnPhone(mount)), Directory.GetFiles(OnPhone(mount), "*", SearchOption.AllDirectories).Sum(Function(f) New FileInfo(f).Length), 0)
                Return "Filesystem             Size   Used   Free   Blksize" & vbLf &
                    String.Join("   ", mount, Human(size), Human(used), Human(size - used), "4096") & vbLf
            Case word(0) = "ls" AndAlso word(1) = "-ld"
                Dim target As String = OnPhone(word(2))
                If Directory.Exists(target) Then Return "drwxrwxr-x root     root              2012-08-01 12:00 " & Path.GetFileName(target.TrimEnd("/"c)) & vbLf
                If File.Exists(target) Then Return "-rw-r--r-- root     root     " & New FileInfo(target).Length & " 2012-08-01 12:00 " & Path.GetFileName(target) & vbLf
                Return word(2) & ": No such file or directory" & vbLf
            Case line = "mount -o remount,ro /system"
                SetProp("stub.system", "ro")
                Return ""
        End Select
        Return "/system/bin/sh: " & word(0) & ": not found" & vbLf
    End Function

    ''' <summary>Copies a file into the phone; /system takes it only after a remount to rw.</summary>
    Function Push(ByVal local As String, ByVal remote As String) As Integer
        Dim target As String = OnPhone(remote)
        If Directory.Exists(target) Then target = Path.Combine(target, Path.GetFileName(local))
        Dim refusal As String = "failed to copy '" & local & "' to '" & remote & "': "
        If OnPhone(remote).StartsWith(OnPhone("/system")) AndAlso Props("stub.system") <> "rw" Then Return Fail(refusal & "Read-only file system")
        If Not Directory.Exists(Path.GetDirectoryName(target)) Then Return Fail(refusal & "No such file or directory")
        File.Copy(local, target, True)
        Console.Write(New FileInfo(target).Length & " bytes pushed" & vbLf)
        Return 0
    End Function

    ''' <summary>The folder or file that stands for a phone path; /sdcard is /mnt/sdcard, and a relative path starts at /.</summary>
    Function OnPhone(ByVal phonePath As String) As String
        Dim p As String = "/" & phonePath.TrimStart("/"c)
        If p = "/sdcard" OrElse p.StartsWith("/sdcard/") Then p = "/mnt" & p
        Return Path.Combine(Home, "fs") & p
    End Function

    ''' <summary>A size as toolbox df prints it: 1.5G, 812.4M, 96K.</summary>
    Function Human(ByVal bytes As Long) As String
        If bytes >= 1L << 30 Then Return (bytes / (1L << 30)).ToString("0.0", Globalization.CultureInfo.InvariantCulture) & "G"
        If bytes >= 1L << 20 Then Return (bytes / (1L << 20)).ToString("0.0", Globalization.CultureInfo.InvariantCulture) & "M"
        Return (bytes \ 1024) & "K"
    End Function

    Function Fail(ByVal message As String) As Integer
        ' Real adb prints its errors on standard error, but this stub writes them to standard
        ' output and exits with 1. Adb.ExecuteAdbCommand joins both streams, so callers get the
        ' same text either way.
        Console.Write(message & vbLf)
        Return 1
    End Function

    Sub SetProp(ByVal key As String, ByVal value As String)
        Props(key) = value
        File.WriteAllLines(PropFile, Props.Select(Function(p) p.Key & "=" & p.Value))
    End Sub

    ''' <summary>The phone's first state: a rooted 4.1 phone, three system apps, one user app, some storage in use.</summary>
    Sub Seed()
        For Each folder As String In {"/system/app", "/system/framework", "/data/app", "/mnt/sdcard/Download", "/mnt/sdcard/DCIM"}
            Directory.CreateDirectory(OnPhone(folder))
        Next
        For Each apk As String In {"/system/app/Phone.apk", "/system/app/Settings.apk", "/system/app/Browser.apk", "/data/app/com.example.notes.apk"}
            File.WriteAllText(OnPhone(apk), apk)
        Next
        For Each big As String In {"/system/framework/framework.jar=851862323", "/mnt/sdcard/DCIM/VID_0001.mp4=2791728742"}
            Using f As FileStream = File.Create(OnPhone(big.Split("="c)(0)))
                f.SetLength(CLng(big.Split("="c)(1)))
            End Using
        Next
        File.WriteAllLines(PropFile, {"ro.serialno=SP4100A1B2C3", "ro.product.model=SP-4100", "ro.product.display.model=Stand-in Phone",
            "ro.build.version.release=4.1.2", "ro.product.cpu.abi=armeabi-v7a", "stub.attached=1", "stub.root=1", "stub.battery=85",
            "stub.system=ro", "stub.df./system=1610612736", "stub.df./data=12884901888", "stub.df./mnt/sdcard=12884901888"})
    End Sub
End Module
