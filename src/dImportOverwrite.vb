' Dialog for choosing how imported configuration data is written over existing records. Four
' tables come in through properties before the form loads, each is shown in its own ucImportDouble
' grid, and Yes writes them through DBLayer. There are three modes: delete everything for ConfigID
' and reinsert all rows, insert every row under a new configuration ID, or update only the rows
' whose cOverwrite cell is ticked. Grids and tables are matched by row index, so each table and
' its grid must keep the same row order.
Imports ELDATIA.Config.DBLayer
Public Class dImportOverwrite

    Private _dtDefinition As DataTable
    Private _dtBeschreib As DataTable
    Private _dtGewerk As DataTable
    Private _dtAddFunc As DataTable
    ''' <summary>
    ''' Key that DeleteUpdate passes to the three ImportDelete calls.
    ''' </summary>
    Private _ConfigID As Integer

    Protected ucImportDefinition As ucImportDouble
    Protected ucImportBeschreib As ucImportDouble
    Protected ucImportGewerk As ucImportDouble
    Protected ucImportAddFunc As ucImportDouble

    Public Property dtDefinition As DataTable
        Get
            Return Me._dtDefinition
        End Get
        Set(value As DataTable)
            Me._dtDefinition = value
        End Set
    End Property

    Public Property dtBeschreib As DataTable
        Get
            Return Me._dtBeschreib
        End Get
        Set(value As DataTable)
            Me._dtBeschreib = value
        End Set
    End Property

    Public Property dtGewerk As DataTable
        Get
            Return Me._dtGewerk
        End Get
        Set(value As DataTable)
            Me._dtGewerk = value
        End Set
    End Property
    Public Property dtAddFunc As DataTable
        Get
            Return Me._dtAddFunc
        End Get
        Set(value As DataTable)
            Me._dtAddFunc = value
        End Set
    End Property

    Public Property ConfigID As Integer
        Get
            Return Me._ConfigID
        End Get
        Set(value As Integer)
            Me._ConfigID = value
        End Set
    End Property

    Public Sub New()
        MyBase.New()
        'This call is required by the designer.
        Me.InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub dImportOverwrite_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The tables are read here, so the properties must be set before the form is shown; each
        ' control gets its table and the matching table name constant.
        Me.ucImportDefinition = New Config.ucImportDouble(dtDefinition, cT_CONFIG_UEBERNAHME_DEFINITION)
        Me.ucImportBeschreib = New Config.ucImportDouble(dtBeschreib, cT_CONFIG_UEBERNAHME_BESCHREIB)
        Me.ucImportGewerk = New Config.ucImportDouble(dtGewerk, cT_GEWERK)
        Me.ucImportAddFunc = New Config.ucImportDouble(dtAddFunc, cT_ADDFUNC)

        ' The parents are set in this order, which is the order the controls are added to
        ' flpImportData.
        Me.ucImportBeschreib.Parent = Me.flpImportData
        Me.ucImportDefinition.Parent = Me.flpImportData
        Me.ucImportAddFunc.Parent = Me.flpImportData
        Me.ucImportGewerk.Parent = Me.flpImportData
        Me.cbForAll.Text = "Für Alle übernehmen"
    End Sub

    Private Sub cbForAll_CheckedChanged(sender As Object, e As EventArgs) Handles cbForAll.CheckedChanged
        ' Copies the master tick into each grid's own cbForAll; the controls only exist once Load
        ' has run.
        Me.ucImportDefinition.cbForAll.Checked = Me.cbForAll.Checked
        Me.ucImportBeschreib.cbForAll.Checked = Me.cbForAll.Checked
        Me.ucImportGewerk.cbForAll.Checked = Me.cbForAll.Checked
        Me.ucImportAddFunc.cbForAll.Checked = Me.cbForAll.Checked
    End Sub

    Private Sub No_Button_Click(sender As Object, e As EventArgs) Handles No_Button.Click
        Me.DialogResult = DialogResult.No
        Me.Close()
    End Sub

    Private Sub Yes_Button_Click(sender As Object, e As EventArgs) Handles Yes_Button.Click

        ' "Neue ID" disables the delete box but leaves its tick, so the tick counts only without it.
        If Me.chbDelete.Checked AndAlso Not Me.chbNewID.Checked Then
            ' DeleteUpdate reinserts the rows of all four tables, and the Gewerk rows are then
            ' also updated where ticked.
            Me.DeleteUpdate()
            Me.UpdateDaten(Me.ucImportGewerk.dgvData, Me.dtGewerk, cT_GEWERK, "GEWERK_ID")
        ElseIf Me.chbNewID.Checked Then
            MsgBox(CheckID(cT_CONFIG_UEBERNAHME_BESCHREIB, "Config_ID"))
            ' The new ID is one above CheckID's result converted to Int32, so 41 gives 42; the
            ' Beschreib rows go in first, then the AddFunc and Definition rows with the same ID in
            ' Config_ID.
            Dim iD As Integer = Convert.ToInt32(CheckID(cT_CONFIG_UEBERNAHME_BESCHREIB, "Config_ID")) + 1
            Me.InsertNewDaten(Me.ucImportBeschreib.dgvData, Me.dtBeschreib, cT_CONFIG_UEBERNAHME_BESCHREIB, iD, "Config_ID")
            Me.InsertNewDatenAFDEF(Me.ucImportAddFunc.dgvData, Me.dtAddFunc, cT_ADDFUNC, iD, "Config_ID")
            Me.InsertNewDatenAFDEF(Me.ucImportDefinition.dgvData, Me.dtDefinition, cT_CONFIG_UEBERNAHME_DEFINITION, iD, "Config_ID")
            ' Gewerk stays enabled under Neue ID, so its ticked rows are still updated in place
            ' rather than copied.
            Me.UpdateDaten(Me.ucImportGewerk.dgvData, Me.dtGewerk, cT_GEWERK, "GEWERK_ID")
        Else
            ' Each key list is separated by semicolons and passed unchanged to
            ' DBLayer.UpdateImport; only ticked rows are sent.
            Me.UpdateDaten(Me.ucImportDefinition.dgvData, Me.dtDefinition, cT_CONFIG_UEBERNAHME_DEFINITION, "ID;CONFIG_ID;GEWERK_ID")
            Me.UpdateDaten(Me.ucImportBeschreib.dgvData, Me.dtBeschreib, cT_CONFIG_UEBERNAHME_BESCHREIB, "CONFIG_ID")
            Me.UpdateDaten(Me.ucImportGewerk.dgvData, Me.dtGewerk, cT_GEWERK, "GEWERK_ID")
            Me.UpdateDaten(Me.ucImportAddFunc.dgvData, Me.dtAddFunc, cT_ADDFUNC, "ID;CONFIG_ID")
        End If

        Me.DialogResult = DialogResult.Yes
        Me.cbForAll.Checked = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Row i of the grid is read for the tick and row i of dt is written, so the grid must list
    ''' dt's rows in the same order. The cOverwrite value is compared with both True and
    ''' CheckState.Checked, so either kind of checkbox value counts as ticked.
    ''' </summary>
    Private Sub UpdateDaten(dgv As DataGridView, dt As DataTable, tableName As String, where As String)
        For i As Integer = 0 To dgv.Rows.Count - 1
            If dgv.Item("cOverwrite", i).Value = True Or dgv.Item("cOverwrite", i).Value = CheckState.Checked Then
                DBLayer.UpdateImport(dt.Rows(i), tableName, where)
            End If
        Next
    End Sub

    ''' <summary>
    ''' When insert is True, every row is inserted whatever its tick; DeleteUpdate passes True each
    ''' time.
    ''' </summary>
    Private Sub InsertDaten(dgv As DataGridView, dt As DataTable, tableName As String, insert As Boolean)
        For i As Integer = 0 To dgv.Rows.Count - 1
            If dgv.Item("cOverwrite", i).Value = True Or dgv.Item("cOverwrite", i).Value = CheckState.Checked Or insert Then
                'insert
                DBLayer.InsertImport(dt.Rows(i), tableName)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Every grid row is inserted and the tick is not read.
    ''' </summary>
    Private Sub InsertNewDaten(dgv As DataGridView, dt As DataTable, tableName As String, iD As Integer, column As String)
        For i As Integer = 0 To dgv.Rows.Count - 1
            'insert Beschreibung set neue Config_ID
            DBLayer.InsertNewImport(dt.Rows(i), tableName, iD, column)
        Next
    End Sub

    Private Sub InsertNewDatenAFDEF(dgv As DataGridView, dt As DataTable, tableName As String, iD As Integer, column As String)
        For i As Integer = 0 To dgv.Rows.Count - 1
            DBLayer.InsertNewImportAFDEF(dt.Rows(i), tableName, iD, column)
        Next
    End Sub

    Private Sub chbDelete_CheckedChanged(sender As Object, e As EventArgs) Handles chbDelete.CheckedChanged
        ' Delete mode reinserts every row, so all four grids are locked while it is ticked.
        Me.ucImportAddFunc.Enabled = Not Me.chbDelete.Checked
        Me.ucImportBeschreib.Enabled = Not Me.chbDelete.Checked
        Me.ucImportDefinition.Enabled = Not Me.chbDelete.Checked
        Me.ucImportGewerk.Enabled = Not Me.chbDelete.Checked
    End Sub

    Private Sub chbNewID_CheckedChanged(sender As Object, e As EventArgs) Handles chbNewID.CheckedChanged
        ' Gewerk is left enabled because its ticked rows are still updated in the Neue ID branch;
        ' the delete box and cbForAll are locked instead.
        Me.ucImportBeschreib.Enabled = Not Me.chbNewID.Checked
        Me.ucImportAddFunc.Enabled = Not Me.chbNewID.Checked
        Me.ucImportDefinition.Enabled = Not Me.chbNewID.Checked
        Me.chbDelete.Enabled = Not Me.chbNewID.Checked
        Me.cbForAll.Enabled = Not Me.chbNewID.Checked

    End Sub

    Private Sub DeleteUpdate()
        ' The deletes run before the inserts below, so the reinserted rows take the place of the
        ' old ones for ConfigID.
        DBLayer.ImportDeleteAddFunc(ConfigID)
        DBLayer.ImportDeleteBeschreib(ConfigID)
        DBLayer.ImportDeleteDefinition(ConfigID)

        Dim delList As String = String.Empty
        ' If the table is Nothing, ?. yields Nothing and the If treats it as false; delList then
        ' stays empty and that empty list still goes to DeleteGewerke.
        If Me.dtGewerk?.Rows.Count > 0 Then
            For Each row In Me.dtGewerk.Rows
                ' Rows with GEWERK_ID 3 and 7 build "3,7," and the trim below leaves "3,7".
                delList &= row("GEWERK_ID") & ","
            Next
            delList = delList.TrimEnd(","c)
        End If
        DBLayer.DeleteGewerke(delList)

        ' Insert order is AddFunc, Beschreib, Definition, then Gewerk.
        Me.InsertDaten(Me.ucImportAddFunc.dgvData, Me.dtAddFunc, cT_ADDFUNC, True)
        Me.InsertDaten(Me.ucImportBeschreib.dgvData, Me.dtBeschreib, cT_CONFIG_UEBERNAHME_BESCHREIB, True)
        Me.InsertDaten(Me.ucImportDefinition.dgvData, Me.dtDefinition, cT_CONFIG_UEBERNAHME_DEFINITION, True)
        Me.InsertDaten(Me.ucImportGewerk.dgvData, Me.dtGewerk, cT_GEWERK, True)

        ' Sets Yes and closes here; Yes_Button_Click then goes on to run its Gewerk update and
        ' sets the same result again.
        Me.DialogResult = DialogResult.Yes
        Me.cbForAll.Checked = False
        Me.Close()
    End Sub


End Class
