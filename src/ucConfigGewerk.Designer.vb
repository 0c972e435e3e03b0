<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucConfigGewerk
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucConfigGewerk))
        Me.dgvGewerke = New System.Windows.Forms.DataGridView()
        Me.colDelete = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.bSpeichern = New System.Windows.Forms.Button()
        Me.bNew = New System.Windows.Forms.Button()
        Me.DataGridFilterBox1 = New ISH.DataGridFilterBox()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.dgvGewerke, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvGewerke
        '
        Me.dgvGewerke.AllowUserToAddRows = False
        Me.dgvGewerke.AllowUserToDeleteRows = False
        Me.dgvGewerke.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvGewerke.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvGewerke.BackgroundColor = System.Drawing.Color.White
        Me.dgvGewerke.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvGewerke.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvGewerke.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvGewerke.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDelete})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvGewerke.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvGewerke.Location = New System.Drawing.Point(3, 31)
        Me.dgvGewerke.MultiSelect = False
        Me.dgvGewerke.Name = "dgvGewerke"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvGewerke.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvGewerke.Size = New System.Drawing.Size(485, 393)
        Me.dgvGewerke.TabIndex = 0
        '
        'colDelete
        '
        Me.colDelete.DataPropertyName = "Delete"
        Me.colDelete.HeaderText = "Löschen"
        Me.colDelete.Name = "colDelete"
        Me.colDelete.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colDelete.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'bSpeichern
        '
        Me.bSpeichern.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bSpeichern.Image = CType(resources.GetObject("bSpeichern.Image"), System.Drawing.Image)
        Me.bSpeichern.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bSpeichern.Location = New System.Drawing.Point(3, 3)
        Me.bSpeichern.Name = "bSpeichern"
        Me.bSpeichern.Size = New System.Drawing.Size(75, 23)
        Me.bSpeichern.TabIndex = 1
        Me.bSpeichern.Text = "Speichern"
        Me.bSpeichern.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttInfo.SetToolTip(Me.bSpeichern, "Aktuelle Gewerke speichern")
        Me.bSpeichern.UseVisualStyleBackColor = True
        '
        'bNew
        '
        Me.bNew.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bNew.Image = CType(resources.GetObject("bNew.Image"), System.Drawing.Image)
        Me.bNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bNew.Location = New System.Drawing.Point(84, 3)
        Me.bNew.Name = "bNew"
        Me.bNew.Size = New System.Drawing.Size(75, 23)
        Me.bNew.TabIndex = 2
        Me.bNew.Text = "Neu"
        Me.ttInfo.SetToolTip(Me.bNew, "Einen neuen Gewerk erstellen")
        Me.bNew.UseVisualStyleBackColor = True
        '
        'DataGridFilterBox1
        '
        Me.DataGridFilterBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridFilterBox1.Datagrid = Me.dgvGewerke
        Me.DataGridFilterBox1.FilterDelay = 500
        Me.DataGridFilterBox1.FilterLabel = Nothing
        Me.DataGridFilterBox1.FilterPrefix = Nothing
        Me.DataGridFilterBox1.FilterPrefixOr = False
        Me.DataGridFilterBox1.Location = New System.Drawing.Point(291, 3)
        Me.DataGridFilterBox1.ManualFilter = Nothing
        Me.DataGridFilterBox1.ManualFilterOr = False
        Me.DataGridFilterBox1.MinimumSize = New System.Drawing.Size(0, 22)
        Me.DataGridFilterBox1.Name = "DataGridFilterBox1"
        Me.DataGridFilterBox1.SetFiltertext = ""
        Me.DataGridFilterBox1.Size = New System.Drawing.Size(197, 22)
        Me.DataGridFilterBox1.TabIndex = 3
        '
        'ucConfigGewerk
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.DataGridFilterBox1)
        Me.Controls.Add(Me.bNew)
        Me.Controls.Add(Me.bSpeichern)
        Me.Controls.Add(Me.dgvGewerke)
        Me.Name = "ucConfigGewerk"
        Me.Size = New System.Drawing.Size(491, 427)
        CType(Me.dgvGewerke, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents dgvGewerke As DataGridView
    Friend WithEvents bSpeichern As Button
    Friend WithEvents bNew As Button
    Friend WithEvents DataGridFilterBox1 As ISH.DataGridFilterBox
    Friend WithEvents colDelete As DataGridViewCheckBoxColumn
    Friend WithEvents ttInfo As ToolTip
End Class
