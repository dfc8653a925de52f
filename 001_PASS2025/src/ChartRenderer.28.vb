Partial Module ChartRenderer

End Module
