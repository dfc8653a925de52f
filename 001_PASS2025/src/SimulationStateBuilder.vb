' Prepares a multi-group simulation from one J1 column: SimParms receives parameters, group sizes
' and group means, then two sample matrices are drawn, Sim0 from Comps0 and Sim1 from Comps1.
' Index 0 of Sizes, Means0 and Means1 holds the total or weighted mean, with groups at 1 to
' NGroups, and Comps0(1) fixes the parameter array length and the sample count.
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Reflection

Module SimulationStateBuilder

  Public Sub PrepareSimulationState(ByRef Sim0(,) As Double, ByRef Sim1(,) As Double, ByRef Status As Integer, _
                                    ByRef ErrFlag As Integer, ByRef Col As Integer, ByRef SimParms As SimulationMath.PASSM1SimType, _
                                    ByRef J1(,) As Double, ByRef Setup As PowerTypes.Pass1WaySimType, _
                                    ByRef Comps0() As SimulationMath.SimDataType, ByRef Comps1() As SimulationMath.SimDataType, _
                                    ByRef Panel As PASS_2025.PanelFrm)
    Dim Samples() As Double = Nothing
    Dim I As Integer, R As Integer, NSim As Integer
    Status = 0
    ErrFlag = 0
    ' Fresh arrays start at zero, which the running totals in Sizes(0), Means0(0) and Means1(0)
    ' rely on; an upper bound of NGroups leaves slot 0 for totals.
    SimParms.X = New Double(Comps0(1).Parameters.LenParms) {}
    SimParms.Means0 = New Double(Setup.NGroups) {}
    SimParms.Means1 = New Double(Setup.NGroups) {}
    SimParms.Sizes = New Double(Setup.NGroups) {}
    SimParms.Alpha = J1(4, Col)
    SimParms.Beta = J1(5, Col)
    If Setup.PUsed(1) = 1 Then SimParms.X(1) = J1(1, Col)
    If Setup.PUsed(2) = 1 Then SimParms.X(2) = J1(2, Col)
    If Setup.PUsed(3) = 1 Then SimParms.X(3) = J1(3, Col)
    If Setup.PUsed(4) = 1 Then SimParms.X(4) = J1(ConstantTable2.ConstantHashValue(6), Col)
    If Setup.PUsed(5) = 1 Then SimParms.X(5) = J1(ConstantTable2.ConstantHashValue(24), Col)
    If Setup.PUsed(ConstantTable2.ConstantHashValue(8)) = 1 Then
      SimParms.X(ConstantTable2.ConstantHashValue(8)) = J1(ConstantTable2.ConstantHashValue(25), Col)
    End If
    SimParms.MaxN = ConstantTable2.ConstantKeyValue(5)
    For I = 1 To Setup.NGroups
      ' Negating before Int and taking Abs rounds the product up: a row value of 25 with Ri 0.3
      ' gives 7.5, Int(-7.5) is -8, and the size is 8.
      SimParms.Sizes(I) = Math.Abs(Int(-J1(ConstantTable2.ConstantHashValue(8), Col) * Setup.Ri(I)))
      If SimParms.Sizes(I) < ConstantTable2.ConstantKeyValue(0) Then
        SimParms.Sizes(I) = ConstantTable2.ConstantKeyValue(0)
      End If
      SimParms.Sizes(0) += SimParms.Sizes(I)
      If SimParms.MaxN < SimParms.Sizes(I) Then
        SimParms.MaxN = SimParms.Sizes(I)
      End If
    Next I
    SimParms.Power = ConstantTable2.ConstantKeyValue(0) - SimParms.Beta
    QuantileHelpers.ComputeDifference(SimParms.Alpha, CDbl(Setup.NGroups), SimParms.CS0, 0)
    ' ComputeDifferenceRatio reads Sizes(0), so it must follow the size loop.
    SimulationHelpers.ComputeDifferenceRatio(SimParms.Alpha, CDbl(Setup.NGroups), SimParms.Sizes(0), SimParms.FRatio0, Setup.CFlag)
    SimParms.Old1 = ConstantTable2.ConstantKeyValue(9)
    SimParms.Old2 = ConstantTable2.ConstantKeyValue(9)
    For I = 1 To Setup.NGroups
      SimulationStats.PushParamsToComps(SimParms, Comps0(I))
      SimulationStats.PushParamsToComps(SimParms, Comps1(I))
      SimParms.Means0(I) = DistributionSampling.ComputeMixtureMean(Comps0(I))
      SimParms.Means1(I) = DistributionSampling.ComputeMixtureMean(Comps1(I))
      Comps0(I).SampleIndex = CInt(SimParms.Sizes(I))
      Comps1(I).SampleIndex = CInt(SimParms.Sizes(I))
      SimParms.Means0(0) += SimParms.Sizes(I) * SimParms.Means0(I)
      SimParms.Means1(0) += SimParms.Sizes(I) * SimParms.Means1(I)
    Next I
    ' The division runs only when the total exceeds ConstantKeyValue(5); sizes 8 and 12 with means
    ' 1.0 and 2.0 give (8 + 24) / 20 = 1.6.
    If SimParms.Sizes(0) > ConstantTable2.ConstantKeyValue(5) Then
      SimParms.Means0(0) /= SimParms.Sizes(0)
      SimParms.Means1(0) /= SimParms.Sizes(0)
    End If
    ' NSim from Comps0(1) applies to every group in both matrices; when it is zero or less neither
    ' matrix is allocated and Sim0 and Sim1 keep what the caller passed.
    NSim = Comps0(1).NMaster
    If NSim > 0 Then
      Sim0 = New Double(Setup.NGroups, NSim) {}
      For I = 1 To Setup.NGroups
        RichTextFormatter.InsertTaggedText(Panel.RichTextBox_Notes, StringTable.GetText(2416924) & CStr(I))
        WindowHelpers.HighlightSelectionRed()
        ' Samples is reused for each group and read at 1 to NSim, so GenerateBoundedSamples must
        ' fill that range.
        DistributionSampling.GenerateBoundedSamples(NSim, Comps0(I), Samples)
        For R = 1 To NSim
          Sim0(I, R) = Samples(R)
        Next R
      Next I
      Sim1 = New Double(Setup.NGroups, NSim) {}
      For I = 1 To Setup.NGroups
        RichTextFormatter.InsertTaggedText(Panel.RichTextBox_Notes, StringTable.GetText(2417018) & CStr(I))
        WindowHelpers.HighlightSelectionRed()
        DistributionSampling.GenerateBoundedSamples(NSim, Comps1(I), Samples)
        For R = 1 To NSim
          Sim1(I, R) = Samples(R)
        Next R
      Next I
    End If
  End Sub

End Module
