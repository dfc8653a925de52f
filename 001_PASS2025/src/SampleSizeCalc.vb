' Reads settings from panel objects into a PanelState and derives product terms from data columns.
' LoadPanelParams and LoadPanelColumn pick a panel object by adding an offset to a base entry from
' ConstantTable2, read an integer that selects one of two branches, and store the parsed,
' sign-stripped values, bucket and direction in state.Detail. ComputeWeights multiplies column
' values from PowerWorkspace.X into PowerSum and PowerProduct of one panel, guided by that panel's
' IsSet and Flags. AllocateArrays sizes nine arrays of a DetailState to one shared length.
Partial Friend Module SampleSizeCalc

    ''' <summary>
    ''' Sets Mode, Alpha and Scale on state, then reads panels only when flag is 0 and Mode is still
    ''' 1, using the offset from GetPanelOffset(index). Because state is ByRef, the caller's
    ''' PanelState changes, and Detail fields not named in the branch taken keep their earlier
    ''' values.
    ''' </summary>
    Public Sub LoadPanelParams(ByVal index As Integer, ByVal alpha As Double, ByVal scale As Double, ByVal panels As PassStructures.PanelObjType(), ByRef state As PanelState, ByVal flag As Integer, ByRef message As String)
        Dim status As Integer
        Dim valueObj As Object = Nothing
        Dim offset As Integer = GetPanelOffset(index)

        status = ConstantTable2.ConstantHashValue(0)
        state.Detail.Mode = 1
        state.Detail.Alpha = alpha
        state.Scale = scale
        ' LoadPanelColumn is one writer of ObsCount; when ObsCount is not greater than the
        ' ConstantHashValue(0) entry, Mode takes that entry's value instead of 1, which decides
        ' the test on the next block.
        If state.Detail.ObsCount <= ConstantTable2.ConstantHashValue(0) Then
            state.Detail.Mode = ConstantTable2.ConstantHashValue(0)
        End If

        If flag = 0 AndAlso state.Detail.Mode = 1 Then
            ' The same offset is added to each base entry (136, 398, 125, 657), so one offset
            ' picks matching objects across several blocks of the panels array. CInt rounds to the
            ' nearest integer with ties to even, so 1.5 gives 2 and 0.5 gives 0.
            state.ObjCount = CInt(panels(ConstantTable2.ConstantHashValue(136) + offset).ValueArray(ConstantTable2.ConstantHashValue(0)))
            ' Only 0 and 1 are handled; any other ObjCount leaves Index, Direction, Sign and the
            ' parsed values unchanged.
            Select Case state.ObjCount
                Case 0
                    state.Detail.Index = offset
                    state.Detail.Direction = ConstantTable2.ConstantHashValue(0)
                    ' The text is trimmed before parsing so that surrounding spaces are not passed
                    ' to GetNumberOrDefault; Math.Abs then keeps only the size, so -2.5 becomes
                    ' 2.5, and Sign is set separately to 1.
                    valueObj = Trim(CStr(panels(ConstantTable2.ConstantHashValue(398) + offset).ValueArray(ConstantTable2.ConstantHashValue(0))))
                    NumericHelpers.GetNumberOrDefault(valueObj, state.Detail.AbsValue, status)
                    state.Detail.AbsValue = Math.Abs(state.Detail.AbsValue)
                    state.Detail.Sign = 1
                Case 1
                    state.Detail.Index = offset
                    state.Detail.Direction = 1
                    ' In this branch the bucket comes from GetBucket on the object at the
                    ' ConstantHashValue(125) base, and StepSize and AbsValue are both reset to
                    ' ConstantKeyValue(5) before Magnitude is parsed.
                    state.Detail.Bucket = GetBucket(CInt(panels(ConstantTable2.ConstantHashValue(125) + offset).ValueArray(ConstantTable2.ConstantHashValue(0))))
                    state.Detail.StepSize = ConstantTable2.ConstantKeyValue(5)
                    state.Detail.AbsValue = ConstantTable2.ConstantKeyValue(5)
                    valueObj = Trim(CStr(panels(ConstantTable2.ConstantHashValue(657) + offset).ValueArray(ConstantTable2.ConstantHashValue(0))))
                    ' Here Magnitude rather than AbsValue receives the parsed number, again made
                    ' non-negative, and Sign gets the ConstantHashValue(0) entry instead of 1.
                    NumericHelpers.GetNumberOrDefault(valueObj, state.Detail.Magnitude, status)
                    state.Detail.Magnitude = Math.Abs(state.Detail.Magnitude)
                    state.Detail.Sign = ConstantTable2.ConstantHashValue(0)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Works like LoadPanelParams but uses index directly as the offset, sets Mode to 1 on every
    ''' call without testing ObsCount, and never touches Alpha, Scale or Index, nor StepSize or
    ''' AbsValue in branch 1. The panel reads still depend on flag being 0.
    ''' </summary>
    Public Sub LoadPanelColumn(ByVal index As Integer, ByVal panels As PassStructures.PanelObjType(), ByRef state As PanelState, ByVal flag As Integer, ByRef message As String)
        Dim valueObj As Object = Nothing
        Dim status As Integer = ConstantTable2.ConstantHashValue(0)
        state.Detail.Mode = 1
        If flag = 0 Then
            state.ObjCount = CInt(panels(ConstantTable2.ConstantHashValue(136) + index).ValueArray(ConstantTable2.ConstantHashValue(0)))
            Select Case state.ObjCount
                Case 0
                    state.Detail.Direction = ConstantTable2.ConstantHashValue(0)
                    valueObj = Trim(CStr(panels(ConstantTable2.ConstantHashValue(398) + index).ValueArray(ConstantTable2.ConstantHashValue(0))))
                    NumericHelpers.GetNumberOrDefault(valueObj, state.Detail.AbsValue, status)
                    state.Detail.AbsValue = Math.Abs(state.Detail.AbsValue)
                    state.Detail.Sign = 1
                Case 1
                    state.Detail.Direction = 1
                    ' ObsCount becomes index minus the ConstantHashValue(48) entry, so an index 3
                    ' above that entry gives ObsCount = 3; LoadPanelParams later compares this
                    ' value with the ConstantHashValue(0) entry to decide whether it reads panels.
                    state.Detail.ObsCount = index - ConstantTable2.ConstantHashValue(48)
                    state.Detail.Bucket = GetBucket(CInt(panels(ConstantTable2.ConstantHashValue(125) + index).ValueArray(ConstantTable2.ConstantHashValue(0))))
                    valueObj = Trim(CStr(panels(ConstantTable2.ConstantHashValue(657) + index).ValueArray(ConstantTable2.ConstantHashValue(0))))
                    NumericHelpers.GetNumberOrDefault(valueObj, state.Detail.Magnitude, status)
                    state.Detail.Magnitude = Math.Abs(state.Detail.Magnitude)
                    state.Detail.Sign = ConstantTable2.ConstantHashValue(0)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Builds two terms for Panels(index).Detail from the ColValue of workspace.X(1) onward.
    ''' PowerSum starts as workspace.N minus the product of selected column values. PowerProduct,
    ''' starting from ConstantKeyValue(0), is multiplied by (value minus ConstantKeyValue(0)) for
    ''' each column whose Flags entry is 1. Both arguments are ByRef, so the results land in the
    ''' caller's workspace; index itself is not changed.
    ''' </summary>
    Public Sub ComputeWeights(ByRef index As Integer, ByRef workspace As PowerWorkspace)
        Dim idx As Integer
        Dim limit As Integer
        Dim values() As Double
        Dim product As Double
        Dim count As Integer
        Dim factor As Double

        ' With IsSet at zero the pass covers ConstantHashValue(8) columns, of which only indices
        ' up to ConstantHashValue(12) feed the product; otherwise only those first
        ' ConstantHashValue(12) columns are read.
        If workspace.Panels(index).Detail.IsSet = 0 Then
            count = ConstantTable2.ConstantHashValue(8)
            limit = ConstantTable2.ConstantHashValue(12)
            ReDim values(count)
            ' The product starts from ConstantKeyValue(0), and a column enters it only when its
            ' value is above ConstantKeyValue(5); with ColValues 3, 0 and 4, if only 3 and 4 pass
            ' that test, the product is the start value times 12.
            product = ConstantTable2.ConstantKeyValue(0)
            For idx = 1 To count
                ' ColValue is an Integer and widens to Double here; X and Flags are read from
                ' element 1, so each needs at least count + 1 elements, or an
                ' IndexOutOfRangeException is thrown.
                values(idx) = workspace.X(idx).ColValue
                If idx <= limit AndAlso values(idx) > ConstantTable2.ConstantKeyValue(5) Then
                    product *= values(idx)
                End If
            Next
            ' The With target is an array element, so the assignments inside change Panels(index)
            ' in place rather than a copy.
            With workspace.Panels(index)
                .Detail.PowerSum = workspace.N - product
                .Detail.PowerProduct = ConstantTable2.ConstantKeyValue(0)
                For idx = 1 To count
                    If .Flags(idx) = 1 Then
                        ' Each flagged column multiplies PowerProduct by its value minus
                        ' ConstantKeyValue(0), and a flagged column past the ConstantHashValue(12)
                        ' boundary also multiplies PowerSum by the same factor; unflagged columns
                        ' change neither term.
                        factor = values(idx) - ConstantTable2.ConstantKeyValue(0)
                        .Detail.PowerProduct = .Detail.PowerProduct * factor
                        If idx > limit Then
                            .Detail.PowerSum = .Detail.PowerSum * factor
                        End If
                    End If
                Next
            End With
        Else
            ' This branch repeats the first pass over the first ConstantHashValue(12) columns only
            ' and never rescales PowerSum, so with N = 120 and a product of 24, PowerSum stays 96.
            limit = ConstantTable2.ConstantHashValue(12)
            ReDim values(limit)
            product = ConstantTable2.ConstantKeyValue(0)
            For idx = 1 To limit
                values(idx) = workspace.X(idx).ColValue
                If values(idx) > ConstantTable2.ConstantKeyValue(5) Then
                    product *= values(idx)
                End If
            Next
            With workspace.Panels(index)
                .Detail.PowerSum = workspace.N - product
                .Detail.PowerProduct = ConstantTable2.ConstantKeyValue(0)
                For idx = 1 To limit
                    If .Flags(idx) = 1 Then
                        factor = values(idx) - ConstantTable2.ConstantKeyValue(0)
                        .Detail.PowerProduct = .Detail.PowerProduct * factor
                    End If
                Next
            End With
        End If
    End Sub

    ''' <summary>
    ''' ReDim without Preserve gives each of the nine arrays ConstantHashValue(7) + 1 zeroed
    ''' elements (indices 0 up to that entry) and drops their previous contents; Buffer9 is not
    ''' touched and keeps whatever it held.
    ''' </summary>
    Public Sub AllocateArrays(ByRef state As DetailState)
        Dim size As Integer = ConstantTable2.ConstantHashValue(7)
        ReDim state.Buffer6(size)
        ReDim state.Power(size)
        ReDim state.Buffer(size)
        ReDim state.Buffer5(size)
        ReDim state.Buffer7(size)
        ReDim state.Buffer3(size)
        ReDim state.Buffer4(size)
        ReDim state.Buffer2(size)
        ReDim state.Buffer8(size)
    End Sub

End Module
