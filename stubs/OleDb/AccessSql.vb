' Stand-in for the Access (Jet/ACE) SQL dialect of the OLE DB provider: cuts a command text into
' statements, turns the Access SQL that the program writes into SQLite's, and converts the dates
' that go into DATETIME columns to the one text form the database keeps ("yyyy-MM-dd HH:mm:ss").

Imports System.Globalization

Namespace Global.System.Data.OleDb

    Friend Enum TokKind
        Space
        Word
        Str
        Quoted
        Punct
        Param
    End Enum

    Friend Class Tok
        Public Kind As TokKind
        Public Text As String
        Public Param As Integer = -1

        Public Sub New(ByVal kind As TokKind, ByVal text As String)
            Me.Kind = kind
            Me.Text = text
        End Sub

        Public Function IsWord(ByVal w As String) As Boolean
            Return Kind = TokKind.Word AndAlso String.Equals(Text, w, StringComparison.OrdinalIgnoreCase)
        End Function

        Public Function IsPunct(ByVal p As String) As Boolean
            Return Kind = TokKind.Punct AndAlso Text = p
        End Function
    End Class

    Friend NotInheritable Class AccessSql

        Private Const IsoFormat As String = "yyyy-MM-dd HH:mm:ss"

        ''' <summary>Cuts the text at each ";" into statements of tokens. Comments are dropped,
        ''' "?" marks are numbered across the whole text, and #date# literals become strings.
        ''' </summary>
        Public Shared Function Statements(ByVal sql As String) As List(Of List(Of Tok))
            Dim all As New List(Of List(Of Tok))
            Dim cur As New List(Of Tok)
            Dim nParam As Integer = 0
            Dim i As Integer = 0
            Do While i < sql.Length
                Dim c As Char = sql(i)
                Dim j As Integer = i + 1
                If c = "'"c Then
                    Do While j < sql.Length
                        If sql(j) = "'"c Then
                            If j + 1 < sql.Length AndAlso sql(j + 1) = "'"c Then j += 1 Else Exit Do
                        End If
                        j += 1
                    Loop
                    j = Math.Min(j + 1, sql.Length)
                    cur.Add(New Tok(TokKind.Str, sql.Substring(i, j - i)))
                ElseIf c = """"c OrElse c = "["c Then
                    j = sql.IndexOf(If(c = "["c, "]"c, """"c), i + 1)
                    j = If(j < 0, sql.Length, j + 1)
                    cur.Add(New Tok(TokKind.Quoted, sql.Substring(i, j - i)))
                ElseIf c = "-"c AndAlso j < sql.Length AndAlso sql(j) = "-"c Then
                    j = sql.IndexOf(ControlChars.Lf, i)
                    j = If(j < 0, sql.Length, j)
                    cur.Add(New Tok(TokKind.Space, " "))
                ElseIf c = "/"c AndAlso j < sql.Length AndAlso sql(j) = "*"c Then
                    j = sql.IndexOf("*/", i + 2, StringComparison.Ordinal)
                    j = If(j < 0, sql.Length, j + 2)
                    cur.Add(New Tok(TokKind.Space, " "))
                ElseIf c = "#"c AndAlso sql.IndexOf("#"c, i + 1) > i + 1 AndAlso
                       DateLiteral(sql.Substring(i + 1, sql.IndexOf("#"c, i + 1) - i - 1)) IsNot Nothing Then
                    j = sql.IndexOf("#"c, i + 1)
                    cur.Add(New Tok(TokKind.Str, "'" & DateLiteral(sql.Substring(i + 1, j - i - 1)) & "'"))
                    j += 1
                ElseIf Char.IsWhiteSpace(c) Then
                    Do While j < sql.Length AndAlso Char.IsWhiteSpace(sql(j))
                        j += 1
                    Loop
                    cur.Add(New Tok(TokKind.Space, sql.Substring(i, j - i)))
                ElseIf Char.IsLetterOrDigit(c) OrElse c = "_"c Then
                    Do While j < sql.Length AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse sql(j) = "_"c)
                        j += 1
                    Loop
                    cur.Add(New Tok(TokKind.Word, sql.Substring(i, j - i)))
                ElseIf c = "?"c Then
                    cur.Add(New Tok(TokKind.Param, "@p" & nParam) With {.Param = nParam})
                    nParam += 1
                ElseIf c = ";"c Then
                    all.Add(cur)
                    cur = New List(Of Tok)
                Else
                    cur.Add(New Tok(TokKind.Punct, c.ToString()))
                End If
                i = j
            Loop
            all.Add(cur)
            all.RemoveAll(Function(s) s.TrueForAll(Function(t) t.Kind = TokKind.Space))
            Return all
        End Function

        ''' <summary>Rewrites one statement from Access SQL to SQLite's and returns its text.
        ''' columnsOf gives a table's columns with their declared types. "?" marks that stand for
        ''' a value of a DATETIME column are added to dateParams.</summary>
        Public Shared Function Rewrite(ByVal toks As List(Of Tok), ByVal columnsOf As Func(Of String, List(Of KeyValuePair(Of String, String))),
                                       ByVal dateParams As HashSet(Of Integer)) As String
            Dim sig As List(Of Integer) = Significant(toks)
            Dim first As Tok = toks(sig(0))
            ' LIMIT n gives exactly n rows, whereas Access TOP n also returns the rows that tie
            ' with the last one on the ORDER BY columns, and a TOP n PERCENT clause keeps its
            ' PERCENT word instead of being read as a percentage.
            If first.IsWord("SELECT") AndAlso sig.Count > 2 AndAlso toks(sig(1)).IsWord("TOP") Then
                ' SELECT TOP n ... -> SELECT ... LIMIT n
                Dim n As String = toks(sig(2)).Text
                toks(sig(1)).Text = ""
                toks(sig(2)).Text = ""
                toks.Add(New Tok(TokKind.Space, " "))
                toks.Add(New Tok(TokKind.Word, "LIMIT " & n))
            ElseIf first.IsWord("DELETE") AndAlso sig.Count > 1 AndAlso toks(sig(1)).IsPunct("*") Then
                toks(sig(1)).Text = ""
            ElseIf first.IsWord("UPDATE") AndAlso sig.Count > 3 Then
                UpdateAlias(toks, sig)
                DateValues(toks, Significant(toks), columnsOf, dateParams)
            ElseIf first.IsWord("INSERT") Then
                DateValues(toks, sig, columnsOf, dateParams)
            End If
            ' Other Access syntax passes through unchanged, such as & for string concatenation,
            ' which SQLite reads as bitwise AND.
            Return String.Concat(toks.Select(Function(t) t.Text))
        End Function

        ' UPDATE t alias SET alias.c = ... -> UPDATE t AS alias SET c = ...
        Private Shared Sub UpdateAlias(ByVal toks As List(Of Tok), ByVal sig As List(Of Integer))
            Dim a As Tok = toks(sig(2))
            If a.IsWord("SET") Then Return
            Dim aliasName As String = a.Text
            If a.IsWord("AS") Then
                aliasName = toks(sig(3)).Text
            Else
                a.Text = "AS " & a.Text
            End If
            For k As Integer = 0 To sig.Count - 2
                Dim t As Tok = toks(sig(k))
                If k > 3 AndAlso t.Kind = TokKind.Word AndAlso String.Equals(t.Text, aliasName, StringComparison.OrdinalIgnoreCase) _
                   AndAlso toks(sig(k + 1)).IsPunct(".") Then
                    t.Text = ""
                    toks(sig(k + 1)).Text = ""
                End If
            Next
        End Sub

        ' Finds the values that an INSERT or UPDATE writes into DATETIME columns: a string
        ' literal is converted in place, a "?" mark is noted so that its value is converted.
        Private Shared Sub DateValues(ByVal toks As List(Of Tok), ByVal sig As List(Of Integer),
                                      ByVal columnsOf As Func(Of String, List(Of KeyValuePair(Of String, String))),
                                      ByVal dateParams As HashSet(Of Integer))
            Dim pairs As New List(Of KeyValuePair(Of String, List(Of Integer)))
            Dim table As String
            If toks(sig(0)).IsWord("INSERT") Then
                If sig.Count < 4 OrElse Not toks(sig(1)).IsWord("INTO") Then Return
                table = Name(toks(sig(2)))
                Dim k As Integer = 3
                Dim cols As New List(Of String)
                If toks(sig(k)).IsPunct("(") Then
                    For Each g In Groups(toks, sig, k)
                        cols.Add(Name(toks(g(g.Count - 1))))
                    Next
                    k = Closing(toks, sig, k) + 1
                Else
                    cols = columnsOf(table).Select(Function(p) p.Key).ToList()
                End If
                If k + 1 >= sig.Count OrElse Not toks(sig(k)).IsWord("VALUES") Then Return
                Dim vals = Groups(toks, sig, k + 1)
                For n As Integer = 0 To Math.Min(cols.Count, vals.Count) - 1
                    pairs.Add(New KeyValuePair(Of String, List(Of Integer))(cols(n), vals(n)))
                Next
            Else
                table = Name(toks(sig(1)))
                Dim k As Integer = sig.FindIndex(Function(x) toks(x).IsWord("SET"))
                If k < 0 Then Return
                Dim start As Integer = k + 1
                Dim depth As Integer = 0
                For n As Integer = k + 1 To sig.Count
                    Dim t As Tok = If(n < sig.Count, toks(sig(n)), Nothing)
                    If t IsNot Nothing AndAlso t.IsPunct("(") Then depth += 1
                    If t IsNot Nothing AndAlso t.IsPunct(")") Then depth -= 1
                    If t Is Nothing OrElse (depth = 0 AndAlso (t.IsPunct(",") OrElse t.IsWord("WHERE"))) Then
                        Dim g As List(Of Integer) = sig.GetRange(start, n - start)
                        If g.Count > 2 AndAlso toks(g(1)).IsPunct("=") Then
                            pairs.Add(New KeyValuePair(Of String, List(Of Integer))(Name(toks(g(0))), g.GetRange(2, g.Count - 2)))
                        End If
                        start = n + 1
                        If t Is Nothing OrElse t.IsWord("WHERE") Then Exit For
                    End If
                Next
            End If
            Dim dateCols As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            For Each p In columnsOf(table)
                If p.Value.ToUpperInvariant().Contains("DATE") OrElse p.Value.ToUpperInvariant().Contains("TIME") Then dateCols.Add(p.Key)
            Next
            For Each p In pairs
                If p.Value.Count <> 1 OrElse Not dateCols.Contains(p.Key) Then Continue For
                Dim t As Tok = toks(p.Value(0))
                If t.Kind = TokKind.Param Then
                    dateParams.Add(t.Param)
                ElseIf t.Kind = TokKind.Str Then
                    Dim v As Object = ToDb(t.Text.Substring(1, t.Text.Length - 2).Replace("''", "'"), True)
                    t.Text = If(TypeOf v Is String, "'" & CStr(v).Replace("'", "''") & "'", "NULL")
                End If
            Next
        End Sub

        ' The comma-separated groups inside the brackets that open at sig(k).
        Private Shared Function Groups(ByVal toks As List(Of Tok), ByVal sig As List(Of Integer), ByVal k As Integer) As List(Of List(Of Integer))
            Dim res As New List(Of List(Of Integer))
            Dim cur As New List(Of Integer)
            Dim depth As Integer = 0
            For n As Integer = k To sig.Count - 1
                Dim t As Tok = toks(sig(n))
                If t.IsPunct("(") Then
                    depth += 1
                    If depth = 1 Then Continue For
                ElseIf t.IsPunct(")") Then
                    depth -= 1
                    If depth = 0 Then Exit For
                ElseIf t.IsPunct(",") AndAlso depth = 1 Then
                    res.Add(cur)
                    cur = New List(Of Integer)
                    Continue For
                End If
                cur.Add(sig(n))
            Next
            res.Add(cur)
            res.RemoveAll(Function(g) g.Count = 0)
            Return res
        End Function

        Private Shared Function Closing(ByVal toks As List(Of Tok), ByVal sig As List(Of Integer), ByVal k As Integer) As Integer
            Dim depth As Integer = 0
            For n As Integer = k To sig.Count - 1
                If toks(sig(n)).IsPunct("(") Then depth += 1
                If toks(sig(n)).IsPunct(")") Then depth -= 1
                If depth = 0 Then Return n
            Next
            Return sig.Count - 1
        End Function

        Private Shared Function Significant(ByVal toks As List(Of Tok)) As List(Of Integer)
            Dim res As New List(Of Integer)
            For n As Integer = 0 To toks.Count - 1
                If toks(n).Kind <> TokKind.Space AndAlso toks(n).Text <> "" Then res.Add(n)
            Next
            Return res
        End Function

        Private Shared Function Name(ByVal t As Tok) As String
            Return t.Text.Trim("["c, "]"c, """"c)
        End Function

        ''' <summary>An Access #date# literal (month first, or year first) as ISO text, or Nothing.
        ''' </summary>
        Private Shared Function DateLiteral(ByVal s As String) As String
            Dim d As DateTime
            Dim formats() As String = {"M/d/yyyy", "M/d/yyyy H:m:s", "M/d/yyyy h:m:s tt", "M/d/yyyy H:m",
                                       "yyyy-M-d", "yyyy-M-d H:m:s", "yyyy/M/d", "M-d-yyyy"}
            If DateTime.TryParseExact(s.Trim(), formats, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, d) Then
                Return d.ToString(IsoFormat, CultureInfo.InvariantCulture)
            End If
            Return Nothing
        End Function

        ''' <summary>Reads a date as Access takes one: ISO text, the current culture's form, or
        ''' day first. Nothing if it is no date.</summary>
        Public Shared Function ParseDate(ByVal s As String) As DateTime?
            Dim d As DateTime
            Dim iso() As String = {IsoFormat, "yyyy-MM-dd", "yyyy-MM-dd HH:mm", "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-dd HH:mm:ss.FFFFFFF"}
            Dim dayFirst() As String = {"d/M/yyyy", "d/M/yyyy H:m:s", "d/M/yyyy H:m", "d-M-yyyy", "d-M-yyyy H:m:s"}
            s = s.Trim()
            If DateTime.TryParseExact(s, iso, CultureInfo.InvariantCulture, DateTimeStyles.None, d) OrElse
               DateTime.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces, d) OrElse
               DateTime.TryParseExact(s, dayFirst, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then
                Return d
            End If
            Return Nothing
        End Function

        ''' <summary>A parameter value as SQLite should store it. For a DATETIME column, a date
        ''' or date text becomes ISO text and empty text becomes NULL.</summary>
        Public Shared Function ToDb(ByVal v As Object, ByVal isDate As Boolean) As Object
            If v Is Nothing OrElse IsDBNull(v) Then Return DBNull.Value
            If TypeOf v Is DateTime Then Return CDate(v).ToString(IsoFormat, CultureInfo.InvariantCulture)
            ' Decimal values are stored as Double, so amounts that Access keeps exact in Currency
            ' or Decimal columns may lose digits here.
            If TypeOf v Is Decimal Then Return CDbl(v)
            If TypeOf v Is Boolean Then Return If(CBool(v), -1, 0)
            If isDate AndAlso TypeOf v Is String Then
                If CStr(v).Trim() = "" Then Return DBNull.Value
                Dim d As DateTime? = ParseDate(CStr(v))
                If d.HasValue Then Return d.Value.ToString(IsoFormat, CultureInfo.InvariantCulture)
            End If
            Return v
        End Function
    End Class

End Namespace
