<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dImportOverwrite
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dImportOverwrite))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Yes_Button = New System.Windows.Forms.Button()
        Me.No_Button = New System.Windows.Forms.Button()
        Me.cbForAll = New System.Windows.Forms.CheckBox()
        Me.lInfoText = New System.Windows.Forms.Label()
        Me.flpImportData = New System.Windows.Forms.FlowLayoutPanel()
        Me.chbDelete = New System.Windows.Forms.CheckBox()
        Me.chbNewID = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Yes_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.No_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(477, 751)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(155, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Yes_Button
        '
        Me.Yes_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Yes_Button.Location = New System.Drawing.Point(3, 3)
        Me.Yes_Button.Name = "Yes_Button"
        Me.Yes_Button.Size = New System.Drawing.Size(71, 23)
        Me.Yes_Button.TabIndex = 0
        Me.Yes_Button.Text = "Update"
        '
        'No_Button
        '
        Me.No_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.No_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.No_Button.Location = New System.Drawing.Point(82, 3)
        Me.No_Button.Name = "No_Button"
        Me.No_Button.Size = New System.Drawing.Size(67, 23)
        Me.No_Button.TabIndex = 1
        Me.No_Button.Text = "Abbrechen"
        '
        'cbForAll
        '
        Me.cbForAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbForAll.AutoSize = True
        Me.cbForAll.Location = New System.Drawing.Point(12, 758)
        Me.cbForAll.Name = "cbForAll"
        Me.cbForAll.Size = New System.Drawing.Size(123, 17)
        Me.cbForAll.TabIndex = 1
        Me.cbForAll.Text = "Für Alle übernehmen"
        Me.cbForAll.UseVisualStyleBackColor = True
        '
        'lInfoText
        '
        Me.lInfoText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lInfoText.AutoSize = True
        Me.lInfoText.Location = New System.Drawing.Point(195, 9)
        Me.lInfoText.Name = "lInfoText"
        Me.lInfoText.Size = New System.Drawing.Size(264, 39)
        Me.lInfoText.TabIndex = 2
        Me.lInfoText.Text = "Es werden Daten importiert die schon vorhanden sind!" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Wollen Sie diese Daten über" &
    "schreiben, ignorieren oder" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " mit einer neuen ID importieren?" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.lInfoText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'flpImportData
        '
        Me.flpImportData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.flpImportData.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flpImportData.Location = New System.Drawing.Point(12, 51)
        Me.flpImportData.Name = "flpImportData"
        Me.flpImportData.Size = New System.Drawing.Size(620, 694)
        Me.flpImportData.TabIndex = 3
        '
        'chbDelete
        '
        Me.chbDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbDelete.AutoSize = True
        Me.chbDelete.Location = New System.Drawing.Point(310, 758)
        Me.chbDelete.Name = "chbDelete"
        Me.chbDelete.Size = New System.Drawing.Size(161, 17)
        Me.chbDelete.TabIndex = 4
        Me.chbDelete.Text = "Konfiguration vorher löschen"
        Me.chbDelete.UseVisualStyleBackColor = True
        '
        'chbNewID
        '
        Me.chbNewID.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbNewID.AutoSize = True
        Me.chbNewID.Location = New System.Drawing.Point(141, 758)
        Me.chbNewID.Name = "chbNewID"
        Me.chbNewID.Size = New System.Drawing.Size(163, 17)
        Me.chbNewID.TabIndex = 5
        Me.chbNewID.Text = "Konfiguration neu importieren"
        Me.chbNewID.UseVisualStyleBackColor = True
        '
        'dImportOverwrite
        '
        Me.AcceptButton = Me.Yes_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.No_Button
        Me.ClientSize = New System.Drawing.Size(644, 792)
        Me.Controls.Add(Me.chbNewID)
        Me.Controls.Add(Me.chbDelete)
        Me.Controls.Add(Me.flpImportData)
        Me.Controls.Add(Me.lInfoText)
        Me.Controls.Add(Me.cbForAll)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dImportOverwrite"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import Info"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Yes_Button As System.Windows.Forms.Button
    Friend WithEvents cbForAll As System.Windows.Forms.CheckBox
    Friend WithEvents lInfoText As System.Windows.Forms.Label
    Friend WithEvents flpImportData As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents chbDelete As System.Windows.Forms.CheckBox
    Friend WithEvents No_Button As System.Windows.Forms.Button
    Friend WithEvents chbNewID As System.Windows.Forms.CheckBox
End Class
