Option Strict Off
Option Explicit On

Partial Module LinearModelTypes

	Partial Public Structure AnalysisResults
		' Names the interval routines give the critical z, ValueZ: ControlLimits passes ZCritical and
		' VeciSolver ZValue as the fifth argument of ConfidenceLimitCalc.ComputeIntervalByMethod.
		Public Property ZCritical As Double
			Get
				Return ValueZ
			End Get
			Set(value As Double)
				ValueZ = value
			End Set
		End Property

		Public Property ZValue As Double
			Get
				Return ValueZ
			End Get
			Set(value As Double)
				ValueZ = value
			End Set
		End Property

	End Structure

End Module
