Partial Module DelimitedTextParser

#Region "Names the callers give the parse routines"

    ' The callers reach the same few routines under many names. Each one here hands over to the routine
    ' whose signature and use it shares: a text, a set of one-character delimiters and a 1-based String
    ' array filled by parse (the return is the field count); a text split on a delimiter of several
    ' characters (parse_delimstring); a text split on white space (parse_removespace); a list of numbers
    ' (parse_getvaluelist); a control name split into prefix and trailing number (parse_trailingnumber).

    Public Function SplitFields(ByVal instring As String, ByVal parsechar As String, ByRef outstring() As String) As Integer
        Return parse(instring, parsechar, outstring)
    End Function

    Public Function ParseString(ByVal instring As String, ByVal parsechar As String, ByRef outstring() As String) As Integer
        Return parse(instring, parsechar, outstring)
    End Function

    Public Function GetDelimitedWords(ByVal instring As String, ByVal parsechar As String, ByRef outstring() As String) As Integer
        Return parse(instring, parsechar, outstring)
    End Function

    Public Function Tally2(ByVal instring As String, ByVal parsechar As String, ByRef outstring() As String) As Integer
        Return parse(instring, parsechar, outstring)
    End Function

    Public Function FindSubStrings(ByVal instring As String, ByVal parsechar As String, ByRef outstring() As String) As Integer
        Return parse(instring, parsechar, outstring)
    End Function

    Public Function DlmCnt(ByVal instring As String, ByVal parsechar As String, ByRef outstring() As String) As Integer
        Return parse(instring, parsechar, outstring)
    End Function

    Public Function Split(ByVal instring As String, ByVal parsechar As String, ByRef outstring() As String) As Integer
        Return parse(instring, parsechar, outstring)
    End Function

    Public Function GetArguments(ByVal instring As String, ByVal parsechar As String, ByRef outstring() As String) As Integer
        Return parse(instring, parsechar, outstring)
    End Function

    Public Function ParseData(ByVal instring As String, ByVal parsechar As String, ByRef outstring() As String) As Integer
        Return parse(instring, parsechar, outstring)
    End Function

    Public Function SelCase(ByVal instring As String, ByVal parsechar As String, ByRef outstring() As String) As Integer
        Return parse(instring, parsechar, outstring)
    End Function

    Public Function GetArrayValues(ByVal instring As String, ByVal parsechar As String, ByRef outstring() As String) As Integer
        Return parse(instring, parsechar, outstring)
    End Function

    Public Function SplitString(ByVal instring As String, ByVal parsechar As String, ByRef outstring() As String) As Integer
        Return parse(instring, parsechar, outstring)
    End Function

    Public Function GetStringListByToken(ByVal instring As String, ByVal parsechar As String, ByRef outstring() As String) As Integer
        Return parse(instring, parsechar, outstring)
    End Function

    Public Function LoadStringArrayH(ByVal instring As String, ByVal parsechar As String, ByRef outstring() As String) As Integer
        Return parse(instring, parsechar, outstring)
    End Function

    Public Function SplitOnDelimiter(ByVal instring As String, ByVal parsechar As String, ByRef outstring() As String) As Integer
        Return parse(instring, parsechar, outstring)
    End Function

    ''' <summary>
    ''' Splits a page-range entry such as "A:C" into its one or two parts (the caller tells a single
    ''' column from a range by the count).
    ''' </summary>
    Public Function SplitPair(ByVal instring As String, ByVal parsechar As String, ByRef outstring() As String) As Integer
        Return parse(instring, parsechar, outstring)
    End Function

    ''' <summary>
    ''' The callers split path names on "\" and list entries on " - ", so the delimiter is taken as
    ''' one string of any length.
    ''' </summary>
    Public Function SplitText(ByVal instring As String, ByVal parsechar As String, ByRef outstring() As String) As Integer
        Return parse_delimstring(instring, parsechar, outstring)
    End Function

    Public Function SplitWords(ByVal instring As String, ByRef outstring() As String) As Integer
        Return parse_removespace(instring, outstring)
    End Function

    Public Function ParseWordsInString(ByVal instring As String, ByRef outstring() As String) As Integer
        Return parse_removespace(instring, outstring)
    End Function

    Public Function NumberOfParameters(ByVal instring As String, ByRef outstring() As String) As Integer
        Return parse_removespace(instring, outstring)
    End Function

    ''' <summary>
    ''' Splits a list of page ranges on commas, after the caller has mapped the other separators onto
    ''' the comma. The return is the number of entries (empty ones included).
    ''' </summary>
    Public Function SplitList(ByVal instring As String, ByRef outstring() As String) As Integer
        Return parse(instring, ",", outstring)
    End Function

    Public Function ParseNumbers(ByRef op As Integer, ByRef instring As String, ByRef value() As Double) As Integer
        Return parse_getvaluelist(op, instring, value)
    End Function

    Public Sub SplitControlName(ByRef instring As String, ByRef prefix As String, ByRef number As Integer)
        parse_trailingnumber(instring, prefix, number)
    End Sub

    ''' <summary>
    ''' The index at the end of a control's name ("Label12" gives 12, a name without digits 0).
    ''' </summary>
    Public Function GetIndexFromName(ByVal name As String) As Integer
        Dim prefix As String = ""
        Dim number As Integer
        parse_trailingnumber(name, prefix, number)
        Return number
    End Function

    Public Function GetControlIndex(ByVal name As String) As Integer
        Return GetIndexFromName(name)
    End Function

    Public Function GetNameIndex(ByVal name As String) As Integer
        Return GetIndexFromName(name)
    End Function

#End Region

#Region "Number lists with limits"

    ''' <summary>
    ''' Reads a list of numbers split on any character of parsechar. Each entry that is a number from
    ''' minv to maxv goes into value (1-based, value(0) unused) and count is their number; the entries
    ''' that are not numbers or lie outside the limits are collected in badtext, separated by spaces,
    ''' so the caller can name them. Empty entries are skipped.
    ''' </summary>
    Public Sub ParseNumbersInRange(ByVal instring As String, ByVal parsechar As String, ByVal minv As Double, ByVal maxv As Double, ByRef count As Integer, ByRef value() As Double, ByRef badtext As String)
        Dim fields() As String = Nothing
        Dim n As Integer
        Dim i As Integer
        Dim entry As String
        Dim number As Double
        Dim rterror As Integer
        count = 0
        badtext = ""
        If Len(Trim(instring)) = 0 Then
            ReDim value(1)
            Return
        End If
        n = parse(instring, parsechar, fields)
        ReDim value(n + 1)
        For i = 1 To n
            entry = Trim(fields(i))
            If Len(entry) > 0 Then
                NumericHelpers.GetNumberOrDefault(entry, number, rterror)
                If rterror = 0 AndAlso number >= minv AndAlso number <= maxv Then
                    count += 1
                    value(count) = number
                Else
                    badtext = If(Len(badtext) > 0, badtext & " " & entry, entry)
                End If
            End If
        Next
    End Sub

    Public Sub ParseValues(ByVal instring As String, ByVal parsechar As String, ByVal minv As Double, ByVal maxv As Double, ByRef count As Integer, ByRef value() As Double, ByRef badtext As String)
        ParseNumbersInRange(instring, parsechar, minv, maxv, count, value, badtext)
    End Sub

    Public Sub ParseNumberList(ByVal instring As String, ByVal parsechar As String, ByVal minv As Double, ByVal maxv As Double, ByRef count As Integer, ByRef value() As Double, ByRef badtext As String)
        ParseNumbersInRange(instring, parsechar, minv, maxv, count, value, badtext)
    End Sub

    ''' <summary>
    ''' The line starts with its keyword; the keyword's entry is not a number and lands in badtext, so
    ''' count holds only the numbers after it.
    ''' </summary>
    Public Sub ParseValuesAfterKeyword(ByVal instring As String, ByVal parsechar As String, ByVal minv As Double, ByVal maxv As Double, ByRef count As Integer, ByRef value() As Double, ByRef badtext As String)
        ParseNumbersInRange(instring, parsechar, minv, maxv, count, value, badtext)
    End Sub

    ''' <summary>
    ''' Finds the column named by name (upper case) in the sheet's column letters and puts its
    ''' position into column; a name not in the list gives -1. column keeps the caller's default when
    ''' name is empty.
    ''' </summary>
    Public Sub ResolveColumn(ByRef letters() As String, ByRef column As Integer, ByRef name As String)
        If Len(name) = 0 Then Return
        column = -1
        If letters Is Nothing Then Return
        For i As Integer = 0 To UBound(letters)
            If letters(i) IsNot Nothing AndAlso UCase(Trim(letters(i))) = name Then
                column = i
                Return
            End If
        Next
    End Sub

#End Region

End Module
