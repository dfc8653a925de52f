' Strips marker sequences from text, draws a three-segment line sample into a PictureBox, fills a
' ListBox or a two-column ListView from ChartRefrences entries chosen by a case number, and passes
' a number format to the plot form. The routines keep no state of their own. They read the
' ChartRefrences table and write straight into the controls passed to them. Each list routine
' clears its control before adding, so calling it again replaces its contents rather than
' appending to them. The ListView routines add both columns before sizing them, and the width
' split depends on that order.
Partial Module ChartRenderer
#Region "Format"
    ''' <summary>
    ''' Nine nested Replace calls run innermost first. Seven two-character markers, each Chr(11)
    ''' plus a second character, are turned into a single "(", then √(fr, then ∂(fr). vbTextCompare
    ''' makes the matching case-insensitive, which matters for the xT marker. ∂(fr) is replaced with
    ''' its closing parenthesis included, so "a∂(fr)b" becomes "a(b". "a√(frb" also becomes "a(b".
    ''' </summary>
    Function CleanText(ByVal mss As String) As String
        CleanText = Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(mss, String.Concat(Chr(11), Chr(4)), "(", , , vbTextCompare), String.Concat(Chr(11), Chr(2)), "(", , , vbTextCompare), String.Concat(Chr(11), Chr(6)), "(", , , vbTextCompare), String.Concat(Chr(11), Chr(13)), "(", , , vbTextCompare), String.Concat(Chr(11), Chr(15)), "(", , , vbTextCompare), String.Concat(Chr(11), Chr(7)), "(", , , vbTextCompare), String.Concat(Chr(11), "xT"), "(", , , vbTextCompare), "√(fr", "(", , , vbTextCompare), "∂(fr)", "(", , , vbTextCompare)
    End Function
    ''' <summary>
    ''' Draws a preview of a line style into CndlSMPLE: a vertical axis, a horizontal axis and an
    ''' inset diagonal. Each one is drawn with the pen that LayoutLineWithCaps prepares for segment
    ''' index 1, 0 and 2 in turn, working from the cloned line mpt and the geometry in ps. The
    ''' drawing area is the box size minus 2 in each direction.
    ''' </summary>
    Friend Sub RenderLineChart(ByRef CndlSMPLE As PictureBox, ByVal PatStyles As LineGroupsStructure, ByRef Fill As FillGroupsStructure)
        Dim hh As Single
        Dim ww As Single
        ww = CndlSMPLE.Width - 2
        hh = CndlSMPLE.Height - 2
        Dim Dn As Integer
        Dim sp As Single
        Dim Del As Integer
        Dim mpt As LineStructure
        Dim ps As LinePointsStructure
        Dim X1 As Single
        Dim X2 As Single
        Dim Y1 As Single
        Dim Y2 As Single
        Dim Pen1 As Pen
        ' sp is the margin on all four sides, one forty-second of the drawing width. For a 422×222
        ' box, ww is 420, hh is 220 and sp is 10, so the axes meet at (10, 210).
        sp = ww / 42
        Dn = ww / 42
        ' The starting pen width comes from NumericHelpers.MaxIntValue, given the style width of
        ' the first group in PatStyles and 1.
        Pen1 = New Pen(Color.Black, NumericHelpers.MaxIntValue(PatStyles.Group(0).Style.Width, 1))
        ' CInt(ww) and CInt(hh) must be positive for the Bitmap constructor, so a box 2 pixels or
        ' smaller in either direction cannot be rendered.
        Dim imgShape As New Bitmap(CInt(ww), CInt(hh))
        mpt = CloneLineForGroup(PatStyles)
        Using Grph As System.Drawing.Graphics = Graphics.FromImage(imgShape)
            Grph.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            X1 = sp
            X2 = ww - sp
            Y1 = sp
            Y2 = hh - sp
            ' ps holds the segment passed to LayoutLineWithCaps. BX1 and BY1 are fixed at 15, BX2
            ' and BY2 at the drawing size, and only the endpoint fields change between the three
            ' calls. Here X1 equals X2, which describes the vertical axis from the bottom (Y2) up
            ' to the top (Y1).
            With ps
                .BX1 = 15
                .BY1 = 15
                .BX2 = ww
                .BY2 = hh
                .X1 = X1
                .X2 = X1
                .Y1 = Y2
                .Y2 = Y1
            End With
            Pen1.Dispose()
            ' Each segment follows the same order: fill ps with that segment's endpoints, let
            ' LayoutLineWithCaps set up Pen1 for the segment index, then draw the same endpoints
            ' with Pen1. The ps fields and the DrawLine arguments must therefore be changed
            ' together.
            LayoutLineWithCaps(1, mpt, ps, Pen1)
            Grph.DrawLine(Pen1, X1, Y2, X1, Y1)
            ' The horizontal axis runs along the bottom margin as index 0, from (X1, Y2) to (X2,
            ' Y2).
            ps.X1 = X1
            ps.X2 = X2
            ps.Y1 = Y2
            ps.Y2 = Y2
            Pen1.Dispose()
            LayoutLineWithCaps(0, mpt, ps, Pen1)
            Grph.DrawLine(Pen1, X1, Y2, X2, Y2)
            ' The diagonal is pulled 3 pixels inside the axes on every side so that it stays clear
            ' of them. In the 422×222 example it runs from (13, 207) to (407, 13), bottom-left to
            ' top-right.
            Del = 3
            X1 += Del
            X2 -= Del
            Y2 -= Del
            Y1 += Del
            ' In ps, Y1 takes the bottom coordinate and Y2 the top one, matching the DrawLine call
            ' that starts at the bottom.
            ps.X1 = X1
            ps.X2 = X2
            ps.Y1 = Y2
            ps.Y2 = Y1
            Pen1.Dispose()
            LayoutLineWithCaps(2, mpt, ps, Pen1)
            Grph.DrawLine(Pen1, X1, Y2, X2, Y1)
        End Using
        ' The bitmap now belongs to the box as its image, so it is not disposed here. The image it
        ' replaces is disposed, and so is the pen.
        Dim oldImg As Image = CndlSMPLE.Image
        CndlSMPLE.Image = imgShape
        If oldImg IsNot Nothing AndAlso oldImg IsNot imgShape Then oldImg.Dispose()
        Pen1.Dispose()
    End Sub
