Imports System.Windows.Forms
Imports System.Windows.Forms.AnchorStyles

''' <summary>
''' Dropdown that fills itself from the database by ComboboxType when its visibility changes.
''' </summary>
Public Class ucCombobox

    Public Enum Type
        Config = 0
        Gewerk = 1
        Other = 2
    End Enum

    'Variablen
    Protected p_ValueMember As String = "CONFIG_ID"
    Protected p_DisplayMember As String = "Display"
    Protected p_ComboboxType As Type = Type.Config
    Protected p_SelectedValue As Object

    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub

#Region " Properties "

    'DisplayMember-Property um die Anzeige der Combobox zu beeinflussen
    Public Property DisplayMember() As String
        Get
            Return p_DisplayMember
        End Get
        Set(ByVal value As String)
            p_DisplayMember = value
        End Set
    End Property

    'ValueMember-Property um die ParameterID aus der Datenbank für die eigentliche Verwendung zu erhalten
    Public Property ValueMember() As String
        Get
            Return p_ValueMember
        End Get
        Set(ByVal value As String)
            p_ValueMember = value
        End Set
    End Property

    'SelectedValue-Property um per Code die ausgewählte ValueMember-ID zu ändern
    Public Property SelectedValue() As Object
        Get
            Return cbCombobox.SelectedValue
        End Get
        Set(ByVal value As Object)
            p_SelectedValue = value
            Try
                ' The list selects only a value of its own type, so the value is converted to the
                ' type of the ValueMember column first.
                Dim table = TryCast(cbCombobox.DataSource, DataTable)
                If table IsNot Nothing AndAlso value IsNot Nothing Then value = Convert.ChangeType(value, table.Columns(cbCombobox.ValueMember).DataType)
                cbCombobox.SelectedValue = value
            Catch ex As Exception
                ' A value the list cannot take selects the last item; on an empty list that is -1,
                ' no selection.
                cbCombobox.SelectedIndex = cbCombobox.Items.Count - 1
            End Try
        End Set
    End Property

    Public Property SelectedIndex() As Integer
        Get
            Return cbCombobox.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            ' Indexes past the end select the last item, e.g. 7 with 3 items gives 2.
            If value >= cbCombobox.Items.Count Then
                cbCombobox.SelectedIndex = cbCombobox.Items.Count - 1
            Else
                cbCombobox.SelectedIndex = value
            End If
        End Set
    End Property

    'DataSource-Property zum Befüllen der Combobox
    Public Property DataSource() As DataTable
        Get
            Return CType(cbCombobox.DataSource, DataTable)
        End Get
        Set(ByVal value As DataTable)
            ' Set DisplayMember and ValueMember before this; their values reach the inner box only
            ' here.
            cbCombobox.DataSource = value
            cbCombobox.DisplayMember = p_DisplayMember
            cbCombobox.ValueMember = p_ValueMember
        End Set
    End Property

    'voreingestellte Spalte für User
    'evtl. andere Spalten nach ValueMember und Displaymember verfügbar
    Public Property ComboboxType() As Type

        Get
            Return p_ComboboxType
        End Get
        Set(ByVal value As Type)
            p_ComboboxType = value
        End Set
    End Property

    'da Anchor nicht funktioniert, zumindest verändert das Aussehen der Combobox
    Public Property FlatStlye() As FlatStyle
        Get
            Return cbCombobox.FlatStyle
        End Get

        Set(ByVal value As FlatStyle)
            cbCombobox.FlatStyle = value
        End Set
    End Property

#End Region

#Region " Control "

    'Data erst beim Sichbarwerden laden
    Private Sub ucCombobox_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged

        ' Runs on every show and hide, reloading each time and keeping the selection, or the value
        ' given before the first load; a failed load is ignored and the old list stays.
        If cbCombobox.SelectedValue IsNot Nothing Then p_SelectedValue = cbCombobox.SelectedValue
        Try
            'Datenbankabhängig ausgewählte Daten einfügen (laut Type)
            'Hier Datenbankfunktionen aufrufen
            Select Case p_ComboboxType
                ' Fixed column names here replace DisplayMember and ValueMember; Other loads
                ' nothing and needs DataSource.
                Case Type.Config
                    cbCombobox.DataSource = DBLayer.SelectConfigID()
                    cbCombobox.DisplayMember = "Display"
                    cbCombobox.ValueMember = "CONFIG_ID"

                Case Type.Gewerk
                    cbCombobox.DataSource = DBLayer.SelectGewerkIDs()
                    cbCombobox.DisplayMember = "Display"
                    cbCombobox.ValueMember = "Gewerk_ID"

            End Select
            If p_SelectedValue IsNot Nothing Then SelectedValue = p_SelectedValue

        Catch ex As Exception

        End Try

    End Sub

#End Region

End Class
