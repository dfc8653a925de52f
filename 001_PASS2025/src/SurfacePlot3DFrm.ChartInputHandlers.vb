' Routes keyboard and mouse input on the 3D surface form to existing actions. A matching key on
' the view control replays the reset-view handler, a chart double-click triggers the compute
' button, and mouse movement either refreshes orientation controls or sets the cursor.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports Nevron.Chart

Partial Public Class SurfacePlot3DFrm
    Inherits System.Windows.Forms.Form

    Private Sub HandleKeyDown(sender As Object, e As KeyEventArgs) Handles ViewControl.KeyDown

        ' Either key value triggers the reset.
        If CInt(e.KeyData) = NumericConstants.GetValue(112) Or CInt(e.KeyData) = NumericConstants.GetValue(48) Then

            ' The reset handler receives a freshly built MouseEventArgs rather than the key event.
            ToolStripButton_ResetView_Click(sender, New System.Windows.Forms.MouseEventArgs(CType(NumericConstants.GetValue(3205), MouseButtons), NumericConstants.GetValue(1), NumericConstants.GetValue(0), NumericConstants.GetValue(0), NumericConstants.GetValue(0)))

        End If

    End Sub

    Private Sub ForwardButtonClick(sender As Object, e As System.EventArgs) Handles SurfaceChart.DoubleClick

        ' PerformClick runs the compute button's Click handlers as if the user pressed it.
        ComputeButton.PerformClick()

    End Sub

    Private Sub HandleMouseDown(ByVal sender As Object, e As MouseEventArgs) Handles SurfaceChart.MouseMove

        If CInt(e.Button) = NumericConstants.GetValue(3205) Then

            ' Orientation controls refresh only when the radio button paired with the current
            ' subtype is checked; other subtypes do nothing.
            Select Case ScatterPlot.PlotSubType

                Case NumericConstants.GetValue(1)

                    If SecondRadioButton.Checked = True Then

                        UpdateOrientationControls()

                    End If

                Case NumericConstants.GetValue(2)

                    If RadioButton2.Checked = True Then

                        UpdateOrientationControls()

                    End If

            End Select

        Else

            ' In orthographic layout the cursor follows the element under the pointer; otherwise a
            ' fixed element value is passed without hit-testing.
            If ScatterPlot.Layout3D.DisplayType = ChartLayout3DDisplayType.ChartLayoutDT_Orthographic Then

                Dim element As ChartElement = SurfaceChart.HitTest(e.X, e.Y).ChartElement
                ChartStyler.SetCursorForElement(element, SurfaceChart)

            Else

                Dim r As Integer = NumericConstants.GetValue(0)
                ChartStyler.SetCursorForElement(CType(r, ChartElement), SurfaceChart)

            End If
        End If
    End Sub



End Class
