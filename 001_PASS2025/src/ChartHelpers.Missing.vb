Option Strict Off
Option Explicit On

''' <summary>
''' The axis label routines MeasureAxisLabels calls that no piece of the module holds: the
''' automatic major references of a linear axis and the minor divisions of a linear and a log
''' axis. The count, unit and listed major types use ChartRenderer's reference builders.
''' </summary>
Partial Module ChartHelpers

	''' <summary>
	''' Automatic major references (MajorType 0) of a linear axis: every multiple of increment
	''' (MathHelpers.MajorTickIncrement of the range) from Minimum to Maximum. The labels get the automatic
	''' decimals of the values unless the format fixes them.
	''' </summary>
	Sub BuildAutoMajorReferences(ByRef cj As ChartModel.AxisParmsType, ByVal increment As Double)
		Dim unit As Double = Math.Abs(increment)
		If unit = 0 Then unit = 1
		With cj.Ref
			Dim first As Double = Math.Ceiling(.Minimum / unit - 0.000000001) * unit
			Dim count As Integer = Math.Max(CInt(Math.Floor((.Maximum - first) / unit + 0.000000001)) + 1, 0)
			.MajorCount = count
			.NumRefs = count
			ReDim .RefValue(count)
			ReDim .RefLab(count)
			For d As Integer = 1 To count
				' Rounding to the increment's decimals keeps 0.1 steps from showing 0.30000000000000004.
				.RefValue(d) = Math.Round(first + (d - 1) * unit, 12)
			Next
			If .Format.DecimalsAuto Then
				ChartRenderer.SetFormatNumDecimals2(count, .RefValue, .Format)
			Else
				.Format.NumDecimals = .Format.NumCustomDecimals
			End If
			.Format.ConstructNumberFormatString()
			For d As Integer = 1 To count
				.RefLab(d) = ChartRenderer.FormatValueText(.RefValue(d), .Format)
			Next
		End With
	End Sub

	''' <summary>
	''' Minor divisions of a linear axis: each gap between two major references is split into
	''' MinorCount parts, and the inner split points are kept in MinorValue(1 To NumMinorValues).
	''' </summary>
	Sub BuildLinearMinorDivisions(ByRef cj As ChartModel.AxisParmsType)
		Dim values As New List(Of Double)
		With cj.Ref
			If .MinorCount > 1 AndAlso .MajorCount > 1 Then
				For d As Integer = 1 To .MajorCount - 1
					Dim stepSize As Double = (.RefValue(d + 1) - .RefValue(d)) / .MinorCount
					For k As Integer = 1 To .MinorCount - 1
						values.Add(.RefValue(d) + k * stepSize)
					Next
				Next
			End If
			.NumMinorValues = values.Count
			ReDim .MinorValue(values.Count)
			For k As Integer = 1 To values.Count
				.MinorValue(k) = values(k - 1)
			Next
		End With
	End Sub

	''' <summary>
	''' Minor divisions of a log axis: inside each decade above a major reference (the references
	''' are powers of the base LogBaseId + 2) the logarithms of 2 to base - 1 times the power, as
	''' long as they stay below Maximum.
	''' </summary>
	Sub BuildLogMinorDivisions(ByRef cj As ChartModel.AxisParmsType)
		Dim values As New List(Of Double)
		Dim logBase As Double = cj.LogBaseId + 2
		With cj.Ref
			If logBase > 2 Then
				For d As Integer = 1 To .MajorCount
					For k As Integer = 2 To CInt(logBase) - 1
						Dim v As Double = .RefValue(d) + Math.Log(k) / Math.Log(logBase)
						If v < .Maximum Then values.Add(v)
					Next
				Next
			End If
			.MinorCount = values.Count
			.NumMinorValues = values.Count
			ReDim .MinorValue(values.Count)
			For k As Integer = 1 To values.Count
				.MinorValue(k) = values(k - 1)
			Next
		End With
	End Sub

End Module
