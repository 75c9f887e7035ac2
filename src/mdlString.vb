''' <summary>
''' Helpers for Indonesian-language string handling: escaping apostrophes for SQL text, converting
''' between month numbers and Indonesian month names, formatting amounts with digit grouping and
''' parentheses for negatives, removing those dots again, laying out a 15-digit tax number, and
''' restricting keystrokes to digits. The routines share no state. FORMAT_RUPIAH and
''' PENGHILANG_TITIK act as a pair: when the grouping separator is a dot, "(1.500)" from the first
''' becomes "-1500" in the second. Failures in those two are reported through SHOW_ERROR and yield
''' "0".
''' </summary>
Module mdlString

    Public Function ADD_QUOTE_ON_SQL(ByVal str As String) As String
        ' Blank or whitespace-only input returns an empty string instead of the spaces, and a
        ' Nothing argument throws at Trim.
        If str.Trim = "" Then Return ""

        ' Each apostrophe is doubled, so it's becomes it''s and stays inside a quoted SQL literal.
        Return Replace(str, "'", "''")
    End Function

    Public Function INT_TO_MONTH(ByVal bln As Integer, Optional ByVal format As String = "short") As String
        Dim str As String = ""

        ' Only "long", case-sensitive, or "MMMM" in any case selects full names; any other format,
        ' including the default "short", gives three-letter forms.
        If format = "long" Or format.ToUpper = "MMMM" Then
            Select Case bln
                Case 1
                    str = "Januari"
                Case 2
                    str = "Februari"
                Case 3
                    str = "Maret"
                Case 4
                    str = "April"
                Case 5
                    str = "Mei"
                Case 6
                    str = "Juni"
                Case 7
                    str = "Juli"
                Case 8
                    str = "Agustus"
                Case 9
                    str = "September"
                Case 10
                    str = "Oktober"
                Case 11
                    str = "November"
                Case 12
                    str = "Desember"
            End Select
        Else
            Select Case bln
                Case 1
                    str = "Jan"
                Case 2
                    str = "Feb"
                Case 3
                    str = "Mar"
                Case 4
                    str = "Apr"
                Case 5
                    str = "Mei"
                Case 6
                    str = "Jun"
                Case 7
                    str = "Jul"
                Case 8
                    str = "Agu"
                Case 9
                    str = "Sep"
                Case 10
                    str = "Okt"
                Case 11
                    str = "Nov"
                Case 12
                    str = "Des"
            End Select
        End If

        ' Numbers outside 1 to 12 match no Case and return an empty string.
        Return str
    End Function
    Public Function MONTH_TO_INT(ByVal bln As String, Optional ByVal format As String = "short") As Integer
        ' Names are matched case-sensitively, and an unmatched name falls out of the Select
        ' without a Return, so the function yields the Integer default 0.
        If format = "long" Or format.ToUpper = "MMMM" Then
            Select Case bln
                Case "Januari"
                    Return 1
                Case "Februari"
                    Return 2
                Case "Maret"
                    Return 3
                Case "April"
                    Return 4
                Case "Mei"
                    Return 5
                Case "Juni"
                    Return 6
                Case "Juli"
                    Return 7
                Case "Agustus"
                    Return 8
                Case "September"
                    Return 9
                Case "Oktober"
                    Return 10
                Case "November"
                    Return 11
                Case "Desember"
                    Return 12
            End Select
        Else
            Select Case bln
                Case "Jan"
                    Return 1
                Case "Feb"
                    Return 2
                Case "Mar"
                    Return 3
                Case "Apr"
                    Return 4
                Case "Mei"
                    Return 5
                Case "Jun"
                    Return 6
                Case "Jul"
                    Return 7
                Case "Agu"
                    Return 8
                Case "Sep"
                    Return 9
                Case "Okt"
                    Return 10
                Case "Nov"
                    Return 11
                Case "Des"
                    Return 12
            End Select
        End If

    End Function

    '------------------------------------------------------------------------------------------------------------------
    '
    ' Name              : FORMAT_RUPIAH
    ' Input             : String
    ' Validation        : mendeteksi tanda kurung dan dihilangkan
    '
    '------------------------------------------------------------------------------------------------------------------
    Public Function FORMAT_RUPIAH(ByVal str As String, Optional ByVal isPajak As Boolean = False) As String
        Dim p1 As String = ""
        Dim p2 As String = ""

        Try
            ' The Integer 0 is converted to the String "0" by the return type.
            If str = "" Then Return 0

            If Mid(str, 1, 1) = "(" Then
                ' The last character is assumed to be the closing bracket and is dropped
                ' unchecked, e.g. "(1500)" becomes "1500".
                str = Mid(str, 2, str.Length - 2)
                p1 = "("
                p2 = ")"
            ElseIf Mid(str, 1, 1) = "-" Then
                ' Every minus sign is stripped and one is put back in front, then the next line
                ' drops it, so "-1500" ends as "1500" and is wrapped in brackets.
                str = "-" & Replace(str, "-", "")
                str = Mid(str, 2, str.Length)
                p1 = "("
                p2 = ")"
            End If

            ' Zero returns before wrapping, so "(0)" and "-0" both give plain "0".
            If str = "0" Then Return "0"

            ' No decimals are kept and grouping is forced on, so "1234567" becomes "1,234,567" or
            ' "1.234.567" depending on the current culture; non-numeric text throws and reaches
            ' the Catch.
            str = FormatNumber(str, 0, , , TriState.True)

            Return p1 & str & p2
        Catch ex As Exception
            SHOW_ERROR("Failed (format_rp). Message : " & ex.Message)
            Return "0"
        End Try
    End Function

    '------------------------------------------------------------------------------------------------------------------
    '
    ' Name              : PENGHILANG_TITIK
    ' Input             : String
    ' Validation        : menghilangkan "." pada string
    '
    '------------------------------------------------------------------------------------------------------------------
    Public Function PENGHILANG_TITIK(ByVal str As String) As String
        Try
            If Mid(str, 1, 1) = "(" Then
                ' A bracketed negative becomes signed, e.g. "(1.500)" becomes "-1.500" and then
                ' "-1500" after the dots are removed.
                str = "-" & Mid(str, 2, str.Length - 2)
            End If
            ' Every dot is removed, including one meant as a decimal point.
            Return Replace(str, ".", "")
        Catch ex As Exception
            SHOW_ERROR("Failed (group_digit). Message : " & ex.Message)
            Return "0"
        End Try
    End Function

    '------------------------------------------------------------------------------------------------------------------
    '
    ' Name              : FORMAT_NPWP
    ' Input             : String
    ' Validation        : mendefinisikan format NPWP
    '
    '------------------------------------------------------------------------------------------------------------------
    Public Function FORMAT_NPWP(ByVal str As String) As String
        If str.Trim = "" Then Return ""

        Return Mid(str, 1, 2) & "." & _
               Mid(str, 3, 3) & "." & _
               Mid(str, 6, 3) & "." & _
               Mid(str, 9, 1) & "-" & _
               Mid(str, 10, 3) & "." & _
               Mid(str, 13, 3)
    End Function

    '------------------------------------------------------------------------------------------------------------------
    '
    ' Name              : NUMBER_ONLY
    ' Input             : KeyPressEventArgs
    ' Validation        : mendefinisikan textbox hanya bisa ketik angka
    '
    '------------------------------------------------------------------------------------------------------------------
    Public Sub NUMBER_ONLY(ByVal e As System.Windows.Forms.KeyPressEventArgs, Optional ByVal canMin As Boolean = False)
        ' Setting Handled suppresses the key, and backspace is allowed so editing still works;
        ' with canMin a minus is accepted at any position and any number of times.
        If canMin Then
            If Not Char.IsDigit(e.KeyChar) And e.KeyChar <> ControlChars.Back And e.KeyChar <> "-" Then
                e.Handled = True
            End If
        Else
            If Not Char.IsDigit(e.KeyChar) And e.KeyChar <> ControlChars.Back Then
                e.Handled = True
            End If
        End If
    End Sub

End Module
