' Builds an independent copy of a DemingRegType so that changing the copy's arrays leaves the
' source unchanged. Scalar settings are assigned directly, factor arrays go through CloneFactors,
' each group goes through its own Clone, and the level, label and prediction arrays go through
' Array.Clone. Since result starts as a default structure, any array that is Nothing in the source
' stays Nothing in the copy.
Partial Module ChartRenderer
    Partial Public Structure DemingRegType
        Implements ICloneable

#Region "Cloning"
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim result As DemingRegType
            Dim First As Integer
            Dim Last As Integer

            result.Y_InputType = Y_InputType
            result.X_InputType = X_InputType
            result.Y_MeasErrorInputType = Y_MeasErrorInputType
            result.X_MeasErrorInputType = X_MeasErrorInputType
            result.Y_MeasError = Y_MeasError
            result.X_MeasError = X_MeasError
            result.NumYVars = NumYVars
            result.NumXVars = NumXVars
            result.NumGroupingVars = NumGroupingVars

            ' The factor arrays are copied element by element, each FactorType through its own Clone.
            result.YVars = CloneFactors(YVars)
            result.XVars = CloneFactors(XVars)
            result.GroupingVars = CloneFactors(GroupingVars)
            result.NumRowsProcessed = NumRowsProcessed
            result.NumGroupingLevels = NumGroupingLevels
            ' Array.Clone is shallow: the new Object arrays hold the same element references as
            ' the source, so only the arrays themselves are separate.
            If (GroupingLevels IsNot Nothing) Then result.GroupingLevels = DirectCast(GroupingLevels.Clone, Object())
            If (GroupingLabels IsNot Nothing) Then result.GroupingLabels = DirectCast(GroupingLabels.Clone, Object())
            result.MissingCount = MissingCount
            If (Group IsNot Nothing) Then
                ' For an empty Group, GetUpperBound returns -1, ReDim gives an empty array and the
                ' loop never runs; with an upper bound of 2, three slots 0 to 2 are made and
                ' filled.
                Last = Group.GetUpperBound(0)
                ReDim result.Group(Last)
                For First = 0 To Last
                    result.Group(First) = DirectCast((Group(First).Clone), DemingRegGroupType)
                Next
            End If

            result.Alpha_Test = Alpha_Test
            result.Alpha_CI = Alpha_CI
            result.AlphaTStr = AlphaTStr
            result.AlphaCIStr = AlphaCIStr
            result.Reg_Type = Reg_Type
            result.SE_Type = SE_Type
            result.Deming_DF_Type = Deming_DF_Type
            result.MaxIters = MaxIters
            result.ConvergenceZero = ConvergenceZero

            ' Doubles are values, so this shallow clone fully separates the prediction values from
            ' the source.
            If (XPredVals IsNot Nothing) Then result.XPredVals = DirectCast(XPredVals.Clone, Double())
            result.NumXPredVals = NumXPredVals

            ' The structure is boxed into Object here, so callers must cast it back to
            ' DemingRegType.
            Return result
        End Function
        ''' <summary>
        ''' Copies a factor array element by element, each FactorType through its own Clone, so the
        ''' copy shares no factor with the source. Nothing stays Nothing; an empty array stays empty.
        ''' </summary>
        Private Shared Function CloneFactors(ByVal source() As PassStructures.FactorType) As PassStructures.FactorType()
            If source Is Nothing Then Return Nothing
            Dim copy(source.GetUpperBound(0)) As PassStructures.FactorType
            For index As Integer = 0 To source.GetUpperBound(0)
                copy(index) = DirectCast(source(index).Clone, PassStructures.FactorType)
            Next
            Return copy
        End Function
#End Region
    End Structure

End Module
