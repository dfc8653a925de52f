''' <summary>
''' Lets the user pick one of a grid of picture-box slots, each showing a symbol from
''' GlobalState.PlotSettings.SymbolAnsiSJIS, beside a preview of the symbol being saved. On Load,
''' the slots are gathered into an index-addressed array and painted with a base border, and one
''' slot is marked as selected. Unless the form is in stand-alone drawing mode, mouse handlers are
''' then attached. The hover, leave and click handlers find the sender's array index and redraw that
''' slot through GetSymbolPicture, which paints the symbol and then a border whose color and
''' thickness follow a numeric code. The shared selected and hovered indices decide which border
''' each slot gets, and a double-click on a slot runs the Save button's click.
''' </summary>
Public Class SaveSymbolFrm
    ''' <summary>
    ''' Read only in InitializearPictureBoxArray, so it must be assigned before the form loads for
    ''' the preview box to show it.
    ''' </summary>
    Friend _previewSymbol As ChartModel.SymbolStructure
    Friend _symbolSlots() As GALVITRO2.PictureBoxNC
    ''' <summary>
    ''' Index of the selected slot. It decides which slot gets a selected border in every redraw and
    ''' which slot receives focus.
    ''' </summary>
    Friend _selectedSlot As Integer
    ''' <summary>
    ''' Compared with the table value at index 1 to choose between two border codes for the selected
    ''' slot on mouse enter and mouse leave.
    ''' </summary>
    Private _justClicked As Integer = ConstantTable2.ConstantHashValue(1)
    ''' <summary>
    ''' -1 means the pointer is over no slot. MouseEnter sets it, MouseLeave resets it, and
    ''' UnFocusAll reads it.
    ''' </summary>
    Private _hoveredSlot As Integer = -1
    ''' <summary>
    ''' When True, no mouse handlers are attached, so the slots only display symbols. Nothing in
    ''' this class sets it, so it is False unless assigned before Load.
    ''' </summary>
    Private _isStandAloneDrawing As Boolean

    ' Sets the selected symbol slot and redraws the borders of all slots.
    Private Sub SetPictureBorder(iIndex As Integer)
        _selectedSlot = iIndex
        _justClicked = ConstantTable2.ConstantHashValue(1)

        ' Every slot in the loop range is repainted with the base border first, which clears the
        ' highlight from the previously selected slot before the new one is drawn over it.
        For I = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(65)
            GetSymbolPicture(ConstantTable2.ConstantHashValue(0), _symbolSlots(I), GlobalState.PlotSettings.SymbolAnsiSJIS(I))
        Next
        GetSymbolPicture(ConstantTable2.ConstantHashValue(12), _symbolSlots(_selectedSlot), GlobalState.PlotSettings.SymbolAnsiSJIS(_selectedSlot))
        _symbolSlots(_selectedSlot).Focus()

    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Close()
    End Sub

    ' Maps the areas where the user can click to save the current symbol
    Private Sub InitializearPictureBoxArray()
        ' The upper bound comes from a table value, and slots are stored at table-defined indices,
        ' so a control's name suffix does not match its array position.
        ReDim _symbolSlots(ConstantTable2.ConstantHashValue(41) - 1)  ' all pictureboxes go in this array for easy notation in this code
        _symbolSlots(ConstantTable2.ConstantHashValue(1)) = SymbolSlot03
        _symbolSlots(ConstantTable2.ConstantHashValue(2)) = SymbolSlot06
        _symbolSlots(ConstantTable2.ConstantHashValue(12)) = SymbolSlot08
        _symbolSlots(ConstantTable2.ConstantHashValue(7)) = SymbolSlot10
        _symbolSlots(ConstantTable2.ConstantHashValue(15)) = SymbolSlot14
        _symbolSlots(ConstantTable2.ConstantHashValue(8)) = SymbolSlot18
        _symbolSlots(ConstantTable2.ConstantHashValue(6)) = SymbolSlot19
        _symbolSlots(ConstantTable2.ConstantHashValue(24)) = SymbolSlot15
        _symbolSlots(ConstantTable2.ConstantHashValue(25)) = SymbolSlot11
        _symbolSlots(ConstantTable2.ConstantHashValue(4)) = SymbolSlot07
        _symbolSlots(ConstantTable2.ConstantHashValue(3)) = SymbolSlot04
        _symbolSlots(ConstantTable2.ConstantHashValue(31)) = SymbolSlot01
        _symbolSlots(ConstantTable2.ConstantHashValue(48)) = SymbolSlot02
        _symbolSlots(ConstantTable2.ConstantHashValue(18)) = SymbolSlot05
        _symbolSlots(ConstantTable2.ConstantHashValue(67)) = SymbolSlot09
        _symbolSlots(ConstantTable2.ConstantHashValue(26)) = SymbolSlot13
        _symbolSlots(ConstantTable2.ConstantHashValue(68)) = SymbolSlot17
        _symbolSlots(ConstantTable2.ConstantHashValue(64)) = SymbolSlot20
        _symbolSlots(ConstantTable2.ConstantHashValue(121)) = SymbolSlot16
        _symbolSlots(ConstantTable2.ConstantHashValue(65)) = SymbolSlot12

        ' Base-border pass over the same slot range that SetPictureBorder and UnFocusAll use.
        For I = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(65)
            GetSymbolPicture(ConstantTable2.ConstantHashValue(0), _symbolSlots(I), GlobalState.PlotSettings.SymbolAnsiSJIS(I))
        Next
        ' The slot at the first index starts out selected. It is drawn with the same code
        ' MouseLeave uses for the selected slot.
        _selectedSlot = ConstantTable2.ConstantHashValue(1)
        GetSymbolPicture(ConstantTable2.ConstantHashValue(2), _symbolSlots(ConstantTable2.ConstantHashValue(1)), GlobalState.PlotSettings.SymbolAnsiSJIS(ConstantTable2.ConstantHashValue(1)))

        ' The preview box gets the symbol passed in through _previewSymbol, using the base border
        ' code.
        GetSymbolPicture(ConstantTable2.ConstantHashValue(0), SymbolPreview, _previewSymbol)

        If _isStandAloneDrawing = False Then
            ' Handlers are attached only to slots in the loop range, so a slot outside it never
            ' reacts to the mouse.
            For I = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(65)
                AddHandler _symbolSlots(I).Click, AddressOf pb_Click
                AddHandler _symbolSlots(I).MouseEnter, AddressOf pb_MouseEnter
                AddHandler _symbolSlots(I).MouseLeave, AddressOf pb_MouseLeave
                AddHandler _symbolSlots(I).DoubleClick, AddressOf pb_SaveSymbol_DblClick
            Next
        End If
    End Sub

    Private Sub pb_MouseEnter(ByVal sender As Object, ByVal e As EventArgs)
        ' Array.IndexOf returns -1 for a sender not in the array, and the guard below rejects that
        ' result along with any index below the first slot.
        Dim iIndexOfSender As Integer = Array.IndexOf(_symbolSlots, sender)

        If iIndexOfSender < ConstantTable2.ConstantHashValue(1) Then Exit Sub
        ' A hovered slot that is also selected keeps a selected-style border. Any other hovered
        ' slot gets the plain hover code.
        If iIndexOfSender = _selectedSlot Then
            If _justClicked = ConstantTable2.ConstantHashValue(1) Then
                GetSymbolPicture(ConstantTable2.ConstantHashValue(12), _symbolSlots(iIndexOfSender), GlobalState.PlotSettings.SymbolAnsiSJIS(iIndexOfSender))
            Else
                GetSymbolPicture(ConstantTable2.ConstantHashValue(15), _symbolSlots(iIndexOfSender), GlobalState.PlotSettings.SymbolAnsiSJIS(iIndexOfSender))
            End If
        Else
            GetSymbolPicture(ConstantTable2.ConstantHashValue(1), _symbolSlots(iIndexOfSender), GlobalState.PlotSettings.SymbolAnsiSJIS(iIndexOfSender))
        End If
        ' Recorded so UnFocusAll can redraw this slot with its hover border.
        _hoveredSlot = iIndexOfSender

    End Sub

    Private Sub pb_MouseLeave(ByVal sender As Object, ByVal e As EventArgs)
        Dim iIndexOfSender As Integer = Array.IndexOf(_symbolSlots, sender)

        If iIndexOfSender < ConstantTable2.ConstantHashValue(1) Then Exit Sub
        ' Mirrors MouseEnter: the selected slot goes back to its selected border and other slots
        ' return to the base border.
        If iIndexOfSender = _selectedSlot Then
            If _justClicked = ConstantTable2.ConstantHashValue(1) Then
                GetSymbolPicture(ConstantTable2.ConstantHashValue(2), _symbolSlots(iIndexOfSender), GlobalState.PlotSettings.SymbolAnsiSJIS(iIndexOfSender))
            Else
                GetSymbolPicture(ConstantTable2.ConstantHashValue(7), _symbolSlots(iIndexOfSender), GlobalState.PlotSettings.SymbolAnsiSJIS(iIndexOfSender))
            End If
        Else
            GetSymbolPicture(ConstantTable2.ConstantHashValue(0), _symbolSlots(iIndexOfSender), GlobalState.PlotSettings.SymbolAnsiSJIS(iIndexOfSender))
        End If
        _hoveredSlot = -1

    End Sub

    Private Sub pb_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' SENDER CONTAINS A REF TO THE CONTROL OF CONCERN

        Dim iIndexOfSender As Integer = Array.IndexOf(_symbolSlots, sender)
        If iIndexOfSender < ConstantTable2.ConstantHashValue(1) Then Exit Sub ' user clicked outside the selectable area (just the symbols)
        ' Clicking makes this slot the selection, repaints the other slots and moves focus to it.
        SetPictureBorder(iIndexOfSender)

    End Sub

    ' saves the symbol when a slot is double-clicked
    Private Sub pb_SaveSymbol_DblClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim iIndexOfSender As Integer = Array.IndexOf(_symbolSlots, sender)
        If iIndexOfSender < ConstantTable2.ConstantHashValue(1) Then Exit Sub ' user clicked outside the selectable area (just the symbols)
        ' PerformClick raises SaveButton's Click, so double-click and the button share one save
        ' path. The Click that comes before a double-click has already selected this slot through
        ' pb_Click.
        SaveButton.PerformClick()
    End Sub

    Private Sub SaveSymbolFrm_HelpButtonClicked(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        Dim No As String = ""
        WindowMessenger.SendText(No, ConstantTable2.ConstantHashValue(0))
    End Sub

    ''' <summary>
    ''' Rebuilds every slot's border from both the selected and hovered state, using the same code
    ''' choices as the enter and leave handlers, then gives focus back to the selected slot.
    ''' </summary>
    Private Sub UnFocusAll()
        For I = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(65)
            If I = _selectedSlot Then
                If I = _hoveredSlot Then
                    If _justClicked = ConstantTable2.ConstantHashValue(1) Then
                        GetSymbolPicture(ConstantTable2.ConstantHashValue(12), _symbolSlots(I), GlobalState.PlotSettings.SymbolAnsiSJIS(I))
                    Else
                        GetSymbolPicture(ConstantTable2.ConstantHashValue(15), _symbolSlots(I), GlobalState.PlotSettings.SymbolAnsiSJIS(I))
                    End If
                Else
                    GetSymbolPicture(ConstantTable2.ConstantHashValue(2), _symbolSlots(I), GlobalState.PlotSettings.SymbolAnsiSJIS(I))
                End If
            ElseIf I = _hoveredSlot Then
                GetSymbolPicture(ConstantTable2.ConstantHashValue(1), _symbolSlots(I), GlobalState.PlotSettings.SymbolAnsiSJIS(I))
            Else
                GetSymbolPicture(ConstantTable2.ConstantHashValue(0), _symbolSlots(I), GlobalState.PlotSettings.SymbolAnsiSJIS(I))
            End If
        Next
        _symbolSlots(_selectedSlot).Focus()

    End Sub

#Region "GetSymbolPicture"
    ' Draws the symbol into the picturebox and frames it with the border for the given image index
    Private Sub GetSymbolPicture(iImageIndex As Integer, ByRef pbPictureBox As PictureBox, SymbolStruc As ChartModel.SymbolStructure)
        Dim iColorCode As Integer = iImageIndex

        ' The symbol is drawn into the box's existing Image before the border, so the border ends
        ' up on top, and the box must already hold an Image.
        PlotDrawingHelpers.DrawSymbolByIndex(ConstantTable2.ConstantHashValue(0), SymbolStruc, pbPictureBox.Image)

        ' Only codes 0 to 5 draw a border. 0, 1, 2 and 4 select light gray, gray, black and dark
        ' gray, while 3 and 5 use black and dark gray with a different thickness. Any other code
        ' leaves the symbol unframed.
        Select Case iColorCode
            Case 0
                DrawRectangleDiagramImage(Color.LightGray, ConstantTable2.ConstantHashValue(1), pbPictureBox)
            Case 1
                DrawRectangleDiagramImage(Color.Gray, ConstantTable2.ConstantHashValue(12), pbPictureBox)
            Case 2
                DrawRectangleDiagramImage(Color.Black, ConstantTable2.ConstantHashValue(12), pbPictureBox)
            Case 3
                DrawRectangleDiagramImage(Color.Black, ConstantTable2.ConstantHashValue(15), pbPictureBox)
            Case 4
                DrawRectangleDiagramImage(Color.DarkGray, ConstantTable2.ConstantHashValue(12), pbPictureBox)
            Case 5
                DrawRectangleDiagramImage(Color.DarkGray, ConstantTable2.ConstantHashValue(15), pbPictureBox)
        End Select

    End Sub


    ' Draws a rectangle of the given color and thickness around the picturebox's image
    Private Sub DrawRectangleDiagramImage(Color As Color, iBorderThickness As Integer, ByRef pbPictureBox As PictureBox)
        ' Draws directly onto the box's Image, which must be a Bitmap for the cast to succeed.
        Using g As Graphics = Graphics.FromImage(CType(pbPictureBox.Image, Bitmap))
            Using p As System.Drawing.Pen = New System.Drawing.Pen(Color, iBorderThickness)
                g.DrawRectangle(p, ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0),
                                    pbPictureBox.Width - ConstantTable2.ConstantHashValue(1), pbPictureBox.Height - ConstantTable2.ConstantHashValue(1))
            End Using
        End Using
        ' The image was changed in place, so Invalidate is needed to make the PictureBox repaint
        ' and show the new border.
        pbPictureBox.Invalidate()
    End Sub

#End Region

    Private Sub SaveSymbolFrm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The slot array and its handlers exist only after Load, so _previewSymbol and
        ' _isStandAloneDrawing must be set before the form is shown.
        InitializearPictureBoxArray()
    End Sub

End Class
