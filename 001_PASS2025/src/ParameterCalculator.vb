' Three solvers each rearrange one relation to find K, HW or CL from the other fields of a
' CRMeanType. The relation links those three to the design effect (ConstantKeyValue(0) − Rho)/M +
' Rho + Rho·COV². It also uses S and the standard normal quantile z at ConstantKeyValue(0) −
' (ConstantKeyValue(0) − CL)/ConstantKeyValue(8). LoadInputs fills every field the solvers read
' from one record of input.
Option Strict Off
Option Explicit On
Module ParameterCalculator

	Private Enum theta
		Index0 = 0
		Alias0 = 0
		Index1
		Index2
		K
		M
		Index5
		S
		Index7
		N
	End Enum

	''' <summary>
	''' Multiplies the design effect by (S·z)²/HW². Math.Ceiling rounds the result up so K is a
	''' whole count.
	''' </summary>
	Private Sub ComputeK(ByRef cr As PowerTypes.CRMeanType)

		Dim halfAlpha As Double
		Dim z As Double
		Dim numerator As Double
		Dim hwSquared As Double
		Dim prob As Double
		Dim C As Double

		cr.iError = ConstantTable2.ConstantHashValue(0)

		halfAlpha = (ConstantTable2.ConstantKeyValue(0) - cr.CL) / ConstantTable2.ConstantKeyValue(8)
		prob = ConstantTable2.ConstantKeyValue(0) - halfAlpha
		z = ApproximationMath.StandardNormalQuantile(prob)
		numerator = (cr.S * z) ^ ConstantTable2.ConstantKeyValue(8)
		hwSquared = cr.HW * cr.HW

		' Written as Not >, so a NaN HW also takes the error path. That path sets iError to
		' ConstantHashValue(1) and K to ConstantKeyValue(9).
		If Not hwSquared > ConstantTable2.ConstantKeyValue(5) Then
			cr.iError = ConstantTable2.ConstantHashValue(1)
			cr.K = ConstantTable2.ConstantKeyValue(9)
			Exit Sub
		End If

		numerator /= hwSquared

		C = ((ConstantTable2.ConstantKeyValue(0) - cr.Rho) / cr.M + cr.Rho + cr.Rho * cr.COV * cr.COV) * numerator
		cr.K = Math.Ceiling(C)

	End Sub

	Private Sub ComputeHalfWidth(ByRef cr As PowerTypes.CRMeanType)

		Dim halfAlpha As Double
		Dim z As Double
		Dim value As Double
		Dim prob As Double

		cr.iError = ConstantTable2.ConstantHashValue(0)

		halfAlpha = (ConstantTable2.ConstantKeyValue(0) - cr.CL) / ConstantTable2.ConstantKeyValue(8)
		prob = ConstantTable2.ConstantKeyValue(0) - halfAlpha
		z = ApproximationMath.StandardNormalQuantile(prob)
		value = ((ConstantTable2.ConstantKeyValue(0) - cr.Rho) / cr.M + cr.Rho + cr.Rho * cr.COV * cr.COV) * (cr.S * z) ^ ConstantTable2.ConstantKeyValue(8) / cr.K

		' Abs keeps Math.Sqrt from receiving a negative value, for example when Rho or M pushes
		' the design effect below zero.
		cr.HW = Math.Sqrt(Math.Abs(value))

	End Sub

	''' <summary>
	''' Solves for z from K·HW²/(S²·design effect) and maps it through the standard normal CDF back
	''' to CL.
	''' </summary>
	Private Sub ComputeConfidence(ByRef cr As PowerTypes.CRMeanType)

		Dim designEffect As Double
		Dim z As Double
		Dim tail As Double

		cr.iError = ConstantTable2.ConstantHashValue(0)

		designEffect = (ConstantTable2.ConstantKeyValue(0) - cr.Rho) / cr.M + cr.Rho + cr.Rho * cr.COV * cr.COV
		z = Math.Sqrt(Math.Abs(cr.K * cr.HW * cr.HW / (cr.S * cr.S * designEffect)))
		tail = ApproximationMath.StandardNormalCdf(z)
		cr.CL = ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(8) * (tail - ConstantTable2.ConstantKeyValue(0))

	End Sub

	''' <summary>
	''' Each field comes from its own first-index slot in the column chosen by index; S comes from
	''' slot ConstantHashValue(8).
	''' </summary>
	Private Sub LoadInputs(ByRef index As Integer, ByRef cr As PowerTypes.CRMeanType, ByRef input As Double(,))

		cr.CL = input(ConstantTable2.ConstantHashValue(1), index)

		cr.S = input(ConstantTable2.ConstantHashValue(8), index)

		cr.K = input(ConstantTable2.ConstantHashValue(12), index)

		cr.COV = input(ConstantTable2.ConstantHashValue(15), index)

		cr.M = input(ConstantTable2.ConstantHashValue(7), index)

		cr.HW = input(ConstantTable2.ConstantHashValue(2), index)

		cr.Rho = input(ConstantTable2.ConstantHashValue(6), index)

	End Sub

End Module
