' Test helpers: a temporary database made from src/Schema.sql through the stand-in, the panel on a
' form as the example joins it, and answers for the dialogs and message boxes the code opens.

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>A fresh database in its own folder, with a few trades, two configurations and definitions; with access, an .mdb.</summary>
Friend Class TestDb
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "eldatia-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly File As String
    Public ReadOnly SqlDef As String

    Public Sub New(Optional seed As Boolean = True, Optional access As Boolean = False)
        Directory.CreateDirectory(Folder)
        File = Path.Combine(Folder, If(access, "Konfiguration.mdb", "Konfiguration.db"))
        SqlDef = Path.Combine(Folder, "Konfiguration.sqldef")
        IO.File.WriteAllBytes(File, {})
        IO.File.WriteAllText(SqlDef, "Data Source=" & Folder & ";Initial Catalog=Konfiguration;Integrated Security=True;User Id='';Password=''")
        Dim schemaFile = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Schema.sql")
        Run(IO.File.ReadAllText(schemaFile))
        If seed Then Run("
            insert into T_GEWERK values (1,'Elektro','Steckdosen','E_STECK',0,0),(2,'Elektro','Leuchten','E_LEUCHT',-1,0),(3,'Sanitaer','Waschbecken','S_WB',0,0);
            insert into T_CONFIG_UEBERNAHME_BESCHREIB values (1,'Standard','Variante A',0,'','','',0,'','','2;1'),(2,'Zweite',null,0,'','','',0,'','','');
            insert into T_CONFIG_UEBERNAHME_DEFINITION (ID,CONFIG_ID,GEWERK_ID,FUNCTIONNAME,OBJECTTYP,OBJECT_IDTYP,IS_ROOM,IS_AREA,IS_LINE,IS_POINT,
                XML_LAYER_COLOR,XML_LAYER_ALPHA,XML_StdSymb,XML_SymbolPath,XML_SymbAlign,XML_SymbFakt,XML_LAYER_Draworder,XML_SymbTransparentColor) values
             (1,1,1,'CopyFunc','BLOCK','BLOCK-ATTRIBUTNAME',0,0,0,-1,'255;0;0',200,'a.png','',32,1,100,'0;0;0'),
             (2,1,2,'','BLOCK','BLOCK-ATTRIBUTNAME',0,0,0,-1,'0;0;0',255,'x.png','',1,1,100,'0;0;0'),
             (3,1,3,'','BLOCK','BLOCK-ATTRIBUTNAME',0,-1,0,0,'0;0;0',255,'','',1,1,100,'0;0;0'),
             (4,2,1,'','BLOCK','BLOCK-ATTRIBUTNAME',0,0,0,-1,'0;0;0',255,'b.png','',1,1,100,'0;0;0');
            insert into T_ADDFUNC values (1,1,'Kopieren','CopyFunc',1,2,'ATT','Beschreibung',null,null),(2,1,'Verschieben','MoveFunc',1,3,'ATT2','Beschr2',null,null);")
    End Sub

    ''' <summary>Runs SQL on the database file through the stand-in, outside the panel's connection.</summary>
    Public Function Run(sql As String) As DataTable
        Dim ds As New ISHAccessDS With {.AccessMDB = File}
        Try
            Return ds.RunQuery(sql)
        Finally
            ds.CloseConnection()
        End Try
    End Function

    Public Function Value(sql As String) As Object
        Dim t = Run(sql)
        Return If(t.Rows.Count = 0, Nothing, t.Rows(0)(0))
    End Function

    ''' <summary>The first column of each row as an integer.</summary>
    Public Function Ints(sql As String) As Integer()
        Return Run(sql).Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToArray()
    End Function

    ''' <summary>Each row as its values joined by "|".</summary>
    Public Function Rows(sql As String) As String()
        Return Run(sql).Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)).ToArray()
    End Function

    ''' <summary>Connects DBLayer as the panel does for a .sqldef: SQL Server stand-in, schema looked up.</summary>
    Public Sub Connect()
        DBLayer.DataSource = New ISHSqlServerDS(Folder, "Konfiguration")
        DBLayer.GetTablesShema()
    End Sub
End Class

''' <summary>The panel docked on a shown form, joined as the example joins it.</summary>
Friend Class Host
    Implements IDisposable
    Public ReadOnly Form As New Form With {.Width = 900, .Height = 700}
    Public WithEvents Panel As New ucConfigMain With {.Dock = DockStyle.Fill}
    Public Reloads As Integer

    Public Sub New(db As TestDb, Optional imgPath As String = Nothing)
        ResetSharedEvents()
        Form.Controls.Add(Panel)
        Form.Show()
        Application.DoEvents()
        If imgPath IsNot Nothing Then Functions.ImgPath = imgPath
        Functions.DBPath = If(db.File.EndsWith(".mdb"), db.File, db.SqlDef)
    End Sub

    Private Sub Panel_Reload(gewerkID As String, configID As Integer) Handles Panel.Reload
        Reloads += 1
        Panel.Start(configID)
    End Sub

    Public ReadOnly Property Tree As TreeView
        Get
            Return Panel.UcConfig_GewerkTree.trvGewerke
        End Get
    End Property

    Public Function Node(text As String) As TreeNode
        Return Tree.Nodes.Cast(Of TreeNode).SelectMany(Function(n) {n}.Concat(n.Nodes.Cast(Of TreeNode))).First(Function(n) n.Text = text)
    End Function

    ''' <summary>The tree's left click, which opens a definition.</summary>
    Public Sub Open(node As TreeNode)
        Tree.SelectedNode = node
        GetType(ucConfigMain).GetMethod("NodeClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Panel, {MouseButtons.Left, node.Level, node})
    End Sub

    ''' <summary>The panel's own subscriptions and DBLayer's table names are shared and outlive it; a new panel starts clean.</summary>
    Private Shared Sub ResetSharedEvents()
        For Each f In GetType(DBLayer).GetFields().Where(Function(x) x.Name.StartsWith("cT_"))
            f.SetValue(Nothing, f.Name.Substring(1))
        Next
        For Each t In {GetType(Functions), GetType(dNeuGewerk), GetType(dNeuDefinition)}
            For Each f In t.GetFields(BindingFlags.NonPublic Or BindingFlags.Static).Where(Function(x) x.Name.EndsWith("Event"))
                f.SetValue(Nothing, Nothing)
            Next
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
    End Sub
End Class

''' <summary>
''' Answers the modal forms that open while it lives, in order, from a timer on the test's thread.
''' Texts holds each message box's text (or a dialog's title); a form with no answer left is cancelled.
''' </summary>
Friend Class Dialogs
    Implements IDisposable
    Private WithEvents m_Timer As New Timer With {.Interval = 50}
    Private ReadOnly m_Answers As Queue(Of Action(Of Form))
    Private ReadOnly m_Seen As New HashSet(Of Form)
    Public ReadOnly Texts As New List(Of String)
    ''' <summary>The first exception an answer threw: its form is cancelled and Dispose throws it, so the test fails, not waits.</summary>
    Private m_Failure As Exception

    Public Sub New(ParamArray answers() As Action(Of Form))
        m_Answers = New Queue(Of Action(Of Form))(answers)
        For Each f As Form In Application.OpenForms
            m_Seen.Add(f)
        Next
        m_Timer.Start()
    End Sub

    Private Sub m_Timer_Tick(sender As Object, e As EventArgs) Handles m_Timer.Tick
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            If f.Modal AndAlso f.Visible AndAlso m_Seen.Add(f) Then
                Dim field = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Texts.Add(If(field IsNot Nothing, CStr(field.GetValue(f)), f.Text))
                Dim answer = If(m_Answers.Count > 0, m_Answers.Dequeue(), Reply(DialogResult.Cancel))
                ' Later, from the message loop: a message box opened by the answer gets answered too.
                f.BeginInvoke(Sub()
                                  Try
                                      answer(f)
                                  Catch ex As Exception
                                      If m_Failure Is Nothing Then m_Failure = ex
                                      f.DialogResult = DialogResult.Cancel
                                  End Try
                              End Sub)
            End If
        Next
    End Sub

    Public Shared Function Reply(result As DialogResult) As Action(Of Form)
        Return Sub(f) f.DialogResult = result
    End Function

    Public Shared ReadOnly Ok As Action(Of Form) = Reply(DialogResult.OK)
    Public Shared ReadOnly Yes As Action(Of Form) = Reply(DialogResult.Yes)
    Public Shared ReadOnly No As Action(Of Form) = Reply(DialogResult.No)

    ''' <summary>Types the path into a file dialog and confirms it.</summary>
    Public Shared Function FileName(path As String) As Action(Of Form)
        Return Sub(f)
                   Dim all = Controls(f)
                   all.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                   all.OfType(Of Button).First(Function(b) b.Text.Contains("Save") OrElse b.Text.Contains("Open")).PerformClick()
               End Sub
    End Function

    Public Shared Function Controls(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(Controls(x)))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        m_Timer.Dispose()
        If m_Failure IsNot Nothing Then Throw New InvalidOperationException("A dialog's answer failed", m_Failure)
    End Sub
End Class
