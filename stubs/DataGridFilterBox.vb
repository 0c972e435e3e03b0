' Stand-in for ISH.DataGridFilterBox, a filter box for a DataGridView: FilterDelay ms after typing
' stops, the rows of the grid's bound table are filtered to those with the text in any column.
Namespace ISH

    Public Class DataGridFilterBox
        Inherits TextBox

        Private WithEvents m_Timer As New Timer

        Public Property Datagrid As DataGridView
        Public Property FilterLabel As String
        Public Property FilterPrefix As String
        Public Property FilterPrefixOr As Boolean
        Public Property ManualFilter As String
        Public Property ManualFilterOr As Boolean

        Public Property FilterDelay As Integer
            Get
                Return m_Timer.Interval
            End Get
            Set(value As Integer)
                m_Timer.Interval = value
            End Set
        End Property

        Public Property SetFiltertext As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            m_Timer.Stop()
            m_Timer.Start()
        End Sub

        Private Sub m_Timer_Tick(sender As Object, e As EventArgs) Handles m_Timer.Tick
            m_Timer.Stop()
            Dim table = TryCast(Datagrid?.DataSource, DataTable)
            If table Is Nothing Then Return
            ' LIKE treats * % [ ] as wildcards: each is put in brackets to match itself.
            Dim pattern = Regex.Replace(Text.Replace("'", "''"), "[\*%\[\]]", "[$0]")
            Dim parts = From c As DataColumn In table.Columns
                        Select "Convert([" & c.ColumnName & "], 'System.String') LIKE '%" & pattern & "%'"
            table.DefaultView.RowFilter = If(Text = "", "", String.Join(" OR ", parts))
        End Sub
    End Class

End Namespace
