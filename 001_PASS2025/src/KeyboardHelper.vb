' Wraps user32 and kernel32 calls to send a key transition pair, wait on the system tick count
' while pumping messages, and map characters to OEM codes. A string-array clearer and a
' character-code encoder sit alongside them. The encoder copies low character codes through
' unchanged. For higher codes it converts with CharToOem and writes the decimal code one digit at
' a time, each digit wrapped in looked-up text. Only ClearStringArray is public.
Partial Module KeyboardHelper
    Private Declare Sub KeybdEvent Lib "user32" Alias "keybd_event" (ByVal virtualKey As Byte _
                                                               , ByVal scanCode As Byte _
                                                               , ByVal flags As Integer _
                                                               , ByVal extraInfo As Integer)
    Private Declare Function VkKeyScan Lib "user32" Alias "VkKeyScanA" (ByVal character As Byte) As Short
    Private Declare Function MapVirtualKey Lib "user32" Alias "MapVirtualKeyA" (ByVal code As Integer, ByVal mapType As Integer) As Integer
    Private Declare Function GetKeyState Lib "user32" (ByVal virtualKey As Integer) As Integer
    Private Declare Function GetTickCount Lib "kernel32" () As Integer
    Private Declare Function CharToOem Lib "user32" Alias "CharToOemA" (ByRef source As String, ByRef destination As String) As Integer

    ''' <summary>
    ''' If the upper bound is already zero the routine returns and leaves the array as it is.
    ''' Otherwise every entry from the top index down to ConstantHashValue(1) is passed to
    ''' ReleaseEntry. The array is then re-created with an upper bound one less than that constant,
    ''' which discards every old element.
    ''' </summary>
    Public Sub ClearStringArray(ByRef values() As String)
        Dim index As Integer

        If UBound(values, ConstantTable2.ConstantHashValue(1)) = 0 Then GoTo L_9140
        For index = UBound(values, ConstantTable2.ConstantHashValue(1)) To ConstantTable2.ConstantHashValue(1) Step -1
            ReleaseEntry(values(index))
        Next index
        ReDim values(ConstantTable2.ConstantHashValue(1) - 1)
L_9140:
    End Sub

    ''' <summary>
    ''' Issues two keybd_event calls with the same virtual key and scan code, differing only in
    ''' their flags argument. The dispatch loop decides which of the two is sent first.
    ''' </summary>
    Private Sub SendKeyPress()
        Dim stage As Integer
        Dim branch As Integer
        Dim route As Integer

        GoTo L6
L0:
        stage = stage Xor ConstantTable2.ConstantHashValue(50)
        GoTo L4
L1:
        branch = branch Xor ConstantTable2.ConstantHashValue(191)
        GoTo L3
L2:
        route = route Xor ConstantTable2.ConstantHashValue(633)
        Select Case route
            Case -174
                GoTo L4
            Case -173
                Select Case branch
                    Case -184
                        GoTo L5
                    Case -183
                        GoTo L6
                    Case -182
                        GoTo L7
                End Select
                route = -27
                GoTo L2
            Case -172
                GoTo L1
        End Select
L3:
        route = SampleSizeCalculator2.SelectConstant(73)
        GoTo L2
L4:
        branch = TrialBoundsThree.GetCaseValue(87)
        route = -29
        GoTo L2
L5:
        Select Case stage
            Case 183
                ' The table values are masked to their low byte before CByte, so values above 255
                ' are cut down instead of raising an overflow.
                KeybdEvent(CByte(ConstantTable2.ConstantHashValue(28) And &HFF), CByte(ConstantTable2.ConstantHashValue(279) And &HFF), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(0))
                stage = 20
                GoTo L0
            Case 184
                KeybdEvent(CByte(ConstantTable2.ConstantHashValue(28) And &HFF), CByte(ConstantTable2.ConstantHashValue(279) And &HFF), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(0))
                stage = 21
                GoTo L0
            Case 185
                Return
            Case Else
                branch = -3
                GoTo L1
        End Select
L6:
        stage = ConstantTable2.ConstantHashValue(458)
        branch = -2
        GoTo L1
