Imports System.IO
Imports System.IO.Compression
Imports System.Windows.Forms
Imports Xunit

Public Class WindowTests

    Private ReadOnly forms As Zip_Max_By_VelbeNex.My.MyProject.MyForms = Zip_Max_By_VelbeNex.My.MyProject.Forms

    <Fact>
    Public Sub CompressWritesTheListedFilesIntoOneZip()
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Try
            Dim first As String = Path.Combine(folder, "one.txt")
            Dim second As String = Path.Combine(folder, "two.bin")
            File.WriteAllText(first, "first file")
            File.WriteAllBytes(second, {0, 1, 2, 255})
            Dim zip As String = Path.Combine(folder, "out.zip")
            File.WriteAllText(zip, "an older file at that path")

            forms.Form1.lvZipfile.Items.Add(first)
            forms.Form1.lvZipfile.Items.Add(second)
            forms.Form1.ZipperToolStripMenuItem.PerformClick()
            Dim window As Zip_Max_By_VelbeNex.compression = forms.compression
            Assert.True(window.Visible)
            window.txtZipFile.Text = zip
            window.btnCompress.PerformClick()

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
            forms.Form1.lvZipfile.Items.Clear()
            Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub AboutShowsTheNameAndOpensAgainAfterOK()
        For Each time As Integer In {1, 2}
            forms.Form1.AppropsDeToolStripMenuItem1.PerformClick()
            Dim window As Zip_Max_By_VelbeNex.About = forms.About
            Assert.True(window.Visible)
            Assert.Contains("Zip Max 1.0", window.Controls.Cast(Of Control).Select(Function(c) c.Text))
            window.btnOK.PerformClick()
            Assert.True(window.IsDisposed)
        Next
    End Sub
End Class
