' Stand-in for System.Data.OleDb.OleDbConnection with the Access (Jet/ACE) provider, which this
' machine lacks: it opens the file named by "Data Source" as an SQLite database through
' Mono.Data.Sqlite. The other keys of the connection string are ignored.

Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Private _connectionString As String = ""
        Private _db As SqliteConnection

        Public Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(ByVal value As String)
                If _db IsNot Nothing Then Throw New InvalidOperationException("Not allowed to change the 'ConnectionString' property. The connection's current state is open.")
                _connectionString = If(value, "")
            End Set
        End Property

        Public ReadOnly Property State As ConnectionState
            Get
                Return If(_db Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        ''' <summary>Opens the database file. Like Access, a missing file is an error: no empty
        ''' database is made.</summary>
        Public Sub Open()
            If _db IsNot Nothing Then Throw New InvalidOperationException("The connection is already open.")
            Dim path As String = DataSource(_connectionString)
            If path = "" Then Throw New InvalidOperationException("The connection string has no Data Source.")
            If Not IO.File.Exists(path) AndAlso IO.File.Exists(path.Replace("\"c, "/"c)) Then path = path.Replace("\"c, "/"c)
            If Not IO.File.Exists(path) Then Throw New IO.FileNotFoundException("Could not find file '" & path & "'.", path)
            Dim db As New SqliteConnection(New SqliteConnectionStringBuilder With {.DataSource = path}.ConnectionString)
            db.Open()
            _db = db
        End Sub

        Public Sub Close()
            If _db Is Nothing Then Return
            _db.Close()
            _db.Dispose()
            _db = Nothing
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

        Public Function CreateCommand() As OleDbCommand
            Return New OleDbCommand("", Me)
        End Function

        Friend ReadOnly Property Sqlite As SqliteConnection
            Get
                If _db Is Nothing Then Throw New InvalidOperationException("The command requires an open and available Connection. The connection's current state is closed.")
                Return _db
            End Get
        End Property

        ' The value of the Data Source key, without the quotes it may have.
        Private Shared Function DataSource(ByVal cs As String) As String
            Dim i As Integer = 0
            Do While i < cs.Length
                Dim eq As Integer = cs.IndexOf("="c, i)
                If eq < 0 Then Exit Do
                Dim key As String = cs.Substring(i, eq - i).Trim()
                Dim j As Integer = eq + 1
                Do While j < cs.Length AndAlso cs(j) = " "c
                    j += 1
                Loop
                Dim value As String
                If j < cs.Length AndAlso (cs(j) = """"c OrElse cs(j) = "'"c) Then
                    Dim q As Integer = cs.IndexOf(cs(j), j + 1)
                    If q < 0 Then q = cs.Length
                    value = cs.Substring(j + 1, q - j - 1)
                    j = cs.IndexOf(";"c, Math.Min(q, cs.Length))
                Else
                    Dim semi As Integer = cs.IndexOf(";"c, j)
                    value = If(semi < 0, cs.Substring(j), cs.Substring(j, semi - j)).Trim()
                    j = semi
                End If
                If String.Equals(key, "Data Source", StringComparison.OrdinalIgnoreCase) Then Return value
                If j < 0 Then Exit Do
                i = j + 1
            Loop
            Return ""
        End Function
    End Class

End Namespace
