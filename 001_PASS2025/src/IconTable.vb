''' <summary>
''' Icon list of the icon drop-down (GlobalState.IconCatalog).
''' </summary>
Friend Structure IconTable
    Public IconCount As Integer
End Structure
