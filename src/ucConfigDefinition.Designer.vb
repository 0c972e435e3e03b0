<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucConfigDefinition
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucConfigDefinition))
        Me.gbElementArten = New System.Windows.Forms.GroupBox()
        Me.cbRaumelement = New System.Windows.Forms.CheckBox()
        Me.rbFlaechenelement = New System.Windows.Forms.RadioButton()
        Me.rbPunktelement = New System.Windows.Forms.RadioButton()
        Me.rbLinienelement = New System.Windows.Forms.RadioButton()
        Me.cbOBJECTTYP = New System.Windows.Forms.ComboBox()
        Me.cbOBJECT_IDTYP = New System.Windows.Forms.ComboBox()
        Me.tbID = New System.Windows.Forms.TextBox()
        Me.cbATTTRANSLATE = New System.Windows.Forms.CheckBox()
        Me.cb_XML_LAYER_SHOW = New System.Windows.Forms.CheckBox()
        Me.cb_XML_LAYER_OUTLINEBOLD = New System.Windows.Forms.CheckBox()
        Me.cb_DWF_EXPORT = New System.Windows.Forms.CheckBox()
        Me.tbOBJECTLAYER = New System.Windows.Forms.TextBox()
        Me.cb_OTHER_ATTRIBUTES = New System.Windows.Forms.CheckBox()
        Me.tbOBJECT_IDLAYER = New System.Windows.Forms.TextBox()
        Me.tbOBJECT_IDVAR = New System.Windows.Forms.TextBox()
        Me.tbOBJECT_IDVAR_HID = New System.Windows.Forms.TextBox()
        Me.tb_XML_LAYER = New System.Windows.Forms.TextBox()
        Me.tbXML_SYMBOLPATH = New System.Windows.Forms.TextBox()
        Me.tbDWF_CTB = New System.Windows.Forms.TextBox()
        Me.lOBJECTTYP = New System.Windows.Forms.Label()
        Me.lOBJECT_IDTYP = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lConfigID = New System.Windows.Forms.Label()
        Me.lXML_SYMBTRANSPARENTCOLOR = New System.Windows.Forms.Label()
        Me.lGewerk_ID = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lXML_STDSYMB = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.bColor = New System.Windows.Forms.Button()
        Me.lXML_LAYER_COLOR = New System.Windows.Forms.Label()
        Me.trb_XML_LAYER_ALPHA = New System.Windows.Forms.TrackBar()
        Me.lXML_LAYER_ALPHA = New System.Windows.Forms.Label()
        Me.cbForAll = New System.Windows.Forms.CheckBox()
        Me.lXML_SYMBTRANSPARENTCOLORColor = New System.Windows.Forms.Label()
        Me.bColorSymb = New System.Windows.Forms.Button()
        Me.pbSymbol = New System.Windows.Forms.PictureBox()
        Me.cb_STDSYMB = New System.Windows.Forms.ComboBox()
        Me.bAktuallisieren = New System.Windows.Forms.Button()
        Me.nudSymbFaktor = New System.Windows.Forms.NumericUpDown()
        Me.nudXMLLayerDraworder = New System.Windows.Forms.NumericUpDown()
        Me.cb_XML_EXPORT = New System.Windows.Forms.CheckBox()
        Me.cb_INCLUDE_LAYOUT = New System.Windows.Forms.CheckBox()
        Me.lColor = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Panel_Layer = New System.Windows.Forms.Panel()
        Me.Panel_Symbol = New System.Windows.Forms.Panel()
        Me.uccSymbAlignment = New ELDATIA.Config.ucCombobox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.uccFunctionName = New ELDATIA.Config.ucCombobox()
        Me.ccbConfigID = New ELDATIA.Config.ucCombobox()
        Me.gcbGewerk = New ELDATIA.Config.ucCombobox()
        Me.cb_USE_AUTO_CAD = New System.Windows.Forms.CheckBox()
        Me.gbElementArten.SuspendLayout()
        CType(Me.trb_XML_LAYER_ALPHA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbSymbol, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSymbFaktor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudXMLLayerDraworder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Layer.SuspendLayout()
        Me.Panel_Symbol.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbElementArten
        '
        Me.gbElementArten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbElementArten.Controls.Add(Me.cbRaumelement)
        Me.gbElementArten.Controls.Add(Me.rbFlaechenelement)
        Me.gbElementArten.Controls.Add(Me.rbPunktelement)
        Me.gbElementArten.Controls.Add(Me.rbLinienelement)
        Me.gbElementArten.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.gbElementArten.Location = New System.Drawing.Point(153, 263)
        Me.gbElementArten.Name = "gbElementArten"
        Me.gbElementArten.Size = New System.Drawing.Size(343, 66)
        Me.gbElementArten.TabIndex = 10
        Me.gbElementArten.TabStop = False
        Me.gbElementArten.Text = "Elementarten"
        '
        'cbRaumelement
        '
        Me.cbRaumelement.AutoSize = True
        Me.cbRaumelement.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cbRaumelement.Location = New System.Drawing.Point(4, 43)
        Me.cbRaumelement.Name = "cbRaumelement"
        Me.cbRaumelement.Size = New System.Drawing.Size(89, 17)
        Me.cbRaumelement.TabIndex = 14
        Me.cbRaumelement.Text = "Raumelement"
        Me.cbRaumelement.UseVisualStyleBackColor = True
        '
        'rbFlaechenelement
        '
        Me.rbFlaechenelement.AutoSize = True
        Me.rbFlaechenelement.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rbFlaechenelement.Location = New System.Drawing.Point(4, 20)
        Me.rbFlaechenelement.Name = "rbFlaechenelement"
        Me.rbFlaechenelement.Size = New System.Drawing.Size(99, 17)
        Me.rbFlaechenelement.TabIndex = 11
        Me.rbFlaechenelement.TabStop = True
        Me.rbFlaechenelement.Text = "Flächenelement"
        Me.rbFlaechenelement.UseVisualStyleBackColor = True
        '
        'rbPunktelement
        '
        Me.rbPunktelement.AutoSize = True
        Me.rbPunktelement.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rbPunktelement.Location = New System.Drawing.Point(204, 20)
        Me.rbPunktelement.Name = "rbPunktelement"
        Me.rbPunktelement.Size = New System.Drawing.Size(89, 17)
        Me.rbPunktelement.TabIndex = 13
        Me.rbPunktelement.TabStop = True
        Me.rbPunktelement.Text = "Punktelement"
        Me.rbPunktelement.UseVisualStyleBackColor = True
        '
        'rbLinienelement
        '
        Me.rbLinienelement.AutoSize = True
        Me.rbLinienelement.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rbLinienelement.Location = New System.Drawing.Point(109, 20)
        Me.rbLinienelement.Name = "rbLinienelement"
        Me.rbLinienelement.Size = New System.Drawing.Size(89, 17)
        Me.rbLinienelement.TabIndex = 12
        Me.rbLinienelement.TabStop = True
        Me.rbLinienelement.Text = "Linienelement"
        Me.rbLinienelement.UseVisualStyleBackColor = True
        '
        'cbOBJECTTYP
        '
        Me.cbOBJECTTYP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbOBJECTTYP.AutoCompleteCustomSource.AddRange(New String() {"OBJECT_IDTYP"})
        Me.cbOBJECTTYP.DisplayMember = "GEOM_TYPE"
        Me.cbOBJECTTYP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOBJECTTYP.FormattingEnabled = True
        Me.cbOBJECTTYP.Location = New System.Drawing.Point(153, 105)
        Me.cbOBJECTTYP.Name = "cbOBJECTTYP"
        Me.cbOBJECTTYP.Size = New System.Drawing.Size(343, 21)
        Me.cbOBJECTTYP.TabIndex = 5
        Me.cbOBJECTTYP.ValueMember = "GEOM_TYPE"
        '
        'cbOBJECT_IDTYP
        '
        Me.cbOBJECT_IDTYP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbOBJECT_IDTYP.AutoCompleteCustomSource.AddRange(New String() {"OBJECT_IDTYP"})
        Me.cbOBJECT_IDTYP.DisplayMember = "GEOM_IDTYPES"
        Me.cbOBJECT_IDTYP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOBJECT_IDTYP.FormattingEnabled = True
        Me.cbOBJECT_IDTYP.Location = New System.Drawing.Point(153, 158)
        Me.cbOBJECT_IDTYP.Name = "cbOBJECT_IDTYP"
        Me.cbOBJECT_IDTYP.Size = New System.Drawing.Size(343, 21)
        Me.cbOBJECT_IDTYP.TabIndex = 7
        Me.cbOBJECT_IDTYP.ValueMember = "GEOM_IDTYPES"
        '
        'tbID
        '
        Me.tbID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbID.Location = New System.Drawing.Point(153, 1)
        Me.tbID.MaxLength = 10
        Me.tbID.Name = "tbID"
        Me.tbID.ReadOnly = True
        Me.tbID.Size = New System.Drawing.Size(344, 20)
        Me.tbID.TabIndex = 0
        '
        'cbATTTRANSLATE
        '
        Me.cbATTTRANSLATE.AutoSize = True
        Me.cbATTTRANSLATE.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cbATTTRANSLATE.Location = New System.Drawing.Point(147, 23)
        Me.cbATTTRANSLATE.Name = "cbATTTRANSLATE"
        Me.cbATTTRANSLATE.Size = New System.Drawing.Size(118, 17)
        Me.cbATTTRANSLATE.TabIndex = 30
        Me.cbATTTRANSLATE.Text = "Attribute übersetzen"
        Me.cbATTTRANSLATE.UseVisualStyleBackColor = True
        '
        'cb_XML_LAYER_SHOW
        '
        Me.cb_XML_LAYER_SHOW.AutoSize = True
        Me.cb_XML_LAYER_SHOW.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cb_XML_LAYER_SHOW.Location = New System.Drawing.Point(147, 97)
        Me.cb_XML_LAYER_SHOW.Name = "cb_XML_LAYER_SHOW"
        Me.cb_XML_LAYER_SHOW.Size = New System.Drawing.Size(96, 17)
        Me.cb_XML_LAYER_SHOW.TabIndex = 26
        Me.cb_XML_LAYER_SHOW.Text = "Layer anzeigen"
        Me.cb_XML_LAYER_SHOW.UseVisualStyleBackColor = True
        '
        'cb_XML_LAYER_OUTLINEBOLD
        '
        Me.cb_XML_LAYER_OUTLINEBOLD.AutoSize = True
        Me.cb_XML_LAYER_OUTLINEBOLD.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cb_XML_LAYER_OUTLINEBOLD.Location = New System.Drawing.Point(147, 120)
        Me.cb_XML_LAYER_OUTLINEBOLD.Name = "cb_XML_LAYER_OUTLINEBOLD"
        Me.cb_XML_LAYER_OUTLINEBOLD.Size = New System.Drawing.Size(123, 17)
        Me.cb_XML_LAYER_OUTLINEBOLD.TabIndex = 27
        Me.cb_XML_LAYER_OUTLINEBOLD.Text = "Layer Außenlinie Fett"
        Me.cb_XML_LAYER_OUTLINEBOLD.UseVisualStyleBackColor = True
        '
        'cb_DWF_EXPORT
        '
        Me.cb_DWF_EXPORT.AutoSize = True
        Me.cb_DWF_EXPORT.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cb_DWF_EXPORT.Location = New System.Drawing.Point(147, 0)
        Me.cb_DWF_EXPORT.Name = "cb_DWF_EXPORT"
        Me.cb_DWF_EXPORT.Size = New System.Drawing.Size(82, 17)
        Me.cb_DWF_EXPORT.TabIndex = 28
        Me.cb_DWF_EXPORT.Text = "DWF Export"
        Me.cb_DWF_EXPORT.UseVisualStyleBackColor = True
        '
        'tbOBJECTLAYER
        '
        Me.tbOBJECTLAYER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbOBJECTLAYER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbOBJECTLAYER.Location = New System.Drawing.Point(153, 132)
        Me.tbOBJECTLAYER.MaxLength = 255
        Me.tbOBJECTLAYER.Name = "tbOBJECTLAYER"
        Me.tbOBJECTLAYER.Size = New System.Drawing.Size(343, 20)
        Me.tbOBJECTLAYER.TabIndex = 6
        '
        'cb_OTHER_ATTRIBUTES
        '
        Me.cb_OTHER_ATTRIBUTES.AutoSize = True
        Me.cb_OTHER_ATTRIBUTES.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cb_OTHER_ATTRIBUTES.Location = New System.Drawing.Point(157, 332)
        Me.cb_OTHER_ATTRIBUTES.Name = "cb_OTHER_ATTRIBUTES"
        Me.cb_OTHER_ATTRIBUTES.Size = New System.Drawing.Size(99, 17)
        Me.cb_OTHER_ATTRIBUTES.TabIndex = 15
        Me.cb_OTHER_ATTRIBUTES.Text = "andere Attribute"
        Me.cb_OTHER_ATTRIBUTES.UseVisualStyleBackColor = True
        '
        'tbOBJECT_IDLAYER
        '
        Me.tbOBJECT_IDLAYER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbOBJECT_IDLAYER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbOBJECT_IDLAYER.Location = New System.Drawing.Point(153, 185)
        Me.tbOBJECT_IDLAYER.MaxLength = 255
        Me.tbOBJECT_IDLAYER.Name = "tbOBJECT_IDLAYER"
        Me.tbOBJECT_IDLAYER.Size = New System.Drawing.Size(343, 20)
        Me.tbOBJECT_IDLAYER.TabIndex = 8
        '
        'tbOBJECT_IDVAR
        '
        Me.tbOBJECT_IDVAR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbOBJECT_IDVAR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbOBJECT_IDVAR.Location = New System.Drawing.Point(153, 211)
        Me.tbOBJECT_IDVAR.MaxLength = 128
        Me.tbOBJECT_IDVAR.Name = "tbOBJECT_IDVAR"
        Me.tbOBJECT_IDVAR.Size = New System.Drawing.Size(343, 20)
        Me.tbOBJECT_IDVAR.TabIndex = 9
        '
        'tbOBJECT_IDVAR_HID
        '
        Me.tbOBJECT_IDVAR_HID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbOBJECT_IDVAR_HID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbOBJECT_IDVAR_HID.Location = New System.Drawing.Point(153, 237)
        Me.tbOBJECT_IDVAR_HID.MaxLength = 128
        Me.tbOBJECT_IDVAR_HID.Name = "tbOBJECT_IDVAR_HID"
        Me.tbOBJECT_IDVAR_HID.Size = New System.Drawing.Size(343, 20)
        Me.tbOBJECT_IDVAR_HID.TabIndex = 10
        '
        'tb_XML_LAYER
        '
        Me.tb_XML_LAYER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb_XML_LAYER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tb_XML_LAYER.Location = New System.Drawing.Point(147, 0)
        Me.tb_XML_LAYER.MaxLength = 255
        Me.tb_XML_LAYER.Name = "tb_XML_LAYER"
        Me.tb_XML_LAYER.Size = New System.Drawing.Size(347, 20)
        Me.tb_XML_LAYER.TabIndex = 22
        '
        'tbXML_SYMBOLPATH
        '
        Me.tbXML_SYMBOLPATH.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbXML_SYMBOLPATH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbXML_SYMBOLPATH.Location = New System.Drawing.Point(147, 80)
        Me.tbXML_SYMBOLPATH.MaxLength = 255
        Me.tbXML_SYMBOLPATH.Name = "tbXML_SYMBOLPATH"
        Me.tbXML_SYMBOLPATH.Size = New System.Drawing.Size(272, 20)
        Me.tbXML_SYMBOLPATH.TabIndex = 20
        '
        'tbDWF_CTB
        '
        Me.tbDWF_CTB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDWF_CTB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbDWF_CTB.Location = New System.Drawing.Point(122, 48)
        Me.tbDWF_CTB.MaxLength = 255
        Me.tbDWF_CTB.Name = "tbDWF_CTB"
        Me.tbDWF_CTB.Size = New System.Drawing.Size(336, 20)
        Me.tbDWF_CTB.TabIndex = 21
        Me.tbDWF_CTB.Visible = False
        '
        'lOBJECTTYP
        '
        Me.lOBJECTTYP.AutoSize = True
        Me.lOBJECTTYP.Location = New System.Drawing.Point(94, 108)
        Me.lOBJECTTYP.Name = "lOBJECTTYP"
        Me.lOBJECTTYP.Size = New System.Drawing.Size(52, 13)
        Me.lOBJECTTYP.TabIndex = 4
        Me.lOBJECTTYP.Text = "Objekttyp"
        '
        'lOBJECT_IDTYP
        '
        Me.lOBJECT_IDTYP.AutoSize = True
        Me.lOBJECT_IDTYP.Location = New System.Drawing.Point(73, 161)
        Me.lOBJECT_IDTYP.Name = "lOBJECT_IDTYP"
        Me.lOBJECT_IDTYP.Size = New System.Drawing.Size(73, 13)
        Me.lOBJECT_IDTYP.TabIndex = 3
        Me.lOBJECT_IDTYP.Text = "Objekt ID Typ"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(128, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(18, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "ID"
        '
        'lConfigID
        '
        Me.lConfigID.AutoSize = True
        Me.lConfigID.Location = New System.Drawing.Point(95, 25)
        Me.lConfigID.Name = "lConfigID"
        Me.lConfigID.Size = New System.Drawing.Size(51, 13)
        Me.lConfigID.TabIndex = 2
        Me.lConfigID.Text = "Config ID"
        '
        'lXML_SYMBTRANSPARENTCOLOR
        '
        Me.lXML_SYMBTRANSPARENTCOLOR.AutoSize = True
        Me.lXML_SYMBTRANSPARENTCOLOR.Location = New System.Drawing.Point(9, 31)
        Me.lXML_SYMBTRANSPARENTCOLOR.Name = "lXML_SYMBTRANSPARENTCOLOR"
        Me.lXML_SYMBTRANSPARENTCOLOR.Size = New System.Drawing.Size(131, 13)
        Me.lXML_SYMBTRANSPARENTCOLOR.TabIndex = 2
        Me.lXML_SYMBTRANSPARENTCOLOR.Text = "Transparente Symbolfarbe"
        '
        'lGewerk_ID
        '
        Me.lGewerk_ID.AutoSize = True
        Me.lGewerk_ID.Location = New System.Drawing.Point(88, 52)
        Me.lGewerk_ID.Name = "lGewerk_ID"
        Me.lGewerk_ID.Size = New System.Drawing.Size(58, 13)
        Me.lGewerk_ID.TabIndex = 2
        Me.lGewerk_ID.Text = "Gewerk ID"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(44, 61)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(96, 13)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "Symbolausrichtung"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(61, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Funktionsnamen"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(66, 8)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(74, 13)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "Symbol Faktor"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(86, 134)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Objektlayer"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(65, 187)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(81, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Objekt ID Layer"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(59, 50)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(56, 13)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "DWF CTB"
        Me.Label14.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(75, 213)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(71, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Objekt ID Var"
        '
        'lXML_STDSYMB
        '
        Me.lXML_STDSYMB.AutoSize = True
        Me.lXML_STDSYMB.Location = New System.Drawing.Point(99, 110)
        Me.lXML_STDSYMB.Name = "lXML_STDSYMB"
        Me.lXML_STDSYMB.Size = New System.Drawing.Size(41, 13)
        Me.lXML_STDSYMB.TabIndex = 2
        Me.lXML_STDSYMB.Text = "Symbol"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(78, 85)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(62, 13)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Symbolpfad"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(56, 239)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Objekt ID Var Hid"
        '
        'btn_Save
        '
        Me.btn_Save.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_Save.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_Save.Image = CType(resources.GetObject("btn_Save.Image"), System.Drawing.Image)
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.Location = New System.Drawing.Point(3, 712)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(75, 23)
        Me.btn_Save.TabIndex = 30
        Me.btn_Save.Text = "Speichern"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = True
        '
        'bColor
        '
        Me.bColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!)
        Me.bColor.Location = New System.Drawing.Point(147, 26)
        Me.bColor.Name = "bColor"
        Me.bColor.Size = New System.Drawing.Size(25, 15)
        Me.bColor.TabIndex = 23
        Me.bColor.Text = "..."
        Me.bColor.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bColor.UseVisualStyleBackColor = True
        '
        'lXML_LAYER_COLOR
        '
        Me.lXML_LAYER_COLOR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lXML_LAYER_COLOR.AutoSize = True
        Me.lXML_LAYER_COLOR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lXML_LAYER_COLOR.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lXML_LAYER_COLOR.Location = New System.Drawing.Point(178, 26)
        Me.lXML_LAYER_COLOR.Name = "lXML_LAYER_COLOR"
        Me.lXML_LAYER_COLOR.Size = New System.Drawing.Size(46, 15)
        Me.lXML_LAYER_COLOR.TabIndex = 8
        Me.lXML_LAYER_COLOR.Text = "COLOR"
        '
        'trb_XML_LAYER_ALPHA
        '
        Me.trb_XML_LAYER_ALPHA.Location = New System.Drawing.Point(178, 46)
        Me.trb_XML_LAYER_ALPHA.Maximum = 255
        Me.trb_XML_LAYER_ALPHA.Name = "trb_XML_LAYER_ALPHA"
        Me.trb_XML_LAYER_ALPHA.Size = New System.Drawing.Size(316, 45)
        Me.trb_XML_LAYER_ALPHA.TabIndex = 24
        Me.trb_XML_LAYER_ALPHA.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'lXML_LAYER_ALPHA
        '
        Me.lXML_LAYER_ALPHA.AutoSize = True
        Me.lXML_LAYER_ALPHA.Location = New System.Drawing.Point(146, 49)
        Me.lXML_LAYER_ALPHA.Name = "lXML_LAYER_ALPHA"
        Me.lXML_LAYER_ALPHA.Size = New System.Drawing.Size(13, 13)
        Me.lXML_LAYER_ALPHA.TabIndex = 11
        Me.lXML_LAYER_ALPHA.Text = "0"
        '
        'cbForAll
        '
        Me.cbForAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbForAll.AutoSize = True
        Me.cbForAll.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cbForAll.Location = New System.Drawing.Point(422, 83)
        Me.cbForAll.Name = "cbForAll"
        Me.cbForAll.Size = New System.Drawing.Size(61, 17)
        Me.cbForAll.TabIndex = 19
        Me.cbForAll.Text = "Für alle "
        Me.cbForAll.UseVisualStyleBackColor = True
        '
        'lXML_SYMBTRANSPARENTCOLORColor
        '
        Me.lXML_SYMBTRANSPARENTCOLORColor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lXML_SYMBTRANSPARENTCOLORColor.AutoSize = True
        Me.lXML_SYMBTRANSPARENTCOLORColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lXML_SYMBTRANSPARENTCOLORColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lXML_SYMBTRANSPARENTCOLORColor.Location = New System.Drawing.Point(178, 32)
        Me.lXML_SYMBTRANSPARENTCOLORColor.Name = "lXML_SYMBTRANSPARENTCOLORColor"
        Me.lXML_SYMBTRANSPARENTCOLORColor.Size = New System.Drawing.Size(46, 15)
        Me.lXML_SYMBTRANSPARENTCOLORColor.TabIndex = 31
        Me.lXML_SYMBTRANSPARENTCOLORColor.Text = "COLOR"
        '
        'bColorSymb
        '
        Me.bColorSymb.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bColorSymb.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!)
        Me.bColorSymb.Location = New System.Drawing.Point(147, 32)
        Me.bColorSymb.Name = "bColorSymb"
        Me.bColorSymb.Size = New System.Drawing.Size(25, 15)
        Me.bColorSymb.TabIndex = 18
        Me.bColorSymb.Text = "..."
        Me.bColorSymb.UseVisualStyleBackColor = True
        '
        'pbSymbol
        '
        Me.pbSymbol.Location = New System.Drawing.Point(307, 10)
        Me.pbSymbol.Name = "pbSymbol"
        Me.pbSymbol.Size = New System.Drawing.Size(40, 37)
        Me.pbSymbol.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbSymbol.TabIndex = 33
        Me.pbSymbol.TabStop = False
        '
        'cb_STDSYMB
        '
        Me.cb_STDSYMB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_STDSYMB.AutoCompleteCustomSource.AddRange(New String() {"OBJECT_IDTYP"})
        Me.cb_STDSYMB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_STDSYMB.FormattingEnabled = True
        Me.cb_STDSYMB.ItemHeight = 13
        Me.cb_STDSYMB.Location = New System.Drawing.Point(147, 107)
        Me.cb_STDSYMB.Name = "cb_STDSYMB"
        Me.cb_STDSYMB.Size = New System.Drawing.Size(309, 21)
        Me.cb_STDSYMB.TabIndex = 34
        '
        'bAktuallisieren
        '
        Me.bAktuallisieren.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bAktuallisieren.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bAktuallisieren.Image = CType(resources.GetObject("bAktuallisieren.Image"), System.Drawing.Image)
        Me.bAktuallisieren.Location = New System.Drawing.Point(462, 106)
        Me.bAktuallisieren.Name = "bAktuallisieren"
        Me.bAktuallisieren.Size = New System.Drawing.Size(21, 21)
        Me.bAktuallisieren.TabIndex = 35
        Me.bAktuallisieren.UseVisualStyleBackColor = True
        '
        'nudSymbFaktor
        '
        Me.nudSymbFaktor.DecimalPlaces = 1
        Me.nudSymbFaktor.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudSymbFaktor.Location = New System.Drawing.Point(147, 6)
        Me.nudSymbFaktor.Name = "nudSymbFaktor"
        Me.nudSymbFaktor.Size = New System.Drawing.Size(124, 20)
        Me.nudSymbFaktor.TabIndex = 17
        '
        'nudXMLLayerDraworder
        '
        Me.nudXMLLayerDraworder.Location = New System.Drawing.Point(145, 73)
        Me.nudXMLLayerDraworder.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudXMLLayerDraworder.Name = "nudXMLLayerDraworder"
        Me.nudXMLLayerDraworder.Size = New System.Drawing.Size(120, 20)
        Me.nudXMLLayerDraworder.TabIndex = 25
        '
        'cb_XML_EXPORT
        '
        Me.cb_XML_EXPORT.AutoSize = True
        Me.cb_XML_EXPORT.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cb_XML_EXPORT.Location = New System.Drawing.Point(235, 0)
        Me.cb_XML_EXPORT.Name = "cb_XML_EXPORT"
        Me.cb_XML_EXPORT.Size = New System.Drawing.Size(79, 17)
        Me.cb_XML_EXPORT.TabIndex = 29
        Me.cb_XML_EXPORT.Text = "XML Export"
        Me.cb_XML_EXPORT.UseVisualStyleBackColor = True
        '
        'cb_INCLUDE_LAYOUT
        '
        Me.cb_INCLUDE_LAYOUT.AutoSize = True
        Me.cb_INCLUDE_LAYOUT.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cb_INCLUDE_LAYOUT.Location = New System.Drawing.Point(262, 332)
        Me.cb_INCLUDE_LAYOUT.Name = "cb_INCLUDE_LAYOUT"
        Me.cb_INCLUDE_LAYOUT.Size = New System.Drawing.Size(94, 17)
        Me.cb_INCLUDE_LAYOUT.TabIndex = 16
        Me.cb_INCLUDE_LAYOUT.Text = "Include Layout"
        Me.cb_INCLUDE_LAYOUT.UseVisualStyleBackColor = True
        '
        'lColor
        '
        Me.lColor.AutoSize = True
        Me.lColor.Location = New System.Drawing.Point(77, 26)
        Me.lColor.Name = "lColor"
        Me.lColor.Size = New System.Drawing.Size(63, 13)
        Me.lColor.TabIndex = 2
        Me.lColor.Text = "Layer Farbe"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(88, 49)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 13)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Sättigung"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(107, 2)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(33, 13)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Layer"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(-4, 73)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(144, 13)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "Layer Zeichnungsreihenfolge"
        '
        'Panel_Layer
        '
        Me.Panel_Layer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Layer.Controls.Add(Me.cb_XML_LAYER_OUTLINEBOLD)
        Me.Panel_Layer.Controls.Add(Me.Label15)
        Me.Panel_Layer.Controls.Add(Me.tb_XML_LAYER)
        Me.Panel_Layer.Controls.Add(Me.Label9)
        Me.Panel_Layer.Controls.Add(Me.nudXMLLayerDraworder)
        Me.Panel_Layer.Controls.Add(Me.Label11)
        Me.Panel_Layer.Controls.Add(Me.lColor)
        Me.Panel_Layer.Controls.Add(Me.cb_XML_LAYER_SHOW)
        Me.Panel_Layer.Controls.Add(Me.bColor)
        Me.Panel_Layer.Controls.Add(Me.lXML_LAYER_COLOR)
        Me.Panel_Layer.Controls.Add(Me.trb_XML_LAYER_ALPHA)
        Me.Panel_Layer.Controls.Add(Me.lXML_LAYER_ALPHA)
        Me.Panel_Layer.Location = New System.Drawing.Point(3, 355)
        Me.Panel_Layer.Name = "Panel_Layer"
        Me.Panel_Layer.Size = New System.Drawing.Size(494, 149)
        Me.Panel_Layer.TabIndex = 50
        '
        'Panel_Symbol
        '
        Me.Panel_Symbol.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Symbol.Controls.Add(Me.cb_STDSYMB)
        Me.Panel_Symbol.Controls.Add(Me.lXML_STDSYMB)
        Me.Panel_Symbol.Controls.Add(Me.Label16)
        Me.Panel_Symbol.Controls.Add(Me.Label12)
        Me.Panel_Symbol.Controls.Add(Me.Label17)
        Me.Panel_Symbol.Controls.Add(Me.lXML_SYMBTRANSPARENTCOLOR)
        Me.Panel_Symbol.Controls.Add(Me.nudSymbFaktor)
        Me.Panel_Symbol.Controls.Add(Me.pbSymbol)
        Me.Panel_Symbol.Controls.Add(Me.tbXML_SYMBOLPATH)
        Me.Panel_Symbol.Controls.Add(Me.uccSymbAlignment)
        Me.Panel_Symbol.Controls.Add(Me.cbForAll)
        Me.Panel_Symbol.Controls.Add(Me.bColorSymb)
        Me.Panel_Symbol.Controls.Add(Me.lXML_SYMBTRANSPARENTCOLORColor)
        Me.Panel_Symbol.Controls.Add(Me.bAktuallisieren)
        Me.Panel_Symbol.Location = New System.Drawing.Point(3, 576)
        Me.Panel_Symbol.Name = "Panel_Symbol"
        Me.Panel_Symbol.Size = New System.Drawing.Size(494, 130)
        Me.Panel_Symbol.TabIndex = 51
        '
        'uccSymbAlignment
        '
        Me.uccSymbAlignment.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uccSymbAlignment.BackColor = System.Drawing.Color.Transparent
        Me.uccSymbAlignment.ComboboxType = ELDATIA.Config.ucCombobox.Type.Other
        Me.uccSymbAlignment.DataSource = Nothing
        Me.uccSymbAlignment.DisplayMember = "Display"
        Me.uccSymbAlignment.FlatStlye = System.Windows.Forms.FlatStyle.Standard
        Me.uccSymbAlignment.Location = New System.Drawing.Point(147, 53)
        Me.uccSymbAlignment.Name = "uccSymbAlignment"
        Me.uccSymbAlignment.SelectedIndex = -1
        Me.uccSymbAlignment.SelectedValue = Nothing
        Me.uccSymbAlignment.Size = New System.Drawing.Size(336, 21)
        Me.uccSymbAlignment.TabIndex = 19
        Me.uccSymbAlignment.ValueMember = "CONFIG_ID"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.cbATTTRANSLATE)
        Me.Panel1.Controls.Add(Me.tbDWF_CTB)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.cb_DWF_EXPORT)
        Me.Panel1.Controls.Add(Me.cb_XML_EXPORT)
        Me.Panel1.Location = New System.Drawing.Point(3, 510)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(494, 41)
        Me.Panel1.TabIndex = 53
        '
        'uccFunctionName
        '
        Me.uccFunctionName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uccFunctionName.BackColor = System.Drawing.Color.Transparent
        Me.uccFunctionName.ComboboxType = ELDATIA.Config.ucCombobox.Type.Other
        Me.uccFunctionName.DataSource = Nothing
        Me.uccFunctionName.DisplayMember = "Display"
        Me.uccFunctionName.FlatStlye = System.Windows.Forms.FlatStyle.Popup
        Me.uccFunctionName.Location = New System.Drawing.Point(153, 78)
        Me.uccFunctionName.Name = "uccFunctionName"
        Me.uccFunctionName.SelectedIndex = -1
        Me.uccFunctionName.SelectedValue = Nothing
        Me.uccFunctionName.Size = New System.Drawing.Size(343, 21)
        Me.uccFunctionName.TabIndex = 4
        Me.uccFunctionName.ValueMember = "CONFIG_ID"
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
        Me.ccbConfigID.Location = New System.Drawing.Point(153, 25)
        Me.ccbConfigID.Name = "ccbConfigID"
        Me.ccbConfigID.SelectedIndex = -1
        Me.ccbConfigID.SelectedValue = Nothing
        Me.ccbConfigID.Size = New System.Drawing.Size(343, 21)
        Me.ccbConfigID.TabIndex = 2
        Me.ccbConfigID.ValueMember = "CONFIG_ID"
        '
        'gcbGewerk
        '
        Me.gcbGewerk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gcbGewerk.BackColor = System.Drawing.Color.Transparent
        Me.gcbGewerk.ComboboxType = ELDATIA.Config.ucCombobox.Type.Gewerk
        Me.gcbGewerk.DataSource = Nothing
        Me.gcbGewerk.DisplayMember = "Display"
        Me.gcbGewerk.FlatStlye = System.Windows.Forms.FlatStyle.Popup
        Me.gcbGewerk.Location = New System.Drawing.Point(153, 52)
        Me.gcbGewerk.Name = "gcbGewerk"
        Me.gcbGewerk.SelectedIndex = -1
        Me.gcbGewerk.SelectedValue = Nothing
        Me.gcbGewerk.Size = New System.Drawing.Size(343, 21)
        Me.gcbGewerk.TabIndex = 3
        Me.gcbGewerk.ValueMember = "Gewerk_ID"
        '
        'cb_USE_AUTO_CAD
        '
        Me.cb_USE_AUTO_CAD.AutoSize = True
        Me.cb_USE_AUTO_CAD.Location = New System.Drawing.Point(150, 556)
        Me.cb_USE_AUTO_CAD.Name = "cb_USE_AUTO_CAD"
        Me.cb_USE_AUTO_CAD.Size = New System.Drawing.Size(92, 17)
        Me.cb_USE_AUTO_CAD.TabIndex = 30
        Me.cb_USE_AUTO_CAD.Text = "Use AutoCAD"
        Me.cb_USE_AUTO_CAD.UseVisualStyleBackColor = True
        '
        'ucConfigDefinition
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.btn_Save)
        Me.Controls.Add(Me.Panel_Layer)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel_Symbol)
        Me.Controls.Add(Me.cb_OTHER_ATTRIBUTES)
        Me.Controls.Add(Me.cb_INCLUDE_LAYOUT)
        Me.Controls.Add(Me.cb_USE_AUTO_CAD)
        Me.Controls.Add(Me.uccFunctionName)
        Me.Controls.Add(Me.ccbConfigID)
        Me.Controls.Add(Me.gcbGewerk)
        Me.Controls.Add(Me.gbElementArten)
        Me.Controls.Add(Me.lOBJECTTYP)
        Me.Controls.Add(Me.cbOBJECTTYP)
        Me.Controls.Add(Me.cbOBJECT_IDTYP)
        Me.Controls.Add(Me.lOBJECT_IDTYP)
        Me.Controls.Add(Me.tbID)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lConfigID)
        Me.Controls.Add(Me.lGewerk_ID)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tbOBJECTLAYER)
        Me.Controls.Add(Me.tbOBJECT_IDLAYER)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tbOBJECT_IDVAR)
        Me.Controls.Add(Me.tbOBJECT_IDVAR_HID)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "ucConfigDefinition"
        Me.Size = New System.Drawing.Size(500, 741)
        Me.gbElementArten.ResumeLayout(False)
        Me.gbElementArten.PerformLayout()
        CType(Me.trb_XML_LAYER_ALPHA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbSymbol, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSymbFaktor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudXMLLayerDraworder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Layer.ResumeLayout(False)
        Me.Panel_Layer.PerformLayout()
        Me.Panel_Symbol.ResumeLayout(False)
        Me.Panel_Symbol.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbElementArten As System.Windows.Forms.GroupBox
    Friend WithEvents cbRaumelement As System.Windows.Forms.CheckBox
    Friend WithEvents rbFlaechenelement As System.Windows.Forms.RadioButton
    Friend WithEvents rbPunktelement As System.Windows.Forms.RadioButton
    Friend WithEvents rbLinienelement As System.Windows.Forms.RadioButton
    Friend WithEvents cbOBJECTTYP As System.Windows.Forms.ComboBox
    Friend WithEvents cbOBJECT_IDTYP As System.Windows.Forms.ComboBox
    Friend WithEvents tbID As New System.Windows.Forms.TextBox
    Friend WithEvents cbATTTRANSLATE As System.Windows.Forms.CheckBox
    Friend WithEvents cb_XML_LAYER_SHOW As System.Windows.Forms.CheckBox
    Friend WithEvents cb_XML_LAYER_OUTLINEBOLD As System.Windows.Forms.CheckBox
    Friend WithEvents cb_DWF_EXPORT As System.Windows.Forms.CheckBox
    Friend WithEvents tbOBJECTLAYER As System.Windows.Forms.TextBox
    Friend WithEvents cb_OTHER_ATTRIBUTES As System.Windows.Forms.CheckBox
    Friend WithEvents tbOBJECT_IDLAYER As System.Windows.Forms.TextBox
    Friend WithEvents tbOBJECT_IDVAR As System.Windows.Forms.TextBox
    Friend WithEvents tbOBJECT_IDVAR_HID As System.Windows.Forms.TextBox
    Friend WithEvents tb_XML_LAYER As System.Windows.Forms.TextBox
    Friend WithEvents tbXML_SYMBOLPATH As System.Windows.Forms.TextBox
    Friend WithEvents tbDWF_CTB As System.Windows.Forms.TextBox
    Friend WithEvents lOBJECTTYP As System.Windows.Forms.Label
    Friend WithEvents lOBJECT_IDTYP As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lConfigID As System.Windows.Forms.Label
    Friend WithEvents lXML_SYMBTRANSPARENTCOLOR As System.Windows.Forms.Label
    Friend WithEvents lGewerk_ID As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lXML_STDSYMB As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents bColor As System.Windows.Forms.Button
    Friend WithEvents lXML_LAYER_COLOR As System.Windows.Forms.Label
    Friend WithEvents trb_XML_LAYER_ALPHA As System.Windows.Forms.TrackBar
    Friend WithEvents lXML_LAYER_ALPHA As System.Windows.Forms.Label
    Friend WithEvents cbForAll As System.Windows.Forms.CheckBox
    Friend WithEvents lXML_SYMBTRANSPARENTCOLORColor As System.Windows.Forms.Label
    Friend WithEvents bColorSymb As System.Windows.Forms.Button
    Friend WithEvents pbSymbol As System.Windows.Forms.PictureBox
    Friend WithEvents cb_STDSYMB As System.Windows.Forms.ComboBox
    Friend WithEvents bAktuallisieren As System.Windows.Forms.Button
    Friend WithEvents gcbGewerk As ELDATIA.Config.ucCombobox
    Friend WithEvents ccbConfigID As ELDATIA.Config.ucCombobox
    Friend WithEvents uccSymbAlignment As ELDATIA.Config.ucCombobox
    Friend WithEvents nudSymbFaktor As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudXMLLayerDraworder As NumericUpDown
    Friend WithEvents uccFunctionName As ucCombobox
    Friend WithEvents cb_XML_EXPORT As CheckBox
    Friend WithEvents cb_INCLUDE_LAYOUT As CheckBox
    Friend WithEvents lColor As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Panel_Layer As Panel
    Friend WithEvents Panel_Symbol As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents cb_USE_AUTO_CAD As CheckBox
End Class
