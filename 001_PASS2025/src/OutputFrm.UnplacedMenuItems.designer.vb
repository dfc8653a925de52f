Partial Class OutputFrm
    Inherits System.Windows.Forms.Form

    Friend WithEvents FirstMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecondMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
