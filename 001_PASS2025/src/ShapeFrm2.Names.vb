''' <summary>
''' The second shape window's list and preview routines, which its handlers call but no piece
''' wrote; they do what ShapeFrm's FormRef and SelFont do.
''' </summary>
Partial Public Class ShapeFrm2

    ''' <summary>The font list gives the shape's alphabet, the first list its character set.</summary>
    Private Sub ApplySelections()
        _shapeSymbol.Shape.Alphabet = ComboBox02.SelectedIndex
        _shapeSymbol.Shape.CharacterSet = ComboBox01.SelectedIndex
    End Sub

    ''' <summary>
    ''' Takes the page's font (as ApplyShapeSettings picks it) and the size into the symbol, redraws
    ''' the preview and sends the shape to the window that opened the form.
    ''' </summary>
    Private Sub UpdatePreview()
        Select Case _pageIndex2
            Case 1
                Select Case ComboBox02.SelectedIndex
                    Case 0 To 12, 15, 25
                    Case Else
                        _shapeSymbol.Shape.FontName = ShapeComboBox.Text
                End Select
            Case 2
                _shapeSymbol.Shape.FontName = ComboBox03.Text
        End Select
        _shapeSymbol.FontSize = _offsetX
        ChartRenderer.RenderSymbolByKind(ConstantTable2.ConstantHashValue(0), _shapeSymbol, PictureBox02.Image)
        Call PlotStyleSetters.ApplyShape(_isEditing, _offsetY, _shapeSymbol.Shape)
    End Sub

End Class
