''' <summary>
''' A user control for viewing and editing the add-function records that belong to one
''' configuration. Setting ConfigID fills cbAddFunc with that configuration's records, and each
''' selection change loads the chosen record into the fields through SetNewText. SetCurrentText then
''' stores every field's loaded value in its Tag as a baseline. CheckChange compares the fields
''' against those Tags and colours the ones that differ. bSave writes the fields through DBLayer,
''' then resets the colours and the baseline and reloads the list. DoSave asks the user what to do
''' when changes are pending.
''' </summary>
Public Class ucConfigAddFunc

    Private m_ConfigID As Integer

    Public Property ConfigID() As Integer
        Get
            Return m_ConfigID
        End Get
        Set(value As Integer)
            m_ConfigID = value
            ' The list reloads on every assignment, even when the value is unchanged. The
            ' configuration ID goes in with False, while SetNewText passes the selected entry's
            ' value with True and reads only the first row it gets back.
            InsertAddFuncInfo(DBLayer.SelectAddFuncByConfigID(m_ConfigID, False))
        End Set
    End Property

#Region "Text Befüllen"
    Public Sub InsertAddFuncInfo(dt As DataTable)
        Try
            Dim dtGewerkIDs As DataTable = DBLayer.SelectGewerkIDs()

            If dtGewerkIDs IsNot Nothing Then
                gcbBASISGEWERK.DataSource = dtGewerkIDs
                ' The target combo gets a copy because combos bound to the same DataTable share
                ' one binding position, so choosing one Gewerk would also move the other.
                gcbZIELGEWERK.DataSource = dtGewerkIDs.Copy
            End If


            ' Assigning the DataSource can raise SelectedIndexChanged, which runs SetNewText and
            ' fills the fields before the baseline below is taken.
            cbAddFunc.DataSource = dt

            SetCurrentText()
        Catch ex As Exception
            MsgBox("Fehler beim ausfüllen der Informationen: " & vbCrLf & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
        End Try

    End Sub

    Public Sub SetNewText()
        Try
            ' Only five text boxes are cleared; the combos and both destination boxes keep their
            ' old values if no row is found.
            ClearText()

            Dim dt As DataTable = DBLayer.SelectAddFuncByConfigID(CInt(cbAddFunc.SelectedValue), True)

            If dt.Rows.Count = 0 Then
                ' This returns with the fields cleared and without updating the Tag baseline.
                Return
            End If

            Dim dr As DataRow = dt.Rows.Item(0)
            tbID.Text = dr.Item("ID").ToString
            ' The configuration combo gets the value as a string, while the two Gewerk combos
            ' below get the raw column value.
            ccbConfigID.SelectedValue = dr.Item("CONFIG_ID").ToString
            tbBEZEICHNUNG.Text = dr.Item("ADDFUNC_BEZEICHNUNG").ToString
            tbNAME.Text = dr.Item("ADDFUNC_FUNCNAME").ToString

            gcbBASISGEWERK.SelectedValue = dr.Item("ADDFUNC_BASISGEWERK")
            gcbZIELGEWERK.SelectedValue = dr.Item("ADDFUNC_ZIELGEWERK")
            tbATTRIBUT.Text = dr.Item("ADDFUNC_REPLACEATTRIBUTE").ToString
            tbBESCHREIBUNG.Text = dr.Item("ADDFUNC_DESCRIPTION").ToString
            tb_ADDFUNC_DESTINATIONBLOCK.Text = dr.Item("ADDFUNC_DESTINATIONBLOCK").ToString
            tb_ADDFUNC_DESTINATIONLAYER.Text = dr.Item("ADDFUNC_DESTINATIONLAYER").ToString


            ' The baseline now equals the loaded record, so CheckChange reports no change until
            ' the user edits something.
            SetCurrentText()
        Catch ex As Exception
            MsgBox("Fehler beim ausfüllen der Informationen: " & vbCrLf & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
        End Try

    End Sub

    Private Sub ClearText()
        tbID.Text = String.Empty
        tbBEZEICHNUNG.Text = String.Empty
        tbNAME.Text = String.Empty
        tbATTRIBUT.Text = String.Empty
        tbBESCHREIBUNG.Text = String.Empty
    End Sub

    Private Sub SetCurrentText()
        tbID.Tag = tbID.Text
        ccbConfigID.Tag = ccbConfigID.SelectedValue
        tbBEZEICHNUNG.Tag = tbBEZEICHNUNG.Text
        tbNAME.Tag = tbNAME.Text
        gcbBASISGEWERK.Tag = gcbBASISGEWERK.SelectedValue
        gcbZIELGEWERK.Tag = gcbZIELGEWERK.SelectedValue
        tbATTRIBUT.Tag = tbATTRIBUT.Text
        tbBESCHREIBUNG.Tag = tbBESCHREIBUNG.Text
        tb_ADDFUNC_DESTINATIONBLOCK.Tag = tb_ADDFUNC_DESTINATIONBLOCK.Text
        tb_ADDFUNC_DESTINATIONLAYER.Tag = tb_ADDFUNC_DESTINATIONLAYER.Text
    End Sub

    Private Sub SetColor()
        ' The loop covers only direct children of the control, and it undoes the highlighting
        ' painted by CheckChange.
        For Each cntrl In Me.Controls
            If TypeOf (cntrl) Is TextBox Then
                cntrl.backcolor = Color.FromName("Window")
            ElseIf TypeOf (cntrl) Is ucCombobox Then
                cntrl.backcolor = Color.Transparent
            End If
        Next
    End Sub
#End Region

#Region "Save/Neu text"
    Private Sub bSave_Click(sender As Object, e As EventArgs) Handles bSave.Click
        Try
            ' The record to update is identified by the entry selected in cbAddFunc, not by tbID.
            Dim id As Integer = CInt(cbAddFunc.SelectedValue)
            Dim configid As Integer = CInt(ccbConfigID.SelectedValue)
            Dim bez As String = tbBEZEICHNUNG.Text
            Dim name As String = tbNAME.Text
            Dim basis As Integer = CInt(gcbBASISGEWERK.SelectedValue)
            Dim ziel As Integer = CInt(gcbZIELGEWERK.SelectedValue)
            Dim attribut As String = tbATTRIBUT.Text
            Dim besc As String = tbBESCHREIBUNG.Text

            ' The destination layer is passed before the destination block, the reverse of the
            ' order in which they are read in SetNewText.
            If DBLayer.UpdateAddFunc(id, configid, bez, name, basis, ziel, attribut, besc, tb_ADDFUNC_DESTINATIONLAYER.Text, tb_ADDFUNC_DESTINATIONBLOCK.Text) Then
                SetColor()
                SetCurrentText()

                ' The reload reassigns the list's DataSource, which can trigger SetNewText again
                ' and refill the fields from the saved row.
                InsertAddFuncInfo(DBLayer.SelectAddFuncByConfigID(m_ConfigID, False))

                MsgBox("Speichern erfolgreich!", MsgBoxStyle.Information)
            Else
                MsgBox("Speichern fehlgeschlagen!", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub bNeuBeschreib_Click(sender As Object, e As EventArgs) Handles bNeuBeschreib.Click
        Dim dd As New dNeuAddFunc(m_ConfigID)
        If dd.ShowDialog = DialogResult.OK Then
            InsertAddFuncInfo(DBLayer.SelectAddFuncByConfigID(m_ConfigID, False))

            ' After the dialog closes with OK, the entry with the highest AddFunc ID, read from
            ' the first cell of SelectMaxID's result, is selected.
            Dim id As Integer = CInt(DBLayer.SelectMaxID(DBLayer.MaxID.AddFunc).Rows(0).Item(0))
            cbAddFunc.SelectedValue = id
        End If
    End Sub
#End Region

#Region "Combobox Events"

    Private Sub cbAddFunc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbAddFunc.SelectedIndexChanged
        ' Each selection change refills the fields and the baseline, so any unsaved edits in the
        ' fields are overwritten.
        SetNewText()
    End Sub

#End Region

#Region "Check"
    'Überprüft auf Änderung des Textes
    Public Function CheckChange() As Boolean

        ' The Tag and the current value are compared with a late-bound <> on objects. This code
        ' only sets colours and never resets them, so a field that is edited and then changed back
        ' stays coloured until SetColor runs.
        If tbID.Tag <> tbID.Text Then
            tbID.BackColor = Functions.ShowChangeColor
        End If
        If ccbConfigID.Tag <> ccbConfigID.SelectedValue Then
            ccbConfigID.BackColor = Functions.ShowChangeColor
        End If
        If tbBEZEICHNUNG.Tag <> tbBEZEICHNUNG.Text Then
            tbBEZEICHNUNG.BackColor = Functions.ShowChangeColor
        End If
        If tbNAME.Tag <> tbNAME.Text Then
            tbNAME.BackColor = Functions.ShowChangeColor
        End If
        If gcbBASISGEWERK.Tag <> gcbBASISGEWERK.SelectedValue Then
            gcbBASISGEWERK.BackColor = Functions.ShowChangeColor
        End If
        If gcbZIELGEWERK.Tag <> gcbZIELGEWERK.SelectedValue Then
            gcbZIELGEWERK.BackColor = Functions.ShowChangeColor
        End If
        If tbATTRIBUT.Tag <> tbATTRIBUT.Text Then
            tbATTRIBUT.BackColor = Functions.ShowChangeColor
        End If
        If tbBESCHREIBUNG.Tag <> tbBESCHREIBUNG.Text Then
            tbBESCHREIBUNG.BackColor = Functions.ShowChangeColor
        End If
        If tb_ADDFUNC_DESTINATIONBLOCK.Tag <> tb_ADDFUNC_DESTINATIONBLOCK.Text Then
            tb_ADDFUNC_DESTINATIONBLOCK.BackColor = Functions.ShowChangeColor
        End If
        If tb_ADDFUNC_DESTINATIONLAYER.Tag <> tb_ADDFUNC_DESTINATIONLAYER.Text Then
            tb_ADDFUNC_DESTINATIONLAYER.BackColor = Functions.ShowChangeColor
        End If


        ' The result is taken from the colours: if tbNAME changed from "A" to "B", it is coloured
        ' above, this loop finds it, and the function returns False.
        For Each cntrl As Control In Me.Controls
            If TypeOf (cntrl) Is TextBox Or TypeOf (cntrl) Is ucCombobox Then
                If cntrl.BackColor = Functions.ShowChangeColor Then
                    Return False
                End If
            End If
        Next
        Return True
    End Function

    'Fragt ob bei einer Änderung gespeichert werden soll oder nicht
    Public Function DoSave() As Boolean
        ' True lets the caller go on: Yes saves, No discards by resetting colours and baseline.
        ' Cancel returns False, and so does Yes when the save failed and the changes remain.
        DoSave = False
        Select Case MsgBox("Es wurden Änderungen vorgenommen die noch nicht gespeichert wurden!" & vbCrLf _
                    & "Wollen Sie die Änderungen speichern?", MsgBoxStyle.YesNoCancel, "Speichern?")

            Case MsgBoxResult.Yes
                ' PerformClick runs bSave_Click before the next line, so CheckChange sees the
                ' state after the save attempt.
                bSave.PerformClick()
                DoSave = CheckChange()
            Case MsgBoxResult.Cancel
                DoSave = False
            Case Else
                SetColor()
                SetCurrentText()
                DoSave = True
        End Select
    End Function
#End Region
End Class
