Partial Class SigmaFrm
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel1 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline1 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents Label1 As GALVITRO2.LabelNC
    Friend WithEvents TextBox1 As GALVITRO2.TextBoxNC
    Friend WithEvents Panel2 As GALVITRO2.PanelNC
    Friend WithEvents BlueBorder1 As GALVITRO2.PanelBlueBorder
    Friend WithEvents Panel3 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline2 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents Label2 As GALVITRO2.LabelNC
    Friend WithEvents TextBox2 As GALVITRO2.TextBoxNC
    Friend WithEvents TextBox3 As GALVITRO2.TextBoxNC
    Friend WithEvents Label3 As GALVITRO2.LabelNC
    Friend WithEvents Panel4 As GALVITRO2.PanelNC
    Friend WithEvents BlueBorder2 As GALVITRO2.PanelBlueBorder
    Friend WithEvents Panel5 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline3 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents Label4 As GALVITRO2.LabelNC
    Friend WithEvents Label5 As GALVITRO2.LabelNC
    Friend WithEvents TextBox4 As GALVITRO2.TextBoxNC
    Friend WithEvents TextBox5 As GALVITRO2.TextBoxNC
    Friend WithEvents Label6 As GALVITRO2.LabelNC
    Friend WithEvents BlueBorder3 As GALVITRO2.PanelBlueBorder
    Friend WithEvents Panel6 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline4 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents Label7 As GALVITRO2.LabelNC
    Friend WithEvents TextBox6 As GALVITRO2.TextBoxNC
    Friend WithEvents Label8 As GALVITRO2.LabelNC
    Friend WithEvents TextBox7 As GALVITRO2.TextBoxNC
    Friend WithEvents Panel7 As GALVITRO2.PanelNC
    Friend WithEvents BlueBorder4 As GALVITRO2.PanelBlueBorder
    Friend WithEvents Panel8 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline5 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents TextBox8 As GALVITRO2.TextBoxNC
    Friend WithEvents Label9 As GALVITRO2.LabelNC
    Friend WithEvents Label10 As GALVITRO2.LabelNC
    Friend WithEvents TextBox9 As GALVITRO2.TextBoxNC
    Friend WithEvents TextBox10 As GALVITRO2.TextBoxNC
    Friend WithEvents Label11 As GALVITRO2.LabelNC
    Friend WithEvents Panel9 As GALVITRO2.PanelNC
    Friend WithEvents BlueBorder5 As GALVITRO2.PanelBlueBorder
    Friend WithEvents Panel10 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline6 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents RadioButton1 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButton2 As GALVITRO2.RadioButtonNC
    Friend WithEvents Label12 As GALVITRO2.LabelNC
    Friend WithEvents Label13 As GALVITRO2.LabelNC
    Friend WithEvents ToolTip1 As GALVITRO2.ToolTipNC
    Friend WithEvents Panel11 As GALVITRO2.PanelNC
    Friend WithEvents Button1 As GALVITRO2.ButtonOrange
    Friend WithEvents Button2 As GALVITRO2.ButtonOrange
    Friend WithEvents Panel12 As GALVITRO2.PanelNC
    Friend WithEvents RichTextBox_Notes As System.Windows.Forms.RichTextBox
    Friend WithEvents Label14 As GALVITRO2.LabelNC
    Friend WithEvents TextBox11 As GALVITRO2.TextBoxNC


    ''' <summary>
    ''' The sheet view is held in its own field apart from the grid. It keeps referring to whatever
    ''' SheetView was last assigned to it, even if the grid's active sheet changes later.
    ''' </summary>
    WithEvents SpreadGrid As FarPoint.Win.Spread.FpSpread

    WithEvents ActiveSheetView As FarPoint.Win.Spread.SheetView
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents BlueBorder6 As GALVITRO2.PanelBlueBorder
    Friend WithEvents Panel13 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline7 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents TxtSigma As GALVITRO2.TextBoxNC
    Friend WithEvents TxtSigmaUL As GALVITRO2.TextBoxNC
    Friend WithEvents TxtProportion1 As GALVITRO2.TextBoxNC
    Friend WithEvents TxtProportion As GALVITRO2.TextBoxNC
    Friend WithEvents TxtProportionUL1 As GALVITRO2.TextBoxNC
    Friend WithEvents TxtProportionUL As GALVITRO2.TextBoxNC
    Friend WithEvents TxtProportion2 As GALVITRO2.TextBoxNC
    Friend WithEvents TxtProportionUL2 As GALVITRO2.TextBoxNC
    Friend WithEvents TxtCorrelation1 As GALVITRO2.TextBoxNC
    Friend WithEvents TxtCorrelationUL1 As GALVITRO2.TextBoxNC
    Friend WithEvents TxtCorrelation As GALVITRO2.TextBoxNC
    Friend WithEvents TxtSensit As GALVITRO2.TextBoxNC
    Friend WithEvents TxtSensitUL As GALVITRO2.TextBoxNC
    Friend WithEvents TxtSensit2 As GALVITRO2.TextBoxNC
    Friend WithEvents BtnExit As GALVITRO2.ButtonNC
    Friend WithEvents BtnHelp As GALVITRO2.ButtonNC
    Friend WithEvents BtnNotes As GALVITRO2.ButtonNC
End Class
