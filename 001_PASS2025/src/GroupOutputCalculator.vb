' Copies one column of the J1 grid into the caller's variables: rows 1 to 4 become Mean, SD, Delta
' and Alpha, Delta is raised to at least ConstantKeyValue(0), Status and KSDR are zeroed, and Old1
' and Old2 both reset to ConstantKeyValue(9).
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Reflection

Module GroupOutputCalculator

  Public Sub ReadPassParameters(ByRef Status As Integer, ByRef KSDR As Integer, ByRef Col As Integer, _
                                ByRef Old1 As Double, ByRef Old2 As Double, ByRef Mean As Double, ByRef SD As Double, _
                                ByRef Delta As Double, ByRef Alpha As Double, ByRef J1(,) As Double)
    Status = 0
    KSDR = 0
    Mean = J1(1, Col)
    SD = J1(2, Col)
    Delta = J1(3, Col)
    Alpha = J1(4, Col)
    If Delta < ConstantTable2.ConstantKeyValue(0) Then
      Delta = ConstantTable2.ConstantKeyValue(0)
    End If
    Old1 = ConstantTable2.ConstantKeyValue(9)
    Old2 = ConstantTable2.ConstantKeyValue(9)
  End Sub

End Module
