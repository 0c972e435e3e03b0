Imports Microsoft.VisualBasic.CompilerServices

Public Class dNeuDefinition

    ''' <summary>
    ''' Shared: handlers subscribe on the class and hear every instance.
    ''' </summary>
    Public Shared Event Reload(ByVal ConfigID As Integer, ByVal ID As Integer, ByVal GewerkID As Integer)

    Private m_Config_ID As Integer
    Private m_ID As Integer

    Public Sub New(ByVal config_id As Integer)
        InitializeComponent()

        'Aktuelle ID holen und mit Eigenschaft referenzieren
        m_ID = Functions.GetNewID(DBLayer.MaxID.Definition)
        m_Config_ID = config_id
    End Sub

    Private Sub bCancle_Click(sender As Object, e As EventArgs) Handles bCancle.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub bOK_Click(sender As Object, e As EventArgs) Handles bOK.Click
        ' Without a trade the dialog stays open.
        If gcbGewerk.SelectedValue Is Nothing Then
            MsgBox("Bitte wählen Sie ein Gewerk aus.", MsgBoxStyle.Exclamation, "Fehler...")
            Exit Sub
        End If
        ' Saved before Reload so listeners that reload find the new row.
        DBLayer.InsertNeuDefinition(m_ID, CType(gcbGewerk.SelectedValue, Int32), m_Config_ID)

        RaiseEvent Reload(m_Config_ID, m_ID, CType(gcbGewerk.SelectedValue, Int32))

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
