Imports System.Data.OleDb

Public Class common

    Public Function getTarifPPN() As Integer
    End Function

    Public Function getTarifVAT() As Double
    End Function

    Public Function getInfo(ByRef errMsg As String, ByRef info() As String) As Boolean
    End Function

    Public Function getHeader(ByRef errMsg As String, ByRef header() As String, ByVal id As String) As Boolean
    End Function

    Public Function cekNPWP(ByVal npwp As String, ByVal kdKpp As String, ByVal kdCabang As String) As Boolean
    End Function

    Public Function isProfileExist() As Boolean
    End Function

    Public Function validasiTglPM(ByRef errMsg As String, ByVal tgl As String, ByVal jenis As String, ByVal kdTrans As String, _
                                  ByVal bulan1 As Integer, ByVal bulan2 As Integer, ByVal tahun As Integer) As Boolean
    End Function

    Public Function unameOke(ByRef errMsg As String, ByVal uName As String) As Boolean
    End Function

    Public Function tambahUname(ByVal uName As String, ByVal passWd As String) As Boolean
    End Function

    Public Sub openHelp(ByVal topic As String)
    End Sub
End Class
