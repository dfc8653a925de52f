' Builds the image sets for split-button and drop-down-button windows from shared catalogs held in
' GlobalState. Each routine follows the same sequence: apply a button style, call ConfigureWindow
' on the button's DDWT with a size and text keys, pass the image size through MeasureHelper, then
' draw one image per item into successive `.DDWT.B(...).Image` targets. Later item groups are
' placed after earlier ones by adding the earlier groups' counts to the index, so the GlobalState
' counts and item lists must be filled before any routine runs. The split and drop-down routines
' mirror each other and differ only in the style call and the string keys.
Imports GALVITRO

Partial Module ButtonImages
    ''' <summary>
    ''' Draws the ButtonLayout primary, secondary and tertiary items into one run of targets on a
    ''' split button. The three groups sit back to back in the order primary, secondary, tertiary,
    ''' and each image is drawn with DrawStateImage on a LightGray background.
    ''' </summary>
    Public Sub SetupSplitButtonLayout(ByRef button As SplitButton)
        ' The image starts square: `imageHeight` is copied from `imageWidth` inside the With
        ' block, so changing this one table value resizes both sides.
        Dim imageWidth As Integer = ConstantTable2.ConstantHashValue(88), imageHeight As Integer, count As Integer, index As Integer
        Dim secondCount As Integer, secondIndex As Integer, thirdCount As Integer, thirdIndex As Integer
        With button
            imageHeight = imageWidth
            ' The style is applied before ConfigureWindow, so the window setup below runs on a
            ' button that already has its split style.
            ApplySplitButtonStyle(button)
            ' ConfigureWindow receives the raw image size plus a table offset. The width and
            ' height used for drawing are only adjusted after this call, so the window and the
            ' drawn images are sized from different values.
            ConfigureWindow(button.DDWT, ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(4), StringTable.GetString(3128279), StringTable.GetString(3126332), StringTable.GetString(3126386), imageWidth + ConstantTable2.ConstantHashValue(1), imageHeight + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(26), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
            ' This adjusted width, and the adjusted height on the next line, are the sizes every
            ' DrawStateImage call below uses.
            imageWidth = MeasureHelper.AdjustWidth(imageWidth, ConstantTable2.ConstantHashValue(0))
            imageHeight = MeasureHelper.AdjustHeight(imageHeight, ConstantTable2.ConstantHashValue(0))
            ' The bound is read once before the loop. If PrimaryCount is below the start value,
            ' the loop body never runs and no primary images are drawn.
            count = GlobalState.ButtonLayout.PrimaryCount
            index = ConstantTable2.ConstantHashValue(1)
            While index <= count
                DrawStateImage(ConstantTable2.ConstantHashValue(1), imageWidth, imageHeight, System.Drawing.Color.LightGray, GlobalState.ButtonLayout.PrimaryItems(index), .DDWT.B(index).Image)
                index += ConstantTable2.ConstantHashValue(1)
            End While
            ' Secondary targets are shifted past the primary block. For example, with PrimaryCount
            ' 5 and secondIndex 2, the image goes to target 7.
            secondCount = GlobalState.ButtonLayout.SecondaryCount
            secondIndex = ConstantTable2.ConstantHashValue(1)
            While secondIndex <= secondCount
                DrawStateImage(ConstantTable2.ConstantHashValue(1), imageWidth, imageHeight, System.Drawing.Color.LightGray, GlobalState.ButtonLayout.SecondaryItems(secondIndex), .DDWT.B(GlobalState.ButtonLayout.PrimaryCount + secondIndex).Image)
                secondIndex += ConstantTable2.ConstantHashValue(1)
            End While
            thirdCount = GlobalState.ButtonLayout.TertiaryCount
            thirdIndex = ConstantTable2.ConstantHashValue(1)
            While thirdIndex <= thirdCount
                ' Tertiary targets are shifted past both earlier blocks. For example, with
                ' PrimaryCount 5, SecondaryCount 3 and thirdIndex 2, the image goes to target 10.
                ' Both counts are read again here, so they must not change between loops.
                DrawStateImage(ConstantTable2.ConstantHashValue(1), imageWidth, imageHeight, System.Drawing.Color.LightGray, GlobalState.ButtonLayout.TertiaryItems(thirdIndex), .DDWT.B(GlobalState.ButtonLayout.PrimaryCount + GlobalState.ButtonLayout.SecondaryCount + thirdIndex).Image)
                thirdIndex += ConstantTable2.ConstantHashValue(1)
            End While
        End With
    End Sub
    ''' <summary>
    ''' Does the same work as the split-button layout routine, but for a drop-down button: it
    ''' applies the drop-down style and uses its own text keys, then draws the same ButtonLayout
    ''' groups into the same offsets.
    ''' </summary>
    Public Sub SetupDropDownButtonLayout(ByRef button As DropDownButton)
        Dim imageWidth As Integer = ConstantTable2.ConstantHashValue(88), imageHeight As Integer, count As Integer, index As Integer
        Dim secondCount As Integer, secondIndex As Integer, thirdCount As Integer, thirdIndex As Integer
        With button
            imageHeight = imageWidth
            ApplyDropDownButtonStyle(button)
            ' Apart from its three text keys, this call has the same argument list as the split
            ' version, so both button kinds get the same window geometry.
            ConfigureWindow(button.DDWT, ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(4), StringTable.GetString(3114891), StringTable.GetString(3119868), StringTable.GetString(3117916), imageWidth + ConstantTable2.ConstantHashValue(1), imageHeight + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(26), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
            imageWidth = MeasureHelper.AdjustWidth(imageWidth, ConstantTable2.ConstantHashValue(0))
            imageHeight = MeasureHelper.AdjustHeight(imageHeight, ConstantTable2.ConstantHashValue(0))
            count = GlobalState.ButtonLayout.PrimaryCount
            index = ConstantTable2.ConstantHashValue(1)
            While index <= count
                ' The ButtonLayout items are passed to DrawStateImage as they are. The state
                ' routines below instead pass each item through ShapeDataIo.ResolveEntry first.
                DrawStateImage(ConstantTable2.ConstantHashValue(1), imageWidth, imageHeight, System.Drawing.Color.LightGray, GlobalState.ButtonLayout.PrimaryItems(index), .DDWT.B(index).Image)
                index += ConstantTable2.ConstantHashValue(1)
            End While
            secondCount = GlobalState.ButtonLayout.SecondaryCount
            secondIndex = ConstantTable2.ConstantHashValue(1)
            While secondIndex <= secondCount
                DrawStateImage(ConstantTable2.ConstantHashValue(1), imageWidth, imageHeight, System.Drawing.Color.LightGray, GlobalState.ButtonLayout.SecondaryItems(secondIndex), .DDWT.B(GlobalState.ButtonLayout.PrimaryCount + secondIndex).Image)
                secondIndex += ConstantTable2.ConstantHashValue(1)
            End While
            thirdCount = GlobalState.ButtonLayout.TertiaryCount
            thirdIndex = ConstantTable2.ConstantHashValue(1)
            While thirdIndex <= thirdCount
                DrawStateImage(ConstantTable2.ConstantHashValue(1), imageWidth, imageHeight, System.Drawing.Color.LightGray, GlobalState.ButtonLayout.TertiaryItems(thirdIndex), .DDWT.B(GlobalState.ButtonLayout.PrimaryCount + GlobalState.ButtonLayout.SecondaryCount + thirdIndex).Image)
                thirdIndex += ConstantTable2.ConstantHashValue(1)
            End While
        End With
    End Sub
    ''' <summary>
    ''' Fills a split button with one image per GradientCatalog entry, grouped as primary, secondary
    ''' and tertiary blocks in the same back-to-back layout as the ButtonLayout routine. Unlike that
    ''' routine, it resolves each entry first and passes a different first argument to
    ''' DrawStateImage.
    ''' </summary>
    Public Sub SetupSplitButtonStates(ByRef button As SplitButton)
        Dim imageWidth As Integer = ConstantTable2.ConstantHashValue(88), imageHeight As Integer, count As Integer, index As Integer
        Dim secondCount As Integer, secondIndex As Integer, thirdCount As Integer, thirdIndex As Integer
        With button
            imageHeight = imageWidth
            ApplySplitButtonStyle(button)
            ' The first argument and the first two text keys differ from the layout routine, and
            ' the third text is empty, so this window is configured without that text.
            ConfigureWindow(button.DDWT, ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(4), StringTable.GetString(3139889), StringTable.GetString(3139853), "", imageWidth + ConstantTable2.ConstantHashValue(1), imageHeight + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(26), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
            imageWidth = MeasureHelper.AdjustWidth(imageWidth, ConstantTable2.ConstantHashValue(0))
            imageHeight = MeasureHelper.AdjustHeight(imageHeight, ConstantTable2.ConstantHashValue(0))
            count = GlobalState.GradientCatalog.PrimaryCount
            index = ConstantTable2.ConstantHashValue(1)
            While index <= count
                ' Each catalog item is passed through ShapeDataIo.ResolveEntry, and the result is
                ' handed straight to DrawStateImage, so the resolved form is what gets drawn.
                DrawStateImage(ConstantTable2.ConstantHashValue(0), imageWidth, imageHeight, System.Drawing.Color.LightGray, ShapeDataIo.ResolveEntry(GlobalState.GradientCatalog.PrimaryItems(index)), .DDWT.B(index).Image)
                index += ConstantTable2.ConstantHashValue(1)
            End While
            secondCount = GlobalState.GradientCatalog.SecondaryCount
            secondIndex = ConstantTable2.ConstantHashValue(1)
            While secondIndex <= secondCount
                ' The offset is written as index plus PrimaryCount rather than the other way
                ' round. The sum is the same, so secondary images still follow the primary block.
                DrawStateImage(ConstantTable2.ConstantHashValue(0), imageWidth, imageHeight, System.Drawing.Color.LightGray, ShapeDataIo.ResolveEntry(GlobalState.GradientCatalog.SecondaryItems(secondIndex)), .DDWT.B(secondIndex + GlobalState.GradientCatalog.PrimaryCount).Image)
                secondIndex += ConstantTable2.ConstantHashValue(1)
            End While
            thirdCount = GlobalState.GradientCatalog.TertiaryCount
            thirdIndex = ConstantTable2.ConstantHashValue(1)
            While thirdIndex <= thirdCount
                ' This uses the same three-part sum as the layout routine, built from
                ' GradientCatalog counts rather than ButtonLayout counts.
                DrawStateImage(ConstantTable2.ConstantHashValue(0), imageWidth, imageHeight, System.Drawing.Color.LightGray, ShapeDataIo.ResolveEntry(GlobalState.GradientCatalog.TertiaryItems(thirdIndex)), .DDWT.B(thirdIndex + GlobalState.GradientCatalog.PrimaryCount + GlobalState.GradientCatalog.SecondaryCount).Image)
                thirdIndex += ConstantTable2.ConstantHashValue(1)
            End While
        End With
    End Sub
    ''' <summary>
    ''' Mirrors the split-button state routine for a drop-down button. It changes only the style
    ''' call and the two text keys, and draws the same resolved GradientCatalog blocks.
    ''' </summary>
    Public Sub SetupDropDownButtonStates(ByRef button As DropDownButton)
        Dim imageWidth As Integer = ConstantTable2.ConstantHashValue(88), imageHeight As Integer, count As Integer, index As Integer
        Dim secondCount As Integer, secondIndex As Integer, thirdCount As Integer, thirdIndex As Integer
        With button
            imageHeight = imageWidth
            ApplyDropDownButtonStyle(button)
            ConfigureWindow(button.DDWT, ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(4), StringTable.GetString(3140121), StringTable.GetString(3140215), "", imageWidth + ConstantTable2.ConstantHashValue(1), imageHeight + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(26), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
            imageWidth = MeasureHelper.AdjustWidth(imageWidth, ConstantTable2.ConstantHashValue(0))
            imageHeight = MeasureHelper.AdjustHeight(imageHeight, ConstantTable2.ConstantHashValue(0))
            count = GlobalState.GradientCatalog.PrimaryCount
            index = ConstantTable2.ConstantHashValue(1)
            While index <= count
                DrawStateImage(ConstantTable2.ConstantHashValue(0), imageWidth, imageHeight, System.Drawing.Color.LightGray, ShapeDataIo.ResolveEntry(GlobalState.GradientCatalog.PrimaryItems(index)), .DDWT.B(index).Image)
                index += ConstantTable2.ConstantHashValue(1)
            End While
            secondCount = GlobalState.GradientCatalog.SecondaryCount
            secondIndex = ConstantTable2.ConstantHashValue(1)
            While secondIndex <= secondCount
                DrawStateImage(ConstantTable2.ConstantHashValue(0), imageWidth, imageHeight, System.Drawing.Color.LightGray, ShapeDataIo.ResolveEntry(GlobalState.GradientCatalog.SecondaryItems(secondIndex)), .DDWT.B(secondIndex + GlobalState.GradientCatalog.PrimaryCount).Image)
                secondIndex += ConstantTable2.ConstantHashValue(1)
            End While
            thirdCount = GlobalState.GradientCatalog.TertiaryCount
            thirdIndex = ConstantTable2.ConstantHashValue(1)
            While thirdIndex <= thirdCount
                DrawStateImage(ConstantTable2.ConstantHashValue(0), imageWidth, imageHeight, System.Drawing.Color.LightGray, ShapeDataIo.ResolveEntry(GlobalState.GradientCatalog.TertiaryItems(thirdIndex)), .DDWT.B(thirdIndex + GlobalState.GradientCatalog.PrimaryCount + GlobalState.GradientCatalog.SecondaryCount).Image)
                thirdIndex += ConstantTable2.ConstantHashValue(1)
            End While
        End With
    End Sub
    ''' <summary>
    ''' Draws segment images on a split button. The `mode` argument selects which parts run: a full
    ''' pass over SegmentLayout.AllItems, which also reconfigures the window, and separate upper and
    ''' lower band passes, each guarded by ModeIncludes.
    ''' </summary>
    Public Sub DrawSplitButtonSegments(ByVal mode As Integer, ByRef button As SplitButton)
        ' `height` and `border` have no As clause of their own, so VB gives them the Integer type
        ' from the `count As Integer` that follows them.
        Dim width As Integer = ConstantTable2.ConstantHashValue(65), height, border, count As Integer, index As Integer
        Dim upperCount As Integer, upperIndex As Integer, lowerCount As Integer, lowerIndex As Integer
        height = ConstantTable2.ConstantHashValue(206)
        border = ConstantTable2.ConstantHashValue(2)
        With button
            ' Only the two mode values tested here reconfigure the window and draw every AllItems
            ' entry starting from the first target. Any other mode skips straight to the band
            ' passes.
            If mode = ConstantTable2.ConstantHashValue(0) Or mode = ConstantTable2.ConstantHashValue(12) Then
                ApplySplitButtonStyle(button)
                ' The third text is filled only when mode equals the literal 0. Any other mode
                ' that reaches this branch passes an empty string.
                ConfigureWindow(button.DDWT, ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(4), StringTable.GetString(3140274), StringTable.GetString(3140492), If(mode = 0, StringTable.GetString(3138929), ""), width + ConstantTable2.ConstantHashValue(1), height + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(26), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
                width = MeasureHelper.AdjustWidth(width, ConstantTable2.ConstantHashValue(0))
                height = MeasureHelper.AdjustHeight(height, ConstantTable2.ConstantHashValue(0))
                count = GlobalState.SegmentLayout.AllCount
                index = ConstantTable2.ConstantHashValue(1)
                While index <= count
                    DrawSegmentImage(width, height, border, System.Drawing.Color.LightGray, ConstantTable2.ConstantHashValue(1), GlobalState.SegmentLayout.AllItems(index), .DDWT.B(index).Image)
                    index += ConstantTable2.ConstantHashValue(1)
                End While
            Else
                ' When the window is not reconfigured, the sizes are still adjusted here, so the
                ' band loops below draw at the same dimensions as in the full-pass branch.
                width = MeasureHelper.AdjustWidth(width, ConstantTable2.ConstantHashValue(0))
                height = MeasureHelper.AdjustHeight(height, ConstantTable2.ConstantHashValue(0))
            End If
            ' The upper and lower guards pass the same first two mode values and differ only in
            ' their last argument, so ModeIncludes alone decides whether one band, both bands or
            ' neither is drawn.
            If ModeIncludes(mode, ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2)) Then
                upperCount = GlobalState.SegmentLayout.UpperCount
                upperIndex = ConstantTable2.ConstantHashValue(1)
                While upperIndex <= upperCount
                    ' Upper targets are offset by ButtonLayout.PrimaryCount, not by any
                    ' SegmentLayout count. For example, with PrimaryCount 4 and upperIndex 3, the
                    ' image goes to target 7, so ButtonLayout must already be filled.
                    DrawSegmentImage(width, height, border, System.Drawing.Color.LightGray, ConstantTable2.ConstantHashValue(1), GlobalState.SegmentLayout.UpperItems(upperIndex), .DDWT.B(GlobalState.ButtonLayout.PrimaryCount + upperIndex).Image)
                    upperIndex += ConstantTable2.ConstantHashValue(1)
                End While
            End If
            If ModeIncludes(mode, ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(1)) Then
                lowerCount = GlobalState.SegmentLayout.LowerCount
                lowerIndex = ConstantTable2.ConstantHashValue(1)
                While lowerIndex <= lowerCount
                    ' Lower targets come after both ButtonLayout groups. For example, with
                    ' PrimaryCount 4, SecondaryCount 2 and lowerIndex 1, the image goes to target
                    ' 7.
                    DrawSegmentImage(width, height, border, System.Drawing.Color.LightGray, ConstantTable2.ConstantHashValue(1), GlobalState.SegmentLayout.LowerItems(lowerIndex), .DDWT.B(GlobalState.ButtonLayout.PrimaryCount + GlobalState.ButtonLayout.SecondaryCount + lowerIndex).Image)
                    lowerIndex += ConstantTable2.ConstantHashValue(1)
                End While
            End If
        End With
    End Sub
    ''' <summary>
    ''' Draws arrow images on a split button. One mode test chooses the caption and a separate mode
    ''' test chooses between two window configurations, then every target in the window is filled
    ''' from ArrowLayout.
    ''' </summary>
    Public Sub DrawSplitButtonArrow(ByVal mode As Integer, ByRef button As SplitButton)
        ' The arrow image uses a narrower width from the table than the segment routines do, but
        ' the same height and border values.
        Dim width As Integer = ConstantTable2.ConstantHashValue(18), height, border As Integer, caption As String, count As Integer, index As Integer
        height = ConstantTable2.ConstantHashValue(206)
        border = ConstantTable2.ConstantHashValue(2)
        With button
            ApplySplitButtonStyle(button)
            ' The caption test uses a different second mode value from the configuration test
            ' below. A mode equal to the first value gets both the caption and the first
            ' configuration, while the others get only one of the two.
            If mode = ConstantTable2.ConstantHashValue(0) Or mode = ConstantTable2.ConstantHashValue(7) Then
                caption = StringTable.GetString(3139062)
            Else
                caption = ""
            End If
            If mode = ConstantTable2.ConstantHashValue(0) Or mode = ConstantTable2.ConstantHashValue(12) Then
                ' The two configurations differ in their first argument and text keys, and share
                ' the rest of the geometry.
                ConfigureWindow(button.DDWT, ConstantTable2.ConstantHashValue(339), ConstantTable2.ConstantHashValue(4), StringTable.GetString(3139045), StringTable.GetString(3138055), caption, width + ConstantTable2.ConstantHashValue(1), height + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(26), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
            Else
                ConfigureWindow(button.DDWT, ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(4), StringTable.GetString(3138268), StringTable.GetString(3138262), caption, width + ConstantTable2.ConstantHashValue(1), height + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(26), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
            End If
            width = MeasureHelper.AdjustWidth(width, ConstantTable2.ConstantHashValue(0))
            height = MeasureHelper.AdjustHeight(height, ConstantTable2.ConstantHashValue(0))
            ' The loop bound comes from the window's own ButtonCount rather than from ArrowLayout,
            ' so ArrowLayout.AllItems must hold at least that many entries for every index to be
            ' valid.
            count = .DDWT.ButtonCount
            index = ConstantTable2.ConstantHashValue(1)
            While index <= count
                DrawSegmentImage(width, height, border, System.Drawing.Color.LightGray, ConstantTable2.ConstantHashValue(1), GlobalState.ArrowLayout.AllItems(index), .DDWT.B(index).Image)
                index += ConstantTable2.ConstantHashValue(1)
            End While
        End With
    End Sub
    ''' <summary>
    ''' Drop-down counterpart of the split segment routine, with the same mode rules for the full
    ''' pass and the upper and lower bands. Only the style call and text keys differ.
    ''' </summary>
    Public Sub DrawDropDownButtonSegments(ByVal mode As Integer, ByRef button As DropDownButton)
        Dim width As Integer = ConstantTable2.ConstantHashValue(65), height, border, count As Integer, index As Integer
        Dim upperCount As Integer, upperIndex As Integer, lowerCount As Integer, lowerIndex As Integer
        height = ConstantTable2.ConstantHashValue(206)
        border = ConstantTable2.ConstantHashValue(2)
        With button
            If mode = ConstantTable2.ConstantHashValue(0) Or mode = ConstantTable2.ConstantHashValue(12) Then
                ApplyDropDownButtonStyle(button)
                ' As in the split version, the third text is set only when mode is the literal 0.
                ConfigureWindow(button.DDWT, ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(4), StringTable.GetString(3138476), StringTable.GetString(3144745), If(mode = 0, StringTable.GetString(3144800), ""), width + ConstantTable2.ConstantHashValue(1), height + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(26), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
                width = MeasureHelper.AdjustWidth(width, ConstantTable2.ConstantHashValue(0))
                height = MeasureHelper.AdjustHeight(height, ConstantTable2.ConstantHashValue(0))
                count = GlobalState.SegmentLayout.AllCount
                index = ConstantTable2.ConstantHashValue(1)
                While index <= count
                    DrawSegmentImage(width, height, border, System.Drawing.Color.LightGray, ConstantTable2.ConstantHashValue(1), GlobalState.SegmentLayout.AllItems(index), .DDWT.B(index).Image)
                    index += ConstantTable2.ConstantHashValue(1)
                End While
            Else
                width = MeasureHelper.AdjustWidth(width, ConstantTable2.ConstantHashValue(0))
                height = MeasureHelper.AdjustHeight(height, ConstantTable2.ConstantHashValue(0))
            End If
            If ModeIncludes(mode, ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2)) Then
                upperCount = GlobalState.SegmentLayout.UpperCount
                upperIndex = ConstantTable2.ConstantHashValue(1)
                While upperIndex <= upperCount
                    ' The upper band depends on ButtonLayout.PrimaryCount here as well, so both
                    ' segment routines place their bands in the same target positions.
                    DrawSegmentImage(width, height, border, System.Drawing.Color.LightGray, ConstantTable2.ConstantHashValue(1), GlobalState.SegmentLayout.UpperItems(upperIndex), .DDWT.B(GlobalState.ButtonLayout.PrimaryCount + upperIndex).Image)
                    upperIndex += ConstantTable2.ConstantHashValue(1)
                End While
            End If
            If ModeIncludes(mode, ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(1)) Then
                lowerCount = GlobalState.SegmentLayout.LowerCount
                lowerIndex = ConstantTable2.ConstantHashValue(1)
                While lowerIndex <= lowerCount
                    DrawSegmentImage(width, height, border, System.Drawing.Color.LightGray, ConstantTable2.ConstantHashValue(1), GlobalState.SegmentLayout.LowerItems(lowerIndex), .DDWT.B(GlobalState.ButtonLayout.PrimaryCount + GlobalState.ButtonLayout.SecondaryCount + lowerIndex).Image)
                    lowerIndex += ConstantTable2.ConstantHashValue(1)
                End While
            End If
        End With
    End Sub
    ''' <summary>
    ''' Drop-down counterpart of the split arrow routine. It uses the same caption and configuration
    ''' mode tests, draws from the same ArrowLayout list and takes its bound from the same
    ''' ButtonCount source.
    ''' </summary>
    Public Sub DrawDropDownButtonArrow(ByVal mode As Integer, ByRef button As DropDownButton)
        Dim width As Integer = ConstantTable2.ConstantHashValue(18), height, border As Integer, caption As String, count As Integer, index As Integer
        height = ConstantTable2.ConstantHashValue(206)
        border = ConstantTable2.ConstantHashValue(2)
        With button
            ApplyDropDownButtonStyle(button)
            ' Only the caption key differs from the split version. The mode values that select a
            ' caption are the same.
            If mode = ConstantTable2.ConstantHashValue(0) Or mode = ConstantTable2.ConstantHashValue(7) Then
                caption = StringTable.GetString(3144775)
            Else
                caption = ""
            End If
            If mode = ConstantTable2.ConstantHashValue(0) Or mode = ConstantTable2.ConstantHashValue(12) Then
                ConfigureWindow(button.DDWT, ConstantTable2.ConstantHashValue(339), ConstantTable2.ConstantHashValue(4), StringTable.GetString(3144886), StringTable.GetString(3144860), caption, width + ConstantTable2.ConstantHashValue(1), height + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(26), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
            Else
                ConfigureWindow(button.DDWT, ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(4), StringTable.GetString(3144910), StringTable.GetString(3144900), caption, width + ConstantTable2.ConstantHashValue(1), height + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(26), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
            End If
            width = MeasureHelper.AdjustWidth(width, ConstantTable2.ConstantHashValue(0))
            height = MeasureHelper.AdjustHeight(height, ConstantTable2.ConstantHashValue(0))
            ' The bound is read after ConfigureWindow has run on this DDWT, so it reflects that
            ' configuration.
            count = .DDWT.ButtonCount
            index = ConstantTable2.ConstantHashValue(1)
            While index <= count
                DrawSegmentImage(width, height, border, System.Drawing.Color.LightGray, ConstantTable2.ConstantHashValue(1), GlobalState.ArrowLayout.AllItems(index), .DDWT.B(index).Image)
                index += ConstantTable2.ConstantHashValue(1)
            End While
        End With
    End Sub
    ''' <summary>
    ''' Reconfigures a drop-down button to hold one target per IconCatalog icon and fills each
    ''' target with CreateArrowImage.
    ''' </summary>
    Public Sub ResetDropDownButtonImages(ByRef button As DropDownButton)
        Dim count As Integer, index As Integer
        ' IconCount is both the first configuration argument and, on the next line, the loop
        ' bound. The number of configured entries and the number of images drawn therefore come
        ' from the same value. All three text arguments are empty.
        ConfigureWindow(button.DDWT, GlobalState.IconCatalog.IconCount, ConstantTable2.ConstantHashValue(15), "", "", "", ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(26), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
        count = GlobalState.IconCatalog.IconCount
        index = ConstantTable2.ConstantHashValue(1)
        While index <= count
            ' Icon numbers and target numbers match one to one here. For example, icon 5 is drawn
            ' into target 5.
            CreateArrowImage(index, button.DDWT.B(index).Image)
            index += ConstantTable2.ConstantHashValue(1)
        End While
    End Sub
    ''' <summary>
    ''' Configures a drop-down button with a fixed small set of entries and fills five chosen
    ''' targets with particular arrow images, rather than looping over a catalog.
    ''' </summary>
    Public Sub ResetDropDownButtonIcons(ByRef button As DropDownButton)
        ' The first two arguments come from the table instead of IconCatalog, so this window's
        ' size does not follow the catalog's icon count.
        ConfigureWindow(button.DDWT, ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(1), "", "", "", ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(26), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
        ' Each of these five lines pairs an image key, the first argument, with a target key,
        ' inside `B(...)`. The two keys are chosen separately on every line, so changing which
        ' image appears where means editing both arguments on that line.
        CreateArrowImage(ConstantTable2.ConstantHashValue(1), button.DDWT.B(ConstantTable2.ConstantHashValue(1)).Image)
        CreateArrowImage(ConstantTable2.ConstantHashValue(3), button.DDWT.B(ConstantTable2.ConstantHashValue(2)).Image)
        CreateArrowImage(ConstantTable2.ConstantHashValue(31), button.DDWT.B(ConstantTable2.ConstantHashValue(12)).Image)
        CreateArrowImage(ConstantTable2.ConstantHashValue(7), button.DDWT.B(ConstantTable2.ConstantHashValue(7)).Image)
        CreateArrowImage(ConstantTable2.ConstantHashValue(25), button.DDWT.B(ConstantTable2.ConstantHashValue(15)).Image)
    End Sub
End Module
