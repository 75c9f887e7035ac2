' Stand-in for the Crystal Reports renderer (CrystalDecisions.*), which no registry serves here.
' It renders nothing: the viewer lists, in its window, the values that the program hands the
' report document (its text objects and the rows of its data source).

Namespace Global.CrystalDecisions.CrystalReports.Engine

    Public Class ReportObject
        Public Name As String
    End Class

    Public Class TextObject
        Inherits ReportObject
        Public Text As String = ""
    End Class

    Public Class ReportObjects
        Inherits System.Collections.ObjectModel.KeyedCollection(Of String, ReportObject)
        Protected Overrides Function GetKeyForItem(ByVal item As ReportObject) As String
            Return item.Name
        End Function
    End Class

    Public Class Section
        Public ReadOnly ReportObjects As New ReportObjects

        Public Sub New(ByVal ParamArray textObjects() As String)
            For Each n As String In textObjects
                ReportObjects.Add(New TextObject With {.Name = n})
            Next
        End Sub
    End Class

    Public Class ReportDocument
        Public DataSource As System.Data.DataTable

        Public Sub SetDataSource(ByVal table As System.Data.DataTable)
            DataSource = table
        End Sub

        Public Overridable ReadOnly Property Sections As Section()
            Get
                Return New Section() {}
            End Get
        End Property
    End Class
End Namespace

Namespace Global.CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits System.Windows.Forms.TextBox

        ''' <summary>
        ''' ActiveViewIndex, DisplayGroupTree and both selection formulas are plain fields that
        ''' nothing here reads, so they never change what is shown, whereas the real viewer filters
        ''' records by its selection formula and shows or hides the group tree.
        ''' </summary>
        Public ActiveViewIndex As Integer
        Public DisplayGroupTree As Boolean
        Public SelectionFormula As String
        Public ViewTimeSelectionFormula As String
        Private source As CrystalDecisions.CrystalReports.Engine.ReportDocument

        Public Sub New()
            Multiline = True : Me.ReadOnly = True : ScrollBars = System.Windows.Forms.ScrollBars.Both : WordWrap = False
            Font = New System.Drawing.Font(System.Drawing.FontFamily.GenericMonospace, 9)
        End Sub

        Public Property ReportSource As Object
            Get
                Return source
            End Get
            Set(ByVal value As Object)
                source = value
                Dim sb As New System.Text.StringBuilder
                For Each s As CrystalDecisions.CrystalReports.Engine.Section In source.Sections
                    For Each o As CrystalDecisions.CrystalReports.Engine.TextObject In s.ReportObjects
                        sb.AppendLine(o.Name & " : " & o.Text)
                    Next
                Next
                If source.DataSource IsNot Nothing Then
                    For Each r As System.Data.DataRow In source.DataSource.Rows
                        sb.AppendLine(String.Join(" | ", Array.ConvertAll(r.ItemArray, Function(v) v.ToString)))
                    Next
                End If
                Text = sb.ToString
            End Set
        End Property
    End Class
End Namespace

Namespace Global.CrystalDecisions.Shared
End Namespace

Namespace Global.CrystalDecisions.ReportSource
End Namespace
