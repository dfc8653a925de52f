' Helpers for chart editing: array routines that delete one element by shifting the later ones
' down and shrinking the array, modal fill and symbol editors that work on clones and copy the
' result back only when it is accepted, image preview loading, resolution of a line's format from
' its group settings, and brush creation from a fill definition. The dialog helpers reuse forms
' held in FormRegistry.AppState and dispose them after each use. ApplyFillPreset redraws a fill
' button's image after ShowFillDialog accepts a fill. GetLineGroup and GetDefaultLineGroup read
' the member index from GroupIndex, which their ByIndex variants set first.
Imports System.IO

Partial Module ChartRenderer
#Region "Resize Structures"
    ''' <summary>
    ''' Removes element Pos from an array whose upper bound is TotalNum. For example, TotalNum=3 and
    ''' Pos=1 copies clones of 2 and 3 into 1 and 2, and TotalNum becomes 2 with bounds 0..2. When
    ''' Pos equals TotalNum, only the last slot is dropped. When TotalNum is 0 or less, or Pos is
    ''' out of range, nothing changes.
    ''' </summary>
    Public Sub RedimSymbolRefs(ByRef TotalNum As Integer, ByVal Pos As Integer, ByRef dstrct() As SymbolRefStructure2)
        Dim Ct As Integer

        If TotalNum > 0 Then
            If Pos < 0 Then Exit Sub
            If Pos > TotalNum Then Exit Sub

            '	Move the existing records one down
            For Ct = Pos To TotalNum - 1
                ' Each slot gets a clone, so after the shift no two slots refer to the same
                ' record.
                dstrct(Ct) = CType(dstrct(Ct + 1).Clone, SymbolRefStructure2)
            Next Ct

            ' TotalNum is ByRef, so the caller's count stays in step with the shrunken array.
            TotalNum -= 1

            '	Resize array to former size
            ReDim Preserve dstrct(TotalNum)

        End If
    End Sub

#End Region

#Region "Resize Strings"
    ''' <summary>
    ''' Removes string Pos in the same way as RedimSymbolRefs, but copies references instead of
    ''' clones.
    ''' </summary>
    Public Sub RedimStrings(ByRef TotalNum As Integer, ByVal Pos As Integer, ByRef dstrct() As String)
        Dim Ct As Integer

        If TotalNum > 0 Then
            If Pos < 0 Then Exit Sub
            If Pos > TotalNum Then Exit Sub

            '	Move the existing records one down
            For Ct = Pos To TotalNum - 1
                ' A Nothing entry becomes an empty string in its new slot, so callers reading the
                ' shifted part never get Nothing.
                If Not IsNothing(dstrct(Ct + 1)) Then
                    dstrct(Ct) = dstrct(Ct + 1)
                Else
                    dstrct(Ct) = ""
                End If
            Next Ct

            TotalNum -= 1

            '	Resize array to former size
            ReDim Preserve dstrct(TotalNum)

        End If
    End Sub
#End Region

#Region "Resize Text Lines"
    ''' <summary>
    ''' Removes text line Pos in the same way as RedimSymbolRefs, cloning each record that moves
    ''' down.
    ''' </summary>
    Public Sub RedimTextLines(ByRef TotalNum As Integer, ByVal Pos As Integer, ByRef dstrct() As TextLineStructure)
        Dim Ct As Integer

        If TotalNum > 0 Then
            If Pos < 0 Then Exit Sub
            If Pos > TotalNum Then Exit Sub

            '	Move the existing records one down
            For Ct = Pos To TotalNum - 1
                dstrct(Ct) = CType(dstrct(Ct + 1).Clone, TextLineStructure)
            Next Ct

            TotalNum -= 1

            '	Resize array to former size
            ReDim Preserve dstrct(TotalNum)

        End If
    End Sub
#End Region

#Region "New Structures Core"

    ''' <summary>
    ''' Maps codes 0 to 14 to fixed string-table entries. Any other value, including a negative one,
    ''' gets the Case Else entry. loc is not changed, although it is passed ByRef.
    ''' </summary>
    Public Function LookupMessage(ByRef loc As Integer) As String
        LookupMessage = ""
        Dim Temp_Str As String

        Select Case loc
            Case 0
                Temp_Str = StringTable.GetString(1401340)
            Case 1
                Temp_Str = StringTable.GetString(1401290)
            Case 2
                Temp_Str = StringTable.GetString(1401404)
            Case 3
                Temp_Str = StringTable.GetString(1401370)
            Case 4
                Temp_Str = StringTable.GetString(1401352)
            Case 5
                Temp_Str = StringTable.GetString(1401457)
            Case 6
                Temp_Str = StringTable.GetString(1401503)
            Case 7
                Temp_Str = StringTable.GetString(1401486)
            Case 8
                Temp_Str = StringTable.GetString(1401576)
            Case 9
                Temp_Str = StringTable.GetString(1401571)
            Case 10
                Temp_Str = StringTable.GetString(1407890)
            Case 11
                Temp_Str = StringTable.GetString(1406005)
            Case 12
                Temp_Str = StringTable.GetString(1396492)
            Case 13
                Temp_Str = StringTable.GetString(1396637)
            Case 14
                Temp_Str = StringTable.GetString(1394808)
            Case Else
                Temp_Str = StringTable.GetString(1394793)
        End Select

        LookupMessage = Temp_Str
    End Function

