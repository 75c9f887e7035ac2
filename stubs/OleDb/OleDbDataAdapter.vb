' Stand-in for System.Data.OleDb.OleDbDataAdapter with the Access provider: Fill runs the
' SelectCommand and copies its rows into a DataTable.

Namespace Global.System.Data.OleDb

    Public Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand

        Public Sub New(ByVal selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            Me.SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        ''' <summary>Adds the rows of the query to the table, and the columns it lacks. A name
        ''' that comes twice in the query gets a number, as "id_spt1".</summary>
        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Dim r As OleDbDataReader = SelectCommand.ExecuteReader()
            Dim cols As New List(Of DataColumn)
            Dim seen As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            For i As Integer = 0 To r.Names.Count - 1
                Dim name As String = r.Names(i)
                Dim n As Integer = 0
                Do While seen.Contains(If(n = 0, name, name & n))
                    n += 1
                Loop
                name = If(n = 0, name, name & n)
                seen.Add(name)
                If Not dataTable.Columns.Contains(name) Then dataTable.Columns.Add(name, ColumnType(r, i))
                cols.Add(dataTable.Columns(name))
            Next
            dataTable.BeginLoadData()
            For Each values As Object() In r.Rows
                Dim row As DataRow = dataTable.NewRow()
                For i As Integer = 0 To cols.Count - 1
                    row(cols(i)) = values(i)
                Next
                dataTable.Rows.Add(row)
                row.AcceptChanges()
            Next
            dataTable.EndLoadData()
            Return r.Rows.Count
        End Function

        ' The type that every value of the column has, or Object when they differ.
        Private Shared Function ColumnType(ByVal r As OleDbDataReader, ByVal i As Integer) As Type
            Dim t As Type = Nothing
            For Each values As Object() In r.Rows
                If IsDBNull(values(i)) Then Continue For
                If t Is Nothing Then t = values(i).GetType()
                If t IsNot values(i).GetType() Then Return GetType(Object)
            Next
            Return If(t, GetType(Object))
        End Function
    End Class

End Namespace
