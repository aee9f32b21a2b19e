' Each job through frmMain as the program joins it: controls by name, buttons by PerformClick,
' the list's drag events raised on the list itself. No test may reach a MessageBox.
Public Class FrmMainTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own form instance, because xUnit constructs the class once per test and
    ''' calls Dispose afterwards.
    ''' </summary>
    Private ReadOnly form As New frmMain()
    ''' <summary>
    ''' A random folder under the temp path keeps each test's files apart from other tests.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Public Sub New()
        Directory.CreateDirectory(dir)
        ' Showing the form runs its Load handler and creates the handles, so later clicks and drag
        ' events act on a live form.
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The form is closed before the folder is removed. The recursive delete also takes
        ' subfolders such as the one the drop test makes.
        form.Close()
        Directory.Delete(dir, True)
    End Sub

    ''' <summary>
    ''' Reads a non-public instance property of frmMain by name. If no property has that name,
    ''' GetProperty returns Nothing and the GetValue call throws, so a renamed control fails the
    ''' test at once.
    ''' </summary>
    Private Function Ctl(name As String) As Object
        Return GetType(frmMain).GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form)
    End Function

    Private ReadOnly Property List As ListView
        Get
            Return Ctl("lstFiles")
        End Get
    End Property

    Private ReadOnly Property Log As RichTextBox
        Get
            Return Ctl("rtbLog")
        End Get
    End Property

    ''' <summary>
    ''' Builds drag arguments with key state and position zero, every effect allowed and None as the
    ''' starting effect. It then calls Control's protected On&lt;evt&gt; method on the list, so the
    ''' list's own handlers run. The same object is returned so the caller can read the Effect a
    ''' handler set.
    ''' </summary>
    Private Function Drag(evt As String, data As DataObject) As DragEventArgs
        Dim e As New DragEventArgs(data, 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
        GetType(Control).GetMethod("On" & evt, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(List, {e})
        Return e
    End Function

    Private Function NewFile(name As String, size As Integer) As String
        Dim filePath As String = Path.Combine(dir, name)
        ' An array of size bytes, all zero, gives the file exactly that length. A size of 0 gives
        ' an empty array.
        File.WriteAllBytes(filePath, New Byte(size - 1) {})
        Return filePath
    End Function

    ''' <summary>
    ''' Wraps the paths as a FileDrop payload and raises DragDrop on the list, as Explorer would.
    ''' </summary>
    Private Sub Drop(ParamArray paths As String())
        Drag("DragDrop", New DataObject(DataFormats.FileDrop, paths))
    End Sub

    <Fact>
    Public Sub MainWindowOpensWithItsIcon()
        Assert.True(form.Visible)
        Assert.Equal(32, form.Icon.Width)
    End Sub

    <Fact>
    Public Sub DragEnterAcceptsOnlyFileDrops()
        ' A FileDrop must switch the effect to Copy, while a text payload must leave it at None.
        Assert.Equal(DragDropEffects.Copy, Drag("DragEnter", New DataObject(DataFormats.FileDrop, {NewFile("a.txt", 1)})).Effect)
        Assert.Equal(DragDropEffects.None, Drag("DragEnter", New DataObject(DataFormats.Text, "a.txt")).Effect)
    End Sub

    <Fact>
    Public Sub DropListsEachFileWithSizeTotalAndDatabaseLines()
        Dim known As String = NewFile("a.TXT", 2000)
        Dim noExt As String = NewFile("d", 10)
        Dim unknown As String = NewFile("b.zzz", 100)
        Dim big As String = NewFile("c.zip", 1200000)
        ' A folder whose name has a known extension checks that directories are neither listed nor
        ' counted.
        Directory.CreateDirectory(Path.Combine(dir, "folder.txt"))

        Drop(known, noExt, Path.Combine(dir, "folder.txt"), unknown, big)

        Dim rows = List.Items.Cast(Of ListViewItem)().Select(Function(r) r.Text & "|" & r.SubItems(1).Text)
        ' Rows come out in drop order with the folder left out. The small files show 0 Kb and the
        ' 1,200,000-byte file shows 1 Mb. The total row counts the 4 files, whose bytes sum to
        ' 1,202,110, and shows "2 Mb [Rounded up]".
        Assert.Equal({known & "|2 Kb", noExt & "|0 Kb", unknown & "|0 Kb", big & "|1 Mb", "     Total 4 file(s).|2 Mb [Rounded up]"}, rows)
        Dim nl As String = vbNewLine
        ' The log gives each file's path, then any description lines, then a blank line. The
        ' unknown extension and the file with no extension get no description.
        Assert.StartsWith(known & nl & "Plain text file." & nl & "Opens in any text editor." & nl & nl &
                          noExt & nl & nl &
                          unknown & nl & nl &
                          big & nl & "ZIP compressed archive." & nl & nl &
                          "Processing completed in ", Log.Text)
    End Sub

    <Fact>
    Public Sub SecondDropListsAndCountsOnlyFiles()
        Drop(NewFile("a.txt", 10))
        Drop(NewFile("b.zzz", 10))
        ' Each drop adds one file row and one total row, so index 3 is the second total row. It
        ' must count the 2 files, not the first total row.
        Assert.Equal("     Total 2 file(s).", List.Items(3).Text)
        Assert.DoesNotContain("Total", Log.Text)
    End Sub

    <Fact>
    Public Sub SmallDropTotalsInKb()
        Drop(NewFile("a.log", 3000))
        ' With a single 3000-byte file, the total row at index 1 stays in Kb.
        Assert.Equal("3 Kb", List.Items(1).SubItems(1).Text)
    End Sub

    <Fact>
    Public Sub CopyInfoPutsTheLogOnTheClipboardAndNothingWhenEmpty()
        Clipboard.SetText("before")
        DirectCast(Ctl("btnCopy"), Button).PerformClick()
        ' With an empty log, Copy must leave the clipboard's earlier text as it was.
        Assert.Equal("before", Clipboard.GetText())

        Drop(NewFile("a.txt", 10))
        DirectCast(Ctl("btnCopy"), Button).PerformClick()
        Assert.Equal(Log.Text, Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub VisibilityItemsSetEveryListedFileAndSkipTheTotalRows()
        Dim files As String() = {NewFile("a.txt", 10), NewFile("b.txt", 10)}
        Drop(files(0))
        Drop(files(1))
        For Each item As String In {"cmsHideFile", "cmsSysHideFile", "cmsNormalFile"}
            For Each f As String In files
                ' ReadOnly is set again before each menu item, so every item must clear it on its
                ' own, including on the file listed after the first total row.
                File.SetAttributes(f, FileAttributes.ReadOnly)
            Next
            DirectCast(Ctl(item), ToolStripMenuItem).PerformClick()
            For Each f As String In files
                Assert.False(File.GetAttributes(f).HasFlag(FileAttributes.ReadOnly), item & " " & f)
            Next
        Next
    End Sub

    <Fact>
    Public Sub ClearEmptiesListAndLog()
        Drop(NewFile("a.txt", 10))
        DirectCast(Ctl("btnClear"), Button).PerformClick()
        Assert.Equal(0, List.Items.Count)
        Assert.Equal("", Log.Text)
    End Sub

    <Fact>
    Public Sub AboutOpensTheAboutWindowWithTheTitle()
        DirectCast(Ctl("btnAbout"), Button).PerformClick()
        ' Single fails if the About window did not open or opened more than once.
        Dim about As frmAbout = Application.OpenForms.OfType(Of frmAbout)().Single()
        Assert.Equal("About File Info", about.Text)
        Assert.StartsWith("File Info" & vbNewLine & "Version ", about.Controls.Find("lblTitle", False).Single().Text)
        DirectCast(about.Controls.Find("btnOK", False).Single(), Button).PerformClick()
        ' The OK button must close the About window, so none stays open.
        Assert.Empty(Application.OpenForms.OfType(Of frmAbout)())
    End Sub

End Class
