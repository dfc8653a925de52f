''' <summary>
''' A dialog that edits the number-format structure held in _numberFormat and previews it. Each
''' control handler copies its value into one field of that structure, but only while
''' InitializingFlag is False. It then calls RefreshPreview, which settles NumDecimals, rebuilds the
''' format string, and shows numeric or date samples. RefreshPreview also pushes the structure to
''' ChartRenderer.ApplyNumberFormatToPlot together with _formatMode. The preset and help lists only
''' write text into the custom-format boxes, so that their TextChanged handlers carry the change
''' forward.
''' </summary>
Public Class NumberFormatFrm
    ''' <summary>
    ''' While True, every value-change handler in this form returns without touching _numberFormat,
    ''' so controls can be filled without triggering updates. It is also passed to
    ''' ApplyNumberFormatToPlot.
    ''' </summary>
    Dim InitializingFlag As Boolean

    'control variables
    Friend _numberFormat As ChartRenderer.NumberFormatStructure
    Dim TabValue As Integer
    Friend _isDirty As Boolean
    Friend _formatMode As Integer
    Dim DateListSelectionIndices() As Integer

    ''' <summary>
    ''' The controls must exist before handlers can attach, so InitializeComponent runs first.
    ''' Several controls share one handler, for example the four radio buttons that all route to
    ''' FormatOption_CheckedChanged.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler Me.AutoDecimalsCheck.CheckedChanged, AddressOf FormatCheck_CheckedChanged
        AddHandler Me.CategoryList.SelectedIndexChanged, AddressOf CategoryList_SelectedIndexChanged
        AddHandler Me.CurrencyRadio.CheckedChanged, AddressOf FormatOption_CheckedChanged
        AddHandler Me.CodeRadio.CheckedChanged, AddressOf FormatOption_CheckedChanged
        AddHandler Me.NegativeRadio.CheckedChanged, AddressOf FormatOption_CheckedChanged
        AddHandler Me.PositiveRadio.CheckedChanged, AddressOf FormatOption_CheckedChanged
        AddHandler Me.ThousandsCheck.CheckedChanged, AddressOf FormatCheck_CheckedChanged
        AddHandler Me.NegativeRedCheck.CheckedChanged, AddressOf FormatCheck_CheckedChanged
        AddHandler Me.ParenthesesCheck.CheckedChanged, AddressOf FormatCheck_CheckedChanged
        AddHandler Me.ApplyButton.Click, AddressOf ApplyButton_Click
        AddHandler Me.BrowseButton.Click, AddressOf BrowseButton_Click
        AddHandler Me.TimeFormatList.SelectedIndexChanged, AddressOf TimeFormatList_SelectedIndexChanged
        AddHandler Me.Hour12Radio.CheckedChanged, AddressOf FormatOption_CheckedChanged
        AddHandler Me.Hour24Radio.CheckedChanged, AddressOf FormatOption_CheckedChanged
        AddHandler Me.ZeroAsDashCheck.CheckedChanged, AddressOf FormatCheck_CheckedChanged
    End Sub

    ''' <summary>
    ''' The spin value is stored as the custom decimal count. RefreshPreview only uses it while
    ''' DecimalsAuto is False.
    ''' </summary>
    Private Sub DecimalsSpin_ValueChanged(sender As Object, e As EventArgs) Handles DecimalsSpin.ValueChanged
        If InitializingFlag = False Then
            With _numberFormat
                .NumCustomDecimals = Convert.ToInt32(Me.DecimalsSpin.Value)
            End With
            RefreshPreview(0)
        End If
    End Sub

    Private Sub CurrencyCombo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CurrencyCombo.SelectedIndexChanged
        If InitializingFlag = False Then
            With _numberFormat
                .CurrencySymbol = Me.CurrencyCombo.SelectedItem
            End With
            RefreshPreview(0)
        End If
    End Sub

    ''' <summary>
    ''' Only a single selected row is acted on, so an empty or multiple selection changes nothing.
    ''' The second subitem's text goes through NumFormatString to become the special format string.
    ''' </summary>
    Private Sub DateListView_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DateListView.SelectedIndexChanged

        If InitializingFlag = False Then
            If Me.DateListView.SelectedIndices IsNot Nothing AndAlso Me.DateListView.SelectedIndices.Count = 1 Then
                With _numberFormat
                    .SpecialNumFormatString = NumFormatString(Me.DateListView.SelectedItems(0).SubItems(1).Text)
                End With
                RefreshPreview(0)
            End If
        End If

    End Sub

    Private Sub CustomNumFormatBox_TextChanged(sender As Object, e As EventArgs) Handles CustomNumFormatBox.TextChanged
        If InitializingFlag = False Then
            With _numberFormat
                .CustomNumFormatString = BuildFormatString(Me.CustomNumFormatBox.Text)
            End With
            RefreshPreview(0)
        End If
    End Sub
    ''' <summary>
    ''' Setting the box's Text raises CustomNumFormatBox_TextChanged whenever the text differs. That
    ''' handler, not this one, stores the format and refreshes.
    ''' </summary>
    Private Sub PresetList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles PresetList.SelectedIndexChanged
        'used to provide help with creating custom number formats
        Me.CustomNumFormatBox.Text = Me.PresetList.SelectedItem
    End Sub

    ''' <summary>
    ''' The row index is remembered per date category before the format is chosen. For category 0,
    ''' row 0 gives YYYY, row 1 gives YY, and any other row uses its own text. Category 2 row 12
    ''' maps to yyyy-MM-dd. For a category not listed, DateFormatString keeps its previous value,
    ''' but the label and preview still refresh.
    ''' </summary>
    Private Sub TimeListView_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TimeListView.SelectedIndexChanged
        Dim SelectedNumFormatCategory As Integer

        If InitializingFlag = False Then
            If Me.TimeListView.SelectedIndices IsNot Nothing AndAlso Me.TimeListView.SelectedIndices.Count = 1 Then
                With _numberFormat

                    'store date list selections
                    DateListSelectionIndices(.DateFormatCategory) = Me.TimeListView.SelectedIndices(0)

                    SelectedNumFormatCategory = .DateFormatCategory

                    Select Case SelectedNumFormatCategory
                        Case 0
                            If Me.TimeListView.SelectedIndices(0) = 0 Then
                                .DateFormatString = "YYYY"
                            ElseIf Me.TimeListView.SelectedIndices(0) = 1 Then
                                .DateFormatString = "YY"
                            Else
                                .DateFormatString = Me.TimeListView.SelectedItems(0).Text
                            End If
                        Case 1
                            If Me.TimeListView.SelectedIndices(0) = 0 Then
                                .DateFormatString = "MMM"
                            ElseIf Me.TimeListView.SelectedIndices(0) = 1 Then
                                .DateFormatString = "MMMM"
                            Else
                                .DateFormatString = Me.TimeListView.SelectedItems(0).Text
                            End If
                        Case 2
                            If Me.TimeListView.SelectedIndices(0) = 0 Then
                                .DateFormatString = "DD"
                            ElseIf Me.TimeListView.SelectedIndices(0) = 1 Then
                                .DateFormatString = "DDD"
                            ElseIf Me.TimeListView.SelectedIndices(0) = 2 Then
                                .DateFormatString = "DDDD"
                            ElseIf Me.TimeListView.SelectedIndices(0) = 12 Then
                                .DateFormatString = "yyyy-MM-dd"
                            Else
                                .DateFormatString = Me.TimeListView.SelectedItems(0).Text
                            End If
                    End Select
                    Me.DateFormatLabel.Text = .DateFormatString
                    RefreshPreview(1)

                End With
            End If

        End If
    End Sub

    Private Sub CustomDateFormatBox_TextChanged(sender As Object, e As EventArgs) Handles CustomDateFormatBox.TextChanged
        If InitializingFlag = False Then
            With _numberFormat
                .CustomDateFormatString = Me.CustomDateFormatBox.Text
            End With
            RefreshPreview(1)
        End If
    End Sub

    ''' <summary>
    ''' NumCat 0 previews numbers and any other value previews dates. With DecimalsAuto set,
    ''' NumDecimals is forced to 1; otherwise it takes NumCustomDecimals. This must happen before
    ''' ConstructNumberFormatString builds the string the previews read.
    ''' </summary>
    Friend Sub RefreshPreview(NumCat As Integer)
        If _numberFormat.DecimalsAuto = True Then
            _numberFormat.NumDecimals = 1
        Else
            _numberFormat.NumDecimals = _numberFormat.NumCustomDecimals
        End If
        _numberFormat.ConstructNumberFormatString()
        If NumCat = 0 Then 'number
            ShowNumFormat()
        Else
            ShowDateFormat()
        End If
        ChartRenderer.ApplyNumberFormatToPlot(InitializingFlag, _formatMode, _numberFormat)
    End Sub

    ''' <summary>
    ''' DelimitedTextParser.SplitText breaks the item on " - ". The index it returns selects which
    ''' piece is cleaned and returned.
    ''' </summary>
    Private Function NumFormatString(str As String) As String

        'returns the numberformat from list item string
        Dim SplitString(0) As String
        Dim ix As Integer = DelimitedTextParser.SplitText(str, " - ", SplitString)

        Return ChartRenderer.CleanText(SplitString(ix))

    End Function
    ''' <summary>
    ''' The text is tried as a format against three sample values. If any attempt throws, the text
    ''' is prefixed with "General Date - "; otherwise it is returned unchanged. The results of
    ''' Format are discarded, since only whether it throws matters.
    ''' </summary>
    Private Function BuildFormatString(ByVal inFormat As String) As String
        Dim OutFormat As String = inFormat
        'fix syntax if OutFormats are improper
        Try
            Format(ConstantTable2.ConstantKeyValue(141), OutFormat)
            Format(ConstantTable2.ConstantKeyValue(140), OutFormat)
            Format(ConstantTable2.ConstantKeyValue(5), OutFormat)
        Catch ex As Exception
            OutFormat = "General Date - " & OutFormat
        End Try

        Return OutFormat
    End Function

    ''' <summary>
    ''' The list is cleared first, so reloading never duplicates entries. The order of the Add calls
    ''' fixes each entry's index.
    ''' </summary>
    Private Sub ListBoxLoadNumCats()
        'load number format categories
        With CategoryList.Items
            .Clear()
            .Add("Créer un Custom Num Format")
            .Add("Spéciale")
            .Add("Nombre")
            .Add("Monétaire")
            .Add("Pour cent")
            .Add("Fracture")
            .Add("Science")
        End With
    End Sub

    ''' <summary>
    ''' The list is cleared before the fixed entries are added, so each entry's position stays
    ''' stable across reloads.
    ''' </summary>
    Private Sub ListBoxLoadDateCats()
        'load date format categories
        With TimeFormatList.Items
            .Clear()
            .Add("Créer un Custom Format de Date")
            .Add("Année")
            .Add("Mois")
            .Add("Journ")
            .Add("Numérique")
        End With
    End Sub

    ''' <summary>
    ''' The sample values depend on NumFormatCategory. Categories 0, 1 and 3 use "$" as the symbol,
    ''' 2 uses "$" with different samples, 4 uses no symbol, and 5 and 6 reuse the first samples
    ''' without a symbol. Every sample is formatted with OutNumberFormatString. Any exception is
    ''' swallowed, so a bad format string leaves the labels partly updated.
    ''' </summary>
    Private Sub ShowNumFormat()
        'shows current num formats

        Dim pos1, neg1, num2 As Double
        Dim symbol As String
        Try
            With _numberFormat

                num2 = ConstantTable2.ConstantKeyValue(5)

                Select Case .NumFormatCategory
                    Case 0, 1, 3
                        pos1 = ConstantTable2.ConstantKeyValue(234)
                        neg1 = ConstantTable2.ConstantKeyValue(235)
                        symbol = "$"
                    Case 2
                        pos1 = ConstantTable2.ConstantKeyValue(236)
                        neg1 = ConstantTable2.ConstantKeyValue(237)
                        symbol = "$"
                    Case 4
                        pos1 = ConstantTable2.ConstantKeyValue(238)
                        neg1 = ConstantTable2.ConstantKeyValue(239)
                        symbol = ""
                    Case 5, 6
                        pos1 = ConstantTable2.ConstantKeyValue(234)
                        neg1 = ConstantTable2.ConstantKeyValue(235)
                        symbol = ""
                End Select

                Me.PreviewTimeLabel.Text = pos1

                Me.FormatLabel.Text = Format(num2, .OutNumberFormatString)
                Me.DateFormatLabel.Text = .OutNumberFormatString
                Me.PreviewNumberLabel.Text = Format(pos1, .OutNumberFormatString)
                Me.DecimalsLabel.Text = num2
                Me.PreviewDecimalLabel.Text = Format(neg1, .OutNumberFormatString)
                Me.NegativeLabel.Text = neg1
                ' The symbol is appended to the positive sample only when decimals are automatic.
                If .DecimalsAuto = True Then
                    Me.PreviewNumberLabel.Text &= symbol
                End If

            End With

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Takes the piece after the first " - " in the selected item and puts it in the custom date
    ''' box. Setting that box's text raises its TextChanged handler, which stores the string and
    ''' refreshes the date preview.
    ''' </summary>
    Private Sub DateFormatList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DateFormatList.SelectedIndexChanged
        'used to provide help with creating custom date formats
        Dim IDtext() As String
        DelimitedTextParser.SplitText(CStr(Me.DateFormatList.SelectedItem), " - ", IDtext)
        Me.CustomDateFormatBox.Text = IDtext(1)

    End Sub


End Class
