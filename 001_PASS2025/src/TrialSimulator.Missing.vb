Option Strict Off
Option Explicit On

Partial Module TrialSimulator

    Partial Public Structure SimResult
        ' Slots of the result record that the column readers and power routines use under their
        ' own names. Each file fills and reads them within its own reader/power pair, beside the
        ' fields declared in TrialSimulator.vb, so they are separate slots rather than other names
        ' of those fields (DetailMath uses Power and ComputedPower, Statistic and BoundValue side
        ' by side).

        ' Modes copied from the report settings.
        Dim Method As Integer           ' PassTrialCalculator: 0 selects the first estimate form
        Dim Mode As Integer             ' DetailMath: settings.Width; 1 picks the one-sided level
        Dim Width As Integer            ' ExtraPowerCalc: settings.Width
        Dim InputMode As Integer        ' ShapeCalculator2: settings.Version
        Dim LayerType As Integer        ' ShapeCalculator2: settings.Layer

        ' Bounds and the values read from the result column.
        Dim Bound As Double
        Dim ReportedBound As Double
        Dim BoundValue As Double
        Dim TargetValue As Double
        Dim Target As Double
        Dim Position As Double
        Dim Margin As Double
        Dim InputValue As Double
        Dim CellProportion As Double
        Dim SecondProportion As Double
        Dim RatioValue As Double
        Dim Covariance As Double
        Dim Spread As Double

        ' Critical values and computed powers.
        Dim ZValue As Double
        Dim ZAlpha As Double
        Dim CriticalValue As Double
        Dim ComputedPower As Double
        Dim PowerResult As Double
    End Structure

End Module
