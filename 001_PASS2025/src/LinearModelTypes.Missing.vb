Option Strict Off
Option Explicit On

Partial Module LinearModelTypes

	Partial Public Structure AnalysisResults
		' Names the interval routines give the last numbered slots. The obfuscated names run in
		' declaration order: ValueW, ValueX, ValueY are aqua, aqub, aquc (Hypo2A and Hypo2B are
		' aqud and aque) and ValueZ is aquf. The calls of ConfidenceLimitCalc.ComputeIntervalByMethod
		' confirm it: the three count slots follow ValueV and the critical z comes fifth, where
		' ControlLimits passes ZCritical and VeciSolver ZValue.
		Public Property aqua As Double
			Get
				Return ValueW
			End Get
			Set(value As Double)
				ValueW = value
			End Set
		End Property

		Public Property aqub As Double
			Get
				Return ValueX
			End Get
			Set(value As Double)
				ValueX = value
			End Set
		End Property

		Public Property aquc As Double
			Get
				Return ValueY
			End Get
			Set(value As Double)
				ValueY = value
			End Set
		End Property

		Public Property aquf As Double
			Get
				Return ValueZ
			End Get
			Set(value As Double)
				ValueZ = value
			End Set
		End Property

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
