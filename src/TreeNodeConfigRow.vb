' A tree node for one trade row that keeps the row, takes GEWERK_ID as its Name (the key Export
' queries by), and picks its image key from the row's symbol file.
Imports System.Drawing
Imports System.Windows.Forms
Imports System.IO

Public Class TreeNodeConfigRow
    Inherits TreeNode

    Private m_Row As DataRow

    Public ReadOnly Property Row() As DataRow
        Get
            Return Me.m_Row
        End Get
    End Property

    Public Sub New(ByVal dr As DataRow)
        Dim XML_StdSymb As String = "CleanImage"
        ' Only rows with IS_POINT equal to -1 get a symbol lookup, and null path or file columns
        ' are overwritten with empty strings in the row itself. The file is tried first in the
        ' row's symbol folder and then in Functions.ImgPath, which turns the node orange; if
        ' neither exists, the key stays CleanImage and the node turns red.
        If dr.Item("IS_POINT") = -1 Then
            If IsDBNull(dr.Item("XML_SymbolPath")) Then dr.Item("XML_SymbolPath") = ""
            If IsDBNull(dr.Item("XML_StdSymb")) Then dr.Item("XML_StdSymb") = ""

            Dim sPath As String = dr.Item("XML_SymbolPath")
            Dim sFile As String = dr.Item("XML_StdSymb")

            If IO.File.Exists(sPath & "\" & sFile) Then
                XML_StdSymb = sFile
            ElseIf IO.File.Exists(Functions.ImgPath & "\" & sFile) Then
                XML_StdSymb = sFile
                Me.BackColor = Color.Orange
                Me.ToolTipText = "Das XML_Symbol wurde im Ordner ""ELDATIA\img"" gefunden!"
            End If

            If XML_StdSymb = "CleanImage" Then
                Me.BackColor = Color.Red
                Me.ToolTipText = "Es konnte kein XML_Symbol gefunden werden!"
            End If
        End If

        Me.Name = dr.Item("GEWERK_ID")
        Me.Text = CStr(dr.Item("GEWERK_UNTERGRUPPE"))
        Me.Tag = dr.Item("ID")
        Me.ImageKey = XML_StdSymb
        Me.SelectedImageKey = XML_StdSymb
        m_Row = dr
    End Sub

End Class
