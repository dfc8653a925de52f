Imports System
Imports System.Math
Imports System.Convert

Imports System.Drawing.Printing

Imports System.Data.OleDb

Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Strings

Imports System.Windows.Forms


Partial Module ChartRenderer
#Region "Borders I"
#Region "Border Dimension Trace"

    Partial Public Structure BorderDTraceType2

        ''' <summary>
        ''' Reads the values that ToDTraceSettingsString writes. Both sides must list fields in the
        ''' same order and split on the same delimiter, GlobalState.ignoreS.
        ''' </summary>
        Friend Sub ParseDTraceSettings(CUT01 As String)
            Dim S(0) As String
            S(0) = StringTable.GcStr(1350033)

            Dim SCount As Integer
            ' S(0) is filled before the call and is never read back as a field. Values are taken
            ' from S(1) onward.
            SCount = DelimitedTextParser.ParseString(CUT01, GlobalState.ignoreS, S)
            ' A count of 65 or less is treated as unusable. The whole record is reset through
            ' ResetDefaults(1) and nothing from the input is kept.
            If SCount <= 65 Then
                ResetDefaults(1)
                Exit Sub
            End If
            Dim I As Integer = 0

            ' Version is read first, but the remaining slots are read the same way whatever its
            ' value.
            I += 1
            Version = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))

            I += 1
            Active = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            ' Each nested frame, end or fill setting takes a single slot and is parsed by its own
            ' type.
            DTFrame.ParseGroups(S(I))

            I += 1
            DTFrameAddEnds.ParseAddEnds(S(I))

            I += 1
            DTFill.setF(S(I))
            I += 1
            DTFillTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))

            I += 1
            DTraceType = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            Faces = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))

            I += 1
            FillColorSource = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            LineColorSource = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))

            I += 1
            MarginInside = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            MarginOutside = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))

            I += 1
            NumCalcs = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            PcntData = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))

            I += 1
            PlotFrame.ParseGroups(S(I))
            I += 1
            PlotFrameAddEnds.ParseAddEnds(S(I))

            I += 1
            PlotFill.setF(S(I))
            I += 1
            PlotFillTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))

            I += 1
            PolygonFillType = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))

            I += 1
            Position = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))

            I += 1
            ShowFrameBaseOnly = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))

            I += 1
            ShowDTFrame = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            ShowDTFill = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))

            I += 1
            ShowPlotFrame = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            ShowPlotFill = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))

            I += 1
            VertHort = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            Width = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))

        End Sub
        ''' <summary>
        ''' Writes 27 values in the order ParseDTraceSettings reads them. A field added here must be
        ''' read at the same slot there, or every later field shifts.
        ''' </summary>
        Friend Function ToDTraceSettingsString() As String
            Dim CS As String = GlobalState.ignoreS

            Dim S1 As String = Version.ToString & CS & Active.ToString & CS & DTFrame.ToSettingString & CS & DTFrameAddEnds.Serialize & CS & DTFill.Serialize & CS & DTFillTransparency.ToString & _
                                       CS & DTraceType.ToString & CS & Faces.ToString & CS & FillColorSource.ToString & CS & LineColorSource.ToString & CS & MarginInside.ToString & CS & MarginOutside.ToString & CS & NumCalcs.ToString & CS & PcntData.ToString & CS & _
                                       PlotFrame.ToSettingString & CS & PlotFrameAddEnds.Serialize & CS & PlotFill.Serialize & CS & PlotFillTransparency.ToString & CS & PolygonFillType.ToString & CS & Position.ToString

            Dim S2 As String = ShowFrameBaseOnly.ToString & CS & ShowDTFrame.ToString & CS & ShowDTFill.ToString & CS & ShowPlotFrame.ToString & CS & ShowPlotFill.ToString & CS & _
                               VertHort.ToString & CS & Width.ToString

            ' S1 and S2 are joined with the same delimiter, so splitting the text in two has no
            ' effect on the output.
            ToDTraceSettingsString = S1 & CS & S2

        End Function
    End Structure

