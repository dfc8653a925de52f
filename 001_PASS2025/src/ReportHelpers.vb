' Holds shared report-building helpers for labels, result buffers, report table state, file
' hashing, modal dialogs and warning/log output. ReportState.Configure sizes the per-line arrays
' and resets the progress bar. ResizeArrays or AllocateCells then trims or clears them, and
' AppendLogEntry reads the entry at CurrentIndex. Logging reads the LoggingEnabled flag on
' UserGuideForm or ValidationForm in FormRegistry.AppState, so log text goes to that form's txtLog
' only while the flag is set.
Imports System.IO
Imports System.Security.Cryptography

Module ReportHelpers

    ''' <summary>
    ''' Only constants, used as fixed display captions for the parameter being solved for; the
    ''' structure is never instantiated for state.
    ''' </summary>
    Public Structure ParameterLabels

        Public Const Power As String = "Power"
        Public Const SampleSizeN As String = "Sample Size (N)"
        Public Const SampleSizeNi As String = "Sample Size (Ni)"
        Public Const SampleSizeN1 As String = "Sample Size (N1)"
        Public Const SampleSizeNt As String = "Sample Size (Nᴛ)"
        Public Const SampleSizeSmall As String = "Sample Size (n)"
        Public Const SampleSizeNPlus As String = "Sample Size (N+)"
        Public Const SampleSizeNwt As String = "Sample Size (Nвᴛ)"
        Public Const SampleSizeNw As String = "Sample Size (Nв)"
        Public Const ClusterCount As String = "Clusters (K)"
        Public Const Level3Units As String = "Level 3 Units (C)"
        Public Const Level3UnitsC1 As String = "Level 3 Units (C1)"
        Public Const Level3UnitsC00 As String = "Lvl 3 Units (C00)"
        Public Const ClusterCountK1 As String = "Clusters (K1)"
        Public Const Level2UnitsK1 As String = "Level 2 Units (K1)"
        Public Const SubjectsK1 As String = "Subjects (K1)"
        Public Const Level2UnitsK00 As String = "Lvl 2 Units (K00)"
        Public Const Level2UnitsK As String = "Level 2 Units (K)"
        Public Const Level1UnitsM1 As String = "Level 1 Units (M1)"
        Public Const TotalEvents As String = "Total Events (E)"
        Public Const Failures As String = "Failures (r)"
        Public Const ToleranceProb As String = "Tolerance Prob"
        Public Const AverageRunLength As String = "Ave Run Length"
        Public Const ConditionalPower As String = "Cond Power"
        Public Const CiWidth As String = "CI Width"
        Public Const CiHalfWidth As String = "CI Half-Width"
        Public Const Distance As String = "Distance"
        Public Const ProbAccept As String = "Prob Accept"
        Public Const SdMultiplier As String = "SD Multiplier (M)"
        Public Const SensitivityIndex As String = "Sens. Index (Δ)"
        Public Const Assurance As String = "Assurance"

    End Structure


    ''' <summary>
    ''' Per-run result storage plus run-control flags (pause, cancel) and a Stopwatch for timing.
    ''' </summary>
    Public Structure ResultBuffer

        Public HasData As Boolean
        Public IsComplete As Boolean
        Public Values() As Double
        Public Ranks() As Integer
        Public Titles() As String
        Public ValueCount As Integer
        Public Position As Integer
        Public Total As Integer
        Public [Step] As Integer
        Public Sizes() As Integer
        Public Timer As Stopwatch
        Public IsPaused As Boolean
        Public IsCancelled As Boolean

        ''' <summary>
        ''' Resets each array to a single element at index 0, so only row 0 is addressable until the
        ''' caller resizes.
        ''' </summary>
        Public Sub AllocateArrays()

            ReDim Values(0)
            ReDim Ranks(0)
            ReDim Sizes(0)
            ReDim Titles(0)

        End Sub

        ''' <summary>
        ''' CDbl throws on non-numeric input, and intRow must lie within the current bounds of
        ''' Values.
        ''' </summary>
        Public Sub SetValue(ByVal intRow As Integer, ByVal inValue As Object)

            Values(intRow) = CDbl(inValue)

        End Sub

        ''' <summary>
        ''' Returns the length of element 2 of the split when SplitText reports 2 or more; a result
        ''' of 1, 0 or a negative number leaves the length at its default 0.
        ''' </summary>
        Public Function CountSplitParts(ByVal inResult As Double) As Integer

            Dim tempArr() As String = Nothing
            Dim intLength As Integer
            Dim intStartPos As Integer = DelimitedTextParser.SplitText(CStr(inResult), GlobalState.Delimiter, tempArr)

            If intStartPos <> 1 Then
                If intStartPos >= 2 Then intLength = tempArr(2).Length
            Else
                intLength = 0
            End If

            Return intLength
        End Function

    End Structure

    Partial Public Structure ReportState

        Public CurrentIndex As Integer
        Public RowCount As Integer
        Public ColumnCount As Integer
        Public Offset As Integer
        Public IsMarked() As Boolean
        Public RowLabels() As String
        Public IsSelected() As Boolean
        Public Cells(,) As String
        Public MinValue As Integer
        Public MaxValue As Integer
        Public Headers() As String
        Public Footers() As String
        Public Clock As Stopwatch
        Public ShowGrid As Boolean
        Public UseColors As Boolean
        Public ShowLegend As Boolean
        Public ShowTotals As Boolean
        Public Scale As Double
        Public FirstIndex As Integer
        Public LastIndex As Integer
        Public SectionCount As Integer
        Public PageNumber As Integer
        Public Ruler As PassStructures.RulerType
        Public Header As PassStructures.HeType

        ''' <summary>
        ''' VB ReDim takes an upper bound, so intNumLines = 10 gives 11 entries (0..10) per line
        ''' array; with intFixedVariables = 3 the progress bar maximum becomes 13.
        ''' </summary>
        Public Sub Configure(ByVal intNumLines As Integer, ByVal intFixedVariables As Integer, ByVal inShowGrid As Boolean, ByVal inUseColors As Boolean, ByVal inShowLegend As Boolean, ByVal inShowTotals As Boolean)

            ShowGrid = inShowGrid
            UseColors = inUseColors
            ShowLegend = inShowLegend
            ShowTotals = inShowTotals

            CurrentIndex = 0
            RowCount = 0
            ColumnCount = 0
            Offset = 0
            ReDim IsMarked(intNumLines)
            ReDim RowLabels(intNumLines)
            ReDim IsSelected(intNumLines)
            ' The line index is the second dimension so ResizeArrays can later use ReDim Preserve,
            ' which may only change the last dimension.
            ReDim Cells(1, intNumLines)
            MinValue = 0
            MaxValue = 0
            ReDim Headers(intFixedVariables)
            ReDim Footers(intFixedVariables)

            ' Clears the log and resets progress only while logging is on, so a run without
            ' logging leaves the form untouched.
            If FormRegistry.AppState.UserGuideForm.LoggingEnabled Then
                FormRegistry.AppState.UserGuideForm.txtLog.Text = ""
                FormRegistry.AppState.UserGuideForm.txtLog.Refresh()
                FormRegistry.AppState.UserGuideForm.pbProgress.Minimum = 0
                FormRegistry.AppState.UserGuideForm.pbProgress.Maximum = intNumLines + intFixedVariables
                FormRegistry.AppState.UserGuideForm.pbProgress.Value = 0
            End If

        End Sub

        ''' <summary>
        ''' Trims every line array to upper bound CurrentIndex while keeping existing entries;
        ''' entries above CurrentIndex are dropped.
        ''' </summary>
        Public Sub ResizeArrays()

            ReDim Preserve IsMarked(CurrentIndex)
            ReDim Preserve RowLabels(CurrentIndex)
            ReDim Preserve IsSelected(CurrentIndex)
            ReDim Preserve Cells(1, CurrentIndex)

        End Sub

        ''' <summary>
        ''' Unlike ResizeArrays, this discards all contents and leaves one empty slot per line
        ''' array.
        ''' </summary>
        Public Sub AllocateCells()

            ReDim IsMarked(0)
            ReDim RowLabels(0)
            ReDim IsSelected(0)
            ReDim Cells(1, 0)

        End Sub


        Private Sub DefineSections()

            GlobalState.ViewState.TitleCount = 4
            PageNumber = 0
            Header.FirstSectionTitle = 1

        End Sub


        ''' <summary>
        ''' The order matters: the viewer is cleared and paragraph and tab formatting applied before
        ''' the module title is written with bold/underline set to 1, 1. When bRelaxNames is True,
        ''' that setting is switched back to 0, 0 after SetupLabels(1).
        ''' </summary>
        Private Sub PrepareTable(ByVal astrModule As String, Optional ByVal bRelaxNames As Boolean = False)

            ClearViewer(0)

            ArgumentPacker.ApplyParagraphFormat(Header, 0)
            ArgumentPacker.ApplyRulerTabStops(Ruler, Header)
            ArgumentPacker.ApplyBoldUnderline(Header, 1, 1)
            ArgumentPacker.WriteConcatenatedText(astrModule, "", 0, Header)
            SetupLabels(1)

            If bRelaxNames Then
                ArgumentPacker.ApplyBoldUnderline(Header, 0, 0)
            End If

        End Sub


        ''' <summary>
        ''' Resets the formatting to 0, 0 and sets PageNumber to 1 before the table is removed.
        ''' </summary>
        Private Sub ClearDataViewer()

            ArgumentPacker.ApplyBoldUnderline(Header, 0, 0)

            PageNumber = 1

            'removes the table and all text that is inside the table
            ClearViewer(1)

        End Sub

        ''' <summary>
        ''' Splits the text into rows first, then checks whether a multi-row block plus one extra
        ''' line still fits. For example, CurrentLine 50, 5 rows and MaxLines 55 gives 56 &gt; 55,
        ''' so CurrentLine jumps to MaxLines and PageNumber resets to 0. A single row never triggers
        ''' this.
        ''' </summary>
        Private Sub WriteToDataViewer(ByVal intMaxIterations As Integer, ByVal strToBeSent As String, ByRef intRowsToWrite As Integer, ByRef strTempArray() As String)

            TextFormatter.SplitIntoLines(intMaxIterations, strToBeSent, intRowsToWrite, strTempArray)

            If intRowsToWrite > 1 AndAlso GlobalState.ViewState.CurrentLine + intRowsToWrite + 1 > GlobalState.ViewState.MaxLines Then
                GlobalState.ViewState.CurrentLine = GlobalState.ViewState.MaxLines
                PageNumber = 0
            End If

        End Sub

    End Structure

    ''' <summary>
    ''' Blocks until the modal form closes, then disposes that form instance.
    ''' </summary>
    Public Sub ShowPrimaryDialog()
        FormRegistry.AppState.ValidationForm.ShowDialog()
        FormRegistry.AppState.ValidationForm.Dispose()
    End Sub

    ''' <summary>
    ''' Returns the Base64 text of the file's SHA-1 digest, 28 characters for the 20-byte hash, or
    ''' an empty string when GetLength reports zero.
    ''' </summary>
    Public Function ComputeFileHash(ByVal inFileName As String) As String
        Dim hash As String
        If FileAndDialogHelper.GetLength(inFileName) <> 0 Then
            Dim fileContents() As Byte = File.ReadAllBytes(inFileName)
            Dim SHA1 As New SHA1CryptoServiceProvider()
            Dim strHash As String = Convert.ToBase64String(SHA1.ComputeHash(fileContents))
            ' Drops the reference to the full file buffer once the digest is taken.
            ReDim fileContents(0)
            SHA1.Dispose()
            hash = strHash
        Else
            hash = ""
        End If

        Return hash
    End Function

    Public Sub ShowSecondaryDialog()
        FormRegistry.AppState.UserGuideForm.ShowDialog()
        FormRegistry.AppState.UserGuideForm.Dispose()
    End Sub

    ''' <summary>
    ''' Exits at once when logging is off. Otherwise CurrentIndex must be a valid index into
    ''' RowLabels, IsSelected and IsMarked.
    ''' </summary>
    Public Sub AppendLogEntry(ByVal intModuleNum As Integer, ByRef inData As ReportState)

        If Not FormRegistry.AppState.UserGuideForm.LoggingEnabled Then Exit Sub

        Dim strTempLine As String

        FormRegistry.AppState.UserGuideForm.HighlightRow(inData.CurrentIndex)

        strTempLine = "nRows=" & inData.CurrentIndex & _
                                vbCrLf & "nCols=" & intModuleNum & _
                                vbCrLf & "Caption opt. = " & inData.RowLabels(inData.CurrentIndex) & _
                                " -"
        ' A selected entry is logged as Fixed when marked and Variable when not; an unselected
        ' entry gets a single space.
        If inData.IsSelected(inData.CurrentIndex) Then
            If inData.IsMarked(inData.CurrentIndex) Then
                strTempLine &= " Fixed"
            Else
                strTempLine &= " Variable"
            End If
        Else
            strTempLine &= " "
        End If

        FormRegistry.AppState.UserGuideForm.txtLog.AppendText(strTempLine & vbCrLf)
    End Sub

    ''' <summary>
    ''' The support contact text is appended before logging, so both the log and the message box
    ''' show the same full text.
    ''' </summary>
    Public Sub ShowMessage(ByVal strWarning As String, ByVal intType As Integer)

        Dim strTitle As String = strWarning
        strTitle = strTitle & vbCrLf & vbCrLf & "Please contact Support at " & GlobalState.SupportEmail & _
                   " for clarification." & vbCrLf & "Please include the details regarding this error when contacting Support."

        Dim strLocation As String

        ' Type 0 routes to the User's Guide form log; any other value routes to the Validation
        ' form log.
        If intType = 0 Then

            strLocation = "User's Guide"
            If FormRegistry.AppState.UserGuideForm.LoggingEnabled Then
                ' A blank-line separator is added only when the log already has text, so the first
                ' warning starts at the top.
                If FormRegistry.AppState.UserGuideForm.txtLog.Text.Length > 0 Then FormRegistry.AppState.UserGuideForm.txtLog.AppendText(vbCrLf & vbCrLf)
                FormRegistry.AppState.UserGuideForm.txtLog.AppendText("Warning: " & strTitle & vbCrLf)
            End If
        Else

            strLocation = "Validation"
            If FormRegistry.AppState.ValidationForm.LoggingEnabled Then
                If FormRegistry.AppState.ValidationForm.txtLog.Text.Length > 0 Then FormRegistry.AppState.ValidationForm.txtLog.AppendText(vbCrLf & vbCrLf)
                FormRegistry.AppState.ValidationForm.txtLog.AppendText("Warning: " & strTitle & vbCrLf)
            End If

        End If

        MessageBoxHelper.ShowMessageWithIcon(strTitle, strLocation, MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

End Module
