' PopulateResults fills a results panel whose layout depends on shownHelpItem. It loads twelve
' captions from StringTable, then picks a Select Case branch that hands eleven captions to
' SetLabels and three amounts to ShowAmounts. SetLabels assigns each caption to one fixed label by
' position, and ShowAmounts formats each amount into its own box. shownHelpItem and the amount
' fields must be set before PopulateResults runs.
Imports VB = Microsoft.VisualBasic

Partial Public Class SurviveFrm
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Chooses the branch in PopulateResults. Before anything assigns it, it is 0, which gives the
	''' case 0 layout. Values outside 0 to 7 match no case, so every label and box keeps its
	''' previous text.
	''' </summary>
	Dim shownHelpItem As Integer

    Private Sub PopulateResults()
        Dim text2, text3, text4, text5, text6, text7, text8, text9, text10, text11, text12 As String
        Dim altText1, altText2, altText3, altText4, altText5, altText6, altText7, altText8, altText11, altText12 As String
        Dim mode As Integer
        ' Captions are looked up by numeric key. text9 and text10 only ever go to the third label
        ' slot.
        Dim text1 As String = StringTable.GetString(2670520)
        text2 = StringTable.GetString(2668649)
        text3 = StringTable.GetString(2668933)
        text4 = StringTable.GetString(2668613)
        text5 = StringTable.GetString(2668953)
        text6 = StringTable.GetString(2668817)
        text7 = StringTable.GetString(2668560)
        text8 = StringTable.GetString(2668744)
        text9 = StringTable.GetString(2668783)
        text10 = StringTable.GetString(2668630)
        text11 = StringTable.GetString(2669020)
        text12 = StringTable.GetString(2668990)
        ' No line after this one changes any text or altText variable, so each altText holds the
        ' same string as the text variable with its number.
        altText1 = text1
        altText2 = text2
        altText3 = text3
        altText4 = text4
        altText5 = text5
        altText6 = text6
        altText7 = text7
        altText8 = text8
        altText11 = text11
        altText12 = text12
        mode = shownHelpItem
        ' In cases 0 to 3, branch k puts text(2k+1) and text(2k+2) in the first two slots and
        ' fills the other slots with the remaining odd and even captions. For example, case 1
        ' shows text3 and text4 and leaves out altText3 and altText4.
        Select Case mode
            Case 0
                SetLabels(text1, text2, text9, altText3, altText5, altText7, altText4, altText6, altText8, altText11, altText12)
                ShowAmounts(FirstAmount, FifthAmount, SharedAmount)
            Case 1
                SetLabels(text3, text4, text10, altText1, altText5, altText7, altText2, altText6, altText8, altText11, altText12)
                ShowAmounts(SecondAmount, SixthAmount, SharedAmount)
            Case 2
                SetLabels(text5, text6, text10, altText1, altText3, altText7, altText2, altText4, altText8, altText11, altText12)
                ShowAmounts(ThirdAmount, SeventhAmount, SharedAmount)
            Case 3
                SetLabels(text7, text8, text9, altText1, altText3, altText5, altText2, altText4, altText6, altText11, altText12)
                ShowAmounts(FourthAmount, EighthAmount, SharedAmount)
            ' In cases 4 to 7, HazardRatio or FailureRatio comes first, captioned by text11 or
            ' text12, and one group amount comes second.
            Case 4
                SetLabels(text11, text1, text9, altText3, altText5, altText7, altText4, altText6, altText8, altText12, altText2)
                ShowAmounts(HazardRatio, FirstAmount, SharedAmount)
            Case 5
                SetLabels(text11, text2, text9, altText3, altText5, altText7, altText4, altText6, altText8, altText1, altText12)
                ShowAmounts(HazardRatio, FifthAmount, SharedAmount)
            Case 6
                SetLabels(text12, text5, text10, altText1, altText3, altText7, altText2, altText4, altText8, altText11, altText6)
                ShowAmounts(FailureRatio, ThirdAmount, SharedAmount)
            Case 7
                SetLabels(text12, text6, text10, altText1, altText3, altText7, altText2, altText4, altText8, altText5, altText11)
                ShowAmounts(FailureRatio, SeventhAmount, SharedAmount)
        End Select
    End Sub
    Private Sub SetLabels(ByVal vname1 As String, ByVal vname2 As String, ByVal vname3 As String,
                                    ByVal vname4 As String, ByVal vname5 As String, ByVal vname6 As String,
                                    ByVal vname7 As String, ByVal vname8 As String, ByVal vname9 As String,
                                    ByVal vname10 As String, ByVal vname11 As String)
        ' The parameter order decides which control gets which caption, so the argument order in
        ' PopulateResults must match it.
        SecondFooterLabelTwo.Text = vname1
        SecondFooterLabelOne.Text = vname2
        Label6.Text = vname3
        SecondHeadingLabel.Text = vname4
        SecondFirstLabel.Text = vname5
        SecondSecondLabel.Text = vname6
        Label3.Text = vname7
        Label4.Text = vname8
        Label5.Text = vname9
        Label2.Text = vname10
        Label1.Text = vname11
    End Sub
    Private Sub ShowAmounts(ByVal hazrd As Double, ByVal usr As Double, ByVal usrp As Double)
        ' A value equal to ConstantTable2.ConstantKeyValue(9) leaves the box empty. Any other
        ' value is shown with FormatString.
        SecondFooterBoxOne.Text = If(hazrd = ConstantTable2.ConstantKeyValue(9), "", Format(hazrd, FormatString))
        SecondFooterBoxTwo.Text = If(usr = ConstantTable2.ConstantKeyValue(9), "", Format(usr, FormatString))
        Input6.Text = If(usrp = ConstantTable2.ConstantKeyValue(9), "", Format(usrp, FormatString))
    End Sub
End Class
