<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.lvZipfile = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AjouterDesFichierToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OuvrireUnDossierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OuvrireDesFichiersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SupprimerToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LeFichierSelectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TousLesFichierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZipperToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AppropsDeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Img = New System.Windows.Forms.ImageList(Me.components)
        Me.openFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.saveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lvZipfile
        '
        Me.lvZipfile.BackColor = System.Drawing.Color.White
        Me.lvZipfile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvZipfile.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lvZipfile.ContextMenuStrip = Me.ContextMenuStrip1
        Me.lvZipfile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvZipfile.FullRowSelect = True
        Me.lvZipfile.GridLines = True
        Me.lvZipfile.Location = New System.Drawing.Point(0, 0)
        Me.lvZipfile.Name = "lvZipfile"
        Me.lvZipfile.Size = New System.Drawing.Size(615, 274)
        Me.lvZipfile.SmallImageList = Me.Img
        Me.lvZipfile.StateImageList = Me.Img
        Me.lvZipfile.TabIndex = 0
        Me.lvZipfile.UseCompatibleStateImageBehavior = False
        Me.lvZipfile.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "File"
        Me.ColumnHeader1.Width = 270
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Size"
        Me.ColumnHeader2.Width = 81
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Extension"
        Me.ColumnHeader3.Width = 74
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "MD5 Checksum"
        Me.ColumnHeader4.Width = 193
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AjouterDesFichierToolStripMenuItem1, Me.SupprimerToolStripMenuItem1, Me.ZipperToolStripMenuItem, Me.AppropsDeToolStripMenuItem1})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(169, 92)
        '
        'AjouterDesFichierToolStripMenuItem1
        '
        Me.AjouterDesFichierToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OuvrireUnDossierToolStripMenuItem, Me.OuvrireDesFichiersToolStripMenuItem})
        Me.AjouterDesFichierToolStripMenuItem1.Image = My.Resources.Resources._1472938333_document_new
        Me.AjouterDesFichierToolStripMenuItem1.Name = "AjouterDesFichierToolStripMenuItem1"
        Me.AjouterDesFichierToolStripMenuItem1.Size = New System.Drawing.Size(168, 22)
        Me.AjouterDesFichierToolStripMenuItem1.Text = "Add Files"
        '
        'OuvrireUnDossierToolStripMenuItem
        '
        Me.OuvrireUnDossierToolStripMenuItem.Image = CType(resources.GetObject("OuvrireUnDossierToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OuvrireUnDossierToolStripMenuItem.Name = "OuvrireUnDossierToolStripMenuItem"
        Me.OuvrireUnDossierToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.OuvrireUnDossierToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.OuvrireUnDossierToolStripMenuItem.Text = "Add Folder"
        '
        'OuvrireDesFichiersToolStripMenuItem
        '
        Me.OuvrireDesFichiersToolStripMenuItem.Image = CType(resources.GetObject("OuvrireDesFichiersToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OuvrireDesFichiersToolStripMenuItem.Name = "OuvrireDesFichiersToolStripMenuItem"
        Me.OuvrireDesFichiersToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.OuvrireDesFichiersToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.OuvrireDesFichiersToolStripMenuItem.Text = "Add Files "
        '
        'SupprimerToolStripMenuItem1
        '
        Me.SupprimerToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LeFichierSelectionToolStripMenuItem, Me.TousLesFichierToolStripMenuItem})
        Me.SupprimerToolStripMenuItem1.Image = My.Resources.Resources._1472938396_File_Remove
        Me.SupprimerToolStripMenuItem1.Name = "SupprimerToolStripMenuItem1"
        Me.SupprimerToolStripMenuItem1.Size = New System.Drawing.Size(168, 22)
        Me.SupprimerToolStripMenuItem1.Text = "Remove"
        '
        'LeFichierSelectionToolStripMenuItem
        '
        Me.LeFichierSelectionToolStripMenuItem.Image = CType(resources.GetObject("LeFichierSelectionToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LeFichierSelectionToolStripMenuItem.Name = "LeFichierSelectionToolStripMenuItem"
        Me.LeFichierSelectionToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.LeFichierSelectionToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.LeFichierSelectionToolStripMenuItem.Text = "Selected File"
        '
        'TousLesFichierToolStripMenuItem
        '
        Me.TousLesFichierToolStripMenuItem.Image = CType(resources.GetObject("TousLesFichierToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TousLesFichierToolStripMenuItem.Name = "TousLesFichierToolStripMenuItem"
        Me.TousLesFichierToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Delete), System.Windows.Forms.Keys)
        Me.TousLesFichierToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.TousLesFichierToolStripMenuItem.Text = "All Files"
        '
        'ZipperToolStripMenuItem
        '
        Me.ZipperToolStripMenuItem.Image = CType(resources.GetObject("ZipperToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ZipperToolStripMenuItem.Name = "ZipperToolStripMenuItem"
        Me.ZipperToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.ZipperToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.ZipperToolStripMenuItem.Text = "Compress"
        '
        'AppropsDeToolStripMenuItem1
        '
        Me.AppropsDeToolStripMenuItem1.Image = CType(resources.GetObject("AppropsDeToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.AppropsDeToolStripMenuItem1.Name = "AppropsDeToolStripMenuItem1"
        Me.AppropsDeToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.AppropsDeToolStripMenuItem1.Size = New System.Drawing.Size(168, 22)
        Me.AppropsDeToolStripMenuItem1.Text = "About"
        '
        'Img
        '
        Me.Img.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.Img.ImageSize = New System.Drawing.Size(20, 20)
        Me.Img.TransparentColor = System.Drawing.Color.Transparent
        '
        'openFileDialog
        '
        Me.openFileDialog.Filter = "Tous les fichiers (*.*)|*.*"
        Me.openFileDialog.Multiselect = True
        Me.openFileDialog.Title = "Ajouter Des Fichier "
        '
        'saveFileDialog
        '
        Me.saveFileDialog.DefaultExt = "zip"
        Me.saveFileDialog.Filter = "Fichiers Zip (*.zip)|*.zip"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(615, 274)
        Me.Controls.Add(Me.lvZipfile)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Zip Max 1.0"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lvZipfile As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents openFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents saveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AjouterDesFichierToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SupprimerToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LeFichierSelectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TousLesFichierToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Img As System.Windows.Forms.ImageList
    Friend WithEvents ZipperToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OuvrireUnDossierToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OuvrireDesFichiersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AppropsDeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem

End Class
