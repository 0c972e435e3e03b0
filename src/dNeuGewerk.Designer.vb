<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dNeuGewerk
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dNeuGewerk))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbGewerkID = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tbGewerkOberGruppe = New System.Windows.Forms.TextBox()
        Me.tbGewerkUnterGruppe = New System.Windows.Forms.TextBox()
        Me.tbToLayer = New System.Windows.Forms.TextBox()
        Me.cbCheckDoubleID = New System.Windows.Forms.CheckBox()
        Me.cbConfig = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(355, 170)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(152, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(69, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "Hinzufügen"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(79, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(69, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Abbrechen"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Gewerk ID"
        '
        'tbGewerkID
        '
        Me.tbGewerkID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbGewerkID.Location = New System.Drawing.Point(124, 6)
        Me.tbGewerkID.MaxLength = 10
        Me.tbGewerkID.Name = "tbGewerkID"
        Me.tbGewerkID.Size = New System.Drawing.Size(390, 20)
        Me.tbGewerkID.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 114)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Prüfe doppelte IDs"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 87)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 13)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "zu Layer"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 61)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(106, 13)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Gewerk Untergruppe"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 35)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(103, 13)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Gewerk Obergruppe"
        '
        'tbGewerkOberGruppe
        '
        Me.tbGewerkOberGruppe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbGewerkOberGruppe.Location = New System.Drawing.Point(124, 32)
        Me.tbGewerkOberGruppe.MaxLength = 128
        Me.tbGewerkOberGruppe.Name = "tbGewerkOberGruppe"
        Me.tbGewerkOberGruppe.Size = New System.Drawing.Size(390, 20)
        Me.tbGewerkOberGruppe.TabIndex = 16
        '
        'tbGewerkUnterGruppe
        '
        Me.tbGewerkUnterGruppe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbGewerkUnterGruppe.Location = New System.Drawing.Point(124, 58)
        Me.tbGewerkUnterGruppe.MaxLength = 128
        Me.tbGewerkUnterGruppe.Name = "tbGewerkUnterGruppe"
        Me.tbGewerkUnterGruppe.Size = New System.Drawing.Size(390, 20)
        Me.tbGewerkUnterGruppe.TabIndex = 17
        '
        'tbToLayer
        '
        Me.tbToLayer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbToLayer.Location = New System.Drawing.Point(124, 84)
        Me.tbToLayer.MaxLength = 128
        Me.tbToLayer.Name = "tbToLayer"
        Me.tbToLayer.Size = New System.Drawing.Size(390, 20)
        Me.tbToLayer.TabIndex = 18
        '
        'cbCheckDoubleID
        '
        Me.cbCheckDoubleID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbCheckDoubleID.AutoSize = True
        Me.cbCheckDoubleID.Location = New System.Drawing.Point(124, 110)
        Me.cbCheckDoubleID.Name = "cbCheckDoubleID"
        Me.cbCheckDoubleID.Size = New System.Drawing.Size(114, 17)
        Me.cbCheckDoubleID.TabIndex = 26
        Me.cbCheckDoubleID.Text = "Prüfe doppelte IDs"
        Me.cbCheckDoubleID.UseVisualStyleBackColor = True
        '
        'cbConfig
        '
        Me.cbConfig.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbConfig.DisplayMember = "Display"
        Me.cbConfig.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbConfig.FormattingEnabled = True
        Me.cbConfig.Location = New System.Drawing.Point(124, 133)
        Me.cbConfig.Name = "cbConfig"
        Me.cbConfig.Size = New System.Drawing.Size(391, 21)
        Me.cbConfig.TabIndex = 31
        Me.cbConfig.ValueMember = "CONFIG_ID"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(12, 136)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(96, 13)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "Definiton zuweisen"
        '
        'dNeuGewerk
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(519, 211)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.cbConfig)
        Me.Controls.Add(Me.cbCheckDoubleID)
        Me.Controls.Add(Me.tbToLayer)
        Me.Controls.Add(Me.tbGewerkUnterGruppe)
        Me.Controls.Add(Me.tbGewerkOberGruppe)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tbGewerkID)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(353, 250)
        Me.Name = "dNeuGewerk"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Neues Gewerk"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbGewerkID As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbGewerkOberGruppe As System.Windows.Forms.TextBox
    Friend WithEvents tbGewerkUnterGruppe As System.Windows.Forms.TextBox
    Friend WithEvents tbToLayer As System.Windows.Forms.TextBox
    Friend WithEvents cbCheckDoubleID As System.Windows.Forms.CheckBox
    Friend WithEvents cbConfig As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label

End Class
