Imports System.IO
Imports System.IO.Compression
Imports System.Windows.Forms
Imports Xunit
Imports Zip_Max_By_VelbeNex

' The windows share the program's default instances, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the main, compression and about windows through their controls, using real files in a
''' temporary folder for each test.
''' </summary>
Public Class MainWindowTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets its own randomly named folder
    ''' under the temp path.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ''' <summary>
    ''' Tests reach windows the way the program does, through these default instances, so one test's
    ''' leftover rows or open windows are seen by the next.
    ''' </summary>
    Private ReadOnly forms As Zip_Max_By_VelbeNex.My.MyProject.MyForms = Zip_Max_By_VelbeNex.My.MyProject.Forms

    Public Sub New()
        Directory.CreateDirectory(folder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The recursive delete removes every file a test made, including any zip it wrote.
        Directory.Delete(folder, True)
    End Sub

    Private Function MakeFile(ByVal name As String, ByVal size As Long) As String
        Dim file As String = Path.Combine(folder, name)
        Using stream As New FileStream(file, FileMode.Create)
            ' SetLength gives the file exactly the requested length, zero-filled, without writing
            ' it in a loop.
            stream.SetLength(size)
        End Using
        Return file
    End Function

    ' The window is shown, as the program shows it: the list sorts and selects only then.
    Private Shared Function ListOf(ByVal window As Form1, ByVal ParamArray files() As String) As ListView
        window.Show()
        For Each file As String In files
            window.lvZipfile.Items.Add(file)
        Next
        Return window.lvZipfile
    End Function

    <Fact>
    Public Sub MainWindowBuildsFromItsResources()
        ' Checks that the designer's title, icon, column headers and menu images all load from
        ' resources.
        Using window As New Form1()
            Assert.Equal("Zip Max 1.0", window.Text)
            Assert.NotNull(window.Icon)
            Assert.Equal({"File", "Size", "Extension", "MD5 Checksum"}, window.lvZipfile.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text))
            For Each item As ToolStripMenuItem In {window.AjouterDesFichierToolStripMenuItem1, window.OuvrireUnDossierToolStripMenuItem, window.OuvrireDesFichiersToolStripMenuItem, window.SupprimerToolStripMenuItem1, window.LeFichierSelectionToolStripMenuItem, window.TousLesFichierToolStripMenuItem, window.ZipperToolStripMenuItem, window.AppropsDeToolStripMenuItem1}
                Assert.NotNull(item.Image)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub GetFileSizeStepsBy1024()
        Using window As New Form1()
            ' Sizes step by 1024 and keep two decimals: 1536 / 1024 = 1.5 gives 1.50 KB, and
            ' 2000000 / 1024 / 1024 ≈ 1.907 gives 1.91 MB.
            Assert.Equal("6.00 bytes", window.GetFileSize(MakeFile("a", 6)))
            Assert.Equal("1.00 KB", window.GetFileSize(MakeFile("b", 1024)))
            Assert.Equal("1.50 KB", window.GetFileSize(MakeFile("c", 1536)))
            Assert.Equal("1.91 MB", window.GetFileSize(MakeFile("d", 2000000)))
            Assert.Equal("1.00 GB", window.GetFileSize(MakeFile("e", 1073741824)))
            ' An empty path and a path with no file behind it both give an empty string rather
            ' than an exception.
            Assert.Equal("", window.GetFileSize(""))
            Assert.Equal("", window.GetFileSize(Path.Combine(folder, "missing")))
        End Using
    End Sub

    <Fact>
    Public Sub MD5ChecksumIsUpperCaseHex()
        Dim file As String = Path.Combine(folder, "abc.txt")
        System.IO.File.WriteAllText(file, "abc")
        Using window As New Form1()
            ' Expects the digest of the three bytes of abc as 32 upper-case hex digits with no
            ' separators.
            Assert.Equal("900150983CD24FB0D6963F7D28E17F72", window.MD5Checksum(file))
        End Using
    End Sub

    <Fact>
    Public Sub SelectedFileRemovesOnlyTheFirstSelectedRow()
        Using window As New Form1()
            Dim list As ListView = ListOf(window, "a", "b", "c")
            ' With no row selected, the click must leave all three rows.
            window.LeFichierSelectionToolStripMenuItem.PerformClick()
            Assert.Equal(3, list.Items.Count)

            list.Items(1).Selected = True
            list.Items(2).Selected = True
            ' With b and c both selected, only the first selected row, b, goes.
            window.LeFichierSelectionToolStripMenuItem.PerformClick()
            Assert.Equal({"a", "c"}, list.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        End Using
    End Sub

    <Fact>
    Public Sub AllFilesEmptiesTheList()
        Using window As New Form1()
            Dim list As ListView = ListOf(window, "a", "b")
            window.TousLesFichierToolStripMenuItem.PerformClick()
            Assert.Equal(0, list.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ColumnClickSortsRowsByPath()
        Using window As New Form1()
            Dim list As ListView = ListOf(window, "c", "a", "b")
            ' ListView has no public way to raise a column click, so the protected OnColumnClick
            ' is invoked by reflection; column 0 holds the path, so the rows come back as a, b, c.
            GetType(ListView).GetMethod("OnColumnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(list, {New ColumnClickEventArgs(0)})
            Assert.Equal({"a", "b", "c"}, list.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        End Using
    End Sub

    <Fact>
    Public Sub CompressWritesTheListedFilesIntoOneZip()
        Dim first As String = Path.Combine(folder, "one.txt")
        Dim second As String = Path.Combine(folder, "two.bin")
        File.WriteAllText(first, "first file")
        File.WriteAllBytes(second, {0, 1, 2, 255})
        Dim zip As String = Path.Combine(folder, "out.zip")
        ' A file already at the output path checks that compressing replaces it instead of
        ' failing.
        File.WriteAllText(zip, "an older file at that path")
        Try
            ' The default Form1 is filled because the compression window reads that instance's
            ' list.
            forms.Form1.lvZipfile.Items.Add(first)
            forms.Form1.lvZipfile.Items.Add(second)
            ' The menu is expected to show the compression window, which is then driven through
            ' its own controls.
            forms.Form1.ZipperToolStripMenuItem.PerformClick()
            Dim window As compression = forms.compression
            Assert.True(window.Visible)
            window.txtZipFile.Text = zip
            window.btnCompress.PerformClick()

            ' A successful compress closes the window; entries follow the list order and carry
            ' only file names.
            Assert.False(window.Visible)
            Using archive As ZipArchive = ZipFile.OpenRead(zip)
                Assert.Equal({"one.txt", "two.bin"}, archive.Entries.Select(Function(e) e.FullName))
                Using reader As New StreamReader(archive.GetEntry("one.txt").Open())
                    Assert.Equal("first file", reader.ReadToEnd())
                End Using
                Using stream As New MemoryStream()
                    archive.GetEntry("two.bin").Open().CopyTo(stream)
                    Assert.Equal(New Byte() {0, 1, 2, 255}, stream.ToArray())
                End Using
            End Using
        Finally
            ' The default Form1 outlives the test, so its rows are cleared even when an assertion
            ' fails.
            forms.Form1.lvZipfile.Items.Clear()
        End Try
    End Sub

    <Fact>
    Public Sub AboutShowsTheNameAndOpensAgainAfterOK()
        ' Runs twice because OK closes and disposes the window; the second pass checks that the
        ' menu brings up a working window again through a fresh default instance.
        For Each time As Integer In {1, 2}
            forms.Form1.AppropsDeToolStripMenuItem1.PerformClick()
            Dim window As About = forms.About
            Assert.True(window.Visible)
            ' The product name must appear as the text of one of the window's direct controls.
            Assert.Contains("Zip Max 1.0", window.Controls.Cast(Of Control).Select(Function(c) c.Text))
            window.btnOK.PerformClick()
            Assert.True(window.IsDisposed)
        Next
    End Sub
End Class
