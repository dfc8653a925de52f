''' <summary>
''' Turns values held in panel objects into the formula strings stored on the simulation record E: a
''' title (MdlTitle), the text that gets checked (Model), a copy taken before checking (Model2) and
''' a final form (Model1). Each routine first sets E.SampleCount from the panel's first value and
''' builds a title. It then rewrites the text through a fixed, ordered series of StringTable
''' substitutions and hands it to DistributionSampling.check_for_explicit_error, which reports
''' through jj and msg. Model1 is built from Model2 by a second substitution pass only when jj is
''' still zero after that check. The two formula builders have the same shape but use different
''' string ids, and the variant adds a panel_type step; BuildPanelDefaults uses a fixed title
''' instead of panel values.
''' </summary>
Friend Module PanelFormulaBuilder

    ''' <summary>
    ''' b(panel) supplies the sample count, while b(j) and b(k) supply the title parts, so j and k
    ''' act as indexes into b when positive. On return, jj and msg carry the error state: jj = 1
    ''' with a message when no title part can be found, otherwise whatever the checker leaves. The E
    ''' fields Model, Model1, Model2, MdlTitle, SampleCount and the five Force flags are all
    ''' overwritten, so callers read the results from E.
    ''' </summary>
    Public Sub BuildPanelFormula(ByVal panel_type As Integer, ByRef panel As Integer, ByRef j As Integer, ByRef k As Integer, _
            ByRef b() As PassStructures.PanelObjType, ByRef E As SimulationMath.SimDataType, ByRef jj As Integer, ByRef msg As String)
        ' The absolute value makes a negative entry count as positive, and CInt rounds to the
        ' nearest integer with ties to even. For example, -12.6 becomes 13 and 2.5 becomes 2. A
        ' magnitude above Integer.MaxValue raises an OverflowException here, before any other
        ' field of E is touched.
        E.SampleCount = CInt(Math.Abs(NumericHelpers.GetNumberNormalized(b(panel).ValueArray(0))))
#Region " create the model title "
        If j > 0 Then
            If k > 0 Then
                ' Trim only strips the outer spaces of the joined string, so spaces inside either
                ' value or in the separator text are kept.
                E.Model = Trim(CStr(b(j).ValueArray(0) & StringTable.GetText(2481165) & b(k).ValueArray(0))) 'used as the model title
            Else
                E.Model = Trim(CStr(b(j).ValueArray(0)))
            End If
        Else
            ' With j not positive but k positive, the title is built by the same joined expression
            ' as the case where both are positive.
            If k > 0 Then
                E.Model = Trim(CStr(b(j).ValueArray(0) & StringTable.GetText(2481165) & b(k).ValueArray(0)))
            Else
                ' When both j and k are zero or negative, there is nothing to title. The routine
                ' flags the error and exits before the substitutions, so Model1, Model2 and the
                ' Force flags keep the values they had on entry.
                jj = 1
                msg = StringTable.GetText(2481273)
                Exit Sub
            End If
        End If
        ' MdlTitle keeps the title as built, with its original case and no substitutions; every
        ' later step works on E.Model.
        E.MdlTitle = E.Model
