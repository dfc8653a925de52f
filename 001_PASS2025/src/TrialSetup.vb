''' <summary>
''' Declares the TrialSetup module with no members, so it adds no behaviour.
''' </summary>
Module TrialSetup
End Module
