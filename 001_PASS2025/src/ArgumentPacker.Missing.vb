Partial Module ArgumentPacker

    ''' <summary>
    ''' Joins a value to its format code. Code 0 (what nearly every caller passes) keeps the value as
    ''' it is, so the report later formats it by its column settings. A positive code is a number of
    ''' decimal places (AddSubheading1Indexed passes "places" here): a numeric value is then turned into
    ''' text with that many decimals. Non-numeric values and negative codes are returned unchanged.
    ''' </summary>
    Public Function FormatWithCode(ByVal value As Object, ByVal code As Integer) As Object
        If code <= 0 OrElse value Is Nothing Then Return value
        If TypeOf value Is String OrElse Not IsNumeric(value) Then Return value
        Return CDbl(value).ToString("F" & CStr(code), Globalization.CultureInfo.CurrentCulture)
    End Function

    ''' <summary>
    ''' Appends one row to the report table held in header.AutoReport. values is one-based (slot 0 is
    ''' the Nothing placeholder the Pack routines put there); slot k goes to column k. A non-empty
    ''' rowLabel is written into column 0, the column the one-based layout leaves free. rowFormat,
    ''' when not 0, is stored as the decimal format of every column of this row that has none yet.
    ''' </summary>
    Public Sub AppendTableRow(ByVal values() As Object, ByRef header As PassStructures.HeType, Optional ByVal rowLabel As String = "", Optional ByVal rowFormat As Integer = 0)
        If values Is Nothing Then Exit Sub
        Dim lastCol As Integer = values.GetUpperBound(0)
        With header.AutoReport
            .NumRows += 1
            Dim cols As Integer = Math.Max(lastCol, .NumColumns)
            If .TableData Is Nothing Then
                ReDim .TableData(.NumRows, cols)
            ElseIf .TableData.GetUpperBound(0) < .NumRows OrElse .TableData.GetUpperBound(1) < cols Then
                Dim grown(Math.Max(.NumRows, .TableData.GetUpperBound(0)), Math.Max(cols, .TableData.GetUpperBound(1))) As Object
                For r As Integer = 0 To .TableData.GetUpperBound(0)
                    For c As Integer = 0 To .TableData.GetUpperBound(1)
                        grown(r, c) = .TableData(r, c)
                    Next
                Next
                .TableData = grown
            End If
            For c As Integer = 1 To lastCol
                .TableData(.NumRows, c) = values(c)
            Next
            If rowLabel <> "" Then .TableData(.NumRows, 0) = rowLabel
            If lastCol > .NumColumns Then .NumColumns = lastCol
            If rowFormat <> 0 Then
                If .AutoDecimalFormat Is Nothing OrElse .AutoDecimalFormat.GetUpperBound(0) < .NumColumns Then ReDim Preserve .AutoDecimalFormat(.NumColumns)
                For c As Integer = 1 To lastCol
                    If .AutoDecimalFormat(c) = 0 Then .AutoDecimalFormat(c) = rowFormat
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' Adds one row of column titles: titles(k), already joined to their codes through FormatWithCode, go to
    ''' column k of a new title row. The family AddColumnTitlesOne .. AddColumnTitlesTwentyOne below takes 1 .. 21 (title, code) pairs;
    ''' DispatchCall picks the member by the number of titles.
    ''' </summary>
    Private Sub AddColumnTitleRow(ByVal titles() As Object, ByRef header As PassStructures.HeType)
        Dim lastCol As Integer = titles.GetUpperBound(0)
        With header.AutoReport
            .NumColumnTitleRows += 1
            Dim cols As Integer = Math.Max(lastCol, .NumColumns)
            If .ColumnTitles Is Nothing Then
                ReDim .ColumnTitles(.NumColumnTitleRows, cols)
            ElseIf .ColumnTitles.GetUpperBound(0) < .NumColumnTitleRows OrElse .ColumnTitles.GetUpperBound(1) < cols Then
                Dim grown(Math.Max(.NumColumnTitleRows, .ColumnTitles.GetUpperBound(0)), Math.Max(cols, .ColumnTitles.GetUpperBound(1))) As Object
                For r As Integer = 0 To .ColumnTitles.GetUpperBound(0)
                    For c As Integer = 0 To .ColumnTitles.GetUpperBound(1)
                        grown(r, c) = .ColumnTitles(r, c)
                    Next
                Next
                .ColumnTitles = grown
            End If
            For c As Integer = 1 To lastCol
                .ColumnTitles(.NumColumnTitleRows, c) = titles(c)
            Next
            If lastCol > .NumColumns Then .NumColumns = lastCol
        End With
    End Sub

    ''' <summary>Column-title row of 1 (title, code) pair.</summary>
    Public Sub AddColumnTitlesOne(ByVal title1 As Object, ByVal code1 As Integer, ByRef header As PassStructures.HeType)
        AddColumnTitleRow(New Object() {Nothing, FormatWithCode(title1, code1)}, header)
    End Sub

    ''' <summary>Column-title row of 2 (title, code) pairs.</summary>
    Public Sub AddColumnTitlesTwo(ByVal title1 As Object, ByVal code1 As Integer, ByVal title2 As Object, ByVal code2 As Integer, ByRef header As PassStructures.HeType)
        AddColumnTitleRow(New Object() {Nothing, FormatWithCode(title1, code1), FormatWithCode(title2, code2)}, header)
    End Sub

    ''' <summary>Column-title row of 3 (title, code) pairs.</summary>
    Public Sub AddColumnTitlesThree(ByVal title1 As Object, ByVal code1 As Integer, ByVal title2 As Object, ByVal code2 As Integer, ByVal title3 As Object, ByVal code3 As Integer, ByRef header As PassStructures.HeType)
        AddColumnTitleRow(New Object() {Nothing, FormatWithCode(title1, code1), FormatWithCode(title2, code2), FormatWithCode(title3, code3)}, header)
    End Sub

    ''' <summary>Column-title row of 4 (title, code) pairs.</summary>
    Public Sub AddColumnTitlesFour(ByVal title1 As Object, ByVal code1 As Integer, ByVal title2 As Object, ByVal code2 As Integer, ByVal title3 As Object, ByVal code3 As Integer, ByVal title4 As Object, ByVal code4 As Integer, ByRef header As PassStructures.HeType)
        AddColumnTitleRow(New Object() {Nothing, FormatWithCode(title1, code1), FormatWithCode(title2, code2), FormatWithCode(title3, code3), FormatWithCode(title4, code4)}, header)
    End Sub

    ''' <summary>Column-title row of 5 (title, code) pairs.</summary>
    Public Sub AddColumnTitlesFive(ByVal title1 As Object, ByVal code1 As Integer, ByVal title2 As Object, ByVal code2 As Integer, ByVal title3 As Object, ByVal code3 As Integer, ByVal title4 As Object, ByVal code4 As Integer, ByVal title5 As Object, ByVal code5 As Integer, ByRef header As PassStructures.HeType)
        AddColumnTitleRow(New Object() {Nothing, FormatWithCode(title1, code1), FormatWithCode(title2, code2), FormatWithCode(title3, code3), FormatWithCode(title4, code4), FormatWithCode(title5, code5)}, header)
    End Sub

    ''' <summary>Column-title row of 6 (title, code) pairs.</summary>
    Public Sub AddColumnTitlesSix(ByVal title1 As Object, ByVal code1 As Integer, ByVal title2 As Object, ByVal code2 As Integer, ByVal title3 As Object, ByVal code3 As Integer, ByVal title4 As Object, ByVal code4 As Integer, ByVal title5 As Object, ByVal code5 As Integer, ByVal title6 As Object, ByVal code6 As Integer, ByRef header As PassStructures.HeType)
        AddColumnTitleRow(New Object() {Nothing, FormatWithCode(title1, code1), FormatWithCode(title2, code2), FormatWithCode(title3, code3), FormatWithCode(title4, code4), FormatWithCode(title5, code5), FormatWithCode(title6, code6)}, header)
    End Sub

    ''' <summary>Column-title row of 7 (title, code) pairs.</summary>
    Public Sub AddColumnTitlesSeven(ByVal title1 As Object, ByVal code1 As Integer, ByVal title2 As Object, ByVal code2 As Integer, ByVal title3 As Object, ByVal code3 As Integer, ByVal title4 As Object, ByVal code4 As Integer, ByVal title5 As Object, ByVal code5 As Integer, ByVal title6 As Object, ByVal code6 As Integer, ByVal title7 As Object, ByVal code7 As Integer, ByRef header As PassStructures.HeType)
        AddColumnTitleRow(New Object() {Nothing, FormatWithCode(title1, code1), FormatWithCode(title2, code2), FormatWithCode(title3, code3), FormatWithCode(title4, code4), FormatWithCode(title5, code5), FormatWithCode(title6, code6), FormatWithCode(title7, code7)}, header)
    End Sub

    ''' <summary>Column-title row of 8 (title, code) pairs.</summary>
    Public Sub AddColumnTitlesEight(ByVal title1 As Object, ByVal code1 As Integer, ByVal title2 As Object, ByVal code2 As Integer, ByVal title3 As Object, ByVal code3 As Integer, ByVal title4 As Object, ByVal code4 As Integer, ByVal title5 As Object, ByVal code5 As Integer, ByVal title6 As Object, ByVal code6 As Integer, ByVal title7 As Object, ByVal code7 As Integer, ByVal title8 As Object, ByVal code8 As Integer, ByRef header As PassStructures.HeType)
        AddColumnTitleRow(New Object() {Nothing, FormatWithCode(title1, code1), FormatWithCode(title2, code2), FormatWithCode(title3, code3), FormatWithCode(title4, code4), FormatWithCode(title5, code5), FormatWithCode(title6, code6), FormatWithCode(title7, code7), FormatWithCode(title8, code8)}, header)
    End Sub

    ''' <summary>Column-title row of 9 (title, code) pairs.</summary>
    Public Sub AddColumnTitlesNine(ByVal title1 As Object, ByVal code1 As Integer, ByVal title2 As Object, ByVal code2 As Integer, ByVal title3 As Object, ByVal code3 As Integer, ByVal title4 As Object, ByVal code4 As Integer, ByVal title5 As Object, ByVal code5 As Integer, ByVal title6 As Object, ByVal code6 As Integer, ByVal title7 As Object, ByVal code7 As Integer, ByVal title8 As Object, ByVal code8 As Integer, ByVal title9 As Object, ByVal code9 As Integer, ByRef header As PassStructures.HeType)
        AddColumnTitleRow(New Object() {Nothing, FormatWithCode(title1, code1), FormatWithCode(title2, code2), FormatWithCode(title3, code3), FormatWithCode(title4, code4), FormatWithCode(title5, code5), FormatWithCode(title6, code6), FormatWithCode(title7, code7), FormatWithCode(title8, code8), FormatWithCode(title9, code9)}, header)
    End Sub

    ''' <summary>Column-title row of 10 (title, code) pairs.</summary>
    Public Sub AddColumnTitlesTen(ByVal title1 As Object, ByVal code1 As Integer, ByVal title2 As Object, ByVal code2 As Integer, ByVal title3 As Object, ByVal code3 As Integer, ByVal title4 As Object, ByVal code4 As Integer, ByVal title5 As Object, ByVal code5 As Integer, ByVal title6 As Object, ByVal code6 As Integer, ByVal title7 As Object, ByVal code7 As Integer, ByVal title8 As Object, ByVal code8 As Integer, ByVal title9 As Object, ByVal code9 As Integer, ByVal title10 As Object, ByVal code10 As Integer, ByRef header As PassStructures.HeType)
        AddColumnTitleRow(New Object() {Nothing, FormatWithCode(title1, code1), FormatWithCode(title2, code2), FormatWithCode(title3, code3), FormatWithCode(title4, code4), FormatWithCode(title5, code5), FormatWithCode(title6, code6), FormatWithCode(title7, code7), FormatWithCode(title8, code8), FormatWithCode(title9, code9), FormatWithCode(title10, code10)}, header)
    End Sub

    ''' <summary>Column-title row of 11 (title, code) pairs.</summary>
    Public Sub AddColumnTitlesEleven(ByVal title1 As Object, ByVal code1 As Integer, ByVal title2 As Object, ByVal code2 As Integer, ByVal title3 As Object, ByVal code3 As Integer, ByVal title4 As Object, ByVal code4 As Integer, ByVal title5 As Object, ByVal code5 As Integer, ByVal title6 As Object, ByVal code6 As Integer, ByVal title7 As Object, ByVal code7 As Integer, ByVal title8 As Object, ByVal code8 As Integer, ByVal title9 As Object, ByVal code9 As Integer, ByVal title10 As Object, ByVal code10 As Integer, ByVal title11 As Object, ByVal code11 As Integer, ByRef header As PassStructures.HeType)
        AddColumnTitleRow(New Object() {Nothing, FormatWithCode(title1, code1), FormatWithCode(title2, code2), FormatWithCode(title3, code3), FormatWithCode(title4, code4), FormatWithCode(title5, code5), FormatWithCode(title6, code6), FormatWithCode(title7, code7), FormatWithCode(title8, code8), FormatWithCode(title9, code9), FormatWithCode(title10, code10), FormatWithCode(title11, code11)}, header)
    End Sub

    ''' <summary>Column-title row of 12 (title, code) pairs.</summary>
    Public Sub AddColumnTitlesTwelve(ByVal title1 As Object, ByVal code1 As Integer, ByVal title2 As Object, ByVal code2 As Integer, ByVal title3 As Object, ByVal code3 As Integer, ByVal title4 As Object, ByVal code4 As Integer, ByVal title5 As Object, ByVal code5 As Integer, ByVal title6 As Object, ByVal code6 As Integer, ByVal title7 As Object, ByVal code7 As Integer, ByVal title8 As Object, ByVal code8 As Integer, ByVal title9 As Object, ByVal code9 As Integer, ByVal title10 As Object, ByVal code10 As Integer, ByVal title11 As Object, ByVal code11 As Integer, ByVal title12 As Object, ByVal code12 As Integer, ByRef header As PassStructures.HeType)
        AddColumnTitleRow(New Object() {Nothing, FormatWithCode(title1, code1), FormatWithCode(title2, code2), FormatWithCode(title3, code3), FormatWithCode(title4, code4), FormatWithCode(title5, code5), FormatWithCode(title6, code6), FormatWithCode(title7, code7), FormatWithCode(title8, code8), FormatWithCode(title9, code9), FormatWithCode(title10, code10), FormatWithCode(title11, code11), FormatWithCode(title12, code12)}, header)
    End Sub

    ''' <summary>Column-title row of 13 (title, code) pairs.</summary>
    Public Sub AddColumnTitlesThirteen(ByVal title1 As Object, ByVal code1 As Integer, ByVal title2 As Object, ByVal code2 As Integer, ByVal title3 As Object, ByVal code3 As Integer, ByVal title4 As Object, ByVal code4 As Integer, ByVal title5 As Object, ByVal code5 As Integer, ByVal title6 As Object, ByVal code6 As Integer, ByVal title7 As Object, ByVal code7 As Integer, ByVal title8 As Object, ByVal code8 As Integer, ByVal title9 As Object, ByVal code9 As Integer, ByVal title10 As Object, ByVal code10 As Integer, ByVal title11 As Object, ByVal code11 As Integer, ByVal title12 As Object, ByVal code12 As Integer, ByVal title13 As Object, ByVal code13 As Integer, ByRef header As PassStructures.HeType)
        AddColumnTitleRow(New Object() {Nothing, FormatWithCode(title1, code1), FormatWithCode(title2, code2), FormatWithCode(title3, code3), FormatWithCode(title4, code4), FormatWithCode(title5, code5), FormatWithCode(title6, code6), FormatWithCode(title7, code7), FormatWithCode(title8, code8), FormatWithCode(title9, code9), FormatWithCode(title10, code10), FormatWithCode(title11, code11), FormatWithCode(title12, code12), FormatWithCode(title13, code13)}, header)
    End Sub

    ''' <summary>Column-title row of 14 (title, code) pairs.</summary>
    Public Sub AddColumnTitlesFourteen(ByVal title1 As Object, ByVal code1 As Integer, ByVal title2 As Object, ByVal code2 As Integer, ByVal title3 As Object, ByVal code3 As Integer, ByVal title4 As Object, ByVal code4 As Integer, ByVal title5 As Object, ByVal code5 As Integer, ByVal title6 As Object, ByVal code6 As Integer, ByVal title7 As Object, ByVal code7 As Integer, ByVal title8 As Object, ByVal code8 As Integer, ByVal title9 As Object, ByVal code9 As Integer, ByVal title10 As Object, ByVal code10 As Integer, ByVal title11 As Object, ByVal code11 As Integer, ByVal title12 As Object, ByVal code12 As Integer, ByVal title13 As Object, ByVal code13 As Integer, ByVal title14 As Object, ByVal code14 As Integer, ByRef header As PassStructures.HeType)
        AddColumnTitleRow(New Object() {Nothing, FormatWithCode(title1, code1), FormatWithCode(title2, code2), FormatWithCode(title3, code3), FormatWithCode(title4, code4), FormatWithCode(title5, code5), FormatWithCode(title6, code6), FormatWithCode(title7, code7), FormatWithCode(title8, code8), FormatWithCode(title9, code9), FormatWithCode(title10, code10), FormatWithCode(title11, code11), FormatWithCode(title12, code12), FormatWithCode(title13, code13), FormatWithCode(title14, code14)}, header)
    End Sub

    ''' <summary>Column-title row of 15 (title, code) pairs.</summary>
    Public Sub AddColumnTitlesFifteen(ByVal title1 As Object, ByVal code1 As Integer, ByVal title2 As Object, ByVal code2 As Integer, ByVal title3 As Object, ByVal code3 As Integer, ByVal title4 As Object, ByVal code4 As Integer, ByVal title5 As Object, ByVal code5 As Integer, ByVal title6 As Object, ByVal code6 As Integer, ByVal title7 As Object, ByVal code7 As Integer, ByVal title8 As Object, ByVal code8 As Integer, ByVal title9 As Object, ByVal code9 As Integer, ByVal title10 As Object, ByVal code10 As Integer, ByVal title11 As Object, ByVal code11 As Integer, ByVal title12 As Object, ByVal code12 As Integer, ByVal title13 As Object, ByVal code13 As Integer, ByVal title14 As Object, ByVal code14 As Integer, ByVal title15 As Object, ByVal code15 As Integer, ByRef header As PassStructures.HeType)
        AddColumnTitleRow(New Object() {Nothing, FormatWithCode(title1, code1), FormatWithCode(title2, code2), FormatWithCode(title3, code3), FormatWithCode(title4, code4), FormatWithCode(title5, code5), FormatWithCode(title6, code6), FormatWithCode(title7, code7), FormatWithCode(title8, code8), FormatWithCode(title9, code9), FormatWithCode(title10, code10), FormatWithCode(title11, code11), FormatWithCode(title12, code12), FormatWithCode(title13, code13), FormatWithCode(title14, code14), FormatWithCode(title15, code15)}, header)
    End Sub

    ''' <summary>Column-title row of 16 (title, code) pairs.</summary>
    Public Sub AddColumnTitlesSixteen(ByVal title1 As Object, ByVal code1 As Integer, ByVal title2 As Object, ByVal code2 As Integer, ByVal title3 As Object, ByVal code3 As Integer, ByVal title4 As Object, ByVal code4 As Integer, ByVal title5 As Object, ByVal code5 As Integer, ByVal title6 As Object, ByVal code6 As Integer, ByVal title7 As Object, ByVal code7 As Integer, ByVal title8 As Object, ByVal code8 As Integer, ByVal title9 As Object, ByVal code9 As Integer, ByVal title10 As Object, ByVal code10 As Integer, ByVal title11 As Object, ByVal code11 As Integer, ByVal title12 As Object, ByVal code12 As Integer, ByVal title13 As Object, ByVal code13 As Integer, ByVal title14 As Object, ByVal code14 As Integer, ByVal title15 As Object, ByVal code15 As Integer, ByVal title16 As Object, ByVal code16 As Integer, ByRef header As PassStructures.HeType)
        AddColumnTitleRow(New Object() {Nothing, FormatWithCode(title1, code1), FormatWithCode(title2, code2), FormatWithCode(title3, code3), FormatWithCode(title4, code4), FormatWithCode(title5, code5), FormatWithCode(title6, code6), FormatWithCode(title7, code7), FormatWithCode(title8, code8), FormatWithCode(title9, code9), FormatWithCode(title10, code10), FormatWithCode(title11, code11), FormatWithCode(title12, code12), FormatWithCode(title13, code13), FormatWithCode(title14, code14), FormatWithCode(title15, code15), FormatWithCode(title16, code16)}, header)
    End Sub

    ''' <summary>Column-title row of 17 (title, code) pairs.</summary>
    Public Sub AddColumnTitlesSeventeen(ByVal title1 As Object, ByVal code1 As Integer, ByVal title2 As Object, ByVal code2 As Integer, ByVal title3 As Object, ByVal code3 As Integer, ByVal title4 As Object, ByVal code4 As Integer, ByVal title5 As Object, ByVal code5 As Integer, ByVal title6 As Object, ByVal code6 As Integer, ByVal title7 As Object, ByVal code7 As Integer, ByVal title8 As Object, ByVal code8 As Integer, ByVal title9 As Object, ByVal code9 As Integer, ByVal title10 As Object, ByVal code10 As Integer, ByVal title11 As Object, ByVal code11 As Integer, ByVal title12 As Object, ByVal code12 As Integer, ByVal title13 As Object, ByVal code13 As Integer, ByVal title14 As Object, ByVal code14 As Integer, ByVal title15 As Object, ByVal code15 As Integer, ByVal title16 As Object, ByVal code16 As Integer, ByVal title17 As Object, ByVal code17 As Integer, ByRef header As PassStructures.HeType)
        AddColumnTitleRow(New Object() {Nothing, FormatWithCode(title1, code1), FormatWithCode(title2, code2), FormatWithCode(title3, code3), FormatWithCode(title4, code4), FormatWithCode(title5, code5), FormatWithCode(title6, code6), FormatWithCode(title7, code7), FormatWithCode(title8, code8), FormatWithCode(title9, code9), FormatWithCode(title10, code10), FormatWithCode(title11, code11), FormatWithCode(title12, code12), FormatWithCode(title13, code13), FormatWithCode(title14, code14), FormatWithCode(title15, code15), FormatWithCode(title16, code16), FormatWithCode(title17, code17)}, header)
    End Sub

    ''' <summary>Column-title row of 18 (title, code) pairs.</summary>
    Public Sub AddColumnTitlesEighteen(ByVal title1 As Object, ByVal code1 As Integer, ByVal title2 As Object, ByVal code2 As Integer, ByVal title3 As Object, ByVal code3 As Integer, ByVal title4 As Object, ByVal code4 As Integer, ByVal title5 As Object, ByVal code5 As Integer, ByVal title6 As Object, ByVal code6 As Integer, ByVal title7 As Object, ByVal code7 As Integer, ByVal title8 As Object, ByVal code8 As Integer, ByVal title9 As Object, ByVal code9 As Integer, ByVal title10 As Object, ByVal code10 As Integer, ByVal title11 As Object, ByVal code11 As Integer, ByVal title12 As Object, ByVal code12 As Integer, ByVal title13 As Object, ByVal code13 As Integer, ByVal title14 As Object, ByVal code14 As Integer, ByVal title15 As Object, ByVal code15 As Integer, ByVal title16 As Object, ByVal code16 As Integer, ByVal title17 As Object, ByVal code17 As Integer, ByVal title18 As Object, ByVal code18 As Integer, ByRef header As PassStructures.HeType)
        AddColumnTitleRow(New Object() {Nothing, FormatWithCode(title1, code1), FormatWithCode(title2, code2), FormatWithCode(title3, code3), FormatWithCode(title4, code4), FormatWithCode(title5, code5), FormatWithCode(title6, code6), FormatWithCode(title7, code7), FormatWithCode(title8, code8), FormatWithCode(title9, code9), FormatWithCode(title10, code10), FormatWithCode(title11, code11), FormatWithCode(title12, code12), FormatWithCode(title13, code13), FormatWithCode(title14, code14), FormatWithCode(title15, code15), FormatWithCode(title16, code16), FormatWithCode(title17, code17), FormatWithCode(title18, code18)}, header)
    End Sub

    ''' <summary>Column-title row of 19 (title, code) pairs.</summary>
    Public Sub AddColumnTitlesNineteen(ByVal title1 As Object, ByVal code1 As Integer, ByVal title2 As Object, ByVal code2 As Integer, ByVal title3 As Object, ByVal code3 As Integer, ByVal title4 As Object, ByVal code4 As Integer, ByVal title5 As Object, ByVal code5 As Integer, ByVal title6 As Object, ByVal code6 As Integer, ByVal title7 As Object, ByVal code7 As Integer, ByVal title8 As Object, ByVal code8 As Integer, ByVal title9 As Object, ByVal code9 As Integer, ByVal title10 As Object, ByVal code10 As Integer, ByVal title11 As Object, ByVal code11 As Integer, ByVal title12 As Object, ByVal code12 As Integer, ByVal title13 As Object, ByVal code13 As Integer, ByVal title14 As Object, ByVal code14 As Integer, ByVal title15 As Object, ByVal code15 As Integer, ByVal title16 As Object, ByVal code16 As Integer, ByVal title17 As Object, ByVal code17 As Integer, ByVal title18 As Object, ByVal code18 As Integer, ByVal title19 As Object, ByVal code19 As Integer, ByRef header As PassStructures.HeType)
        AddColumnTitleRow(New Object() {Nothing, FormatWithCode(title1, code1), FormatWithCode(title2, code2), FormatWithCode(title3, code3), FormatWithCode(title4, code4), FormatWithCode(title5, code5), FormatWithCode(title6, code6), FormatWithCode(title7, code7), FormatWithCode(title8, code8), FormatWithCode(title9, code9), FormatWithCode(title10, code10), FormatWithCode(title11, code11), FormatWithCode(title12, code12), FormatWithCode(title13, code13), FormatWithCode(title14, code14), FormatWithCode(title15, code15), FormatWithCode(title16, code16), FormatWithCode(title17, code17), FormatWithCode(title18, code18), FormatWithCode(title19, code19)}, header)
    End Sub

    ''' <summary>Column-title row of 20 (title, code) pairs.</summary>
    Public Sub AddColumnTitlesTwenty(ByVal title1 As Object, ByVal code1 As Integer, ByVal title2 As Object, ByVal code2 As Integer, ByVal title3 As Object, ByVal code3 As Integer, ByVal title4 As Object, ByVal code4 As Integer, ByVal title5 As Object, ByVal code5 As Integer, ByVal title6 As Object, ByVal code6 As Integer, ByVal title7 As Object, ByVal code7 As Integer, ByVal title8 As Object, ByVal code8 As Integer, ByVal title9 As Object, ByVal code9 As Integer, ByVal title10 As Object, ByVal code10 As Integer, ByVal title11 As Object, ByVal code11 As Integer, ByVal title12 As Object, ByVal code12 As Integer, ByVal title13 As Object, ByVal code13 As Integer, ByVal title14 As Object, ByVal code14 As Integer, ByVal title15 As Object, ByVal code15 As Integer, ByVal title16 As Object, ByVal code16 As Integer, ByVal title17 As Object, ByVal code17 As Integer, ByVal title18 As Object, ByVal code18 As Integer, ByVal title19 As Object, ByVal code19 As Integer, ByVal title20 As Object, ByVal code20 As Integer, ByRef header As PassStructures.HeType)
        AddColumnTitleRow(New Object() {Nothing, FormatWithCode(title1, code1), FormatWithCode(title2, code2), FormatWithCode(title3, code3), FormatWithCode(title4, code4), FormatWithCode(title5, code5), FormatWithCode(title6, code6), FormatWithCode(title7, code7), FormatWithCode(title8, code8), FormatWithCode(title9, code9), FormatWithCode(title10, code10), FormatWithCode(title11, code11), FormatWithCode(title12, code12), FormatWithCode(title13, code13), FormatWithCode(title14, code14), FormatWithCode(title15, code15), FormatWithCode(title16, code16), FormatWithCode(title17, code17), FormatWithCode(title18, code18), FormatWithCode(title19, code19), FormatWithCode(title20, code20)}, header)
    End Sub

    ''' <summary>Column-title row of 21 (title, code) pairs.</summary>
    Public Sub AddColumnTitlesTwentyOne(ByVal title1 As Object, ByVal code1 As Integer, ByVal title2 As Object, ByVal code2 As Integer, ByVal title3 As Object, ByVal code3 As Integer, ByVal title4 As Object, ByVal code4 As Integer, ByVal title5 As Object, ByVal code5 As Integer, ByVal title6 As Object, ByVal code6 As Integer, ByVal title7 As Object, ByVal code7 As Integer, ByVal title8 As Object, ByVal code8 As Integer, ByVal title9 As Object, ByVal code9 As Integer, ByVal title10 As Object, ByVal code10 As Integer, ByVal title11 As Object, ByVal code11 As Integer, ByVal title12 As Object, ByVal code12 As Integer, ByVal title13 As Object, ByVal code13 As Integer, ByVal title14 As Object, ByVal code14 As Integer, ByVal title15 As Object, ByVal code15 As Integer, ByVal title16 As Object, ByVal code16 As Integer, ByVal title17 As Object, ByVal code17 As Integer, ByVal title18 As Object, ByVal code18 As Integer, ByVal title19 As Object, ByVal code19 As Integer, ByVal title20 As Object, ByVal code20 As Integer, ByVal title21 As Object, ByVal code21 As Integer, ByRef header As PassStructures.HeType)
        AddColumnTitleRow(New Object() {Nothing, FormatWithCode(title1, code1), FormatWithCode(title2, code2), FormatWithCode(title3, code3), FormatWithCode(title4, code4), FormatWithCode(title5, code5), FormatWithCode(title6, code6), FormatWithCode(title7, code7), FormatWithCode(title8, code8), FormatWithCode(title9, code9), FormatWithCode(title10, code10), FormatWithCode(title11, code11), FormatWithCode(title12, code12), FormatWithCode(title13, code13), FormatWithCode(title14, code14), FormatWithCode(title15, code15), FormatWithCode(title16, code16), FormatWithCode(title17, code17), FormatWithCode(title18, code18), FormatWithCode(title19, code19), FormatWithCode(title20, code20), FormatWithCode(title21, code21)}, header)
    End Sub

    ' Data rows of (value, code) pairs, continuing PackConvertedOne .. PackConvertedFour: PackConvertedFive .. PackConvertedEleven take
    ' 5 .. 11 pairs (the report files' row writers of those widths are pointed here).
    ''' <summary>5 (value, code) pairs give 5 entries and an array length of 6.</summary>
    Public Sub PackConvertedFive(ByVal value1 As Object, ByVal code1 As Integer, ByVal value2 As Object, ByVal code2 As Integer, ByVal value3 As Object, ByVal code3 As Integer, ByVal value4 As Object, ByVal code4 As Integer, ByVal value5 As Object, ByVal code5 As Integer, ByRef hteIn As PassStructures.HeType, Optional ByVal tcn As String = "", Optional ByVal mdn As Integer = 0)
        AppendTableRow(New Object() {Nothing, FormatWithCode(value1, code1), FormatWithCode(value2, code2), FormatWithCode(value3, code3), FormatWithCode(value4, code4), FormatWithCode(value5, code5)}, hteIn, tcn, mdn)
    End Sub

    ''' <summary>6 (value, code) pairs give 6 entries and an array length of 7.</summary>
    Public Sub PackConvertedSix(ByVal value1 As Object, ByVal code1 As Integer, ByVal value2 As Object, ByVal code2 As Integer, ByVal value3 As Object, ByVal code3 As Integer, ByVal value4 As Object, ByVal code4 As Integer, ByVal value5 As Object, ByVal code5 As Integer, ByVal value6 As Object, ByVal code6 As Integer, ByRef hteIn As PassStructures.HeType, Optional ByVal tcn As String = "", Optional ByVal mdn As Integer = 0)
        AppendTableRow(New Object() {Nothing, FormatWithCode(value1, code1), FormatWithCode(value2, code2), FormatWithCode(value3, code3), FormatWithCode(value4, code4), FormatWithCode(value5, code5), FormatWithCode(value6, code6)}, hteIn, tcn, mdn)
    End Sub

    ''' <summary>7 (value, code) pairs give 7 entries and an array length of 8.</summary>
    Public Sub PackConvertedSeven(ByVal value1 As Object, ByVal code1 As Integer, ByVal value2 As Object, ByVal code2 As Integer, ByVal value3 As Object, ByVal code3 As Integer, ByVal value4 As Object, ByVal code4 As Integer, ByVal value5 As Object, ByVal code5 As Integer, ByVal value6 As Object, ByVal code6 As Integer, ByVal value7 As Object, ByVal code7 As Integer, ByRef hteIn As PassStructures.HeType, Optional ByVal tcn As String = "", Optional ByVal mdn As Integer = 0)
        AppendTableRow(New Object() {Nothing, FormatWithCode(value1, code1), FormatWithCode(value2, code2), FormatWithCode(value3, code3), FormatWithCode(value4, code4), FormatWithCode(value5, code5), FormatWithCode(value6, code6), FormatWithCode(value7, code7)}, hteIn, tcn, mdn)
    End Sub

    ''' <summary>10 (value, code) pairs give 10 entries and an array length of 11.</summary>
    Public Sub PackConvertedTen(ByVal value1 As Object, ByVal code1 As Integer, ByVal value2 As Object, ByVal code2 As Integer, ByVal value3 As Object, ByVal code3 As Integer, ByVal value4 As Object, ByVal code4 As Integer, ByVal value5 As Object, ByVal code5 As Integer, ByVal value6 As Object, ByVal code6 As Integer, ByVal value7 As Object, ByVal code7 As Integer, ByVal value8 As Object, ByVal code8 As Integer, ByVal value9 As Object, ByVal code9 As Integer, ByVal value10 As Object, ByVal code10 As Integer, ByRef hteIn As PassStructures.HeType, Optional ByVal tcn As String = "", Optional ByVal mdn As Integer = 0)
        AppendTableRow(New Object() {Nothing, FormatWithCode(value1, code1), FormatWithCode(value2, code2), FormatWithCode(value3, code3), FormatWithCode(value4, code4), FormatWithCode(value5, code5), FormatWithCode(value6, code6), FormatWithCode(value7, code7), FormatWithCode(value8, code8), FormatWithCode(value9, code9), FormatWithCode(value10, code10)}, hteIn, tcn, mdn)
    End Sub

    ''' <summary>11 (value, code) pairs give 11 entries and an array length of 12.</summary>
    Public Sub PackConvertedEleven(ByVal value1 As Object, ByVal code1 As Integer, ByVal value2 As Object, ByVal code2 As Integer, ByVal value3 As Object, ByVal code3 As Integer, ByVal value4 As Object, ByVal code4 As Integer, ByVal value5 As Object, ByVal code5 As Integer, ByVal value6 As Object, ByVal code6 As Integer, ByVal value7 As Object, ByVal code7 As Integer, ByVal value8 As Object, ByVal code8 As Integer, ByVal value9 As Object, ByVal code9 As Integer, ByVal value10 As Object, ByVal code10 As Integer, ByVal value11 As Object, ByVal code11 As Integer, ByRef hteIn As PassStructures.HeType, Optional ByVal tcn As String = "", Optional ByVal mdn As Integer = 0)
        AppendTableRow(New Object() {Nothing, FormatWithCode(value1, code1), FormatWithCode(value2, code2), FormatWithCode(value3, code3), FormatWithCode(value4, code4), FormatWithCode(value5, code5), FormatWithCode(value6, code6), FormatWithCode(value7, code7), FormatWithCode(value8, code8), FormatWithCode(value9, code9), FormatWithCode(value10, code10), FormatWithCode(value11, code11)}, hteIn, tcn, mdn)
    End Sub

    ''' <summary>
    ''' Writes the plots of one report section. fileNames(1 .. numPlots) are the picture files; each
    ''' existing one is inserted through InsertPictureRecord with sizeMode as its size selector, and
    ''' numAcross pictures share a line. Every inserted plot raises plotCount, records title in
    ''' plotNames(plotCount) (grown when needed) and adds a section entry of kind sectionKind.
    ''' rulers is kept for the caller's layout and is not changed here.
    ''' </summary>
    Public Sub InsertSectionPlots(ByVal numPlots As Integer, ByVal title As String, ByVal sectionKind As Integer, ByVal sizeMode As Integer, ByVal numAcross As Integer,
                    ByVal fileNames() As String, ByRef plotCount As Integer, ByRef plotNames() As String,
                    ByRef rulers() As PassStructures.RulerType, ByRef sections() As PassStructures.SectionListType, ByRef header As PassStructures.HeType)
        If numPlots <= 0 OrElse fileNames Is Nothing Then Exit Sub
        Dim lastEntry As Integer = If(sections Is Nothing, -1, sections.GetUpperBound(0))
        header.NumPicturesAcross = Math.Max(1, numAcross)
        For i As Integer = 1 To Math.Min(numPlots, fileNames.GetUpperBound(0))
            If IsBlank(fileNames(i)) Then Continue For
            header.WmfName = fileNames(i)
            header.AfterLF = If(i Mod header.NumPicturesAcross = 0 OrElse i = numPlots, 1, 0)
            InsertPictureRecord(header, sizeMode)
            plotCount += 1
            If plotNames Is Nothing Then
                ReDim plotNames(plotCount)
            ElseIf plotNames.GetUpperBound(0) < plotCount Then
                ReDim Preserve plotNames(plotCount)
            End If
            plotNames(plotCount) = title
            AddSectionListItem(plotCount, sectionKind, lastEntry, sections)
        Next
    End Sub

    ''' <summary>
    ''' Ends a report table built with the row writers: the first six settings are those of
    ''' InitializeReport (default justification, default decimal format, tree title and its added
    ''' text, title type, precision) and are stored in header.AutoReport before the table is written
    ''' to the output document (title, subheadings, column titles, rows, footers, definitions). The
    ''' thirteen option values after them are taken as given and not interpreted here. The table is
    ''' cleared afterwards, so the next report starts empty.
    ''' </summary>
    Public Sub FinishReportTable(ByRef header As PassStructures.HeType, ByVal defaultColumnJustification As Integer, ByVal defaultAutoDecimalFormat As Integer,
                    ByVal treeReportTitle As String, ByVal treeReportTitleAddText As String, ByVal reportTitleType As Integer,
                    ByVal precision As PASS_2025.Enums._Precision,
                    Optional ByVal option1 As Object = Nothing, Optional ByVal option2 As Object = Nothing, Optional ByVal option3 As Object = Nothing,
                    Optional ByVal option4 As Object = Nothing, Optional ByVal option5 As Object = Nothing, Optional ByVal option6 As Object = Nothing,
                    Optional ByVal option7 As Object = Nothing, Optional ByVal option8 As Object = Nothing, Optional ByVal option9 As Object = Nothing,
                    Optional ByVal option10 As Object = Nothing, Optional ByVal option11 As Object = Nothing, Optional ByVal option12 As Object = Nothing,
                    Optional ByVal option13 As Object = Nothing)
        With header.AutoReport
            .DefaultColumnJustification = defaultColumnJustification
            .DefaultAutoDecimalFormat = defaultAutoDecimalFormat
            If treeReportTitle <> "" Then .TreeReportTitle = treeReportTitle
            If treeReportTitleAddText <> "" Then .TreeReportTitleAddText = treeReportTitleAddText
            .ReportTitleType = reportTitleType
            .Precision = precision
        End With
        WriteAutoReportTable(header.AutoReport)
        header.AutoReport = New AutoReportType
    End Sub

    ''' <summary>
    ''' Writes an AutoReport as tab-separated lines at the end of the output document: the title,
    ''' the subheadings, each column-title row, each table row, then the footers and definitions.
    ''' Numbers take the column's decimal format when it is positive, else up to six decimals.
    ''' </summary>
    Private Sub WriteAutoReportTable(ByVal report As AutoReportType)
        If GlobalState.DocumentView Is Nothing Then Exit Sub
        With report
            If Not IsBlank(.ReportTitle) Then AppendDocumentLine(.ReportTitle)
            If Not IsBlank(.TableSubTitle) Then AppendDocumentLine(.TableSubTitle)
            WriteTextList(.Subheadings1, .NumSubheadings1)
            WriteTextList(.Subheadings2, .NumSubheadings2)
            WriteTextList(.Subheadings3, .NumSubheadings3)
            WriteTextList(.Subheadings4, .NumSubheadings4)
            WriteGrid(.ColumnTitles, .NumColumnTitleRows, .NumColumns, report)
            WriteGrid(.TableData, .NumRows, .NumColumns, report)
            WriteTextList(.BottomInfo1, .NumBottomInfos1)
            WriteTextList(.BottomInfo2, .NumBottomInfos2)
            WriteTextList(.Footers1, .NumFooters1)
            WriteTextList(.Footers2, .NumFooters2)
            WriteTextList(.Footers3, .NumFooters3)
            WriteTextList(.Footers4, .NumFooters4)
            WriteTextList(.Definitions, .NumDefinitions)
        End With
        AppendDocumentLine("")
    End Sub

    Private Sub WriteTextList(ByVal items() As Object, ByVal count As Integer)
        If items Is Nothing Then Exit Sub
        For i As Integer = 1 To Math.Min(count, items.GetUpperBound(0))
            AppendDocumentLine(If(items(i) Is Nothing, "", CStr(items(i))))
        Next
    End Sub

    Private Sub WriteGrid(ByVal grid(,) As Object, ByVal rows As Integer, ByVal cols As Integer, ByVal report As AutoReportType)
        If grid Is Nothing Then Exit Sub
        Dim lastCol As Integer = Math.Min(Math.Max(cols, 1), grid.GetUpperBound(1))
        For r As Integer = 1 To Math.Min(rows, grid.GetUpperBound(0))
            Dim parts As New List(Of String)
            If grid(r, 0) IsNot Nothing Then parts.Add(CStr(grid(r, 0)))
            For c As Integer = 1 To lastCol
                parts.Add(FormatCell(grid(r, c), c, report))
            Next
            AppendDocumentLine(String.Join(vbTab, parts))
        Next
    End Sub

    Private Function FormatCell(ByVal value As Object, ByVal col As Integer, ByVal report As AutoReportType) As String
        If value Is Nothing Then Return ""
        If TypeOf value Is String OrElse Not IsNumeric(value) Then Return CStr(value)
        Dim places As Integer = report.DefaultAutoDecimalFormat
        If report.AutoDecimalFormat IsNot Nothing AndAlso col <= report.AutoDecimalFormat.GetUpperBound(0) AndAlso report.AutoDecimalFormat(col) > 0 Then places = report.AutoDecimalFormat(col)
        If places > 0 Then Return CDbl(value).ToString("F" & CStr(places))
        Return CDbl(value).ToString("0.######")
    End Function

    ''' <summary>Puts the caret at the end of the output document and writes text and a line break.</summary>
    Private Sub AppendDocumentLine(ByVal text As String)
        Dim tc As TXTextControl.TextControl = GlobalState.DocumentView.textControl1
        tc.Selection.Start = tc.Text.Length
        tc.Selection.Length = 0
        tc.Selection.Text = text & vbCrLf
    End Sub

    ''' <summary>True for Nothing, an empty string or one of spaces only.</summary>
    Public Function IsBlank(ByVal text As String) As Boolean
        Return text Is Nothing OrElse text.Trim().Length = 0
    End Function

    ''' <summary>
    ''' True when the picture file is not a Windows metafile (.wmf/.emf), so it is inserted as a
    ''' plain picture and never opened as a Metafile.
    ''' </summary>
    Public Function OSFpath(ByVal path As String) As Boolean
        If IsBlank(path) Then Return True
        Dim ext As String = IO.Path.GetExtension(path).ToLowerInvariant()
        Return Not (ext = ".wmf" OrElse ext = ".emf")
    End Function

    ''' <summary>The one-entry form of SetReportEntries.</summary>
    Public Sub SetReportEntry(ByVal entry As String, ByRef info As PassStructures.HeType)
        SetReportEntries(New String() {entry}, info)
    End Sub

    ''' <summary>The ruler state for the default layout (no Procedures entry chosen).</summary>
    Private Sub ApplyDefaultRulerState()
        UpdateRulerState()
    End Sub

    ''' <summary>Starts the layout at the top of a page: no line of it used yet.</summary>
    Private Sub ResetPageLine()
        GlobalState.ViewState.CurrentLine = 0
    End Sub

    ''' <summary>
    ''' Writes one line of text at the end of the output document. bold (or the header's Bold) sets
    ''' the weight; size is the font size in points (0 keeps the current size); with newLine False
    ''' the caret stays on the line. A finished line moves the page position CurrentLine on by one.
    ''' </summary>
    Private Sub WriteDocumentLine(ByVal bold As Boolean, ByVal size As Integer, ByVal text As String, ByVal header As PassStructures.HeType, Optional ByVal newLine As Boolean = True)
        If GlobalState.DocumentView Is Nothing Then Exit Sub
        Dim tc As TXTextControl.TextControl = GlobalState.DocumentView.textControl1
        tc.Selection.Start = tc.Text.Length
        tc.Selection.Length = 0
        tc.Selection.Bold = bold OrElse header.Bold <> 0
        If size > 0 Then tc.Selection.FontSize = size
        tc.Selection.Text = text & If(newLine, vbCrLf, "")
        If newLine Then GlobalState.ViewState.CurrentLine += 1
    End Sub

    ''' <summary>Joins values(1 ..) with their format codes through FormatWithCode into one tab-separated line.</summary>
    Private Function JoinRecord(ByVal values() As Object, ByVal codes() As Integer) As String
        Dim parts As New List(Of String)
        For k As Integer = 1 To values.GetUpperBound(0)
            Dim v As Object = FormatWithCode(values(k), If(codes IsNot Nothing AndAlso k <= codes.GetUpperBound(0), codes(k), 0))
            parts.Add(If(v Is Nothing, "", CStr(v)))
        Next
        Return String.Join(vbTab, parts)
    End Function

    ''' <summary>Writes one record (values(1 ..) with their format codes) as a line of the output document.</summary>
    Private Sub WriteRecordLine(ByVal values() As Object, ByVal codes() As Integer, ByVal header As PassStructures.HeType)
        WriteDocumentLine(False, 0, JoinRecord(values, codes), header)
    End Sub

    ''' <summary>Adds one record (values(1 ..) with their format codes) as a row of the report table.</summary>
    Private Sub AddRecordRow(ByVal values() As Object, ByVal codes() As Integer, ByVal header As PassStructures.HeType)
        Dim joined(values.GetUpperBound(0)) As Object
        For k As Integer = 1 To values.GetUpperBound(0)
            joined(k) = FormatWithCode(values(k), If(codes IsNot Nothing AndAlso k <= codes.GetUpperBound(0), codes(k), 0))
        Next
        AppendTableRow(joined, header)
    End Sub

    ''' <summary>Writes a title followed by one record on the same line of the output document.</summary>
    Private Sub WriteTitledRecord(ByVal values() As Object, ByVal title As String, ByVal codes() As Integer, ByRef header As PassStructures.HeType)
        WriteDocumentLine(False, 0, title & vbTab & JoinRecord(values, codes), header)
    End Sub

    ''' <summary>Writes text (a number formatted by code through FormatWithCode), then the second text after a tab.</summary>
    Private Sub WriteTextWithSuffix(ByVal text As Object, ByVal secondText As String, ByVal code As Integer, ByRef header As PassStructures.HeType)
        Dim v As Object = FormatWithCode(text, code)
        WriteDocumentLine(False, 0, If(v Is Nothing, "", CStr(v)) & If(String.IsNullOrEmpty(secondText), "", vbTab & secondText), header)
    End Sub

    ''' <summary>Writes a block of text in the given font and colour, then a line break when newLine is True.</summary>
    Private Sub WriteTextBlockRun(ByVal text As String, ByVal format As PassStructures.FontFormat, ByVal newLine As Boolean)
        WriteFormattedRun(text, format, newLine)
    End Sub

    ''' <summary>Writes a run of text in the given font and colour; newLine ends the line after it.</summary>
    Private Sub WriteTextRunDirect(ByVal text As String, ByVal format As PassStructures.FontFormat, ByVal newLine As Boolean)
        WriteFormattedRun(text, format, newLine)
    End Sub

    Private Sub WriteFormattedRun(ByVal text As String, ByVal format As PassStructures.FontFormat, ByVal newLine As Boolean)
        If GlobalState.DocumentView Is Nothing Then Exit Sub
        Dim tc As TXTextControl.TextControl = GlobalState.DocumentView.textControl1
        tc.Selection.Start = tc.Text.Length
        tc.Selection.Length = 0
        tc.Selection.Bold = format.FontStyleInfo.Bold <> 0
        If format.FontStyleInfo.Size > 0 Then tc.Selection.FontSize = format.FontStyleInfo.Size
        If Not format.Color1.IsEmpty Then tc.Selection.ForeColor = format.Color1
        tc.Selection.Text = text & If(newLine, vbCrLf, "")
        If newLine Then GlobalState.ViewState.CurrentLine += 1
    End Sub

    ''' <summary>Sets ColumnJustification(columns(k)) to justifications(k) for every k.</summary>
    Private Sub SetColumnJustifications(ByVal columns() As Integer, ByVal justifications() As Integer, ByRef report As PassStructures.HeType)
        For k As Integer = 0 To columns.GetUpperBound(0)
            SetJustificationEntry(columns(k), justifications(k), report.AutoReport.ColumnJustification)
        Next
    End Sub

    ''' <summary>A missing subheading is stored as an empty text.</summary>
    Private Sub BlankIfMissing(ByRef text As Object)
        If text Is Nothing Then text = ""
    End Sub

    ''' <summary>
    ''' Pads the value's text with leading spaces so it starts at the given character column
    ''' (1-based). A column of 0 or 1 leaves it unchanged.
    ''' </summary>
    Public Function PadStringAtColumn(ByVal value As Object, ByVal column As Integer) As Object
        Dim text As String = If(value Is Nothing, "", CStr(value))
        If column <= 1 Then Return text
        Return Space(column - 1) & text
    End Function

    ''' <summary>
    ''' Stores the gathered report settings as the header's AutoReport. The counts of the lists and
    ''' of the table that InitializeReport passes in whole are taken from their upper bounds.
    ''' </summary>
    Public Sub SetAutoReport(ByVal report As AutoReportType, ByRef header As PassStructures.HeType)
        If report.Footers1 IsNot Nothing AndAlso report.NumFooters1 = 0 Then report.NumFooters1 = report.Footers1.GetUpperBound(0)
        If report.Subheadings1 IsNot Nothing AndAlso report.NumSubheadings1 = 0 Then report.NumSubheadings1 = report.Subheadings1.GetUpperBound(0)
        If report.TableData IsNot Nothing AndAlso report.NumRows = 0 Then report.NumRows = report.TableData.GetUpperBound(0)
        If report.ColumnTitles IsNot Nothing AndAlso report.NumColumnTitleRows = 0 Then report.NumColumnTitleRows = report.ColumnTitles.GetUpperBound(0)
        If report.TableData IsNot Nothing AndAlso report.NumColumns = 0 Then report.NumColumns = report.TableData.GetUpperBound(1)
        header.AutoReport = report
    End Sub

    ''' <summary>
    ''' Puts a text into the header line array at character column colNumber (device units, 120 a
    ''' character on the 12 pitch row), or centred on centerColumn when that is given. Underlined
    ''' adds a rule of the same length below it.
    ''' </summary>
    Private Sub WriteTextAtColumn(ByVal text As String, ByVal colNumber As Integer, ByRef underlined As Integer, ByRef lines() As String,
                                  Optional ByVal centerColumn As Integer = 0, Optional ByVal style As FontStyle = FontStyle.Regular, Optional ByVal midLeftRight As String = " ")
        Dim column As Integer = Math.Max(0, colNumber \ 120)
        If centerColumn > 0 Then column = Math.Max(0, centerColumn - text.Length \ 2)
        Dim n As Integer = If(lines Is Nothing, 0, lines.GetUpperBound(0) + 1)
        ReDim Preserve lines(n)
        lines(n) = Space(column) & text
        If underlined <> 0 Then
            ReDim Preserve lines(n + 1)
            lines(n + 1) = Space(column) & New String("-"c, text.Length)
        End If
    End Sub

    ''' <summary>A report entry goes below the table as a line of footer list 1.</summary>
    Private Sub AddReportEntry(ByVal entry As String, ByRef info As PassStructures.HeType)
        AddFooter1(entry, info)
    End Sub

    ''' <summary>
    ''' Gets the output document ready for a run's report: the caret goes to its end so the report
    ''' is appended. allowEdit is the caller's ProtectedMode test.
    ''' </summary>
    Public Sub PopulateSettingsPanel(ByVal view As OutputFrm, ByVal allowEdit As Boolean)
        If view Is Nothing Then Exit Sub
        Dim tc As TXTextControl.TextControl = view.textControl1
        tc.Selection.Start = tc.Text.Length
        tc.Selection.Length = 0
    End Sub

    ''' <summary>Mode 0 starts a plain paragraph (no indents); any other mode keeps the current one.</summary>
    Public Sub ApplyParagraphFormat(ByRef header As PassStructures.HeType, ByVal mode As Integer)
        If mode <> 0 OrElse GlobalState.DocumentView Is Nothing Then Exit Sub
        With GlobalState.DocumentView.textControl1.ParagraphFormat
            .LeftIndent = 0
            .HangingIndent = 0
        End With
    End Sub

    ''' <summary>
    ''' After a run the report layout settings are read again from the current options (the ruler
    ''' state of the default layout), so the next run starts from them. switchingCase is True when
    ''' the run switched the procedure's case; the layout is reloaded the same way.
    ''' </summary>
    Public Sub LoadSettings(ByVal switchingCase As Boolean)
        UpdateRulerState()
    End Sub

End Module
