Partial Module ChartRenderer
    Partial Public Structure RefStructure2
        Implements ICloneable

        ''' <summary>
        ''' Assigning a structure copies its value fields, but arrays would still be shared. Each
        ''' array is copied with Array.Clone so changes to the copy don't reach this instance. An
        ''' array that is Nothing stays Nothing.
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone

            Dim S As New RefStructure2

            S.Version = Version
            S.Active = Active


            S.Characters = Characters
            S.DataMax = DataMax
            S.DataMin = DataMin
            S.DataMaxNice = DataMaxNice
            S.DataMinNice = DataMinNice
            S.Decimals = Decimals
            S.DecimalsIn = DecimalsIn
            ' Format and Label use their own Clone, so their reference-type members are not shared
            ' with the copy.
            S.Format = CType(Format.Clone, NumberFormatStructure)
            S.ExtendMinorTicks = ExtendMinorTicks
            S.Label = CType(Label.Clone, TextLineStructure2)
            S.MaxLine = MaxLine
            S.MaxLineStr = MaxLineStr
            S.MaxHold = MaxHold
            S.MaxPlot = MaxPlot
            S.Maximum = Maximum
            S.MaxRefPt = MaxRefPt
            S.MaxRefPtStr = MaxRefPtStr
            S.MinLine = MinLine
            S.MinLineStr = MinLineStr
            S.MinHold = MinHold
            If MinorValue IsNot Nothing Then
                S.MinorValue = DirectCast(MinorValue.Clone, Double())
            End If
            S.MinPlot = MinPlot
            S.Minimum = Minimum
            S.MinRefPt = MinRefPt
            S.MinRefPtStr = MinRefPtStr
            S.MajorCount = MajorCount
            S.MajorCountIn = MajorCountIn
            S.MajorUnit = MajorUnit
            S.MajorUnitIn = MajorUnitIn
            S.MajorUnitType = MajorUnitType
            S.MajorType = MajorType
            S.MajorList = MajorList
            S.MinorCount = MinorCount
            S.MinorCountIn = MinorCountIn
            S.MinorType = MinorType
            S.MinorList = MinorList
            S.NumMinorValues = NumMinorValues
            S.NumRefs = NumRefs
            S.Position = Position
            If RefLab IsNot Nothing Then
                S.RefLab = DirectCast(RefLab.Clone, String())
            End If
            If RefValue IsNot Nothing Then
                S.RefValue = DirectCast(RefValue.Clone, Double())
            End If

            S.LabHeight = LabHeight
            S.LabWidth = LabWidth
            S.Rotation = Rotation
            S.Type = Type
            S.NMajor = NMajor
            S.NMinor = NMinor
            If XMajor IsNot Nothing Then
                S.XMajor = DirectCast(XMajor.Clone, Double())
            End If
            If XMinor IsNot Nothing Then
                S.XMinor = DirectCast(XMinor.Clone, Double())
            End If

            Return S
        End Function

        ''' <summary>
        ''' S holds one record made by SaveSettings. Missing or short text sets the default axis
        ''' settings instead.
        ''' </summary>
        Friend Sub LoadSettings(ByVal S As String)
            Dim I, N As Integer
            Dim V() As String = {vbTab}
            ' Fewer than 122 parsed fields replaces the whole record with defaults, so a short or
            ' empty string is never read part-way. Fields are read from V(1) on, in exactly the
            ' order SaveSettings writes them.
            If DelimitedTextParser.ParseString(S, GlobalState.FieldSeparator, V) <= 121 Then
                Version = 0
                Active = 0
                Characters = 24
                DecimalsIn = 0
                Format.LoadFormat("")
                ExtendMinorTicks = 1
                Label.LoadFromString("")
                MaxHold = ""
                MaxLineStr = ""
                MaxRefPtStr = ""
                Maximum = 0
                MinHold = ""
                MinLineStr = ""
                MinRefPtStr = ""
                Minimum = 5
                MajorCountIn = 2
                MajorUnitIn = 5
                MajorUnitType = 1
                MajorList = ""
                MajorType = 0
                MinorCountIn = 2
                MinorList = ""
                MinorType = 0
                Position = 0
                Rotation = 15
                Type = 0
                ' Default references: RefValue = {0, 1, 2, 3, 4}. Element 0 is not set by the
                ' loop, and RefLab(0) stays Nothing.
                NumRefs = 4
                ReDim RefValue(NumRefs)
                ReDim RefLab(NumRefs)
                For I = 1 To NumRefs
                    RefValue(I) = I
                    RefLab(I) = ""
                Next
            Else
                N = 0
                ' Each field advances N before it is read. Adding a field means adding it at the
                ' same position here and in SaveSettings, or every later field shifts.
                N = N + 1
                Version = CInt(ShapeDataIo.ParseNumericOrDefault(V(N)))
                N = N + 1
                Active = CInt(ShapeDataIo.ParseNumericOrDefault(V(N)))
                N = N + 1
                Characters = CInt(ShapeDataIo.ParseNumericOrDefault(V(N)))
                N = N + 1
                DecimalsIn = CInt(ShapeDataIo.ParseNumericOrDefault(V(N)))
                N = N + 1
                ' The whole number format comes from this single field. It is written with
                ' FormatFieldSeparator, so it stays one field here only while its text holds no
                ' FieldSeparator.
                Format.LoadFormat(V(N))
                N = N + 1
                ExtendMinorTicks = CInt(ShapeDataIo.ParseNumericOrDefault(V(N)))
                N = N + 1
                Label.LoadFromString(V(N))
                N = N + 1
                MaxHold = V(N)
                N = N + 1
                MaxLineStr = V(N)
                N = N + 1
                MaxRefPtStr = V(N)
                N = N + 1
                Maximum = ShapeDataIo.ParseNumericOrDefault(V(N))
                N = N + 1
                MinHold = V(N)
                N = N + 1
                MinLineStr = V(N)
                N = N + 1
                MinRefPtStr = V(N)
                N = N + 1
                Minimum = ShapeDataIo.ParseNumericOrDefault(V(N))
                N = N + 1
                MajorCountIn = CInt(ShapeDataIo.ParseNumericOrDefault(V(N)))
                N = N + 1
                MajorList = V(N)
                N = N + 1
                MajorUnitIn = ShapeDataIo.ParseNumericOrDefault(V(N))
                N = N + 1
                MajorUnitType = CInt(ShapeDataIo.ParseNumericOrDefault(V(N)))
                N = N + 1
                MajorType = CInt(ShapeDataIo.ParseNumericOrDefault(V(N)))
                N = N + 1
                MinorCountIn = CInt(ShapeDataIo.ParseNumericOrDefault(V(N)))
                N = N + 1
                MinorList = V(N)
                N = N + 1
                MinorType = CInt(ShapeDataIo.ParseNumericOrDefault(V(N)))
                N = N + 1
                Position = CInt(ShapeDataIo.ParseNumericOrDefault(V(N)))
                N = N + 1
                ' Unlike the fields above, Rotation and the reference values go through CSng and
                ' CDbl directly. Text that is not a number throws InvalidCastException and stops
                ' the load with earlier fields already set. Both conversions and ToString follow
                ' the current culture.
                Rotation = CSng(V(N))
                N = N + 1
                Type = CInt(ShapeDataIo.ParseNumericOrDefault(V(N)))
                N = N + 1
                NumRefs = CInt(ShapeDataIo.ParseNumericOrDefault(V(N)))
                ' ReDim gives NumRefs + 1 elements (0 to NumRefs). Only 1 to NumRefs are read from
                ' the string, so element 0 keeps 0 and Nothing.
                ReDim RefValue(NumRefs)
                ReDim RefLab(NumRefs)
                ' Each reference takes two consecutive fields, value then label. With NumRefs = 3
                ' they use V(28) to V(33).
                For I = 1 To NumRefs
                    N = N + 1
                    RefValue(I) = CDbl(V(N))
                    N = N + 1
                    RefLab(I) = V(N)
                Next
            End If
        End Sub

        ''' <summary>
        ''' Returns one FieldSeparator-delimited record: 27 scalar fields, then value and label
        ''' pairs for the references.
        ''' </summary>
        Friend Function SaveSettings() As String
            Dim S As String
            Dim A As String
            Dim I, N As Integer


            ' Field order here is the storage format read back by LoadSettings. Keep both lists in
            ' step.
            S = Version.ToString
            A = GlobalState.FieldSeparator
            S = S & A & Active.ToString
            S = S & A & Characters.ToString
            S = S & A & DecimalsIn.ToString
            ' Format and Label are written by their own serializers and take one field each in
            ' this record.
            S = S & A & Format.SaveFormat
            S = S & A & ExtendMinorTicks.ToString
            S = S & A & Label.ToDelimitedString
            S = S & A & MaxHold
            S = S & A & MaxLineStr
            S = S & A & MaxRefPtStr
            S = S & A & Maximum.ToString
            S = S & A & MinHold
            S = S & A & MinLineStr
            S = S & A & MinRefPtStr
            S = S & A & Minimum.ToString
            S = S & A & MajorCountIn.ToString
            S = S & A & MajorList
            S = S & A & MajorUnitIn.ToString
            S = S & A & MajorUnitType.ToString
            S = S & A & MajorType.ToString
            S = S & A & MinorCountIn.ToString
            S = S & A & MinorList
            S = S & A & MinorType.ToString
            S = S & A & Position.ToString
            S = S & A & Rotation.ToString
            S = S & A & Type.ToString
            S = S & A & NumRefs.ToString
            N = NumRefs
            For I = 0 To N
                S = S & A & CStr(RefValue(I))
                S = S & A & RefLab(I)
            Next
            Return S

        End Function
    End Structure

    <Serializable()> Partial Public Structure NumberFormatStructure
        Implements ICloneable

        ''' <summary>
        ''' Number and date display options for axis labels. They are stored as one
        ''' FormatFieldSeparator-delimited record, so the record can sit as a single field inside
        ''' RefStructure2.
        ''' </summary>
        Public Version As Integer
        Public NumFormatCategory As Integer
        Public DecimalsAuto As Boolean
        Public NumCustomDecimals As Integer
        Public UseThousandsSep As Boolean
        Public SpaceBeforePercent As Boolean
        Public LowerCaseE As Boolean
        Public SpaceBeforeE As Boolean
        Public NegParenth As Boolean

        Public CurrencySymbol As String
        Public CurrencySymAfter As Boolean
        Public CurrencySymAddSpace As Boolean
        Public SpecialNumFormatString As String
        Public CustomNumFormatString As String
        Public DateFormatCategory As Integer
        Public DateFormatString As String
        Public CustomDateFormatString As String
        Public NumDecimals As Integer
        Public OutNumberFormatString As String
        Public OutDateFormatString As String
        Public VarDataType As Integer

        ''' <summary>
        ''' Every member is a value type or a string. This field-by-field copy gives an instance
        ''' that shares nothing mutable with the original.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim S As New NumberFormatStructure

            S.Version = Version
            S.NumFormatCategory = NumFormatCategory
            S.DecimalsAuto = DecimalsAuto
            S.NumCustomDecimals = NumCustomDecimals
            S.UseThousandsSep = UseThousandsSep
            S.SpaceBeforePercent = SpaceBeforePercent
            S.LowerCaseE = LowerCaseE
            S.SpaceBeforeE = SpaceBeforeE
            S.NegParenth = NegParenth
            S.CurrencySymbol = CurrencySymbol
            S.CurrencySymAfter = CurrencySymAfter
            S.CurrencySymAddSpace = CurrencySymAddSpace
            S.SpecialNumFormatString = SpecialNumFormatString
            S.CustomNumFormatString = CustomNumFormatString
            S.DateFormatCategory = DateFormatCategory
            S.DateFormatString = DateFormatString
            S.CustomDateFormatString = CustomDateFormatString
            S.NumDecimals = NumDecimals
            S.OutNumberFormatString = OutNumberFormatString
            S.OutDateFormatString = OutDateFormatString
            S.VarDataType = VarDataType

            Return S

        End Function

        ''' <summary>
        ''' S is a record made by SaveFormat. An empty string takes the defaults branch.
        ''' </summary>
        Friend Sub LoadFormat(ByVal S As String)
            Dim N As Integer
            Dim V() As String = {vbTab}
            ' The format record needs more than 26 parsed fields. Otherwise SetDefaults(0)
            ' replaces all of it, never just the missing fields.
            If DelimitedTextParser.ParseString(S, GlobalState.FormatFieldSeparator, V) > 26 Then
                N = 0
                N = N + 1
                ' Twenty fields are read from V(1) on, in the order SaveFormat writes them.
                ' Version is stored but does not change how the rest is read.
                Version = CInt(ShapeDataIo.ParseNumericOrDefault(V(N)))
                N = N + 1
                NumFormatCategory = CInt(ShapeDataIo.ParseNumericOrDefault(V(N)))
                N = N + 1
                DecimalsAuto = CBool(V(N))
                N = N + 1
                NumCustomDecimals = CInt(ShapeDataIo.ParseNumericOrDefault(V(N)))
                N = N + 1
                UseThousandsSep = CBool(V(N))
                N = N + 1
                SpaceBeforePercent = CBool(V(N))
                N = N + 1
                LowerCaseE = CBool(V(N))
                N = N + 1
                SpaceBeforeE = CBool(V(N))
                N = N + 1
                NegParenth = CBool(V(N))
                N = N + 1
                CurrencySymbol = V(N)
                N = N + 1
                CurrencySymAfter = CBool(V(N))
                N = N + 1
                CurrencySymAddSpace = CBool(V(N))
                N = N + 1
                SpecialNumFormatString = V(N)
                N = N + 1
                CustomNumFormatString = V(N)
                N = N + 1
                DateFormatCategory = CInt(ShapeDataIo.ParseNumericOrDefault(V(N)))
                N = N + 1
                DateFormatString = V(N)
                N = N + 1
                CustomDateFormatString = V(N)
                N = N + 1
                NumDecimals = CInt(ShapeDataIo.ParseNumericOrDefault(V(N)))
                N = N + 1
                OutNumberFormatString = V(N)
                N = N + 1
                OutDateFormatString = V(N)
            Else
                SetDefaults(0)
            End If

        End Sub

        ''' <summary>
        ''' The order here must match LoadFormat field for field.
        ''' </summary>
        Friend Function SaveFormat() As String
            Dim A As String = GlobalState.FormatFieldSeparator

            ' Calling ToString on a string field that is Nothing throws NullReferenceException.
            ' Every string field must hold a value, even an empty one, before saving.
            Return Version.ToString & A & NumFormatCategory.ToString &
                A & DecimalsAuto.ToString &
                A & NumCustomDecimals.ToString &
                A & UseThousandsSep.ToString &
                A & SpaceBeforePercent.ToString &
                A & LowerCaseE.ToString &
                A & SpaceBeforeE.ToString &
                A & NegParenth.ToString &
                A & CurrencySymbol.ToString &
                A & CurrencySymAfter.ToString &
                A & CurrencySymAddSpace.ToString &
                A & SpecialNumFormatString.ToString &
                A & CustomNumFormatString.ToString &
                A & DateFormatCategory.ToString &
                A & DateFormatString.ToString &
                A & CustomDateFormatString.ToString &
                A & NumDecimals.ToString &
                A & OutNumberFormatString.ToString &
                A & OutDateFormatString.ToString
        End Function
    End Structure

    <Serializable()> Partial Public Structure BorderBoxPlotType2
        Implements ICloneable

        ''' <summary>
        ''' Box-plot border, fence, median and outlier drawing settings. No copy or storage logic is
        ''' shown for this structure.
        ''' </summary>
        Public Version As Integer
        Public Active As Integer
        Public BoxWidth As Integer
        Public Fence As LineGroupsStructure2
        Public FenceAddEnds As LineAddEndsType2
        Public FenceColorSource As Integer
        Public BoxFill As FillStructure2
        Public BoxFillColorSource As Integer
        Public BoxFillTransparency As Integer
        Public BoxFrame As LineGroupsStructure2
        Public BoxFrameAddEnds As LineAddEndsType2
        Public BoxFrameColorSource As Integer

        Public GroupType As Integer
        Public MarginBetween As Integer
        Public MarginInside As Integer
        Public MarginOutside As Integer

        Public Median As LineGroupsStructure2
        Public MedianAddEnds As LineAddEndsType2
        Public MedianColorSource As Integer
        Public MultInnerFence As Double
        Public MultOuterFence As Double
        Public OutSize As Integer
        Public OutSizeSev As Integer
        Public OutTransparency As Integer
        Public OutTransparencySev As Integer
        Public OutColor As Integer
        Public OutColorSev As Integer

        Public PlotFrame As LineGroupsStructure2
        Public PlotFrameAddEnds As LineAddEndsType2
        Public PlotFill As FillStructure2
        Public PlotFillTransparency As Integer
        Public Position As Integer
        Public ShowFence As Integer
        Public ShowBoxFill As Integer
        Public ShowBoxFrame As Integer
        Public ShowMedian As Integer
        Public ShowOutliers As Integer
        Public ShowOutliersSev As Integer
        Public ShowPlotFrame As Integer
        Public ShowPlotFill As Integer
        Public VertHort As Integer
        Public GroupStart As Integer
        Public PointCount As Integer
        Public NumGroups As Integer
        Public NumGroupsActive As Integer
        Public XMin As Double
        Public XMax As Double
        Public Bound1 As Integer
        Public Bound2 As Integer
        Public WhoOpenedMe As Integer
        Public BottomEdge As Integer
        Public LeftEdge As Integer
        Public RightEdge As Integer
        Public TopEdge As Integer
        Public BoxLeftOrTop As Integer
        Public FrameLeftOrTop As Integer
        Public FrameRightOrBottom As Integer
        Public PercentileType As Integer
        Public FrameWidth As Integer
        Public Space As Integer
    End Structure
End Module