#End Region

#Region "Sort Data Bases"

#Region "List Views and Combo Referrences"
    ''' <summary>
    ''' Clears cmb and refills it by case ct. When fle is True, extra entries are interleaved, so an
    ''' entry's index shifts with fle. Case 0 gives 29 entries without fle and 42 with it, and
    ''' ChartRefrences(0) comes first only when fle is set. Case 1 gives 8 or 10 entries. Any other
    ''' ct leaves the list empty. Code that picks entries by index has to use the same fle value.
    ''' </summary>
    Sub FillListBox(ByVal ct As Integer, ByVal fle As Boolean, ByRef cmb As ListBox)
        Dim rfObj As ListBox.ObjectCollection = cmb.Items
        rfObj.Clear()
        With rfObj
            Select Case ct
                Case 0
                    If fle Then .Add(ChartRefrences(0))
                    .Add(ChartRefrences(101))
                    .Add("")
                    .Add("")
                    .Add("")
                    .Add("")
                    .Add("")
                    .Add("")
                    .Add("")
                    If fle Then .Add("")
                    .Add("")
                    If fle Then
                        .Add("")
                        .Add("")
                        .Add("")
                        .Add("")
                        .Add("")
                        .Add("")
                        .Add("")
                        .Add("")
                    End If
                    .Add("")
                    .Add("")
                    .Add("")
                    If fle Then .Add("")
                    .Add("")
                    If fle Then .Add("")
                    .Add("")
                    .Add("")
                    If fle Then .Add("")
                    .Add("")
                    .Add("")
                    .Add("")
                    .Add("")
                    .Add("")
                    .Add("")
                    .Add("")
                    .Add("")
                    .Add("")
                    .Add("")
                    .Add("")
                    .Add("")
                    .Add("")
                    .Add("")
                Case 1
                    Dim dt As New DateTime(2055, 7, 14, 4, 7, 27)
                    Dim ItemList(50) As String
                    .Add("")
                    .Add("")
                    .Add("")
                    .Add("")
                    .Add("")
                    .Add("")
                    .Add("")
                    .Add("")
                    If fle Then
                        .Add("")
                        .Add("")
                    End If
            End Select
        End With
        ' Only the local reference is dropped; the items stay in cmb.
        rfObj = Nothing
    End Sub
    ''' <summary>
    ''' Rebuilds lst with two columns headed by ChartRefrences 48 and 49 and twelve rows. Each row
    ''' pairs a reference entry with a second entry as its sub-item. The first row's value is the
    ''' literal "0" rather than a reference entry.
    ''' </summary>
    Sub PopulateSummaryView(ByRef lst As ListView)
        With lst.Columns
            .Clear()
            .Add(ChartRefrences(48))
            .Add(ChartRefrences(49))
        End With
        With lst.Items
            .Clear()
            With .Add(ChartRefrences(8))
                .SubItems.Add("0")
            End With
            With .Add(ChartRefrences(106))
                .SubItems.Add(ChartRefrences(107))
            End With
            With .Add(ChartRefrences(108))
                .SubItems.Add(ChartRefrences(111))
            End With
            With .Add(ChartRefrences(112))
                .SubItems.Add(ChartRefrences(113))
            End With
            With .Add(ChartRefrences(114))
                .SubItems.Add(ChartRefrences(116))
            End With
            With .Add(ChartRefrences(120))
                .SubItems.Add(ChartRefrences(126))
            End With
            With .Add(ChartRefrences(127))
                .SubItems.Add(ChartRefrences(128))
            End With
            With .Add(ChartRefrences(129))
                .SubItems.Add(ChartRefrences(130))
            End With
            With .Add(ChartRefrences(131))
                .SubItems.Add(ChartRefrences(132))
            End With
            With .Add(ChartRefrences(54))
                .SubItems.Add(ChartRefrences(69))
            End With
            With .Add(ChartRefrences(70))
                .SubItems.Add(ChartRefrences(421))
            End With
            With .Add(ChartRefrences(820))
                .SubItems.Add(ChartRefrences(729))
            End With
        End With
        With lst.Columns
            ' The first column gets one eighth of the display width plus ScaleX(15, 0), rounded by
            ' CInt. The second column takes the rest. For a width of 400 that is 50 plus the ScaleX
            ' value.
            Dim cw As Integer = CInt(lst.DisplayRectangle.Width / 8 + MeasureHelper.ScaleX(15, 0))
            .Item(0).Width = cw
            .Item(1).Width = lst.DisplayRectangle.Width - cw
        End With
    End Sub
    ''' <summary>
    ''' Uses the same two-column layout as PopulateSummaryView, headed by ChartRefrences 47 and 50.
    ''' Each row shows a date format pattern in the first column and, in the second, a fixed sample
    ''' DateTime formatted with that pattern, so pattern and result sit side by side. A ct outside 1
    ''' to 3 adds no rows, but the columns are still sized.
    ''' </summary>
    Sub PopulateDatedListView(ByVal ct As Integer, ByRef lst As ListView)
        With lst.Columns
            .Clear()
            .Add(ChartRefrences(47))
            .Add(ChartRefrences(50))
        End With
        With lst.Items
            .Clear()
            Select Case ct
                Case 1
                    Dim dt As New DateTime(2055, 7, 14, 4, 7, 27)
                    Dim ItemList(50) As String
                    ' This row uses the literal pattern "yyyy", so its value column shows the
                    ' four-digit year of dt.
                    .Add(ChartRefrences(11)).SubItems.Add(Format(dt, "yyyy"))
                    .Add(ChartRefrences(12)).SubItems.Add(Format(dt, ChartRefrences(14)))
                    ' it starts at 1 and rises by one after each row, reaching 41 at the last row
                    ' of this case. ItemList has slots 0 to 50, so only nine more rows can be
                    ' added this way before an index past 50 throws.
                    Dim it As Integer = 1
                    ItemList(it) = ChartRefrences(15)
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ChartRefrences(16)
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ChartRefrences(17)
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ChartRefrences(18)
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ChartRefrences(19)
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                Case 2
                    Dim dt As New DateTime(2055, 7, 14, 4, 7, 27)
                    Dim ItemList(50) As String
                    .Add("").SubItems.Add(Format(dt, ""))
                    .Add("").SubItems.Add(Format(dt, ""))
                    Dim it As Integer = 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                Case 3
                    Dim dt As New DateTime(2055, 7, 14, 4, 7, 27)
                    Dim ItemList(50) As String
                    ' These four rows alternate between the patterns ChartRefrences(10) and
                    ' ChartRefrences(22) for their values.
                    .Add(ChartRefrences(21)).SubItems.Add(Format(dt, ChartRefrences(10)))
                    .Add(ChartRefrences(20)).SubItems.Add(Format(dt, ChartRefrences(22)))
                    .Add(ChartRefrences(23)).SubItems.Add(Format(dt, ChartRefrences(10)))
                    .Add(ChartRefrences(56)).SubItems.Add(Format(dt, ChartRefrences(22)))
                    Dim it As Integer = 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
                    ItemList(it) = ""
                    .Add(ItemList(it)).SubItems.Add(Format(dt, ItemList(it)))
                    it += 1
            End Select
        End With
        With lst.Columns
            ' The split matches PopulateSummaryView. Both columns were added at the top of this
            ' routine, so Item(1) exists even when ct matches no case.
            Dim cw As Integer = CInt(lst.DisplayRectangle.Width / 8 + MeasureHelper.ScaleX(15, 0))
            .Item(0).Width = cw
            .Item(1).Width = lst.DisplayRectangle.Width - cw
        End With
    End Sub
#End Region
    ''' <summary>
    ''' Acts only when cfg is True and ct is 11. In that case the plot form receives nmbf.Clone as
    ''' its NumberFormat, and GhostReset runs after the assignment. Any other ct, or cfg False,
    ''' leaves the plot form untouched.
    ''' </summary>
    Sub ApplyNumberFormatToPlot(ByVal cfg As Boolean, ByVal ct As Integer, ByVal nmbf As NumberFormatStructure)
        If cfg Then
            Select Case ct
                Case 11
                    With My.Forms.GSPlotFrm
                        .NumberFormat = nmbf.Clone
                        .GhostReset()
                    End With
            End Select
        End If
    End Sub

#End Region

End Module
