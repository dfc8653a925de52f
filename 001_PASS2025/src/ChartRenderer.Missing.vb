Option Strict Off
Option Explicit On

''' <summary>
''' Range tests the reference-line drawing of ChartRenderer calls but no piece of the module holds.
''' ConstantKeyValue(9) is the value TransformAxisValue gives for a value a log axis cannot show;
''' the drawing code skips it.
''' </summary>
Partial Module ChartRenderer

    ''' <summary>True when any of the four transformed line ends is the skip value.</summary>
    Friend Function IsLineOutOfRange(ByVal xStart As Double, ByVal xEnd As Double, ByVal yStart As Double, ByVal yEnd As Double) As Boolean
        Dim skip As Double = ConstantTable2.ConstantKeyValue(9)
        Return xStart = skip OrElse xEnd = skip OrElse yStart = skip OrElse yEnd = skip
    End Function

    ''' <summary>True when an axis range cannot carry a line: a bound is the skip value or low is not below high.</summary>
    Friend Function IsInvalidRange(ByVal low As Double, ByVal high As Double) As Boolean
        Dim skip As Double = ConstantTable2.ConstantKeyValue(9)
        Return low = skip OrElse high = skip OrElse Not (low < high)
    End Function

    ''' <summary>True when value is the skip value or lies outside rangeMin..rangeMax (either order).</summary>
    Friend Function IsOutsideRange(ByVal value As Double, ByVal rangeMin As Double, ByVal rangeMax As Double) As Boolean
        If value = ConstantTable2.ConstantKeyValue(9) Then Return True
        Return value < Math.Min(rangeMin, rangeMax) OrElse value > Math.Max(rangeMin, rangeMax)
    End Function

    ''' <summary>
    ''' Shows the current line of a line-groups setting on its split button: a line sample drawn
    ''' like ApplyFillPreset's fill preview (the button height less a scaled margin, framed in
    ''' light gray).
    ''' </summary>
    Public Sub ApplyLineGroupsPreset(ByVal Mode As Integer, ByRef dr As GALVITRO2.SplitButton, ByRef lines As ChartModel.LineGroupsStructure)
        Dim Hgt As Integer = dr.Height - MeasureHelper.ScaleValue(14, 0)
        Dim Wdth As Integer = dr.Width - MeasureHelper.ScaleValue(28, 0)
        Dim line As Object = Nothing
        If lines.Group IsNot Nothing AndAlso lines.GroupIndex <= lines.Group.GetUpperBound(0) Then line = lines.Group(lines.GroupIndex)
        ButtonImages.DrawSegmentImage(Wdth, Hgt, 2, Color.LightGray, Mode, line, dr.Image)
    End Sub

End Module
