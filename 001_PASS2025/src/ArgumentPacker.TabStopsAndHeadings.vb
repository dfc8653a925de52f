' Fills the ruler, justification and heading fields of the shared PassStructures records used for
' report output, and pushes ruler tab stops into the text editor's current paragraph. The
' ApplyRulerMarkers variants fill a RulerType with 14 scaled positions and with styles stored one
' higher than given. ApplyRulerTabStops turns that ruler into tab types and positions on the
' selection of GlobalState.DocumentView.textControl1. SetAutoReportColumnJustification subtracts
' the one again and writes report column justifications two slots along. The remaining helpers
' send justifications into SetColumnJustifications or a footer array, trim and overwrite report
' titles, and append subheadings to growable 1-based lists, joining parts with separator strings
' from StringTable.
#Region " Imports "

Imports System.Math
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports Microsoft.VisualBasic.PowerPacks
Imports Nevron.Chart
Imports TXTextControl

#End Region

Partial Module ArgumentPacker
    ''' <summary>
    ''' Builds a 14-entry ruler, indexes 0 to 13, from the caller's positions and styles. Ruler
    ''' entry n takes position n + 2 and style n + 2. Entries 12 and 13 are set to ConstantSingleValue(15), which
    ''' ApplyRulerTabStops treats as empty, so they repeat the last real stop.
    ''' </summary>
    Public Sub ApplyRulerMarkers(ByRef ruler As PassStructures.RulerType, ByVal numItems As Long, ByVal position1 As Double, ByVal position2 As Double, ByVal position3 As Double, ByVal position4 As Double, ByVal position5 As Double, ByVal position6 As Double, ByVal position7 As Double, ByVal position8 As Double, ByVal position9 As Double, ByVal position10 As Double, ByVal position11 As Double, ByVal position12 As Double, ByVal position13 As Double, ByVal style1 As Integer, ByVal style2 As Integer, ByVal style3 As Integer, ByVal style4 As Integer, ByVal style5 As Integer, ByVal style6 As Integer, ByVal style7 As Integer, ByVal style8 As Integer, ByVal style9 As Integer, ByVal style10 As Integer, ByVal style11 As Integer, ByVal style12 As Integer, ByVal style13 As Integer)

        ' numItems is ByVal and is overwritten here, so the caller's count has no effect; every
        ' ruler built by these routines gets NumItems 13 and arrays with upper bound 13.
        numItems = 13
        ' Each position above ConstantKeyValue(11) has that value subtracted once only. With K for
        ' that value, K + 0.5 becomes 0.5, but 2K + 1 becomes K + 1 and stays above K. Positions
        ' at or below K pass unchanged.
        If position1 > ConstantTable2.ConstantKeyValue(11) Then position1 = position1 - ConstantTable2.ConstantKeyValue(11)
        If position2 > ConstantTable2.ConstantKeyValue(11) Then position2 = position2 - ConstantTable2.ConstantKeyValue(11)
        If position3 > ConstantTable2.ConstantKeyValue(11) Then position3 = position3 - ConstantTable2.ConstantKeyValue(11)
        If position4 > ConstantTable2.ConstantKeyValue(11) Then position4 = position4 - ConstantTable2.ConstantKeyValue(11)
        If position5 > ConstantTable2.ConstantKeyValue(11) Then position5 = position5 - ConstantTable2.ConstantKeyValue(11)
        If position6 > ConstantTable2.ConstantKeyValue(11) Then position6 = position6 - ConstantTable2.ConstantKeyValue(11)
        If position7 > ConstantTable2.ConstantKeyValue(11) Then position7 = position7 - ConstantTable2.ConstantKeyValue(11)
        If position8 > ConstantTable2.ConstantKeyValue(11) Then position8 = position8 - ConstantTable2.ConstantKeyValue(11)
        If position9 > ConstantTable2.ConstantKeyValue(11) Then position9 = position9 - ConstantTable2.ConstantKeyValue(11)
        If position10 > ConstantTable2.ConstantKeyValue(11) Then position10 = position10 - ConstantTable2.ConstantKeyValue(11)
        If position11 > ConstantTable2.ConstantKeyValue(11) Then position11 = position11 - ConstantTable2.ConstantKeyValue(11)
        If position12 > ConstantTable2.ConstantKeyValue(11) Then position12 = position12 - ConstantTable2.ConstantKeyValue(11)
        If position13 > ConstantTable2.ConstantKeyValue(11) Then position13 = position13 - ConstantTable2.ConstantKeyValue(11)
        ruler.NumItems = CInt(numItems)

        ' ReDim discards whatever the ruler held before, and the bound is inclusive, so bound 13
        ' gives indexes 0 to 13.
        ReDim ruler.TabPositions(CInt(numItems))
        ' Positions are scaled by ConstantKeyValue(658) and rounded with CInt, which rounds halves
        ' to the nearest even integer, so a scaled 2.5 becomes 2 and 3.5 becomes 4. A product
        ' outside the Integer range throws OverflowException.
        ruler.TabPositions(0) = CInt(position2 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(1) = CInt(position3 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(2) = CInt(position4 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(3) = CInt(position5 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(4) = CInt(position6 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(5) = CInt(position7 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(6) = CInt(position8 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(7) = CInt(position9 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(8) = CInt(position10 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(9) = CInt(position11 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(10) = CInt(position12 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(11) = CInt(position13 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(12) = ConstantTable2.ConstantSingleValue(15)
        ruler.TabPositions(13) = ConstantTable2.ConstantSingleValue(15)

        ReDim ruler.Style(CInt(numItems))
        ' Styles are stored one higher than given. SetAutoReportColumnJustification subtracts the
        ' one again, while ApplyRulerTabStops casts the stored value straight to
        ' TXTextControl.TabType. A caller style of 0 is stored as 1.
        ruler.Style(0) = style2 + 1
        ruler.Style(1) = style3 + 1
        ruler.Style(2) = style4 + 1
        ruler.Style(3) = style5 + 1
        ruler.Style(4) = style6 + 1
        ruler.Style(5) = style7 + 1
        ruler.Style(6) = style8 + 1
        ruler.Style(7) = style9 + 1
        ruler.Style(8) = style10 + 1
        ruler.Style(9) = style11 + 1
        ruler.Style(10) = style12 + 1
        ruler.Style(11) = style13 + 1
        ' Padding entries get style 1, which SetAutoReportColumnJustification turns back into
        ' justification 0.
        ruler.Style(12) = 1
        ruler.Style(13) = 1
    End Sub

    ''' <summary>
    ''' Same layout as ApplyRulerMarkers, except that entry 12 takes position14 and style14. Only
    ''' entry 13 is padded with ConstantSingleValue(15) and style 1, so 13 caller stops reach the
    ''' ruler.
    ''' </summary>
    Public Sub ApplyRulerMarkersExtended(ByRef ruler As PassStructures.RulerType, ByVal numItems As Long, ByVal position1 As Double, ByVal position2 As Double, ByVal position3 As Double, ByVal position4 As Double, ByVal position5 As Double, ByVal position6 As Double, ByVal position7 As Double, ByVal position8 As Double, ByVal position9 As Double, ByVal position10 As Double, ByVal position11 As Double, ByVal position12 As Double, ByVal position13 As Double, ByVal position14 As Double, ByVal style1 As Integer, ByVal style2 As Integer, ByVal style3 As Integer, ByVal style4 As Integer, ByVal style5 As Integer, ByVal style6 As Integer, ByVal style7 As Integer, ByVal style8 As Integer, ByVal style9 As Integer, ByVal style10 As Integer, ByVal style11 As Integer, ByVal style12 As Integer, ByVal style13 As Integer, ByVal style14 As Integer)

        numItems = 13
        If position1 > ConstantTable2.ConstantKeyValue(11) Then position1 = position1 - ConstantTable2.ConstantKeyValue(11)
        If position2 > ConstantTable2.ConstantKeyValue(11) Then position2 = position2 - ConstantTable2.ConstantKeyValue(11)
        If position3 > ConstantTable2.ConstantKeyValue(11) Then position3 = position3 - ConstantTable2.ConstantKeyValue(11)
        If position4 > ConstantTable2.ConstantKeyValue(11) Then position4 = position4 - ConstantTable2.ConstantKeyValue(11)
        If position5 > ConstantTable2.ConstantKeyValue(11) Then position5 = position5 - ConstantTable2.ConstantKeyValue(11)
        If position6 > ConstantTable2.ConstantKeyValue(11) Then position6 = position6 - ConstantTable2.ConstantKeyValue(11)
        If position7 > ConstantTable2.ConstantKeyValue(11) Then position7 = position7 - ConstantTable2.ConstantKeyValue(11)
        If position8 > ConstantTable2.ConstantKeyValue(11) Then position8 = position8 - ConstantTable2.ConstantKeyValue(11)
        If position9 > ConstantTable2.ConstantKeyValue(11) Then position9 = position9 - ConstantTable2.ConstantKeyValue(11)
        If position10 > ConstantTable2.ConstantKeyValue(11) Then position10 = position10 - ConstantTable2.ConstantKeyValue(11)
        If position11 > ConstantTable2.ConstantKeyValue(11) Then position11 = position11 - ConstantTable2.ConstantKeyValue(11)
        If position12 > ConstantTable2.ConstantKeyValue(11) Then position12 = position12 - ConstantTable2.ConstantKeyValue(11)
        If position13 > ConstantTable2.ConstantKeyValue(11) Then position13 = position13 - ConstantTable2.ConstantKeyValue(11)
        If position14 > ConstantTable2.ConstantKeyValue(11) Then position14 = position14 - ConstantTable2.ConstantKeyValue(11)
        ruler.NumItems = CInt(numItems)

        ReDim ruler.TabPositions(CInt(numItems))
        ruler.TabPositions(0) = CInt(position2 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(1) = CInt(position3 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(2) = CInt(position4 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(3) = CInt(position5 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(4) = CInt(position6 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(5) = CInt(position7 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(6) = CInt(position8 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(7) = CInt(position9 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(8) = CInt(position10 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(9) = CInt(position11 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(10) = CInt(position12 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(11) = CInt(position13 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(12) = CInt(position14 * ConstantTable2.ConstantKeyValue(658))
        ' This last entry is padding: ApplyRulerTabStops sees a value that is not above
        ' ConstantSingleValue(15) and repeats the previous real stop there.
        ruler.TabPositions(13) = ConstantTable2.ConstantSingleValue(15)

        ReDim ruler.Style(CInt(numItems))
        ruler.Style(0) = style2 + 1
        ruler.Style(1) = style3 + 1
        ruler.Style(2) = style4 + 1
        ruler.Style(3) = style5 + 1
        ruler.Style(4) = style6 + 1
        ruler.Style(5) = style7 + 1
        ruler.Style(6) = style8 + 1
        ruler.Style(7) = style9 + 1
        ruler.Style(8) = style10 + 1
        ruler.Style(9) = style11 + 1
        ruler.Style(10) = style12 + 1
        ruler.Style(11) = style13 + 1
        ruler.Style(12) = style14 + 1
        ruler.Style(13) = 1
    End Sub

    ''' <summary>
    ''' Same as ApplyRulerMarkers, but all 14 entries come from caller positions and styles. No
    ''' entry is empty unless its scaled position is at or below ConstantSingleValue(15).
    ''' </summary>
    Public Sub ApplyRulerMarkersFull(ByRef ruler As PassStructures.RulerType, ByVal numItems As Long, ByVal position1 As Double, ByVal position2 As Double, ByVal position3 As Double, ByVal position4 As Double, ByVal position5 As Double, ByVal position6 As Double, ByVal position7 As Double, ByVal position8 As Double, ByVal position9 As Double, ByVal position10 As Double, ByVal position11 As Double, ByVal position12 As Double, ByVal position13 As Double, ByVal position14 As Double, ByVal position15 As Double, ByVal style1 As Integer, ByVal style2 As Integer, ByVal style3 As Integer, ByVal style4 As Integer, ByVal style5 As Integer, ByVal style6 As Integer, ByVal style7 As Integer, ByVal style8 As Integer, ByVal style9 As Integer, ByVal style10 As Integer, ByVal style11 As Integer, ByVal style12 As Integer, ByVal style13 As Integer, ByVal style14 As Integer, ByVal style15 As Integer)

        numItems = 13
        If position1 > ConstantTable2.ConstantKeyValue(11) Then position1 = position1 - ConstantTable2.ConstantKeyValue(11)
        If position2 > ConstantTable2.ConstantKeyValue(11) Then position2 = position2 - ConstantTable2.ConstantKeyValue(11)
        If position3 > ConstantTable2.ConstantKeyValue(11) Then position3 = position3 - ConstantTable2.ConstantKeyValue(11)
        If position4 > ConstantTable2.ConstantKeyValue(11) Then position4 = position4 - ConstantTable2.ConstantKeyValue(11)
        If position5 > ConstantTable2.ConstantKeyValue(11) Then position5 = position5 - ConstantTable2.ConstantKeyValue(11)
        If position6 > ConstantTable2.ConstantKeyValue(11) Then position6 = position6 - ConstantTable2.ConstantKeyValue(11)
        If position7 > ConstantTable2.ConstantKeyValue(11) Then position7 = position7 - ConstantTable2.ConstantKeyValue(11)
        If position8 > ConstantTable2.ConstantKeyValue(11) Then position8 = position8 - ConstantTable2.ConstantKeyValue(11)
        If position9 > ConstantTable2.ConstantKeyValue(11) Then position9 = position9 - ConstantTable2.ConstantKeyValue(11)
        If position10 > ConstantTable2.ConstantKeyValue(11) Then position10 = position10 - ConstantTable2.ConstantKeyValue(11)
        If position11 > ConstantTable2.ConstantKeyValue(11) Then position11 = position11 - ConstantTable2.ConstantKeyValue(11)
        If position12 > ConstantTable2.ConstantKeyValue(11) Then position12 = position12 - ConstantTable2.ConstantKeyValue(11)
        If position13 > ConstantTable2.ConstantKeyValue(11) Then position13 = position13 - ConstantTable2.ConstantKeyValue(11)
        If position14 > ConstantTable2.ConstantKeyValue(11) Then position14 = position14 - ConstantTable2.ConstantKeyValue(11)
        If position15 > ConstantTable2.ConstantKeyValue(11) Then position15 = position15 - ConstantTable2.ConstantKeyValue(11)
        ruler.NumItems = CInt(numItems)

        ReDim ruler.TabPositions(CInt(numItems))
        ruler.TabPositions(0) = CInt(position2 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(1) = CInt(position3 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(2) = CInt(position4 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(3) = CInt(position5 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(4) = CInt(position6 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(5) = CInt(position7 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(6) = CInt(position8 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(7) = CInt(position9 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(8) = CInt(position10 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(9) = CInt(position11 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(10) = CInt(position12 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(11) = CInt(position13 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(12) = CInt(position14 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(13) = CInt(position15 * ConstantTable2.ConstantKeyValue(658))

        ReDim ruler.Style(CInt(numItems))
        ruler.Style(0) = style2 + 1
        ruler.Style(1) = style3 + 1
        ruler.Style(2) = style4 + 1
        ruler.Style(3) = style5 + 1
        ruler.Style(4) = style6 + 1
        ruler.Style(5) = style7 + 1
        ruler.Style(6) = style8 + 1
        ruler.Style(7) = style9 + 1
        ruler.Style(8) = style10 + 1
        ruler.Style(9) = style11 + 1
        ruler.Style(10) = style12 + 1
        ruler.Style(11) = style13 + 1
        ruler.Style(12) = style14 + 1
        ruler.Style(13) = style15 + 1
    End Sub

    ''' <summary>
    ''' Converts a RulerType into the text control's tab arrays for the current selection's
    ''' paragraph format. Nothing happens when NumItems is 0 or negative; otherwise 14 tab types and
    ''' positions are built and applied only if at least one ruler entry is a real stop.
    ''' </summary>
    Public Sub ApplyRulerTabStops(ByRef ruler As PassStructures.RulerType, ByVal report As PassStructures.HeType)

        If ruler.NumItems > 0 Then
            ' Upper limit for any tab position: each real position is clamped to the scaled
            ' default spacing before it is converted to Integer.
            Dim maxWidth As Double = MatrixOps.ScaleUp(GetDefaultSpacing())

            Dim TBn() As Integer = Nothing
            Dim TBT() As TXTextControl.TabType = Nothing
            Dim tbt1 As TXTextControl.TabType = Nothing
            Dim tbn1 As Integer

            Dim i1, NI, i2 As Integer

            ' Sets the shared view-state field aqyu to -1 whenever a ruler with items is
            ' processed, even when no tab stop ends up applied.
            GlobalState.ViewState.aqyu = -1
            ' Both arrays have upper bound 13, which matches the 14 entries the ApplyRulerMarkers
            ' routines produce; NI must not exceed 13, or the loop below indexes past them.
            ReDim TBT(13)
            ReDim TBn(13)
            i1 = 0
            NI = ruler.NumItems

            ' Ruler entries at or below ConstantSingleValue(15) count as empty and take the type and position of
            ' the last real stop before them. The editor therefore always gets 14 entries with no
            ' gaps. Empty entries before any real stop get position 0 and the zero TabType.
            For n = 0 To NI
                If ruler.TabPositions(n) > ConstantTable2.ConstantSingleValue(15) Then

                    TBT(n) = CType(ruler.Style(n), TXTextControl.TabType)
                    tbt1 = TBT(n)
                    ' Example: with a stored position of 1200 and a maxWidth of 900, the stop
                    ' becomes 900, while a stored 600 stays 600. tbt1 and tbn1 then remember this
                    ' stop for the empty entries that follow it.
                    TBn(n) = CInt(System.Math.Min(ruler.TabPositions(n), maxWidth))
                    tbn1 = TBn(n)

                    ' i1 counts the real stops and decides below whether the paragraph format is
                    ' touched at all.
                    i1 = i1 + 1

                Else
                    TBT(n) = tbt1
                    TBn(n) = tbn1
                End If
            Next

            ' When NumItems is under 13, the first loop never visits the entries past NumItems, so
            ' they are filled here with the last real stop, or with zero values if there was none.
            ' With NumItems 13 from ApplyRulerMarkers this block is skipped.
            If ruler.NumItems < 13 Then     'redundant, but left in so that replacements can be readily made
                For i2 = ruler.NumItems + 1 To 13 'blank all other tabs even beyond DNumItems
                    TBT(i2) = tbt1
                    TBn(i2) = tbn1
                Next

            End If

            ' A ruler made only of empty entries leaves the selection's existing tabs as they
            ' were.
            If i1 > 0 Then

                ' This writes to the current selection of the shared text control, so the
                ' selection must already cover the paragraphs that should receive the tabs.
                Dim pf As TXTextControl.ParagraphFormat = GlobalState.DocumentView.textControl1.Selection.ParagraphFormat

                ' Clone gives the paragraph format its own copies of the arrays, so later changes
                ' to TBT or TBn in this routine cannot reach it.
                pf.TabTypes = CType(TBT.Clone, TXTextControl.TabType())
                pf.TabPositions = CType(TBn.Clone, Integer())

            End If
        End If

    End Sub

    ''' <summary>
    ''' Replaces target with a new DocumentTarget named from firstText, secondText and the current
    ''' local date and time, joined by StringTable string 3054899. The date is converted with CType,
    ''' so its text follows the current culture's format.
    ''' </summary>
    Public Sub BuildDocumentTarget(ByVal firstText As String, ByVal secondText As String, ByRef target As TXTextControl.DocumentTarget)
        Dim CurrentDate As DateTime = DateTime.Now

        target = New TXTextControl.DocumentTarget(firstText & StringTable.GetString(3054899) & secondText & StringTable.GetString(3054899) & CType(CurrentDate, String))

    End Sub

    ''' <summary>
    ''' Builds an array the same length as TBA with every entry set to TBn, then passes both to
    ''' SetColumnJustifications. TBA must not be Nothing, because GetUpperBound would throw. An empty TBA gives an
    ''' empty TBD.
    ''' </summary>
    Public Sub FillJustificationArray(ByVal TBA() As Integer, ByVal TBn As Integer, ByRef report As PassStructures.HeType)
        Dim UB As Integer
        Dim TBD(TBA.GetUpperBound(0)) As Integer

        UB = TBA.GetUpperBound(0)

        For n = 0 To UB
            TBD(n) = TBn
        Next

        SetColumnJustifications(TBA, TBD, report)

    End Sub

    ''' <summary>
    ''' Wraps a single column and justification in one-element arrays so they can go through SetColumnJustifications.
    ''' </summary>
    Public Sub SetJustificationPair(ByVal column As Integer, ByVal justification As Integer, ByRef report As PassStructures.HeType)

        Dim TBA1(0) As Integer
        TBA1(0) = column

        Dim TBn(0) As Integer
        TBn(0) = justification

        SetColumnJustifications(TBA1, TBn, report)

    End Sub

    ''' <summary>
    ''' Passes the report's Footer1ColumnJustification array ByRef to SetJustificationEntry, so any
    ''' growth of the array is written back into the report.
    ''' </summary>
    Public Sub SetFooter1Justification(ByVal column As Integer, ByVal justification As Integer, ByRef report As PassStructures.HeType)

        SetJustificationEntry(column, justification, report.AutoReport.Footer1ColumnJustification)

    End Sub

    ''' <summary>
    ''' Sets one slot of FR and grows FR when column lies beyond its end. A Nothing array is treated
    ''' as upper bound 0, so the ReDim below creates it.
    ''' </summary>
    Private Sub SetJustificationEntry(ByVal column As Integer, ByVal justification As Integer, ByRef FR() As Integer)

        Dim UBr As Integer

        If FR Is Nothing Then   'UBound(FR) fails if not dimensioned
            UBr = 0
        Else
            UBr = FR.GetUpperBound(0)
        End If

        ' ReDim Preserve keeps existing values and zero-fills new slots. Example: with upper bound
        ' 5 and column 8, the array grows to bound 8, slots 6 and 7 are 0 and slot 8 gets the
        ' justification; with column 3 the bound stays 5 and only slot 3 changes.
        ReDim Preserve FR(NumericHelpers.MaxInt(column, UBr))
        FR(column) = justification

    End Sub

    ''' <summary>
    ''' Copies ruler styles into the report's column justifications, undoing the +1 that the
    ''' ApplyRulerMarkers routines apply.
    ''' </summary>
    Public Sub SetAutoReportColumnJustification(ByRef ruler As PassStructures.RulerType, ByRef report As PassStructures.HeType)
        Dim CJ As Integer

        If ruler.NumItems > 0 Then

            With report.AutoReport
                ' ReDim without Preserve clears earlier justifications. Slots 0 and 1 stay 0, and
                ' ruler entry CJ lands at slot CJ + 2; with NumItems 13 the upper bound is 15 and
                ' slots 2 to 15 are filled. ruler.Style must have at least NumItems + 1 entries.
                ReDim .ColumnJustification(ruler.NumItems + 2)    'for paste offset
                For CJ = 0 To ruler.NumItems
                    ' Example: a stored style of 3 gives justification 2, and a padding style of 1
                    ' gives 0.
                    .ColumnJustification(CJ + 2) = ruler.Style(CJ) - 1
                Next
            End With

        End If

    End Sub

    ''' <summary>
    ''' Overwrites all three title fields on every call, so optional arguments that are left out
    ''' reset the tree title and its added text to empty. Each value is trimmed, and title goes
    ''' through CType, so it must be convertible to String.
    ''' </summary>
    Public Sub SetReportTitles(ByVal title As Object, ByRef report As PassStructures.HeType, Optional ByVal treeTitle As String = "", Optional ByVal treeAddText As String = "")

        With report.AutoReport
            .ReportTitle = Trim(CType(title, String))
            .TreeReportTitle = Trim(treeTitle)
            .TreeReportTitleAddText = Trim(treeAddText)
        End With

    End Sub

    Public Sub SetTableSubTitle(ByVal subTitle As Object, ByRef report As PassStructures.HeType)

        With report.AutoReport
            .TableSubTitle = Trim(CType(subTitle, String))

        End With

    End Sub

    ''' <summary>
    ''' Because only title is passed, this call also clears TreeReportTitle and
    ''' TreeReportTitleAddText.
    ''' </summary>
    Public Sub SetReportTitle(ByVal title As Object, ByVal index As Integer, ByRef report As PassStructures.HeType)

        SetReportTitles(title, report)

    End Sub

    Public Sub SetTreeReportTitle(ByVal title As Object, ByVal treeTitle As String, ByVal index As Integer, ByRef report As PassStructures.HeType)

        ' Clears TreeReportTitleAddText, because the fourth argument takes its empty default.
        SetReportTitles(title, report, treeTitle)

    End Sub

    Public Sub SetTreeReportTitleAddText(ByVal title As Object, ByVal addText As String, ByVal index As Integer, ByRef report As PassStructures.HeType)

        ' Passes an empty tree title, so TreeReportTitle is cleared while the added text is set.
        SetReportTitles(title, report, "", addText)

    End Sub

    ''' <summary>
    ''' Delegates to SetTableSubTitle, which trims the value and overwrites TableSubTitle.
    ''' </summary>
    Public Sub SetTableSubTitleValue(ByVal subTitle As Object, ByVal index As Integer, ByRef report As PassStructures.HeType)

        SetTableSubTitle(subTitle, report)

    End Sub

    ''' <summary>
    ''' Appends one entry to the Subheadings1 list. The count is raised before the store, so entries
    ''' are 1-based: the first call writes index 1 and the second writes index 2.
    ''' </summary>
    Public Sub AddSubheading1(ByVal text As Object, ByRef report As PassStructures.HeType, Optional ByVal wrapIndent As Integer = 3)

        With report.AutoReport
            .NumSubheadings1 += 1
            ' Capacity is checked after the increment so that the slot at NumSubheadings1 exists
            ' before it is written; the 5 is passed through to
            ' ArrayHelpers.EnsureObjectArrayCapacity.
            ArrayHelpers.EnsureObjectArrayCapacity(.NumSubheadings1, .Subheadings1, 5)
            BlankIfMissing(text)
            .Subheadings1(.NumSubheadings1) = text
            ' All Subheadings1 entries share one indent field, so the value from the latest call
            ' wins.
            .Subheading1WrapIndent = wrapIndent
        End With

    End Sub

    ''' <summary>
    ''' Follows the same append rule as AddSubheading1, but for the Subheadings4 list, its count and
    ''' its own shared wrap indent.
    ''' </summary>
    Public Sub AddSubheading4(ByVal text As Object, ByRef report As PassStructures.HeType, Optional ByVal wrapIndent As Integer = 3)

        With report.AutoReport
            .NumSubheadings4 += 1
            ArrayHelpers.EnsureObjectArrayCapacity(.NumSubheadings4, .Subheadings4, 5)
            BlankIfMissing(text)
            .Subheadings4(.NumSubheadings4) = text
            .Subheading4WrapIndent = wrapIndent
        End With

    End Sub

    Public Sub AddSubheading1Copy(ByVal text As Object, ByRef report As PassStructures.HeType, Optional ByVal wrapIndent As Integer = 3)
        AddSubheading1(text, report, wrapIndent)
    End Sub

    Public Sub AddSubheading1Joined(ByVal firstText As Object, ByVal secondText As Object, ByRef report As PassStructures.HeType, Optional ByVal wrapIndent As Integer = 3)
        ' The parts are joined with &, which converts both Object operands to strings, and
        ' StringTable string 3054918 is placed between them.
        AddSubheading1(firstText & StringTable.GetString(3054918) & secondText, report, wrapIndent)
    End Sub

    Public Sub AddSubheading1Wrapped(ByVal firstText As Object, ByVal secondText As Object, ByVal thirdText As Object, ByRef report As PassStructures.HeType, Optional ByVal wrapIndent As Integer = 3)
        ' Three parts, with StringTable string 3055032 placed between each pair, are stored as one
        ' subheading.
        AddSubheading1(firstText & StringTable.GetString(3055032) & secondText & StringTable.GetString(3055032) & thirdText, report, wrapIndent)
    End Sub

    Public Sub AddSubheading4Copy(ByVal text As Object, ByRef report As PassStructures.HeType, Optional ByVal wrapIndent As Integer = 3)

        AddSubheading4(text, report, wrapIndent)
    End Sub

    Public Sub AddSubheading4Joined(ByVal firstText As Object, ByVal secondText As Object, ByRef report As PassStructures.HeType, Optional ByVal wrapIndent As Integer = 3)
        ' Same as AddSubheading1Joined, but with separator string 3055006 and the Subheadings4
        ' list.
        AddSubheading4(firstText & StringTable.GetString(3055006) & secondText, report, wrapIndent)
    End Sub

    Public Sub AddSubheading4Wrapped(ByVal firstText As Object, ByVal secondText As Object, ByVal thirdText As Object, ByRef report As PassStructures.HeType, Optional ByVal wrapIndent As Integer = 3)
        ' Subheadings4 counterpart of AddSubheading1Wrapped, using separator string 3055097.
        AddSubheading4(firstText & StringTable.GetString(3055097) & secondText & StringTable.GetString(3055097) & thirdText, report, wrapIndent)
    End Sub

    Public Sub AddSubheading1Indexed(ByVal value As Object, ByVal places As Integer, ByRef report As PassStructures.HeType, Optional ByVal wrapIndent As Integer = 3)
        ' FormatWithCode formats the value with the given places before it is appended as a
        ' Subheadings1 entry.
        AddSubheading1Copy(FormatWithCode(value, places), report, wrapIndent)
    End Sub

    Public Sub AddSubheading1IndexedPair(ByVal firstValue As Object, ByVal firstPlaces As Integer, ByVal secondValue As Object, ByVal secondPlaces As Integer, ByRef report As PassStructures.HeType, Optional ByVal wrapIndent As Integer = 3)
        ' Each value is formatted with its own places count, and the two results are then joined
        ' into a single entry as in AddSubheading1Joined.
        AddSubheading1Joined(FormatWithCode(firstValue, firstPlaces), FormatWithCode(secondValue, secondPlaces), report, wrapIndent)
    End Sub

End Module
