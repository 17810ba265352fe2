' Stand-in for the RegawMOD.Android adb library, which no registry serves: only the members that
' QuickDroid calls, each doing its work by running the adb found on PATH and reading its output.

''' <summary>What FileOrDirectory finds at a path on the device.</summary>
Public Enum ListingType
    FILE
    DIRECTORY
    NONE
End Enum

''' <summary>How RemountSystem mounts /system.</summary>
Public Enum MountType
    RW
    RO
End Enum

''' <summary>Forms and runs adb commands.</summary>
Public Class Adb
    ''' <summary>The argument line of an adb command, as ExecuteAdbCommand takes it.</summary>
    Public Shared Function FormAdbCommand(ByVal command As String) As String
        Return command
    End Function

    ''' <summary>Runs the adb found on PATH and returns what it printed, as it came.</summary>
    Public Shared Function ExecuteAdbCommand(ByVal command As String) As String
        Dim info As New ProcessStartInfo("adb", command) With {.UseShellExecute = False, .CreateNoWindow = True,
            .RedirectStandardOutput = True, .RedirectStandardError = True}
        Using run As Process = Process.Start(info)
            Dim output As String = run.StandardOutput.ReadToEnd() & run.StandardError.ReadToEnd()
            run.WaitForExit()
            Return output
        End Using
    End Function
End Class

''' <summary>The devices that adb sees.</summary>
Public Class AndroidController
    Private Shared ReadOnly controller As New AndroidController
    Private ReadOnly serials As New List(Of String)

    Public Shared ReadOnly Property Instance As AndroidController
        Get
            Return controller
        End Get
    End Property

    Public ReadOnly Property ConnectedDevices As List(Of String)
        Get
            Return serials
        End Get
    End Property

    Public ReadOnly Property HasConnectedDevices As Boolean
        Get
            Return serials.Count > 0
        End Get
    End Property

    ''' <summary>Reads the serials of the attached devices from "adb devices".</summary>
    Public Sub UpdateDeviceList()
        serials.Clear()
        For Each line As String In Adb.ExecuteAdbCommand("devices").Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Dim fields() As String = line.Split(vbTab)
            If fields.Length = 2 AndAlso fields(1) = "device" Then serials.Add(fields(0))
        Next
    End Sub

    Public Function GetConnectedDevice(ByVal serial As String) As Device
        Return New Device(serial)
    End Function

    ''' <summary>Stops the adb server.</summary>
    Public Sub Dispose()
        Adb.ExecuteAdbCommand("kill-server")
    End Sub
End Class

''' <summary>One device, reached through adb -s SERIAL.</summary>
Public Class Device
    Private ReadOnly serial As String

    Friend Sub New(ByVal serial As String)
        Me.serial = serial
    End Sub

    Friend Function Run(ByVal command As String) As String
        Return Adb.ExecuteAdbCommand("-s " & serial & " " & command)
    End Function

    Public ReadOnly Property SerialNumber As String
        Get
            Return serial
        End Get
    End Property

    Public ReadOnly Property BuildProp As BuildProp
        Get
            Return New BuildProp(Me)
        End Get
    End Property

    Public ReadOnly Property Battery As Battery
        Get
            Return New Battery(Me)
        End Get
    End Property

    Public ReadOnly Property FileSystem As FileSystem
        Get
            Return New FileSystem(Me)
        End Get
    End Property

    ''' <summary>True when su on the device runs a command as uid 0.</summary>
    Public ReadOnly Property HasRoot As Boolean
        Get
            Return Run("shell su -c id").Contains("uid=0")
        End Get
    End Property

    ''' <summary>Copies a local file to the device; False when adb reports a failure.</summary>
    Public Function PushFile(ByVal filePath As String, ByVal destinationPath As String) As Boolean
        Dim output As String = Run("push """ & filePath & """ """ & destinationPath & """")
        Return Not (output.Contains("failed") OrElse output.Contains("error"))
    End Function

    ''' <summary>Installs an APK as a user app; False unless adb reports Success.</summary>
    Public Function InstallApk(ByVal location As String) As Boolean
        Return Run("install """ & location & """").Contains("Success")
    End Function

    Public Sub Reboot()
        Run("reboot")
    End Sub

    Public Sub RebootRecovery()
        Run("reboot recovery")
    End Sub
End Class

''' <summary>The device's build properties.</summary>
Public Class BuildProp
    Private ReadOnly owner As Device

    Friend Sub New(ByVal owner As Device)
        Me.owner = owner
    End Sub

    Public Function GetProp(ByVal key As String) As String
        Return owner.Run("shell getprop " & key).Trim()
    End Function
End Class

''' <summary>The device's battery.</summary>
Public Class Battery
    Private ReadOnly owner As Device

    Friend Sub New(ByVal owner As Device)
        Me.owner = owner
    End Sub

    ''' <summary>The charge in percent, from the "level:" line of dumpsys battery.</summary>
    Public ReadOnly Property Level As Integer
        Get
            Return CInt(Text.RegularExpressions.Regex.Match(owner.Run("shell dumpsys battery"), "level: (\d+)").Groups(1).Value)
        End Get
    End Property
End Class

''' <summary>The device's file system.</summary>
Public Class FileSystem
    Private ReadOnly owner As Device

    Friend Sub New(ByVal owner As Device)
        Me.owner = owner
    End Sub

    ''' <summary>What stands at a path, from the first letter of ls -ld; NONE for no path.</summary>
    Public Function FileOrDirectory(ByVal location As String) As ListingType
        If location Is Nothing Then Return ListingType.NONE
        Dim listing As String = owner.Run("shell ls -ld " & location)
        If listing.StartsWith("d") Then Return ListingType.DIRECTORY
        If listing.StartsWith("-") Then Return ListingType.FILE
        Return ListingType.NONE
    End Function

    Public Sub RemountSystem(ByVal type As MountType)
        If type = MountType.RW Then
            owner.Run("remount")
        Else
            owner.Run("shell mount -o remount,ro /system")
        End If
    End Sub
End Class
