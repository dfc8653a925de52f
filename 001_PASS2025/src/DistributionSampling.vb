''' <summary>
''' Random draws for the simulation procedures and the reader of their model text.
''' </summary>
''' <remarks>
''' <para>The model text (SimulationMath.SimDataType.Model) describes the distribution the data
''' of one group are drawn from. The callers upper-case it and strip the transformation tags
''' (ForcePositive, ForceInteger, ForceLog, ForceSQR, ForceExp) before it arrives here. The
''' syntax read below is:</para>
''' <code>
''' model     := component { ";" component }
''' component := expression [ "[" weight "]" ]
''' expression:= [sign] term { ("+" | "-") term }
''' term      := number "*" primary | primary | number
''' primary   := NAME "(" argument { ("," | " ") argument } ")" | PARAMETER
''' argument  := [sign] number | PARAMETER
''' weight    := number | PARAMETER
''' </code>
''' <para>Examples: <c>N(M0 S)</c>, <c>N(M1, S)</c>, <c>N(0,1)[70];N(3,1)[30]</c> (a 70:30
''' mixture), <c>E(2) - E(2)</c>, <c>2*U(0,1) + 1</c>, <c>GAMMA(A, B)</c>.</para>
''' <para>A component is the sum of its terms, each term a coefficient times one independent
''' draw; a number or a parameter standing alone is a constant. The components form a mixture:
''' each value comes from one component picked with probability proportional to its weight
''' (1 when no weight is given).</para>
''' <para>PARAMETER is one of the six named values a procedure fills from its input grid for
''' each scenario (SimParmsType.LenParms = 6): M0 (slot 1, the null mean), M1 (slot 2, the
''' alternative mean), S (slot 3, the standard deviation), A (slot 4), B (slot 5) and C
''' (slot 6). TextNumberType.DType holds the slot (0 for a number), and the procedures copy
''' the slot's value into TextNumberType.D before sampling (PushParamsToComps and its copies).
''' Parameters.Used(k) (read by the procedures as Parameters.P(k)) is 1 when slot k appears in
''' the model.</para>
''' <para>Distributions (DistType, names, parameters):
''' 1 N NORMAL (mean, sd); 2 U UNIFORM (min, max); 3 E EXPO EXPONENTIAL (mean);
''' 4 G GAMMA (shape, scale); 5 BETA (a, b [, min, max]); 6 L LN LOGNORMAL (mu, sigma of the
''' log); 7 X CHI CHISQ CHISQUARE (df); 8 T (df); 9 F (df1, df2); 10 W WEIBULL (shape, scale);
''' 11 P POISSON (mean); 12 BIN BINOMIAL (n, p); 13 K CONSTANT (value); 14 LAPLACE DE
''' (location, scale); 15 LOGISTIC (location, scale); 16 CAUCHY (location, scale).</para>
''' <para>Random numbers come from the program's generator (PseudoRandom.NextUnitValue).</para>
''' </remarks>
Module DistributionSampling

#Region "Distribution table"

    Private Const DistNormal As Integer = 1
    Private Const DistUniform As Integer = 2
    Private Const DistExponential As Integer = 3
    Private Const DistGamma As Integer = 4
    Private Const DistBeta As Integer = 5
    Private Const DistLognormal As Integer = 6
    Private Const DistChiSquare As Integer = 7
    Private Const DistT As Integer = 8
    Private Const DistF As Integer = 9
    Private Const DistWeibull As Integer = 10
    Private Const DistPoisson As Integer = 11
    Private Const DistBinomial As Integer = 12
    Private Const DistConstant As Integer = 13
    Private Const DistLaplace As Integer = 14
    Private Const DistLogistic As Integer = 15
    Private Const DistCauchy As Integer = 16
    Private Const LastDist As Integer = 16

    ''' <summary>Number of named parameter slots (M0, M1, S, A, B, C).</summary>
    Private Const ParameterSlots As Integer = 6

    ''' <summary>Names of the parameter slots, slot k at index k - 1.</summary>
    Private ReadOnly SlotNames As String() = {"M0", "M1", "S", "A", "B", "C"}

    ''' <summary>Largest number of draws tried to meet the Force flags before a value is folded.</summary>
    Private Const MaxTries As Integer = 1000

    ''' <summary>Draws used to estimate a mixture mean when a transformation flag is set.</summary>
    Private Const MeanDraws As Integer = 20000

    ''' <summary>Returns the distribution code for a name, or 0 when the name is not known.</summary>
    Private Function DistCode(ByVal name As String) As Integer
        Select Case name
            Case "N", "NORMAL", "NORM" : Return DistNormal
            Case "U", "UNIFORM", "UNIF" : Return DistUniform
            Case "E", "EXPO", "EXPONENTIAL" : Return DistExponential
            Case "G", "GAMMA" : Return DistGamma
            Case "BETA" : Return DistBeta
            Case "L", "LN", "LOGNORMAL" : Return DistLognormal
            Case "X", "CHI", "CHISQ", "CHISQUARE" : Return DistChiSquare
            Case "T" : Return DistT
            Case "F" : Return DistF
            Case "W", "WEIBULL" : Return DistWeibull
            Case "P", "POISSON" : Return DistPoisson
            Case "BIN", "BINOMIAL" : Return DistBinomial
            Case "K", "CONSTANT" : Return DistConstant
            Case "LAPLACE", "DE" : Return DistLaplace
            Case "LOGISTIC" : Return DistLogistic
            Case "CAUCHY" : Return DistCauchy
        End Select
        Return 0
    End Function

    ''' <summary>Fewest and most parameters a distribution takes.</summary>
    Private Sub ParameterRange(ByVal code As Integer, ByRef fewest As Integer, ByRef most As Integer)
        Select Case code
            Case DistExponential, DistChiSquare, DistT, DistPoisson, DistConstant
                fewest = 1 : most = 1
            Case DistBeta
                fewest = 2 : most = 4
            Case Else
                fewest = 2 : most = 2
        End Select
    End Sub

    ''' <summary>The parameters NextRandom uses for a distribution code (its standard form).</summary>
    Private Function StandardParameters(ByVal code As Integer) As Double()
        Select Case code
            Case DistNormal, DistLognormal, DistLaplace, DistLogistic, DistCauchy : Return New Double() {0, 0.0, 1.0}
            Case DistUniform : Return New Double() {0, 0.0, 1.0}
            Case DistExponential, DistChiSquare, DistPoisson : Return New Double() {0, 1.0}
            Case DistGamma, DistWeibull : Return New Double() {0, 1.0, 1.0}
            Case DistBeta : Return New Double() {0, 1.0, 1.0, 0.0, 1.0}
            Case DistT : Return New Double() {0, 30.0}
            Case DistF : Return New Double() {0, 1.0, 30.0}
            Case DistBinomial : Return New Double() {0, 1.0, 0.5}
            Case Else : Return New Double() {0, 0.0}
        End Select
    End Function

    ''' <summary>Returns the slot (1 to 6) a parameter name stands for, or 0.</summary>
    Private Function SlotOf(ByVal name As String) As Integer
        Select Case name
            Case "M0", "MU0", "MEAN0" : Return 1
            Case "M1", "MU1", "MEAN1" : Return 2
            Case "S", "SD", "SIGMA" : Return 3
            Case "A" : Return 4
            Case "B" : Return 5
            Case "C" : Return 6
        End Select
        Return 0
    End Function

