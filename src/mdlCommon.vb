Imports System.Data.OleDb

Module mdlCommon
    ''' <summary>
    ''' These module fields are shared by the whole application. F_LOGIN fills the session values,
    ''' and F_CLOSE_DB resets most of them.
    ''' </summary>
    Public V_IS_DEV As Boolean = False
    ''' <summary>
    ''' This one connection is used by F_LOGIN and F_INDUK_EXIST, so F_CONNECT_DB must have opened
    ''' it first.
    ''' </summary>
    Public V_CONN As OleDb.OleDbConnection
    Public V_U_NAME_LOGIN As String
    Public V_DB_FILE As String
    Public V_NPWP_LOOKUP As String
    Public V_TARIF_PPN As Integer
    Public V_VAT_REFUND As Double
    Public V_NPWP As String
    Public V_NMWP As String
    Public V_ID_SPT_OPEN As String
    Public V_FG_PPNBB As Boolean
    Public V_BK1 As String
    Public V_BK2 As String
    Public V_AUTO_NUM As Boolean
    Public V_IS_LOGIN As Boolean = False

    Public V_TGL_COMPILE As String = "R110212"
    Public C_TGL_PK_MUNDUR As String = "TGL_MUNDUR"

    ''' <summary>
    ''' The provider is chosen from the text after the last dot of V_DB_FILE. For example,
    ''' "data.accdb" uses ACE 12.0, while "data.mdb", "DATA.ACCDB" (the comparison is
    ''' case-sensitive) or a name with no dot uses Jet 4.0. Any exception becomes False plus a
    ''' message in errMsg.
    ''' </summary>
    Public Function F_CONNECT_DB(ByRef errMsg As String) As Boolean
        Try
            Dim headerDB() As String = Split(V_DB_FILE, ".")
            Dim strCon As String

            If headerDB(headerDB.Length - 1) = "accdb" Then
                strCon = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=""" & _
                            V_DB_FILE & """;Persist Security Info=True;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            Else
                strCon = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=""" & _
                            V_DB_FILE & """;Persist Security Info=True;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            End If

            If V_CONN Is Nothing Then
                V_CONN = New OleDbConnection
                V_CONN.ConnectionString = strCon
            End If

            ' An open connection is closed before its ConnectionString is replaced, because
            ' OleDbConnection refuses that change while open. Calling this again therefore
            ' switches cleanly to another file.
            If V_CONN.State <> ConnectionState.Open Then
                V_CONN.ConnectionString = strCon
                V_CONN.Open()
            ElseIf V_CONN.State = ConnectionState.Open Then
                V_CONN.Close()
                V_CONN.ConnectionString = strCon
                V_CONN.Open()
            End If
            Return True
        Catch ex As Exception
            errMsg = "Couldn't connect to DB. Message : " & ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The session is cleared only when the connection is open. A closed connection is left in
    ''' place with the globals untouched. The empty connection created for Nothing just lets the
    ''' State check run.
    ''' </summary>
    Public Function F_CLOSE_DB(ByRef errMsg As String) As Boolean
        Try
            If V_CONN Is Nothing Then
                V_CONN = New OleDbConnection
            End If
            If V_CONN.State = ConnectionState.Open Then
                V_CONN.Close()
                V_CONN.Dispose()
                V_IS_LOGIN = False
                V_CONN = Nothing
                V_U_NAME_LOGIN = Nothing
                V_DB_FILE = Nothing
                V_NPWP_LOOKUP = Nothing
                ' Assigning Nothing gives 0 for the Integer and False for V_AUTO_NUM.
                V_TARIF_PPN = Nothing
                V_NPWP = Nothing
                V_NMWP = Nothing
                V_BK1 = Nothing
                V_BK2 = Nothing
                V_ID_SPT_OPEN = Nothing
                V_AUTO_NUM = Nothing
            End If
            Return True
        Catch ex As Exception
            errMsg = "Couldn't close DB connection. Message : " & ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' This needs an open V_CONN and reads only the first matching user row. It returns True only
    ''' when the user exists, the password check passes and ref_profile has a row. errMsg is set to
    ''' "0" up front and replaced only on an exception, while retMsg explains ordinary failures.
    ''' </summary>
    Public Function F_LOGIN(ByVal uName As String, ByVal passWd As String, _
                            ByRef retMsg As String, ByRef errMsg As String, _
                            Optional ByVal gantiAfterLogin As Boolean = False) As Boolean
        Dim DBReader As OleDbDataReader = Nothing
        Try
            Dim cComms As New common
            errMsg = "0"
            Dim DBCommand As New OleDbCommand
            DBCommand.Connection = V_CONN
            DBCommand.CommandText = "SELECT upwd, uaktif, nm_user, nip_user, kdgroup FROM ref_user " & _
                                    "WHERE uname = ?"
            DBCommand.Parameters.AddWithValue("@uname", uName)
            DBReader = DBCommand.ExecuteReader()

            If DBReader.HasRows Then
                DBReader.Read()
                ' The stored upwd text is compared with passWd after ADD_QUOTE_ON_SQL, so stored
                ' values must be in that same form. When gantiAfterLogin is True, the comparison
                ' is skipped.
                If gantiAfterLogin Or DBReader(0).ToString = ADD_QUOTE_ON_SQL(passWd) Then
                    V_U_NAME_LOGIN = ADD_QUOTE_ON_SQL(uName)
                    DBReader.Close()
                    ' The same command is reused for the profile query, which has no placeholder,
                    ' so the earlier parameter is removed.
                    DBCommand.Parameters.Clear()
                    DBCommand.CommandText = "SELECT * FROM ref_profile"
                    DBReader = DBCommand.ExecuteReader()
                    If DBReader.HasRows Then
                        DBReader.Read()
                        V_NPWP = DBReader("npwp")
                        V_NMWP = DBReader("nama_wp_profile")
                        V_BK1 = DBReader("th1")
                        V_BK2 = DBReader("th2")
                        ' The two flags have opposite senses. A flagppnbm of "0" means False, but
                        ' a flagfaktur of "0" means automatic numbering is True. Any other value
                        ' gives the reverse.
                        V_FG_PPNBB = IIf(DBReader("flagppnbm") = "0", False, True)
                        V_AUTO_NUM = IIf(DBReader("flagfaktur") = "0", True, False)
                        F_LOGIN = True
                    Else
                        retMsg = "ProfileNull"
                        V_NPWP = ""
                        V_NMWP = ""
                        V_BK1 = ""
                        V_BK2 = ""
                        ' The string "-1" converts to True here.
                        V_FG_PPNBB = "-1"
                        F_LOGIN = False
                    End If

                    ' The rates are loaded whenever the password check passes, even if the profile
                    ' row is missing and the result is False.
                    V_TARIF_PPN = cComms.getTarifPPN()
                    V_VAT_REFUND = cComms.getTarifVAT()
                Else
                    retMsg = "Password tidak sesuai."
                    F_LOGIN = False
                End If
            Else
                retMsg = "Username tidak ditemukan di database."
                F_LOGIN = False
            End If
            DBReader.Close()

            Return F_LOGIN
        Catch ex As Exception
            errMsg = "DB command failed. Message : " & ex.Message
            ' The reader is closed on failure so that later commands on the shared V_CONN do not
            ' find it still open.
            If DBReader IsNot Nothing AndAlso Not DBReader.IsClosed Then DBReader.Close()
            Return False
        End Try
    End Function


    ''' <summary>
    ''' These three helpers differ only in caption and icon. Each shows a modal box with a single OK
    ''' button.
    ''' </summary>
    Public Sub SHOW_ERROR(ByVal msg As String)
        MessageBox.Show(msg, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
    End Sub

    Public Sub SHOW_INFO(ByVal msg As String)
        MessageBox.Show(msg, "Informasi", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
    End Sub

    Public Sub SHOW_WARNING(ByVal msg As String)
        MessageBox.Show(msg, "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
    End Sub

    ''' <summary>
    ''' This returns True when trx_induk_dm holds at least one row for id_spt. id_spt is not changed
    ''' despite being ByRef. Errors are shown through SHOW_ERROR and also return False, so callers
    ''' cannot tell a missing row from a failure.
    ''' </summary>
    Public Function F_INDUK_EXIST(ByRef id_spt As Integer) As Boolean
        Dim retval As Boolean = False
        Dim msg As String

        Try
            Dim Command As New OleDbCommand
            Command.Connection = V_CONN
            Command.CommandText = "SELECT iadpp FROM trx_induk_dm where id_spt = " & id_spt
            Dim Reader As OleDbDataReader = Command.ExecuteReader()

            If Reader.HasRows Then
                retval = True
            End If
            Reader.Close()
            Return retval
        Catch ex As Exception
            msg = ex.Message
            SHOW_ERROR(msg)
            Return False
        End Try
    End Function
End Module
