<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dNeuAddFunc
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dNeuAddFunc))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbBEZEICHNUNG = New System.Windows.Forms.TextBox()
        Me.tbNAME = New System.Windows.Forms.TextBox()
        Me.tbATTRIBUT = New System.Windows.Forms.TextBox()
        Me.tbBESCHREIBUNG = New System.Windows.Forms.TextBox()
        Me.tbID = New System.Windows.Forms.TextBox()
        Me.dgvVorlage = New System.Windows.Forms.DataGridView()
        Me.colSetVorlage = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colConfigID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBezeichung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFuncName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBasisGewerk = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colZielGewerk = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAttribut = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBeschreibung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gcbZielgewerk = New ELDATIA.Config.ucCombobox()
        Me.gcbBasisgewerk = New ELDATIA.Config.ucCombobox()
        Me.ccbConfigID = New ELDATIA.Config.ucCombobox()
        Me.DataGridFilterBox1 = New ISH.DataGridFilterBox()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.dgvVorlage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(626, 521)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 7
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 8
        Me.Cancel_Button.Text = "Abbrechen"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 67)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(69, 13)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Bezeichnung"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 93)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 13)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Name"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 119)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 13)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Basisgewerk"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 145)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Zielgewerk"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 171)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Attribut"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 197)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Beschreibung"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Config ID"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(18, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "ID"
        '
        'tbBEZEICHNUNG
        '
        Me.tbBEZEICHNUNG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbBEZEICHNUNG.Location = New System.Drawing.Point(84, 64)
        Me.tbBEZEICHNUNG.MaxLength = 255
        Me.tbBEZEICHNUNG.Name = "tbBEZEICHNUNG"
        Me.tbBEZEICHNUNG.Size = New System.Drawing.Size(688, 20)
        Me.tbBEZEICHNUNG.TabIndex = 1
        '
        'tbNAME
        '
        Me.tbNAME.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNAME.Location = New System.Drawing.Point(84, 90)
        Me.tbNAME.MaxLength = 128
        Me.tbNAME.Name = "tbNAME"
        Me.tbNAME.Size = New System.Drawing.Size(688, 20)
        Me.tbNAME.TabIndex = 2
        '
        'tbATTRIBUT
        '
        Me.tbATTRIBUT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbATTRIBUT.Location = New System.Drawing.Point(84, 168)
        Me.tbATTRIBUT.MaxLength = 128
        Me.tbATTRIBUT.Name = "tbATTRIBUT"
        Me.tbATTRIBUT.Size = New System.Drawing.Size(688, 20)
        Me.tbATTRIBUT.TabIndex = 5
        '
        'tbBESCHREIBUNG
        '
        Me.tbBESCHREIBUNG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbBESCHREIBUNG.Location = New System.Drawing.Point(84, 194)
        Me.tbBESCHREIBUNG.MaxLength = 255
        Me.tbBESCHREIBUNG.Name = "tbBESCHREIBUNG"
        Me.tbBESCHREIBUNG.Size = New System.Drawing.Size(688, 20)
        Me.tbBESCHREIBUNG.TabIndex = 6
        '
        'tbID
        '
        Me.tbID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbID.Location = New System.Drawing.Point(84, 12)
        Me.tbID.MaxLength = 10
        Me.tbID.Name = "tbID"
        Me.tbID.ReadOnly = True
        Me.tbID.Size = New System.Drawing.Size(688, 20)
        Me.tbID.TabIndex = 11
        '
        'dgvVorlage
        '
        Me.dgvVorlage.AllowUserToAddRows = False
        Me.dgvVorlage.AllowUserToDeleteRows = False
        Me.dgvVorlage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvVorlage.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvVorlage.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSetVorlage, Me.colID, Me.colConfigID, Me.colBezeichung, Me.colFuncName, Me.colBasisGewerk, Me.colZielGewerk, Me.colAttribut, Me.colBeschreibung})
        Me.dgvVorlage.Location = New System.Drawing.Point(15, 223)
        Me.dgvVorlage.Name = "dgvVorlage"
        Me.dgvVorlage.ReadOnly = True
        Me.dgvVorlage.Size = New System.Drawing.Size(757, 295)
        Me.dgvVorlage.TabIndex = 9
        '
        'colSetVorlage
        '
        Me.colSetVorlage.HeaderText = "Vorlage verwenden"
        Me.colSetVorlage.Name = "colSetVorlage"
        Me.colSetVorlage.ReadOnly = True
        Me.colSetVorlage.Text = "verwenden"
        Me.colSetVorlage.ToolTipText = "als Vorlage verwenden"
        Me.colSetVorlage.UseColumnTextForButtonValue = True
        '
        'colID
        '
        Me.colID.DataPropertyName = "ID"
        Me.colID.HeaderText = "ID"
        Me.colID.Name = "colID"
        Me.colID.ReadOnly = True
        '
        'colConfigID
        '
        Me.colConfigID.DataPropertyName = "Config_ID"
        Me.colConfigID.HeaderText = "Config ID"
        Me.colConfigID.Name = "colConfigID"
        Me.colConfigID.ReadOnly = True
        '
        'colBezeichung
        '
        Me.colBezeichung.DataPropertyName = "ADDFUNC_BEZEICHNUNG"
        Me.colBezeichung.HeaderText = "Bezeichnung"
        Me.colBezeichung.Name = "colBezeichung"
        Me.colBezeichung.ReadOnly = True
        '
        'colFuncName
        '
        Me.colFuncName.DataPropertyName = "ADDFUNC_FUNCNAME"
        Me.colFuncName.HeaderText = "Name"
        Me.colFuncName.Name = "colFuncName"
        Me.colFuncName.ReadOnly = True
        '
        'colBasisGewerk
        '
        Me.colBasisGewerk.DataPropertyName = "ADDFUNC_BASISGEWERK"
        Me.colBasisGewerk.HeaderText = "Basisgewerk"
        Me.colBasisGewerk.Name = "colBasisGewerk"
        Me.colBasisGewerk.ReadOnly = True
        '
        'colZielGewerk
        '
        Me.colZielGewerk.DataPropertyName = "ADDFUNC_ZIELGEWERK"
        Me.colZielGewerk.HeaderText = "Zielgewerk"
        Me.colZielGewerk.Name = "colZielGewerk"
        Me.colZielGewerk.ReadOnly = True
        '
        'colAttribut
        '
        Me.colAttribut.DataPropertyName = "ADDFUNC_REPLACEATTRIBUTE"
        Me.colAttribut.HeaderText = "Attribut"
        Me.colAttribut.Name = "colAttribut"
        Me.colAttribut.ReadOnly = True
        '
        'colBeschreibung
        '
        Me.colBeschreibung.DataPropertyName = "ADDFUNC_DESCRIPTION"
        Me.colBeschreibung.HeaderText = "Beschreibung"
        Me.colBeschreibung.Name = "colBeschreibung"
        Me.colBeschreibung.ReadOnly = True
        '
        'gcbZielgewerk
        '
        Me.gcbZielgewerk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gcbZielgewerk.BackColor = System.Drawing.Color.Transparent
        Me.gcbZielgewerk.ComboboxType = ELDATIA.Config.ucCombobox.Type.Gewerk
        Me.gcbZielgewerk.DataSource = Nothing
        Me.gcbZielgewerk.DisplayMember = "Display"
        Me.gcbZielgewerk.FlatStlye = System.Windows.Forms.FlatStyle.Standard
        Me.gcbZielgewerk.Location = New System.Drawing.Point(84, 141)
        Me.gcbZielgewerk.Name = "gcbZielgewerk"
        Me.gcbZielgewerk.SelectedIndex = -1
        Me.gcbZielgewerk.SelectedValue = Nothing
        Me.gcbZielgewerk.Size = New System.Drawing.Size(688, 21)
        Me.gcbZielgewerk.TabIndex = 19
        Me.gcbZielgewerk.ValueMember = "Gewerk_ID"
        '
        'gcbBasisgewerk
        '
        Me.gcbBasisgewerk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gcbBasisgewerk.BackColor = System.Drawing.Color.Transparent
        Me.gcbBasisgewerk.ComboboxType = ELDATIA.Config.ucCombobox.Type.Gewerk
        Me.gcbBasisgewerk.DataSource = Nothing
        Me.gcbBasisgewerk.DisplayMember = "Display"
        Me.gcbBasisgewerk.FlatStlye = System.Windows.Forms.FlatStyle.Standard
        Me.gcbBasisgewerk.Location = New System.Drawing.Point(84, 116)
        Me.gcbBasisgewerk.Name = "gcbBasisgewerk"
        Me.gcbBasisgewerk.SelectedIndex = -1
        Me.gcbBasisgewerk.SelectedValue = Nothing
        Me.gcbBasisgewerk.Size = New System.Drawing.Size(688, 24)
        Me.gcbBasisgewerk.TabIndex = 18
        Me.gcbBasisgewerk.ValueMember = "Gewerk_ID"
        '
        'ccbConfigID
        '
        Me.ccbConfigID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ccbConfigID.BackColor = System.Drawing.Color.Transparent
        Me.ccbConfigID.ComboboxType = ELDATIA.Config.ucCombobox.Type.Config
        Me.ccbConfigID.DataSource = Nothing
        Me.ccbConfigID.DisplayMember = "Display"
        Me.ccbConfigID.FlatStlye = System.Windows.Forms.FlatStyle.Standard
        Me.ccbConfigID.Location = New System.Drawing.Point(84, 37)
        Me.ccbConfigID.Name = "ccbConfigID"
        Me.ccbConfigID.SelectedIndex = -1
        Me.ccbConfigID.SelectedValue = Nothing
        Me.ccbConfigID.Size = New System.Drawing.Size(688, 21)
        Me.ccbConfigID.TabIndex = 20
        Me.ccbConfigID.ValueMember = "CONFIG_ID"
        '
        'DataGridFilterBox1
        '
        Me.DataGridFilterBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridFilterBox1.Datagrid = Me.dgvVorlage
        Me.DataGridFilterBox1.FilterDelay = 500
        Me.DataGridFilterBox1.FilterLabel = Nothing
        Me.DataGridFilterBox1.FilterPrefix = Nothing
        Me.DataGridFilterBox1.FilterPrefixOr = False
        Me.DataGridFilterBox1.Location = New System.Drawing.Point(15, 525)
        Me.DataGridFilterBox1.ManualFilter = Nothing
        Me.DataGridFilterBox1.ManualFilterOr = False
        Me.DataGridFilterBox1.MinimumSize = New System.Drawing.Size(0, 22)
        Me.DataGridFilterBox1.Name = "DataGridFilterBox1"
        Me.DataGridFilterBox1.SetFiltertext = ""
        Me.DataGridFilterBox1.Size = New System.Drawing.Size(197, 22)
        Me.DataGridFilterBox1.TabIndex = 21
        '
        'dNeuAddFunc
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.DataGridFilterBox1)
        Me.Controls.Add(Me.ccbConfigID)
        Me.Controls.Add(Me.gcbZielgewerk)
        Me.Controls.Add(Me.gcbBasisgewerk)
        Me.Controls.Add(Me.dgvVorlage)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.tbID)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.tbBESCHREIBUNG)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tbATTRIBUT)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tbNAME)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tbBEZEICHNUNG)
        Me.Controls.Add(Me.Label2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(800, 601)
        Me.Name = "dNeuAddFunc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Neue Funktion"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.dgvVorlage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents tbBEZEICHNUNG As System.Windows.Forms.TextBox
    Friend WithEvents tbNAME As System.Windows.Forms.TextBox
    Friend WithEvents tbATTRIBUT As System.Windows.Forms.TextBox
    Friend WithEvents tbBESCHREIBUNG As System.Windows.Forms.TextBox
    Friend WithEvents tbID As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dgvVorlage As System.Windows.Forms.DataGridView
    Friend WithEvents colSetVorlage As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colConfigID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBezeichung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFuncName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBasisGewerk As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colZielGewerk As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAttribut As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBeschreibung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents gcbBasisgewerk As ucCombobox
    Friend WithEvents gcbZielgewerk As ucCombobox
    Friend WithEvents ccbConfigID As ucCombobox
    Friend WithEvents DataGridFilterBox1 As ISH.DataGridFilterBox
End Class
