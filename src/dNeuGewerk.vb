' Creates a new Gewerk record, prefilled from a given row, and can also attach a new definition to
' a chosen configuration. The constructor loads the configurations with a placeholder of ID 0 at
' index 0, proposes a fresh ID and copies the row's fields into the controls. The ID box accepts
' only digits and turns red when that ID already exists. OK builds a row in the template row's
' table, inserts it through DBLayer and, when a real configuration is selected, inserts a
' definition and raises Reload before closing.
Imports System.Windows.Forms
Imports CloudServices

Public Class dNeuGewerk

    Dim m_dt As DataTable

    ''' <summary>
    ''' The event is Shared, so every handler subscribed on the class receives it, whichever dialog
    ''' raises it; Save raises it only when a configuration other than 0 was chosen.
    ''' </summary>
    Public Shared Event Reload(ConfigID As Integer, ID As Integer, GewerkID As Integer)

    Public Sub New(ByVal NewRow As DataRow)

        ' Konstruktor
        InitializeComponent()

        Dim dt_Config As DataTable = DBLayer.SelectConfig
        Dim NewConfig As DataRow = dt_Config.NewRow()

        ' Save treats ConfigID 0 as "no definition", so this placeholder, selected by default,
        ' means nothing beyond the Gewerk is inserted unless the user picks another entry.
        NewConfig("CONFIG_ID") = 0
        NewConfig("CONFIG_NAME1") = "keine Definition erstellen"
        dt_Config.Rows.InsertAt(NewConfig, 0)

        Me.cbConfig.DataSource = dt_Config
        Me.cbConfig.SelectedIndex = 0

        ' New rows go into the template row's own table, so anything bound to that table shows the
        ' added record.
        m_dt = NewRow.Table

        tbGewerkID.Text = GetNewID(DBLayer.MaxID.Gewerk)
        tbGewerkOberGruppe.Text = GetString(NewRow("GEWERK_OBERGRUPPE"))
        tbGewerkUnterGruppe.Text = GetString(NewRow("GEWERK_UNTERGRUPPE"))
        tbToLayer.Text = GetString(NewRow("TO_LAYER"))
        cbCheckDoubleID.Checked = GetBoolean(NewRow("CHECKDOUBLEID"))

    End Sub

    Private Sub Save(tRow As DataRow)
        DBLayer.InsertGewerk(tRow)

        ' Example: choosing the placeholder gives 0 and stops here; choosing a configuration with
        ' ID 5 inserts a definition linking the new Gewerk to 5.
        If tRow("ConfigID") <> 0 Then
            Dim NewDefinitionID As Integer = GetNewID(DBLayer.MaxID.Definition)

            InsertDefinition(NewDefinitionID, tRow("GEWERK_ID"), tRow("ConfigID"))

            ' Die Funktion aus der Prozess Defintion ausführen um den DataView zu füllen und das Formular zu schließen
            RaiseEvent Reload(cbConfig.SelectedValue, NewDefinitionID, tbGewerkID.Text)
        End If


    End Sub

    Private Sub InsertDefinition(ID As Integer, gewerkID As Integer, configID As Integer)
        DBLayer.InsertNeuDefinition(ID, gewerkID, configID)
    End Sub


    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click

        ' The red background set in tbGewerkID_TextChanged is the only duplicate-ID check made
        ' before saving; an empty ID is refused first.
        If tbGewerkID.Text = "" Then
            MsgBox("Geben Sie bitte eine GEWERK_ID ein.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Fehler...")
        ElseIf tbGewerkID.BackColor = Color.Red Then
            MsgBox("Die von Ihnen angegebene GEWERK_ID ist bereitsvorhanden!" & vbNewLine &
                   "Geben Sie bitte eine andere GEWERK_ID ein.",
                   MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly,
                   "Fehler...")
        Else
            Dim nDefRow As DataRow = m_dt.NewRow

            nDefRow("GEWERK_ID") = tbGewerkID.Text
            nDefRow("GEWERK_OBERGRUPPE") = tbGewerkOberGruppe.Text
            nDefRow("GEWERK_UNTERGRUPPE") = tbGewerkUnterGruppe.Text
            nDefRow("TO_LAYER") = tbToLayer.Text
            nDefRow("CHECKDOUBLEID") = BooleanToInteger(cbCheckDoubleID.Checked)
            nDefRow("ConfigID") = cbConfig.SelectedValue

            ' The row joins the in-memory table before the database insert in Save runs.
            m_dt.Rows.Add(nDefRow)

            Save(nDefRow)

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If

    End Sub

    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub tbGewerkID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbGewerkID.KeyPress

        Dim key = Asc(e.KeyChar)

        ' Key code 8 is Backspace and 48 to 57 are the digits 0 to 9; any other key is marked
        ' handled and never reaches the box.
        Select Case key
            Case 8
            Case 48 To 57
            Case Else
                e.Handled = True
                Exit Sub
        End Select

    End Sub

    Private Sub tbGewerkID_TextChanged(sender As Object, e As EventArgs) Handles tbGewerkID.TextChanged

        ' The database is queried on every text change; empty text skips the query and restores
        ' the normal colour.
        If tbGewerkID.Text <> "" AndAlso DBLayer.SelectGewerkIDExist(tbGewerkID.Text).Rows.Count > 0 Then
            tbGewerkID.BackColor = Color.Red
        Else
            tbGewerkID.BackColor = SystemColors.Window
        End If
    End Sub
End Class
