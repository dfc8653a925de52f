''' <summary>
''' Shows a grid of line-style samples, lets the user pick one with the mouse and previews the
''' current line format. BuildSampleArray maps the designer picture boxes into _linePictures so that
''' every mouse handler can turn its sender back into a cell index with Array.IndexOf.
''' _selectedIndex, MoveCellLocation and SampleBack together decide how each sample is redrawn.
''' Every redraw goes through PaintLine, which picks a border colour and size from a state number
''' and hands them to StyleApplier.LineSample. A double-click selects a cell and then raises the
''' confirm button's click.
''' </summary>
Public Class SaveLineFrm

    ''' <summary>
    ''' Format drawn into LinePreview when the samples are first built.
    ''' </summary>
    Friend _lineFormat As ChartModel.LineFormatStructure
    ''' <summary>
    ''' Sample boxes indexed by cell number, so Array.IndexOf on an event sender gives the cell that
    ''' raised the event.
    ''' </summary>
    Friend _linePictures() As GALVITRO2.PictureBoxNC
    ''' <summary>
    ''' Cell currently chosen, and the one that gets focus after SelectCell or RefreshSamples.
    ''' </summary>
    Friend _selectedIndex As Integer
    ''' <summary>
    ''' Picks which of two highlight variants the selected cell gets while hovered. SelectCell
    ''' resets it to the same value the hover checks compare against.
    ''' </summary>
    Private SampleBack As Integer = NumericConstants.ConstantHashValue(1)
    ''' <summary>
    ''' Cell under the mouse pointer, or -1 when none. RefreshSamples uses it to keep the hover look
    ''' when repainting.
    ''' </summary>
    Private MoveCellLocation As Integer = -1

    ''' <summary>
    ''' When set, BuildSampleArray stops after painting and attaches no mouse handlers.
    ''' </summary>
    Private abort As Boolean

    Public Sub New()
        ' Added before InitializeComponent. The Load and ConfirmButton handlers come after it
        ' because ConfirmButton only exists once the designer code has run.
        AddHandler Me.HelpButtonClicked, AddressOf LineColorFrmHelpButtonClicked
        InitializeComponent()
        AddHandler Me.Load, AddressOf SaveLineFrm_Load
        AddHandler ConfirmButton.Click, AddressOf ConfirmButton_Click
    End Sub

    Private Sub LineColorFrmHelpButtonClicked(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        WindowMessenger.SendText("", NumericConstants.ConstantHashValue(0))
    End Sub

    Private Sub BuildSampleArray()
        ' Sizes the array, then places each designer picture box at its cell index. The slot order
        ' is taken from the constants, not from the control names.
        ReDim _linePictures(NumericConstants.ConstantHashValue(41) - 1)
        _linePictures(NumericConstants.ConstantHashValue(65)) = LinePicture1
        _linePictures(NumericConstants.ConstantHashValue(4)) = LinePicture11
        _linePictures(NumericConstants.ConstantHashValue(3)) = LinePicture10
        _linePictures(NumericConstants.ConstantHashValue(7)) = LinePicture17
        _linePictures(NumericConstants.ConstantHashValue(31)) = LinePicture9
        _linePictures(NumericConstants.ConstantHashValue(25)) = LinePicture12
        _linePictures(NumericConstants.ConstantHashValue(64)) = LinePicture3
        _linePictures(NumericConstants.ConstantHashValue(68)) = LinePicture4
        _linePictures(NumericConstants.ConstantHashValue(121)) = LinePicture2
        _linePictures(NumericConstants.ConstantHashValue(67)) = LinePicture6
        _linePictures(NumericConstants.ConstantHashValue(26)) = LinePicture5
        _linePictures(NumericConstants.ConstantHashValue(18)) = LinePicture7
        _linePictures(NumericConstants.ConstantHashValue(2)) = LinePicture19
        _linePictures(NumericConstants.ConstantHashValue(48)) = LinePicture8
        _linePictures(NumericConstants.ConstantHashValue(1)) = LinePicture20
        _linePictures(NumericConstants.ConstantHashValue(12)) = LinePicture18
        _linePictures(NumericConstants.ConstantHashValue(8)) = LinePicture15
        _linePictures(NumericConstants.ConstantHashValue(15)) = LinePicture16
        _linePictures(NumericConstants.ConstantHashValue(24)) = LinePicture13
        _linePictures(NumericConstants.ConstantHashValue(6)) = LinePicture14
        ' Paints every sample in the plain state first, so the next call can give one sample a
        ' different look without tracking which were already drawn.
        For SampleNumber = NumericConstants.ConstantHashValue(1) To NumericConstants.ConstantHashValue(65)
            PaintLine(NumericConstants.ConstantHashValue(0), _linePictures(SampleNumber), GlobalState.LineSettings.LinesSample(SampleNumber))
        Next
        PaintLine(NumericConstants.ConstantHashValue(2), _linePictures(NumericConstants.ConstantHashValue(1)), GlobalState.LineSettings.LinesSample(NumericConstants.ConstantHashValue(1)))
        PaintLine(NumericConstants.ConstantHashValue(0), LinePreview, _lineFormat)
        If abort Then Exit Sub
        ' Handlers are hooked only after all samples have their first image.
        For SampleNumber = NumericConstants.ConstantHashValue(1) To NumericConstants.ConstantHashValue(65)
            AddHandler _linePictures(SampleNumber).Click, AddressOf Control_Click
            AddHandler _linePictures(SampleNumber).MouseEnter, AddressOf Control_MouseEnter
            AddHandler _linePictures(SampleNumber).MouseLeave, AddressOf Control_MouseLeave
            AddHandler _linePictures(SampleNumber).DoubleClick, AddressOf Control_DoubleClick
        Next
    End Sub

    Private Sub Control_MouseEnter(ByVal sender As Object, ByVal e As EventArgs)
        ' Array.IndexOf returns -1 when the sender is not in the array. Indices below the loops'
        ' lower bound are ignored.
        Dim CellLocation As Integer = Array.IndexOf(_linePictures, sender)
        If CellLocation < NumericConstants.ConstantHashValue(1) Then Exit Sub
        ' A hovered selected cell keeps a selected look, in one of two variants chosen by
        ' SampleBack. Any other cell gets the plain hover state.
        If CellLocation = _selectedIndex Then
            If SampleBack = NumericConstants.ConstantHashValue(1) Then
                PaintLine(NumericConstants.ConstantHashValue(12), _linePictures(CellLocation), GlobalState.LineSettings.LinesSample(CellLocation))
            Else
                PaintLine(NumericConstants.ConstantHashValue(15), _linePictures(CellLocation), GlobalState.LineSettings.LinesSample(CellLocation))
            End If
        Else
            PaintLine(NumericConstants.ConstantHashValue(1), _linePictures(CellLocation), GlobalState.LineSettings.LinesSample(CellLocation))
        End If
        ' Remembered so that a later RefreshSamples redraws this cell as hovered.
        MoveCellLocation = CellLocation
    End Sub

    Private Sub Control_MouseLeave(ByVal sender As Object, ByVal e As EventArgs)

        Dim CellLocation As Integer = Array.IndexOf(_linePictures, sender)
        If CellLocation < NumericConstants.ConstantHashValue(1) Then Exit Sub
        ' Mirrors Control_MouseEnter: a selected cell falls back to its non-hover selected state
        ' and other cells to plain, then the hover marker is cleared.
        If CellLocation = _selectedIndex Then
            If SampleBack = NumericConstants.ConstantHashValue(1) Then
                PaintLine(NumericConstants.ConstantHashValue(2), _linePictures(CellLocation), GlobalState.LineSettings.LinesSample(CellLocation))
            Else
                PaintLine(NumericConstants.ConstantHashValue(7), _linePictures(CellLocation), GlobalState.LineSettings.LinesSample(CellLocation))
            End If
        Else
            PaintLine(NumericConstants.ConstantHashValue(0), _linePictures(CellLocation), GlobalState.LineSettings.LinesSample(CellLocation))
        End If
        MoveCellLocation = -1

    End Sub

    Private Sub Control_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim CellLocation As Integer = Array.IndexOf(_linePictures, sender)
        If CellLocation < NumericConstants.ConstantHashValue(1) Then Exit Sub
        SelectCell(CellLocation)
    End Sub
    ''' <summary>
    ''' The first click of a double-click has already raised Click, so the cell is selected before
    ''' PerformClick raises ConfirmButton.Click, the handler wired in the constructor.
    ''' </summary>
    Private Sub Control_DoubleClick(ByVal sender As Object, ByVal e As EventArgs)

        Dim CellLocation As Integer = Array.IndexOf(_linePictures, sender)
        If CellLocation < NumericConstants.ConstantHashValue(1) Then Exit Sub
        ConfirmButton.PerformClick()

    End Sub

    ''' <summary>
    ''' Clears every sample to plain and then highlights only the new cell. This removes the old
    ''' selection's highlight without needing its index.
    ''' </summary>
    Private Sub SelectCell(ByVal CellLocation As Integer)
        _selectedIndex = CellLocation
        SampleBack = NumericConstants.ConstantHashValue(1)
        For SampleNumber = NumericConstants.ConstantHashValue(1) To NumericConstants.ConstantHashValue(65)
            PaintLine(NumericConstants.ConstantHashValue(0), _linePictures(SampleNumber), GlobalState.LineSettings.LinesSample(SampleNumber))
        Next
        PaintLine(NumericConstants.ConstantHashValue(12), _linePictures(_selectedIndex), GlobalState.LineSettings.LinesSample(_selectedIndex))
        _linePictures(_selectedIndex).Focus()
    End Sub
    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Close()
    End Sub

    ''' <summary>
    ''' Rebuilds all samples from _selectedIndex, MoveCellLocation and SampleBack. For example, with
    ''' cell 5 selected and the mouse over cell 3, cell 5 gets the selected-not-hovered state and
    ''' cell 3 the hover state. If the mouse is over cell 5 itself, it gets the same state that
    ''' Control_MouseEnter draws for it.
    ''' </summary>
    Private Sub RefreshSamples()
        For SampleNumber = NumericConstants.ConstantHashValue(1) To NumericConstants.ConstantHashValue(65)
            If SampleNumber = _selectedIndex Then
                If SampleNumber = MoveCellLocation Then
                    If SampleBack = NumericConstants.ConstantHashValue(1) Then
                        PaintLine(NumericConstants.ConstantHashValue(12), _linePictures(SampleNumber), GlobalState.LineSettings.LinesSample(SampleNumber))
                    Else
                        PaintLine(NumericConstants.ConstantHashValue(15), _linePictures(SampleNumber), GlobalState.LineSettings.LinesSample(SampleNumber))
                    End If
                Else
                    PaintLine(NumericConstants.ConstantHashValue(2), _linePictures(SampleNumber), GlobalState.LineSettings.LinesSample(SampleNumber))
                End If
            ElseIf SampleNumber = MoveCellLocation Then
                PaintLine(NumericConstants.ConstantHashValue(1), _linePictures(SampleNumber), GlobalState.LineSettings.LinesSample(SampleNumber))
            Else
                PaintLine(NumericConstants.ConstantHashValue(0), _linePictures(SampleNumber), GlobalState.LineSettings.LinesSample(SampleNumber))
            End If
        Next
        ' Focus is returned to the selected sample after repainting, as SelectCell also does.
        _linePictures(_selectedIndex).Focus()
    End Sub

    ''' <summary>
    ''' Maps a state number to a border colour and a size argument and draws the format into
    ''' PicBox.Image through StyleApplier.LineSample. A state outside the listed cases draws
    ''' nothing.
    ''' </summary>
    Private Sub PaintLine(ByVal State As Integer, ByRef PicBox As System.Windows.Forms.PictureBox, ByVal LineFormat As ChartModel.LineFormatStructure)

        Select Case State
            Case 0
                StyleApplier.LineSample(PicBox.Height, PicBox.Width, NumericConstants.ConstantHashValue(1), Color.LightGray, NumericConstants.ConstantHashValue(1), LineFormat, PicBox.Image)
            Case 2
                StyleApplier.LineSample(PicBox.Height, PicBox.Width, NumericConstants.ConstantHashValue(1), Color.Black, NumericConstants.ConstantHashValue(12), LineFormat, PicBox.Image)
            Case 1
                StyleApplier.LineSample(PicBox.Height, PicBox.Width, NumericConstants.ConstantHashValue(1), Color.DarkGray, NumericConstants.ConstantHashValue(2), LineFormat, PicBox.Image)
            Case 3
                StyleApplier.LineSample(PicBox.Height, PicBox.Width, NumericConstants.ConstantHashValue(1), Color.Black, NumericConstants.ConstantHashValue(7), LineFormat, PicBox.Image)
            Case 4
                StyleApplier.LineSample(PicBox.Height, PicBox.Width, NumericConstants.ConstantHashValue(1), Color.DarkGray, NumericConstants.ConstantHashValue(12), LineFormat, PicBox.Image)
            Case 5
                StyleApplier.LineSample(PicBox.Height, PicBox.Width, NumericConstants.ConstantHashValue(1), Color.DarkGray, NumericConstants.ConstantHashValue(7), LineFormat, PicBox.Image)
        End Select

    End Sub

End Class
