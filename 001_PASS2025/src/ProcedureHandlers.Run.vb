' Generated file: the Run entry point of each procedure handler that PanelFrm.RunProcedure
' (PanelFrm.RunProcedure.vb) dispatches to. This file holds the Partial pieces for handler types that exist elsewhere.
' No handler is joined to its calculation yet, so every Run reports through
' ProcedureDispatch.ReportNotAvailable that its calculation is not available in this build.
' The comment above each piece lists the dispatch keys (ProcIdNum - ConstantHashValue(15)) it serves.

' Key 3
Partial Module ExtendedStateWriter
    ''' <summary>
    ''' The header formula gives key 3 for ProcIdNum = ConstantHashValue(15) + 3. Run forwards that
    ''' raw ProcIdNum, not the key, so anything reported from this call carries the id the caller
    ''' held. ProcIdNum and PanelObjects are ByRef, so they share the dispatcher's variables, but
    ''' Run itself assigns neither.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The first argument is a literal that matches the module name. If the module is renamed,
        ' this literal must change with it, or reports would name a handler that no longer exists.
        ProcedureDispatch.ReportNotAvailable("ExtendedStateWriter", ProcIdNum)
    End Sub
End Module

' Key 4
Partial Module StateWriter
    ''' <summary>
    ''' Key 4 means ProcIdNum = ConstantHashValue(15) + 4. Run passes that id on unchanged, together
    ''' with its own module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' As in every piece, the string literal must stay equal to the module name for the report
        ' to identify the handler.
        ProcedureDispatch.ReportNotAvailable("StateWriter", ProcIdNum)
    End Sub
End Module

' Keys 21, 311-312
Partial Module SolverMath
    ''' <summary>
    ''' This Run serves three ids: ConstantHashValue(15) + 21, + 311 and + 312. Because the raw
    ''' ProcIdNum is forwarded, the report can still tell the three entries apart even though they
    ''' share one handler.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SolverMath", ProcIdNum)
    End Sub
End Module

' Key 35
Partial Module ExactTrendTest
    ''' <summary>
    ''' Key 35 corresponds to ProcIdNum = ConstantHashValue(15) + 35, which reaches
    ''' ReportNotAvailable as is.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ExactTrendTest", ProcIdNum)
    End Sub
End Module

' Key 36
Partial Module KappaSolver
    ''' <summary>
    ''' Key 36, so ProcIdNum = ConstantHashValue(15) + 36. The id and the module name are forwarded
    ''' unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("KappaSolver", ProcIdNum)
    End Sub
End Module

' Key 62
Partial Module DerivedRateCalculator
    ''' <summary>
    ''' Key 62: ProcIdNum = ConstantHashValue(15) + 62 is handed on without change.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("DerivedRateCalculator", ProcIdNum)
    End Sub
End Module

' Key 63
Partial Module CorrelationCalculator
    ''' <summary>
    ''' Serves ProcIdNum = ConstantHashValue(15) + 63 (key 63) and forwards that id with the name
    ''' literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CorrelationCalculator", ProcIdNum)
    End Sub
End Module

' Key 64
Partial Module CompetingRiskMath
    ''' <summary>
    ''' Key 64: the dispatcher's ProcIdNum, ConstantHashValue(15) + 64, goes to the report
    ''' untouched.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CompetingRiskMath", ProcIdNum)
    End Sub
End Module

' Key 87
Partial Module LogRankPowerCalculator2
    ''' <summary>
    ''' Key 87 maps to ProcIdNum = ConstantHashValue(15) + 87. The literal carries the trailing 2
    ''' exactly as the module name does.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("LogRankPowerCalculator2", ProcIdNum)
    End Sub
End Module

' Key 88
Partial Module CoxPowerCalculator
    ''' <summary>
    ''' Key 88: ProcIdNum = ConstantHashValue(15) + 88 is forwarded together with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CoxPowerCalculator", ProcIdNum)
    End Sub
End Module

' Key 89
Partial Module LogRankPowerPlanner
    ''' <summary>
    ''' Key 89: ProcIdNum = ConstantHashValue(15) + 89 is passed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("LogRankPowerPlanner", ProcIdNum)
    End Sub
End Module

' Key 90
Partial Module CoxTrialPlanner
    ''' <summary>
    ''' Key 90: ProcIdNum = ConstantHashValue(15) + 90 is reported as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CoxTrialPlanner", ProcIdNum)
    End Sub
End Module

' Key 91
Partial Module ExpoHazardRatePowerCalc
    ''' <summary>
    ''' Key 91: ProcIdNum = ConstantHashValue(15) + 91 goes to ReportNotAvailable unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ExpoHazardRatePowerCalc", ProcIdNum)
    End Sub
End Module

' Key 92
Partial Module HazardCalculations
    ''' <summary>
    ''' Key 92: ProcIdNum = ConstantHashValue(15) + 92 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("HazardCalculations", ProcIdNum)
    End Sub
End Module

' Key 93
Partial Module ExpoHazardDiffPowerCalc
    ''' <summary>
    ''' Key 93: ProcIdNum = ConstantHashValue(15) + 93 is handed over without change.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ExpoHazardDiffPowerCalc", ProcIdNum)
    End Sub
End Module

' Key 94
Partial Module HazardPowerCalculator
    ''' <summary>
    ''' Key 94: ProcIdNum = ConstantHashValue(15) + 94 is passed through as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("HazardPowerCalculator", ProcIdNum)
    End Sub
End Module

' Keys 95, 519-520
Partial Module SurvivalPowerMath
    ''' <summary>
    ''' Three ids share this Run: ConstantHashValue(15) + 95, + 519 and + 520. Forwarding the raw id
    ''' keeps them distinguishable in the report.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SurvivalPowerMath", ProcIdNum)
    End Sub
End Module

' Keys 96, 517-518
Partial Module ForceCalculator
    ''' <summary>
    ''' Three ids share this Run: ConstantHashValue(15) + 96, + 517 and + 518. The raw ProcIdNum
    ''' keeps each entry identifiable.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ForceCalculator", ProcIdNum)
    End Sub
End Module

' Keys 97, 527-528
Partial Module SectionSolver
    ''' <summary>
    ''' Three ids share this Run: ConstantHashValue(15) + 97, + 527 and + 528. Each reaches the
    ''' report with its own ProcIdNum.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SectionSolver", ProcIdNum)
    End Sub
End Module

' Keys 98, 521-522
Partial Module RateLimitCalculator
    ''' <summary>
    ''' Three ids share this Run: ConstantHashValue(15) + 98, + 521 and + 522. The report receives
    ''' whichever one was dispatched.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("RateLimitCalculator", ProcIdNum)
    End Sub
End Module

' Keys 99, 525-526
Partial Module BoundaryCalculatorAlt
    ''' <summary>
    ''' Three ids share this Run: ConstantHashValue(15) + 99, + 525 and + 526. Run forwards
    ''' whichever one arrives.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("BoundaryCalculatorAlt", ProcIdNum)
    End Sub
End Module

' Keys 100, 515-516
Partial Module DesignCalculator
    ''' <summary>
    ''' Three ids share this Run: ConstantHashValue(15) + 100, + 515 and + 516. Only the forwarded
    ''' ProcIdNum separates them in the report.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("DesignCalculator", ProcIdNum)
    End Sub
End Module

' Keys 101, 523-524
Partial Module BoundaryCalculator2
    ''' <summary>
    ''' Three ids share this Run: ConstantHashValue(15) + 101, + 523 and + 524. All three are
    ''' forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("BoundaryCalculator2", ProcIdNum)
    End Sub
End Module

' Key 102
Partial Module PoissonHelpers
    ''' <summary>
    ''' Key 102: ProcIdNum = ConstantHashValue(15) + 102 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PoissonHelpers", ProcIdNum)
    End Sub
End Module

' Key 103
Partial Module BoundaryCalculator3
    ''' <summary>
    ''' Key 103: ProcIdNum = ConstantHashValue(15) + 103 is passed through unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("BoundaryCalculator3", ProcIdNum)
    End Sub
End Module

' Key 109
Partial Module EquivalenceTests
    ''' <summary>
    ''' Key 109: ProcIdNum = ConstantHashValue(15) + 109 reaches the report as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("EquivalenceTests", ProcIdNum)
    End Sub
End Module

' Key 110
Partial Module MccCalculator
    ''' <summary>
    ''' Key 110: ProcIdNum = ConstantHashValue(15) + 110 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("MccCalculator", ProcIdNum)
    End Sub
End Module

' Key 114
Partial Module SurvivalSolver
    ''' <summary>
    ''' Key 114: ProcIdNum = ConstantHashValue(15) + 114 is handed on untouched.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SurvivalSolver", ProcIdNum)
    End Sub
End Module

' Key 115
Partial Module PowerCalculator9
    ''' <summary>
    ''' Key 115: ProcIdNum = ConstantHashValue(15) + 115 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculator9", ProcIdNum)
    End Sub
End Module

' Key 118
Partial Module LogisticRegressionCalc
    ''' <summary>
    ''' Key 118: ProcIdNum = ConstantHashValue(15) + 118 is passed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("LogisticRegressionCalc", ProcIdNum)
    End Sub
End Module

' Key 119
Partial Module SimulationMath
    ''' <summary>
    ''' Key 119: ProcIdNum = ConstantHashValue(15) + 119 goes to the report as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SimulationMath", ProcIdNum)
    End Sub
End Module

' Key 120
Partial Module PassRoundSearch
    ''' <summary>
    ''' Key 120: ProcIdNum = ConstantHashValue(15) + 120 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PassRoundSearch", ProcIdNum)
    End Sub
End Module

' Key 123
Partial Module PowerFormulas2
    ''' <summary>
    ''' Key 123: ProcIdNum = ConstantHashValue(15) + 123 is handed to ReportNotAvailable unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerFormulas2", ProcIdNum)
    End Sub
End Module

' Key 126
Partial Module GroupOutputCalculator
    ''' <summary>
    ''' Key 126: ProcIdNum = ConstantHashValue(15) + 126 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("GroupOutputCalculator", ProcIdNum)
    End Sub
End Module

' Key 130
Partial Module LogRankCalculator
    ''' <summary>
    ''' Key 130: ProcIdNum = ConstantHashValue(15) + 130 is passed through.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("LogRankCalculator", ProcIdNum)
    End Sub
End Module

' Key 134
Partial Module ModelStateBuilder
    ''' <summary>
    ''' Key 134: ProcIdNum = ConstantHashValue(15) + 134 is reported as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ModelStateBuilder", ProcIdNum)
    End Sub
End Module

' Key 135
Partial Module ModelStepper
    ''' <summary>
    ''' Key 135: ProcIdNum = ConstantHashValue(15) + 135 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ModelStepper", ProcIdNum)
    End Sub
End Module

' Key 136
Partial Module ModelOutputWriter
    ''' <summary>
    ''' Key 136: ProcIdNum = ConstantHashValue(15) + 136 goes on together with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ModelOutputWriter", ProcIdNum)
    End Sub
End Module

' Key 137
Partial Module SimulationHelpers
    ''' <summary>
    ''' Key 137: ProcIdNum = ConstantHashValue(15) + 137 is handed on as is.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SimulationHelpers", ProcIdNum)
    End Sub
End Module

' Key 146
Partial Module StandardErrorCalc
    ''' <summary>
    ''' Key 146: ProcIdNum = ConstantHashValue(15) + 146 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("StandardErrorCalc", ProcIdNum)
    End Sub
End Module

' Key 149
Partial Module AsymptoticPowerEvaluator
    ''' <summary>
    ''' Key 149: ProcIdNum = ConstantHashValue(15) + 149 reaches the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("AsymptoticPowerEvaluator", ProcIdNum)
    End Sub
End Module

' Key 152
Partial Module NoteWriter
    ''' <summary>
    ''' Key 152: ProcIdNum = ConstantHashValue(15) + 152 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("NoteWriter", ProcIdNum)
    End Sub
End Module

' Key 153
Partial Module FitParameterSolver
    ''' <summary>
    ''' Key 153: ProcIdNum = ConstantHashValue(15) + 153 is passed through.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("FitParameterSolver", ProcIdNum)
    End Sub
End Module

' Key 154
Partial Module PassSolver
    ''' <summary>
    ''' Key 154: ProcIdNum = ConstantHashValue(15) + 154 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PassSolver", ProcIdNum)
    End Sub
End Module

' Key 155
Partial Module TrialSimulator
    ''' <summary>
    ''' Key 155: ProcIdNum = ConstantHashValue(15) + 155 goes to the report as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("TrialSimulator", ProcIdNum)
    End Sub
End Module

' Key 156
Partial Module PassLogRegBounds
    ''' <summary>
    ''' Key 156: ProcIdNum = ConstantHashValue(15) + 156 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PassLogRegBounds", ProcIdNum)
    End Sub
End Module

' Key 157
Partial Module PassMath
    ''' <summary>
    ''' Key 157: ProcIdNum = ConstantHashValue(15) + 157 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PassMath", ProcIdNum)
    End Sub
End Module

' Key 158
Partial Module PassCalculator2
    ''' <summary>
    ''' Key 158: ProcIdNum = ConstantHashValue(15) + 158 is passed through with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PassCalculator2", ProcIdNum)
    End Sub
End Module

' Key 159
Partial Module MatrixValueExtractor
    ''' <summary>
    ''' Key 159: ProcIdNum = ConstantHashValue(15) + 159 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("MatrixValueExtractor", ProcIdNum)
    End Sub
End Module

' Key 160
Partial Module PanelGeometryMath
    ''' <summary>
    ''' Key 160: ProcIdNum = ConstantHashValue(15) + 160 reaches the report as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PanelGeometryMath", ProcIdNum)
    End Sub
End Module

' Key 162
Partial Module ConstantTable
    ''' <summary>
    ''' Key 162: ProcIdNum = ConstantHashValue(15) + 162 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ConstantTable", ProcIdNum)
    End Sub
End Module

' Keys 176, 865
Partial Module PowerCalculations2
    ''' <summary>
    ''' Two ids share this Run: ConstantHashValue(15) + 176 and + 865. The forwarded ProcIdNum tells
    ''' them apart.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculations2", ProcIdNum)
    End Sub
End Module

' Key 177
Partial Module Sens1Calculator
    ''' <summary>
    ''' Key 177: ProcIdNum = ConstantHashValue(15) + 177 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("Sens1Calculator", ProcIdNum)
    End Sub
End Module

' Keys 178, 866
Partial Module PowerCalculator8
    ''' <summary>
    ''' Two ids share this Run: ConstantHashValue(15) + 178 and + 866. Each reaches the report with
    ''' its own ProcIdNum.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculator8", ProcIdNum)
    End Sub
End Module

' Key 179
Partial Module PowerAnalysis2
    ''' <summary>
    ''' Key 179: ProcIdNum = ConstantHashValue(15) + 179 is passed on as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerAnalysis2", ProcIdNum)
    End Sub
End Module

' Key 181
Partial Module PoissonFitter
    ''' <summary>
    ''' Key 181: ProcIdNum = ConstantHashValue(15) + 181 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PoissonFitter", ProcIdNum)
    End Sub
End Module

' Key 182
Partial Module PoissonSolver6
    ''' <summary>
    ''' Key 182: ProcIdNum = ConstantHashValue(15) + 182 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PoissonSolver6", ProcIdNum)
    End Sub
