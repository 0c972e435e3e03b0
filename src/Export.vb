' Collects trades (GEWERK rows), their definitions, the configuration's description rows and its
' add-on functions from the database, and writes them as one XML file with schema to the given
' path. The constructor picks one of three collection paths by ExportType. Each path fills the
' four member tables and then calls WriteExport, and the constructor reports the outcome in a
' message box unless Cloud is set. ExportNonSelection serves both tree-based paths and grows the
' trade and definition tables in place. Import reads the same four table names back.
Imports System.Windows.Forms
Imports ISH.XMLStructure
Imports ISHObjectLibrary
Imports System.Data.SqlClient

Public Class Export
    Public Enum ExportType
        Config = 0
        Selected = 1
        CheckBox = 2
    End Enum


    Private DataSource As ISHDataSource
    Private m_ExportPath As String
    Private m_dtGewerk, m_dtBeschreib, m_dtDefinition, m_dtAddFunc As DataTable


    ''' <summary>
    ''' The tables start empty so that ExportNonSelection can spot a first call by their zero column
    ''' count and take over the schema of the first query result.
    ''' </summary>
    Public Sub New(TreeView As TreeView, configID As Integer, newDBPath As String, Type As ExportType, Optional Cloud As Boolean = False)
        Dim bOK As Boolean = False
        m_ExportPath = newDBPath
        m_dtGewerk = New DataTable()
        m_dtBeschreib = New DataTable()
        m_dtDefinition = New DataTable()
        m_dtAddFunc = New DataTable()
        Select Case Type
            Case ExportType.Config
                bOK = Me.DoExportConfig(configID)
            Case ExportType.CheckBox
                bOK = Me.DoExport(TreeView, configID)
            Case ExportType.Selected
                bOK = Me.DoExportNonSelection(TreeView, configID)
        End Select
        If bOK Then
            If Cloud = False Then MsgBox("Export erfolgreich!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Hinweis...")
        Else
            If Cloud = False Then MsgBox("Export fehlgeschlagen!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis...")
        End If
    End Sub

    ''' <summary>
    ''' m_dtGewerk Spaltenüberschrift erzeugen
    ''' m_dtDefinition Spaltenüberschr erzeugen
    ''' </summary>
    Private Sub ExportNonSelection(tNode As TreeNode, ConfigID As Integer, ByRef dtGewerk As DataTable, ByRef dtDefinition As DataTable)
        Dim bIsUntergruppe = True
        Dim sGewerk_ID = tNode.Name
        ' Level-0 nodes are queried with bIsUntergruppe False and deeper nodes with True. The
        ' node's Name is passed as the key either way.
        If tNode.Level = 0 Then bIsUntergruppe = False

        Dim dtG As DataTable = DBLayer.SelectExportGewerk(bIsUntergruppe, sGewerk_ID)
        ' ByRef matters here: when the member fields are passed, the clone replaces the fields
        ' themselves, so they gain the query's columns; later calls only append rows.
        If dtGewerk.Columns.Count = 0 Then dtGewerk = dtG.Clone()

        For Each row As DataRow In dtG.Rows
            dtGewerk.ImportRow(row)
            ' Every trade returned pulls all of its definitions for the configuration, queried by
            ' that row's GEWERK_ID with -1 as the third argument.
            Dim dtD As DataTable = DBLayer.SelectExportDefinition(ConfigID, CInt(row("GEWERK_ID")), -1)

            If dtDefinition.Columns.Count = 0 Then dtDefinition = dtD.Clone()
            For Each r As DataRow In dtD.Rows
                dtDefinition.ImportRow(r)
            Next
        Next
    End Sub

    Private Function DoExport(TreeView As TreeView, configID As Integer) As Boolean
        m_dtAddFunc = DBLayer.SelectAddFuncByConfigID(configID, False)
        m_dtBeschreib = DBLayer.SelectConfigBeschreib(configID)
        Dim sDone As New HashSet(Of String)

        ' A checked top-level node exports its whole group. Its children are looked at only when
        ' the parent is unchecked, so within this loop a group is not exported both through its
        ' parent and through a child.
        For Each oNode As TreeNode In TreeView.Nodes
            If oNode.Checked = True Then
                ExportNonSelection(oNode, configID, m_dtGewerk, m_dtDefinition)
            Else
                ' Each checked child brings its trade with the trade's definitions, each trade once.
                For Each oUnterNode As TreeNode In oNode.Nodes
                    If oUnterNode.Checked = True AndAlso sDone.Add(oUnterNode.Name) Then ExportNonSelection(oUnterNode, configID, m_dtGewerk, m_dtDefinition)
                Next
            End If
        Next

        WriteExport()
        Return True
    End Function

    Private Function DoExportNonSelection(TreeView As TreeView, configID As Integer) As Boolean
        m_dtBeschreib = DBLayer.SelectConfigBeschreib(configID)
        m_dtAddFunc = DBLayer.SelectAddFuncByConfigID(configID, False)

        ' Only the current SelectedNode is exported, and its Level decides whether it is queried
        ' as a group or as a single trade.
        ExportNonSelection(TreeView.SelectedNode, configID, m_dtGewerk, m_dtDefinition)
        WriteExport()
        Return True
    End Function

    Private Function DoExportConfig(configID As Integer) As Boolean
        m_dtBeschreib = DBLayer.SelectConfigBeschreib(configID)
        ' All definitions of the configuration are loaded first, with -1 passed for both other
        ' arguments.
        m_dtDefinition = DBLayer.SelectExportDefinition(configID, -1, -1)
        m_dtAddFunc = DBLayer.SelectAddFuncByConfigID(configID, False)
        Dim dtGewerk As New DataTable
        Dim sDone As New HashSet(Of String)

        ' Trades are derived from the definitions, so only trades with a definition in this
        ' configuration are exported, each once.
        For Each drD As DataRow In m_dtDefinition.Rows
            If Not sDone.Add(CStr(drD("GEWERK_ID"))) Then Continue For
            ' Each trade is queried as a subgroup by the GEWERK_ID taken from the definition.
            dtGewerk = DBLayer.SelectExportGewerk(True, CStr(drD("GEWERK_ID")))
            If m_dtGewerk.Columns.Count = 0 Then m_dtGewerk = dtGewerk.Clone()
            For Each drG As DataRow In dtGewerk.Rows
                m_dtGewerk.ImportRow(drG)
            Next
        Next

        WriteExport()
        Return True
    End Function

    Private Sub WriteExport()
        ' These names must match the ones Import looks up, because a file lacking any of them is
        ' rejected there.
        m_dtGewerk.TableName = "T_GEWERK"
        m_dtBeschreib.TableName = "T_CONFIG_UEBERNAHME_BESCHREIB"
        m_dtDefinition.TableName = "T_CONFIG_UEBERNAHME_DEFINITION"
        m_dtAddFunc.TableName = "T_ADDFUNC"

        Dim xmlDB As New DataSet
        xmlDB.Tables.Add(m_dtGewerk)
        xmlDB.Tables.Add(m_dtBeschreib)
        xmlDB.Tables.Add(m_dtDefinition)
        xmlDB.Tables.Add(m_dtAddFunc)
        ' WriteSchema stores the column definitions, so Import can rebuild the tables with
        ' ReadSchema; a DataTable can belong to only one DataSet, so the member tables are now
        ' tied to xmlDB.
        xmlDB.WriteXml(m_ExportPath, XmlWriteMode.WriteSchema)
    End Sub
End Class
