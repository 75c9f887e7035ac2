' Stand-in for Microsoft ReportViewer (Microsoft.Reporting.WinForms), which no registry serves here.
' It renders no layout: the viewer lists, in its window, the report parameters that the program
' sets, each with its values.

Namespace Global.Microsoft.Reporting.WinForms

    Public Enum ProcessingMode
        Local
        Remote
    End Enum

    Public Enum DisplayMode
        Normal
        PrintLayout
    End Enum

    Public Class ReportParameter
        Public Name As String
        Public ReadOnly Values As New System.Collections.Specialized.StringCollection

        Public Sub New(ByVal name As String, Optional ByVal value As String = Nothing)
            Me.Name = name
            If value IsNot Nothing Then Values.Add(value)
        End Sub
    End Class

    Public Class LocalReport
        Public EnableExternalImages As Boolean
        Public ReportEmbeddedResource As String
        Public ReadOnly Parameters As New Dictionary(Of String, ReportParameter)

        Public Sub SetParameters(ByVal parameters As IEnumerable(Of ReportParameter))
            For Each p As ReportParameter In parameters
                If p IsNot Nothing Then Me.Parameters(p.Name) = p
            Next
        End Sub
    End Class

    Public Class ReportViewer
        Inherits System.Windows.Forms.TextBox

        Public ProcessingMode As ProcessingMode
        Public ReadOnly LocalReport As New LocalReport

        Public Sub New()
            Multiline = True : Me.ReadOnly = True : ScrollBars = System.Windows.Forms.ScrollBars.Both : WordWrap = False
            Font = New System.Drawing.Font(System.Drawing.FontFamily.GenericMonospace, 9)
        End Sub

        Public Sub RefreshReport()
            Dim sb As New System.Text.StringBuilder
            For Each p As ReportParameter In LocalReport.Parameters.Values
                Dim v(p.Values.Count - 1) As String
                p.Values.CopyTo(v, 0)
                sb.AppendLine(p.Name & " : " & String.Join(", ", v))
            Next
            Text = sb.ToString
        End Sub

        Public Sub SetDisplayMode(ByVal mode As DisplayMode)
        End Sub
    End Class
End Namespace
