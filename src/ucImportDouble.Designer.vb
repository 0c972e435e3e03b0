Partial Class ucImportDouble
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
        Me.dgvData = New System.Windows.Forms.DataGridView()
        Me.cOverwrite = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.cbForAll = New System.Windows.Forms.CheckBox()
        Me.lbl_Beschriftung = New System.Windows.Forms.Label()
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvData
        '
        Me.dgvData.AllowUserToAddRows = False
        Me.dgvData.AllowUserToDeleteRows = False
        Me.dgvData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvData.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cOverwrite})
        Me.dgvData.Location = New System.Drawing.Point(3, 28)
        Me.dgvData.Name = "dgvData"
        Me.dgvData.Size = New System.Drawing.Size(609, 159)
        Me.dgvData.TabIndex = 4
        '
        'cOverwrite
        '
        Me.cOverwrite.HeaderText = "Update"
        Me.cOverwrite.Name = "cOverwrite"
        '
        'cbForAll
        '
        Me.cbForAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbForAll.AutoSize = True
        Me.cbForAll.Location = New System.Drawing.Point(3, 193)
        Me.cbForAll.Name = "cbForAll"
        Me.cbForAll.Size = New System.Drawing.Size(123, 17)
        Me.cbForAll.TabIndex = 5
        Me.cbForAll.Text = "Für Alle übernehmen"
        Me.cbForAll.UseVisualStyleBackColor = True
        '
        'lbl_Beschriftung
        '
        Me.lbl_Beschriftung.AutoSize = True
        Me.lbl_Beschriftung.Location = New System.Drawing.Point(3, 12)
        Me.lbl_Beschriftung.Name = "lbl_Beschriftung"
        Me.lbl_Beschriftung.Size = New System.Drawing.Size(33, 13)
        Me.lbl_Beschriftung.TabIndex = 6
        Me.lbl_Beschriftung.Text = "Inhalt"
        '
        'ucImportDouble
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lbl_Beschriftung)
        Me.Controls.Add(Me.cbForAll)
        Me.Controls.Add(Me.dgvData)
        Me.Name = "ucImportDouble"
        Me.Size = New System.Drawing.Size(615, 213)
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dgvData As DataGridView
    Friend WithEvents cbForAll As CheckBox
    Friend WithEvents cOverwrite As DataGridViewCheckBoxColumn
    Friend WithEvents lbl_Beschriftung As Label
End Class