End Module

' Key 194
Partial Module PanelFormulaBuilder
    ''' <summary>
    ''' Key 194: ProcIdNum = ConstantHashValue(15) + 194 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PanelFormulaBuilder", ProcIdNum)
    End Sub
End Module

' Key 195
Partial Module CorrelationClusterer
    ''' <summary>
    ''' Key 195: ProcIdNum = ConstantHashValue(15) + 195 goes to the report as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CorrelationClusterer", ProcIdNum)
    End Sub
End Module

' Key 201
Partial Module PowerCalculations4
    ''' <summary>
    ''' Key 201: ProcIdNum = ConstantHashValue(15) + 201 is passed through.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculations4", ProcIdNum)
    End Sub
End Module

' Key 202
Partial Module PassStateMachine
    ''' <summary>
    ''' Key 202: ProcIdNum = ConstantHashValue(15) + 202 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PassStateMachine", ProcIdNum)
    End Sub
End Module

' Keys 212-214
Partial Module SolveReporter
    ''' <summary>
    ''' Keys 212 to 214, that is ProcIdNum = ConstantHashValue(15) + 212, + 213 or + 214, all arrive
    ''' here. The id is forwarded so the three stay distinct.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SolveReporter", ProcIdNum)
    End Sub
End Module

' Keys 215-217
Partial Module SampleSizeAdvisory
    ''' <summary>
    ''' ProcIdNum = ConstantHashValue(15) + 215, + 216 or + 217 lands here. Whichever arrives is
    ''' forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SampleSizeAdvisory", ProcIdNum)
    End Sub
End Module

' Keys 218-220
Partial Module PowerAdvisory
    ''' <summary>
    ''' ProcIdNum = ConstantHashValue(15) + 218 through + 220 all reach this Run. Each keeps its own
    ''' id in the report.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerAdvisory", ProcIdNum)
    End Sub
End Module

' Keys 221-223
Partial Module ExactMessageWriter
    ''' <summary>
    ''' ProcIdNum = ConstantHashValue(15) + 221 through + 223 share this Run. Each is forwarded as
    ''' received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ExactMessageWriter", ProcIdNum)
    End Sub
End Module

' Keys 230-233
Partial Module ShapeCalculator2
    ''' <summary>
    ''' Four ids, ConstantHashValue(15) + 230 through + 233, share this Run. Only the forwarded
    ''' ProcIdNum separates them.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ShapeCalculator2", ProcIdNum)
    End Sub
End Module

' Key 237
Partial Module QuantileHelpers
    ''' <summary>
    ''' Key 237: ProcIdNum = ConstantHashValue(15) + 237 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("QuantileHelpers", ProcIdNum)
    End Sub
End Module

' Key 238
Partial Module PowerSimulator
    ''' <summary>
    ''' Key 238: ProcIdNum = ConstantHashValue(15) + 238 is passed on as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerSimulator", ProcIdNum)
    End Sub
End Module

' Key 242
Partial Module EquivalenceBounds
    ''' <summary>
    ''' Key 242: ProcIdNum = ConstantHashValue(15) + 242 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("EquivalenceBounds", ProcIdNum)
    End Sub
End Module

' Key 243
Partial Module EquivalenceOutputs
    ''' <summary>
    ''' Key 243: ProcIdNum = ConstantHashValue(15) + 243 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("EquivalenceOutputs", ProcIdNum)
    End Sub
End Module

' Key 244
Partial Module PowerLimitSolver
    ''' <summary>
    ''' Key 244: ProcIdNum = ConstantHashValue(15) + 244 reaches the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerLimitSolver", ProcIdNum)
    End Sub
End Module

' Key 252
Partial Module PowerTrialCalculator
    ''' <summary>
    ''' Key 252: ProcIdNum = ConstantHashValue(15) + 252 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerTrialCalculator", ProcIdNum)
    End Sub
End Module

' Key 254
Partial Module ExactPowerEvaluator
    ''' <summary>
    ''' Key 254: ProcIdNum = ConstantHashValue(15) + 254 is passed through.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ExactPowerEvaluator", ProcIdNum)
    End Sub
End Module

' Key 286
Partial Module SectionSolver2
    ''' <summary>
    ''' Key 286: ProcIdNum = ConstantHashValue(15) + 286 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SectionSolver2", ProcIdNum)
    End Sub
End Module

' Key 287
Partial Module PowerCalculator12
    ''' <summary>
    ''' Key 287: ProcIdNum = ConstantHashValue(15) + 287 goes to the report as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculator12", ProcIdNum)
    End Sub
End Module

' Key 288
Partial Module BoundCalculator
    ''' <summary>
    ''' Key 288: ProcIdNum = ConstantHashValue(15) + 288 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("BoundCalculator", ProcIdNum)
    End Sub
End Module

' Key 291
Partial Module PassTadSolver
    ''' <summary>
    ''' Key 291: ProcIdNum = ConstantHashValue(15) + 291 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PassTadSolver", ProcIdNum)
    End Sub
End Module

' Keys 301-305
Partial Module SimulationStateBuilder
    ''' <summary>
    ''' Five ids, ConstantHashValue(15) + 301 through + 305, share this Run. Each keeps its own
    ''' ProcIdNum in the report.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SimulationStateBuilder", ProcIdNum)
    End Sub
End Module

' Keys 306-309
Partial Module CorrelationSimulator
    ''' <summary>
    ''' Four ids, ConstantHashValue(15) + 306 through + 309, share this Run. Each is forwarded
    ''' unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CorrelationSimulator", ProcIdNum)
    End Sub
End Module

' Key 310
Partial Module SeriesLoader
    ''' <summary>
    ''' Key 310: ProcIdNum = ConstantHashValue(15) + 310 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SeriesLoader", ProcIdNum)
    End Sub
End Module

' Key 313
Partial Module BoundaryMath2
    ''' <summary>
    ''' Key 313: ProcIdNum = ConstantHashValue(15) + 313 is passed through unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("BoundaryMath2", ProcIdNum)
    End Sub
End Module

' Key 314
Partial Module ParameterReader
    ''' <summary>
    ''' Key 314: ProcIdNum = ConstantHashValue(15) + 314 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ParameterReader", ProcIdNum)
    End Sub
End Module

' Key 316
Partial Module KappaStatistics
    ''' <summary>
    ''' Key 316: ProcIdNum = ConstantHashValue(15) + 316 is handed to the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("KappaStatistics", ProcIdNum)
    End Sub
End Module

' Key 317
Partial Module ShapeSolver
    ''' <summary>
    ''' Key 317: ProcIdNum = ConstantHashValue(15) + 317 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ShapeSolver", ProcIdNum)
    End Sub
End Module

' Key 318
Partial Module MichaelisMentenSolver
    ''' <summary>
    ''' Key 318: ProcIdNum = ConstantHashValue(15) + 318 is passed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("MichaelisMentenSolver", ProcIdNum)
    End Sub
End Module

' Key 319
Partial Module RootSolver
    ''' <summary>
    ''' Key 319: ProcIdNum = ConstantHashValue(15) + 319 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("RootSolver", ProcIdNum)
    End Sub
End Module

' Key 320
Partial Module CoefficientSolver
    ''' <summary>
    ''' Key 320: ProcIdNum = ConstantHashValue(15) + 320 reaches the report untouched.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CoefficientSolver", ProcIdNum)
    End Sub
End Module

' Key 321
Partial Module ShapeSolverThree
    ''' <summary>
    ''' Key 321: ProcIdNum = ConstantHashValue(15) + 321 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ShapeSolverThree", ProcIdNum)
    End Sub
End Module

' Key 322
Partial Module ShapeSolverFour
    ''' <summary>
    ''' Key 322: ProcIdNum = ConstantHashValue(15) + 322 is passed through unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ShapeSolverFour", ProcIdNum)
    End Sub
End Module

' Key 323
Partial Module ShapeSolverFive
    ''' <summary>
    ''' Key 323: ProcIdNum = ConstantHashValue(15) + 323 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ShapeSolverFive", ProcIdNum)
    End Sub
End Module

' Key 324
Partial Module ShapeSolverTwo
    ''' <summary>
    ''' Key 324: ProcIdNum = ConstantHashValue(15) + 324 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ShapeSolverTwo", ProcIdNum)
    End Sub
End Module

' Key 325
Partial Module ShapeSolverOne
    ''' <summary>
    ''' Key 325: ProcIdNum = ConstantHashValue(15) + 325 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ShapeSolverOne", ProcIdNum)
    End Sub
End Module

' Key 336
Partial Module MeanPowerCalc
    ''' <summary>
    ''' Key 336: ProcIdNum = ConstantHashValue(15) + 336 is passed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("MeanPowerCalc", ProcIdNum)
    End Sub
End Module

' Key 337
Partial Module CrmAltPowerSolver
    ''' <summary>
    ''' Key 337: ProcIdNum = ConstantHashValue(15) + 337 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CrmAltPowerSolver", ProcIdNum)
    End Sub
End Module

' Key 338
Partial Module PowerSolver
    ''' <summary>
    ''' Key 338: ProcIdNum = ConstantHashValue(15) + 338 reaches the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerSolver", ProcIdNum)
    End Sub
End Module

' Key 339
Partial Module CrmPowerSolver
    ''' <summary>
    ''' Key 339: ProcIdNum = ConstantHashValue(15) + 339 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CrmPowerSolver", ProcIdNum)
    End Sub
End Module

' Key 340
Partial Module SurvivalPowerCalc
    ''' <summary>
    ''' Key 340: ProcIdNum = ConstantHashValue(15) + 340 is passed through.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SurvivalPowerCalc", ProcIdNum)
    End Sub
End Module

' Key 342
Partial Module PowerCalculator5
    ''' <summary>
    ''' Key 342: ProcIdNum = ConstantHashValue(15) + 342 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculator5", ProcIdNum)
    End Sub
End Module

' Key 343
Partial Module LogRankTrialSolver
    ''' <summary>
    ''' Key 343: ProcIdNum = ConstantHashValue(15) + 343 goes to the report as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("LogRankTrialSolver", ProcIdNum)
    End Sub
End Module

' Key 344
Partial Module PoissonDiffSolver
    ''' <summary>
    ''' Key 344: ProcIdNum = ConstantHashValue(15) + 344 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PoissonDiffSolver", ProcIdNum)
    End Sub
End Module

' Key 345
Partial Module PowerCalculator6
    ''' <summary>
    ''' Key 345: ProcIdNum = ConstantHashValue(15) + 345 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculator6", ProcIdNum)
    End Sub
End Module

' Key 346
Partial Module PowerCalculator4
    ''' <summary>
    ''' Key 346: ProcIdNum = ConstantHashValue(15) + 346 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculator4", ProcIdNum)
    End Sub
End Module

' Key 347
Partial Module PowerSearchHelpers
    ''' <summary>
    ''' Key 347: ProcIdNum = ConstantHashValue(15) + 347 is passed through.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerSearchHelpers", ProcIdNum)
    End Sub
End Module

' Key 349
Partial Module PowerSearchHelpers2
    ''' <summary>
    ''' Key 349: ProcIdNum = ConstantHashValue(15) + 349 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerSearchHelpers2", ProcIdNum)
    End Sub
End Module

' Key 350
Partial Module DistanceCalculator
    ''' <summary>
    ''' Key 350: ProcIdNum = ConstantHashValue(15) + 350 reaches the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("DistanceCalculator", ProcIdNum)
    End Sub
End Module

' Key 352
Partial Module PanelGridOps
    ''' <summary>
    ''' Key 352: ProcIdNum = ConstantHashValue(15) + 352 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PanelGridOps", ProcIdNum)
    End Sub
End Module

' Key 354
Partial Module AltHypothesisHelpers
    ''' <summary>
    ''' Key 354: ProcIdNum = ConstantHashValue(15) + 354 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("AltHypothesisHelpers", ProcIdNum)
    End Sub
End Module

' Key 357
Partial Module PowerFormulas
    ''' <summary>
    ''' Key 357: ProcIdNum = ConstantHashValue(15) + 357 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerFormulas", ProcIdNum)
    End Sub
End Module

' Key 358
Partial Module CureModelSolver
    ''' <summary>
    ''' Key 358: ProcIdNum = ConstantHashValue(15) + 358 is passed through unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CureModelSolver", ProcIdNum)
    End Sub
End Module

' Keys 359, 576
Partial Module MatrixRowSync
    ''' <summary>
    ''' Two ids share this Run: ConstantHashValue(15) + 359 and + 576. The forwarded id shows which
    ''' one was dispatched.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("MatrixRowSync", ProcIdNum)
    End Sub
End Module

' Key 363
Partial Module PowerFunctions
    ''' <summary>
    ''' Key 363: ProcIdNum = ConstantHashValue(15) + 363 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerFunctions", ProcIdNum)
    End Sub
End Module

' Keys 364, 564
Partial Module MatrixColumnSync
    ''' <summary>
    ''' Two ids share this Run: ConstantHashValue(15) + 364 and + 564. Each keeps its own ProcIdNum
    ''' in the report.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("MatrixColumnSync", ProcIdNum)
    End Sub
End Module

' Key 365
Partial Module PowerSolver2
    ''' <summary>
    ''' Key 365: ProcIdNum = ConstantHashValue(15) + 365 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerSolver2", ProcIdNum)
    End Sub
End Module

' Key 375
Partial Module PassPowerSolver
    ''' <summary>
    ''' Key 375: ProcIdNum = ConstantHashValue(15) + 375 is handed on with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PassPowerSolver", ProcIdNum)
    End Sub
End Module

' Key 376
Partial Module PassEquivalenceSolver
    ''' <summary>
    ''' Key 376: ProcIdNum = ConstantHashValue(15) + 376 is passed through unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PassEquivalenceSolver", ProcIdNum)
    End Sub
End Module

' Key 378
Partial Module ModelSolver2
    ''' <summary>
    ''' Key 378: ProcIdNum = ConstantHashValue(15) + 378 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ModelSolver2", ProcIdNum)
    End Sub
End Module

' Key 379
Partial Module LogRegCiCalculator
    ''' <summary>
    ''' Key 379: ProcIdNum = ConstantHashValue(15) + 379 reaches the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("LogRegCiCalculator", ProcIdNum)
    End Sub
End Module

' Key 380
Partial Module LogRegVarianceCalculator
    ''' <summary>
    ''' Key 380: ProcIdNum = ConstantHashValue(15) + 380 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("LogRegVarianceCalculator", ProcIdNum)
    End Sub
End Module

' Key 381
Partial Module ParameterSolver
    ''' <summary>
    ''' Key 381: ProcIdNum = ConstantHashValue(15) + 381 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ParameterSolver", ProcIdNum)
    End Sub
End Module

' Keys 383, 590
Partial Module AltHypoResolver
    ''' <summary>
    ''' Two ids share this Run: ConstantHashValue(15) + 383 and + 590. The forwarded id keeps them
    ''' distinct.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("AltHypoResolver", ProcIdNum)
    End Sub
End Module

' Key 385
Partial Module ModelSolver3
    ''' <summary>
    ''' Key 385: ProcIdNum = ConstantHashValue(15) + 385 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ModelSolver3", ProcIdNum)
    End Sub
End Module

