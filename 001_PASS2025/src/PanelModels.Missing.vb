Partial Module PanelModels

    Partial Structure ContingencyData
        ' LimitCalculator's names: PA .. PD are the four cell proportions (P11, P12, P21, P22), Q1 the first
        ' column share N1 / N beside the first row share P1 (P2), PDiff and PRatio the difference and ratio of
        ' the two (RiskDiff, RiskRatio). CountA .. CountD are the copies of A .. D that FillDerivedFields takes
        ' once, guarded by DerivedState.
        Public Property PA As Double
            Get
                Return P11
            End Get
            Set(value As Double)
                P11 = value
            End Set
        End Property

        Public Property PB As Double
            Get
                Return P12
            End Get
            Set(value As Double)
                P12 = value
            End Set
        End Property

        Public Property PC As Double
            Get
                Return P21
            End Get
            Set(value As Double)
                P21 = value
            End Set
        End Property

        Public Property PD As Double
            Get
                Return P22
            End Get
            Set(value As Double)
                P22 = value
            End Set
        End Property

        Public Property Q1 As Double
            Get
                Return P2
            End Get
            Set(value As Double)
                P2 = value
            End Set
        End Property

        Public Property PDiff As Double
            Get
                Return RiskDiff
            End Get
            Set(value As Double)
                RiskDiff = value
            End Set
        End Property

        Public Property PRatio As Double
            Get
                Return RiskRatio
            End Get
            Set(value As Double)
                RiskRatio = value
            End Set
        End Property

        Public CountA As Double
        Public CountB As Double
        Public CountC As Double
        Public CountD As Double
        Public DerivedState As Integer
    End Structure

    Partial Structure EstimateBlock
        ' The 2x2 estimate record (FTest) of the proportion routines. Its four cell counts are set as aszb .. asze
        ' (WidthTrialCalculator), var1, var2, varr, vars (ControlLimits) or Success1, Failure1, Success2, Failure2
        ' (PassCalculator); var1 and var2 already reach Var1 and Var2, so the first two cells live there.
        ' VeciSolver calls the cells CellA .. CellD. aszf is the two-sided alpha given to
        ' ConfidenceLimitCalc.ComputeStratumEstimates. Method codes 0, 1, 2, 15 and 8 leave their limits in aszw,
        ' aszx, aszy, aszz and ataa; VeciSolver names them by the code (Limits0, Limits1, Limits2, Limits15,
        ' Limits8), so codes 1 and 2 are Limits1 and Limits2 and codes 0, 15 and 8 take Limits3 .. Limits5. Code 12
        ' leaves its upper and lower limit in atai and ataj (UCL and LCL in ControlLimits, Upper12 and Lower12 in
        ' VeciSolver).
        Public Property aszb As Double
            Get
                Return Var1
            End Get
            Set(value As Double)
                Var1 = value
            End Set
        End Property

        Public Property Success1 As Double
            Get
                Return Var1
            End Get
            Set(value As Double)
                Var1 = value
            End Set
        End Property

        Public Property aszc As Double
            Get
                Return Var2
            End Get
            Set(value As Double)
                Var2 = value
            End Set
        End Property

        Public Property Failure1 As Double
            Get
                Return Var2
            End Get
            Set(value As Double)
                Var2 = value
            End Set
        End Property

        Public Property aszd As Double
            Get
                Return varr
            End Get
            Set(value As Double)
                varr = value
            End Set
        End Property

        Public Property Success2 As Double
            Get
                Return varr
            End Get
            Set(value As Double)
                varr = value
            End Set
        End Property

        Public Property asze As Double
            Get
                Return vars
            End Get
            Set(value As Double)
                vars = value
            End Set
        End Property

        Public Property Failure2 As Double
            Get
                Return vars
            End Get
            Set(value As Double)
                vars = value
            End Set
        End Property

        Public Property aszf As Double
            Get
                Return Alpha
            End Get
            Set(value As Double)
                Alpha = value
            End Set
        End Property

        Public Property aszw As StatModels.ConLimType
            Get
                Return Limits3
            End Get
            Set(value As StatModels.ConLimType)
                Limits3 = value
            End Set
        End Property

        Public Property aszx As StatModels.ConLimType
            Get
                Return Limits1
            End Get
            Set(value As StatModels.ConLimType)
                Limits1 = value
            End Set
        End Property

        Public Property aszy As StatModels.ConLimType
            Get
                Return Limits2
            End Get
            Set(value As StatModels.ConLimType)
                Limits2 = value
            End Set
        End Property

        Public Property aszz As StatModels.ConLimType
            Get
                Return Limits4
            End Get
            Set(value As StatModels.ConLimType)
                Limits4 = value
            End Set
        End Property

        Public Property ataa As StatModels.ConLimType
            Get
                Return Limits5
            End Get
            Set(value As StatModels.ConLimType)
                Limits5 = value
            End Set
        End Property

        Public Property atai As Double
            Get
                Return Upper
            End Get
            Set(value As Double)
                Upper = value
            End Set
        End Property

        Public Property UCL As Double
            Get
                Return Upper
            End Get
            Set(value As Double)
                Upper = value
            End Set
        End Property

        Public Property ataj As Double
            Get
                Return Lower
            End Get
            Set(value As Double)
                Lower = value
            End Set
        End Property

        Public Property LCL As Double
            Get
                Return Lower
            End Get
            Set(value As Double)
                Lower = value
            End Set
        End Property

        Public Property CellA As Double
            Get
                Return Var1
            End Get
            Set(value As Double)
                Var1 = value
            End Set
        End Property

        Public Property CellB As Double
            Get
                Return Var2
            End Get
            Set(value As Double)
                Var2 = value
            End Set
        End Property

        Public Property CellC As Double
            Get
                Return varr
            End Get
            Set(value As Double)
                varr = value
            End Set
        End Property

        Public Property CellD As Double
            Get
                Return vars
            End Get
            Set(value As Double)
                vars = value
            End Set
        End Property

        Public Property Limits0 As StatModels.ConLimType
            Get
                Return Limits3
            End Get
            Set(value As StatModels.ConLimType)
                Limits3 = value
            End Set
        End Property

        Public Property Limits15 As StatModels.ConLimType
            Get
                Return Limits4
            End Get
            Set(value As StatModels.ConLimType)
                Limits4 = value
            End Set
        End Property

        Public Property Limits8 As StatModels.ConLimType
            Get
                Return Limits5
            End Get
            Set(value As StatModels.ConLimType)
                Limits5 = value
            End Set
        End Property

        Public Property Upper12 As Double
            Get
                Return Upper
            End Get
            Set(value As Double)
                Upper = value
            End Set
        End Property

        Public Property Lower12 As Double
            Get
                Return Lower
            End Get
            Set(value As Double)
                Lower = value
            End Set
        End Property

        Public varr As Double
        Public vars As Double
        ' Filled by ResultLoader.ComputeEstimates for PassCalculator: an error code (1 = failed) and the
        ' statistic for each rejection region (upper, lower, both).
        Public ErrorCode As Integer
        Public Statistic1 As Double
        Public Statistic2 As Double
        Public StatisticBoth As Double
    End Structure

End Module
