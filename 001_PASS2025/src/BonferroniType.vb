''' <summary>
''' Bonferroni adjustment choices of the multiple-comparison routines: none, alpha divided by the
''' number of comparisons with the control, or alpha divided by a value the user enters.
''' </summary>
Enum BonferroniType
    None = 0
    Number_of_tests = 1
    User_Value = 2
End Enum
