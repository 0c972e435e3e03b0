''' <summary>The data jobs, through DBLayer and the Export and Import classes over the stand-in.</summary>
Public Class DataTests

    <Fact>
    Public Sub Connect_finds_schema_and_lists_configurations()
        ' Connect points DBLayer at Konfiguration.db in the test folder and looks up the schema.
        ' The SQL Server data source attaches that file under the name ELDATIA, so table names
        ' come back schema-qualified.
        Dim db As New TestDb
        db.Connect()
        Assert.Equal("ELDATIA.T_GEWERK", DBLayer.cT_GEWERK)
        ' Configuration 2 has a null CONFIG_NAME2, so its display is its first name alone, while
        ' configuration 1 shows both names as "Standard (Variante A)".
        Assert.Equal({"Standard (Variante A)", "Zweite"}, DBLayer.SelectConfig().Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Display"))))
    End Sub

    <Fact>
    Public Sub New_configuration_takes_the_next_free_id()
        Dim db As New TestDb
        db.Connect()
        ' The seeded configurations have IDs 1 and 2, so the next free ID is 3. The check must
        ' flip from True to False once the row exists.
        Dim id = Functions.GetNewID(DBLayer.MaxID.Beschreib)
        Assert.Equal(3, id)
        Assert.True(DBLayer.IsConfigIDNotTaken(id))
        Assert.True(DBLayer.InsertNeuBeschreib(id, "Neu", "", True, "", "", "", False, "", "", ""))
        Assert.False(DBLayer.IsConfigIDNotTaken(id))
        ' The flag passed as True is read back as -1, the value CInt gives for True in Visual
        ' Basic.
        Assert.Equal(-1, db.Value("select DwfExport_Enable from T_CONFIG_UEBERNAHME_BESCHREIB where CONFIG_ID = 3"))
    End Sub

    <Fact>
    Public Sub CopyBeschreib_copies_under_new_ids()
        Dim db As New TestDb
        ' A database whose tables are not under ELDATIA: 'main' is SQLite's own name for the file.
        DBLayer.DataSource = New ISHAccessDS With {.AccessMDB = db.File}
        DBLayer.InitTablesnames("main")
        ' CopyBeschreib returns the new configuration's ID. With configurations 1 and 2 present,
        ' the copy of 1 becomes 3, and its first name is expected with "_Kopie" added.
        Assert.Equal(3, DBLayer.CopyBeschreib(1))
        Assert.Equal("Standard_Kopie", db.Value("select CONFIG_NAME1 from T_CONFIG_UEBERNAHME_BESCHREIB where CONFIG_ID = 3"))
        ' Definitions: max ID 4, so the three copies get 6, 7, 8; extra functions: max 2 gives 3, 4.
        Assert.Equal({6, 7, 8}, db.Ints("select ID from T_CONFIG_UEBERNAHME_DEFINITION where CONFIG_ID = 3 order by ID"))
        ' The copies keep the trades of the originals in ID order, so definition 1 on trade 1
        ' becomes 6 on trade 1, and so on.
        Assert.Equal({1, 2, 3}, db.Ints("select GEWERK_ID from T_CONFIG_UEBERNAHME_DEFINITION where CONFIG_ID = 3 order by ID"))
        Assert.Equal({3, 4}, db.Ints("select ID from T_ADDFUNC where CONFIG_ID = 3 order by ID"))
    End Sub

    <Fact>
    Public Sub Definitions_insert_update_copy_delete()
        Dim db As New TestDb
        db.Connect()
        ' The insert is given 3 then 2, and the lookup 2 then 3. The entry below names the same
        ' row as ID 5 in configuration 2 on trade 3.
        Assert.True(DBLayer.InsertNeuDefinition(5, 3, 2))
        Dim row = DBLayer.SelectGewerkInfo(5, 2, 3).Rows(0)
        ' A new definition is expected with object type BLOCK and its point flag set to -1.
        Assert.Equal("BLOCK", row("OBJECTTYP"))
        Assert.Equal(-1, row("IS_POINT"))

        Dim entry As New DefinitionEntry With {.ID = "5", .ConfigID = "2", .GewerkID = "3", .ObjectTyp = "BLOCK", .Punktelement = True,
            .XML_LayerSymbol = "b.png", .XML_LayerSymbolPath = "", .XML_LayerAlpha = 128, .XML_SymbAlignment = "32"}
        Assert.True(DBLayer.UpdateDefinition(entry))
        row = DBLayer.SelectGewerkInfo(5, 2, 3).Rows(0)
        ' Alpha and alignment are compared through CStr, so the check holds whether the stored 128
        ' and 32 come back as numbers or as text.
        Assert.Equal({"b.png", "128", "32"}, {row("XML_StdSymb"), row("XML_LAYER_ALPHA"), row("XML_SymbAlign")}.Select(Function(v) CStr(v)))

        Dim id = 5
        ' id is passed by reference. The highest definition ID is 5 at this point, so the copy is
        ' written as 6 and id returns 6.
        Assert.True(Functions.CopyDefiniton(2, 3, id))
        Assert.Equal(6, id)
        Assert.Equal("b.png", db.Value("select XML_StdSymb from T_CONFIG_UEBERNAHME_DEFINITION where ID = 6 and CONFIG_ID = 2 and GEWERK_ID = 3"))

        Assert.True(Functions.DeleteDefinition(5))
        ' A second delete of the same ID finds no row and returns False. Configuration 2 is left
        ' with 4 and the copy 6.
        Assert.False(Functions.DeleteDefinition(5))
        Assert.Equal({4, 6}, db.Ints("select ID from T_CONFIG_UEBERNAHME_DEFINITION where CONFIG_ID = 2 order by ID"))
    End Sub

    <Fact>
    Public Sub Trades_insert_update_delete()
        Dim db As New TestDb
        db.Connect()
        Dim trades = DBLayer.SelectAllGewerk()
        ' T_GEWERK has six columns, and the two added here make eight, matching the ItemArray
        ' below. The fifth value, -1, is what lands in CHECKDOUBLEID.
        trades.Columns.Add("Delete")
        trades.Columns.Add("ConfigID")
        Dim row = trades.NewRow()
        row.ItemArray = {5, "Heizung", "Heizkoerper", "H_HK", -1, 0, "False", 0}
        Assert.True(DBLayer.InsertGewerk(row))
        Assert.Equal(-1, db.Value("select CHECKDOUBLEID from T_GEWERK where GEWERK_ID = 5"))

        trades.Rows(0)("TO_LAYER") = "E_NEU"
        ' A DBNull must be written as SQL null, which the query checks with typeof rather than by
        ' comparing text.
        trades.Rows(0)("GEWERK_UNTERGRUPPE") = DBNull.Value
        Assert.True(DBLayer.UpdateGewerke(trades.Rows(0)))
        Assert.Equal({"E_NEU|null"}, db.Rows("select TO_LAYER, typeof(GEWERK_UNTERGRUPPE) from T_GEWERK where GEWERK_ID = 1"))

        ' The IDs go in as a comma list of SQL text, one quoted and one bare. Trades 3 and 5 are
        ' removed, and 1 and 2 stay.
        Assert.True(DBLayer.DeleteGewerke("'3', 5"))
        Assert.Equal({1, 2}, db.Ints("select GEWERK_ID from T_GEWERK order by GEWERK_ID"))
    End Sub

    <Fact>
    Public Sub Extra_functions_insert_update_and_names()
        Dim db As New TestDb
        db.Connect()
        Assert.True(DBLayer.InsertNeuAddFunc(3, 1, "Drehen", "RotateFunc", 1, 2, "ATT3", "Dreht"))
        Assert.True(DBLayer.UpdateAddFunc(3, 1, "Drehen", "TurnFunc", 2, 3, "ATT3", "Dreht", "", ""))
        Assert.Equal("TurnFunc", db.Value("select ADDFUNC_FUNCNAME from T_ADDFUNC where ID = 3"))
        Dim names = DBLayer.SelectAddFuncNames(1)
        ' The names come sorted by Display, as "name - function (ID)", after a blank first entry
        ' whose ID is DBNull.
        Assert.Equal({"", "Drehen - TurnFunc (3)", "Kopieren - CopyFunc (1)", "Verschieben - MoveFunc (2)"},
                     names.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Display"))))
        Assert.True(IsDBNull(names.Rows(0)("ID")))
        ' With True the number is matched as a function ID, giving row 2 only. With False it is
        ' matched as a configuration, giving the three rows of configuration 1.
        Assert.Equal({2}, DBLayer.SelectAddFunc(2, True).Rows.Cast(Of DataRow).Select(Function(r) CInt(r("ID"))))
        Assert.Equal(3, DBLayer.SelectAddFunc(1, False).Rows.Count)
    End Sub

    <Fact>
    Public Sub Export_then_import_into_an_empty_database()
        Dim db As New TestDb
        Dim file = Path.Combine(db.Folder, "standard.rce")
        db.Connect()
        Using d As New Dialogs
            ' Exporting configuration 1 opens no message box: the Dialogs helper records none.
            Dim exported As New Export(Nothing, 1, file, Export.ExportType.Config, True)
            Assert.Empty(d.Texts)
        End Using

        ' seed:=False gives the schema with no rows, so everything the import writes comes from
        ' the file.
        Dim target As New TestDb(seed:=False)
        target.Connect()
        Using d As New Dialogs(Dialogs.Ok)
            Dim imported As New Import(file, 0)
            Assert.Equal({"Import erfolgreich!"}, d.Texts)
        End Using
        ' Each query must return the same rows in both databases. The typeof query checks that a
        ' null destination layer stays null rather than becoming text.
        For Each query In {"select ID, CONFIG_ID, GEWERK_ID, XML_StdSymb, IS_POINT from T_CONFIG_UEBERNAHME_DEFINITION where CONFIG_ID = 1 order by ID",
                         "select GEWERK_ID, GEWERK_UNTERGRUPPE from T_GEWERK order by GEWERK_ID",
                         "select * from T_ADDFUNC order by ID",
                         "select ID, typeof(ADDFUNC_DESTINATIONLAYER) from T_ADDFUNC order by ID",
                         "select CONFIG_ID, CONFIG_NAME1, Execute_AddFuncs from T_CONFIG_UEBERNAHME_BESCHREIB where CONFIG_ID = 1"}
            Assert.Equal(db.Rows(query), target.Rows(query))
        Next
    End Sub

    <Fact>
    Public Sub Import_refuses_a_file_lacking_a_table()
        Dim db As New TestDb
        Dim file = Path.Combine(db.Folder, "teil.rce")
        Dim ds As New DataSet
        ' Only three tables are written, with T_ADDFUNC left out, so the import must report
        ' failure.
        For Each name In {"T_GEWERK", "T_CONFIG_UEBERNAHME_BESCHREIB", "T_CONFIG_UEBERNAHME_DEFINITION"}
            Dim t = db.Run("select * from " & name)
            t.TableName = name
            ds.Tables.Add(t)
        Next
        ds.WriteXml(file, XmlWriteMode.WriteSchema)
        db.Connect()
        Using d As New Dialogs(Dialogs.Ok)
            Dim imported As New Import(file, 1)
            Assert.Equal({"Import fehlgeschlagen!"}, d.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub Import_dialog_updates_and_inserts_under_new_ids()
        Dim db As New TestDb
        db.Connect()
        Dim imported = db.Run("select * from T_ADDFUNC where ID = 2")
        imported.Rows(0)("ADDFUNC_DESCRIPTION") = "neu"
        ' ID is part of the match, so only the row with that ID takes the values.
        Assert.True(DBLayer.UpdateImport(imported.Rows(0), DBLayer.cT_ADDFUNC, "ID;CONFIG_ID"))
        Assert.Equal({"1|Beschreibung", "2|neu"}, db.Rows("select ID, ADDFUNC_DESCRIPTION from T_ADDFUNC order by ID"))

        ' A flag read as Boolean, as from a bit column, is written as -1.
        Dim point As New DataTable
        For Each name In {"ID", "CONFIG_ID", "GEWERK_ID"}
            point.Columns.Add(name)
        Next
        ' The other columns are untyped strings; only IS_POINT is typed Boolean.
        point.Columns.Add("IS_POINT", GetType(Boolean))
        point.Rows.Add(3, 1, 3, True)
        Assert.True(DBLayer.UpdateImport(point.Rows(0), DBLayer.cT_CONFIG_UEBERNAHME_DEFINITION, "ID;CONFIG_ID;GEWERK_ID"))
        Assert.Equal({"3|-1"}, db.Rows("select ID, IS_POINT from T_CONFIG_UEBERNAHME_DEFINITION where GEWERK_ID = 3"))

        ' ID is the first column: max 2 plus 1.
        Assert.True(DBLayer.InsertNewImportAFDEF(imported.Rows(0), DBLayer.cT_ADDFUNC, 9, "Config_ID"))
        ' The new row is filed under configuration 9, even though no configuration with that ID
        ' exists.
        Assert.Equal({3}, db.Ints("select ID from T_ADDFUNC where CONFIG_ID = 9"))
    End Sub
End Class
