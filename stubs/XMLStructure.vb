' Stand-in for the ISH.XMLStructure data-access library (SQL Server and Access): hands the given
' SQL to a SQLite file through Mono.Data.Sqlite. Only the members the editor calls are here.

Namespace ISH.XMLStructure

    Public MustInherit Class ISHDataSource
        Private m_Connection As SqliteConnection

        ''' <summary>The path of the SQLite file that stands in for the database.</summary>
        Protected MustOverride ReadOnly Property DatabaseFile As String

        Public ReadOnly Property Connection As DbConnection
            Get
                If m_Connection Is Nothing Then
                    m_Connection = New SqliteConnection("Data Source=" & DatabaseFile & ";FailIfMissing=True")
                End If
                Return m_Connection
            End Get
        End Property

        Public ReadOnly Property ConnOpen As Boolean
            Get
                Return m_Connection IsNot Nothing AndAlso m_Connection.State = ConnectionState.Open
            End Get
        End Property

        ''' <summary>A failed open leaves ConnOpen False; the caller reports it.</summary>
        Public Sub OpenConnection()
            If ConnOpen Then Return
            Try
                Connection.Open()
                Prepare()
            Catch ex As Exception
                Connection.Close()
            End Try
        End Sub

        ''' <summary>Runs once after each open, before any of the caller's SQL.</summary>
        Protected Overridable Sub Prepare()
        End Sub

        Public Sub CloseConnection()
            If m_Connection IsNot Nothing Then m_Connection.Close()
        End Sub

        Public Function RunQuery(sql As String) As DataTable
            Return Execute(sql)
        End Function

        ''' <summary>The given column of the first row, or Nothing when there is no row.</summary>
        Public Function GetValue(sql As String, column As Object) As Object
            Dim table = Execute(sql)
            If table.Rows.Count = 0 Then Return Nothing
            Return table.Rows(0)(column)
        End Function

        ''' <summary>True when the statement changed no row, False when it changed some.</summary>
        Public Function ExcecuteNonQuery(sql As String, ParamArray parameters() As DbParameter) As Boolean
            Using cmd = Command(sql, parameters)
                Return cmd.ExecuteNonQuery() = 0
            End Using
        End Function

        ''' <summary>Booleans are bound as the -1/0 the code writes for flags.</summary>
        Public Function GetNewParameter(name As String, value As Object) As DbParameter
            If TypeOf value Is Boolean Then value = CInt(value)
            Return New SqliteParameter("@" & name, value)
        End Function

        ''' <summary>The columns of the table named last in a dotted, bracketed name; none for an unknown table.</summary>
        Public Function GetColumns(name As String) As DataTable
            Dim table = name.Split("."c).Last().Trim("["c, "]"c)
            Return Execute("select name from pragma_table_info(@table)", GetNewParameter("table", table))
        End Function

        Protected Function Execute(sql As String, ParamArray parameters() As DbParameter) As DataTable
            Dim table As New DataTable
            Using adapter As New SqliteDataAdapter(Command(sql, parameters))
                adapter.Fill(table)
            End Using
            Return table
        End Function

        ''' <summary>
        ''' Opens the connection when needed and adapts the two T-SQL spellings SQLite lacks:
        ''' isnull( and string concatenation with +.
        ''' </summary>
        Private Function Command(sql As String, parameters() As DbParameter) As SqliteCommand
            OpenConnection()
            sql = Regex.Replace(sql, "isnull\(", "ifnull(", RegexOptions.IgnoreCase).Replace("+ '", "|| '")
            Dim cmd As New SqliteCommand(sql, Connection)
            If parameters IsNot Nothing Then cmd.Parameters.AddRange(parameters)
            Return cmd
        End Function
    End Class

    ''' <summary>
    ''' SQL Server: the database is the file &lt;database&gt;.db in the folder &lt;server&gt;. The stand-in has no
    ''' logins; User, PassWd and IntegratedSecurityBool are kept only.
    ''' </summary>
    Public Class ISHSqlServerDS
        Inherits ISHDataSource

        ''' <summary>The schema that DBLayer.GetTablesShema looks for in sys.schemas.</summary>
        Private Const Schema As String = "ELDATIA"
        Private m_File As String

        Public Property User As String
        Public Property PassWd As String
        Public Property IntegratedSecurityBool As Boolean

        Public Sub New(server As String, database As String)
            m_File = Path.Combine(server, database & ".db")
        End Sub

        Protected Overrides ReadOnly Property DatabaseFile As String
            Get
                Return m_File
            End Get
        End Property

        ''' <summary>
        ''' The same file again under the schema name, and a sys database naming that schema, so that
        ''' the schema-qualified SQL runs unchanged.
        ''' </summary>
        Protected Overrides Sub Prepare()
            Execute("attach database @file as " & Schema, GetNewParameter("file", m_File))
            Execute("attach database ':memory:' as sys")
            Execute("create table sys.schemas (name nvarchar)")
            Execute("insert into sys.schemas (name) values (@name)", GetNewParameter("name", Schema))
        End Sub
    End Class

    ''' <summary>Access: AccessMDB is the path of the stand-in's database file.</summary>
    Public Class ISHAccessDS
        Inherits ISHDataSource

        Public Property AccessMDB As String

        Protected Overrides ReadOnly Property DatabaseFile As String
            Get
                Return AccessMDB
            End Get
        End Property
    End Class

End Namespace
