' A tree node for a trade group, named and labelled by GEWERK_OBERGRUPPE, which keeps its row and
' shows the CleanImage key.
Imports System.Windows.Forms


Public Class TreeNodeGewerkObergruppe
    Inherits TreeNode
    Private m_Row As DataRow

    Public ReadOnly Property Row() As DataRow
        Get
            Return Me.m_Row
        End Get
    End Property

    Public Sub New(ByVal dr As DataRow)
        Me.Name = dr.Item("GEWERK_OBERGRUPPE")
        Me.Text = CStr(dr.Item("GEWERK_OBERGRUPPE"))
        Me.ImageKey = "CleanImage"
        Me.SelectedImageKey = "CleanImage"
        m_Row = dr
    End Sub
End Class
