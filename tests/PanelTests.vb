''' <summary>The panel's jobs, run through ucConfigMain as the example joins it.</summary>
Public Class PanelTests

    ''' <summary>A symbol folder holding a.png and b.png.</summary>
    Private Shared Function Symbols(db As TestDb) As String
        Dim folder = Path.Combine(db.Folder, "img")
        Directory.CreateDirectory(folder)
        ' b.png is written before a.png, yet the symbol list is expected sorted by name, after its
        ' "Kein Symbol" entry.
        For Each name In {"b.png", "a.png"}
            Using b As New Bitmap(16, 16)
                b.Save(Path.Combine(folder, name), Imaging.ImageFormat.Png)
            End Using
        Next
        Return folder
    End Function

    ''' <summary>
    ''' The texts of one level of nodes, in tree order.
    ''' </summary>
    Private Shared Function Texts(nodes As TreeNodeCollection) As String()
        Return nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray()
    End Function

    <Fact>
    Public Sub Connect_reports_a_missing_database()
        Dim db As New TestDb
        ' The definition now names a database Fehlt that has no file in the folder. The connection
        ' string sets FailIfMissing=True, so the open fails, and OpenConnection swallows the error
        ' and leaves ConnOpen False.
        IO.File.WriteAllText(db.SqlDef, "Data Source=" & db.Folder & ";Initial Catalog=Fehlt;Integrated Security=True;User Id='';Password=''")
        ' Dialogs is created before Host, so the error box opened while the panel connects is
        ' answered with OK. The picker then stays without a data source.
        Using d As New Dialogs(Dialogs.Ok), h As New Host(db)
            Assert.StartsWith("Fehler beim verbinden mit der Datenbank", d.Texts.Single())
            Assert.Null(h.Panel.cb_Beschreib.DataSource)
        End Using
    End Sub

    <Fact>
    Public Sub Symbols_load_and_mark_point_definitions()
        Dim db As New TestDb
        Using h As New Host(db, Symbols(db))
            Assert.Equal({"Kein Symbol", "a.png", "b.png"}, Functions.ImgNameList.Cast(Of String))
            ' Each symbol file is expected in the tree's ImageList, keyed by its file name.
            Assert.True(h.Tree.ImageList.Images.ContainsKey("a.png"))
            ' Definitions 1 and 2 are point definitions. Steckdosen's a.png is in the folder, so
            ' it is expected orange with that image. Leuchten's x.png is not, so it is expected
            ' red. Waschbecken's definition has the area flag instead and keeps no colour.
            Assert.Equal(Color.Orange, h.Node("Steckdosen").BackColor)
            Assert.Equal("a.png", h.Node("Steckdosen").ImageKey)
            Assert.Equal(Color.Red, h.Node("Leuchten").BackColor)
            Assert.Equal(Color.Empty, h.Node("Waschbecken").BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub Start_fills_picker_tree_and_tabs()
        Dim db As New TestDb
        ' Its ID 12 holds the digits of the chosen 1 and 2 but is not chosen.
        db.Run("insert into T_ADDFUNC values (12,1,'Drehen','RotateFunc',1,2,'ATT3','Dreht',null,null)")
        Using h As New Host(db)
            ' Configuration 2 has no second name, so the picker shows its first name only.
            Assert.Equal({"Standard (Variante A)", "Zweite"}, h.Panel.cb_Beschreib.Items.Cast(Of DataRowView).Select(Function(r) CStr(r("Display"))))
            ' Groups and their children appear sorted by text, so Leuchten comes before Steckdosen
            ' although its trade ID is higher.
            Assert.Equal({"Elektro", "Sanitaer"}, Texts(h.Tree.Nodes))
            Assert.Equal({"Leuchten", "Steckdosen"}, Texts(h.Tree.Nodes(0).Nodes))
            Assert.Equal("Standard", h.Panel.UcConfig_Konfiguration.tbCONFIG_NAME1.Text)
            ' Configuration 1 stores its functions as "2;1", and the list keeps that order:
            ' Verschieben (2) before Kopieren (1).
            Assert.Equal({"Verschieben", "Kopieren"}, h.Panel.UcConfig_Konfiguration.lvSelectedFunctions.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
            ' The functions tab is expected to start on function 1, Kopieren.
            Assert.Equal("Kopieren", h.Panel.UcConfig_Funktionen.tbBEZEICHNUNG.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Definition_opens_saves_and_asks_before_leaving_changes()
        Dim db As New TestDb
        Dim img = Symbols(db)
        ' The null transparent colour is expected back as 0;0;0 after the save below.
        db.Run("update T_CONFIG_UEBERNAHME_DEFINITION set XML_SymbTransparentColor = null where ID = 1")
        Using h As New Host(db, img)
            Dim ed = h.Panel.UcConfig_Definition
            h.Open(h.Node("Steckdosen"))
            ' Definition 1 belongs to configuration 1 and trade 1, and its function name CopyFunc
            ' is selected in the picker.
            Assert.Equal({1, 1}, {CInt(ed.ccbConfigID.SelectedValue), CInt(ed.gcbGewerk.SelectedValue)})
            Assert.Equal("CopyFunc", ed.uccFunctionName.SelectedValue)
            ' The symbol box keeps the full path of a.png in the symbol folder as its Tag.
            Assert.Equal(Path.Combine(img, "a.png"), ed.pbSymbol.Tag)
            ed.tbOBJECTLAYER.Text = "LAYER_NEU"
            ed.cb_STDSYMB.SelectedItem = "b.png"
            ed.btn_Save.PerformClick()
            ' The save writes the changed layer and symbol and keeps the alignment 32 and alpha
            ' 200 from the seed.
            Assert.Equal({"1|1|LAYER_NEU|b.png|32|200|0;0;0"}, db.Rows("select CONFIG_ID, GEWERK_ID, OBJECTLAYER, XML_StdSymb, XML_SymbAlign, XML_LAYER_ALPHA, XML_SymbTransparentColor from T_CONFIG_UEBERNAHME_DEFINITION where ID = 1"))
            ' After the save, the selected node's Tag holds definition ID 1.
            Assert.Equal(1, h.Tree.SelectedNode.Tag)
            Using d As New Dialogs
                ' Reopening the definition just saved finds no change, so no question opens.
                h.Open(h.Node("Steckdosen"))
                Assert.Empty(d.Texts)
            End Using
            ' With a.png gone, choosing it shows one error box and leaves the picture empty.
            File.Delete(Path.Combine(img, "a.png"))
            Using d As New Dialogs(Dialogs.Ok)
                ed.cb_STDSYMB.SelectedItem = "a.png"
                Assert.Equal({"Fehler beim Anzeigen des Symbols!"}, d.Texts)
            End Using
            Assert.Null(ed.pbSymbol.Image)

            ed.tb_XML_LAYER.Text = "UNGESPEICHERT"
            ' Cancel on the unsaved-changes question keeps definition 1 open.
            Using d As New Dialogs(Dialogs.Reply(DialogResult.Cancel))
                h.Open(h.Node("Leuchten"))
                Assert.StartsWith("Es wurden Änderungen vorgenommen", d.Texts.Single())
            End Using
            Assert.Equal("1", ed.tbID.Text)
            ' No discards the change: definition 2 opens, and definition 1 keeps its empty
            ' XML_LAYER in the database.
            Using d As New Dialogs(Dialogs.No)
                h.Open(h.Node("Leuchten"))
            End Using
            Assert.Equal("2", ed.tbID.Text)
            Assert.Equal("", db.Value("select XML_LAYER from T_CONFIG_UEBERNAHME_DEFINITION where ID = 1"))

            ed.cb_STDSYMB.SelectedItem = "Kein Symbol"
            ed.btn_Save.PerformClick()
            ' Choosing "Kein Symbol" stores null, not the text.
            Assert.IsType(Of DBNull)(db.Value("select XML_StdSymb from T_CONFIG_UEBERNAHME_DEFINITION where ID = 2"))

            ' A save that fails keeps the changes open.
            ed.tb_XML_LAYER.Text = "GESPERRT"
            ' The trigger aborts every update of the table. The save answered with Yes therefore
            ' fails, and the error box that follows gets OK.
            db.Run("create trigger gesperrt before update on T_CONFIG_UEBERNAHME_DEFINITION begin select raise(abort, 'gesperrt'); end")
            Using d As New Dialogs(Dialogs.Yes, Dialogs.Ok)
                h.Open(h.Node("Steckdosen"))
            End Using
            ' Definition 2 stays open, with the unsaved text still in the box.
            Assert.Equal({"2", "GESPERRT"}, {ed.tbID.Text, ed.tb_XML_LAYER.Text})
        End Using
    End Sub

    <Fact>
    Public Sub Definition_change_is_seen_until_it_is_undone()
        Dim db As New TestDb
        Using h As New Host(db)
            Dim ed = h.Panel.UcConfig_Definition
            h.Open(h.Node("Leuchten"))
            ' CheckChange returns True when nothing differs from what was loaded, and False after
            ' an edit. Typing the original empty value back counts as no change again.
            Assert.True(ed.CheckChange(ed))
            ed.tb_XML_LAYER.Text = "NEU"
            Assert.False(ed.CheckChange(ed))
            ed.tb_XML_LAYER.Text = ""
            Assert.True(ed.CheckChange(ed))
        End Using
    End Sub

    <Fact>
    Public Sub Tree_menu_new_copy_delete()
        Dim db As New TestDb
        Using h As New Host(db)
            Dim menu = h.Panel.UcConfig_GewerkTree
            h.Tree.SelectedNode = h.Node("Elektro")
            ' The first OK, with no trade chosen, opens a message answered by the second queue
            ' entry while this answer is still inside PerformClick, so Texts(1) is that message.
            ' The second OK, with trade 3, closes the dialog.
            Using d As New Dialogs(Sub(f)
                                       Dim dlg = DirectCast(f, dNeuDefinition)
                                       dlg.gcbGewerk.SelectedIndex = -1
                                       dlg.bOK.PerformClick()
                                       dlg.gcbGewerk.SelectedValue = 3
                                       dlg.bOK.PerformClick()
                                   End Sub, Dialogs.Ok)
                menu.tsmiNeu.PerformClick()
                Assert.Equal("Bitte wählen Sie ein Gewerk aus.", d.Texts(1))
            End Using
            ' The new definition gets ID 5, the next after 1 to 4, in the shown configuration 1,
            ' on trade 3 with object type BLOCK.
            Assert.Equal({"5|1|3|BLOCK"}, db.Rows("select ID, CONFIG_ID, GEWERK_ID, OBJECTTYP from T_CONFIG_UEBERNAHME_DEFINITION where ID = 5"))
            ' A second definition on trade 3 adds a second node under Sanitaer.
            Assert.Equal(2, h.Node("Sanitaer").Nodes.Count)

            h.Tree.SelectedNode = h.Node("Leuchten")
            ' Copying definition 2 gives ID 6 with its symbol x.png, and the copy becomes the
            ' selected node.
            menu.tsmiCopy.PerformClick()
            Assert.Equal({"6|1|2|x.png"}, db.Rows("select ID, CONFIG_ID, GEWERK_ID, XML_StdSymb from T_CONFIG_UEBERNAHME_DEFINITION where ID = 6"))
            Assert.Equal(6, h.Tree.SelectedNode.Tag)

            h.Tree.SelectedNode = h.Node("Elektro")
            Using d As New Dialogs(Dialogs.Yes)
                ' Deleting the group removes definitions 1, 2 and the copy 6. Definition 4 is on
                ' trade 1 too, but in configuration 2, so it stays.
                menu.tsmiDelete.PerformClick()
            End Using
            Assert.Equal({3, 4, 5}, db.Ints("select ID from T_CONFIG_UEBERNAHME_DEFINITION order by ID"))
            Assert.Equal({"Sanitaer"}, Texts(h.Tree.Nodes))
        End Using
    End Sub

    <Fact>
    Public Sub Tree_check_cascades_to_the_children()
        Dim db As New TestDb
        Using h As New Host(db)
            Dim elektro = h.Node("Elektro")
            ' Checking the group checks each child, and unchecking it clears them again.
            elektro.Checked = True
            Assert.All(elektro.Nodes.Cast(Of TreeNode), Sub(n) Assert.True(n.Checked))
            elektro.Checked = False
            Assert.All(elektro.Nodes.Cast(Of TreeNode), Sub(n) Assert.False(n.Checked))
        End Using
    End Sub

    Private Shared Function ExportedIDs(file As String, Optional table As String = "T_CONFIG_UEBERNAHME_DEFINITION", Optional column As String = "ID") As Integer()
        Dim ds As New DataSet
        ds.ReadXml(file, XmlReadMode.ReadSchema)
        ' ReadSchema reads the column types written with the file. The IDs are sorted, so their
        ' order in the file does not matter.
        Return ds.Tables(table).Rows.Cast(Of DataRow).Select(Function(r) CInt(r(column))).OrderBy(Function(i) i).ToArray()
    End Function

    <Fact>
    Public Sub Export_selected_checked_and_configuration()
        Dim db As New TestDb
        ' This adds a second definition on trade 1, so that trade has two definitions to export.
        db.Run("insert into T_CONFIG_UEBERNAHME_DEFINITION (ID, CONFIG_ID, GEWERK_ID, IS_POINT) values (9, 1, 1, 0)")
        Using h As New Host(db)
            Dim menu = h.Panel.UcConfig_GewerkTree
            Dim file = Path.Combine(db.Folder, "export.rce")
            h.Tree.SelectedNode = h.Node("Leuchten")
            ' The file dialog gets the path, then the success message gets OK.
            Using d As New Dialogs(Dialogs.FileName(file), Dialogs.Ok)
                menu.tsmiExport.PerformClick()
                Assert.Equal("Export erfolgreich!", d.Texts.Last())
            End Using
            ' With nothing ticked, only the selected definition 2 is exported.
            Assert.Equal({2}, ExportedIDs(file))

            ' A ticked group wins over the selection: only Sanitaer's definition 3 is exported.
            h.Node("Sanitaer").Checked = True
            Using d As New Dialogs(Dialogs.FileName(file), Dialogs.Ok)
                menu.tsmiExport.PerformClick()
            End Using
            Assert.Equal({3}, ExportedIDs(file))

            ' Ticked definitions under an unticked group: each one's trade, a trade only once.
            h.Node("Sanitaer").Checked = False
            For Each n As TreeNode In h.Node("Elektro").Nodes
                n.Checked = True
            Next
            Using d As New Dialogs(Dialogs.FileName(file), Dialogs.Ok)
                menu.tsmiExport.PerformClick()
            End Using
            ' Every definition of trades 1 and 2 is exported: 1, 2 and 9.
            Assert.Equal({1, 2, 9}, ExportedIDs(file))

            Using d As New Dialogs(Dialogs.FileName(file), Dialogs.Ok)
                ' The configuration export takes every definition of configuration 1 and all three
                ' trades.
                menu.tsmiExportConfig.PerformClick()
            End Using
            Assert.Equal({1, 2, 3, 9}, ExportedIDs(file))
            Assert.Equal({1, 2, 3}, ExportedIDs(file, "T_GEWERK", "GEWERK_ID"))
        End Using
    End Sub

    <Fact>
    Public Sub Cloud_export_and_import_need_a_sign_in()
        Dim db As New TestDb
        Using h As New Host(db)
            Dim menu = h.Panel.UcConfig_GewerkTree
            ' CurrentUser is shared and never Nothing. An empty user is treated as signed out by
            ' both menu items below.
            CloudServices.CloudServices.CurrentUser = New CloudServices.CloudUser
            Using d As New Dialogs(Dialogs.Ok, Dialogs.Ok)
                ' The cloud export and the cloud import both show the same not-signed-in message.
                menu.tsmiCloudExportKonfiguration.PerformClick()
                menu.tsmiCloudImport.PerformClick()
                Assert.Equal({"Sie sind nicht in der Cloud angemeldet", "Sie sind nicht in der Cloud angemeldet"}, d.Texts)
            End Using

            Using d As New Dialogs(Sub(f)
                                       ' Only the user name is filled in; the password stays
                                       ' empty. The dialog's accept button signs in whatever is
                                       ' entered.
                                       Dialogs.Controls(f).OfType(Of TextBox).First().Text = "anna"
                                       DirectCast(f.AcceptButton, Button).PerformClick()
                                   End Sub)
                h.Panel.ISH_CloudServicesLoginDialog = New CloudServices.FLoginDialog()
                h.Panel.ISH_CloudServicesLoginDialog.ShowDialog()
            End Using
            menu.tsmiCloudExportKonfiguration.PerformClick()
            ' CloudDownload returns the file written last to the store, so this is the upload just
            ' made. Its name is expected to start with the picker text of configuration 1.
            Dim stored = CloudServices.CloudServices.CloudDownload()
            Assert.StartsWith("Standard (Variante A)", Path.GetFileName(stored))
            Assert.Equal({1, 2, 3}, ExportedIDs(stored))

            db.Run("delete from T_CONFIG_UEBERNAHME_DEFINITION where ID = 3")
            h.Tree.SelectedNode = h.Node("Elektro")
            ' With definition 3 deleted, exporting the Elektro selection uploads definitions 1 and
            ' 2.
            menu.tsmiCloudExportAuswahl.PerformClick()
            Assert.Equal({1, 2}, ExportedIDs(CloudServices.CloudServices.CloudDownload()))
            ' The cloud import is answered with No and then OK, and ends in the failure message.
            Using d As New Dialogs(Dialogs.Reply(DialogResult.No), Dialogs.Ok)
                menu.tsmiCloudImport.PerformClick()
                Assert.Equal("Import fehlgeschlagen!", d.Texts.Last())
            End Using
            ' Exactly one Reload is expected over the whole test.
            Assert.Equal(1, h.Reloads)
            ' The signed-in user is shared and would carry over into later tests, so it is
            ' cleared.
            CloudServices.CloudServices.CurrentUser = New CloudServices.CloudUser
        End Using
    End Sub

    ''' <summary>Exports configuration 1, changes the database, and imports the file through the panel.</summary>
    Private Shared Function Reimport(db As TestDb, change As String, ParamArray answers() As Action(Of Form)) As Host
        Dim file = Path.Combine(db.Folder, "import.rce")
        Dim h As New Host(db)
        ' The file is written before the change, so it holds the seeded values that the import
        ' brings back.
        Dim exported As New Export(Nothing, 1, file, Export.ExportType.Config, True)
        db.Run(change)
        ' The answers run in order: the file name for the open dialog, then the caller's answers,
        ' then OK for the success box.
        Using d As New Dialogs({Dialogs.FileName(file)}.Concat(answers).Concat({Dialogs.Ok}).ToArray())
            h.Panel.UcConfig_GewerkTree.tsmiImport.PerformClick()
            Assert.Equal("Import erfolgreich!", d.Texts.Last())
        End Using
        ' One Reload per import; the Host handler restarts the panel on the configuration it
        ' names.
        Assert.Equal(1, h.Reloads)
        Return h
    End Function

    Private Shared Function Overwrite(setup As Action(Of dImportOverwrite)) As Action(Of Form)
        Return Sub(f)
                   Dim dlg = DirectCast(f, dImportOverwrite)
                   ' The caller sets the dialog's options before Yes is pressed.
                   setup(dlg)
                   dlg.Yes_Button.PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub Import_updates_ticked_rows()
        Dim db As New TestDb
        ' Both changes are undone: with "for all" ticked, every trade and the configuration take
        ' the file's values again.
        Using Reimport(db, "update T_GEWERK set TO_LAYER = 'X'; update T_CONFIG_UEBERNAHME_BESCHREIB set CONFIG_NAME2 = 'X'",
                       Overwrite(Sub(dlg) dlg.cbForAll.Checked = True))
            Assert.Equal({"E_LEUCHT", "E_STECK", "S_WB"}, db.Run("select TO_LAYER from T_GEWERK order by TO_LAYER").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
            Assert.Equal("Variante A", db.Value("select CONFIG_NAME2 from T_CONFIG_UEBERNAHME_BESCHREIB where CONFIG_ID = 1"))
        End Using
        ' An .mdb's table names have no schema; its dialog opens all the same.
        Dim access As New TestDb(access:=True)
        Using Reimport(access, "update T_GEWERK set TO_LAYER = 'X' where GEWERK_ID = 1", Overwrite(Sub(dlg) dlg.cbForAll.Checked = True))
            ' In the .mdb database too, trade 1 takes its layer back from the file.
            Assert.Equal("E_STECK", access.Value("select TO_LAYER from T_GEWERK where GEWERK_ID = 1"))
        End Using
    End Sub

    <Fact>
    Public Sub Import_deletes_and_inserts_again()
        Dim db As New TestDb
        ' Definition 9 is not in the file. With delete ticked, it is gone after the import, and
        ' configuration 1 holds exactly the file's 1, 2 and 3.
        Using h = Reimport(db, "insert into T_CONFIG_UEBERNAHME_DEFINITION (ID, CONFIG_ID, GEWERK_ID, IS_POINT) values (9, 1, 3, 0)",
                           Overwrite(Sub(dlg) dlg.chbDelete.Checked = True))
            Assert.Equal({1, 2, 3}, db.Ints("select ID from T_CONFIG_UEBERNAHME_DEFINITION where CONFIG_ID = 1 order by ID"))
            ' Functions and trades keep their IDs.
            Assert.Equal({1, 2}, db.Ints("select ID from T_ADDFUNC order by ID"))
            Assert.Equal({1, 2, 3}, db.Ints("select GEWERK_ID from T_GEWERK order by GEWERK_ID"))
        End Using
    End Sub

    <Fact>
    Public Sub Import_inserts_under_a_new_configuration()
        Dim db As New TestDb
        ' Delete ticked first stays ticked, but disabled, once "new ID" is ticked.
        Using h = Reimport(db, "select 1", Overwrite(Sub(dlg)
                                                         dlg.chbDelete.Checked = True
                                                         dlg.chbNewID.Checked = True
                                                     End Sub), Dialogs.Ok)
            ' The imported configuration is added as 3, the next free ID. It gets its three
            ' definitions, and its two functions become 3 and 4 after the existing 1 and 2.
            Assert.Equal("Standard", db.Value("select CONFIG_NAME1 from T_CONFIG_UEBERNAHME_BESCHREIB where CONFIG_ID = 3"))
            Assert.Equal(3, db.Ints("select ID from T_CONFIG_UEBERNAHME_DEFINITION where CONFIG_ID = 3").Length)
            Assert.Equal({3, 4}, db.Ints("select ID from T_ADDFUNC where CONFIG_ID = 3 order by ID"))
        End Using
    End Sub

    <Fact>
    Public Sub New_configuration_is_shown_after_the_dialog()
        Dim db As New TestDb
        Using h As New Host(db)
            Using d As New Dialogs(Sub(f)
                                       Dim dlg = DirectCast(f, dNeuBeschreib)
                                       ' The dialog proposes 3. An empty ID and the taken ID 1
                                       ' each open a message, answered in turn by the two queued
                                       ' OKs, before 3 with the name Neu is inserted.
                                       Assert.Equal("3", dlg.tbConfigID.Text)
                                       dlg.tbConfigID.Text = ""
                                       dlg.bInsert.PerformClick()
                                       dlg.tbConfigID.Text = "1"
                                       dlg.bInsert.PerformClick()
                                       dlg.tbConfigID.Text = "3"
                                       dlg.tbCONFIG_NAME1.Text = "Neu"
                                       dlg.bInsert.PerformClick()
                                   End Sub, Dialogs.Ok, Dialogs.Ok)
                h.Panel.btn_NewConfig.PerformClick()
                Assert.Equal("Die CONFIG_ID muss eine ganze Zahl sein.", d.Texts(1))
                Assert.StartsWith("Die CONFIG_ID wurde bereits vergeben", d.Texts(2))
            End Using
            ' After the dialog, the picker selects the new configuration 3.
            Assert.Equal(3, h.Panel.cb_Beschreib.SelectedValue)

            h.Panel.tcView.SelectedTab = h.Panel.tbBeschreib
            Using d As New Dialogs(Sub(f)
                                       Dim dlg = DirectCast(f, dNeuBeschreib)
                                       dlg.tbCONFIG_NAME1.Text = "Vierte"
                                       dlg.bInsert.PerformClick()
                                   End Sub)
                ' The same dialog opened from the configuration tab proposes 4, which is kept. The
                ' picker and the tab then show configuration 4.
                h.Panel.UcConfig_Konfiguration.bNeuBeschreib.PerformClick()
            End Using
            Assert.Equal(4, h.Panel.cb_Beschreib.SelectedValue)
            Assert.Equal("Vierte", h.Panel.UcConfig_Konfiguration.tbCONFIG_NAME1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Configuration_tab_orders_functions_and_copies()
        Dim db As New TestDb
        Using h As New Host(db)
            Dim tab = h.Panel.UcConfig_Konfiguration
            h.Panel.tcView.SelectedTab = h.Panel.tbBeschreib
            Using d As New Dialogs(Dialogs.Ok, Dialogs.Ok)
                ' The first click has no function selected. The second picks the first of all
                ' functions, which the configuration already holds.
                tab.tbAddFunc.PerformClick()
                tab.lvAllFunctions.Items(0).Selected = True
                tab.tbAddFunc.PerformClick()
                Assert.Equal({"Es wurde keine Funktion ausgewählt", "Die Funktion ist in der Konfiguration schon vorhanden"}, d.Texts)
            End Using
            tab.lvSelectedFunctions.Items(1).Selected = True
            ' Moving the second entry, Kopieren, up gives the stored order 1;2.
            tab.tbSelectFuncUp.PerformClick()
            tab.bSave.PerformClick()
            Assert.Equal("1;2", db.Value("select Execute_AddFuncs from T_CONFIG_UEBERNAHME_BESCHREIB where CONFIG_ID = 1"))
            tab.lvSelectedFunctions.Items(0).Selected = True
            ' Removing the first entry, now Kopieren, leaves 2.
            tab.tbRemoveFunc.PerformClick()
            tab.bSave.PerformClick()
            Assert.Equal("2", db.Value("select Execute_AddFuncs from T_CONFIG_UEBERNAHME_BESCHREIB where CONFIG_ID = 1"))

            Using d As New Dialogs(Dialogs.Ok)
                ' Copying configuration 1 gives configuration 3, named Standard_Kopie.
                tab.bCopy.PerformClick()
                Assert.Equal({"Kopieren erfolgreich!"}, d.Texts)
            End Using
            Assert.Equal("Standard_Kopie", db.Value("select CONFIG_NAME1 from T_CONFIG_UEBERNAHME_BESCHREIB where CONFIG_ID = 3"))
        End Using
    End Sub

    <Fact>
    Public Sub Functions_tab_saves_and_adds_from_a_template()
        Dim db As New TestDb
        Using h As New Host(db)
            Dim tab = h.Panel.UcConfig_Funktionen
            h.Panel.tcView.SelectedTab = h.Panel.tbFunctions
            ' This selects function 2, Verschieben, whose target trade is 3.
            tab.cbAddFunc.SelectedValue = 2
            ' Showing the tab again keeps the function's own values.
            h.Panel.tcView.SelectedTab = h.Panel.tbBeschreib
            h.Panel.tcView.SelectedTab = h.Panel.tbFunctions
            Assert.Equal({"Verschieben", "3"}, {tab.tbBEZEICHNUNG.Text, CStr(tab.gcbZIELGEWERK.SelectedValue)})
            tab.tbBESCHREIBUNG.Text = "geaendert"
            tab.tb_ADDFUNC_DESTINATIONLAYER.Text = "ZIEL"
            Using d As New Dialogs(Dialogs.Ok)
                tab.bSave.PerformClick()
            End Using
            ' The save writes the description and the destination layer and keeps the function's
            ' trades 1 and 3.
            Assert.Equal({"1|1|3|geaendert|ZIEL"}, db.Rows("select CONFIG_ID, ADDFUNC_BASISGEWERK, ADDFUNC_ZIELGEWERK, ADDFUNC_DESCRIPTION, ADDFUNC_DESTINATIONLAYER from T_ADDFUNC where ID = 2"))

            Using d As New Dialogs(Sub(f)
                                       Dim dlg = DirectCast(f, dNeuAddFunc)
                                       ' The filter applies only once the box's timer fires, so
                                       ' messages are pumped for up to two seconds until one
                                       ' template row is left.
                                       dlg.DataGridFilterBox1.Text = "Versch"
                                       Dim until = Now.AddSeconds(2)
                                       Do While dlg.dgvVorlage.Rows.Count > 1 AndAlso Now < until
                                           Application.DoEvents()
                                       Loop
                                       Assert.Equal(1, dlg.dgvVorlage.Rows.Count)
                                       Dim cellClick = GetType(dNeuAddFunc).GetMethod("dgvVorlage_CellClick", BindingFlags.NonPublic Or BindingFlags.Instance)
                                       ' The column header first: row index -1.
                                       cellClick.Invoke(dlg, {dlg.dgvVorlage, New DataGridViewCellEventArgs(dlg.colSetVorlage.Index, -1)})
                                       ' Clicking the template row's set cell takes its values:
                                       ' the expected row has the template's name Verschieben,
                                       ' attribute ATT2, description geaendert and trades 1 and 3.
                                       cellClick.Invoke(dlg, {dlg.dgvVorlage, New DataGridViewCellEventArgs(dlg.colSetVorlage.Index, 0)})
                                       ' With the name box emptied, the function name is expected
                                       ' as "Neuer Name".
                                       dlg.tbNAME.Text = ""
                                       dlg.OK_Button.PerformClick()
                                   End Sub)
                tab.bNeuBeschreib.PerformClick()
            End Using
            Assert.Equal({"3|1|Verschieben|Neuer Name|1|3|ATT2|geaendert"}, db.Rows("select ID, CONFIG_ID, ADDFUNC_BEZEICHNUNG, ADDFUNC_FUNCNAME, ADDFUNC_BASISGEWERK, ADDFUNC_ZIELGEWERK, ADDFUNC_REPLACEATTRIBUTE, ADDFUNC_DESCRIPTION from T_ADDFUNC where ID = 3"))
            ' The new function 3 becomes the selection.
            Assert.Equal(3, tab.cbAddFunc.SelectedValue)

            ' Under configuration 2, a plain OK adds function 4: the ID follows the highest in the
            ' table, not the highest in the configuration.
            h.Panel.cb_Beschreib.SelectedValue = 2
            Using d As New Dialogs(Sub(f) DirectCast(f, dNeuAddFunc).OK_Button.PerformClick())
                tab.bNeuBeschreib.PerformClick()
            End Using
            Assert.Equal({"4|2"}, db.Rows("select ID, CONFIG_ID from T_ADDFUNC where ID = 4"))
            Assert.Equal(4, tab.cbAddFunc.SelectedValue)

            ' Saving on leaving fails: the caller is told to stay.
            tab.tbBESCHREIBUNG.Text = "gesperrt"
            ' The trigger makes every update of T_ADDFUNC fail.
            db.Run("create trigger gesperrt before update on T_ADDFUNC begin select raise(abort, 'gesperrt'); end")
            Using d As New Dialogs(Dialogs.Yes, Dialogs.Ok, Dialogs.Ok)
                ' Yes answers the save question, and two OKs answer the messages that follow.
                ' DoSave must return False.
                Assert.False(tab.DoSave())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Trades_tab_saves_deletes_and_adds()
        Dim db As New TestDb
        ' Trade 4 is used by no definition, unlike trade 3.
        db.Run("insert into T_GEWERK values (4, 'Heizung', 'Heizkoerper', 'H_HK', 0, 0)")
        Using h As New Host(db)
            Dim tab = h.Panel.UcConfigGewerk1
            h.Panel.tcView.SelectedTab = h.Panel.tbGewerke
            ' The grid is bound to a DataTable. Rows 2 and 3 are trades 3 and 4, marked in its
            ' Delete column.
            Dim trades = DirectCast(tab.dgvGewerke.DataSource, DataTable)
            trades.Rows(0)("TO_LAYER") = "E_NEU"
            trades.Rows(2)("Delete") = True
            trades.Rows(3)("Delete") = True
            Using d As New Dialogs(Dialogs.No, Dialogs.Ok)
                tab.bSpeichern.PerformClick()
                ' Trade 3 is used by definition 3, so a question opens. No keeps it, while the
                ' unused trade 4 is deleted and trade 1's new layer is saved.
                Assert.StartsWith("Das Gewerk mit der ID ""3"" wird bereits verwendet.", d.Texts(0))
                Assert.Equal("Speichern erfolgreich!", d.Texts(1))
            End Using
            Assert.Equal({"1|E_NEU", "2|E_LEUCHT", "3|S_WB"}, db.Rows("select GEWERK_ID, TO_LAYER from T_GEWERK order by GEWERK_ID"))

            tab.dgvGewerke.ClearSelection()
            Using d As New Dialogs(Dialogs.Ok)
                tab.bNew.PerformClick()
                Assert.Equal({"Sie haben kein Gewerk ausgewählt"}, d.Texts)
            End Using

            ' Sorted, the grid's first row is the table's last.
            tab.dgvGewerke.Sort(tab.dgvGewerke.Columns("GEWERK_ID"), ComponentModel.ListSortDirection.Descending)
            tab.dgvGewerke.CurrentCell = tab.dgvGewerke.Rows(0).Cells("GEWERK_ID")
            Using d As New Dialogs(Sub(f)
                                       Dim dlg = DirectCast(f, dNeuGewerk)
                                       ' The dialog is expected to propose 4, one above the
                                       ' highest remaining trade 3.
                                       Assert.Equal("4", dlg.tbGewerkID.Text)
                                       Dim key As New KeyPressEventArgs("x"c)
                                       GetType(dNeuGewerk).GetMethod("tbGewerkID_KeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dlg, {dlg.tbGewerkID, key})
                                       ' The key-press handler marks the letter x as handled,
                                       ' keeping it out of the box.
                                       Assert.True(key.Handled)
                                       dlg.tbGewerkID.Text = ""
                                       ' An empty ID and the taken ID 2 each open a message
                                       ' answered by the queued OKs. Then 7 with configuration 1
                                       ' is accepted.
                                       dlg.OK_Button.PerformClick()
                                       dlg.tbGewerkID.Text = "2"
                                       dlg.OK_Button.PerformClick()
                                       dlg.tbGewerkID.Text = "7"
                                       dlg.tbGewerkUnterGruppe.Text = "Duschen"
                                       dlg.cbConfig.SelectedValue = 1
                                       dlg.OK_Button.PerformClick()
                                   End Sub, Dialogs.Ok, Dialogs.Ok)
                tab.bNew.PerformClick()
                Assert.Equal("Geben Sie bitte eine GEWERK_ID ein.", d.Texts(1))
                Assert.StartsWith("Die von Ihnen angegebene GEWERK_ID ist bereitsvorhanden!", d.Texts(2))
            End Using
            ' Trade 7 takes group Sanitaer and layer S_WB, trade 3's values, with the new subgroup
            ' Duschen.
            Assert.Equal({"7|Sanitaer|Duschen|S_WB"}, db.Rows("select GEWERK_ID, GEWERK_OBERGRUPPE, GEWERK_UNTERGRUPPE, TO_LAYER from T_GEWERK where GEWERK_ID = 7"))
            ' Choosing configuration 1 also creates definition 5 there for the new trade.
            Assert.Equal({5}, db.Ints("select ID from T_CONFIG_UEBERNAHME_DEFINITION where CONFIG_ID = 1 and GEWERK_ID = 7"))
            ' The new definition shows as a Duschen node, sorted before Waschbecken under
            ' Sanitaer.
            Assert.Equal({"Duschen", "Waschbecken"}, Texts(h.Node("Sanitaer").Nodes))
        End Using
    End Sub
End Class