' Key 386
Partial Module ParameterEstimator
    ''' <summary>
    ''' Key 386: ProcIdNum = ConstantHashValue(15) + 386 is passed on as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ParameterEstimator", ProcIdNum)
    End Sub
End Module

' Key 387
Partial Module LogRegSolver
    ''' <summary>
    ''' Key 387: ProcIdNum = ConstantHashValue(15) + 387 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("LogRegSolver", ProcIdNum)
    End Sub
End Module

' Key 388
Partial Module LogRegSolverAlt
    ''' <summary>
    ''' Key 388: ProcIdNum = ConstantHashValue(15) + 388 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("LogRegSolverAlt", ProcIdNum)
    End Sub
End Module

' Key 394
Partial Module HypothesisSolverC
    ''' <summary>
    ''' Key 394: ProcIdNum = ConstantHashValue(15) + 394 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("HypothesisSolverC", ProcIdNum)
    End Sub
End Module

' Key 395
Partial Module PowerCalculator3
    ''' <summary>
    ''' Key 395: ProcIdNum = ConstantHashValue(15) + 395 goes to the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculator3", ProcIdNum)
    End Sub
End Module

' Key 396
Partial Module SampleSizeCalculator4
    ''' <summary>
    ''' Key 396: ProcIdNum = ConstantHashValue(15) + 396 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SampleSizeCalculator4", ProcIdNum)
    End Sub
End Module

' Key 397
Partial Module HypothesisSolverB
    ''' <summary>
    ''' Key 397: ProcIdNum = ConstantHashValue(15) + 397 is passed through.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("HypothesisSolverB", ProcIdNum)
    End Sub
End Module

' Key 398
Partial Module HypothesisSolverA
    ''' <summary>
    ''' Key 398: ProcIdNum = ConstantHashValue(15) + 398 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("HypothesisSolverA", ProcIdNum)
    End Sub
End Module

' Key 401
Partial Module ModelSolver
    ''' <summary>
    ''' Key 401: ProcIdNum = ConstantHashValue(15) + 401 reaches the report as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ModelSolver", ProcIdNum)
    End Sub
End Module

' Keys 410-412
Partial Module DesignMatrices
    ''' <summary>
    ''' Three ids, ConstantHashValue(15) + 410 through + 412, share this Run. Each is forwarded
    ''' unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("DesignMatrices", ProcIdNum)
    End Sub
End Module

' Key 413
Partial Module PassMccSolver
    ''' <summary>
    ''' Key 413: ProcIdNum = ConstantHashValue(15) + 413 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PassMccSolver", ProcIdNum)
    End Sub
End Module

' Key 414
Partial Module StructureMath
    ''' <summary>
    ''' Key 414: ProcIdNum = ConstantHashValue(15) + 414 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("StructureMath", ProcIdNum)
    End Sub
End Module

' Key 419
Partial Module PowerCalculations
    ''' <summary>
    ''' Key 419: ProcIdNum = ConstantHashValue(15) + 419 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculations", ProcIdNum)
    End Sub
End Module

' Key 420
Partial Module RootSearch
    ''' <summary>
    ''' Key 420: ProcIdNum = ConstantHashValue(15) + 420 is passed through.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("RootSearch", ProcIdNum)
    End Sub
End Module

' Key 425
Partial Module PoissonSolver5
    ''' <summary>
    ''' Key 425: ProcIdNum = ConstantHashValue(15) + 425 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PoissonSolver5", ProcIdNum)
    End Sub
End Module

' Key 426
Partial Module PoissonSolver4
    ''' <summary>
    ''' Key 426: ProcIdNum = ConstantHashValue(15) + 426 reaches the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PoissonSolver4", ProcIdNum)
    End Sub
End Module

' Key 427
Partial Module PoissonSolver2
    ''' <summary>
    ''' Key 427: ProcIdNum = ConstantHashValue(15) + 427 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PoissonSolver2", ProcIdNum)
    End Sub
End Module

' Key 428
Partial Module PoissonSolver
    ''' <summary>
    ''' Key 428: ProcIdNum = ConstantHashValue(15) + 428 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PoissonSolver", ProcIdNum)
    End Sub
End Module

' Key 430
Partial Module PoissonSolver3
    ''' <summary>
    ''' Key 430: ProcIdNum = ConstantHashValue(15) + 430 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PoissonSolver3", ProcIdNum)
    End Sub
End Module

' Key 431
Partial Module CrEventRateSolver
    ''' <summary>
    ''' Key 431: ProcIdNum = ConstantHashValue(15) + 431 is passed through unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CrEventRateSolver", ProcIdNum)
    End Sub
End Module

' Key 432
Partial Module CrEventPanelSolver
    ''' <summary>
    ''' Key 432: ProcIdNum = ConstantHashValue(15) + 432 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CrEventPanelSolver", ProcIdNum)
    End Sub
End Module

' Key 433
Partial Module TrialSetup
    ''' <summary>
    ''' Key 433: ProcIdNum = ConstantHashValue(15) + 433 goes to the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("TrialSetup", ProcIdNum)
    End Sub
End Module

' Key 434
Partial Module ShapeLoader
    ''' <summary>
    ''' Key 434: ProcIdNum = ConstantHashValue(15) + 434 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ShapeLoader", ProcIdNum)
    End Sub
End Module

' Key 435
Partial Module LogRegNormalizer
    ''' <summary>
    ''' Key 435: ProcIdNum = ConstantHashValue(15) + 435 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("LogRegNormalizer", ProcIdNum)
    End Sub
End Module

' Key 436
Partial Module PowerCalculator2
    ''' <summary>
    ''' Key 436: ProcIdNum = ConstantHashValue(15) + 436 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculator2", ProcIdNum)
    End Sub
End Module

' Key 437
Partial Module PowerMathHelpers
    ''' <summary>
    ''' Key 437: ProcIdNum = ConstantHashValue(15) + 437 is passed through.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerMathHelpers", ProcIdNum)
    End Sub
End Module

' Key 438
Partial Module CorrelationBuilder
    ''' <summary>
    ''' Key 438: ProcIdNum = ConstantHashValue(15) + 438 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CorrelationBuilder", ProcIdNum)
    End Sub
End Module

' Key 439
Partial Module PowerCalculator
    ''' <summary>
    ''' Key 439: ProcIdNum = ConstantHashValue(15) + 439 reaches the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculator", ProcIdNum)
    End Sub
End Module

' Key 440
Partial Module GeePowerHelpers
    ''' <summary>
    ''' Key 440: ProcIdNum = ConstantHashValue(15) + 440 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("GeePowerHelpers", ProcIdNum)
    End Sub
End Module

' Key 441
Partial Module GeeSampleSizeHelpers
    ''' <summary>
    ''' Key 441: ProcIdNum = ConstantHashValue(15) + 441 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("GeeSampleSizeHelpers", ProcIdNum)
    End Sub
End Module

' Key 442
Partial Module GeeCalculator2
    ''' <summary>
    ''' Key 442: ProcIdNum = ConstantHashValue(15) + 442 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("GeeCalculator2", ProcIdNum)
    End Sub
End Module

' Key 443
Partial Module GeeCalculations
    ''' <summary>
    ''' Key 443: ProcIdNum = ConstantHashValue(15) + 443 is passed through unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("GeeCalculations", ProcIdNum)
    End Sub
End Module

' Keys 445-448
Partial Module PValueCalculator
    ''' <summary>
    ''' Four ids, ConstantHashValue(15) + 445 through + 448, share this Run. The forwarded ProcIdNum
    ''' separates them.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PValueCalculator", ProcIdNum)
    End Sub
End Module

' Keys 449-452
Partial Module PowerSolvers
    ''' <summary>
    ''' Four ids, ConstantHashValue(15) + 449 through + 452, share this Run. Each is reported with
    ''' its own id.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerSolvers", ProcIdNum)
    End Sub
End Module

' Keys 453-456
Partial Module ProbabilitySolvers
    ''' <summary>
    ''' Four ids, ConstantHashValue(15) + 453 through + 456, share this Run. Each is forwarded
    ''' unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ProbabilitySolvers", ProcIdNum)
    End Sub
End Module

' Keys 457-460
Partial Module HypothesisSolver
    ''' <summary>
    ''' Four ids, ConstantHashValue(15) + 457 through + 460, share this Run. Each keeps its own
    ''' ProcIdNum.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("HypothesisSolver", ProcIdNum)
    End Sub
End Module

' Keys 461-464
Partial Module AltHypoAnalysis
    ''' <summary>
    ''' Four ids, ConstantHashValue(15) + 461 through + 464, share this Run. Each is forwarded as
    ''' received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("AltHypoAnalysis", ProcIdNum)
    End Sub
End Module

' Key 465
Partial Module ColumnCalculation
    ''' <summary>
    ''' Key 465: ProcIdNum = ConstantHashValue(15) + 465 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ColumnCalculation", ProcIdNum)
    End Sub
End Module

' Key 466
Partial Module GeePowerCalculator
    ''' <summary>
    ''' Key 466: ProcIdNum = ConstantHashValue(15) + 466 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("GeePowerCalculator", ProcIdNum)
    End Sub
End Module

' Key 467
Partial Module GeeSolver
    ''' <summary>
    ''' Key 467: ProcIdNum = ConstantHashValue(15) + 467 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("GeeSolver", ProcIdNum)
    End Sub
End Module

' Key 468
Partial Module GeeCalculator
    ''' <summary>
    ''' Key 468: ProcIdNum = ConstantHashValue(15) + 468 reaches the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("GeeCalculator", ProcIdNum)
    End Sub
End Module

' Key 469
Partial Module SampleSizeCalculator2
    ''' <summary>
    ''' Key 469: ProcIdNum = ConstantHashValue(15) + 469 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SampleSizeCalculator2", ProcIdNum)
    End Sub
End Module

' Key 470
Partial Module PowerAnalysis
    ''' <summary>
    ''' Key 470: ProcIdNum = ConstantHashValue(15) + 470 is passed through.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerAnalysis", ProcIdNum)
    End Sub
End Module

' Keys 471, 628
Partial Module MeanTestCalculator
    ''' <summary>
    ''' Two ids share this Run: ConstantHashValue(15) + 471 and + 628. The forwarded id tells them
    ''' apart.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("MeanTestCalculator", ProcIdNum)
    End Sub
End Module

' Key 472
Partial Module MixMeanTrialSolver
    ''' <summary>
    ''' Key 472: ProcIdNum = ConstantHashValue(15) + 472 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("MixMeanTrialSolver", ProcIdNum)
    End Sub
End Module

' Key 473
Partial Module TrialCalculations
    ''' <summary>
    ''' Key 473: ProcIdNum = ConstantHashValue(15) + 473 is handed on as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("TrialCalculations", ProcIdNum)
    End Sub
End Module

' Key 474
Partial Module ProportionTrialSolver
    ''' <summary>
    ''' Key 474: ProcIdNum = ConstantHashValue(15) + 474 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ProportionTrialSolver", ProcIdNum)
    End Sub
End Module

' Key 475
Partial Module MixMeanSlopeSolver
    ''' <summary>
    ''' Key 475: ProcIdNum = ConstantHashValue(15) + 475 is passed through unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("MixMeanSlopeSolver", ProcIdNum)
    End Sub
End Module

' Key 476
Partial Module MixMeanRhoSolver
    ''' <summary>
    ''' Key 476: ProcIdNum = ConstantHashValue(15) + 476 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("MixMeanRhoSolver", ProcIdNum)
    End Sub
End Module

' Key 477
Partial Module MixPowerCalculator
    ''' <summary>
    ''' Key 477: ProcIdNum = ConstantHashValue(15) + 477 goes to the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("MixPowerCalculator", ProcIdNum)
    End Sub
End Module

' Key 478
Partial Module MeanLevel2Trials
    ''' <summary>
    ''' Key 478: ProcIdNum = ConstantHashValue(15) + 478 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("MeanLevel2Trials", ProcIdNum)
    End Sub
End Module

' Key 479
Partial Module MixSampleCalculator
    ''' <summary>
    ''' Key 479: ProcIdNum = ConstantHashValue(15) + 479 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("MixSampleCalculator", ProcIdNum)
    End Sub
End Module

' Key 480
Partial Module TrialSizer
    ''' <summary>
    ''' Key 480: ProcIdNum = ConstantHashValue(15) + 480 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("TrialSizer", ProcIdNum)
    End Sub
End Module

' Key 481
Partial Module PropLevel2Trials
    ''' <summary>
    ''' Key 481: ProcIdNum = ConstantHashValue(15) + 481 is passed through.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PropLevel2Trials", ProcIdNum)
    End Sub
End Module

' Key 482
Partial Module PropLevel1Trials
    ''' <summary>
    ''' Key 482: ProcIdNum = ConstantHashValue(15) + 482 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PropLevel1Trials", ProcIdNum)
    End Sub
End Module

' Key 483
Partial Module MeanLevel3Trials
    ''' <summary>
    ''' Key 483: ProcIdNum = ConstantHashValue(15) + 483 reaches the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("MeanLevel3Trials", ProcIdNum)
    End Sub
End Module

' Key 484
Partial Module MeanLevel3Solver
    ''' <summary>
    ''' Key 484: ProcIdNum = ConstantHashValue(15) + 484 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("MeanLevel3Solver", ProcIdNum)
    End Sub
End Module

' Keys 485-488
Partial Module AltHypoCalculations
    ''' <summary>
    ''' Four ids, ConstantHashValue(15) + 485 through + 488, share this Run. Each is reported with
    ''' its own ProcIdNum.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("AltHypoCalculations", ProcIdNum)
    End Sub
End Module

' Key 489
Partial Module SampleSizeCalculator3
    ''' <summary>
    ''' Key 489: ProcIdNum = ConstantHashValue(15) + 489 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SampleSizeCalculator3", ProcIdNum)
    End Sub
End Module

' Key 490
Partial Module MixMeanPowerCalc
    ''' <summary>
    ''' Key 490: ProcIdNum = ConstantHashValue(15) + 490 is handed on with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("MixMeanPowerCalc", ProcIdNum)
    End Sub
End Module

' Key 491
Partial Module K4Calculator
    ''' <summary>
    ''' Key 491: ProcIdNum = ConstantHashValue(15) + 491 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("K4Calculator", ProcIdNum)
    End Sub
End Module

' Key 492
Partial Module MixM4PowerCalc
    ''' <summary>
    ''' Key 492: ProcIdNum = ConstantHashValue(15) + 492 is passed through unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("MixM4PowerCalc", ProcIdNum)
    End Sub
End Module

' Key 493
Partial Module C4AltCalculator
    ''' <summary>
    ''' Key 493: ProcIdNum = ConstantHashValue(15) + 493 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("C4AltCalculator", ProcIdNum)
    End Sub
End Module

' Key 494
Partial Module MixPowerSolver
    ''' <summary>
    ''' Key 494: ProcIdNum = ConstantHashValue(15) + 494 reaches the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("MixPowerSolver", ProcIdNum)
    End Sub
End Module

' Key 495
Partial Module PowerTrialCalcA
    ''' <summary>
    ''' Key 495: ProcIdNum = ConstantHashValue(15) + 495 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerTrialCalcA", ProcIdNum)
    End Sub
End Module

' Key 496
Partial Module K4PowerCalculator
    ''' <summary>
    ''' Key 496: ProcIdNum = ConstantHashValue(15) + 496 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("K4PowerCalculator", ProcIdNum)
    End Sub
