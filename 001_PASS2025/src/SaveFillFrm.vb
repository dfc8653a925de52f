' A dialog that shows a grid of fill swatches, each drawn from GlobalState.ButtonLayout.Fills,
' with a preview of _fillData, and lets the user pick one. InitPictureArray maps the designer
' cells into PictureArray, paints them and wires the mouse handlers; the other handlers depend on
' that array being filled. The handlers share three pieces of state: _selectedIndex (the chosen
' cell), prec (the hovered cell) and curPlay (which look the selected cell gets). A click selects
' a cell, and a double-click also presses SaveButton.
Imports GALVITRO

Public Class SaveFillFrm

    ''' <summary>
    ''' Fill drawn into PreviewBox when the grid is first painted.
    ''' </summary>
    Friend _fillData As ChartModel.FillStructure
    ''' <summary>
    ''' The array index of each cell is also its index into GlobalState.ButtonLayout.Fills and the
    ''' value a click reports as the selection.
    ''' </summary>
    Friend PictureArray() As PictureBoxNC
    Friend _selectedIndex As Integer
    ''' <summary>
    ''' Picks between the two image states used for the selected cell; RaiseCustomEvent resets it to
    ''' this starting value.
    ''' </summary>
    Private curPlay As Integer = NumericConstants.ConstantHashValue(1)
    ''' <summary>
    ''' Index of the cell under the mouse, or -1 for none; -1 never equals a valid array index, so
    ''' LeaveArray then treats no cell as hovered.
    ''' </summary>
    Private prec As Integer = -1
    ''' <summary>
    ''' When True, the cells are painted but get no mouse handlers, so the grid cannot be hovered,
    ''' selected or double-clicked.
    ''' </summary>
    Private SelectionPerm As Boolean

    Public Sub New()
        InitializeComponent()
        AddHandler Me.Load, AddressOf SaveFillFrm_Load
        AddHandler SaveButton.Click, AddressOf SaveButton_Click
    End Sub

    Private Sub InitPictureArray()

        ' The slot each cell is stored in, not its name order, decides which Fills entry it shows.
        ReDim PictureArray(NumericConstants.ConstantHashValue(41) - 1)
        PictureArray(NumericConstants.ConstantHashValue(65)) = FillCell01
        PictureArray(NumericConstants.ConstantHashValue(121)) = FillCell02
        PictureArray(NumericConstants.ConstantHashValue(64)) = FillCell03
        PictureArray(NumericConstants.ConstantHashValue(68)) = FillCell04
        PictureArray(NumericConstants.ConstantHashValue(26)) = FillCell05
        PictureArray(NumericConstants.ConstantHashValue(67)) = FillCell06
        PictureArray(NumericConstants.ConstantHashValue(18)) = FillCell07
        PictureArray(NumericConstants.ConstantHashValue(48)) = FillCell08
        PictureArray(NumericConstants.ConstantHashValue(31)) = FillCell09
        PictureArray(NumericConstants.ConstantHashValue(3)) = FillCell10
        PictureArray(NumericConstants.ConstantHashValue(4)) = FillCell11
        PictureArray(NumericConstants.ConstantHashValue(25)) = FillCell12
        PictureArray(NumericConstants.ConstantHashValue(24)) = FillCell13
        PictureArray(NumericConstants.ConstantHashValue(6)) = FillCell14
        PictureArray(NumericConstants.ConstantHashValue(8)) = FillCell15
        PictureArray(NumericConstants.ConstantHashValue(15)) = FillCell16
        PictureArray(NumericConstants.ConstantHashValue(7)) = FillCell17
        PictureArray(NumericConstants.ConstantHashValue(12)) = FillCell18
        PictureArray(NumericConstants.ConstantHashValue(2)) = FillCell19
        PictureArray(NumericConstants.ConstantHashValue(1)) = FillCell20

        ' Paints every cell the handlers cover in the plain state before any selection is shown.
        For c As Integer = NumericConstants.ConstantHashValue(1) To NumericConstants.ConstantHashValue(65)
            Me.SetImageStateEventImageProperty(NumericConstants.ConstantHashValue(0), PictureArray(c), GlobalState.ButtonLayout.Fills(c))
        Next

        ' Gives the first looped slot the state that MouseLeave and LeaveArray use for the
        ' selected, unhovered cell.
        Me.SetImageStateEventImageProperty(NumericConstants.ConstantHashValue(2), PictureArray(NumericConstants.ConstantHashValue(1)), GlobalState.ButtonLayout.Fills(NumericConstants.ConstantHashValue(1)))

        Me.SetImageStateEventImageProperty(NumericConstants.ConstantHashValue(0), PreviewBox, _fillData)

        If Not SelectionPerm Then

            For c As Integer = NumericConstants.ConstantHashValue(1) To NumericConstants.ConstantHashValue(65)
                ' The four handlers are added in one pass over the same index range that the
                ' painting loop covers.
                AddHandler PictureArray(c).Click, AddressOf PictureBoxNC42_Click
                AddHandler PictureArray(c).MouseEnter, AddressOf PictureBoxNC42_MouseEnter
                AddHandler PictureArray(c).MouseLeave, AddressOf PictureBoxNC42_MouseLeave
                AddHandler PictureArray(c).DoubleClick, AddressOf PictureBoxNC42_DoubleClick
            Next

        End If

    End Sub

    Private Sub PictureBoxNC42_MouseEnter(sender As Object, e As EventArgs)

        ' IndexOf returns -1 for a sender not found in the array. The guard below also rejects any
        ' slot lower than the loops' starting index.
        Dim index As Integer = Array.IndexOf(PictureArray, sender)

        If index < NumericConstants.ConstantHashValue(1) Then Return

        ' A selected cell gets a hover state that depends on curPlay, while any other cell gets
        ' the plain hover state.
        If index = _selectedIndex Then
            If curPlay = NumericConstants.ConstantHashValue(1) Then
                Me.SetImageStateEventImageProperty(NumericConstants.ConstantHashValue(12), PictureArray(index), GlobalState.ButtonLayout.Fills(index))
            Else
                Me.SetImageStateEventImageProperty(NumericConstants.ConstantHashValue(15), PictureArray(index), GlobalState.ButtonLayout.Fills(index))
            End If
        Else
            Me.SetImageStateEventImageProperty(NumericConstants.ConstantHashValue(1), PictureArray(index), GlobalState.ButtonLayout.Fills(index))
        End If

        ' Records the hovered cell so that LeaveArray can repaint it with its hover state.
        Me.prec = index

    End Sub

    Private Sub PictureBoxNC42_MouseLeave(sender As Object, e As EventArgs)

        Dim index As Integer = Array.IndexOf(PictureArray, sender)

        If index < NumericConstants.ConstantHashValue(1) Then Return

        ' Mirrors MouseEnter by restoring the selected look or the plain look, and then clears
        ' prec.
        If index = _selectedIndex Then
            If curPlay = NumericConstants.ConstantHashValue(1) Then
                Me.SetImageStateEventImageProperty(NumericConstants.ConstantHashValue(2), PictureArray(index), GlobalState.ButtonLayout.Fills(index))
            Else
                Me.SetImageStateEventImageProperty(NumericConstants.ConstantHashValue(7), PictureArray(index), GlobalState.ButtonLayout.Fills(index))
            End If
        Else
            Me.SetImageStateEventImageProperty(NumericConstants.ConstantHashValue(0), PictureArray(index), GlobalState.ButtonLayout.Fills(index))
        End If

        Me.prec = -1

    End Sub

    Private Sub PictureBoxNC42_Click(sender As Object, e As EventArgs)

        Dim index As Integer = Array.IndexOf(PictureArray, sender)

        If index < NumericConstants.ConstantHashValue(1) Then Return

        RaiseCustomEvent(index)

    End Sub

    Private Sub PictureBoxNC42_DoubleClick(sender As Object, e As EventArgs)

        Dim index As Integer = Array.IndexOf(PictureArray, sender)

        If index < NumericConstants.ConstantHashValue(1) Then Return

        ' Routes to the SaveButton_Click handler registered in the constructor, as if the user had
        ' pressed Save.
        SaveButton.PerformClick()

    End Sub

    Private Sub RaiseCustomEvent(index As Integer)

        ' The order matters: the index is stored first, every cell is reset to plain, and then
        ' only the chosen cell is repainted. This leaves exactly one highlighted cell.
        Me._selectedIndex = index
        Me.curPlay = NumericConstants.ConstantHashValue(1)

        For b As Integer = NumericConstants.ConstantHashValue(1) To NumericConstants.ConstantHashValue(65)
            Me.SetImageStateEventImageProperty(NumericConstants.ConstantHashValue(0), PictureArray(b), GlobalState.ButtonLayout.Fills(b))
        Next

        ' Uses the same state MouseEnter gives a hovered selected cell, since the mouse is over
        ' the cell just clicked.
        Me.SetImageStateEventImageProperty(NumericConstants.ConstantHashValue(12), PictureArray(_selectedIndex), GlobalState.ButtonLayout.Fills(_selectedIndex))

        ' Moving focus to the chosen cell keeps the keyboard focus on the current selection.
        PictureArray(_selectedIndex).Focus()

    End Sub

    Private Sub CancelButton_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub

    Private Sub SaveFillFrm_HelpButtonClicked(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked

        Dim helpNumber As String = ""
        ' Forwards helpNumber to WindowMessenger.SendText together with the ConstantHashValue(0)
        ' argument.
        WindowMessenger.SendText(helpNumber, NumericConstants.ConstantHashValue(0))

    End Sub

    Private Sub LeaveArray()

        ' Repaints every cell from _selectedIndex and prec. A cell that is both selected and
        ' hovered depends on curPlay, a selected cell alone gets the resting selected state, a
        ' hovered cell gets the hover state, and all others are plain.
        For a As Integer = NumericConstants.ConstantHashValue(1) To NumericConstants.ConstantHashValue(65)

            If a = Me._selectedIndex Then
                If a = Me.prec Then
                    If curPlay = NumericConstants.ConstantHashValue(1) Then
                        Me.SetImageStateEventImageProperty(NumericConstants.ConstantHashValue(12), PictureArray(a), GlobalState.ButtonLayout.Fills(a))
                    Else
                        Me.SetImageStateEventImageProperty(NumericConstants.ConstantHashValue(15), PictureArray(a), GlobalState.ButtonLayout.Fills(a))
                    End If
                Else
                    Me.SetImageStateEventImageProperty(NumericConstants.ConstantHashValue(2), PictureArray(a), GlobalState.ButtonLayout.Fills(a))
                End If
            Else
                If a = Me.prec Then
                    Me.SetImageStateEventImageProperty(NumericConstants.ConstantHashValue(1), PictureArray(a), GlobalState.ButtonLayout.Fills(a))
                Else
                    Me.SetImageStateEventImageProperty(NumericConstants.ConstantHashValue(0), PictureArray(a), GlobalState.ButtonLayout.Fills(a))
                End If
            End If

        Next

        ' The index must already point at a filled slot, or there is no control to focus.
        PictureArray(_selectedIndex).Focus()

    End Sub

End Class