#End Region

#Region "Model text"

    ''' <summary>
    ''' Checks the model text for errors the parser cannot report well (nothing entered,
    ''' unbalanced brackets, characters that have no meaning) and then parses it into E.
    ''' jj comes back 0 when the model is usable, otherwise 1 with the reason in msg.
    ''' </summary>
    Public Sub check_for_explicit_error(ByVal model As String, ByRef E As SimulationMath.SimDataType, ByRef jj As Integer, ByRef msg As String)
        jj = 0
        msg = ""
        Dim text As String = If(model, "").Trim()
        If text.Length = 0 Then
            jj = 1
            msg = "No simulation model was entered."
            Return
        End If
        Dim round As Integer = 0
        Dim square As Integer = 0
        For Each ch As Char In text
            Select Case ch
                Case "("c : round += 1
                Case ")"c : round -= 1
                Case "["c : square += 1
                Case "]"c : square -= 1
                Case "A"c To "Z"c, "a"c To "z"c, "0"c To "9"c, "."c, ","c, ";"c, "+"c, "-"c, "*"c, " "c, ControlChars.Tab
                Case Else
                    jj = 1
                    msg = "The model contains the character '" & ch & "', which is not allowed."
                    Return
            End Select
            If round < 0 OrElse square < 0 Then Exit For
        Next
        If round <> 0 Then
            jj = 1
            msg = "The parentheses in the model do not match."
            Return
        End If
        If square <> 0 Then
            jj = 1
            msg = "The brackets around a weight in the model do not match."
            Return
        End If
        ParseModel(text, E, jj, msg)
    End Sub

    ''' <summary>
    ''' Reads the model text into SimData: the components (Comp, NComps), their terms (Dist,
    ''' NDist) and weights, and the parameter slots used (Parameters). ParseFlag comes back 0 on
    ''' success, otherwise 1 with the reason in Message; SimData's components are then empty.
    ''' The text itself is not changed.
    ''' </summary>
    Public Sub ParseModel(ByRef ParseText As String, ByRef SimData As SimulationMath.SimDataType, ByRef ParseFlag As Integer, ByRef Message As String)
        ParseFlag = 0
        Message = ""
        Dim text As String = UCase(If(ParseText, "")).Replace(ControlChars.Tab, " "c)

        Dim used(ParameterSlots) As Integer
        Dim comps As New List(Of SimulationMath.SimCompType)
        Dim pieces As String() = text.Split(";"c)

        Try
            For index As Integer = 0 To pieces.Length - 1
                Dim piece As String = pieces(index).Trim()
                If piece.Length = 0 Then
                    ' An empty piece is allowed only after a final separator.
                    If index > 0 AndAlso index = pieces.Length - 1 Then Continue For
                    Throw New FormatException("A component of the model is empty.")
                End If
                comps.Add(ParseComponent(piece, used))
            Next
            If comps.Count = 0 Then Throw New FormatException("No simulation model was entered.")
        Catch ex As FormatException
            ParseFlag = 1
            Message = ex.Message & " (model: " & ParseText & ")"
            SimData.NComps = 0
            ReDim SimData.Comp(0)
            Return
        End Try

        SimData.NComps = comps.Count
        ReDim SimData.Comp(comps.Count)
        For k As Integer = 1 To comps.Count
            SimData.Comp(k) = comps(k - 1)
        Next

        ' The parameter slots: Used (which the procedures read as P) flags each slot the model
        ' names, ParamIndexes lists them and Parms gives their names.
        With SimData.Parameters
            .LenParms = ParameterSlots
            ReDim .Used(ParameterSlots)
            Dim names As New List(Of String)
            Dim indexes As New List(Of Integer)
            For k As Integer = 1 To ParameterSlots
                .Used(k) = used(k)
                If used(k) <> 0 Then
                    indexes.Add(k)
                    names.Add(SlotNames(k - 1))
                End If
            Next
            .NUsed = indexes.Count
            ReDim .ParamIndexes(indexes.Count)
            For k As Integer = 1 To indexes.Count
                .ParamIndexes(k) = indexes(k - 1)
            Next
            .Parms = String.Join(",", names.ToArray())
        End With

        NormalizeComponentWeights(SimData)
    End Sub

    ''' <summary>Reads one component: its expression and the optional [weight] that ends it.</summary>
    Private Function ParseComponent(ByVal text As String, ByVal used As Integer()) As SimulationMath.SimCompType
        Dim comp As New SimulationMath.SimCompType
        comp.Value = text
        comp.Weight.DType = 0
        comp.Weight.Number = 1.0
        comp.Weight.D = 1.0

        Dim body As String = text
        Dim open As Integer = text.IndexOf("["c)
        If open >= 0 Then
            Dim close As Integer = text.IndexOf("]"c, open)
            If close < 0 OrElse text.Substring(close + 1).Trim().Length > 0 Then
                Throw New FormatException("A weight must be written in brackets at the end of its component, as in N(0,1)[40].")
            End If
            comp.Weight = ParseNumberOrSlot(text.Substring(open + 1, close - open - 1).Trim(), used, "weight")
            If comp.Weight.DType = 0 AndAlso comp.Weight.Number < 0 Then
                Throw New FormatException("A component weight cannot be negative.")
            End If
            body = text.Substring(0, open).Trim()
        End If
        If body.Length = 0 Then Throw New FormatException("A component of the model has a weight but no distribution.")

        Dim dists As New List(Of SimulationMath.SimDistType)
        Dim pos As Integer = 0
        Dim sign As Double = 1.0
        Dim first As Boolean = True
        Do
            SkipBlanks(body, pos)
            If pos >= body.Length Then
                If first Then Throw New FormatException("A component of the model is empty.")
                Throw New FormatException("The model ends with an operator: '" & body & "'.")
            End If
            ' A leading sign, or the operator joining this term to the previous one.
            Dim c As Char = body(pos)
            If c = "+"c OrElse c = "-"c Then
                If c = "-"c Then sign = -sign
                pos += 1
                SkipBlanks(body, pos)
            ElseIf Not first Then
                Throw New FormatException("Terms of a component must be joined by + or -: '" & body & "'.")
            End If
            Dim start As Integer = pos
            Dim term As SimulationMath.SimDistType = ParseTerm(body, pos, used)
            term.Coef *= sign
            term.opt = 0
            term.Value = body.Substring(start, pos - start).Trim()
            dists.Add(term)
            first = False
            sign = 1.0
            SkipBlanks(body, pos)
            If pos >= body.Length Then Exit Do
            c = body(pos)
            If c <> "+"c AndAlso c <> "-"c Then
                Throw New FormatException("Unexpected text '" & body.Substring(pos) & "' in the model.")
            End If
        Loop

        comp.NDist = dists.Count
        ReDim comp.Dist(dists.Count)
        For j As Integer = 1 To dists.Count
            comp.Dist(j) = dists(j - 1)
        Next
        Return comp
    End Function

    ''' <summary>Reads one term: number "*" primary, a primary, or a number.</summary>
    Private Function ParseTerm(ByVal text As String, ByRef pos As Integer, ByVal used As Integer()) As SimulationMath.SimDistType
        Dim coef As Double = 1.0
        SkipBlanks(text, pos)
        If pos < text.Length AndAlso (Char.IsDigit(text(pos)) OrElse text(pos) = "."c) Then
            Dim number As Double = ReadNumber(text, pos)
            SkipBlanks(text, pos)
            If pos < text.Length AndAlso text(pos) = "*"c Then
                pos += 1
                coef = number
            Else
                Dim constant As SimulationMath.SimDistType = NewDist(DistConstant, 1)
                constant.Parms(1) = NumberEntry(number)
                Return constant
            End If
        End If

        SkipBlanks(text, pos)
        Dim name As String = ReadName(text, pos)
        If name.Length = 0 Then
            Throw New FormatException("A distribution name, a parameter or a number was expected at '" & text.Substring(pos) & "'.")
        End If
        SkipBlanks(text, pos)
        Dim result As SimulationMath.SimDistType
        If pos < text.Length AndAlso text(pos) = "("c Then
            Dim code As Integer = DistCode(name)
            If code = 0 Then Throw New FormatException("'" & name & "' is not a distribution this model can use.")
            pos += 1
            Dim args As New List(Of SimulationMath.TextNumberType)
            Do
                SkipBlanks(text, pos)
                If pos >= text.Length Then Throw New FormatException("The parameter list of " & name & " is not closed.")
                If text(pos) = ")"c Then
                    pos += 1
                    Exit Do
                End If
                If text(pos) = ","c Then
                    pos += 1
                    Continue Do
                End If
                args.Add(ReadArgument(text, pos, used, name))
            Loop
            Dim fewest, most As Integer
            ParameterRange(code, fewest, most)
            If args.Count < fewest OrElse args.Count > most Then
                Throw New FormatException(name & " takes " & If(fewest = most, CStr(fewest), fewest & " or " & most) & " parameter(s), not " & args.Count & ".")
            End If
            result = NewDist(code, args.Count)
            For i As Integer = 1 To args.Count
                result.Parms(i) = args(i - 1)
            Next
            CheckConstantParameters(code, result, name)
        Else
            Dim slot As Integer = SlotOf(name)
            If slot = 0 Then Throw New FormatException("'" & name & "' is neither a parameter (M0, M1, S, A, B, C) nor a distribution followed by its parameters.")
            used(slot) = 1
            result = NewDist(DistConstant, 1)
            result.Parms(1).DType = slot
        End If
        result.Coef = coef
        Return result
    End Function

    ''' <summary>Rejects parameters that are numbers and out of range for their distribution.</summary>
    Private Sub CheckConstantParameters(ByVal code As Integer, ByRef dist As SimulationMath.SimDistType, ByVal name As String)
        Dim p(dist.NParms) As Double
        Dim known(dist.NParms) As Boolean
        For i As Integer = 1 To dist.NParms
            known(i) = (dist.Parms(i).DType = 0)
            p(i) = dist.Parms(i).Number
        Next
        Dim bad As Boolean = False
        Select Case code
            Case DistNormal, DistLognormal, DistLaplace, DistLogistic, DistCauchy
                bad = known(2) AndAlso p(2) < 0
            Case DistExponential, DistChiSquare, DistT
                bad = known(1) AndAlso p(1) <= 0
            Case DistPoisson
                bad = known(1) AndAlso p(1) < 0
            Case DistGamma, DistWeibull, DistF
                bad = (known(1) AndAlso p(1) <= 0) OrElse (known(2) AndAlso p(2) <= 0)
            Case DistBeta
                bad = (known(1) AndAlso p(1) <= 0) OrElse (known(2) AndAlso p(2) <= 0)
            Case DistBinomial
                bad = (known(1) AndAlso p(1) < 0) OrElse (known(2) AndAlso (p(2) < 0 OrElse p(2) > 1))
        End Select
        If bad Then Throw New FormatException("A parameter of " & name & " is out of its range.")
    End Sub

    Private Function NewDist(ByVal code As Integer, ByVal count As Integer) As SimulationMath.SimDistType
        Dim dist As New SimulationMath.SimDistType
        dist.DistType = code
        dist.NParms = count
        dist.Coef = 1.0
        dist.opt = 0
        ReDim dist.Parms(count)
        Return dist
    End Function

    Private Function NumberEntry(ByVal value As Double) As SimulationMath.TextNumberType
        Dim entry As New SimulationMath.TextNumberType
        entry.DType = 0
        entry.Number = value
        entry.D = value
        Return entry
    End Function

    ''' <summary>Reads a signed number or a parameter name inside a parameter list.</summary>
    Private Function ReadArgument(ByVal text As String, ByRef pos As Integer, ByVal used As Integer(), ByVal owner As String) As SimulationMath.TextNumberType
        Dim sign As Double = 1.0
        SkipBlanks(text, pos)
        If pos < text.Length AndAlso (text(pos) = "-"c OrElse text(pos) = "+"c) Then
            If text(pos) = "-"c Then sign = -1.0
            pos += 1
            SkipBlanks(text, pos)
        End If
        If pos < text.Length AndAlso (Char.IsDigit(text(pos)) OrElse text(pos) = "."c) Then
            Return NumberEntry(sign * ReadNumber(text, pos))
        End If
        Dim name As String = ReadName(text, pos)
        Dim slot As Integer = SlotOf(name)
        If slot = 0 OrElse sign < 0 Then
            Throw New FormatException("A parameter of " & owner & " must be a number or one of M0, M1, S, A, B, C.")
        End If
        used(slot) = 1
        Dim entry As New SimulationMath.TextNumberType
        entry.DType = slot
        Return entry
    End Function

    Private Function ParseNumberOrSlot(ByVal text As String, ByVal used As Integer(), ByVal what As String) As SimulationMath.TextNumberType
        Dim pos As Integer = 0
        Dim entry As SimulationMath.TextNumberType = ReadArgument(text, pos, used, "the " & what)
        SkipBlanks(text, pos)
        If pos < text.Length Then Throw New FormatException("The " & what & " '" & text & "' is not a number or a parameter.")
        Return entry
    End Function

    Private Sub SkipBlanks(ByVal text As String, ByRef pos As Integer)
        While pos < text.Length AndAlso text(pos) = " "c
            pos += 1
        End While
    End Sub

    Private Function ReadName(ByVal text As String, ByRef pos As Integer) As String
        Dim start As Integer = pos
        If pos < text.Length AndAlso Char.IsLetter(text(pos)) Then
            While pos < text.Length AndAlso Char.IsLetterOrDigit(text(pos))
                pos += 1
            End While
        End If
        Return text.Substring(start, pos - start)
    End Function

    ''' <summary>Reads an unsigned decimal number (digits, a point, an exponent) in invariant form.</summary>
    Private Function ReadNumber(ByVal text As String, ByRef pos As Integer) As Double
        Dim start As Integer = pos
        While pos < text.Length AndAlso (Char.IsDigit(text(pos)) OrElse text(pos) = "."c)
            pos += 1
        End While
        If pos < text.Length AndAlso text(pos) = "E"c Then
            Dim look As Integer = pos + 1
            If look < text.Length AndAlso (text(look) = "+"c OrElse text(look) = "-"c) Then look += 1
            If look < text.Length AndAlso Char.IsDigit(text(look)) Then
                pos = look
                While pos < text.Length AndAlso Char.IsDigit(text(pos))
                    pos += 1
                End While
            End If
        End If
        Dim value As Double
        If Not Double.TryParse(text.Substring(start, pos - start), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, value) Then
            Throw New FormatException("'" & text.Substring(start, pos - start) & "' is not a number.")
        End If
        Return value
    End Function