L7:
        GoTo L0
    End Sub

    ''' <summary>
    ''' Busy-waits until GetTickCount leaves the range from the start tick to start plus delay. With
    ''' a start of 1000 and a delay of 2000, it loops until the tick exceeds 3000. delay is a Short,
    ''' so the longest wait is 32767 milliseconds.
    ''' </summary>
    Private Sub WaitTicks(ByRef delay As Short)
        '******************************************************************************************
        'Purpose:   Used to pause while data is downloading.
        '
        'Inputs:    delay - Time delay (e.g., 2000 = 2 seconds)
        '
        'Outputs:   None, but provides pause
        '******************************************************************************************
        Dim startTick As Integer

        startTick = GetTickCount()
L_8570:
        ' DoEvents keeps the window handling messages during the wait, so event handlers can run
        ' re-entrantly inside this loop.
        System.Windows.Forms.Application.DoEvents()
        Select Case GetTickCount()
            Case startTick To startTick + delay
                'Rest a while
                GoTo L_8570
        End Select

    End Sub

    ''' <summary>
    ''' Walks the source one character at a time. Characters whose code is below
    ''' ConstantHashValue(80) are appended unchanged. Other characters are converted to OEM with
    ''' CharToOem and written as their decimal code, digit by digit, each digit between two
    ''' looked-up strings, followed by a closing string.
    ''' </summary>
    Private Function EncodeCharacterCodes(ByRef source As String) As String
        Dim encoded As String = ""
        Dim digits As String = ""
        Dim digitCount As Integer = 0
        Dim position As Integer
        Dim digitIndex As Integer
        Dim ch As String
        Dim length As Integer
        Dim branch As Integer
        Dim route As Integer
        Dim stage As Integer

        length = Len(source)
        For position = ConstantTable2.ConstantHashValue(1) To length Step ConstantTable2.ConstantHashValue(1)
            ch = Mid(source, position, ConstantTable2.ConstantHashValue(1))
            GoTo L3
L0:
            branch = branch Xor ConstantTable2.ConstantHashValue(218)
            GoTo L2
L1:
            route = route Xor ConstantTable2.ConstantHashValue(61)
            Select Case route
                Case -178
                    Select Case branch
                        Case 184
                            GoTo L4
                        Case 185
                            GoTo L5
                        Case 186
                            GoTo L6
                    End Select
                    route = -2
                    GoTo L1
                Case -177
                    GoTo L3
                Case -176
                    GoTo L0
            End Select
L2:
            route = Support.ValueSource.SeedKey(80)
            GoTo L1
L3:
            branch = ConstantTable2.ConstantHashValue(64)
            route = -31
            GoTo L1
L4:
            ' Codes at or above the threshold jump to the encoding path; lower ones take the
            ' dispatch branch that copies the character directly.
            If Asc(ch) >= ConstantTable2.ConstantHashValue(80) Then GoTo L7
            branch = 19
            GoTo L0
L5:
            encoded &= ch
            branch = 16
            GoTo L0
L6:
            ' After a direct copy, the loop moves to the next character and skips the
            ' digit-encoding steps.
            Continue For
L7:
            ' CharToOem rewrites ch in place through its ByRef arguments. Its return value briefly
            ' lands in digitIndex, which the dispatch loop then resets to the first digit
            ' position.
            digitIndex = CharToOem(ch, ch)
            GoTo L9
L8:
            stage = stage Xor ConstantTable2.ConstantHashValue(191)
            Select Case stage
                Case 183
                    encoded &= StringTable.LookupText(3236858)
                    stage = 13
                    GoTo L8
                Case 184
                    digitIndex = ConstantTable2.ConstantHashValue(1)
                    stage = 15
                    GoTo L8
                Case 185
                    digitCount = Len(digits)
                    stage = 12
                    GoTo L8
                Case 186
                    ' Str puts a leading space before non-negative numbers, and LTrim removes it,
                    ' so a code of 233 becomes "233" with a digit count of three.
                    digits = LTrim(Str(Asc(ch)))
                    stage = ConstantTable2.ConstantHashValue(12)
                    GoTo L8
                Case 187
                    GoTo L10
            End Select
L9:
            stage = ConstantTable2.ConstantHashValue(18)
            GoTo L8
L10:
            ' For "233" this appends prefix, "2", suffix, then prefix, "3", suffix, then prefix,
            ' "3", suffix. The closing text is added once, after the last digit.
            Do While digitIndex <= digitCount
                ch = Mid(digits, digitIndex, ConstantTable2.ConstantHashValue(1))
                encoded = encoded & StringTable.LookupText(3234343) & ch & StringTable.LookupText(3234335)
                digitIndex += ConstantTable2.ConstantHashValue(1)
            Loop
            encoded &= StringTable.LookupText(3234321)
        Next position

        Return encoded
    End Function

End Module
