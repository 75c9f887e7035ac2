Imports System.IO

''' <summary>
''' Makes a new database from the program's own src/db/eSPT1111DM.sql, opens it through
''' F_CONNECT_DB and logs in as the shipped user (ADMINISTRATOR, admin).
''' </summary>
Public Module TestDb

    Public ReadOnly Property ScriptPath As String
        Get
            Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
            Do Until File.Exists(Path.Combine(dir, "src", "db", "eSPT1111DM.sql"))
                dir = Path.GetDirectoryName(dir.TrimEnd(Path.DirectorySeparatorChar))
            Loop
            Return Path.Combine(dir, "src", "db", "eSPT1111DM.sql")
        End Get
    End Property

    ''' <summary>A new, empty database file made from the script; connected, and logged in when login is True.</summary>
    Public Function Make(Optional ByVal login As Boolean = True) As String
        Dim errMsg As String = ""
        F_CLOSE_DB(errMsg)
        Dim file As String = Path.Combine(Path.GetTempPath(), "espt-" & Guid.NewGuid.ToString("N") & ".mdb")
        IO.File.WriteAllBytes(file, New Byte() {})
        V_DB_FILE = file
        Assert.True(F_CONNECT_DB(errMsg), errMsg)
        Exec(IO.File.ReadAllText(ScriptPath))
        If login Then
            Dim retMsg As String = ""
            F_LOGIN("ADMINISTRATOR", "admin", retMsg, errMsg)
            Assert.Equal("0", errMsg)
        End If
        Return file
    End Function

    ''' <summary>Runs SQL on the open connection (the program's V_CONN).</summary>
    Public Function Exec(ByVal sql As String) As Integer
        Dim cmd As Object = V_CONN.CreateCommand()
        cmd.CommandText = sql
        Return cmd.ExecuteNonQuery()
    End Function

    ''' <summary>The first column of the first row of a query, or Nothing.</summary>
    Public Function Scalar(ByVal sql As String) As Object
        Dim cmd As Object = V_CONN.CreateCommand()
        cmd.CommandText = sql
        Return cmd.ExecuteScalar()
    End Function
End Module
