' Defines deep-copy Clone methods for a family of serializable value-type structures: nested
' bootstrap result records, scatter-plot settings, section ids, row arrays and regression state.
' Every Clone shown starts from a default local structure and assigns scalar fields directly. Each
' primitive array is copied with Array.Clone only when it is not Nothing. Nested structures are
' copied through their own Clone, and arrays of structures are rebuilt element by element, so a
' copy never shares a mutable array with its source. BootType2.Clone sits at the top of this chain
' and reaches down through LRB, MRB, P2B and T2B to BootDetailType2, whose Clone duplicates the
' innermost arrays.
Partial Module ChartRenderer
    Partial Public Structure BootType2
        Implements ICloneable

        ''' <summary>
        ''' Reached through ICloneable from any caller, even though the method is Friend. The result
        ''' is a boxed BootType2 that callers must convert back with CType.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            ' A structure local starts with every field at its default, so array fields skipped
            ' below stay Nothing rather than pointing at the source's arrays.
            Dim copy As BootType2
            copy.Active = Active
            ' Alpha is a Double array, so a shallow Array.Clone already gives an independent copy.
            ' When Alpha is Nothing the copy keeps Nothing instead of throwing.
            If Alpha IsNot Nothing Then
                copy.Alpha = CType(Alpha.Clone(), Double())
            End If
            copy.Azero = Azero
            If Beta IsNot Nothing Then
                copy.Beta = CType(Beta.Clone(), Double())
            End If
            copy.CL_Type = CL_Type
            copy.Cursor = Cursor
            ' Plain assignment would copy the LRBootType2 value but share the arrays inside it.
            ' Calling its Clone gives those nested arrays their own storage. No Nothing check is
            ' needed because a structure field always holds a value.
            copy.LRB = CType(LRB.Clone(), LRBootType2)
            copy.Method = Method
            copy.MCActive = MCActive
            copy.MCIters = MCIters
            copy.MRB = CType(MRB.Clone(), MRBootType2)
            copy.SampleCount = SampleCount
            copy.NAlphas = NAlphas
            copy.BootCount = BootCount
            copy.NoInt = NoInt
            copy.NXVals = NXVals
            copy.P2B = CType(P2B.Clone(), P2BootType2)
            copy.Percentiles = Percentiles
            copy.Redos = Redos
            copy.Seed = Seed
            copy.Trouble = Trouble
            copy.T2B = CType(T2B.Clone(), TTestBootType2)
            ' XVals follows the same rule as Alpha and Beta: it is copied only when present,
            ' otherwise it stays Nothing.
            If XVals IsNot Nothing Then
                copy.XVals = CType(XVals.Clone(), Double())
            End If
            Return copy
        End Function
    End Structure

    ''' <summary>
    ''' With Serializable every field is written out, including nested structures and arrays. A
    ''' field added to any of these structures also needs a line in its Clone, or copies will
    ''' silently lose that value.
    ''' </summary>
    <Serializable()>
    Public Structure BootDetailType2
        Implements ICloneable
        Public LCL() As Double 'Lower confidence limits
        Public Max As Double
        Public Mean As Double
        Public Min As Double
        Public S As Double
        Public UCL() As Double 'Upper confidence limits
        Public Value As Double
        Public X() As Double 'x-values

        ''' <summary>
        ''' This is the innermost clone that the other bootstrap structures call, so it is the one
        ''' place where the confidence-limit and x-value arrays actually get new storage.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim copy As BootDetailType2
            ' The three arrays are checked separately, so a record with only UCL filled is copied
            ' with LCL and X still Nothing.
            If LCL IsNot Nothing Then
                copy.LCL = CType(LCL.Clone(), Double())
            End If
            copy.Max = Max
            copy.Mean = Mean
            copy.Min = Min
            copy.S = S
            If UCL IsNot Nothing Then
                copy.UCL = CType(UCL.Clone(), Double())
            End If
            copy.Value = Value
            If X IsNot Nothing Then
                copy.X = CType(X.Clone(), Double())
            End If
            Return copy
        End Function
    End Structure

    <Serializable()>
    Public Structure TTestBootType2
        Implements ICloneable
        Public Diff As BootDetailType2
        Public M1 As BootDetailType2
        Public M2 As BootDetailType2

        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim copy As TTestBootType2
            ' Diff, M1 and M2 are structures that each own arrays, so each one is cloned rather
            ' than assigned.
            copy.Diff = CType(Diff.Clone(), BootDetailType2)
            copy.M1 = CType(M1.Clone(), BootDetailType2)
            copy.M2 = CType(M2.Clone(), BootDetailType2)
            Return copy
        End Function
    End Structure

    <Serializable()>
    Public Structure P2BootType2
        Implements ICloneable
        Public D As BootDetailType2
        Public O As BootDetailType2
        Public r As BootDetailType2

        ''' <summary>
        ''' Each of the three detail records is cloned, so changing the copy's arrays leaves the
        ''' source untouched.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim copy As P2BootType2
            copy.D = CType(D.Clone(), BootDetailType2)
            copy.O = CType(O.Clone(), BootDetailType2)
            copy.r = CType(r.Clone(), BootDetailType2)
            Return copy
        End Function
    End Structure

    <Serializable()>
    Public Structure LRBootType2
        Implements ICloneable
        Public B0 As BootDetailType2
        Public B1 As BootDetailType2
        Public Bo0 As BootDetailType2
        Public Bo1 As BootDetailType2
        Public r As BootDetailType2
        Public R2 As BootDetailType2
        Public S As BootDetailType2
        ''' <summary>
        ''' YCL and YPL hold structures that own arrays. Array.Clone alone would copy the structure
        ''' values but leave their inner arrays shared, so Clone copies them one element at a time.
        ''' </summary>
        Public YCL() As BootDetailType2
        Public YPL() As BootDetailType2

        ''' <summary>
        ''' The seven single detail fields are cloned first, then the two detail arrays are rebuilt
        ''' only when they exist.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim copy As LRBootType2
            copy.B0 = CType(B0.Clone(), BootDetailType2)
            copy.B1 = CType(B1.Clone(), BootDetailType2)
            copy.Bo0 = CType(Bo0.Clone(), BootDetailType2)
            copy.Bo1 = CType(Bo1.Clone(), BootDetailType2)
            copy.r = CType(r.Clone(), BootDetailType2)
            copy.R2 = CType(R2.Clone(), BootDetailType2)
            copy.S = CType(S.Clone(), BootDetailType2)
            If YCL IsNot Nothing Then
                ' Example: a YCL of three elements has upper bound 2, so ReDim creates indices 0
                ' to 2 and the loop clones each. For a zero-length array the bound is -1, so an
                ' empty array is made and the loop does not run.
                Dim upperYCL As Integer = YCL.GetUpperBound(0)
                ReDim copy.YCL(upperYCL)
                For i As Integer = 0 To upperYCL
                    copy.YCL(i) = CType(YCL(i).Clone(), BootDetailType2)
                Next
            End If
            ' YPL repeats the YCL pattern: a new array of the same upper bound, filled with
            ' per-element clones.
            If YPL IsNot Nothing Then
                Dim upperYPL As Integer = YPL.GetUpperBound(0)
                ReDim copy.YPL(upperYPL)
                For i As Integer = 0 To upperYPL
                    copy.YPL(i) = CType(YPL(i).Clone(), BootDetailType2)
                Next
            End If
            Return copy
        End Function
    End Structure

    <Serializable()>
    Public Structure MRBootType2
        Implements ICloneable
        ''' <summary>
        ''' B is an array of detail structures, so like YCL and YPL it needs an element-wise clone
        ''' to avoid sharing nested arrays.
        ''' </summary>
        Public B() As BootDetailType2
        Public R2 As BootDetailType2
        Public YCL() As BootDetailType2
        Public YPL() As BootDetailType2

        ''' <summary>
        ''' This uses the same pattern as LRBootType2.Clone, with B handled as a third array of
        ''' structures alongside YCL and YPL.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim copy As MRBootType2
            If B IsNot Nothing Then
                Dim upperB As Integer = B.GetUpperBound(0)
                ReDim copy.B(upperB)
                For i As Integer = 0 To upperB
                    copy.B(i) = CType(B(i).Clone(), BootDetailType2)
                Next
            End If
            ' R2 is a single structure field, so it is cloned directly with no Nothing check.
            copy.R2 = CType(R2.Clone(), BootDetailType2)
            If YCL IsNot Nothing Then
                Dim upperYCL As Integer = YCL.GetUpperBound(0)
                ReDim copy.YCL(upperYCL)
                For i As Integer = 0 To upperYCL
                    copy.YCL(i) = CType(YCL(i).Clone(), BootDetailType2)
                Next
            End If
            If YPL IsNot Nothing Then
                Dim upperYPL As Integer = YPL.GetUpperBound(0)
                ReDim copy.YPL(upperYPL)
                For i As Integer = 0 To upperYPL
                    copy.YPL(i) = CType(YPL(i).Clone(), BootDetailType2)
                Next
            End If
            Return copy
        End Function
    End Structure

    <Serializable()>
    Public Structure SectionListType2
        Implements ICloneable
        Public SectionId As Integer
        Public Id As Integer

        ''' <summary>
        ''' Both fields are Integers, so this copy equals a plain structure assignment and shares
        ''' nothing.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim copy As SectionListType2
            copy.SectionId = SectionId
            copy.Id = Id
            Return copy
        End Function
    End Structure

    <Serializable()>
    Public Structure ScatPlotInType2
        Implements ICloneable
        Public Offset As Integer
        Public Defaultt As Integer
        Public Title1() As Integer
        Public Title2() As Integer
        Public VlLab As Integer
        Public HlLab As Integer
        Public RefLineFlag As Integer
        Public VRef As Integer
        Public HRef As Integer
        Public VMin As Integer
        Public VMax As Integer
        Public HMin As Integer
        Public HMax As Integer
        Public VAxisSet As Integer
        Public HAxisSet As Integer
        Public HAxisData As Integer
        Public VAxisData As Integer
        Public VLogScale As Integer
        Public HLogScale As Integer
        Public vAxisPos As Integer
        Public hAxisPos As Integer
        Public vLabelPos As Integer
        Public hLabelPos As Integer
        Public vRefPos As Integer
        Public hRefPos As Integer
        Public vTickPos As Integer
        Public hTickPos As Integer
        Public hline1 As Integer
        Public vline1 As Integer
        Public HLine2 As Integer
        Public VLine2 As Integer
        Public ConnectLine As Integer
        Public vMjrTickNum As Integer
        Public hMjrTickNum As Integer
        Public vMjrTickSet As Integer
        Public hMjrTickSet As Integer
        Public vMjrGrid As Integer
        Public hMjrGrid As Integer
        Public vMnrTickNum As Integer
        Public hMnrTickNum As Integer
        Public vMnrTickSet As Integer
        Public hMnrTickSet As Integer
        Public vMnrGrid As Integer
        Public hMnrGrid As Integer
        Public LegendText As Integer
        Public ShowLegend As Integer
        Public Symbol() As Integer
        Public NumBars As Integer 'number of factors in horiz. axis

        Public vdecimals As Integer
        Public hdecimals As Integer
        Public PictureSizeFlag As Integer 'changed during the run if window is moved or resized
        Public HLineValue As Double
        Public VLineValue As Double
        Public FontSizeData As Integer
        Public RadiusFactor As Double
        Public FillColor As Integer
        Public LineColor As Integer
        Public AdjType As Integer
        Public AdjLine As Integer
        Public AdjTick As Integer
        Public PercentSpace As Integer 'Bar width percent
        Public Loess As Integer
        Public LoessOrder As Integer
        Public LoessN As Integer
        Public LoessPts As Integer
        Public LoessNoGroups As Integer
        ' Legend 2 variables added for different charts in the same tx
        Public LegendRef As Integer
        Public LegendTicks As Integer
        Public LegendShow As Integer

        ''' <summary>
        ''' Most fields are scalars copied by assignment. Only Title1, Title2 and Symbol are arrays
        ''' needing Array.Clone, and those stay Nothing in the copy when they are Nothing here.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim copy As ScatPlotInType2
            copy.Offset = Offset
            copy.Defaultt = Defaultt
            ' Title1 and Title2 are copied independently, so a settings copy can have one title
            ' array and not the other.
            If Title1 IsNot Nothing Then
                copy.Title1 = CType(Title1.Clone(), Integer())
            End If
            If Title2 IsNot Nothing Then
                copy.Title2 = CType(Title2.Clone(), Integer())
            End If
            copy.VlLab = VlLab
            copy.HlLab = HlLab
            copy.RefLineFlag = RefLineFlag
            copy.VRef = VRef
            copy.HRef = HRef
            copy.VMin = VMin
            copy.VMax = VMax
            copy.HMin = HMin
            copy.HMax = HMax
            copy.VAxisSet = VAxisSet
            copy.HAxisSet = HAxisSet
            copy.HAxisData = HAxisData
            copy.VAxisData = VAxisData
            copy.VLogScale = VLogScale
            copy.HLogScale = HLogScale
            copy.vAxisPos = vAxisPos
            copy.hAxisPos = hAxisPos
            copy.vLabelPos = vLabelPos
            copy.hLabelPos = hLabelPos
            copy.vRefPos = vRefPos
            copy.hRefPos = hRefPos
            copy.vTickPos = vTickPos
            copy.hTickPos = hTickPos
            copy.hline1 = hline1
            copy.vline1 = vline1
            copy.HLine2 = HLine2
            copy.VLine2 = VLine2
            copy.ConnectLine = ConnectLine
            copy.vMjrTickNum = vMjrTickNum
            copy.hMjrTickNum = hMjrTickNum
            copy.vMjrTickSet = vMjrTickSet
            copy.hMjrTickSet = hMjrTickSet
            copy.vMjrGrid = vMjrGrid
            copy.hMjrGrid = hMjrGrid
            copy.vMnrTickNum = vMnrTickNum
            copy.hMnrTickNum = hMnrTickNum
            copy.vMnrTickSet = vMnrTickSet
            copy.hMnrTickSet = hMnrTickSet
            copy.vMnrGrid = vMnrGrid
            copy.hMnrGrid = hMnrGrid
            copy.LegendText = LegendText
            copy.ShowLegend = ShowLegend
            ' Symbol is an Integer array, so Array.Clone yields a fully independent copy.
            If Symbol IsNot Nothing Then
                copy.Symbol = CType(Symbol.Clone(), Integer())
            End If
            copy.NumBars = NumBars
            copy.vdecimals = vdecimals
            copy.hdecimals = hdecimals
            copy.PictureSizeFlag = PictureSizeFlag
            copy.HLineValue = HLineValue
            copy.VLineValue = VLineValue
            copy.FontSizeData = FontSizeData
            copy.RadiusFactor = RadiusFactor
            copy.FillColor = FillColor
            copy.LineColor = LineColor
            copy.AdjType = AdjType
            copy.AdjLine = AdjLine
            copy.AdjTick = AdjTick
            copy.PercentSpace = PercentSpace
            copy.Loess = Loess
            copy.LoessOrder = LoessOrder
            copy.LoessN = LoessN
            copy.LoessPts = LoessPts
            copy.LoessNoGroups = LoessNoGroups
            copy.LegendRef = LegendRef
            copy.LegendTicks = LegendTicks
            copy.LegendShow = LegendShow
            Return copy
        End Function
    End Structure

    <Serializable()>
    Public Structure MDPlotFtype2
        Implements ICloneable
        Public ConnectPoints As Integer '0 column labels, 1 row labels
        Public VertLineFlag As Integer 'vertical line at value in next line? 0 no 1 yes
        Public VertLineValue As Double 'value for vert line
        Public Censor As Integer

        ''' <summary>
        ''' All four fields are value types, so the copy is complete without any array handling.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim copy As MDPlotFtype2
            copy.ConnectPoints = ConnectPoints
            copy.VertLineFlag = VertLineFlag
            copy.VertLineValue = VertLineValue
            copy.Censor = Censor
            Return copy
        End Function
    End Structure

    <Serializable()>
    Public Structure MRArrayType2
        Implements ICloneable
        Public Row() As Integer
        Public RowNM() As Integer
        Public RowNY() As Integer
        Public Resid() As Double
        Public RowUsed() As Integer

        ''' <summary>
        ''' Each of the five arrays holds Integers or Doubles, so one Array.Clone per array is a
        ''' full copy. Each array is handled on its own, so a mix of Nothing and filled arrays keeps
        ''' the same pattern in the copy.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim copy As MRArrayType2
            If Row IsNot Nothing Then
                copy.Row = CType(Row.Clone(), Integer())
            End If
            If RowNM IsNot Nothing Then
                copy.RowNM = CType(RowNM.Clone(), Integer())
            End If
            If RowNY IsNot Nothing Then
                copy.RowNY = CType(RowNY.Clone(), Integer())
            End If
            If Resid IsNot Nothing Then
                copy.Resid = CType(Resid.Clone(), Double())
            End If
            If RowUsed IsNot Nothing Then
                copy.RowUsed = CType(RowUsed.Clone(), Integer())
            End If
            Return copy
        End Function
    End Structure

    <Serializable()>
    Partial Public Structure CochraneOrcuttType2
        Implements ICloneable
        Public Active As Integer
        ''' <summary>
        ''' Beta is a rectangular two-dimensional array, unlike the one-dimensional arrays elsewhere
        ''' in this module. Array.Clone on it copies both dimensions in a single call.
        ''' </summary>
        Public Beta(,) As Double
        Public DurbinWatson As DWType2
        Public iter As Integer
        Public LastBeta() As Double
        Public LastResid As Double
        Public LastRow As Integer
        Public LikelihoodRatio() As Double
        Public Max() As Double
        Public Min() As Double
        Public MaxChange() As Double
        Public MaxWeight As Double
        Public Mean() As Double
        Public MinBetaChange As Double
        Public MaxIters As Integer
        Public NumRowsFirst As Integer
        Public NumRowsSecond As Integer
        Public Resid0() As Double
        Public Resid1() As Double
        Public Rho As Double
        Public StandardDeviations() As Double
        Public SerialCorr() As Double
    End Structure
End Module
