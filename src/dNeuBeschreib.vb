''' <summary>
''' Dialog for entering a new description configuration. On load it fills the ID box from GetNewID
''' and marks it green. Leaving the ID box re-checks the ID and colors the box red or green. OK
''' parses the ID into ConfigID, checks that it is free, and calls InsertNeuBeschreib with the form
''' values. The dialog closes with OK only when that insert returns True.
''' </summary>
Public Class dNeuBeschreib
    ''' <summary>
    ''' Written by TryParse on OK; a failed parse leaves it at 0. After an OK result, it holds the
    ''' ID that was passed to InsertNeuBeschreib.
    ''' </summary>
    Public ConfigID As Integer

    Private Sub dNeuBeschreib_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        tbConfigID.Text = GetNewID(MaxID.Beschreib)
        tbConfigID.BackColor = Color.Green
    End Sub

    Private Sub bInsert_Click(sender As Object, e As EventArgs) Handles bInsert.Click
        Dim config_Name As String = tbCONFIG_NAME1.Text
        Dim config_Name2 As String = tbCONFIG_NAME2.Text
        Dim DwfExport_Enable As Boolean = cbDWFEXPORT_ENABLE.Checked
        Dim DwfExport_BlockName As String = tbDWFEXPORT_BLOCKNAME.Text
        Dim DwfExport_BlockLayer As String = tbDWFEXPORT_BLOCKLAYER.Text
        Dim DwfExport_CtbFileName As String = tbDWFEXPORT_CTBFILENAME.Text
        Dim DwfExport_IsTemplate As Boolean = cb_DWFEXPORT_IsTemplate.Checked
        Dim CAD_Structure As String = tb_CAD_Structure.Text
        Dim DwfExport_BlockPath As String = tb_DWFEXPORT_BLOCKPATH.Text
        Dim Execute_AddFuncs As String = tb_Execute_AddFuncs.Text

        ' Empty or non-numeric input is refused with a message; the dialog stays open.
        If Not Integer.TryParse(tbConfigID.Text, ConfigID) Then
            MsgBox("Die CONFIG_ID muss eine ganze Zahl sein.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Fehler...")
            Exit Sub
        End If

        If IsConfigIDNotTaken(ConfigID) Then
            ' If the insert returns False, the dialog stays open, and this method shows no
            ' message.
            If InsertNeuBeschreib(ConfigID, config_Name, config_Name2, DwfExport_Enable, DwfExport_BlockName, DwfExport_BlockLayer, DwfExport_CtbFileName, DwfExport_IsTemplate, CAD_Structure, DwfExport_BlockPath, Execute_AddFuncs) Then
                DialogResult = DialogResult.OK
                Me.Close()
            End If
        Else
            MsgBox("Die CONFIG_ID wurde bereits vergeben, bitte wählen Sie eine andere CONFIG_ID.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Dopplte CONFIG_ID")
        End If
    End Sub

    Private Sub bCancel_Click(sender As Object, e As EventArgs) Handles bCancel.Click

        ' Cancel leaves ConfigID as it was, so callers should only read it after an OK result.
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub tbConfigID_LostFocus(sender As Object, e As EventArgs) Handles tbConfigID.LostFocus
        ' Empty or non-numeric input is only marked red here; OK reports it.
        If Not Integer.TryParse(tbConfigID.Text, Nothing) Then
            tbConfigID.BackColor = Color.Red
        ElseIf Not IsConfigIDNotTaken(tbConfigID.Text) Then
            MsgBox("Die CONFIG_ID wurde bereits vergeben, bitte wählen Sie eine andere CONFIG_ID.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Dopplte CONFIG_ID")
            tbConfigID.BackColor = Color.Red
        Else
            tbConfigID.BackColor = Color.Green
        End If

    End Sub
End Class
