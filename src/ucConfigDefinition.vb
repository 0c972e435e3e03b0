''' <summary>
''' A user control for editing one definition record. ShowConfigDefinitionInfo fills the controls
''' from the first row of a DataTable and then stores each control's current value in its Tag as a
''' snapshot. CheckChange compares the live values against those Tags to detect unsaved edits. On
''' save, CheckText fills in defaults, SetDefenitionEntry copies every control into one reused
''' DefinitionEntry, DBLayer writes it, and SetColor plus SetCurrentText clear the change markers
''' and retake the snapshot. Reload and UpdateSymbols events pass the config, record and Gewerk IDs,
''' read from the controls, to the hosting form.
''' </summary>
Public Class ucConfigDefinition
    ''' <summary>
    ''' The table last given to ShowConfigDefinitionInfo. While it is Nothing, CheckChange reports
    ''' no changes without looking at any control.
    ''' </summary>
    Private m_OrigData As DataTable
    ''' <summary>
    ''' The bitmap currently shown in pbSymbol. It is disposed before each replacement in the symbol
    ''' combo handler.
    ''' </summary>
    Private Symbol As Bitmap = Nothing
    ''' <summary>
    ''' A single instance reused for every save. SetDefenitionEntry overwrites all of its properties
    ''' before each DBLayer update.
    ''' </summary>
    Private mDefEntry As New DefinitionEntry

    Public Event Reload(ConfigID As Integer, ID As Integer, GewerkID As Integer)
    Public Event UpdateSymbols()
    ''' <summary>
    ''' The order matters. CheckText fills in defaults, the entry is built and stored, and only then
    ''' are the colours and the snapshot reset. If any step throws or the update fails, the message
    ''' is shown and no new snapshot is taken, so the panel still reports unsaved changes.
    ''' </summary>
    Private Sub bSave_Click(sender As Object, e As EventArgs) Handles btn_Save.Click
        CheckText()

        Try
            SetDefenitionEntry()
            If Not DBLayer.UpdateDefinition(mDefEntry) Then Exit Sub

            ' Runs only after the entry update succeeded. It also passes the symbol path to
            ' UpdateXMLSymbolPath.
            If cbForAll.Checked Then DBLayer.UpdateXMLSymbolPath(tbXML_SYMBOLPATH.Text)

            SetColor()
            SetCurrentText(Me)
            ' CInt on an empty tbID or an empty selection throws. The Catch below then shows the
            ' exception, and Reload is not raised.
            RaiseEvent Reload(CInt(ccbConfigID.SelectedValue), CInt(tbID.Text), CInt(gcbGewerk.SelectedValue))
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub bColor_Click(sender As Object, e As EventArgs) Handles bColor.Click
        Dim d As New ColorDialog
        If d.ShowDialog = DialogResult.OK Then
            lXML_LAYER_COLOR.BackColor = d.Color
            ' Changing the trackbar fires its ValueChanged handler, which rebuilds the label text
            ' with this alpha. If the value is unchanged, the handler does not run and the text
            ' stays as it was.
            trb_XML_LAYER_ALPHA.Value = d.Color.A
            Dim TextColor As Color = Color.Black
            ' White text is used only for a mostly opaque, dark colour. For example, alpha 255
            ' with R/G/B 10/20/30 gives white, while alpha 100 or R 200 gives black.
            If d.Color.A > 129 And d.Color.R < 129 And d.Color.G < 129 And d.Color.B < 129 Then TextColor = Color.White
            lXML_LAYER_COLOR.ForeColor = TextColor

        End If
    End Sub

    ''' <summary>
    ''' Runs on every back colour change, including the ones made while loading a row. It replaces
    ''' whatever text was set there.
    ''' </summary>
    Private Sub lXML_SYMBTRANSPARENTCOLORColor_BackColorChanged(sender As Object, e As EventArgs) Handles lXML_SYMBTRANSPARENTCOLORColor.BackColorChanged
        Dim tR As Integer = lXML_SYMBTRANSPARENTCOLORColor.BackColor.R
        Dim tG As Integer = lXML_SYMBTRANSPARENTCOLORColor.BackColor.G
        Dim tB As Integer = lXML_SYMBTRANSPARENTCOLORColor.BackColor.B
        Dim TextColor As Color = Color.Black
        ' Alpha is not shown or tested here. For example, colour 0/0/0 gives " R:0 G:0 B:0" in
        ' white text.
        lXML_SYMBTRANSPARENTCOLORColor.Text = " R:" & tR & " G:" & tG & " B:" & tB
        If (tR < 129 And tG < 129 And tB < 129) Then
            TextColor = Color.White
        End If
        lXML_SYMBTRANSPARENTCOLORColor.ForeColor = TextColor
    End Sub

    Private Sub bColorSymb_Click(sender As Object, e As EventArgs) Handles bColorSymb.Click
        Dim d As New ColorDialog
        If d.ShowDialog = DialogResult.OK Then
            ' Assigning BackColor triggers the BackColorChanged handler above, which updates the
            ' label text and text colour.
            lXML_SYMBTRANSPARENTCOLORColor.BackColor = d.Color
        End If
    End Sub

    ''' <summary>
    ''' The trackbar's 0..255 range matches the colour alpha range, so FromArgb gets a valid alpha.
    ''' With alpha 200 and colour 10/20/30 the label reads "A:200 R:10 G:20 B:30".
    ''' </summary>
    Private Sub trbXML_LAYER_ALPHA_ValueChanged(sender As Object, e As EventArgs) Handles trb_XML_LAYER_ALPHA.ValueChanged
        Dim alpha As Integer = trb_XML_LAYER_ALPHA.Value
        Dim tR As Integer = lXML_LAYER_COLOR.BackColor.R
        Dim tG As Integer = lXML_LAYER_COLOR.BackColor.G
        Dim tB As Integer = lXML_LAYER_COLOR.BackColor.B
        lXML_LAYER_ALPHA.Text = alpha
        lXML_LAYER_COLOR.Text = "A:" & alpha & " R:" & tR & " G:" & tG & " B:" & tB
        ' Only the alpha changes; R, G and B come from the label's existing colour. At trackbar
        ' value 0 the label background is fully transparent.
        lXML_LAYER_COLOR.BackColor = Color.FromArgb(alpha, tR, tG, tB)
        Dim TextColor As Color = Color.Black
        If alpha > 129 And tR < 129 And tG < 129 And tB < 129 Then TextColor = Color.White
        lXML_LAYER_COLOR.ForeColor = TextColor
    End Sub

    Private Sub pbSymbol_DoubleClick(sender As Object, e As EventArgs) Handles pbSymbol.DoubleClick
        ' Tag holds a full path only after a symbol file was loaded, and is Nothing for the
        ' placeholder. The path is quoted so spaces in it survive the shell command.
        If pbSymbol.Tag IsNot Nothing Then Shell("explorer """ & pbSymbol.Tag & """", AppWinStyle.NormalFocus)
    End Sub

    Private Sub cbSTDSYMB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb_STDSYMB.SelectedIndexChanged
        ' With no image folder configured, the current picture is left as it is.
        If Functions.ImgPath = String.Empty Then
            Exit Sub
        End If
        Try
            If Not Symbol Is Nothing Then
                ' Disposing frees the previous bitmap, which for a file-based Bitmap also releases
                ' its lock on the file.
                Symbol.Dispose()
            End If
            ' A Nothing selection compares equal to "" in this late-bound comparison. It therefore
            ' takes the placeholder branch, as "Kein Symbol" does.
            If cb_STDSYMB.SelectedItem <> "Kein Symbol" And cb_STDSYMB.SelectedItem <> "" And cb_STDSYMB.SelectedItem <> String.Empty Then
                Dim SymbolPath As String = IO.Path.Combine(Functions.ImgPath, cb_STDSYMB.SelectedItem)
                Symbol = New Bitmap(SymbolPath)
                pbSymbol.Image = Symbol
                pbSymbol.Tag = SymbolPath
            Else
                ' A blank 16x16 image is used as the placeholder, and the cleared Tag makes
                ' double-clicking it do nothing.
                Symbol = New Bitmap(16, 16)
                pbSymbol.Image = Symbol
                pbSymbol.Tag = Nothing
            End If

        Catch ex As Exception
            ' The old picture is disposed already, so it leaves the picture box.
            pbSymbol.Image = Nothing
            MsgBox("Fehler beim Anzeigen des Symbols!", MsgBoxStyle.Exclamation, "Fehler...")
        End Try

    End Sub

    Private Sub bAktuallisieren_Click(sender As Object, e As EventArgs) Handles bAktuallisieren.Click
        ' UpdateSymbols is raised first, so its handlers finish before the Reload handlers run.
        RaiseEvent UpdateSymbols()
        RaiseEvent Reload(CInt(ccbConfigID.SelectedValue), CInt(tbID.Text), CInt(gcbGewerk.SelectedValue))
    End Sub

    ''' <summary>
    ''' Only the first row is used. An empty table leaves the controls cleared and takes no
    ''' snapshot. Any exception is shown, and the snapshot is skipped for the rest of the load.
    ''' </summary>
    Public Sub ShowConfigDefinitionInfo(dt As DataTable)
        Try
            m_OrigData = dt
            ClearText()

            If dt.Rows.Count > 0 Then
                Dim dr As DataRow = dt.Rows(0)
                tbID.Text = Functions.GetValue(dr.Item("ID").ToString, 0)
                ccbConfigID.SelectedValue = Functions.GetValue(dr.Item("CONFIG_ID").ToString, 0)
                gcbGewerk.SelectedValue = Functions.GetValue(dr.Item("GEWERK_ID").ToString, 0)

                uccFunctionName.ValueMember = "ADDFUNC_FUNCNAME"
                ' The function name list depends on the row's CONFIG_ID, so it is fetched again
                ' for each record.
                uccFunctionName.DataSource = DBLayer.SelectAddFuncNames(Functions.GetValue(dr.Item("CONFIG_ID"), 0))
                uccFunctionName.SelectedValue = Functions.GetValue(dr.Item("FUNCTIONNAME"), "")
                'Funktionsname und Layer
                cbOBJECTTYP.DisplayMember = "GEOM_TYPE"
                cbOBJECTTYP.ValueMember = "GEOM_TYPE"
                cbOBJECTTYP.DataSource = DBLayer.SelectObjectTyp
                cbOBJECTTYP.SelectedValue = dr.Item("OBJECTTYP")
                tbOBJECTLAYER.Text = Functions.GetValue(dr.Item("OBJECTLAYER").ToString, "")

                ' ObjekIDTyp und Layer
                Dim ObjectIDTyps As DataTable = DBLayer.SelectObject_IdTyp
                Dim drempty As DataRow = ObjectIDTyps.NewRow
                drempty.Item("GEOM_IDTYPES") = ""
                cbOBJECT_IDTYP.DisplayMember = "GEOM_IDTYPES"
                cbOBJECT_IDTYP.ValueMember = "GEOM_IDTYPES"
                ' The blank row at index 0 makes "" selectable. It is also the value CheckText
                ' picks when nothing is selected.
                ObjectIDTyps.Rows.InsertAt(drempty, 0)
                cbOBJECT_IDTYP.DataSource = ObjectIDTyps
                cbOBJECT_IDTYP.SelectedValue = Functions.GetValue(dr.Item("OBJECT_IDTYP"), "")

                tbOBJECT_IDLAYER.Text = Functions.GetValue(dr.Item("OBJECT_IDLAYER").ToString, "")
                tbOBJECT_IDVAR.Text = Functions.GetValue(dr.Item("OBJECT_IDVAR").ToString, "")
                tbOBJECT_IDVAR_HID.Text = Functions.GetValue(dr.Item("OBJECT_IDVAR_HID").ToString, "")

                'Raum/Flächen/LinienElement und Punktelement
                cbRaumelement.Checked = Functions.GetBoolean(dr.Item("IS_ROOM"))
                ' Setting these radio buttons runs their CheckedChanged handlers during loading.
                ' Those handlers can collapse or expand Panel_Symbol and clear cbRaumelement.
                rbFlaechenelement.Checked = Functions.GetBoolean(dr.Item("IS_AREA"))
                rbLinienelement.Checked = Functions.GetBoolean(dr.Item("IS_LINE"))
                rbPunktelement.Checked = Functions.GetBoolean(dr.Item("IS_POINT"))

                If rbPunktelement.Checked = True Then
                    cb_STDSYMB.Enabled = True
                Else
                    cb_STDSYMB.Enabled = False
                End If
                'Andere Attribute
                cb_OTHER_ATTRIBUTES.Checked = Functions.GetBoolean(dr.Item("OTHER_ATTRIBUTES"))

                ' XML Layer und LayerColor
                tb_XML_LAYER.Text = Functions.GetValue(dr.Item("XML_LAYER").ToString, "")

                Dim LayerColorString As String = Functions.GetValue(dr.Item("XML_LAYER_COLOR").ToString, "")
                Dim LayerAlphaString As String = Functions.GetValue(dr.Item("XML_LAYER_ALPHA").ToString, "")
                Dim tR As Integer = 0
                Dim tG As Integer = 0
                Dim tB As Integer = 0
                Dim alpha As Integer = 0
                ' Colours are stored as "R;G;B". For example, "255;128;0" gives tR 255, tG 128 and
                ' tB 0 through implicit string-to-integer conversion. At least three parts are
                ' needed.
                If Not LayerColorString = "" And LayerColorString.Contains(";") Then
                    Dim tab() As String = LayerColorString.Split(";")
                    tR = tab(0)
                    tG = tab(1)
                    tB = tab(2)
                Else
                    lXML_LAYER_COLOR.Text = "Keine"
                    lXML_LAYER_COLOR.BackColor = Color.FromName("Control")
                End If
                If Not LayerAlphaString = "" Then
                    ' Implicit conversion, for example "200" to 200. The value must lie in 0..255
                    ' for FromArgb and the trackbar.
                    alpha = LayerAlphaString
                Else
                    alpha = 0
                End If
                ' These lines run in both branches, so a missing colour ends up shown as A:alpha
                ' R:0 G:0 B:0.
                lXML_LAYER_COLOR.Text = "A:" & alpha & " R:" & tR & " G:" & tG & " B:" & tB
                lXML_LAYER_COLOR.BackColor = Color.FromArgb(alpha, tR, tG, tB)
                trb_XML_LAYER_ALPHA.Value = alpha

                'SymbolCombobox
                Dim BindSRC As New BindingSource
                BindSRC.DataSource = Functions.ImgNameList
                cb_STDSYMB.DataSource = BindSRC
                ' Forces the combo to reread the image name list that was just bound.
                BindSRC.ResetBindings(False)

                Dim SelectedSymb As String = Functions.GetValue(dr.Item("XML_STDSYMB"), "Kein Symbol")
                ' A stored symbol name that is no longer in the list falls back to "Kein Symbol".
                If Not cb_STDSYMB.Items.Contains(SelectedSymb) Then
                    SelectedSymb = "Kein Symbol"
                End If

                ' Clearing the selection first makes the next assignment fire SelectedIndexChanged
                ' even when the same symbol is selected again. This reloads the bitmap from disk.
                cb_STDSYMB.SelectedItem = Nothing
                cb_STDSYMB.SelectedItem = SelectedSymb

                'XML Symbol
                tbXML_SYMBOLPATH.Text = Functions.GetValue(dr.Item("XML_SYMBOLPATH"), "")
                If tbXML_SYMBOLPATH.Text = String.Empty OrElse tbXML_SYMBOLPATH.Text = "" Then
                    tbXML_SYMBOLPATH.Text = ""
                Else
                    tbXML_SYMBOLPATH.Text = dr.Item("XML_SYMBOLPATH")
                End If


                'DWF Exports
                tbDWF_CTB.Text = Functions.GetValue(dr.Item("DWF_CTB").ToString, "")
                cb_DWF_EXPORT.Checked = Functions.GetBoolean(dr.Item("DWF_EXPORT"))


                'XMLLayer und Show
                nudXMLLayerDraworder.Value = Functions.GetValue(dr.Item("XML_LAYER_DRAWORDER"), 100)
                cb_XML_LAYER_SHOW.Checked = Functions.GetBoolean(dr.Item("XML_LAYER_SHOW"))
                cb_XML_LAYER_OUTLINEBOLD.Checked = Functions.GetBoolean(dr.Item("XML_LAYER_OUTLINEBOLD"))

                'XMLSymbolFaktor und ColorCode
                nudSymbFaktor.Value = Functions.GetValue(dr.Item("XML_SYMBFAKT"), 0)
                ' Reuses the layer colour variables for the transparent colour, which uses the
                ' same "R;G;B" format.
                LayerColorString = Functions.GetValue(dr.Item("XML_SYMBTRANSPARENTCOLOR").ToString, "")
                If Not LayerColorString = "" And LayerColorString.Contains(";") Then
                    Dim tab() As String = LayerColorString.Split(";")
                    tR = tab(0)
                    tG = tab(1)
                    tB = tab(2)
                Else
                    ' No stored colour is black, not the layer colour read above.
                    tR = 0
                    tG = 0
                    tB = 0
                    lXML_SYMBTRANSPARENTCOLORColor.Text = "Keine"
                    lXML_SYMBTRANSPARENTCOLORColor.BackColor = Color.FromName("Control")
                End If
                lXML_SYMBTRANSPARENTCOLORColor.Text = "A:" & alpha & " R:" & tR & " G:" & tG & " B:" & tB
                ' The colour is fully opaque. If it differs from the old one, BackColorChanged
                ' fires and replaces the A: text set just above with the " R: G: B:" form.
                lXML_SYMBTRANSPARENTCOLORColor.BackColor = Color.FromArgb(tR, tG, tB)
                cb_XML_EXPORT.Checked = Functions.GetBoolean(dr.Item("XML_EXPORT"))


                cb_INCLUDE_LAYOUT.Checked = Functions.GetBoolean(dr.Item("INCLUDE_LAYOUT"))

                'SymbolAlignment
                FillAlignment()
                ' Value 0 selects the blank first row that FillAlignment adds.
                uccSymbAlignment.SelectedValue = Functions.GetValue(dr.Item("XML_SYMBALIGN"), 0)

                cbATTTRANSLATE.Checked = Functions.GetBoolean(dr.Item("ATTTRANSLATE"))
                ' The snapshot is taken last, after every assignment and the handlers it triggers,
                ' so loading itself does not count as a change.
                SetCurrentText(Me)
            End If
        Catch ex As Exception
            MsgBox("Fehler beim ausfüllen der Informationen: " & vbNewLine & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
        End Try
        
    End Sub

    ''' <summary>
    ''' Builds a blank entry with value 0, followed by one row per ContentAlignment member, for
    ''' example "MiddleCenter" with 32. The columns are untyped, so the values are held as strings.
    ''' </summary>
    Private Sub FillAlignment()
        Dim dt As New DataTable
        dt.Columns.Add("Name")
        dt.Columns.Add("Value")
        Dim dre As DataRow = dt.NewRow
        dre.Item("Name") = ""
        dre.Item("Value") = 0
        dt.Rows.Add(dre)
        For Each v As Integer In [Enum].GetValues(GetType(ContentAlignment))
            Dim dr As DataRow = dt.NewRow
            dr.Item("Value") = v
            dr.Item("Name") = [Enum].GetName(GetType(ContentAlignment), v)
            dt.Rows.Add(dr)
        Next
        uccSymbAlignment.DisplayMember = "Name"
        uccSymbAlignment.ValueMember = "Value"
        uccSymbAlignment.DataSource = dt
    End Sub
    ''' <summary>
    ''' Containers are entered only if they are a Panel or derive from it. Children of other
    ''' containers, such as a GroupBox, get no snapshot.
    ''' </summary>
    Private Sub SetCurrentText(ParamControl As Control)
        For Each c As Control In ParamControl.Controls
            If TypeOf c Is TextBox Then
                c.Tag = CType(c, TextBox).Text
            ElseIf TypeOf c Is CheckBox Then
                c.Tag = CType(c, CheckBox).Checked
            ElseIf TypeOf c Is NumericUpDown Then
                c.Tag = CType(c, NumericUpDown).Value
            ElseIf TypeOf c Is ucCombobox Then
                c.Tag = CType(c, ucCombobox).SelectedValue
            ElseIf TypeOf c Is ComboBox Then
                c.Tag = CType(c, ComboBox).SelectedValue
            ElseIf TypeOf c Is RadioButton Then
                c.Tag = CType(c, RadioButton).Checked
            ElseIf TypeOf c Is Label Then
                c.Tag = CType(c, Label).Text
            ElseIf TypeOf c Is TrackBar Then
                c.Tag = CType(c, TrackBar).Value
            ElseIf TypeOf c Is FlowLayoutPanel Then
                SetCurrentText(c)
            ElseIf TypeOf c Is Panel Then
                SetCurrentText(c)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns True when nothing differs from the snapshot and False at the first difference. The
    ''' comparisons are late-bound, so a Nothing Tag equals an empty TextBox text.
    ''' </summary>
    Public Function CheckChange(ParamControl As Control) As Boolean
        If m_OrigData Is Nothing Then
            Return True
        End If

        For Each c As Control In ParamControl.Controls
            If TypeOf c Is TextBox Then
                If c.Tag <> CType(c, TextBox).Text Then
                    Return False
                End If
            ElseIf TypeOf c Is CheckBox Then
                If c.Tag <> CType(c, CheckBox).Checked Then
                    Return False
                End If
            ElseIf TypeOf c Is NumericUpDown Then
                If c.Tag <> CType(c, NumericUpDown).Value Then
                    Return False
                End If
            ElseIf TypeOf c Is ucCombobox Then
                If c.Tag <> CType(c, ucCombobox).SelectedValue Then
                    Return False
                End If
            ElseIf TypeOf c Is ComboBox Then
                If c.Tag <> CType(c, ComboBox).SelectedValue Then
                    Return False
                End If
            ElseIf TypeOf c Is RadioButton Then
                If c.Tag <> CType(c, RadioButton).Checked Then
                    Return False
                End If
            ElseIf TypeOf c Is Label Then
                If c.Tag <> CType(c, Label).Text Then
                    Return False
                End If
            ElseIf TypeOf c Is TrackBar Then
                If c.Tag <> CType(c, TrackBar).Value Then
                    Return False
                End If
            ElseIf TypeOf c Is FlowLayoutPanel Then
                If Not CheckChange(c) Then Return False
            ElseIf TypeOf c Is Panel Then
                If Not CheckChange(c) Then Return False
            End If
            ' A control coloured with ShowChangeColor counts as changed even if its value matches
            ' its Tag. This check also applies to panels.
            If c.BackColor = Functions.ShowChangeColor Then
                Return False
            End If


        Next

        Return True
    End Function
    Private Sub ClearText()

        tbID.Text = ""
        gcbGewerk.SelectedIndex = 0
        uccFunctionName.SelectedIndex = 0
        ' The data source is removed before the value is reset, so the old list is gone until the
        ' next load binds a new one.
        cbOBJECTTYP.DataSource = Nothing
        cbOBJECTTYP.SelectedValue = ""
        tbOBJECTLAYER.Text = ""
        cbOBJECT_IDTYP.DataSource = Nothing
        cbOBJECT_IDTYP.SelectedValue = ""
        tbOBJECT_IDLAYER.Text = ""
        tbOBJECT_IDVAR.Text = ""
        tbOBJECT_IDVAR_HID.Text = ""
        cbRaumelement.Checked = False
        rbFlaechenelement.Checked = False
        rbLinienelement.Checked = False
        rbPunktelement.Checked = False
        cb_OTHER_ATTRIBUTES.Checked = False
        tb_XML_LAYER.Text = ""
        lXML_LAYER_COLOR.Text = "A:0 R:0 G:0 B:0"
        trb_XML_LAYER_ALPHA.Value = 0
        tbXML_SYMBOLPATH.Text = ""
        cb_STDSYMB.SelectedItem = "Kein Symbol"
        tbDWF_CTB.Text = ""
        cb_DWF_EXPORT.Checked = False
        nudXMLLayerDraworder.Value = 0
        cb_XML_LAYER_SHOW.Checked = False
        cb_XML_LAYER_OUTLINEBOLD.Checked = False
        nudSymbFaktor.Value = 0
        lXML_SYMBTRANSPARENTCOLORColor.Text = "R:0 G:0 B:0"
        cbATTTRANSLATE.Checked = False
        SetColor()
    End Sub
    ''' <summary>
    ''' Fills defaults so the save has a value to write: index 0 for the combos, which for the ID
    ''' type is the blank row. The labels get the text "0;0;0" when they have no text or read
    ''' "keine".
    ''' </summary>
    Private Sub CheckText()
        If cbOBJECTTYP.SelectedIndex = -1 Then cbOBJECTTYP.SelectedIndex = 0
        If cbOBJECT_IDTYP.SelectedIndex = -1 Then cbOBJECT_IDTYP.SelectedIndex = 0
        If lXML_LAYER_COLOR.Text = "" Or lXML_LAYER_COLOR.Text.ToLower = "keine" Then lXML_LAYER_COLOR.Text = "0;0;0"
        If uccSymbAlignment.SelectedIndex = -1 Then uccSymbAlignment.SelectedIndex = 0
        If lXML_SYMBTRANSPARENTCOLORColor.Text = "" Or lXML_SYMBTRANSPARENTCOLORColor.Text.ToLower = "keine" Then lXML_SYMBTRANSPARENTCOLORColor.Text = "0;0;0"

        ' Only top-level TextBoxes and ComboBoxes get their Tags refreshed here. Nested controls
        ' keep their snapshot.
        For Each c As Object In Me.Controls
            If TypeOf c Is TextBox Then
                c.Tag = c.Text
            ElseIf TypeOf c Is ComboBox Then
                c.Tag = c.SelectedValue
            End If
        Next
    End Sub

    ''' <summary>
    ''' Removes change highlighting from top-level controls only. Editable TextBoxes and ComboBoxes
    ''' get the window colour, and every other control except the two colour labels turns white.
    ''' </summary>
    Private Sub SetColor()

        For Each c As Control In Me.Controls
            Dim RO As Boolean = False
            If TypeOf c Is TextBox Then
                RO = CType(c, TextBox).ReadOnly
            End If
            If (TypeOf c Is TextBox Or TypeOf c Is ComboBox) AndAlso RO = False Then
                c.BackColor = SystemColors.Window
            ElseIf Not c.Name = lXML_LAYER_COLOR.Name AndAlso Not c.Name = lXML_SYMBTRANSPARENTCOLORColor.Name Then
                c.BackColor = Color.White
            End If
        Next
    End Sub
    Private Sub SetDefenitionEntry()
        ' Colours are written as "R;G;B" from the label backgrounds, with alpha stored separately.
        ' For example, back colour 200/10/20/30 with trackbar 200 gives "10;20;30" and 200, the
        ' same format the load parses.
        Dim XML_Layer_Color As String = lXML_LAYER_COLOR.BackColor.R & ";" & lXML_LAYER_COLOR.BackColor.G & ";" & lXML_LAYER_COLOR.BackColor.B
        Dim XMLSymbTransparentColor As String = lXML_SYMBTRANSPARENTCOLORColor.BackColor.R & ";" & lXML_SYMBTRANSPARENTCOLORColor.BackColor.G & ";" & lXML_SYMBTRANSPARENTCOLORColor.BackColor.B
        Dim STDSymb As Object = cb_STDSYMB.SelectedItem
        Dim SymbPath As Object = tbXML_SYMBOLPATH.Text
        ' "Kein Symbol" is stored as DBNull. So is a symbol path equal to the image folder itself.
        If STDSymb = "Kein Symbol" Then STDSymb = DBNull.Value
        If SymbPath = Functions.ImgPath Then SymbPath = DBNull.Value

        mDefEntry.ID = tbID.Text
        mDefEntry.ConfigID = ccbConfigID.SelectedValue
        mDefEntry.GewerkID = gcbGewerk.SelectedValue
        mDefEntry.FunctionName = uccFunctionName.SelectedValue
        mDefEntry.ObjectTyp = cbOBJECTTYP.SelectedValue
        mDefEntry.ObjectLayer = tbOBJECTLAYER.Text
        mDefEntry.ObjectIDTyp = cbOBJECT_IDTYP.SelectedValue
        mDefEntry.ObjectIDLayer = tbOBJECT_IDLAYER.Text
        mDefEntry.ObjectIDVar = tbOBJECT_IDVAR.Text
        mDefEntry.ObjectIDVar_HID = tbOBJECT_IDVAR_HID.Text
        mDefEntry.Raumelement = cbRaumelement.Checked
        mDefEntry.Flaechenelement = rbFlaechenelement.Checked
        mDefEntry.Linienelement = rbLinienelement.Checked
        mDefEntry.Punktelement = rbPunktelement.Checked
        mDefEntry.OtherAttributes = cb_OTHER_ATTRIBUTES.Checked
        mDefEntry.XML_Layer = tb_XML_LAYER.Text
        mDefEntry.XML_LayerColor = XML_Layer_Color
        mDefEntry.XML_LayerAlpha = trb_XML_LAYER_ALPHA.Value
        mDefEntry.XML_LayerSymbolPath = SymbPath
        mDefEntry.XML_LayerSymbol = STDSymb
        mDefEntry.DWF_CTB = tbDWF_CTB.Text
        mDefEntry.DWF_Export = cb_DWF_EXPORT.Checked
        mDefEntry.XML_LayerDraworder = nudXMLLayerDraworder.Value
        mDefEntry.XML_LayerShow = cb_XML_LAYER_SHOW.Checked
        mDefEntry.XML_LayerOutlinebold = cb_XML_LAYER_OUTLINEBOLD.Checked
        mDefEntry.XML_SymbFaktor = nudSymbFaktor.Value
        mDefEntry.XML_SymbTransparentColor = XMLSymbTransparentColor
        mDefEntry.XML_SymbAlignment = uccSymbAlignment.SelectedValue
        mDefEntry.ATTTRANSLATE = cbATTTRANSLATE.Checked
    End Sub

    ''' <summary>
    ''' Returns True when the caller may go on (saved or discarded) and False on Cancel, or on Yes
    ''' when the save failed: bSave_Click reports its own errors and keeps the changes.
    ''' </summary>
    Public Function DoSave() As Boolean
        DoSave = False
        Dim msg As MsgBoxResult = MsgBox("Es wurden Änderungen vorgenommen die noch nicht gespeichert wurden!" & vbNewLine & "Wollen Sie die Änderungen speichern?", MsgBoxStyle.YesNoCancel, "Speichern?")
        If msg = MsgBoxResult.Yes Then
            ' PerformClick runs bSave_Click before returning. CheckChange then reports whether the
            ' controls now match the snapshot.
            btn_Save.PerformClick()
            Return CheckChange(Me)
        ElseIf msg = MsgBoxResult.Cancel Then
            Return False
        Else
            ' Discards by clearing the markers and retaking the snapshot. The edited values stay
            ' in the controls but no longer count as changes.
            SetColor()
            SetCurrentText(Me)
            Return True
        End If
    End Function

    ''' <summary>
    ''' Double-clicking a colour label opens the same colour dialog as its button.
    ''' </summary>
    Private Sub lXML_LAYER_COLOR_DoubleClick(sender As Object, e As EventArgs) Handles lXML_LAYER_COLOR.DoubleClick
        bColor.PerformClick()
    End Sub

    Private Sub lXML_SYMBTRANSPARENTCOLORColor_DoubleClick(sender As Object, e As EventArgs) Handles lXML_SYMBTRANSPARENTCOLORColor.DoubleClick
        bColorSymb.PerformClick()
    End Sub

    ''' <summary>
    ''' CheckedChanged also fires on uncheck, so only the newly checked button acts. Area elements
    ''' may be rooms, while line and point elements clear the room flag.
    ''' </summary>
    Private Sub rbFlaechenelement_CheckedChanged(sender As Object, e As EventArgs) Handles rbFlaechenelement.CheckedChanged
        If rbFlaechenelement.Checked = True Then
            cbRaumelement.Enabled = True
            Collape_Panel(Panel_Symbol)
        End If
    End Sub

    Private Sub rbLinienelement_CheckedChanged(sender As Object, e As EventArgs) Handles rbLinienelement.CheckedChanged
        If rbLinienelement.Checked = True Then
            cbRaumelement.Enabled = False
            cbRaumelement.Checked = False
            Collape_Panel(Panel_Symbol)
        End If
    End Sub

    Private Sub rbPunktelement_CheckedChanged(sender As Object, e As EventArgs) Handles rbPunktelement.CheckedChanged
        If rbPunktelement.Checked = True Then
            cbRaumelement.Enabled = False
            cbRaumelement.Checked = False
            ' With neither a symbol path nor a symbol, the panel is collapsed and cb_USE_AUTO_CAD
            ' is ticked, whose own handler hides the panel as well. Otherwise the panel is shown.
            If tbXML_SYMBOLPATH.Text = String.Empty And cb_STDSYMB.SelectedText = "Kein Symbol" Then
                Collape_Panel(Panel_Symbol)
                tbXML_SYMBOLPATH.Text = ""
                cb_STDSYMB.SelectedItem = "Kein Symbol"
                cb_USE_AUTO_CAD.Checked = True
            Else
                Expand_Panel(Panel_Symbol)
            End If

        End If
    End Sub

    ''' <summary>
    ''' DoEvents processes pending messages so the change shows at once. It also lets queued events
    ''' run before this method returns.
    ''' </summary>
    Private Sub Collape_Panel(Panel As Panel)
        Panel.Visible = False
        Panel.Enabled = False
        Application.DoEvents()
    End Sub

    Private Sub Expand_Panel(Panel As Panel)
        Panel.Visible = True
        Panel.Enabled = True
        Application.DoEvents()
    End Sub

    Private Sub gcbGewerk_Load(sender As Object, e As EventArgs)

    End Sub

    Private Sub cb_XML_LAYER_OUTLINEBOLD_CheckedChanged(sender As Object, e As EventArgs) Handles cb_XML_LAYER_OUTLINEBOLD.CheckedChanged

    End Sub

    ''' <summary>
    ''' Shows or hides the symbol panel purely from this checkbox, whatever element type is
    ''' selected.
    ''' </summary>
    Private Sub cb_USE_AUTO_CAD_CheckedChanged(sender As Object, e As EventArgs) Handles cb_USE_AUTO_CAD.CheckedChanged
        If cb_USE_AUTO_CAD.Checked = True Then
            Panel_Symbol.Enabled = False
            Panel_Symbol.Visible = False
        Else
            Panel_Symbol.Enabled = True
            Panel_Symbol.Visible = True
        End If
    End Sub
End Class
