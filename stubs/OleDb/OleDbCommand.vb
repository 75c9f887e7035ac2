' Stand-in for System.Data.OleDb.OleDbCommand with the Access provider: the command text, in
' Access SQL, is turned into SQLite's (see AccessSql) and run on the connection's SQLite
' database. The text may hold several statements separated by ";", as an SQL script does.

Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbCommand
        Public Property CommandText As String = ""
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            Me.CommandText = cmdText
            Me.Connection = connection
        End Sub

        ''' <summary>Runs every statement and returns the number of rows they changed.</summary>
        Public Function ExecuteNonQuery() As Integer
            Dim n As Integer = 0
            Run(Function(c)
                    n += c.ExecuteNonQuery()
                    Return Nothing
                End Function)
            Return n
        End Function

        ''' <summary>Runs the statements and returns the rows of the last one, read in full.</summary>
        Public Function ExecuteReader() As OleDbDataReader
            Return Run(Function(c)
                           Using r As SqliteDataReader = c.ExecuteReader()
                               Return New OleDbDataReader(r)
                           End Using
                       End Function)
        End Function

        ''' <summary>The first column of the first row of the last statement, or Nothing.</summary>
        Public Function ExecuteScalar() As Object
            Dim r As OleDbDataReader = ExecuteReader()
            Return If(r.Rows.Count > 0 AndAlso r.Names.Count > 0, r.Rows(0)(0), Nothing)
        End Function

        ' Runs each statement; the last one through last, the others as non-queries.
        Private Function Run(ByVal last As Func(Of SqliteCommand, OleDbDataReader)) As OleDbDataReader
            If Connection Is Nothing Then Throw New InvalidOperationException("The command has no Connection.")
            Dim db As SqliteConnection = Connection.Sqlite
            Dim stmts As List(Of List(Of Tok)) = AccessSql.Statements(CommandText)
            If stmts.Count = 0 Then Throw New InvalidOperationException("The command text is empty.")
            Dim result As OleDbDataReader = Nothing
            For s As Integer = 0 To stmts.Count - 1
                Dim dates As New HashSet(Of Integer)
                Dim sql As String = AccessSql.Rewrite(stmts(s), Function(t) Columns(db, t), dates)
                Using c As New SqliteCommand(sql, db)
                    For Each t As Tok In stmts(s)
                        If t.Kind <> TokKind.Param Then Continue For
                        If t.Param >= Parameters.Count Then Throw New InvalidOperationException("No value given for one or more required parameters.")
                        c.Parameters.Add(New SqliteParameter(t.Text, AccessSql.ToDb(Parameters.Value(t.Param), dates.Contains(t.Param))))
                    Next
                    If s = stmts.Count - 1 Then result = last(c) Else c.ExecuteNonQuery()
                End Using
            Next
            Return result
        End Function

        ' The columns of a table, each with its declared type.
        Private Shared Function Columns(ByVal db As SqliteConnection, ByVal table As String) As List(Of KeyValuePair(Of String, String))
            Dim res As New List(Of KeyValuePair(Of String, String))
            Using c As New SqliteCommand("PRAGMA table_info(""" & table.Replace("""", """""") & """)", db)
                Using r As SqliteDataReader = c.ExecuteReader()
                    Do While r.Read()
                        res.Add(New KeyValuePair(Of String, String)(CStr(r("name")), CStr(r("type"))))
                    Loop
                End Using
            End Using
            Return res
        End Function
    End Class

End Namespace
