Partial Class SurviveFrm
    Inherits System.Windows.Forms.Form


    Friend WithEvents Option1 As GALVITRO2.RadioButtonNC
    Friend WithEvents Option2 As GALVITRO2.RadioButtonNC
    Friend WithEvents Option3 As GALVITRO2.RadioButtonNC
    Friend WithEvents Option4 As GALVITRO2.RadioButtonNC
    Friend WithEvents Label1 As GALVITRO2.LabelNC
    Friend WithEvents Input1 As GALVITRO2.TextBoxNC
    Friend WithEvents Label2 As GALVITRO2.LabelNC
    Friend WithEvents Input2 As GALVITRO2.TextBoxNC
    Friend WithEvents Label3 As GALVITRO2.LabelNC
    Friend WithEvents Input3 As GALVITRO2.TextBoxNC
    Friend WithEvents Label4 As GALVITRO2.LabelNC
    Friend WithEvents Label5 As GALVITRO2.LabelNC
    Friend WithEvents Input4 As GALVITRO2.TextBoxNC
    Friend WithEvents Input5 As GALVITRO2.TextBoxNC
    Friend WithEvents Label6 As GALVITRO2.LabelNC
    Friend WithEvents Input6 As GALVITRO2.TextBoxNC
    Friend WithEvents Heading1 As GALVITRO2.HeadingLine
    Friend WithEvents Label7 As GALVITRO2.LabelNC
    Friend WithEvents Heading2 As GALVITRO2.HeadingLine
    Friend WithEvents Page As System.Windows.Forms.TabPage
    Friend WithEvents BluePanel1 As GALVITRO2.PanelBlueBorder
    Friend WithEvents Panel1 As GALVITRO2.PanelNC
    Friend WithEvents UnderlinePanel1 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents Label8 As GALVITRO2.LabelNC
    Friend WithEvents Input7 As GALVITRO2.TextBoxNC
    Friend WithEvents UnderlinePanel2 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents Label9 As GALVITRO2.LabelNC
    Friend WithEvents Label10 As GALVITRO2.LabelNC
    Friend WithEvents Input8 As GALVITRO2.TextBoxNC
    Friend WithEvents Input9 As GALVITRO2.TextBoxNC
    Friend WithEvents UnderlinePanel3 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents Option5 As GALVITRO2.RadioButtonNC
    Friend WithEvents Option6 As GALVITRO2.RadioButtonNC
    Friend WithEvents ActionButton2 As GALVITRO2.ButtonNC
    Friend WithEvents BluePanel2 As GALVITRO2.PanelBlueBorder
    Friend WithEvents Panel2 As GALVITRO2.PanelNC
    Friend WithEvents UnderlinePanel4 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents Label11 As GALVITRO2.LabelNC
    Friend WithEvents Input10 As GALVITRO2.TextBoxNC
    Friend WithEvents UnderlinePanel5 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents Label12 As GALVITRO2.LabelNC
    Friend WithEvents Label13 As GALVITRO2.LabelNC
    Friend WithEvents Input11 As GALVITRO2.TextBoxNC
    Friend WithEvents Input12 As GALVITRO2.TextBoxNC
    Friend WithEvents UnderlinePanel6 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents Option7 As GALVITRO2.RadioButtonNC
    Friend WithEvents Option8 As GALVITRO2.RadioButtonNC
    Friend WithEvents Option9 As GALVITRO2.RadioButtonNC
    Friend WithEvents Option10 As GALVITRO2.RadioButtonNC
    Friend WithEvents Option11 As GALVITRO2.RadioButtonNC
    Friend WithEvents Option12 As GALVITRO2.RadioButtonNC
End Class