End Module

' Key 497
Partial Module M4Calculator
    ''' <summary>
    ''' Key 497: ProcIdNum = ConstantHashValue(15) + 497 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("M4Calculator", ProcIdNum)
    End Sub
End Module

' Key 498
Partial Module PowerTrialCalcB
    ''' <summary>
    ''' Key 498: ProcIdNum = ConstantHashValue(15) + 498 is passed through.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerTrialCalcB", ProcIdNum)
    End Sub
End Module

' Key 499
Partial Module C4TrialPowerCalculator
    ''' <summary>
    ''' Key 499: ProcIdNum = ConstantHashValue(15) + 499 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("C4TrialPowerCalculator", ProcIdNum)
    End Sub
End Module

' Key 500
Partial Module PowerTrialCalcC
    ''' <summary>
    ''' Key 500: ProcIdNum = ConstantHashValue(15) + 500 goes to the report as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerTrialCalcC", ProcIdNum)
    End Sub
End Module

' Key 501
Partial Module C4PowerCalculator
    ''' <summary>
    ''' Key 501: ProcIdNum = ConstantHashValue(15) + 501 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("C4PowerCalculator", ProcIdNum)
    End Sub
End Module

' Key 502
Partial Module C4Calculator
    ''' <summary>
    ''' Key 502: ProcIdNum = ConstantHashValue(15) + 502 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("C4Calculator", ProcIdNum)
    End Sub
End Module

' Key 510
Partial Module PowerProp2CalcB
    ''' <summary>
    ''' Key 510: ProcIdNum = ConstantHashValue(15) + 510 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerProp2CalcB", ProcIdNum)
    End Sub
End Module

' Key 529
Partial Module MediationVarianceBounds
    ''' <summary>
    ''' Key 529: ProcIdNum = ConstantHashValue(15) + 529 is passed through unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("MediationVarianceBounds", ProcIdNum)
    End Sub
End Module

' Key 530
Partial Module MediationCorrPower
    ''' <summary>
    ''' Key 530: ProcIdNum = ConstantHashValue(15) + 530 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("MediationCorrPower", ProcIdNum)
    End Sub
End Module

' Key 531
Partial Module MediationBounds
    ''' <summary>
    ''' Key 531: ProcIdNum = ConstantHashValue(15) + 531 reaches the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("MediationBounds", ProcIdNum)
    End Sub
End Module

' Key 532
Partial Module MediationBoundsByDataType
    ''' <summary>
    ''' Key 532: ProcIdNum = ConstantHashValue(15) + 532 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("MediationBoundsByDataType", ProcIdNum)
    End Sub
End Module

' Key 533
Partial Module MediationEffectPower
    ''' <summary>
    ''' Key 533: ProcIdNum = ConstantHashValue(15) + 533 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("MediationEffectPower", ProcIdNum)
    End Sub
End Module

' Key 534
Partial Module MediationPowerCalc
    ''' <summary>
    ''' Key 534: ProcIdNum = ConstantHashValue(15) + 534 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("MediationPowerCalc", ProcIdNum)
    End Sub
End Module

' Key 535
Partial Module BayesianPowerCalc
    ''' <summary>
    ''' Key 535: ProcIdNum = ConstantHashValue(15) + 535 is passed through.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("BayesianPowerCalc", ProcIdNum)
    End Sub
End Module

' Key 536
Partial Module SectionUpdater
    ''' <summary>
    ''' Key 536: ProcIdNum = ConstantHashValue(15) + 536 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SectionUpdater", ProcIdNum)
    End Sub
End Module

' Key 537
Partial Module ReinforcementCalculator
    ''' <summary>
    ''' Key 537: ProcIdNum = ConstantHashValue(15) + 537 goes to the report as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ReinforcementCalculator", ProcIdNum)
    End Sub
End Module

' Key 538
Partial Module UclSdSolver
    ''' <summary>
    ''' Key 538: ProcIdNum = ConstantHashValue(15) + 538 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("UclSdSolver", ProcIdNum)
    End Sub
End Module

' Key 539
Partial Module PilotUclSolver
    ''' <summary>
    ''' Key 539: ProcIdNum = ConstantHashValue(15) + 539 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PilotUclSolver", ProcIdNum)
    End Sub
End Module

' Key 540
Partial Module PilotUclCalculator
    ''' <summary>
    ''' Key 540: ProcIdNum = ConstantHashValue(15) + 540 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PilotUclCalculator", ProcIdNum)
    End Sub
End Module

' Key 541
Partial Module PilotProblemSolver
    ''' <summary>
    ''' Key 541: ProcIdNum = ConstantHashValue(15) + 541 is passed through unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PilotProblemSolver", ProcIdNum)
    End Sub
End Module

' Key 544
Partial Module CurveSolver
    ''' <summary>
    ''' Key 544: ProcIdNum = ConstantHashValue(15) + 544 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CurveSolver", ProcIdNum)
    End Sub
End Module

' Key 546
Partial Module BlandAltmanHelpers
    ''' <summary>
    ''' Key 546: ProcIdNum = ConstantHashValue(15) + 546 reaches the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("BlandAltmanHelpers", ProcIdNum)
    End Sub
End Module

' Keys 548-550
Partial Module BoundaryMath
    ''' <summary>
    ''' Three ids, ConstantHashValue(15) + 548 through + 550, share this Run. Each is forwarded with
    ''' its own ProcIdNum.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("BoundaryMath", ProcIdNum)
    End Sub
End Module

' Key 551
Partial Module AllocationSolverTwo
    ''' <summary>
    ''' Key 551: ProcIdNum = ConstantHashValue(15) + 551 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("AllocationSolverTwo", ProcIdNum)
    End Sub
End Module

' Key 553
Partial Module SectionStressSolverC
    ''' <summary>
    ''' Key 553: ProcIdNum = ConstantHashValue(15) + 553 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SectionStressSolverC", ProcIdNum)
    End Sub
End Module

' Key 554
Partial Module CellMetricCalculator
    ''' <summary>
    ''' Key 554: ProcIdNum = ConstantHashValue(15) + 554 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CellMetricCalculator", ProcIdNum)
    End Sub
End Module

' Key 557
Partial Module SectionStressSolverA
    ''' <summary>
    ''' Key 557: ProcIdNum = ConstantHashValue(15) + 557 is passed through.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SectionStressSolverA", ProcIdNum)
    End Sub
End Module

' Key 560
Partial Module RowMetricCalculator
    ''' <summary>
    ''' Key 560: ProcIdNum = ConstantHashValue(15) + 560 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("RowMetricCalculator", ProcIdNum)
    End Sub
End Module

' Key 561
Partial Module AllocationSolverOne
    ''' <summary>
    ''' Key 561: ProcIdNum = ConstantHashValue(15) + 561 goes to the report as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("AllocationSolverOne", ProcIdNum)
    End Sub
End Module

' Key 565
Partial Module SolverModule
    ''' <summary>
    ''' Key 565: ProcIdNum = ConstantHashValue(15) + 565 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SolverModule", ProcIdNum)
    End Sub
End Module

' Key 566
Partial Module AllocationSolver
    ''' <summary>
    ''' Key 566: ProcIdNum = ConstantHashValue(15) + 566 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("AllocationSolver", ProcIdNum)
    End Sub
End Module

' Key 567
Partial Module SecondSolverModule
    ''' <summary>
    ''' Key 567: ProcIdNum = ConstantHashValue(15) + 567 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SecondSolverModule", ProcIdNum)
    End Sub
End Module

' Key 568
Partial Module NitrogenPartitioner
    ''' <summary>
    ''' Key 568: ProcIdNum = ConstantHashValue(15) + 568 is passed through unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("NitrogenPartitioner", ProcIdNum)
    End Sub
End Module

' Keys 570, 573, 577
Partial Module SectionCalculator2
    ''' <summary>
    ''' The keys here are spaced by three rather than contiguous: ConstantHashValue(15) + 570, + 573
    ''' and + 577. The raw id is forwarded, so each entry stays identifiable.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SectionCalculator2", ProcIdNum)
    End Sub
End Module

' Keys 571, 574, 578
Partial Module ShootGrowthCalculator
    ''' <summary>
    ''' Spaced keys again: ConstantHashValue(15) + 571, + 574 and + 578 all land here. Each is
    ''' forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ShootGrowthCalculator", ProcIdNum)
    End Sub
End Module

' Keys 572, 575, 579
Partial Module LeafGrowthCalculator
    ''' <summary>
    ''' ConstantHashValue(15) + 572, + 575 and + 579 share this Run. The report receives whichever
    ''' id was dispatched.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("LeafGrowthCalculator", ProcIdNum)
    End Sub
End Module

' Key 580
Partial Module StressStateModule
    ''' <summary>
    ''' Key 580: ProcIdNum = ConstantHashValue(15) + 580 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("StressStateModule", ProcIdNum)
    End Sub
End Module

' Key 581
Partial Module SectionStressSolverB
    ''' <summary>
    ''' Key 581: ProcIdNum = ConstantHashValue(15) + 581 reaches the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SectionStressSolverB", ProcIdNum)
    End Sub
End Module

' Key 582
Partial Module AllocationSolverThree
    ''' <summary>
    ''' Key 582: ProcIdNum = ConstantHashValue(15) + 582 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("AllocationSolverThree", ProcIdNum)
    End Sub
End Module

' Key 584
Partial Module BiomassPartitioner
    ''' <summary>
    ''' Key 584: ProcIdNum = ConstantHashValue(15) + 584 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("BiomassPartitioner", ProcIdNum)
    End Sub
End Module

' Key 585
Partial Module ShapeCalculator
    ''' <summary>
    ''' Key 585: ProcIdNum = ConstantHashValue(15) + 585 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ShapeCalculator", ProcIdNum)
    End Sub
End Module

' Key 586
Partial Module AlternateShapeCalculator
    ''' <summary>
    ''' Key 586: ProcIdNum = ConstantHashValue(15) + 586 is passed through.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("AlternateShapeCalculator", ProcIdNum)
    End Sub
End Module

' Key 587
Partial Module SampleSizeCalculator6
    ''' <summary>
    ''' Key 587: ProcIdNum = ConstantHashValue(15) + 587 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SampleSizeCalculator6", ProcIdNum)
    End Sub
End Module

' Key 589
Partial Module SectionCalculator
    ''' <summary>
    ''' Key 589: ProcIdNum = ConstantHashValue(15) + 589 goes to the report as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SectionCalculator", ProcIdNum)
    End Sub
End Module

' Key 593
Partial Module SectionCalculatorV2
    ''' <summary>
    ''' Key 593: ProcIdNum = ConstantHashValue(15) + 593 is forwarded with the name literal. The V2
    ''' suffix is part of that literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SectionCalculatorV2", ProcIdNum)
    End Sub
End Module

' Key 594
Partial Module StateCalculator
    ''' <summary>
    ''' Key 594: ProcIdNum = ConstantHashValue(15) + 594 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("StateCalculator", ProcIdNum)
    End Sub
End Module

' Key 595
Partial Module SectionStateModule
    ''' <summary>
    ''' Key 595: ProcIdNum = ConstantHashValue(15) + 595 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SectionStateModule", ProcIdNum)
    End Sub
End Module

' Key 600
Partial Module CurveSolverAlt
    ''' <summary>
    ''' Key 600: ProcIdNum = ConstantHashValue(15) + 600 is passed through unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CurveSolverAlt", ProcIdNum)
    End Sub
End Module

' Key 601
Partial Module SectionEvaluator
    ''' <summary>
    ''' Key 601: ProcIdNum = ConstantHashValue(15) + 601 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SectionEvaluator", ProcIdNum)
    End Sub
End Module

' Key 602
Partial Module AltSectionStateSolver
    ''' <summary>
    ''' Key 602: ProcIdNum = ConstantHashValue(15) + 602 reaches the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("AltSectionStateSolver", ProcIdNum)
    End Sub
End Module

' Key 603
Partial Module ColumnLimits
    ''' <summary>
    ''' Key 603: ProcIdNum = ConstantHashValue(15) + 603 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ColumnLimits", ProcIdNum)
    End Sub
End Module

' Key 604
Partial Module SectionLoader
    ''' <summary>
    ''' Key 604: ProcIdNum = ConstantHashValue(15) + 604 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SectionLoader", ProcIdNum)
    End Sub
End Module

' Key 605
Partial Module SectionStateSolver
    ''' <summary>
    ''' Key 605: ProcIdNum = ConstantHashValue(15) + 605 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SectionStateSolver", ProcIdNum)
    End Sub
End Module

' Key 607
Partial Module ColumnLimitsB
    ''' <summary>
    ''' Key 607: ProcIdNum = ConstantHashValue(15) + 607 is passed through.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ColumnLimitsB", ProcIdNum)
    End Sub
End Module

' Key 611
Partial Module CurveSolver3
    ''' <summary>
    ''' Key 611: ProcIdNum = ConstantHashValue(15) + 611 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CurveSolver3", ProcIdNum)
    End Sub
End Module

' Key 614
Partial Module SectionSolverVariant
    ''' <summary>
    ''' Key 614: ProcIdNum = ConstantHashValue(15) + 614 goes to the report as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SectionSolverVariant", ProcIdNum)
    End Sub
End Module

' Key 615
Partial Module SectionSolver4
    ''' <summary>
    ''' Key 615: ProcIdNum = ConstantHashValue(15) + 615 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SectionSolver4", ProcIdNum)
    End Sub
End Module

' Key 616
Partial Module SegmentSolverB
    ''' <summary>
    ''' Key 616: ProcIdNum = ConstantHashValue(15) + 616 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SegmentSolverB", ProcIdNum)
    End Sub
End Module

' Key 617
Partial Module ElementSolver
    ''' <summary>
    ''' Key 617: ProcIdNum = ConstantHashValue(15) + 617 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ElementSolver", ProcIdNum)
    End Sub
End Module

' Key 618
Partial Module SegmentSolverA
    ''' <summary>
    ''' Key 618: ProcIdNum = ConstantHashValue(15) + 618 is passed through unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SegmentSolverA", ProcIdNum)
    End Sub
End Module

' Key 619
Partial Module PassModelSolver
    ''' <summary>
    ''' Key 619: ProcIdNum = ConstantHashValue(15) + 619 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PassModelSolver", ProcIdNum)
    End Sub
End Module

' Key 620
Partial Module DesignSheetWriter
    ''' <summary>
    ''' Key 620: ProcIdNum = ConstantHashValue(15) + 620 reaches the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("DesignSheetWriter", ProcIdNum)
    End Sub
End Module

' Key 622
Partial Module GroupSequentialReport2
    ''' <summary>
    ''' Key 622: ProcIdNum = ConstantHashValue(15) + 622 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("GroupSequentialReport2", ProcIdNum)
    End Sub
End Module

' Key 623
Partial Module DesignUtilities
    ''' <summary>
    ''' Key 623: ProcIdNum = ConstantHashValue(15) + 623 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("DesignUtilities", ProcIdNum)
    End Sub
End Module

' Key 625
Partial Module PassEquivalenceModule
    ''' <summary>
    ''' Key 625: ProcIdNum = ConstantHashValue(15) + 625 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PassEquivalenceModule", ProcIdNum)
    End Sub
End Module

' Key 626
Partial Module ClusterPowerSolver
    ''' <summary>
    ''' Key 626: ProcIdNum = ConstantHashValue(15) + 626 is passed through.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ClusterPowerSolver", ProcIdNum)
    End Sub
End Module

' Key 627
Partial Module CountPowerModule
    ''' <summary>
    ''' Key 627: ProcIdNum = ConstantHashValue(15) + 627 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CountPowerModule", ProcIdNum)
    End Sub
End Module

' Key 629
Partial Module GeeDetailModule
    ''' <summary>
    ''' Key 629: ProcIdNum = ConstantHashValue(15) + 629 goes to the report as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("GeeDetailModule", ProcIdNum)
    End Sub
End Module

' Key 630
Partial Module PowerCalculator32
    ''' <summary>
    ''' Key 630: ProcIdNum = ConstantHashValue(15) + 630 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculator32", ProcIdNum)
    End Sub
End Module

' Key 634
Partial Module PowerSolver13
    ''' <summary>
    ''' Key 634: ProcIdNum = ConstantHashValue(15) + 634 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerSolver13", ProcIdNum)
    End Sub
End Module

' Key 635
Partial Module CoefficientFitter
    ''' <summary>
    ''' Key 635: ProcIdNum = ConstantHashValue(15) + 635 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CoefficientFitter", ProcIdNum)
    End Sub
End Module

' Key 636
Partial Module PowerCalculator31
    ''' <summary>
    ''' Key 636: ProcIdNum = ConstantHashValue(15) + 636 is passed through unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculator31", ProcIdNum)
    End Sub
End Module

' Key 637
Partial Module PowerSolver14
    ''' <summary>
    ''' Key 637: ProcIdNum = ConstantHashValue(15) + 637 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerSolver14", ProcIdNum)
    End Sub
End Module

' Key 638
Partial Module CorrelationPowerSolver
    ''' <summary>
    ''' Key 638: ProcIdNum = ConstantHashValue(15) + 638 reaches the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CorrelationPowerSolver", ProcIdNum)
    End Sub
End Module

' Key 639
Partial Module Calculations
    ''' <summary>
    ''' Key 639: ProcIdNum = ConstantHashValue(15) + 639 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("Calculations", ProcIdNum)
    End Sub
End Module

' Keys 640-641
Partial Module SimParameterLoader
    ''' <summary>
    ''' Two ids share this Run: ConstantHashValue(15) + 640 and + 641. The forwarded ProcIdNum
    ''' distinguishes them.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SimParameterLoader", ProcIdNum)
    End Sub
