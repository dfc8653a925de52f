''' <summary>
''' Direction codes of the multiple-comparison power routines (PowerCalculations12). They follow
''' the codes the two-group routines use for AltHypo: 1 puts alpha in the lower tail, 2 in the
''' upper tail (1 - alpha), and 0, the default, splits alpha over the sides.
''' </summary>
Enum AlternativeHypothesis
    NotEqualTo = 0
    GreaterThan = 1
    LessThan = 2
End Enum
