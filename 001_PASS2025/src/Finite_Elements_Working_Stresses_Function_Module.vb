' Implements two groups of helpers: handlers and list-building routines on PASSFrm, and a module
' that reads a value from a point table at a fractional position. JoinValues and LoadProcTable
' turn GlobalState data into a string or into the ordered id list of a LevelSpec.
' ParseAndFillItems splits one text into a growing entry list. The HelpButton2 handlers switch its
' fore color between black and white from hover and focus. The three module functions share one
' scheme: scale frac by the point count, split it into a whole point and a remainder, then pick,
' average or blend table values according to the mode in fraction.
Imports GALVITRO

Partial Public Class PASSFrm
    Inherits Form

    ''' <summary>
    ''' GlobalState.akew(0) holds the count and slots 1 to count hold the values; for akew = {3, 4,
    ''' 7, 9} the result is "4+7+9", and a count of zero or less gives an empty string.
    ''' </summary>
    Private Sub JoinValues(ByRef Combinestr As String)

        Dim J As Integer
        If GlobalState.akew(0) > 0 Then
            Combinestr = CStr(GlobalState.akew(1))
            For J = 2 To GlobalState.akew(0)
                Combinestr = Combinestr + "+" + CStr(GlobalState.akew(J))
            Next J
        Else
            Combinestr = ""
        End If

    End Sub


    ''' <summary>
    ''' Ids come from sName split at a StringTable delimiter into 1-based slots. Element.Levels(I)
    ''' receives the id placed I-th by PrintOrder, which comes from GradientSorter over the display
    ''' names when CanSort is True and is the parse order otherwise.
    ''' </summary>
    Private Sub LoadProcTable(ByRef Element As ReportModels.LevelSpec, ByVal strDefault As String, ByVal FirstNodeLocation As Integer, ByVal LastNodelocation As Integer, ByVal MagDefault As Integer, ByVal sName As String, ByVal CanSort As Boolean)

        Dim I, Count As Integer
        Dim ProcIds() As String
        Dim PrintOrder() As Integer

        Element.LevelLabel = strDefault
        Element.atcy = FirstNodeLocation
        Element.[End] = LastNodelocation
        Element.atda = MagDefault

        Count = DelimitedTextParser.parse(sName, StringTable.GetString(3142676), ProcIds)
        ' ProcedureNames is a form-level array, so each call replaces what an earlier call left
        ' there; slot 0 is not filled.
        ReDim ProcedureNames(Count)
        ReDim PrintOrder(Count)

        For I = 1 To Count
            ' CInt throws if a parsed piece is not numeric, and the id must be a valid index into
            ' GlobalState.Procedures.
            ProcedureNames(I) = GlobalState.Procedures(CInt(ProcIds(I))).DisplayName
        Next I
        If CanSort = True Then
            GradientSorter.SortIndexRange(0, Count, ProcedureNames, PrintOrder)
        Else
            For I = 1 To Count
                PrintOrder(I) = I
            Next I
        End If

        ReDim Element.Levels(Count)
        For I = 1 To Count
            Element.Levels(I) = CInt(ProcIds(PrintOrder(I)))
        Next I

    End Sub

    Public Sub ShowAllProcs()
        FillListBoxfromNode(Enums._OutLineTop.AllProcedures)
    End Sub

    ''' <summary>
    ''' All three menu items share TreeMenuItemClick, so that handler receives the clicked item as
    ''' sender.
    ''' </summary>
    Private Sub WireButtonClicks()
        AddHandler MenuItemOne.Click, AddressOf TreeMenuItemClick
        AddHandler MenuItemTwo.Click, AddressOf TreeMenuItemClick
        AddHandler ExtraMenuItemTwo.Click, AddressOf TreeMenuItemClick
    End Sub

    Private Sub FocusOnClick(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonPanel.Click
        ButtonPanel.Focus()
    End Sub

    Private Sub RememberClickedButton(ByVal sender As Object, ByVal e As MouseEventArgs)
        SelectedButtonText = CType(sender, Button).Text
        ' The cast throws InvalidCastException unless the sender is a ButtonOrange.
        SelectedButton = CType(sender, ButtonOrange)
    End Sub

    ''' <summary>
    ''' Entries are filled in three passes that share the running index I: each delimited part (plus
    ''' a substituted copy when it holds a marker), then the cleaned text with the marker
    ''' substituted and split on spaces, then the cleaned text split as is. ItemText is ByVal, so
    ''' the edits here never reach the caller.
    ''' </summary>
    Private Sub ParseAndFillItems(ByRef Items As ReportModels.LineSet, ByVal ItemText As String)

        Dim Parts() As String
        Dim ExtraParts() As String
        Dim MoreParts() As String
        Dim I, J, Count, ExtraCount, MoreCount As Integer
        Dim Remainder As String

        Count = DelimitedTextParser.parse(ItemText, StringTable.GetString(3148927), Parts)
        ' Each part adds at most two entries, its own text and a second copy taken after the ReplaceInPlace
        ' call, so twice Count is enough.
        ReDim Items.atdd(Count + Count)
        ' Slot 0 stays empty; the first entry goes to slot 1.
        I = 0
        For J = 1 To Count
            I = I + 1
            Items.atdd(I) = Parts(J)

            If Parts(J).Contains(StringTable.GetString(3148913)) Then

                TextFormatter.ReplaceInPlace(Parts(J), StringTable.GetString(3148913), StringTable.GetString(3148915))
                I = I + 1
                Items.atdd(I) = Parts(J)

            End If

        Next J
        ' Both removals happen before Remainder is copied, so they apply to both later splits.
        TextFormatter.ReplaceInPlace(ItemText, StringTable.GetString(3148917), "")
        TextFormatter.ReplaceInPlace(ItemText, StringTable.GetString(3149050), "")

        Remainder = ItemText
        TextFormatter.ReplaceInPlace(Remainder, StringTable.GetString(3148913), StringTable.GetString(3148915))
        ExtraCount = DelimitedTextParser.parse_removespace(Remainder, ExtraParts)
        ReDim Preserve Items.atdd(I + ExtraCount)
        For J = 1 To ExtraCount
            I = I + 1
            Items.atdd(I) = ExtraParts(J)
        Next J

        MoreCount = DelimitedTextParser.parse_removespace(ItemText, MoreParts)
        ReDim Preserve Items.atdd(I + MoreCount)
        For J = 1 To MoreCount
            I = I + 1
            Items.atdd(I) = MoreParts(J)
        Next J

    End Sub

    Private Sub RunAfterFocus(ByVal sender As Object, ByVal e As EventArgs) Handles HelpButton2.Click
        ' Focus moves to ModeComboBox before the search runs, so HelpButton2 loses focus and its
        ' Leave handler can reset its color.
        CType(ModeComboBox, Control).Focus()
        ShowSearchResults()
    End Sub

    Private Sub SetForeColorBlack(ByVal sender As Object, ByVal e As EventArgs) Handles HelpButton2.MouseEnter
        CType(sender, Button).ForeColor = Color.Black
    End Sub

    Private Sub SetForeColorWhenUnfocused(ByVal sender As Object, ByVal e As EventArgs) Handles HelpButton2.MouseLeave
        ' While the button has focus it stays black after the mouse leaves; the Leave handler
        ' covers the opposite case.
        If Not CType(sender, Button).Focused Then
            CType(sender, Button).ForeColor = Color.White
        End If
    End Sub

    Private Sub ResetForeColorBlack(ByVal sender As Object, ByVal e As EventArgs) Handles HelpButton2.Enter
        CType(sender, Button).ForeColor = Color.Black
    End Sub

    Private Sub SetForeColorWhenHovered(ByVal sender As Object, ByVal e As EventArgs) Handles HelpButton2.Leave
        ' Bounds is in the parent's coordinates, so the cursor is converted to the parent's client
        ' space before the test.
        If Not CType(sender, Button).Bounds.Contains(CType(sender, Button).Parent.PointToClient(Cursor.Position)) Then
            CType(sender, Button).ForeColor = Color.White
        End If
    End Sub
End Class

Module Interpolation2

#Region "Interpolate Membership Functions"
    ''' <summary>
    ''' Table values are read as Mem_FuncDefault(Array(k)), so Array maps a point number k from 0 up
    ''' to the count onto a table slot. Any mode other than 1 to 5 returns 0.
    ''' </summary>
    Public Function InterpolateTable(ByVal fraction As Integer, ByVal frac As Double, ByVal total_Number_Of_Points As Integer, ByVal Mem_FuncDefault() As Double, ByVal Array() As Integer) As Double
        Dim LastPoint, NextPoint As Integer
        Dim OptPoint, fract, Point_1, gr, remainder As Double
        Dim FunctionValue As Double

        FunctionValue = 0
        gr = total_Number_Of_Points

        Select Case fraction
            Case 1, 2, 4, 5
                If fraction = 1 Then
                    ' Mode 1 scales by count + 1 and the others by count: with 4 points and frac
                    ' 0.6, mode 1 gives 3.0 and mode 2 gives 2.4.
                    OptPoint = frac * (gr + 1)
                Else
                    OptPoint = frac * gr
                End If
                ' Fix truncates toward zero, so a small negative frac also gives 0 here; the
                ' remainder clamp below then keeps the result at point 0.
                fract = Fix(OptPoint)
                If fract < 0 Then
                    fract = 0
                    Point_1 = 0
                Else
                    Point_1 = fract + 1
                    ' The upper neighbour is capped at the count, so at frac = 1 in modes 2 to 5
                    ' both points equal the count.
                    If Point_1 > gr Then
                        Point_1 = gr
                    End If
                End If
                LastPoint = CInt(fract)
                NextPoint = CInt(Point_1)
                remainder = OptPoint - fract
                If remainder < 0 Then
                    remainder = 0
                End If

                Select Case fraction
                    ' Mode 4 takes the lower point only on an exact hit and otherwise the upper
                    ' one, acting as a ceiling.
                    Case 4
                        If remainder = 0 Then
                            FunctionValue = Mem_FuncDefault(Array(LastPoint))
                        Else
                            FunctionValue = Mem_FuncDefault(Array(NextPoint))
                        End If
                    ' On an exact hit mode 5 averages the point and the next one; with 2.0 it
                    ' averages points 2 and 3.
                    Case 5
                        If remainder = 0 Then
                            FunctionValue = (Mem_FuncDefault(Array(LastPoint)) + Mem_FuncDefault(Array(NextPoint))) / 2
                        Else
                            FunctionValue = Mem_FuncDefault(Array(NextPoint))
                        End If
                    ' Linear blend: with 2.4, the result is 0.6 times the value at point 2 plus
                    ' 0.4 times the value at point 3.
                    Case 1, 2
                        FunctionValue = (1 - remainder) * Mem_FuncDefault(Array(LastPoint)) + remainder * Mem_FuncDefault(Array(NextPoint))
                End Select

            Case 3
                ' Mode 3 rounds to the nearest point and clamps it into the range 0 to count: 2.4
                ' gives point 2 and 2.5 gives point 3.
                fract = Fix(frac * gr + 0.5)
                If fract < 0 Then
                    fract = 0
                End If
                If fract > gr Then
                    fract = gr
                End If
                LastPoint = CInt(fract)
                FunctionValue = Mem_FuncDefault(Array(LastPoint))

        End Select

        Return FunctionValue

    End Function


#End Region

#Region "Interpolate Membership Functions associated with gama cut"
    ''' <summary>
    ''' Works like InterpolateTable, but when UseOrderVector is positive the scale is the last entry
    ''' of SortedData. Each position is then turned into the index ArraySearch.FindLastBelow returns
    ''' in SortedData, plus one and capped at total_Number_Of_Points.
    ''' </summary>
    Public Function InterpolateIndexed(ByVal fraction As Integer, ByVal frac As Double, ByVal total_Number_Of_Points As Integer, ByVal Mem_FuncDefault() As Double, ByVal Array() As Integer, ByVal UseOrderVector As Integer, ByVal SortedData() As Double) As Double
        Dim LowIndex, HighIndex, LastPoint, NextPoint As Integer
        Dim OptPoint, fract, remainder, gr As Double
        Dim Point_1 As Double = 0
        Dim FunctionValue As Double = 0

        If UseOrderVector = 0 Then
            gr = total_Number_Of_Points
        Else
            ' With the order vector, frac is scaled by a value from SortedData rather than by the
            ' point count, so positions are on that value's scale.
            gr = SortedData(total_Number_Of_Points)
        End If

        Select Case fraction
            Case 1, 2, 4, 5
                If fraction = 1 Then
                    OptPoint = frac * (gr + 1)
                Else
                    OptPoint = frac * gr
                End If
                fract = Fix(OptPoint)
                If fract < 0 Then
                    fract = 0
                    Point_1 = 0
                Else
                    Point_1 = fract + 1
                    If Point_1 > gr Then
                        Point_1 = gr
                    End If
                End If
                If UseOrderVector > 0 Then
                    LowIndex = ArraySearch.FindLastBelow(total_Number_Of_Points, SortedData, fract)
                    HighIndex = ArraySearch.FindLastBelow(total_Number_Of_Points, SortedData, Point_1)
                    ' The plus one shifts the found index to the next entry, and the cap keeps it
                    ' inside the table.
                    LastPoint = LowIndex + 1
                    If LastPoint > total_Number_Of_Points Then
                        LastPoint = total_Number_Of_Points
                    End If
                    NextPoint = HighIndex + 1
                    If NextPoint > total_Number_Of_Points Then
                        NextPoint = total_Number_Of_Points
                    End If
                Else
                    LastPoint = CInt(fract)
                    NextPoint = CInt(Point_1)
                End If
                remainder = OptPoint - fract
                If remainder < 0 Then
                    remainder = 0
                End If

                Select Case fraction
                    Case 4
                        If remainder = 0 Then
                            FunctionValue = Mem_FuncDefault(Array(LastPoint))
                        Else
                            FunctionValue = Mem_FuncDefault(Array(NextPoint))
                        End If
                    Case 5
                        If remainder = 0 Then
                            FunctionValue = (Mem_FuncDefault(Array(LastPoint)) + Mem_FuncDefault(Array(NextPoint))) / 2
                        Else
                            FunctionValue = Mem_FuncDefault(Array(NextPoint))
                        End If
                    Case 1, 2
                        FunctionValue = (1 - remainder) * Mem_FuncDefault(Array(LastPoint)) + remainder * Mem_FuncDefault(Array(NextPoint))
                End Select

            Case 3
                fract = Fix(frac * gr + 0.5)
                Point_1 = 0
                If fract < 0 Then
                    fract = 0
                End If
                If fract > gr Then
                    fract = gr
                End If
                If UseOrderVector > 0 Then
                    ' In mode 3 only the rounded position is looked up; the result uses LastPoint
                    ' alone.
                    LowIndex = ArraySearch.FindLastBelow(total_Number_Of_Points, SortedData, fract)
                    HighIndex = ArraySearch.FindLastBelow(total_Number_Of_Points, SortedData, Point_1)
                    LastPoint = LowIndex + 1
                    If LastPoint > total_Number_Of_Points Then
                        LastPoint = total_Number_Of_Points
                    End If
                    NextPoint = HighIndex + 1
                    If NextPoint > total_Number_Of_Points Then
                        NextPoint = total_Number_Of_Points
                    End If
                Else
                    LastPoint = CInt(fract)
                    NextPoint = CInt(Point_1)
                End If
                FunctionValue = Mem_FuncDefault(Array(LastPoint))

        End Select

        Return FunctionValue

    End Function


