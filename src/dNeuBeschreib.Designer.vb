<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class dNeuBeschreib
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dNeuBeschreib))
        Me.bCancel = New System.Windows.Forms.Button()
        Me.bInsert = New System.Windows.Forms.Button()
        Me.tbCONFIG_NAME1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbConfigID = New System.Windows.Forms.TextBox()
        Me.lbl_CAD_Structure = New System.Windows.Forms.Label()
        Me.cbDWFEXPORT_ENABLE = New System.Windows.Forms.CheckBox()
        Me.tbDWFEXPORT_CTBFILENAME = New System.Windows.Forms.TextBox()
        Me.tbDWFEXPORT_BLOCKLAYER = New System.Windows.Forms.TextBox()
        Me.tbDWFEXPORT_BLOCKNAME = New System.Windows.Forms.TextBox()
        Me.tbCONFIG_NAME2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tb_DWFEXPORT_BLOCKPATH = New System.Windows.Forms.TextBox()
        Me.lbl_DWFEXPORT_Blockpath = New System.Windows.Forms.Label()
        Me.cb_DWFEXPORT_IsTemplate = New System.Windows.Forms.CheckBox()
        Me.lbl_Execute_AddFuncs = New System.Windows.Forms.Label()
        Me.tb_CAD_Structure = New System.Windows.Forms.TextBox()
        Me.tb_Execute_AddFuncs = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'bCancel
        '
        Me.bCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Location = New System.Drawing.Point(483, 273)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(75, 23)
        Me.bCancel.TabIndex = 12
        Me.bCancel.Text = "Abbrechen"
        Me.bCancel.UseVisualStyleBackColor = True
        '
        'bInsert
        '
        Me.bInsert.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bInsert.Location = New System.Drawing.Point(397, 273)
        Me.bInsert.Name = "bInsert"
        Me.bInsert.Size = New System.Drawing.Size(75, 23)
        Me.bInsert.TabIndex = 11
        Me.bInsert.Text = "OK"
        Me.bInsert.UseVisualStyleBackColor = True
        '
        'tbCONFIG_NAME1
        '
        Me.tbCONFIG_NAME1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbCONFIG_NAME1.Location = New System.Drawing.Point(160, 38)
        Me.tbCONFIG_NAME1.MaxLength = 128
        Me.tbCONFIG_NAME1.Name = "tbCONFIG_NAME1"
        Me.tbCONFIG_NAME1.Size = New System.Drawing.Size(398, 20)
        Me.tbCONFIG_NAME1.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Configname"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Config ID"
        '
        'tbConfigID
        '
        Me.tbConfigID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbConfigID.BackColor = System.Drawing.SystemColors.Window
        Me.tbConfigID.Location = New System.Drawing.Point(160, 8)
        Me.tbConfigID.MaxLength = 128
        Me.tbConfigID.Name = "tbConfigID"
        Me.tbConfigID.Size = New System.Drawing.Size(398, 20)
        Me.tbConfigID.TabIndex = 1
        '
        'lbl_CAD_Structure
        '
        Me.lbl_CAD_Structure.AutoSize = True
        Me.lbl_CAD_Structure.Location = New System.Drawing.Point(11, 218)
        Me.lbl_CAD_Structure.Name = "lbl_CAD_Structure"
        Me.lbl_CAD_Structure.Size = New System.Drawing.Size(78, 13)
        Me.lbl_CAD_Structure.TabIndex = 20
        Me.lbl_CAD_Structure.Text = "CAD_Structure"
        '
        'cbDWFEXPORT_ENABLE
        '
        Me.cbDWFEXPORT_ENABLE.AutoSize = True
        Me.cbDWFEXPORT_ENABLE.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cbDWFEXPORT_ENABLE.Location = New System.Drawing.Point(160, 90)
        Me.cbDWFEXPORT_ENABLE.Name = "cbDWFEXPORT_ENABLE"
        Me.cbDWFEXPORT_ENABLE.Size = New System.Drawing.Size(147, 17)
        Me.cbDWFEXPORT_ENABLE.TabIndex = 4
        Me.cbDWFEXPORT_ENABLE.Text = "DWF_EXPORT_ENABLE"
        Me.cbDWFEXPORT_ENABLE.UseVisualStyleBackColor = True
        '
        'tbDWFEXPORT_CTBFILENAME
        '
        Me.tbDWFEXPORT_CTBFILENAME.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDWFEXPORT_CTBFILENAME.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbDWFEXPORT_CTBFILENAME.Location = New System.Drawing.Point(160, 191)
        Me.tbDWFEXPORT_CTBFILENAME.MaxLength = 255
        Me.tbDWFEXPORT_CTBFILENAME.Name = "tbDWFEXPORT_CTBFILENAME"
        Me.tbDWFEXPORT_CTBFILENAME.Size = New System.Drawing.Size(398, 20)
        Me.tbDWFEXPORT_CTBFILENAME.TabIndex = 9
        '
        'tbDWFEXPORT_BLOCKLAYER
        '
        Me.tbDWFEXPORT_BLOCKLAYER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDWFEXPORT_BLOCKLAYER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbDWFEXPORT_BLOCKLAYER.Location = New System.Drawing.Point(160, 139)
        Me.tbDWFEXPORT_BLOCKLAYER.MaxLength = 255
        Me.tbDWFEXPORT_BLOCKLAYER.Name = "tbDWFEXPORT_BLOCKLAYER"
        Me.tbDWFEXPORT_BLOCKLAYER.Size = New System.Drawing.Size(398, 20)
        Me.tbDWFEXPORT_BLOCKLAYER.TabIndex = 7
        '
        'tbDWFEXPORT_BLOCKNAME
        '
        Me.tbDWFEXPORT_BLOCKNAME.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDWFEXPORT_BLOCKNAME.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbDWFEXPORT_BLOCKNAME.Location = New System.Drawing.Point(160, 113)
        Me.tbDWFEXPORT_BLOCKNAME.MaxLength = 255
        Me.tbDWFEXPORT_BLOCKNAME.Name = "tbDWFEXPORT_BLOCKNAME"
        Me.tbDWFEXPORT_BLOCKNAME.Size = New System.Drawing.Size(398, 20)
        Me.tbDWFEXPORT_BLOCKNAME.TabIndex = 6
        '
        'tbCONFIG_NAME2
        '
        Me.tbCONFIG_NAME2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbCONFIG_NAME2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCONFIG_NAME2.Location = New System.Drawing.Point(160, 64)
        Me.tbCONFIG_NAME2.MaxLength = 128
        Me.tbCONFIG_NAME2.Name = "tbCONFIG_NAME2"
        Me.tbCONFIG_NAME2.Size = New System.Drawing.Size(398, 20)
        Me.tbCONFIG_NAME2.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 194)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(143, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "DWF-Export CTB Dateiname"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 142)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(117, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "DWF-Export Blocklayer"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 116)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(121, 13)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "DWF-Export Blockname"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(11, 67)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Configname2"
        '
        'tb_DWFEXPORT_BLOCKPATH
        '
        Me.tb_DWFEXPORT_BLOCKPATH.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb_DWFEXPORT_BLOCKPATH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tb_DWFEXPORT_BLOCKPATH.Location = New System.Drawing.Point(160, 165)
        Me.tb_DWFEXPORT_BLOCKPATH.MaxLength = 255
        Me.tb_DWFEXPORT_BLOCKPATH.Name = "tb_DWFEXPORT_BLOCKPATH"
        Me.tb_DWFEXPORT_BLOCKPATH.Size = New System.Drawing.Size(398, 20)
        Me.tb_DWFEXPORT_BLOCKPATH.TabIndex = 8
        '
        'lbl_DWFEXPORT_Blockpath
        '
        Me.lbl_DWFEXPORT_Blockpath.AutoSize = True
        Me.lbl_DWFEXPORT_Blockpath.Location = New System.Drawing.Point(11, 168)
        Me.lbl_DWFEXPORT_Blockpath.Name = "lbl_DWFEXPORT_Blockpath"
        Me.lbl_DWFEXPORT_Blockpath.Size = New System.Drawing.Size(116, 13)
        Me.lbl_DWFEXPORT_Blockpath.TabIndex = 22
        Me.lbl_DWFEXPORT_Blockpath.Text = "DWF-Export Blockpath"
        '
        'cb_DWFEXPORT_IsTemplate
        '
        Me.cb_DWFEXPORT_IsTemplate.AutoSize = True
        Me.cb_DWFEXPORT_IsTemplate.Location = New System.Drawing.Point(313, 91)
        Me.cb_DWFEXPORT_IsTemplate.Name = "cb_DWFEXPORT_IsTemplate"
        Me.cb_DWFEXPORT_IsTemplate.Size = New System.Drawing.Size(159, 17)
        Me.cb_DWFEXPORT_IsTemplate.TabIndex = 5
        Me.cb_DWFEXPORT_IsTemplate.Text = "DWF_EXPORT_IsTemplate"
        Me.cb_DWFEXPORT_IsTemplate.UseVisualStyleBackColor = True
        '
        'lbl_Execute_AddFuncs
        '
        Me.lbl_Execute_AddFuncs.AutoSize = True
        Me.lbl_Execute_AddFuncs.Location = New System.Drawing.Point(12, 244)
        Me.lbl_Execute_AddFuncs.Name = "lbl_Execute_AddFuncs"
        Me.lbl_Execute_AddFuncs.Size = New System.Drawing.Size(100, 13)
        Me.lbl_Execute_AddFuncs.TabIndex = 23
        Me.lbl_Execute_AddFuncs.Text = "Execute_AddFuncs"
        '
        'tb_CAD_Structure
        '
        Me.tb_CAD_Structure.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb_CAD_Structure.Location = New System.Drawing.Point(160, 218)
        Me.tb_CAD_Structure.Name = "tb_CAD_Structure"
        Me.tb_CAD_Structure.Size = New System.Drawing.Size(398, 20)
        Me.tb_CAD_Structure.TabIndex = 10
        '
        'tb_Execute_AddFuncs
        '
        Me.tb_Execute_AddFuncs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb_Execute_AddFuncs.Location = New System.Drawing.Point(160, 244)
        Me.tb_Execute_AddFuncs.Name = "tb_Execute_AddFuncs"
        Me.tb_Execute_AddFuncs.Size = New System.Drawing.Size(398, 20)
        Me.tb_Execute_AddFuncs.TabIndex = 24
        '
        'dNeuBeschreib
        '
        Me.AcceptButton = Me.bInsert
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bCancel
        Me.ClientSize = New System.Drawing.Size(567, 308)
        Me.Controls.Add(Me.tb_Execute_AddFuncs)
        Me.Controls.Add(Me.lbl_Execute_AddFuncs)
        Me.Controls.Add(Me.cb_DWFEXPORT_IsTemplate)
        Me.Controls.Add(Me.tb_DWFEXPORT_BLOCKPATH)
        Me.Controls.Add(Me.lbl_DWFEXPORT_Blockpath)
        Me.Controls.Add(Me.tb_CAD_Structure)
        Me.Controls.Add(Me.lbl_CAD_Structure)
        Me.Controls.Add(Me.cbDWFEXPORT_ENABLE)
        Me.Controls.Add(Me.tbDWFEXPORT_CTBFILENAME)
        Me.Controls.Add(Me.tbDWFEXPORT_BLOCKLAYER)
        Me.Controls.Add(Me.tbDWFEXPORT_BLOCKNAME)
        Me.Controls.Add(Me.tbCONFIG_NAME2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.tbConfigID)
        Me.Controls.Add(Me.tbCONFIG_NAME1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.bCancel)
        Me.Controls.Add(Me.bInsert)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(583, 347)
        Me.Name = "dNeuBeschreib"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Neue Konfiguration"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bCancel As Button
    Friend WithEvents bInsert As Button
    Friend WithEvents tbCONFIG_NAME1 As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents tbConfigID As TextBox
    Friend WithEvents lbl_CAD_Structure As Label
    Friend WithEvents cbDWFEXPORT_ENABLE As CheckBox
    Friend WithEvents tbDWFEXPORT_CTBFILENAME As TextBox
    Friend WithEvents tbDWFEXPORT_BLOCKLAYER As TextBox
    Friend WithEvents tbDWFEXPORT_BLOCKNAME As TextBox
    Friend WithEvents tbCONFIG_NAME2 As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents tb_DWFEXPORT_BLOCKPATH As TextBox
    Friend WithEvents lbl_DWFEXPORT_Blockpath As Label
    Friend WithEvents cb_DWFEXPORT_IsTemplate As CheckBox
    Friend WithEvents lbl_Execute_AddFuncs As Label
    Friend WithEvents tb_CAD_Structure As TextBox
    Friend WithEvents tb_Execute_AddFuncs As TextBox
End Class
