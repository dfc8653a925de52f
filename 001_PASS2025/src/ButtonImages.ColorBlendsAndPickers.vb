' Builds button images, gradient brushes, font styles and an ellipse path for drawing, and runs
' the color and line-estimation dialogs. The two button routines style a drop-down window and then
' draw three consecutive runs of symbols into its button images. The gradient brushes are built
' from a fill's gradient stops: a rectangle is adjusted, a LinearGradientBrush is created, and a
' ColorBlend from BuildColorBlend or FillColorBlend is applied. The dialog routines share one
' pattern: save the caller's values, show a modal form, then copy the form's values back on
' acceptance or restore the saved ones.
Imports System.Math
Imports GALVITRO

Partial Module ButtonImages

    Public Sub ApplySplitButtonImages(ByRef obj As SplitButton)
        ' The style is applied before the window is configured and before any symbols are drawn
        ' into the existing .B(i).Image objects.
        ApplySplitButtonStyle(obj)
        With obj.DDWT
            ConfigureWindow(obj.DDWT, ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(4), StringTable.GetText(3145397), StringTable.GetText(3144470), StringTable.GetText(3144632), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(6), CType(ConstantTable2.ConstantHashValue(26), ContentAlignment), 0, FontStyle.Bold, FontStyle.Bold)
            For i = 1 To GlobalState.SplitSymbols.NIBT2
                PlotDrawingHelpers.DrawSymbolByIndex(0, GlobalState.SplitSymbols.CBRTB2(i), .B(i).Image)
            Next i
            ' The three symbol lists fill B in one run: with NIBT2=3 and NIBi2=2, CBRiBT2(1) goes
            ' to B(4) and CBRoBT2(1) goes to B(6).
            For i = 1 To GlobalState.SplitSymbols.NIBi2
                PlotDrawingHelpers.DrawSymbolByIndex(0, GlobalState.SplitSymbols.CBRiBT2(i), .B(GlobalState.SplitSymbols.NIBT2 + i).Image)
            Next i
            For i = 1 To GlobalState.SplitSymbols.NIBo2
                PlotDrawingHelpers.DrawSymbolByIndex(0, GlobalState.SplitSymbols.CBRoBT2(i), .B(GlobalState.SplitSymbols.NIBT2 + GlobalState.SplitSymbols.NIBi2 + i).Image)
            Next i
        End With
    End Sub


    Public Sub ApplyDropDownButtonImages(ByRef obj As DropDownButton)
        ' Same sequence as ApplySplitButtonImages, but with a different style routine and
        ' different window texts.
        ApplyDropDownButtonStyle(obj)
        With obj.DDWT
            ConfigureWindow(obj.DDWT, ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(4), StringTable.GetText(3144622), StringTable.GetText(3144612), StringTable.GetText(3144688), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(6), CType(ConstantTable2.ConstantHashValue(26), ContentAlignment), 0, FontStyle.Bold, FontStyle.Bold)
            For i = 1 To GlobalState.SplitSymbols.NIBT2
                PlotDrawingHelpers.DrawSymbolByIndex(0, GlobalState.SplitSymbols.CBRTB2(i), .B(i).Image)
            Next i
            For i = 1 To GlobalState.SplitSymbols.NIBi2
                PlotDrawingHelpers.DrawSymbolByIndex(0, GlobalState.SplitSymbols.CBRiBT2(i), .B(GlobalState.SplitSymbols.NIBT2 + i).Image)
            Next i
            For i = 1 To GlobalState.SplitSymbols.NIBo2
                PlotDrawingHelpers.DrawSymbolByIndex(0, GlobalState.SplitSymbols.CBRoBT2(i), .B(GlobalState.SplitSymbols.NIBT2 + GlobalState.SplitSymbols.NIBi2 + i).Image)
            Next i
        End With
    End Sub


    ''' <summary>
    ''' The caller must size CB with N+2 entries. Every color gets the given Alpha, and the stops
    ''' are padded so that the blend runs from position 0 to position 1.
    ''' </summary>
    Public Sub FillColorBlend(ByVal Alpha As Integer, ByRef CB As System.Drawing.Drawing2D.ColorBlend, ByRef Fill As ChartModel.FillStructure)
        Dim nCol() As Integer, pos() As Single


        Select Case Fill.Gradient.N

            ' With no stops, the blend is plain white across the whole range and uses only two
            ' entries.
            Case 0
                CB.Colors(0) = Color.FromArgb(Alpha, Color.White)
                CB.Positions(0) = 0
                CB.Colors(1) = Color.FromArgb(Alpha, Color.White)
                CB.Positions(1) = 1
                Exit Sub

            ' A single stop gives a solid color: three entries of the same color, with the middle
            ' position taken from the table.
            Case 1
                CB.Colors(0) = Color.FromArgb(Alpha, Fill.Gradient.Color(1))
                CB.Positions(0) = 0
                CB.Colors(1) = Color.FromArgb(Alpha, Fill.Gradient.Color(1))
                CB.Positions(1) = ConstantTable2.ConstantSingleValue(2)
                CB.Colors(2) = Color.FromArgb(Alpha, Fill.Gradient.Color(1))
                CB.Positions(2) = 1
                Exit Sub
        End Select

        ReDim pos(Fill.Gradient.N)
        For i = 1 To Fill.Gradient.N
            pos(i) = Fill.Gradient.Position(i)
        Next i
        ' ColorBlend positions must rise from 0 to 1, so stops are written in the order of the
        ' indices in nCol from SortRealData, not in their stored order.
        Call GradientSorter.SortRealData(Fill.Gradient.N, pos, nCol)

        For i = 1 To Fill.Gradient.N
            CB.Colors(i) = Color.FromArgb(Alpha, Fill.Gradient.Color(nCol(i)))
            CB.Positions(i) = Fill.Gradient.Position(nCol(i))
        Next i

        CB.Colors(0) = Color.FromArgb(Alpha, Fill.Gradient.Color(nCol(1)))
        CB.Positions(0) = 0
        CB.Colors(Fill.Gradient.N + 1) = Color.FromArgb(Alpha, Fill.Gradient.Color(nCol(Fill.Gradient.N)))
        CB.Positions(Fill.Gradient.N + 1) = 1

    End Sub

    ''' <summary>
    ''' Same as FillColorBlend but with the stored colors' own alpha. N=1 goes through the general
    ''' path and gives three entries of one color.
    ''' </summary>
    Public Sub BuildColorBlend(ByRef CB As System.Drawing.Drawing2D.ColorBlend, ByRef Fill As ChartModel.FillStructure)
        Dim nCol() As Integer, pos() As Single

        With Fill.Gradient
            If .N = 0 Then
                CB.Colors(0) = Color.White
                CB.Positions(0) = 0
                CB.Colors(1) = Color.White
                CB.Positions(1) = 1
                Exit Sub
            End If
            ReDim pos(.N)
            For i = 1 To .N
                pos(i) = .Position(i)
            Next i
            Call GradientSorter.SortRealData(.N, pos, nCol)
            For i = 1 To .N
                CB.Colors(i) = .Color(nCol(i))
                CB.Positions(i) = .Position(nCol(i))
            Next i
            CB.Colors(0) = .Color(nCol(1))
            CB.Positions(0) = 0
            CB.Colors(.N + 1) = .Color(nCol(.N))
            CB.Positions(.N + 1) = 1
        End With
    End Sub

    ''' <summary>
    ''' The caller receives an independent clone in BRU and owns it; the local brush is disposed.
    ''' </summary>
    Public Sub CreateGradientBrush(ByRef Fill As ChartModel.FillStructure, ByRef BRU As Brush)
        Dim BLB As System.Drawing.Drawing2D.LinearGradientBrush
        Dim RE As RectangleF = Fill.Bounds
        Dim CB As System.Drawing.Drawing2D.ColorBlend
        RE.Y -= ConstantTable2.ConstantSingleValue(63)
        ' Abs and the table lower bound keep the height and width from going below that bound
        ' after the rectangle is shifted and shrunk.
        RE.Height = NumericHelpers.MaxDouble(Abs(RE.Height - ConstantTable2.ConstantSingleValue(63)), ConstantTable2.ConstantKeyValue(53))
        RE.Width = NumericHelpers.MaxDouble(Abs(RE.Width), ConstantTable2.ConstantKeyValue(53))
        ' Blue and Yellow are placeholders only; setting InterpolationColors below replaces them.
        ' The angle is a table value minus Fill.Angle.
        BLB = New System.Drawing.Drawing2D.LinearGradientBrush(RE, Color.Blue, Color.Yellow, ConstantTable2.ConstantSingleValue(17) - Fill.Angle)
        ' N+2 entries match what BuildColorBlend writes: one per stop plus the two padding ends.
        CB = New System.Drawing.Drawing2D.ColorBlend(Fill.Gradient.N + 2)
        BuildColorBlend(CB, Fill)
        BLB.InterpolationColors = CB
        BRU = BLB.Clone
        BLB.Dispose()
    End Sub

    ''' <summary>
    ''' Same as CreateGradientBrush, except that the blend comes from FillColorBlend with the given
    ''' Alpha.
    ''' </summary>
    Public Sub DrawGradientBrush(ByVal Alpha As Integer, ByRef Fill As ChartModel.FillStructure, ByRef BRU As Brush)
        Dim BLB As System.Drawing.Drawing2D.LinearGradientBrush
        Dim RE As RectangleF = Fill.Bounds
        Dim CB As System.Drawing.Drawing2D.ColorBlend
        RE.Y -= ConstantTable2.ConstantSingleValue(63)
        RE.Height = NumericHelpers.MaxDouble(Abs(RE.Height - ConstantTable2.ConstantSingleValue(63)), ConstantTable2.ConstantKeyValue(53))
        RE.Width = NumericHelpers.MaxDouble(Abs(RE.Width), ConstantTable2.ConstantKeyValue(53))
        BLB = New System.Drawing.Drawing2D.LinearGradientBrush(RE, Color.Blue, Color.Yellow, ConstantTable2.ConstantSingleValue(17) - Fill.Angle)
        CB = New System.Drawing.Drawing2D.ColorBlend(Fill.Gradient.N + 2)
        FillColorBlend(Alpha, CB, Fill)
        BLB.InterpolationColors = CB
        BRU = BLB.Clone
        BLB.Dispose()
    End Sub

    ''' <summary>
    ''' Any argument above zero turns its style on; zero or negative leaves it off. For example,
    ''' B=1, I=0, U=2 gives Bold plus Underline.
    ''' </summary>
    Public Function GetFontStyle(ByVal B As Integer, ByVal I As Integer, ByVal U As Integer) As FontStyle

        If B > 0 Then
            If I > 0 Then
                If U > 0 Then
                    ' The FontStyle values are distinct bits, so adding them gives the same result
                    ' as combining them with Or.
                    GetFontStyle = FontStyle.Bold + FontStyle.Italic + FontStyle.Underline
                Else
                    GetFontStyle = FontStyle.Bold + FontStyle.Italic
                End If
            Else
                If U > 0 Then
                    GetFontStyle = FontStyle.Bold + FontStyle.Underline
                Else
                    GetFontStyle = FontStyle.Bold
                End If
            End If
        Else
            If I > 0 Then
                If U > 0 Then
                    GetFontStyle = FontStyle.Italic + FontStyle.Underline
                Else
                    GetFontStyle = FontStyle.Italic
                End If
            Else
                If U > 0 Then
                    GetFontStyle = FontStyle.Underline
                Else
                    GetFontStyle = FontStyle.Regular
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' With both alignments centered, (XB, YB) is the center point of the text rather than its
    ''' top-left corner.
    ''' </summary>
    Public Sub DrawCenteredText(ByRef GW As Graphics, ByRef BT As Brush, ByRef FT As Font, ByRef TS As String, ByRef XB As Single, ByRef YB As Single)
        Dim SFR As New StringFormat


        With SFR
            .LineAlignment = StringAlignment.Center
            .Alignment = StringAlignment.Center
            GW.DrawString(TS, FT, BT, XB, YB, SFR)
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' A deep copy of the starting color is kept so that a cancelled dialog leaves Co as it was.
    ''' </summary>
    Public Sub PickColor(ByRef ThB As Button, ByRef Co As Color, ByVal DivN As Integer)
        Dim PR As ColorChooserFrm
        Dim C0 As Color

        ' This uses the project's default form instance, which is disposed at the end of the
        ' routine.
        PR = My.Forms.ColorChooserFrm
        C0 = WindowHelpers.DeepCopy(Co)
        With PR
            .ColorSlot6 = DivN
            .MyColor = WindowHelpers.DeepCopy(Co)
            PR.ShowDialog()
            If Not PR.Cancelled Then
                Co = PR.MyColor
                ' On acceptance, the button shows the new color and the color is recorded among
                ' the recent colors.
                ShowColorButton(0, ThB, Co)
                ShapeDataIo.AddRecentColor(Co)
            Else
                Co = WindowHelpers.DeepCopy(C0)
            End If
            .Dispose()
        End With
        PR = Nothing
    End Sub

    ''' <summary>
    ''' Works like PickColor, but the color is passed as an ARGB integer and converted to and from
    ''' Color around the dialog.
    ''' </summary>
    Public Sub PickColorInto(ByRef ThB As Button, ByRef Co As Integer, ByVal DivN As Integer)
        Dim PR As ColorChooserFrm
        Dim C0 As Integer

        PR = My.Forms.ColorChooserFrm
        C0 = Co
        With PR
            .MyColor = Color.FromArgb(Co)
            .ColorSlot6 = DivN
            .ShowDialog()
            If Not PR.Cancelled Then
                Co = PR.MyColor.ToArgb
                ShowColorButton(0, ThB, PR.MyColor)
                ShapeDataIo.AddRecentColorArgb(Co)
            Else
                Co = C0
            End If
            .Dispose()
        End With

        PR = Nothing
    End Sub

    ''' <summary>
    ''' The five ByRef values are saved, loaded into the form, and then either copied back or
    ''' restored, depending on ._isDirty after the dialog closes.
    ''' </summary>
    Public Sub EstimateLine(ByVal SC As Integer, ByRef x1 As Integer, ByRef y1 As Integer, ByRef x2 As Integer, ByRef y2 As Integer, ByRef A As Double, ByVal Gr As Integer)
        Dim PR As New LineEstimationFrm
        Dim XN As Integer, YN As Integer, XM As Integer, YM As Integer
        Dim AN As Double
        XN = x1
        YN = y1
        XM = x2
        YM = y2
        AN = A
        With PR
            .Signal1 = Gr
            .Channel = SC
            ._primaryIndex = x1
            ._secondaryIndex = y1
            ._inputA = x2
            .SelectedDataLogger_Index = y2
            ._rate = A
            PR.ShowDialog()
            ' A False ._isDirty is the case that accepts the form's values; any other result
            ' restores the saved copies.
            If Not ._isDirty Then
                SC = .Channel
                x1 = ._primaryIndex
                y1 = ._secondaryIndex
                x2 = ._inputA
                y2 = .SelectedDataLogger_Index
                A = ._rate
            Else
                x1 = XN
                y1 = YN
                x2 = XM
                y2 = YM
                A = AN
            End If
            .Dispose()
        End With
        PR = Nothing

    End Sub

    ''' <summary>
    ''' Overwrites Fill.Nodes, X and Y with the two corner points of the scaled box, sets AbsCenter,
    ''' and appends a circle to GDP.
    ''' </summary>
    Public Sub DrawEllipseOnPath(ByRef Fill As ChartModel.FillStructure, ByRef BT As Single, ByRef GDP As System.Drawing.Drawing2D.GraphicsPath)
        Dim X1i As Single, Y1i As Single, X2i As Single, Y2i As Single, CY As Single
        Dim NO As Single, NI As Single, WI As Single, HI As Single

        With Fill
            .Nodes = 1
            .X = New Single(1) {}
            .Y = New Single(1) {}

            NO = .Bounds.Width * BT
            NI = .Bounds.Height * BT

            ' The box is scaled by BT around an offset of (BT-1) times the size over a table
            ' constant. With BT=1, the corners are exactly Bounds.
            X1i = .Bounds.X - .Bounds.Width * (BT - 1) / ConstantTable2.ConstantSingleValue(3)
            Y1i = .Bounds.Y - .Bounds.Height * (BT - 1) / ConstantTable2.ConstantSingleValue(3)
            X2i = X1i + .Bounds.Width * BT
            Y2i = Y1i + .Bounds.Height * BT

            ' Center is given relative to the scaled box and divided by a table constant, then
            ' turned into absolute coordinates.
            .AbsCenter.X = X1i + (X2i - X1i) * .Center.X / ConstantTable2.ConstantSingleValue(9)
            .AbsCenter.Y = Y1i + (Y2i - Y1i) * .Center.Y / ConstantTable2.ConstantSingleValue(9)

            .X(0) = X1i
            .Y(0) = Y1i
            .X(1) = X2i
            .Y(1) = Y2i

            ' The figure is a circle whose diameter is the larger scaled side. CY shifts it along
            ' the shorter axis.
            WI = NumericHelpers.MaxFloat(NO, NI)
            HI = NumericHelpers.MinFloat(NO, NI)
            CY = (WI - HI) / ConstantTable2.ConstantSingleValue(3)

            ' For NO=100 and NI=60, the circle is 100 by 100, placed at X1i and moved up by 40
            ' over the table constant. When NO equals NI, CY is zero.
            If NO > NI Then
                GDP.AddEllipse(X1i, Y1i - CY, WI, WI)
            Else
                GDP.AddEllipse(X1i - CY, Y1i, WI, WI)
            End If
        End With
    End Sub

End Module
