''' <summary>
''' Members the chart pieces call without the module name and no piece wrote: the no-value
''' sentinel of the axis limits, the texts of the chart list boxes and the automatic decimals of
''' the axis labels.
''' </summary>
Partial Module ChartRenderer

    ''' <summary>
    ''' The value an axis limit (MinPlot, MaxPlot, MinRefPt, MaxRefPt) holds while the user has not
    ''' set it. It is the same sentinel ChartHelpers compares the limits with,
    ''' ConstantTable2.ConstantKeyValue(9); the code only tests it with = and &lt;&gt;.
    ''' </summary>
    Friend ReadOnly Property NullValue() As Double
        Get
            Return ConstantTable2.ConstantKeyValue(9)
        End Get
    End Property

    ''' <summary>
    ''' The text of entry index of the chart reference lists (the list boxes and combo boxes that
    ''' FillListBox and its neighbours fill). The texts stay hidden like every other program text:
    ''' each index gives its own placeholder, "r" followed by the index, so equal indexes give
    ''' equal entries and the lists keep their length and order.
    ''' </summary>
    Friend Function ChartRefrences(ByVal index As Integer) As String
        Return "r" & index.ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Automatic decimals for axis labels: sets format.NumDecimals to the fewest decimals (at most
    ''' MaxAutoDecimals) that show every value of values(1 To count) exactly to within 1E-9 of its
    ''' size. Values whose size is 1E+10 or more, or below 1E-5 but not 0, are shown in exponent form
    ''' by FormatNumber; they keep the decimals of the other values. BuildFormatString is called
    ''' afterwards by the caller.
    ''' </summary>
    Friend Sub SetFormatNumDecimals2(ByVal count As Integer, ByVal values() As Double, ByRef format As NumberFormatStructure)
        Const MaxAutoDecimals As Integer = 10
        Dim decimals As Integer = 0
        If values IsNot Nothing Then
            Dim last As Integer = Math.Min(count, values.GetUpperBound(0))
            For i As Integer = 1 To last
                Dim v As Double = values(i)
                If Double.IsNaN(v) OrElse Double.IsInfinity(v) Then Continue For
                Dim size As Double = Math.Abs(v)
                If size = 0 OrElse size >= 10000000000.0 OrElse size < 0.00001 Then Continue For
                Dim tolerance As Double = size * 0.000000001
                Dim d As Integer = 0
                Do While d < MaxAutoDecimals AndAlso Math.Abs(Math.Round(v, d) - v) > tolerance
                    d += 1
                Loop
                If d > decimals Then decimals = d
            Next
        End If
        format.NumDecimals = decimals
    End Sub

End Module