#End Region
#Region "Border Histogram"


    ''' <summary>
    ''' Histogram border settings. Only the 25 values written by ToHistoSettingsString are saved.
    ''' LeftOrTop and the fields from N onward live only in memory and in copies.
    ''' </summary>
    <Serializable()> _
    Public Structure BorderHistoType2
        Implements System.ICloneable

        Public Version As Integer

        Public Active As Integer
        Public Faces As Integer
        Public FillColorSource As Integer
        Public LineColorSource As Integer
        Public HistoType As Integer
        Public HistoFrame As LineGroupsStructure2
        Public HistoFrameAddEnds As LineAddEndsType2
        Public HistoFill As FillStructure2
        Public HistoFillTransparency As Integer
        Public LeftOrTop As Integer
        Public MarginInside As Integer
        Public MarginOutside As Integer
        Public NumBars As String
        Public PlotFrame As LineGroupsStructure2
        Public PlotFrameAddEnds As LineAddEndsType2
        Public PlotFill As FillStructure2
        Public PlotFillTransparency As Integer
        Public Position As Integer
        Public ShowFrameBaseOnly As Integer
        Public ShowHistoFrame As Integer
        Public ShowHistoFill As Integer
        Public ShowPlotFrame As Integer
        Public ShowPlotFill As Integer
        Public VertHort As Integer
        Public Width As Integer

        ''' <summary>
        ''' These values are not written to the settings string, but Clone copies them.
        ''' </summary>
        Public N As Integer
        Public NumGroups As Integer
        Public NumGroupsActive As Integer
        Public Bound1, Bound2 As Integer
        Public XMin As Double
        Public XMax As Double
        Public NumBinsStr As String
        Public NumBins As Integer
        Public BinWidth As Double
        Public MaxCount As Integer
        Public MaxCountX As Double

        Public BottomEdge As Integer
        Public LeftEdge As Integer
        Public RightEdge As Integer
        Public TopEdge As Integer

        ''' <summary>
        ''' Copies every field by hand. Nested frame, end and fill values go through their own Clone
        ''' rather than plain assignment. A new field must be added here, or the copy keeps its
        ''' default.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim S As New BorderHistoType2

            S.Version = Version

            S.Active = Active
            S.FillColorSource = FillColorSource
            S.HistoType = HistoType
            S.LineColorSource = LineColorSource
            S.Faces = Faces

            S.HistoFrame = CType(HistoFrame.Clone, LineGroupsStructure2)
            S.HistoFrameAddEnds = CType(HistoFrameAddEnds.Clone, LineAddEndsType2)
            S.HistoFill = CType(HistoFill.Clone, FillStructure2)
            S.HistoFillTransparency = HistoFillTransparency

            S.LeftOrTop = LeftOrTop
            S.MarginInside = MarginInside

            S.MarginOutside = MarginOutside
            S.NumBars = NumBars

            S.PlotFrame = CType(PlotFrame.Clone, LineGroupsStructure2)
            S.PlotFrameAddEnds = CType(PlotFrameAddEnds.Clone, LineAddEndsType2)
            S.PlotFill = CType(PlotFill.Clone, FillStructure2)
            S.PlotFillTransparency = PlotFillTransparency

            S.Position = Position

            S.ShowFrameBaseOnly = ShowFrameBaseOnly
            S.ShowHistoFrame = ShowHistoFrame
            S.ShowHistoFill = ShowHistoFill
            S.ShowPlotFrame = ShowPlotFrame
            S.ShowPlotFill = ShowPlotFill

            S.VertHort = VertHort
            S.Width = Width

            S.N = N
            S.NumGroups = NumGroups
            S.NumGroupsActive = NumGroupsActive

            S.Bound1 = Bound1
            S.Bound2 = Bound2
            S.XMin = XMin
            S.XMax = XMax
            S.NumBinsStr = NumBinsStr
            S.NumBins = NumBins
            S.BinWidth = BinWidth
            S.MaxCount = MaxCount
            S.MaxCountX = MaxCountX

            S.BottomEdge = BottomEdge
            S.LeftEdge = LeftEdge
            S.RightEdge = RightEdge
            S.TopEdge = TopEdge

            Return S
        End Function

        ''' <summary>
        ''' aq 0 gives line direction 1 and aq 1 gives 0. Any other aq leaves LineDir at 0. aq is
        ''' also stored as VertHort.
        ''' </summary>
        Friend Sub ApplyHistoDefaults(aq As Integer)
            Dim LineDir As Integer
            Select Case aq
                Case 0
                    LineDir = 1
                Case 1
                    LineDir = 0
            End Select

            ' LeftOrTop and the fields from N onward are not set here and keep whatever they held.
            Version = 0

            Active = 0
            Faces = 1
            FillColorSource = 1
            LineColorSource = 1
            HistoType = 0
            HistoFrame.SetLineGroups(1, CType(LineDir, PASS_2025.Enums._LineDirection), 2, Color.Black)
            HistoFrameAddEnds.SetActive(0)
            HistoFill.setF(Color.LightSalmon)
            HistoFillTransparency = 89
            MarginInside = 4
            MarginOutside = 4
            NumBars = StringTable.GcStr(1351361)
            PlotFrame.SetLineGroups(1, CType(LineDir, PASS_2025.Enums._LineDirection), 2, Color.Black)
            PlotFrameAddEnds.SetActive(0)
            PlotFill.setF(Color.White)
            PlotFillTransparency = 0
            Position = 1
            ShowFrameBaseOnly = 0
            ShowHistoFrame = 1
            ShowHistoFill = 1
            ShowPlotFrame = 1
            ShowPlotFill = 1
            VertHort = aq
            Width = 149
        End Sub
        ''' <summary>
        ''' Counterpart of ToHistoSettingsString. It splits on GlobalState.ignoreS2, the same
        ''' delimiter the histogram writer uses.
        ''' </summary>
        Friend Sub ParseHistoSettings(CUT01 As String)
            Dim S(0) As String

            S(0) = StringTable.GcStr(1351430)

            Dim SCount As Integer
            SCount = DelimitedTextParser.ParseString(CUT01, GlobalState.ignoreS2, S)
            ' Same rule as the trace record: 65 or fewer parts resets to the defaults for aq 1 and
            ' exits with no input kept.
            If SCount <= 65 Then
                ApplyHistoDefaults(1)
                Exit Sub
            End If

            Dim I As Integer = 0

            I += 1
            Version = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            Active = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            Faces = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            FillColorSource = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            LineColorSource = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            HistoFrame.ParseGroups(S(I))
            I += 1
            HistoFrameAddEnds.ParseAddEnds(S(I))
            I += 1
            HistoFill.setF(S(I))
            I += 1
            HistoFillTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            ' HistoType sits after HistoFillTransparency, not in declaration order. Keep this slot
            ' in step with the writer.
            HistoType = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            MarginInside = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            MarginOutside = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            ' NumBars gets no numeric parse, so the saved text comes back exactly as written.
            NumBars = (S(I))
            I += 1
            PlotFrame.ParseGroups(S(I))
            I += 1
            PlotFrameAddEnds.ParseAddEnds(S(I))
            I += 1
            PlotFill.setF(S(I))
            I += 1
            PlotFillTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            Position = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            ShowFrameBaseOnly = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            ShowHistoFrame = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            ShowHistoFill = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            ShowPlotFrame = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            ShowPlotFill = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            VertHort = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            Width = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
        End Sub

        ''' <summary>
        ''' Writes 25 values that ParseHistoSettings reads slot for slot.
        ''' </summary>
        Friend Function ToHistoSettingsString() As String
            Dim S1 As String
            Dim CS As String = GlobalState.ignoreS2
            ' NumBars is written as is. It must not contain GlobalState.ignoreS2, or every later
            ' slot moves.
            S1 = Version.ToString & CS & Active.ToString & CS & Faces.ToString & CS & FillColorSource.ToString & CS & LineColorSource.ToString & _
                 CS & HistoFrame.ToSettingString & CS & HistoFrameAddEnds.Serialize & CS & HistoFill.Serialize & CS & HistoFillTransparency.ToString & CS & _
                 HistoType.ToString & CS & MarginInside.ToString & CS & MarginOutside.ToString & CS & NumBars & CS & PlotFrame.ToSettingString & CS & PlotFrameAddEnds.Serialize & CS & _
                 PlotFill.Serialize & CS & PlotFillTransparency.ToString & CS & _
                 Position.ToString & CS & ShowFrameBaseOnly.ToString & CS & ShowHistoFrame.ToString & CS & ShowHistoFill.ToString & CS & ShowPlotFrame.ToString & CS & ShowPlotFill.ToString & _
                 CS & VertHort.ToString & CS & Width.ToString
            ToHistoSettingsString = S1
        End Function
    End Structure

