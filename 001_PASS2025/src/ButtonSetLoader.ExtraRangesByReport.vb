' Fills a caller-supplied string array with the toolbar and range-button entries that one report
' type needs, building each entry through the PanelState helper methods. One shared entry is
' written first. A Select Case on the report type then decides which further slots are written,
' and with which range type, label strings and numeric arguments. Every slot index, enum value and
' numeric argument comes from ConstantHashValue, and every label comes from GetString, so those
' lookups define the array layout. Slots that a case does not touch keep whatever the caller left
' in them. The caller must therefore supply an array large enough for every index used, and reset
' it beforehand if stale entries would matter.
Imports PASS_2025.ConstantTable2
Imports PASS_2025.StringTable

Partial Module ButtonSetLoader

    '=========================== X.1.56 Setting the Extra Ranges By Report ========================================
    ' 29 Oct 2012
    '==============================================================================================================
    Public Sub FillToolbarLayout(ByVal reportType As Integer, ByRef settings As String(), ByRef panel As PanelLayoutHelper.PanelState)
        ' This line runs before the Select, so every reportType gets this formatted entry. For a
        ' reportType outside 0 to 19 it is the only slot the method changes. Only array elements
        ' are assigned; the array reference itself is never replaced.
        settings(ConstantHashValue(19)) = panel.FormatPlain(GetString(1595919))
        Select Case reportType
            Case 0 '  X.A.1  Input by STUSAB
                ' Report types 0 to 3 all write this same tool-button entry, from the same enum
                ' lookup, into slot ConstantHashValue(215). Only the range buttons after it differ
                ' between these four cases.
                settings(ConstantHashValue(215)) = panel.BuildToolButtonBasic(CType(ConstantHashValue(7), PASS_2025.Enums._ToolButton)) '  tbFS_Map_STUSAB
                ' Case 0 ends with three slots written, at the indices from ConstantHashValue(19),
                ' (215) and (6).
                settings(ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantHashValue(149), PASS_2025.Enums._RangeType), GetString(1596000), GetString(1596068), ConstantHashValue(185), ConstantHashValue(3769)) '  FS_Map_Box_High
            Case 1 '  X.A.2  Input by Sumlev
                settings(ConstantHashValue(215)) = panel.BuildToolButtonBasic(CType(ConstantHashValue(7), PASS_2025.Enums._ToolButton)) '  tbFS_Map_STUSAB
                ' The two state range buttons take different range-type lookups (767 and 768) but
                ' share the first label key. The two map boxes after them share their range type
                ' and both labels, and differ only in slot and in the last two numeric arguments.
                settings(ConstantHashValue(4)) = panel.BuildRangeButton(CType(ConstantHashValue(767), PASS_2025.Enums._RangeType), GetString(1615516), GetString(1615785), ConstantHashValue(2368), ConstantHashValue(2381)) '  FS_RBox_State_Low
                settings(ConstantHashValue(18)) = panel.BuildRangeButton(CType(ConstantHashValue(768), PASS_2025.Enums._RangeType), GetString(1615516), GetString(1596068), ConstantHashValue(2370), ConstantHashValue(2382)) '  FS_RBox_State_High
                settings(ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantHashValue(149), PASS_2025.Enums._RangeType), GetString(1615826), GetString(1613887), ConstantHashValue(2362), ConstantHashValue(2377)) '  FS_Map_Box_Low
                settings(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(149), PASS_2025.Enums._RangeType), GetString(1615826), GetString(1613887), ConstantHashValue(2364), ConstantHashValue(2378)) '  FS_Map_Box_High
            Case 2 '  X.A.3  Input by GeoComp
                settings(ConstantHashValue(215)) = panel.BuildToolButtonBasic(CType(ConstantHashValue(7), PASS_2025.Enums._ToolButton)) '  tbFS_Map_STUSAB
                ' Case 2 builds the same kinds of buttons as case 1, but with their slots swapped.
                ' The 767 range type goes to slot ConstantHashValue(18) and the 768 one to slot
                ' ConstantHashValue(4), the reverse of case 1. The map boxes are swapped the same
                ' way between slots 8 and 6. Code that reads these slots cannot assume a fixed
                ' range type per slot across report types.
                settings(ConstantHashValue(18)) = panel.BuildRangeButton(CType(ConstantHashValue(767), PASS_2025.Enums._RangeType), GetString(1613934), GetString(1615785), ConstantHashValue(2368), ConstantHashValue(3770)) '  FS_RBox_State_Low
                settings(ConstantHashValue(4)) = panel.BuildRangeButton(CType(ConstantHashValue(768), PASS_2025.Enums._RangeType), GetString(1613934), GetString(1596068), ConstantHashValue(2370), ConstantHashValue(3771)) '  FS_RBox_State_High
                settings(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(149), PASS_2025.Enums._RangeType), GetString(1615826), GetString(1613959), ConstantHashValue(2362), ConstantHashValue(2367)) '  FS_Map_Box_Low
                settings(ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantHashValue(149), PASS_2025.Enums._RangeType), GetString(1615826), GetString(1614036), ConstantHashValue(2364), ConstantHashValue(2366)) '  FS_Map_Box_High
            Case 3 '  X.A.5  Input by sumlev + state
                settings(ConstantHashValue(215)) = panel.BuildToolButtonBasic(CType(ConstantHashValue(7), PASS_2025.Enums._ToolButton)) '  tbFS_Map_STUSAB
                ' Case 3 writes only one state range button and one map box. Slots
                ' ConstantHashValue(18) and ConstantHashValue(8) are left as the caller had them.
                settings(ConstantHashValue(4)) = panel.BuildRangeButton(CType(ConstantHashValue(767), PASS_2025.Enums._RangeType), GetString(1614024), GetString(1615785), ConstantHashValue(2368), ConstantHashValue(3772)) '  FS_RBox_State_Low
                settings(ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantHashValue(149), PASS_2025.Enums._RangeType), GetString(1615826), GetString(1613887), ConstantHashValue(2362), ConstantHashValue(3773)) '  FS_Map_Box_Low
            Case 4 '  X.A.6  Input by URCPATH, area of study
                ' Case 4 writes no tool button, only two buttons of range type lookup 136. Cases
                ' 5, 14 and 15 repeat these two calls with identical arguments.
                settings(ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantHashValue(136), PASS_2025.Enums._RangeType), GetString(1614101), GetString(1614146), ConstantHashValue(185), ConstantHashValue(3774)) '  FS_Map_RD_Top
                settings(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(136), PASS_2025.Enums._RangeType), GetString(1614150), GetString(1614239), ConstantHashValue(185), ConstantHashValue(3775)) '  FS_Map_RD_Down
            Case 5 '  X.A.7  Input by URCPATH
                settings(ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantHashValue(136), PASS_2025.Enums._RangeType), GetString(1614101), GetString(1614146), ConstantHashValue(185), ConstantHashValue(3774)) '  FS_Map_RD_Top
                settings(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(136), PASS_2025.Enums._RangeType), GetString(1614150), GetString(1614239), ConstantHashValue(185), ConstantHashValue(3775)) '  FS_Map_RD_Down
                ' This typed button and the two range buttons after it form a trio. The trio
                ' recurs with identical arguments in case 9 and in the conditional blocks of 6/7,
                ' 10/11, 12/13, 16/17 and 18/19. Cases 14/15 vary it by using another
                ' sixth-argument label and putting the download button in a different slot.
                ' Changing one copy needs the same change in the others to keep the reports
                ' consistent.
                settings(ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), PASS_2025.Enums._ButtonType), GetString(1614570), ConstantHashValue(1), ConstantHashValue(3157), ConstantHashValue(3776), GetString(1614529), ConstantHashValue(1290)) '  FS_RADIO_FULLGEO_MANUAL_SET
                ' Traced example: reportType 5 writes six slots in all, at the indices from
                ' ConstantHashValue(19), (6), (24), (4), (8) and (25).
                settings(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(307), PASS_2025.Enums._RangeType), GetString(1614400), GetString(1614490), ConstantHashValue(185), ConstantHashValue(3777)) '  FS_Map_CQ_Download
                settings(ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantHashValue(91), PASS_2025.Enums._RangeType), GetString(1614294), GetString(1614447), ConstantHashValue(185), ConstantHashValue(3778)) '  FS_Map_CQ_Down
            Case 6, 7 '  X.A.8, X.A.9  Input by URCPATH and geo
                ' The branches for 6/7, 8, 9, 16/17 and 18/19 start with this tool button. It uses
                ' enum lookup 12 and slot ConstantHashValue(233), unlike the slot
                ' ConstantHashValue(215) entry written for cases 0 to 3.
                settings(ConstantHashValue(233)) = panel.BuildToolButtonBasic(CType(ConstantHashValue(12), PASS_2025.Enums._ToolButton)) '  tbFS_Map_Clear_REGION
                settings(ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantHashValue(203), PASS_2025.Enums._RangeType), GetString(1614535), GetString(1614610), ConstantHashValue(185), ConstantHashValue(3779)) '  FS_Map_RD_STATE
                settings(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(203), PASS_2025.Enums._RangeType), GetString(1614715), GetString(1614679), ConstantHashValue(185), ConstantHashValue(3780)) '  FS_Map_RD_ALLCOUNTY
                settings(ConstantHashValue(18)) = panel.BuildRangeButton(CType(ConstantHashValue(92), PASS_2025.Enums._RangeType), GetString(1614763), GetString(1614447), ConstantHashValue(185), ConstantHashValue(2645)) '  FS_Map_CQ_STATE
                ' Both 6 and 7 reach this test. The trio is added only when reportType equals what
                ' ConstantHashValue(6) returns. Which of the two report types gets it therefore
                ' depends on that lookup, and if the lookup returns neither 6 nor 7, neither
                ' report type does.
                If reportType = ConstantHashValue(6) Then
                    settings(ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), PASS_2025.Enums._ButtonType), GetString(1614570), ConstantHashValue(1), ConstantHashValue(3157), ConstantHashValue(3776), GetString(1614529), ConstantHashValue(1290)) '  FS_RADIO_FULLGEO_MANUAL_SET
                    settings(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(307), PASS_2025.Enums._RangeType), GetString(1614400), GetString(1614490), ConstantHashValue(185), ConstantHashValue(3777)) '  FS_Map_CQ_Download
                    settings(ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantHashValue(91), PASS_2025.Enums._RangeType), GetString(1614294), GetString(1614447), ConstantHashValue(185), ConstantHashValue(3778)) '  FS_Map_CQ_Down
                End If
            ' Case 8 has the same layout as the 6/7 branch without the trio. Its two region
            ' buttons use other label keys and final arguments (3781 and 3782). Cases 9, 18 and 19
            ' reuse those exact arguments.
            Case 8 '  X.A.10  Input by URCPATH and state
                settings(ConstantHashValue(233)) = panel.BuildToolButtonBasic(CType(ConstantHashValue(12), PASS_2025.Enums._ToolButton)) '  tbFS_Map_Clear_REGION
                settings(ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantHashValue(203), PASS_2025.Enums._RangeType), GetString(1618966), GetString(1614610), ConstantHashValue(185), ConstantHashValue(3781)) '  FS_Map_RD_STATE
                settings(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(203), PASS_2025.Enums._RangeType), GetString(1619047), GetString(1613959), ConstantHashValue(185), ConstantHashValue(3782)) '  FS_Map_RD_ALLCOUNTY
                settings(ConstantHashValue(18)) = panel.BuildRangeButton(CType(ConstantHashValue(92), PASS_2025.Enums._RangeType), GetString(1614763), GetString(1614447), ConstantHashValue(185), ConstantHashValue(2645)) '  FS_Map_CQ_STATE
            Case 9 '  X.A.11 Input by state
                settings(ConstantHashValue(233)) = panel.BuildToolButtonBasic(CType(ConstantHashValue(12), PASS_2025.Enums._ToolButton)) '  tbFS_Map_Clear_REGION
                settings(ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantHashValue(203), PASS_2025.Enums._RangeType), GetString(1618966), GetString(1614610), ConstantHashValue(185), ConstantHashValue(3781)) '  FS_Map_RD_STATE
                settings(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(203), PASS_2025.Enums._RangeType), GetString(1619047), GetString(1613959), ConstantHashValue(185), ConstantHashValue(3782)) '  FS_Map_RD_ALLCOUNTY
                settings(ConstantHashValue(18)) = panel.BuildRangeButton(CType(ConstantHashValue(92), PASS_2025.Enums._RangeType), GetString(1614763), GetString(1614447), ConstantHashValue(185), ConstantHashValue(2645)) '  FS_Map_CQ_STATE
                settings(ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), PASS_2025.Enums._ButtonType), GetString(1614570), ConstantHashValue(1), ConstantHashValue(3157), ConstantHashValue(3776), GetString(1614529), ConstantHashValue(1290)) '  FS_RADIO_FULLGEO_MANUAL_SET
                settings(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(307), PASS_2025.Enums._RangeType), GetString(1614400), GetString(1614490), ConstantHashValue(185), ConstantHashValue(3777)) '  FS_Map_CQ_Download
                settings(ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantHashValue(91), PASS_2025.Enums._RangeType), GetString(1614294), GetString(1614447), ConstantHashValue(185), ConstantHashValue(3778)) '  FS_Map_CQ_Down
            ' Both range buttons here use range-type lookup 109 instead of the 136 used by case 4.
            ' Their labels and final arguments differ as well.
            Case 10, 11 '  X.A.12, X.A.13 IOC
                settings(ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantHashValue(109), PASS_2025.Enums._RangeType), GetString(1619082), GetString(1614146), ConstantHashValue(185), ConstantHashValue(3783)) '  FS_Map_RD_Top
                settings(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(109), PASS_2025.Enums._RangeType), GetString(1619191), GetString(1614239), ConstantHashValue(185), ConstantHashValue(3784)) '  FS_Map_RD_Down
                ' As in the 6/7 branch, the trio is added only for whichever of 10 or 11 equals
                ' ConstantHashValue(3). If that lookup returns neither value, neither report type
                ' gets it.
                If reportType = ConstantHashValue(3) Then
                    settings(ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), PASS_2025.Enums._ButtonType), GetString(1614570), ConstantHashValue(1), ConstantHashValue(3157), ConstantHashValue(3776), GetString(1614529), ConstantHashValue(1290)) '  FS_RADIO_FULLGEO_MANUAL_SET
                    settings(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(307), PASS_2025.Enums._RangeType), GetString(1614400), GetString(1614490), ConstantHashValue(185), ConstantHashValue(3777)) '  FS_Map_CQ_Download
                    settings(ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantHashValue(91), PASS_2025.Enums._RangeType), GetString(1614294), GetString(1614447), ConstantHashValue(185), ConstantHashValue(3778)) '  FS_Map_CQ_Down
                End If
            Case 12, 13
                ' Cases 12 and 13 write three range buttons into slots 6, 24 and 18. The first two
                ' use range type lookup 136 and the third uses 109.
                settings(ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantHashValue(136), PASS_2025.Enums._RangeType), GetString(1609554), GetString(1614146), ConstantHashValue(185), ConstantHashValue(3785))
                settings(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(136), PASS_2025.Enums._RangeType), GetString(1609611), GetString(1609693), ConstantHashValue(185), ConstantHashValue(3786))
                settings(ConstantHashValue(18)) = panel.BuildRangeButton(CType(ConstantHashValue(109), PASS_2025.Enums._RangeType), GetString(1609675), GetString(1614239), ConstantHashValue(185), ConstantHashValue(3787))
                ' The trio is added only when reportType equals ConstantHashValue(48), which can
                ' match at most one of 12 and 13.
                If reportType = ConstantHashValue(48) Then
                    settings(ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), PASS_2025.Enums._ButtonType), GetString(1614570), ConstantHashValue(1), ConstantHashValue(3157), ConstantHashValue(3776), GetString(1614529), ConstantHashValue(1290)) '  FS_RADIO_FULLGEO_MANUAL_SET
                    settings(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(307), PASS_2025.Enums._RangeType), GetString(1614400), GetString(1614490), ConstantHashValue(185), ConstantHashValue(3777)) '  FS_Map_CQ_Download
                    settings(ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantHashValue(91), PASS_2025.Enums._RangeType), GetString(1614294), GetString(1614447), ConstantHashValue(185), ConstantHashValue(3778)) '  FS_Map_CQ_Down
                End If
            Case 14, 15 '  X.A.14, X.A.15 County
                settings(ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantHashValue(136), PASS_2025.Enums._RangeType), GetString(1614101), GetString(1614146), ConstantHashValue(185), ConstantHashValue(3774)) '  FS_Map_RD_Top
                settings(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(136), PASS_2025.Enums._RangeType), GetString(1614150), GetString(1614239), ConstantHashValue(185), ConstantHashValue(3775)) '  FS_Map_RD_Down
                ' This input box is the only range button from case 4 onward whose fourth argument
                ' is ConstantHashValue(187). All the others pass ConstantHashValue(185).
                settings(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(114), PASS_2025.Enums._RangeType), GetString(1607690), GetString(1607760), ConstantHashValue(187), ConstantHashValue(3788)) '  FS_Map_INPUT_Box2
                ' The trio here is added only for whichever of 14 or 15 equals
                ' ConstantHashValue(67).
                If reportType = ConstantHashValue(67) Then
                    ' This copy passes the label from key 1607752 as its sixth argument, where
                    ' every other copy of this call uses 1614529.
                    settings(ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), PASS_2025.Enums._ButtonType), GetString(1614570), ConstantHashValue(1), ConstantHashValue(3157), ConstantHashValue(3776), GetString(1607752), ConstantHashValue(1290)) '  FS_RADIO_FULLGEO_MANUAL_SET
                    ' Slot ConstantHashValue(8) already holds the input box in this branch, so the
                    ' download button goes to slot ConstantHashValue(18) instead.
                    settings(ConstantHashValue(18)) = panel.BuildRangeButton(CType(ConstantHashValue(307), PASS_2025.Enums._RangeType), GetString(1614400), GetString(1614490), ConstantHashValue(185), ConstantHashValue(3777)) '  FS_Map_CQ_Download
                    settings(ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantHashValue(91), PASS_2025.Enums._RangeType), GetString(1614294), GetString(1614447), ConstantHashValue(185), ConstantHashValue(3778)) '  FS_Map_CQ_Down
                End If
            Case 16, 17 '  X.A.16, X.A.17 URCPATH + County
                settings(ConstantHashValue(233)) = panel.BuildToolButtonBasic(CType(ConstantHashValue(12), PASS_2025.Enums._ToolButton)) '  tbFS_Map_Clear_REGION
                settings(ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantHashValue(203), PASS_2025.Enums._RangeType), GetString(1614535), GetString(1614610), ConstantHashValue(185), ConstantHashValue(3779)) '  FS_Map_RD_STATE
                ' This copy of the all-county button differs from the 6/7 branch only in its
                ' second label key.
                settings(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(203), PASS_2025.Enums._RangeType), GetString(1614715), GetString(1615785), ConstantHashValue(185), ConstantHashValue(3780)) '  FS_Map_RD_ALLCOUNTY
                settings(ConstantHashValue(18)) = panel.BuildRangeButton(CType(ConstantHashValue(92), PASS_2025.Enums._RangeType), GetString(1614763), GetString(1614447), ConstantHashValue(185), ConstantHashValue(2645)) '  FS_Map_CQ_STATE
                ' In these branches the input box goes to slot ConstantHashValue(26). That leaves
                ' slot ConstantHashValue(8) free for the download button of the trio.
                settings(ConstantHashValue(26)) = panel.BuildRangeButton(CType(ConstantHashValue(114), PASS_2025.Enums._RangeType), GetString(1607690), GetString(1607760), ConstantHashValue(187), ConstantHashValue(3788)) '  FS_Map_INPUT_Box2
                ' The trio is added only for whichever of 16 or 17 equals ConstantHashValue(68).
                If reportType = ConstantHashValue(68) Then
                    settings(ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), PASS_2025.Enums._ButtonType), GetString(1614570), ConstantHashValue(1), ConstantHashValue(3157), ConstantHashValue(3776), GetString(1614529), ConstantHashValue(1290)) '  FS_RADIO_FULLGEO_MANUAL_SET
                    settings(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(307), PASS_2025.Enums._RangeType), GetString(1614400), GetString(1614490), ConstantHashValue(185), ConstantHashValue(3777)) '  FS_Map_CQ_Download
                    settings(ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantHashValue(91), PASS_2025.Enums._RangeType), GetString(1614294), GetString(1614447), ConstantHashValue(185), ConstantHashValue(3778)) '  FS_Map_CQ_Down
                End If
            ' Cases 18 and 19 write the buttons of case 8 plus the input box in slot
            ' ConstantHashValue(26). The trio is added conditionally below.
            Case 18, 19 '  X.A.18, X.A.19 URCPATH + County + STATE
                settings(ConstantHashValue(233)) = panel.BuildToolButtonBasic(CType(ConstantHashValue(12), PASS_2025.Enums._ToolButton)) '  tbFS_Map_Clear_REGION
                settings(ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantHashValue(203), PASS_2025.Enums._RangeType), GetString(1618966), GetString(1614610), ConstantHashValue(185), ConstantHashValue(3781)) '  FS_Map_RD_STATE
                settings(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(203), PASS_2025.Enums._RangeType), GetString(1619047), GetString(1613959), ConstantHashValue(185), ConstantHashValue(3782)) '  FS_Map_RD_ALLCOUNTY
                settings(ConstantHashValue(18)) = panel.BuildRangeButton(CType(ConstantHashValue(92), PASS_2025.Enums._RangeType), GetString(1614763), GetString(1614447), ConstantHashValue(185), ConstantHashValue(2645)) '  FS_Map_CQ_STATE
                settings(ConstantHashValue(26)) = panel.BuildRangeButton(CType(ConstantHashValue(114), PASS_2025.Enums._RangeType), GetString(1607690), GetString(1607760), ConstantHashValue(187), ConstantHashValue(3788)) '  FS_Map_INPUT_Box2
                If reportType = ConstantHashValue(121) Then
                    settings(ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), PASS_2025.Enums._ButtonType), GetString(1614570), ConstantHashValue(1), ConstantHashValue(3157), ConstantHashValue(3776), GetString(1614529), ConstantHashValue(1290)) '  FS_RADIO_FULLGEO_MANUAL_SET
                    settings(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(307), PASS_2025.Enums._RangeType), GetString(1614400), GetString(1614490), ConstantHashValue(185), ConstantHashValue(3777)) '  FS_Map_CQ_Download
                    settings(ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantHashValue(91), PASS_2025.Enums._RangeType), GetString(1614294), GetString(1614447), ConstantHashValue(185), ConstantHashValue(3778)) '  FS_Map_CQ_Down
                End If
        End Select
    End Sub
    '==============================================================================================================
End Module