#End Region 'create the model title
#Region " check for input errors "
        ' Upper-casing first means the substitutions below only have to match the upper-case form
        ' of each token.
        E.Model = UCase(E.Model)
        ' These substitutions run in sequence, each on the output of the one before, so a later
        ' search can match text an earlier line produced. Reordering them can change the result.
        ' Several replacement texts made here are the search texts of the second pass, which turns
        ' them into their final forms for Model1.
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2504625), StringTable.GetText(2504623))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2519639), StringTable.GetText(2519738))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2519871), StringTable.GetText(2519812))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2481858), StringTable.GetText(2481982))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2481969), StringTable.GetText(2482036))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2481744), StringTable.GetText(2481742))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2481729), StringTable.GetText(2481854))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2519815), StringTable.GetText(2519920))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2519923), StringTable.GetText(2519914))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2519565), StringTable.GetText(2519559))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2519674), StringTable.GetText(2519666))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2481889), StringTable.GetText(2481884))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2481877), StringTable.GetText(2481870))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2509058), StringTable.GetText(2509182))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2509169), StringTable.GetText(2509163))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2519669), StringTable.GetText(2519654))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2519641), StringTable.GetText(2519636))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2481841), StringTable.GetText(2481838))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2481825), StringTable.GetText(2481817))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2481768), StringTable.GetText(2481761))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2481764), StringTable.GetText(2481757))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2504600), StringTable.GetText(2519046))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2519166), StringTable.GetText(2519594))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2481809), StringTable.GetText(2481795))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2481915), StringTable.GetText(2481902))
        ' The five flags are cleared on every call so that a flag set by an earlier formula on the
        ' same E does not carry over.
        E.ForceInteger = 0
        E.ForcePositive = 0
        E.ForceExp = 0
        E.ForceLog = 0
        E.ForceSQR = 0
        ' Each tag is tested in a fixed order (positive, integer, log, square root, exp). A flag
        ' becomes 1 when InStr finds its tag anywhere in the upper-cased text; repeats of a tag
        ' still give 1.
        If InStr(E.Model, StringTable.GetText(2482071)) > 0 Then
            E.ForcePositive = 1
            TextFormatter.RemoveAll(E.Model, StringTable.GetText(2482071))
        End If
        If InStr(E.Model, StringTable.GetText(2509154)) > 0 Then
            E.ForceInteger = 1
            TextFormatter.RemoveAll(E.Model, StringTable.GetText(2509154))
        End If
        If InStr(E.Model, StringTable.GetText(2509129)) > 0 Then
            E.ForceLog = 1
            TextFormatter.RemoveAll(E.Model, StringTable.GetText(2509129))
        End If
        If InStr(E.Model, StringTable.GetText(2509131)) > 0 Then
            E.ForceSQR = 1
            TextFormatter.RemoveAll(E.Model, StringTable.GetText(2509131))
        End If
        If InStr(E.Model, StringTable.GetText(2509133)) > 0 Then
            E.ForceExp = 1
            TextFormatter.RemoveAll(E.Model, StringTable.GetText(2509133))
        End If
        ' Model2 is copied after the tag checks and before the error check, so the second pass
        ' starts from this text rather than from anything the checker receives.
        E.Model2 = E.Model
        ' The parentheses pass a copy of the string, so this argument cannot write back into
        ' E.Model. E itself is passed by reference, though, and jj and msg come back as the
        ' check's outcome.
        DistributionSampling.check_for_explicit_error((E.Model), E, jj, msg)
#End Region 'check for input errors
        ' jj is not cleared in this routine before the check, so its value here is whatever it
        ' holds once check_for_explicit_error returns.
        If jj = 0 Then 'if there are no explicit errors, then
            E.Model2 = UCase(E.Model2)
            ' The first assignment reads from Model2 and the rest chain on Model1, so the ordering
            ' rule of the first pass holds here too.
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model2, StringTable.GetText(2509182), StringTable.GetText(2509530))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2504623), StringTable.GetText(2509570))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2519738), StringTable.GetText(2538975))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2519914), StringTable.GetText(2538965))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2481757), StringTable.GetText(2509322))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2519812), StringTable.GetText(2509317))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2481982), StringTable.GetText(2533884))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2519666), StringTable.GetText(2519674))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2482036), StringTable.GetText(2507939))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2481854), StringTable.GetText(2533690))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2519920), StringTable.GetText(2534127))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2481817), StringTable.GetText(2534291))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2481761), StringTable.GetText(2509214))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2481884), StringTable.GetText(2509207))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2481870), StringTable.GetText(2539062))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2519654), StringTable.GetText(2539133))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2519636), StringTable.GetText(2534275))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2509163), StringTable.GetText(2538981))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2519046), StringTable.GetText(2509690))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2519594), StringTable.GetText(2509685))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2481795), StringTable.GetText(2533855))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2481902), StringTable.GetText(2534128))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2481742), StringTable.GetText(2509645))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2481838), StringTable.GetText(2507958))
#Region " add back in the removed tag symbol "
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2519559), StringTable.GetText(2519565))
            Dim t1 As String = ""
            Dim t2 As String = ""
            Dim t3 As String = ""
            Dim t4 As String = ""
            Dim t5 As String = ""
            ' Each tag text is rebuilt only for flags that were set. An unset flag leaves its
            ' piece empty and adds nothing.
            If E.ForcePositive <> 0 Then t1 = StringTable.GetText(2482071)
            If E.ForceInteger <> 0 Then t2 = StringTable.GetText(2509154)
            If E.ForceLog <> 0 Then t3 = StringTable.GetText(2509129)
            If E.ForceSQR <> 0 Then t4 = StringTable.GetText(2509131)
            If E.ForceExp <> 0 Then t5 = StringTable.GetText(2509133)
            ' The tags are put back as a prefix in the same fixed order used for detection,
            ' whatever order they had in the input. For example, with only ForcePositive and
            ' ForceLog set, Model1 becomes t1 + t3 + the substituted body.
            E.Model1 = t1 + t2 + t3 + t4 + t5 + E.Model1
