Option Strict Off
Option Explicit On

Partial Module PanelNavigator

	''' <summary>
	''' Paints the tab stop of panel object ObjectIndex: its caption label (Label1) takes
	''' LabelBack/LabelFore and its second label (Label2) takes ItemBack/ItemFore. StepTabNavigation
	''' paints the stop it leaves with the scheme's plain colours and an empty fore colour (the
	''' label's inherited colour) and the stop it enters with the highlight colours. Labels the
	''' panel does not have are passed over.
	''' </summary>
	Public Sub AutoFillComboShow(ByVal ObjectIndex As Integer, ByVal LabelBack As System.Drawing.Color, ByVal LabelFore As System.Drawing.Color, ByVal ItemBack As System.Drawing.Color, ByVal ItemFore As System.Drawing.Color, ByRef PanObject() As PassStructures.PanelObjType, ByRef PanelInfo As PASS_2025.PanelFrm)
		PaintLabel(PanelInfo.Label1, ObjectIndex, LabelBack, LabelFore)
		PaintLabel(PanelInfo.Label2, ObjectIndex, ItemBack, ItemFore)
	End Sub

	Private Sub PaintLabel(ByVal labels() As GALVITRO2.LabelNC, ByVal index As Integer, ByVal back As System.Drawing.Color, ByVal fore As System.Drawing.Color)
		If labels Is Nothing OrElse index < 0 OrElse index > labels.GetUpperBound(0) OrElse labels(index) Is Nothing Then Exit Sub
		labels(index).BackColor = back
		labels(index).ForeColor = fore
	End Sub

	''' <summary>
	''' ObjectFlag is 1 when the graphic object at the current tab stop (PicShape.CurrentStop) is shown
	''' on the panel, 0 when it is hidden (XHideFlag), so StepTabNavigation steps over it.
	''' </summary>
	Public Sub GetGraphicObjectFlag(ByRef ObjectFlag As Integer, ByRef PanObject() As PassStructures.PanelObjType, ByRef PicShape As PassStructures.ColorScheme)
		ObjectFlag = If(PanObject(PicShape.D(PicShape.CurrentStop).Value).XHideFlag, 0, 1)
	End Sub

End Module
