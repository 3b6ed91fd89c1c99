Imports System.IO
Imports System.Windows.Forms
Imports Xunit
Imports Zip_Max_By_VelbeNex

' The windows share the program's default instances, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class MainWindowTests
    Implements IDisposable

    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Public Sub New()
        Directory.CreateDirectory(folder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(folder, True)
    End Sub

    Private Function MakeFile(ByVal name As String, ByVal size As Long) As String
        Dim file As String = Path.Combine(folder, name)
        Using stream As New FileStream(file, FileMode.Create)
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
            Assert.Equal("6.00 bytes", window.GetFileSize(MakeFile("a", 6)))
            Assert.Equal("1.00 KB", window.GetFileSize(MakeFile("b", 1024)))
            Assert.Equal("1.50 KB", window.GetFileSize(MakeFile("c", 1536)))
            Assert.Equal("1.91 MB", window.GetFileSize(MakeFile("d", 2000000)))
            Assert.Equal("1.00 GB", window.GetFileSize(MakeFile("e", 1073741824)))
            Assert.Equal("", window.GetFileSize(""))
            Assert.Equal("", window.GetFileSize(Path.Combine(folder, "missing")))
        End Using
    End Sub

    <Fact>
    Public Sub MD5ChecksumIsUpperCaseHex()
        Dim file As String = Path.Combine(folder, "abc.txt")
        System.IO.File.WriteAllText(file, "abc")
        Using window As New Form1()
            Assert.Equal("900150983CD24FB0D6963F7D28E17F72", window.MD5Checksum(file))
        End Using
    End Sub

    <Fact>
    Public Sub SelectedFileRemovesOnlyTheFirstSelectedRow()
        Using window As New Form1()
            Dim list As ListView = ListOf(window, "a", "b", "c")
            window.LeFichierSelectionToolStripMenuItem.PerformClick()
            Assert.Equal(3, list.Items.Count)

            list.Items(1).Selected = True
            list.Items(2).Selected = True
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
            GetType(ListView).GetMethod("OnColumnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(list, {New ColumnClickEventArgs(0)})
            Assert.Equal({"a", "b", "c"}, list.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        End Using
    End Sub
End Class
