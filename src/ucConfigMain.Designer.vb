<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucConfigMain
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
        Me.cb_Beschreib = New System.Windows.Forms.ComboBox()
        Me.tcView = New System.Windows.Forms.TabControl()
        Me.tbConfig = New System.Windows.Forms.TabPage()
        Me.SplitContainer_Detail = New System.Windows.Forms.SplitContainer()
        Me.UcConfig_GewerkTree = New ELDATIA.Config.ucConfigTree()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.UcConfig_Definition = New ELDATIA.Config.ucConfigDefinition()
        Me.tbBeschreib = New System.Windows.Forms.TabPage()
        Me.UcConfig_Konfiguration = New ELDATIA.Config.ucConfigBeschreib()
        Me.tbFunctions = New System.Windows.Forms.TabPage()
        Me.UcConfig_Funktionen = New ELDATIA.Config.ucConfigAddFunc()
        Me.tbGewerke = New System.Windows.Forms.TabPage()
        Me.UcConfigGewerk1 = New ELDATIA.Config.ucConfigGewerk()
        Me.btn_NewConfig = New System.Windows.Forms.Button()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.tcView.SuspendLayout()
        Me.tbConfig.SuspendLayout()
        CType(Me.SplitContainer_Detail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer_Detail.Panel1.SuspendLayout()
        Me.SplitContainer_Detail.Panel2.SuspendLayout()
        Me.SplitContainer_Detail.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.tbBeschreib.SuspendLayout()
        Me.tbFunctions.SuspendLayout()
        Me.tbGewerke.SuspendLayout()
        Me.SuspendLayout()
        '
        'cb_Beschreib
        '
        Me.cb_Beschreib.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_Beschreib.DisplayMember = "Display"
        Me.cb_Beschreib.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_Beschreib.FormattingEnabled = True
        Me.cb_Beschreib.Location = New System.Drawing.Point(3, 0)
        Me.cb_Beschreib.Name = "cb_Beschreib"
        Me.cb_Beschreib.Size = New System.Drawing.Size(704, 21)
        Me.cb_Beschreib.TabIndex = 2
        Me.cb_Beschreib.ValueMember = "CONFIG_ID"
        '
        'tcView
        '
        Me.tcView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tcView.Controls.Add(Me.tbConfig)
        Me.tcView.Controls.Add(Me.tbBeschreib)
        Me.tcView.Controls.Add(Me.tbFunctions)
        Me.tcView.Controls.Add(Me.tbGewerke)
        Me.tcView.Location = New System.Drawing.Point(3, 27)
        Me.tcView.Name = "tcView"
        Me.tcView.SelectedIndex = 0
        Me.tcView.ShowToolTips = True
        Me.tcView.Size = New System.Drawing.Size(794, 573)
        Me.tcView.TabIndex = 3
        '
        'tbConfig
        '
        Me.tbConfig.Controls.Add(Me.SplitContainer_Detail)
        Me.tbConfig.Location = New System.Drawing.Point(4, 22)
        Me.tbConfig.Name = "tbConfig"
        Me.tbConfig.Padding = New System.Windows.Forms.Padding(3)
        Me.tbConfig.Size = New System.Drawing.Size(786, 547)
        Me.tbConfig.TabIndex = 0
        Me.tbConfig.Text = "Definition"
        Me.tbConfig.ToolTipText = "Definition"
        Me.tbConfig.UseVisualStyleBackColor = True
        '
        'SplitContainer_Detail
        '
        Me.SplitContainer_Detail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer_Detail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer_Detail.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer_Detail.Name = "SplitContainer_Detail"
        '
        'SplitContainer_Detail.Panel1
        '
        Me.SplitContainer_Detail.Panel1.Controls.Add(Me.UcConfig_GewerkTree)
        '
        'SplitContainer_Detail.Panel2
        '
        Me.SplitContainer_Detail.Panel2.AutoScroll = True
        Me.SplitContainer_Detail.Panel2.Controls.Add(Me.Panel1)
        Me.SplitContainer_Detail.Size = New System.Drawing.Size(780, 541)
        Me.SplitContainer_Detail.SplitterDistance = 220
        Me.SplitContainer_Detail.TabIndex = 2
        '
        'UcConfig_GewerkTree
        '
        Me.UcConfig_GewerkTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcConfig_GewerkTree.Location = New System.Drawing.Point(0, 0)
        Me.UcConfig_GewerkTree.Name = "UcConfig_GewerkTree"
        Me.UcConfig_GewerkTree.Size = New System.Drawing.Size(218, 539)
        Me.UcConfig_GewerkTree.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.UcConfig_Definition)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(554, 539)
        Me.Panel1.TabIndex = 1
        '
        'UcConfig_Definition
        '
        Me.UcConfig_Definition.AutoScroll = True
        Me.UcConfig_Definition.BackColor = System.Drawing.Color.White
        Me.UcConfig_Definition.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UcConfig_Definition.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcConfig_Definition.Location = New System.Drawing.Point(0, 0)
        Me.UcConfig_Definition.Margin = New System.Windows.Forms.Padding(5)
        Me.UcConfig_Definition.Name = "UcConfig_Definition"
        Me.UcConfig_Definition.Size = New System.Drawing.Size(554, 539)
        Me.UcConfig_Definition.TabIndex = 0
        Me.UcConfig_Definition.Visible = False
        '
        'tbBeschreib
        '
        Me.tbBeschreib.Controls.Add(Me.UcConfig_Konfiguration)
        Me.tbBeschreib.Location = New System.Drawing.Point(4, 22)
        Me.tbBeschreib.Name = "tbBeschreib"
        Me.tbBeschreib.Padding = New System.Windows.Forms.Padding(3)
        Me.tbBeschreib.Size = New System.Drawing.Size(786, 544)
        Me.tbBeschreib.TabIndex = 1
        Me.tbBeschreib.Text = "Konfiguration"
        Me.tbBeschreib.ToolTipText = "Konfiguration"
        Me.tbBeschreib.UseVisualStyleBackColor = True
        '
        'UcConfig_Konfiguration
        '
        Me.UcConfig_Konfiguration.BackColor = System.Drawing.Color.White
        Me.UcConfig_Konfiguration.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcConfig_Konfiguration.Location = New System.Drawing.Point(3, 3)
        Me.UcConfig_Konfiguration.Name = "UcConfig_Konfiguration"
        Me.UcConfig_Konfiguration.Size = New System.Drawing.Size(780, 538)
        Me.UcConfig_Konfiguration.TabIndex = 0
        '
        'tbFunctions
        '
        Me.tbFunctions.Controls.Add(Me.UcConfig_Funktionen)
        Me.tbFunctions.Location = New System.Drawing.Point(4, 22)
        Me.tbFunctions.Name = "tbFunctions"
        Me.tbFunctions.Size = New System.Drawing.Size(786, 544)
        Me.tbFunctions.TabIndex = 2
        Me.tbFunctions.Text = "Funktionen"
        Me.tbFunctions.ToolTipText = "Funktionen der Konfiguration"
        Me.tbFunctions.UseVisualStyleBackColor = True
        '
        'UcConfig_Funktionen
        '
        Me.UcConfig_Funktionen.BackColor = System.Drawing.Color.White
        Me.UcConfig_Funktionen.ConfigID = 0
        Me.UcConfig_Funktionen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcConfig_Funktionen.Location = New System.Drawing.Point(0, 0)
        Me.UcConfig_Funktionen.Name = "UcConfig_Funktionen"
        Me.UcConfig_Funktionen.Size = New System.Drawing.Size(786, 544)
        Me.UcConfig_Funktionen.TabIndex = 0
        '
        'tbGewerke
        '
        Me.tbGewerke.Controls.Add(Me.UcConfigGewerk1)
        Me.tbGewerke.Location = New System.Drawing.Point(4, 22)
        Me.tbGewerke.Name = "tbGewerke"
        Me.tbGewerke.Size = New System.Drawing.Size(786, 544)
        Me.tbGewerke.TabIndex = 3
        Me.tbGewerke.Text = "Gewerke"
        Me.tbGewerke.ToolTipText = "Alle Gewerke"
        Me.tbGewerke.UseVisualStyleBackColor = True
        '
        'UcConfigGewerk1
        '
        Me.UcConfigGewerk1.BackColor = System.Drawing.Color.White
        Me.UcConfigGewerk1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcConfigGewerk1.Location = New System.Drawing.Point(0, 0)
        Me.UcConfigGewerk1.Name = "UcConfigGewerk1"
        Me.UcConfigGewerk1.Size = New System.Drawing.Size(786, 544)
        Me.UcConfigGewerk1.TabIndex = 0
        '
        'btn_NewConfig
        '
        Me.btn_NewConfig.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_NewConfig.Location = New System.Drawing.Point(713, 0)
        Me.btn_NewConfig.Name = "btn_NewConfig"
        Me.btn_NewConfig.Size = New System.Drawing.Size(87, 21)
        Me.btn_NewConfig.TabIndex = 4
        Me.btn_NewConfig.Text = "Neue Konfig"
        Me.btn_NewConfig.UseVisualStyleBackColor = True
        '
        'ucConfigMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btn_NewConfig)
        Me.Controls.Add(Me.tcView)
        Me.Controls.Add(Me.cb_Beschreib)
        Me.Name = "ucConfigMain"
        Me.Size = New System.Drawing.Size(800, 600)
        Me.tcView.ResumeLayout(False)
        Me.tbConfig.ResumeLayout(False)
        Me.SplitContainer_Detail.Panel1.ResumeLayout(False)
        Me.SplitContainer_Detail.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer_Detail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_Detail.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.tbBeschreib.ResumeLayout(False)
        Me.tbFunctions.ResumeLayout(False)
        Me.tbGewerke.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents cb_Beschreib As System.Windows.Forms.ComboBox
    Friend WithEvents tcView As TabControl
    Friend WithEvents tbConfig As TabPage
    Friend WithEvents SplitContainer_Detail As SplitContainer
    Friend WithEvents UcConfig_GewerkTree As ucConfigTree
    Friend WithEvents UcConfig_Definition As ucConfigDefinition
    Friend WithEvents tbBeschreib As TabPage
    Friend WithEvents tbFunctions As TabPage
    Friend WithEvents tbGewerke As TabPage
    Friend WithEvents Panel1 As Panel
    Friend WithEvents UcConfig_Konfiguration As ucConfigBeschreib
    Friend WithEvents UcConfig_Funktionen As ucConfigAddFunc
    Friend WithEvents UcConfigGewerk1 As ucConfigGewerk
    Friend WithEvents btn_NewConfig As Button
    Friend WithEvents ttInfo As ToolTip
End Class
