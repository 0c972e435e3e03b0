' Hosts the configuration editor: a combo box of configurations, a tree whose root nodes hold
' definition nodes, and detail panels that show what is selected. Start rebuilds everything from
' DBLayer after Clear, binds the combo box and can reselect one definition node. The combo box's
' SelectedIndexChanged handler reloads the tree and the description whenever the selected
' configuration changes. Context-menu handlers export or import .rce files, locally or through
' CloudServices, copy and delete definitions, then call Start again or raise Reload. A new
' database path is first tested in ConnectToCurrentDB, which sets DBLayer.DataSource, and only
' then does Start run.
Imports System.IO

Public Class ucConfigMain

    ''' <summary>
    ''' Set from the second line of a .sqldef file in ReadSQLDEF; a one-line file leaves the
    ''' previous value in place.
    ''' </summary>
    Public m_Schema As String
    Dim dtConfigName, dtConfigBeschreib As DataTable
    Public dtConfigDefinition As DataTable
    Dim dtConfigAddFunc As DataTable

    ''' <summary>
    ''' Raised after a local or cloud import with the selected node's Name, or an empty string when
    ''' no node is selected, and the configuration ID in the combo box.
    ''' </summary>
    Public Event Reload(ByVal gewerkID As String, ByVal configID As Integer)
    ''' <summary>
    ''' Raised by btn_NewConfig_Click with the dialog as sender; this control handles it itself, so
    ''' the handler must receive a dNeuBeschreib.
    ''' </summary>
    Public Event NeuBeschreib_Closed(sender As Object, e As FormClosedEventArgs)

    Public ISH_CloudServices As CloudServices.CloudServices
    Public ISH_CloudServicesLoginDialog As CloudServices.FLoginDialog
    Private ISH_CloudServices_Username As String = ""
    Private ISH_CloudServices_Password As String = ""

    Private Sub ucConfigMain_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Copy and both exports stay disabled until a configuration is selected;
        ' cbBeschreib_SelectedIndexChanged enables them.
        UcConfig_GewerkTree.tsmiCopy.Enabled = False
        UcConfig_GewerkTree.tsmiExport.Enabled = False
        UcConfig_GewerkTree.tsmiExportConfig.Enabled = False
        ttInfo.SetToolTip(btn_NewConfig, "Neue Konfiguration erstellen")

        ' Handlers are attached here rather than in the designer, so events raised before Load are
        ' not seen by this control.
        AddHandler Functions.DBPathChanged, AddressOf Me.DBPathChanged
        AddHandler Functions.ImgPathChanged, AddressOf Me.ImgPathChanged

        AddHandler UcConfig_GewerkTree.trvGewerke.NodeMouseClick, AddressOf Me.tvGewerke_NodeMouseClick
        AddHandler UcConfig_GewerkTree.tsmiNeu.Click, AddressOf Me.tsmiNeu_Click
        AddHandler UcConfig_GewerkTree.tsmiExport.Click, AddressOf Me.tsmiExportAuswahl_Click
        AddHandler UcConfig_GewerkTree.tsmiImport.Click, AddressOf Me.tsmiImport_Click
        AddHandler UcConfig_GewerkTree.tsmiCopy.Click, AddressOf Me.tsmiCopy_Click
        AddHandler UcConfig_GewerkTree.tsmiExportConfig.Click, AddressOf Me.tsmiExportConfig_Click
        AddHandler UcConfig_GewerkTree.tsmiDelete.Click, AddressOf Me.tsmiDelete_Click
        AddHandler UcConfig_GewerkTree.tsmiCloudExportAuswahl.Click, AddressOf Me.tsmiCloudExportAuswahl_Click
        AddHandler UcConfig_GewerkTree.tsmiCloudExportKonfiguration.Click, AddressOf Me.tsmiCloudExportKonfiguration_Click
        AddHandler UcConfig_GewerkTree.tsmiCloudImport.Click, AddressOf Me.tsmiCloudImport_Click

        ' Every child editor and dialog that changes the database funnels into ReloadDB, which
        ' rebuilds the view through Start.
        AddHandler dNeuGewerk.Reload, AddressOf Me.ReloadDB
        AddHandler UcConfigGewerk1.Reload, AddressOf Me.ReloadDB
        AddHandler UcConfig_Definition.Reload, AddressOf Me.ReloadDB
        AddHandler dNeuDefinition.Reload, AddressOf Me.ReloadDB
        AddHandler UcConfig_Definition.UpdateSymbols, AddressOf Me.UpdateSymbols
        AddHandler UcConfig_Konfiguration.NeuBeschreib_Closed, AddressOf Me.UcConfigBeschreib1_NeuBeschreib_Closed
        AddHandler Me.NeuBeschreib_Closed, AddressOf Me.UcConfigBeschreib1_NeuBeschreib_Closed

    End Sub

    ''' <summary>
    ''' Left click shows the definition behind a child node; any other button only selects the node,
    ''' so the context menu acts on it.
    ''' </summary>
    Private Sub NodeClick(mbutton As MouseButtons, level As Integer, node As TreeNode)

        If mbutton = Windows.Forms.MouseButtons.Left Then

            Dim ID = node.Tag
            Dim name = node.Text

            ' Continues only when CheckChange returns True or, failing that, DoSave returns True;
            ' OrElse means DoSave runs only when CheckChange returns False.
            If (UcConfig_Definition.CheckChange(UcConfig_Definition) OrElse UcConfig_Definition.DoSave()) Then

                ' Root nodes are level 0 and carry no definition, so clicking one hides the
                ' definition panel.
                If level >= 1 Then

                    ' A child node's Name holds its GewerkID and its Tag the definition ID; both
                    ' go to SelectGewerkInfo together with the configuration ID.
                    Dim GewerkID As Integer = CInt(node.Name)

                    dtConfigDefinition = DBLayer.SelectGewerkInfo(CInt(node.Tag), CInt(cb_Beschreib.SelectedValue), GewerkID)
                    If Not dtConfigDefinition Is Nothing AndAlso dtConfigDefinition.Rows.Count > 0 Then
                        UcConfig_Definition.Visible = True
                        UcConfig_Definition.ShowConfigDefinitionInfo(dtConfigDefinition)
                        ' The Gewerk list is synced to the value the definition panel has just
                        ' loaded, so it must follow ShowConfigDefinitionInfo.
                        UcConfigGewerk1.SelectGewerk(CInt(UcConfig_Definition.gcbGewerk.SelectedValue))
                    End If
                Else
                    UcConfig_Definition.Visible = False
                End If
            End If
        Else
            UcConfig_GewerkTree.trvGewerke.SelectedNode = node
            ' Copy works on a single definition, so it is offered only for nodes below the root
            ' level.
            If UcConfig_GewerkTree.trvGewerke.SelectedNode.Level < 1 Then
                UcConfig_GewerkTree.tsmiCopy.Enabled = False
            Else
                UcConfig_GewerkTree.tsmiCopy.Enabled = True
            End If
        End If

    End Sub

    Private Sub tvGewerke_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs)

        NodeClick(e.Button, e.Node.Level, e.Node)

    End Sub

    Private Sub UcConfigBeschreib1_NeuBeschreib_Closed(sender As Object, e As FormClosedEventArgs)

        ' CType throws if sender is not a dNeuBeschreib; both events wired to this handler pass
        ' that dialog.
        Dim configID = CType(sender, dNeuBeschreib).ConfigID

        Me.Start(configID)
    End Sub

    Private Sub tsmiExportAuswahl_Click(sender As Object, e As EventArgs)
        Dim dlgSave As New SaveFileDialog()
        dlgSave.Filter = "RCE|*.rce"

        ' The chosen file is deleted before the export writes it; if deletion fails the user sees
        ' the exception text and nothing is exported.
        If dlgSave.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim strFile As String = dlgSave.FileName

            If File.Exists(strFile) Then
                Try
                    File.Delete(strFile)
                Catch ex As Exception
                    MsgBox("Die angegebene Datei """ & strFile & """ konnte nicht gelöscht werden" & vbNewLine & vbNewLine & ex.ToString(), MsgBoxStyle.Exclamation, "Fehler...")
                    Return
                End Try
            End If

            Dim configID As Integer = CInt(cb_Beschreib.SelectedValue)
            ' Export type is CheckBox as soon as any root node or any of its direct children is
            ' checked, otherwise Selected; with no boxes ticked only the selected node's part is
            ' exported.
            Dim exportType As Export.ExportType = Export.ExportType.Selected
            For Each node As TreeNode In UcConfig_GewerkTree.trvGewerke.Nodes
                If node.Checked Then
                    exportType = Export.ExportType.CheckBox

                    Exit For
                Else
                    For Each subNode As TreeNode In node.Nodes
                        If subNode.Checked Then
                            exportType = Export.ExportType.CheckBox

                            Exit For
                        End If
                    Next
                End If

                ' Leaves the outer loop once the inner loop has found a checked child, since Exit
                ' For there ends only the inner loop.
                If exportType <> Export.ExportType.Selected Then Exit For
            Next

            ' The Export constructor does the whole export; the object is not used afterwards.
            Dim exported As New Export(UcConfig_GewerkTree.trvGewerke, configID, strFile, exportType, False)

        End If
    End Sub

    Private Sub tsmiImport_Click(sender As Object, e As EventArgs)
        Dim dlgOpen As New OpenFileDialog()
        dlgOpen.Filter = "RCE|*.rce"

        If dlgOpen.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim strFile As String = dlgOpen.FileName
            ' The import targets the configuration selected in the combo box; the tree is not
            ' rebuilt here, only the Reload event tells listeners.
            Dim imported As New Import(strFile, CInt(cb_Beschreib.SelectedValue))
            Dim configID As Integer = CInt(cb_Beschreib.SelectedValue)
            Dim gewerkID As String = String.Empty
            If Not UcConfig_GewerkTree.trvGewerke.SelectedNode Is Nothing Then
                gewerkID = UcConfig_GewerkTree.trvGewerke.SelectedNode.Name
            End If
            RaiseEvent Reload(gewerkID, configID)
        End If


    End Sub

    Private Sub tsmiNeu_Click(sender As Object, e As EventArgs)

        Try
            Dim configID = CInt(cb_Beschreib.SelectedValue)

            Dim neuDef As New dNeuDefinition(configID)
            neuDef.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try

    End Sub

    Private Sub tsmiCopy_Click(sender As Object, e As EventArgs)
        Try
            ' With no node selected SelectedNode is Nothing, and the resulting exception is shown
            ' by the catch below.
            Dim gewerkid = CInt(UcConfig_GewerkTree.trvGewerke.SelectedNode.Name)
            Dim configid = CInt(cb_Beschreib.SelectedValue)
            Dim ParentNode = CInt(UcConfig_GewerkTree.trvGewerke.SelectedNode.Tag)
            Functions.CopyDefiniton(configid, gewerkid, ParentNode)

            ' Passing the source node's Tag and Name makes Start reselect and show the node with
            ' those values after the tree is rebuilt.
            Me.Start(configid, ParentNode, gewerkid)
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Sub

    Private Sub tsmiExportConfig_Click(sender As Object, e As EventArgs)

        Dim dlgSave As New SaveFileDialog()
        dlgSave.Filter = "RCE|*.rce"

        If dlgSave.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim strFile As String = dlgSave.FileName

            If File.Exists(strFile) Then
                Try
                    File.Delete(strFile)
                Catch ex As Exception
                    MsgBox("Die angegebene Datei """ & strFile & """ konnte nicht gelöscht werden" & vbNewLine & vbNewLine & ex.ToString(), MsgBoxStyle.Exclamation, "Fehler...")
                    Return
                End Try
            End If

            Dim configID As Integer = CInt(cb_Beschreib.SelectedValue)

            ' Config exports the whole selected configuration, so no check state is inspected
            ' here.
            Dim exported As New Export(UcConfig_GewerkTree.trvGewerke, configID, strFile, Export.ExportType.Config, False)
        End If

    End Sub

    Private Sub tsmiDelete_Click(sender As Object, e As EventArgs)
        Dim Node = UcConfig_GewerkTree.trvGewerke.SelectedNode
        If Not Node Is Nothing Then
            Dim ID = CInt(Node.Tag)
            Dim ConfigID = CInt(cb_Beschreib.SelectedValue)

            ' Deleting a root node removes each child definition by its Tag; the root's own Tag is
            ' not deleted.
            If Node.Level = 0 Then
                If MsgBox("Wollen Sie diese und alle dazugehörigen Definitionen wirklich löschen?", MsgBoxStyle.YesNo, "Info...") = MsgBoxResult.Yes Then

                    For Each child As TreeNode In Node.Nodes
                        Functions.DeleteDefinition(CInt(child.Tag))
                    Next

                    ' Start is called only after a confirmed deletion, rebuilding the tree without
                    ' reselecting any node.
                    Me.Start(ConfigID)
                End If
            Else
                If MsgBox("Wollen Sie diese Definition wirklich löschen?", MsgBoxStyle.YesNo, "Info...") = MsgBoxResult.Yes Then
                    Functions.DeleteDefinition(ID)
                    Me.Start(ConfigID)
                End If
            End If
        Else
            MsgBox("Sie haben keine Definition ausgewählt", MsgBoxStyle.Exclamation, "Fehler...")
        End If
    End Sub

    Private Sub tsmiCloudExportAuswahl_Click(sender As Object, e As EventArgs)
        Dim tempDir As String = Path.GetTempPath()
        Dim name As String = cb_Beschreib.Text
        ' The name is the configuration text, then a 14-digit timestamp (24-hour clock), then ".rce".
        Dim strFile = Path.ChangeExtension(Path.Combine(tempDir, name & Now.ToString("yyyyMMddHHmmss")), ".rce")

        Dim configID As Integer = CInt(cb_Beschreib.SelectedValue)
        ' Same choice between CheckBox and Selected as in the local export above.
        Dim exportType As Export.ExportType = Export.ExportType.Selected
        For Each node As TreeNode In UcConfig_GewerkTree.trvGewerke.Nodes
            If node.Checked Then
                exportType = Export.ExportType.CheckBox

                Exit For
            Else
                For Each subNode As TreeNode In node.Nodes
                    If subNode.Checked Then
                        exportType = Export.ExportType.CheckBox

                        Exit For
                    End If
                Next
            End If

            If exportType <> Export.ExportType.Selected Then Exit For
        Next

        ' The file goes to the temp folder under a timestamped name, so repeated uploads of one
        ' configuration get distinct names.
        Dim exported As New Export(UcConfig_GewerkTree.trvGewerke, configID, strFile, exportType, True)
        Dim cloudMessage = Path.GetFileName(strFile)
        Dim cloudDescription = "ELDATIA-Konfigurator Export"
        ' The upload gets the bare file name as its message and the full temp path as its source.
        Call CloudServices.CloudServices.CloudUpload(cloudMessage, cloudDescription, strFile)
    End Sub

    Private Sub tsmiCloudExportKonfiguration_Click(sender As Object, e As EventArgs)
        Dim strFile = Path.ChangeExtension(Path.Combine(Path.GetTempPath(), cb_Beschreib.Text & Now.ToString("yyyyMMddHHmmss")), ".rce")
        Dim configID As Integer = CInt(cb_Beschreib.SelectedValue)

        Dim exported As New Export(UcConfig_GewerkTree.trvGewerke, configID, strFile, Export.ExportType.Config, True)

        Dim cloudMessage = Path.GetFileName(strFile)
        Dim cloudDescription = "ELDATIA-Konfigurator Export"
        ' The upload runs only when the current user has a user name or a password; with both
        ' empty a notice is shown and the exported temp file is not sent.
        If CloudServices.CloudServices.CurrentUser.UserName = "" And CloudServices.CloudServices.CurrentUser.Password = "" Then
            MsgBox("Sie sind nicht in der Cloud angemeldet", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "Hinweis...")
        Else
            Call CloudServices.CloudServices.CloudUpload(cloudMessage, cloudDescription, strFile)
        End If
    End Sub

    Private Sub tsmiCloudImport_Click(sender As Object, e As EventArgs)
        Dim cloudobj As New CloudServices.CloudServices("http://www.cloudservice.example/ELDATIAViewWeb/CloudServices/CloudServices/")
        ' Login state and the download go through shared members of CloudServices.
        If CloudServices.CloudServices.CurrentUser.UserName = "" And CloudServices.CloudServices.CurrentUser.Password = "" Then
            MsgBox("Sie sind nicht in der Cloud angemeldet", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "Hinweis...")
            Exit Sub
        End If

        Dim strFile As String = CloudServices.CloudServices.CloudDownload()
        ' The downloaded file is imported into the configuration selected in the combo box,
        ' followed by the same Reload event as a local import.
        Dim imported As New Import(strFile, CInt(cb_Beschreib.SelectedValue))
        Dim configID As Integer = CInt(cb_Beschreib.SelectedValue)
        Dim gewerkID As String = String.Empty
        If Not UcConfig_GewerkTree.trvGewerke.SelectedNode Is Nothing Then
            gewerkID = UcConfig_GewerkTree.trvGewerke.SelectedNode.Name
        End If
        RaiseEvent Reload(gewerkID, configID)

    End Sub

    Private Sub cbBeschreib_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb_Beschreib.SelectedIndexChanged

        ' Binding or clearing the combo box can raise this event while DataSource is Nothing;
        ' those calls are skipped.
        If Not cb_Beschreib.DataSource Is Nothing Then
            UcConfig_Funktionen.ConfigID = CInt(cb_Beschreib.SelectedValue)
            UcConfig_Konfiguration.Enabled = True
            ' The definition panel is hidden because no definition node is selected in the freshly
            ' loaded tree.
            UcConfig_Definition.Visible = False
            SplitContainer_Detail.Enabled = True
            cb_Beschreib.Enabled = True
            UcConfig_GewerkTree.tsmiCopy.Enabled = True
            UcConfig_GewerkTree.tsmiExport.Enabled = True
            UcConfig_GewerkTree.tsmiExportConfig.Enabled = True

            UcConfig_GewerkTree.LoadTree(CInt(cb_Beschreib.SelectedValue))

            dtConfigBeschreib = DBLayer.SelectConfigBeschreib(CInt(cb_Beschreib.SelectedValue))
            If Not dtConfigBeschreib Is Nothing Then
                UcConfig_Konfiguration.InsertConfigBeschreibInfo(dtConfigBeschreib)

                ' Configuration-specific functions are loaded only when a description was found,
                ' since both feed UcConfig_Konfiguration.
                dtConfigAddFunc = DBLayer.SelectAddFuncByConfigID(CInt(cb_Beschreib.SelectedValue), False)
                If Not dtConfigAddFunc Is Nothing Then
                    UcConfig_Konfiguration.InsertAllFunc(dtConfigAddFunc)
                    UcConfig_Konfiguration.InsertSelectedFunc()
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' A value of -1 means "not given": no configID keeps the combo box's first entry, and ID and
    ''' GewerkID must both be set for a node to be reselected.
    ''' </summary>
    Public Sub Start(Optional ByVal configID As Integer = -1, Optional ByVal ID As Integer = -1, Optional ByVal GewerkID As Integer = -1)
        Clear()

        ' Without any configurations the tree is emptied and the rest of the view stays cleared.
        dtConfigName = DBLayer.SelectConfig()

        If dtConfigName Is Nothing Then
            Call Me.UcConfig_GewerkTree.trvGewerke.Nodes.Clear()
            Return
        End If

        ' Binding the table and then setting SelectedValue can each raise SelectedIndexChanged,
        ' whose handler loads the tree and the description for the selected ID.
        cb_Beschreib.DataSource = dtConfigName
        If Not configID = -1 Then
            cb_Beschreib.SelectedValue = configID
        Else
            ' With no configID the description is read here for the entry the binding selected.
            dtConfigBeschreib = DBLayer.SelectConfigBeschreib(CInt(cb_Beschreib.SelectedValue))
        End If

        If Not dtConfigBeschreib Is Nothing Then
            UcConfig_Konfiguration.InsertConfigBeschreibInfo(dtConfigBeschreib)
        End If

        ' The full function list is loaded before the configuration's own functions, so both reach
        ' UcConfig_Funktionen in that order.
        Dim dt = DBLayer.SelectAddFunc()
        If Not dt Is Nothing Then
            UcConfig_Funktionen.InsertAddFuncInfo(dt)
        End If

        dtConfigAddFunc = DBLayer.SelectAddFuncByConfigID(CInt(cb_Beschreib.SelectedValue), False)
        If Not dtConfigAddFunc Is Nothing Then
            UcConfig_Funktionen.InsertAddFuncInfo(dtConfigAddFunc)
            UcConfig_Konfiguration.InsertAllFunc(dtConfigAddFunc)
            UcConfig_Konfiguration.InsertSelectedFunc()
        End If

        UcConfigGewerk1.ShowGewerke()

        If Not ID = -1 And Not GewerkID = -1 Then

            Dim configNode As TreeNode = Nothing

            ' Only level-1 nodes are searched; for example Start(3, 12, 5) selects the child whose
            ' Name is "5" and whose Tag is 12.
            For Each child As TreeNode In UcConfig_GewerkTree.trvGewerke.Nodes

                For Each subChild As TreeNode In child.Nodes

                    If subChild.Name = GewerkID And subChild.Tag = ID Then
                        configNode = subChild
                        Exit For
                    End If

                Next

                If Not configNode Is Nothing Then Exit For
            Next
            ' If no node matched, configNode stays Nothing, reading its Level throws, and the
            ' empty catch leaves the tree without a selection.
            Try
                UcConfig_GewerkTree.trvGewerke.SelectedNode = configNode
                ' Simulates a left click so the matched definition is shown exactly as if the user
                ' had clicked it.
                NodeClick(MouseButtons.Left, configNode.Level, configNode)
            Catch ex As Exception

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Resetting the cached tables keeps Start from showing a stale description when SelectConfig
    ''' returns nothing.
    ''' </summary>
    Private Sub Clear()

        UcConfig_GewerkTree.trvGewerke.Nodes.Clear()

        UcConfig_Konfiguration.tbCONFIG_ID.Text = ""
        dtConfigName = Nothing
        dtConfigBeschreib = Nothing
        UcConfig_Konfiguration.tbCONFIG_NAME1.Text = ""
        UcConfig_Konfiguration.tbCONFIG_NAME2.Text = ""
        UcConfig_Konfiguration.tbDWFEXPORT_BLOCKLAYER.Text = ""
        UcConfig_Konfiguration.tbDWFEXPORT_BLOCKNAME.Text = ""
        UcConfig_Konfiguration.tbDWFEXPORT_CTBFILENAME.Text = ""
        UcConfig_Konfiguration.cbDWF_EXPORT_ENABLE.Checked = False

    End Sub

    Private Sub ReloadDB(ConfigID As Integer, ID As Integer, GewerkID As Integer)
        ' A ConfigID of -1 from a child editor means "keep the configuration currently selected".
        If ConfigID = -1 Then ConfigID = CInt(cb_Beschreib.SelectedValue)
        Me.Start(ConfigID, ID, GewerkID)
    End Sub

    Private Sub UpdateSymbols()
        ' Writes the current value back to Functions.ImgPath, so whatever its setter does runs
        ' again without changing the path.
        Functions.ImgPath = Functions.ImgPath
    End Sub

    Private Sub DBPathChanged(DBPath As String)
        ' Start runs only after the connection test succeeds, because it reads through
        ' DBLayer.DataSource, which ConnectToCurrentDB sets.
        If Not DBPath Is Nothing AndAlso ConnectToCurrentDB() Then
            Me.Start()
        End If
    End Sub

    Private Sub ImgPathChanged(ImgPath As String)
        If Not ImgPath Is Nothing Then
            Me.GetImg(ImgPath)
        End If
    End Sub

    ''' <summary>
    ''' Loads every readable picture in the folder into a new ImageList shared through Functions and
    ''' used by the tree.
    ''' </summary>
    Private Sub GetImg(ImgPath As String)
        If Directory.Exists(ImgPath) Then
            Dim dirInfo = New DirectoryInfo(ImgPath)
            Dim imgFiles As FileInfo() = dirInfo.GetFiles()
            Dim img As Bitmap = New Bitmap(16, 16)

            Dim ImgNameList = New ArrayList()
            Dim ImgList = New System.Windows.Forms.ImageList()
            For Each imgFile In imgFiles
                Try
                    Dim i = New Bitmap(imgFile.FullName)
                    ' Each image is keyed by its file name; files that cannot be opened as a
                    ' Bitmap are skipped by the empty catch.
                    ImgList.Images.Add(imgFile.Name, i)
                    ImgNameList.Add(imgFile.Name)
                Catch ex As Exception

                End Try
            Next
            ' A blank 16 by 16 image is added under the key CleanImage; it does not appear in the
            ' name list.
            ImgList.Images.Add("CleanImage", img)
            ImgNameList.Sort()
            ' Inserted after sorting so it stays first: a.png, b.png and notes.txt give "Kein
            ' Symbol", a.png, b.png.
            ImgNameList.Insert(0, "Kein Symbol")
            Functions.ImgNameList = ImgNameList
            Functions.ImgList = ImgList
            UcConfig_GewerkTree.trvGewerke.ImageList = Functions.ImgList

        Else
            MsgBox("Das Standardverzeichnis für Symbolbilder konnte nicht gefunden werden." & vbNewLine & ImgPath, MsgBoxStyle.Exclamation, "Symbolbilder...")
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when a data source was built and opened once; on any failure a message has
    ''' been shown and DBLayer keeps its previous source.
    ''' </summary>
    Private Function ConnectToCurrentDB() As Boolean

        Try

            Dim ds As ISH.XMLStructure.ISHDataSource
            ' A path ending in .sqldef is read as a SQL Server definition file; any other path is
            ' treated as an Access database file.
            If Functions.DBPath.EndsWith(".sqldef") Then
                Dim builder As New System.Data.Common.DbConnectionStringBuilder()
                Dim connectionString As String = ReadSQLDEF(Functions.DBPath)


                ' ReadSQLDEF returns the text "Fehler" when the file cannot be read; it has shown
                ' its message, and the text is no connection string.
                If connectionString = "Fehler" Then Return False
                builder.ConnectionString = connectionString
                Try
                    ' Each keyword is looked up in the parsed string; a keyword not present
                    ' throws, and that error is reported by the catch below.
                    Dim servername As String = CStr(builder("Data Source"))
                    Dim DBName As String = CStr(builder("Initial Catalog"))
                    Dim integratedSecurity As String = CStr(builder("Integrated Security"))
                    Dim username As String = CStr(builder("User Id"))
                    Dim pw As String = CStr(builder("Password"))

                    Dim sqlDS = New ISH.XMLStructure.ISHSqlServerDS(servername, DBName)
                    sqlDS.PassWd = pw
                    sqlDS.User = username
                    ' Integrated security is used exactly when the string gives an empty user ID.
                    sqlDS.IntegratedSecurityBool = username = String.Empty
                    ds = sqlDS
                Catch ex As Exception
                    MsgBox("Fehler beim generieren des Connectionstrings aus der Datei " & Functions.DBPath & "." & vbNewLine & builder.ConnectionString & vbNewLine & ex.ToString())
                    Return False
                End Try
            Else ' access
                ds = New ISH.XMLStructure.ISHAccessDS()
                CType(ds, ISH.XMLStructure.ISHAccessDS).AccessMDB = Functions.DBPath
            End If

            ' The connection is opened only to test it and is closed again before the data source
            ' is handed to DBLayer.
            ds.OpenConnection()
            If Not ds.ConnOpen Then
                MsgBox("Fehler beim verbinden mit der Datenbank: " & vbNewLine & ds.Connection.ConnectionString, MsgBoxStyle.Exclamation, "Fehler...")
                Return False
            End If
            ds.CloseConnection()

            DBLayer.DataSource = ds
            If Functions.DBPath.EndsWith(".sqldef") Then
                ' The table schema is read only for SQL Server sources, after DBLayer has the new
                ' source.
                DBLayer.GetTablesShema()
            End If

        Catch ex As Exception
            MsgBox("Fehler beim suchen der Datenbank: " & vbNewLine & Functions.DBPath & vbNewLine & vbNewLine & ex.ToString(), MsgBoxStyle.Exclamation, "Fehler...")
            Return False
        End Try
        Return True
    End Function

    Private Function ReadSQLDEF(ByVal sqldefFile As String) As String
        Try
            ' Line one must hold the connection string; an empty file makes alles(0) throw and
            ' ends in the "Fehler" result.
            Dim alles = File.ReadAllLines(sqldefFile)
            Dim ConnectionString As String = alles(0)
            If alles.Length >= 2 Then
                m_Schema = alles(1)
            End If
            Return ConnectionString
        Catch ex As Exception
            MsgBox("Fehler beim Lesen der Datei: " & vbNewLine & sqldefFile & vbNewLine & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Fehler...")
        End Try
        Return "Fehler"
    End Function

    Private Sub btn_NewConfig_Click(sender As Object, e As EventArgs) Handles btn_NewConfig.Click
        Dim frmNewConfig As New dNeuBeschreib

        If frmNewConfig.ShowDialog() = DialogResult.OK Then
            ' RaiseEvent runs the handler synchronously, so it reads the dialog's ConfigID before
            ' Dispose below; cancelling the dialog raises nothing.
            RaiseEvent NeuBeschreib_Closed(frmNewConfig, New FormClosedEventArgs(CloseReason.None))
        End If
        frmNewConfig.Dispose()
    End Sub
End Class
