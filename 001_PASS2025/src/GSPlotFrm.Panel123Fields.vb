Partial Class GSPlotFrm
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' WithEvents lets this form's methods handle the panel's events through Handles clauses.
	''' </summary>
	Friend WithEvents Panel123 As GALVITRO2.PanelNC
	''' <summary>
	''' Friend access lets other code in the same assembly reach it.
	''' </summary>
	Friend WithEvents CheckBox93 As GALVITRO2.CheckBoxNC
End Class
