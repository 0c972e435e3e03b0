''' <summary>
''' A user control for editing one configuration record and the ordered list of functions assigned
''' to it. InsertConfigBeschreibInfo fills the fields from the first row of a table. InsertAllFunc
''' loads the available functions keyed by ID. InsertSelectedFunc then rebuilds the selected list
''' from the semicolon-separated keys in tb_Execute_AddFuncs, so it needs both earlier calls first.
''' The user adds, removes and reorders entries. Save joins the keys in list order and passes them
''' with the fields to DBLayer.UpdateBeschreib.
''' </summary>
Public Class ucConfigBeschreib
    ''' <summary>
    ''' Raised only when the new-entry dialog closes with OK.
    ''' </summary>
    Public Event NeuBeschreib_Closed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs)

    Private Sub bNeuBeschreib_Click(sender As Object, e As EventArgs) Handles bNeuBeschreib.Click
        Dim frmNewConfig As New dNeuBeschreib

        If frmNewConfig.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The dialog itself is passed as sender, and CloseReason.None is passed instead of the
            ' dialog's real close reason.
            RaiseEvent NeuBeschreib_Closed(frmNewConfig, New FormClosedEventArgs(CloseReason.None))
        End If
    End Sub

    Private Sub bSave_Click(sender As Object, e As EventArgs) Handles bSave.Click
        ' Joins the selected keys in displayed order, so "3", "7", "12" become "3;7;12" and an
        ' empty list gives "".
        Dim SelectedFunc As String = ""
        Dim i As Integer = 1

        If lvSelectedFunctions.Items.Count > 0 Then
            SelectedFunc = lvSelectedFunctions.Items(0).Name
            Do Until i >= lvSelectedFunctions.Items.Count
                SelectedFunc = SelectedFunc + ";" + lvSelectedFunctions.Items(i).Name
                i += 1
            Loop
        End If

        ' CInt needs tbCONFIG_ID to hold an integer, as InsertConfigBeschreibInfo sets it. The
        ' stored function string comes from the list, not from tb_Execute_AddFuncs.
        DBLayer.UpdateBeschreib(CInt(tbCONFIG_ID.Text), tbCONFIG_NAME1.Text, tbCONFIG_NAME2.Text, cbDWF_EXPORT_ENABLE.Checked, tbDWFEXPORT_BLOCKNAME.Text, tbDWFEXPORT_BLOCKLAYER.Text, tbDWFEXPORT_CTBFILENAME.Text, cb_DWFEXPORT_IsTemplate.Checked, tb_CAD_Structure.Text, tb_DWFEXPORT_BlockPath.Text, SelectedFunc)
    End Sub

    Public Sub InsertConfigBeschreibInfo(dt As DataTable)
        Try
            ' An empty table leaves every control as it was. Only the first row is ever read.
            If dt.Rows.Count = 0 Then
                Exit Sub
            End If
            Dim row As DataRow = dt.Rows(0)

            tbCONFIG_ID.Text = row("CONFIG_ID").ToString
            tbCONFIG_NAME1.Text = row("CONFIG_NAME1").ToString
            tbCONFIG_NAME2.Text = row("CONFIG_NAME2").ToString
            cbDWF_EXPORT_ENABLE.Checked = GetBoolean(row("DWFEXPORT_ENABLE"))
            tbDWFEXPORT_BLOCKNAME.Text = row("DWFEXPORT_BLOCKNAME").ToString
            tbDWFEXPORT_BLOCKLAYER.Text = row("DWFEXPORT_BLOCKLAYER").ToString
            tbDWFEXPORT_CTBFILENAME.Text = row("DWFEXPORT_CTBFILENAME").ToString
            cb_DWFEXPORT_IsTemplate.Checked = GetBoolean(row("DwfExport_IsTemplate"))
            tb_CAD_Structure.Text = row("CAD_Structure").ToString
            tb_DWFEXPORT_BlockPath.Text = row("DwfExport_BlockPath").ToString
            ' This text is what InsertSelectedFunc parses, so it must be set before that call.
            tb_Execute_AddFuncs.Text = row("Execute_AddFuncs").ToString


        Catch ex As Exception
            MsgBox("Fehler beim ausfüllen der Informationen: " + vbCrLf + vbCrLf + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
        End Try
    End Sub

    Private Sub bCopy_Click(sender As Object, e As EventArgs) Handles bCopy.Click
        Try
            ' A -1 result is turned into an exception so it shares the error message path below.
            If DBLayer.CopyBeschreib(CInt(tbCONFIG_ID.Text)) = -1 Then
                Throw New Exception("Die Konfiguration konnte nicht kopiert werden!")
            End If
            MsgBox("Kopieren erfolgreich!")
        Catch ex As Exception
            MsgBox("Fehler beim Kopieren der Konfiguration: " + vbCrLf + vbCrLf + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
        End Try
    End Sub

    Public Sub InsertSelectedFunc()
        ' Clear removes the columns as well as the items, so the column is added again.
        lvSelectedFunctions.Clear()
        lvSelectedFunctions.Columns.Add("Funktion")
        lvSelectedFunctions.Columns(0).Width = 130

        Dim arrFuncs() As String
        Dim upper As Integer
        Dim i As Integer

        ' Empty text splits into one empty element, which the check below treats as "no
        ' functions".
        arrFuncs = tb_Execute_AddFuncs.Text.Split(";"c)

        Try
            ' Keys with no match among all functions are dropped. In "3;;7" the empty middle
            ' element matches nothing.
            If Not arrFuncs(0) = "" Then
                upper = arrFuncs.Length - 1

                ' The outer loop follows the stored string, so the selected list keeps the saved
                ' order. Keys must match whole, so ID 1 does not take 12 or 21.
                For i = 0 To upper
                    For Each item As ListViewItem In lvAllFunctions.Items
                        If item.Name = arrFuncs(i) Then
                            lvSelectedFunctions.Items.Add(item.Name, item.Text, "")
                        End If
                    Next
                Next
            End If
        Catch ex As Exception
            MsgBox("Fehler beim ausfüllen der Informationen: " + vbCrLf + vbCrLf + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
        End Try
    End Sub

    Public Sub InsertAllFunc(dt As DataTable)
        lvAllFunctions.Clear()
        lvAllFunctions.Columns.Add("Funktion")
        lvAllFunctions.Columns(0).Width = 130

        Try
            For Each row As DataRow In dt.Rows
                ' Name holds the ID and is the key used by saving, adding and removing. Text is
                ' only the label. If an exception occurs, the rows added so far stay in the list.
                lvAllFunctions.Items.Add(CStr(row("ID")), CStr(row("ADDFUNC_BEZEICHNUNG")), "")
            Next
        Catch ex As Exception
            MsgBox("Fehler beim ausfüllen der Informationen: " + vbCrLf + vbCrLf + ex.ToString, MsgBoxStyle.Information, "Fehler...")
        End Try
    End Sub

    Private Sub tbAddFunc_Click(sender As Object, e As EventArgs) Handles tbAddFunc.Click
        If Not lvAllFunctions.SelectedItems.Count = 0 Then
            ' Only the first selected item is used. The key check keeps each function in the list
            ' at most once.
            If Not lvSelectedFunctions.Items.ContainsKey(lvAllFunctions.SelectedItems.Item(0).Name) Then
                lvSelectedFunctions.Items.Add(lvAllFunctions.SelectedItems.Item(0).Name, lvAllFunctions.SelectedItems.Item(0).Text, lvAllFunctions.SelectedItems.Item(0).ImageKey)
            Else
                MsgBox("Die Funktion ist in der Konfiguration schon vorhanden", MsgBoxStyle.Information, "Information...")
            End If
        Else
            MsgBox("Es wurde keine Funktion ausgewählt", MsgBoxStyle.Exclamation, "Warnung...")
        End If
    End Sub

    Private Sub tbRemoveFunc_Click(sender As Object, e As EventArgs) Handles tbRemoveFunc.Click
        If Not lvSelectedFunctions.SelectedItems.Count = 0 Then
            If lvSelectedFunctions.Items.ContainsKey(lvSelectedFunctions.SelectedItems.Item(0).Name) Then
                ' RemoveByKey removes by Name, so a duplicated key would lose only its first
                ' match.
                lvSelectedFunctions.Items.RemoveByKey(lvSelectedFunctions.SelectedItems.Item(0).Name)
            Else
                MsgBox("Die Funktion ist in der Liste nicht vorhanden", MsgBoxStyle.Information, "Information...")
            End If
        Else
            MsgBox("Es wurde keine Funktion ausgewählt", MsgBoxStyle.Exclamation, "Warnung...")
        End If
    End Sub

    Private Sub tbSelectFuncUp_Click(sender As Object, e As EventArgs) Handles tbSelectFuncUp.Click
        If lvSelectedFunctions.SelectedItems.Count = 0 Then
            Return
        Else
            Dim selIndex As Integer = lvSelectedFunctions.SelectedItems.Item(0).Index
            ' The top item cannot move up.
            If selIndex = 0 Then
                Exit Sub
            End If

            Dim selItem As ListViewItem = lvSelectedFunctions.Items(selIndex)
            lvSelectedFunctions.Items.RemoveAt(selIndex)
            ' For [A,B,C] with C at 2, removing C and inserting it at 1 gives [A,C,B].
            lvSelectedFunctions.Items.Insert(selIndex - 1, selItem)

        End If
    End Sub

    Private Sub tbSelectFuncDown_Click(sender As Object, e As EventArgs) Handles tbSelectFuncDown.Click
        If lvSelectedFunctions.SelectedItems.Count = 0 Then
            Return
        Else
            Dim selIndex As Integer = lvSelectedFunctions.SelectedItems.Item(0).Index
            ' The last item cannot move down.
            If selIndex >= lvSelectedFunctions.Items.Count - 1 Then
                Exit Sub
            End If

            Dim selItem As ListViewItem = lvSelectedFunctions.Items(selIndex)
            lvSelectedFunctions.Items.RemoveAt(selIndex)
            ' After removal the list is one shorter. With B at 1 in [A,B,C], the list becomes
            ' [A,C], and inserting at 2 gives [A,C,B].
            lvSelectedFunctions.Items.Insert(selIndex + 1, selItem)

        End If
    End Sub
End Class
