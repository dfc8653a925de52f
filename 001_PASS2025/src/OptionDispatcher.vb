''' <summary>
''' Fills a caller's texts array for one item by choosing a text source from the item number, then
''' always finishes with LabelProvider.FillDisplayLabels. A state loop first resets three view
''' settings on GlobalState.ViewState and copies itemIndex into code. It then tests code against a
''' long ordered chain of single values and inclusive ranges. The first test that matches sends
''' itemIndex and texts to one of ValueFiller, HeaderTexts, MenuTexts, ModelTypes, FooterTexts,
''' PromptTexts, WarningTexts or ErrorTexts. Every test in the chain ends at L15.
''' </summary>
Module OptionDispatcher
    Public Sub ApplyOption(ByRef itemIndex As Integer, _
 ByRef texts() As String)
        Dim code As Integer
        Dim stepState As Integer
        Dim dispatchState As Integer

        ' This reset happens on every call, before any text source runs.
        GlobalState.ViewState.CurrentLine = ConstantTable2.ConstantHashValue(0)
        GoTo L3
L0:
        ' stepState is XORed here and then routed through L2, which resets dispatchState so that
        ' the dispatch below can map stepState to a label.
        stepState = stepState Xor ConstantTable2.ConstantHashValue(218)
        GoTo L2
L1:
        dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(62)
        Select Case dispatchState
            Case 172
                ' This maps each decoded stepState to one step. An unknown value goes to L14,
                ' which sets dispatchState and loops again instead of leaving the method.
                Select Case stepState
                    Case 180
                        GoTo L4
                    Case 181
                        GoTo L5
                    Case 182
                        GoTo L6
                    Case 183
                        GoTo L7
                    Case 184
                        GoTo L8
                    Case 185
                        GoTo L9
                    Case 186
                        GoTo L10
                    Case 187
                        GoTo L11
                    Case 188
                        GoTo L12
                End Select
                GoTo L14
            Case 173
                GoTo L3
            Case 174
                GoTo L0
        End Select
L2:
        dispatchState = ConstantTable2.ConstantHashValue(107)
        GoTo L1
L3:
        stepState = ConstantTable2.ConstantHashValue(26)
        dispatchState = 28
        GoTo L1
L4:
        If code = ConstantTable2.ConstantHashValue(3201) Then GoTo L8
        stepState = 31
        GoTo L0
L5:
        If code = ConstantTable2.ConstantHashValue(726) Then GoTo L8
        stepState = 19
        GoTo L0
L6:
        ' code is only a copy, so the later tests never change itemIndex. It stays 0 until this
        ' step runs.
        code = itemIndex
        stepState = 29
        GoTo L0
L7:
        If code <> ConstantTable2.ConstantHashValue(15) Then
            stepState = 30
            GoTo L0
        End If
L8:
        ' Unlike the tests in the chain below, this call returns into the state loop instead of
        ' jumping straight to L15, so more steps can follow it.
        ValueFiller.FillValues(itemIndex, texts)
        stepState = ConstantTable2.ConstantHashValue(120)
        GoTo L0
L9:
        If code <> ConstantTable2.ConstantHashValue(727) Then GoTo L13
        stepState = 18
        GoTo L0
L10:
        ' Resets aqyw on GlobalState.ViewState as part of the same setup as CurrentLine above.
        GlobalState.ViewState.aqyw = ConstantTable2.ConstantHashValue(0)
        stepState = 17
        GoTo L0
L11:
        GlobalState.ViewState.PictureLineHeight = ConstantTable2.ConstantHashValue(4)
        stepState = 28
        GoTo L0
L12:
        GoTo L15
