' Stand-in for System.Data.OleDb.OleDbDataReader with the Access provider. The rows are read in
' full when the command runs, so no SQLite statement stays open behind a reader that the program
' never closes. Values come back as Access gives them: Integer for whole numbers, Date for
' DATETIME columns, DBNull for NULL.

Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbDataReader
        Implements IDisposable
        Friend ReadOnly Names As New List(Of String)
        Friend ReadOnly Rows As New List(Of Object())
        Private _row As Integer = -1
        Private _closed As Boolean

        Friend Sub New(ByVal r As SqliteDataReader)
            Dim isDate(r.FieldCount - 1) As Boolean
            For i As Integer = 0 To r.FieldCount - 1
                Names.Add(r.GetName(i))
                Dim t As String = r.GetDataTypeName(i).ToUpperInvariant()
                isDate(i) = t.Contains("DATE") OrElse t.Contains("TIME")
            Next
            Do While r.Read()
                Dim row(r.FieldCount - 1) As Object
                For i As Integer = 0 To r.FieldCount - 1
                    row(i) = Value(r, i, isDate(i))
                Next
                Rows.Add(row)
            Loop
        End Sub

        Private Shared Function Value(ByVal r As SqliteDataReader, ByVal i As Integer, ByVal isDate As Boolean) As Object
            If r.IsDBNull(i) Then Return DBNull.Value
            If isDate Then
                Dim s As String
                Try
                    s = r.GetString(i)
                Catch ex As InvalidCastException
                    Return r.GetValue(i)
                End Try
                Dim d As DateTime? = AccessSql.ParseDate(s)
                Return If(d.HasValue, CObj(d.Value), s)
            End If
            Dim v As Object = r.GetValue(i)
            If TypeOf v Is Long AndAlso CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue Then Return CInt(v)
            Return v
        End Function

        Public ReadOnly Property HasRows As Boolean
            Get
                Return Rows.Count > 0
            End Get
        End Property

        Public Function Read() As Boolean
            If _closed Then Throw New InvalidOperationException("Invalid attempt to call Read when reader is closed.")
            If _row < Rows.Count Then _row += 1
            Return _row < Rows.Count
        End Function

        Public ReadOnly Property IsClosed As Boolean
            Get
                Return _closed
            End Get
        End Property

        Public Sub Close()
            _closed = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

        Default Public ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                If _closed OrElse _row < 0 OrElse _row >= Rows.Count Then Throw New InvalidOperationException("No data exists for the row/column.")
                Return Rows(_row)(ordinal)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Dim i As Integer = Names.FindIndex(Function(n) String.Equals(n, name, StringComparison.OrdinalIgnoreCase))
                If i < 0 Then Throw New IndexOutOfRangeException(name)
                Return Item(i)
            End Get
        End Property
    End Class

End Namespace