End Module

' Key 643
Partial Module ProportionPowerCalc
    ''' <summary>
    ''' Key 643: ProcIdNum = ConstantHashValue(15) + 643 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ProportionPowerCalc", ProcIdNum)
    End Sub
End Module

' Key 645
Partial Module PowerSolver12
    ''' <summary>
    ''' Key 645: ProcIdNum = ConstantHashValue(15) + 645 is handed on with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerSolver12", ProcIdNum)
    End Sub
End Module

' Key 646
Partial Module ActualPowerCalc
    ''' <summary>
    ''' Key 646: ProcIdNum = ConstantHashValue(15) + 646 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ActualPowerCalc", ProcIdNum)
    End Sub
End Module

' Key 647
Partial Module PanelIterationRunner
    ''' <summary>
    ''' Key 647: ProcIdNum = ConstantHashValue(15) + 647 is passed through unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PanelIterationRunner", ProcIdNum)
    End Sub
End Module

' Key 648
Partial Module LogRankPowerCalc4
    ''' <summary>
    ''' Key 648: ProcIdNum = ConstantHashValue(15) + 648 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("LogRankPowerCalc4", ProcIdNum)
    End Sub
End Module

' Key 650
Partial Module CurveSolver2
    ''' <summary>
    ''' Key 650: ProcIdNum = ConstantHashValue(15) + 650 reaches the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CurveSolver2", ProcIdNum)
    End Sub
End Module

' Key 651
Partial Module VarianceMath
    ''' <summary>
    ''' Key 651: ProcIdNum = ConstantHashValue(15) + 651 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("VarianceMath", ProcIdNum)
    End Sub
End Module

' Key 652
Partial Module ProbabilityCalc
    ''' <summary>
    ''' Key 652: ProcIdNum = ConstantHashValue(15) + 652 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ProbabilityCalc", ProcIdNum)
    End Sub
End Module

' Key 653
Partial Module BoundsCalculator2
    ''' <summary>
    ''' Key 653: ProcIdNum = ConstantHashValue(15) + 653 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("BoundsCalculator2", ProcIdNum)
    End Sub
End Module

' Key 656
Partial Module GroupSequentialReport4
    ''' <summary>
    ''' Key 656: ProcIdNum = ConstantHashValue(15) + 656 is passed through.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("GroupSequentialReport4", ProcIdNum)
    End Sub
End Module

' Key 657
Partial Module GroupSeqReportModule
    ''' <summary>
    ''' Key 657: ProcIdNum = ConstantHashValue(15) + 657 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("GroupSeqReportModule", ProcIdNum)
    End Sub
End Module

' Key 660
Partial Module GroupSequentialReport3
    ''' <summary>
    ''' Key 660: ProcIdNum = ConstantHashValue(15) + 660 goes to the report as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("GroupSequentialReport3", ProcIdNum)
    End Sub
End Module

' Key 664
Partial Module OrderPowerCalculator
    ''' <summary>
    ''' Key 664: ProcIdNum = ConstantHashValue(15) + 664 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("OrderPowerCalculator", ProcIdNum)
    End Sub
End Module

' Key 665
Partial Module SolverHelpers
    ''' <summary>
    ''' Key 665: ProcIdNum = ConstantHashValue(15) + 665 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SolverHelpers", ProcIdNum)
    End Sub
End Module

' Key 666
' The dispatch creates an instance of this class and calls Run on it, so Run is an instance method.
Partial Class ReportBuilder2
    ''' <summary>
    ''' Key 666 means ProcIdNum = ConstantHashValue(15) + 666. Unlike the module pieces, Run here is
    ''' an instance member, but its body reads no field of the instance. The result therefore does
    ''' not depend on which instance the dispatcher creates.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ReportBuilder2", ProcIdNum)
    End Sub
End Class

' Key 667
Partial Module SolverSteps
    ''' <summary>
    ''' Key 667: ProcIdNum = ConstantHashValue(15) + 667 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SolverSteps", ProcIdNum)
    End Sub
End Module

' Key 668
Partial Module ParameterCalculator
    ''' <summary>
    ''' Key 668: ProcIdNum = ConstantHashValue(15) + 668 is passed through unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ParameterCalculator", ProcIdNum)
    End Sub
End Module

' Key 669
Partial Module ValuationCalculator
    ''' <summary>
    ''' Key 669: ProcIdNum = ConstantHashValue(15) + 669 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ValuationCalculator", ProcIdNum)
    End Sub
End Module

' Key 670
Partial Module SolverStepsAlternate
    ''' <summary>
    ''' Key 670: ProcIdNum = ConstantHashValue(15) + 670 reaches the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SolverStepsAlternate", ProcIdNum)
    End Sub
End Module

' Key 671
Partial Module SolverStepsPrimary
    ''' <summary>
    ''' Key 671: ProcIdNum = ConstantHashValue(15) + 671 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SolverStepsPrimary", ProcIdNum)
    End Sub
End Module

' Key 672
Partial Module ResultWriter3
    ''' <summary>
    ''' Key 672: ProcIdNum = ConstantHashValue(15) + 672 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ResultWriter3", ProcIdNum)
    End Sub
End Module

' Key 673
Partial Module PassPowerCalculator2
    ''' <summary>
    ''' Key 673: ProcIdNum = ConstantHashValue(15) + 673 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PassPowerCalculator2", ProcIdNum)
    End Sub
End Module

' Key 674
Partial Module StringMapper
    ''' <summary>
    ''' Key 674: ProcIdNum = ConstantHashValue(15) + 674 is passed through.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("StringMapper", ProcIdNum)
    End Sub
End Module

' Key 675
Partial Module BlandAltmanSolver
    ''' <summary>
    ''' Key 675: ProcIdNum = ConstantHashValue(15) + 675 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("BlandAltmanSolver", ProcIdNum)
    End Sub
End Module

' Key 676
Partial Module HydraulicCalculator
    ''' <summary>
    ''' Key 676: ProcIdNum = ConstantHashValue(15) + 676 goes to the report as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("HydraulicCalculator", ProcIdNum)
    End Sub
End Module

' Key 677
Partial Module ProfileSolver
    ''' <summary>
    ''' Key 677: ProcIdNum = ConstantHashValue(15) + 677 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ProfileSolver", ProcIdNum)
    End Sub
End Module

' Key 678
Partial Module PricingSolver
    ''' <summary>
    ''' Key 678: ProcIdNum = ConstantHashValue(15) + 678 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PricingSolver", ProcIdNum)
    End Sub
End Module

' Key 679
Partial Module OptionPricer
    ''' <summary>
    ''' Key 679: ProcIdNum = ConstantHashValue(15) + 679 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("OptionPricer", ProcIdNum)
    End Sub
End Module

' Key 680
Partial Module BoundsSolver
    ''' <summary>
    ''' Key 680: ProcIdNum = ConstantHashValue(15) + 680 is passed through unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("BoundsSolver", ProcIdNum)
    End Sub
End Module

' Key 681
Partial Module SeriesSolver
    ''' <summary>
    ''' Key 681: ProcIdNum = ConstantHashValue(15) + 681 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SeriesSolver", ProcIdNum)
    End Sub
End Module

' Key 682
Partial Module OneWayStatsPartB
    ''' <summary>
    ''' Key 682: ProcIdNum = ConstantHashValue(15) + 682 reaches the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("OneWayStatsPartB", ProcIdNum)
    End Sub
End Module

' Key 683
Partial Module OneWayStatsPartC
    ''' <summary>
    ''' Key 683: ProcIdNum = ConstantHashValue(15) + 683 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("OneWayStatsPartC", ProcIdNum)
    End Sub
End Module

' Key 684
Partial Module PowerAnalysis3
    ''' <summary>
    ''' Key 684: ProcIdNum = ConstantHashValue(15) + 684 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerAnalysis3", ProcIdNum)
    End Sub
End Module

' Key 685
Partial Module PowerDetailMath
    ''' <summary>
    ''' Key 685: ProcIdNum = ConstantHashValue(15) + 685 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerDetailMath", ProcIdNum)
    End Sub
End Module

' Key 686
Partial Module SolverMath2
    ''' <summary>
    ''' Key 686: ProcIdNum = ConstantHashValue(15) + 686 is passed through.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SolverMath2", ProcIdNum)
    End Sub
End Module

' Key 687
Partial Module OneWayStatsPartD
    ''' <summary>
    ''' Key 687: ProcIdNum = ConstantHashValue(15) + 687 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("OneWayStatsPartD", ProcIdNum)
    End Sub
End Module

' Key 689
Partial Module PowerFitting
    ''' <summary>
    ''' Key 689: ProcIdNum = ConstantHashValue(15) + 689 goes to the report as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerFitting", ProcIdNum)
    End Sub
End Module

' Key 690
Partial Module OneWayStatsPartA
    ''' <summary>
    ''' Key 690: ProcIdNum = ConstantHashValue(15) + 690 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("OneWayStatsPartA", ProcIdNum)
    End Sub
End Module

' Key 691
Partial Module DetailPowerCalculator
    ''' <summary>
    ''' Key 691: ProcIdNum = ConstantHashValue(15) + 691 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("DetailPowerCalculator", ProcIdNum)
    End Sub
End Module

' Key 692
Partial Module ParameterUpdater
    ''' <summary>
    ''' Key 692: ProcIdNum = ConstantHashValue(15) + 692 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ParameterUpdater", ProcIdNum)
    End Sub
End Module

' Key 693
Partial Module SampleSizeSolver2
    ''' <summary>
    ''' Key 693: ProcIdNum = ConstantHashValue(15) + 693 is passed through unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SampleSizeSolver2", ProcIdNum)
    End Sub
End Module

' Key 694
Partial Module FreedmanPowerSolver
    ''' <summary>
    ''' Key 694: ProcIdNum = ConstantHashValue(15) + 694 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("FreedmanPowerSolver", ProcIdNum)
    End Sub
End Module

' Key 695
Partial Module LogRankPowerCalc3
    ''' <summary>
    ''' Key 695: ProcIdNum = ConstantHashValue(15) + 695 reaches the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("LogRankPowerCalc3", ProcIdNum)
    End Sub
End Module

' Key 696
Partial Module SolverParams
    ''' <summary>
    ''' Key 696: ProcIdNum = ConstantHashValue(15) + 696 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SolverParams", ProcIdNum)
    End Sub
End Module

' Key 697
Partial Module IterationSolver
    ''' <summary>
    ''' Key 697: ProcIdNum = ConstantHashValue(15) + 697 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("IterationSolver", ProcIdNum)
    End Sub
End Module

' Key 698
Partial Module HypothesisReporter
    ''' <summary>
    ''' Key 698: ProcIdNum = ConstantHashValue(15) + 698 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("HypothesisReporter", ProcIdNum)
    End Sub
End Module

' Key 699
Partial Module PanelSolver3
    ''' <summary>
    ''' Key 699: ProcIdNum = ConstantHashValue(15) + 699 is passed through.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PanelSolver3", ProcIdNum)
    End Sub
End Module

' Key 700
Partial Module ShapeSolver2
    ''' <summary>
    ''' Key 700: ProcIdNum = ConstantHashValue(15) + 700 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ShapeSolver2", ProcIdNum)
    End Sub
End Module

' Key 701
Partial Module ControlLimits
    ''' <summary>
    ''' Key 701: ProcIdNum = ConstantHashValue(15) + 701 goes to the report as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ControlLimits", ProcIdNum)
    End Sub
End Module

' Key 702
Partial Module VeciSolver
    ''' <summary>
    ''' Key 702: ProcIdNum = ConstantHashValue(15) + 702 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("VeciSolver", ProcIdNum)
    End Sub
End Module

' Key 703
Partial Module WidthTrialCalculator
    ''' <summary>
    ''' Key 703: ProcIdNum = ConstantHashValue(15) + 703 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("WidthTrialCalculator", ProcIdNum)
    End Sub
End Module

' Key 704
Partial Module PowerReportWriter
    ''' <summary>
    ''' Key 704: ProcIdNum = ConstantHashValue(15) + 704 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerReportWriter", ProcIdNum)
    End Sub
End Module

' Key 705
Partial Module PowerSolver15
    ''' <summary>
    ''' Key 705: ProcIdNum = ConstantHashValue(15) + 705 is passed through unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerSolver15", ProcIdNum)
    End Sub
End Module

' Key 706
Partial Module PassPowerCalculator
    ''' <summary>
    ''' Key 706: ProcIdNum = ConstantHashValue(15) + 706 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PassPowerCalculator", ProcIdNum)
    End Sub
End Module

' Key 707
Partial Module Pass2Calculator
    ''' <summary>
    ''' Key 707: ProcIdNum = ConstantHashValue(15) + 707 reaches the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("Pass2Calculator", ProcIdNum)
    End Sub
End Module

' Key 708
Partial Module PoissonSolver8
    ''' <summary>
    ''' Key 708: ProcIdNum = ConstantHashValue(15) + 708 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PoissonSolver8", ProcIdNum)
    End Sub
