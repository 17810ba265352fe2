<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: a new stand-in phone for each test, the program's own files beside the
''' test host (Application.StartupPath is the host's folder under dotnet test), the main form as
''' the program loads it, drops, clicks, and answers to the windows a job opens.
''' </summary>
Public Class Harness
    Implements IDisposable

    Public ReadOnly Phone As String = Path.Combine(Path.GetTempPath(), "quickdroid-tests", Guid.NewGuid().ToString("N"))
    Private Shared ReadOnly Beside() As String = {"destlist.txt", "tools/Balloonpopup.exe"}

    Shared Sub New()
        Environment.SetEnvironmentVariable("PATH", AppDomain.CurrentDomain.BaseDirectory & ":" & Environment.GetEnvironmentVariable("PATH"))
        For Each name As String In Beside
            Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(Application.StartupPath, name)))
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name), Path.Combine(Application.StartupPath, name), True)
        Next
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub()
                                                             File.Delete(Path.Combine(Application.StartupPath, "destlist.txt"))
                                                             Directory.Delete(Path.Combine(Application.StartupPath, "tools"), True)
                                                         End Sub
    End Sub

    Public Sub New()
        Environment.SetEnvironmentVariable("ADB_STUB_PHONE", Phone)
        Adb.ExecuteAdbCommand("devices")
        My.Settings.Reset()
    End Sub

    ''' <summary>A new default instance of the main form, shown and so loaded as at the start.</summary>
    Public Function Loaded() As Mainform
        My.Forms.log = Nothing
        My.Forms.Mainform = Nothing
        My.Forms.Mainform.Show()
        Return My.Forms.Mainform
    End Function

    ''' <summary>True while RunProgram's program runs.</summary>
    Public Shared ProgramRunning As Boolean

    ''' <summary>
    ''' Runs the program through its entry point on this thread, the one every window of the tests
    ''' runs on (Mono may post Exit's quit message to that thread), while act drives the loaded main
    ''' form from another thread; ends the program and fails if it still runs 10 s after act.
    ''' </summary>
    Public Shared Sub RunProgram(ByVal act As Action(Of Mainform))
        Dim driving As Task = Task.Run(Sub()
                                           Dim form As Mainform = Nothing
                                           Eventually(Function()
                                                          form = Application.OpenForms.OfType(Of Mainform).FirstOrDefault()
                                                          Return form IsNot Nothing AndAlso form.Invoke(Function() form.com_dest.SelectedIndex >= 0)
                                                      End Function)
                                           Try
                                               act(form)
                                               Assert.True(SpinWait.SpinUntil(Function() Not ProgramRunning, 10000), "The program did not end.")
                                           Finally
                                               If ProgramRunning Then form.Invoke(Sub() Application.ExitThread())
                                           End Try
                                       End Sub)
        ProgramRunning = True
        GetType(Mainform).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})
        ProgramRunning = False
        driving.GetAwaiter().GetResult()
    End Sub

    ''' <summary>Waits up to 30 s for the condition to hold, and tells whether it did.</summary>
    Public Shared Function Eventually(ByVal condition As Func(Of Boolean)) As Boolean
        For i As Integer = 1 To 600
            If condition() Then Return True
            Thread.Sleep(50)
        Next
        Return False
    End Function

    ''' <summary>A file of the given size in a new local folder beside the phone.</summary>
    Public Function LocalFile(ByVal name As String, ByVal size As Long) As String
        Dim folder As String = Path.Combine(Phone, "local", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Using f As FileStream = File.Create(Path.Combine(folder, name))
            f.SetLength(size)
        End Using
        Return Path.Combine(folder, name)
    End Function

    ''' <summary>The local folder that stands for a path on the phone.</summary>
    Public Function OnPhone(ByVal phonePath As String) As String
        Return Path.Combine(Phone, "fs", phonePath.TrimStart("/"c))
    End Function

    ''' <summary>Changes a line of the phone's phone.prop.</summary>
    Public Sub SetProp(ByVal key As String, ByVal value As String)
        Dim props As String = Path.Combine(Phone, "phone.prop")
        File.WriteAllLines(props, File.ReadAllLines(props).Where(Function(l) Not l.StartsWith(key & "=")).Concat({key & "=" & value}))
    End Sub

    ''' <summary>Drops files on the file list, as WinForms raises a drop.</summary>
    Public Shared Sub Drop(ByVal form As Mainform, ParamArray files() As String)
        Dim data As New DataObject(DataFormats.FileDrop, files)
        Raise(form.ListViewapk, "OnDragDrop", New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
    End Sub

    ''' <summary>Raises a control's event through its protected On... method.</summary>
    Public Shared Sub Raise(ByVal control As Control, ByVal method As String, ByVal args As EventArgs)
        control.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {args.GetType()}, Nothing).Invoke(control, {args})
    End Sub

    ''' <summary>
    ''' Waits on another thread for a window of the given type name to show, then does act on its
    ''' own thread and hands back what act returns; Nothing when no such window shows in 30 s.
    ''' </summary>
    Public Shared Function WhenShown(ByVal typeName As String, ByVal act As Func(Of Form, String)) As Task(Of String)
        Return Task.Run(Function()
                            Dim shown As Form = Nothing
                            If Not Eventually(Function()
                                                  shown = Application.OpenForms.Cast(Of Form).ToList().FirstOrDefault(Function(f) f.GetType().Name = typeName AndAlso f.Visible)
                                                  Return shown IsNot Nothing
                                              End Function) Then Return Nothing
                            Return CStr(shown.Invoke(Function() act(shown)))
                        End Function)
    End Function

    ''' <summary>Answers the next message box with the given button and hands back its text.</summary>
    Public Shared Function Answer(ByVal result As DialogResult) As Task(Of String)
        Return WhenShown("MessageBoxForm", Function(box)
                                               box.DialogResult = result
                                               Return box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)
                                           End Function)
    End Function

    ''' <summary>
    ''' Disposes the test's windows (a main form left open would cancel a later Exit) and has their
    ''' GDI+ objects finalized now rather than while a later test draws: libgdiplus is not thread-safe.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        My.Forms.Mainform = Nothing
        My.Forms.log = Nothing
        My.Forms.About = Nothing
        GC.Collect()
        GC.WaitForPendingFinalizers()
        If Directory.Exists(Phone) Then Directory.Delete(Phone, True)
    End Sub
End Class
