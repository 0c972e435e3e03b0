' Reads an exported XML file back into four tables, sets aside rows whose keys already exist in
' the database, asks the user through dImportOverwrite when any such rows were found, and inserts
' the remaining rows. The constructor runs GetImport, which loads and checks the file and then
' calls DoImport for the comparison and insertion, and it shows a success or failure message.
' Matching rows are moved from the member tables into local conflict tables, so by the time
' InsertImport runs the member tables hold only rows without a database match.
Imports System.IO
Imports System.Windows.Forms
Imports System.Xml
Imports ISH.XMLStructure
Imports ISHObjectLibrary
Imports System.Data.SqlClient

Public Class Import
    Private DataSource As ISHDataSource
    Private m_ImportDBPath As String
    Private m_ConfigID As Integer
    Private m_dtGewerk, m_dtBeschreib, m_dtDefinition, m_dtAddFunc As DataTable

    Public Sub New(ImportDBPath As String, Config_ID As Integer)
        m_dtGewerk = New DataTable()
        m_dtBeschreib = New DataTable()
        m_dtDefinition = New DataTable()
        m_dtAddFunc = New DataTable()
        m_ImportDBPath = ImportDBPath
        If Me.GetImport() Then
            MsgBox("Import erfolgreich!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
        Else
            MsgBox("Import fehlgeschlagen!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Makes one DBLayer.InsertImport call per row, in row order; an empty table causes no call.
    ''' </summary>
    Private Sub InsertImport(dt As DataTable, DbTable As String)
        If Not dt.Rows.Count = 0 Then
            For Each r In dt.Rows
                DBLayer.InsertImport(CType(r, DataRow), DbTable)
            Next
        End If
    End Sub

    Private Function GetImport() As Boolean
        m_dtBeschreib = Nothing
        m_dtDefinition = Nothing
        m_dtGewerk = Nothing
        m_dtAddFunc = Nothing

        Dim xmlDB As New DataSet

        Dim settings As New XmlReaderSettings()
        ' With DTD processing prohibited and no resolver set, the reader fetches no external
        ' entities or referenced resources while parsing.
        settings.DtdProcessing = DtdProcessing.Prohibit
        settings.XmlResolver = Nothing
        Using reader As XmlReader = XmlReader.Create(m_ImportDBPath, settings)
            xmlDB.ReadXml(reader, XmlReadMode.ReadSchema)
        End Using

        ' DataSet.Tables returns Nothing for a missing name, so a file lacking any of the four
        ' exported tables makes the import fail before the database is touched.
        m_dtGewerk = xmlDB.Tables("T_GEWERK")
        m_dtDefinition = xmlDB.Tables("T_CONFIG_UEBERNAHME_DEFINITION")
        m_dtBeschreib = xmlDB.Tables("T_CONFIG_UEBERNAHME_BESCHREIB")
        m_dtAddFunc = xmlDB.Tables("T_ADDFUNC")

        If m_dtBeschreib Is Nothing Or m_dtDefinition Is Nothing Or m_dtGewerk Is Nothing Or m_dtAddFunc Is Nothing Then
            Return False
        End If

        If Not DoImport() Then Return False
        Return True
    End Function

    Private Function DoImport() As Boolean
        Dim dtAllBeschreib As DataTable = DBLayer.SelectAllBeschreib
        Dim dtAllDefinition As DataTable = DBLayer.SelectAllDefinition
        Dim dtAllGewerk As DataTable = DBLayer.SelectAllGewerk
        Dim dtAllAddFunc As DataTable = DBLayer.SelectAddFunc
        Dim dtBeschreib As New DataTable
        Dim dtDefinition As New DataTable
        Dim dtGewerk As New DataTable
        Dim dtAddFunc As New DataTable

        ' Rows read from XML are in the Added state. Accepting them first makes them Unchanged, so
        ' the later Delete followed by AcceptChanges removes each matched row from its collection.
        m_dtBeschreib.AcceptChanges()
        m_dtDefinition.AcceptChanges()
        m_dtGewerk.AcceptChanges()
        m_dtAddFunc.AcceptChanges()

        ' The clones share the file's schema and receive the rows that collide with database rows.
        dtBeschreib = m_dtBeschreib.Clone
        dtDefinition = m_dtDefinition.Clone
        dtGewerk = m_dtGewerk.Clone
        dtAddFunc = m_dtAddFunc.Clone

        ' For each database description row, the imported rows are scanned backwards because
        ' removing a matched row shifts the indexes of the rows after it. Example: the database
        ' holds CONFIG_ID 5 and the file holds rows for 5 and 7, so row 5 moves to dtBeschreib and
        ' only row 7 stays for insertion.
        For Each drBeschreib As DataRow In dtAllBeschreib.Rows
            For i As Integer = m_dtBeschreib.Rows.Count - 1 To 0 Step -1
                Dim dr As DataRow = m_dtBeschreib.Rows(i)
                Try
                    ' A null key on either side skips the pair, so such an imported row stays in
                    ' the import.
                    If drBeschreib.Item("CONFIG_ID") Is DBNull.Value Or dr.Item("CONFIG_ID") Is DBNull.Value Then
                        Continue For
                    End If
                    If drBeschreib.Item("CONFIG_ID") = dr.Item("CONFIG_ID") Then
                        dtBeschreib.ImportRow(dr)
                        dr.Delete()
                        dr.AcceptChanges()
                        m_dtBeschreib.AcceptChanges()
                    End If
                Catch ex As System.Data.DeletedRowInaccessibleException
                End Try
            Next
        Next

        ' A definition collides only when both CONFIG_ID and GEWERK_ID equal those of a database
        ' row.
        For Each drDefinition As DataRow In dtAllDefinition.Rows
            For i As Integer = m_dtDefinition.Rows.Count - 1 To 0 Step -1
                Dim dr As DataRow = m_dtDefinition.Rows(i)
                Try
                    If drDefinition.Item("CONFIG_ID") Is DBNull.Value Or dr.Item("CONFIG_ID") Is DBNull.Value Or drDefinition.Item("GEWERK_ID") Is DBNull.Value Or dr.Item("GEWERK_ID") Is DBNull.Value Then
                        Continue For
                    End If
                    If drDefinition.Item("CONFIG_ID") = dr.Item("CONFIG_ID") And drDefinition.Item("GEWERK_ID") = dr.Item("GEWERK_ID") Then
                        dtDefinition.ImportRow(dr)
                        dr.Delete()
                        dr.AcceptChanges()
                        m_dtDefinition.AcceptChanges()
                    End If
                Catch ex As System.Data.DeletedRowInaccessibleException

                End Try
            Next
        Next

        ' Trades collide on GEWERK_ID alone, whatever the configuration.
        For Each drGewerk As DataRow In dtAllGewerk.Rows
            For i As Integer = m_dtGewerk.Rows.Count - 1 To 0 Step -1
                Dim dr As DataRow = m_dtGewerk.Rows(i)
                Try
                    If drGewerk.Item("GEWERK_ID") Is DBNull.Value Or dr.Item("GEWERK_ID") Is DBNull.Value Then
                        Continue For
                    End If
                    If drGewerk.Item("GEWERK_ID") = dr.Item("GEWERK_ID") Then
                        dtGewerk.ImportRow(dr)
                        dr.Delete()
                        dr.AcceptChanges()
                        m_dtGewerk.AcceptChanges()
                    End If
                Catch ex As System.Data.DeletedRowInaccessibleException
                End Try
            Next
        Next

        ' Add-on functions collide on CONFIG_ID, as description rows do.
        For Each drAddFunc As DataRow In dtAllAddFunc.Rows
            For i As Integer = m_dtAddFunc.Rows.Count - 1 To 0 Step -1
                Dim dr As DataRow = m_dtAddFunc.Rows(i)
                Try
                    If drAddFunc.Item("CONFIG_ID") Is DBNull.Value Or dr.Item("CONFIG_ID") Is DBNull.Value Then
                        Continue For
                    End If
                    If drAddFunc.Item("CONFIG_ID") = dr.Item("CONFIG_ID") Then
                        dtAddFunc.ImportRow(dr)
                        m_dtAddFunc.BeginLoadData()
                        dr.Delete()
                        dr.AcceptChanges()
                        m_dtAddFunc.AcceptChanges()
                    End If
                Catch ex As DeletedRowInaccessibleException
                End Try
            Next
        Next

        ' With no collisions res stays Yes, and the import proceeds without a dialog.
        Dim res As DialogResult = DialogResult.Yes
        If dtBeschreib.Rows.Count <> 0 OrElse dtDefinition.Rows.Count <> 0 OrElse dtGewerk.Rows.Count <> 0 OrElse dtAddFunc.Rows.Count <> 0 Then
            Dim d As New dImportOverwrite()
            ' The dialog receives copies, so it works on its own tables rather than on the local
            ' conflict tables.
            d.dtAddFunc = dtAddFunc.Copy
            d.dtBeschreib = dtBeschreib.Copy
            d.dtDefinition = dtDefinition.Copy
            d.dtGewerk = dtGewerk.Copy

            If dtBeschreib.Rows.Count <> 0 Then
                ' ConfigID is set only when a description row collided, and it is taken from the
                ' first such row.
                d.ConfigID = CInt(dtBeschreib.Rows(0)("CONFIG_ID"))
            End If

            res = d.ShowDialog
        End If
        ' Only rows left in the member tables are inserted, in the fixed order add-on functions,
        ' trades, definitions, descriptions. Any other dialog result inserts nothing and reports
        ' failure.
        If res = DialogResult.Yes Then
            InsertImport(m_dtAddFunc, DBLayer.cT_ADDFUNC)
            InsertImport(m_dtGewerk, DBLayer.cT_GEWERK)
            InsertImport(m_dtDefinition, DBLayer.cT_CONFIG_UEBERNAHME_DEFINITION)
            InsertImport(m_dtBeschreib, DBLayer.cT_CONFIG_UEBERNAHME_BESCHREIB)
            Return True
        Else
            Return False
        End If

    End Function

End Class
