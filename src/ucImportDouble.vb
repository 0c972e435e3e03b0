Public Class ucImportDouble
    Public Sub New(dt As DataTable, tableName As String)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        dgvData.DataSource = dt
        ' Shows the text after the first dot, e.g. "schema.Table" gives "Table"; a name
        ' without a dot, as for an .mdb, is shown whole.
        lbl_Beschriftung.Text = tableName.Substring(tableName.IndexOf("."c) + 1)
        cbForAll.Text = "Für Alle übernehmen (" & dgvData.Rows.Count & ")"

        ' Alle Spalten der Anzeige außer der Update-Spalte Deaktivieren
        For Each c As DataGridViewColumn In dgvData.Columns
            ' Only the Update column stays editable; all bound data columns are display-only.
            If c.Name <> cOverwrite.Name Then
                c.ReadOnly = True
            End If
        Next
    End Sub

    Private Sub cbForAll_CheckedChanged(sender As Object, e As EventArgs) Handles cbForAll.CheckedChanged
        For i As Integer = 0 To dgvData.Rows.Count - 1
            If cbForAll.Checked Then
                ' This replaces every row's individual choice, and unchecking clears them all.
                dgvData.Item(cOverwrite.Name, i).Value = CheckState.Checked
            Else
                dgvData.Item(cOverwrite.Name, i).Value = CheckState.Unchecked
            End If
        Next
    End Sub

    Private Sub ucImportDouble_EnabledChanged(sender As Object, e As EventArgs) Handles Me.EnabledChanged
        If Me.Enabled Then
            dgvData.Enabled = True
        Else
            dgvData.Enabled = False
        End If
    End Sub
End Class
