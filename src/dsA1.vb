''' <summary>
''' The data set of the attachment prints: frmReportContainerCry adds a table named after the form
''' ("A" or "R") and hands it to repcLamp9Cols / repcLamp9ColsR.
''' </summary>
Public Class dsA1
    Inherits DataSet
End Class
