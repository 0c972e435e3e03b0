''' <summary>
''' A dialog that creates one new record from text boxes and combo boxes, and inserts it through
''' DBLayer.InsertNeuAddFunc when OK is clicked. The constructor takes a new ID from GetNewID,
''' preselects the passed configuration and fills the template grid from DBLayer.SelectAddFunc.
''' Clicking a template row's button copies that row's values into the input controls, which can
''' then be edited. On OK, CheckText first fills empty text fields with placeholders. The values are
''' then read back from the controls, inserted, and the dialog closes with DialogResult.OK.
''' </summary>
Public Class dNeuAddFunc

    Private m_NewID, m_ConfigID As Integer

    Sub New(ConfigID As Integer)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_NewID = GetNewID(DBLayer.MaxID.AddFunc) 'Daten für einen Neuen Datensatz vorbereiten
        m_ConfigID = ConfigID
        ' OK reads the ID back from this text box, so its current text is what gets inserted.
        tbID.Text = m_NewID
        ccbConfigID.SelectedValue = ConfigID
        dgvVorlage.DataSource = DBLayer.SelectAddFunc
    End Sub
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim NewID, ConfigID, Basisgewerk, Zielgewerk As Integer
        Dim Bezeichnung, Name, Attribut, Beschreibung As String
        ' Must run before the fields are read, so that no empty text is inserted; the combo boxes
        ' are not checked.
        CheckText()
        ' Implicit String-to-Integer conversion; non-numeric text throws here.
        NewID = tbID.Text
        ConfigID = ccbConfigID.SelectedValue
        Bezeichnung = tbBEZEICHNUNG.Text
        Name = tbNAME.Text
        Basisgewerk = gcbBasisgewerk.SelectedValue
        Zielgewerk = gcbZielgewerk.SelectedValue
        Attribut = tbATTRIBUT.Text
        Beschreibung = tbBESCHREIBUNG.Text
        ' If the insert throws, Close is never reached and the dialog stays open.
        DBLayer.InsertNeuAddFunc(NewID, ConfigID, Bezeichnung, _
                                 Name, Basisgewerk, Zielgewerk, _
                                 Attribut, Beschreibung)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dgvVorlage_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvVorlage.CellClick

        ' Only the button column copies a row. Clicks on other cells and on the header (row
        ' index -1) change nothing.
        If e.ColumnIndex = Me.colSetVorlage.Index AndAlso e.RowIndex >= 0 Then
            Dim row As DataGridViewRow = Me.dgvVorlage.Rows(e.RowIndex)
            ' Text targets get "" as the fallback passed to GetValue, while the two Gewerk combos
            ' get 0.
            ccbConfigID.SelectedValue = GetValue(row.Cells(Me.colConfigID.Name).Value, "")
            tbBEZEICHNUNG.Text = GetValue(row.Cells(Me.colBezeichung.Name).Value, "")
            tbNAME.Text = GetValue(row.Cells(Me.colFuncName.Name).Value, "")
            gcbBasisgewerk.SelectedValue = GetValue(row.Cells(Me.colBasisGewerk.Name).Value, 0)
            gcbZielgewerk.SelectedValue = GetValue(row.Cells(Me.colZielGewerk.Name).Value, 0)
            tbATTRIBUT.Text = GetValue(row.Cells(Me.colAttribut.Name).Value, "")
            tbBESCHREIBUNG.Text = GetValue(row.Cells(Me.colBeschreibung.Name).Value, "")

        End If

    End Sub

    ''' <summary>
    ''' Only exactly empty text is replaced; text of spaces is kept unchanged.
    ''' </summary>
    Private Sub CheckText()
        If tbBEZEICHNUNG.Text = "" Then tbBEZEICHNUNG.Text = "Neue Bezeichnung"
        If tbNAME.Text = "" Then tbNAME.Text = "Neuer Name"
        If tbATTRIBUT.Text = "" Then tbATTRIBUT.Text = "Neues Attribut"
        If tbBESCHREIBUNG.Text = "" Then tbBESCHREIBUNG.Text = "Neue Beschreibung"

    End Sub


    Private Sub dNeuAddFunc_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
