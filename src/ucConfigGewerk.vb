' Shows trades (Gewerke) from DBLayer in a grid where the user can edit them or tick them for
' deletion, then saves the changes back. ShowGewerke must run before saving, since the save
' handler walks m_dt. Saving updates changed rows and deletes ticked ones, then reloads the grid
' and raises Reload so listeners can refresh.
Imports System
Public Class ucConfigGewerk
    Private m_dt As DataTable

    Public Event Reload(ConfigID As Integer, ID As Integer, GewerkID As Integer)


    Public Sub ShowGewerke()
        m_dt = DBLayer.SelectAllGewerk

        ' Ticking Delete also marks the row Modified, so a row flagged for deletion is first
        ' passed to UpdateGewerke.
        m_dt.Columns.Add("Delete").DefaultValue = "False"      'Column für die Bestätigung zum Löschen hinzufügen
        m_dt.Columns.Add("ConfigID").DefaultValue = 0

        dgvGewerke.DataSource = m_dt
        dgvGewerke.Columns("ConfigID").Visible = False

    End Sub

    
    ''' <summary>
    ''' Selektiert einen Gewerk anhand der Übergabe
    ''' </summary>
    ''' <param name="gewerkId">ID der Gewerks, welcher selektiert werden soll</param>
    Public Sub SelectGewerk(gewerkId As Integer)
        Try
            dgvGewerke.ClearSelection()
            ' The loop does not stop at the first match, so every row with that ID is selected and
            ' the view scrolls to the last one.
            For Each row As DataGridViewRow In dgvGewerke.Rows
                If row.Cells("GEWERK_ID").Value = gewerkId Then
                    dgvGewerke.FirstDisplayedScrollingRowIndex = row.Index
                    If row.DataGridView IsNot Nothing Then
                        row.Selected = True
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bNew_Click(sender As Object, e As EventArgs) Handles bNew.Click
        If dgvGewerke.SelectedCells.Count = 0 Then
            MsgBox("Sie haben kein Gewerk ausgewählt", MsgBoxStyle.Exclamation, "Fehler...")
            Return
        End If
        ' The grid may be sorted or filtered, so the row is taken from the grid row's own item.
        Dim row As DataRow = CType(dgvGewerke.SelectedCells(0).OwningRow.DataBoundItem, DataRowView).Row
        Using frmNewGewerk As New dNeuGewerk(row)
            frmNewGewerk.ShowDialog()
        End Using
    End Sub

    Private Sub bSpeichern_Click(sender As Object, e As EventArgs) Handles bSpeichern.Click
        For Each row As DataRow In m_dt.Rows
            If row.RowState = DataRowState.Modified Then
                DBLayer.UpdateGewerke(row)
            End If
            If Not IsDBNull(row("Delete")) Then
                If row("Delete") = True Then
                    ' OrElse short-circuits: an unused trade is deleted without a prompt, and a
                    ' used one is deleted unless the user answers No.
                    If DBLayer.SelectExistGewerk(row("GEWERK_ID")).Rows.Count = 0 OrElse
                        (MsgBox("Das Gewerk mit der ID """ & row("GEWERK_ID") & """ wird bereits verwendet." & vbNewLine &
                        "Möcheten Sie es trotzdem löschen?", MsgBoxStyle.YesNo, "Hinweis...") <> MsgBoxResult.No) Then
                        DBLayer.DeleteGewerke(row("GEWERK_ID"))
                    End If
                End If
            End If
        Next

        MsgBox("Speichern erfolgreich!", vbInformation, "Info...")

        ' Reloading builds the table again, so every row starts from a clean state.
        ShowGewerke()

        ' All three arguments are -1 because no single trade is passed on.
        RaiseEvent Reload(-1, -1, -1)
    End Sub

    
End Class
