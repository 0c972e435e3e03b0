' Builds and runs a parameterized UPDATE or INSERT for one table through an ISHDataSource. Callers
' first register value columns with AddDataParameter and, for updates, filter columns with
' AddWhereParameter. They then call PerformUpdate or PerformInsert, which turn the collected
' field, parameter and value triples into SQL text and a matching parameter list.
Imports ISH.XMLStructure

Public Class InsertUpateManager
    Private m_ds As ISHDataSource
    Private m_TableName As String

    Public Class ParamaterWrapper
        Public FieldName As String
        Public ParamName As String
        Public Value As Object
    End Class

    ''' <summary>
    ''' Both collections are keyed by parameter name, so adding the same name twice throws from
    ''' Dictionary.Add.
    ''' </summary>
    Private m_DataParameters As New Dictionary(Of String, ParamaterWrapper)
    Private m_WhereParameters As New Dictionary(Of String, ParamaterWrapper)

    Public ReadOnly Property DataParameters As Dictionary(Of String, ParamaterWrapper)
        Get
            Return m_DataParameters
        End Get
    End Property

    Public ReadOnly Property WhereParameters As Dictionary(Of String, ParamaterWrapper)
        Get
            Return m_WhereParameters
        End Get
    End Property

    Public Sub New(ds As ISHDataSource, TableName As String)
        m_ds = ds
        m_TableName = TableName
    End Sub

    Public Sub AddDataParameter(Field As String, Value As Object)
        AddDataParameter(Field, Field.ToLower, Value)
    End Sub

    Public Sub AddDataParameter(Field As String, Param As String, Value As Object)
        ' A Nothing value is sent as DBNull, so the column is written as SQL NULL.
        If Value Is Nothing Then Value = DBNull.Value

        m_DataParameters.Add(Param, New ParamaterWrapper() With {.FieldName = Field, .ParamName = Param, .Value = Value})
    End Sub

    Public Sub AddWhereParameter(Field As String, Value As Object)
        AddWhereParameter(Field, Field.ToLower, Value)
    End Sub

    Public Sub AddWhereParameter(Field As String, Param As String, Value As Object)

        ' Nothing is rejected here instead of being turned into DBNull as data values are.
        If Value Is Nothing Then Throw New InvalidOperationException("Where parameter cannot be null")

        m_WhereParameters.Add(Param, New ParamaterWrapper() With {.FieldName = Field, .ParamName = Param, .Value = Value})

    End Sub

    Public Function PerformUpdate() As Boolean

        Dim params As New List(Of Data.Common.DbParameter)
        ' Each dot-separated part of the table name is bracketed, so "dbo.Definition" becomes
        ' [dbo].[Definition].
        Dim sql As String = "UPDATE [" + Join(m_TableName.Split("."), "].[") + "] SET "
        For Each dp In m_DataParameters.Values
            sql = sql + "[" + dp.FieldName + "]=@" + dp.ParamName + ", "
            params.Add(m_ds.GetNewParameter(dp.ParamName, dp.Value))
        Next
        ' TrimEnd strips every trailing comma and space character, which removes the separator
        ' after the last assignment.
        sql = sql.TrimEnd(", ".ToCharArray)
        sql = sql + vbCrLf + "WHERE "

        For Each dp In m_WhereParameters.Values
            sql = sql + "[" + dp.FieldName + "]=@" + dp.ParamName + " AND "
            params.Add(m_ds.GetNewParameter(dp.ParamName, dp.Value))
        Next
        ' With where fields Config_ID and ID, the text ends "[Config_ID]=@config_id AND [ID]=@id"
        ' once the final " AND " is cut off.
        If sql.EndsWith(" AND ") Then sql = sql.Substring(0, sql.Length - " AND ".Length)
        Return m_ds.ExcecuteNonQuery(sql, params.ToArray)
    End Function

    Public Function PerformInsert() As Boolean
        m_ds.GetColumns("[ISHFM_TEST].[" + m_TableName.Split(".")(0) + "].[" + m_TableName.Split(".")(0) + "]")

        Dim params As New List(Of Data.Common.DbParameter)
        Dim sqlb As String = "INSERT INTO [" + Join(m_TableName.Split("."), "].[") + "]  ("
        Dim sqle As String = " VALUES ("
        ' Columns and placeholders are appended in the same pass over one dictionary, so their
        ' positions line up with each other and with params.
        For Each dp In m_DataParameters.Values
            sqlb = sqlb + "[" + dp.FieldName + "], "
            sqle = sqle + "@" + dp.ParamName + ", "
            params.Add(m_ds.GetNewParameter(dp.ParamName, dp.Value))
        Next
        sqlb = sqlb.TrimEnd(", ".ToCharArray)
        sqle = sqle.TrimEnd(", ".ToCharArray)
        sqlb = sqlb + ")" + sqle + ")"

        Return m_ds.ExcecuteNonQuery(sqlb, params.ToArray)
    End Function

End Class
