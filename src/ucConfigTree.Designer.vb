Partial Class ucConfigTree
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.trvGewerke = New System.Windows.Forms.TreeView()
        Me.cmsNew = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiNeu = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.imglXMLSymbols = New System.Windows.Forms.ImageList(Me.components)
        Me.ImportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCloudImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiExportConfig = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCloudExportAuswahl = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCloudExportKonfiguration = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsNew.SuspendLayout()
        Me.SuspendLayout()
        '
        'trvGewerke
        '
        Me.trvGewerke.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.trvGewerke.CheckBoxes = True
        Me.trvGewerke.ContextMenuStrip = Me.cmsNew
        Me.trvGewerke.Dock = System.Windows.Forms.DockStyle.Fill
        Me.trvGewerke.ImageIndex = 0
        Me.trvGewerke.ImageList = Me.imglXMLSymbols
        Me.trvGewerke.Location = New System.Drawing.Point(0, 0)
        Me.trvGewerke.Margin = New System.Windows.Forms.Padding(5)
        Me.trvGewerke.Name = "trvGewerke"
        Me.trvGewerke.SelectedImageIndex = 0
        Me.trvGewerke.ShowNodeToolTips = True
        Me.trvGewerke.Size = New System.Drawing.Size(300, 359)
        Me.trvGewerke.TabIndex = 0
        '
        'cmsNew
        '
        Me.cmsNew.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiNeu, Me.tsmiCopy, Me.tsmiDelete, Me.ImportToolStripMenuItem, Me.ExportToolStripMenuItem})
        Me.cmsNew.Name = "cmsNew"
        Me.cmsNew.Size = New System.Drawing.Size(122, 114)
        '
        'tsmiNeu
        '
        Me.tsmiNeu.Name = "tsmiNeu"
        Me.tsmiNeu.Size = New System.Drawing.Size(121, 22)
        Me.tsmiNeu.Text = "Neu"
        '
        'tsmiCopy
        '
        Me.tsmiCopy.Name = "tsmiCopy"
        Me.tsmiCopy.Size = New System.Drawing.Size(121, 22)
        Me.tsmiCopy.Text = "Kopieren"
        '
        'tsmiDelete
        '
        Me.tsmiDelete.Name = "tsmiDelete"
        Me.tsmiDelete.Size = New System.Drawing.Size(121, 22)
        Me.tsmiDelete.Text = "Löschen"
        '
        'imglXMLSymbols
        '
        Me.imglXMLSymbols.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imglXMLSymbols.ImageSize = New System.Drawing.Size(16, 16)
        Me.imglXMLSymbols.TransparentColor = System.Drawing.Color.Transparent
        '
        'ImportToolStripMenuItem
        '
        Me.ImportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiImport, Me.tsmiCloudImport})
        Me.ImportToolStripMenuItem.Name = "ImportToolStripMenuItem"
        Me.ImportToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.ImportToolStripMenuItem.Text = "Import"
        '
        'tsmiImport
        '
        Me.tsmiImport.Name = "tsmiImport"
        Me.tsmiImport.Size = New System.Drawing.Size(180, 22)
        Me.tsmiImport.Text = "Lokal"
        '
        'tsmiCloudImport
        '
        Me.tsmiCloudImport.Name = "tsmiCloudImport"
        Me.tsmiCloudImport.Size = New System.Drawing.Size(180, 22)
        Me.tsmiCloudImport.Text = "Cloud"
        '
        'ExportToolStripMenuItem
        '
        Me.ExportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiExport, Me.tsmiExportConfig, Me.tsmiCloudExportAuswahl, Me.tsmiCloudExportKonfiguration})
        Me.ExportToolStripMenuItem.Name = "ExportToolStripMenuItem"
        Me.ExportToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.ExportToolStripMenuItem.Text = "Export"
        '
        'tsmiExport
        '
        Me.tsmiExport.Name = "tsmiExport"
        Me.tsmiExport.Size = New System.Drawing.Size(182, 22)
        Me.tsmiExport.Text = "Auswahl Lokal"
        '
        'tsmiExportConfig
        '
        Me.tsmiExportConfig.Name = "tsmiExportConfig"
        Me.tsmiExportConfig.Size = New System.Drawing.Size(182, 22)
        Me.tsmiExportConfig.Text = "Konfiguration Lokal"
        '
        'tsmiCloudExportAuswahl
        '
        Me.tsmiCloudExportAuswahl.Name = "tsmiCloudExportAuswahl"
        Me.tsmiCloudExportAuswahl.Size = New System.Drawing.Size(182, 22)
        Me.tsmiCloudExportAuswahl.Text = "Auswahl Cloud"
        '
        'tsmiCloudExportKonfiguration
        '
        Me.tsmiCloudExportKonfiguration.Name = "tsmiCloudExportKonfiguration"
        Me.tsmiCloudExportKonfiguration.Size = New System.Drawing.Size(182, 22)
        Me.tsmiCloudExportKonfiguration.Text = "Konfiguration Cloud"
        '
        'ucConfigTree
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.trvGewerke)
        Me.Name = "ucConfigTree"
        Me.Size = New System.Drawing.Size(300, 359)
        Me.cmsNew.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents trvGewerke As System.Windows.Forms.TreeView
    Friend WithEvents cmsNew As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiNeu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents imglXMLSymbols As System.Windows.Forms.ImageList
    Friend WithEvents tsmiDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents tsmiImport As ToolStripMenuItem
    Friend WithEvents tsmiCloudImport As ToolStripMenuItem
    Friend WithEvents ExportToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents tsmiExport As ToolStripMenuItem
    Friend WithEvents tsmiExportConfig As ToolStripMenuItem
    Friend WithEvents tsmiCloudExportAuswahl As ToolStripMenuItem
    Friend WithEvents tsmiCloudExportKonfiguration As ToolStripMenuItem
End Class
