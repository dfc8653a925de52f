' Event handlers for a form where the user picks a shape symbol and sees it previewed. Shape
' buttons copy their image into PictureBox02 and write a value, font and text into
' _shapeSymbol.Shape, depending on which page _pageIndex2 names. Combo boxes and the spin box
' refresh the view through UpdatePreview and reset _phase; the ComboBox01, ComboBox02 and spin box
' handlers do this only while _isDirty is set. Text edits and the last-page font combo go through
' ApplyFillToShape. Both paths end by passing the edited shape, _isEditing and _offsetY to
' PlotStyleSetters.ApplyShape.
Imports GALVITRO

Partial Public Class ShapeFrm2
    Inherits System.Windows.Forms.Form

    Friend WithEvents PreviewPanel As PanelNC
    Friend WithEvents TopBorderPanel As PanelBlueBorder
    Friend WithEvents BottomBorderPanel As PanelBlueBorder

    Private Sub UpdateTagTooltip(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Btn As Button
        Btn = CType(sender, Button)
        ' AndAlso short-circuits, so CType runs only after the numeric test passes and a
        ' non-numeric Tag never reaches the conversion.
        If NumericHelpers.IsNumericText(Btn.Tag) <> ConstantTable2.ConstantHashValue(0) AndAlso CType(Btn.Tag, Integer) >= ConstantTable2.ConstantHashValue(0) Then
            ' The tooltip is a fixed table string followed by the button's Tag.
            TipProvider.SetToolTip(Btn, StringTable.GetString(1685580) & Btn.Tag)
        End If
    End Sub

    Private Sub ApplyShapeSettings(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Btn As Button
        Btn = CType(sender, Button)
        PictureBox02.Image = Btn.Image
        ' Pages 0 to 2 take Value from the button Tag. Page 3 leaves Value alone and sets the font
        ' and text from its controls instead. Any other page index changes nothing here, but
        ' ApplyShape below still runs.
        Select Case _pageIndex2
            Case 0
                _shapeSymbol.Shape.Value = CType(Btn.Tag, Integer)
            Case 1
                _shapeSymbol.Shape.Value = CType(Btn.Tag, Integer)
                ' Select Case takes the first Case that matches, so the range and the extra value
                ' on the first Case are tested before the single indexes that follow.
                Select Case ComboBox02.SelectedIndex
                    Case ConstantTable2.ConstantHashValue(0) To ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(25)
                        _shapeSymbol.Shape.FontName = StringTable.GetString(1685670)
                    Case ConstantTable2.ConstantHashValue(7)
                        _shapeSymbol.Shape.FontName = StringTable.GetString(1685650)
                    Case ConstantTable2.ConstantHashValue(15)
                        _shapeSymbol.Shape.FontName = StringTable.GetString(1686425)
                    Case ConstantTable2.ConstantHashValue(8)
                        _shapeSymbol.Shape.FontName = StringTable.GetString(1686421)
                    Case Else
                        ' Indexes not named above use the font typed or chosen in ShapeComboBox.
                        _shapeSymbol.Shape.FontName = ShapeComboBox.Text
                End Select
            Case 2
                _shapeSymbol.Shape.Value = CType(Btn.Tag, Integer)
                _shapeSymbol.Shape.FontName = ComboBox03.Text
            Case 3
                _shapeSymbol.Shape.FontName = ComboBox04.Text
                _shapeSymbol.Shape.Text = InputTextBox.Text
        End Select
        '30-12-2016
        Call PlotStyleSetters.ApplyShape(_isEditing, _offsetY, _shapeSymbol.Shape)
    End Sub

    ''' <summary>
    ''' The empty Catch discards any error from UpdatePreview; if it throws, _phase is not reset.
    ''' </summary>
    Private Sub ResetPageState(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShapeComboBox.SelectedIndexChanged
        Try
            UpdatePreview()
            _phase = ConstantTable2.ConstantHashValue(0)
        Catch
        End Try
    End Sub

    Private Sub RefreshOnLastPage(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox04.SelectedIndexChanged
        Try
            ' The fill is rebuilt only when the page index equals this one constant.
            If _pageIndex2 = ConstantTable2.ConstantHashValue(12) Then
                ApplyFillToShape()
            End If
        Catch
        End Try
    End Sub

    Private Sub ResetPageStateOnClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox03.SelectedIndexChanged
        Try
            UpdatePreview()
            _phase = ConstantTable2.ConstantHashValue(0)
        Catch
        End Try
    End Sub

    Private Sub SetNumericFromMenu(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem01.Click, MenuItem02.Click, MenuItem03.Click, MenuItem04.Click, MenuItem05.Click, MenuItem06.Click, MenuItem07.Click, MenuItem08.Click, MenuItem09.Click, MenuItem10.Click, MenuItem11.Click, MenuItem12.Click
        ' CInt needs the menu text to be numeric. Setting Value can raise ValueChanged, which
        ' sends it through CaptureNumericValue.
        ShapeSpinBox.Value = CInt(CType(sender, ToolStripMenuItem).Text)
    End Sub

    Private Sub CaptureNumericValue(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShapeSpinBox.ValueChanged
        If _isDirty Then
            ' The same spin value is stored in both _pageIndex and _offsetX.
            _pageIndex = CType(ShapeSpinBox.Value, Integer)
            _offsetX = CType(ShapeSpinBox.Value, Integer)
            Call UpdatePreview()
            _phase = ConstantTable2.ConstantHashValue(0)
        End If
    End Sub

    Private Sub ApplySizeMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox01.SelectedIndexChanged
        If _isDirty Then
            ' ApplySelections runs before UpdatePreview so the preview shows the new choice.
            ApplySelections()
            _loadState = ConstantTable2.ConstantHashValue(0)
            Call UpdatePreview()
            _phase = ConstantTable2.ConstantHashValue(0)
        End If
    End Sub

    Private Sub ApplyFontMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox02.SelectedIndexChanged
        If _isDirty Then
            ApplySelections()
            _loadState = ConstantTable2.ConstantHashValue(0)
            Call UpdatePreview()
            _phase = ConstantTable2.ConstantHashValue(0)
        End If
    End Sub

    '05-2017
    Private Sub CloseForm(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    Private Sub ApplyFillToShape()
        ' Takes a Clone of the shared fill entry rather than the entry itself.
        _shapeSymbol.Fill = CType(GlobalState.ShapeResources.Fills(ConstantTable2.ConstantHashValue(120)).Clone(), ChartModel.FillStructure)
        _shapeSymbol.BorderColor = Color.Black
        _shapeSymbol.Shape.Value = ConstantTable2.ConstantHashValue(3444)
        _shapeSymbol.Shape.FontName = ComboBox04.Text
        ' Draws the symbol into PictureBox02.Image before ApplyShape is called.
        ChartRenderer.RenderSymbolByKind(ConstantTable2.ConstantHashValue(0), _shapeSymbol, PictureBox02.Image)
        Call PlotStyleSetters.ApplyShape(_isEditing, _offsetY, _shapeSymbol.Shape)
    End Sub

    ''' <summary>
    ''' Fires on every keystroke, whatever the current page, and redraws through ApplyFillToShape
    ''' each time.
    ''' </summary>
    Private Sub CommitTextAndRefresh(ByVal sender As Object, ByVal e As System.EventArgs) Handles InputTextBox.TextChanged
        _shapeSymbol.Shape.Text = InputTextBox.Text
        Call ApplyFillToShape()
    End Sub

    Private Sub FocusOrangeButton(ByVal sender As Object, ByVal e As System.EventArgs)
        _orangeButton.Focus()
    End Sub

End Class
