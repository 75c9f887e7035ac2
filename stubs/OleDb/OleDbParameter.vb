' Stand-in for System.Data.OleDb.OleDbParameter and OleDbParameterCollection. As with OLE DB, the
' values fill the "?" marks of the command by position; their names are not used.

Namespace Global.System.Data.OleDb

    Public Class OleDbParameter
        Public Property ParameterName As String
        Public Property Value As Object
    End Class

    Public Class OleDbParameterCollection
        Private ReadOnly _items As New List(Of OleDbParameter)

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Dim p As New OleDbParameter With {.ParameterName = parameterName, .Value = value}
            _items.Add(p)
            Return p
        End Function

        Public Sub Clear()
            _items.Clear()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Friend Function Value(ByVal index As Integer) As Object
            Return _items(index).Value
        End Function
    End Class

End Namespace
