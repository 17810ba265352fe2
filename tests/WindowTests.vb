''' <summary>Jobs 9, 10, 12 and 13: the destination list, the options, the log and About.</summary>
Public Class WindowTests
    Inherits Harness

    ''' <summary>
    ''' Tests that change this file put its old contents back, so each test starts from the same
    ''' three entries.
    ''' </summary>
    Private ReadOnly DestList As String = Path.Combine(Application.StartupPath, "destlist.txt")

    ''' <summary>
    ''' The link label offers no PerformClick, so Raise calls its OnLinkClicked handler by name with
    ''' the first link, as a real click would.
    ''' </summary>
    Private Shared Sub ClickRefreshList(ByVal form As Mainform)
        Raise(form.LinkLabel1, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(form.LinkLabel1.Links(0)))
    End Sub

    <Fact>
    Public Sub RefreshReloadsTheDestinationList()
        Dim form As Mainform = Loaded()
        ' The saved text is written back in Finally so later tests still load only the three usual
        ' entries.
        Dim saved As String = File.ReadAllText(DestList)
        Try
            ' The appended line must show up as the fourth item, after the three already loaded.
            File.AppendAllText(DestList, "/sdcard/Music/" & vbLf)
            ClickRefreshList(form)
            Assert.Equal({"/sdcard/", "/sdcard/Download/", "/mnt/sdcard/", "/sdcard/Music/"}, form.com_dest.Items.Cast(Of String).ToArray())
        Finally
            File.WriteAllText(DestList, saved)
        End Try
    End Sub

    <Fact>
    Public Sub AMissingDestinationListGivesAMessageAndKeepsTheList()
        Dim form As Mainform = Loaded()
        ' The file is moved aside, not deleted, so Finally can bring it back unchanged.
        File.Move(DestList, DestList & ".away")
        Try
            Dim message As Task(Of String) = Answer(DialogResult.OK)
            ClickRefreshList(form)
            Assert.Equal(Application.StartupPath & "\destlist.txt Does Not Exist", message.Result)
            Assert.Equal(3, form.com_dest.Items.Count)
        Finally
            File.Move(DestList & ".away", DestList)
        End Try
    End Sub

    <Fact>
    Public Sub OptionsChangedOnTheFormComeBackOnTheNextForm()
        Dim form As Mainform = Loaded()
        ' Raising OnClick flips each box and saves it; the expected values show the first three
        ' start unchecked and chk_confirmdel starts checked.
        For Each box As CheckBox In {form.chk_autotransfer, form.chk_installsystem, form.chk_autoclear, form.chk_confirmdel}
            Raise(box, "OnClick", EventArgs.Empty)
        Next
        form.com_dest.SelectedIndex = 2
        ' A new form must read the saved choices back, index 2 included.
        form = Loaded()
        Assert.Equal({True, True, True, False}, {form.chk_autotransfer.Checked, form.chk_installsystem.Checked, form.chk_autoclear.Checked, form.chk_confirmdel.Checked})
        Assert.Equal(2, form.com_dest.SelectedIndex)
    End Sub

    <Fact>
    Public Sub LogOpensBelowTheWindowFollowsItAndStampsEachEntry()
        Dim form As Mainform = Loaded()
        form.but_log.PerformClick()
        ' The log opens 5 pixels below the main window's bottom edge, at its left edge; moving the
        ' form to (10, 20) puts it at y = 20 + Height + 5.
        Assert.Equal(New Point(form.Left, form.Top + form.Height + 5), My.Forms.log.Location)
        form.Location = New Point(10, 20)
        Assert.Equal(New Point(10, 25 + form.Height), My.Forms.log.Location)
        ' Each entry starts with an hh:mm:ss time and " : ".
        Assert.Matches("\d\d:\d\d:\d\d : Device Stand-in Phone is connected", My.Forms.log.txt_log.Text)
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersionAndCloses()
        Dim form As Mainform = Loaded()
        ' About blocks until it closes, so the handler reads lab_name and presses OK while it is
        ' shown.
        Dim shown As Task(Of String) = WhenShown("About", Function(dialog)
                                                              DirectCast(dialog, About).but_ok.PerformClick()
                                                              Return DirectCast(dialog, About).lab_name.Text
                                                          End Function)
        form.but_about.PerformClick()
        Assert.EndsWith(GetType(Mainform).Assembly.GetName().Version.ToString(), shown.Result)
    End Sub
End Class
