''' <summary>
''' Helpers shared by DropDownButton and the controls built on it.
''' </summary>
Friend Module Subs

    ''' <summary>
    ''' Width of the arrow section at the right of a drop-down button, in pixels.
    ''' </summary>
    Friend Function GetSplitSectionWidth() As Integer
        Return 18
    End Function

    ''' <summary>
    ''' Fills DDWT with the defaults that the DefaultValue attributes of DropDownButton describe,
    ''' and gives it 101 button slots (0 to 100).
    ''' </summary>
    Friend Sub NewButtons(ByRef DDWT As DDWindowType)
        With DDWT
            ReDim .B(100)
            .ButtonCount = 2
            .ButtonHeight = 26
            .ButtonWidth = 100
            .ButtonImageAlign = ContentAlignment.MiddleCenter
            .ButtonTextAlign = ContentAlignment.MiddleLeft
            .ButtonTextImageRelation = TextImageRelation.ImageBeforeText
            .ButtonTextString = ""
            .ButtonLayoutString = ""
            .ButtonTextFont = DefaultFonts.myFont
            .ButtonTextColor = SystemColors.ControlText
            .ButtonUseCompatibleTextRendering = False
            .ButtonBackgroundImageLayout = ImageLayout.Stretch
            .ButtonRow1Autosize = False

            .CustomButtonShow = False
            .CustomButtonHeight = 26
            .CustomButtonText = "Customize"
            .CustomButtonImage = Nothing
            .CustomButtonImageAlign = ContentAlignment.MiddleLeft
            .CustomButtonTextAlign = ContentAlignment.MiddleLeft
            .CustomButtonTextImageRelation = TextImageRelation.ImageBeforeText
            .SeparatorHeight = 3
            .SeparatorColor = Color.FromArgb(240, 244, 246)
            .CustomButtonPadding = New Padding(0)

            .LabelHeight = 26
            .LabelTextString = ""
            .LabelLayoutString = ""
            .LabelForeColor = Color.FromArgb(0, 21, 110)
            .LabelFont = DefaultFonts.mySmallLabelFont
            .LabelBackgroundImage = Nothing
            .LabelBackgroundColor = Color.FromArgb(233, 239, 252)
            .LabelTextAlign = ContentAlignment.MiddleLeft
            .LabelPadding = New Padding(5)

            .ColumnCount = 1
            .BorderColor = Color.FromArgb(127, 157, 185)
            .BackColor = Color.White
            .BorderWidth = 1
            .LayoutOrientation = ButtonLayoutOrientation.Horizontal
        End With
    End Sub

    ''' <summary>
    ''' Puts the button back into the state that the mouse and focus give it now: Hot under the
    ''' mouse, Default when focused, Normal otherwise. A disabled button stays Disabled.
    ''' </summary>
    Friend Sub SetButtonDrawState(ByVal btn As Control, ByRef State As VisualStyles.PushButtonState)
        If Not btn.Enabled Then
            State = VisualStyles.PushButtonState.Disabled
        ElseIf btn.ClientRectangle.Contains(btn.PointToClient(Cursor.Position)) Then
            State = VisualStyles.PushButtonState.Hot
        ElseIf btn.Focused Then
            State = VisualStyles.PushButtonState.Default
        Else
            State = VisualStyles.PushButtonState.Normal
        End If
    End Sub

End Module