L13:
        ' From here on, the first matching test wins, so moving a test changes which source
        ' handles codes that appear in more than one test. Bounds written as X to Y are inclusive.
        If code = ConstantTable2.ConstantHashValue(147) OrElse code = ConstantTable2.ConstantHashValue(110) OrElse
            code = ConstantTable2.ConstantHashValue(3172) Then
            HeaderTexts.FillHeaderTexts(itemIndex, texts)
            GoTo L15
        End If
        If code = ConstantTable2.ConstantHashValue(251) OrElse code = ConstantTable2.ConstantHashValue(214) OrElse
            code = ConstantTable2.ConstantHashValue(279) Then
            ValueFiller.FillValues(itemIndex, texts)
            GoTo L15
        End If
        If code = ConstantTable2.ConstantHashValue(644) Then
            MenuTexts.FillMenuTexts(itemIndex, texts)
            GoTo L15
        End If
        If code >= ConstantTable2.ConstantHashValue(340) AndAlso code <= ConstantTable2.ConstantHashValue(44) Then
            ValueFiller.FillValues(itemIndex, texts)
            GoTo L15
        End If
        ' AndAlso binds tighter than OrElse, so this is one range OrElse a second range OrElse a
        ' third range. The parentheses do not change that grouping.
        If code >= ConstantTable2.ConstantHashValue(149) AndAlso code <= ConstantTable2.ConstantHashValue(37) OrElse
            (code >= ConstantTable2.ConstantHashValue(2536) AndAlso code <= ConstantTable2.ConstantHashValue(1548) OrElse
             code >= ConstantTable2.ConstantHashValue(2671) AndAlso code <= ConstantTable2.ConstantHashValue(2673)) Then
            ValueFiller.FillValues(itemIndex, texts)
            GoTo L15
        End If
        If code >= ConstantTable2.ConstantHashValue(523) AndAlso code <= ConstantTable2.ConstantHashValue(105) Then
            ValueFiller.FillValues(itemIndex, texts)
            GoTo L15
        End If
        If code >= ConstantTable2.ConstantHashValue(55) AndAlso code <= ConstantTable2.ConstantHashValue(236) Then
            ValueFiller.FillValues(itemIndex, texts)
            GoTo L15
        End If
        If code = ConstantTable2.ConstantHashValue(233) OrElse code = ConstantTable2.ConstantHashValue(238) Then
            ModelTypes.FillStatusTexts(itemIndex, texts)
            GoTo L15
        End If
        If code = ConstantTable2.ConstantHashValue(261) OrElse code = ConstantTable2.ConstantHashValue(262) Then
            ValueFiller.FillValues(itemIndex, texts)
            GoTo L15
        End If
        If code = ConstantTable2.ConstantHashValue(526) OrElse code = ConstantTable2.ConstantHashValue(527) Then
            FooterTexts.FillFooterTexts(itemIndex, texts)
            GoTo L15
        End If
        If code >= ConstantTable2.ConstantHashValue(218) AndAlso code <= ConstantTable2.ConstantHashValue(53) Then
            ValueFiller.FillValues(itemIndex, texts)
            GoTo L15
        End If
        If code = ConstantTable2.ConstantHashValue(4820) Then
            ValueFiller.FillValues(itemIndex, texts)
            GoTo L15
        End If
        ' The same precedence applies here: one range, or any of three single values.
        If code >= ConstantTable2.ConstantHashValue(678) AndAlso code <= ConstantTable2.ConstantHashValue(614) OrElse
            (code = ConstantTable2.ConstantHashValue(332) OrElse code = ConstantTable2.ConstantHashValue(3851) OrElse
             code = ConstantTable2.ConstantHashValue(4551)) Then
            ValueFiller.FillValues(itemIndex, texts)
            GoTo L15
        End If
        If code = ConstantTable2.ConstantHashValue(615) OrElse code = ConstantTable2.ConstantHashValue(728) Then
            ModelTypes.FillStatusTexts(itemIndex, texts)
            GoTo L15
        End If
        If code >= ConstantTable2.ConstantHashValue(729) AndAlso code <= ConstantTable2.ConstantHashValue(2399) OrElse
            (code = ConstantTable2.ConstantHashValue(1175) OrElse code = ConstantTable2.ConstantHashValue(1181)) Then
            MenuTexts.FillMenuTexts(itemIndex, texts)
            GoTo L15
        End If
        If code = ConstantTable2.ConstantHashValue(845) Then
            HeaderTexts.FillHeaderTexts(itemIndex, texts)
            GoTo L15
        End If
        If code = ConstantTable2.ConstantHashValue(158) OrElse code = ConstantTable2.ConstantHashValue(84) OrElse
            code = ConstantTable2.ConstantHashValue(1182) OrElse code = ConstantTable2.ConstantHashValue(843) OrElse
            code = ConstantTable2.ConstantHashValue(984) OrElse code = ConstantTable2.ConstantHashValue(3270) OrElse
            code = ConstantTable2.ConstantHashValue(4535) OrElse code = ConstantTable2.ConstantHashValue(1495) OrElse
            code = ConstantTable2.ConstantHashValue(2402) Then
            MenuTexts.FillMenuTexts(itemIndex, texts)
            GoTo L15
        End If
        If code >= ConstantTable2.ConstantHashValue(77) AndAlso code <= ConstantTable2.ConstantHashValue(1370) Then
            ModelTypes.FillStatusTexts(itemIndex, texts)
            GoTo L15
        End If
        If code >= ConstantTable2.ConstantHashValue(416) AndAlso code <= ConstantTable2.ConstantHashValue(2060) Then
            MenuTexts.FillMenuTexts(itemIndex, texts)
            GoTo L15
        End If
        If code >= ConstantTable2.ConstantHashValue(507) AndAlso code <= ConstantTable2.ConstantHashValue(2600) Then
            FooterTexts.FillFooterTexts(itemIndex, texts)
            GoTo L15
        End If
        If code = ConstantTable2.ConstantHashValue(1884) OrElse code = ConstantTable2.ConstantHashValue(306) Then
            ValueFiller.FillValues(itemIndex, texts)
            GoTo L15
        End If
        If code >= ConstantTable2.ConstantHashValue(1885) AndAlso code <= ConstantTable2.ConstantHashValue(353) Then
            MenuTexts.FillMenuTexts(itemIndex, texts)
            GoTo L15
        End If
        If code = ConstantTable2.ConstantHashValue(2610) Then
            ValueFiller.FillValues(itemIndex, texts)
            GoTo L15
        End If
        If code = ConstantTable2.ConstantHashValue(2422) OrElse code = ConstantTable2.ConstantHashValue(1543) Then
            MenuTexts.FillMenuTexts(itemIndex, texts)
            GoTo L15
        End If
        If code = ConstantTable2.ConstantHashValue(1542) OrElse code = ConstantTable2.ConstantHashValue(953) Then
            ValueFiller.FillValues(itemIndex, texts)
            GoTo L15
        End If
        If code = ConstantTable2.ConstantHashValue(156) OrElse code = ConstantTable2.ConstantHashValue(2774) OrElse
            code = ConstantTable2.ConstantHashValue(2226) OrElse code = ConstantTable2.ConstantHashValue(2045) Then
            MenuTexts.FillMenuTexts(itemIndex, texts)
            GoTo L15
        End If
        ' A code equal to ConstantHashValue(292) stops here at MenuTexts, so the FooterTexts test
        ' just below is reached for that value only when this test does not match.
        If code = ConstantTable2.ConstantHashValue(292) Then
            MenuTexts.FillMenuTexts(itemIndex, texts)
            GoTo L15
        End If
        If code = ConstantTable2.ConstantHashValue(292) OrElse code = ConstantTable2.ConstantHashValue(293) Then
            FooterTexts.FillFooterTexts(itemIndex, texts)
            GoTo L15
        End If
        ' ConstantHashValue(395) is also listed in the WarningTexts test below, but this earlier
        ' test takes it first.
        If code = ConstantTable2.ConstantHashValue(395) Then
            PromptTexts.FillPromptTexts(itemIndex, texts)
            GoTo L15
        End If
        If code = ConstantTable2.ConstantHashValue(272) OrElse code = ConstantTable2.ConstantHashValue(273) OrElse
            code = ConstantTable2.ConstantHashValue(395) Then
            WarningTexts.FillWarningTexts(itemIndex, texts)
            GoTo L15
        End If
        If code = ConstantTable2.ConstantHashValue(304) Then
            ErrorTexts.FillErrorTexts(itemIndex, texts)
            GoTo L15
        End If
        If code = ConstantTable2.ConstantHashValue(294) Then
            FooterTexts.FillFooterTexts(itemIndex, texts)
            GoTo L15
        End If
        ' This is the last test. A code that matches none of the tests skips every text source and
        ' reaches only FillDisplayLabels.
        If code = ConstantTable2.ConstantHashValue(136) OrElse code = ConstantTable2.ConstantHashValue(307) OrElse
            code = ConstantTable2.ConstantHashValue(295) OrElse code = ConstantTable2.ConstantHashValue(287) OrElse
            code = ConstantTable2.ConstantHashValue(296) OrElse code = ConstantTable2.ConstantHashValue(298) OrElse
            code = ConstantTable2.ConstantHashValue(299) OrElse code = ConstantTable2.ConstantHashValue(180) OrElse
            code = ConstantTable2.ConstantHashValue(274) OrElse code = ConstantTable2.ConstantHashValue(42) Then
            MenuTexts.FillMenuTexts(itemIndex, texts)
        End If
        GoTo L15
L14:
        dispatchState = 31
        GoTo L1
L15:
        ' Runs after whichever source ran, so it sees texts as that source left it.
        LabelProvider.FillDisplayLabels(itemIndex, texts)
    End Sub
End Module
