Partial Module PseudoRandom

    ''' <summary>
    ''' Starts the generator: fills the two-word tempering table (0 and the twist constant
    ''' 9908B0DF hex), marks the generator as started and seeds the state from seed (a zero seed
    ''' takes the seed from the clock). Every draw that finds the generator unstarted calls this
    ''' first.
    ''' </summary>
    Public Sub InitSeed(ByVal seed As Double)
        UseSeed = True
        MRS(0) = 0
        MRS(1) = &H9908B0DF
        If seed = 0.0 Then seed = GetTimeSeed()
        ReseedState(seed)
    End Sub

    ''' <summary>
    ''' One report line naming a value: label followed by the value (a whole number without
    ''' decimals, otherwise to six significant digits). flag says whether the value was entered by
    ''' the user (a seed) or a setting was on; the line is the same either way.
    ''' </summary>
    Public Function FormatValueLine(ByVal value As Double, ByVal flag As Boolean, ByVal label As String) As String
        Dim text As String
        If value = Math.Floor(value) AndAlso Math.Abs(value) < 1.0E+15 Then
            text = value.ToString("0", Globalization.CultureInfo.CurrentCulture)
        Else
            text = value.ToString("G6", Globalization.CultureInfo.CurrentCulture)
        End If
        Return label & text
    End Function

    ''' <summary>Report line for the random-number seed (see FormatValueLine).</summary>
    Public Function DescribeSeed(ByVal value As Double, ByVal flag As Boolean, ByVal label As String) As String
        Return FormatValueLine(value, flag, label)
    End Function

    ''' <summary>Report line for the random-number seed (see FormatValueLine).</summary>
    Public Function SeedText(ByVal value As Double, ByVal flag As Boolean, ByVal label As String) As String
        Return FormatValueLine(value, flag, label)
    End Function

    ''' <summary>Report line for the random-number seed (see FormatValueLine).</summary>
    Public Function FormatSeedText(ByVal value As Double, ByVal flag As Boolean, ByVal label As String) As String
        Return FormatValueLine(value, flag, label)
    End Function

    ''' <summary>Report line for the geometry scale (see FormatValueLine); flag is the metric-units setting.</summary>
    Public Function FormatUnits(ByVal value As Double, ByVal flag As Boolean, ByVal label As String) As String
        Return FormatValueLine(value, flag, label)
    End Function

End Module
