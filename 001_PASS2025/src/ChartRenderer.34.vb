Option Strict Off
Option Explicit On

Partial Module ChartRenderer
End Module