End Module

' Key 709
Partial Module Poisson2Solver
    ''' <summary>
    ''' Key 709: ProcIdNum = ConstantHashValue(15) + 709 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("Poisson2Solver", ProcIdNum)
    End Sub
End Module

' Key 710
Partial Module CountDetailSolver
    ''' <summary>
    ''' Key 710: ProcIdNum = ConstantHashValue(15) + 710 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CountDetailSolver", ProcIdNum)
    End Sub
End Module

' Key 711
Partial Module IterationCalculator
    ''' <summary>
    ''' Key 711: ProcIdNum = ConstantHashValue(15) + 711 is passed through.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("IterationCalculator", ProcIdNum)
    End Sub
End Module

' Key 714
Partial Module CountDetailExporter
    ''' <summary>
    ''' Key 714: ProcIdNum = ConstantHashValue(15) + 714 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CountDetailExporter", ProcIdNum)
    End Sub
End Module

' Key 715
Partial Module PowerCalculator14
    ''' <summary>
    ''' Key 715: ProcIdNum = ConstantHashValue(15) + 715 goes to the report as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculator14", ProcIdNum)
    End Sub
End Module

' Key 716
Partial Module PoissonPowerCalculator
    ''' <summary>
    ''' Key 716: ProcIdNum = ConstantHashValue(15) + 716 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PoissonPowerCalculator", ProcIdNum)
    End Sub
End Module

' Key 717
Partial Module PoissonRateSolver
    ''' <summary>
    ''' Key 717: ProcIdNum = ConstantHashValue(15) + 717 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PoissonRateSolver", ProcIdNum)
    End Sub
End Module

' Key 718
Partial Module DetailLoader
    ''' <summary>
    ''' Key 718: ProcIdNum = ConstantHashValue(15) + 718 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("DetailLoader", ProcIdNum)
    End Sub
End Module

' Key 719
Partial Module SigmaPowerCalc
    ''' <summary>
    ''' Key 719: ProcIdNum = ConstantHashValue(15) + 719 is passed through unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SigmaPowerCalc", ProcIdNum)
    End Sub
End Module

' Key 720
Partial Module PowerCalculator30
    ''' <summary>
    ''' Key 720: ProcIdNum = ConstantHashValue(15) + 720 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculator30", ProcIdNum)
    End Sub
End Module

' Key 722
Partial Module PanelPowerCalc
    ''' <summary>
    ''' Key 722: ProcIdNum = ConstantHashValue(15) + 722 reaches the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PanelPowerCalc", ProcIdNum)
    End Sub
End Module

' Key 723
Partial Module OneWayStatistics
    ''' <summary>
    ''' Key 723: ProcIdNum = ConstantHashValue(15) + 723 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("OneWayStatistics", ProcIdNum)
    End Sub
End Module

' Key 724
Partial Module DetailPowerCalc
    ''' <summary>
    ''' Key 724: ProcIdNum = ConstantHashValue(15) + 724 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("DetailPowerCalc", ProcIdNum)
    End Sub
End Module

' Key 726
Partial Module DesignWorkflow
    ''' <summary>
    ''' Key 726: ProcIdNum = ConstantHashValue(15) + 726 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("DesignWorkflow", ProcIdNum)
    End Sub
End Module

' Key 727
Partial Module ShapeParameters
    ''' <summary>
    ''' Key 727: ProcIdNum = ConstantHashValue(15) + 727 is passed through.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ShapeParameters", ProcIdNum)
    End Sub
End Module

' Key 728
Partial Module SectionSolver3
    ''' <summary>
    ''' Key 728: ProcIdNum = ConstantHashValue(15) + 728 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SectionSolver3", ProcIdNum)
    End Sub
End Module

' Key 729
Partial Module SectionCalculator4
    ''' <summary>
    ''' Key 729: ProcIdNum = ConstantHashValue(15) + 729 goes to the report as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SectionCalculator4", ProcIdNum)
    End Sub
End Module

' Key 730
Partial Module GroupSequentialDesigner5
    ''' <summary>
    ''' Key 730: ProcIdNum = ConstantHashValue(15) + 730 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("GroupSequentialDesigner5", ProcIdNum)
    End Sub
End Module

' Key 731
Partial Module CoxPowerCalculator4
    ''' <summary>
    ''' Key 731: ProcIdNum = ConstantHashValue(15) + 731 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CoxPowerCalculator4", ProcIdNum)
    End Sub
End Module

' Key 732
Partial Module CoxPowerMath
    ''' <summary>
    ''' Key 732: ProcIdNum = ConstantHashValue(15) + 732 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CoxPowerMath", ProcIdNum)
    End Sub
End Module

' Key 733
Partial Module CorrPropSolver
    ''' <summary>
    ''' Key 733: ProcIdNum = ConstantHashValue(15) + 733 is passed through unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CorrPropSolver", ProcIdNum)
    End Sub
End Module

' Key 734
Partial Module GroupSeqDesignModule
    ''' <summary>
    ''' Key 734: ProcIdNum = ConstantHashValue(15) + 734 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("GroupSeqDesignModule", ProcIdNum)
    End Sub
End Module

' Key 735
Partial Module PowerSolver11
    ''' <summary>
    ''' Key 735: ProcIdNum = ConstantHashValue(15) + 735 reaches the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerSolver11", ProcIdNum)
    End Sub
End Module

' Key 736
Partial Module GroupSeqDesigner2
    ''' <summary>
    ''' Key 736: ProcIdNum = ConstantHashValue(15) + 736 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("GroupSeqDesigner2", ProcIdNum)
    End Sub
End Module

' Key 737
Partial Module PowerCalc
    ''' <summary>
    ''' Key 737: ProcIdNum = ConstantHashValue(15) + 737 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalc", ProcIdNum)
    End Sub
End Module

' Key 738
Partial Module PanelSolver2
    ''' <summary>
    ''' Key 738: ProcIdNum = ConstantHashValue(15) + 738 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PanelSolver2", ProcIdNum)
    End Sub
End Module

' Key 739
Partial Module SectionCalculator3
    ''' <summary>
    ''' Key 739: ProcIdNum = ConstantHashValue(15) + 739 is passed through.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SectionCalculator3", ProcIdNum)
    End Sub
End Module

' Key 741
Partial Module PowerSampleCalculator2
    ''' <summary>
    ''' Key 741: ProcIdNum = ConstantHashValue(15) + 741 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerSampleCalculator2", ProcIdNum)
    End Sub
End Module

' Key 742
Partial Module PassPowerSolver2
    ''' <summary>
    ''' Key 742: ProcIdNum = ConstantHashValue(15) + 742 goes to the report as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PassPowerSolver2", ProcIdNum)
    End Sub
End Module

' Key 743
Partial Module PowerSolver9
    ''' <summary>
    ''' Key 743: ProcIdNum = ConstantHashValue(15) + 743 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerSolver9", ProcIdNum)
    End Sub
End Module

' Key 744
Partial Module RowCalculator
    ''' <summary>
    ''' Key 744: ProcIdNum = ConstantHashValue(15) + 744 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("RowCalculator", ProcIdNum)
    End Sub
End Module

' Key 745
Partial Module WmwPowerCalculator
    ''' <summary>
    ''' Key 745: ProcIdNum = ConstantHashValue(15) + 745 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("WmwPowerCalculator", ProcIdNum)
    End Sub
End Module

' Key 747
Partial Module BridgeMatrixAdjust
    ''' <summary>
    ''' Key 747: ProcIdNum = ConstantHashValue(15) + 747 is passed through unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("BridgeMatrixAdjust", ProcIdNum)
    End Sub
End Module

' Key 748
Partial Module GroupSequentialDesigner
    ''' <summary>
    ''' Key 748: ProcIdNum = ConstantHashValue(15) + 748 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("GroupSequentialDesigner", ProcIdNum)
    End Sub
End Module

' Key 749
Partial Module BridgeMatrixAltAdjust
    ''' <summary>
    ''' Key 749: ProcIdNum = ConstantHashValue(15) + 749 reaches the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("BridgeMatrixAltAdjust", ProcIdNum)
    End Sub
End Module

' Key 750
Partial Module BridgeSolverOne
    ''' <summary>
    ''' Key 750: ProcIdNum = ConstantHashValue(15) + 750 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("BridgeSolverOne", ProcIdNum)
    End Sub
End Module

' Key 751
Partial Module BridgeSolverTwo
    ''' <summary>
    ''' Key 751: ProcIdNum = ConstantHashValue(15) + 751 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("BridgeSolverTwo", ProcIdNum)
    End Sub
End Module

' Key 752
Partial Module BridgingDetailCalculator
    ''' <summary>
    ''' Key 752: ProcIdNum = ConstantHashValue(15) + 752 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("BridgingDetailCalculator", ProcIdNum)
    End Sub
End Module

' Key 753
Partial Module BridgeSolverThree
    ''' <summary>
    ''' Key 753: ProcIdNum = ConstantHashValue(15) + 753 is passed through.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("BridgeSolverThree", ProcIdNum)
    End Sub
End Module

' Key 755
Partial Module GroupSequentialDesigner2
    ''' <summary>
    ''' Key 755: ProcIdNum = ConstantHashValue(15) + 755 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("GroupSequentialDesigner2", ProcIdNum)
    End Sub
End Module

' Key 757
Partial Module GroupSequentialDesigner3
    ''' <summary>
    ''' Key 757: ProcIdNum = ConstantHashValue(15) + 757 goes to the report as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("GroupSequentialDesigner3", ProcIdNum)
    End Sub
End Module

' Key 765
Partial Module PowerCalculator29
    ''' <summary>
    ''' Key 765: ProcIdNum = ConstantHashValue(15) + 765 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculator29", ProcIdNum)
    End Sub
End Module

' Key 766
Partial Module TrialBoundsOne
    ''' <summary>
    ''' Key 766: ProcIdNum = ConstantHashValue(15) + 766 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("TrialBoundsOne", ProcIdNum)
    End Sub
End Module

' Key 767
Partial Module PowerStepsC
    ''' <summary>
    ''' Key 767: ProcIdNum = ConstantHashValue(15) + 767 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerStepsC", ProcIdNum)
    End Sub
End Module

' Key 768
Partial Module TwoSampleBetaSolver
    ''' <summary>
    ''' Key 768: ProcIdNum = ConstantHashValue(15) + 768 is passed through unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("TwoSampleBetaSolver", ProcIdNum)
    End Sub
End Module

' Key 769
Partial Module PowerStepsB
    ''' <summary>
    ''' Key 769: ProcIdNum = ConstantHashValue(15) + 769 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerStepsB", ProcIdNum)
    End Sub
End Module

' Key 770
Partial Module BetaPowerSolverTwo
    ''' <summary>
    ''' Key 770: ProcIdNum = ConstantHashValue(15) + 770 reaches the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("BetaPowerSolverTwo", ProcIdNum)
    End Sub
End Module

' Key 771
Partial Module PowerStepsA
    ''' <summary>
    ''' Key 771: ProcIdNum = ConstantHashValue(15) + 771 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerStepsA", ProcIdNum)
    End Sub
End Module

' Key 772
Partial Module BetaPowerSolverOne
    ''' <summary>
    ''' Key 772: ProcIdNum = ConstantHashValue(15) + 772 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("BetaPowerSolverOne", ProcIdNum)
    End Sub
End Module

' Key 773
Partial Module TrialBoundsFour
    ''' <summary>
    ''' Key 773: ProcIdNum = ConstantHashValue(15) + 773 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("TrialBoundsFour", ProcIdNum)
    End Sub
End Module

' Key 774
Partial Module TrialBoundsTwo
    ''' <summary>
    ''' Key 774: ProcIdNum = ConstantHashValue(15) + 774 is passed through.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("TrialBoundsTwo", ProcIdNum)
    End Sub
End Module

' Key 775
Partial Module DetailSolver2
    ''' <summary>
    ''' Key 775: ProcIdNum = ConstantHashValue(15) + 775 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("DetailSolver2", ProcIdNum)
    End Sub
End Module

' Key 776
Partial Module ResidualCalculator
    ''' <summary>
    ''' Key 776: ProcIdNum = ConstantHashValue(15) + 776 goes to the report as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ResidualCalculator", ProcIdNum)
    End Sub
End Module

' Key 777
Partial Module PowerSolverFive
    ''' <summary>
    ''' Key 777: ProcIdNum = ConstantHashValue(15) + 777 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerSolverFive", ProcIdNum)
    End Sub
End Module

' Key 778
Partial Module PassOneSolver
    ''' <summary>
    ''' Key 778: ProcIdNum = ConstantHashValue(15) + 778 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PassOneSolver", ProcIdNum)
    End Sub
End Module

' Key 779
Partial Module PowerSolverTwo2
    ''' <summary>
    ''' Key 779: ProcIdNum = ConstantHashValue(15) + 779 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerSolverTwo2", ProcIdNum)
    End Sub
End Module

' Key 780
Partial Module PowerSolverOne2
    ''' <summary>
    ''' Key 780: ProcIdNum = ConstantHashValue(15) + 780 is passed through unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerSolverOne2", ProcIdNum)
    End Sub
End Module

' Key 781
Partial Module PowerSolverFour
    ''' <summary>
    ''' Key 781: ProcIdNum = ConstantHashValue(15) + 781 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerSolverFour", ProcIdNum)
    End Sub
End Module

' Key 782
Partial Module NormalEstimator
    ''' <summary>
    ''' Key 782: ProcIdNum = ConstantHashValue(15) + 782 reaches the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("NormalEstimator", ProcIdNum)
    End Sub
End Module

' Key 783
Partial Module PowerSolverThree2
    ''' <summary>
    ''' Key 783: ProcIdNum = ConstantHashValue(15) + 783 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerSolverThree2", ProcIdNum)
    End Sub
End Module

' Key 784
Partial Module SampleSizeSolver3
    ''' <summary>
    ''' Key 784: ProcIdNum = ConstantHashValue(15) + 784 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SampleSizeSolver3", ProcIdNum)
    End Sub
End Module

' Key 785
Partial Module PowerSolver8
    ''' <summary>
    ''' Key 785: ProcIdNum = ConstantHashValue(15) + 785 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerSolver8", ProcIdNum)
    End Sub
End Module

' Key 786
Partial Module PassTwoCalculator
    ''' <summary>
    ''' Key 786: ProcIdNum = ConstantHashValue(15) + 786 is passed through.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PassTwoCalculator", ProcIdNum)
    End Sub
End Module

' Key 787
Partial Module TrialPowerEvaluator
    ''' <summary>
    ''' Key 787: ProcIdNum = ConstantHashValue(15) + 787 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("TrialPowerEvaluator", ProcIdNum)
    End Sub
End Module

' Key 788
Partial Module PowerRoutinesSetThree
    ''' <summary>
    ''' Key 788: ProcIdNum = ConstantHashValue(15) + 788 goes to the report as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerRoutinesSetThree", ProcIdNum)
    End Sub
End Module

' Key 789
Partial Module AltLogRankPowerCalc
    ''' <summary>
    ''' Key 789: ProcIdNum = ConstantHashValue(15) + 789 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("AltLogRankPowerCalc", ProcIdNum)
    End Sub
End Module

