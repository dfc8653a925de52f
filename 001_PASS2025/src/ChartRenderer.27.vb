Imports System.Math
Imports System.Windows.Forms.Cursor
Imports System.Windows.Forms.Control
Imports System.Drawing.Color
Imports System.Text
Imports Microsoft.Win32

Partial Module ChartRenderer
#Region " MetaType2 "
    Partial Public Structure MetaType2
        ''' <summary>
        ''' This holds axis placement, legend, title and extend settings for one chart. It is
        ''' written as a single Ichar12-delimited record.
        ''' </summary>
        Dim Version As Integer
        Dim AxisLoc() As Integer
        Dim iAxisActive() As Integer
        Dim AxisLineLoc() As Integer
        Dim AxisLabelLoc() As Integer
        Dim AxisExactLoc() As Integer
        Dim Title1() As Integer
        Dim Title2() As Integer
        Dim XAxisIndex As Integer
        Dim YAxisIndex As Integer
        Dim iPlot() As Integer
        Dim iExtend() As Integer
        Dim iExtendActive() As Integer
        Dim Bottom As Integer
        Dim Intercept() As Double
        Dim LegendTop As Integer
        Dim LegendLeft As Integer
        Dim LegendLength As Integer
        Dim Placement As Integer
        Dim RightEdge As Integer
        Dim ShowAxis() As Integer
        Dim ShowLegend As Integer
        Dim Slope() As Double
        Dim Max() As Double
        Dim Min() As Double

        Friend Sub ParseFromString(ByVal plstr As String)
            Dim DefaultArray() As String = {PlotDefault}
            ' A count of 23 or fewer fields is treated as a short record and every field gets its
            ' default. Above that, fields are read from index 1 onward in exactly the order
            ' Format3 writes them.
            If DelimitedTextParser.FindSubStrings(plstr, GlobalState.Ichar12, DefaultArray) <= 23 Then
                Version = 0
                ' AllocateArrays must run first. A fresh structure has every array Nothing, so
                ' these assignments would throw a NullReferenceException.
                AxisLoc(2) = 0 : AxisLoc(3) = 0
                AxisLoc(0) = 0 : AxisLoc(1) = 0
                iExtend(0) = 0 : iExtend(1) = 0
                ' The extend-active flags default to 1 while every other field defaults to 0.
                iExtendActive(0) = 1 : iExtendActive(1) = 1
                iExtend(2) = 0 : iExtend(3) = 0
                iExtend(3) = 0 : iExtendActive(2) = 1
                iExtendActive(3) = 1
                Bottom = 0
                LegendTop = 0
                LegendLeft = 0
                LegendLength = 0
                Placement = 0
                RightEdge = 0
                ShowAxis(0) = 0 : ShowAxis(1) = 0 : ShowAxis(2) = 0 : ShowAxis(3) = 0
                ShowLegend = 0
                Title1(2) = 0 : Title2(2) = 0
                Title1(3) = 0 : Title2(3) = 0
                Title1(0) = 0 : Title2(0) = 0
                Title1(1) = 0 : Title2(1) = 0
            Else
                Dim I As Integer = 0
                I += 1 : Version = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : AxisLoc(2) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : AxisLoc(3) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : AxisLoc(0) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : AxisLoc(1) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : iExtend(0) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : iExtend(1) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : iExtendActive(0) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : iExtendActive(1) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : iExtend(2) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : iExtend(3) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : iExtendActive(2) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : iExtendActive(3) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : Bottom = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : LegendTop = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : LegendLeft = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : LegendLength = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : Placement = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : RightEdge = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : ShowAxis(0) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : ShowAxis(1) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : ShowAxis(2) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : ShowAxis(3) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : ShowLegend = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : Title1(2) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : Title2(2) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : Title1(3) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : Title2(3) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : Title1(0) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : Title2(0) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : Title1(1) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : Title2(1) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
            End If
        End Sub

        Friend Function Format3() As String
            Dim Idel As String = GlobalState.Ichar12
            Dim mpstr As String
            With Me
                ' The write order (AxisLoc 2,3,0,1, then extends, legend, ShowAxis, titles
                ' 2,3,0,1) must match ParseFromString field for field, 32 values in all.
                ' Reordering either side shifts every later field.
                mpstr = .Version.ToString & Idel & .AxisLoc(2).ToString & Idel & _
                        .AxisLoc(3).ToString & Idel & .AxisLoc(0).ToString & Idel & _
                        .AxisLoc(1).ToString & Idel & .iExtend(0).ToString & _
                        Idel & .iExtend(1).ToString & Idel & _
                        .iExtendActive(0).ToString & Idel & _
                        .iExtendActive(1).ToString & Idel & .iExtend(2).ToString & Idel & _
                        .iExtend(3).ToString & Idel & .iExtendActive(2).ToString & Idel & _
                        .iExtendActive(3).ToString & Idel & .Bottom.ToString & Idel & _
                        .LegendTop.ToString & Idel & .LegendLeft.ToString & Idel & _
                        .LegendLength.ToString & Idel & _
                        .Placement.ToString & Idel & .RightEdge.ToString & Idel & _
                        .ShowAxis(0).ToString & Idel & _
                        .ShowAxis(1).ToString & Idel & .ShowAxis(2).ToString & Idel & _
                        .ShowAxis(3).ToString & Idel & .ShowLegend.ToString & Idel & _
                        .Title1(2).ToString & Idel & .Title2(2).ToString & Idel & _
                        .Title1(3).ToString & Idel & .Title2(3).ToString & Idel & _
                        .Title1(0).ToString & Idel & .Title2(0).ToString & Idel & _
                        .Title1(1).ToString & Idel & .Title2(1).ToString
            End With
            ' The range fields Intercept, Slope, Max and Min, along with the axis index fields,
            ' are not part of the written record.
            Return mpstr
        End Function

        ''' <summary>
        ''' ReDim without Preserve gives four elements, indexes 0 to 3, and zeroes any values
        ''' already held. Call it before parsing, not after.
        ''' </summary>
        Friend Sub AllocateArrays()
            ReDim AxisLoc(3)
            ReDim iAxisActive(3)
            ReDim AxisLineLoc(3)
            ReDim AxisLabelLoc(3)
            ReDim AxisExactLoc(3)
            ReDim ShowAxis(3)
            ReDim iPlot(3)
            ReDim iExtend(3)
            ReDim iExtendActive(3)
            ReDim Title1(3)
            ReDim Title2(3)
        End Sub

        Friend Sub InitializeAxes(ByVal Iset As Integer)
            ' These four arrays get two elements, indexes 0 and 1, one per axis. They are reset to
            ' zero on every call.
            ReDim Intercept(1) : ReDim Slope(1) : ReDim Max(1) : ReDim Min(1)
            ' Iset 1 swaps the axis indexes. Any value other than 0 or 1 leaves XAxisIndex and
            ' YAxisIndex as they were.
            Select Case Iset
                Case 0
                    XAxisIndex = 0 : YAxisIndex = 1
                Case 1
                    XAxisIndex = 1 : YAxisIndex = 0
            End Select
        End Sub

    End Structure
