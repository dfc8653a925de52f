' Sets the captions of the header buttons and tab-page label panels from two text arrays, indexed
' by a number parsed from each control's name. It also wires several form events. Key and mouse
' presses on the close button go to a shared pop-up routine, and a double-click on the plot
' picture becomes a button click. Checkbox changes are pushed into the renderer or into global
' tick-number settings. ApplyLocalizedTexts rebuilds both arrays on every call before the caption
' loops read them. The handlers read state held in PlotSettings, GlobalState and _plotInput.
Partial Public Class GSPlotFrm
    Inherits Form


    Private Sub ApplyLocalizedTexts()
        Dim ctl As Control
        Dim textIndex As Integer
        Dim page As TabPage
        Dim pageCtl As Control
        Dim labelIndex As Integer

        ' LabelCount fixes the size of both text arrays built below.
        LabelCount = ConstantTable2.ConstantHashValue(26)

        ' ReDim without Preserve replaces any earlier array, so each call starts from empty slots.
        ' Any index not assigned below stays Nothing.
        ReDim ButtonTexts(LabelCount + ConstantTable2.ConstantHashValue(1) - 1)

        ButtonTexts(ConstantTable2.ConstantHashValue(1)) = "All X &variable markers the same"

        ButtonTexts(ConstantTable2.ConstantHashValue(2)) = "Show trend a&nalysis"
        ButtonTexts(ConstantTable2.ConstantHashValue(12)) = "Show horizonta&l grid lines"
        ButtonTexts(ConstantTable2.ConstantHashValue(7)) = "Show vertical grid l&ines"
        ButtonTexts(ConstantTable2.ConstantHashValue(15)) = "No tick marks between &numbers"

        ' A subtype inside this inclusive range gets the smooth-curve wording for the plot-lines
        ' toggle. Any other subtype gets the plain wording.
        If ((PlotSettings.PlotSubType >= ConstantTable2.ConstantHashValue(30)) And (PlotSettings.PlotSubType <= ConstantTable2.ConstantHashValue(97))) Then
            ButtonTexts(ConstantTable2.ConstantHashValue(8)) = "Show smooth &curve plot lines"
        Else
            ButtonTexts(ConstantTable2.ConstantHashValue(8)) = "Show &plot lines"
        End If

        ButtonTexts(ConstantTable2.ConstantHashValue(6)) = "Categorize by all X variables"

        ButtonTexts(ConstantTable2.ConstantHashValue(24)) = "Show orientation tick marks"
        ButtonTexts(ConstantTable2.ConstantHashValue(25)) = "Show X-axis data band"
        ButtonTexts(ConstantTable2.ConstantHashValue(4)) = "All X &variable color the same"
        ButtonTexts(ConstantTable2.ConstantHashValue(3)) = "Color ramp"
        ButtonTexts(ConstantTable2.ConstantHashValue(31)) = "Show nonlinear frequency contours"
        ButtonTexts(ConstantTable2.ConstantHashValue(48)) = "Show interactive box"
        ButtonTexts(ConstantTable2.ConstantHashValue(18)) = StringTable.GetString(3285224)
        ButtonTexts(ConstantTable2.ConstantHashValue(67)) = "Update"
        ButtonTexts(ConstantTable2.ConstantHashValue(26)) = "&NIST Tolerance Limits"

        ' LabelTexts has the same size and mostly the same strings as ButtonTexts. The entries at
        ' ConstantHashValue(3) and ConstantHashValue(18) differ because they come from the string
        ' table under other keys.
        ReDim LabelTexts(LabelCount + ConstantTable2.ConstantHashValue(1) - 1)


        LabelTexts(ConstantTable2.ConstantHashValue(1)) = "All X &variable markers the same"

        LabelTexts(ConstantTable2.ConstantHashValue(2)) = "Show trend a&nalysis"

        LabelTexts(ConstantTable2.ConstantHashValue(12)) = "Show horizonta&l grid lines"

        LabelTexts(ConstantTable2.ConstantHashValue(7)) = "Show vertical grid l&ines"

        LabelTexts(ConstantTable2.ConstantHashValue(15)) = "No tick marks between &numbers"

        If ((PlotSettings.PlotSubType >= ConstantTable2.ConstantHashValue(30)) And (PlotSettings.PlotSubType <= ConstantTable2.ConstantHashValue(97))) Then
            LabelTexts(ConstantTable2.ConstantHashValue(8)) = "Show smooth &curve plot lines"
        Else
            LabelTexts(ConstantTable2.ConstantHashValue(8)) = "Show &plot lines"
        End If

        LabelTexts(ConstantTable2.ConstantHashValue(6)) = "Categorize by all X variables"

        LabelTexts(ConstantTable2.ConstantHashValue(24)) = "Show orientation tick marks"
        LabelTexts(ConstantTable2.ConstantHashValue(25)) = "Show X-axis data band"
        LabelTexts(ConstantTable2.ConstantHashValue(4)) = "All X &variable color the same"
        LabelTexts(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(3292836)
        LabelTexts(ConstantTable2.ConstantHashValue(31)) = "Show nonlinear frequency contours"
        LabelTexts(ConstantTable2.ConstantHashValue(48)) = "Show interactive box"
        LabelTexts(ConstantTable2.ConstantHashValue(18)) = StringTable.GetString(3285412)
        LabelTexts(ConstantTable2.ConstantHashValue(67)) = "Update"

        LabelTexts(ConstantTable2.ConstantHashValue(26)) = "&NIST Tolerance Limits"

        ' Only direct Button children of HeaderPanel are relabeled. Each button's name must parse
        ' to an index inside ButtonTexts, or the lookup throws.
        For Each ctl In HeaderPanel.Controls
            If TypeOf ctl Is Button Then
                textIndex = DelimitedTextParser.GetIndexFromName(ctl.Name)
                ctl.Text = ButtonTexts(textIndex)
            End If
        Next

        ' Only the top-level controls of each tab page are scanned, so a PanelLabelTop nested
        ' inside another container keeps its caption.
        For Each page In MainTabControl.TabPages
            For Each pageCtl In page.Controls
                If TypeOf pageCtl Is GALVITRO2.PanelLabelTop Then
                    labelIndex = DelimitedTextParser.GetIndexFromName(pageCtl.Name)
                    CType(pageCtl, GALVITRO2.PanelLabelTop).LabelText = LabelTexts(labelIndex)
                End If
            Next
        Next
    End Sub

    Private Sub OnPanelRightClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles CloseButton.MouseDown
        ' Only presses whose button value equals this one open the pop-up; others are ignored. The
        ' first argument is True when the viewing mode equals ConstantHashValue(0).
        If CInt(e.Button) = ConstantTable2.ConstantHashValue(3205) Then
            ChartRenderer.PVBControlCheckPopUpMouseDown(GlobalState.ViewingMode = ConstantTable2.ConstantHashValue(0),
                                 CloseButton, CurvedPanel, FooterPanel3, MainSplitContainer2)
        End If
    End Sub


    Private Sub OnKeyDownTriggerClick(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CloseButton.KeyDown
        If CInt(e.KeyData) = ConstantTable2.ConstantHashValue(112) Or CInt(e.KeyData) = ConstantTable2.ConstantHashValue(48) Then
            ' Either of the two key codes produces a synthetic MouseEventArgs carrying the exact
            ' button value the mouse handler tests for. The keyboard therefore opens the same
            ' pop-up as the mouse. The click count comes from ConstantHashValue(1), and the
            ' coordinates and delta from ConstantHashValue(0).
            OnPanelRightClick(sender, New MouseEventArgs(CType(ConstantTable2.ConstantHashValue(3205), MouseButtons), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0)))
        End If
    End Sub


    Private Sub OnPerformButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PlotPictureBox.DoubleClick
        Me.PrimaryButton2.PerformClick()
    End Sub


    Private Sub OnPictureCheckChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AutoScaleCheck.CheckedChanged
        ' While IsPictureEnabled is False, checkbox changes are not passed to the renderer.
        If IsPictureEnabled Then
            ChartRenderer.PvbPlotObjectUpdate(AutoScaleCheck.Checked, PlotPictureBox, ConstantTable2.ConstantHashValue(0))
        End If
    End Sub


    Private Sub OnSaveOptionsClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
      LegendCheckBox2.CheckedChanged
        With _plotInput.SplineParameters
            ' The graphics init type decides which global flag the checkbox drives. Values from 0
            ' through ConstantHashValue(1) set GraphTickNumbers, and ConstantHashValue(2) sets
            ' LineGraphTickNumbers. Any other value leaves both flags unchanged.
            Select Case .GraphicsInitType
                Case 0 To ConstantTable2.ConstantHashValue(1)
                    GlobalState.GraphTickNumbers = LegendCheckBox2.Checked

                Case ConstantTable2.ConstantHashValue(2)
                    GlobalState.LineGraphTickNumbers = LegendCheckBox2.Checked

            End Select
        End With
    End Sub

End Class
