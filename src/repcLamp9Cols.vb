Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The report of attachment 1111 A DM: nine columns from the data source, with the header and
''' total text objects of Section2.
''' </summary>
Public Class repcLamp9Cols
    Inherits ReportDocument

    Public ReadOnly Section2 As New Section("txNama", "txNPWP", "txMasa", "txRev", "txJumDPP", "txJumPPN", "txJumPPnBM")

    Public Overrides ReadOnly Property Sections As Section()
        Get
            Return New Section() {Section2}
        End Get
    End Property
End Class

''' <summary>
''' The report of attachment 1111 R DM, with the same text objects as repcLamp9Cols.
''' </summary>
Public Class repcLamp9ColsR
    Inherits repcLamp9Cols
End Class