#Region "Fill"
    ''' <summary>
    ''' Num -1 repaints the split button's default image. Num 0 keeps Fil as given and only redraws
    ''' it. Numbers in the first range clone a preset from Fills, and numbers in the second range
    ''' clone one from Labels2, offset by the first range's upper bound. Numbers outside both ranges
    ''' also leave Fil unchanged.
    ''' </summary>
    Public Sub ApplyFillPreset(ByVal Mode As Integer, ByVal Num As Integer, ByRef dr As GALVITRO2.SplitButton, ByRef Fil As FillStructure)
        Dim Hgt, Wdth As Integer

        Select Case Num
            Case -1
                ButtonImages.PaintSplitButton(0, dr)
            Case 0
            Case Else
                Select Case Num
                    Case 1 To ConstantTable2.ConstantHashValue(89)
                        Fil = CType(GlobalState.ShapeResources.Fills(Num).Clone, FillStructure)
                        FillType(Fil)
                    Case ConstantTable2.ConstantHashValue(93) To ConstantTable2.ConstantHashValue(98)
                        Fil = CType(GlobalState.ShapeResources.Labels2(Num - ConstantTable2.ConstantHashValue(89)).Clone, FillStructure)
                        FillType(Fil)
                End Select
        End Select

        ' The preview is a square as tall as the button minus a scaled 14-unit margin. Fil is
        ' ByRef, so the caller's fill bounds change too.
        Hgt = dr.Height - MeasureHelper.ScaleValue(14, 0)
        Wdth = Hgt
        Fil.Bounds.Height = Hgt
        Fil.Bounds.Width = Wdth

        ButtonImages.DrawStateImage(1, Hgt, Wdth, Color.LightGray, Fil, dr.Image)
    End Sub

    ''' <summary>
    ''' Opens the shared fill dialog on a clone of Filli, so the caller's fill is never edited
    ''' directly.
    ''' </summary>
    Public Sub ShowFillDialog(ByRef Button As Windows.Forms.Button, ByRef Filli As FillStructure, ByVal Mode As Integer)
        Dim Dlg As PASS_2025.FillColorFrm2 = FormRegistry.AppState.FillColorFrm2
        Dim CurrFill As FillStructure

        ' Save current Fill in case we need to restore it.
        CurrFill = CType(Filli.Clone, FillStructure)
        Dlg._fillSettings = CType(Filli.Clone, FillStructure)

        Dlg._mode = Mode

        Dlg.ShowDialog()

        ' When _isUpdating is false, the dialog's fill is taken and the button image is redrawn.
        ' ApplyFillPreset with Num 0 keeps Filli and only repaints it.
        If Not Dlg._isUpdating Then
            ' Make a copy of the OK'd fills and return it to caller
            Filli = CType(Dlg._fillSettings.Clone, FillStructure)

            ' Set up our Fill button's image
            ApplyFillPreset(1, 0, Button, Filli)
        Else
            ' Restore old Fill
            Filli = CType(CurrFill.Clone, FillStructure)

        End If

        ' The form comes from FormRegistry.AppState and is disposed after every use.
        Dlg.Dispose()
        Dlg = Nothing
    End Sub
#End Region