#End Region 'add back in the removed tag symbol
        End If
    End Sub

    ''' <summary>
    ''' Same contract as BuildPanelFormula but with its own string ids. It also has an extra
    ''' substitution on the checked text and a panel_type-dependent block between the copy into
    ''' Model2 and the error check.
    ''' </summary>
    Public Sub BuildPanelFormulaVariant(ByVal panel_type As Integer, ByRef panel As Integer, ByRef j As Integer, ByRef k As Integer, _
            ByRef b() As PassStructures.PanelObjType, ByRef E As SimulationMath.SimDataType, ByRef jj As Integer, ByRef msg As String)
        ' As in BuildPanelFormula, the count is rounded from the absolute value, so -12.6 becomes
        ' 13 and a value beyond Integer range throws.
        E.SampleCount = CInt(Math.Abs(NumericHelpers.GetNumberNormalized(b(panel).ValueArray(0))))
#Region " create the model title "
        ' The title rules match BuildPanelFormula: positive j and k are joined with a separator,
        ' and a positive j alone is used by itself.
        If j > 0 Then
            If k > 0 Then
                E.Model = Trim(CStr(b(j).ValueArray(0) & StringTable.GetText(2537990) & b(k).ValueArray(0))) 'used as the model title
            Else
                E.Model = Trim(CStr(b(j).ValueArray(0)))
            End If
        Else
            If k > 0 Then
                E.Model = Trim(CStr(b(j).ValueArray(0) & StringTable.GetText(2537990) & b(k).ValueArray(0)))
            Else
                ' If neither index is positive, the routine flags the error and exits before
                ' E.Model, Model2 or the flags are changed.
                jj = 1
                msg = StringTable.GetText(2538096)
                Exit Sub
            End If
        End If
        E.MdlTitle = E.Model
#End Region 'create the model title
#Region " check for input errors "
        ' As in the first builder, the text is upper-cased before a chain of ordered substitutions
        ' whose outputs the second pass later converts.
        E.Model = UCase(E.Model)
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2539959), StringTable.GetText(2539951))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2538485), StringTable.GetText(2538475))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2536449), StringTable.GetText(2536856))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2524042), StringTable.GetText(2524038))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2550357), StringTable.GetText(2550349))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2549646), StringTable.GetText(2549749))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2548061), StringTable.GetText(2548158))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2550336), StringTable.GetText(2550457))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2550449), StringTable.GetText(2550447))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2550434), StringTable.GetText(2550527))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2549516), StringTable.GetText(2549624))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2548584), StringTable.GetText(2548579))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2548571), StringTable.GetText(2548671))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2539764), StringTable.GetText(2539731))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2539718), StringTable.GetText(2539829))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2541788), StringTable.GetText(2541494))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2541487), StringTable.GetText(2541471))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2539799), StringTable.GetText(2539780))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2539783), StringTable.GetText(2539956))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2541458), StringTable.GetText(2541455))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2541514), StringTable.GetText(2539652))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2538170), StringTable.GetText(2538385))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2538388), StringTable.GetText(2538482))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2548642), StringTable.GetText(2554921))
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2541792), StringTable.GetText(2541785))
        E.ForceInteger = 0
        E.ForcePositive = 0
        E.ForceExp = 0
        E.ForceLog = 0
        E.ForceSQR = 0
        ' The tag flags are detected in the same order as BuildPanelFormula, but with this
        ' routine's own tag texts.
        If InStr(E.Model, StringTable.GetText(2548659)) > 0 Then
            E.ForcePositive = 1
            TextFormatter.RemoveAll(E.Model, StringTable.GetText(2548659))
        End If
        If InStr(E.Model, StringTable.GetText(2539938)) > 0 Then
            E.ForceInteger = 1
            TextFormatter.RemoveAll(E.Model, StringTable.GetText(2539938))
        End If
        If InStr(E.Model, StringTable.GetText(2539940)) > 0 Then
            E.ForceLog = 1
            TextFormatter.RemoveAll(E.Model, StringTable.GetText(2539940))
        End If
        If InStr(E.Model, StringTable.GetText(2539942)) > 0 Then
            E.ForceSQR = 1
            TextFormatter.RemoveAll(E.Model, StringTable.GetText(2539942))
        End If
        If InStr(E.Model, StringTable.GetText(2539928)) > 0 Then
            E.ForceExp = 1
            TextFormatter.RemoveAll(E.Model, StringTable.GetText(2539928))
        End If
        ' The copy is taken here, so the substitution on the next line and the panel_type block
        ' affect only the text given to the checker, never Model2 or Model1.
        E.Model2 = E.Model
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2539930), StringTable.GetText(2539914))
        ' Only panel_type 0 and 1 have a branch. Any other value skips this block and the checker
        ' sees the text without these six substitutions.
        Select Case panel_type
            Case 0
                E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2539911), StringTable.GetText(2540023))
                E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2540002), StringTable.GetText(2539970))
                E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2540089), StringTable.GetText(2565707))
                E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2565709), StringTable.GetText(2565949))
                E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2565951), StringTable.GetText(2565938))
                E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2565922), StringTable.GetText(2570322))
            ' Case 1 maps its own search texts onto the same six replacement texts that Case 0
            ' produces, only in a different pairing. Either way, the checker receives one shared
            ' set of tokens.
            Case 1
                ' This search text is the same as Case 0's first line but goes to the replacement
                ' that Case 0 uses last. Because the lines chain, the order of these six matters.
                E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2539911), StringTable.GetText(2570322))
                E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2570312), StringTable.GetText(2540023))
                E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2570422), StringTable.GetText(2539970))
                E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2570389), StringTable.GetText(2565707))
                E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2570373), StringTable.GetText(2565949))
                E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2571143), StringTable.GetText(2565938))
        End Select
        ' The parenthesised argument passes a copy of E.Model, while E, jj and msg are passed by
        ' reference.
        DistributionSampling.check_for_explicit_error((E.Model), E, jj, msg)
#End Region 'check for input errors
        ' Model1 is built only when the check left jj at zero. Otherwise Model1 keeps its earlier
        ' value.
        If jj = 0 Then 'if there are no explicit errors then
            E.Model2 = UCase(E.Model2)
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model2, StringTable.GetText(2539731), StringTable.GetText(2569462))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2539951), StringTable.GetText(2569442))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2538475), StringTable.GetText(2569531))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2550447), StringTable.GetText(2569637))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2539652), StringTable.GetText(2558509))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2536856), StringTable.GetText(2558898))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2524038), StringTable.GetText(2558401))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2549624), StringTable.GetText(2549516))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2550349), StringTable.GetText(2556418))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2548158), StringTable.GetText(2556538))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2550457), StringTable.GetText(2569299))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2539956), StringTable.GetText(2569292))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2541455), StringTable.GetText(2569620))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2548579), StringTable.GetText(2569605))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2548671), StringTable.GetText(2556491))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2541494), StringTable.GetText(2556606))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2541471), StringTable.GetText(2556713))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2539829), StringTable.GetText(2556696))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2538385), StringTable.GetText(2555954))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2538482), StringTable.GetText(2556469))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2554921), StringTable.GetText(2571237))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2541785), StringTable.GetText(2569331))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2549749), StringTable.GetText(2556676))
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2539780), StringTable.GetText(2556766))
#Region " add back in the removed tag symbol "
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model1, StringTable.GetText(2550527), StringTable.GetText(2550434))
            Dim t1 As String = ""
            Dim t2 As String = ""
            Dim t3 As String = ""
            Dim t4 As String = ""
            Dim t5 As String = ""
            If E.ForcePositive <> 0 Then t1 = StringTable.GetText(2548659)
            If E.ForceInteger <> 0 Then t2 = StringTable.GetText(2539938)
            If E.ForceLog <> 0 Then t3 = StringTable.GetText(2539940)
            If E.ForceSQR <> 0 Then t4 = StringTable.GetText(2539942)
            If E.ForceExp <> 0 Then t5 = StringTable.GetText(2539928)
            ' The tags are rebuilt in the fixed detection order and put in front of the converted
            ' body, as in BuildPanelFormula.
            E.Model1 = t1 + t2 + t3 + t4 + t5 + E.Model1
#End Region 'add back in the removed tag symbol
        End If
    End Sub

    ''' <summary>
    ''' Fills E from a fixed StringTable title chosen by panel_type instead of from panel values. It
    ''' runs the error check and, when jj is zero, builds Model1 with a single substitution; it
    ''' never sets any Force flag.
    ''' </summary>
    Public Sub BuildPanelDefaults(ByRef panel As Integer, ByRef panel_type As Integer, ByRef b() As PassStructures.PanelObjType, _
            ByRef E As SimulationMath.SimDataType, ByRef jj As Integer, ByRef msg As String)
        ' The count comes from b(panel) exactly as in the formula builders: absolute value,
        ' rounded to nearest with ties to even, throwing on Integer overflow.
        E.SampleCount = CInt(Math.Abs(NumericHelpers.GetNumberNormalized(b(panel).ValueArray(0))))
