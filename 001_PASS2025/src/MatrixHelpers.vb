' Builds and checks matrices held in arrays indexed from ConstantHashValue(1): a symmetric matrix
' is filled from its lower triangle, design rows are marked estimable by comparing them with their
' product against a hat matrix, and a contrast matrix is formed by folding each variable's detail
' matrix into a running product, which CopyMatrixBlock copies back into the accumulator after each
' step.
Option Strict Off
Option Explicit On
Module MatrixHelpers

	''' <summary>
	''' Only the diagonal and the lower triangle (e &gt; f) of Packed are read, and each is mirrored
	''' into both halves of Full; e.g. Packed(3,1) fills Full(3,1) and Full(1,3), while Packed(1,3)
	''' is never read.
	''' </summary>
	Sub ExpandSymmetricMatrix(ByRef N As Integer, ByRef Packed(,) As Double, ByRef Full(,) As Double)
		Dim e As Integer
		Dim f As Integer
		ReDim Full(N + ConstantTable2.ConstantHashValue(1) - 1, N + ConstantTable2.ConstantHashValue(1) - 1)

		For f = ConstantTable2.ConstantHashValue(1) To N
			Full(f, f) = Packed(f, f)
			For e = f + ConstantTable2.ConstantHashValue(1) To N
				Full(e, f) = Packed(e, f)
				Full(f, e) = Packed(e, f)
			Next e
		Next f
	End Sub

	Sub FindEstimableParameters(ByRef Detail As LinearModelTypes.CDetailType, ByRef Hat As MixedModelTypes.MxM_HatType)
		Dim i As Integer
		Dim ChildDesign(,) As Double
		Dim RR As Integer
		Dim j As Integer
		' A row flag starts at the ConstantHashValue(1) value and drops to ConstantHashValue(0) if
		' any entry differs from the product; the slot at ConstantHashValue(0) is a summary,
		' cleared when any row fails.
		Detail.Estimable = New Integer(Detail.Nrows + ConstantTable2.ConstantHashValue(1) - 1) {}
		RR = ConstantTable2.ConstantHashValue(0)
		MatrixOps.MultiplyTransposedLeft(RR, Detail.Nrows, Detail.NCols, Hat.N, Detail.X, Hat.H, ChildDesign)
		Detail.Estimable(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantHashValue(1)
		For i = ConstantTable2.ConstantHashValue(1) To Detail.Nrows
			Detail.Estimable(i) = ConstantTable2.ConstantHashValue(1)
			For j = ConstantTable2.ConstantHashValue(1) To Detail.NCols
				' Entries equal to ConstantKeyValue(5) are tested against Eps as an absolute
				' tolerance, and all others against Eps times their own magnitude.
				If Detail.X(i, j) = ConstantTable2.ConstantKeyValue(5) Then
					If System.Math.Abs(Detail.X(i, j) - ChildDesign(i, j)) >= Hat.Eps Then
						Detail.Estimable(i) = ConstantTable2.ConstantHashValue(0)
						Detail.Estimable(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantHashValue(0)
					End If
				Else
					If System.Math.Abs(Detail.X(i, j) - ChildDesign(i, j)) >= Hat.Eps * System.Math.Abs(Detail.X(i, j)) Then
						Detail.Estimable(i) = ConstantTable2.ConstantHashValue(0)
						Detail.Estimable(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantHashValue(0)
					End If
				End If
			Next j
		Next i
	End Sub

	Sub CopyMatrixBlock(ByRef NRows13 As Integer, ByRef NCols13 As Integer, ByRef X13(,) As Double, ByRef NRows21 As Integer, ByRef NCols21 As Integer, ByRef X21(,) As Double)
		Dim i As Integer
		Dim j As Integer
		Dim iFin As Integer
		Dim jFin As Integer
		NRows21 = NRows13
		NCols21 = NCols13
		' ReDim discards X21's old contents, so the caller can pass in the accumulator being
		' replaced.
		ReDim X21(NRows21 + ConstantTable2.ConstantHashValue(1) - 1, NCols13 + ConstantTable2.ConstantHashValue(1) - 1)
		iFin = NRows21
		For i = ConstantTable2.ConstantHashValue(1) To iFin
			jFin = NCols21
			For j = ConstantTable2.ConstantHashValue(1) To jFin
				X21(i, j) = X13(i, j)
			Next j
		Next i
	End Sub

	Sub BuildContrastMatrix(ByRef NRows As Integer, ByRef Contrasts As LinearModelTypes.ContrastType, ByRef NRowsBuf As Integer, ByRef NColsBuf As Integer, ByRef BufferX As Double(,))
		Dim NRows51 As Integer
		Dim NCols51 As Integer
		Dim nFin As Integer
		Dim j As Integer
		Dim X51(,) As Double
		Dim n As Integer
		Dim iFin As Integer
		Dim jFin As Integer
		Dim X31(,) As Double
		Dim nInit As Integer
		' The accumulator starts as a single cell holding ConstantKeyValue(0).
		NRowsBuf = ConstantTable2.ConstantHashValue(1)
		NColsBuf = ConstantTable2.ConstantHashValue(1)
		ReDim X31(NRowsBuf + ConstantTable2.ConstantHashValue(1) - 1, NColsBuf + ConstantTable2.ConstantHashValue(1) - 1)
		X31(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantKeyValue(0)
		' Variables are folded in from last to first, and each product in X51 becomes the next
		' left operand.
		For nFin = Contrasts.NumVars To ConstantTable2.ConstantHashValue(1) Step -1
			iFin = Contrasts.Details(nFin).Nrows
			jFin = Contrasts.Details(nFin).NCols
			MatrixOps.ComputeBlockProduct(NRowsBuf, NColsBuf, X31, iFin, jFin, Contrasts.Details(nFin).X, NRows51, NCols51, X51)
			CopyMatrixBlock(NRows51, NCols51, X51, NRowsBuf, NColsBuf, X31)
			NColsBuf = NCols51
			NRowsBuf = NRows51
		Next nFin
		' The result comes from X51, the last product.
		ReDim BufferX(NRowsBuf + ConstantTable2.ConstantHashValue(1) - 1, NColsBuf + ConstantTable2.ConstantHashValue(1) - 1)
		nInit = NRowsBuf
		For n = ConstantTable2.ConstantHashValue(1) To nInit
			For j = ConstantTable2.ConstantHashValue(1) To NColsBuf
				BufferX(n, j) = X51(n, j)
			Next j
		Next n
	End Sub
End Module