#Region "Symbol"
    ''' <summary>
    ''' Loads a default marker or symbol by number. The second range is offset by
    ''' SymbolResources.Index, not by the first range's bound. Numbers outside both ranges leave
    ''' symbstruct unchanged.
    ''' </summary>
    Friend Sub LoadSymbolDefault(ByVal n As Integer, ByRef symbstruct As SymbolStructure)
        Select Case n
            Case 1 To ConstantTable2.ConstantHashValue(89)
                symbstruct = CType(GlobalState.SymbolResources.Markers(n).Clone, SymbolStructure)
                SymbolType(symbstruct)
            Case ConstantTable2.ConstantHashValue(93) To ConstantTable2.ConstantHashValue(98)
                symbstruct = CType(GlobalState.SymbolResources.Symbols(n - GlobalState.SymbolResources.Index).Clone, SymbolStructure)
                SymbolType(symbstruct)
        End Select
    End Sub

    Public Sub ShowSymbolEditor(ByRef symbol As SymbolStructure, ByVal Txt As String, ByVal Location As Integer)
        Dim DRN As PASS_2025.ShapeFrm
        Dim CurSymb As SymbolStructure

        '	Save current Structure in case we need to restore it.
        CurSymb = CType(symbol.Clone, SymbolStructure)

        ' Set Up Marker Form
        DRN = FormRegistry.AppState.SymbolFrm2
        DRN.Height = ConstantTable2.ConstantHashValue(63)
        DRN.Width = ConstantTable2.ConstantHashValue(667)
        DRN.Text = Txt
        ' The form edits a clone, so the caller's symbol is only replaced when the dialog is not
        ' cancelled.
        DRN.CurrentSymbol = CType(symbol.Clone, SymbolStructure)
        DRN.SymbolLocation = Location

        ' load the dialog
        DRN.ShowDialog()

        If Not DRN.IsCancelled Then
            symbol = CType(DRN.CurrentSymbol.Clone, SymbolStructure)
        Else
            ' restore old symbol
            symbol = CType(CurSymb.Clone, SymbolStructure)
        End If

        DRN.Dispose()
        DRN = Nothing
    End Sub

    ''' <summary>
    ''' FileMode.Open throws if the file does not exist. The image is decoded from a copy of the
    ''' stream, so the FileStream can be closed right away.
    ''' </summary>
    Friend Sub LoadImagePreview(ByVal FileName As String, ByRef pic As PictureBox)
        Dim fs As New FileStream(FileName, FileMode.Open)
        Dim ShowFlag As Integer

        ' show the content of the image in the picture box
        pic.Image = ImageFromStreamCopy(fs)

        ' Finished using the FileStream so close
        fs.Close()

        ShowFlag = GlobalState.ShowPreview

        ' When ShowPreview is 0, the metafile display form is closed and no preview is shown.
        If ShowFlag = 0 Then
            FormRegistry.AppState.MetaDisplayFrm2.Close()
            Exit Sub
        End If

        ShowMetaDisplay(FileName)

    End Sub

    ''' <summary>
    ''' An image read from a copy of the stream, so it stays valid after the caller closes the
    ''' stream (GDI+ reads an image's stream again while it is drawn).
    ''' </summary>
    Friend Function ImageFromStreamCopy(ByVal source As Stream) As Image
        ' memStream is neither disposed nor closed, because the returned image keeps reading from
        ' it. Copying starts at the source's current position.
        Dim memStream As New MemoryStream()
        source.CopyTo(memStream)
        memStream.Position = 0
        Return Image.FromStream(memStream)
    End Function

    ''' <summary>
    ''' Sets the file name before the form is shown or reset, so either path displays the new file.
    ''' </summary>
    Friend Sub ShowMetaDisplay(ByVal FileName As String)

        With FormRegistry.AppState.MetaDisplayFrm2

            .MetaName = FileName

            If Not .IsLoaded Then
                .Show()
            Else
                .ResetDisplay()
            End If
        End With
    End Sub
#End Region

    ''' <summary>
    ''' Positions the list button from the window and the two corner points, then asks MeasureHelper
    ''' for text, passing TX. The text it returns is written to the ByRef Result.
    ''' </summary>
    Friend Sub SetFormTextFromInput(ByRef window As Form, ByVal X1 As Integer, ByVal Y1 As Integer, ByVal X2 As Integer, ByVal Y2 As Integer, ByRef Result As String, ByVal TX As String)
        ' Modify Text List Line
        MeasureHelper.ListButtonPosition(window, X1, Y1, X2, Y2, StringTable.GetString(1394616))
        ' Read the entered text into Result
        Result = MeasureHelper.GetTextList(3, StringTable.GetString(1394616), StringTable.GetString(1392756), TX, ConstantTable2.ConstantHashValue(451))

    End Sub

    ''' <summary>
    ''' Turns a checkbox into the integer flag 1 or 0 that the structures store.
    ''' </summary>
    Public Sub ReadCheckState(ByRef chck As System.Windows.Forms.CheckBox, ByRef var As Integer)
        If chck.Checked Then
            var = 1

        Else
            var = 0

        End If
    End Sub

#End Region

#Region "GroupTypes"
    ''' <summary>
    ''' Fill and style are cloned, so later edits to the line don't alter the shared defaults.
    ''' </summary>
    Public Sub ApplyLineStyle(ByRef Line As LineStructure, ByRef FillDefault As FillStructure, ByRef DefaultStyle As LineStyleStructure, ByVal Transparency As Integer)
        Line.Fill = CType(FillDefault.Clone, FillStructure)
        Line.Style = CType(DefaultStyle.Clone, LineStyleStructure)
        Line.Transparency = Transparency
    End Sub

#End Region
#Region "LineText"
    ''' <summary>
    ''' Builds the line format for one group member, taking its base from FormatSource. A source of
    ''' 1 uses the active group and takes the fill from the symbol groups. A source of 0 uses group
    ''' 0. A source of 2 uses the member itself. Any other source leaves a new empty LineStructure.
    ''' </summary>
    Friend Function GetLineGroup(ByVal Lines As LineGroupsStructure, ByVal SymbGrp As SymbolGroupsStructure) As LineStructure
        Dim grp As New LineStructure
        Dim SymMember As Integer

        SymMember = ClampIndex(Lines.GroupIndex, Lines.NumGroups)

        Select Case Lines.FormatSource
            Case 1

                grp = CType(Lines.Group(GlobalState.ActiveGroup).Clone, LineStructure)

                If SymbGrp.FormatSource = 2 Then
                    ' The symbol fill follows the member only when the symbol groups are set per
                    ' member (FormatSource 2). Otherwise it comes from symbol group 0.
                    grp.Fill = SymbGrp.Group(SymMember).Fill
                Else
                    grp.Fill = SymbGrp.Group(0).Fill
                End If
            Case 0
                grp = CType(Lines.Group(0).Clone, LineStructure)

            Case 2
                grp = Lines.Group(SymMember)

        End Select
        ' Whatever the source, the text always comes from the member's own group entry.
        grp.Text = Lines.Group(SymMember).Text

        GetLineGroup = grp
    End Function

    ''' <summary>
    ''' Sets GroupIndex on Lines before delegating, so GetLineGroup resolves member symbn.
    ''' </summary>
    Friend Function GetLineGroupByIndex(ByVal symbn As Integer, ByVal Lines As LineGroupsStructure, ByVal SymbGrp As SymbolGroupsStructure) As LineStructure
        Lines.GroupIndex = symbn
        GetLineGroupByIndex = GetLineGroup(Lines, SymbGrp)
    End Function

    ''' <summary>
    ''' Works like GetLineGroup without the symbol-fill override, and it clones in every case,
    ''' including source 2.
    ''' </summary>
    Friend Function GetDefaultLineGroup(ByVal Lines As LineGroupsStructure) As LineStructure
        Dim Grpr As New LineStructure
        Dim SymMember As Integer

        SymMember = ClampIndex(Lines.GroupIndex, Lines.NumGroups)

        Select Case Lines.FormatSource
            Case 1
                Grpr = CType(Lines.Group(GlobalState.ActiveGroup).Clone, LineStructure)
            Case 0
                Grpr = CType(Lines.Group(0).Clone, LineStructure)
            Case 2
                Grpr = CType(Lines.Group(SymMember).Clone, LineStructure)
        End Select
        Grpr.Text = Lines.Group(SymMember).Text
        GetDefaultLineGroup = Grpr
    End Function

    ''' <summary>
    ''' Sets GroupIndex on Lines to symbn, then resolves it through GetDefaultLineGroup.
    ''' </summary>
    Friend Function GetDefaultLineGroupByIndex(ByVal symbn As Integer, ByVal Lines As LineGroupsStructure) As LineStructure
        Lines.GroupIndex = symbn
        GetDefaultLineGroupByIndex = GetDefaultLineGroup(Lines)
    End Function
#End Region

#Region "Fill Types"
    ''' <summary>
    ''' Color-bar fills ignore Transparency. Only brush types 1 and 2 assign brush for a color bar,
    ''' so other types leave it as passed in.
    ''' </summary>
    Public Sub CreateBrush(ByVal Transparency As Integer, ByVal GroupIndex As Integer, ByRef FillDef As FillStructure, ByRef brush As Brush)
        Dim SaveAngle As Single

        If FillDef.IsColorBar Then
            Select Case FillDef.BrushType
                Case 1
                    brush = New SolidBrush(FillDef.SolidColor)
                Case 2
                    SaveAngle = FillDef.Angle
                    ' The angle is swapped for a fixed value only while the gradient is built,
                    ' then restored, so the ByRef caller's fill keeps its own angle.
                    FillDef.Angle = ConstantTable2.ConstantSingleValue(15)
                    CreateLinearGradientBrush(FillDef, brush)
                    FillDef.Angle = SaveAngle
            End Select
        Else
            Select Case FillDef.BrushType
                Case 1
                    ' Transparency is used as the alpha, and Color.FromArgb throws if it falls
                    ' outside 0..255.
                    brush = New SolidBrush(Color.FromArgb(Transparency, FillDef.SolidColor))
                Case 2
                    If FillDef.GradientType = 0 Then
                        FitLinearGradientBrush(Transparency, FillDef, brush)
                    Else
                        CreatePathGradientBrush(Transparency, GroupIndex, FillDef, brush)
                    End If
                Case Else
                    ' Unknown brush types get a blue brush with alpha 0, which paints nothing
                    ' visible.
                    brush = New SolidBrush(Color.FromArgb(0, Color.Blue))
            End Select
        End If
    End Sub
#End Region

End Module