#End Region

    ''' <summary>
    ''' Same modes and arithmetic as InterpolateTable, but the point number indexes Mem_FuncDefault
    ''' directly, so the table needs slots 0 up to the count.
    ''' </summary>
    Public Function InterpolateRefTable(ByVal fraction As Integer, ByVal frac As Double, ByVal total_Number_Of_Points As Integer, ByRef Mem_FuncDefault() As Double) As Double
        Dim LastPoint As Integer
        Dim NextPoint As Integer = 0
        Dim OptPoint, fract, Point_1 As Double
        Dim remainder As Double = 0
        Dim FunctionValue As Double = 0
        Dim gr As Double = total_Number_Of_Points

        Select Case fraction
            Case 1, 2, 4, 5
                If fraction = 1 Then
                    OptPoint = frac * (gr + 1)
                Else
                    OptPoint = frac * gr
                End If
                fract = Fix(OptPoint)
                If fract < 0 Then
                    fract = 0
                    Point_1 = 0
                Else
                    Point_1 = fract + 1
                    If Point_1 > gr Then
                        Point_1 = gr
                    End If
                End If
                LastPoint = CInt(fract)
                NextPoint = CInt(Point_1)
                remainder = OptPoint - fract
                If remainder < 0 Then
                    remainder = 0
                End If

                ' An If chain here plays the part of the inner Select Case in the other functions;
                ' mode 2 and mode 1 both reach the linear blend.
                If fraction = 4 Then
                    If remainder = 0 Then
                        FunctionValue = Mem_FuncDefault(LastPoint)
                    Else
                        FunctionValue = Mem_FuncDefault(NextPoint)
                    End If
                ElseIf fraction = 5 Then
                    If remainder = 0 Then
                        FunctionValue = (Mem_FuncDefault(LastPoint) + Mem_FuncDefault(NextPoint)) / 2
                    Else
                        FunctionValue = Mem_FuncDefault(NextPoint)
                    End If
                Else
                    FunctionValue = (1 - remainder) * Mem_FuncDefault(LastPoint) + remainder * Mem_FuncDefault(NextPoint)
                End If

            Case 3
                ' Mode 3 rounds and clamps as in the other functions, then reads the table slot
                ' directly.
                fract = Fix(frac * gr + 0.5)
                If fract < 0 Then
                    fract = 0
                End If
                If fract > gr Then
                    fract = gr
                End If
                LastPoint = CInt(fract)
                FunctionValue = Mem_FuncDefault(LastPoint)

        End Select

        Return FunctionValue

    End Function

End Module
