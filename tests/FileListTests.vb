''' <summary>Jobs 3 and 4, and the size rules of the file list.</summary>
Public Class FileListTests
    Inherits Harness

    ''' <summary>Clicks the X cell of a row, as the mouse does.</summary>
    Private Shared Sub ClickX(ByVal form As Mainform, ByVal row As Integer)
        ' SubItems(4) is the column that shows "X" in each row. The press lands at the centre of
        ' that cell's bounds, so it hits the X and not the file name.
        Dim cell As Rectangle = form.ListViewapk.Items(row).SubItems(4).Bounds
        Raise(form.ListViewapk, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, cell.X + cell.Width \ 2, cell.Y + cell.Height \ 2, 0))
    End Sub

    <Fact>
    Public Sub ADroppedFileAddsARowAndTheTotals()
        Dim form As Mainform = Loaded()
        Dim notes As String = LocalFile("notes.txt", 2048)
        Drop(form, notes)
        Dim row As ListViewItem = form.ListViewapk.Items(0)
        ' 2048 bytes show as "2 KB", and the extension shows in capitals. SubItems(1) is not
        ' checked.
        Assert.Equal({notes, "2 KB", "TXT", "X"}, {row.SubItems(0).Text, row.SubItems(2).Text, row.SubItems(3).Text, row.SubItems(4).Text})
        Assert.Equal("Total files : 1 -  Total size : 2  KB", form.totalinfo.Text)
    End Sub

    <Fact>
    Public Sub SizesMoveOnToMBAndTotalsToGB()
        Dim form As Mainform = Loaded()
        ' 2621440 bytes is 2.5 × 1048576, so it shows "2.5 MB". Each 600L << 20 file is exactly
        ' 600 MB. The total is 1202.5 MB, which is 1202.5 / 1024 ≈ 1.174 GB, so it shows "1.17
        ' GB".
        Drop(form, LocalFile("clip.mp4", 2621440), LocalFile("a.img", 600L << 20), LocalFile("b.img", 600L << 20))
        Assert.Equal({"2.5 MB", "600 MB", "600 MB"}, form.ListViewapk.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text).ToArray())
        Assert.Equal("Total files : 3 -  Total size : 1.17  GB", form.totalinfo.Text)
    End Sub

    <Fact>
    Public Sub XRemovesARowOnceConfirmedAndClearEmptiesTheList()
        Dim form As Mainform = Loaded()
        Drop(form, LocalFile("a.txt", 1024), LocalFile("b.txt", 3072))
        ' Answer starts watching from another thread before the click, because the click opens the
        ' confirmation box that it has to answer.
        Dim asked As Task(Of String) = Answer(DialogResult.OK)
        ClickX(form, 0)
        Assert.StartsWith("Are you sure you want to remove", asked.Result)
        ' Once row 0 is removed, b.txt moves up to index 0, and the total falls to its 3072 bytes,
        ' shown as 3 KB.
        Assert.EndsWith("b.txt", form.ListViewapk.Items(0).Text)
        Assert.Equal("Total files : 1 -  Total size : 3  KB", form.totalinfo.Text)
        form.but_clear.PerformClick()
        Assert.Equal(0, form.ListViewapk.Items.Count)
        ' An emptied list leaves the totals line blank rather than showing zero files.
        Assert.Equal("", form.totalinfo.Text)
    End Sub

    <Fact>
    Public Sub CancelKeepsTheRowAndWithoutConfirmDeleteXRemovesAtOnce()
        Dim form As Mainform = Loaded()
        Drop(form, LocalFile("a.txt", 1024))
        Dim asked As Task(Of String) = Answer(DialogResult.Cancel)
        ClickX(form, 0)
        ' This waits until the Cancel has actually been given, so the count check below runs after
        ' the box has closed.
        asked.Wait()
        Assert.Equal(1, form.ListViewapk.Items.Count)
        ' No Answer is started for this click, so if a box opened, nothing would answer it.
        form.chk_confirmdel.Checked = False
        ClickX(form, 0)
        Assert.Equal(0, form.ListViewapk.Items.Count)
    End Sub
End Class
