Partial Module TextFormatter

    ''' <summary>
    ''' Builds the number format of one report column from its panel setting. A numeric setting
    ''' is a number of decimal places; an empty setting takes fallbackPlaces instead; any other
    ''' text is already a format pattern and is returned as it is. Places give "0" for none and
    ''' "0.00…" (one 0 a place, at most 15) otherwise. FormatWithPattern applies the result.
    ''' </summary>
    Public Function BuildNumberFormat(ByVal setting As Object, ByVal fallbackPlaces As Double) As String
        Dim places As Double
        If setting Is Nothing OrElse (TypeOf setting Is String AndAlso CStr(setting).Trim().Length = 0) Then
            places = fallbackPlaces
        ElseIf IsNumeric(setting) Then
            places = CDbl(setting)
        Else
            Return CStr(setting)
        End If
        Dim count As Integer = CInt(Math.Max(0, Math.Min(15, Math.Round(places))))
        If count = 0 Then Return "0"
        Return "0." & New String("0"c, count)
    End Function

    ''' <summary>
    ''' Formats a value with a format pattern (VB Format). Numbers, including numeric text, are
    ''' formatted as Double; Nothing gives "" and other values their text. An empty pattern gives
    ''' the value's plain text.
    ''' </summary>
    Public Function FormatWithPattern(ByVal value As Object, ByVal pattern As String) As String
        If value Is Nothing Then Return ""
        If Not IsNumeric(value) Then Return CStr(value)
        If pattern Is Nothing OrElse pattern.Length = 0 Then Return CStr(CDbl(value))
        Return Format(CDbl(value), pattern)
    End Function

    ''' <summary>FormatValue given a format pattern in place of decimals (ChiSquareFrm passes NumberFormats(6)).</summary>
    Public Function FormatValue(ByVal value As Object, ByVal pattern As String) As String
        Return FormatWithPattern(value, pattern)
    End Function

    ''' <summary>Replaces every find in text by replacement, in place (binary compare).</summary>
    Public Sub ReplaceInPlace(ByRef text As String, ByVal find As String, ByVal replacement As String)
        Dim compareMode As Integer = ConstantTable2.ConstantHashValue(0)
        text = ReplaceWithCompareMode(compareMode, text, find, replacement)
    End Sub

    ''' <summary>
    ''' Splits an axis label into two lines. With a separator the label is cut at its first
    ''' occurrence (SplitAroundFirst: the part before goes to line1, the rest to line2); without
    ''' one the label is cut near its middle (SplitIntoHeadAndTail).
    ''' </summary>
    Public Sub SplitLabel(ByVal separator As String, ByVal label As String, ByRef line1 As String, ByRef line2 As String)
        If Len(separator) > 0 AndAlso InStr(label, separator) > 0 Then
            SplitAroundFirst(label, separator, line1, line2)
        Else
            Dim text As Object = label, tail As Object = Nothing, head As Object = Nothing
            SplitIntoHeadAndTail(text, tail, head)
            line1 = If(head Is Nothing, "", CStr(head))
            line2 = If(tail Is Nothing, "", CStr(tail))
        End If
    End Sub

    ''' <summary>
    ''' Fits the group-name list of a plot to its group count: names 0 .. numGroups are kept
    ''' (missing ones become ""), slots past numGroups are dropped.
    ''' </summary>
    Public Sub NumGroups3(ByVal numGroups As Integer, ByRef groupNames() As String)
        If numGroups < 0 Then numGroups = 0
        If groupNames Is Nothing Then
            ReDim groupNames(numGroups)
        ElseIf groupNames.GetUpperBound(0) <> numGroups Then
            ReDim Preserve groupNames(numGroups)
        End If
        For i As Integer = 0 To numGroups
            If groupNames(i) Is Nothing Then groupNames(i) = ""
        Next
    End Sub

    ''' <summary>
    ''' Formats a value with at least the decimals of lowPattern and at most those of
    ''' highPattern: the value is formatted with highPattern and trailing zeros past the
    ''' lowPattern places are dropped (with the decimal point when none is left). Values that are
    ''' not numbers are formatted as FormatWithPattern does.
    ''' </summary>
    Public Function FormatRangeWithPattern(ByVal value As Object, ByVal lowPattern As String, ByVal highPattern As String) As String
        Dim text As String = FormatWithPattern(value, highPattern)
        If value Is Nothing OrElse Not IsNumeric(value) Then Return text
        Dim separator As String = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        Dim point As Integer = text.IndexOf(separator, StringComparison.Ordinal)
        If point < 0 Then Return text
        Dim lowPlaces As Integer = 0
        Dim lowPoint As Integer = If(lowPattern, "").IndexOf("."c)
        If lowPoint >= 0 Then lowPlaces = lowPattern.Length - lowPoint - 1
        Dim keep As Integer = point + separator.Length + lowPlaces
        Dim last As Integer = text.Length
        While last > keep AndAlso text(last - 1) = "0"c
            last -= 1
        End While
        If last = point + separator.Length Then last = point
        Return text.Substring(0, last)
    End Function

End Module
