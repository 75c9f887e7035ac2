Imports System.Data.OleDb

Public Class ssp
    Public Function duplicateSSP(ByRef errMsg As String, oldId As String, newId As String) As Boolean
        Try
            Dim dtResult As New DataTable
            ' Reads every trx_ssp row of the source id_spt into memory first, so the inserts below
            ' never run while a reader is open on the shared V_CONN connection.
            Dim daGetData As New OleDbDataAdapter("SELECT * FROM trx_ssp WHERE id_spt=" & oldId, V_CONN)
            Dim dtGetData As New DataTable
            daGetData.Fill(dtGetData)
            Dim cmd As New OleDbCommand, sqL As String
            cmd.Connection = V_CONN
            For i = 0 To dtGetData.Rows.Count - 1
                ' The single command is reused for every row, so its parameters are cleared each
                ' time; without this, the previous row's six values would stay ahead of the new
                ' ones in the list.
                cmd.Parameters.Clear()
                With dtGetData.Rows(i)
                    ' Only the new id_spt is written into the SQL text. The other six columns are
                    ' copied from the source row through positional ? markers, which OleDb fills
                    ' by the order the parameters are added, not by their names.
                    sqL = "INSERT INTO trx_ssp (id_spt,jns_ssp,kdmap,kd_jns_byr,ntpn,jumbayar,tglsetor) VALUES (" & newId & ",?,?,?,?,?,?)"
                    cmd.Parameters.AddWithValue("jns_ssp", .Item("jns_ssp"))
                    cmd.Parameters.AddWithValue("kdmap", .Item("kdmap"))
                    cmd.Parameters.AddWithValue("kd_jns_byr", .Item("kd_jns_byr"))
                    cmd.Parameters.AddWithValue("ntpn", .Item("ntpn"))
                    cmd.Parameters.AddWithValue("jumbayar", .Item("jumbayar"))
                    cmd.Parameters.AddWithValue("tglsetor", .Item("tglsetor"))
                End With
                cmd.CommandText = sqL
                cmd.ExecuteNonQuery()
            Next i
            ' Nothing here wraps the inserts in a transaction, so if one fails partway, the rows
            ' already copied stay in place while False and the message are returned.
            Return True
        Catch ex As Exception
            errMsg = "Failed (duplicating_ssp). Message : " & ex.Message
            Return False
        End Try
    End Function

    Public Function inputSSP(ByRef errMsg As String, isEdit As Boolean, params1 As String, params2 As String, Optional idEdit As String = "-1") As Boolean
        ' errMsg stays "0" when no row is affected (the plain False return below); it carries text
        ' only after an exception or a failed header refresh.
        errMsg = "0"
        Try
            Dim cmd As New OleDbCommand, sqL As String
            cmd.Connection = V_CONN
            Dim dtOld As New DataTable
            ' params1 is used two ways: as a full VALUES list for an insert, or as a SET clause
            ' for an edit. params2 is used only as the WHERE condition that deletes a newly
            ' inserted row if the header refresh fails.
            If isEdit = False Then
                sqL = "INSERT INTO trx_ssp (id_spt, jns_ssp, kdmap, kd_jns_byr, ntpn, jumbayar, tglsetor) VALUES (" & params1 & ")"
            Else
                ' Snapshots the row's current values before the update so they can be written back
                ' if updateSSPInduk fails afterwards.
                Dim daOld As New OleDbDataAdapter("SELECT jns_ssp, kdmap, kd_jns_byr, ntpn, jumbayar, tglsetor FROM trx_ssp WHERE id=" & idEdit, V_CONN)
                daOld.Fill(dtOld)
                sqL = "UPDATE trx_ssp SET " & params1 & " WHERE id=" & idEdit
            End If

            cmd.CommandText = sqL
            If cmd.ExecuteNonQuery > 0 Then
                ' Recomputes the header and attachment summaries for the id_spt held in
                ' V_ID_SPT_OPEN, not from params1. A failure there triggers the undo below, and
                ' the function returns False even when the undo succeeds.
                If Me.updateSSPInduk(errMsg, V_ID_SPT_OPEN) = True Then
                    Return True
                Else 'back
                    ' An edit whose old row was found is undone by restoring the six snapshot
                    ' values. An insert, or an edit with no snapshot, falls to the delete built
                    ' from params2.
                    If isEdit = True AndAlso dtOld.Rows.Count > 0 Then
                        sqL = "UPDATE trx_ssp SET jns_ssp=?, kdmap=?, kd_jns_byr=?, ntpn=?, jumbayar=?, tglsetor=? WHERE id=" & idEdit
                        With dtOld.Rows(0)
                            cmd.Parameters.AddWithValue("jns_ssp", .Item("jns_ssp"))
                            cmd.Parameters.AddWithValue("kdmap", .Item("kdmap"))
                            cmd.Parameters.AddWithValue("kd_jns_byr", .Item("kd_jns_byr"))
                            cmd.Parameters.AddWithValue("ntpn", .Item("ntpn"))
                            cmd.Parameters.AddWithValue("jumbayar", .Item("jumbayar"))
                            cmd.Parameters.AddWithValue("tglsetor", .Item("tglsetor"))
                        End With
                    Else
                        sqL = "DELETE FROM trx_ssp WHERE " & params2
                    End If
                    Try
                        cmd.CommandText = sqL
                        cmd.ExecuteNonQuery()
                        Return False
                    Catch ex As Exception
                        errMsg = "Failed (redo). Message : " & ex.Message
                        Return False
                    End Try
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            errMsg = "Failed (input_ssp). Message : " & ex.Message
        End Try
    End Function

    Public Function updateSSPInduk(ByRef errMsg As String, idSPT As String) As Boolean
        Dim daGetData As OleDbDataReader = Nothing
        Try
            errMsg = "0"
            Dim cmd As New OleDbCommand
            cmd.Connection = V_CONN
            ' Sorting by jns_ssp, then tglsetor descending, makes the first row read for each type
            ' the latest deposit. Only that row's date and ntpn go into the header.
            cmd.CommandText = "SELECT jns_ssp, tglsetor, ntpn, jumbayar FROM trx_ssp WHERE id_spt=" & idSPT & " ORDER BY jns_ssp, tglsetor DESC"
            daGetData = cmd.ExecuteReader
            Dim sqL As String
            sqL = "UPDATE trx_induk_dm SET "
            Dim booSSPPPN As Boolean, booSSPPPH As Boolean, booSSPPPhD As Boolean, _
                booSSPlain As Boolean
            Dim jmlPPN As Double = 0, jmlStth As Double = 0,
                jmlSSP As Double = 0, jmlSSPlain As Double = 0
            If daGetData.HasRows = True Then
                Do While daGetData.Read
                    ' Each type (1, 3, 2) adds its date/ntpn pair only once, guarded by its flag.
                    ' Type 1 and type 3 rows both count toward jmlSSP, type 2 rows count toward
                    ' jmlSSPlain, and only type 3 amounts are summed.
                    If daGetData.Item("jns_ssp") = "1" Then
                        If booSSPPPN = False Then
                            sqL &= "iihtgl=?, iihntpn=?, "
                            cmd.Parameters.AddWithValue("iihtgl", "" & daGetData.Item("tglsetor"))
                            cmd.Parameters.AddWithValue("iihntpn", "" & daGetData.Item("ntpn"))
                            booSSPPPN = True
                        End If
                        jmlSSP += 1
                    ElseIf daGetData.Item("jns_ssp") = "3" Then
                        If booSSPPPH = False Then
                            sqL &= "iiictgl=?, iiicntpn=?, "
                            cmd.Parameters.AddWithValue("iiictgl", "" & daGetData.Item("tglsetor"))
                            cmd.Parameters.AddWithValue("iiicntpn", "" & daGetData.Item("ntpn"))
                            booSSPPPH = True
                        End If

                        ' Double.Parse uses the current culture, so jumbayar must be stored in
                        ' that culture's number format.
                        jmlPPN = jmlPPN + Double.Parse(daGetData.Item("jumbayar"))
                        jmlSSP += 1
                    ElseIf daGetData.Item("jns_ssp") = "2" Then
                        If booSSPPPhD = False Then
                            sqL &= "ivftgl=?, ivfntpn=?, "
                            cmd.Parameters.AddWithValue("ivftgl", "" & daGetData.Item("tglsetor"))
                            cmd.Parameters.AddWithValue("ivfntpn", "" & daGetData.Item("ntpn"))
                            booSSPPPhD = True
                        End If
                        jmlSSPlain += 1
                    End If
                Loop

                ' Any type with no rows has its header fields reset to the fixed date literal and
                ' an empty ntpn, so stale values from deleted rows are overwritten.
                If booSSPPPN = False Then
                    sqL &= "iihtgl='01/01/1990', iihntpn='', "
                End If
                If booSSPPPH = False Then
                    sqL &= "iiictgl='01/01/1990', iiicntpn='', iiijmla=0, iiijmlb=0, "
                Else
                    ' Scales the type 3 total by V_TARIF_PPN as a percentage. For example, jmlPPN
                    ' 110 with V_TARIF_PPN 11 gives 110*100/11 = 1000. The invariant culture keeps
                    ' '.' as the decimal separator in the SQL text.
                    jmlStth = (jmlPPN * 100) / V_TARIF_PPN

                    sqL &= "iiijmla=" & jmlStth.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", iiijmlb=" & jmlPPN.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", "
                End If
                If booSSPPPhD = False Then
                    sqL &= "ivftgl='01/01/1990', ivfntpn='', "
                End If
                ' The reader must be closed before the update runs on the same connection, because
                ' OleDb allows only one open reader per connection.
                daGetData.Close()

                ' Every branch above ends its fragment with ", ", so dropping the last two
                ' characters removes the trailing comma before WHERE.
                sqL = Mid(sqL, 1, Len(sqL) - 2) & " "
            Else
                daGetData.Close()
                sqL &= "iihtgl='01/01/1990', iihntpn='', "
                sqL &= "iiictgl='01/01/1990', iiicntpn='', iiijmla=0, iiijmlb=0, "
                sqL &= "ivftgl='01/01/1990', ivfntpn='' "
            End If
            sqL &= "WHERE id_spt = " & idSPT

            cmd.CommandText = sqL
            cmd.ExecuteNonQuery()
            ' The second update uses no ? markers, so the header's parameters are cleared to keep
            ' the parameter list empty.
            cmd.Parameters.Clear()

            ' A count becomes "1,n" when there are rows and "0,0" otherwise. For example, two type
            ' 1 rows and one type 3 row give opsi3 '1,3'.
            sqL = "UPDATE trx_induk_lamp SET opsi3='" & IIf(jmlSSP > 0, "1," & jmlSSP, "0,0") & "', opsi4='" & IIf(jmlSSPlain > 0, "1," & jmlSSPlain, "0,0") & "' WHERE id_spt = " & idSPT
            cmd.CommandText = sqL
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            ' Closes a reader left open by the failure so that later commands on V_CONN can still
            ' run.
            If daGetData IsNot Nothing AndAlso Not daGetData.IsClosed Then daGetData.Close()
            errMsg = "Message : " & ex.Message
            Return False
        End Try
    End Function
End Class
