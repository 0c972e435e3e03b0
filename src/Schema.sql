-- The tables of the configuration editor with the columns the code names; flags are integers
-- (-1 true, 0 false). Runs on SQL Server and on the SQLite stand-in alike.
create table T_GEWERK (
    GEWERK_ID int, GEWERK_OBERGRUPPE nvarchar(255), GEWERK_UNTERGRUPPE nvarchar(255), TO_LAYER nvarchar(255),
    CHECKDOUBLEID int, CHECKGEOMETRYTYPE int);

create table T_CONFIG_UEBERNAHME_BESCHREIB (
    CONFIG_ID int, CONFIG_NAME1 nvarchar(255), CONFIG_NAME2 nvarchar(255), DwfExport_Enable int,
    DwfExport_BlockName nvarchar(255), DwfExport_BlockLayer nvarchar(255), DwfExport_CtbFileName nvarchar(255),
    DwfExport_IsTemplate int, Cad_Structure nvarchar(255), DwfExport_BlockPath nvarchar(255), Execute_AddFuncs nvarchar(255));

create table T_CONFIG_UEBERNAHME_DEFINITION (
    ID int, CONFIG_ID int, GEWERK_ID int, FUNCTIONNAME nvarchar(255), OBJECTTYP nvarchar(255), OBJECTLAYER nvarchar(255),
    OBJECT_IDTYP nvarchar(255), OBJECT_IDLAYER nvarchar(255), OBJECT_IDVAR nvarchar(255), IS_ROOM int, IS_AREA int,
    IS_LINE int, IS_POINT int, OTHER_ATTRIBUTES int, MAPGUIDE_EXPORT int, XML_EXPORT int, DWF_CTB nvarchar(255),
    XML_LAYER nvarchar(255), XML_LAYER_COLOR nvarchar(255), XML_LAYER_ALPHA int, XML_SymbolPath nvarchar(255),
    XML_StdSymb nvarchar(255), DWF_EXPORT int, XML_LAYER_Draworder int, XML_LAYER_SHOW int, XML_LAYER_OUTLINEBOLD int,
    DWF_Export_Blockname nvarchar(255), DWF_Export_Blocklayer nvarchar(255), XML_SymbFakt int,
    XML_SymbTransparentColor nvarchar(255), XML_SymbAlign int, AttTranslate int, OBJECT_IDVAR_HID nvarchar(255),
    INCLUDE_LAYOUT int);

create table T_ADDFUNC (
    ID int, CONFIG_ID int, ADDFUNC_BEZEICHNUNG nvarchar(255), ADDFUNC_FUNCNAME nvarchar(255), ADDFUNC_BASISGEWERK int,
    ADDFUNC_ZIELGEWERK int, ADDFUNC_REPLACEATTRIBUTE nvarchar(255), ADDFUNC_DESCRIPTION nvarchar(255),
    ADDFUNC_DESTINATIONLAYER nvarchar(255), ADDFUNC_DESTINATIONBLOCK nvarchar(255));

create table T_GEOMTYPES (GEOM_TYPE nvarchar(255));
create table T_GEOMIDTYPES (GEOM_IDTYPES nvarchar(255));

insert into T_GEOMTYPES (GEOM_TYPE) values ('BLOCK');
insert into T_GEOMIDTYPES (GEOM_IDTYPES) values ('BLOCK-ATTRIBUTNAME');
