Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucConfigAddFunc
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucConfigAddFunc))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbAddFunc = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbID = New System.Windows.Forms.TextBox()
        Me.tbBESCHREIBUNG = New System.Windows.Forms.TextBox()
        Me.tbATTRIBUT = New System.Windows.Forms.TextBox()
        Me.tbNAME = New System.Windows.Forms.TextBox()
        Me.tbBEZEICHNUNG = New System.Windows.Forms.TextBox()
        Me.bSave = New System.Windows.Forms.Button()
        Me.bNeuBeschreib = New System.Windows.Forms.Button()
        Me.ccbConfigID = New ELDATIA.Config.ucCombobox()
        Me.gcbZIELGEWERK = New ELDATIA.Config.ucCombobox()
        Me.gcbBASISGEWERK = New ELDATIA.Config.ucCombobox()
        Me.lbl_ADDFUNC_DESTINATIONLAYER = New System.Windows.Forms.Label()
        Me.lbl_ADDFUNC_DESTINATIONBLOCK = New System.Windows.Forms.Label()
        Me.tb_ADDFUNC_DESTINATIONBLOCK = New System.Windows.Forms.TextBox()
        Me.tb_ADDFUNC_DESTINATIONLAYER = New System.Windows.Forms.TextBox()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(18, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "ID"
        '
        'cbAddFunc
        '
        Me.cbAddFunc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbAddFunc.DisplayMember = "ADDFUNC_BEZEICHNUNG"
        Me.cbAddFunc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAddFunc.FormattingEnabled = True
        Me.cbAddFunc.Location = New System.Drawing.Point(3, 34)
        Me.cbAddFunc.Name = "cbAddFunc"
        Me.cbAddFunc.Size = New System.Drawing.Size(524, 21)
        Me.cbAddFunc.TabIndex = 0
        Me.cbAddFunc.ValueMember = "ID"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 90)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Config ID"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 246)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Beschreibung"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 220)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Attribut"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 194)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Zielgewerk"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 168)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Basisgewerk"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 142)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 13)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Name"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 116)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(69, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Bezeichnung"
        '
        'tbID
        '
        Me.tbID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbID.Location = New System.Drawing.Point(81, 61)
        Me.tbID.MaxLength = 10
        Me.tbID.Name = "tbID"
        Me.tbID.ReadOnly = True
        Me.tbID.Size = New System.Drawing.Size(446, 20)
        Me.tbID.TabIndex = 10
        '
        'tbBESCHREIBUNG
        '
        Me.tbBESCHREIBUNG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbBESCHREIBUNG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbBESCHREIBUNG.Location = New System.Drawing.Point(81, 243)
        Me.tbBESCHREIBUNG.MaxLength = 255
        Me.tbBESCHREIBUNG.Name = "tbBESCHREIBUNG"
        Me.tbBESCHREIBUNG.Size = New System.Drawing.Size(446, 20)
        Me.tbBESCHREIBUNG.TabIndex = 7
        '
        'tbATTRIBUT
        '
        Me.tbATTRIBUT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbATTRIBUT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbATTRIBUT.Location = New System.Drawing.Point(81, 217)
        Me.tbATTRIBUT.MaxLength = 128
        Me.tbATTRIBUT.Name = "tbATTRIBUT"
        Me.tbATTRIBUT.Size = New System.Drawing.Size(446, 20)
        Me.tbATTRIBUT.TabIndex = 6
        '
        'tbNAME
        '
        Me.tbNAME.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNAME.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbNAME.Location = New System.Drawing.Point(81, 139)
        Me.tbNAME.MaxLength = 128
        Me.tbNAME.Name = "tbNAME"
        Me.tbNAME.Size = New System.Drawing.Size(446, 20)
        Me.tbNAME.TabIndex = 3
        '
        'tbBEZEICHNUNG
        '
        Me.tbBEZEICHNUNG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbBEZEICHNUNG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbBEZEICHNUNG.Location = New System.Drawing.Point(81, 113)
        Me.tbBEZEICHNUNG.MaxLength = 255
        Me.tbBEZEICHNUNG.Name = "tbBEZEICHNUNG"
        Me.tbBEZEICHNUNG.Size = New System.Drawing.Size(446, 20)
        Me.tbBEZEICHNUNG.TabIndex = 2
        '
        'bSave
        '
        Me.bSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bSave.Image = CType(resources.GetObject("bSave.Image"), System.Drawing.Image)
        Me.bSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bSave.Location = New System.Drawing.Point(3, 3)
        Me.bSave.Name = "bSave"
        Me.bSave.Size = New System.Drawing.Size(75, 23)
        Me.bSave.TabIndex = 8
        Me.bSave.Text = "Speichern"
        Me.bSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttInfo.SetToolTip(Me.bSave, "Aktuelle AddFunc speichern")
        Me.bSave.UseVisualStyleBackColor = True
        '
        'bNeuBeschreib
        '
        Me.bNeuBeschreib.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bNeuBeschreib.Image = CType(resources.GetObject("bNeuBeschreib.Image"), System.Drawing.Image)
        Me.bNeuBeschreib.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bNeuBeschreib.Location = New System.Drawing.Point(84, 3)
        Me.bNeuBeschreib.Name = "bNeuBeschreib"
        Me.bNeuBeschreib.Size = New System.Drawing.Size(75, 23)
        Me.bNeuBeschreib.TabIndex = 9
        Me.bNeuBeschreib.Text = "Neu"
        Me.ttInfo.SetToolTip(Me.bNeuBeschreib, "Eine neue AddFunc erstellen")
        Me.bNeuBeschreib.UseVisualStyleBackColor = True
        '
        'ccbConfigID
        '
        Me.ccbConfigID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ccbConfigID.BackColor = System.Drawing.Color.Transparent
        Me.ccbConfigID.ComboboxType = ELDATIA.Config.ucCombobox.Type.Config
        Me.ccbConfigID.DataSource = Nothing
        Me.ccbConfigID.DisplayMember = "Display"
        Me.ccbConfigID.FlatStlye = System.Windows.Forms.FlatStyle.Popup
        Me.ccbConfigID.Location = New System.Drawing.Point(81, 86)
        Me.ccbConfigID.Name = "ccbConfigID"
        Me.ccbConfigID.SelectedIndex = -1
        Me.ccbConfigID.SelectedValue = Nothing
        Me.ccbConfigID.Size = New System.Drawing.Size(446, 21)
        Me.ccbConfigID.TabIndex = 13
        Me.ccbConfigID.ValueMember = "CONFIG_ID"
        '
        'gcbZIELGEWERK
        '
        Me.gcbZIELGEWERK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gcbZIELGEWERK.BackColor = System.Drawing.Color.Transparent
        Me.gcbZIELGEWERK.ComboboxType = ELDATIA.Config.ucCombobox.Type.Gewerk
        Me.gcbZIELGEWERK.DataSource = Nothing
        Me.gcbZIELGEWERK.DisplayMember = "Display"
        Me.gcbZIELGEWERK.FlatStlye = System.Windows.Forms.FlatStyle.Popup
        Me.gcbZIELGEWERK.Location = New System.Drawing.Point(81, 192)
        Me.gcbZIELGEWERK.Name = "gcbZIELGEWERK"
        Me.gcbZIELGEWERK.SelectedIndex = -1
        Me.gcbZIELGEWERK.SelectedValue = Nothing
        Me.gcbZIELGEWERK.Size = New System.Drawing.Size(446, 21)
        Me.gcbZIELGEWERK.TabIndex = 12
        Me.gcbZIELGEWERK.ValueMember = "Gewerk_ID"
        '
        'gcbBASISGEWERK
        '
        Me.gcbBASISGEWERK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gcbBASISGEWERK.BackColor = System.Drawing.Color.Transparent
        Me.gcbBASISGEWERK.ComboboxType = ELDATIA.Config.ucCombobox.Type.Gewerk
        Me.gcbBASISGEWERK.DataSource = Nothing
        Me.gcbBASISGEWERK.DisplayMember = "Display"
        Me.gcbBASISGEWERK.FlatStlye = System.Windows.Forms.FlatStyle.Popup
        Me.gcbBASISGEWERK.Location = New System.Drawing.Point(81, 165)
        Me.gcbBASISGEWERK.Name = "gcbBASISGEWERK"
        Me.gcbBASISGEWERK.SelectedIndex = -1
        Me.gcbBASISGEWERK.SelectedValue = Nothing
        Me.gcbBASISGEWERK.Size = New System.Drawing.Size(446, 21)
        Me.gcbBASISGEWERK.TabIndex = 11
        Me.gcbBASISGEWERK.ValueMember = "Gewerk_ID"
        '
        'lbl_ADDFUNC_DESTINATIONLAYER
        '
        Me.lbl_ADDFUNC_DESTINATIONLAYER.AutoSize = True
        Me.lbl_ADDFUNC_DESTINATIONLAYER.Location = New System.Drawing.Point(3, 272)
        Me.lbl_ADDFUNC_DESTINATIONLAYER.Name = "lbl_ADDFUNC_DESTINATIONLAYER"
        Me.lbl_ADDFUNC_DESTINATIONLAYER.Size = New System.Drawing.Size(46, 13)
        Me.lbl_ADDFUNC_DESTINATIONLAYER.TabIndex = 14
        Me.lbl_ADDFUNC_DESTINATIONLAYER.Text = "Ziellayer"
        '
        'lbl_ADDFUNC_DESTINATIONBLOCK
        '
        Me.lbl_ADDFUNC_DESTINATIONBLOCK.AutoSize = True
        Me.lbl_ADDFUNC_DESTINATIONBLOCK.Location = New System.Drawing.Point(3, 299)
        Me.lbl_ADDFUNC_DESTINATIONBLOCK.Name = "lbl_ADDFUNC_DESTINATIONBLOCK"
        Me.lbl_ADDFUNC_DESTINATIONBLOCK.Size = New System.Drawing.Size(50, 13)
        Me.lbl_ADDFUNC_DESTINATIONBLOCK.TabIndex = 15
        Me.lbl_ADDFUNC_DESTINATIONBLOCK.Text = "Zielblock"
        '
        'tb_ADDFUNC_DESTINATIONBLOCK
        '
        Me.tb_ADDFUNC_DESTINATIONBLOCK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb_ADDFUNC_DESTINATIONBLOCK.Location = New System.Drawing.Point(81, 296)
        Me.tb_ADDFUNC_DESTINATIONBLOCK.Name = "tb_ADDFUNC_DESTINATIONBLOCK"
        Me.tb_ADDFUNC_DESTINATIONBLOCK.Size = New System.Drawing.Size(446, 20)
        Me.tb_ADDFUNC_DESTINATIONBLOCK.TabIndex = 16
        '
        'tb_ADDFUNC_DESTINATIONLAYER
        '
        Me.tb_ADDFUNC_DESTINATIONLAYER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb_ADDFUNC_DESTINATIONLAYER.Location = New System.Drawing.Point(81, 269)
        Me.tb_ADDFUNC_DESTINATIONLAYER.Name = "tb_ADDFUNC_DESTINATIONLAYER"
        Me.tb_ADDFUNC_DESTINATIONLAYER.Size = New System.Drawing.Size(446, 20)
        Me.tb_ADDFUNC_DESTINATIONLAYER.TabIndex = 17
        '
        'ucConfigAddFunc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.tb_ADDFUNC_DESTINATIONLAYER)
        Me.Controls.Add(Me.tb_ADDFUNC_DESTINATIONBLOCK)
        Me.Controls.Add(Me.lbl_ADDFUNC_DESTINATIONBLOCK)
        Me.Controls.Add(Me.lbl_ADDFUNC_DESTINATIONLAYER)
        Me.Controls.Add(Me.ccbConfigID)
        Me.Controls.Add(Me.gcbZIELGEWERK)
        Me.Controls.Add(Me.gcbBASISGEWERK)
        Me.Controls.Add(Me.bSave)
        Me.Controls.Add(Me.bNeuBeschreib)
        Me.Controls.Add(Me.tbBEZEICHNUNG)
        Me.Controls.Add(Me.tbNAME)
        Me.Controls.Add(Me.tbATTRIBUT)
        Me.Controls.Add(Me.tbBESCHREIBUNG)
        Me.Controls.Add(Me.tbID)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cbAddFunc)
        Me.Controls.Add(Me.Label1)
        Me.Name = "ucConfigAddFunc"
        Me.Size = New System.Drawing.Size(530, 350)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbAddFunc As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbID As System.Windows.Forms.TextBox
    Friend WithEvents tbBESCHREIBUNG As System.Windows.Forms.TextBox
    Friend WithEvents tbATTRIBUT As System.Windows.Forms.TextBox
    Friend WithEvents tbNAME As System.Windows.Forms.TextBox
    Friend WithEvents tbBEZEICHNUNG As System.Windows.Forms.TextBox
    Friend WithEvents bSave As System.Windows.Forms.Button
    Friend WithEvents bNeuBeschreib As System.Windows.Forms.Button
    Friend WithEvents gcbBASISGEWERK As ELDATIA.Config.ucCombobox
    Friend WithEvents gcbZIELGEWERK As ELDATIA.Config.ucCombobox
    Friend WithEvents ccbConfigID As ELDATIA.Config.ucCombobox
    Friend WithEvents lbl_ADDFUNC_DESTINATIONLAYER As System.Windows.Forms.Label
    Friend WithEvents lbl_ADDFUNC_DESTINATIONBLOCK As System.Windows.Forms.Label
    Friend WithEvents tb_ADDFUNC_DESTINATIONBLOCK As System.Windows.Forms.TextBox
    Friend WithEvents tb_ADDFUNC_DESTINATIONLAYER As System.Windows.Forms.TextBox
    Friend WithEvents ttInfo As System.Windows.Forms.ToolTip
End Class