#End Region

#Region "Weights and means"

    ''' <summary>
    ''' Sets each component's Prob to its weight (Weight.D, negatives taken as 0) divided by the
    ''' sum of the weights. When no weight is positive every component gets the same share.
    ''' </summary>
    Public Sub NormalizeComponentWeights(ByRef S As SimulationMath.SimDataType)
        If S.NComps <= 0 OrElse S.Comp Is Nothing Then Return
        Dim total As Double = 0.0
        For k As Integer = 1 To S.NComps
            Dim w As Double = S.Comp(k).Weight.D
            If w > 0 AndAlso Not Double.IsInfinity(w) Then total += w
        Next
        For k As Integer = 1 To S.NComps
            Dim w As Double = S.Comp(k).Weight.D
            If total > 0 Then
                S.Comp(k).Prob = If(w > 0 AndAlso Not Double.IsInfinity(w), w / total, 0.0)
            Else
                S.Comp(k).Prob = 1.0 / S.NComps
            End If
        Next
    End Sub

    ''' <summary>
    ''' The mean of the values the model gives: the Prob-weighted sum over the components of the
    ''' sum of Coef times the mean of each term. A distribution without a mean (Cauchy, T with 1
    ''' df, F with 2 or fewer denominator df) contributes its centre. When a transformation flag
    ''' is set the mean is estimated from a fixed-seed sample of MeanDraws values, which leaves
    ''' the program's random stream untouched.
    ''' </summary>
    Public Function ComputeMixtureMean(ByRef S As SimulationMath.SimDataType) As Double
        If S.NComps <= 0 OrElse S.Comp Is Nothing Then Return 0.0
        If S.ForcePositive <> 0 OrElse S.ForceInteger <> 0 OrElse S.ForceLog <> 0 OrElse S.ForceSQR <> 0 OrElse S.ForceExp <> 0 Then
            Dim saved As System.Random = PrivateSource
            Dim savedHave As Boolean = HaveSpareNormal
            Dim savedSpare As Double = SpareNormal
            PrivateSource = New System.Random(20250101)
            HaveSpareNormal = False
            Try
                Dim sum As Double = 0.0
                For i As Integer = 1 To MeanDraws
                    sum += DrawValue(S)
                Next
                Return sum / MeanDraws
            Finally
                PrivateSource = saved
                HaveSpareNormal = savedHave
                SpareNormal = savedSpare
            End Try
        End If
        Dim mean As Double = 0.0
        For k As Integer = 1 To S.NComps
            Dim compMean As Double = 0.0
            For j As Integer = 1 To S.Comp(k).NDist
                compMean += S.Comp(k).Dist(j).Coef * DistMean(S.Comp(k).Dist(j))
            Next
            mean += S.Comp(k).Prob * compMean
        Next
        Return mean
    End Function

    Private Function ParmValue(ByRef dist As SimulationMath.SimDistType, ByVal i As Integer, ByVal fallback As Double) As Double
        If dist.Parms Is Nothing OrElse i > dist.NParms OrElse i > UBound(dist.Parms) Then Return fallback
        Return dist.Parms(i).D
    End Function

    Private Function DistMean(ByRef dist As SimulationMath.SimDistType) As Double
        Dim p1 As Double = ParmValue(dist, 1, 0.0)
        Dim p2 As Double = ParmValue(dist, 2, 1.0)
        Select Case dist.DistType
            Case DistNormal, DistLaplace, DistLogistic, DistCauchy, DistConstant, DistExponential, DistChiSquare, DistPoisson
                Return p1
            Case DistUniform : Return (p1 + p2) / 2.0
            Case DistGamma : Return p1 * p2
            Case DistBeta
                Dim low As Double = ParmValue(dist, 3, 0.0)
                Dim high As Double = ParmValue(dist, 4, 1.0)
                Return low + (high - low) * p1 / (p1 + p2)
            Case DistLognormal : Return Math.Exp(p1 + p2 * p2 / 2.0)
            Case DistT : Return 0.0
            Case DistF : Return If(p2 > 2.0, p2 / (p2 - 2.0), 1.0)
            Case DistWeibull : Return p2 * Math.Exp(LogGammaOf(1.0 + 1.0 / p1))
            Case DistBinomial : Return Math.Round(p1) * p2
        End Select
        Return 0.0
    End Function

#End Region

#Region "Samples"

    ''' <summary>Fills Y(1 To N) with N values drawn from the model in S (Y is enlarged when needed).</summary>
    Public Sub GenerateSamples(ByVal N As Integer, ByRef S As SimulationMath.SimDataType, ByRef Y As Double())
        If Y Is Nothing OrElse UBound(Y) < N Then ReDim Y(Math.Max(N, 0))
        For i As Integer = 1 To N
            Y(i) = DrawValue(S)
        Next
    End Sub

    ''' <summary>
    ''' Fills Y(1 To N) like GenerateSamples but keeps only finite values (a draw that overflows
    ''' is drawn again), and sets S.MeanData and S.SDData to the mean and standard deviation of
    ''' the N values. The procedures use it for the master pools they resample from.
    ''' </summary>
    Public Sub GenerateBoundedSamples(ByVal N As Integer, ByRef S As SimulationMath.SimDataType, ByRef Y As Double())
        If Y Is Nothing OrElse UBound(Y) < N Then ReDim Y(Math.Max(N, 0))
        Dim sum As Double = 0.0
        For i As Integer = 1 To N
            Dim x As Double = DrawValue(S)
            Dim tries As Integer = 1
            While (Double.IsNaN(x) OrElse Double.IsInfinity(x)) AndAlso tries < MaxTries
                x = DrawValue(S)
                tries += 1
            End While
            If Double.IsNaN(x) OrElse Double.IsInfinity(x) Then x = 0.0
            Y(i) = x
            sum += x
        Next
        If N > 0 Then
            S.MeanData = sum / N
            Dim ss As Double = 0.0
            For i As Integer = 1 To N
                ss += (Y(i) - S.MeanData) * (Y(i) - S.MeanData)
            Next
            S.SDData = If(N > 1, Math.Sqrt(ss / (N - 1)), 0.0)
        Else
            S.MeanData = 0.0
            S.SDData = 0.0
        End If
    End Sub

    ''' <summary>
    ''' Copies N values of the pool Source(1 To NMaster) into Target(1 To N) in random order:
    ''' without repeats (a random partial permutation) when N is at most NMaster, with
    ''' replacement otherwise.
    ''' </summary>
    Public Sub CopyPermutedValues(ByVal NMaster As Integer, ByVal N As Integer, ByRef Source As Double(), ByRef Target As Double())
        If Target Is Nothing OrElse UBound(Target) < N Then ReDim Target(Math.Max(N, 0))
        If NMaster <= 0 OrElse Source Is Nothing Then Return
        If N <= NMaster Then
            Dim index(NMaster) As Integer
            For i As Integer = 1 To NMaster
                index(i) = i
            Next
            For i As Integer = 1 To N
                Dim j As Integer = i + CInt(Math.Floor((NMaster - i + 1) * NextUniform()))
                If j > NMaster Then j = NMaster
                Dim t As Integer = index(i)
                index(i) = index(j)
                index(j) = t
                Target(i) = Source(index(i))
            Next
        Else
            For i As Integer = 1 To N
                Dim j As Integer = 1 + CInt(Math.Floor(NMaster * NextUniform()))
                If j > NMaster Then j = NMaster
                Target(i) = Source(j)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Paired data: draws N values from A into YA and N from B into YB, and sets
    ''' Diff(i) = YA(i) - YB(i).
    ''' </summary>
    Public Sub BuildDifferences(ByVal N As Integer, ByRef A As SimulationMath.SimDataType, ByRef B As SimulationMath.SimDataType, ByRef YA As Double(), ByRef YB As Double(), ByRef Diff As Double())
        GenerateSamples(N, A, YA)
        GenerateSamples(N, B, YB)
        If Diff Is Nothing OrElse UBound(Diff) < N Then ReDim Diff(Math.Max(N, 0))
        For i As Integer = 1 To N
            Diff(i) = YA(i) - YB(i)
        Next
    End Sub

    ''' <summary>
    ''' One value of the model: a component picked by Prob, the sum of its terms, then the
    ''' transformation flags. ForcePositive keeps only values above 0 and ForceLog only values
    ''' above 0, ForceSQR only values of at least 0 (a value is drawn again, up to MaxTries
    ''' times, and then folded by Abs). Then the log, square root or exponential is taken, and
    ''' ForceInteger rounds the result to the nearest whole number.
    ''' </summary>
    Private Function DrawValue(ByRef S As SimulationMath.SimDataType) As Double
        Dim x As Double
        Dim tries As Integer = 0
        Do
            x = DrawRaw(S)
            tries += 1
            Dim ok As Boolean = True
            If S.ForcePositive <> 0 AndAlso Not (x > 0) Then ok = False
            If S.ForceLog <> 0 AndAlso Not (x > 0) Then ok = False
            If S.ForceSQR <> 0 AndAlso Not (x >= 0) Then ok = False
            If ok Then Exit Do
            If tries >= MaxTries Then
                x = Math.Abs(x)
                If (S.ForcePositive <> 0 OrElse S.ForceLog <> 0) AndAlso x = 0 Then x = Double.Epsilon
                Exit Do
            End If
        Loop
        If S.ForceLog <> 0 Then x = Math.Log(x)
        If S.ForceSQR <> 0 Then x = Math.Sqrt(x)
        If S.ForceExp <> 0 Then x = Math.Exp(x)
        If S.ForceInteger <> 0 Then x = Math.Round(x, MidpointRounding.AwayFromZero)
        Return x
    End Function

    Private Function DrawRaw(ByRef S As SimulationMath.SimDataType) As Double
        If S.NComps <= 0 OrElse S.Comp Is Nothing Then Return 0.0
        Dim k As Integer = 1
        If S.NComps > 1 Then
            Dim u As Double = NextUniform()
            Dim cumulative As Double = 0.0
            k = S.NComps
            For c As Integer = 1 To S.NComps
                cumulative += S.Comp(c).Prob
                If u < cumulative Then
                    k = c
                    Exit For
                End If
            Next
        End If
        Dim x As Double = 0.0
        For j As Integer = 1 To S.Comp(k).NDist
            With S.Comp(k).Dist(j)
                x += .Coef * DrawDist(.DistType, ParmValue(S.Comp(k).Dist(j), 1, 0.0), ParmValue(S.Comp(k).Dist(j), 2, 1.0),
                                      ParmValue(S.Comp(k).Dist(j), 3, 0.0), ParmValue(S.Comp(k).Dist(j), 4, 1.0))
            End With
        Next
        Return x
    End Function

    ''' <summary>One draw from distribution code with parameters p1 to p4 (see the module notes).</summary>
    Private Function DrawDist(ByVal code As Integer, ByVal p1 As Double, ByVal p2 As Double, ByVal p3 As Double, ByVal p4 As Double) As Double
        Select Case code
            Case DistNormal : Return p1 + p2 * StandardNormal()
            Case DistUniform : Return p1 + (p2 - p1) * NextUniform()
            Case DistExponential : Return -p1 * Math.Log(NextUniform())
            Case DistGamma : Return p2 * GammaDraw(p1)
            Case DistBeta
                Dim x As Double = GammaDraw(p1)
                Dim y As Double = GammaDraw(p2)
                Return p3 + (p4 - p3) * x / (x + y)
            Case DistLognormal : Return Math.Exp(p1 + p2 * StandardNormal())
            Case DistChiSquare : Return 2.0 * GammaDraw(p1 / 2.0)
            Case DistT : Return StandardNormal() / Math.Sqrt(2.0 * GammaDraw(p1 / 2.0) / p1)
            Case DistF : Return (2.0 * GammaDraw(p1 / 2.0) / p1) / (2.0 * GammaDraw(p2 / 2.0) / p2)
            Case DistWeibull : Return p2 * Math.Pow(-Math.Log(NextUniform()), 1.0 / p1)
            Case DistPoisson : Return PoissonDraw(p1)
            Case DistBinomial : Return BinomialDraw(CLng(Math.Round(p1)), p2)
            Case DistConstant : Return p1
            Case DistLaplace
                Dim u As Double = NextUniform() - 0.5
                Return p1 - p2 * Math.Sign(u) * Math.Log(1.0 - 2.0 * Math.Abs(u))
            Case DistLogistic
                Dim u As Double = NextUniform()
                Return p1 + p2 * Math.Log(u / (1.0 - u))
            Case DistCauchy : Return p1 + p2 * Math.Tan(Math.PI * (NextUniform() - 0.5))
        End Select
        Return 0.0
    End Function

    ''' <summary>Gamma(shape, 1) by Marsaglia and Tsang; a shape below 1 uses G(shape + 1) U^(1/shape).</summary>
    Private Function GammaDraw(ByVal shape As Double) As Double
        If Not (shape > 0) Then Return 0.0
        If shape < 1.0 Then
            Return GammaDraw(shape + 1.0) * Math.Pow(NextUniform(), 1.0 / shape)
        End If
        Dim d As Double = shape - 1.0 / 3.0
        Dim c As Double = 1.0 / Math.Sqrt(9.0 * d)
        Do
            Dim x As Double = StandardNormal()
            Dim v As Double = 1.0 + c * x
            If v <= 0 Then Continue Do
            v = v * v * v
            Dim u As Double = NextUniform()
            If u < 1.0 - 0.0331 * x * x * x * x Then Return d * v
            If Math.Log(u) < 0.5 * x * x + d * (1.0 - v + Math.Log(v)) Then Return d * v
        Loop
    End Function

    ''' <summary>Poisson(mean): gamma splitting for large means, then the product of uniforms.</summary>
    Private Function PoissonDraw(ByVal mean As Double) As Double
        If Not (mean > 0) Then Return 0.0
        Dim count As Double = 0.0
        Dim lambda As Double = mean
        While lambda > 30.0
            Dim m As Long = CLng(Math.Floor(lambda * 7.0 / 8.0))
            Dim x As Double = GammaDraw(m)
            If x >= lambda Then
                Return count + BinomialDraw(m - 1, lambda / x)
            End If
            count += m
            lambda -= x
        End While
        Dim limit As Double = Math.Exp(-lambda)
        Dim product As Double = NextUniform()
        While product > limit
            count += 1.0
            product *= NextUniform()
        End While
        Return count
    End Function

    ''' <summary>Binomial(n, p): beta splitting while n is large, then a sum of Bernoulli draws.</summary>
    Private Function BinomialDraw(ByVal n As Long, ByVal p As Double) As Double
        If n <= 0 OrElse Not (p > 0) Then Return 0.0
        If p >= 1.0 Then Return n
        Dim count As Double = 0.0
        While n > 30
            Dim a As Long = 1 + n \ 2
            Dim b As Long = n + 1 - a
            Dim x As Double = GammaDraw(a)
            x = x / (x + GammaDraw(b))
            If x >= p Then
                n = a - 1
                p = p / x
            Else
                count += a
                n = b - 1
                p = (p - x) / (1.0 - x)
            End If
        End While
        For i As Long = 1 To n
            If NextUniform() < p Then count += 1.0
        Next
        Return count
    End Function

    ''' <summary>Log of the gamma function (Lanczos, g = 7).</summary>
    Private Function LogGammaOf(ByVal x As Double) As Double
        Dim g() As Double = {0.99999999999980993, 676.5203681218851, -1259.1392167224028, 771.32342877765313,
                             -176.61502916214059, 12.507343278686905, -0.13857109526572012, 0.0000099843695780195716,
                             0.00000015056327351493116}
        If x < 0.5 Then
            Return Math.Log(Math.PI / Math.Abs(Math.Sin(Math.PI * x))) - LogGammaOf(1.0 - x)
        End If
        x -= 1.0
        Dim a As Double = g(0)
        Dim t As Double = x + 7.5
        For i As Integer = 1 To 8
            a += g(i) / (x + i)
        Next
        Return 0.5 * Math.Log(2.0 * Math.PI) + (x + 0.5) * Math.Log(t) - t + Math.Log(a)
    End Function

#End Region

#Region "Uniform and normal draws"

    ''' <summary>When set, draws come from this generator instead of the program's (fixed-seed means).</summary>
    Private PrivateSource As System.Random = Nothing
    Private HaveSpareNormal As Boolean = False
    Private SpareNormal As Double

    ''' <summary>A uniform draw strictly between 0 and 1 from the program's generator.</summary>
    Public Function NextUniform() As Double
        Dim u As Double
        Do
            If PrivateSource IsNot Nothing Then
                u = PrivateSource.NextDouble()
            Else
                u = PseudoRandom.NextUnitValue()
            End If
        Loop Until u > 0.0 AndAlso u < 1.0
        Return u
    End Function

    ''' <summary>A standard normal draw (polar method; the second value of each pair is kept for the next call).</summary>
    Private Function StandardNormal() As Double
        If HaveSpareNormal Then
            HaveSpareNormal = False
            Return SpareNormal
        End If
        Dim v1, v2, s As Double
        Do
            v1 = 2.0 * NextUniform() - 1.0
            v2 = 2.0 * NextUniform() - 1.0
            s = v1 * v1 + v2 * v2
        Loop Until s > 0.0 AndAlso s < 1.0
        Dim f As Double = Math.Sqrt(-2.0 * Math.Log(s) / s)
        SpareNormal = v2 * f
        HaveSpareNormal = True
        Return v1 * f
    End Function

    ''' <summary>A normal draw with mean 0 and standard deviation Scale (1 gives a standard normal).</summary>
    Public Function RandomNormal(ByVal Scale As Double) As Double
        Return Scale * StandardNormal()
    End Function

    ''' <summary>
    ''' A standard normal draw. A nonzero Fresh starts a new pair (the callers set it to 1 before
    ''' every call, so every value is new); the routine sets it to 0 and keeps the pair's second
    ''' value, which a call with Fresh = 0 returns.
    ''' </summary>
    Public Function DrawStandardNormal(ByRef Fresh As Integer) As Double
        If Fresh <> 0 Then HaveSpareNormal = False
        Fresh = 0
        Return StandardNormal()
    End Function

    ''' <summary>
    ''' One draw from distribution code Code in its standard form: N(0, 1), U(0, 1), E(1),
    ''' Gamma(1, 1), Beta(1, 1), lognormal (0, 1), chi-square 1 df, T 30 df, F(1, 30),
    ''' Weibull(1, 1), Poisson(1), Binomial(1, 0.5), 0, Laplace, logistic and Cauchy (0, 1). An
    ''' unknown code gives a standard normal.
    ''' </summary>
    Public Function NextRandom(ByRef Code As Integer) As Double
        If Code < 1 OrElse Code > LastDist Then Return StandardNormal()
        Dim p As Double() = StandardParameters(Code)
        Dim p1 As Double = If(p.Length > 1, p(1), 0.0)
        Dim p2 As Double = If(p.Length > 2, p(2), 1.0)
        Dim p3 As Double = If(p.Length > 3, p(3), 0.0)
        Dim p4 As Double = If(p.Length > 4, p(4), 1.0)
        Return DrawDist(Code, p1, p2, p3, p4)
    End Function

#End Region

End Module