' Key 790
Partial Module TrialBoundsThree
    ''' <summary>
    ''' Key 790: ProcIdNum = ConstantHashValue(15) + 790 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("TrialBoundsThree", ProcIdNum)
    End Sub
End Module

' Key 791
Partial Module LogRankPowerCalc2
    ''' <summary>
    ''' Key 791: ProcIdNum = ConstantHashValue(15) + 791 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("LogRankPowerCalc2", ProcIdNum)
    End Sub
End Module

' Key 792
Partial Module TrialSampleSizes
    ''' <summary>
    ''' Key 792: ProcIdNum = ConstantHashValue(15) + 792 is passed through unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("TrialSampleSizes", ProcIdNum)
    End Sub
End Module

' Key 793
Partial Module PowerRoutinesSetOne
    ''' <summary>
    ''' Key 793: ProcIdNum = ConstantHashValue(15) + 793 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerRoutinesSetOne", ProcIdNum)
    End Sub
End Module

' Key 794
Partial Module PowerRoutinesSetTwo
    ''' <summary>
    ''' Key 794: ProcIdNum = ConstantHashValue(15) + 794 reaches the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerRoutinesSetTwo", ProcIdNum)
    End Sub
End Module

' Key 795
Partial Module SampleSizeCalculator9
    ''' <summary>
    ''' Key 795: ProcIdNum = ConstantHashValue(15) + 795 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SampleSizeCalculator9", ProcIdNum)
    End Sub
End Module

' Key 796
Partial Module DetailExporter
    ''' <summary>
    ''' Key 796: ProcIdNum = ConstantHashValue(15) + 796 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("DetailExporter", ProcIdNum)
    End Sub
End Module

' Key 797
Partial Module DetailExporterLegacy
    ''' <summary>
    ''' Key 797: ProcIdNum = ConstantHashValue(15) + 797 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("DetailExporterLegacy", ProcIdNum)
    End Sub
End Module

' Key 798
Partial Module BaDetailAdjust
    ''' <summary>
    ''' Key 798: ProcIdNum = ConstantHashValue(15) + 798 is passed through.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("BaDetailAdjust", ProcIdNum)
    End Sub
End Module

' Key 799
Partial Module DetailExporterAlt
    ''' <summary>
    ''' Key 799: ProcIdNum = ConstantHashValue(15) + 799 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("DetailExporterAlt", ProcIdNum)
    End Sub
End Module

' Key 800
Partial Module PowerSolver7
    ''' <summary>
    ''' Key 800: ProcIdNum = ConstantHashValue(15) + 800 goes to the report as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerSolver7", ProcIdNum)
    End Sub
End Module

' Key 801
Partial Module TrialStateMapper
    ''' <summary>
    ''' Key 801: ProcIdNum = ConstantHashValue(15) + 801 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("TrialStateMapper", ProcIdNum)
    End Sub
End Module

' Key 802
Partial Module PowerCalculator28
    ''' <summary>
    ''' Key 802: ProcIdNum = ConstantHashValue(15) + 802 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculator28", ProcIdNum)
    End Sub
End Module

' Key 803
Partial Module PowerCalculations14
    ''' <summary>
    ''' Key 803: ProcIdNum = ConstantHashValue(15) + 803 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculations14", ProcIdNum)
    End Sub
End Module

' Key 804
Partial Module PowerSolver6
    ''' <summary>
    ''' Key 804: ProcIdNum = ConstantHashValue(15) + 804 is passed through unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerSolver6", ProcIdNum)
    End Sub
End Module

' Key 805
Partial Module ResultWriter
    ''' <summary>
    ''' Key 805: ProcIdNum = ConstantHashValue(15) + 805 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ResultWriter", ProcIdNum)
    End Sub
End Module

' Key 806
Partial Module PowerSearchOne2
    ''' <summary>
    ''' Key 806: ProcIdNum = ConstantHashValue(15) + 806 reaches the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerSearchOne2", ProcIdNum)
    End Sub
End Module

' Key 807
Partial Module PowerSearchTwo2
    ''' <summary>
    ''' Key 807: ProcIdNum = ConstantHashValue(15) + 807 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerSearchTwo2", ProcIdNum)
    End Sub
End Module

' Key 808
Partial Module PowerSearchThree
    ''' <summary>
    ''' Key 808: ProcIdNum = ConstantHashValue(15) + 808 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerSearchThree", ProcIdNum)
    End Sub
End Module

' Key 809
Partial Module DetailSolver
    ''' <summary>
    ''' Key 809: ProcIdNum = ConstantHashValue(15) + 809 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("DetailSolver", ProcIdNum)
    End Sub
End Module

' Key 810
Partial Module PowerSearchTwo
    ''' <summary>
    ''' Key 810: ProcIdNum = ConstantHashValue(15) + 810 is passed through.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerSearchTwo", ProcIdNum)
    End Sub
End Module

' Key 811
Partial Module PowerSolverOne
    ''' <summary>
    ''' Key 811: ProcIdNum = ConstantHashValue(15) + 811 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerSolverOne", ProcIdNum)
    End Sub
End Module

' Key 812
Partial Module PowerSolverThree
    ''' <summary>
    ''' Key 812: ProcIdNum = ConstantHashValue(15) + 812 goes to the report as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerSolverThree", ProcIdNum)
    End Sub
End Module

' Key 813
Partial Module PowerSearchOne
    ''' <summary>
    ''' Key 813: ProcIdNum = ConstantHashValue(15) + 813 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerSearchOne", ProcIdNum)
    End Sub
End Module

' Key 814
Partial Module PowerSolverTwo
    ''' <summary>
    ''' Key 814: ProcIdNum = ConstantHashValue(15) + 814 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerSolverTwo", ProcIdNum)
    End Sub
End Module

' Key 815
Partial Module AdjustmentSteps
    ''' <summary>
    ''' Key 815: ProcIdNum = ConstantHashValue(15) + 815 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("AdjustmentSteps", ProcIdNum)
    End Sub
End Module

' Key 816
Partial Module PowerMath2
    ''' <summary>
    ''' Key 816: ProcIdNum = ConstantHashValue(15) + 816 is passed through unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerMath2", ProcIdNum)
    End Sub
End Module

' Key 817
Partial Module PoissonSolver7
    ''' <summary>
    ''' Key 817: ProcIdNum = ConstantHashValue(15) + 817 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PoissonSolver7", ProcIdNum)
    End Sub
End Module

' Key 818
Partial Module PowerSolver10
    ''' <summary>
    ''' Key 818: ProcIdNum = ConstantHashValue(15) + 818 reaches the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerSolver10", ProcIdNum)
    End Sub
End Module

' Key 820
Partial Module PowerSetBuilder
    ''' <summary>
    ''' Key 820: ProcIdNum = ConstantHashValue(15) + 820 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerSetBuilder", ProcIdNum)
    End Sub
End Module

' Key 821
Partial Module PowerFunctions4
    ''' <summary>
    ''' Key 821: ProcIdNum = ConstantHashValue(15) + 821 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerFunctions4", ProcIdNum)
    End Sub
End Module

' Key 822
Partial Module PowerCalculator15
    ''' <summary>
    ''' Key 822: ProcIdNum = ConstantHashValue(15) + 822 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculator15", ProcIdNum)
    End Sub
End Module

' Key 824
Partial Module PowerFunctions2
    ''' <summary>
    ''' Key 824: ProcIdNum = ConstantHashValue(15) + 824 is passed through.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerFunctions2", ProcIdNum)
    End Sub
End Module

' Key 825
Partial Module PowerCalculations6
    ''' <summary>
    ''' Key 825: ProcIdNum = ConstantHashValue(15) + 825 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculations6", ProcIdNum)
    End Sub
End Module

' Key 826
Partial Module PowerCalculator27
    ''' <summary>
    ''' Key 826: ProcIdNum = ConstantHashValue(15) + 826 goes to the report as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculator27", ProcIdNum)
    End Sub
End Module

' Key 827
Partial Module PowerCalculations13
    ''' <summary>
    ''' Key 827: ProcIdNum = ConstantHashValue(15) + 827 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculations13", ProcIdNum)
    End Sub
End Module

' Key 828
Partial Module PowerCalculator26
    ''' <summary>
    ''' Key 828: ProcIdNum = ConstantHashValue(15) + 828 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculator26", ProcIdNum)
    End Sub
End Module

' Key 829
Partial Module PowerUtilities
    ''' <summary>
    ''' Key 829: ProcIdNum = ConstantHashValue(15) + 829 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerUtilities", ProcIdNum)
    End Sub
End Module

' Key 830
Partial Module PowerCalculations11
    ''' <summary>
    ''' Key 830: ProcIdNum = ConstantHashValue(15) + 830 is passed through unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculations11", ProcIdNum)
    End Sub
End Module

' Key 831
Partial Module PowerCalculations12
    ''' <summary>
    ''' Key 831: ProcIdNum = ConstantHashValue(15) + 831 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculations12", ProcIdNum)
    End Sub
End Module

' Key 832
Partial Module PowerCalculator16
    ''' <summary>
    ''' Key 832: ProcIdNum = ConstantHashValue(15) + 832 reaches the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculator16", ProcIdNum)
    End Sub
End Module

' Key 833
Partial Module PowerSampleSizeCalc
    ''' <summary>
    ''' Key 833: ProcIdNum = ConstantHashValue(15) + 833 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerSampleSizeCalc", ProcIdNum)
    End Sub
End Module

' Key 834
Partial Module PowerReports
    ''' <summary>
    ''' Key 834: ProcIdNum = ConstantHashValue(15) + 834 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerReports", ProcIdNum)
    End Sub
End Module

' Key 836
Partial Module SampleSizeHelpers
    ''' <summary>
    ''' Key 836: ProcIdNum = ConstantHashValue(15) + 836 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SampleSizeHelpers", ProcIdNum)
    End Sub
End Module

' Key 837
Partial Module PowerGroupCalc
    ''' <summary>
    ''' Key 837: ProcIdNum = ConstantHashValue(15) + 837 is passed through.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerGroupCalc", ProcIdNum)
    End Sub
End Module

' Key 838
Partial Module PowerMath
    ''' <summary>
    ''' Key 838: ProcIdNum = ConstantHashValue(15) + 838 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerMath", ProcIdNum)
    End Sub
End Module

' Key 840
Partial Module PowerHelpers
    ''' <summary>
    ''' Key 840: ProcIdNum = ConstantHashValue(15) + 840 goes to the report as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerHelpers", ProcIdNum)
    End Sub
End Module

' Key 841
Partial Module PowerRangeCalculator
    ''' <summary>
    ''' Key 841: ProcIdNum = ConstantHashValue(15) + 841 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerRangeCalculator", ProcIdNum)
    End Sub
End Module

' Key 842
Partial Module PowerCalculator23
    ''' <summary>
    ''' Key 842: ProcIdNum = ConstantHashValue(15) + 842 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculator23", ProcIdNum)
    End Sub
End Module

' Key 843
Partial Module PowerCalculator24
    ''' <summary>
    ''' Key 843: ProcIdNum = ConstantHashValue(15) + 843 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculator24", ProcIdNum)
    End Sub
End Module

' Key 844
Partial Module PowerCalculator25
    ''' <summary>
    ''' Key 844: ProcIdNum = ConstantHashValue(15) + 844 is passed through unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculator25", ProcIdNum)
    End Sub
End Module

' Key 845
Partial Module PowerCalculatorAlt
    ''' <summary>
    ''' Key 845: ProcIdNum = ConstantHashValue(15) + 845 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculatorAlt", ProcIdNum)
    End Sub
End Module

' Key 850
Partial Module CurveSettingsLoader
    ''' <summary>
    ''' Key 850: ProcIdNum = ConstantHashValue(15) + 850 reaches the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CurveSettingsLoader", ProcIdNum)
    End Sub
End Module

' Key 851
Partial Module SampleCurveLoader
    ''' <summary>
    ''' Key 851: ProcIdNum = ConstantHashValue(15) + 851 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SampleCurveLoader", ProcIdNum)
    End Sub
End Module

' Key 854
Partial Module AucPowerCalc
    ''' <summary>
    ''' Key 854: ProcIdNum = ConstantHashValue(15) + 854 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("AucPowerCalc", ProcIdNum)
    End Sub
End Module

' Key 855
Partial Module PowerSolver3
    ''' <summary>
    ''' Key 855: ProcIdNum = ConstantHashValue(15) + 855 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerSolver3", ProcIdNum)
    End Sub
End Module

' Key 857
Partial Module WinRatioPowerCalculator
    ''' <summary>
    ''' Key 857: ProcIdNum = ConstantHashValue(15) + 857 is passed through.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("WinRatioPowerCalculator", ProcIdNum)
    End Sub
End Module

' Key 858
Partial Module PowerCalculator18
    ''' <summary>
    ''' Key 858: ProcIdNum = ConstantHashValue(15) + 858 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculator18", ProcIdNum)
    End Sub
End Module

' Key 859
Partial Module PowerCalculations9
    ''' <summary>
    ''' Key 859: ProcIdNum = ConstantHashValue(15) + 859 goes to the report as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculations9", ProcIdNum)
    End Sub
End Module

' Key 860
Partial Module GroupPowerHelpers
    ''' <summary>
    ''' Key 860: ProcIdNum = ConstantHashValue(15) + 860 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("GroupPowerHelpers", ProcIdNum)
    End Sub
End Module

' Key 861
Partial Module PowerSampleCalculator
    ''' <summary>
    ''' Key 861: ProcIdNum = ConstantHashValue(15) + 861 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerSampleCalculator", ProcIdNum)
    End Sub
End Module

' Key 862
Partial Module PowerAnalysisHelpers
    ''' <summary>
    ''' Key 862: ProcIdNum = ConstantHashValue(15) + 862 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerAnalysisHelpers", ProcIdNum)
    End Sub
End Module

' Key 863
Partial Module PowerCalculator19
    ''' <summary>
    ''' Key 863: ProcIdNum = ConstantHashValue(15) + 863 is passed through unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculator19", ProcIdNum)
    End Sub
End Module

