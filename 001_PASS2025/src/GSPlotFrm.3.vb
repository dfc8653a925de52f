Partial Public Class GSPlotFrm
    Inherits System.Windows.Forms.Form

End Class
