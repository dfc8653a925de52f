''' <summary>
''' The shape window's members that its handlers and the style setters use but no piece wrote.
''' The preview picture is pictureBox2 and the tooltip is toolTip, as in ShapeFrm2 (PictureBox02,
''' TipProvider).
''' </summary>
Partial Public Class ShapeFrm

    ''' <summary>The slice swatches the save-slices window colours; nothing in this form fills the array.</summary>
    Friend PicBox() As System.Windows.Forms.PictureBox

    ''' <summary>The shape of the symbol being edited (PlotStyleSetters.ApplyShape sets it).</summary>
    Friend Property _shapeSettings As ChartRenderer.ShapeStructure2
        Get
            Return SNDX.Shape
        End Get
        Set(value As ChartRenderer.ShapeStructure2)
            SNDX.Shape = value
        End Set
    End Property

    ''' <summary>The fill of the symbol being edited (PlotStyleSetters.ApplyFill sets it).</summary>
    Friend Property _fillSettings As ChartModel.FillStructure
        Get
            Return SNDX.Fill
        End Get
        Set(value As ChartModel.FillStructure)
            SNDX.Fill = value
        End Set
    End Property

    ''' <summary>
    ''' Redraws the preview after a setter changed the symbol: mode 1 after a shape change, mode 0
    ''' after a fill change; both only redraw.
    ''' </summary>
    Public Sub GhostReset(ByVal mode As Integer)
        ChartRenderer.RenderSymbolByKind(ConstantTable2.ConstantHashValue(0), SNDX, pictureBox2.Image)
    End Sub

    ''' <summary>
    ''' Takes the two list choices into the shape: the font list gives the alphabet, the second
    ''' list the character set (the fields ChartSerializer writes with the shape).
    ''' </summary>
    Private Sub FormRef()
        SNDX.Shape.Alphabet = FontListCBox.SelectedIndex
        SNDX.Shape.CharacterSet = DuplicateCBox.SelectedIndex
    End Sub

    ''' <summary>
    ''' Takes the page's font (as ShapeButton_Click picks it) and the size into the symbol, redraws
    ''' the preview and sends the shape to the window that opened the form.
    ''' </summary>
    Private Sub SelFont()
        Select Case _pageIndex
            Case 1
                Select Case FontListCBox.SelectedIndex
                    Case 0 To 12, 15, 25
                    Case Else
                        SNDX.Shape.FontName = ShapeComboBox.Text
                End Select
            Case 2
                SNDX.Shape.FontName = cobFont.Text
        End Select
        SNDX.FontSize = LineSize
        ChartRenderer.RenderSymbolByKind(ConstantTable2.ConstantHashValue(0), SNDX, pictureBox2.Image)
        PlotDrawingHelpers.ApplyShapeSettings(PreviewMode, Lay1, SNDX.Shape)
    End Sub

    ''' <summary>The text page: the typed text in the chosen font, as ShapeFrm2.ApplyFillToShape.</summary>
    Private Sub SelTextWork()
        SNDX.Fill = CType(GlobalState.ShapeResources.Fills(ConstantTable2.ConstantHashValue(120)).Clone(), ChartModel.FillStructure)
        SNDX.BorderColor = Color.Black
        SNDX.Shape.Value = ConstantTable2.ConstantHashValue(3444)
        SNDX.Shape.FontName = cobTextWork.Text
        ChartRenderer.RenderSymbolByKind(ConstantTable2.ConstantHashValue(0), SNDX, pictureBox2.Image)
        PlotDrawingHelpers.ApplyShapeSettings(PreviewMode, Lay1, SNDX.Shape)
    End Sub

    ''' <summary>The symbol ChartRenderer.ShowSymbolEditor hands in and reads back: SNDX, the symbol the form edits.</summary>
    Friend Property CurrentSymbol As ChartModel.SymbolStructure
        Get
            Return SNDX
        End Get
        Set(value As ChartModel.SymbolStructure)
            SNDX = value
        End Set
    End Property

    ''' <summary>Where the edited symbol is used (ShowSymbolEditor's Location): Lay1, which the form passes on with the shape.</summary>
    Friend Property SymbolLocation As Integer
        Get
            Return Lay1
        End Get
        Set(value As Integer)
            Lay1 = value
        End Set
    End Property

    ''' <summary>
    ''' True when the form was left without taking the edit, so ShowSymbolEditor restores the old
    ''' symbol: the form's _isReady flag, as AxisExtendFrm2 uses it.
    ''' </summary>
    Friend ReadOnly Property IsCancelled As Boolean
        Get
            Return _isReady
        End Get
    End Property

End Class