#End Region

#Region " ActiveLineStructure2 "
    <Serializable()> Public Structure ActiveLineStructure2
        Implements ICloneable

        Dim Version As Integer
        Dim Active As Integer
        Dim Line As LineGroupsStructure2
        Dim LineAddEnds As LineAddEndsType2
        Dim X1 As String
        Dim X2 As String
        Dim Y1 As String
        Dim Y2 As String

        Friend Sub ParseFromString(ByVal plstr As String)
            Dim DefaultArray() As String = {PlotLines}
            ' The record is split on Ichar7, not Ichar12 as in MetaType2. The nested Line and
            ' LineAddEnds settings are carried as single fields within it.
            If DelimitedTextParser.FindSubStrings(plstr, GlobalState.Ichar7, DefaultArray) > ConstantTable2.ConstantHashValue(6) Then
                Dim I As Integer = 0
                ' The order is Version, Active, Line, LineAddEnds, X1, X2, Y1, Y2, matching
                ' Format2.
                I += 1 : Version = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : Active = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : Line.ParseGroups(DefaultArray(I))
                I += 1 : LineAddEnds.ParseAddEnds(DefaultArray(I))
                I += 1 : X1 = DefaultArray(I)
                I += 1 : X2 = DefaultArray(I)
                I += 1 : Y1 = DefaultArray(I)
                I += 1 : Y2 = DefaultArray(I)
            Else
                Version = 0
                Active = 0
                Line.ParseGroups(StringTable.GetString(1351220))
                X1 = ""
                X2 = ""
                Y1 = ""
                Y2 = ""
                ' Only Active is reset on LineAddEnds. Its other fields keep whatever they held
                ' before.
                LineAddEnds.Active = 0
            End If
        End Sub

        Friend Function Format2() As String
            Dim Idel As String = GlobalState.Ichar7
            Dim mpstr As String
            With Me
                mpstr = .Version.ToString & Idel & _
                    .Active.ToString & Idel & .Line.ToSettingString & Idel & .LineAddEnds.Serialize & Idel & _
                    .X1 & Idel & .X2 & Idel & .Y1 & Idel & .Y2
            End With
            Return mpstr
        End Function

        ''' <summary>
        ''' The clone of any of the structures' routine is always prepared so,
        ''' whenever an item is a sub structure then its clone routine is called
        ''' and the main routine returns the cloned structures.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim Copy As New ActiveLineStructure2
            With Copy
                .Version = Version
                .Active = Active
                ' A structure assignment copies fields, but any arrays or objects inside Line and
                ' LineAddEnds would still be shared. Their own Clone is called so the copy is
                ' independent. Strings are immutable and can be assigned directly.
                .Line = CType(Line.Clone, LineGroupsStructure2)
                .LineAddEnds = CType(LineAddEnds.Clone, LineAddEndsType2)
                .X1 = X1
                .X2 = X2
                .Y1 = Y1
                .Y2 = Y2
            End With
            Return Copy
        End Function

        ''' <summary>
        ''' This rebuilds Line from scratch from the given style values. Any earlier groups are
        ''' lost.
        ''' </summary>
        Friend Sub Populate(ByVal iActive As Integer, ByVal iBG As Integer, ByVal I1 As Integer, _
            ByVal iFill As Integer, ByVal I2 As Integer, ByVal Z1 As Integer, ByVal z2 As Integer, ByVal LineColor As Color, _
            ByVal XV1 As String, ByVal XV2 As String, ByVal YV1 As String, ByVal YV2 As String)
            ' The line group version and end markers are reset before the style is applied.
            ' Populate therefore always produces a record with end markers off.
            Line.Version = 0
            LineAddEnds.SetActive(0)
            Active = iActive
            X1 = XV1 : X2 = XV2 : Y1 = YV1 : Y2 = YV2
            With Line
                Dim nGrp As Integer
                .GroupIndex = 0
                .DisplayOrientation = I1
                nGrp = iBG
                ' An iBG of 1 gives a single group. A value equal to ConstantHashValue(149) sets
                ' that many extra groups. Any other value keeps the NumGroups already held.
                If nGrp = 1 Then
                    .NumGroups = 0
                ElseIf nGrp = ConstantTable2.ConstantHashValue(149) Then
                    .NumGroups = ConstantTable2.ConstantHashValue(149)
                End If
                ' ReDim discards existing groups and leaves NumGroups + 1 elements. For example,
                ' NumGroups 3 gives Group(0) to Group(3).
                ReDim .Group(.NumGroups)
                .Group(0).ReadLineStyle(iFill, I2, Z1, z2, LineColor)
                If .NumGroups > 0 Then
                    For g As Integer = 1 To .NumGroups
                        With .Group(g)
                            ' Inside this With block, "." refers to Group(g), so group 0 has to be
                            ' reached through Line explicitly. Fill and style are cloned so that
                            ' later edits to one group do not reach the others.
                            .Fill = CType(Line.Group(0).Fill.Clone, FillStructure2)
                            .Style = CType(Line.Group(0).Style.Clone, LineStyleStructure2)
                            .Transparency = Line.Group(0).Transparency
                        End With
                    Next
                End If
            End With
        End Sub
    End Structure
