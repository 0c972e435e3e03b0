' Wraps all database access for configurations, their definition rows, trades (Gewerk), geometry
' type lists and additional functions. Everything is Shared and goes through the one DataSource.
' GetTablesShema or InitTablesnames should run first so that the cT_ table names carry a schema
' prefix. Reads build SQL text and return DataTables, some with an added Display column for lists.
' Writes go through InsertUpateManager with column name and value pairs, and deletes go through
' ExcecuteNonQuery. Most methods catch errors, show a message box and return Nothing or False,
' while CheckID, GetNewConfigID, CopyBeschreib and GetTablesShema let exceptions reach the caller.
Imports ISH.XMLStructure

Public Class DBLayer

    ''' <summary>
    ''' Bare table names without a schema. InitTablesnames rebuilds the public cT_ names from these,
    ''' so they must stay unqualified.
    ''' </summary>
    Private Const T_GEWERK As String = "T_GEWERK"
    Private Const T_CONFIG_UEBERNAHME_DEFINITION As String = "T_CONFIG_UEBERNAHME_DEFINITION"
    Private Const T_CONFIG_UEBERNAHME_BESCHREIB As String = "T_CONFIG_UEBERNAHME_BESCHREIB"
    Private Const T_GEOMTYPES As String = "T_GEOMTYPES"
    Private Const T_GEOMIDTYPES As String = "T_GEOMIDTYPES"
    Private Const T_ADDFUNC As String = "T_ADDFUNC"


    ''' <summary>
    ''' Shared connection used by every method in the class. SelectAddFuncNames,
    ''' SelectAddFuncByConfigID, SelectAddFunc(ConfigID, whereID) and SelectGewerkIDs return Nothing
    ''' while it is unset; the other methods use it directly.
    ''' </summary>
    Public Shared DataSource As ISHDataSource

    ''' <summary>
    ''' Table names used in all SQL text. They start unqualified and get a schema prefix once
    ''' GetTablesShema or InitTablesnames has run. They are public and writable, so any code can
    ''' change them for every later query.
    ''' </summary>
    Public Shared cT_GEWERK As String = T_GEWERK
    Public Shared cT_CONFIG_UEBERNAHME_DEFINITION As String = T_CONFIG_UEBERNAHME_DEFINITION
    Public Shared cT_CONFIG_UEBERNAHME_BESCHREIB As String = T_CONFIG_UEBERNAHME_BESCHREIB
    Public Shared cT_GEOMTYPES As String = T_GEOMTYPES
    Public Shared cT_GEOMIDTYPES As String = T_GEOMIDTYPES
    Public Shared cT_ADDFUNC As String = T_ADDFUNC

    ''' <summary>
    ''' Picks the schema for all table names. If a ELDATIA schema exists, the tables are addressed as
    ''' ELDATIA.&lt;table&gt;, otherwise as dbo.&lt;table&gt;. DataSource must be set first, and a
    ''' query error propagates to the caller.
    ''' </summary>
    Public Shared Sub GetTablesShema()
        ' sys.schemas is the SQL Server catalog of schemas, so a returned row means the ELDATIA
        ' schema exists.
        Dim tmpSql = "select name from sys.schemas where name='ELDATIA'"
        Dim result = DataSource.RunQuery(tmpSql)
        ' Any row count above zero picks ELDATIA; no row falls back to dbo.
        If result.Rows.Count > 0 Then
            InitTablesnames("ELDATIA")
        Else
            InitTablesnames("dbo")
        End If
    End Sub

    ''' <summary>
    ''' Names are rebuilt from the private constants, so calling this again replaces the prefix
    ''' instead of stacking it. For example, "ELDATIA" gives "ELDATIA.T_GEWERK". An empty schema
    ''' leaves the current names unchanged.
    ''' </summary>
    Public Shared Sub InitTablesnames(schema As String)
        If Not schema = String.Empty Then
            cT_GEWERK = schema & "." & T_GEWERK
            cT_CONFIG_UEBERNAHME_DEFINITION = schema & "." & T_CONFIG_UEBERNAHME_DEFINITION
            cT_CONFIG_UEBERNAHME_BESCHREIB = schema & "." & T_CONFIG_UEBERNAHME_BESCHREIB
            cT_GEOMTYPES = schema & "." & T_GEOMTYPES
            cT_GEOMIDTYPES = schema & "." & T_GEOMIDTYPES
            cT_ADDFUNC = schema & "." & T_ADDFUNC
        End If
    End Sub


    ''' <summary>
    ''' Selects which table and key column SelectMaxID reads.
    ''' </summary>
    Public Enum MaxID

        AddFunc
        Beschreib
        Definition
        Gewerk

    End Enum
    ''' <summary>
    ''' Builds "select MAX(col) as 'MAX' from table" for the chosen table. For example,
    ''' MaxID.Beschreib reads MAX(CONFIG_ID) from the configuration description table. On an empty
    ''' table the single MAX cell is DBNull, so callers must check it before converting.
    ''' </summary>
    Public Shared Function SelectMaxID(table As MaxID) As DataTable

        Dim col As String = String.Empty
        Dim tablestr As String = String.Empty
        Select Case table

            Case MaxID.AddFunc
                tablestr = cT_ADDFUNC
                col = "ID"

            Case MaxID.Beschreib
                tablestr = cT_CONFIG_UEBERNAHME_BESCHREIB
                col = "CONFIG_ID"

            Case MaxID.Definition
                tablestr = cT_CONFIG_UEBERNAHME_DEFINITION
                col = "ID"
            ' Case Else covers MaxID.Gewerk and any value outside the enum, so an unknown value
            ' reads GEWERK_ID from the trade table.
            Case Else
                tablestr = cT_GEWERK
                col = "GEWERK_ID"

        End Select

        'Statement erstellen
        Dim tmpSQL As String = "select MAX(" & col & ") as 'MAX'" & vbNewLine
        tmpSQL &= "from " & tablestr

        Dim result As DataTable

        ' On a query error the message box shows the SQL text and the full exception, and the
        ' method returns Nothing; callers see the failure only through that Nothing.
        Try
            result = DataSource.RunQuery(tmpSQL)
        Catch ex As Exception
            MsgBox("Fehler bei der Datenbankabfrage: " & vbNewLine & tmpSQL & vbNewLine + vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            result = Nothing
        End Try
        Return result

    End Function

    ''' <summary>
    ''' Gibt die Objekttypen aus der Tabelle t_GeomTypes zurück.
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function SelectObjectTyp() As DataTable

        'Statement erstellen
        Dim tmpSQL As String = "select * " & vbNewLine
        tmpSQL &= "from " & cT_GEOMTYPES

        Dim table As DataTable

        Try
            ' Returns every column of the geometry type table, unfiltered and unordered.
            table = DataSource.RunQuery(tmpSQL)
        Catch ex As Exception
            MsgBox("Fehler bei der Datenbankabfrage: " & vbNewLine & tmpSQL & vbNewLine + vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            table = Nothing
        End Try
        Return table

    End Function
    ''' <summary>
    ''' Gibt die ObjektIDTypen aus der Tabelle t_GeomIDTypen zjrück.
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function SelectObject_IdTyp() As DataTable

        'Statement erstellen
        Dim tmpSQL As String = "select * " & vbNewLine
        tmpSQL &= "from " & cT_GEOMIDTYPES

        Dim table As DataTable

        Try
            ' Returns every column of the geometry ID type table, unfiltered and unordered.
            table = DataSource.RunQuery(tmpSQL)
        Catch ex As Exception
            MsgBox("Fehler bei der Datenbankabfrage: " & vbNewLine & tmpSQL & vbNewLine + vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            table = Nothing
        End Try
        Return table

    End Function

    ''' <summary>
    ''' Selektiert die Zusatzfunktionen einer Configuration.
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function SelectAddFuncNames(ConfigID As Integer) As DataTable
        ' Stays Nothing when DataSource is unset, so the method then returns Nothing without
        ' querying.
        Dim retValue As DataTable = Nothing
        If Not DataSource Is Nothing Then
            'Statement erstellen
            Dim tmpSQL As String = "select ID,ADDFUNC_FUNCNAME,ADDFUNC_BEZEICHNUNG" & vbNewLine
            tmpSQL &= "from " & cT_ADDFUNC & vbNewLine
            ' ConfigID is an Integer, so only a number is concatenated into the SQL text.
            tmpSQL &= "where CONFIG_ID = " & ConfigID & vbNewLine

            tmpSQL &= "order by ADDFUNC_BEZEICHNUNG"

            Try
                retValue = DataSource.RunQuery(tmpSQL)
                ' Display is added only to the returned DataTable and is not a database column.
                retValue.Columns.Add("Display")
                For Each row As DataRow In retValue.Rows
                    ' A DBNull in ID, ADDFUNC_FUNCNAME or ADDFUNC_BEZEICHNUNG makes these
                    ' conversions throw. The message is shown and Nothing is returned.
                    Dim id As Integer = CInt(row("ID"))
                    Dim functionname = CStr(row("ADDFUNC_FUNCNAME"))
                    Dim bezeichnung = CStr(row("ADDFUNC_BEZEICHNUNG"))

                    ' For example, ID 4, function name "Copy" and label "Kopieren" give "Kopieren
                    ' - Copy (4)".
                    row("Display") = bezeichnung & " - " & functionname & " (" & CStr(id) & ")"
                Next
                ' The blank row is inserted after the loop, so the loop gives it no Display text,
                ' and its ID stays DBNull. Two functions in the database therefore yield three
                ' rows, the first one blank.
                Dim r As DataRow = retValue.NewRow
                r("Display") = ""
                r("ADDFUNC_FUNCNAME") = ""
                retValue.Rows.InsertAt(r, 0)
            Catch ex As Exception
                MsgBox("Fehler bei der Datenbankabfrage: " & vbNewLine & tmpSQL & vbNewLine + vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
                retValue = Nothing
                ' Exit Function returns the Nothing just assigned.
                Exit Function

            End Try
        End If

        Return retValue

    End Function

    ''' <summary>
    ''' Selektiert alle Configurationen.
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function SelectConfig() As DataTable

        'Statement erstellen
        Dim tmpSQL As String = "select CONFIG_ID,CONFIG_NAME1,CONFIG_NAME2 " & vbNewLine
        tmpSQL &= "from " & cT_CONFIG_UEBERNAHME_BESCHREIB & vbNewLine

        tmpSQL &= "ORDER BY CONFIG_NAME1"

        ' OpenConnection runs outside the Try, so a connection failure is not caught here and
        ' reaches the caller.
        DataSource.OpenConnection()
        Try
            Dim table = DataSource.RunQuery(tmpSQL)
            table.Columns.Add("Display")
            For Each row As DataRow In table.Rows
                ' CONFIG_NAME1 is converted without a null check, so a DBNull there throws into
                ' the Catch and the method returns Nothing. For example, Name1 "Standard" with
                ' Name2 "A" gives Display "Standard (A)", and a null Name2 gives just "Standard".
                Dim name As String = CStr(row("CONFIG_NAME1"))
                Dim name2 As String = String.Empty
                If Not IsDBNull(row("CONFIG_NAME2")) Then
                    name2 = CStr(row("CONFIG_NAME2"))
                    row("Display") = name & " (" & name2 & ")"
                Else
                    row("Display") = name
                End If

            Next
            Return table
        Catch ex As Exception
            MsgBox("Fehler bei der Datenbankabfrage: " & vbNewLine & tmpSQL & vbNewLine + vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Reads all columns of the additional function table. With whereID True the ConfigID argument
    ''' is matched against ID, so it selects a function by its own key rather than by configuration.
    ''' </summary>
    Public Shared Function SelectAddFuncByConfigID(ConfigID As Integer, whereID As Boolean) As DataTable
        Dim retValue As DataTable = Nothing
        If Not DataSource Is Nothing Then
            'Statement erstellen
            Dim tmpSQL As String = "select * " & vbNewLine
            tmpSQL &= "from " & cT_ADDFUNC & vbNewLine
            If whereID Then
                tmpSQL &= "where ID = " & ConfigID
            Else
                tmpSQL &= "where CONFIG_ID = " & ConfigID
            End If


            Try
                retValue = DataSource.RunQuery(tmpSQL)
            Catch ex As Exception
                MsgBox("Fehler bei der Datenbankabfrage: " & vbNewLine & tmpSQL & vbNewLine + vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
                retValue = Nothing
            End Try
        End If
        Return retValue
    End Function

    ''' <summary>
    ''' Same query as SelectAddFuncByConfigID, built with If() instead of an If block. For example,
    ''' ConfigID 5 with whereID False gives "where CONFIG_ID = 5", and with whereID True gives
    ''' "where ID = 5".
    ''' </summary>
    Public Shared Function SelectAddFunc(ConfigID As Integer, whereID As Boolean) As DataTable
        Dim retValue As DataTable = Nothing
        If Not DataSource Is Nothing Then
            'Statement erstellen
            Dim tmpSQL As String = "select * " & vbNewLine
            tmpSQL &= "from " & cT_ADDFUNC & vbNewLine
            tmpSQL &= "where " & If(whereID, "ID", "CONFIG_ID") & " = " & ConfigID

            Try
                retValue = DataSource.RunQuery(tmpSQL)
            Catch ex As Exception
                MsgBox("Fehler bei der Datenbankabfrage: " & vbNewLine & tmpSQL & vbNewLine + vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
                retValue = Nothing
            End Try
        End If
        Return retValue
    End Function
    ''' <summary>
    ''' Parameterless overload that returns every additional function of every configuration,
    ''' without the DataSource check of the overloads above.
    ''' </summary>
    Public Shared Function SelectAddFunc() As DataTable

        'Statement erstellen
        Dim tmpSQL As String = "select * " & vbNewLine
        tmpSQL &= "from " & cT_ADDFUNC


        Dim table As DataTable

        Try
            table = DataSource.RunQuery(tmpSQL)
        Catch ex As Exception
            MsgBox("Fehler bei der Datenbankabfrage: " & vbNewLine & tmpSQL & vbNewLine + vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            table = Nothing
        End Try
        Return table

    End Function
    ''' <summary>
    ''' Returns the definition rows of one configuration, each joined with its trade's OBERGRUPPE,
    ''' UNTERGRUPPE and CheckDoubleID, ordered by definition ID. The inner join drops definitions
    ''' whose GEWERK_ID has no trade row.
    ''' </summary>
    Public Shared Function SelectConfigData(configId As Integer) As DataTable

        'Statement erstellen
        Dim tmpSQL As String = "select def.*,g.GEWERK_OBERGRUPPE,g.GEWERK_UNTERGRUPPE,g.CheckDoubleID " & vbNewLine
        tmpSQL &= "from " & cT_CONFIG_UEBERNAHME_DEFINITION & " as def" & vbNewLine
        tmpSQL &= "inner join " & cT_GEWERK & " as g on def.GEWERK_ID = g.GEWERK_ID" & vbNewLine
        tmpSQL &= "where def.CONFIG_ID = " & configId & vbNewLine
        tmpSQL &= "order by def.ID"
        Try


            ' With DataSource unset the call throws inside the Try, so the message is shown and
            ' Nothing is returned.
            Dim table = DataSource.RunQuery(tmpSQL)
            Return table
        Catch ex As Exception
            MsgBox("Fehler bei der Datenbankabfrage: " & vbNewLine & tmpSQL & vbNewLine + vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            Return Nothing
        End Try
    End Function
    Public Shared Function SelectAllDefinition() As DataTable

        'Statement erstellen
        Dim tmpSQL As String = "select * " & vbNewLine
        ' Every definition row of all configurations, with no order.
        tmpSQL &= "from " & cT_CONFIG_UEBERNAHME_DEFINITION


        Dim table As DataTable

        Try
            table = DataSource.RunQuery(tmpSQL)
        Catch ex As Exception
            MsgBox("Fehler bei der Datenbankabfrage: " & vbNewLine & tmpSQL & vbNewLine + vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            table = Nothing
        End Try
        Return table

    End Function
    ''' <summary>
    ''' Selektiert die Gewerke ID's. Rückgabe ist die Tabelle Gewerk.
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function SelectGewerkIDs() As DataTable
        ' Stays Nothing when DataSource is unset.
        Dim retValue As DataTable = Nothing
        If Not DataSource Is Nothing Then
            'Statement erstellen
            Dim tmpSQL As String = "select GEWERK_ID,GEWERK_OBERGRUPPE,GEWERK_UNTERGRUPPE" & vbNewLine
            tmpSQL &= "from " & cT_GEWERK & vbNewLine


            ' Sorted by upper group only, so rows within the same Obergruppe come in whatever
            ' order the database returns.
            tmpSQL &= "order by GEWERK_OBERGRUPPE"

            Try
                retValue = DataSource.RunQuery(tmpSQL)
                retValue.Columns.Add("Display")
                For Each row As DataRow In retValue.Rows
                    Dim id As Integer = CInt(row("GEWERK_ID"))
                    Dim obergruppe = CStr(row("GEWERK_OBERGRUPPE"))
                    Dim untergruppe = CStr(row("GEWERK_UNTERGRUPPE"))

                    ' Display reads "Obergruppe - Untergruppe (ID)". A null group name throws, the
                    ' message is shown and Nothing is returned.
                    row("Display") = obergruppe & " - " & untergruppe & " (" & CStr(id) & ")"
                Next
                ' Success returns from inside the Try. The Return after End If is reached only
                ' when DataSource is unset.
                Return retValue
            Catch ex As Exception
                MsgBox("Fehler bei der Datenbankabfrage: " & vbNewLine & tmpSQL & vbNewLine + vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
                retValue = Nothing
                Exit Function

            End Try
        End If

        Return retValue

    End Function
    ''' <summary>
    '''  Gibt Daten zu einer config und ObjektID zurück.
    ''' </summary>
    ''' <param name="configId"></param>
    ''' <returns></returns>
    Public Shared Function SelectGewerkInfo(ID As Integer, configId As Integer, gewerkId As Integer) As DataTable
        Dim retValue As DataTable = Nothing
        'Statement erstellen
        Dim tmpSQL As String = "select * " & vbNewLine
        tmpSQL &= "from " & cT_CONFIG_UEBERNAHME_DEFINITION & vbNewLine
        ' All three conditions must hold, so a row comes back only if that ID belongs to both that
        ' configuration and that trade. For example, configId 2, gewerkId 7 and ID 15 give "where
        ' CONFIG_ID = 2 And GEWERK_ID = 7 And ID = 15".
        tmpSQL &= "where CONFIG_ID = " & configId & " And GEWERK_ID = " & gewerkId & " And ID = " & ID


        Try
            retValue = DataSource.RunQuery(tmpSQL)
        Catch ex As Exception
            MsgBox("Fehler bei der Datenbankabfrage: " & vbNewLine & tmpSQL & vbNewLine + vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            retValue = Nothing
            Exit Function

        End Try
        Return retValue
    End Function

    ''' <summary>
    ''' gewerkID has no declared type and its string form is concatenated into the SQL. An empty
    ''' result means no trade has that ID; a non-empty result holds just that GEWERK_ID.
    ''' </summary>
    Public Shared Function SelectGewerkIDExist(gewerkID) As DataTable
        Dim retValue As DataTable = Nothing
        'Statement erstellen
        Dim tmpSQL As String = "select GEWERK_ID " & vbNewLine
        tmpSQL &= "from " & cT_GEWERK & " "
        tmpSQL &= "where GEWERK_ID = " & gewerkID


        Try
            retValue = DataSource.RunQuery(tmpSQL)
        Catch ex As Exception
            MsgBox("Fehler bei der Datenbankabfrage: " & vbNewLine & tmpSQL & vbNewLine + vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            retValue = Nothing
            Exit Function

        End Try
        Return retValue
    End Function
    ''' <summary>
    ''' All trade rows with all columns, ordered by GEWERK_ID.
    ''' </summary>
    Public Shared Function SelectAllGewerk() As DataTable

        'Statement erstellen
        Dim tmpSQL As String = "select  *" & vbNewLine
        tmpSQL &= "from " & cT_GEWERK & vbNewLine


        tmpSQL &= "order by GEWERK_ID"
        Dim table As DataTable

        Try
            table = DataSource.RunQuery(tmpSQL)
        Catch ex As Exception
            MsgBox("Fehler bei der Datenbankabfrage: " & vbNewLine & tmpSQL & vbNewLine + vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            table = Nothing
        End Try
        Return table
    End Function
    ''' <summary>
    ''' Returns the definitions of any configuration that reference the given trade, so a non-empty
    ''' result shows that the trade is still referenced.
    ''' </summary>
    Public Shared Function SelectExistGewerk(gewerkID As Integer) As DataTable

        'Statement erstellen
        Dim tmpSQL As String = "select * " & vbNewLine
        tmpSQL &= "from " & cT_CONFIG_UEBERNAHME_DEFINITION & vbNewLine
        tmpSQL &= "where GEWERK_ID = " & gewerkID

        Dim table As DataTable

        Try
            table = DataSource.RunQuery(tmpSQL)
        Catch ex As Exception
            MsgBox("Fehler bei der Datenbankabfrage: " & vbNewLine & tmpSQL & vbNewLine + vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            table = Nothing
        End Try
        Return table
    End Function
    ''' <summary>
    ''' All columns of one configuration description, matched on Config_ID.
    ''' </summary>
    Public Shared Function SelectConfigBeschreib(configId As Integer) As DataTable

        'Statement erstellen
        Dim tmpSQL As String = "select * " & vbNewLine
        tmpSQL &= "from " & cT_CONFIG_UEBERNAHME_BESCHREIB & " "
        tmpSQL &= "where Config_ID = " & configId


        Dim table As DataTable

        Try
            table = DataSource.RunQuery(tmpSQL)
        Catch ex As Exception
            MsgBox("Fehler bei der Datenbankabfrage: " & vbNewLine & tmpSQL & vbNewLine + vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            table = Nothing
        End Try
        Return table

    End Function

    ''' <summary>
    ''' Every configuration description row, with no filter or order.
    ''' </summary>
    Public Shared Function SelectAllBeschreib() As DataTable

        'Statement erstellen
        Dim tmpSQL As String = "select * " & vbNewLine
        tmpSQL &= "from " & cT_CONFIG_UEBERNAHME_BESCHREIB


        Dim table As DataTable

        Try
            table = DataSource.RunQuery(tmpSQL)
        Catch ex As Exception
            MsgBox("Fehler bei der Datenbankabfrage: " & vbNewLine & tmpSQL & vbNewLine + vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            table = Nothing
        End Try
        Return table

    End Function

    ''' <summary>
    ''' Selektiert alle Configurationen.
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function SelectConfigID() As DataTable

        'Statement erstellen
        Dim tmpSQL As String = "select CONFIG_ID,CONFIG_NAME1,CONFIG_NAME2 " & vbNewLine
        tmpSQL &= "from " & cT_CONFIG_UEBERNAHME_BESCHREIB & vbNewLine

        tmpSQL &= "order by CONFIG_NAME1"

        Try
            Dim table = DataSource.RunQuery(tmpSQL)
            table.Columns.Add("Display")
            For Each row As DataRow In table.Rows
                ' Works like SelectConfig, but the Display text ends with the CONFIG_ID in
                ' brackets. CONFIG_ID and CONFIG_NAME1 are converted without a null check, so a
                ' DBNull in either lands in the Catch.
                Dim id As Integer = CInt(row("CONFIG_ID"))
                Dim name As String = CStr(row("CONFIG_NAME1"))
                Dim name2 As String = String.Empty
                If Not IsDBNull(row("CONFIG_NAME2")) Then
                    name2 = CStr(row("CONFIG_NAME2"))
                    ' For example, "Standard (Variante A) (3)", or "Standard (3)" without Name2. A
                    ' failure here shows the message and returns Nothing.
                    row("Display") = name & " (" & name2 & ") (" & CStr(id) & ")"
                Else
                    row("Display") = name & " (" & CStr(id) & ")"
                End If

            Next
            Return table
        Catch ex As Exception
            MsgBox("Fehler bei der Datenbankabfrage: " & vbNewLine & tmpSQL & vbNewLine + vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns True when no configuration description has this CONFIG_ID, and False when one has it
    ''' or the query fails. The number is written inside quotes, for example WHERE CONFIG_ID = '7'.
    ''' If RunQuery gave Nothing without throwing, no Return runs and the function ends with the
    ''' Boolean default False.
    ''' </summary>
    Public Shared Function IsConfigIDNotTaken(ConfigID As Integer) As Boolean
        Dim tmpSQL As String = Nothing
        Dim table As DataTable = Nothing
        tmpSQL = "Select CONFIG_ID from " & cT_CONFIG_UEBERNAHME_BESCHREIB & vbNewLine &
                     " WHERE CONFIG_ID = '" & ConfigID & "'"
        Try
            table = DataSource.RunQuery(tmpSQL)
            If Not table Is Nothing Then
                If table.Rows.Count = 0 Then
                    Return True
                Else
                    Return False
                End If
            End If
        Catch ex As Exception
            MsgBox("Fehler bei der Datenbankabfrage: " & vbNewLine & tmpSQL & vbNewLine + vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Return Nothing in an Integer function yields 0. So 0 comes back both on a query error and
    ''' when the query does not give exactly one row.
    ''' </summary>
    Public Shared Function GetNextConfigID() As Integer
        Dim tmpSQL As String = Nothing
        Dim table As DataTable = Nothing
        ' Returns MAX(CONFIG_ID)+1, for example 12 gives 13. On an empty table isnull turns the
        ' max into 0, so the first ID is 1.
        tmpSQL = "Select isnull(MAX(CONFIG_ID), 0) + 1 as CONFIG_ID from " & cT_CONFIG_UEBERNAHME_BESCHREIB
        Try
            table = DataSource.RunQuery(tmpSQL)
            If Not table Is Nothing Then
                If table.Rows.Count = 1 Then
                    Return CInt(table?.Rows(0)("Config_ID"))
                Else
                    Return Nothing
                End If
            End If
        Catch ex As Exception
            MsgBox("Fehler bei der Datenbankabfrage: " & vbNewLine & tmpSQL & vbNewLine + vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' isUntergruppe True filters on GEWERK_ID and False on GEWERK_OBERGRUPPE, both comparing with
    ''' value as a quoted string. Single quotes inside value are doubled, so A'B becomes 'A''B' and
    ''' stays one literal.
    ''' </summary>
    Public Shared Function SelectExportGewerk(isUntergruppe As Boolean, value As String) As DataTable
        'Statement erstellen
        Dim tmpSQL As String = "select * from " & cT_GEWERK & " " & vbNewLine
        If isUntergruppe Then
            tmpSQL &= "where GEWERK_ID = '" & Replace(value, "'", "''") & "'"
        Else
            tmpSQL &= "where GEWERK_OBERGRUPPE  = '" & Replace(value, "'", "''") & "'"
        End If

        Try
            Return DataSource.RunQuery(tmpSQL)
        Catch ex As Exception
            MsgBox("Fehler bei der Datenbankabfrage: " & vbNewLine & tmpSQL & vbNewLine + vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            Return Nothing
        End Try


    End Function
    ''' <summary>
    ''' A value of -1 for gewerkID or ID leaves that filter out. For example, configId 3 and
    ''' gewerkID 7 give "where CONFIG_ID = 3 and GEWERK_ID = 7", and with ID 12 as well the clause
    ''' gains " and ID = 12".
    ''' </summary>
    Public Shared Function SelectExportDefinition(configId As Integer, Optional gewerkID As Integer = -1, Optional ID As Integer = -1) As DataTable
        'Statement erstellen
        Dim tmpSQL As String = "select * from " & cT_CONFIG_UEBERNAHME_DEFINITION & " " & vbNewLine
        tmpSQL &= "where CONFIG_ID = " & configId
        If Not gewerkID = -1 Then
            tmpSQL &= " and GEWERK_ID = " & gewerkID
        End If
        If Not ID = -1 Then
            tmpSQL &= " and ID = " & ID
        End If

        Try
            Return DataSource.RunQuery(tmpSQL)
        Catch ex As Exception
            MsgBox("Fehler bei der Datenbankabfrage: " & vbNewLine & tmpSQL & vbNewLine + vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            Return Nothing
        End Try


    End Function

    Public Shared Function SelectExportGeomtypes() As DataTable

        'Statement erstellen
        Dim tmpSQL As String = "select * from " & cT_GEOMTYPES

        Try
            ' Unfiltered read of the geometry type table. On an error the SQL is shown and Nothing
            ' is returned.
            Return DataSource.RunQuery(tmpSQL)
        Catch ex As Exception
            MsgBox("Fehler bei der Datenbankabfrage: " & vbNewLine & tmpSQL & vbNewLine + vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            Return Nothing
        End Try
    End Function
    Public Shared Function SelectExportGEOMIDTYPES() As DataTable

        'Statement erstellen
        Dim tmpSQL As String = "select * from " & cT_GEOMIDTYPES

        Try
            ' Unfiltered read of the geometry ID type table. On an error the SQL is shown and
            ' Nothing is returned.
            Return DataSource.RunQuery(tmpSQL)
        Catch ex As Exception
            MsgBox("Fehler bei der Datenbankabfrage: " & vbNewLine & tmpSQL & vbNewLine + vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Inserted eine neue Config.
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function InsertNeuBeschreib(config_ID As Integer, ConfigName1 As String, ConfigName2 As String,
                                          DWFExport_Enable As Boolean, DWFExport_BlockName As String,
                                           DWFExport_Layer As String, DWFExport_CtbFileName As String, DWFExport_IsTemplate As Boolean,
                                           CADStructure As String, DWFExport_BlockPath As String, Execute_AddFuncs As String) As Boolean

        ' Column values are registered one by one with AddDataParameter and written by
        ' PerformInsert. The first argument is the database column name and must match the table.
        Dim insertManager = New InsertUpateManager(DataSource, cT_CONFIG_UEBERNAHME_BESCHREIB)

        ' The caller chooses config_ID; it is not checked for duplicates here. IsConfigIDNotTaken
        ' and GetNewConfigID in this class can check or supply one.
        insertManager.AddDataParameter("CONFIG_ID", config_ID)
        insertManager.AddDataParameter("CONFIG_NAME1", ConfigName1)
        insertManager.AddDataParameter("CONFIG_NAME2", ConfigName2)
        insertManager.AddDataParameter("DwfExport_Enable", DWFExport_Enable)
        insertManager.AddDataParameter("DwfExport_BlockName", DWFExport_BlockName)
        insertManager.AddDataParameter("DwfExport_BlockLayer", DWFExport_Layer)
        insertManager.AddDataParameter("DwfExport_CtbFileName", DWFExport_CtbFileName)
        insertManager.AddDataParameter("DwfExport_IsTemplate", DWFExport_IsTemplate)
        insertManager.AddDataParameter("Cad_Structure", CADStructure)
        insertManager.AddDataParameter("DwfExport_BlockPath", DWFExport_BlockPath)
        insertManager.AddDataParameter("Execute_AddFuncs", Execute_AddFuncs)
        Try
            ' Any failure in PerformInsert shows a message with the exception and returns False
            ' instead of throwing.
            insertManager.PerformInsert()
            Return True
        Catch ex As Exception

            MsgBox("Fehler beim schreiben in der Datenbank: " & vbNewLine +
                vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' On an empty table isnull turns the max into 0, so the first ID is 1.
    ''' </summary>
    Public Shared Function GetNewConfigID() As Integer
        ' Reads MAX(config_id)+1 from the description table, so 12 gives 13. There is no Try, so a
        ' query error reaches the caller, including CopyBeschreib.
        Dim sql = "select isnull(max(config_id),0)+1 from " & cT_CONFIG_UEBERNAHME_BESCHREIB

        Dim result = DataSource.GetValue(sql, 0)

        If Not IsDBNull(result) AndAlso Not result Is Nothing Then
            Return CInt(result)
        End If

        Return CInt(result)
    End Function

    ''' <summary>
    ''' Copies configuration oldId under a new ID from GetNewConfigID, in three steps: the
    ''' description row, then all its definition rows, then all its additional functions. Each copy
    ''' is pointed at the new CONFIG_ID, and the new ID is returned. The statements run one after
    ''' another with no Try, so an error stops the copy at that step and propagates. If oldId does
    ''' not exist, the inserts add no rows but newId is still returned.
    ''' </summary>
    Public Shared Function CopyBeschreib(oldId As Integer) As Integer
        Dim newId = GetNewConfigID()
        If Not newId = -1 Then

            Dim tmpSql As String = "insert into " & cT_CONFIG_UEBERNAHME_BESCHREIB & " " & vbNewLine
            tmpSql &= "(CONFIG_ID,CONFIG_NAME1,CONFIG_NAME2,DwfExport_Enable," & vbNewLine
            tmpSql &= "DwfExport_BlockName,DwfExport_BlockLayer,DwfExport_CtbFileName," & vbNewLine
            tmpSql &= "DwfExport_IsTemplate,Cad_Structure,DwfExport_BlockPath,Execute_AddFuncs)" & vbNewLine
            ' For example, configuration 4 named "Standard" and copied as 9 gets CONFIG_NAME1
            ' "Standard_Kopie". With SQL Server's default setting, a NULL CONFIG_NAME1 stays NULL
            ' because adding a string to NULL yields NULL.
            tmpSql &= "select " & newId & ",CONFIG_NAME1 + '_Kopie',CONFIG_NAME2,DwfExport_Enable," & vbNewLine
            tmpSql &= "DwfExport_BlockName,DwfExport_BlockLayer,DwfExport_CtbFileName," & vbNewLine
            tmpSql &= "DwfExport_IsTemplate,Cad_Structure,DwfExport_BlockPath,Execute_AddFuncs" &
                " from " & cT_CONFIG_UEBERNAHME_BESCHREIB & " where config_id = " & oldId & vbNewLine
            DataSource.RunQuery(tmpSql)

            tmpSql = "insert into " & cT_CONFIG_UEBERNAHME_DEFINITION
            tmpSql &= "(" & vbNewLine
            tmpSql &= "	ID,CONFIG_ID,GEWERK_ID,FUNCTIONNAME,OBJECTTYP,OBJECTLAYER,OBJECT_IDTYP," & vbNewLine
            tmpSql &= "	OBJECT_IDLAYER,OBJECT_IDVAR,IS_ROOM,IS_AREA,IS_LINE,IS_POINT,OTHER_ATTRIBUTES," & vbNewLine
            tmpSql &= "	MAPGUIDE_EXPORT,XML_EXPORT,DWF_CTB,XML_LAYER,XML_LAYER_COLOR,XML_LAYER_ALPHA," & vbNewLine
            tmpSql &= "	XML_SymbolPath,XML_StdSymb,DWF_EXPORT,XML_LAYER_Draworder,XML_LAYER_SHOW," & vbNewLine
            tmpSql &= "	XML_LAYER_OUTLINEBOLD,DWF_Export_Blockname,DWF_Export_Blocklayer,XML_SymbFakt," & vbNewLine
            tmpSql &= "	XML_SymbTransparentColor,XML_SymbAlign,AttTranslate,OBJECT_IDVAR_HID,INCLUDE_LAYOUT" & vbNewLine
            tmpSql &= ")" & vbNewLine
            tmpSql &= "select" & vbNewLine
            ' New definition IDs are max(ID)+1 plus the row number in ID order, so the first
            ' copied row gets max+2. For example, with a current maximum of 40 and three rows to
            ' copy, the new IDs are 42, 43 and 44, in the old ID order.
            tmpSql &= "	ROW_NUMBER() OVER(ORDER BY ID) +" & vbNewLine
            tmpSql &= "	(select isnull(max(ID),0)+1 from " & cT_CONFIG_UEBERNAHME_DEFINITION & ")" & vbNewLine
            tmpSql &= "	," & newId & ",GEWERK_ID,FUNCTIONNAME,OBJECTTYP,OBJECTLAYER,OBJECT_IDTYP," & vbNewLine
            tmpSql &= "	OBJECT_IDLAYER,OBJECT_IDVAR,IS_ROOM,IS_AREA,IS_LINE,IS_POINT,OTHER_ATTRIBUTES," & vbNewLine
            tmpSql &= "	MAPGUIDE_EXPORT,XML_EXPORT,DWF_CTB,XML_LAYER,XML_LAYER_COLOR,XML_LAYER_ALPHA," & vbNewLine
            tmpSql &= "	XML_SymbolPath,XML_StdSymb,DWF_EXPORT,XML_LAYER_Draworder,XML_LAYER_SHOW," & vbNewLine
            tmpSql &= "	XML_LAYER_OUTLINEBOLD,DWF_Export_Blockname,DWF_Export_Blocklayer,XML_SymbFakt," & vbNewLine
            tmpSql &= "	XML_SymbTransparentColor,XML_SymbAlign,AttTranslate,OBJECT_IDVAR_HID,INCLUDE_LAYOUT" & vbNewLine
            tmpSql &= "from " & cT_CONFIG_UEBERNAHME_DEFINITION & vbNewLine
            tmpSql &= "where CONFIG_ID = " & oldId & vbNewLine
            DataSource.RunQuery(tmpSql)

            tmpSql = "insert into " & cT_ADDFUNC
            tmpSql &= "(" & vbNewLine
            tmpSql &= "	ID,CONFIG_ID,ADDFUNC_BEZEICHNUNG,ADDFUNC_FUNCNAME,ADDFUNC_BASISGEWERK,ADDFUNC_ZIELGEWERK,ADDFUNC_REPLACEATTRIBUTE," & vbNewLine
            tmpSql &= "	ADDFUNC_DESCRIPTION,ADDFUNC_DESTINATIONLAYER,ADDFUNC_DESTINATIONBLOCK" & vbNewLine
            tmpSql &= ")" & vbNewLine
            tmpSql &= "select" & vbNewLine
            ' Additional function IDs add the row number to max(ID) without +1. With a current
            ' maximum of 10 and three rows, the copies get 11, 12 and 13.
            tmpSql &= "	ROW_NUMBER() OVER(ORDER BY ID) +" & vbNewLine
            tmpSql &= "	(select isnull(max(ID),0) from " & cT_ADDFUNC & ")" & vbNewLine
            tmpSql &= "	," & newId & ",ADDFUNC_BEZEICHNUNG,ADDFUNC_FUNCNAME,ADDFUNC_BASISGEWERK,ADDFUNC_ZIELGEWERK,ADDFUNC_REPLACEATTRIBUTE," & vbNewLine
            tmpSql &= "	ADDFUNC_DESCRIPTION,ADDFUNC_DESTINATIONLAYER,ADDFUNC_DESTINATIONBLOCK" & vbNewLine
            tmpSql &= "from " & cT_ADDFUNC & vbNewLine
            tmpSql &= "where CONFIG_ID = " & oldId & vbNewLine
            DataSource.RunQuery(tmpSql)
        End If
        Return newId
    End Function

    ''' <summary>
    ''' Inserted eine neue Zusatzfunktion.
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function InsertNeuAddFunc(id As Integer, configID As Integer, bezeichnung As String, functionname As String, basisgewerk As Integer, zielgewerk As Integer, attribut As String, description As String) As Boolean

        ' The caller supplies the ID. ADDFUNC_DESTINATIONLAYER and ADDFUNC_DESTINATIONBLOCK are
        ' not set here; UpdateAddFunc writes them.
        Dim insertManager = New InsertUpateManager(DataSource, cT_ADDFUNC)
        insertManager.AddDataParameter("ID", id)
        insertManager.AddDataParameter("CONFIG_ID", configID)
        insertManager.AddDataParameter("ADDFUNC_BEZEICHNUNG", bezeichnung)
        insertManager.AddDataParameter("ADDFUNC_FUNCNAME", functionname)
        insertManager.AddDataParameter("ADDFUNC_BASISGEWERK", basisgewerk)
        insertManager.AddDataParameter("ADDFUNC_ZIELGEWERK", zielgewerk)
        insertManager.AddDataParameter("ADDFUNC_REPLACEATTRIBUTE", attribut)
        insertManager.AddDataParameter("ADDFUNC_DESCRIPTION", description)
        Try

            insertManager.PerformInsert()

            Return True
        Catch ex As Exception

            MsgBox("Fehler beim schreiben in der Datenbank: " & vbNewLine +
                vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Inserted neue GewerkID und Data
    ''' </summary>
    ''' <param name="insertRow"></param>
    ''' <returns></returns>
    Public Shared Function InsertGewerk(insertRow As DataRow) As Boolean
        ' Copies five columns from insertRow by name and always writes CHECKGEOMETRYTYPE as 0. A
        ' column missing from insertRow makes the indexer throw before the Try, so that error
        ' reaches the caller.
        Dim insertManager = New InsertUpateManager(DataSource, cT_GEWERK)
        insertManager.AddDataParameter("GEWERK_ID", insertRow("GEWERK_ID"))
        insertManager.AddDataParameter("GEWERK_OBERGRUPPE", insertRow("GEWERK_OBERGRUPPE"))
        insertManager.AddDataParameter("GEWERK_UNTERGRUPPE", insertRow("GEWERK_UNTERGRUPPE"))
        insertManager.AddDataParameter("TO_LAYER", insertRow("TO_LAYER"))
        insertManager.AddDataParameter("CHECKDOUBLEID", insertRow("CHECKDOUBLEID"))
        insertManager.AddDataParameter("CHECKGEOMETRYTYPE", 0)

        Try
            If Not insertManager.DataParameters.Count = 0 Then
                insertManager.PerformInsert()
            End If
            Return True
        Catch ex As Exception

            MsgBox("Fehler beim schreiben in der Datenbank: " & vbNewLine +
            vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            Return False
        End Try

    End Function
    ''' <summary>
    ''' ' insertet neue Geschaeftsobjekte
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function InsertNeuDefinition(ID As Integer, gewerk_ID As Integer, config_ID As Integer) As Boolean
        ' Creates a definition row with fixed starting values: a BLOCK object with IS_POINT True
        ' and the other geometry flags False, MAPGUIDE_EXPORT and XML_EXPORT on, and DWF export
        ' and INCLUDE_LAYOUT off. Only ID, trade and configuration come from the caller.
        ' UpdateDefinition in this class can change most of the other columns.
        Dim insertManager = New InsertUpateManager(DataSource, cT_CONFIG_UEBERNAHME_DEFINITION)
        Dim FunctionName As String = ""
        Dim ObjectTyp As String = "BLOCK"
        Dim ObjectLayer As String = "B_HB_RA_EINF_B"
        Dim ObjectIDTyp As String = "BLOCK-ATTRIBUTNAME"
        Dim ObjectIDLayer As String = "B_HB_EINF_B"
        Dim ObjectIDVar As String = "RAUMBUCHNUMMER"
        Dim ObjectIDVar_HID As String = ""
        Dim Raumelement As Boolean = False
        Dim Flaechenelement As Boolean = False
        Dim Linienelement As Boolean = False
        Dim Punktelement As Boolean = True
        Dim OtherAttributes As Boolean = False
        ' Multi-part values such as XML_LAYER and the colour strings are separated by semicolons,
        ' so "0;0;0" holds three parts.
        Dim XML_Layer As String = "GRUNDRISS;RAUM;NETTOFLAECHE"
        Dim XML_LayerColor As String = "0;0;0"
        Dim XML_LayerAlpha As Integer = 255
        Dim XML_LayerSymbol As String = ""
        Dim XML_LayerSymbolPath As String = ""
        Dim DWF_Export As Boolean = False
        Dim XML_LayerDraworder As Integer = 100
        Dim XML_LayerShow As Boolean = False
        Dim XML_LayerOutlinebold As Boolean = False
        Dim XML_SymbFaktor As Integer = 1
        Dim XML_SymbTransparentColor As String = "0;0;0"
        Dim XML_SymbAlignment As Integer = 1
        Dim ATTTRANSLATE As Boolean = False

        insertManager.AddDataParameter("ID", ID)
        insertManager.AddDataParameter("GEWERK_ID", gewerk_ID)
        insertManager.AddDataParameter("CONFIG_ID", config_ID)
        insertManager.AddDataParameter("FUNCTIONNAME", FunctionName)
        insertManager.AddDataParameter("OBJECTTYP", ObjectTyp)
        insertManager.AddDataParameter("OBJECTLAYER", ObjectLayer)
        insertManager.AddDataParameter("OBJECT_IDTYP", ObjectIDTyp)
        insertManager.AddDataParameter("OBJECT_IDLAYER", ObjectIDLayer)
        insertManager.AddDataParameter("OBJECT_IDVAR", ObjectIDVar)
        insertManager.AddDataParameter("OBJECT_IDVAR_HID", ObjectIDVar_HID)
        insertManager.AddDataParameter("IS_ROOM", Raumelement)
        insertManager.AddDataParameter("IS_AREA", Flaechenelement)
        insertManager.AddDataParameter("IS_LINE", Linienelement)
        insertManager.AddDataParameter("IS_POINT", Punktelement)
        insertManager.AddDataParameter("OTHER_ATTRIBUTES", OtherAttributes)
        insertManager.AddDataParameter("MAPGUIDE_EXPORT", True)
        insertManager.AddDataParameter("XML_EXPORT", True)
        insertManager.AddDataParameter("XML_LAYER", XML_Layer)
        insertManager.AddDataParameter("XML_LAYER_COLOR", XML_LayerColor)
        insertManager.AddDataParameter("XML_LAYER_ALPHA", XML_LayerAlpha)
        insertManager.AddDataParameter("XML_STDSYMB", XML_LayerSymbol)
        insertManager.AddDataParameter("DWF_CTB", XML_LayerSymbolPath)
        insertManager.AddDataParameter("DWF_EXPORT", DWF_Export)
        insertManager.AddDataParameter("XML_LAYER_DRAWORDER", XML_LayerDraworder)
        insertManager.AddDataParameter("XML_LAYER_SHOW", XML_LayerShow)
        insertManager.AddDataParameter("XML_LAYER_OUTLINEBOLD", XML_LayerOutlinebold)
        insertManager.AddDataParameter("XML_SYMBFAKT", XML_SymbFaktor)
        insertManager.AddDataParameter("XML_SYMBTRANSPARENTCOLOR", XML_SymbTransparentColor)
        insertManager.AddDataParameter("XML_SYMBALIGN", XML_SymbAlignment)
        insertManager.AddDataParameter("ATTTRANSLATE", ATTTRANSLATE)
        insertManager.AddDataParameter("INCLUDE_LAYOUT", False)
        Try

            insertManager.PerformInsert()

            Return True
        Catch ex As Exception

            MsgBox("Fehler beim schreiben in der Datenbank: " & vbNewLine +
                vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' ' insertet neue GeschaeftsobjekteCopy
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function InsertCopyDefinition(id As Integer, row As DataRow) As Boolean
        ' Every column of row's table becomes a parameter under the same name, with ID replaced by
        ' the given id. All of that table's columns must therefore exist in the definition table;
        ' a row from SelectAllDefinition or SelectExportDefinition has exactly those columns.
        Dim insertManager = New InsertUpateManager(DataSource, cT_CONFIG_UEBERNAHME_DEFINITION)

        For Each column As DataColumn In row.Table.Columns
            If column.ColumnName = "ID" Then
                insertManager.AddDataParameter(column.ColumnName, id)
            Else
                insertManager.AddDataParameter(column.ColumnName, row(column.ColumnName))
            End If

        Next

        Try

            insertManager.PerformInsert()

            Return True
        Catch ex As Exception

            MsgBox("Fehler beim schreiben in der Datenbank: " & vbNewLine +
                vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            Return False
        End Try

    End Function

    Public Shared Function InsertImport(insertRow As DataRow, table As String) As Boolean

        ' Writes one DataRow into the named table column by column. table is passed as given, so
        ' the caller decides whether it carries a schema prefix.
        Dim insertManager = New InsertUpateManager(DataSource, table)
        Dim val As Object
        For Each Column As DataColumn In insertRow.Table.Columns

            ' Reading a value from a Deleted row throws, so such a row is skipped. It then adds no
            ' parameters, the insert is skipped and the method still returns True.
            If Not insertRow.RowState = DataRowState.Deleted Then
                If IsDBNull(insertRow.Item(Column.ColumnName)) Then
                    ' A null cell stays NULL.
                    val = DBNull.Value
                Else

                    val = insertRow.Item(Column.ColumnName)
                End If
                ' Boolean values are written as numbers: a value whose string form is "False"
                ' becomes 0, and one whose string form is "True" becomes -1. A text cell holding
                ' exactly that word is converted as well.
                If val.ToString = "False" Then
                    val = 0
                ElseIf val.ToString = "True" Then
                    val = -1
                End If
                insertManager.AddDataParameter(Column.ColumnName, val)
            End If

        Next
        Try
            If Not insertManager.DataParameters.Count = 0 Then
                insertManager.PerformInsert()
            End If
            Return True
        Catch ex As Exception

            MsgBox("Fehler beim schreiben in der Datenbank: " & vbNewLine +
                vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Works like InsertImport, but the column named by column, compared without regard to case,
    ''' gets iD as a string instead of its own value. For example, column "config_id" and iD 9 write
    ''' "9" into CONFIG_ID. No return type is declared, so the Boolean result comes back as an
    ''' Object.
    ''' </summary>
    Public Shared Function InsertNewImport(insertRow As DataRow, table As String, iD As Integer, column As String)

        Dim insertManager = New InsertUpateManager(DataSource, table)
        Dim val As Object

        For Each dataColumn As DataColumn In insertRow.Table.Columns
            If Not insertRow.RowState = DataRowState.Deleted Then
                ' The null test comes first. A null cell, also in the replaced column, stays NULL
                ' and is not set to iD.
                If IsDBNull(insertRow.Item(dataColumn.ColumnName)) Then
                    val = DBNull.Value
                ElseIf dataColumn.ColumnName.ToLower = column.ToLower Then

                    val = iD & ""
                Else
                    val = insertRow.Item(dataColumn.ColumnName)
                End If
                If val.ToString = "False" Then
                    val = 0
                ElseIf val.ToString = "True" Then
                    val = -1
                End If

                insertManager.AddDataParameter(dataColumn.ColumnName, val)
            End If
        Next
        Try
            If Not insertManager.DataParameters.Count = 0 Then
                insertManager.PerformInsert()
            End If
            Return True
        Catch ex As Exception

            MsgBox("Fehler beim schreiben in der Datenbank: " & vbNewLine +
                vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Works like InsertNewImport with one more rule: the column named exactly "ID" gets a number
    ''' derived from CheckID's current maximum. The match on column is tested first, so if column is
    ''' "id", that column gets iD instead.
    ''' </summary>
    Public Shared Function InsertNewImportAFDEF(insertRow As DataRow, table As String, iD As Integer, column As String)

        Dim insertManager = New InsertUpateManager(DataSource, table)
        Dim val As Object
        ' CheckID runs outside the Try, so a query error here reaches the caller. Convert.ToInt32
        ' turns a Nothing string into 0.
        Dim maxID As Integer = System.Convert.ToInt32(CheckID(table, "ID"))

        For Each dataColumn As DataColumn In insertRow.Table.Columns
            ' maxID grows by one for every column visited, so ID gets the stored maximum plus the
            ' 1-based position of the ID column. For example, a maximum of 20 with ID as the first
            ' column gives 21, and as the third column gives 23.
            maxID += 1
            If Not insertRow.RowState = DataRowState.Deleted Then
                If IsDBNull(insertRow.Item(dataColumn.ColumnName)) Then
                    val = DBNull.Value
                ElseIf dataColumn.ColumnName.ToLower = column.ToLower Then

                    val = iD & ""
                ElseIf dataColumn.ColumnName = "ID" Then
                    val = maxID

                Else
                    val = insertRow.Item(dataColumn.ColumnName)
                End If
                If val.ToString = "False" Then
                    val = 0
                ElseIf val.ToString = "True" Then
                    val = -1
                End If

                insertManager.AddDataParameter(dataColumn.ColumnName, val)
            End If
        Next
        Try
            If Not insertManager.DataParameters.Count = 0 Then
                insertManager.PerformInsert()
            End If
            Return True
        Catch ex As Exception

            MsgBox("Fehler beim schreiben in der Datenbank: " & vbNewLine +
                vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            Return False
        End Try

    End Function
    Public Shared Function UpdateXMLSymbolPath(XMLSymbolPath As String) As Boolean
        ' Sets XML_SYMBOLPATH on every definition with IS_POINT = -1, across all configurations.
        ' Single quotes in the path are doubled so it stays one literal.
        Dim sql As String = ("update " & cT_CONFIG_UEBERNAHME_DEFINITION & " SET XML_SYMBOLPATH ='" & Replace(XMLSymbolPath, "'", "''") & "'" & vbNewLine)
        sql &= "where IS_POINT = -1"


        Try

            DataSource.RunQuery(sql)

            Return True
        Catch ex As Exception

            MsgBox("Fehler beim schreiben in der Datenbank: " & vbNewLine +
                vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Matches on ID.
    ''' </summary>
    Public Shared Function UpdateAddFunc(id As Integer, configID As Integer, bezeichnung As String, functionname As String, basisgewerk As Integer, zielgewerk As Integer, attribut As String, description As String, destinationLayer As String, destinationBlock As String) As Boolean

        ' ID is only the match condition. Every other listed column is overwritten, including
        ' CONFIG_ID, so the function's configuration follows the configID argument.
        Dim insertManager = New InsertUpateManager(DataSource, cT_ADDFUNC)
        insertManager.AddWhereParameter("ID", id)
        insertManager.AddDataParameter("CONFIG_ID", configID)
        insertManager.AddDataParameter("ADDFUNC_BEZEICHNUNG", bezeichnung)
        insertManager.AddDataParameter("ADDFUNC_FUNCNAME", functionname)
        insertManager.AddDataParameter("ADDFUNC_BASISGEWERK", basisgewerk)
        insertManager.AddDataParameter("ADDFUNC_ZIELGEWERK", zielgewerk)
        insertManager.AddDataParameter("ADDFUNC_REPLACEATTRIBUTE", attribut)
        insertManager.AddDataParameter("ADDFUNC_DESCRIPTION", description)
        insertManager.AddDataParameter("ADDFUNC_DESTINATIONLAYER", destinationLayer)
        insertManager.AddDataParameter("ADDFUNC_DESTINATIONBLOCK", destinationBlock)
        Try

            insertManager.PerformUpdate()

            Return True
        Catch ex As Exception

            MsgBox("Fehler beim schreiben in der Datenbank: " & vbNewLine +
                vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            Return False
        End Try
    End Function

    Public Shared Function UpdateGewerke(row As DataRow) As Boolean
        Dim insertManager = New InsertUpateManager(DataSource, cT_GEWERK)
        ' Updates the trade row with this GEWERK_ID from the columns of row. The columns "Delete"
        ' and "ConfigID" are never written.
        insertManager.AddWhereParameter("GEWERK_ID", "wgwid", row("GEWERK_ID"))
        For Each Column As DataColumn In row.Table.Columns

            If Not Column.ColumnName = "Delete" And Not Column.ColumnName = "ConfigID" Then
                ' A column already registered as a where parameter is not written again as data.
                If Not insertManager.WhereParameters.ContainsKey(Column.ColumnName) Then

                    Dim val As String
                    If IsDBNull(row(Column.ColumnName)) Then
                        ' Nothing is written as NULL; Booleans are sent as "0" or "-1".
                        val = Nothing
                    Else
                        val = CStr(row(Column.ColumnName))
                    End If
                    If val = "False" Then
                        val = 0
                    ElseIf val = "True" Then
                        val = -1
                    End If


                    insertManager.AddDataParameter(Column.ColumnName, val)
                End If
            End If

        Next

        Try

            insertManager.PerformUpdate()

            Return True
        Catch ex As Exception

            MsgBox("Fehler beim schreiben in der Datenbank: " & vbNewLine +
                vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Aktualisiert ein Geschaeftsobjekt
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function UpdateDefinition(DefinitionEntry As DefinitionEntry) As Boolean
        ' Matches on ID and overwrites the listed columns from DefinitionEntry. MAPGUIDE_EXPORT,
        ' XML_EXPORT, DWF_Export_Blockname, DWF_Export_Blocklayer and INCLUDE_LAYOUT are not in
        ' the list and keep their stored values.
        Dim insertManager = New InsertUpateManager(DataSource, cT_CONFIG_UEBERNAHME_DEFINITION)


        insertManager.AddWhereParameter("ID", DefinitionEntry.ID)

        insertManager.AddDataParameter("CONFIG_ID", DefinitionEntry.ConfigID)
        insertManager.AddDataParameter("GEWERK_ID", DefinitionEntry.GewerkID)
        insertManager.AddDataParameter("FUNCTIONNAME", DefinitionEntry.FunctionName)
        insertManager.AddDataParameter("OBJECTTYP", DefinitionEntry.ObjectTyp)
        insertManager.AddDataParameter("OBJECTLAYER", DefinitionEntry.ObjectLayer)
        insertManager.AddDataParameter("OBJECT_IDTYP", DefinitionEntry.ObjectIDTyp)
        insertManager.AddDataParameter("OBJECT_IDLAYER", DefinitionEntry.ObjectIDLayer)
        insertManager.AddDataParameter("OBJECT_IDVAR", DefinitionEntry.ObjectIDVar)
        insertManager.AddDataParameter("OBJECT_IDVAR_HID", DefinitionEntry.ObjectIDVar_HID)
        insertManager.AddDataParameter("IS_ROOM", DefinitionEntry.Raumelement)
        insertManager.AddDataParameter("IS_AREA", DefinitionEntry.Flaechenelement)
        insertManager.AddDataParameter("IS_LINE", DefinitionEntry.Linienelement)
        insertManager.AddDataParameter("IS_POINT", DefinitionEntry.Punktelement)
        insertManager.AddDataParameter("OTHER_ATTRIBUTES", DefinitionEntry.OtherAttributes)

        insertManager.AddDataParameter("XML_LAYER", DefinitionEntry.XML_Layer)
        insertManager.AddDataParameter("XML_LAYER_COLOR", DefinitionEntry.XML_LayerColor)
        insertManager.AddDataParameter("XML_LAYER_ALPHA", DefinitionEntry.XML_LayerAlpha)
        insertManager.AddDataParameter("XML_SYMBOLPATH", DefinitionEntry.XML_LayerSymbolPath)
        insertManager.AddDataParameter("XML_STDSYMB", DefinitionEntry.XML_LayerSymbol)
        insertManager.AddDataParameter("DWF_CTB", DefinitionEntry.DWF_CTB)
        insertManager.AddDataParameter("DWF_EXPORT", DefinitionEntry.DWF_Export)
        insertManager.AddDataParameter("XML_LAYER_DRAWORDER", DefinitionEntry.XML_LayerDraworder)
        insertManager.AddDataParameter("XML_LAYER_SHOW", DefinitionEntry.XML_LayerShow)
        insertManager.AddDataParameter("XML_LAYER_OUTLINEBOLD", DefinitionEntry.XML_LayerOutlinebold)
        insertManager.AddDataParameter("XML_SYMBFAKT", DefinitionEntry.XML_SymbFaktor)
        insertManager.AddDataParameter("XML_SYMBTRANSPARENTCOLOR", DefinitionEntry.XML_SymbTransparentColor)
        insertManager.AddDataParameter("XML_SYMBALIGN", DefinitionEntry.XML_SymbAlignment)
        insertManager.AddDataParameter("ATTTRANSLATE", DefinitionEntry.ATTTRANSLATE)

        Try

            insertManager.PerformUpdate()

            Return True
        Catch ex As Exception

            MsgBox("Fehler beim schreiben in der Datenbank: " & vbNewLine +
                vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            Return False
        End Try

    End Function

    Public Shared Function UpdateBeschreib(config_ID As Integer, ConfigName1 As String, ConfigName2 As String,
                                          DWFExport_Enable As Boolean, DWFExport_BlockName As String,
                                           DWFExport_Layer As String, DWFExport_CtbFileName As String, DWFExport_IsTemplate As Boolean,
                                           CADStructure As String, DWFExport_BlockPath As String, Execute_AddFuncs As String) As Boolean
        ' CONFIG_ID is used only as the match condition and is never changed. All other
        ' description columns are overwritten, so callers must pass the current values of fields
        ' that should stay.
        Dim insertManager = New InsertUpateManager(DataSource, cT_CONFIG_UEBERNAHME_BESCHREIB)


        insertManager.AddWhereParameter("CONFIG_ID", config_ID)

        insertManager.AddDataParameter("CONFIG_NAME1", ConfigName1)
        insertManager.AddDataParameter("CONFIG_NAME2", ConfigName2)
        insertManager.AddDataParameter("DwfExport_Enable", DWFExport_Enable)
        insertManager.AddDataParameter("DwfExport_BlockName", DWFExport_BlockName)
        insertManager.AddDataParameter("DwfExport_BlockLayer", DWFExport_Layer)
        insertManager.AddDataParameter("DwfExport_CtbFileName", DWFExport_CtbFileName)
        insertManager.AddDataParameter("DwfExport_IsTemplate", DWFExport_IsTemplate)
        insertManager.AddDataParameter("Cad_Structure", CADStructure)
        insertManager.AddDataParameter("DwfExport_BlockPath", DWFExport_BlockPath)
        insertManager.AddDataParameter("Execute_AddFuncs", Execute_AddFuncs)
        Try

            insertManager.PerformUpdate()

            Return True
        Catch ex As Exception

            MsgBox("Fehler beim schreiben in der Datenbank: " & vbNewLine +
                vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            Return False
        End Try

    End Function
    Public Shared Function UpdateImport(updateRow As DataRow, table As String, where As String) As Boolean
        Dim insertManager = New InsertUpateManager(DataSource, table)
        Dim arraywhere As Array = Nothing
        ' The where argument is either a single column name or a ";"-separated list. For example,
        ' "CONFIG_ID;ID" matches rows on CONFIG_ID and ID.
        If where.Contains(";") Then
            arraywhere = where.Split(";")
            For x = 0 To arraywhere.Length - 1
                ' Each where key is stored in lower case and takes its value from updateRow under
                ' the name as written in where.
                insertManager.AddWhereParameter(arraywhere(x).ToString.ToLower, updateRow.Item(arraywhere(x)))
            Next
        Else
            insertManager.AddWhereParameter(where.ToLower, updateRow(where))
        End If

        ' Data keys are lowercased as well, so the ContainsKey tests ignore case. Columns used in
        ' the where clause are not updated, and a second column that differs only in case is
        ' ignored. For example, where "ID" with columns ID and NAME updates only name.
        For Each Column As DataColumn In updateRow.Table.Columns

            If Not insertManager.WhereParameters.ContainsKey(Column.ColumnName.ToLower) Then
                If Not insertManager.DataParameters.ContainsKey(Column.ColumnName.ToLower) Then

                    Dim val As Object
                    ' A null cell stays NULL. A value whose string form is "True" becomes -1, and
                    ' "False" becomes 0.
                    If IsDBNull(updateRow.Item(Column.ColumnName)) Then
                        val = DBNull.Value
                    Else
                        val = updateRow.Item(Column.ColumnName)
                    End If
                    If val.ToString = "False" Then
                        val = 0
                    ElseIf val.ToString = "True" Then
                        val = -1
                    End If


                    insertManager.AddDataParameter(Column.ColumnName.ToLower, val)
                End If
            End If
        Next
        Try

            insertManager.PerformUpdate()

            Return True
        Catch ex As Exception

            MsgBox("Fehler beim schreiben in der Datenbank: " & vbNewLine +
                vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            Return False
        End Try

    End Function
    ''' <summary>
    ''' löscht eine Beschreib anhand der übergebenen ID
    ''' </summary>
    ''' <param name="ConfigID"></param>
    ''' <returns></returns>
    Public Shared Function ImportDeleteBeschreib(ConfigID As Integer) As Boolean

        'Statement erstellen
        Dim tmpSQL As String = "DELETE from " & cT_CONFIG_UEBERNAHME_BESCHREIB & vbNewLine

        ' Removes only the description row. Definitions and additional functions with the same
        ' CONFIG_ID stay in place; ImportDeleteDefinition and ImportDeleteAddFunc remove those.
        tmpSQL &= "where CONFIG_ID = " & ConfigID

        Try
            If DataSource.ExcecuteNonQuery(tmpSQL) Then
                Return False

            Else
                Return True
            End If

        Catch ex As Exception
            ' A query error shows the SQL and returns False.
            MsgBox("Fehler bei der Datenbankabfrage: " & vbNewLine & tmpSQL & vbNewLine + vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            Return False
        End Try


    End Function
    ''' <summary>
    ''' löscht die Definitionen anhand der übergebenen ConfigID
    ''' </summary>
    ''' <param name="ConfigID"></param>
    ''' <returns></returns>
    Public Shared Function ImportDeleteDefinition(ConfigID As Integer) As Boolean

        'Statement erstellen
        Dim tmpSQL As String = "DELETE from " & cT_CONFIG_UEBERNAHME_DEFINITION & vbNewLine

        ' Deletes every definition row of the configuration in one statement.
        tmpSQL &= "where CONFIG_ID = " & ConfigID

        Try
            If DataSource.ExcecuteNonQuery(tmpSQL) Then
                Return False

            Else
                Return True
            End If

        Catch ex As Exception
            MsgBox("Fehler bei der Datenbankabfrage: " & vbNewLine & tmpSQL & vbNewLine + vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            Return False
        End Try


    End Function

    Public Shared Function ImportDeleteAddFunc(ConfigID As Integer) As Boolean

        'Statement erstellen
        Dim tmpSQL As String = "DELETE from " & cT_ADDFUNC & vbNewLine

        ' Deletes every additional function that belongs to the configuration.
        tmpSQL &= "where CONFIG_ID = " & ConfigID

        Try
            If DataSource.ExcecuteNonQuery(tmpSQL) Then
                Return False

            Else
                Return True
            End If

        Catch ex As Exception
            MsgBox("Fehler bei der Datenbankabfrage: " & vbNewLine & tmpSQL & vbNewLine + vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            Return False
        End Try


    End Function
    Public Shared Function DeleteGewerke(gewerkIDs As String) As Boolean

        'Statement erstellen
        Dim tmpSQL As String = "DELETE from " & cT_GEWERK & vbNewLine

        Try
            ' gewerkIDs is a comma-separated list. ToIdList runs inside the Try, so a non-numeric
            ' entry lands in the Catch and returns False without deleting anything. For example,
            ' "'3', 5" deletes trades 3 and 5.
            tmpSQL &= "where GEWERK_ID in ( " & ToIdList(gewerkIDs) & ")"

            If DataSource.ExcecuteNonQuery(tmpSQL) Then
                Return False

            Else
                Return True
            End If

        Catch ex As Exception
            MsgBox("Fehler bei der Datenbankabfrage: " & vbNewLine & tmpSQL & vbNewLine + vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            Return False
        End Try


    End Function


    ''' <summary>
    ''' Normalises a comma-separated list of IDs: each part is trimmed, stripped of single quotes,
    ''' parsed as an Integer and written back. For example, " '3' ,12" becomes "3,12". An empty part
    ''' or a non-integer throws FormatException, and a value beyond Integer range throws
    ''' OverflowException, so only plain integers reach the SQL text.
    ''' </summary>
    Private Shared Function ToIdList(ids As String) As String
        Dim parts As String() = ids.Split(","c)
        Dim values(parts.Length - 1) As String
        For i As Integer = 0 To parts.Length - 1
            values(i) = Integer.Parse(parts(i).Trim().Trim("'"c).Trim()).ToString()
        Next
        Return String.Join(",", values)
    End Function

    ''' <summary>
    ''' Returns the largest value of column columnName in tableName as a string, or "0" when the
    ''' table is empty. It returns Nothing only if the query does not give exactly one row. Both
    ''' names are inserted into the SQL text unchanged and must be existing identifiers. Query
    ''' errors are not caught here.
    ''' </summary>
    Public Shared Function CheckID(tableName As String, columnName As String) As String
        Dim result As String
        Dim sql As String = "select ISNULL(max(" & columnName & "),0) as ID from " & tableName

        Dim table As DataTable = DataSource.RunQuery(sql)

        If table.Rows?.Count = 1 Then
            ' Item returns an Object, and assigning it to a String converts the number, so 42
            ' becomes "42".
            result = table.Rows(0).Item("ID")
        Else
            Return Nothing
        End If
        Return result

    End Function
    ''' <summary>
    ''' löscht eine Definition anhand der übergebenen ID
    ''' </summary>
    ''' <param name="ID"></param>
    ''' <returns></returns>
    Public Shared Function DeleteDefinition(ID As Integer) As Boolean

        'Statement erstellen
        Dim tmpSQL As String = "DELETE from " & cT_CONFIG_UEBERNAHME_DEFINITION & vbNewLine

        ' Removes one definition row by its ID, whichever configuration it belongs to.
        tmpSQL &= "where ID = " & ID

        Try
            If DataSource.ExcecuteNonQuery(tmpSQL) Then
                Return False

            Else
                Return True
            End If

        Catch ex As Exception
            MsgBox("Fehler bei der Datenbankabfrage: " & vbNewLine & tmpSQL & vbNewLine + vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
            Return False
        End Try


    End Function
End Class