' Key 864
Partial Module PowerCalculator17
    ''' <summary>
    ''' Key 864: ProcIdNum = ConstantHashValue(15) + 864 is forwarded with the name literal. Keys
    ''' 865 and 866 belong to modules earlier in the file.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculator17", ProcIdNum)
    End Sub
End Module

' Key 867
Partial Module PowerCalculations8
    ''' <summary>
    ''' Key 867: ProcIdNum = ConstantHashValue(15) + 867 reaches the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculations8", ProcIdNum)
    End Sub
End Module

' Key 868
Partial Module PowerFunctions3
    ''' <summary>
    ''' Key 868: ProcIdNum = ConstantHashValue(15) + 868 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerFunctions3", ProcIdNum)
    End Sub
End Module

' Key 869
Partial Module PowerCalculations10
    ''' <summary>
    ''' Key 869: ProcIdNum = ConstantHashValue(15) + 869 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculations10", ProcIdNum)
    End Sub
End Module

' Key 870
Partial Module PowerCalculator20
    ''' <summary>
    ''' Key 870: ProcIdNum = ConstantHashValue(15) + 870 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculator20", ProcIdNum)
    End Sub
End Module

' Key 872
Partial Module PowerCalculator22
    ''' <summary>
    ''' Key 872: ProcIdNum = ConstantHashValue(15) + 872 is passed through.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculator22", ProcIdNum)
    End Sub
End Module

' Key 873
Partial Module LogRankPowerCalc
    ''' <summary>
    ''' Key 873: ProcIdNum = ConstantHashValue(15) + 873 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("LogRankPowerCalc", ProcIdNum)
    End Sub
End Module

' Key 874
Partial Module CoxPowerCalculator2
    ''' <summary>
    ''' Key 874: ProcIdNum = ConstantHashValue(15) + 874 goes to the report as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CoxPowerCalculator2", ProcIdNum)
    End Sub
End Module

' Key 875
Partial Module CoxPowerAltCalculator
    ''' <summary>
    ''' Key 875: ProcIdNum = ConstantHashValue(15) + 875 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CoxPowerAltCalculator", ProcIdNum)
    End Sub
End Module

' Key 876
Partial Module CoxPowerCalc
    ''' <summary>
    ''' Key 876: ProcIdNum = ConstantHashValue(15) + 876 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CoxPowerCalc", ProcIdNum)
    End Sub
End Module

' Key 877
Partial Module RegressionPowerCalc
    ''' <summary>
    ''' Key 877: ProcIdNum = ConstantHashValue(15) + 877 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("RegressionPowerCalc", ProcIdNum)
    End Sub
End Module

' Key 878
Partial Module SampleSizeCalculator8
    ''' <summary>
    ''' Key 878: ProcIdNum = ConstantHashValue(15) + 878 is passed through unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SampleSizeCalculator8", ProcIdNum)
    End Sub
End Module

' Key 879
Partial Module PowerCalculations7
    ''' <summary>
    ''' Key 879: ProcIdNum = ConstantHashValue(15) + 879 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculations7", ProcIdNum)
    End Sub
End Module

' Key 880
Partial Module SampleSizeCalculator7
    ''' <summary>
    ''' Key 880: ProcIdNum = ConstantHashValue(15) + 880 reaches the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SampleSizeCalculator7", ProcIdNum)
    End Sub
End Module

' Key 881
Partial Module CoxRegCalculator
    ''' <summary>
    ''' Key 881: ProcIdNum = ConstantHashValue(15) + 881 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CoxRegCalculator", ProcIdNum)
    End Sub
End Module

' Key 882
Partial Module ProportionPowerSolver
    ''' <summary>
    ''' Key 882: ProcIdNum = ConstantHashValue(15) + 882 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ProportionPowerSolver", ProcIdNum)
    End Sub
End Module

' Key 883
Partial Module OddsPowerSolver
    ''' <summary>
    ''' Key 883: ProcIdNum = ConstantHashValue(15) + 883 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("OddsPowerSolver", ProcIdNum)
    End Sub
End Module

' Key 884
Partial Module HeteroPowerCalculator
    ''' <summary>
    ''' Key 884: ProcIdNum = ConstantHashValue(15) + 884 is passed through.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("HeteroPowerCalculator", ProcIdNum)
    End Sub
End Module

' Key 885
Partial Module CoxPowerCalculator3
    ''' <summary>
    ''' Key 885: ProcIdNum = ConstantHashValue(15) + 885 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CoxPowerCalculator3", ProcIdNum)
    End Sub
End Module

' Key 886
Partial Module LogRankPowerCalculator5
    ''' <summary>
    ''' Key 886: ProcIdNum = ConstantHashValue(15) + 886 goes to the report as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("LogRankPowerCalculator5", ProcIdNum)
    End Sub
End Module

' Key 887
Partial Module CoxRegressionHelpers
    ''' <summary>
    ''' Key 887: ProcIdNum = ConstantHashValue(15) + 887 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CoxRegressionHelpers", ProcIdNum)
    End Sub
End Module

' Key 888
Partial Module ArmParameterReader
    ''' <summary>
    ''' Key 888: ProcIdNum = ConstantHashValue(15) + 888 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ArmParameterReader", ProcIdNum)
    End Sub
End Module

' Key 889
Partial Module CoxPowerSolver
    ''' <summary>
    ''' Key 889: ProcIdNum = ConstantHashValue(15) + 889 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CoxPowerSolver", ProcIdNum)
    End Sub
End Module

' Key 890
Partial Module RhoPowerSolver
    ''' <summary>
    ''' Key 890: ProcIdNum = ConstantHashValue(15) + 890 is passed through unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("RhoPowerSolver", ProcIdNum)
    End Sub
End Module

' Key 891
Partial Module CoxPowerWorkflow
    ''' <summary>
    ''' Key 891: ProcIdNum = ConstantHashValue(15) + 891 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CoxPowerWorkflow", ProcIdNum)
    End Sub
End Module

' Key 892
Partial Module CoxPowerWorkflowAlt
    ''' <summary>
    ''' Key 892: ProcIdNum = ConstantHashValue(15) + 892 reaches the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CoxPowerWorkflowAlt", ProcIdNum)
    End Sub
End Module

' Key 893
Partial Module SolverTrialA
    ''' <summary>
    ''' Key 893: ProcIdNum = ConstantHashValue(15) + 893 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SolverTrialA", ProcIdNum)
    End Sub
End Module

' Key 894
Partial Module CoxParameterLoader
    ''' <summary>
    ''' Key 894: ProcIdNum = ConstantHashValue(15) + 894 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CoxParameterLoader", ProcIdNum)
    End Sub
End Module

' Key 895
Partial Module SolverTrialB
    ''' <summary>
    ''' Key 895: ProcIdNum = ConstantHashValue(15) + 895 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SolverTrialB", ProcIdNum)
    End Sub
End Module

' Key 896
Partial Module CoxParameterLoaderAlt
    ''' <summary>
    ''' Key 896: ProcIdNum = ConstantHashValue(15) + 896 is passed through.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CoxParameterLoaderAlt", ProcIdNum)
    End Sub
End Module

' Key 897
Partial Module BoundCalculator2
    ''' <summary>
    ''' Key 897: ProcIdNum = ConstantHashValue(15) + 897 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("BoundCalculator2", ProcIdNum)
    End Sub
End Module

' Key 898
Partial Module ClusterPowerCalc
    ''' <summary>
    ''' Key 898: ProcIdNum = ConstantHashValue(15) + 898 goes to the report as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ClusterPowerCalc", ProcIdNum)
    End Sub
End Module

' Key 899
Partial Module ConditionalPowerCalculator
    ''' <summary>
    ''' Key 899: ProcIdNum = ConstantHashValue(15) + 899 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ConditionalPowerCalculator", ProcIdNum)
    End Sub
End Module

' Key 900
Partial Module ClusterSampleSize
    ''' <summary>
    ''' Key 900: ProcIdNum = ConstantHashValue(15) + 900 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ClusterSampleSize", ProcIdNum)
    End Sub
End Module

' Key 901
Partial Module ClusterPowerCalc2
    ''' <summary>
    ''' Key 901: ProcIdNum = ConstantHashValue(15) + 901 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ClusterPowerCalc2", ProcIdNum)
    End Sub
End Module

' Key 902
Partial Module ClusterDesignCalc
    ''' <summary>
    ''' Key 902: ProcIdNum = ConstantHashValue(15) + 902 is passed through unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ClusterDesignCalc", ProcIdNum)
    End Sub
End Module

' Key 903
Partial Module SampleSizeMath3
    ''' <summary>
    ''' Key 903: ProcIdNum = ConstantHashValue(15) + 903 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SampleSizeMath3", ProcIdNum)
    End Sub
End Module

' Key 904
Partial Module ClusterPowerMath
    ''' <summary>
    ''' Key 904: ProcIdNum = ConstantHashValue(15) + 904 reaches the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ClusterPowerMath", ProcIdNum)
    End Sub
End Module

' Key 905
Partial Module ClusterPowerCalcSplit
    ''' <summary>
    ''' Key 905: ProcIdNum = ConstantHashValue(15) + 905 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ClusterPowerCalcSplit", ProcIdNum)
    End Sub
End Module

' Key 906
Partial Module MixPowerCalc
    ''' <summary>
    ''' Key 906: ProcIdNum = ConstantHashValue(15) + 906 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("MixPowerCalc", ProcIdNum)
    End Sub
End Module

' Key 907
Partial Module P2PowerCalculator
    ''' <summary>
    ''' Key 907: ProcIdNum = ConstantHashValue(15) + 907 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("P2PowerCalculator", ProcIdNum)
    End Sub
End Module

' Key 909
Partial Module SampleSizeFunctions
    ''' <summary>
    ''' Key 909: ProcIdNum = ConstantHashValue(15) + 909 is passed through.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SampleSizeFunctions", ProcIdNum)
    End Sub
End Module

' Key 910
Partial Module PowerSolver4
    ''' <summary>
    ''' Key 910: ProcIdNum = ConstantHashValue(15) + 910 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerSolver4", ProcIdNum)
    End Sub
End Module

' Key 911
Partial Module SampleSizeCalculator5
    ''' <summary>
    ''' Key 911: ProcIdNum = ConstantHashValue(15) + 911 goes to the report as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SampleSizeCalculator5", ProcIdNum)
    End Sub
End Module

' Key 912
Partial Module LogRankSampleSizeCalculator
    ''' <summary>
    ''' Key 912: ProcIdNum = ConstantHashValue(15) + 912 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("LogRankSampleSizeCalculator", ProcIdNum)
    End Sub
End Module

' Key 913
Partial Module LogRankPowerCalculator
    ''' <summary>
    ''' Key 913: ProcIdNum = ConstantHashValue(15) + 913 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("LogRankPowerCalculator", ProcIdNum)
    End Sub
End Module

' Keys 914, 917
Partial Module PowerCalculator11
    ''' <summary>
    ''' Two non-adjacent ids share this Run: ConstantHashValue(15) + 914 and + 917. Keys 915 and 916
    ''' go to the two modules that follow. The forwarded id shows which of the two arrived.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalculator11", ProcIdNum)
    End Sub
End Module

' Key 915
Partial Module PowerCalcTwo
    ''' <summary>
    ''' Key 915: ProcIdNum = ConstantHashValue(15) + 915 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalcTwo", ProcIdNum)
    End Sub
End Module

' Key 916
Partial Module PowerCalcOne
    ''' <summary>
    ''' Key 916: ProcIdNum = ConstantHashValue(15) + 916 is passed through unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PowerCalcOne", ProcIdNum)
    End Sub
End Module

' Key 918
Partial Module DetailMath
    ''' <summary>
    ''' Key 918: ProcIdNum = ConstantHashValue(15) + 918 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("DetailMath", ProcIdNum)
    End Sub
End Module

' Key 919
Partial Module CorrelationSolver
    ''' <summary>
    ''' Key 919: ProcIdNum = ConstantHashValue(15) + 919 reaches the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CorrelationSolver", ProcIdNum)
    End Sub
End Module

' Key 920
Partial Module ExtraPowerCalc
    ''' <summary>
    ''' Key 920: ProcIdNum = ConstantHashValue(15) + 920 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ExtraPowerCalc", ProcIdNum)
    End Sub
End Module

' Key 921
Partial Module SampleSizeCalculator
    ''' <summary>
    ''' Key 921: ProcIdNum = ConstantHashValue(15) + 921 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SampleSizeCalculator", ProcIdNum)
    End Sub
End Module

' Key 922
Partial Module SampleSizeMath
    ''' <summary>
    ''' Key 922: ProcIdNum = ConstantHashValue(15) + 922 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SampleSizeMath", ProcIdNum)
    End Sub
End Module

' Key 923
Partial Module SampleSizeMath2
    ''' <summary>
    ''' Key 923: ProcIdNum = ConstantHashValue(15) + 923 is passed through.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SampleSizeMath2", ProcIdNum)
    End Sub
End Module

' Key 924
Partial Module PipeSolver
    ''' <summary>
    ''' Key 924: ProcIdNum = ConstantHashValue(15) + 924 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("PipeSolver", ProcIdNum)
    End Sub
End Module

' Key 925
Partial Module TrialPowerCalculator2
    ''' <summary>
    ''' Key 925: ProcIdNum = ConstantHashValue(15) + 925 goes to the report as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("TrialPowerCalculator2", ProcIdNum)
    End Sub
End Module

' Key 926
Partial Module CrMatchPairSolver
    ''' <summary>
    ''' Key 926: ProcIdNum = ConstantHashValue(15) + 926 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CrMatchPairSolver", ProcIdNum)
    End Sub
End Module

' Key 927
Partial Module ClusterTrialPlanner
    ''' <summary>
    ''' Key 927: ProcIdNum = ConstantHashValue(15) + 927 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ClusterTrialPlanner", ProcIdNum)
    End Sub
End Module

' Key 928
Partial Module TrialPower
    ''' <summary>
    ''' Key 928: ProcIdNum = ConstantHashValue(15) + 928 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("TrialPower", ProcIdNum)
    End Sub
End Module

' Key 929
Partial Module SccsDetailReport
    ''' <summary>
    ''' Key 929: ProcIdNum = ConstantHashValue(15) + 929 is passed through unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SccsDetailReport", ProcIdNum)
    End Sub
End Module

' Key 930
Partial Module RelIncAgeReport
    ''' <summary>
    ''' Key 930: ProcIdNum = ConstantHashValue(15) + 930 is forwarded with the module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("RelIncAgeReport", ProcIdNum)
    End Sub
End Module

' Key 931
Partial Module SampleSizeStepC
    ''' <summary>
    ''' Key 931: ProcIdNum = ConstantHashValue(15) + 931 reaches the report unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SampleSizeStepC", ProcIdNum)
    End Sub
End Module

' Key 932
Partial Module CountDetailWriter
    ''' <summary>
    ''' Key 932: ProcIdNum = ConstantHashValue(15) + 932 is forwarded as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("CountDetailWriter", ProcIdNum)
    End Sub
End Module

' Key 933
Partial Module SampleSizeStepB
    ''' <summary>
    ''' Key 933: ProcIdNum = ConstantHashValue(15) + 933 is handed on unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SampleSizeStepB", ProcIdNum)
    End Sub
End Module

' Key 934
Partial Module SampleSizeStepA
    ''' <summary>
    ''' Key 934: ProcIdNum = ConstantHashValue(15) + 934 is forwarded with the name literal.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SampleSizeStepA", ProcIdNum)
    End Sub
End Module

' Key 935
Partial Module ResultWriter2
    ''' <summary>
    ''' Key 935: ProcIdNum = ConstantHashValue(15) + 935 is passed through.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("ResultWriter2", ProcIdNum)
    End Sub
End Module

' Key 936
Partial Module BoundsCalculator
    ''' <summary>
    ''' Key 936: ProcIdNum = ConstantHashValue(15) + 936 is forwarded unchanged.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("BoundsCalculator", ProcIdNum)
    End Sub
End Module

' Key 937
Partial Module StrataBounds
    ''' <summary>
    ''' Key 937: ProcIdNum = ConstantHashValue(15) + 937 goes to the report as received.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("StrataBounds", ProcIdNum)
    End Sub
End Module

' Key 938
Partial Module SurvivalPowerSolver
    ''' <summary>
    ''' Key 938 is the highest key listed here, so ProcIdNum = ConstantHashValue(15) + 938 is the
    ''' largest id any piece in this list serves. Like every other piece, Run forwards it unchanged
    ''' with its module name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ProcedureDispatch.ReportNotAvailable("SurvivalPowerSolver", ProcIdNum)
    End Sub
End Module
