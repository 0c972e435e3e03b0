Partial Public Class ucConfigTree
    Inherits System.Windows.Forms.UserControl

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        trvGewerke.ContextMenuStrip = cmsNew

    End Sub

    Public Sub LoadTree(ConfigID As Integer)
        Try
            ' Alte Daten entfernen
            trvGewerke.Nodes.Clear()

            ' Konfigurationsdaten aus der DB laden und im Baum darstellen
            Dim dt As DataTable = DBLayer.SelectConfigData(ConfigID)
            ' Keys are upper-cased, so categories differing only in case share one root node,
            ' built from the first row seen for that category.
            Dim dic As New Dictionary(Of String, TreeNodeGewerkObergruppe)
            If dt IsNot Nothing Then
                ' Gewerke durchlaufen
                For Each dr As DataRow In dt.Rows
                    ' Obergruppe auslesen
                    Dim OGruppe = dr.Item("GEWERK_OBERGRUPPE").ToString().ToUpper
                    ' Nachschauen, ob für diese Obergruppe schon eine TreeNode existiert
                    ' -> existiert die Obergruppe noch nicht, wird diese angelegt 
                    ' -> Gewerk kommt in die Obergruppe 
                    If Not dic.ContainsKey(OGruppe) Then
                        dic.Add(OGruppe, New TreeNodeGewerkObergruppe(dr))
                    End If
                    ' Knoten unter der Obergruppe anlegen
                    dic(OGruppe).Nodes.Add(New TreeNodeConfigRow(dr))
                Next

                ' Root Nodes anfügen
                For Each tn As TreeNode In dic.Values
                    ' Roots are attached only after all rows are read, so an error inside the
                    ' row loop leaves the tree empty.
                    trvGewerke.Nodes.Add(tn)
                Next
            End If

            ' Nach Sortierung sortieren
            trvGewerke.Sort()
        Catch ex As Exception
            MsgBox("Fehler beim befüllen des Baumes: " & vbNewLine & vbNewLine & ex.ToString(), MsgBoxStyle.Exclamation, "Fehler...")
        End Try
    End Sub

    ''' <summary>
    ''' Runs before the check state changes, so e.Node.Checked still holds the old value.
    ''' </summary>
    Private Sub trvGewerke_BeforeCheck(sender As Object, e As TreeViewCancelEventArgs) Handles trvGewerke.BeforeCheck
        ' Setzen der Sub-Checkboxen
        If e.Node.Checked Then
            ' Alle Unternodes deaktivieren
            For Each tn As TreeNode In e.Node.Nodes
                ' Each assignment raises BeforeCheck on the child, so unchecking cascades down
                ' all descendants.
                tn.Checked = False
            Next
        Else
            ' Prüfen, ob der Parent-Node bereits selected ist
            ' Nein -> Ok, selektionieren
            ' Ja -> Selection des TreeNodes verhindern
            If e.Node.Parent IsNot Nothing Then
                If e.Node.Parent.Checked = True Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            For Each tn As TreeNode In e.Node.Nodes
                ' The same cascade applies here, so checking a node checks every descendant.
                tn.Checked = True
            Next
        End If
    End Sub
End Class