#Region " create the model title "
        ' Only panel_type 0 selects the first title; every other value, including negatives, gets
        ' the second.
        If panel_type = 0 Then
            E.Model = StringTable.GetText(2563061)
        Else
            E.Model = StringTable.GetText(2563036)
        End If
        E.MdlTitle = E.Model
#End Region 'create the model title
#Region " check for input errors "
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2561066), StringTable.GetText(2561069))
        ' The check runs before the flags are cleared below, and its outcome in jj decides whether
        ' Model1 is built.
        DistributionSampling.check_for_explicit_error((E.Model), E, jj, msg)
        ' All five flags are set to zero after the check, so a value in E from an earlier formula
        ' cannot affect this one.
        E.ForceInteger = 0
        E.ForcePositive = 0
        E.ForceExp = 0
        E.ForceLog = 0
        E.ForceSQR = 0
        ' Model2 is taken after the single pre-check substitution, so Model1 is derived from that
        ' substituted title.
        E.Model2 = E.Model
        ' These two steps change only the E.Model left for callers; they come after the check, so
        ' they have no effect on jj or msg.
        E.Model = TextFormatter.ReplaceWithCompareMode(0, E.Model, StringTable.GetText(2561145), StringTable.GetText(2561148))
        E.Model = UCase(E.Model)
#End Region 'check for input errors
        ' When the check reported an error, Model1 keeps whatever value it held on entry.
        If jj = 0 Then 'if there are no explicit errors then
            E.Model2 = UCase(E.Model2)
            ' A single substitution on the upper-cased Model2 produces Model1, with no tag prefix
            ' because no Force flag is ever set here.
            E.Model1 = TextFormatter.ReplaceWithCompareMode(0, E.Model2, StringTable.GetText(2561150), StringTable.GetText(2561137))
        End If
    End Sub

End Module
