Option Strict Off
Option Explicit On

Partial Module PriorDistributionBuilder

    Partial Public Structure BAPSubType

        ''' <summary>
        ''' Captions of the 29 entries that follow Xstart, in the offsets the Configure*Detail
        ''' methods give them: Boundaries 1-3, MinMax 4-5, Beta 6-7, Gamma 8-9, InvGamma 10-11,
        ''' Logistic 12-13, LogNorm 14-15, LogT 16-18, Normal 19-20, StudentT 21-23, Triangle 24,
        ''' Weibull 25-26, Custom1 27-28, None 29.
        ''' </summary>
        Private Shared ReadOnly EntryCaptions() As String = {"",
            "Bounds", "Lower Bound", "Upper Bound",
            "Minimum", "Maximum",
            "Alpha (Shape 1)", "Beta (Shape 2)",
            "Shape", "Scale",
            "Shape", "Scale",
            "Location", "Scale",
            "Log Mean", "Log SD",
            "Location", "Scale", "DF",
            "Mean", "SD",
            "Location", "Scale", "DF",
            "Mode",
            "Shape", "Scale",
            "Values", "Probabilities",
            "Value"}

        ''' <summary>
        ''' Adds one prior-distribution block to a procedure's screen list: the distribution list
        ''' in slot listSlot (captioned label; its text is DetailTextAll, the per-distribution list
        ''' of entries to hide, segment k for PriorDistType k) and, indented under it, the 29
        ''' entries from firstSlot + 1 on that the Configure*Detail methods index from Xstart.
        ''' priorType and usePoints are the record's starting PriorType and UsePoints; sizeCode is
        ''' the list's size code and defaultValue the value shown in the single-value entry
        ''' (offset 29, the None choice). The items array grows when the block runs past its end.
        ''' </summary>
        Public Sub AddControls(ByVal listSlot As Integer, ByVal firstSlot As Integer, ByVal label As String,
                               ByRef items() As String, ByRef panel As PanelLayoutHelper.PanelState,
                               ByVal priorType As Integer, ByVal usePoints As Integer, ByVal sizeCode As Integer,
                               ByVal defaultValue As Double)
            Const entryCount As Integer = 29

            Xstart = firstSlot
            Me.PriorType = priorType
            Me.UsePoints = usePoints
            InitializeDetailTexts()

            Dim last As Integer = Math.Max(listSlot, firstSlot + entryCount)
            If items Is Nothing Then
                ReDim items(last)
            ElseIf items.GetUpperBound(0) < last Then
                ReDim Preserve items(last)
            End If

            items(listSlot) = panel.BuildAppendedButtonA(Enums._ButtonType.Report_View, label, 1, sizeCode, , , , , DetailTextAll)
            panel.IndentIn()
            For offset As Integer = 1 To entryCount
                Dim shown As String = ""
                If offset = entryCount Then shown = defaultValue.ToString(Globalization.CultureInfo.InvariantCulture)
                items(firstSlot + offset) = panel.BuildButtonAppend(Enums._ButtonType.Selection_List_Box, EntryCaptions(offset), shown)
            Next offset
            panel.IndentOut()
        End Sub

        ''' <summary>The ribbon builders' name for AddControls.</summary>
        Public Sub LinkBuffer(ByVal listSlot As Integer, ByVal firstSlot As Integer, ByVal label As String,
                              ByRef items() As String, ByRef panel As PanelLayoutHelper.PanelState,
                              ByVal priorType As Integer, ByVal usePoints As Integer, ByVal sizeCode As Integer,
                              ByVal defaultValue As Double)
            AddControls(listSlot, firstSlot, label, items, panel, priorType, usePoints, sizeCode, defaultValue)
        End Sub

        ''' <summary>The toolbar builder's name for AddControls.</summary>
        Public Sub BuildControls(ByVal listSlot As Integer, ByVal firstSlot As Integer, ByVal label As String,
                                 ByRef items() As String, ByRef panel As PanelLayoutHelper.PanelState,
                                 ByVal priorType As Integer, ByVal usePoints As Integer, ByVal sizeCode As Integer,
                                 ByVal defaultValue As Double)
            AddControls(listSlot, firstSlot, label, items, panel, priorType, usePoints, sizeCode, defaultValue)
        End Sub

        ''' <summary>The ribbon layout's name for AddControls.</summary>
        Public Sub AddItems(ByVal listSlot As Integer, ByVal firstSlot As Integer, ByVal label As String,
                            ByRef items() As String, ByRef panel As PanelLayoutHelper.PanelState,
                            ByVal priorType As Integer, ByVal usePoints As Integer, ByVal sizeCode As Integer,
                            ByVal defaultValue As Double)
            AddControls(listSlot, firstSlot, label, items, panel, priorType, usePoints, sizeCode, defaultValue)
        End Sub

    End Structure

    Partial Public Structure BAPSubType

        ''' <summary>
        ''' Reads a prior from its screen block (see AddControls): the distribution list at
        ''' listAddress gives PriorDistType (0 None, 1 Beta, 2 Gamma, 3 InvGamma, 4 Logistic,
        ''' 5 LogNorm, 6 LogT, 7 Normal, 8 StudentT, 9 Triangle, 10 Uniform, 11 Weibull,
        ''' 12 Custom1), and the entries from firstAddress + 1 on give its parameters into
        ''' PriorParmsDbl from index 1, in the order ComputePriorProbabilities reads them: the
        ''' distribution's own entries, then Min and Max for Beta (Triangle: Min, Mode, Max;
        ''' Uniform: Min, Max), or the bounds type and the two bounds for the others. Custom1 reads
        ''' the names of its two data columns into ColName(1) and (2). An entry that is not a
        ''' number sets ErrFlag 11 and ErrMsg; reading goes on.
        ''' </summary>
        Public Sub ReadPriorParms(ByVal listAddress As Integer, ByVal firstAddress As Integer, ByRef panelObjects() As PassStructures.PanelObjType)
            Dim parts As New List(Of Integer)
            PriorDistType = CInt(panelObjects(listAddress).ValueArray(0))
            Xstart = firstAddress
            ConfigureDetailType(0)
            Select Case PriorDistType
                Case 0 : AddIndexes(parts, XNone)
                Case 1 : AddIndexes(parts, XBeta) : AddIndexes(parts, XMinMax)
                Case 2 : AddIndexes(parts, XGamma) : AddIndexes(parts, XBoundaries)
                Case 3 : AddIndexes(parts, XInvGamma) : AddIndexes(parts, XBoundaries)
                Case 4 : AddIndexes(parts, XLogistic) : AddIndexes(parts, XBoundaries)
                Case 5 : AddIndexes(parts, XLogNorm) : AddIndexes(parts, XBoundaries)
                Case 6 : AddIndexes(parts, XLogT) : AddIndexes(parts, XBoundaries)
                Case 7 : AddIndexes(parts, XNormal) : AddIndexes(parts, XBoundaries)
                Case 8 : AddIndexes(parts, XStudentT) : AddIndexes(parts, XBoundaries)
                Case 9
                    parts.Add(XMinMax.PointIndexes(1))
                    AddIndexes(parts, XTriangle)
                    parts.Add(XMinMax.PointIndexes(2))
                Case 10 : AddIndexes(parts, XMinMax)
                Case 11 : AddIndexes(parts, XWeibull) : AddIndexes(parts, XBoundaries)
                Case 12
                    ReDim ColName(2)
                    ColName(1) = CStr(panelObjects(XCustom1.PointIndexes(1)).ValueArray(0))
                    ColName(2) = CStr(panelObjects(XCustom1.PointIndexes(2)).ValueArray(0))
            End Select
            NPriorParms = parts.Count
            ReDim PriorParmsDbl(NPriorParms)
            For k As Integer = 1 To NPriorParms
                Dim failed As Integer = 0
                NumericHelpers.TryGetNumber(panelObjects(parts(k - 1)).ValueArray(0), PriorParmsDbl(k), failed)
                If failed <> 0 Then
                    ErrFlag = 11
                    ErrMsg = StringTable.GetString(502239) & ParmSymbol & StringTable.GetString(502327)
                End If
            Next
        End Sub

        Private Shared Sub AddIndexes(ByVal parts As List(Of Integer), ByVal detail As BAPDetailType)
            For i As Integer = 1 To detail.PointCount
                parts.Add(detail.PointIndexes(i))
            Next
        End Sub

    End Structure

End Module
