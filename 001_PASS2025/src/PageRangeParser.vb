''' <summary>
''' Turns a text list of columns, given as single entries or two-ended ranges written as numbers or
''' column letters, into an array of column numbers. ParseRanges does the parsing: it merges
''' separators, splits the list, and resolves each end against the default column and letter table
''' taken from the spreadsheet form. It then expands each range into the output array and raises an
''' error on any entry it cannot accept. ParseFirstPage calls ParseRanges with a scratch array and
''' keeps only the first column stored.
''' </summary>
Module PageRangeParser
    Public Sub ParseRanges(ByRef a As Integer, ByRef b As String, ByRef d As Integer, ByRef e() As Integer, ByRef f As PASS_2025.SpreadsheetFrm) ' e = Array of addresses by column number such that def address by column, a = automatically set column, b = column letters, d = count of addresses
        Dim g, h, i, j, k As Integer, r As String, s As Integer, u() As String
        Dim x As Integer, y() As String, z As String
        Dim cc As Integer
        r = Trim(b)
        ' Text shorter than the threshold skips all parsing, leaves e as passed in and only resets
        ' the count.
        If Len(r) < ConstantTable2.ConstantHashValue(1) Then
            d = ConstantTable2.ConstantHashValue(0)
        Else
            x = ConstantTable2.ConstantHashValue(0)
            ReDim y(ConstantTable2.ConstantHashValue(1) - 1)
            ' With no form, x stays at the floor value, so no column can pass the upper-limit test
            ' below and any nonblank entry ends in an error.
            If f IsNot Nothing Then
                x = f._sheetData.DefaultColumn
                y = f._sheetData.ColumnLetters
            End If
            Dim w() As String
            ReDim w(ConstantTable2.ConstantHashValue(2) - 1)
            ReDim u(ConstantTable2.ConstantHashValue(2) - 1)
            s = ConstantTable2.ConstantHashValue(149)
            ' The output array starts with one growth chunk; slots are filled from the index the
            ' count reaches on its first step.
            ReDim e(s + ConstantTable2.ConstantHashValue(1) - 1)
            ' Both Replace calls map two alternative separators onto one string, starting at the
            ' first character and replacing every occurrence, so SplitList sees a single
            ' delimiter.
            r = Replace(r, StringTable.GetString(2671844), StringTable.GetString(2673354), ConstantTable2.ConstantHashValue(1), -1, CType(ConstantTable2.ConstantHashValue(0), CompareMethod))
            r = Replace(r, StringTable.GetString(2673361), StringTable.GetString(2673354), ConstantTable2.ConstantHashValue(1), -1, CType(ConstantTable2.ConstantHashValue(0), CompareMethod))
            cc = DelimitedTextParser.SplitList(r, w) ' Find any column colons
            d = ConstantTable2.ConstantHashValue(0) ' At first, set d = 0
            For g = ConstantTable2.ConstantHashValue(1) To cc
                r = Trim(w(g))
                ' Blank entries, such as those from doubled separators, are skipped without error.
                If Len(r) > ConstantTable2.ConstantHashValue(0) Then
                    ' k is the number of parts the entry splits into: one part is a single column,
                    ' two are a range, and anything else falls to the error branch.
                    k = DelimitedTextParser.SplitPair(r, StringTable.GetString(2697383), u)
                    If k = ConstantTable2.ConstantHashValue(1) Then
                        ' Numeric text is used as the column number directly; only letter text
                        ' gets the offset added after resolving.
                        If IsNumeric(u(ConstantTable2.ConstantHashValue(1))) Then
                            j = CInt(NumericHelpers.ParseAndNormalize(u(ConstantTable2.ConstantHashValue(1))))
                        Else
                            j = x ' Start with column default
                            z = UCase(u(ConstantTable2.ConstantHashValue(1)))
                            DelimitedTextParser.ResolveColumn(y, j, z)
                            ' The resolver starts from the default in j; a result below the floor
                            ' raises an error carrying the text as typed.
                            If j < ConstantTable2.ConstantHashValue(0) Then
                                Err.Description = u(ConstantTable2.ConstantHashValue(1)) & StringTable.GetString(2697363)
                                Err.Raise(ConstantTable2.ConstantHashValue(766))
                            End If
                            j = j + ConstantTable2.ConstantHashValue(1)
                        End If
                        i = j
                    ElseIf k = ConstantTable2.ConstantHashValue(2) Then
                        If IsNumeric(u(ConstantTable2.ConstantHashValue(1))) Then
                            j = CInt(NumericHelpers.ParseAndNormalize(u(ConstantTable2.ConstantHashValue(1))))
                        Else
                            j = x ' Start with column default
                            z = UCase(u(ConstantTable2.ConstantHashValue(1)))
                            DelimitedTextParser.ResolveColumn(y, j, z)
                            If j < ConstantTable2.ConstantHashValue(0) Then
                                Err.Description = u(ConstantTable2.ConstantHashValue(1)) & StringTable.GetString(2697363)
                                Err.Raise(ConstantTable2.ConstantHashValue(766))
                            End If
                            j = j + ConstantTable2.ConstantHashValue(1)
                        End If
                        If IsNumeric(u(ConstantTable2.ConstantHashValue(2))) Then
                            i = CInt(NumericHelpers.ParseAndNormalize(u(ConstantTable2.ConstantHashValue(2))))
                        Else
                            i = x ' Start with column default
                            z = UCase(u(ConstantTable2.ConstantHashValue(2)))
                            DelimitedTextParser.ResolveColumn(y, i, z)
                            If i < ConstantTable2.ConstantHashValue(0) Then
                                Err.Description = u(ConstantTable2.ConstantHashValue(2)) & StringTable.GetString(2697363)
                                Err.Raise(ConstantTable2.ConstantHashValue(766))
                            End If
                            i = i + ConstantTable2.ConstantHashValue(1)
                        End If
                    Else
                        ' Both ends set to the floor make the test below fail, so the entry raises
                        ' the range error.
                        j = ConstantTable2.ConstantHashValue(0) : i = ConstantTable2.ConstantHashValue(0) ' ERROR
                    End If
                    ' Reversed ranges are put in order, so an entry resolving to 7 and 3 stores 3,
                    ' 4, 5, 6, 7.
                    If j > i Then NumericHelpers.SwapInts(j, i)
                    ' Both ends must be above the floor and not past x, the limit taken from the
                    ' form.
                    If j > ConstantTable2.ConstantHashValue(0) And (i > x) = False And (j > x) = False And i > ConstantTable2.ConstantHashValue(0) Then
                        ' Add column
                        For h = j To i
                            d = d + ConstantTable2.ConstantHashValue(1)
                            ' When the count passes the capacity, the array grows by another
                            ' chunk; Preserve keeps the columns already stored.
                            If d > s Then
                                s = s + ConstantTable2.ConstantHashValue(149) ' 06-18-2014****
                                ReDim Preserve e(s + ConstantTable2.ConstantHashValue(1) - 1)
                            End If
                            e(d) = h
                        Next h
                    Else
                        Err.Description = StringTable.GetString(2697497)
                        Err.Raise(ConstantTable2.ConstantHashValue(766))
                    End If
                End If
            Next g
            ' The work arrays are shrunk once the list is done.
            ReDim w(ConstantTable2.ConstantHashValue(1) - 1)
            ReDim u(ConstantTable2.ConstantHashValue(1) - 1)
            r = ""
        End If

        ' Runs after both branches, so a nonzero a with no columns found raises an error even for
        ' blank input.
        If a <> ConstantTable2.ConstantHashValue(0) And d = ConstantTable2.ConstantHashValue(0) Then Error ConstantTable2.ConstantHashValue(4852)

    End Sub

    ''' <summary>
    ''' Returns the first column the list yields, by letting ParseRanges do all validation; its
    ''' errors pass to the caller.
    ''' </summary>
    Public Function ParseFirstPage(ByRef a As Integer, ByRef b As String, ByRef d As PASS_2025.SpreadsheetFrm) As Integer
        ' Function returns Column value of first column in list, can return 0 if no valid column.
        Dim c As Integer
        ' Set A = 1 if autofit columns to include. E.g, 1:Z up to 1:IV
        Dim e() As Integer, f As Integer
        ' Only a placeholder size is needed, since ParseRanges resizes e whenever it parses a
        ' nonblank list.
        ReDim e(ConstantTable2.ConstantHashValue(1) - 1)
        Call ParseRanges(a, b, f, e, d)
        ' A count still at zero means nothing was stored, so e holds no column to read.
        If f = 0 Then
            c = ConstantTable2.ConstantHashValue(0)
        Else
            c = e(ConstantTable2.ConstantHashValue(1))
            ' Return first column only.
        End If
        Return c

    End Function
End Module
