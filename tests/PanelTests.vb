''' <summary>The panel's jobs, run through ucConfigMain as the example joins it.</summary>
Public Class PanelTests

    <Fact>
    Public Sub Start_fills_picker_tree_and_tabs()
        Dim db As New TestDb
        Using h As New Host(db)
            Assert.Equal({"Standard (Variante A)", "Zweite"}, h.Panel.cb_Beschreib.Items.Cast(Of DataRowView).Select(Function(r) CStr(r("Display"))))
            Assert.Equal({"Elektro", "Sanitaer"}, h.Tree.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            Assert.Equal({"Leuchten", "Steckdosen"}, h.Tree.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            Assert.Equal("Standard", h.Panel.UcConfig_Konfiguration.tbCONFIG_NAME1.Text)
            Assert.Equal({"Verschieben", "Kopieren"}, h.Panel.UcConfig_Konfiguration.lvSelectedFunctions.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
            Assert.Equal("Kopieren", h.Panel.UcConfig_Funktionen.tbBEZEICHNUNG.Text)
        End Using
    End Sub
End Class
