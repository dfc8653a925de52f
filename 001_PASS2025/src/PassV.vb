''' <summary>
''' Program edition codes compared with GlobalState.ProgramInfo.PassVersion. The default 0 is the
''' standard edition, so an unset version never counts as the LabSPEC edition.
''' </summary>
Enum PassV
    LabSPEC = 1
End Enum