#End Region

#Region " ExtraLineStructure2 "
    <Serializable()> Public Structure ExtraLineStructure2
        Implements ICloneable
        Dim Active As Integer
        Dim Label As String
        Dim Line As LineGroupsStructure2
        Dim LineDirection As Integer
        Dim Value As Double

        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim Copy As New ExtraLineStructure2
            With Copy
                .Active = Active
                .Label = Label
                ' Line is cloned so that the copy does not share group data with the original. The
                ' other fields are values or immutable strings.
                .Line = CType(Line.Clone, LineGroupsStructure2)
                .LineDirection = LineDirection
                .Value = Value
            End With
            Return Copy
        End Function
    End Structure
#End Region

#Region " ShapeStructure2 "
    <Serializable()> Public Structure ShapeStructure2
        Implements ICloneable
        Dim Alphabet As Integer
        Dim CharacterSet As Integer
        Dim CodePage As Integer
        Dim FontName As String
        Dim ShapeType As Integer
        Dim Text As String
        Dim Value As Integer
        ''' <summary>
        ''' Every field is a value type or a string, so this field-by-field copy is already fully
        ''' independent of the original.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim Copy As New ShapeStructure2
            With Copy
                .Alphabet = Alphabet
                .CharacterSet = CharacterSet : .CodePage = CodePage : .FontName = FontName : .ShapeType = ShapeType
                .Text = Text : .Value = Value
            End With
            Return Copy
        End Function
    End Structure
#End Region

#Region " PlotDataType2 "
    <Serializable()> Partial Public Structure PlotDataType2
        Implements ICloneable
        Dim Version As Integer
        ''' <summary>
        ''' Margin, LogScale, iGridLine1, iGridLine2 and GroupVars stay Nothing until they are
        ''' sized. Indexing them before that throws.
        ''' </summary>
        Dim Margin() As Integer
        Dim DataHeight As Integer
        Dim DataWidth As Integer
        Dim PlotType As Integer
        Dim Orientation As Integer
        Dim Overlay As Integer
        Dim Alpha As Double
        Dim SampleCount As Integer
        Dim ShowBackgroundFill As Integer
        Dim ShowInteriorFill As Integer
        Dim ShowBackgroundFrame As Integer
        Dim BackgroundFrame As LineGroupsStructure2
        Dim BackgroundFrameAddEnds As LineAddEndsType2
        Dim BackgroundFill As FillStructure2
        Dim BackgroundTransparency As Integer
        Dim InteriorTransparency As Integer
        Dim InteriorFill As FillStructure2
        Dim NumPolys As Integer
        Dim NumConfLimits As Integer
        Dim NumSplines As Integer
        Dim SmoothSize As Integer
        Dim LogScale() As Integer
        Dim AxisIndexX As Integer
        Dim AxisIndexY As Integer
        Dim XMin As Double
        Dim XMax As Double
        Dim YMin As Double
        Dim YMax As Double
        Dim ZMin As Double
        Dim ZMax As Double
        Dim XAxisSet As Integer
        Dim YAxisSet As Integer
        Dim ZAxisSet As Integer
        Dim iGridLine1() As Integer
        Dim iGridLine2() As Integer
        Dim NumGroups As Integer
        Dim NumGroupVars As Integer
        Dim MaxGroupVars As Integer
        Dim GroupVars() As Integer
        Dim DataLabelVar As Integer
        Dim RadiusVar As Integer
        Dim RadiusPctMin As Integer
        Dim RadiusPctMax As Integer
        Dim Xadd As Double
        Dim Yadd As Double
        Dim Xpower As Integer
        Dim Ypower As Integer
        Dim Xprobscale As Integer
        Dim Yprobscale As Integer
        Dim YProbshape As Double
        Dim XProbShape As Double
    End Structure
#End Region
End Module
