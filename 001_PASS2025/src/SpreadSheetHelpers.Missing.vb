Imports FarPoint.Win.Spread

''' <summary>
''' Cell tests and set-ups the grid pieces call on SpreadSheetHelpers.
''' </summary>
Partial Friend Module SpreadSheetHelpers

    ''' <summary>
    ''' True when the cell at row, column (0-based) holds nothing or only blanks, or lies outside the
    ''' sheet, so a scan running off the end meets an empty cell.
    ''' </summary>
    Public Function IsCellEmpty(ByVal sheet As SheetView, ByVal row As Integer, ByVal column As Integer) As Boolean
        If sheet Is Nothing Then Return True
        If row < 0 OrElse column < 0 OrElse row >= sheet.RowCount OrElse column >= sheet.ColumnCount Then Return True
        Dim value As Object = sheet.GetValue(row, column)
        Return value Is Nothing OrElse Len(Trim(CStr(value))) = 0
    End Function

    ''' <summary>Installs the edited key and action maps on the spread.</summary>
    Public Sub ApplyKeyMaps(ByVal spread As FpSpread, ByVal inputMap As InputMap, ByVal actionMap As ActionMap)
        If spread Is Nothing Then Return
        spread.SetInputMap(CType(ConstantTable2.ConstantHashValue(0), InputMapMode), inputMap)
        spread.SetActionMap(actionMap)
    End Sub

    ''' <summary>
    ''' The value as it is stored in a cell: text that reads as a number is stored as the number,
    ''' blank text as nothing, anything else as given.
    ''' </summary>
    Public Function FormatCellValue(ByVal value As Object, ByVal mode As Integer) As Object
        If value Is Nothing Then Return Nothing
        If TypeOf value Is String Then
            Dim text As String = Trim(CStr(value))
            If Len(text) = 0 Then Return Nothing
            If IsNumeric(text) Then Return CDbl(text)
            Return value
        End If
        Return value
    End Function

    ''' <summary>
    ''' Builds a cell style from a number format text: the text itself, the number of decimals it
    ''' asks for ("0.000" gives 3; a format without a decimal point gives 0, "General" -1), default
    ''' colours and no conditional rules.
    ''' </summary>
    Public Sub BuildFormatStyle(ByVal formatText As String, ByRef style As SpreadFormats.RuleStyle)
        style.FormatText = formatText
        style.BackColor = Color.Empty
        style.ForeColor = Color.Empty
        style.Rules = New SpreadFormats.ConditionalRule(-1) {}
        If formatText Is Nothing OrElse String.Equals(Trim(formatText), "General", StringComparison.OrdinalIgnoreCase) Then
            style.Precision = -1
            Return
        End If
        Dim point As Integer = InStr(formatText, ".")
        If point = 0 Then
            style.Precision = 0
            Return
        End If
        Dim decimals As Integer = 0
        For i As Integer = point + 1 To Len(formatText)
            Dim ch As String = Mid(formatText, i, 1)
            If ch = "0" OrElse ch = "#" Then decimals += 1 Else Exit For
        Next
        style.Precision = decimals
    End Sub

    ''' <summary>
    ''' True when a cell value meets a conditional rule: a number (numeric text included) compared
    ''' with Value1 by Operator1; Between and NotBetween take the range Value1 to Value2 (either
    ''' order, ends included). A value that is not a number meets no rule.
    ''' </summary>
    Public Function MatchesEntry(ByVal value As Object, ByVal entry As SpreadFormats.ConditionalRule) As Boolean
        If value Is Nothing OrElse Not IsNumeric(value) Then Return False
        Dim v As Double = CDbl(value)
        Dim low As Double = Math.Min(entry.Value1, entry.Value2)
        Dim high As Double = Math.Max(entry.Value1, entry.Value2)
        Select Case entry.Operator1
            Case FarPoint.Win.Spread.ComparisonOperator.EqualTo : Return v = entry.Value1
            Case FarPoint.Win.Spread.ComparisonOperator.NotEqualTo : Return v <> entry.Value1
            Case FarPoint.Win.Spread.ComparisonOperator.GreaterThan : Return v > entry.Value1
            Case FarPoint.Win.Spread.ComparisonOperator.GreaterThanOrEqualTo : Return v >= entry.Value1
            Case FarPoint.Win.Spread.ComparisonOperator.LessThan : Return v < entry.Value1
            Case FarPoint.Win.Spread.ComparisonOperator.LessThanOrEqualTo : Return v <= entry.Value1
            Case FarPoint.Win.Spread.ComparisonOperator.Between : Return v >= low AndAlso v <= high
            Case FarPoint.Win.Spread.ComparisonOperator.NotBetween : Return v < low OrElse v > high
        End Select
        Return False
    End Function

End Module
