<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucConfigBeschreib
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucConfigBeschreib))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbCONFIG_NAME2 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbDWFEXPORT_BLOCKNAME = New System.Windows.Forms.TextBox()
        Me.bNeuBeschreib = New System.Windows.Forms.Button()
        Me.cbDWF_EXPORT_ENABLE = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbDWFEXPORT_BLOCKLAYER = New System.Windows.Forms.TextBox()
        Me.tbDWFEXPORT_CTBFILENAME = New System.Windows.Forms.TextBox()
        Me.bSave = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbCONFIG_NAME1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbCONFIG_ID = New System.Windows.Forms.TextBox()
        Me.bCopy = New System.Windows.Forms.Button()
        Me.lbl_CAD_Structure = New System.Windows.Forms.Label()
        Me.tb_CAD_Structure = New System.Windows.Forms.TextBox()
        Me.cb_DWFEXPORT_IsTemplate = New System.Windows.Forms.CheckBox()
        Me.tb_DWFEXPORT_BlockPath = New System.Windows.Forms.TextBox()
        Me.lbl_DWFEXPORT_Blockpath = New System.Windows.Forms.Label()
        Me.lbl_Execute_AddFuncs = New System.Windows.Forms.Label()
        Me.tb_Execute_AddFuncs = New System.Windows.Forms.TextBox()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.lvAllFunctions = New System.Windows.Forms.ListView()
        Me.lvSelectedFunctions = New System.Windows.Forms.ListView()
        Me.tbAddFunc = New System.Windows.Forms.Button()
        Me.tbRemoveFunc = New System.Windows.Forms.Button()
        Me.tbSelectFuncDown = New System.Windows.Forms.Button()
        Me.tbSelectFuncUp = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 86)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Configname2"
        '
        'tbCONFIG_NAME2
        '
        Me.tbCONFIG_NAME2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbCONFIG_NAME2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCONFIG_NAME2.Location = New System.Drawing.Point(152, 83)
        Me.tbCONFIG_NAME2.MaxLength = 128
        Me.tbCONFIG_NAME2.Name = "tbCONFIG_NAME2"
        Me.tbCONFIG_NAME2.Size = New System.Drawing.Size(613, 20)
        Me.tbCONFIG_NAME2.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 135)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(121, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "DWF-Export Blockname"
        '
        'tbDWFEXPORT_BLOCKNAME
        '
        Me.tbDWFEXPORT_BLOCKNAME.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDWFEXPORT_BLOCKNAME.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbDWFEXPORT_BLOCKNAME.Location = New System.Drawing.Point(152, 132)
        Me.tbDWFEXPORT_BLOCKNAME.MaxLength = 255
        Me.tbDWFEXPORT_BLOCKNAME.Name = "tbDWFEXPORT_BLOCKNAME"
        Me.tbDWFEXPORT_BLOCKNAME.Size = New System.Drawing.Size(613, 20)
        Me.tbDWFEXPORT_BLOCKNAME.TabIndex = 1
        '
        'bNeuBeschreib
        '
        Me.bNeuBeschreib.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bNeuBeschreib.Image = CType(resources.GetObject("bNeuBeschreib.Image"), System.Drawing.Image)
        Me.bNeuBeschreib.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bNeuBeschreib.Location = New System.Drawing.Point(89, 3)
        Me.bNeuBeschreib.Name = "bNeuBeschreib"
        Me.bNeuBeschreib.Size = New System.Drawing.Size(80, 23)
        Me.bNeuBeschreib.TabIndex = 3
        Me.bNeuBeschreib.Text = "Neu"
        Me.ttInfo.SetToolTip(Me.bNeuBeschreib, "Eine neue Konfiguration erstellen")
        Me.bNeuBeschreib.UseVisualStyleBackColor = True
        '
        'cbDWF_EXPORT_ENABLE
        '
        Me.cbDWF_EXPORT_ENABLE.AutoSize = True
        Me.cbDWF_EXPORT_ENABLE.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cbDWF_EXPORT_ENABLE.Location = New System.Drawing.Point(152, 109)
        Me.cbDWF_EXPORT_ENABLE.Name = "cbDWF_EXPORT_ENABLE"
        Me.cbDWF_EXPORT_ENABLE.Size = New System.Drawing.Size(138, 17)
        Me.cbDWF_EXPORT_ENABLE.TabIndex = 2
        Me.cbDWF_EXPORT_ENABLE.Text = "DWF_EXPORT_Enable"
        Me.cbDWF_EXPORT_ENABLE.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 161)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(117, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "DWF-Export Blocklayer"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 187)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(143, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "DWF-Export CTB Dateiname"
        '
        'tbDWFEXPORT_BLOCKLAYER
        '
        Me.tbDWFEXPORT_BLOCKLAYER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDWFEXPORT_BLOCKLAYER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbDWFEXPORT_BLOCKLAYER.Location = New System.Drawing.Point(152, 158)
        Me.tbDWFEXPORT_BLOCKLAYER.MaxLength = 255
        Me.tbDWFEXPORT_BLOCKLAYER.Name = "tbDWFEXPORT_BLOCKLAYER"
        Me.tbDWFEXPORT_BLOCKLAYER.Size = New System.Drawing.Size(613, 20)
        Me.tbDWFEXPORT_BLOCKLAYER.TabIndex = 1
        '
        'tbDWFEXPORT_CTBFILENAME
        '
        Me.tbDWFEXPORT_CTBFILENAME.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDWFEXPORT_CTBFILENAME.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbDWFEXPORT_CTBFILENAME.Location = New System.Drawing.Point(152, 184)
        Me.tbDWFEXPORT_CTBFILENAME.MaxLength = 255
        Me.tbDWFEXPORT_CTBFILENAME.Name = "tbDWFEXPORT_CTBFILENAME"
        Me.tbDWFEXPORT_CTBFILENAME.Size = New System.Drawing.Size(613, 20)
        Me.tbDWFEXPORT_CTBFILENAME.TabIndex = 1
        '
        'bSave
        '
        Me.bSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bSave.Image = CType(resources.GetObject("bSave.Image"), System.Drawing.Image)
        Me.bSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bSave.Location = New System.Drawing.Point(3, 3)
        Me.bSave.Name = "bSave"
        Me.bSave.Size = New System.Drawing.Size(80, 23)
        Me.bSave.TabIndex = 4
        Me.bSave.Text = "Speichern"
        Me.bSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttInfo.SetToolTip(Me.bSave, "Speichern der Augewählten Konfiguration")
        Me.bSave.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Configname"
        '
        'tbCONFIG_NAME1
        '
        Me.tbCONFIG_NAME1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbCONFIG_NAME1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCONFIG_NAME1.Location = New System.Drawing.Point(152, 57)
        Me.tbCONFIG_NAME1.MaxLength = 128
        Me.tbCONFIG_NAME1.Name = "tbCONFIG_NAME1"
        Me.tbCONFIG_NAME1.Size = New System.Drawing.Size(613, 20)
        Me.tbCONFIG_NAME1.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 34)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Config ID"
        '
        'tbCONFIG_ID
        '
        Me.tbCONFIG_ID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbCONFIG_ID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCONFIG_ID.Location = New System.Drawing.Point(152, 31)
        Me.tbCONFIG_ID.MaxLength = 10
        Me.tbCONFIG_ID.Name = "tbCONFIG_ID"
        Me.tbCONFIG_ID.ReadOnly = True
        Me.tbCONFIG_ID.Size = New System.Drawing.Size(613, 20)
        Me.tbCONFIG_ID.TabIndex = 1
        '
        'bCopy
        '
        Me.bCopy.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bCopy.Image = CType(resources.GetObject("bCopy.Image"), System.Drawing.Image)
        Me.bCopy.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bCopy.Location = New System.Drawing.Point(175, 3)
        Me.bCopy.Name = "bCopy"
        Me.bCopy.Size = New System.Drawing.Size(80, 23)
        Me.bCopy.TabIndex = 5
        Me.bCopy.Text = "Kopieren"
        Me.bCopy.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttInfo.SetToolTip(Me.bCopy, "Kopieren der Ganzen Konfiguration")
        Me.bCopy.UseVisualStyleBackColor = True
        '
        'lbl_CAD_Structure
        '
        Me.lbl_CAD_Structure.AutoSize = True
        Me.lbl_CAD_Structure.Location = New System.Drawing.Point(3, 214)
        Me.lbl_CAD_Structure.Name = "lbl_CAD_Structure"
        Me.lbl_CAD_Structure.Size = New System.Drawing.Size(78, 13)
        Me.lbl_CAD_Structure.TabIndex = 6
        Me.lbl_CAD_Structure.Text = "CAD_Structure"
        '
        'tb_CAD_Structure
        '
        Me.tb_CAD_Structure.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb_CAD_Structure.Location = New System.Drawing.Point(152, 211)
        Me.tb_CAD_Structure.Name = "tb_CAD_Structure"
        Me.tb_CAD_Structure.Size = New System.Drawing.Size(613, 20)
        Me.tb_CAD_Structure.TabIndex = 7
        '
        'cb_DWFEXPORT_IsTemplate
        '
        Me.cb_DWFEXPORT_IsTemplate.AutoSize = True
        Me.cb_DWFEXPORT_IsTemplate.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cb_DWFEXPORT_IsTemplate.Location = New System.Drawing.Point(306, 110)
        Me.cb_DWFEXPORT_IsTemplate.Name = "cb_DWFEXPORT_IsTemplate"
        Me.cb_DWFEXPORT_IsTemplate.Size = New System.Drawing.Size(157, 17)
        Me.cb_DWFEXPORT_IsTemplate.TabIndex = 8
        Me.cb_DWFEXPORT_IsTemplate.Text = "DWF_EXPORT_IsTemplate"
        Me.cb_DWFEXPORT_IsTemplate.UseVisualStyleBackColor = True
        '
        'tb_DWFEXPORT_BlockPath
        '
        Me.tb_DWFEXPORT_BlockPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb_DWFEXPORT_BlockPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tb_DWFEXPORT_BlockPath.Location = New System.Drawing.Point(152, 237)
        Me.tb_DWFEXPORT_BlockPath.MaxLength = 255
        Me.tb_DWFEXPORT_BlockPath.Name = "tb_DWFEXPORT_BlockPath"
        Me.tb_DWFEXPORT_BlockPath.Size = New System.Drawing.Size(613, 20)
        Me.tb_DWFEXPORT_BlockPath.TabIndex = 25
        '
        'lbl_DWFEXPORT_Blockpath
        '
        Me.lbl_DWFEXPORT_Blockpath.AutoSize = True
        Me.lbl_DWFEXPORT_Blockpath.Location = New System.Drawing.Point(3, 240)
        Me.lbl_DWFEXPORT_Blockpath.Name = "lbl_DWFEXPORT_Blockpath"
        Me.lbl_DWFEXPORT_Blockpath.Size = New System.Drawing.Size(117, 13)
        Me.lbl_DWFEXPORT_Blockpath.TabIndex = 24
        Me.lbl_DWFEXPORT_Blockpath.Text = "DWF-Export Blocklayer"
        '
        'lbl_Execute_AddFuncs
        '
        Me.lbl_Execute_AddFuncs.AutoSize = True
        Me.lbl_Execute_AddFuncs.Location = New System.Drawing.Point(3, 265)
        Me.lbl_Execute_AddFuncs.Name = "lbl_Execute_AddFuncs"
        Me.lbl_Execute_AddFuncs.Size = New System.Drawing.Size(95, 13)
        Me.lbl_Execute_AddFuncs.TabIndex = 26
        Me.lbl_Execute_AddFuncs.Text = "Execute_AddFunc"
        '
        'tb_Execute_AddFuncs
        '
        Me.tb_Execute_AddFuncs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb_Execute_AddFuncs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tb_Execute_AddFuncs.Location = New System.Drawing.Point(152, 263)
        Me.tb_Execute_AddFuncs.MaxLength = 255
        Me.tb_Execute_AddFuncs.Name = "tb_Execute_AddFuncs"
        Me.tb_Execute_AddFuncs.ReadOnly = True
        Me.tb_Execute_AddFuncs.Size = New System.Drawing.Size(613, 20)
        Me.tb_Execute_AddFuncs.TabIndex = 27
        '
        'lvAllFunctions
        '
        Me.lvAllFunctions.AutoArrange = False
        Me.lvAllFunctions.GridLines = True
        Me.lvAllFunctions.HideSelection = False
        Me.lvAllFunctions.Location = New System.Drawing.Point(152, 289)
        Me.lvAllFunctions.MultiSelect = False
        Me.lvAllFunctions.Name = "lvAllFunctions"
        Me.lvAllFunctions.Size = New System.Drawing.Size(160, 153)
        Me.lvAllFunctions.TabIndex = 28
        Me.lvAllFunctions.UseCompatibleStateImageBehavior = False
        Me.lvAllFunctions.View = System.Windows.Forms.View.Details
        '
        'lvSelectedFunctions
        '
        Me.lvSelectedFunctions.Alignment = System.Windows.Forms.ListViewAlignment.Left
        Me.lvSelectedFunctions.AutoArrange = False
        Me.lvSelectedFunctions.FullRowSelect = True
        Me.lvSelectedFunctions.GridLines = True
        Me.lvSelectedFunctions.HideSelection = False
        Me.lvSelectedFunctions.Location = New System.Drawing.Point(399, 289)
        Me.lvSelectedFunctions.MultiSelect = False
        Me.lvSelectedFunctions.Name = "lvSelectedFunctions"
        Me.lvSelectedFunctions.Size = New System.Drawing.Size(160, 153)
        Me.lvSelectedFunctions.TabIndex = 29
        Me.lvSelectedFunctions.UseCompatibleStateImageBehavior = False
        Me.lvSelectedFunctions.View = System.Windows.Forms.View.Details
        '
        'tbAddFunc
        '
        Me.tbAddFunc.Location = New System.Drawing.Point(318, 329)
        Me.tbAddFunc.Name = "tbAddFunc"
        Me.tbAddFunc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbAddFunc.Size = New System.Drawing.Size(75, 23)
        Me.tbAddFunc.TabIndex = 30
        Me.tbAddFunc.Tag = ""
        Me.tbAddFunc.Text = "Add"
        Me.tbAddFunc.UseVisualStyleBackColor = True
        '
        'tbRemoveFunc
        '
        Me.tbRemoveFunc.Location = New System.Drawing.Point(318, 358)
        Me.tbRemoveFunc.Name = "tbRemoveFunc"
        Me.tbRemoveFunc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbRemoveFunc.Size = New System.Drawing.Size(75, 23)
        Me.tbRemoveFunc.TabIndex = 31
        Me.tbRemoveFunc.Tag = ""
        Me.tbRemoveFunc.Text = "Remove"
        Me.tbRemoveFunc.UseVisualStyleBackColor = True
        '
        'tbSelectFuncDown
        '
        Me.tbSelectFuncDown.Image = CType(resources.GetObject("tbSelectFuncDown.Image"), System.Drawing.Image)
        Me.tbSelectFuncDown.Location = New System.Drawing.Point(565, 358)
        Me.tbSelectFuncDown.Name = "tbSelectFuncDown"
        Me.tbSelectFuncDown.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbSelectFuncDown.Size = New System.Drawing.Size(23, 23)
        Me.tbSelectFuncDown.TabIndex = 32
        Me.tbSelectFuncDown.Tag = ""
        Me.tbSelectFuncDown.UseVisualStyleBackColor = True
        '
        'tbSelectFuncUp
        '
        Me.tbSelectFuncUp.Image = CType(resources.GetObject("tbSelectFuncUp.Image"), System.Drawing.Image)
        Me.tbSelectFuncUp.Location = New System.Drawing.Point(565, 329)
        Me.tbSelectFuncUp.Name = "tbSelectFuncUp"
        Me.tbSelectFuncUp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbSelectFuncUp.Size = New System.Drawing.Size(23, 23)
        Me.tbSelectFuncUp.TabIndex = 33
        Me.tbSelectFuncUp.Tag = ""
        Me.tbSelectFuncUp.UseVisualStyleBackColor = True
        '
        'ucConfigBeschreib
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.tbSelectFuncUp)
        Me.Controls.Add(Me.tbSelectFuncDown)
        Me.Controls.Add(Me.tbRemoveFunc)
        Me.Controls.Add(Me.tbAddFunc)
        Me.Controls.Add(Me.lvSelectedFunctions)
        Me.Controls.Add(Me.lvAllFunctions)
        Me.Controls.Add(Me.tb_Execute_AddFuncs)
        Me.Controls.Add(Me.lbl_Execute_AddFuncs)
        Me.Controls.Add(Me.tb_DWFEXPORT_BlockPath)
        Me.Controls.Add(Me.lbl_DWFEXPORT_Blockpath)
        Me.Controls.Add(Me.cb_DWFEXPORT_IsTemplate)
        Me.Controls.Add(Me.tb_CAD_Structure)
        Me.Controls.Add(Me.lbl_CAD_Structure)
        Me.Controls.Add(Me.bCopy)
        Me.Controls.Add(Me.bSave)
        Me.Controls.Add(Me.bNeuBeschreib)
        Me.Controls.Add(Me.cbDWF_EXPORT_ENABLE)
        Me.Controls.Add(Me.tbDWFEXPORT_CTBFILENAME)
        Me.Controls.Add(Me.tbDWFEXPORT_BLOCKLAYER)
        Me.Controls.Add(Me.tbDWFEXPORT_BLOCKNAME)
        Me.Controls.Add(Me.tbCONFIG_ID)
        Me.Controls.Add(Me.tbCONFIG_NAME1)
        Me.Controls.Add(Me.tbCONFIG_NAME2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Name = "ucConfigBeschreib"
        Me.Size = New System.Drawing.Size(768, 460)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents tbCONFIG_NAME2 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents tbDWFEXPORT_BLOCKNAME As TextBox
    Friend WithEvents bNeuBeschreib As Button
    Friend WithEvents cbDWF_EXPORT_ENABLE As CheckBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents tbDWFEXPORT_BLOCKLAYER As TextBox
    Friend WithEvents tbDWFEXPORT_CTBFILENAME As TextBox
    Friend WithEvents bSave As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents tbCONFIG_NAME1 As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents tbCONFIG_ID As TextBox
    Friend WithEvents bCopy As Button
    Friend WithEvents lbl_CAD_Structure As Label
    Friend WithEvents tb_CAD_Structure As TextBox
    Friend WithEvents cb_DWFEXPORT_IsTemplate As CheckBox
    Friend WithEvents tb_DWFEXPORT_BlockPath As TextBox
    Friend WithEvents lbl_DWFEXPORT_Blockpath As Label
    Friend WithEvents lbl_Execute_AddFuncs As Label
    Friend WithEvents tb_Execute_AddFuncs As TextBox
    Friend WithEvents ttInfo As ToolTip
    Friend WithEvents lvAllFunctions As ListView
    Friend WithEvents lvSelectedFunctions As ListView
    Friend WithEvents tbAddFunc As Button
    Friend WithEvents tbRemoveFunc As Button
    Friend WithEvents tbSelectFuncDown As Button
    Friend WithEvents tbSelectFuncUp As Button
End Class
