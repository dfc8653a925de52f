' Helpers for Windows Forms code: showing, restoring and placing forms, moving list items, filling
' list and combo boxes, an owner-drawn font picker, twip and pixel conversions, and some numeric
' array helpers. Several routines read shared settings from GlobalState, such as the screen's
' twips-per-pixel values and the document view, so that state must be set up before they are
' called. LoadInstalledFonts fills the font combo and hooks DrawFontItem to paint each entry.
' ApplyComboSelection calls LoadInstalledFonts before setting the combo text.
Imports System.Runtime.Serialization
Imports System.IO

Module WindowHelpers

    ''' <summary>
    ''' Win32 ShowWindow takes the window handle as a 32-bit Integer, so callers pass
    ''' Handle.ToInt32.
    ''' </summary>
    Declare Function ShowWindow Lib "user32" (ByVal hwnd As Integer, ByVal nCmdShow As Integer) As Integer

    ''' <summary>
    ''' Shows the form, restores it first if it is minimized, and then raises it above other windows
    ''' in the application.
    ''' </summary>
    Public Sub ShowAndActivate(ByRef F As Form)
        F.Show()
        If F.WindowState = FormWindowState.Minimized Then RestoreWindow(F)
        F.BringToFront()
    End Sub

    Public Sub RestoreWindow(ByVal F As Form)
        ShowWindow(F.Handle.ToInt32, ConstantTable2.ConstantHashValue(25))
    End Sub

    ''' <summary>
    ''' Copies the object by serializing it into a memory stream and reading it back, so the whole
    ''' graph must be serializable or Serialize throws.
    ''' </summary>
    Public Function DeepCopy(ByRef Source As Object) As Object
        ' Création d'un flux en mémoire
        Dim Mem As New MemoryStream(ConstantTable2.ConstantHashValue(29))

        Dim Objet As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter(Nothing, New StreamingContext(CType(ConstantTable2.ConstantHashValue(92), StreamingContextStates)))
        ' Sérialisation de l'objet original dans le flux.
        Objet.Serialize(Mem, Source)
        ' Désérialisation du flux afin d'obtenir une copie
        ' de l'objet original.
        Mem.Seek(0, SeekOrigin.Begin)
        DeepCopy = Objet.Deserialize(Mem)
        Mem.Close()

    End Function

    ''' <summary>
    ''' LocationStyle values 0 to 3 each pick a placement, and any other value leaves the position
    ''' unchanged.
    ''' </summary>
    Public Sub PositionFormRelativeTo(ByRef LocationStyle As Integer, ByRef ParentForm As Form, ByRef NewForm As Form)
        With NewForm
            ' A minimized form is restored and a maximized one is left alone, and neither is
            ' moved.
            If .WindowState <> FormWindowState.Normal Then
                If .WindowState = FormWindowState.Minimized Then
                    RestoreWindow(NewForm)
                End If
                Exit Sub
            Else
                Select Case LocationStyle
                    Case 0
                        .Left = ParentForm.Left
                        .Top = ParentForm.Top

                    ' Centres the form over the parent and then clamps it so its top-left corner
                    ' never lies above or left of the parent's, which matters when the new form is
                    ' larger than the parent.
                    Case 1
                        .Top = (ParentForm.Height - .Height) / ConstantTable2.ConstantKeyValue(8) + ParentForm.Top
                        .Left = (ParentForm.Width - .Width) / ConstantTable2.ConstantKeyValue(8) + ParentForm.Left
                        If .Top < ParentForm.Top Then
                            .Top = ParentForm.Top
                        End If
                        If .Left < ParentForm.Left Then
                            .Left = ParentForm.Left
                        End If

                    Case 2
                        .Top = (Screen.PrimaryScreen.Bounds.Height - .Height) / ConstantTable2.ConstantKeyValue(8)    'Posedim Koordinatave ne menyre qe Form te gjendet ne mes te ekranit
                        .Left = (Screen.PrimaryScreen.Bounds.Width - .Width) / ConstantTable2.ConstantKeyValue(8)    'Posedim Koordinatave ne menyre qe Form te gjendet ne mes te ekranit

                    ' Offsets the form from the parent's corner by the same pixel amount on both
                    ' axes.
                    Case 3
                        .Top = ParentForm.Top + MeasureHelper.ToPixels(ConstantTable2.ConstantHashValue(147), 0)
                        .Left = ParentForm.Left + MeasureHelper.ToPixels(ConstantTable2.ConstantHashValue(147), 0)

                End Select
            End If
        End With
    End Sub

    Public Sub SetStartPositionManual(ByRef F As Form)
        ' Sets CenterScreen, so the form is centred when it is first shown.
        F.StartPosition = FormStartPosition.CenterScreen
    End Sub

    Public Sub HighlightSelectionRed()

        FormNavigator.ShowWaitCursor()

        ' DoEvents lets the wait cursor show before the selection is changed.
        System.Windows.Forms.Application.DoEvents()

        If GlobalState.RowIndexGlobalIsOne = 2 Then
            GlobalState.DocumentView.textControl1.Selection.ForeColor = Color.Red
            GlobalState.HighlightColor = Color.Red
            GlobalState.DocumentView.textControl1.Selection.Text = StringTable.GetString(2590395)
            ' Raises a run-time error whose number comes from the constant table, so callers see
            ' an exception after the selection text has been replaced.
            Error ConstantTable2.ConstantHashValue(4713)
        End If
    End Sub

    ''' <summary>
    ''' Y is read from index 1 to N. Entries equal to ConstantKeyValue(9) are skipped, and the
    ''' remaining values are returned in LCRSegmentPositions with runs of equal neighbours collapsed
    ''' to one. Example: if the kept values come back from SortedIndex in the order 1, 3, 3, the
    ''' result is positions 1 and 3 with NoOfSegments = 2.
    ''' </summary>
    Public Sub CollectNonZeroValues(ByRef N As Integer, ByRef Y() As Double, ByRef NoOfSegments As Integer, ByRef LCRSegmentPositions() As Double)
        Dim I, J As Integer
        Dim DistinctValue, P1 As Double
        Dim LCRPoints() As Integer
        Dim Index As Integer

        ' No input or no kept values both return NoOfSegments = 0 and leave LCRSegmentPositions
        ' untouched.
        If N < 1 Then NoOfSegments = 0 : Exit Sub

        Dim Values(N) As Double

        J = 0
        For I = 1 To N
            If Y(I) <> ConstantTable2.ConstantKeyValue(9) Then
                J = J + 1
                Values(J) = Y(I)
            End If
        Next I

        If J = 0 Then
            NoOfSegments = 0
            Exit Sub
        End If

        ' LCRPoints gives the order in which the first J kept values are visited below.
        GradientSorter.SortedIndex(J, Values, LCRPoints)

        ReDim LCRSegmentPositions(J)
        NoOfSegments = 1
        Index = LCRPoints(1)
        DistinctValue = Values(Index)
        LCRSegmentPositions(NoOfSegments) = Values(Index)

        For I = 2 To J
            Index = LCRPoints(I)
            P1 = Values(Index)
            ' A value is added only when it differs from the last one recorded, so duplicates
            ' collapse only when the order puts them next to each other.
            If P1 <> DistinctValue Then
                NoOfSegments = NoOfSegments + 1
                DistinctValue = P1
                LCRSegmentPositions(NoOfSegments) = P1
            End If
        Next I

        If NoOfSegments > 0 Then
            ' Trims the array from J slots down to the distinct count.
            ReDim Preserve LCRSegmentPositions(NoOfSegments)
        End If

        Erase Values

    End Sub

    ''' <summary>
    ''' When N is 1 or less, the array is left exactly as the caller passed it.
    ''' </summary>
    Public Sub FillRandomIntegers(ByRef N As Integer, ByRef IntArrayColumn() As Integer)

        If N <= 1 Then
            Exit Sub
        End If

        ReDim IntArrayColumn(N)

        Dim I As Integer
        Dim RealNumber As Double
        Dim Index1 As Integer
        Dim SortedOrder() As Integer

        For I = 1 To N
            RealNumber = PseudoRandom.NextFloat()

            ' NextFloat's value is scaled by N, shifted by ConstantKeyValue(0) and truncated, and
            ' the next line caps the result at N.
            IntArrayColumn(I) = CInt(Int(N * RealNumber + ConstantTable2.ConstantKeyValue(0)))
            If IntArrayColumn(I) > N Then
                IntArrayColumn(I) = N
            End If
        Next I

        Index1 = 0
        GradientSorter.SortIntegers(Index1, N, IntArrayColumn, SortedOrder)
    End Sub


    ''' <summary>
    ''' Moves the item at offSet one place toward the top when bBack is True, otherwise toward the
    ''' bottom, and then selects it at its new index.
    ''' </summary>
    Public Function SelectAdjacentItem(ByVal ListBoxName As ListBox, ByVal offSet As Integer, ByVal bBack As Boolean) As Object
        If offSet = -1 Then Exit Function
        Dim index As Integer, t As String
        Dim NewIndex As Integer

        If bBack Then
            index = 0
        Else
            index = 1
        End If

        If index = 0 Then
            NewIndex = offSet - 1
        Else
            NewIndex = offSet + 1
        End If

        ' Example: with 3 items and offSet 2 moving down, NewIndex is 3, which equals Count, so
        ' nothing moves.
        If (ListBoxName.Items.Count = NewIndex) Or (NewIndex < 0) Then Exit Function 'Në rast se Index del jashtë range

        ' The item is re-inserted as its string form, so a non-string item is replaced by its
        ' text.
        t = CStr(ListBoxName.Items(offSet))
        ListBoxName.Items.RemoveAt(offSet)
        ListBoxName.Items.Insert(NewIndex, t)
        ListBoxName.SelectedIndex = NewIndex
    End Function

    ''' <summary>
    ''' Converts by multiplying by the horizontal twips-per-pixel value, and the Double result is
    ''' rounded to the nearest Integer on return.
    ''' </summary>
    Public Function ToDeviceUnits(ByVal Size1 As Double) As Integer
        ToDeviceUnits = (Size1 * GlobalState.ScreenSettings.TwipsPerPixelX)
    End Function


    ''' <summary>
    ''' Divides twips by twips-per-pixel, so if TwipsPerPixelY were 15, 1500 twips would give 100.
    ''' </summary>
    Public Function ToLogicalVertical(ByVal size_twips As Integer) As Double
        ToLogicalVertical = (size_twips / GlobalState.ScreenSettings.TwipsPerPixelY)
    End Function

    Public Function ToLogicalHorizontal(ByVal size_twips As Integer) As Double
        ToLogicalHorizontal = (size_twips / GlobalState.ScreenSettings.TwipsPerPixelX)
    End Function

    ''' <summary>
    ''' Multiplies by twips-per-pixel and divides by a constant scale, then rounds the result to an
    ''' Integer.
    ''' </summary>
    Public Function ToDeviceHorizontal(ByVal size_twips As Integer) As Integer
        ToDeviceHorizontal = (size_twips * GlobalState.ScreenSettings.TwipsPerPixelX / ConstantTable2.ConstantSingleValue(103))
    End Function

    Public Function ToDeviceVertical(ByVal size_twips As Integer) As Integer
        ToDeviceVertical = (size_twips * GlobalState.ScreenSettings.TwipsPerPixelY / ConstantTable2.ConstantSingleValue(103))
    End Function

    Public Function ToLogicalFromPoints(ByVal size_twips As Integer) As Integer
        ToLogicalFromPoints = (size_twips * ConstantTable2.ConstantHashValue(4719) / GlobalState.ScreenSettings.TwipsPerPixelX)
    End Function

    ''' <summary>
    ''' Adds Values from index Start through Start + Count - 1, so a Count of 0 adds nothing.
    ''' </summary>
    Public Sub AddRangeToListBox(ByRef ListBoxName As ListBox, ByRef Values() As String, ByRef Start As Integer, ByRef Count As Integer)
        With ListBoxName
            For I As Integer = Start To Start + Count - 1
                .Items.Add(Values(I))
            Next I
        End With
    End Sub

    ''' <summary>
    ''' SplitText fills Separator, and only entries 1 to Count are added, after the old items are
    ''' cleared.
    ''' </summary>
    Public Sub PopulateComboBox(ByRef ComboBoxname As ComboBox, ByVal sMessage As String)
        Dim I As Integer
        Dim Count As Integer
        Dim Separator(1) As String

        Count = DelimitedTextParser.SplitText(sMessage, StringTable.GetString(2590702), Separator)

        ComboBoxname.Items.Clear()
        With ComboBoxname
            For I = 1 To Count
                .Items.Add(Separator(I))
            Next I
        End With

    End Sub

    ''' <summary>
    ''' Same as PopulateComboBox, but the text is GlobalState.SeparatorList(k) split on a different
    ''' delimiter.
    ''' </summary>
    Public Sub PopulateComboBoxFromArray(ByRef ComboBoxname As ComboBox, ByVal k As Integer)
        Dim I As Integer
        Dim Count As Integer
        Dim Separator(1) As String

        Count = DelimitedTextParser.SplitText(GlobalState.SeparatorList(k), StringTable.GetString(2589358), Separator)

        ComboBoxname.Items.Clear()

        With ComboBoxname
            For I = 1 To Count
                .Items.Add(Separator(I))
            Next I
        End With
    End Sub


    ''' <summary>
    ''' Owner-draw mode is needed so DrawFontItem can paint each name in its own face.
    ''' </summary>
    Friend Sub LoadInstalledFonts(ByRef spNC As GALVITRO2.ComboBoxNC)
        Dim fam As FontFamily
        Dim A() As FontFamily
        Dim I As Integer

        ' strings for font dropdown box
        CType(spNC, ComboBox).DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed

        ' add font names
        Dim Fonts As New System.Drawing.Text.InstalledFontCollection()
        A = Fonts.Families

        For I = 0 To A.Length - 1
            fam = A(I)

            ' Use font style regular if available, bold if available,
            ' or italic if available.
            Dim f As Font = Nothing
            ' A Font is built only in the first style the family supports, and families with none
            ' of regular, bold or italic are left out of the list.
            If fam.IsStyleAvailable(FontStyle.Regular) Then
                f = New Font(fam, spNC.Font.Size, FontStyle.Regular)
            ElseIf fam.IsStyleAvailable(FontStyle.Bold) Then
                f = New Font(fam, spNC.Font.Size, FontStyle.Bold)
            ElseIf fam.IsStyleAvailable(FontStyle.Italic) Then
                f = New Font(fam, spNC.Font.Size, FontStyle.Italic)
            End If
            If f IsNot Nothing Then
                CType(spNC, ComboBox).Items.Add(f.FontFamily.Name)
                ' The font is used only for this check and is disposed at once; DrawFontItem
                ' creates its own font for each paint.
                f.Dispose()
            End If
        Next I

        ' custom draw event
        AddHandler CType(spNC, ComboBox).DrawItem, New System.Windows.Forms.DrawItemEventHandler(AddressOf DrawFontItem)

    End Sub

    Friend Sub DrawFontItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs)
        ' draw item in font in combobox
        Dim st As String

        ' draw background
        e.DrawBackground()

        ' Draws the focus rectangle only when the state has the flag bit taken from the constant
        ' table.
        If (e.State And ConstantTable2.ConstantHashValue(26)) <> 0 Then
            e.DrawFocusRectangle()
        End If

        ' trick: in Designer set IntegralHeight=false or you have a problem
        ' on every skipped item on the list
        If e.Index < 0 Then Exit Sub
        Dim b As Brush = Nothing
        Try
            ' get brush
            b = New SolidBrush(e.ForeColor)

            ' set font name
            st = CType(sender, ComboBox).Items(e.Index).ToString

            ' paint text in new font
            Using itemFont As New Font(st, CType(sender, ComboBox).Font.Size)
                e.Graphics.DrawString(st, itemFont, b, e.Bounds)
            End Using

        Finally
            ' Finally disposes the brush even if font creation or DrawString throws.
            If b IsNot Nothing Then b.Dispose()
            b = Nothing
        End Try

    End Sub

    Friend Sub ApplyComboSelection(ByRef spNC As GALVITRO2.ComboBoxNC, ByVal AppSetText As String, ByRef SetText As String, ByVal TestCrash As Boolean)

        ' With TestCrash True, the font list and dropdown height are left as they are, and only
        ' the text is set.
        If Not TestCrash Then
            LoadInstalledFonts(spNC)
            CType(spNC, ComboBox).DropDownHeight = MeasureHelper.AdjustHeight(CType(spNC, ComboBox).DropDownHeight, 0)    'Force a lower dropdown height after filling in Fontnames
        End If
        CType(spNC, ComboBox).Text = AppSetText

        ' The caller's SetText receives the same value that was written to the combo.
        SetText = AppSetText 'Se Combo percakton SetText

    End Sub

    ''' <summary>
    ''' TL is passed ByRef, so the caller's structure keeps the new name and size, and strFont1 gets
    ''' the text produced by FormatTextLine from it.
    ''' </summary>
    Friend Sub ApplyFontSettings(ByVal strFont As String, ByVal ifsize As Integer, ByRef strFont1 As String, ByRef TL As ChartModel.TextLineStructure)
        TL.Font.FontName = strFont

        TL.Font.Size = ifsize

        strFont1 = ChartSerializer.FormatTextLine(TL)

    End Sub

End Module
