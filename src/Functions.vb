' Keeps shared settings for the configuration database path and folder, the icon path and the
' loaded icons, and converts database values for callers. Setting these paths raises DBPathChanged
' or ImgPathChanged so listeners can reload. The helpers map DBNull and numeric flags to Boolean,
' String or a fallback, hand out the next free ID, and copy a definition record through DBLayer.
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Xml.XPath

Imports ISHObjectLibrary.DBLayer

Imports ISH.XMLStructure


Public Class Functions

    'Speichert Pfad von der Konfigurationsdatei (*.mdb oder *.sqldef). 
    'Ist wichtig für die Verbindung mit AccessDB bzw AccessDB_SQL
    Protected Shared m_DBPath As String

    'Speichert Verzeichnis von der Konfigurationsdatei (*.mdb oder *.sqldef)
    Protected Shared m_DBFolder As String

    'Speichert Pfad zu den Icons
    Protected Shared m_ImgPath As String

    'Enthält die Namen der Icon Datein als Array
    Protected Shared m_ImgNameList As ArrayList

    'Icons als ImageList sind hier aber sollten Sie permanent im Speicher bleiben
    Protected Shared m_ImgList As ImageList

    'Farbe die genutzt wird um geänderte Einstellungen in der Userinteface anzuzeigen
    Protected Shared m_ShowChangeColor As Color = Color.Orange

    ''' <summary>
    ''' Raised from the DBPath and DBFolder setters with the assigned value, only when that value
    ''' ends in .sqldef or .mdb.
    ''' </summary>
    Public Shared Event DBPathChanged(ByVal DBPath As String)
    Public Shared Event ImgPathChanged(ByVal ImgPath As String)

    Public Shared Property ShowChangeColor() As Color
        Get
            Return m_ShowChangeColor
        End Get
        Set(ByVal value As Color)
            m_ShowChangeColor = value
        End Set
    End Property

    Public Shared Property DBPath() As String
        Get
            Return m_DBPath
        End Get
        Set(ByVal value As String)

            ' The field is stored before the extension check, so a value with another extension is
            ' kept but fires no event. The check is case-insensitive, so "Plan.MDB" also fires it.
            ' Assigning Nothing throws at ToLower after the field is already set.
            m_DBPath = value
            If value.ToLower.EndsWith(".sqldef") Or value.ToLower.EndsWith(".mdb") Then
                RaiseEvent DBPathChanged(value)
            End If
        End Set

    End Property

    Public Shared Property DBFolder() As String
        Get
            Return m_DBFolder
        End Get
        Set(ByVal value As String)

            m_DBFolder = value
            If value.ToLower.EndsWith(".sqldef") Or value.ToLower.EndsWith(".mdb") Then
                RaiseEvent DBPathChanged(value)
            End If
        End Set

    End Property

    Public Shared Property ImgPath() As String
        Get
            Return m_ImgPath
        End Get
        Set(ByVal value As String)

            m_ImgPath = value
            RaiseEvent ImgPathChanged(value)
        End Set
    End Property

    Public Shared Property ImgNameList() As ArrayList
        Get
            Return m_ImgNameList
        End Get
        Set(ByVal value As ArrayList)
            m_ImgNameList = value
        End Set
    End Property

    Public Shared Property ImgList() As ImageList
        Get
            Return m_ImgList
        End Get
        Set(ByVal value As ImageList)
            m_ImgList = value
        End Set
    End Property

    ''' <summary>
    ''' Returns one more than the current maximum ID that DBLayer reports for the given table, for
    ''' example 42 when the highest is 41. Falls back to 1 when no table comes back or the maximum
    ''' is DBNull, as it is for an empty table.
    ''' </summary>
    Public Shared Function GetNewID(Table As DBLayer.MaxID) As Integer


        Dim dt As DataTable = DBLayer.SelectMaxID(Table)
        Dim ID As Integer = 1

        If Not dt Is Nothing Then
            If Not IsDBNull(dt.Rows(0).Item(0)) Then
                ID = dt.Rows(0).Item(0) + 1
            End If
        End If

        Return ID

    End Function

    ''' <summary>
    ''' Treats DBNull and zero as False and any other value as True, so a stored -1 and a stored 1
    ''' both read as True.
    ''' </summary>
    Public Shared Function GetBoolean(ByVal value As Object) As Boolean

        If IsDBNull(value) Then
            Return False
        ElseIf value = 0 Then
            Return False
        Else
            Return True
        End If

    End Function

    Public Shared Function GetString(ByVal value As Object) As String

        If IsDBNull(value) Then
            Return String.Empty
        Else
            Return value
        End If

    End Function

    ''' <summary>
    ''' Writes True as -1, the value VB uses for True. GetBoolean reads it back as True because it
    ''' is nonzero.
    ''' </summary>
    Public Shared Function BooleanToInteger(ByVal bool As Boolean) As Integer
        If bool Then
            Return -1
        Else
            Return 0
        End If
    End Function
    Public Shared Function GetValue(Value As Object, NullValue As Object) As Object
        Dim _Value As Object = Value

        If IsDBNull(Value) Then
            _Value = NullValue
        End If

        Return _Value
    End Function

    Public Shared Function DeleteDefinition(ID As Integer) As Boolean
        Return DBLayer.DeleteDefinition(ID)
    End Function

    ''' <summary>
    ''' Copies the definition identified by config_id, gewerk_id and ID into a new record under a
    ''' fresh key. It then replaces the ByRef ID with the new key, so on return the caller's
    ''' variable points at the copy.
    ''' </summary>
    Public Shared Function CopyDefiniton(config_id As Integer, gewerk_id As Integer, ByRef ID As Integer) As Boolean

        Dim NewID As Integer

        NewID = GetNewID(DBLayer.MaxID.Definition)

        If NewID = -1 Then
            Return False
        End If

        Dim dt As DataTable = DBLayer.SelectExportDefinition(config_id, gewerk_id, ID)

        'Neuen Datensatz einfügen
        DBLayer.InsertCopyDefinition(NewID, dt.Rows(0))

        ID = NewID

        Return True

    End Function

End Class
