' Moves keyboard focus between a panel's tab stops held in PicShape.D. StepTabNavigation advances
' CurrentStop one stop at a time, starting from one before the recorded BackStop when KeyHit is 2,
' and keeps going while the stop's kind or its object asks to skip. On a focusable stop it
' repaints the old stop in normal colours, focuses the new object through FocusPanelControl and
' repaints that stop in focus colours. FocusPanelControl first brings the object's tab page
' forward, then focuses the control array entry chosen by the object's Type.
Option Strict Off
Option Explicit On
Imports System.Drawing.Color

Partial Module PanelNavigator

	''' <summary>
	''' The loop ends on the first stop that leaves RepeatStep at 0, either by taking focus or by
	''' stopping on kind 4, the ConstantHashValue(3)+3 kind, or a kind 3 jump that finds no match.
	''' </summary>
	Public Sub StepTabNavigation(ByRef KeyHit As Integer, ByRef PicShape As PassStructures.ColorScheme, ByRef PanObject() As PassStructures.PanelObjType, ByRef PanelInfo As PASS_2025.PanelFrm)

		Dim ComboIndex, ObjectFlag As Integer
		Dim FontColor As System.Drawing.Color
		Dim TabType As Integer
		Dim RepeatStep As Integer

		' aqyb is cleared on every call and set to 1 only by the kind 4 and ConstantHashValue(3)+3
		' stops.
		PicShape.aqyb = 0

		' This is one less than the stored back-link because the loop adds 1 before reading, so a
		' backward move lands exactly on BackStop.
		If KeyHit = 2 Then PicShape.CurrentStop = PicShape.D(PicShape.CurrentStop).BackStop - 1

		Do
			RepeatStep = 0
			PicShape.CurrentStop = PicShape.CurrentStop + 1
			TabType = PicShape.D(PicShape.CurrentStop).TabKind

			Select Case TabType

				Case 1
					' Objects whose Enabled is not 1 are skipped like any other repeat.
					If PanObject(PicShape.D(PicShape.CurrentStop).Value).Enabled = 1 Then
						' The old stop is repainted before the new one gets focus. PreviousStop is updated
						' only afterwards, so this call still sees the previous stop.
						AutoFillComboShow(PicShape.D(PicShape.PreviousStop).Value, PicShape.LabelBackColor, FontColor, PicShape.ItemBackColor, FontColor, PanObject, PanelInfo)
						' Only forward moves record the back-link, so a backward move keeps the
						' chain intact; for example, going forward from stop 3 to 5 with 4 skipped
						' stores 3 in D(5), and going back from 5 starts at 2 and lands on 3.
						If KeyHit = 1 Then PicShape.D(PicShape.CurrentStop).BackStop = PicShape.PreviousStop
						FocusPanelControl(PicShape.D(PicShape.CurrentStop).Value, PanObject, PanelInfo)
						PicShape.PreviousStop = PicShape.CurrentStop
						AutoFillComboShow(PicShape.D(PicShape.CurrentStop).Value, PicShape.FocusBackColor, PicShape.LabelBackColor, PicShape.FocusBackColor, PicShape.ItemBackColor, PanObject, PanelInfo)
					Else
						RepeatStep = 1
					End If

				Case 2
					RepeatStep = 1

				Case 3
					' Jumps to the first kind 2 stop with the same Value, and the next pass
					' continues from the stop after it; if none matches, RepeatStep stays 0 and
					' the loop ends here without moving focus.
					For ComboIndex = 1 To PicShape.N
						If PicShape.D(ComboIndex).TabKind = 2 AndAlso PicShape.D(ComboIndex).Value = PicShape.D(PicShape.CurrentStop).Value Then
							PicShape.CurrentStop = ComboIndex
							RepeatStep = 1
							Exit For
						End If
					Next ComboIndex

				Case 4
					' Kind 4 records the back-link on both forward and backward moves.
					PicShape.D(PicShape.CurrentStop).BackStop = PicShape.PreviousStop
					PicShape.aqyb = 1

				Case ConstantTable2.ConstantHashValue(3)
					' An ObjectFlag of 0 skips this stop just like a disabled object.
					GetGraphicObjectFlag(ObjectFlag, PanObject, PicShape)
					If ObjectFlag = 0 Then
						RepeatStep = 1
					ElseIf PanObject(PicShape.D(PicShape.CurrentStop).Value).Enabled = 1 Then
						AutoFillComboShow(PicShape.D(PicShape.PreviousStop).Value, PicShape.LabelBackColor, FontColor, PicShape.ItemBackColor, FontColor, PanObject, PanelInfo)
						If KeyHit = 1 Then PicShape.D(PicShape.CurrentStop).BackStop = PicShape.PreviousStop
						FocusPanelControl(PicShape.D(PicShape.CurrentStop).Value, PanObject, PanelInfo)
						PicShape.PreviousStop = PicShape.CurrentStop
						AutoFillComboShow(PicShape.D(PicShape.CurrentStop).Value, PicShape.FocusBackColor, PicShape.LabelBackColor, PicShape.FocusBackColor, PicShape.ItemBackColor, PanObject, PanelInfo)
					Else
						RepeatStep = 1
					End If

				Case ConstantTable2.ConstantHashValue(3) + 2
					GetGraphicObjectFlag(ObjectFlag, PanObject, PicShape)
					If ObjectFlag = 0 Then
						RepeatStep = 1
					Else
						For ComboIndex = 1 To PicShape.N
							If PicShape.D(ComboIndex).TabKind = 2 AndAlso PicShape.D(ComboIndex).Value = PicShape.D(PicShape.CurrentStop).Value Then
								PicShape.CurrentStop = ComboIndex
								RepeatStep = 1
								Exit For
							End If
						Next ComboIndex
					End If

				Case ConstantTable2.ConstantHashValue(3) + 3
					GetGraphicObjectFlag(ObjectFlag, PanObject, PicShape)
					If ObjectFlag = 0 Then
						RepeatStep = 1
					Else
						PicShape.aqyb = 1
					End If

			End Select
		Loop While RepeatStep = 1

	End Sub

	''' <summary>
	''' Objects whose Type matches no case below still have their page shown but receive no focus
	''' call.
	''' </summary>
	Public Sub FocusPanelControl(ByRef ObjectIndex As Integer, ByRef PanObject() As PassStructures.PanelObjType, ByRef PanelInfo As PASS_2025.PanelFrm)

		Dim PageFromTab As Integer
		Dim ObjType As Integer

		With PanelInfo
			' Page is zero-based and ActiveTabIndex one-based, so the page button is index Page +
			' 1 and is pressed through the form's own mouse-down handler with a simulated left
			' click.
			If PanObject(ObjectIndex).Page <> .ActiveTabIndex - 1 Then
				'display page the object is on
				PageFromTab = PanObject(ObjectIndex).Page + 1
				.TabButton_MouseDown(.TabButton1(PageFromTab), New System.Windows.Forms.MouseEventArgs(System.Windows.Forms.MouseButtons.Left, 1, 0, 0, 0))
			End If

			ObjType = PanObject(ObjectIndex).Type

			Select Case ObjType

				Case 0, 30
					.Textbox1(ObjectIndex).Focus()
				Case 1, 42
					.Combobox1(ObjectIndex).Focus()
				Case 2
					.Checkbox1(ObjectIndex).Focus()
				Case 3, 32
					.Textbox1(ObjectIndex).Focus()
				Case 4, ConstantTable2.ConstantHashValue(141) + 1, ConstantTable2.ConstantHashValue(141) + 2
					.Combobox1(ObjectIndex).Focus()
				Case 5, 13, 31
					.Textbox1(ObjectIndex).Focus()
				Case 7
					.Textbox1(ObjectIndex).Focus()
				Case 8, 9, 10, 11, 12
					.Textbox1(ObjectIndex).Focus()
				Case 14, 21
					.Checkbox1(ObjectIndex).Focus()
				Case 15
					.Picturebox1(ObjectIndex).Focus()
				Case 16
					.Picturebox1(ObjectIndex).Focus()
				Case 18
					.Picturebox1(ObjectIndex).Focus()
				Case 19
					.Picturebox1(ObjectIndex).Focus()
				Case 20
					.Picturebox1(ObjectIndex).Focus()
				Case 23
					.Picturebox1(ObjectIndex).Focus()
				Case 25
					.RadioButton1(ObjectIndex).Focus()
				Case 33
					.Textbox1(ObjectIndex).Focus()
				Case 43, 44, 45, ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(141) + 3
					.Textbox1(ObjectIndex).Focus()
				Case ConstantTable2.ConstantHashValue(89)
					.Combobox1(ObjectIndex).Focus()

			End Select

		End With

	End Sub

End Module
