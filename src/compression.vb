Imports System.IO
Imports System.IO.Compression

''' <summary>
''' Lets the user pick a zip path, then packs every file listed in the main window's list into a new
''' archive at that path.
''' </summary>
Public Class compression

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        If Form1.saveFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtZipFile.Text = Form1.saveFileDialog.FileName
        End If
    End Sub

    Private Sub btnCompress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCompress.Click
        If txtZipFile.Text.Length = 0 Then
            MessageBox.Show("No Zip file named", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The save dialog has already asked before a file at that path is replaced.
        File.Delete(txtZipFile.Text)
        ' Create mode fails when a file already exists at the path, so the delete above must come
        ' first.
        Using archive As ZipArchive = ZipFile.Open(txtZipFile.Text, ZipArchiveMode.Create)
            For Each item As ListViewItem In Form1.lvZipfile.Items
                ' Only the name is kept, so C:\data\one.txt is stored as one.txt at the archive
                ' root.
                archive.CreateEntryFromFile(item.Text, Path.GetFileName(item.Text), CompressionLevel.Optimal)
            Next
        End Using
        Me.Close()
    End Sub
End Class
