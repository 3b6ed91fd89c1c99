' Keeps a list view of files, one row each, showing the full path, a size text, the upper-case
' extension, an upper-case MD5 hex digest and a shell icon. The file picker clears the list and
' the Img image list before filling them, while the folder picker appends the top-level files of
' one folder. Both loops add an icon to Img just before adding its row, so a row's ImageIndex
' stays equal to its icon's position. Other handlers remove rows, sort, open a file on double
' click, and show the About or compression forms.
Imports System.IO

Public Class Form1
    ''' <summary>
    ''' Holds the icon wrapped from the latest shell handle.
    ''' </summary>
    Private ico As Icon = Nothing
    ''' <summary>
    ''' ExtractAssociatedIcon returns an icon handle for the file, or for the program associated
    ''' with it, and may update the index passed by reference.
    ''' </summary>
    Private Declare Function ExtractAssociatedIcon Lib "shell32.dll" Alias "ExtractAssociatedIcon" (ByVal hInst As IntPtr, ByVal lpIconPath As String, ByRef lpiIcon As Integer) As IntPtr
    Private DoubleBytes As Double
    ''' <summary>
    ''' Returns "" for an empty path or a missing file. Otherwise it picks the largest power-of-1024
    ''' unit the length reaches and keeps two decimals: 1,572,864 bytes falls in the MB range and
    ''' gives "1.50 MB", and 500 bytes gives "500.00 bytes".
    ''' </summary>
    Public Function GetFileSize(ByVal TheFile As String) As String
        If TheFile.Length = 0 Then Return ""
        If Not File.Exists(TheFile) Then Return ""
        Dim strBytes As String
        Dim ByteSize As ULong = My.Computer.FileSystem.GetFileInfo(TheFile).Length
        Try
            Select Case ByteSize
                Case Is >= 1099511627776
                    DoubleBytes = ByteSize / 1099511627776.0
                    strBytes = FormatNumber(DoubleBytes, 2) & " TB"
                Case 1073741824 To 1099511627775
                    DoubleBytes = ByteSize / 1073741824
                    strBytes = FormatNumber(DoubleBytes, 2) & " GB"
                Case 1048576 To 1073741823
                    DoubleBytes = ByteSize / 1048576
                    strBytes = FormatNumber(DoubleBytes, 2) & " MB"
                Case 1024 To 1048575
                    DoubleBytes = ByteSize / 1024
                    strBytes = FormatNumber(DoubleBytes, 2) & " KB"
                Case 0 To 1023
                    DoubleBytes = ByteSize
                    strBytes = FormatNumber(DoubleBytes, 2) & " bytes"
                Case Else
                    strBytes = ""
            End Select
        Catch
            strBytes = ""
        End Try
        Return strBytes
    End Function

    ''' <summary>
    ''' Reads the whole file into memory, so memory use grows with file size, and an exception from
    ''' reading reaches the caller. Each of the 16 hash bytes becomes two hex digits, giving 32
    ''' characters that are then upper-cased.
    ''' </summary>
    Public Function MD5Checksum(ByVal FilePathe As String) As String
        Dim checksum() As Byte
        Using md5 As New System.Security.Cryptography.MD5CryptoServiceProvider
            Dim buffer() As Byte = System.IO.File.ReadAllBytes(FilePathe)
            checksum = md5.ComputeHash(buffer)
        End Using
        Dim result As String
        For Each by As Byte In checksum
            ' String concatenation treats the unassigned result as empty on the first pass.
            result += by.ToString("x2")
        Next
        Return result.ToUpper
    End Function

    Private Sub AjouterDesFichierToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AjouterDesFichierToolStripMenuItem1.Click


    End Sub

    Private Sub OKToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStripComboBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub LeFichierSelectionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LeFichierSelectionToolStripMenuItem.Click
        Try

            ' With no selection, SelectedItems(0) throws and the catch turns the click into a
            ' no-op.
            lvZipfile.SelectedItems(0).Remove()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub TousLesFichierToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TousLesFichierToolStripMenuItem.Click
        Try
            ' Only the rows are cleared here; Img keeps its images until the next file pick clears
            ' it.
            lvZipfile.Items.Clear()

        Catch ex As Exception


        End Try
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub lvZipfile_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvZipfile.ColumnClick
        ' With no custom sorter, the list view sorts by item text, the path, whatever column was
        ' clicked.
        lvZipfile.Sorting = SortOrder.Ascending
        lvZipfile.Sort()
    End Sub

    Private Sub lvZipfile_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvZipfile.SelectedIndexChanged

    End Sub

    Private Sub ToolStripTextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub AppropsDeToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Hide()
        About.Show()
    End Sub

    Private Sub ZipperToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZipperToolStripMenuItem.Click
        ' The compression form only opens when the list holds at least one row.
        If lvZipfile.Items.Count = 0 Then
            MessageBox.Show("No Files in list", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        compression.Show()
    End Sub


    Private Sub OuvrireDesFichiersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OuvrireDesFichiersToolStripMenuItem.Click
        ' As in the folder handler, one unreadable file does not stop the loop.
        On Error Resume Next
        Dim fichier As String

        Dim lstViewItem As New ListViewItem
        Dim fileItem As ListViewItem

        If openFileDialog.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        ' Picking files replaces the whole list and its icons, while adding a folder appends to it.
        lvZipfile.Items.Clear()
        Img.Images.Clear()

        For Each fichier In openFileDialog.FileNames

            Dim TheIcon As IntPtr
            Dim InstanceHandle As IntPtr
            ' The instance handle of the executing assembly's first module goes to the shell call.
            InstanceHandle = System.Runtime.InteropServices.Marshal.GetHINSTANCE(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0))
            Dim IconIndex As Integer = 0
            ' IconIndex is passed by reference and starts at 0.
            TheIcon = ExtractAssociatedIcon(InstanceHandle, fichier, IconIndex)
            ico = Icon.FromHandle(TheIcon)

            ' The handle is copied into a bitmap so the image list can hold it; the field keeps
            ' the last one.
            icondufile = ico.ToBitmap()
            Img.Images.Add(icondufile)

            fileItem = New ListViewItem(fichier)
            ' Items.Add returns the item it added, and the sub-items that follow must match the
            ' list view's column order: size, extension, MD5.
            lstViewItem = lvZipfile.Items.Add(fileItem)
            lstViewItem.SubItems.Add(GetFileSize(fichier))
            lstViewItem.SubItems.Add(Path.GetExtension(fichier).ToUpper)
            lstViewItem.SubItems.Add(MD5Checksum(fichier))
            ' Each row takes the icon just added to Img, the last one.
            lstViewItem.ImageIndex = Img.Images.Count - 1
            fileItem = Nothing
        Next
    End Sub
    Dim icondufile As Bitmap


    ''' <summary>
    ''' Appends to the rows and icons already present, so the ImageIndex of existing rows stays
    ''' valid. Directory.GetFiles lists only the selected folder, not its subfolders.
    ''' </summary>
    Private Sub OuvrireUnDossierToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OuvrireUnDossierToolStripMenuItem.Click
        On Error Resume Next
        Dim fichier As String
        Dim fbrowser As New FolderBrowserDialog


        Dim fileItem As ListViewItem
        Dim lstViewItem As New ListViewItem
        If fbrowser.ShowDialog = Windows.Forms.DialogResult.OK Then
            For Each fichier In Directory.GetFiles(fbrowser.SelectedPath)

                Dim TheIcon As IntPtr
                Dim InstanceHandle As IntPtr
                InstanceHandle = System.Runtime.InteropServices.Marshal.GetHINSTANCE(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0))
                Dim IconIndex As Integer = 0
                TheIcon = ExtractAssociatedIcon(InstanceHandle, fichier, IconIndex)
                ico = Icon.FromHandle(TheIcon)
                icondufile = ico.ToBitmap()
                Img.Images.Add(icondufile)

                fileItem = New ListViewItem(fichier)

                lstViewItem = lvZipfile.Items.Add(fileItem)
                lstViewItem.SubItems.Add(GetFileSize(fichier))
                lstViewItem.SubItems.Add(Path.GetExtension(fichier).ToUpper)
                lstViewItem.SubItems.Add(MD5Checksum(fichier))
                ' Works after earlier loads too, because each icon goes into Img right before its
                ' row.
                lstViewItem.ImageIndex = Img.Images.Count - 1
                fileItem = Nothing
            Next
        End If


    End Sub

    Private Sub lvZipfile_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvZipfile.MouseDoubleClick
        If lvZipfile.SelectedItems.Count > 0 Then

            Try
                ' The item text is the full path, so the shell opens the file with its associated
                ' program; any failure is swallowed.
                Process.Start(lvZipfile.SelectedItems(0).Text)

            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Opens About while this form stays visible.
    ''' </summary>
    Private Sub AppropsDeToolStripMenuItem1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AppropsDeToolStripMenuItem1.Click
        About.Show()
    End Sub
End Class
