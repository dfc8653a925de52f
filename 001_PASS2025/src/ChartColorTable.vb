''' <summary>
''' Shared chart colour table (GlobalState.ChartColors), filled by
''' ChartSerializer.InitColorPalette. Values3 holds ARGB values in slots 1 to nColors.
''' </summary>
Friend Class ChartColorTable
    Public rgbBack As Color
    Public BackColor As Color
    Public nColors As Integer
    Public Height As Integer
    Public Depth As Integer
    Public Values3(ConstantTable2.ConstantHashValue(107)) As Integer
End Class
