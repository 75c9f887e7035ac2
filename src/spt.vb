Imports System.Data.OleDb

Public Class spt

    Public Function cekFaktur(ByRef errMsg As String, ByVal ms1 As Integer, ByVal ms2 As Integer, ByVal th As String, ByVal rev As String, _
                              ByVal jenis As String, ByVal kdTrans As String, ByVal kdDtlTrans As String, ByVal kdDok As String) As Integer
    End Function

    Public Function postingFaktur(ByRef errMsg As String, ByVal ms1 As Integer, ByVal ms2 As Integer, ByVal th As String, ByVal rev As String, _
                                  ByVal isNull As Boolean) As Boolean
    End Function

    Public Function sptExist(ByRef errMsg As String, ByVal ms1 As Integer, ByVal ms2 As Integer, ByVal th As String, ByVal rev As String, _
                             ByRef kodeKInduk As String, ByRef ntpn As String) As Boolean
    End Function

    Public Function sptKbSSP(ByRef errMsg As String, ByVal kodeKInduk As String, ByRef sspStr As String, ByRef berStr As String, ByRef ok As Boolean) As Boolean
    End Function
End Class
