Partial Module ChartRenderer
#Region "Graphics structures"
    Partial Public Structure PlotDataType2
        Implements System.ICloneable


        ''' <summary>
        ''' Integer arrays are copied with Array.Clone so the result does not share them with the
        ''' source, since plain assignment of the structure would share every array. An array that
        ''' is Nothing stays Nothing in the copy.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone

            Dim n2 As New PlotDataType2

            n2.Version = Version
            If Margin IsNot Nothing Then n2.Margin = CType(Margin.Clone, Integer())
            n2.DataHeight = DataHeight
            n2.DataWidth = DataWidth
            n2.PlotType = PlotType
            n2.Orientation = Orientation
            n2.Overlay = Overlay
            n2.Alpha = Alpha
            n2.SampleCount = SampleCount
            n2.ShowBackgroundFill = ShowBackgroundFill
            n2.ShowInteriorFill = ShowInteriorFill
            n2.ShowBackgroundFrame = ShowBackgroundFrame
            ' If a nested Clone returns Nothing, the copy gets a new default value for that member
            ' instead.
            Dim obj As Object = BackgroundFrame.Clone
            Dim dt As LineGroupsStructure2
            If obj Is Nothing Then
                dt = New LineGroupsStructure2
            Else
                dt = CType(obj, LineGroupsStructure2)
            End If
            n2.BackgroundFrame = dt
            Dim obj1 As Object = BackgroundFrameAddEnds.Clone
            Dim dt1 As LineAddEndsType2
            If obj1 Is Nothing Then
                dt1 = New LineAddEndsType2
            Else
                dt1 = CType(obj1, LineAddEndsType2)
            End If
            n2.BackgroundFrameAddEnds = dt1
            Dim obj2 As Object = BackgroundFill.Clone
            Dim dt2 As FillStructure2
            If obj2 Is Nothing Then
                dt2 = New FillStructure2
            Else
                dt2 = CType(obj2, FillStructure2)
            End If
            n2.BackgroundFill = dt2
            n2.BackgroundTransparency = BackgroundTransparency
            n2.InteriorTransparency = InteriorTransparency
            Dim obj3 As Object = InteriorFill.Clone
            Dim dt3 As FillStructure2
            If obj3 Is Nothing Then
                dt3 = New FillStructure2
            Else
                dt3 = CType(obj3, FillStructure2)
            End If
            n2.InteriorFill = dt3
            n2.NumPolys = NumPolys
            n2.NumConfLimits = NumConfLimits
            n2.NumSplines = NumSplines
            n2.SmoothSize = SmoothSize
            If LogScale IsNot Nothing Then n2.LogScale = CType(LogScale.Clone, Integer())
            n2.AxisIndexX = AxisIndexX
            n2.AxisIndexY = AxisIndexY
            n2.XMin = XMin
            n2.XMax = XMax
            n2.YMin = YMin
            n2.YMax = YMax
            n2.ZMin = ZMin
            n2.ZMax = ZMax
            n2.XAxisSet = XAxisSet
            n2.YAxisSet = YAxisSet
            n2.ZAxisSet = ZAxisSet
            If iGridLine1 IsNot Nothing Then n2.iGridLine1 = CType(iGridLine1.Clone, Integer())
            If iGridLine2 IsNot Nothing Then n2.iGridLine2 = CType(iGridLine2.Clone, Integer())
            n2.NumGroups = NumGroups
            n2.NumGroupVars = NumGroupVars
            n2.MaxGroupVars = MaxGroupVars
            If GroupVars IsNot Nothing Then n2.GroupVars = CType(GroupVars.Clone, Integer())
            n2.DataLabelVar = DataLabelVar
            n2.RadiusVar = RadiusVar
            n2.RadiusPctMin = RadiusPctMin
            n2.RadiusPctMax = RadiusPctMax
            n2.Xadd = Xadd
            n2.Yadd = Yadd
            n2.Xpower = Xpower
            n2.Ypower = Ypower
            n2.Xprobscale = Xprobscale
            n2.Yprobscale = Yprobscale
            n2.YProbshape = YProbshape
            n2.XProbShape = XProbShape

            Return n2

        End Function
        ''' <summary>
        ''' Restores settings from a record produced by ToText. Shorter, older records fall back to
        ''' defaults.
        ''' </summary>
        Friend Sub LoadFromString(ByVal text As String)
            Dim s() As String = New String() {StringTable.GetString(1351174)}

            Dim k As Integer

            ' SplitFields fills s and returns the field count. A count at or below the threshold
            ' is taken as an older saved format. In that case every setting gets a default and
            ' nothing in s is parsed.
            If DelimitedTextParser.SplitFields(text, GlobalState.Delim, s) <= ConstantTable2.ConstantHashValue(4) Then

                Version = ConstantTable2.ConstantHashValue(0)

                ' Both branches write Margin, iGridLine1 and iGridLine2 by index, so
                ' AllocateArrays must have run first. On a Nothing array these assignments throw
                ' NullReferenceException.
                Margin(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantHashValue(31)
                Margin(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantHashValue(31)

                Margin(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantHashValue(31)
                Margin(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantHashValue(31)

                DataWidth = ConstantTable2.ConstantHashValue(451)
                DataHeight = ConstantTable2.ConstantHashValue(451)

                PlotType = ConstantTable2.ConstantHashValue(0)
                Orientation = ConstantTable2.ConstantHashValue(0)

                Overlay = ConstantTable2.ConstantHashValue(0)
                Alpha = ConstantTable2.ConstantKeyValue(55)

                SampleCount = ConstantTable2.ConstantHashValue(149)
                BackgroundFill.Deserialize(StringTable.GetString(1351288))

                BackgroundTransparency = ConstantTable2.ConstantHashValue(0)
                InteriorTransparency = ConstantTable2.ConstantHashValue(0)

                ShowBackgroundFill = ConstantTable2.ConstantHashValue(1)
                ShowBackgroundFrame = ConstantTable2.ConstantHashValue(0)

                ShowInteriorFill = ConstantTable2.ConstantHashValue(1)
                BackgroundFrame.ParseGroups(StringTable.GetString(1351288))

                InteriorFill.Deserialize(StringTable.GetString(1351288))
                NumPolys = ConstantTable2.ConstantHashValue(2)

                NumConfLimits = ConstantTable2.ConstantHashValue(149)
                NumSplines = ConstantTable2.ConstantHashValue(149)

                SmoothSize = ConstantTable2.ConstantHashValue(1)
                XMin = ConstantTable2.ConstantKeyValue(5)

                XMax = ConstantTable2.ConstantKeyValue(5)
                YMin = ConstantTable2.ConstantKeyValue(5)

                YMax = ConstantTable2.ConstantKeyValue(5)
                ZMin = ConstantTable2.ConstantKeyValue(5)

                XMin = ConstantTable2.ConstantKeyValue(5)
                ZMax = ConstantTable2.ConstantKeyValue(5)

                ZMax = ConstantTable2.ConstantKeyValue(5)
                XAxisSet = ConstantTable2.ConstantHashValue(0)

                YAxisSet = ConstantTable2.ConstantHashValue(0)
                ZAxisSet = ConstantTable2.ConstantHashValue(0)

                iGridLine1(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantHashValue(0)
                iGridLine2(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantHashValue(0)

                iGridLine1(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantHashValue(0)
                iGridLine2(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantHashValue(0)

                NumGroups = ConstantTable2.ConstantHashValue(0)
                NumGroupVars = ConstantTable2.ConstantHashValue(0)

                MaxGroupVars = ConstantTable2.ConstantHashValue(0)
                ' The default branch clears GroupVars starting from the first slot. Parsing and
                ' ToText use the range starting at the second slot.
                ReDim GroupVars(NumGroupVars + ConstantTable2.ConstantHashValue(1) - 1)

                For i As Integer = ConstantTable2.ConstantHashValue(0) To NumGroupVars Step ConstantTable2.ConstantHashValue(1)
                    GroupVars(i) = ConstantTable2.ConstantHashValue(0)
                Next
                DataLabelVar = ConstantTable2.ConstantHashValue(0)
                RadiusVar = ConstantTable2.ConstantHashValue(0)
                RadiusPctMin = ConstantTable2.ConstantHashValue(0)
                RadiusPctMax = ConstantTable2.ConstantHashValue(0)
                Xadd = ConstantTable2.ConstantKeyValue(5)
                Yadd = ConstantTable2.ConstantKeyValue(5)
                Xpower = ConstantTable2.ConstantHashValue(0)
                Ypower = ConstantTable2.ConstantHashValue(0)
                Xprobscale = ConstantTable2.ConstantHashValue(0)
                Yprobscale = ConstantTable2.ConstantHashValue(0)
                YProbshape = ConstantTable2.ConstantKeyValue(5)
                XProbShape = ConstantTable2.ConstantKeyValue(5)

            Else

                k = ConstantTable2.ConstantHashValue(0)

                ' k is advanced before each read, so each statement consumes the next field. The
                ' read order must match the write order in ToText field for field, including the
                ' non-sequential order of the Margin and iGridLine slots.
                k += ConstantTable2.ConstantHashValue(1) : Version = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                ' Fields are read without checking that they exist. A record that passes the count
                ' test but ends early makes s(k) run past the array and throw
                ' IndexOutOfRangeException.
                k += ConstantTable2.ConstantHashValue(1) : Margin(ConstantTable2.ConstantHashValue(2)) = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))

                k += ConstantTable2.ConstantHashValue(1) : Margin(ConstantTable2.ConstantHashValue(12)) = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : Margin(ConstantTable2.ConstantHashValue(0)) = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))

                k += ConstantTable2.ConstantHashValue(1) : Margin(ConstantTable2.ConstantHashValue(1)) = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : DataHeight = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))

                k += ConstantTable2.ConstantHashValue(1) : DataWidth = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : PlotType = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))

                k += ConstantTable2.ConstantHashValue(1) : Orientation = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : Overlay = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))

                k += ConstantTable2.ConstantHashValue(1) : Alpha = CDbl(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : SampleCount = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))

                k += ConstantTable2.ConstantHashValue(1) : ShowBackgroundFill = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : ShowBackgroundFrame = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))

                k += ConstantTable2.ConstantHashValue(1) : ShowInteriorFill = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : BackgroundFrame.ParseGroups(s(k))

                k += ConstantTable2.ConstantHashValue(1) : BackgroundFill.Deserialize(s(k))
                k += ConstantTable2.ConstantHashValue(1) : BackgroundTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))

                k += ConstantTable2.ConstantHashValue(1) : InteriorTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : InteriorFill.Deserialize(s(k))

                k += ConstantTable2.ConstantHashValue(1) : NumPolys = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : NumConfLimits = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))

                k += ConstantTable2.ConstantHashValue(1) : NumSplines = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : SmoothSize = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))

                k += ConstantTable2.ConstantHashValue(1) : XMin = CDbl(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : XMax = CDbl(ShapeDataIo.ParseNumericOrDefault(s(k)))

                k += ConstantTable2.ConstantHashValue(1) : YMin = CDbl(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : YMax = CDbl(ShapeDataIo.ParseNumericOrDefault(s(k)))

                k += ConstantTable2.ConstantHashValue(1) : ZMin = CDbl(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : ZMax = CDbl(ShapeDataIo.ParseNumericOrDefault(s(k)))

                k += ConstantTable2.ConstantHashValue(1) : XAxisSet = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : YAxisSet = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))

                k += ConstantTable2.ConstantHashValue(1) : ZAxisSet = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                ' Grid line values pass through CDbl before CInt, so a fractional value is rounded
                ' to even. For example, 2.5 becomes 2 and 3.5 becomes 4.
                k += ConstantTable2.ConstantHashValue(1) : iGridLine1(ConstantTable2.ConstantHashValue(1)) = CInt(CDbl(ShapeDataIo.ParseNumericOrDefault(s(k))))

                k += ConstantTable2.ConstantHashValue(1) : iGridLine2(ConstantTable2.ConstantHashValue(1)) = CInt(CDbl(ShapeDataIo.ParseNumericOrDefault(s(k))))
                k += ConstantTable2.ConstantHashValue(1) : iGridLine1(ConstantTable2.ConstantHashValue(0)) = CInt(CDbl(ShapeDataIo.ParseNumericOrDefault(s(k))))

                k += ConstantTable2.ConstantHashValue(1) : iGridLine2(ConstantTable2.ConstantHashValue(0)) = CInt(CDbl(ShapeDataIo.ParseNumericOrDefault(s(k))))
                k += ConstantTable2.ConstantHashValue(1) : NumGroups = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))

                k += ConstantTable2.ConstantHashValue(1) : NumGroupVars = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : MaxGroupVars = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))

                ' The array size follows the NumGroupVars value parsed from the text. A value that
                ' ReDim cannot take throws here, before any group variable is read.
                ReDim GroupVars(NumGroupVars + ConstantTable2.ConstantHashValue(1) - 1)

                ' Group variables are read from the second slot up to NumGroupVars, the same range
                ' ToText writes. The number of fields consumed here therefore depends on the
                ' NumGroupVars value parsed just before. Moving NumGroupVars after these fields in
                ' either method would misalign every later field.
                For i As Integer = ConstantTable2.ConstantHashValue(1) To NumGroupVars Step ConstantTable2.ConstantHashValue(1)
                    k += ConstantTable2.ConstantHashValue(1) : GroupVars(i) = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                Next
                k += ConstantTable2.ConstantHashValue(1) : DataLabelVar = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : RadiusVar = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : RadiusPctMin = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : RadiusPctMax = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : Xadd = CDbl(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : Yadd = CDbl(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : Xpower = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : Ypower = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : Xprobscale = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : Yprobscale = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : YProbshape = CDbl(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : XProbShape = CDbl(ShapeDataIo.ParseNumericOrDefault(s(k)))
            End If

        End Sub
        ''' <summary>
        ''' Builds one delimited record whose field order is the saved format. It must stay in step
        ''' with the parsing branch of LoadFromString.
        ''' </summary>
        Friend Function ToText() As String

            Dim s As String = GlobalState.Delim
            ' Margin slots are written in a fixed, non-sequential index order that LoadFromString
            ' reproduces when reading.
            Dim rs As String = Version.ToString : rs += s & Margin(ConstantTable2.ConstantHashValue(2)).ToString

            rs += s & Margin(ConstantTable2.ConstantHashValue(12)).ToString : rs += s & Margin(ConstantTable2.ConstantHashValue(0)).ToString
            rs += s & Margin(ConstantTable2.ConstantHashValue(1)).ToString : rs += s & DataHeight.ToString
            rs += s & DataWidth.ToString : rs += s & PlotType.ToString
            rs += s & Orientation.ToString : rs += s & Overlay.ToString
            ' Double fields are written with ToString in the current culture. Reading them back
            ' relies on ParseNumericOrDefault accepting the same number format.
            rs += s & Alpha.ToString : rs += s & SampleCount.ToString
            rs += s & ShowBackgroundFill.ToString : rs += s & ShowBackgroundFrame.ToString
            ' Nested settings are embedded as single fields. LoadFromString passes each one back
            ' to ParseGroups or Deserialize at the same position.
            rs += s & ShowInteriorFill.ToString : rs += s & BackgroundFrame.ToSettingString
            rs += s & BackgroundFill.Serialize : rs += s & BackgroundTransparency.ToString
            rs += s & InteriorTransparency.ToString : rs += s & InteriorFill.Serialize
            rs += s & NumPolys.ToString : rs += s & NumConfLimits.ToString
            rs += s & NumSplines.ToString : rs += s & SmoothSize.ToString
            rs += s & XMin.ToString : rs += s & XMax.ToString
            rs += s & YMin.ToString : rs += s & YMax.ToString
            rs += s & ZMin.ToString : rs += s & ZMax.ToString
            rs += s & XAxisSet.ToString : rs += s & YAxisSet.ToString
            rs += s & ZAxisSet.ToString : rs += s & iGridLine1(ConstantTable2.ConstantHashValue(1)).ToString
            rs += s & iGridLine2(ConstantTable2.ConstantHashValue(1)).ToString : rs += s & iGridLine1(ConstantTable2.ConstantHashValue(0)).ToString
            rs += s & iGridLine2(ConstantTable2.ConstantHashValue(0)).ToString : rs += s & NumGroups.ToString
            rs += s & NumGroupVars.ToString : rs += s & MaxGroupVars.ToString

            ' Writes exactly the slots that LoadFromString reads back. This means the number of
            ' fields after MaxGroupVars varies from record to record, following NumGroupVars.
            For i As Integer = ConstantTable2.ConstantHashValue(1) To NumGroupVars Step ConstantTable2.ConstantHashValue(1)
                rs += s & GroupVars(i).ToString
            Next
            rs += s & DataLabelVar.ToString
            rs += s & RadiusVar.ToString
            rs += s & RadiusPctMin.ToString
            rs += s & RadiusPctMax.ToString
            rs += s & Xadd.ToString
            rs += s & Yadd.ToString
            rs += s & Xpower.ToString
            rs += s & Ypower.ToString
            rs += s & Xprobscale.ToString
            rs += s & Yprobscale.ToString
            rs += s & YProbshape.ToString
            rs += s & XProbShape.ToString
            Return rs
        End Function
        ''' <summary>
        ''' Must run before LoadFromString or ToText, which index Margin and both grid line arrays
        ''' without checking for Nothing. GroupVars and LogScale are not allocated here.
        ''' </summary>
        Friend Sub AllocateArrays()

            ReDim Margin(ConstantTable2.ConstantHashValue(7) - 1)
            ReDim iGridLine1(ConstantTable2.ConstantHashValue(2) - 1)
            ReDim iGridLine2(ConstantTable2.ConstantHashValue(2) - 1)
        End Sub
        ''' <summary>
        ''' Each call reallocates LogScale, which clears any values already stored in it.
        ''' </summary>
        Friend Sub InitAxisIndices()
            ReDim LogScale(ConstantTable2.ConstantHashValue(2) - 1)
            ' The two handled orientations swap which index serves as X and which serves as Y. Any
            ' other Orientation value leaves AxisIndexX and AxisIndexY as they were.
            Select Case Orientation
                Case 0 : AxisIndexX = ConstantTable2.ConstantHashValue(0) : AxisIndexY = ConstantTable2.ConstantHashValue(1)
                Case ConstantTable2.ConstantHashValue(1) : AxisIndexX = ConstantTable2.ConstantHashValue(1) : AxisIndexY = ConstantTable2.ConstantHashValue(0)
            End Select
        End Sub

    End Structure
    <Serializable()>
    Partial Public Structure RefStructure2
        Implements System.ICloneable
        ''' <summary>
        ''' Marked Serializable, so runtime serialization writes every field, including the arrays.
        ''' The nested structure types must be serializable as well. As with PlotDataType2,
        ''' assigning this structure shares its arrays between the two copies.
        ''' </summary>
        Dim Version As Integer
        Dim Active As Integer
        Dim Characters As Integer
        Dim DataMax As Double
        Dim DataMin As Double
        Dim DataMaxNice As Double
        Dim DataMinNice As Double
        Dim Decimals As Integer
        Dim DecimalsIn As Integer
        Dim Format As NumberFormatStructure
        Dim ExtendMinorTicks As Integer
        Dim Label As TextLineStructure2
        Dim MaxLine As Double
        Dim MaxLineStr As String
        Dim MaxHold As String
        Dim MaxPlot As Double
        Dim Maximum As Double
        Dim MaxRefPt As Double
        Dim MaxRefPtStr As String
        Dim MinLine As Double
        Dim MinLineStr As String
        Dim MinHold As String
        Dim MinorValue() As Double
        Dim MinPlot As Double
        Dim Minimum As Double
        Dim MinRefPt As Double
        Dim MinRefPtStr As String
        Dim MajorCount As Integer
        Dim MajorCountIn As Integer
        Dim MajorUnit As Double
        Dim MajorUnitIn As Double
        Dim MajorUnitType As Integer
        Dim MajorType As Integer
        Dim MajorList As String
        Dim MinorCount As Integer
        Dim MinorCountIn As Integer
        Dim MinorType As Integer
        Dim MinorList As String
        Dim NumMinorValues As Double

        Dim NumRefs As Integer
        Dim Position As Integer
        Dim RefLab() As String
        Dim RefValue() As Double
        Dim LabHeight As Single
        Dim LabWidth As Single
        Dim Rotation As Single
        Dim Type As Integer
        Dim NMajor As Integer
        Dim NMinor As Integer
        Dim XMajor() As Double
        Dim XMinor() As Double
    End Structure
#End Region

End Module