#End Region
#Region "Border DotPlot"

    <Serializable()> _
    Partial Public Structure BorderDotPlotType2
        Implements System.ICloneable

        ''' <summary>
        ''' Dot-plot border settings. The fields from N onward, along with LeftOrTop, are never set
        ''' by ApplyDotPlotDefaults.
        ''' </summary>
        Public Version As Integer

        Public Active As Integer
        Public DotFill As FillStructure2
        Public DotColorSource As Integer
        Public DotTransparency As Integer
        Public DotSize As Integer
        Public DotStyle As Integer
        Public Fill As FillStructure2
        Public FillTransparency As Integer
        Public Frame As LineGroupsStructure2
        Public FrameAddEnds As LineAddEndsType2
        Public GroupType As Integer
        Public LeftOrTop As Integer
        Public MarginInside As Integer
        Public MarginOutside As Integer
        Public Position As Integer
        Public Space As Integer
        Public ShowFill As Integer
        Public ShowFrame As Integer
        Public VertHort As Integer
        Public Width As Integer

        Public N As Integer
        Public XMin As Double
        Public XMax As Double
        Public Bound1, Bound2 As Integer
        Public WhoOpenedMe As Integer

        Public BottomEdge As Integer
        Public LeftEdge As Integer
        Public RightEdge As Integer
        Public TopEdge As Integer
        Public FrameWidth As Integer

        ''' <summary>
        ''' Copies all 32 fields, but not in declaration order, so check against the field list when
        ''' adding one. Nested fill and frame values go through their own Clone.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim S As New BorderDotPlotType2

            S.Version = Version
            S.Active = Active
            S.DotFill = CType(DotFill.Clone, FillStructure2)
            S.DotStyle = DotStyle
            S.DotSize = DotSize
            S.DotTransparency = DotTransparency
            S.DotColorSource = DotColorSource
            S.Fill = CType(Fill.Clone, FillStructure2)
            S.FillTransparency = FillTransparency

            S.Frame = CType(Frame.Clone, LineGroupsStructure2)
            S.FrameAddEnds = CType(FrameAddEnds.Clone, LineAddEndsType2)

            S.MarginOutside = MarginOutside
            S.MarginInside = MarginInside

            S.XMax = XMax

            S.N = N
            S.Bound1 = Bound1

            S.Width = Width
            S.Space = Space
            S.BottomEdge = BottomEdge

            S.GroupType = GroupType
            S.LeftEdge = LeftEdge

            S.XMin = XMin
            S.ShowFrame = ShowFrame

            S.ShowFill = ShowFill
            S.WhoOpenedMe = WhoOpenedMe

            S.TopEdge = TopEdge

            S.Position = Position

            S.RightEdge = RightEdge
            S.VertHort = VertHort

            S.FrameWidth = FrameWidth

            S.LeftOrTop = LeftOrTop
            S.Bound2 = Bound2

            Return S
        End Function
        ''' <summary>
        ''' Uses the same mapping as the histogram: aq 0 gives line direction 1, aq 1 gives 0, and
        ''' other values leave 0. aq becomes VertHort.
        ''' </summary>
        Friend Sub ApplyDotPlotDefaults(aq As Integer)
            Dim LineDir As Integer
            Select Case aq
                Case 0
                    LineDir = 1
                Case 1
                    LineDir = 0
            End Select

            Version = 0

            Active = 0
            DotStyle = 0
            DotSize = 7
            DotTransparency = 0
            DotColorSource = 1
            DotFill.setF(Color.Black)
            Fill.setF(Color.White)
            FillTransparency = 0

            Frame.SetLineGroups(1, CType(LineDir, PASS_2025.Enums._LineDirection), 1, Color.Blue)
            FrameAddEnds.SetActive(0)

            MarginInside = 4
            MarginOutside = 4
            Position = 1
            Space = 15
            ShowFill = 1
            ShowFrame = 1
            VertHort = aq
            Width = 65
            ' LeftOrTop, FrameWidth, WhoOpenedMe and the other fields from N onward keep their
            ' previous values.
            GroupType = 0
        End Sub

    End Structure

#End Region
#End Region
End Module
