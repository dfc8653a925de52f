Partial Class HistogramFrm
    Inherits System.Windows.Forms.Form

    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents OuterSplitContainer As SplitContainer
    Friend WithEvents InnerSplitContainer As SplitContainer
    Friend WithEvents BlueBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents TopPanel As GALVITRO2.PanelNC
    Friend WithEvents OrangeButton1 As GALVITRO2.ButtonOrange
    Friend WithEvents OrangeButton2 As GALVITRO2.ButtonOrange
    Friend WithEvents OrangeButton3 As GALVITRO2.ButtonOrange
    Friend WithEvents OrangeButton4 As GALVITRO2.ButtonOrange
    Friend WithEvents OrangeButton5 As GALVITRO2.ButtonOrange
    Friend WithEvents OrangeButton6 As GALVITRO2.ButtonOrange
    Friend WithEvents OrangeButton7 As GALVITRO2.ButtonOrange
    Friend WithEvents OrangeButton8 As GALVITRO2.ButtonOrange
    Friend WithEvents OrangeButton9 As GALVITRO2.ButtonOrange
    Friend WithEvents OrangeButton10 As GALVITRO2.ButtonOrange
    Friend WithEvents OrangeButton11 As GALVITRO2.ButtonOrange
    Friend WithEvents OrangeButton12 As GALVITRO2.ButtonOrange
    Friend WithEvents OrangeButton13 As GALVITRO2.ButtonOrange
    Friend WithEvents OrangeButton14 As GALVITRO2.ButtonOrange
    Friend WithEvents OrangeButton15 As GALVITRO2.ButtonOrange
    Friend WithEvents OrangeButton16 As GALVITRO2.ButtonOrange
    Friend WithEvents LowerBlueBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents MainTabControl As TabControl
    Friend WithEvents TabPageOne As TabPage
    Friend WithEvents TabOneLabelPanel As GALVITRO2.PanelLabelTop
    Friend WithEvents TabOnePanel1 As GALVITRO2.PanelNC
    Friend WithEvents TabOnePanel2 As GALVITRO2.PanelNC
    Friend WithEvents TabOneButton1 As GALVITRO2.ButtonNC
    Friend WithEvents TabOneButton2 As GALVITRO2.ButtonNC
    Friend WithEvents TabOneComboBox1 As GALVITRO2.ComboBoxNC
    Friend WithEvents TabOneHeadingUnderline1 As GALVITRO2.HeadingUnderline
    Friend WithEvents TabOneCheckBox1 As GALVITRO2.CheckBoxNC
    Friend WithEvents TabOneCheckBox2 As GALVITRO2.CheckBoxNC
    Friend WithEvents TabOnePanel3 As GALVITRO2.PanelNC
    Friend WithEvents TabOneButton3 As GALVITRO2.ButtonNC
    Friend WithEvents TabOneComboBox2 As GALVITRO2.ComboBoxNC
    Friend WithEvents TabOneButton4 As GALVITRO2.ButtonNC
    Friend WithEvents TabOneCheckBox3 As GALVITRO2.CheckBoxNC
    Friend WithEvents TabOnePanel4 As GALVITRO2.PanelNC
    Friend WithEvents TabOneButton5 As GALVITRO2.ButtonNC
    Friend WithEvents TabOneComboBox3 As GALVITRO2.ComboBoxNC
    Friend WithEvents TabOneButton6 As GALVITRO2.ButtonNC
    Friend WithEvents TabOneCheckBox4 As GALVITRO2.CheckBoxNC
    Friend WithEvents TabOnePanel5 As GALVITRO2.PanelNC
    Friend WithEvents TabOneButton7 As GALVITRO2.ButtonNC
    Friend WithEvents TabOneComboBox4 As GALVITRO2.ComboBoxNC
    Friend WithEvents TabOneButton8 As GALVITRO2.ButtonNC
    Friend WithEvents TabOnePanel6 As GALVITRO2.PanelNC
    Friend WithEvents TabOneHeadingUnderline2 As GALVITRO2.HeadingUnderline
    Friend WithEvents TabOnePanel7 As GALVITRO2.PanelNC
    Friend WithEvents TabOneButton9 As GALVITRO2.ButtonNC
    Friend WithEvents TabOneComboBox5 As GALVITRO2.ComboBoxNC
    Friend WithEvents TabOneButton10 As GALVITRO2.ButtonNC
    Friend WithEvents TabOneCheckBox5 As GALVITRO2.CheckBoxNC
    Friend WithEvents TabOneCheckBox6 As GALVITRO2.CheckBoxNC
    Friend WithEvents TabOneCheckBox7 As GALVITRO2.CheckBoxNC
    Friend WithEvents TabOneCheckBox8 As GALVITRO2.CheckBoxNC
    Friend WithEvents TabOnePanel8 As GALVITRO2.PanelNC
    Friend WithEvents TabOneButton11 As GALVITRO2.ButtonNC
    Friend WithEvents TabOneComboBox6 As GALVITRO2.ComboBoxNC
    Friend WithEvents TabOneButton12 As GALVITRO2.ButtonNC
    Friend WithEvents TabOnePanel9 As GALVITRO2.PanelNC
    Friend WithEvents TabOneButton13 As GALVITRO2.ButtonNC
    Friend WithEvents TabOneComboBox7 As GALVITRO2.ComboBoxNC
    Friend WithEvents TabOneButton14 As GALVITRO2.ButtonNC
    Friend WithEvents TabOnePanel10 As GALVITRO2.PanelNC
    Friend WithEvents TabOneButton15 As GALVITRO2.ButtonNC
    Friend WithEvents TabOneComboBox8 As GALVITRO2.ComboBoxNC
    Friend WithEvents TabOneButton16 As GALVITRO2.ButtonNC
    Friend WithEvents TabPageTwo As TabPage
    Friend WithEvents TabTwoLabelPanel As GALVITRO2.PanelLabelTop
    Friend WithEvents TabTwoPanel1 As GALVITRO2.PanelNC
    Friend WithEvents TabTwoButton1 As GALVITRO2.ButtonNC
    Friend WithEvents TabTwoHeadingUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents TabTwoCheckBox1 As GALVITRO2.CheckBoxNC
    Friend WithEvents TabTwoPanel2 As GALVITRO2.PanelNC
    Friend WithEvents TabTwoButton2 As GALVITRO2.ButtonNC
    Friend WithEvents TabTwoCheckBox2 As GALVITRO2.CheckBoxNC
    Friend WithEvents TabTwoPanel3 As GALVITRO2.PanelNC
    Friend WithEvents TabTwoButton3 As GALVITRO2.ButtonNC

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PanelFormBack1 = New GALVITRO2.PanelFormBack()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer4 = New System.Windows.Forms.SplitContainer()
        Me.PanelBlueBorder5 = New GALVITRO2.PanelBlueBorder()
        Me.Panel_Run = New GALVITRO2.PanelNC()
        Me.Button_Run = New GALVITRO2.ButtonOrange()
        Me.ButtonOrange8 = New GALVITRO2.ButtonOrange()
        Me.ButtonOrange9 = New GALVITRO2.ButtonOrange()
        Me.ButtonOrange10 = New GALVITRO2.ButtonOrange()
        Me.ButtonOrange11 = New GALVITRO2.ButtonOrange()
        Me.ButtonOrange12 = New GALVITRO2.ButtonOrange()
        Me.ButtonOrange13 = New GALVITRO2.ButtonOrange()
        Me.ButtonOrange14 = New GALVITRO2.ButtonOrange()
        Me.ButtonOrange15 = New GALVITRO2.ButtonOrange()
        Me.ButtonOrange16 = New GALVITRO2.ButtonOrange()
        Me.ButtonOrange17 = New GALVITRO2.ButtonOrange()
        Me.ButtonOrange18 = New GALVITRO2.ButtonOrange()
        Me.ButtonOrange19 = New GALVITRO2.ButtonOrange()
        Me.ButtonOrange20 = New GALVITRO2.ButtonOrange()
        Me.ButtonOrange21 = New GALVITRO2.ButtonOrange()
        Me.ButtonOrange22 = New GALVITRO2.ButtonOrange()
        Me.PanelBlueBorder23 = New GALVITRO2.PanelBlueBorder()
        Me.TabControl24 = New System.Windows.Forms.TabControl()
        Me.TabPage25 = New System.Windows.Forms.TabPage()
        Me.PanelLabelTop26 = New GALVITRO2.PanelLabelTop()
        Me.PanelNc27 = New GALVITRO2.PanelNC()
        Me.PanelNc28 = New GALVITRO2.PanelNC()
        Me.ButtonNc29 = New GALVITRO2.ButtonNC()
        Me.ButtonNc30 = New GALVITRO2.ButtonNC()
        Me.ComboBoxNc31 = New GALVITRO2.ComboBoxNC()
        Me.HeadingUnderline32 = New GALVITRO2.HeadingUnderline()
        Me.CheckBoxNc33 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc34 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc35 = New GALVITRO2.PanelNC()
        Me.ButtonNc36 = New GALVITRO2.ButtonNC()
        Me.ComboBoxNc37 = New GALVITRO2.ComboBoxNC()
        Me.ButtonNc38 = New GALVITRO2.ButtonNC()
        Me.CheckBoxNc39 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc40 = New GALVITRO2.PanelNC()
        Me.ButtonNc41 = New GALVITRO2.ButtonNC()
        Me.ComboBoxNc42 = New GALVITRO2.ComboBoxNC()
        Me.ButtonNc43 = New GALVITRO2.ButtonNC()
        Me.CheckBoxNc44 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc45 = New GALVITRO2.PanelNC()
        Me.ButtonNc46 = New GALVITRO2.ButtonNC()
        Me.ComboBoxNc47 = New GALVITRO2.ComboBoxNC()
        Me.ButtonNc48 = New GALVITRO2.ButtonNC()
        Me.PanelNc49 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline50 = New GALVITRO2.HeadingUnderline()
        Me.PanelNc51 = New GALVITRO2.PanelNC()
        Me.ButtonNc52 = New GALVITRO2.ButtonNC()
        Me.ComboBoxNc53 = New GALVITRO2.ComboBoxNC()
        Me.ButtonNc54 = New GALVITRO2.ButtonNC()
        Me.CheckBoxNc55 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc56 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc57 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc58 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc59 = New GALVITRO2.PanelNC()
        Me.ButtonNc60 = New GALVITRO2.ButtonNC()
        Me.ComboBoxNc61 = New GALVITRO2.ComboBoxNC()
        Me.ButtonNc62 = New GALVITRO2.ButtonNC()
        Me.PanelNc63 = New GALVITRO2.PanelNC()
        Me.ButtonNc64 = New GALVITRO2.ButtonNC()
        Me.ComboBoxNc65 = New GALVITRO2.ComboBoxNC()
        Me.ButtonNc66 = New GALVITRO2.ButtonNC()
        Me.PanelNc67 = New GALVITRO2.PanelNC()
        Me.ButtonNc68 = New GALVITRO2.ButtonNC()
        Me.ComboBoxNc69 = New GALVITRO2.ComboBoxNC()
        Me.ButtonNc70 = New GALVITRO2.ButtonNC()
        Me.TabPage71 = New System.Windows.Forms.TabPage()
        Me.PanelLabelTop72 = New GALVITRO2.PanelLabelTop()
        Me.PanelNc73 = New GALVITRO2.PanelNC()
        Me.ButtonNc74 = New GALVITRO2.ButtonNC()
        Me.HeadingUnderline75 = New GALVITRO2.HeadingUnderline()
        Me.CheckBoxNc76 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc77 = New GALVITRO2.PanelNC()
        Me.ButtonNc78 = New GALVITRO2.ButtonNC()
        Me.CheckBoxNc79 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc80 = New GALVITRO2.PanelNC()
        Me.ButtonNc81 = New GALVITRO2.ButtonNC()
        Me.PanelNc82 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline83 = New GALVITRO2.HeadingUnderline()
        Me.ButtonNc84 = New GALVITRO2.ButtonNC()
        Me.CheckBoxNc85 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc86 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc87 = New GALVITRO2.PanelNC()
        Me.ComboBoxNc88 = New GALVITRO2.ComboBoxNC()
        Me.ButtonNc89 = New GALVITRO2.ButtonNC()
        Me.ButtonNc90 = New GALVITRO2.ButtonNC()
        Me.LabelNc91 = New GALVITRO2.LabelNC()
        Me.PanelNc92 = New GALVITRO2.PanelNC()
        Me.ButtonNc93 = New GALVITRO2.ButtonNC()
        Me.CheckBoxNc94 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc95 = New GALVITRO2.PanelNC()
        Me.LabelNc96 = New GALVITRO2.LabelNC()
        Me.ButtonNc97 = New GALVITRO2.ButtonNC()
        Me.ComboBoxNc98 = New GALVITRO2.ComboBoxNC()
        Me.ButtonNc99 = New GALVITRO2.ButtonNC()
        Me.PanelNc100 = New GALVITRO2.PanelNC()
        Me.ButtonNc101 = New GALVITRO2.ButtonNC()
        Me.CheckBoxNc102 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc103 = New GALVITRO2.PanelNC()
        Me.ComboBoxNc104 = New GALVITRO2.ComboBoxNC()
        Me.ComboBoxNc105 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc106 = New GALVITRO2.LabelNC()
        Me.LabelNc107 = New GALVITRO2.LabelNC()
        Me.LabelNc108 = New GALVITRO2.LabelNC()
        Me.HeadingUnderline109 = New GALVITRO2.HeadingUnderline()
        Me.PanelNc110 = New GALVITRO2.PanelNC()
        Me.SplitButton111 = New GALVITRO2.SplitButton()
        Me.LabelNc112 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc113 = New GALVITRO2.ComboBoxNC()
        Me.PanelNc114 = New GALVITRO2.PanelNC()
        Me.ComboBoxNc115 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc116 = New GALVITRO2.LabelNC()
        Me.SplitButton117 = New GALVITRO2.SplitButton()
        Me.CheckBoxNc118 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc119 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc120 = New GALVITRO2.PanelNC()
        Me.PanelNc121 = New GALVITRO2.PanelNC()
        Me.ButtonNc122 = New GALVITRO2.ButtonNC()
        Me.ComboBoxNc123 = New GALVITRO2.ComboBoxNC()
        Me.ButtonNc124 = New GALVITRO2.ButtonNC()
        Me.HeadingUnderline125 = New GALVITRO2.HeadingUnderline()
        Me.PanelNc126 = New GALVITRO2.PanelNC()
        Me.ButtonNc127 = New GALVITRO2.ButtonNC()
        Me.ComboBoxNc128 = New GALVITRO2.ComboBoxNC()
        Me.ButtonNc129 = New GALVITRO2.ButtonNC()
        Me.CheckBoxNc130 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc131 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc132 = New GALVITRO2.PanelNC()
        Me.ComboBoxNc133 = New GALVITRO2.ComboBoxNC()
        Me.ButtonNc134 = New GALVITRO2.ButtonNC()
        Me.ComboBoxNc135 = New GALVITRO2.ComboBoxNC()
        Me.HeadingUnderline136 = New GALVITRO2.HeadingUnderline()
        Me.LabelNc137 = New GALVITRO2.LabelNC()
        Me.LabelNc138 = New GALVITRO2.LabelNC()
        Me.LabelNc139 = New GALVITRO2.LabelNC()
        Me.TabPage140 = New System.Windows.Forms.TabPage()
        Me.PanelLabelTop141 = New GALVITRO2.PanelLabelTop()
        Me.PanelNc142 = New GALVITRO2.PanelNC()
        Me.PanelNc143 = New GALVITRO2.PanelNC()
        Me.ButtonNc144 = New GALVITRO2.ButtonNC()
        Me.ButtonNc145 = New GALVITRO2.ButtonNC()
        Me.HeadingUnderline146 = New GALVITRO2.HeadingUnderline()
        Me.CheckBoxNc147 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc148 = New GALVITRO2.PanelNC()
        Me.ButtonNc149 = New GALVITRO2.ButtonNC()
        Me.CheckBoxNc150 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc151 = New GALVITRO2.PanelNC()
        Me.ButtonNc152 = New GALVITRO2.ButtonNC()
        Me.PanelNc153 = New GALVITRO2.PanelNC()
        Me.ButtonNc154 = New GALVITRO2.ButtonNC()
        Me.LabelNc155 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc156 = New GALVITRO2.ComboBoxNC()
        Me.ButtonNc157 = New GALVITRO2.ButtonNC()
        Me.CheckBoxNc158 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc159 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc160 = New GALVITRO2.PanelNC()
        Me.ButtonNc161 = New GALVITRO2.ButtonNC()
        Me.PanelNc162 = New GALVITRO2.PanelNC()
        Me.LabelNc163 = New GALVITRO2.LabelNC()
        Me.ButtonNc164 = New GALVITRO2.ButtonNC()
        Me.ComboBoxNc165 = New GALVITRO2.ComboBoxNC()
        Me.ButtonNc166 = New GALVITRO2.ButtonNC()
        Me.HeadingUnderline167 = New GALVITRO2.HeadingUnderline()
        Me.CheckBoxNc168 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc169 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc170 = New GALVITRO2.PanelNC()
        Me.ButtonNc171 = New GALVITRO2.ButtonNC()
        Me.PanelNc172 = New GALVITRO2.PanelNC()
        Me.ComboBoxNc173 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc174 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc175 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc176 = New GALVITRO2.LabelNC()
        Me.HeadingUnderline177 = New GALVITRO2.HeadingUnderline()
        Me.LabelNc178 = New GALVITRO2.LabelNC()
        Me.CheckBoxNc179 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc180 = New GALVITRO2.PanelNC()
        Me.LabelNc181 = New GALVITRO2.LabelNC()
        Me.SplitButton182 = New GALVITRO2.SplitButton()
        Me.ComboBoxNc183 = New GALVITRO2.ComboBoxNC()
        Me.PanelNc184 = New GALVITRO2.PanelNC()
        Me.ComboBoxNc185 = New GALVITRO2.ComboBoxNC()
        Me.SplitButton186 = New GALVITRO2.SplitButton()
        Me.LabelNc187 = New GALVITRO2.LabelNC()
        Me.CheckBoxNc188 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc189 = New GALVITRO2.PanelNC()
        Me.PanelNc190 = New GALVITRO2.PanelNC()
        Me.ButtonNc191 = New GALVITRO2.ButtonNC()
        Me.ComboBoxNc192 = New GALVITRO2.ComboBoxNC()
        Me.ButtonNc193 = New GALVITRO2.ButtonNC()
        Me.HeadingUnderline194 = New GALVITRO2.HeadingUnderline()
        Me.PanelNc195 = New GALVITRO2.PanelNC()
        Me.ButtonNc196 = New GALVITRO2.ButtonNC()
        Me.ComboBoxNc197 = New GALVITRO2.ComboBoxNC()
        Me.ButtonNc198 = New GALVITRO2.ButtonNC()
        Me.CheckBoxNc199 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc200 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc201 = New GALVITRO2.PanelNC()
        Me.ComboBoxNc202 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc203 = New GALVITRO2.LabelNC()
        Me.HeadingUnderline204 = New GALVITRO2.HeadingUnderline()
        Me.PanelNc205 = New GALVITRO2.PanelNC()
        Me.ComboBoxNc206 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc207 = New GALVITRO2.LabelNC()
        Me.ButtonNc208 = New GALVITRO2.ButtonNC()
        Me.HeadingUnderline209 = New GALVITRO2.HeadingUnderline()
        Me.LabelNc210 = New GALVITRO2.LabelNC()
        Me.LabelNc211 = New GALVITRO2.LabelNC()
        Me.TabPage212 = New System.Windows.Forms.TabPage()
        Me.PanelLabelTop213 = New GALVITRO2.PanelLabelTop()
        Me.PanelNc214 = New GALVITRO2.PanelNC()
        Me.PanelNc215 = New GALVITRO2.PanelNC()
        Me.SplitButton216 = New GALVITRO2.SplitButton()
        Me.ComboBoxNc217 = New GALVITRO2.ComboBoxNC()
        Me.HeadingUnderline218 = New GALVITRO2.HeadingUnderline()
        Me.CheckBoxNc219 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc220 = New GALVITRO2.PanelNC()
        Me.SplitButton221 = New GALVITRO2.SplitButton()
        Me.ComboBoxNc222 = New GALVITRO2.ComboBoxNC()
        Me.CheckBoxNc223 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc224 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc225 = New GALVITRO2.PanelNC()
        Me.SplitButton226 = New GALVITRO2.SplitButton()
        Me.CheckBoxNc227 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc228 = New GALVITRO2.PanelNC()
        Me.SplitButton229 = New GALVITRO2.SplitButton()
        Me.PanelNc230 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline231 = New GALVITRO2.HeadingUnderline()
        Me.CheckBoxNc232 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc233 = New GALVITRO2.PanelNC()
        Me.SplitButton234 = New GALVITRO2.SplitButton()
        Me.ComboBoxNc235 = New GALVITRO2.ComboBoxNC()
        Me.PanelNc236 = New GALVITRO2.PanelNC()
        Me.SplitButton237 = New GALVITRO2.SplitButton()
        Me.PanelNc238 = New GALVITRO2.PanelNC()
        Me.SplitButton239 = New GALVITRO2.SplitButton()
        Me.ComboBoxNc240 = New GALVITRO2.ComboBoxNC()
        Me.CheckBoxNc241 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc242 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc243 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc244 = New GALVITRO2.PanelNC()
        Me.SplitButton245 = New GALVITRO2.SplitButton()
        Me.TabPage246 = New System.Windows.Forms.TabPage()
        Me.PanelLabelTop247 = New GALVITRO2.PanelLabelTop()
        Me.ButtonNc248 = New GALVITRO2.ButtonNC()
        Me.TabControlNc249 = New GALVITRO2.TabControlNC()
        Me.TabPage250 = New System.Windows.Forms.TabPage()
        Me.PanelNc251 = New GALVITRO2.PanelNC()
        Me.LabelNc252 = New GALVITRO2.LabelNC()
        Me.SplitButton253 = New GALVITRO2.SplitButton()
        Me.LabelNc254 = New GALVITRO2.LabelNC()
        Me.SplitButton255 = New GALVITRO2.SplitButton()
        Me.LabelNc256 = New GALVITRO2.LabelNC()
        Me.LabelNc257 = New GALVITRO2.LabelNC()
        Me.SplitButton258 = New GALVITRO2.SplitButton()
        Me.LabelNc259 = New GALVITRO2.LabelNC()
        Me.LabelNc260 = New GALVITRO2.LabelNC()
        Me.LabelNc261 = New GALVITRO2.LabelNC()
        Me.SplitButton262 = New GALVITRO2.SplitButton()
        Me.LabelNc264 = New GALVITRO2.LabelNC()
        Me.LabelNc265 = New GALVITRO2.LabelNC()
        Me.SplitButton266 = New GALVITRO2.SplitButton()
        Me.LabelNc267 = New GALVITRO2.LabelNC()
        Me.SplitButton268 = New GALVITRO2.SplitButton()
        Me.SplitButton269 = New GALVITRO2.SplitButton()
        Me.SplitButton270 = New GALVITRO2.SplitButton()
        Me.SplitButton271 = New GALVITRO2.SplitButton()
        Me.LabelNc273 = New GALVITRO2.LabelNC()
        Me.SplitButton274 = New GALVITRO2.SplitButton()
        Me.LabelNc275 = New GALVITRO2.LabelNC()
        Me.SplitButton276 = New GALVITRO2.SplitButton()
        Me.LabelNc277 = New GALVITRO2.LabelNC()
        Me.SplitButton278 = New GALVITRO2.SplitButton()
        Me.LabelNc279 = New GALVITRO2.LabelNC()
        Me.SplitButton280 = New GALVITRO2.SplitButton()
        Me.SplitButton281 = New GALVITRO2.SplitButton()
        Me.LabelNc283 = New GALVITRO2.LabelNC()
        Me.LabelNc284 = New GALVITRO2.LabelNC()
        Me.SplitButton285 = New GALVITRO2.SplitButton()
        Me.SplitButton286 = New GALVITRO2.SplitButton()
        Me.LabelNc287 = New GALVITRO2.LabelNC()
        Me.SplitButton288 = New GALVITRO2.SplitButton()
        Me.SplitButton289 = New GALVITRO2.SplitButton()
        Me.LabelNc290 = New GALVITRO2.LabelNC()
        Me.LabelNc291 = New GALVITRO2.LabelNC()
        Me.LabelNc292 = New GALVITRO2.LabelNC()
        Me.TabPage293 = New System.Windows.Forms.TabPage()
        Me.PanelNc294 = New GALVITRO2.PanelNC()
        Me.LabelNc295 = New GALVITRO2.LabelNC()
        Me.LabelNc296 = New GALVITRO2.LabelNC()
        Me.LabelNc297 = New GALVITRO2.LabelNC()
        Me.LabelNc298 = New GALVITRO2.LabelNC()
        Me.LabelNc299 = New GALVITRO2.LabelNC()
        Me.LabelNc300 = New GALVITRO2.LabelNC()
        Me.LabelNc301 = New GALVITRO2.LabelNC()
        Me.LabelNc302 = New GALVITRO2.LabelNC()
        Me.LabelNc303 = New GALVITRO2.LabelNC()
        Me.SplitButton304 = New GALVITRO2.SplitButton()
        Me.LabelNc305 = New GALVITRO2.LabelNC()
        Me.LabelNc306 = New GALVITRO2.LabelNC()
        Me.LabelNc307 = New GALVITRO2.LabelNC()
        Me.SplitButton308 = New GALVITRO2.SplitButton()
        Me.SplitButton309 = New GALVITRO2.SplitButton()
        Me.LabelNc310 = New GALVITRO2.LabelNC()
        Me.SplitButton311 = New GALVITRO2.SplitButton()
        Me.LabelNc312 = New GALVITRO2.LabelNC()
        Me.SplitButton313 = New GALVITRO2.SplitButton()
        Me.LabelNc314 = New GALVITRO2.LabelNC()
        Me.SplitButton315 = New GALVITRO2.SplitButton()
        Me.SplitButton316 = New GALVITRO2.SplitButton()
        Me.LabelNc317 = New GALVITRO2.LabelNC()
        Me.SplitButton318 = New GALVITRO2.SplitButton()
        Me.SplitButton319 = New GALVITRO2.SplitButton()
        Me.SplitButton320 = New GALVITRO2.SplitButton()
        Me.LabelNc321 = New GALVITRO2.LabelNC()
        Me.SplitButton322 = New GALVITRO2.SplitButton()
        Me.SplitButton323 = New GALVITRO2.SplitButton()
        Me.SplitButton324 = New GALVITRO2.SplitButton()
        Me.LabelNc325 = New GALVITRO2.LabelNC()
        Me.SplitButton326 = New GALVITRO2.SplitButton()
        Me.LabelNc327 = New GALVITRO2.LabelNC()
        Me.LabelNc328 = New GALVITRO2.LabelNC()
        Me.SplitButton329 = New GALVITRO2.SplitButton()
        Me.SplitButton330 = New GALVITRO2.SplitButton()
        Me.SplitButton331 = New GALVITRO2.SplitButton()
        Me.SplitButton332 = New GALVITRO2.SplitButton()
        Me.SplitButton333 = New GALVITRO2.SplitButton()
        Me.SplitButton334 = New GALVITRO2.SplitButton()
        Me.LabelNc335 = New GALVITRO2.LabelNC()
        Me.TabPage336 = New System.Windows.Forms.TabPage()
        Me.PanelNc337 = New GALVITRO2.PanelNC()
        Me.LabelNc338 = New GALVITRO2.LabelNC()
        Me.LabelNc339 = New GALVITRO2.LabelNC()
        Me.LabelNc340 = New GALVITRO2.LabelNC()
        Me.LabelNc341 = New GALVITRO2.LabelNC()
        Me.SplitButton342 = New GALVITRO2.SplitButton()
        Me.LabelNc343 = New GALVITRO2.LabelNC()
        Me.LabelNc344 = New GALVITRO2.LabelNC()
        Me.LabelNc345 = New GALVITRO2.LabelNC()
        Me.SplitButton346 = New GALVITRO2.SplitButton()
        Me.LabelNc347 = New GALVITRO2.LabelNC()
        Me.LabelNc348 = New GALVITRO2.LabelNC()
        Me.SplitButton349 = New GALVITRO2.SplitButton()
        Me.SplitButton350 = New GALVITRO2.SplitButton()
        Me.SplitButton351 = New GALVITRO2.SplitButton()
        Me.LabelNc352 = New GALVITRO2.LabelNC()
        Me.LabelNc353 = New GALVITRO2.LabelNC()
        Me.SplitButton354 = New GALVITRO2.SplitButton()
        Me.SplitButton355 = New GALVITRO2.SplitButton()
        Me.LabelNc356 = New GALVITRO2.LabelNC()
        Me.SplitButton357 = New GALVITRO2.SplitButton()
        Me.LabelNc358 = New GALVITRO2.LabelNC()
        Me.SplitButton359 = New GALVITRO2.SplitButton()
        Me.LabelNc360 = New GALVITRO2.LabelNC()
        Me.LabelNc361 = New GALVITRO2.LabelNC()
        Me.LabelNc362 = New GALVITRO2.LabelNC()
        Me.SplitButton363 = New GALVITRO2.SplitButton()
        Me.SplitButton364 = New GALVITRO2.SplitButton()
        Me.LabelNc365 = New GALVITRO2.LabelNC()
        Me.LabelNc366 = New GALVITRO2.LabelNC()
        Me.SplitButton367 = New GALVITRO2.SplitButton()
        Me.SplitButton368 = New GALVITRO2.SplitButton()
        Me.SplitButton369 = New GALVITRO2.SplitButton()
        Me.SplitButton370 = New GALVITRO2.SplitButton()
        Me.LabelNc371 = New GALVITRO2.LabelNC()
        Me.SplitButton372 = New GALVITRO2.SplitButton()
        Me.LabelNc373 = New GALVITRO2.LabelNC()
        Me.SplitButton374 = New GALVITRO2.SplitButton()
        Me.LabelNc375 = New GALVITRO2.LabelNC()
        Me.SplitButton376 = New GALVITRO2.SplitButton()
        Me.SplitButton377 = New GALVITRO2.SplitButton()
        Me.SplitButton378 = New GALVITRO2.SplitButton()
        Me.TabPage379 = New System.Windows.Forms.TabPage()
        Me.PanelNc380 = New GALVITRO2.PanelNC()
        Me.LabelNc381 = New GALVITRO2.LabelNC()
        Me.SplitButton382 = New GALVITRO2.SplitButton()
        Me.LabelNc383 = New GALVITRO2.LabelNC()
        Me.LabelNc384 = New GALVITRO2.LabelNC()
        Me.SplitButton385 = New GALVITRO2.SplitButton()
        Me.SplitButton386 = New GALVITRO2.SplitButton()
        Me.SplitButton387 = New GALVITRO2.SplitButton()
        Me.LabelNc388 = New GALVITRO2.LabelNC()
        Me.LabelNc389 = New GALVITRO2.LabelNC()
        Me.SplitButton390 = New GALVITRO2.SplitButton()
        Me.SplitButton391 = New GALVITRO2.SplitButton()
        Me.LabelNc392 = New GALVITRO2.LabelNC()
        Me.LabelNc393 = New GALVITRO2.LabelNC()
        Me.LabelNc394 = New GALVITRO2.LabelNC()
        Me.LabelNc395 = New GALVITRO2.LabelNC()
        Me.SplitButton396 = New GALVITRO2.SplitButton()
        Me.LabelNc397 = New GALVITRO2.LabelNC()
        Me.LabelNc398 = New GALVITRO2.LabelNC()
        Me.LabelNc399 = New GALVITRO2.LabelNC()
        Me.SplitButton400 = New GALVITRO2.SplitButton()
        Me.LabelNc401 = New GALVITRO2.LabelNC()
        Me.LabelNc402 = New GALVITRO2.LabelNC()
        Me.LabelNc403 = New GALVITRO2.LabelNC()
        Me.LabelNc404 = New GALVITRO2.LabelNC()
        Me.SplitButton405 = New GALVITRO2.SplitButton()
        Me.LabelNc406 = New GALVITRO2.LabelNC()
        Me.LabelNc407 = New GALVITRO2.LabelNC()
        Me.SplitButton408 = New GALVITRO2.SplitButton()
        Me.LabelNc409 = New GALVITRO2.LabelNC()
        Me.SplitButton410 = New GALVITRO2.SplitButton()
        Me.LabelNc411 = New GALVITRO2.LabelNC()
        Me.SplitButton412 = New GALVITRO2.SplitButton()
        Me.LabelNc413 = New GALVITRO2.LabelNC()
        Me.SplitButton414 = New GALVITRO2.SplitButton()
        Me.SplitButton415 = New GALVITRO2.SplitButton()
        Me.SplitButton416 = New GALVITRO2.SplitButton()
        Me.SplitButton417 = New GALVITRO2.SplitButton()
        Me.SplitButton418 = New GALVITRO2.SplitButton()
        Me.SplitButton419 = New GALVITRO2.SplitButton()
        Me.SplitButton420 = New GALVITRO2.SplitButton()
        Me.SplitButton421 = New GALVITRO2.SplitButton()
        Me.TabPage422 = New System.Windows.Forms.TabPage()
        Me.PanelNc423 = New GALVITRO2.PanelNC()
        Me.LabelNc424 = New GALVITRO2.LabelNC()
        Me.SplitButton425 = New GALVITRO2.SplitButton()
        Me.SplitButton426 = New GALVITRO2.SplitButton()
        Me.SplitButton427 = New GALVITRO2.SplitButton()
        Me.SplitButton428 = New GALVITRO2.SplitButton()
        Me.LabelNc429 = New GALVITRO2.LabelNC()
        Me.SplitButton430 = New GALVITRO2.SplitButton()
        Me.LabelNc431 = New GALVITRO2.LabelNC()
        Me.SplitButton432 = New GALVITRO2.SplitButton()
        Me.SplitButton433 = New GALVITRO2.SplitButton()
        Me.SplitButton434 = New GALVITRO2.SplitButton()
        Me.LabelNc435 = New GALVITRO2.LabelNC()
        Me.SplitButton436 = New GALVITRO2.SplitButton()
        Me.LabelNc437 = New GALVITRO2.LabelNC()
        Me.SplitButton438 = New GALVITRO2.SplitButton()
        Me.SplitButton439 = New GALVITRO2.SplitButton()
        Me.SplitButton440 = New GALVITRO2.SplitButton()
        Me.SplitButton441 = New GALVITRO2.SplitButton()
        Me.SplitButton442 = New GALVITRO2.SplitButton()
        Me.LabelNc443 = New GALVITRO2.LabelNC()
        Me.LabelNc444 = New GALVITRO2.LabelNC()
        Me.SplitButton445 = New GALVITRO2.SplitButton()
        Me.LabelNc446 = New GALVITRO2.LabelNC()
        Me.LabelNc447 = New GALVITRO2.LabelNC()
        Me.SplitButton448 = New GALVITRO2.SplitButton()
        Me.LabelNc449 = New GALVITRO2.LabelNC()
        Me.LabelNc450 = New GALVITRO2.LabelNC()
        Me.SplitButton451 = New GALVITRO2.SplitButton()
        Me.SplitButton452 = New GALVITRO2.SplitButton()
        Me.SplitButton453 = New GALVITRO2.SplitButton()
        Me.SplitButton454 = New GALVITRO2.SplitButton()
        Me.LabelNc455 = New GALVITRO2.LabelNC()
        Me.LabelNc456 = New GALVITRO2.LabelNC()
        Me.LabelNc457 = New GALVITRO2.LabelNC()
        Me.LabelNc458 = New GALVITRO2.LabelNC()
        Me.LabelNc459 = New GALVITRO2.LabelNC()
        Me.LabelNc460 = New GALVITRO2.LabelNC()
        Me.LabelNc461 = New GALVITRO2.LabelNC()
        Me.LabelNc462 = New GALVITRO2.LabelNC()
        Me.LabelNc463 = New GALVITRO2.LabelNC()
        Me.LabelNc464 = New GALVITRO2.LabelNC()
        Me.PanelNc465 = New GALVITRO2.PanelNC()
        Me.HeadingLine466 = New GALVITRO2.HeadingLine()
        Me.CheckBoxNc467 = New GALVITRO2.CheckBoxNC()
        Me.TabPage468 = New System.Windows.Forms.TabPage()
        Me.PanelLabelTop469 = New GALVITRO2.PanelLabelTop()
        Me.TabControlNc470 = New GALVITRO2.TabControlNC()
        Me.TabPage471 = New System.Windows.Forms.TabPage()
        Me.PanelNc472 = New GALVITRO2.PanelNC()
        Me.PanelNc473 = New GALVITRO2.PanelNC()
        Me.SplitButton474 = New GALVITRO2.SplitButton()
        Me.LabelNc475 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc476 = New GALVITRO2.SpinBoxNC()
        Me.HeadingUnderline477 = New GALVITRO2.HeadingUnderline()
        Me.CheckBoxNc478 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc479 = New GALVITRO2.PanelNC()
        Me.SplitButton480 = New GALVITRO2.SplitButton()
        Me.CheckBoxNc481 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc482 = New GALVITRO2.PanelNC()
        Me.PanelNc483 = New GALVITRO2.PanelNC()
        Me.ButtonNc484 = New GALVITRO2.ButtonNC()
        Me.ComboBoxNc485 = New GALVITRO2.ComboBoxNC()
        Me.ButtonNc486 = New GALVITRO2.ButtonNC()
        Me.CheckBoxNc487 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc488 = New GALVITRO2.PanelNC()
        Me.ButtonNc489 = New GALVITRO2.ButtonNC()
        Me.ComboBoxNc490 = New GALVITRO2.ComboBoxNC()
        Me.ButtonNc491 = New GALVITRO2.ButtonNC()
        Me.CheckBoxNc492 = New GALVITRO2.CheckBoxNC()
        Me.HeadingUnderline493 = New GALVITRO2.HeadingUnderline()
        Me.PanelNc494 = New GALVITRO2.PanelNC()
        Me.LabelNc495 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc496 = New GALVITRO2.SpinBoxNC()
        Me.CheckBoxNc497 = New GALVITRO2.CheckBoxNC()
        Me.LabelNc498 = New GALVITRO2.LabelNC()
        Me.HeadingUnderline499 = New GALVITRO2.HeadingUnderline()
        Me.PanelNc500 = New GALVITRO2.PanelNC()
        Me.RadioButtonNc501 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc502 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc503 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc504 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc505 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc506 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc507 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc508 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc509 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc510 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc511 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc512 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc513 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc514 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc515 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc516 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc517 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc518 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc519 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc520 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc521 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc522 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc523 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc524 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc525 = New GALVITRO2.RadioButtonNC()
        Me.SpinBoxNc526 = New GALVITRO2.SpinBoxNC()
        Me.LabelNc527 = New GALVITRO2.LabelNC()
        Me.LabelNc528 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc529 = New GALVITRO2.SpinBoxNC()
        Me.LabelNc530 = New GALVITRO2.LabelNC()
        Me.LabelNc531 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc532 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc533 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc534 = New GALVITRO2.SpinBoxNC()
        Me.LabelNc535 = New GALVITRO2.LabelNC()
        Me.TabPage536 = New System.Windows.Forms.TabPage()
        Me.PanelNc537 = New GALVITRO2.PanelNC()
        Me.ButtonNc538 = New GALVITRO2.ButtonNC()
        Me.ButtonNc539 = New GALVITRO2.ButtonNC()
        Me.ComboBoxNc540 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc541 = New GALVITRO2.LabelNC()
        Me.ListBoxNc542 = New GALVITRO2.ListBoxNC()
        Me.LabelNc543 = New GALVITRO2.LabelNC()
        Me.HeadingUnderline544 = New GALVITRO2.HeadingUnderline()
        Me.PanelNc545 = New GALVITRO2.PanelNC()
        Me.LabelNc546 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc547 = New GALVITRO2.SpinBoxNC()
        Me.ComboBoxNc548 = New GALVITRO2.ComboBoxNC()
        Me.HeadingUnderline549 = New GALVITRO2.HeadingUnderline()
        Me.LabelNc550 = New GALVITRO2.LabelNC()
        Me.LabelNc551 = New GALVITRO2.LabelNC()
        Me.LabelNc552 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc553 = New GALVITRO2.SpinBoxNC()
        Me.PanelNc554 = New GALVITRO2.PanelNC()
        Me.LabelNc555 = New GALVITRO2.LabelNC()
        Me.LabelNc556 = New GALVITRO2.LabelNC()
        Me.LabelNc557 = New GALVITRO2.LabelNC()
        Me.LabelNc558 = New GALVITRO2.LabelNC()
        Me.LabelNc559 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc560 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc561 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc562 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc563 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc564 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc565 = New GALVITRO2.SpinBoxNC()
        Me.LabelNc566 = New GALVITRO2.LabelNC()
        Me.LabelNc567 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc568 = New GALVITRO2.SpinBoxNC()
        Me.LabelNc569 = New GALVITRO2.LabelNC()
        Me.HeadingUnderline570 = New GALVITRO2.HeadingUnderline()
        Me.PanelNc571 = New GALVITRO2.PanelNC()
        Me.LabelNc572 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc573 = New GALVITRO2.ComboBoxNC()
        Me.ComboBoxNc574 = New GALVITRO2.ComboBoxNC()
        Me.HeadingUnderline575 = New GALVITRO2.HeadingUnderline()
        Me.LabelNc576 = New GALVITRO2.LabelNC()
        Me.TabPage577 = New System.Windows.Forms.TabPage()
        Me.PanelNc578 = New GALVITRO2.PanelNC()
        Me.PanelNc579 = New GALVITRO2.PanelNC()
        Me.PanelNc580 = New GALVITRO2.PanelNC()
        Me.ButtonNc581 = New GALVITRO2.ButtonNC()
        Me.ButtonNc582 = New GALVITRO2.ButtonNC()
        Me.PanelNc583 = New GALVITRO2.PanelNC()
        Me.PanelNc584 = New GALVITRO2.PanelNC()
        Me.ButtonNc585 = New GALVITRO2.ButtonNC()
        Me.ButtonNc586 = New GALVITRO2.ButtonNC()
        Me.TextBoxNc587 = New GALVITRO2.TextBoxNC()
        Me.CheckBoxNc588 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc589 = New GALVITRO2.PanelNC()
        Me.SpinBoxNc590 = New GALVITRO2.SpinBoxNC()
        Me.CheckBoxNc591 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc592 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc593 = New GALVITRO2.PanelNC()
        Me.SpinBoxNc594 = New GALVITRO2.SpinBoxNC()
        Me.LabelNc595 = New GALVITRO2.LabelNC()
        Me.CheckBoxNc596 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc597 = New GALVITRO2.PanelNC()
        Me.ButtonNc598 = New GALVITRO2.ButtonNC()
        Me.PanelNc599 = New GALVITRO2.PanelNC()
        Me.ButtonNc600 = New GALVITRO2.ButtonNC()
        Me.PanelNc601 = New GALVITRO2.PanelNC()
        Me.TextBoxNc602 = New GALVITRO2.TextBoxNC()
        Me.CheckBoxNc603 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc604 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc605 = New GALVITRO2.CheckBoxNC()
        Me.HeadingUnderline606 = New GALVITRO2.HeadingUnderline()
        Me.CheckedListBox607 = New System.Windows.Forms.CheckedListBox()
        Me.PanelNc608 = New GALVITRO2.PanelNC()
        Me.LabelNc609 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc610 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc611 = New GALVITRO2.LabelNC()
        Me.LabelNc612 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc613 = New GALVITRO2.SpinBoxNC()
        Me.ComboBoxNc614 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc615 = New GALVITRO2.LabelNC()
        Me.HeadingUnderline616 = New GALVITRO2.HeadingUnderline()
        Me.PanelNc617 = New GALVITRO2.PanelNC()
        Me.PanelNc618 = New GALVITRO2.PanelNC()
        Me.LabelNc619 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc620 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc621 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc622 = New GALVITRO2.ComboBoxNC()
        Me.ButtonNc623 = New GALVITRO2.ButtonNC()
        Me.ButtonNc624 = New GALVITRO2.ButtonNC()
        Me.CheckBoxNc625 = New GALVITRO2.CheckBoxNC()
        Me.HeadingUnderline626 = New GALVITRO2.HeadingUnderline()
        Me.TabPage627 = New System.Windows.Forms.TabPage()
        Me.PanelNc628 = New GALVITRO2.PanelNC()
        Me.PanelNc629 = New GALVITRO2.PanelNC()
        Me.PanelNc630 = New GALVITRO2.PanelNC()
        Me.PanelNc631 = New GALVITRO2.PanelNC()
        Me.ComboBoxNc632 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc633 = New GALVITRO2.LabelNC()
        Me.TextBoxNc634 = New GALVITRO2.TextBoxNC()
        Me.LabelNc635 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc636 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc637 = New GALVITRO2.LabelNC()
        Me.CheckBoxNc638 = New GALVITRO2.CheckBoxNC()
        Me.CheckedListBox639 = New System.Windows.Forms.CheckedListBox()
        Me.PanelNc640 = New GALVITRO2.PanelNC()
        Me.PanelNc641 = New GALVITRO2.PanelNC()
        Me.ButtonNc642 = New GALVITRO2.ButtonNC()
        Me.ButtonNc643 = New GALVITRO2.ButtonNC()
        Me.TextBoxNc644 = New GALVITRO2.TextBoxNC()
        Me.CheckBoxNc645 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc646 = New GALVITRO2.PanelNC()
        Me.SpinBoxNc647 = New GALVITRO2.SpinBoxNC()
        Me.CheckBoxNc648 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc649 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc650 = New GALVITRO2.PanelNC()
        Me.SpinBoxNc651 = New GALVITRO2.SpinBoxNC()
        Me.PanelNc652 = New GALVITRO2.PanelNC()
        Me.SpinBoxNc653 = New GALVITRO2.SpinBoxNC()
        Me.PanelNc654 = New GALVITRO2.PanelNC()
        Me.ButtonNc655 = New GALVITRO2.ButtonNC()
        Me.PanelNc656 = New GALVITRO2.PanelNC()
        Me.ButtonNc657 = New GALVITRO2.ButtonNC()
        Me.ComboBoxNc658 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc659 = New GALVITRO2.LabelNC()
        Me.CheckBoxNc660 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc661 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc662 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc663 = New GALVITRO2.CheckBoxNC()
        Me.HeadingUnderline664 = New GALVITRO2.HeadingUnderline()
        Me.PanelNc665 = New GALVITRO2.PanelNC()
        Me.PanelNc666 = New GALVITRO2.PanelNC()
        Me.SpinBoxNc667 = New GALVITRO2.SpinBoxNC()
        Me.LabelNc668 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc669 = New GALVITRO2.SpinBoxNC()
        Me.LabelNc670 = New GALVITRO2.LabelNC()
        Me.LabelNc671 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc672 = New GALVITRO2.ComboBoxNC()
        Me.HeadingUnderline673 = New GALVITRO2.HeadingUnderline()
        Me.PanelNc674 = New GALVITRO2.PanelNC()
        Me.LabelNc675 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc676 = New GALVITRO2.ComboBoxNC()
        Me.ButtonNc677 = New GALVITRO2.ButtonNC()
        Me.ButtonNc678 = New GALVITRO2.ButtonNC()
        Me.HeadingUnderline679 = New GALVITRO2.HeadingUnderline()
        Me.TabPage680 = New System.Windows.Forms.TabPage()
        Me.PanelNc681 = New GALVITRO2.PanelNC()
        Me.PanelNc682 = New GALVITRO2.PanelNC()
        Me.CheckedListBox683 = New System.Windows.Forms.CheckedListBox()
        Me.PanelNc684 = New GALVITRO2.PanelNC()
        Me.PanelNc685 = New GALVITRO2.PanelNC()
        Me.ButtonNc686 = New GALVITRO2.ButtonNC()
        Me.ButtonNc687 = New GALVITRO2.ButtonNC()
        Me.TextBoxNc688 = New GALVITRO2.TextBoxNC()
        Me.CheckBoxNc689 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc690 = New GALVITRO2.PanelNC()
        Me.SpinBoxNc691 = New GALVITRO2.SpinBoxNC()
        Me.CheckBoxNc692 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc693 = New GALVITRO2.CheckBoxNC()
        Me.TextBoxNc694 = New GALVITRO2.TextBoxNC()
        Me.PanelNc695 = New GALVITRO2.PanelNC()
        Me.SpinBoxNc696 = New GALVITRO2.SpinBoxNC()
        Me.PanelNc697 = New GALVITRO2.PanelNC()
        Me.SpinBoxNc698 = New GALVITRO2.SpinBoxNC()
        Me.PanelNc699 = New GALVITRO2.PanelNC()
        Me.ButtonNc700 = New GALVITRO2.ButtonNC()
        Me.PanelNc701 = New GALVITRO2.PanelNC()
        Me.ButtonNc702 = New GALVITRO2.ButtonNC()
        Me.LabelNc703 = New GALVITRO2.LabelNC()
        Me.CheckBoxNc704 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc705 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc706 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc707 = New GALVITRO2.CheckBoxNC()
        Me.HeadingUnderline708 = New GALVITRO2.HeadingUnderline()
        Me.PanelNc709 = New GALVITRO2.PanelNC()
        Me.PanelNc710 = New GALVITRO2.PanelNC()
        Me.SpinBoxNc711 = New GALVITRO2.SpinBoxNC()
        Me.LabelNc712 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc713 = New GALVITRO2.SpinBoxNC()
        Me.LabelNc714 = New GALVITRO2.LabelNC()
        Me.LabelNc715 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc716 = New GALVITRO2.ComboBoxNC()
        Me.HeadingUnderline717 = New GALVITRO2.HeadingUnderline()
        Me.PanelNc718 = New GALVITRO2.PanelNC()
        Me.LabelNc719 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc720 = New GALVITRO2.ComboBoxNC()
        Me.ButtonNc721 = New GALVITRO2.ButtonNC()
        Me.ButtonNc722 = New GALVITRO2.ButtonNC()
        Me.HeadingUnderline723 = New GALVITRO2.HeadingUnderline()
        Me.TabPage724 = New System.Windows.Forms.TabPage()
        Me.PanelLabelTop725 = New GALVITRO2.PanelLabelTop()
        Me.PanelNc726 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline727 = New GALVITRO2.HeadingUnderline()
        Me.PanelNc728 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline729 = New GALVITRO2.HeadingUnderline()
        Me.TabPage730 = New System.Windows.Forms.TabPage()
        Me.PanelLabelTop731 = New GALVITRO2.PanelLabelTop()
        Me.TabControlNc732 = New GALVITRO2.TabControlNC()
        Me.TabPage733 = New System.Windows.Forms.TabPage()
        Me.PanelNc734 = New GALVITRO2.PanelNC()
        Me.ButtonNc735 = New GALVITRO2.ButtonNC()
        Me.CheckedListBox736 = New System.Windows.Forms.CheckedListBox()
        Me.ButtonNc737 = New GALVITRO2.ButtonNC()
        Me.HeadingUnderline738 = New GALVITRO2.HeadingUnderline()
        Me.PanelNc739 = New GALVITRO2.PanelNC()
        Me.TextBoxNc740 = New GALVITRO2.TextBoxNC()
        Me.LabelNc741 = New GALVITRO2.LabelNC()
        Me.TextBoxNc742 = New GALVITRO2.TextBoxNC()
        Me.LabelNc743 = New GALVITRO2.LabelNC()
        Me.SplitButton744 = New GALVITRO2.SplitButton()
        Me.LabelNc745 = New GALVITRO2.LabelNC()
        Me.LabelNc746 = New GALVITRO2.LabelNC()
        Me.LabelNc747 = New GALVITRO2.LabelNC()
        Me.TextBoxNc748 = New GALVITRO2.TextBoxNC()
        Me.LabelNc749 = New GALVITRO2.LabelNC()
        Me.TextBoxNc750 = New GALVITRO2.TextBoxNC()
        Me.LabelNc751 = New GALVITRO2.LabelNC()
        Me.LabelNc752 = New GALVITRO2.LabelNC()
        Me.LabelNc753 = New GALVITRO2.LabelNC()
        Me.LabelNc754 = New GALVITRO2.LabelNC()
        Me.LabelNc755 = New GALVITRO2.LabelNC()
        Me.LabelNc756 = New GALVITRO2.LabelNC()
        Me.TabPage757 = New System.Windows.Forms.TabPage()
        Me.PanelNc758 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline759 = New GALVITRO2.HeadingUnderline()
        Me.ButtonNc760 = New GALVITRO2.ButtonNC()
        Me.CheckedListBox761 = New System.Windows.Forms.CheckedListBox()
        Me.ButtonNc762 = New GALVITRO2.ButtonNC()
        Me.PanelNc763 = New GALVITRO2.PanelNC()
        Me.SpinBoxNc764 = New GALVITRO2.SpinBoxNC()
        Me.TextBoxNc765 = New GALVITRO2.TextBoxNC()
        Me.LabelNc766 = New GALVITRO2.LabelNC()
        Me.LabelNc767 = New GALVITRO2.LabelNC()
        Me.LabelNc768 = New GALVITRO2.LabelNC()
        Me.LabelNc769 = New GALVITRO2.LabelNC()
        Me.LabelNc770 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc771 = New GALVITRO2.SpinBoxNC()
        Me.LabelNc772 = New GALVITRO2.LabelNC()
        Me.TextBoxNc773 = New GALVITRO2.TextBoxNC()
        Me.LabelNc774 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc775 = New GALVITRO2.SpinBoxNC()
        Me.ButtonNc776 = New GALVITRO2.ButtonNC()
        Me.TextBoxNc777 = New GALVITRO2.TextBoxNC()
        Me.LabelNc778 = New GALVITRO2.LabelNC()
        Me.LabelNc779 = New GALVITRO2.LabelNC()
        Me.LabelNc780 = New GALVITRO2.LabelNC()
        Me.LabelNc781 = New GALVITRO2.LabelNC()
        Me.LabelNc782 = New GALVITRO2.LabelNC()
        Me.LabelNc783 = New GALVITRO2.LabelNC()
        Me.TabPage784 = New System.Windows.Forms.TabPage()
        Me.PanelLabelTop785 = New GALVITRO2.PanelLabelTop()
        Me.TabPage786 = New System.Windows.Forms.TabPage()
        Me.PanelLabelTop787 = New GALVITRO2.PanelLabelTop()
        Me.PanelNc788 = New GALVITRO2.PanelNC()
        Me.PanelNc789 = New GALVITRO2.PanelNC()
        Me.ButtonNc790 = New GALVITRO2.ButtonNC()
        Me.PanelNc791 = New GALVITRO2.PanelNC()
        Me.ButtonNc792 = New GALVITRO2.ButtonNC()
        Me.LabelNc793 = New GALVITRO2.LabelNC()
        Me.ButtonNc794 = New GALVITRO2.ButtonNC()
        Me.CheckBoxNc795 = New GALVITRO2.CheckBoxNC()
        Me.ButtonNc796 = New GALVITRO2.ButtonNC()
        Me.ListBoxNc797 = New GALVITRO2.ListBoxNC()
        Me.CheckBoxNc798 = New GALVITRO2.CheckBoxNC()
        Me.HeadingUnderline799 = New GALVITRO2.HeadingUnderline()
        Me.TabPage800 = New System.Windows.Forms.TabPage()
        Me.PanelLabelTop801 = New GALVITRO2.PanelLabelTop()
        Me.PanelNc802 = New GALVITRO2.PanelNC()
        Me.PanelNc803 = New GALVITRO2.PanelNC()
        Me.LabelNc804 = New GALVITRO2.LabelNC()
        Me.SplitButton805 = New GALVITRO2.SplitButton()
        Me.SpinBoxNc806 = New GALVITRO2.SpinBoxNC()
        Me.CheckBoxNc807 = New GALVITRO2.CheckBoxNC()
        Me.HeadingUnderline808 = New GALVITRO2.HeadingUnderline()
        Me.PanelNc809 = New GALVITRO2.PanelNC()
        Me.PanelNc810 = New GALVITRO2.PanelNC()
        Me.SpinBoxNc811 = New GALVITRO2.SpinBoxNC()
        Me.LabelNc812 = New GALVITRO2.LabelNC()
        Me.SplitButton813 = New GALVITRO2.SplitButton()
        Me.CheckBoxNc814 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc815 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc816 = New GALVITRO2.PanelNC()
        Me.SplitButton817 = New GALVITRO2.SplitButton()
        Me.HeadingUnderline818 = New GALVITRO2.HeadingUnderline()
        Me.PanelNc819 = New GALVITRO2.PanelNC()
        Me.SpinBoxNc820 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc821 = New GALVITRO2.SpinBoxNC()
        Me.HeadingUnderline822 = New GALVITRO2.HeadingUnderline()
        Me.LabelNc823 = New GALVITRO2.LabelNC()
        Me.LabelNc824 = New GALVITRO2.LabelNC()
        Me.LabelNc825 = New GALVITRO2.LabelNC()
        Me.PanelNc826 = New GALVITRO2.PanelNC()
        Me.SpinBoxNc827 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc828 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc829 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc830 = New GALVITRO2.SpinBoxNC()
        Me.HeadingUnderline831 = New GALVITRO2.HeadingUnderline()
        Me.LabelNc832 = New GALVITRO2.LabelNC()
        Me.LabelNc833 = New GALVITRO2.LabelNC()
        Me.LabelNc834 = New GALVITRO2.LabelNC()
        Me.LabelNc835 = New GALVITRO2.LabelNC()
        Me.TabPage836 = New System.Windows.Forms.TabPage()
        Me.PanelLabelTop837 = New GALVITRO2.PanelLabelTop()
        Me.PanelNc838 = New GALVITRO2.PanelNC()
        Me.TabPage839 = New System.Windows.Forms.TabPage()
        Me.PanelLabelTop840 = New GALVITRO2.PanelLabelTop()
        Me.PanelNc841 = New GALVITRO2.PanelNC()
        Me.ButtonNc842 = New GALVITRO2.ButtonNC()
        Me.ButtonNc843 = New GALVITRO2.ButtonNC()
        Me.LabelNc844 = New GALVITRO2.LabelNC()
        Me.HeadingLine845 = New GALVITRO2.HeadingLine()
        Me.ButtonNc846 = New GALVITRO2.ButtonNC()
        Me.ButtonNc847 = New GALVITRO2.ButtonNC()
        Me.ListBoxNc848 = New GALVITRO2.ListBoxNC()
        Me.LabelNc849 = New GALVITRO2.LabelNC()
        Me.TabPage850 = New System.Windows.Forms.TabPage()
        Me.PanelLabelTop851 = New GALVITRO2.PanelLabelTop()
        Me.PanelNc852 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline853 = New GALVITRO2.HeadingUnderline()
        Me.ButtonNc854 = New GALVITRO2.ButtonNC()
        Me.PanelNc855 = New GALVITRO2.PanelNC()
        Me.CheckBoxNc856 = New GALVITRO2.CheckBoxNC()
        Me.HeadingUnderline857 = New GALVITRO2.HeadingUnderline()
        Me.CheckBoxNc858 = New GALVITRO2.CheckBoxNC()
        Me.ComboBoxNc859 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc860 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc861 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc862 = New GALVITRO2.LabelNC()
        Me.LabelNc863 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc864 = New GALVITRO2.ComboBoxNC()
        Me.ComboBoxNc865 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc866 = New GALVITRO2.LabelNC()
        Me.PanelNc867 = New GALVITRO2.PanelNC()
        Me.LabelNc868 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc869 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc870 = New GALVITRO2.SpinBoxNC()
        Me.HeadingUnderline871 = New GALVITRO2.HeadingUnderline()
        Me.LabelNc872 = New GALVITRO2.LabelNC()
        Me.TabPage873 = New System.Windows.Forms.TabPage()
        Me.PanelLabelTop874 = New GALVITRO2.PanelLabelTop()
        Me.TabPage875 = New System.Windows.Forms.TabPage()
        Me.PanelLabelTop876 = New GALVITRO2.PanelLabelTop()
        Me.SplitContainer877 = New System.Windows.Forms.SplitContainer()
        Me.PanelBlueBorder878 = New GALVITRO2.PanelBlueBorder()
        Me.PanelNc879 = New GALVITRO2.PanelNC()
        Me.PanelBlueBorder880 = New GALVITRO2.PanelBlueBorder()
        Me.PanelNc881 = New GALVITRO2.PanelNC()
        Me.PictureBoxNc882 = New GALVITRO2.PictureBoxNC()
        Me.PanelNc883 = New GALVITRO2.PanelNC()
        Me.CheckBoxNc884 = New GALVITRO2.CheckBoxNC()
        Me.PanelBlueBorder885 = New GALVITRO2.PanelBlueBorder()
        Me.PanelNc886 = New GALVITRO2.PanelNC()
        Me.PanelCurvedNc887 = New GALVITRO2.PanelCurvedNC()
        Me.TableLayout888 = New System.Windows.Forms.TableLayoutPanel()
        Me.ButtonOrange889 = New GALVITRO2.ButtonOrange()
        Me.ButtonNc890 = New GALVITRO2.ButtonNC()
        Me.PanelNc891 = New GALVITRO2.PanelNC()
        Me.ButtonNc892 = New GALVITRO2.ButtonNC()
        Me.ButtonNc893 = New GALVITRO2.ButtonNC()
        Me.ButtonNc894 = New GALVITRO2.ButtonNC()
        Me.ButtonNc895 = New GALVITRO2.ButtonNC()
        Me.ButtonNc896 = New GALVITRO2.ButtonNC()
        Me.ButtonNc897 = New GALVITRO2.ButtonNC()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ContextMenuStrip899 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuItem900 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem901 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem902 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem903 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem904 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem905 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem906 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem907 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem908 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem909 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem910 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip911 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuItem912 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem913 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem914 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem915 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem916 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem917 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem918 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem919 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem920 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem921 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem922 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComboBoxNc923 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc924 = New GALVITRO2.LabelNC()
        Me.CheckBoxNc925 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc926 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc927 = New GALVITRO2.PanelNC()
        Me.CheckBoxNc928 = New GALVITRO2.CheckBoxNC()
        Me.SplitButton929 = New GALVITRO2.SplitButton()
        Me.PanelNc930 = New GALVITRO2.PanelNC()
        Me.CheckBoxNc931 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc932 = New GALVITRO2.PanelNC()
        Me.SplitButton933 = New GALVITRO2.SplitButton()
        Me.LabelNc934 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc935 = New GALVITRO2.SpinBoxNC()
        Me.PanelNc936 = New GALVITRO2.PanelNC()
        Me.PanelNc937 = New GALVITRO2.PanelNC()
        Me.PanelNc938 = New GALVITRO2.PanelNC()
        Me.SplitButton939 = New GALVITRO2.SplitButton()
        Me.LabelNc940 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc941 = New GALVITRO2.SpinBoxNC()
        Me.CheckBoxNc942 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc943 = New GALVITRO2.PanelNC()
        Me.SplitButton944 = New GALVITRO2.SplitButton()
        Me.CheckBoxNc945 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc946 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline947 = New GALVITRO2.HeadingUnderline()
        Me.PanelNc948 = New GALVITRO2.PanelNC()
        Me.PanelNc949 = New GALVITRO2.PanelNC()
        Me.SplitButton950 = New GALVITRO2.SplitButton()
        Me.LabelNc951 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc952 = New GALVITRO2.SpinBoxNC()
        Me.CheckBoxNc953 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc954 = New GALVITRO2.PanelNC()
        Me.SplitButton955 = New GALVITRO2.SplitButton()
        Me.CheckBoxNc956 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc957 = New GALVITRO2.PanelNC()
        Me.PanelNc958 = New GALVITRO2.PanelNC()
        Me.SplitButton959 = New GALVITRO2.SplitButton()
        Me.LabelNc960 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc961 = New GALVITRO2.SpinBoxNC()
        Me.CheckBoxNc962 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc963 = New GALVITRO2.PanelNC()
        Me.SplitButton964 = New GALVITRO2.SplitButton()
        Me.CheckBoxNc965 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc966 = New GALVITRO2.PanelNC()
        Me.SplitButton967 = New GALVITRO2.SplitButton()
        Me.CheckBoxNc968 = New GALVITRO2.CheckBoxNC()
        Me.SpinBoxNc969 = New GALVITRO2.SpinBoxNC()
        Me.LabelNc970 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc971 = New GALVITRO2.SpinBoxNC()
        Me.LabelNc972 = New GALVITRO2.LabelNC()
        Me.LabelNc973 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc974 = New GALVITRO2.SpinBoxNC()
        Me.HeadingUnderline975 = New GALVITRO2.HeadingUnderline()
        Me.CheckBoxNc976 = New GALVITRO2.CheckBoxNC()
        Me.LabelNc977 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc978 = New GALVITRO2.SpinBoxNC()
        Me.PanelNc979 = New GALVITRO2.PanelNC()
        Me.LabelNc980 = New GALVITRO2.LabelNC()
        Me.LabelNc981 = New GALVITRO2.LabelNC()
        Me.TextBoxNc982 = New GALVITRO2.TextBoxNC()
        Me.TextBoxNc983 = New GALVITRO2.TextBoxNC()
        Me.ComboBoxNc984 = New GALVITRO2.ComboBoxNC()
        Me.SpinBoxNc985 = New GALVITRO2.SpinBoxNC()
        Me.ComboBoxNc986 = New GALVITRO2.ComboBoxNC()
        Me.RadioButtonNc987 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc988 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc989 = New GALVITRO2.RadioButtonNC()
        Me.PanelNc990 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline991 = New GALVITRO2.HeadingUnderline()
        Me.PanelNc992 = New GALVITRO2.PanelNC()
        Me.LabelNc993 = New GALVITRO2.LabelNC()
        Me.TextBoxNc994 = New GALVITRO2.TextBoxNC()
        Me.CheckBoxNc995 = New GALVITRO2.CheckBoxNC()
        Me.ButtonNc996 = New GALVITRO2.ButtonNC()
        Me.LabelNc997 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc998 = New GALVITRO2.ComboBoxNC()
        Me.PanelNc999 = New GALVITRO2.PanelNC()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MenuItem1000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem1001 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSeparator1002 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem1003 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem1004 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSeparator1005 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem1006 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem1007 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem1008 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelNc1009 = New GALVITRO2.PanelNC()
        Me.ButtonOrange1010 = New GALVITRO2.ButtonOrange()
        Me.PanelNc1011 = New GALVITRO2.PanelNC()
        Me.RichTextBox_Notes3 = New System.Windows.Forms.RichTextBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.RectangleShape = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.FormBackPanel = New GALVITRO2.PanelFormBack()
        Me.OuterSplitContainer = New System.Windows.Forms.SplitContainer()
        Me.InnerSplitContainer = New System.Windows.Forms.SplitContainer()
        Me.BlueBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.TopPanel = New GALVITRO2.PanelNC()
        Me.OrangeButton1 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton2 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton3 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton4 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton5 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton6 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton7 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton8 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton9 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton10 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton11 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton12 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton13 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton14 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton15 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton16 = New GALVITRO2.ButtonOrange()
        Me.LowerBlueBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.MainTabControl = New System.Windows.Forms.TabControl()
        Me.TabPageOne = New System.Windows.Forms.TabPage()
        Me.TabOneLabelPanel = New GALVITRO2.PanelLabelTop()
        Me.TabOnePanel1 = New GALVITRO2.PanelNC()
        Me.TabOnePanel2 = New GALVITRO2.PanelNC()
        Me.TabOneButton1 = New GALVITRO2.ButtonNC()
        Me.TabOneButton2 = New GALVITRO2.ButtonNC()
        Me.TabOneComboBox1 = New GALVITRO2.ComboBoxNC()
        Me.TabOneHeadingUnderline1 = New GALVITRO2.HeadingUnderline()
        Me.TabOneCheckBox1 = New GALVITRO2.CheckBoxNC()
        Me.TabOneCheckBox2 = New GALVITRO2.CheckBoxNC()
        Me.TabOnePanel3 = New GALVITRO2.PanelNC()
        Me.TabOneButton3 = New GALVITRO2.ButtonNC()
        Me.TabOneComboBox2 = New GALVITRO2.ComboBoxNC()
        Me.TabOneButton4 = New GALVITRO2.ButtonNC()
        Me.TabOneCheckBox3 = New GALVITRO2.CheckBoxNC()
        Me.TabOnePanel4 = New GALVITRO2.PanelNC()
        Me.TabOneButton5 = New GALVITRO2.ButtonNC()
        Me.TabOneComboBox3 = New GALVITRO2.ComboBoxNC()
        Me.TabOneButton6 = New GALVITRO2.ButtonNC()
        Me.TabOneCheckBox4 = New GALVITRO2.CheckBoxNC()
        Me.TabOnePanel5 = New GALVITRO2.PanelNC()
        Me.TabOneButton7 = New GALVITRO2.ButtonNC()
        Me.TabOneComboBox4 = New GALVITRO2.ComboBoxNC()
        Me.TabOneButton8 = New GALVITRO2.ButtonNC()
        Me.TabOnePanel6 = New GALVITRO2.PanelNC()
        Me.TabOneHeadingUnderline2 = New GALVITRO2.HeadingUnderline()
        Me.TabOnePanel7 = New GALVITRO2.PanelNC()
        Me.TabOneButton9 = New GALVITRO2.ButtonNC()
        Me.TabOneComboBox5 = New GALVITRO2.ComboBoxNC()
        Me.TabOneButton10 = New GALVITRO2.ButtonNC()
        Me.TabOneCheckBox5 = New GALVITRO2.CheckBoxNC()
        Me.TabOneCheckBox6 = New GALVITRO2.CheckBoxNC()
        Me.TabOneCheckBox7 = New GALVITRO2.CheckBoxNC()
        Me.TabOneCheckBox8 = New GALVITRO2.CheckBoxNC()
        Me.TabOnePanel8 = New GALVITRO2.PanelNC()
        Me.TabOneButton11 = New GALVITRO2.ButtonNC()
        Me.TabOneComboBox6 = New GALVITRO2.ComboBoxNC()
        Me.TabOneButton12 = New GALVITRO2.ButtonNC()
        Me.TabOnePanel9 = New GALVITRO2.PanelNC()
        Me.TabOneButton13 = New GALVITRO2.ButtonNC()
        Me.TabOneComboBox7 = New GALVITRO2.ComboBoxNC()
        Me.TabOneButton14 = New GALVITRO2.ButtonNC()
        Me.TabOnePanel10 = New GALVITRO2.PanelNC()
        Me.TabOneButton15 = New GALVITRO2.ButtonNC()
        Me.TabOneComboBox8 = New GALVITRO2.ComboBoxNC()
        Me.TabOneButton16 = New GALVITRO2.ButtonNC()
        Me.TabPageTwo = New System.Windows.Forms.TabPage()
        Me.TabTwoLabelPanel = New GALVITRO2.PanelLabelTop()
        Me.TabTwoPanel1 = New GALVITRO2.PanelNC()
        Me.TabTwoButton1 = New GALVITRO2.ButtonNC()
        Me.TabTwoHeadingUnderline = New GALVITRO2.HeadingUnderline()
        Me.TabTwoCheckBox1 = New GALVITRO2.CheckBoxNC()
        Me.TabTwoPanel2 = New GALVITRO2.PanelNC()
        Me.TabTwoButton2 = New GALVITRO2.ButtonNC()
        Me.TabTwoCheckBox2 = New GALVITRO2.CheckBoxNC()
        Me.TabTwoPanel3 = New GALVITRO2.PanelNC()
        Me.TabTwoButton3 = New GALVITRO2.ButtonNC()
        Me.Panel1 = New GALVITRO2.PanelNC()
        Me.Heading1 = New GALVITRO2.HeadingUnderline()
        Me.Button1 = New GALVITRO2.ButtonNC()
        Me.CheckBox1 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox2 = New GALVITRO2.CheckBoxNC()
        Me.Panel2 = New GALVITRO2.PanelNC()
        Me.ComboBox1 = New GALVITRO2.ComboBoxNC()
        Me.Button2 = New GALVITRO2.ButtonNC()
        Me.Button3 = New GALVITRO2.ButtonNC()
        Me.Label1 = New GALVITRO2.LabelNC()
        Me.Panel3 = New GALVITRO2.PanelNC()
        Me.Button4 = New GALVITRO2.ButtonNC()
        Me.CheckBox3 = New GALVITRO2.CheckBoxNC()
        Me.Panel4 = New GALVITRO2.PanelNC()
        Me.Label2 = New GALVITRO2.LabelNC()
        Me.Button5 = New GALVITRO2.ButtonNC()
        Me.ComboBox2 = New GALVITRO2.ComboBoxNC()
        Me.Button6 = New GALVITRO2.ButtonNC()
        Me.Panel5 = New GALVITRO2.PanelNC()
        Me.Button7 = New GALVITRO2.ButtonNC()
        Me.CheckBox4 = New GALVITRO2.CheckBoxNC()
        Me.Panel6 = New GALVITRO2.PanelNC()
        Me.ComboBox3 = New GALVITRO2.ComboBoxNC()
        Me.ComboBox4 = New GALVITRO2.ComboBoxNC()
        Me.Label3 = New GALVITRO2.LabelNC()
        Me.Label4 = New GALVITRO2.LabelNC()
        Me.Label5 = New GALVITRO2.LabelNC()
        Me.Heading2 = New GALVITRO2.HeadingUnderline()
        Me.Panel7 = New GALVITRO2.PanelNC()
        Me.SplitButton1 = New GALVITRO2.SplitButton()
        Me.Label6 = New GALVITRO2.LabelNC()
        Me.ComboBox5 = New GALVITRO2.ComboBoxNC()
        Me.Panel8 = New GALVITRO2.PanelNC()
        Me.ComboBox6 = New GALVITRO2.ComboBoxNC()
        Me.Label7 = New GALVITRO2.LabelNC()
        Me.SplitButton2 = New GALVITRO2.SplitButton()
        Me.CheckBox5 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox6 = New GALVITRO2.CheckBoxNC()
        Me.Panel9 = New GALVITRO2.PanelNC()
        Me.Panel10 = New GALVITRO2.PanelNC()
        Me.Button8 = New GALVITRO2.ButtonNC()
        Me.ComboBox7 = New GALVITRO2.ComboBoxNC()
        Me.Button9 = New GALVITRO2.ButtonNC()
        Me.Heading3 = New GALVITRO2.HeadingUnderline()
        Me.Panel11 = New GALVITRO2.PanelNC()
        Me.Button10 = New GALVITRO2.ButtonNC()
        Me.ComboBox8 = New GALVITRO2.ComboBoxNC()
        Me.Button11 = New GALVITRO2.ButtonNC()
        Me.CheckBox7 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox8 = New GALVITRO2.CheckBoxNC()
        Me.Panel12 = New GALVITRO2.PanelNC()
        Me.ComboBox9 = New GALVITRO2.ComboBoxNC()
        Me.Button12 = New GALVITRO2.ButtonNC()
        Me.ComboBox10 = New GALVITRO2.ComboBoxNC()
        Me.Heading4 = New GALVITRO2.HeadingUnderline()
        Me.Label8 = New GALVITRO2.LabelNC()
        Me.Label9 = New GALVITRO2.LabelNC()
        Me.Label10 = New GALVITRO2.LabelNC()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.PanelLabelTop1 = New GALVITRO2.PanelLabelTop()
        Me.Panel13 = New GALVITRO2.PanelNC()
        Me.Panel14 = New GALVITRO2.PanelNC()
        Me.Button13 = New GALVITRO2.ButtonNC()
        Me.Button14 = New GALVITRO2.ButtonNC()
        Me.Heading5 = New GALVITRO2.HeadingUnderline()
        Me.CheckBox9 = New GALVITRO2.CheckBoxNC()
        Me.Panel15 = New GALVITRO2.PanelNC()
        Me.Button15 = New GALVITRO2.ButtonNC()
        Me.CheckBox10 = New GALVITRO2.CheckBoxNC()
        Me.Panel16 = New GALVITRO2.PanelNC()
        Me.Button16 = New GALVITRO2.ButtonNC()
        Me.Panel17 = New GALVITRO2.PanelNC()
        Me.Button17 = New GALVITRO2.ButtonNC()
        Me.Label11 = New GALVITRO2.LabelNC()
        Me.ComboBox11 = New GALVITRO2.ComboBoxNC()
        Me.Button18 = New GALVITRO2.ButtonNC()
        Me.CheckBox11 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox12 = New GALVITRO2.CheckBoxNC()
        Me.Panel18 = New GALVITRO2.PanelNC()
        Me.Button19 = New GALVITRO2.ButtonNC()
        Me.Panel19 = New GALVITRO2.PanelNC()
        Me.HistogramCheckBox1 = New GALVITRO2.CheckBoxNC()
        Me.HistogramPanel2 = New GALVITRO2.PanelNC()
        Me.HistogramSplitButton3 = New GALVITRO2.SplitButton()
        Me.HistogramHeadingUnderline4 = New GALVITRO2.HeadingUnderline()
        Me.HistogramPanel5 = New GALVITRO2.PanelNC()
        Me.HistogramSpinBox6 = New GALVITRO2.SpinBoxNC()
        Me.HistogramSpinBox7 = New GALVITRO2.SpinBoxNC()
        Me.HistogramHeadingUnderline8 = New GALVITRO2.HeadingUnderline()
        Me.HistogramLabel9 = New GALVITRO2.LabelNC()
        Me.HistogramLabel10 = New GALVITRO2.LabelNC()
        Me.HistogramLabel11 = New GALVITRO2.LabelNC()
        Me.HistogramPanel12 = New GALVITRO2.PanelNC()
        Me.HistogramSpinBox13 = New GALVITRO2.SpinBoxNC()
        Me.HistogramSpinBox14 = New GALVITRO2.SpinBoxNC()
        Me.HistogramSpinBox15 = New GALVITRO2.SpinBoxNC()
        Me.HistogramSpinBox16 = New GALVITRO2.SpinBoxNC()
        Me.HistogramHeadingUnderline17 = New GALVITRO2.HeadingUnderline()
        Me.HistogramLabel18 = New GALVITRO2.LabelNC()
        Me.HistogramLabel19 = New GALVITRO2.LabelNC()
        Me.HistogramLabel20 = New GALVITRO2.LabelNC()
        Me.HistogramLabel21 = New GALVITRO2.LabelNC()
        Me.HistogramTabPage22 = New System.Windows.Forms.TabPage()
        Me.HistogramPanelLabelTop23 = New GALVITRO2.PanelLabelTop()
        Me.HistogramPanel24 = New GALVITRO2.PanelNC()
        Me.HistogramTabPage25 = New System.Windows.Forms.TabPage()
        Me.HistogramPanelLabelTop26 = New GALVITRO2.PanelLabelTop()
        Me.HistogramPanel27 = New GALVITRO2.PanelNC()
        Me.HistogramButton28 = New GALVITRO2.ButtonNC()
        Me.HistogramButton29 = New GALVITRO2.ButtonNC()
        Me.HistogramLabel30 = New GALVITRO2.LabelNC()
        Me.HistogramHeadingLine31 = New GALVITRO2.HeadingLine()
        Me.HistogramButton32 = New GALVITRO2.ButtonNC()
        Me.HistogramButton33 = New GALVITRO2.ButtonNC()
        Me.HistogramListBox34 = New GALVITRO2.ListBoxNC()
        Me.HistogramLabel35 = New GALVITRO2.LabelNC()
        Me.HistogramTabPage36 = New System.Windows.Forms.TabPage()
        Me.HistogramPanelLabelTop37 = New GALVITRO2.PanelLabelTop()
        Me.HistogramPanel38 = New GALVITRO2.PanelNC()
        Me.HistogramHeadingUnderline39 = New GALVITRO2.HeadingUnderline()
        Me.HistogramButton40 = New GALVITRO2.ButtonNC()
        Me.HistogramPanel41 = New GALVITRO2.PanelNC()
        Me.HistogramCheckBox42 = New GALVITRO2.CheckBoxNC()
        Me.HistogramHeadingUnderline43 = New GALVITRO2.HeadingUnderline()
        Me.HistogramCheckBox44 = New GALVITRO2.CheckBoxNC()
        Me.HistogramComboBox45 = New GALVITRO2.ComboBoxNC()
        Me.HistogramLabel46 = New GALVITRO2.LabelNC()
        Me.HistogramComboBox47 = New GALVITRO2.ComboBoxNC()
        Me.HistogramLabel48 = New GALVITRO2.LabelNC()
        Me.HistogramLabel49 = New GALVITRO2.LabelNC()
        Me.HistogramComboBox50 = New GALVITRO2.ComboBoxNC()
        Me.HistogramComboBox51 = New GALVITRO2.ComboBoxNC()
        Me.HistogramLabel52 = New GALVITRO2.LabelNC()
        Me.HistogramPanel53 = New GALVITRO2.PanelNC()
        Me.HistogramLabel54 = New GALVITRO2.LabelNC()
        Me.HistogramSpinBox55 = New GALVITRO2.SpinBoxNC()
        Me.HistogramSpinBox56 = New GALVITRO2.SpinBoxNC()
        Me.HistogramHeadingUnderline57 = New GALVITRO2.HeadingUnderline()
        Me.HistogramLabel58 = New GALVITRO2.LabelNC()
        Me.HistogramTabPage59 = New System.Windows.Forms.TabPage()
        Me.HistogramPanelLabelTop60 = New GALVITRO2.PanelLabelTop()
        Me.HistogramTabPage61 = New System.Windows.Forms.TabPage()
        Me.HistogramPanelLabelTop62 = New GALVITRO2.PanelLabelTop()
        Me.HistogramSplitContainer63 = New System.Windows.Forms.SplitContainer()
        Me.HistogramPanelBlueBorder64 = New GALVITRO2.PanelBlueBorder()
        Me.HistogramPanel65 = New GALVITRO2.PanelNC()
        Me.HistogramPanelBlueBorder66 = New GALVITRO2.PanelBlueBorder()
        Me.HistogramPanel67 = New GALVITRO2.PanelNC()
        Me.HistogramPictureBox68 = New GALVITRO2.PictureBoxNC()
        Me.HistogramPanel69 = New GALVITRO2.PanelNC()
        Me.HistogramCheckBox70 = New GALVITRO2.CheckBoxNC()
        Me.HistogramPanelBlueBorder71 = New GALVITRO2.PanelBlueBorder()
        Me.HistogramPanel72 = New GALVITRO2.PanelNC()
        Me.HistogramPanelCurved73 = New GALVITRO2.PanelCurvedNC()
        Me.HistogramTableLayoutPanel74 = New System.Windows.Forms.TableLayoutPanel()
        Me.HistogramButtonOrange75 = New GALVITRO2.ButtonOrange()
        Me.Label01 = New GALVITRO2.LabelNC()
        Me.Button02 = New GALVITRO2.ButtonNC()
        Me.ComboBox03 = New GALVITRO2.ComboBoxNC()
        Me.Button04 = New GALVITRO2.ButtonNC()
        Me.HeadingUnderline05 = New GALVITRO2.HeadingUnderline()
        Me.CheckBox06 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox07 = New GALVITRO2.CheckBoxNC()
        Me.Panel08 = New GALVITRO2.PanelNC()
        Me.Button09 = New GALVITRO2.ButtonNC()
        Me.Panel102 = New GALVITRO2.PanelNC()
        Me.ComboBox112 = New GALVITRO2.ComboBoxNC()
        Me.Label12 = New GALVITRO2.LabelNC()
        Me.ComboBox13 = New GALVITRO2.ComboBoxNC()
        Me.Label14 = New GALVITRO2.LabelNC()
        Me.HeadingUnderline15 = New GALVITRO2.HeadingUnderline()
        Me.Label16 = New GALVITRO2.LabelNC()
        Me.CheckBox17 = New GALVITRO2.CheckBoxNC()
        Me.Panel182 = New GALVITRO2.PanelNC()
        Me.Label19 = New GALVITRO2.LabelNC()
        Me.SplitButton20 = New GALVITRO2.SplitButton()
        Me.ComboBox21 = New GALVITRO2.ComboBoxNC()
        Me.Panel22 = New GALVITRO2.PanelNC()
        Me.ComboBox23 = New GALVITRO2.ComboBoxNC()
        Me.SplitButton24 = New GALVITRO2.SplitButton()
        Me.Label25 = New GALVITRO2.LabelNC()
        Me.CheckBox26 = New GALVITRO2.CheckBoxNC()
        Me.Panel27 = New GALVITRO2.PanelNC()
        Me.Panel28 = New GALVITRO2.PanelNC()
        Me.Button29 = New GALVITRO2.ButtonNC()
        Me.ComboBox30 = New GALVITRO2.ComboBoxNC()
        Me.Button31 = New GALVITRO2.ButtonNC()
        Me.HeadingUnderline322 = New GALVITRO2.HeadingUnderline()
        Me.Panel33 = New GALVITRO2.PanelNC()
        Me.Button34 = New GALVITRO2.ButtonNC()
        Me.ComboBox35 = New GALVITRO2.ComboBoxNC()
        Me.Button36 = New GALVITRO2.ButtonNC()
        Me.CheckBox37 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox38 = New GALVITRO2.CheckBoxNC()
        Me.Panel39 = New GALVITRO2.PanelNC()
        Me.ComboBox40 = New GALVITRO2.ComboBoxNC()
        Me.Label41 = New GALVITRO2.LabelNC()
        Me.HeadingUnderline42 = New GALVITRO2.HeadingUnderline()
        Me.Panel43 = New GALVITRO2.PanelNC()
        Me.ComboBox44 = New GALVITRO2.ComboBoxNC()
        Me.Label45 = New GALVITRO2.LabelNC()
        Me.Button46 = New GALVITRO2.ButtonNC()
        Me.HeadingUnderline47 = New GALVITRO2.HeadingUnderline()
        Me.Label48 = New GALVITRO2.LabelNC()
        Me.Label49 = New GALVITRO2.LabelNC()
        Me.TabPage50 = New System.Windows.Forms.TabPage()
        Me.PanelLabelTop51 = New GALVITRO2.PanelLabelTop()
        Me.Panel52 = New GALVITRO2.PanelNC()
        Me.Panel53 = New GALVITRO2.PanelNC()
        Me.SplitButton54 = New GALVITRO2.SplitButton()
        Me.ComboBox55 = New GALVITRO2.ComboBoxNC()
        Me.HeadingUnderline56 = New GALVITRO2.HeadingUnderline()
        Me.CheckBox57 = New GALVITRO2.CheckBoxNC()
        Me.Panel58 = New GALVITRO2.PanelNC()
        Me.SplitButton59 = New GALVITRO2.SplitButton()
        Me.ComboBox60 = New GALVITRO2.ComboBoxNC()
        Me.CheckBox61 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox62 = New GALVITRO2.CheckBoxNC()
        Me.Panel63 = New GALVITRO2.PanelNC()
        Me.SplitButton64 = New GALVITRO2.SplitButton()
        Me.CheckBox65 = New GALVITRO2.CheckBoxNC()
        Me.Panel66 = New GALVITRO2.PanelNC()
        Me.SplitButton67 = New GALVITRO2.SplitButton()
        Me.Panel68 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline69 = New GALVITRO2.HeadingUnderline()
        Me.CheckBox70 = New GALVITRO2.CheckBoxNC()
        Me.Panel71 = New GALVITRO2.PanelNC()
        Me.SplitButton72 = New GALVITRO2.SplitButton()
        Me.ComboBox73 = New GALVITRO2.ComboBoxNC()
        Me.Panel74 = New GALVITRO2.PanelNC()
        Me.SplitButton75 = New GALVITRO2.SplitButton()
        Me.Panel76 = New GALVITRO2.PanelNC()
        Me.SplitButton77 = New GALVITRO2.SplitButton()
        Me.ComboBox78 = New GALVITRO2.ComboBoxNC()
        Me.CheckBox79 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox80 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox81 = New GALVITRO2.CheckBoxNC()
        Me.FileSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.OpenMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainPanel = New GALVITRO2.PanelNC()
        Me.ActionButton = New GALVITRO2.ButtonOrange()
        Me.BottomPanel2 = New GALVITRO2.PanelNC()
        Me.RichTextBox_Notes = New System.Windows.Forms.RichTextBox()
        Me.ShapeHolder = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.OutlineShape = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.PanelNc1 = New GALVITRO2.PanelNC()
        Me.SplitButton12 = New GALVITRO2.SplitButton()
        Me.TabSection1 = New System.Windows.Forms.TabPage()
        Me.PanelLabelTop12 = New GALVITRO2.PanelLabelTop()
        Me.ButtonNc1 = New GALVITRO2.ButtonNC()
        Me.TabControlNc1 = New GALVITRO2.TabControlNC()
        Me.TabSection2 = New System.Windows.Forms.TabPage()
        Me.PanelNc2 = New GALVITRO2.PanelNC()
        Me.LabelNc1 = New GALVITRO2.LabelNC()
        Me.SplitButton22 = New GALVITRO2.SplitButton()
        Me.LabelNc2 = New GALVITRO2.LabelNC()
        Me.SplitButton3 = New GALVITRO2.SplitButton()
        Me.LabelNc3 = New GALVITRO2.LabelNC()
        Me.LabelNc4 = New GALVITRO2.LabelNC()
        Me.SplitButton4 = New GALVITRO2.SplitButton()
        Me.LabelNc5 = New GALVITRO2.LabelNC()
        Me.LabelNc6 = New GALVITRO2.LabelNC()
        Me.LabelNc7 = New GALVITRO2.LabelNC()
        Me.SplitButton5 = New GALVITRO2.SplitButton()
        Me.SplitButton6 = New GALVITRO2.SplitButton()
        Me.LabelNc8 = New GALVITRO2.LabelNC()
        Me.LabelNc9 = New GALVITRO2.LabelNC()
        Me.SplitButton7 = New GALVITRO2.SplitButton()
        Me.LabelNc10 = New GALVITRO2.LabelNC()
        Me.SplitButton8 = New GALVITRO2.SplitButton()
        Me.SplitButton9 = New GALVITRO2.SplitButton()
        Me.SplitButton10 = New GALVITRO2.SplitButton()
        Me.SplitButton11 = New GALVITRO2.SplitButton()
        Me.SplitButton122 = New GALVITRO2.SplitButton()
        Me.LabelNc11 = New GALVITRO2.LabelNC()
        Me.SplitButton13 = New GALVITRO2.SplitButton()
        Me.LabelNc12 = New GALVITRO2.LabelNC()
        Me.SplitButton14 = New GALVITRO2.SplitButton()
        Me.LabelNc13 = New GALVITRO2.LabelNC()
        Me.SplitButton15 = New GALVITRO2.SplitButton()
        Me.LabelNc14 = New GALVITRO2.LabelNC()
        Me.SplitButton16 = New GALVITRO2.SplitButton()
        Me.SplitButton17 = New GALVITRO2.SplitButton()
        Me.LabelNc15 = New GALVITRO2.LabelNC()
        Me.LabelNc16 = New GALVITRO2.LabelNC()
        Me.LabelNc17 = New GALVITRO2.LabelNC()
        Me.SplitButton18 = New GALVITRO2.SplitButton()
        Me.SplitButton19 = New GALVITRO2.SplitButton()
        Me.LabelNc18 = New GALVITRO2.LabelNC()
        Me.SplitButton202 = New GALVITRO2.SplitButton()
        Me.SplitButton21 = New GALVITRO2.SplitButton()
        Me.LabelNc19 = New GALVITRO2.LabelNC()
        Me.LabelNc20 = New GALVITRO2.LabelNC()
        Me.LabelNc21 = New GALVITRO2.LabelNC()
        Me.TabSection3 = New System.Windows.Forms.TabPage()
        Me.PanelNc3 = New GALVITRO2.PanelNC()
        Me.LabelNc22 = New GALVITRO2.LabelNC()
        Me.LabelNc23 = New GALVITRO2.LabelNC()
        Me.LabelNc24 = New GALVITRO2.LabelNC()
        Me.LabelNc25 = New GALVITRO2.LabelNC()
        Me.LabelNc26 = New GALVITRO2.LabelNC()
        Me.LabelNc27 = New GALVITRO2.LabelNC()
        Me.LabelNc28 = New GALVITRO2.LabelNC()
        Me.LabelNc29 = New GALVITRO2.LabelNC()
        Me.LabelNc30 = New GALVITRO2.LabelNC()
        Me.SplitButton222 = New GALVITRO2.SplitButton()
        Me.LabelNc31 = New GALVITRO2.LabelNC()
        Me.LabelNc32 = New GALVITRO2.LabelNC()
        Me.LabelNc33 = New GALVITRO2.LabelNC()
        Me.SplitButton23 = New GALVITRO2.SplitButton()
        Me.SplitButton242 = New GALVITRO2.SplitButton()
        Me.LabelNc34 = New GALVITRO2.LabelNC()
        Me.SplitButton25 = New GALVITRO2.SplitButton()
        Me.LabelNc35 = New GALVITRO2.LabelNC()
        Me.SplitButton26 = New GALVITRO2.SplitButton()
        Me.LabelNc36 = New GALVITRO2.LabelNC()
        Me.SplitButton27 = New GALVITRO2.SplitButton()
        Me.SplitButton28 = New GALVITRO2.SplitButton()
        Me.LabelNc37 = New GALVITRO2.LabelNC()
        Me.SplitButton29 = New GALVITRO2.SplitButton()
        Me.SplitButton30 = New GALVITRO2.SplitButton()
        Me.SplitButton31 = New GALVITRO2.SplitButton()
        Me.LabelNc38 = New GALVITRO2.LabelNC()
        Me.SplitButton32 = New GALVITRO2.SplitButton()
        Me.SplitButton33 = New GALVITRO2.SplitButton()
        Me.SplitButton34 = New GALVITRO2.SplitButton()
        Me.LabelNc39 = New GALVITRO2.LabelNC()
        Me.SplitButton110 = New GALVITRO2.SplitButton()
        Me.LabelNc212 = New GALVITRO2.LabelNC()
        Me.LabelNc311 = New GALVITRO2.LabelNC()
        Me.SplitButton42 = New GALVITRO2.SplitButton()
        Me.SplitButton52 = New GALVITRO2.SplitButton()
        Me.SplitButton62 = New GALVITRO2.SplitButton()
        Me.SplitButton73 = New GALVITRO2.SplitButton()
        Me.SplitButton82 = New GALVITRO2.SplitButton()
        Me.SplitButton92 = New GALVITRO2.SplitButton()
        Me.LabelNc102 = New GALVITRO2.LabelNC()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.PanelNc12 = New GALVITRO2.PanelNC()
        Me.LabelNc132 = New GALVITRO2.LabelNC()
        Me.LabelNc142 = New GALVITRO2.LabelNC()
        Me.LabelNc152 = New GALVITRO2.LabelNC()
        Me.LabelNc162 = New GALVITRO2.LabelNC()
        Me.SplitButton172 = New GALVITRO2.SplitButton()
        Me.LabelNc182 = New GALVITRO2.LabelNC()
        Me.LabelNc192 = New GALVITRO2.LabelNC()
        Me.LabelNc202 = New GALVITRO2.LabelNC()
        Me.SplitButton212 = New GALVITRO2.SplitButton()
        Me.LabelNc222 = New GALVITRO2.LabelNC()
        Me.LabelNc232 = New GALVITRO2.LabelNC()
        Me.SplitButton243 = New GALVITRO2.SplitButton()
        Me.SplitButton252 = New GALVITRO2.SplitButton()
        Me.SplitButton263 = New GALVITRO2.SplitButton()
        Me.LabelNc272 = New GALVITRO2.LabelNC()
        Me.LabelNc282 = New GALVITRO2.LabelNC()
        Me.SplitButton292 = New GALVITRO2.SplitButton()
        Me.SplitButton302 = New GALVITRO2.SplitButton()
        Me.LabelNc313 = New GALVITRO2.LabelNC()
        Me.SplitButton325 = New GALVITRO2.SplitButton()
        Me.LabelNc332 = New GALVITRO2.LabelNC()
        Me.SplitButton343 = New GALVITRO2.SplitButton()
        Me.LabelNc354 = New GALVITRO2.LabelNC()
        Me.LabelNc363 = New GALVITRO2.LabelNC()
        Me.LabelNc372 = New GALVITRO2.LabelNC()
        Me.SplitButton38 = New GALVITRO2.SplitButton()
        Me.SplitButton39 = New GALVITRO2.SplitButton()
        Me.LabelNc40 = New GALVITRO2.LabelNC()
        Me.LabelNc41 = New GALVITRO2.LabelNC()
        Me.SplitButton422 = New GALVITRO2.SplitButton()
        Me.SplitButton43 = New GALVITRO2.SplitButton()
        Me.SplitButton44 = New GALVITRO2.SplitButton()
        Me.SplitButton45 = New GALVITRO2.SplitButton()
        Me.LabelNc46 = New GALVITRO2.LabelNC()
        Me.SplitButton47 = New GALVITRO2.SplitButton()
        Me.LabelNc48 = New GALVITRO2.LabelNC()
        Me.SplitButton49 = New GALVITRO2.SplitButton()
        Me.LabelNc50 = New GALVITRO2.LabelNC()
        Me.SplitButton51 = New GALVITRO2.SplitButton()
        Me.SplitButton522 = New GALVITRO2.SplitButton()
        Me.SplitButton53 = New GALVITRO2.SplitButton()
        Me.TabPage54 = New System.Windows.Forms.TabPage()
        Me.PanelNc55 = New GALVITRO2.PanelNC()
        Me.LabelNc56 = New GALVITRO2.LabelNC()
        Me.SplitButton57 = New GALVITRO2.SplitButton()
        Me.LabelNc58 = New GALVITRO2.LabelNC()
        Me.LabelNc59 = New GALVITRO2.LabelNC()
        Me.SplitButton60 = New GALVITRO2.SplitButton()
        Me.SplitButton61 = New GALVITRO2.SplitButton()
        Me.SplitButton622 = New GALVITRO2.SplitButton()
        Me.LabelNc63 = New GALVITRO2.LabelNC()
        Me.LabelNc64 = New GALVITRO2.LabelNC()
        Me.SplitButton65 = New GALVITRO2.SplitButton()
        Me.SplitButton66 = New GALVITRO2.SplitButton()
        Me.LabelNc67 = New GALVITRO2.LabelNC()
        Me.LabelNc68 = New GALVITRO2.LabelNC()
        Me.LabelNc69 = New GALVITRO2.LabelNC()
        Me.LabelNc70 = New GALVITRO2.LabelNC()
        Me.SplitButton71 = New GALVITRO2.SplitButton()
        Me.LabelNc72 = New GALVITRO2.LabelNC()
        Me.LabelNc73 = New GALVITRO2.LabelNC()
        Me.LabelNc74 = New GALVITRO2.LabelNC()
        Me.SplitButton752 = New GALVITRO2.SplitButton()
        Me.LabelNc76 = New GALVITRO2.LabelNC()
        Me.LabelNc77 = New GALVITRO2.LabelNC()
        Me.LabelNc78 = New GALVITRO2.LabelNC()
        Me.LabelNc79 = New GALVITRO2.LabelNC()
        Me.SplitButton80 = New GALVITRO2.SplitButton()
        Me.LabelNc81 = New GALVITRO2.LabelNC()
        Me.LabelNc82 = New GALVITRO2.LabelNC()
        Me.SplitButton112 = New GALVITRO2.SplitButton()
        Me.Label13 = New GALVITRO2.LabelNC()
        Me.SplitButton210 = New GALVITRO2.SplitButton()
        Me.Label22 = New GALVITRO2.LabelNC()
        Me.SplitButton35 = New GALVITRO2.SplitButton()
        Me.Label32 = New GALVITRO2.LabelNC()
        Me.SplitButton46 = New GALVITRO2.SplitButton()
        Me.SplitButton55 = New GALVITRO2.SplitButton()
        Me.SplitButton63 = New GALVITRO2.SplitButton()
        Me.SplitButton74 = New GALVITRO2.SplitButton()
        Me.SplitButton83 = New GALVITRO2.SplitButton()
        Me.SplitButton93 = New GALVITRO2.SplitButton()
        Me.SplitButton102 = New GALVITRO2.SplitButton()
        Me.SplitButton113 = New GALVITRO2.SplitButton()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.Panel110 = New GALVITRO2.PanelNC()
        Me.Label42 = New GALVITRO2.LabelNC()
        Me.SplitButton123 = New GALVITRO2.SplitButton()
        Me.SplitButton132 = New GALVITRO2.SplitButton()
        Me.SplitButton142 = New GALVITRO2.SplitButton()
        Me.SplitButton152 = New GALVITRO2.SplitButton()
        Me.Label52 = New GALVITRO2.LabelNC()
        Me.SplitButton162 = New GALVITRO2.SplitButton()
        Me.Label62 = New GALVITRO2.LabelNC()
        Me.SplitButton173 = New GALVITRO2.SplitButton()
        Me.SplitButton183 = New GALVITRO2.SplitButton()
        Me.SplitButton192 = New GALVITRO2.SplitButton()
        Me.Label72 = New GALVITRO2.LabelNC()
        Me.SplitButton203 = New GALVITRO2.SplitButton()
        Me.Label82 = New GALVITRO2.LabelNC()
        Me.SplitButton213 = New GALVITRO2.SplitButton()
        Me.SplitButton223 = New GALVITRO2.SplitButton()
        Me.SplitButton232 = New GALVITRO2.SplitButton()
        Me.SplitButton244 = New GALVITRO2.SplitButton()
        Me.SplitButton254 = New GALVITRO2.SplitButton()
        Me.Label92 = New GALVITRO2.LabelNC()
        Me.Label102 = New GALVITRO2.LabelNC()
        Me.SplitButton264 = New GALVITRO2.SplitButton()
        Me.Label112 = New GALVITRO2.LabelNC()
        Me.Label122 = New GALVITRO2.LabelNC()
        Me.SplitButton272 = New GALVITRO2.SplitButton()
        Me.Label132 = New GALVITRO2.LabelNC()
        Me.Label142 = New GALVITRO2.LabelNC()
        Me.SplitButton282 = New GALVITRO2.SplitButton()
        Me.SplitButton293 = New GALVITRO2.SplitButton()
        Me.SplitButton303 = New GALVITRO2.SplitButton()
        Me.SplitButton312 = New GALVITRO2.SplitButton()
        Me.Label15 = New GALVITRO2.LabelNC()
        Me.Label162 = New GALVITRO2.LabelNC()
        Me.Label17 = New GALVITRO2.LabelNC()
        Me.Label18 = New GALVITRO2.LabelNC()
        Me.Label192 = New GALVITRO2.LabelNC()
        Me.Label20 = New GALVITRO2.LabelNC()
        Me.Label21 = New GALVITRO2.LabelNC()
        Me.Label222 = New GALVITRO2.LabelNC()
        Me.Label23 = New GALVITRO2.LabelNC()
        Me.Label24 = New GALVITRO2.LabelNC()
        Me.Panel23 = New GALVITRO2.PanelNC()
        Me.HeadingLine1 = New GALVITRO2.HeadingLine()
        Me.CheckBox13 = New GALVITRO2.CheckBoxNC()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.PanelLabelTop13 = New GALVITRO2.PanelLabelTop()
        Me.TabControl1 = New GALVITRO2.TabControlNC()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Panel32 = New GALVITRO2.PanelNC()
        Me.Panel42 = New GALVITRO2.PanelNC()
        Me.SplitButton327 = New GALVITRO2.SplitButton()
        Me.Label252 = New GALVITRO2.LabelNC()
        Me.SpinBox1 = New GALVITRO2.SpinBoxNC()
        Me.HeadingUnderline1 = New GALVITRO2.HeadingUnderline()
        Me.CheckBox22 = New GALVITRO2.CheckBoxNC()
        Me.Panel54 = New GALVITRO2.PanelNC()
        Me.SplitButton335 = New GALVITRO2.SplitButton()
        Me.CheckBox32 = New GALVITRO2.CheckBoxNC()
        Me.Panel62 = New GALVITRO2.PanelNC()
        Me.Panel72 = New GALVITRO2.PanelNC()
        Me.Button110 = New GALVITRO2.ButtonNC()
        Me.ComboBox12 = New GALVITRO2.ComboBoxNC()
        Me.Button22 = New GALVITRO2.ButtonNC()
        Me.CheckBox42 = New GALVITRO2.CheckBoxNC()
        Me.Panel82 = New GALVITRO2.PanelNC()
        Me.Button32 = New GALVITRO2.ButtonNC()
        Me.ComboBox14 = New GALVITRO2.ComboBoxNC()
        Me.Button23 = New GALVITRO2.ButtonNC()
        Me.CheckBox33 = New GALVITRO2.CheckBoxNC()
        Me.Heading42 = New GALVITRO2.HeadingUnderline()
        Me.Panel55 = New GALVITRO2.PanelNC()
        Me.Label63 = New GALVITRO2.LabelNC()
        Me.SpinBox7 = New GALVITRO2.SpinBoxNC()
        Me.CheckBox82 = New GALVITRO2.CheckBoxNC()
        Me.Label93 = New GALVITRO2.LabelNC()
        Me.Heading10 = New GALVITRO2.HeadingUnderline()
        Me.Panel112 = New GALVITRO2.PanelNC()
        Me.RadioButton12 = New GALVITRO2.RadioButtonNC()
        Me.RadioButton13 = New GALVITRO2.RadioButtonNC()
        Me.RadioButton14 = New GALVITRO2.RadioButtonNC()
        Me.RadioButton15 = New GALVITRO2.RadioButtonNC()
        Me.RadioButton16 = New GALVITRO2.RadioButtonNC()
        Me.RadioButton17 = New GALVITRO2.RadioButtonNC()
        Me.RadioButton18 = New GALVITRO2.RadioButtonNC()
        Me.RadioButton19 = New GALVITRO2.RadioButtonNC()
        Me.RadioButton20 = New GALVITRO2.RadioButtonNC()
        Me.RadioButton21 = New GALVITRO2.RadioButtonNC()
        Me.RadioButton22 = New GALVITRO2.RadioButtonNC()
        Me.RadioButton23 = New GALVITRO2.RadioButtonNC()
        Me.RadioButton24 = New GALVITRO2.RadioButtonNC()
        Me.RadioButton25 = New GALVITRO2.RadioButtonNC()
        Me.RadioButton26 = New GALVITRO2.RadioButtonNC()
        Me.RadioButton27 = New GALVITRO2.RadioButtonNC()
        Me.RadioButton28 = New GALVITRO2.RadioButtonNC()
        Me.RadioButton29 = New GALVITRO2.RadioButtonNC()
        Me.RadioButton30 = New GALVITRO2.RadioButtonNC()
        Me.RadioButton31 = New GALVITRO2.RadioButtonNC()
        Me.RadioButton32 = New GALVITRO2.RadioButtonNC()
        Me.RadioButton33 = New GALVITRO2.RadioButtonNC()
        Me.RadioButton34 = New GALVITRO2.RadioButtonNC()
        Me.RadioButton35 = New GALVITRO2.RadioButtonNC()
        Me.RadioButton36 = New GALVITRO2.RadioButtonNC()
        Me.SpinBox37 = New GALVITRO2.SpinBoxNC()
        Me.Label38 = New GALVITRO2.LabelNC()
        Me.Label39 = New GALVITRO2.LabelNC()
        Me.SpinBox40 = New GALVITRO2.SpinBoxNC()
        Me.Label412 = New GALVITRO2.LabelNC()
        Me.Label422 = New GALVITRO2.LabelNC()
        Me.SpinBox43 = New GALVITRO2.SpinBoxNC()
        Me.SpinBox44 = New GALVITRO2.SpinBoxNC()
        Me.SpinBox45 = New GALVITRO2.SpinBoxNC()
        Me.Label46 = New GALVITRO2.LabelNC()
        Me.TabPage47 = New System.Windows.Forms.TabPage()
        Me.Panel48 = New GALVITRO2.PanelNC()
        Me.Button49 = New GALVITRO2.ButtonNC()
        Me.Button50 = New GALVITRO2.ButtonNC()
        Me.ComboBox51 = New GALVITRO2.ComboBoxNC()
        Me.Label522 = New GALVITRO2.LabelNC()
        Me.ListBox53 = New GALVITRO2.ListBoxNC()
        Me.Label54 = New GALVITRO2.LabelNC()
        Me.Heading55 = New GALVITRO2.HeadingUnderline()
        Me.Panel56 = New GALVITRO2.PanelNC()
        Me.Label57 = New GALVITRO2.LabelNC()
        Me.SpinBox58 = New GALVITRO2.SpinBoxNC()
        Me.ComboBox59 = New GALVITRO2.ComboBoxNC()
        Me.Heading60 = New GALVITRO2.HeadingUnderline()
        Me.Label61 = New GALVITRO2.LabelNC()
        Me.Label622 = New GALVITRO2.LabelNC()
        Me.Label632 = New GALVITRO2.LabelNC()
        Me.SpinBox64 = New GALVITRO2.SpinBoxNC()
        Me.Panel65 = New GALVITRO2.PanelNC()
        Me.Label66 = New GALVITRO2.LabelNC()
        Me.Label67 = New GALVITRO2.LabelNC()
        Me.Label68 = New GALVITRO2.LabelNC()
        Me.Label69 = New GALVITRO2.LabelNC()
        Me.Label70 = New GALVITRO2.LabelNC()
        Me.SpinBox71 = New GALVITRO2.SpinBoxNC()
        Me.SpinBox72 = New GALVITRO2.SpinBoxNC()
        Me.SpinBox73 = New GALVITRO2.SpinBoxNC()
        Me.SpinBox74 = New GALVITRO2.SpinBoxNC()
        Me.SpinBox75 = New GALVITRO2.SpinBoxNC()
        Me.SpinBox76 = New GALVITRO2.SpinBoxNC()
        Me.Label77 = New GALVITRO2.LabelNC()
        Me.Label78 = New GALVITRO2.LabelNC()
        Me.SpinBox79 = New GALVITRO2.SpinBoxNC()
        Me.Label80 = New GALVITRO2.LabelNC()
        Me.Heading81 = New GALVITRO2.HeadingUnderline()
        Me.Panel01 = New GALVITRO2.PanelNC()
        Me.Label012 = New GALVITRO2.LabelNC()
        Me.ComboBox01 = New GALVITRO2.ComboBoxNC()
        Me.ComboBox02 = New GALVITRO2.ComboBoxNC()
        Me.Heading01 = New GALVITRO2.HeadingUnderline()
        Me.Label02 = New GALVITRO2.LabelNC()
        Me.TabPage01 = New System.Windows.Forms.TabPage()
        Me.Panel02 = New GALVITRO2.PanelNC()
        Me.Panel03 = New GALVITRO2.PanelNC()
        Me.Panel04 = New GALVITRO2.PanelNC()
        Me.Button01 = New GALVITRO2.ButtonNC()
        Me.Button022 = New GALVITRO2.ButtonNC()
        Me.Panel05 = New GALVITRO2.PanelNC()
        Me.Panel06 = New GALVITRO2.PanelNC()
        Me.Button03 = New GALVITRO2.ButtonNC()
        Me.Button042 = New GALVITRO2.ButtonNC()
        Me.TextBox01 = New GALVITRO2.TextBoxNC()
        Me.CheckBox01 = New GALVITRO2.CheckBoxNC()
        Me.Panel07 = New GALVITRO2.PanelNC()
        Me.SpinBox01 = New GALVITRO2.SpinBoxNC()
        Me.CheckBox02 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox03 = New GALVITRO2.CheckBoxNC()
        Me.Panel082 = New GALVITRO2.PanelNC()
        Me.SpinBox02 = New GALVITRO2.SpinBoxNC()
        Me.Label03 = New GALVITRO2.LabelNC()
        Me.CheckBox04 = New GALVITRO2.CheckBoxNC()
        Me.Panel09 = New GALVITRO2.PanelNC()
        Me.Button05 = New GALVITRO2.ButtonNC()
        Me.Panel103 = New GALVITRO2.PanelNC()
        Me.Button06 = New GALVITRO2.ButtonNC()
        Me.Panel113 = New GALVITRO2.PanelNC()
        Me.TextBox02 = New GALVITRO2.TextBoxNC()
        Me.CheckBox05 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox062 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox072 = New GALVITRO2.CheckBoxNC()
        Me.Heading02 = New GALVITRO2.HeadingUnderline()
        Me.CheckedList01 = New System.Windows.Forms.CheckedListBox()
        Me.Panel122 = New GALVITRO2.PanelNC()
        Me.Label04 = New GALVITRO2.LabelNC()
        Me.ComboBox032 = New GALVITRO2.ComboBoxNC()
        Me.Label05 = New GALVITRO2.LabelNC()
        Me.Label06 = New GALVITRO2.LabelNC()
        Me.SpinBox03 = New GALVITRO2.SpinBoxNC()
        Me.ComboBox04 = New GALVITRO2.ComboBoxNC()
        Me.Label07 = New GALVITRO2.LabelNC()
        Me.Heading03 = New GALVITRO2.HeadingUnderline()
        Me.Panel132 = New GALVITRO2.PanelNC()
        Me.Panel142 = New GALVITRO2.PanelNC()
        Me.Label08 = New GALVITRO2.LabelNC()
        Me.ComboBox05 = New GALVITRO2.ComboBoxNC()
        Me.Label09 = New GALVITRO2.LabelNC()
        Me.ComboBox06 = New GALVITRO2.ComboBoxNC()
        Me.Button07 = New GALVITRO2.ButtonNC()
        Me.Button08 = New GALVITRO2.ButtonNC()
        Me.CheckBox08 = New GALVITRO2.CheckBoxNC()
        Me.Heading04 = New GALVITRO2.HeadingUnderline()
        Me.TabPage02 = New System.Windows.Forms.TabPage()
        Me.Panel152 = New GALVITRO2.PanelNC()
        Me.Panel162 = New GALVITRO2.PanelNC()
        Me.Panel172 = New GALVITRO2.PanelNC()
        Me.Panel183 = New GALVITRO2.PanelNC()
        Me.ComboBox07 = New GALVITRO2.ComboBoxNC()
        Me.Label103 = New GALVITRO2.LabelNC()
        Me.TextBox03 = New GALVITRO2.TextBoxNC()
        Me.Label113 = New GALVITRO2.LabelNC()
        Me.ComboBox08 = New GALVITRO2.ComboBoxNC()
        Me.Label123 = New GALVITRO2.LabelNC()
        Me.CheckBox09 = New GALVITRO2.CheckBoxNC()
        Me.CheckedList02 = New System.Windows.Forms.CheckedListBox()
        Me.Panel192 = New GALVITRO2.PanelNC()
        Me.Panel20 = New GALVITRO2.PanelNC()
        Me.Button092 = New GALVITRO2.ButtonNC()
        Me.Button102 = New GALVITRO2.ButtonNC()
        Me.TextBox04 = New GALVITRO2.TextBoxNC()
        Me.CheckBox102 = New GALVITRO2.CheckBoxNC()
        Me.Panel21 = New GALVITRO2.PanelNC()
        Me.SpinBox04 = New GALVITRO2.SpinBoxNC()
        Me.CheckBox112 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox122 = New GALVITRO2.CheckBoxNC()
        Me.Panel222 = New GALVITRO2.PanelNC()
        Me.SpinBox05 = New GALVITRO2.SpinBoxNC()
        Me.Panel012 = New GALVITRO2.PanelNC()
        Me.Spin01 = New GALVITRO2.SpinBoxNC()
        Me.Panel022 = New GALVITRO2.PanelNC()
        Me.Button012 = New GALVITRO2.ButtonNC()
        Me.Panel032 = New GALVITRO2.PanelNC()
        Me.Button023 = New GALVITRO2.ButtonNC()
        Me.Combo01 = New GALVITRO2.ComboBoxNC()
        Me.Label013 = New GALVITRO2.LabelNC()
        Me.Check01 = New GALVITRO2.CheckBoxNC()
        Me.Check02 = New GALVITRO2.CheckBoxNC()
        Me.Check03 = New GALVITRO2.CheckBoxNC()
        Me.Check04 = New GALVITRO2.CheckBoxNC()
        Me.Heading012 = New GALVITRO2.HeadingUnderline()
        Me.Panel042 = New GALVITRO2.PanelNC()
        Me.Panel052 = New GALVITRO2.PanelNC()
        Me.Spin02 = New GALVITRO2.SpinBoxNC()
        Me.Label022 = New GALVITRO2.LabelNC()
        Me.Spin03 = New GALVITRO2.SpinBoxNC()
        Me.Label032 = New GALVITRO2.LabelNC()
        Me.Label042 = New GALVITRO2.LabelNC()
        Me.Combo02 = New GALVITRO2.ComboBoxNC()
        Me.Heading022 = New GALVITRO2.HeadingUnderline()
        Me.Panel062 = New GALVITRO2.PanelNC()
        Me.Label052 = New GALVITRO2.LabelNC()
        Me.Combo03 = New GALVITRO2.ComboBoxNC()
        Me.Button032 = New GALVITRO2.ButtonNC()
        Me.Button043 = New GALVITRO2.ButtonNC()
        Me.Heading032 = New GALVITRO2.HeadingUnderline()
        Me.Page01 = New System.Windows.Forms.TabPage()
        Me.Panel072 = New GALVITRO2.PanelNC()
        Me.Panel083 = New GALVITRO2.PanelNC()
        Me.ItemList = New System.Windows.Forms.CheckedListBox()
        Me.Panel092 = New GALVITRO2.PanelNC()
        Me.Panel104 = New GALVITRO2.PanelNC()
        Me.Button052 = New GALVITRO2.ButtonNC()
        Me.Button062 = New GALVITRO2.ButtonNC()
        Me.Text01 = New GALVITRO2.TextBoxNC()
        Me.Check05 = New GALVITRO2.CheckBoxNC()
        Me.Panel114 = New GALVITRO2.PanelNC()
        Me.Spin04 = New GALVITRO2.SpinBoxNC()
        Me.Check06 = New GALVITRO2.CheckBoxNC()
        Me.Check07 = New GALVITRO2.CheckBoxNC()
        Me.Text02 = New GALVITRO2.TextBoxNC()
        Me.Panel123 = New GALVITRO2.PanelNC()
        Me.Spin05 = New GALVITRO2.SpinBoxNC()
        Me.Panel133 = New GALVITRO2.PanelNC()
        Me.Spin06 = New GALVITRO2.SpinBoxNC()
        Me.Panel143 = New GALVITRO2.PanelNC()
        Me.Button072 = New GALVITRO2.ButtonNC()
        Me.Panel153 = New GALVITRO2.PanelNC()
        Me.Button082 = New GALVITRO2.ButtonNC()
        Me.Label062 = New GALVITRO2.LabelNC()
        Me.Check08 = New GALVITRO2.CheckBoxNC()
        Me.Check09 = New GALVITRO2.CheckBoxNC()
        Me.Check10 = New GALVITRO2.CheckBoxNC()
        Me.Check11 = New GALVITRO2.CheckBoxNC()
        Me.Heading042 = New GALVITRO2.HeadingUnderline()
        Me.Panel163 = New GALVITRO2.PanelNC()
        Me.Panel173 = New GALVITRO2.PanelNC()
        Me.Spin07 = New GALVITRO2.SpinBoxNC()
        Me.Label072 = New GALVITRO2.LabelNC()
        Me.Spin08 = New GALVITRO2.SpinBoxNC()
        Me.Label082 = New GALVITRO2.LabelNC()
        Me.Label092 = New GALVITRO2.LabelNC()
        Me.Combo04 = New GALVITRO2.ComboBoxNC()
        Me.Heading05 = New GALVITRO2.HeadingUnderline()
        Me.Panel184 = New GALVITRO2.PanelNC()
        Me.Label104 = New GALVITRO2.LabelNC()
        Me.Combo05 = New GALVITRO2.ComboBoxNC()
        Me.Button093 = New GALVITRO2.ButtonNC()
        Me.Button103 = New GALVITRO2.ButtonNC()
        Me.Heading06 = New GALVITRO2.HeadingUnderline()
        Me.Page02 = New System.Windows.Forms.TabPage()
        Me.LabelTop01 = New GALVITRO2.PanelLabelTop()
        Me.Panel193 = New GALVITRO2.PanelNC()
        Me.Heading07 = New GALVITRO2.HeadingUnderline()
        Me.Panel202 = New GALVITRO2.PanelNC()
        Me.Heading08 = New GALVITRO2.HeadingUnderline()
        Me.Page03 = New System.Windows.Forms.TabPage()
        Me.LabelTop02 = New GALVITRO2.PanelLabelTop()
        Me.TabControl = New GALVITRO2.TabControlNC()
        Me.HistogramTab = New System.Windows.Forms.TabPage()
        Me.HistogramPanel = New GALVITRO2.PanelNC()
        Me.HistogramButton = New GALVITRO2.ButtonNC()
        Me.ChannelList = New System.Windows.Forms.CheckedListBox()
        Me.SelectAllButton = New GALVITRO2.ButtonNC()
        Me.ChannelHeading = New GALVITRO2.HeadingUnderline()
        Me.ChannelPanel = New GALVITRO2.PanelNC()
        Me.MinValueTextBox = New GALVITRO2.TextBoxNC()
        Me.MinValueLabel = New GALVITRO2.LabelNC()
        Me.MaxValueTextBox = New GALVITRO2.TextBoxNC()
        Me.MaxValueLabel = New GALVITRO2.LabelNC()
        Me.ExportSplitButton = New GALVITRO2.SplitButton()
        Me.BinCountLabel = New GALVITRO2.LabelNC()
        Me.BinWidthLabel = New GALVITRO2.LabelNC()
        Me.RangeLabel = New GALVITRO2.LabelNC()
        Me.RangeTextBox = New GALVITRO2.TextBoxNC()
        Me.StatisticsLabel = New GALVITRO2.LabelNC()
        Me.StatisticsTextBox = New GALVITRO2.TextBoxNC()
        Me.MeanLabel = New GALVITRO2.LabelNC()
        Me.MedianLabel = New GALVITRO2.LabelNC()
        Me.ModeLabel = New GALVITRO2.LabelNC()
        Me.StdDevLabel = New GALVITRO2.LabelNC()
        Me.VarianceLabel = New GALVITRO2.LabelNC()
        Me.SkewnessLabel = New GALVITRO2.LabelNC()
        Me.SecondTab = New System.Windows.Forms.TabPage()
        Me.SecondPanel = New GALVITRO2.PanelNC()
        Me.SecondHeading = New GALVITRO2.HeadingUnderline()
        Me.SecondButton = New GALVITRO2.ButtonNC()
        Me.SecondChannelList = New System.Windows.Forms.CheckedListBox()
        Me.SecondSelectAllButton = New GALVITRO2.ButtonNC()
        Me.SecondOptionsPanel = New GALVITRO2.PanelNC()
        Me.BinCountSpinBox = New GALVITRO2.SpinBoxNC()
        Me.BinTextBox = New GALVITRO2.TextBoxNC()
        Me.BinLabel = New GALVITRO2.LabelNC()
        Me.IntervalLabel = New GALVITRO2.LabelNC()
        Me.ThresholdLabel = New GALVITRO2.LabelNC()
        Me.LowerBoundLabel = New GALVITRO2.LabelNC()
        Me.UpperBoundLabel = New GALVITRO2.LabelNC()
        Me.ThresholdSpinBox = New GALVITRO2.SpinBoxNC()
        Me.ScaleLabel = New GALVITRO2.LabelNC()
        Me.ScaleTextBox = New GALVITRO2.TextBoxNC()
        Me.OffsetLabel = New GALVITRO2.LabelNC()
        Me.OffsetSpinBox = New GALVITRO2.SpinBoxNC()
        Me.ResetButton = New GALVITRO2.ButtonNC()
        Me.OffsetTextBox = New GALVITRO2.TextBoxNC()
        Me.TitleLabel = New GALVITRO2.LabelNC()
        Me.UnitLabel = New GALVITRO2.LabelNC()
        Me.ColorLabel = New GALVITRO2.LabelNC()
        Me.LegendLabel = New GALVITRO2.LabelNC()
        Me.NoteLabel = New GALVITRO2.LabelNC()
        Me.AxisLabel = New GALVITRO2.LabelNC()
        Me.ThirdTab = New System.Windows.Forms.TabPage()
        Me.TopPanel2 = New GALVITRO2.PanelLabelTop()
        Me.FourthTab = New System.Windows.Forms.TabPage()
        Me.BottomPanel = New GALVITRO2.PanelLabelTop()
        Me.StatisticsPanel = New GALVITRO2.PanelNC()
        Me.ChartPanel = New GALVITRO2.PanelNC()
        Me.ApplyButton = New GALVITRO2.ButtonNC()
        Me.ControlPanel = New GALVITRO2.PanelNC()
        Me.CloseButton = New GALVITRO2.ButtonNC()
        Me.PreviewLabel = New GALVITRO2.LabelNC()
        Me.CopyButton = New GALVITRO2.ButtonNC()
        Me.ShowGridCheckBox = New GALVITRO2.CheckBoxNC()
        Me.RefreshButton = New GALVITRO2.ButtonNC()
        Me.SeriesListBox = New GALVITRO2.ListBoxNC()
        Me.ShowLegendCheckBox = New GALVITRO2.CheckBoxNC()
        Me.StatisticsHeading = New GALVITRO2.HeadingUnderline()
        Me.FifthTab = New System.Windows.Forms.TabPage()
        Me.HeaderPanel = New GALVITRO2.PanelLabelTop()
        Me.AxisPanel = New GALVITRO2.PanelNC()
        Me.GridPanel = New GALVITRO2.PanelNC()
        Me.GridLabel = New GALVITRO2.LabelNC()
        Me.ApplySplitButton = New GALVITRO2.SplitButton()
        Me.GridSpinBox = New GALVITRO2.SpinBoxNC()
        Me.NormalizeCheckBox = New GALVITRO2.CheckBoxNC()
        Me.OptionsHeading = New GALVITRO2.HeadingUnderline()
        Me.LegendPanel = New GALVITRO2.PanelNC()
        Me.FooterPanel = New GALVITRO2.PanelNC()
        Me.DecimalSpinBox = New GALVITRO2.SpinBoxNC()
        Me.DecimalLabel = New GALVITRO2.LabelNC()
        Me.CopySplitButton = New GALVITRO2.SplitButton()
        Me.CumulativeCheckBox = New GALVITRO2.CheckBoxNC()
        Me.PrimaryButton = New GALVITRO2.ButtonNC()
        Me.ChartPanel2 = New GALVITRO2.PanelNC()
        Me.OpenButton = New GALVITRO2.ButtonNC()
        Me.ExportButton = New GALVITRO2.ButtonNC()
        Me.ResetButton2 = New GALVITRO2.ButtonNC()
        Me.PrintButton = New GALVITRO2.ButtonNC()
        Me.CloseButton2 = New GALVITRO2.ButtonNC()
        Me.RefreshButton2 = New GALVITRO2.ButtonNC()
        Me.HistogramWorker = New System.ComponentModel.BackgroundWorker()
        Me.HelpTooltip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ChartContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuItemOne = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemTwo = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemThree = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemFour = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemFive = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemSix = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemSeven = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemEight = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemNine = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemTen = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemEleven = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecondContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SecondMenuItemOne = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecondMenuItemTwo = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecondMenuItemThree = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecondMenuItemFour = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecondMenuItemFive = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecondMenuItemSix = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecondMenuItemSeven = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecondMenuItemEight = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecondMenuItemNine = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecondMenuItemTen = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecondMenuItemEleven = New System.Windows.Forms.ToolStripMenuItem()
        Me.BinComboBox = New GALVITRO2.ComboBoxNC()
        Me.HistogramBtn = New GALVITRO2.ButtonNC()
        Me.HistogramMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotesBntOpen = New GALVITRO2.ButtonNC()
        Me.SpinMenuItemA2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinMenuItemA3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinMenuItemA4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinMenuItemA5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinMenuItemA6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinMenuItemA7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinMenuItemA8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinMenuItemA9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinMenuItemA10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinMenuItemA11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinMenuItemA1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinMenuItemB2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinMenuItemB3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinMenuItemB4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinMenuItemB5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinMenuItemB6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinMenuItemB7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinMenuItemB8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinMenuItemB9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinMenuItemB10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinMenuItemB11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinMenuItemB1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelFormBack = New GALVITRO2.PanelFormBack()
        Me.KeyInputControl = New System.Windows.Forms.Control()
        Me.LabelNc01 = New GALVITRO2.LabelNC()
        Me.CheckBox022 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox032 = New GALVITRO2.CheckBoxNC()
        Me.Panel043 = New GALVITRO2.PanelNC()
        Me.CheckBox052 = New GALVITRO2.CheckBoxNC()
        Me.SplitButton06 = New GALVITRO2.SplitButton()
        Me.Panel073 = New GALVITRO2.PanelNC()
        Me.CheckBox082 = New GALVITRO2.CheckBoxNC()
        Me.Panel093 = New GALVITRO2.PanelNC()
        Me.SplitButton103 = New GALVITRO2.SplitButton()
        Me.LabelNc113 = New GALVITRO2.LabelNC()
        Me.SpinBox12 = New GALVITRO2.SpinBoxNC()
        Me.Panel134 = New GALVITRO2.PanelNC()
        Me.Panel144 = New GALVITRO2.PanelNC()
        Me.Panel154 = New GALVITRO2.PanelNC()
        Me.SplitButton163 = New GALVITRO2.SplitButton()
        Me.LabelNc172 = New GALVITRO2.LabelNC()
        Me.SpinBox18 = New GALVITRO2.SpinBoxNC()
        Me.CheckBox19 = New GALVITRO2.CheckBoxNC()
        Me.Panel203 = New GALVITRO2.PanelNC()
        Me.SplitButton214 = New GALVITRO2.SplitButton()
        Me.CheckBox222 = New GALVITRO2.CheckBoxNC()
        Me.Panel232 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline24 = New GALVITRO2.HeadingUnderline()
        Me.Panel25 = New GALVITRO2.PanelNC()
        Me.Panel26 = New GALVITRO2.PanelNC()
        Me.SplitButton273 = New GALVITRO2.SplitButton()
        Me.LabelNc285 = New GALVITRO2.LabelNC()
        Me.SpinBox29 = New GALVITRO2.SpinBoxNC()
        Me.CheckBox30 = New GALVITRO2.CheckBoxNC()
        Me.Panel31 = New GALVITRO2.PanelNC()
        Me.SplitButton328 = New GALVITRO2.SplitButton()
        Me.CheckBox332 = New GALVITRO2.CheckBoxNC()
        Me.Panel34 = New GALVITRO2.PanelNC()
        Me.Panel35 = New GALVITRO2.PanelNC()
        Me.SplitButton36 = New GALVITRO2.SplitButton()
        Me.LabelNc374 = New GALVITRO2.LabelNC()
        Me.SpinBox38 = New GALVITRO2.SpinBoxNC()
        Me.CheckBox39 = New GALVITRO2.CheckBoxNC()
        Me.Panel40 = New GALVITRO2.PanelNC()
        Me.SplitButton41 = New GALVITRO2.SplitButton()
        Me.CheckBox422 = New GALVITRO2.CheckBoxNC()
        Me.Panel432 = New GALVITRO2.PanelNC()
        Me.SplitButton443 = New GALVITRO2.SplitButton()
        Me.CheckBox45 = New GALVITRO2.CheckBoxNC()
        Me.SpinBox46 = New GALVITRO2.SpinBoxNC()
        Me.LabelNc47 = New GALVITRO2.LabelNC()
        Me.SpinBox48 = New GALVITRO2.SpinBoxNC()
        Me.LabelNc49 = New GALVITRO2.LabelNC()
        Me.LabelNc502 = New GALVITRO2.LabelNC()
        Me.SpinBox51 = New GALVITRO2.SpinBoxNC()
        Me.HeadingUnderline52 = New GALVITRO2.HeadingUnderline()
        Me.CheckBox53 = New GALVITRO2.CheckBoxNC()
        Me.LabelNc54 = New GALVITRO2.LabelNC()
        Me.SpinBox55 = New GALVITRO2.SpinBoxNC()
        Me.Panel562 = New GALVITRO2.PanelNC()
        Me.LabelNc57 = New GALVITRO2.LabelNC()
        Me.LabelNc582 = New GALVITRO2.LabelNC()
        Me.TextBox59 = New GALVITRO2.TextBoxNC()
        Me.TextBox60 = New GALVITRO2.TextBoxNC()
        Me.ComboBox61 = New GALVITRO2.ComboBoxNC()
        Me.SpinBox62 = New GALVITRO2.SpinBoxNC()
        Me.ComboBox63 = New GALVITRO2.ComboBoxNC()
        Me.RadioButton64 = New GALVITRO2.RadioButtonNC()
        Me.RadioButton65 = New GALVITRO2.RadioButtonNC()
        Me.RadioButton66 = New GALVITRO2.RadioButtonNC()
        Me.Panel67 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline68 = New GALVITRO2.HeadingUnderline()
        Me.Panel69 = New GALVITRO2.PanelNC()
        Me.LabelNc702 = New GALVITRO2.LabelNC()
        Me.TextBox71 = New GALVITRO2.TextBoxNC()
        Me.CheckBox72 = New GALVITRO2.CheckBoxNC()
        Me.Button73 = New GALVITRO2.ButtonNC()
        Me.LabelNc742 = New GALVITRO2.LabelNC()
        Me.ComboBox75 = New GALVITRO2.ComboBoxNC()
        Me.Panel762 = New GALVITRO2.PanelNC()
        Me.MenuStrip77 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem78 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem79 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelFormBack1.SuspendLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        CType(Me.SplitContainer4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer4.Panel1.SuspendLayout()
        Me.SplitContainer4.Panel2.SuspendLayout()
        Me.PanelBlueBorder5.SuspendLayout()
        Me.Panel_Run.SuspendLayout()
        Me.PanelBlueBorder23.SuspendLayout()
        Me.TabControl24.SuspendLayout()
        Me.TabPage25.SuspendLayout()
        Me.PanelLabelTop26.SuspendLayout()
        Me.PanelNc28.SuspendLayout()
        Me.PanelNc35.SuspendLayout()
        Me.PanelNc40.SuspendLayout()
        Me.PanelNc45.SuspendLayout()
        Me.PanelNc49.SuspendLayout()
        Me.PanelNc59.SuspendLayout()
        Me.PanelNc63.SuspendLayout()
        Me.PanelNc67.SuspendLayout()
        Me.TabPage71.SuspendLayout()
        Me.PanelLabelTop72.SuspendLayout()
        Me.PanelNc73.SuspendLayout()
        Me.PanelNc77.SuspendLayout()
        Me.PanelNc80.SuspendLayout()
        Me.PanelNc82.SuspendLayout()
        Me.PanelNc87.SuspendLayout()
        Me.PanelNc92.SuspendLayout()
        Me.PanelNc95.SuspendLayout()
        Me.PanelNc100.SuspendLayout()
        Me.PanelNc103.SuspendLayout()
        Me.PanelNc110.SuspendLayout()
        Me.PanelNc114.SuspendLayout()
        Me.PanelNc121.SuspendLayout()
        Me.PanelNc126.SuspendLayout()
        Me.PanelNc132.SuspendLayout()
        Me.TabPage140.SuspendLayout()
        Me.PanelLabelTop141.SuspendLayout()
        Me.PanelNc142.SuspendLayout()
        Me.PanelNc143.SuspendLayout()
        Me.PanelNc148.SuspendLayout()
        Me.PanelNc151.SuspendLayout()
        Me.PanelNc153.SuspendLayout()
        Me.PanelNc160.SuspendLayout()
        Me.PanelNc162.SuspendLayout()
        Me.PanelNc170.SuspendLayout()
        Me.PanelNc172.SuspendLayout()
        Me.PanelNc180.SuspendLayout()
        Me.PanelNc184.SuspendLayout()
        Me.PanelNc190.SuspendLayout()
        Me.PanelNc195.SuspendLayout()
        Me.PanelNc201.SuspendLayout()
        Me.PanelNc205.SuspendLayout()
        Me.TabPage212.SuspendLayout()
        Me.PanelLabelTop213.SuspendLayout()
        Me.PanelNc214.SuspendLayout()
        Me.PanelNc215.SuspendLayout()
        Me.PanelNc220.SuspendLayout()
        Me.PanelNc225.SuspendLayout()
        Me.PanelNc228.SuspendLayout()
        Me.PanelNc230.SuspendLayout()
        Me.PanelNc233.SuspendLayout()
        Me.PanelNc236.SuspendLayout()
        Me.PanelNc238.SuspendLayout()
        Me.PanelNc244.SuspendLayout()
        Me.TabPage246.SuspendLayout()
        Me.PanelLabelTop247.SuspendLayout()
        Me.TabControlNc249.SuspendLayout()
        Me.TabPage250.SuspendLayout()
        Me.PanelNc251.SuspendLayout()
        Me.TabPage293.SuspendLayout()
        Me.PanelNc294.SuspendLayout()
        Me.TabPage336.SuspendLayout()
        Me.PanelNc337.SuspendLayout()
        Me.TabPage379.SuspendLayout()
        Me.PanelNc380.SuspendLayout()
        Me.TabPage422.SuspendLayout()
        Me.PanelNc423.SuspendLayout()
        Me.PanelNc465.SuspendLayout()
        Me.TabPage468.SuspendLayout()
        Me.PanelLabelTop469.SuspendLayout()
        Me.TabControlNc470.SuspendLayout()
        Me.TabPage471.SuspendLayout()
        Me.PanelNc472.SuspendLayout()
        Me.PanelNc473.SuspendLayout()
        CType(Me.SpinBoxNc476, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc479.SuspendLayout()
        Me.PanelNc482.SuspendLayout()
        Me.PanelNc483.SuspendLayout()
        Me.PanelNc488.SuspendLayout()
        Me.PanelNc494.SuspendLayout()
        CType(Me.SpinBoxNc496, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc500.SuspendLayout()
        CType(Me.SpinBoxNc526, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc529, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc532, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc533, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc534, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage536.SuspendLayout()
        Me.PanelNc537.SuspendLayout()
        Me.PanelNc545.SuspendLayout()
        CType(Me.SpinBoxNc547, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc553, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc554.SuspendLayout()
        CType(Me.SpinBoxNc560, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc561, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc562, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc563, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc564, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc565, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc568, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc571.SuspendLayout()
        Me.TabPage577.SuspendLayout()
        Me.PanelNc578.SuspendLayout()
        Me.PanelNc580.SuspendLayout()
        Me.PanelNc583.SuspendLayout()
        Me.PanelNc584.SuspendLayout()
        Me.PanelNc589.SuspendLayout()
        CType(Me.SpinBoxNc590, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc593.SuspendLayout()
        CType(Me.SpinBoxNc594, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc597.SuspendLayout()
        Me.PanelNc599.SuspendLayout()
        Me.PanelNc601.SuspendLayout()
        Me.PanelNc608.SuspendLayout()
        CType(Me.SpinBoxNc613, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc617.SuspendLayout()
        Me.PanelNc618.SuspendLayout()
        Me.TabPage627.SuspendLayout()
        Me.PanelNc628.SuspendLayout()
        Me.PanelNc629.SuspendLayout()
        Me.PanelNc631.SuspendLayout()
        Me.PanelNc640.SuspendLayout()
        Me.PanelNc641.SuspendLayout()
        Me.PanelNc646.SuspendLayout()
        CType(Me.SpinBoxNc647, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc650.SuspendLayout()
        CType(Me.SpinBoxNc651, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc652.SuspendLayout()
        CType(Me.SpinBoxNc653, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc654.SuspendLayout()
        Me.PanelNc656.SuspendLayout()
        Me.PanelNc665.SuspendLayout()
        Me.PanelNc666.SuspendLayout()
        CType(Me.SpinBoxNc667, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc669, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc674.SuspendLayout()
        Me.TabPage680.SuspendLayout()
        Me.PanelNc681.SuspendLayout()
        Me.PanelNc682.SuspendLayout()
        Me.PanelNc684.SuspendLayout()
        Me.PanelNc685.SuspendLayout()
        Me.PanelNc690.SuspendLayout()
        CType(Me.SpinBoxNc691, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc695.SuspendLayout()
        CType(Me.SpinBoxNc696, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc697.SuspendLayout()
        CType(Me.SpinBoxNc698, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc699.SuspendLayout()
        Me.PanelNc701.SuspendLayout()
        Me.PanelNc709.SuspendLayout()
        Me.PanelNc710.SuspendLayout()
        CType(Me.SpinBoxNc711, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc713, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc718.SuspendLayout()
        Me.TabPage724.SuspendLayout()
        Me.PanelLabelTop725.SuspendLayout()
        Me.PanelNc726.SuspendLayout()
        Me.PanelNc728.SuspendLayout()
        Me.TabPage730.SuspendLayout()
        Me.PanelLabelTop731.SuspendLayout()
        Me.TabControlNc732.SuspendLayout()
        Me.TabPage733.SuspendLayout()
        Me.PanelNc734.SuspendLayout()
        Me.PanelNc739.SuspendLayout()
        Me.TabPage757.SuspendLayout()
        Me.PanelNc758.SuspendLayout()
        Me.PanelNc763.SuspendLayout()
        CType(Me.SpinBoxNc764, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc771, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc775, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage784.SuspendLayout()
        Me.PanelLabelTop785.SuspendLayout()
        Me.TabPage786.SuspendLayout()
        Me.PanelLabelTop787.SuspendLayout()
        Me.PanelNc789.SuspendLayout()
        Me.PanelNc791.SuspendLayout()
        Me.TabPage800.SuspendLayout()
        Me.PanelLabelTop801.SuspendLayout()
        Me.PanelNc802.SuspendLayout()
        Me.PanelNc803.SuspendLayout()
        CType(Me.SpinBoxNc806, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc809.SuspendLayout()
        Me.PanelNc810.SuspendLayout()
        CType(Me.SpinBoxNc811, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc816.SuspendLayout()
        Me.PanelNc819.SuspendLayout()
        CType(Me.SpinBoxNc820, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc821, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc826.SuspendLayout()
        CType(Me.SpinBoxNc827, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc828, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc829, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc830, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage836.SuspendLayout()
        Me.PanelLabelTop837.SuspendLayout()
        Me.PanelNc838.SuspendLayout()
        Me.TabPage839.SuspendLayout()
        Me.PanelNc841.SuspendLayout()
        Me.TabPage850.SuspendLayout()
        Me.PanelLabelTop851.SuspendLayout()
        Me.PanelNc852.SuspendLayout()
        Me.PanelNc855.SuspendLayout()
        Me.PanelNc867.SuspendLayout()
        CType(Me.SpinBoxNc869, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc870, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage873.SuspendLayout()
        Me.PanelLabelTop874.SuspendLayout()
        Me.TabPage875.SuspendLayout()
        CType(Me.SplitContainer877, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer877.Panel1.SuspendLayout()
        Me.SplitContainer877.Panel2.SuspendLayout()
        Me.PanelBlueBorder878.SuspendLayout()
        Me.PanelNc879.SuspendLayout()
        Me.PanelNc881.SuspendLayout()
        CType(Me.PictureBoxNc882, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc883.SuspendLayout()
        Me.PanelBlueBorder885.SuspendLayout()
        Me.PanelNc886.SuspendLayout()
        Me.TableLayout888.SuspendLayout()
        Me.PanelNc891.SuspendLayout()
        Me.ContextMenuStrip899.SuspendLayout()
        Me.ContextMenuStrip911.SuspendLayout()
        Me.PanelNc927.SuspendLayout()
        Me.PanelNc930.SuspendLayout()
        Me.PanelNc932.SuspendLayout()
        CType(Me.SpinBoxNc935, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc936.SuspendLayout()
        Me.PanelNc937.SuspendLayout()
        Me.PanelNc938.SuspendLayout()
        CType(Me.SpinBoxNc941, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc943.SuspendLayout()
        Me.PanelNc946.SuspendLayout()
        Me.PanelNc948.SuspendLayout()
        Me.PanelNc949.SuspendLayout()
        CType(Me.SpinBoxNc952, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc954.SuspendLayout()
        Me.PanelNc957.SuspendLayout()
        Me.PanelNc958.SuspendLayout()
        CType(Me.SpinBoxNc961, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc963.SuspendLayout()
        Me.PanelNc966.SuspendLayout()
        CType(Me.SpinBoxNc969, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc971, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc974, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc978, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc979.SuspendLayout()
        CType(Me.SpinBoxNc985, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc990.SuspendLayout()
        Me.PanelNc992.SuspendLayout()
        Me.PanelNc999.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.PanelNc1009.SuspendLayout()
        Me.PanelNc1011.SuspendLayout()
        Me.FormBackPanel.SuspendLayout()
        CType(Me.OuterSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OuterSplitContainer.Panel1.SuspendLayout()
        Me.OuterSplitContainer.Panel2.SuspendLayout()
        CType(Me.InnerSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.InnerSplitContainer.Panel1.SuspendLayout()
        Me.InnerSplitContainer.Panel2.SuspendLayout()
        Me.BlueBorderPanel.SuspendLayout()
        Me.TopPanel.SuspendLayout()
        Me.LowerBlueBorderPanel.SuspendLayout()
        Me.MainTabControl.SuspendLayout()
        Me.TabPageOne.SuspendLayout()
        Me.TabOneLabelPanel.SuspendLayout()
        Me.TabOnePanel3.SuspendLayout()
        Me.TabOnePanel4.SuspendLayout()
        Me.TabOnePanel5.SuspendLayout()
        Me.TabOnePanel6.SuspendLayout()
        Me.TabOnePanel7.SuspendLayout()
        Me.TabOnePanel8.SuspendLayout()
        Me.TabOnePanel9.SuspendLayout()
        Me.TabOnePanel10.SuspendLayout()
        Me.TabPageTwo.SuspendLayout()
        Me.TabTwoLabelPanel.SuspendLayout()
        Me.TabTwoPanel1.SuspendLayout()
        Me.TabTwoPanel2.SuspendLayout()
        Me.TabTwoPanel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.PanelLabelTop1.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.HistogramPanel2.SuspendLayout()
        Me.HistogramPanel5.SuspendLayout()
        CType(Me.HistogramSpinBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HistogramSpinBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HistogramPanel12.SuspendLayout()
        CType(Me.HistogramSpinBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HistogramSpinBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HistogramSpinBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HistogramSpinBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HistogramTabPage22.SuspendLayout()
        Me.HistogramPanelLabelTop23.SuspendLayout()
        Me.HistogramPanel24.SuspendLayout()
        Me.HistogramTabPage25.SuspendLayout()
        Me.HistogramPanel27.SuspendLayout()
        Me.HistogramTabPage36.SuspendLayout()
        Me.HistogramPanelLabelTop37.SuspendLayout()
        Me.HistogramPanel38.SuspendLayout()
        Me.HistogramPanel53.SuspendLayout()
        CType(Me.HistogramSpinBox55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HistogramSpinBox56, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HistogramTabPage59.SuspendLayout()
        Me.HistogramPanelLabelTop60.SuspendLayout()
        Me.HistogramTabPage61.SuspendLayout()
        CType(Me.HistogramSplitContainer63, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HistogramSplitContainer63.Panel1.SuspendLayout()
        Me.HistogramSplitContainer63.Panel2.SuspendLayout()
        Me.HistogramPanelBlueBorder64.SuspendLayout()
        Me.HistogramPanel65.SuspendLayout()
        Me.HistogramPanel67.SuspendLayout()
        CType(Me.HistogramPictureBox68, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HistogramPanel69.SuspendLayout()
        Me.HistogramPanelBlueBorder71.SuspendLayout()
        Me.HistogramPanel72.SuspendLayout()
        Me.HistogramTableLayoutPanel74.SuspendLayout()
        Me.Panel08.SuspendLayout()
        Me.Panel102.SuspendLayout()
        Me.Panel182.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.Panel27.SuspendLayout()
        Me.Panel28.SuspendLayout()
        Me.Panel33.SuspendLayout()
        Me.Panel39.SuspendLayout()
        Me.Panel43.SuspendLayout()
        Me.TabPage50.SuspendLayout()
        Me.PanelLabelTop51.SuspendLayout()
        Me.Panel52.SuspendLayout()
        Me.Panel53.SuspendLayout()
        Me.Panel58.SuspendLayout()
        Me.Panel63.SuspendLayout()
        Me.Panel66.SuspendLayout()
        Me.Panel68.SuspendLayout()
        Me.Panel71.SuspendLayout()
        Me.Panel74.SuspendLayout()
        Me.Panel76.SuspendLayout()
        Me.MainPanel.SuspendLayout()
        Me.BottomPanel2.SuspendLayout()
        Me.PanelNc1.SuspendLayout()
        Me.TabSection1.SuspendLayout()
        Me.PanelLabelTop12.SuspendLayout()
        Me.TabControlNc1.SuspendLayout()
        Me.TabSection2.SuspendLayout()
        Me.PanelNc2.SuspendLayout()
        Me.TabSection3.SuspendLayout()
        Me.PanelNc3.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.PanelNc12.SuspendLayout()
        Me.TabPage54.SuspendLayout()
        Me.PanelNc55.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.Panel110.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.PanelLabelTop13.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel32.SuspendLayout()
        Me.Panel42.SuspendLayout()
        CType(Me.SpinBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel54.SuspendLayout()
        Me.Panel62.SuspendLayout()
        Me.Panel72.SuspendLayout()
        Me.Panel82.SuspendLayout()
        Me.Panel55.SuspendLayout()
        CType(Me.SpinBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel112.SuspendLayout()
        CType(Me.SpinBox37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox45, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage47.SuspendLayout()
        Me.Panel48.SuspendLayout()
        Me.Panel56.SuspendLayout()
        CType(Me.SpinBox58, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox64, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel65.SuspendLayout()
        CType(Me.SpinBox71, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox72, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox73, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox74, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox75, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox76, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox79, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel01.SuspendLayout()
        Me.TabPage01.SuspendLayout()
        Me.Panel02.SuspendLayout()
        Me.Panel03.SuspendLayout()
        Me.Panel04.SuspendLayout()
        Me.Panel05.SuspendLayout()
        Me.Panel06.SuspendLayout()
        Me.Panel07.SuspendLayout()
        CType(Me.SpinBox01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel082.SuspendLayout()
        CType(Me.SpinBox02, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel09.SuspendLayout()
        Me.Panel103.SuspendLayout()
        Me.Panel113.SuspendLayout()
        Me.Panel122.SuspendLayout()
        CType(Me.SpinBox03, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel132.SuspendLayout()
        Me.Panel142.SuspendLayout()
        Me.TabPage02.SuspendLayout()
        Me.Panel152.SuspendLayout()
        Me.Panel162.SuspendLayout()
        Me.Panel183.SuspendLayout()
        Me.Panel192.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.Panel21.SuspendLayout()
        CType(Me.SpinBox04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox05, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel012.SuspendLayout()
        CType(Me.Spin01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel022.SuspendLayout()
        Me.Panel032.SuspendLayout()
        Me.Panel042.SuspendLayout()
        Me.Panel052.SuspendLayout()
        CType(Me.Spin02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin03, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel062.SuspendLayout()
        Me.Page01.SuspendLayout()
        Me.Panel072.SuspendLayout()
        Me.Panel083.SuspendLayout()
        Me.Panel092.SuspendLayout()
        Me.Panel114.SuspendLayout()
        CType(Me.Spin04, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel123.SuspendLayout()
        CType(Me.Spin05, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel133.SuspendLayout()
        CType(Me.Spin06, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel143.SuspendLayout()
        Me.Panel153.SuspendLayout()
        Me.Panel163.SuspendLayout()
        Me.Panel173.SuspendLayout()
        CType(Me.Spin07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spin08, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel184.SuspendLayout()
        Me.Page02.SuspendLayout()
        Me.LabelTop01.SuspendLayout()
        Me.Panel193.SuspendLayout()
        Me.Panel202.SuspendLayout()
        Me.Page03.SuspendLayout()
        Me.LabelTop02.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.HistogramTab.SuspendLayout()
        Me.HistogramPanel.SuspendLayout()
        Me.ChannelPanel.SuspendLayout()
        Me.SecondTab.SuspendLayout()
        Me.SecondOptionsPanel.SuspendLayout()
        CType(Me.BinCountSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ThresholdSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OffsetSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ThirdTab.SuspendLayout()
        Me.TopPanel2.SuspendLayout()
        Me.FourthTab.SuspendLayout()
        Me.BottomPanel.SuspendLayout()
        Me.ChartPanel.SuspendLayout()
        Me.ControlPanel.SuspendLayout()
        Me.FifthTab.SuspendLayout()
        Me.HeaderPanel.SuspendLayout()
        Me.AxisPanel.SuspendLayout()
        Me.GridPanel.SuspendLayout()
        CType(Me.GridSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LegendPanel.SuspendLayout()
        Me.FooterPanel.SuspendLayout()
        CType(Me.DecimalSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ChartPanel2.SuspendLayout()
        Me.ChartContextMenu.SuspendLayout()
        Me.SecondContextMenu.SuspendLayout()
        Me.PanelFormBack.SuspendLayout()
        Me.Panel043.SuspendLayout()
        Me.Panel073.SuspendLayout()
        Me.Panel093.SuspendLayout()
        CType(Me.SpinBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel134.SuspendLayout()
        Me.Panel144.SuspendLayout()
        Me.Panel154.SuspendLayout()
        CType(Me.SpinBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel203.SuspendLayout()
        Me.Panel232.SuspendLayout()
        Me.Panel25.SuspendLayout()
        Me.Panel26.SuspendLayout()
        CType(Me.SpinBox29, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel31.SuspendLayout()
        Me.Panel34.SuspendLayout()
        Me.Panel35.SuspendLayout()
        CType(Me.SpinBox38, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel40.SuspendLayout()
        Me.Panel432.SuspendLayout()
        CType(Me.SpinBox46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox55, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel562.SuspendLayout()
        CType(Me.SpinBox62, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel67.SuspendLayout()
        Me.Panel69.SuspendLayout()
        Me.Panel762.SuspendLayout()
        Me.MenuStrip77.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelFormBack1
        '
        Me.PanelFormBack1.Controls.Add(Me.PanelBlueBorder5)
        Me.PanelFormBack1.Location = New System.Drawing.Point(8, 8)
        Me.PanelFormBack1.Size = New System.Drawing.Size(376, 78)
        Me.PanelFormBack1.TabIndex = 0
        Me.PanelFormBack1.Name = "PanelFormBack1"
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.TabControl24)
        Me.SplitContainer3.Panel1.AutoScroll = True
        Me.SplitContainer3.Panel2.Controls.Add(Me.SplitContainer4)
        Me.SplitContainer3.Panel2.AutoScroll = True
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer3.Size = New System.Drawing.Size(1190, 760)
        Me.SplitContainer3.SplitterDistance = 420
        Me.SplitContainer3.SplitterWidth = 5
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer4
        '
        Me.SplitContainer4.Panel1.Controls.Add(Me.PictureBoxNc882)
        Me.SplitContainer4.Panel1.AutoScroll = True
        Me.SplitContainer4.Panel2.Controls.Add(Me.HistogramPictureBox68)
        Me.SplitContainer4.Panel2.AutoScroll = True
        Me.SplitContainer4.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer4.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitContainer4.Size = New System.Drawing.Size(760, 760)
        Me.SplitContainer4.SplitterDistance = 506
        Me.SplitContainer4.SplitterWidth = 5
        Me.SplitContainer4.Name = "SplitContainer4"
        '
        'PanelBlueBorder5
        '
        Me.PanelBlueBorder5.Controls.Add(Me.Panel_Run)
        Me.PanelBlueBorder5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelBlueBorder5.Padding = New System.Windows.Forms.Padding(1)
        Me.PanelBlueBorder5.TabIndex = 0
        Me.PanelBlueBorder5.Name = "PanelBlueBorder5"
        '
        'Panel_Run
        '
        Me.Panel_Run.Controls.Add(Me.ButtonOrange19)
        Me.Panel_Run.Controls.Add(Me.ButtonOrange20)
        Me.Panel_Run.Controls.Add(Me.ButtonOrange21)
        Me.Panel_Run.Controls.Add(Me.ButtonOrange22)
        Me.Panel_Run.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Run.TabIndex = 0
        Me.Panel_Run.Name = "Panel_Run"
        '
        'Button_Run
        '
        Me.Button_Run.Location = New System.Drawing.Point(4, 4)
        Me.Button_Run.Size = New System.Drawing.Size(90, 26)
        Me.Button_Run.Name = "Button_Run"
        '
        'ButtonOrange8
        '
        Me.ButtonOrange8.Location = New System.Drawing.Point(98, 4)
        Me.ButtonOrange8.Size = New System.Drawing.Size(90, 26)
        Me.ButtonOrange8.Name = "ButtonOrange8"
        '
        'ButtonOrange9
        '
        Me.ButtonOrange9.Location = New System.Drawing.Point(192, 4)
        Me.ButtonOrange9.Size = New System.Drawing.Size(90, 26)
        Me.ButtonOrange9.Name = "ButtonOrange9"
        '
        'ButtonOrange10
        '
        Me.ButtonOrange10.Location = New System.Drawing.Point(286, 4)
        Me.ButtonOrange10.Size = New System.Drawing.Size(90, 26)
        Me.ButtonOrange10.Name = "ButtonOrange10"
        '
        'ButtonOrange11
        '
        Me.ButtonOrange11.Location = New System.Drawing.Point(380, 4)
        Me.ButtonOrange11.Size = New System.Drawing.Size(90, 26)
        Me.ButtonOrange11.Name = "ButtonOrange11"
        '
        'ButtonOrange12
        '
        Me.ButtonOrange12.Location = New System.Drawing.Point(474, 4)
        Me.ButtonOrange12.Size = New System.Drawing.Size(90, 26)
        Me.ButtonOrange12.Name = "ButtonOrange12"
        '
        'ButtonOrange13
        '
        Me.ButtonOrange13.Location = New System.Drawing.Point(568, 4)
        Me.ButtonOrange13.Size = New System.Drawing.Size(90, 26)
        Me.ButtonOrange13.Name = "ButtonOrange13"
        '
        'ButtonOrange14
        '
        Me.ButtonOrange14.Location = New System.Drawing.Point(662, 4)
        Me.ButtonOrange14.Size = New System.Drawing.Size(90, 26)
        Me.ButtonOrange14.Name = "ButtonOrange14"
        '
        'ButtonOrange15
        '
        Me.ButtonOrange15.Location = New System.Drawing.Point(756, 4)
        Me.ButtonOrange15.Size = New System.Drawing.Size(90, 26)
        Me.ButtonOrange15.Name = "ButtonOrange15"
        '
        'ButtonOrange16
        '
        Me.ButtonOrange16.Location = New System.Drawing.Point(850, 4)
        Me.ButtonOrange16.Size = New System.Drawing.Size(90, 26)
        Me.ButtonOrange16.Name = "ButtonOrange16"
        '
        'ButtonOrange17
        '
        Me.ButtonOrange17.Location = New System.Drawing.Point(944, 4)
        Me.ButtonOrange17.Size = New System.Drawing.Size(90, 26)
        Me.ButtonOrange17.Name = "ButtonOrange17"
        '
        'ButtonOrange18
        '
        Me.ButtonOrange18.Location = New System.Drawing.Point(1038, 4)
        Me.ButtonOrange18.Size = New System.Drawing.Size(90, 26)
        Me.ButtonOrange18.Name = "ButtonOrange18"
        '
        'ButtonOrange19
        '
        Me.ButtonOrange19.Location = New System.Drawing.Point(8, 6)
        Me.ButtonOrange19.Size = New System.Drawing.Size(90, 26)
        Me.ButtonOrange19.TabIndex = 0
        Me.ButtonOrange19.Name = "ButtonOrange19"
        '
        'ButtonOrange20
        '
        Me.ButtonOrange20.Location = New System.Drawing.Point(196, 6)
        Me.ButtonOrange20.Size = New System.Drawing.Size(90, 26)
        Me.ButtonOrange20.TabIndex = 1
        Me.ButtonOrange20.Name = "ButtonOrange20"
        '
        'ButtonOrange21
        '
        Me.ButtonOrange21.Location = New System.Drawing.Point(8, 38)
        Me.ButtonOrange21.Size = New System.Drawing.Size(90, 26)
        Me.ButtonOrange21.TabIndex = 2
        Me.ButtonOrange21.Name = "ButtonOrange21"
        '
        'ButtonOrange22
        '
        Me.ButtonOrange22.Location = New System.Drawing.Point(196, 38)
        Me.ButtonOrange22.Size = New System.Drawing.Size(90, 26)
        Me.ButtonOrange22.TabIndex = 3
        Me.ButtonOrange22.Name = "ButtonOrange22"
        '
        'PanelBlueBorder23
        '
        Me.PanelBlueBorder23.Controls.Add(Me.PanelLabelTop26)
        Me.PanelBlueBorder23.Location = New System.Drawing.Point(8, 92)
        Me.PanelBlueBorder23.Size = New System.Drawing.Size(376, 40)
        Me.PanelBlueBorder23.Padding = New System.Windows.Forms.Padding(1)
        Me.PanelBlueBorder23.TabIndex = 1
        Me.PanelBlueBorder23.Name = "PanelBlueBorder23"
        '
        'TabControl24
        '
        Me.TabControl24.Controls.Add(Me.TabPage25)
        Me.TabControl24.Controls.Add(Me.TabPage71)
        Me.TabControl24.Controls.Add(Me.TabPage140)
        Me.TabControl24.Controls.Add(Me.TabPage212)
        Me.TabControl24.Controls.Add(Me.TabPage246)
        Me.TabControl24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl24.Name = "TabControl24"
        '
        'TabPage25
        '
        Me.TabPage25.Controls.Add(Me.PanelFormBack1)
        Me.TabPage25.Controls.Add(Me.PanelBlueBorder23)
        Me.TabPage25.Controls.Add(Me.PanelNc28)
        Me.TabPage25.Controls.Add(Me.PanelNc35)
        Me.TabPage25.Controls.Add(Me.PanelNc40)
        Me.TabPage25.Controls.Add(Me.PanelNc45)
        Me.TabPage25.Controls.Add(Me.PanelNc49)
        Me.TabPage25.Controls.Add(Me.PanelNc51)
        Me.TabPage25.Controls.Add(Me.TabControlNc249)
        Me.TabPage25.Controls.Add(Me.TabControl1)
        Me.TabPage25.AutoScroll = True
        Me.TabPage25.BackColor = System.Drawing.Color.White
        Me.TabPage25.UseVisualStyleBackColor = False
        Me.TabPage25.Name = "TabPage25"
        '
        'PanelLabelTop26
        '
        Me.PanelLabelTop26.Controls.Add(Me.PanelNc27)
        Me.PanelLabelTop26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelLabelTop26.TabIndex = 0
        Me.PanelLabelTop26.Name = "PanelLabelTop26"
        '
        'PanelNc27
        '
        Me.PanelNc27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc27.TabIndex = 0
        Me.PanelNc27.Name = "PanelNc27"
        '
        'PanelNc28
        '
        Me.PanelNc28.Controls.Add(Me.ButtonNc29)
        Me.PanelNc28.Controls.Add(Me.ButtonNc30)
        Me.PanelNc28.Controls.Add(Me.ComboBoxNc31)
        Me.PanelNc28.Controls.Add(Me.HeadingUnderline32)
        Me.PanelNc28.Controls.Add(Me.CheckBoxNc33)
        Me.PanelNc28.Controls.Add(Me.CheckBoxNc34)
        Me.PanelNc28.Location = New System.Drawing.Point(8, 138)
        Me.PanelNc28.Size = New System.Drawing.Size(376, 116)
        Me.PanelNc28.TabIndex = 2
        Me.PanelNc28.Name = "PanelNc28"
        '
        'ButtonNc29
        '
        Me.ButtonNc29.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc29.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc29.TabIndex = 0
        Me.ButtonNc29.Name = "ButtonNc29"
        '
        'ButtonNc30
        '
        Me.ButtonNc30.Location = New System.Drawing.Point(196, 6)
        Me.ButtonNc30.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc30.TabIndex = 1
        Me.ButtonNc30.Name = "ButtonNc30"
        '
        'ComboBoxNc31
        '
        Me.ComboBoxNc31.Location = New System.Drawing.Point(8, 38)
        Me.ComboBoxNc31.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc31.TabIndex = 2
        Me.ComboBoxNc31.Name = "ComboBoxNc31"
        '
        'HeadingUnderline32
        '
        Me.HeadingUnderline32.Location = New System.Drawing.Point(8, 66)
        Me.HeadingUnderline32.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline32.TabIndex = 3
        Me.HeadingUnderline32.Name = "HeadingUnderline32"
        '
        'CheckBoxNc33
        '
        Me.CheckBoxNc33.Location = New System.Drawing.Point(8, 80)
        Me.CheckBoxNc33.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc33.TabIndex = 4
        Me.CheckBoxNc33.Name = "CheckBoxNc33"
        '
        'CheckBoxNc34
        '
        Me.CheckBoxNc34.Location = New System.Drawing.Point(196, 80)
        Me.CheckBoxNc34.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc34.TabIndex = 5
        Me.CheckBoxNc34.Name = "CheckBoxNc34"
        '
        'PanelNc35
        '
        Me.PanelNc35.Controls.Add(Me.ButtonNc36)
        Me.PanelNc35.Controls.Add(Me.ComboBoxNc37)
        Me.PanelNc35.Controls.Add(Me.ButtonNc38)
        Me.PanelNc35.Controls.Add(Me.CheckBoxNc39)
        Me.PanelNc35.Location = New System.Drawing.Point(8, 260)
        Me.PanelNc35.Size = New System.Drawing.Size(376, 78)
        Me.PanelNc35.TabIndex = 3
        Me.PanelNc35.Name = "PanelNc35"
        '
        'ButtonNc36
        '
        Me.ButtonNc36.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc36.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc36.TabIndex = 0
        Me.ButtonNc36.Name = "ButtonNc36"
        '
        'ComboBoxNc37
        '
        Me.ComboBoxNc37.Location = New System.Drawing.Point(196, 6)
        Me.ComboBoxNc37.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc37.TabIndex = 1
        Me.ComboBoxNc37.Name = "ComboBoxNc37"
        '
        'ButtonNc38
        '
        Me.ButtonNc38.Location = New System.Drawing.Point(8, 38)
        Me.ButtonNc38.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc38.TabIndex = 2
        Me.ButtonNc38.Name = "ButtonNc38"
        '
        'CheckBoxNc39
        '
        Me.CheckBoxNc39.Location = New System.Drawing.Point(196, 38)
        Me.CheckBoxNc39.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc39.TabIndex = 3
        Me.CheckBoxNc39.Name = "CheckBoxNc39"
        '
        'PanelNc40
        '
        Me.PanelNc40.Controls.Add(Me.ButtonNc41)
        Me.PanelNc40.Controls.Add(Me.ComboBoxNc42)
        Me.PanelNc40.Controls.Add(Me.ButtonNc43)
        Me.PanelNc40.Controls.Add(Me.CheckBoxNc44)
        Me.PanelNc40.Location = New System.Drawing.Point(8, 344)
        Me.PanelNc40.Size = New System.Drawing.Size(376, 78)
        Me.PanelNc40.TabIndex = 4
        Me.PanelNc40.Name = "PanelNc40"
        '
        'ButtonNc41
        '
        Me.ButtonNc41.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc41.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc41.TabIndex = 0
        Me.ButtonNc41.Name = "ButtonNc41"
        '
        'ComboBoxNc42
        '
        Me.ComboBoxNc42.Location = New System.Drawing.Point(196, 6)
        Me.ComboBoxNc42.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc42.TabIndex = 1
        Me.ComboBoxNc42.Name = "ComboBoxNc42"
        '
        'ButtonNc43
        '
        Me.ButtonNc43.Location = New System.Drawing.Point(8, 38)
        Me.ButtonNc43.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc43.TabIndex = 2
        Me.ButtonNc43.Name = "ButtonNc43"
        '
        'CheckBoxNc44
        '
        Me.CheckBoxNc44.Location = New System.Drawing.Point(196, 38)
        Me.CheckBoxNc44.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc44.TabIndex = 3
        Me.CheckBoxNc44.Name = "CheckBoxNc44"
        '
        'PanelNc45
        '
        Me.PanelNc45.Controls.Add(Me.ButtonNc46)
        Me.PanelNc45.Controls.Add(Me.ComboBoxNc47)
        Me.PanelNc45.Controls.Add(Me.ButtonNc48)
        Me.PanelNc45.Location = New System.Drawing.Point(8, 428)
        Me.PanelNc45.Size = New System.Drawing.Size(376, 78)
        Me.PanelNc45.TabIndex = 5
        Me.PanelNc45.Name = "PanelNc45"
        '
        'ButtonNc46
        '
        Me.ButtonNc46.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc46.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc46.TabIndex = 0
        Me.ButtonNc46.Name = "ButtonNc46"
        '
        'ComboBoxNc47
        '
        Me.ComboBoxNc47.Location = New System.Drawing.Point(196, 6)
        Me.ComboBoxNc47.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc47.TabIndex = 1
        Me.ComboBoxNc47.Name = "ComboBoxNc47"
        '
        'ButtonNc48
        '
        Me.ButtonNc48.Location = New System.Drawing.Point(8, 38)
        Me.ButtonNc48.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc48.TabIndex = 2
        Me.ButtonNc48.Name = "ButtonNc48"
        '
        'PanelNc49
        '
        Me.PanelNc49.Controls.Add(Me.HeadingUnderline50)
        Me.PanelNc49.Location = New System.Drawing.Point(8, 512)
        Me.PanelNc49.Size = New System.Drawing.Size(376, 40)
        Me.PanelNc49.TabIndex = 6
        Me.PanelNc49.Name = "PanelNc49"
        '
        'HeadingUnderline50
        '
        Me.HeadingUnderline50.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline50.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline50.TabIndex = 0
        Me.HeadingUnderline50.Name = "HeadingUnderline50"
        '
        'PanelNc51
        '
        Me.PanelNc51.Location = New System.Drawing.Point(8, 558)
        Me.PanelNc51.Size = New System.Drawing.Size(376, 40)
        Me.PanelNc51.TabIndex = 7
        Me.PanelNc51.Name = "PanelNc51"
        '
        'ButtonNc52
        '
        Me.ButtonNc52.Location = New System.Drawing.Point(8, 8)
        Me.ButtonNc52.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc52.TabIndex = 0
        Me.ButtonNc52.Name = "ButtonNc52"
        '
        'ComboBoxNc53
        '
        Me.ComboBoxNc53.Location = New System.Drawing.Point(196, 8)
        Me.ComboBoxNc53.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc53.TabIndex = 1
        Me.ComboBoxNc53.Name = "ComboBoxNc53"
        '
        'ButtonNc54
        '
        Me.ButtonNc54.Location = New System.Drawing.Point(8, 40)
        Me.ButtonNc54.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc54.TabIndex = 2
        Me.ButtonNc54.Name = "ButtonNc54"
        '
        'CheckBoxNc55
        '
        Me.CheckBoxNc55.Location = New System.Drawing.Point(196, 40)
        Me.CheckBoxNc55.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc55.TabIndex = 3
        Me.CheckBoxNc55.Name = "CheckBoxNc55"
        '
        'CheckBoxNc56
        '
        Me.CheckBoxNc56.Location = New System.Drawing.Point(8, 72)
        Me.CheckBoxNc56.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc56.TabIndex = 4
        Me.CheckBoxNc56.Name = "CheckBoxNc56"
        '
        'CheckBoxNc57
        '
        Me.CheckBoxNc57.Location = New System.Drawing.Point(196, 72)
        Me.CheckBoxNc57.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc57.TabIndex = 5
        Me.CheckBoxNc57.Name = "CheckBoxNc57"
        '
        'CheckBoxNc58
        '
        Me.CheckBoxNc58.Location = New System.Drawing.Point(8, 100)
        Me.CheckBoxNc58.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc58.TabIndex = 6
        Me.CheckBoxNc58.Name = "CheckBoxNc58"
        '
        'PanelNc59
        '
        Me.PanelNc59.Controls.Add(Me.ButtonNc60)
        Me.PanelNc59.Controls.Add(Me.ComboBoxNc61)
        Me.PanelNc59.Controls.Add(Me.ButtonNc62)
        Me.PanelNc59.Location = New System.Drawing.Point(8, 128)
        Me.PanelNc59.Size = New System.Drawing.Size(376, 78)
        Me.PanelNc59.TabIndex = 7
        Me.PanelNc59.Name = "PanelNc59"
        '
        'ButtonNc60
        '
        Me.ButtonNc60.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc60.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc60.TabIndex = 0
        Me.ButtonNc60.Name = "ButtonNc60"
        '
        'ComboBoxNc61
        '
        Me.ComboBoxNc61.Location = New System.Drawing.Point(196, 6)
        Me.ComboBoxNc61.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc61.TabIndex = 1
        Me.ComboBoxNc61.Name = "ComboBoxNc61"
        '
        'ButtonNc62
        '
        Me.ButtonNc62.Location = New System.Drawing.Point(8, 38)
        Me.ButtonNc62.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc62.TabIndex = 2
        Me.ButtonNc62.Name = "ButtonNc62"
        '
        'PanelNc63
        '
        Me.PanelNc63.Controls.Add(Me.ButtonNc64)
        Me.PanelNc63.Controls.Add(Me.ComboBoxNc65)
        Me.PanelNc63.Controls.Add(Me.ButtonNc66)
        Me.PanelNc63.Location = New System.Drawing.Point(8, 212)
        Me.PanelNc63.Size = New System.Drawing.Size(376, 78)
        Me.PanelNc63.TabIndex = 8
        Me.PanelNc63.Name = "PanelNc63"
        '
        'ButtonNc64
        '
        Me.ButtonNc64.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc64.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc64.TabIndex = 0
        Me.ButtonNc64.Name = "ButtonNc64"
        '
        'ComboBoxNc65
        '
        Me.ComboBoxNc65.Location = New System.Drawing.Point(196, 6)
        Me.ComboBoxNc65.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc65.TabIndex = 1
        Me.ComboBoxNc65.Name = "ComboBoxNc65"
        '
        'ButtonNc66
        '
        Me.ButtonNc66.Location = New System.Drawing.Point(8, 38)
        Me.ButtonNc66.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc66.TabIndex = 2
        Me.ButtonNc66.Name = "ButtonNc66"
        '
        'PanelNc67
        '
        Me.PanelNc67.Controls.Add(Me.ButtonNc68)
        Me.PanelNc67.Controls.Add(Me.ComboBoxNc69)
        Me.PanelNc67.Controls.Add(Me.ButtonNc70)
        Me.PanelNc67.Location = New System.Drawing.Point(8, 296)
        Me.PanelNc67.Size = New System.Drawing.Size(376, 78)
        Me.PanelNc67.TabIndex = 9
        Me.PanelNc67.Name = "PanelNc67"
        '
        'ButtonNc68
        '
        Me.ButtonNc68.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc68.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc68.TabIndex = 0
        Me.ButtonNc68.Name = "ButtonNc68"
        '
        'ComboBoxNc69
        '
        Me.ComboBoxNc69.Location = New System.Drawing.Point(196, 6)
        Me.ComboBoxNc69.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc69.TabIndex = 1
        Me.ComboBoxNc69.Name = "ComboBoxNc69"
        '
        'ButtonNc70
        '
        Me.ButtonNc70.Location = New System.Drawing.Point(8, 38)
        Me.ButtonNc70.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc70.TabIndex = 2
        Me.ButtonNc70.Name = "ButtonNc70"
        '
        'TabPage71
        '
        Me.TabPage71.Controls.Add(Me.ButtonNc52)
        Me.TabPage71.Controls.Add(Me.ComboBoxNc53)
        Me.TabPage71.Controls.Add(Me.ButtonNc54)
        Me.TabPage71.Controls.Add(Me.CheckBoxNc55)
        Me.TabPage71.Controls.Add(Me.CheckBoxNc56)
        Me.TabPage71.Controls.Add(Me.CheckBoxNc57)
        Me.TabPage71.Controls.Add(Me.CheckBoxNc58)
        Me.TabPage71.Controls.Add(Me.PanelNc59)
        Me.TabPage71.Controls.Add(Me.PanelNc63)
        Me.TabPage71.Controls.Add(Me.PanelNc67)
        Me.TabPage71.Controls.Add(Me.PanelLabelTop72)
        Me.TabPage71.Controls.Add(Me.PanelNc77)
        Me.TabPage71.Controls.Add(Me.PanelNc80)
        Me.TabPage71.Controls.Add(Me.PanelNc82)
        Me.TabPage71.Controls.Add(Me.TabControlNc470)
        Me.TabPage71.Controls.Add(Me.TabControl)
        Me.TabPage71.AutoScroll = True
        Me.TabPage71.BackColor = System.Drawing.Color.White
        Me.TabPage71.UseVisualStyleBackColor = False
        Me.TabPage71.Name = "TabPage71"
        '
        'PanelLabelTop72
        '
        Me.PanelLabelTop72.Controls.Add(Me.PanelNc73)
        Me.PanelLabelTop72.Location = New System.Drawing.Point(8, 380)
        Me.PanelLabelTop72.Size = New System.Drawing.Size(376, 88)
        Me.PanelLabelTop72.TabIndex = 10
        Me.PanelLabelTop72.Name = "PanelLabelTop72"
        '
        'PanelNc73
        '
        Me.PanelNc73.Controls.Add(Me.ButtonNc74)
        Me.PanelNc73.Controls.Add(Me.HeadingUnderline75)
        Me.PanelNc73.Controls.Add(Me.CheckBoxNc76)
        Me.PanelNc73.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc73.TabIndex = 0
        Me.PanelNc73.Name = "PanelNc73"
        '
        'ButtonNc74
        '
        Me.ButtonNc74.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc74.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc74.TabIndex = 0
        Me.ButtonNc74.Name = "ButtonNc74"
        '
        'HeadingUnderline75
        '
        Me.HeadingUnderline75.Location = New System.Drawing.Point(8, 38)
        Me.HeadingUnderline75.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline75.TabIndex = 1
        Me.HeadingUnderline75.Name = "HeadingUnderline75"
        '
        'CheckBoxNc76
        '
        Me.CheckBoxNc76.Location = New System.Drawing.Point(8, 52)
        Me.CheckBoxNc76.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc76.TabIndex = 2
        Me.CheckBoxNc76.Name = "CheckBoxNc76"
        '
        'PanelNc77
        '
        Me.PanelNc77.Controls.Add(Me.ButtonNc78)
        Me.PanelNc77.Controls.Add(Me.CheckBoxNc79)
        Me.PanelNc77.Location = New System.Drawing.Point(8, 474)
        Me.PanelNc77.Size = New System.Drawing.Size(376, 46)
        Me.PanelNc77.TabIndex = 11
        Me.PanelNc77.Name = "PanelNc77"
        '
        'ButtonNc78
        '
        Me.ButtonNc78.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc78.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc78.TabIndex = 0
        Me.ButtonNc78.Name = "ButtonNc78"
        '
        'CheckBoxNc79
        '
        Me.CheckBoxNc79.Location = New System.Drawing.Point(196, 6)
        Me.CheckBoxNc79.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc79.TabIndex = 1
        Me.CheckBoxNc79.Name = "CheckBoxNc79"
        '
        'PanelNc80
        '
        Me.PanelNc80.Controls.Add(Me.ButtonNc81)
        Me.PanelNc80.Location = New System.Drawing.Point(8, 526)
        Me.PanelNc80.Size = New System.Drawing.Size(376, 46)
        Me.PanelNc80.TabIndex = 12
        Me.PanelNc80.Name = "PanelNc80"
        '
        'ButtonNc81
        '
        Me.ButtonNc81.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc81.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc81.TabIndex = 0
        Me.ButtonNc81.Name = "ButtonNc81"
        '
        'PanelNc82
        '
        Me.PanelNc82.Controls.Add(Me.HeadingUnderline83)
        Me.PanelNc82.Controls.Add(Me.ButtonNc84)
        Me.PanelNc82.Controls.Add(Me.CheckBoxNc85)
        Me.PanelNc82.Controls.Add(Me.CheckBoxNc86)
        Me.PanelNc82.Location = New System.Drawing.Point(8, 578)
        Me.PanelNc82.Size = New System.Drawing.Size(376, 88)
        Me.PanelNc82.TabIndex = 13
        Me.PanelNc82.Name = "PanelNc82"
        '
        'HeadingUnderline83
        '
        Me.HeadingUnderline83.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline83.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline83.TabIndex = 0
        Me.HeadingUnderline83.Name = "HeadingUnderline83"
        '
        'ButtonNc84
        '
        Me.ButtonNc84.Location = New System.Drawing.Point(8, 20)
        Me.ButtonNc84.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc84.TabIndex = 1
        Me.ButtonNc84.Name = "ButtonNc84"
        '
        'CheckBoxNc85
        '
        Me.CheckBoxNc85.Location = New System.Drawing.Point(196, 20)
        Me.CheckBoxNc85.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc85.TabIndex = 2
        Me.CheckBoxNc85.Name = "CheckBoxNc85"
        '
        'CheckBoxNc86
        '
        Me.CheckBoxNc86.Location = New System.Drawing.Point(8, 52)
        Me.CheckBoxNc86.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc86.TabIndex = 3
        Me.CheckBoxNc86.Name = "CheckBoxNc86"
        '
        'PanelNc87
        '
        Me.PanelNc87.Controls.Add(Me.ComboBoxNc88)
        Me.PanelNc87.Controls.Add(Me.ButtonNc89)
        Me.PanelNc87.Controls.Add(Me.ButtonNc90)
        Me.PanelNc87.Controls.Add(Me.LabelNc91)
        Me.PanelNc87.Location = New System.Drawing.Point(8, 8)
        Me.PanelNc87.Size = New System.Drawing.Size(376, 78)
        Me.PanelNc87.TabIndex = 0
        Me.PanelNc87.Name = "PanelNc87"
        '
        'ComboBoxNc88
        '
        Me.ComboBoxNc88.Location = New System.Drawing.Point(8, 6)
        Me.ComboBoxNc88.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc88.TabIndex = 0
        Me.ComboBoxNc88.Name = "ComboBoxNc88"
        '
        'ButtonNc89
        '
        Me.ButtonNc89.Location = New System.Drawing.Point(196, 6)
        Me.ButtonNc89.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc89.TabIndex = 1
        Me.ButtonNc89.Name = "ButtonNc89"
        '
        'ButtonNc90
        '
        Me.ButtonNc90.Location = New System.Drawing.Point(8, 38)
        Me.ButtonNc90.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc90.TabIndex = 2
        Me.ButtonNc90.Name = "ButtonNc90"
        '
        'LabelNc91
        '
        Me.LabelNc91.Location = New System.Drawing.Point(196, 38)
        Me.LabelNc91.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc91.TabIndex = 3
        Me.LabelNc91.Name = "LabelNc91"
        '
        'PanelNc92
        '
        Me.PanelNc92.Controls.Add(Me.ButtonNc93)
        Me.PanelNc92.Controls.Add(Me.CheckBoxNc94)
        Me.PanelNc92.Location = New System.Drawing.Point(8, 92)
        Me.PanelNc92.Size = New System.Drawing.Size(376, 46)
        Me.PanelNc92.TabIndex = 1
        Me.PanelNc92.Name = "PanelNc92"
        '
        'ButtonNc93
        '
        Me.ButtonNc93.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc93.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc93.TabIndex = 0
        Me.ButtonNc93.Name = "ButtonNc93"
        '
        'CheckBoxNc94
        '
        Me.CheckBoxNc94.Location = New System.Drawing.Point(196, 6)
        Me.CheckBoxNc94.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc94.TabIndex = 1
        Me.CheckBoxNc94.Name = "CheckBoxNc94"
        '
        'PanelNc95
        '
        Me.PanelNc95.Controls.Add(Me.LabelNc96)
        Me.PanelNc95.Controls.Add(Me.ButtonNc97)
        Me.PanelNc95.Controls.Add(Me.ComboBoxNc98)
        Me.PanelNc95.Controls.Add(Me.ButtonNc99)
        Me.PanelNc95.Location = New System.Drawing.Point(8, 144)
        Me.PanelNc95.Size = New System.Drawing.Size(376, 78)
        Me.PanelNc95.TabIndex = 2
        Me.PanelNc95.Name = "PanelNc95"
        '
        'LabelNc96
        '
        Me.LabelNc96.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc96.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc96.TabIndex = 0
        Me.LabelNc96.Name = "LabelNc96"
        '
        'ButtonNc97
        '
        Me.ButtonNc97.Location = New System.Drawing.Point(196, 6)
        Me.ButtonNc97.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc97.TabIndex = 1
        Me.ButtonNc97.Name = "ButtonNc97"
        '
        'ComboBoxNc98
        '
        Me.ComboBoxNc98.Location = New System.Drawing.Point(8, 38)
        Me.ComboBoxNc98.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc98.TabIndex = 2
        Me.ComboBoxNc98.Name = "ComboBoxNc98"
        '
        'ButtonNc99
        '
        Me.ButtonNc99.Location = New System.Drawing.Point(196, 38)
        Me.ButtonNc99.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc99.TabIndex = 3
        Me.ButtonNc99.Name = "ButtonNc99"
        '
        'PanelNc100
        '
        Me.PanelNc100.Controls.Add(Me.ButtonNc101)
        Me.PanelNc100.Controls.Add(Me.CheckBoxNc102)
        Me.PanelNc100.Location = New System.Drawing.Point(8, 228)
        Me.PanelNc100.Size = New System.Drawing.Size(376, 46)
        Me.PanelNc100.TabIndex = 3
        Me.PanelNc100.Name = "PanelNc100"
        '
        'ButtonNc101
        '
        Me.ButtonNc101.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc101.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc101.TabIndex = 0
        Me.ButtonNc101.Name = "ButtonNc101"
        '
        'CheckBoxNc102
        '
        Me.CheckBoxNc102.Location = New System.Drawing.Point(196, 6)
        Me.CheckBoxNc102.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc102.TabIndex = 1
        Me.CheckBoxNc102.Name = "CheckBoxNc102"
        '
        'PanelNc103
        '
        Me.PanelNc103.Controls.Add(Me.ComboBoxNc104)
        Me.PanelNc103.Controls.Add(Me.ComboBoxNc105)
        Me.PanelNc103.Controls.Add(Me.LabelNc106)
        Me.PanelNc103.Controls.Add(Me.LabelNc107)
        Me.PanelNc103.Controls.Add(Me.LabelNc108)
        Me.PanelNc103.Controls.Add(Me.HeadingUnderline109)
        Me.PanelNc103.Location = New System.Drawing.Point(8, 280)
        Me.PanelNc103.Size = New System.Drawing.Size(376, 108)
        Me.PanelNc103.TabIndex = 4
        Me.PanelNc103.Name = "PanelNc103"
        '
        'ComboBoxNc104
        '
        Me.ComboBoxNc104.Location = New System.Drawing.Point(8, 6)
        Me.ComboBoxNc104.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc104.TabIndex = 0
        Me.ComboBoxNc104.Name = "ComboBoxNc104"
        '
        'ComboBoxNc105
        '
        Me.ComboBoxNc105.Location = New System.Drawing.Point(196, 6)
        Me.ComboBoxNc105.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc105.TabIndex = 1
        Me.ComboBoxNc105.Name = "ComboBoxNc105"
        '
        'LabelNc106
        '
        Me.LabelNc106.Location = New System.Drawing.Point(8, 34)
        Me.LabelNc106.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc106.TabIndex = 2
        Me.LabelNc106.Name = "LabelNc106"
        '
        'LabelNc107
        '
        Me.LabelNc107.Location = New System.Drawing.Point(196, 34)
        Me.LabelNc107.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc107.TabIndex = 3
        Me.LabelNc107.Name = "LabelNc107"
        '
        'LabelNc108
        '
        Me.LabelNc108.Location = New System.Drawing.Point(8, 60)
        Me.LabelNc108.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc108.TabIndex = 4
        Me.LabelNc108.Name = "LabelNc108"
        '
        'HeadingUnderline109
        '
        Me.HeadingUnderline109.Location = New System.Drawing.Point(8, 86)
        Me.HeadingUnderline109.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline109.TabIndex = 5
        Me.HeadingUnderline109.Name = "HeadingUnderline109"
        '
        'PanelNc110
        '
        Me.PanelNc110.Controls.Add(Me.SplitButton111)
        Me.PanelNc110.Controls.Add(Me.LabelNc112)
        Me.PanelNc110.Controls.Add(Me.ComboBoxNc113)
        Me.PanelNc110.Location = New System.Drawing.Point(8, 394)
        Me.PanelNc110.Size = New System.Drawing.Size(376, 74)
        Me.PanelNc110.TabIndex = 5
        Me.PanelNc110.Name = "PanelNc110"
        '
        'SplitButton111
        '
        Me.SplitButton111.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton111.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton111.TabIndex = 0
        Me.SplitButton111.Name = "SplitButton111"
        '
        'LabelNc112
        '
        Me.LabelNc112.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc112.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc112.TabIndex = 1
        Me.LabelNc112.Name = "LabelNc112"
        '
        'ComboBoxNc113
        '
        Me.ComboBoxNc113.Location = New System.Drawing.Point(8, 38)
        Me.ComboBoxNc113.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc113.TabIndex = 2
        Me.ComboBoxNc113.Name = "ComboBoxNc113"
        '
        'PanelNc114
        '
        Me.PanelNc114.Controls.Add(Me.ComboBoxNc115)
        Me.PanelNc114.Controls.Add(Me.LabelNc116)
        Me.PanelNc114.Controls.Add(Me.SplitButton117)
        Me.PanelNc114.Controls.Add(Me.CheckBoxNc118)
        Me.PanelNc114.Controls.Add(Me.CheckBoxNc119)
        Me.PanelNc114.Location = New System.Drawing.Point(8, 474)
        Me.PanelNc114.Size = New System.Drawing.Size(376, 102)
        Me.PanelNc114.TabIndex = 6
        Me.PanelNc114.Name = "PanelNc114"
        '
        'ComboBoxNc115
        '
        Me.ComboBoxNc115.Location = New System.Drawing.Point(8, 6)
        Me.ComboBoxNc115.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc115.TabIndex = 0
        Me.ComboBoxNc115.Name = "ComboBoxNc115"
        '
        'LabelNc116
        '
        Me.LabelNc116.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc116.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc116.TabIndex = 1
        Me.LabelNc116.Name = "LabelNc116"
        '
        'SplitButton117
        '
        Me.SplitButton117.Location = New System.Drawing.Point(8, 34)
        Me.SplitButton117.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton117.TabIndex = 2
        Me.SplitButton117.Name = "SplitButton117"
        '
        'CheckBoxNc118
        '
        Me.CheckBoxNc118.Location = New System.Drawing.Point(196, 34)
        Me.CheckBoxNc118.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc118.TabIndex = 3
        Me.CheckBoxNc118.Name = "CheckBoxNc118"
        '
        'CheckBoxNc119
        '
        Me.CheckBoxNc119.Location = New System.Drawing.Point(8, 66)
        Me.CheckBoxNc119.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc119.TabIndex = 4
        Me.CheckBoxNc119.Name = "CheckBoxNc119"
        '
        'PanelNc120
        '
        Me.PanelNc120.Location = New System.Drawing.Point(8, 582)
        Me.PanelNc120.Size = New System.Drawing.Size(376, 40)
        Me.PanelNc120.TabIndex = 7
        Me.PanelNc120.Name = "PanelNc120"
        '
        'PanelNc121
        '
        Me.PanelNc121.Controls.Add(Me.ButtonNc122)
        Me.PanelNc121.Controls.Add(Me.ComboBoxNc123)
        Me.PanelNc121.Controls.Add(Me.ButtonNc124)
        Me.PanelNc121.Controls.Add(Me.HeadingUnderline125)
        Me.PanelNc121.Location = New System.Drawing.Point(8, 8)
        Me.PanelNc121.Size = New System.Drawing.Size(376, 92)
        Me.PanelNc121.TabIndex = 0
        Me.PanelNc121.Name = "PanelNc121"
        '
        'ButtonNc122
        '
        Me.ButtonNc122.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc122.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc122.TabIndex = 0
        Me.ButtonNc122.Name = "ButtonNc122"
        '
        'ComboBoxNc123
        '
        Me.ComboBoxNc123.Location = New System.Drawing.Point(196, 6)
        Me.ComboBoxNc123.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc123.TabIndex = 1
        Me.ComboBoxNc123.Name = "ComboBoxNc123"
        '
        'ButtonNc124
        '
        Me.ButtonNc124.Location = New System.Drawing.Point(8, 38)
        Me.ButtonNc124.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc124.TabIndex = 2
        Me.ButtonNc124.Name = "ButtonNc124"
        '
        'HeadingUnderline125
        '
        Me.HeadingUnderline125.Location = New System.Drawing.Point(8, 70)
        Me.HeadingUnderline125.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline125.TabIndex = 3
        Me.HeadingUnderline125.Name = "HeadingUnderline125"
        '
        'PanelNc126
        '
        Me.PanelNc126.Controls.Add(Me.ButtonNc127)
        Me.PanelNc126.Controls.Add(Me.ComboBoxNc128)
        Me.PanelNc126.Controls.Add(Me.ButtonNc129)
        Me.PanelNc126.Controls.Add(Me.CheckBoxNc130)
        Me.PanelNc126.Controls.Add(Me.CheckBoxNc131)
        Me.PanelNc126.Location = New System.Drawing.Point(8, 106)
        Me.PanelNc126.Size = New System.Drawing.Size(376, 106)
        Me.PanelNc126.TabIndex = 1
        Me.PanelNc126.Name = "PanelNc126"
        '
        'ButtonNc127
        '
        Me.ButtonNc127.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc127.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc127.TabIndex = 0
        Me.ButtonNc127.Name = "ButtonNc127"
        '
        'ComboBoxNc128
        '
        Me.ComboBoxNc128.Location = New System.Drawing.Point(196, 6)
        Me.ComboBoxNc128.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc128.TabIndex = 1
        Me.ComboBoxNc128.Name = "ComboBoxNc128"
        '
        'ButtonNc129
        '
        Me.ButtonNc129.Location = New System.Drawing.Point(8, 38)
        Me.ButtonNc129.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc129.TabIndex = 2
        Me.ButtonNc129.Name = "ButtonNc129"
        '
        'CheckBoxNc130
        '
        Me.CheckBoxNc130.Location = New System.Drawing.Point(196, 38)
        Me.CheckBoxNc130.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc130.TabIndex = 3
        Me.CheckBoxNc130.Name = "CheckBoxNc130"
        '
        'CheckBoxNc131
        '
        Me.CheckBoxNc131.Location = New System.Drawing.Point(8, 70)
        Me.CheckBoxNc131.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc131.TabIndex = 4
        Me.CheckBoxNc131.Name = "CheckBoxNc131"
        '
        'PanelNc132
        '
        Me.PanelNc132.Controls.Add(Me.ComboBoxNc133)
        Me.PanelNc132.Controls.Add(Me.ButtonNc134)
        Me.PanelNc132.Controls.Add(Me.ComboBoxNc135)
        Me.PanelNc132.Controls.Add(Me.HeadingUnderline136)
        Me.PanelNc132.Controls.Add(Me.LabelNc137)
        Me.PanelNc132.Controls.Add(Me.LabelNc138)
        Me.PanelNc132.Controls.Add(Me.LabelNc139)
        Me.PanelNc132.Location = New System.Drawing.Point(8, 218)
        Me.PanelNc132.Size = New System.Drawing.Size(376, 140)
        Me.PanelNc132.TabIndex = 2
        Me.PanelNc132.Name = "PanelNc132"
        '
        'ComboBoxNc133
        '
        Me.ComboBoxNc133.Location = New System.Drawing.Point(8, 6)
        Me.ComboBoxNc133.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc133.TabIndex = 0
        Me.ComboBoxNc133.Name = "ComboBoxNc133"
        '
        'ButtonNc134
        '
        Me.ButtonNc134.Location = New System.Drawing.Point(196, 6)
        Me.ButtonNc134.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc134.TabIndex = 1
        Me.ButtonNc134.Name = "ButtonNc134"
        '
        'ComboBoxNc135
        '
        Me.ComboBoxNc135.Location = New System.Drawing.Point(8, 38)
        Me.ComboBoxNc135.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc135.TabIndex = 2
        Me.ComboBoxNc135.Name = "ComboBoxNc135"
        '
        'HeadingUnderline136
        '
        Me.HeadingUnderline136.Location = New System.Drawing.Point(8, 66)
        Me.HeadingUnderline136.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline136.TabIndex = 3
        Me.HeadingUnderline136.Name = "HeadingUnderline136"
        '
        'LabelNc137
        '
        Me.LabelNc137.Location = New System.Drawing.Point(8, 80)
        Me.LabelNc137.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc137.TabIndex = 4
        Me.LabelNc137.Name = "LabelNc137"
        '
        'LabelNc138
        '
        Me.LabelNc138.Location = New System.Drawing.Point(196, 80)
        Me.LabelNc138.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc138.TabIndex = 5
        Me.LabelNc138.Name = "LabelNc138"
        '
        'LabelNc139
        '
        Me.LabelNc139.Location = New System.Drawing.Point(8, 106)
        Me.LabelNc139.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc139.TabIndex = 6
        Me.LabelNc139.Name = "LabelNc139"
        '
        'TabPage140
        '
        Me.TabPage140.Controls.Add(Me.PanelNc87)
        Me.TabPage140.Controls.Add(Me.PanelNc92)
        Me.TabPage140.Controls.Add(Me.PanelNc95)
        Me.TabPage140.Controls.Add(Me.PanelNc100)
        Me.TabPage140.Controls.Add(Me.PanelNc103)
        Me.TabPage140.Controls.Add(Me.PanelNc110)
        Me.TabPage140.Controls.Add(Me.PanelNc114)
        Me.TabPage140.Controls.Add(Me.PanelNc120)
        Me.TabPage140.Controls.Add(Me.TabControlNc732)
        Me.TabPage140.AutoScroll = True
        Me.TabPage140.BackColor = System.Drawing.Color.White
        Me.TabPage140.UseVisualStyleBackColor = False
        Me.TabPage140.Name = "TabPage140"
        '
        'PanelLabelTop141
        '
        Me.PanelLabelTop141.Controls.Add(Me.PanelNc142)
        Me.PanelLabelTop141.Location = New System.Drawing.Point(8, 364)
        Me.PanelLabelTop141.Size = New System.Drawing.Size(376, 88)
        Me.PanelLabelTop141.TabIndex = 3
        Me.PanelLabelTop141.Name = "PanelLabelTop141"
        '
        'PanelNc142
        '
        Me.PanelNc142.Controls.Add(Me.PanelNc143)
        Me.PanelNc142.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc142.TabIndex = 0
        Me.PanelNc142.Name = "PanelNc142"
        '
        'PanelNc143
        '
        Me.PanelNc143.Controls.Add(Me.ButtonNc144)
        Me.PanelNc143.Controls.Add(Me.ButtonNc145)
        Me.PanelNc143.Controls.Add(Me.HeadingUnderline146)
        Me.PanelNc143.Controls.Add(Me.CheckBoxNc147)
        Me.PanelNc143.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc143.TabIndex = 0
        Me.PanelNc143.Name = "PanelNc143"
        '
        'ButtonNc144
        '
        Me.ButtonNc144.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc144.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc144.TabIndex = 0
        Me.ButtonNc144.Name = "ButtonNc144"
        '
        'ButtonNc145
        '
        Me.ButtonNc145.Location = New System.Drawing.Point(196, 6)
        Me.ButtonNc145.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc145.TabIndex = 1
        Me.ButtonNc145.Name = "ButtonNc145"
        '
        'HeadingUnderline146
        '
        Me.HeadingUnderline146.Location = New System.Drawing.Point(8, 38)
        Me.HeadingUnderline146.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline146.TabIndex = 2
        Me.HeadingUnderline146.Name = "HeadingUnderline146"
        '
        'CheckBoxNc147
        '
        Me.CheckBoxNc147.Location = New System.Drawing.Point(8, 52)
        Me.CheckBoxNc147.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc147.TabIndex = 3
        Me.CheckBoxNc147.Name = "CheckBoxNc147"
        '
        'PanelNc148
        '
        Me.PanelNc148.Controls.Add(Me.ButtonNc149)
        Me.PanelNc148.Controls.Add(Me.CheckBoxNc150)
        Me.PanelNc148.Location = New System.Drawing.Point(8, 458)
        Me.PanelNc148.Size = New System.Drawing.Size(376, 46)
        Me.PanelNc148.TabIndex = 4
        Me.PanelNc148.Name = "PanelNc148"
        '
        'ButtonNc149
        '
        Me.ButtonNc149.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc149.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc149.TabIndex = 0
        Me.ButtonNc149.Name = "ButtonNc149"
        '
        'CheckBoxNc150
        '
        Me.CheckBoxNc150.Location = New System.Drawing.Point(196, 6)
        Me.CheckBoxNc150.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc150.TabIndex = 1
        Me.CheckBoxNc150.Name = "CheckBoxNc150"
        '
        'PanelNc151
        '
        Me.PanelNc151.Controls.Add(Me.ButtonNc152)
        Me.PanelNc151.Location = New System.Drawing.Point(8, 510)
        Me.PanelNc151.Size = New System.Drawing.Size(376, 46)
        Me.PanelNc151.TabIndex = 5
        Me.PanelNc151.Name = "PanelNc151"
        '
        'ButtonNc152
        '
        Me.ButtonNc152.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc152.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc152.TabIndex = 0
        Me.ButtonNc152.Name = "ButtonNc152"
        '
        'PanelNc153
        '
        Me.PanelNc153.Controls.Add(Me.ButtonNc154)
        Me.PanelNc153.Controls.Add(Me.LabelNc155)
        Me.PanelNc153.Location = New System.Drawing.Point(8, 562)
        Me.PanelNc153.Size = New System.Drawing.Size(376, 46)
        Me.PanelNc153.TabIndex = 6
        Me.PanelNc153.Name = "PanelNc153"
        '
        'ButtonNc154
        '
        Me.ButtonNc154.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc154.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc154.TabIndex = 0
        Me.ButtonNc154.Name = "ButtonNc154"
        '
        'LabelNc155
        '
        Me.LabelNc155.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc155.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc155.TabIndex = 1
        Me.LabelNc155.Name = "LabelNc155"
        '
        'ComboBoxNc156
        '
        Me.ComboBoxNc156.Location = New System.Drawing.Point(8, 8)
        Me.ComboBoxNc156.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc156.TabIndex = 0
        Me.ComboBoxNc156.Name = "ComboBoxNc156"
        '
        'ButtonNc157
        '
        Me.ButtonNc157.Location = New System.Drawing.Point(196, 8)
        Me.ButtonNc157.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc157.TabIndex = 1
        Me.ButtonNc157.Name = "ButtonNc157"
        '
        'CheckBoxNc158
        '
        Me.CheckBoxNc158.Location = New System.Drawing.Point(8, 40)
        Me.CheckBoxNc158.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc158.TabIndex = 2
        Me.CheckBoxNc158.Name = "CheckBoxNc158"
        '
        'CheckBoxNc159
        '
        Me.CheckBoxNc159.Location = New System.Drawing.Point(196, 40)
        Me.CheckBoxNc159.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc159.TabIndex = 3
        Me.CheckBoxNc159.Name = "CheckBoxNc159"
        '
        'PanelNc160
        '
        Me.PanelNc160.Controls.Add(Me.ButtonNc161)
        Me.PanelNc160.Location = New System.Drawing.Point(8, 68)
        Me.PanelNc160.Size = New System.Drawing.Size(376, 46)
        Me.PanelNc160.TabIndex = 4
        Me.PanelNc160.Name = "PanelNc160"
        '
        'ButtonNc161
        '
        Me.ButtonNc161.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc161.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc161.TabIndex = 0
        Me.ButtonNc161.Name = "ButtonNc161"
        '
        'PanelNc162
        '
        Me.PanelNc162.Controls.Add(Me.LabelNc163)
        Me.PanelNc162.Controls.Add(Me.ButtonNc164)
        Me.PanelNc162.Controls.Add(Me.ComboBoxNc165)
        Me.PanelNc162.Controls.Add(Me.ButtonNc166)
        Me.PanelNc162.Controls.Add(Me.HeadingUnderline167)
        Me.PanelNc162.Controls.Add(Me.CheckBoxNc168)
        Me.PanelNc162.Controls.Add(Me.CheckBoxNc169)
        Me.PanelNc162.Location = New System.Drawing.Point(8, 120)
        Me.PanelNc162.Size = New System.Drawing.Size(376, 120)
        Me.PanelNc162.TabIndex = 5
        Me.PanelNc162.Name = "PanelNc162"
        '
        'LabelNc163
        '
        Me.LabelNc163.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc163.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc163.TabIndex = 0
        Me.LabelNc163.Name = "LabelNc163"
        '
        'ButtonNc164
        '
        Me.ButtonNc164.Location = New System.Drawing.Point(196, 6)
        Me.ButtonNc164.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc164.TabIndex = 1
        Me.ButtonNc164.Name = "ButtonNc164"
        '
        'ComboBoxNc165
        '
        Me.ComboBoxNc165.Location = New System.Drawing.Point(8, 38)
        Me.ComboBoxNc165.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc165.TabIndex = 2
        Me.ComboBoxNc165.Name = "ComboBoxNc165"
        '
        'ButtonNc166
        '
        Me.ButtonNc166.Location = New System.Drawing.Point(196, 38)
        Me.ButtonNc166.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc166.TabIndex = 3
        Me.ButtonNc166.Name = "ButtonNc166"
        '
        'HeadingUnderline167
        '
        Me.HeadingUnderline167.Location = New System.Drawing.Point(8, 70)
        Me.HeadingUnderline167.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline167.TabIndex = 4
        Me.HeadingUnderline167.Name = "HeadingUnderline167"
        '
        'CheckBoxNc168
        '
        Me.CheckBoxNc168.Location = New System.Drawing.Point(8, 84)
        Me.CheckBoxNc168.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc168.TabIndex = 5
        Me.CheckBoxNc168.Name = "CheckBoxNc168"
        '
        'CheckBoxNc169
        '
        Me.CheckBoxNc169.Location = New System.Drawing.Point(196, 84)
        Me.CheckBoxNc169.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc169.TabIndex = 6
        Me.CheckBoxNc169.Name = "CheckBoxNc169"
        '
        'PanelNc170
        '
        Me.PanelNc170.Controls.Add(Me.ButtonNc171)
        Me.PanelNc170.Location = New System.Drawing.Point(8, 246)
        Me.PanelNc170.Size = New System.Drawing.Size(376, 46)
        Me.PanelNc170.TabIndex = 6
        Me.PanelNc170.Name = "PanelNc170"
        '
        'ButtonNc171
        '
        Me.ButtonNc171.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc171.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc171.TabIndex = 0
        Me.ButtonNc171.Name = "ButtonNc171"
        '
        'PanelNc172
        '
        Me.PanelNc172.Controls.Add(Me.ComboBoxNc173)
        Me.PanelNc172.Controls.Add(Me.LabelNc174)
        Me.PanelNc172.Controls.Add(Me.ComboBoxNc175)
        Me.PanelNc172.Controls.Add(Me.LabelNc176)
        Me.PanelNc172.Controls.Add(Me.HeadingUnderline177)
        Me.PanelNc172.Controls.Add(Me.LabelNc178)
        Me.PanelNc172.Controls.Add(Me.CheckBoxNc179)
        Me.PanelNc172.Location = New System.Drawing.Point(8, 298)
        Me.PanelNc172.Size = New System.Drawing.Size(376, 112)
        Me.PanelNc172.TabIndex = 7
        Me.PanelNc172.Name = "PanelNc172"
        '
        'ComboBoxNc173
        '
        Me.ComboBoxNc173.Location = New System.Drawing.Point(8, 6)
        Me.ComboBoxNc173.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc173.TabIndex = 0
        Me.ComboBoxNc173.Name = "ComboBoxNc173"
        '
        'LabelNc174
        '
        Me.LabelNc174.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc174.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc174.TabIndex = 1
        Me.LabelNc174.Name = "LabelNc174"
        '
        'ComboBoxNc175
        '
        Me.ComboBoxNc175.Location = New System.Drawing.Point(8, 34)
        Me.ComboBoxNc175.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc175.TabIndex = 2
        Me.ComboBoxNc175.Name = "ComboBoxNc175"
        '
        'LabelNc176
        '
        Me.LabelNc176.Location = New System.Drawing.Point(196, 34)
        Me.LabelNc176.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc176.TabIndex = 3
        Me.LabelNc176.Name = "LabelNc176"
        '
        'HeadingUnderline177
        '
        Me.HeadingUnderline177.Location = New System.Drawing.Point(8, 62)
        Me.HeadingUnderline177.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline177.TabIndex = 4
        Me.HeadingUnderline177.Name = "HeadingUnderline177"
        '
        'LabelNc178
        '
        Me.LabelNc178.Location = New System.Drawing.Point(8, 76)
        Me.LabelNc178.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc178.TabIndex = 5
        Me.LabelNc178.Name = "LabelNc178"
        '
        'CheckBoxNc179
        '
        Me.CheckBoxNc179.Location = New System.Drawing.Point(196, 76)
        Me.CheckBoxNc179.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc179.TabIndex = 6
        Me.CheckBoxNc179.Name = "CheckBoxNc179"
        '
        'PanelNc180
        '
        Me.PanelNc180.Controls.Add(Me.LabelNc181)
        Me.PanelNc180.Controls.Add(Me.SplitButton182)
        Me.PanelNc180.Controls.Add(Me.ComboBoxNc183)
        Me.PanelNc180.Location = New System.Drawing.Point(8, 416)
        Me.PanelNc180.Size = New System.Drawing.Size(376, 74)
        Me.PanelNc180.TabIndex = 8
        Me.PanelNc180.Name = "PanelNc180"
        '
        'LabelNc181
        '
        Me.LabelNc181.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc181.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc181.TabIndex = 0
        Me.LabelNc181.Name = "LabelNc181"
        '
        'SplitButton182
        '
        Me.SplitButton182.Location = New System.Drawing.Point(196, 6)
        Me.SplitButton182.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton182.TabIndex = 1
        Me.SplitButton182.Name = "SplitButton182"
        '
        'ComboBoxNc183
        '
        Me.ComboBoxNc183.Location = New System.Drawing.Point(8, 38)
        Me.ComboBoxNc183.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc183.TabIndex = 2
        Me.ComboBoxNc183.Name = "ComboBoxNc183"
        '
        'PanelNc184
        '
        Me.PanelNc184.Controls.Add(Me.ComboBoxNc185)
        Me.PanelNc184.Controls.Add(Me.SplitButton186)
        Me.PanelNc184.Controls.Add(Me.LabelNc187)
        Me.PanelNc184.Controls.Add(Me.CheckBoxNc188)
        Me.PanelNc184.Location = New System.Drawing.Point(8, 496)
        Me.PanelNc184.Size = New System.Drawing.Size(376, 74)
        Me.PanelNc184.TabIndex = 9
        Me.PanelNc184.Name = "PanelNc184"
        '
        'ComboBoxNc185
        '
        Me.ComboBoxNc185.Location = New System.Drawing.Point(8, 6)
        Me.ComboBoxNc185.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc185.TabIndex = 0
        Me.ComboBoxNc185.Name = "ComboBoxNc185"
        '
        'SplitButton186
        '
        Me.SplitButton186.Location = New System.Drawing.Point(196, 6)
        Me.SplitButton186.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton186.TabIndex = 1
        Me.SplitButton186.Name = "SplitButton186"
        '
        'LabelNc187
        '
        Me.LabelNc187.Location = New System.Drawing.Point(8, 38)
        Me.LabelNc187.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc187.TabIndex = 2
        Me.LabelNc187.Name = "LabelNc187"
        '
        'CheckBoxNc188
        '
        Me.CheckBoxNc188.Location = New System.Drawing.Point(196, 38)
        Me.CheckBoxNc188.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc188.TabIndex = 3
        Me.CheckBoxNc188.Name = "CheckBoxNc188"
        '
        'PanelNc189
        '
        Me.PanelNc189.Location = New System.Drawing.Point(8, 576)
        Me.PanelNc189.Size = New System.Drawing.Size(376, 40)
        Me.PanelNc189.TabIndex = 10
        Me.PanelNc189.Name = "PanelNc189"
        '
        'PanelNc190
        '
        Me.PanelNc190.Controls.Add(Me.ButtonNc191)
        Me.PanelNc190.Controls.Add(Me.ComboBoxNc192)
        Me.PanelNc190.Controls.Add(Me.ButtonNc193)
        Me.PanelNc190.Controls.Add(Me.HeadingUnderline194)
        Me.PanelNc190.Location = New System.Drawing.Point(8, 8)
        Me.PanelNc190.Size = New System.Drawing.Size(376, 92)
        Me.PanelNc190.TabIndex = 0
        Me.PanelNc190.Name = "PanelNc190"
        '
        'ButtonNc191
        '
        Me.ButtonNc191.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc191.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc191.TabIndex = 0
        Me.ButtonNc191.Name = "ButtonNc191"
        '
        'ComboBoxNc192
        '
        Me.ComboBoxNc192.Location = New System.Drawing.Point(196, 6)
        Me.ComboBoxNc192.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc192.TabIndex = 1
        Me.ComboBoxNc192.Name = "ComboBoxNc192"
        '
        'ButtonNc193
        '
        Me.ButtonNc193.Location = New System.Drawing.Point(8, 38)
        Me.ButtonNc193.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc193.TabIndex = 2
        Me.ButtonNc193.Name = "ButtonNc193"
        '
        'HeadingUnderline194
        '
        Me.HeadingUnderline194.Location = New System.Drawing.Point(8, 70)
        Me.HeadingUnderline194.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline194.TabIndex = 3
        Me.HeadingUnderline194.Name = "HeadingUnderline194"
        '
        'PanelNc195
        '
        Me.PanelNc195.Controls.Add(Me.ButtonNc196)
        Me.PanelNc195.Controls.Add(Me.ComboBoxNc197)
        Me.PanelNc195.Controls.Add(Me.ButtonNc198)
        Me.PanelNc195.Controls.Add(Me.CheckBoxNc199)
        Me.PanelNc195.Controls.Add(Me.CheckBoxNc200)
        Me.PanelNc195.Location = New System.Drawing.Point(8, 106)
        Me.PanelNc195.Size = New System.Drawing.Size(376, 106)
        Me.PanelNc195.TabIndex = 1
        Me.PanelNc195.Name = "PanelNc195"
        '
        'ButtonNc196
        '
        Me.ButtonNc196.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc196.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc196.TabIndex = 0
        Me.ButtonNc196.Name = "ButtonNc196"
        '
        'ComboBoxNc197
        '
        Me.ComboBoxNc197.Location = New System.Drawing.Point(196, 6)
        Me.ComboBoxNc197.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc197.TabIndex = 1
        Me.ComboBoxNc197.Name = "ComboBoxNc197"
        '
        'ButtonNc198
        '
        Me.ButtonNc198.Location = New System.Drawing.Point(8, 38)
        Me.ButtonNc198.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc198.TabIndex = 2
        Me.ButtonNc198.Name = "ButtonNc198"
        '
        'CheckBoxNc199
        '
        Me.CheckBoxNc199.Location = New System.Drawing.Point(196, 38)
        Me.CheckBoxNc199.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc199.TabIndex = 3
        Me.CheckBoxNc199.Name = "CheckBoxNc199"
        '
        'CheckBoxNc200
        '
        Me.CheckBoxNc200.Location = New System.Drawing.Point(8, 70)
        Me.CheckBoxNc200.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc200.TabIndex = 4
        Me.CheckBoxNc200.Name = "CheckBoxNc200"
        '
        'PanelNc201
        '
        Me.PanelNc201.Controls.Add(Me.ComboBoxNc202)
        Me.PanelNc201.Controls.Add(Me.LabelNc203)
        Me.PanelNc201.Controls.Add(Me.HeadingUnderline204)
        Me.PanelNc201.Location = New System.Drawing.Point(8, 218)
        Me.PanelNc201.Size = New System.Drawing.Size(376, 56)
        Me.PanelNc201.TabIndex = 2
        Me.PanelNc201.Name = "PanelNc201"
        '
        'ComboBoxNc202
        '
        Me.ComboBoxNc202.Location = New System.Drawing.Point(8, 6)
        Me.ComboBoxNc202.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc202.TabIndex = 0
        Me.ComboBoxNc202.Name = "ComboBoxNc202"
        '
        'LabelNc203
        '
        Me.LabelNc203.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc203.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc203.TabIndex = 1
        Me.LabelNc203.Name = "LabelNc203"
        '
        'HeadingUnderline204
        '
        Me.HeadingUnderline204.Location = New System.Drawing.Point(8, 34)
        Me.HeadingUnderline204.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline204.TabIndex = 2
        Me.HeadingUnderline204.Name = "HeadingUnderline204"
        '
        'PanelNc205
        '
        Me.PanelNc205.Controls.Add(Me.ComboBoxNc206)
        Me.PanelNc205.Controls.Add(Me.LabelNc207)
        Me.PanelNc205.Controls.Add(Me.ButtonNc208)
        Me.PanelNc205.Controls.Add(Me.HeadingUnderline209)
        Me.PanelNc205.Controls.Add(Me.LabelNc210)
        Me.PanelNc205.Controls.Add(Me.LabelNc211)
        Me.PanelNc205.Location = New System.Drawing.Point(8, 280)
        Me.PanelNc205.Size = New System.Drawing.Size(376, 114)
        Me.PanelNc205.TabIndex = 3
        Me.PanelNc205.Name = "PanelNc205"
        '
        'ComboBoxNc206
        '
        Me.ComboBoxNc206.Location = New System.Drawing.Point(8, 6)
        Me.ComboBoxNc206.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc206.TabIndex = 0
        Me.ComboBoxNc206.Name = "ComboBoxNc206"
        '
        'LabelNc207
        '
        Me.LabelNc207.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc207.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc207.TabIndex = 1
        Me.LabelNc207.Name = "LabelNc207"
        '
        'ButtonNc208
        '
        Me.ButtonNc208.Location = New System.Drawing.Point(8, 34)
        Me.ButtonNc208.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc208.TabIndex = 2
        Me.ButtonNc208.Name = "ButtonNc208"
        '
        'HeadingUnderline209
        '
        Me.HeadingUnderline209.Location = New System.Drawing.Point(8, 66)
        Me.HeadingUnderline209.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline209.TabIndex = 3
        Me.HeadingUnderline209.Name = "HeadingUnderline209"
        '
        'LabelNc210
        '
        Me.LabelNc210.Location = New System.Drawing.Point(8, 80)
        Me.LabelNc210.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc210.TabIndex = 4
        Me.LabelNc210.Name = "LabelNc210"
        '
        'LabelNc211
        '
        Me.LabelNc211.Location = New System.Drawing.Point(196, 80)
        Me.LabelNc211.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc211.TabIndex = 5
        Me.LabelNc211.Name = "LabelNc211"
        '
        'TabPage212
        '
        Me.TabPage212.Controls.Add(Me.PanelNc121)
        Me.TabPage212.Controls.Add(Me.PanelNc126)
        Me.TabPage212.Controls.Add(Me.PanelNc132)
        Me.TabPage212.Controls.Add(Me.PanelLabelTop141)
        Me.TabPage212.Controls.Add(Me.PanelNc148)
        Me.TabPage212.Controls.Add(Me.PanelNc151)
        Me.TabPage212.Controls.Add(Me.PanelNc153)
        Me.TabPage212.Controls.Add(Me.MainTabControl)
        Me.TabPage212.AutoScroll = True
        Me.TabPage212.BackColor = System.Drawing.Color.White
        Me.TabPage212.UseVisualStyleBackColor = False
        Me.TabPage212.Name = "TabPage212"
        '
        'PanelLabelTop213
        '
        Me.PanelLabelTop213.Controls.Add(Me.PanelNc214)
        Me.PanelLabelTop213.Location = New System.Drawing.Point(8, 400)
        Me.PanelLabelTop213.Size = New System.Drawing.Size(376, 88)
        Me.PanelLabelTop213.TabIndex = 4
        Me.PanelLabelTop213.Name = "PanelLabelTop213"
        '
        'PanelNc214
        '
        Me.PanelNc214.Controls.Add(Me.PanelNc215)
        Me.PanelNc214.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc214.TabIndex = 0
        Me.PanelNc214.Name = "PanelNc214"
        '
        'PanelNc215
        '
        Me.PanelNc215.Controls.Add(Me.SplitButton216)
        Me.PanelNc215.Controls.Add(Me.ComboBoxNc217)
        Me.PanelNc215.Controls.Add(Me.HeadingUnderline218)
        Me.PanelNc215.Controls.Add(Me.CheckBoxNc219)
        Me.PanelNc215.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc215.TabIndex = 0
        Me.PanelNc215.Name = "PanelNc215"
        '
        'SplitButton216
        '
        Me.SplitButton216.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton216.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton216.TabIndex = 0
        Me.SplitButton216.Name = "SplitButton216"
        '
        'ComboBoxNc217
        '
        Me.ComboBoxNc217.Location = New System.Drawing.Point(196, 6)
        Me.ComboBoxNc217.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc217.TabIndex = 1
        Me.ComboBoxNc217.Name = "ComboBoxNc217"
        '
        'HeadingUnderline218
        '
        Me.HeadingUnderline218.Location = New System.Drawing.Point(8, 38)
        Me.HeadingUnderline218.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline218.TabIndex = 2
        Me.HeadingUnderline218.Name = "HeadingUnderline218"
        '
        'CheckBoxNc219
        '
        Me.CheckBoxNc219.Location = New System.Drawing.Point(8, 52)
        Me.CheckBoxNc219.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc219.TabIndex = 3
        Me.CheckBoxNc219.Name = "CheckBoxNc219"
        '
        'PanelNc220
        '
        Me.PanelNc220.Controls.Add(Me.SplitButton221)
        Me.PanelNc220.Controls.Add(Me.ComboBoxNc222)
        Me.PanelNc220.Controls.Add(Me.CheckBoxNc223)
        Me.PanelNc220.Controls.Add(Me.CheckBoxNc224)
        Me.PanelNc220.Location = New System.Drawing.Point(8, 494)
        Me.PanelNc220.Size = New System.Drawing.Size(376, 74)
        Me.PanelNc220.TabIndex = 5
        Me.PanelNc220.Name = "PanelNc220"
        '
        'SplitButton221
        '
        Me.SplitButton221.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton221.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton221.TabIndex = 0
        Me.SplitButton221.Name = "SplitButton221"
        '
        'ComboBoxNc222
        '
        Me.ComboBoxNc222.Location = New System.Drawing.Point(196, 6)
        Me.ComboBoxNc222.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc222.TabIndex = 1
        Me.ComboBoxNc222.Name = "ComboBoxNc222"
        '
        'CheckBoxNc223
        '
        Me.CheckBoxNc223.Location = New System.Drawing.Point(8, 38)
        Me.CheckBoxNc223.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc223.TabIndex = 2
        Me.CheckBoxNc223.Name = "CheckBoxNc223"
        '
        'CheckBoxNc224
        '
        Me.CheckBoxNc224.Location = New System.Drawing.Point(196, 38)
        Me.CheckBoxNc224.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc224.TabIndex = 3
        Me.CheckBoxNc224.Name = "CheckBoxNc224"
        '
        'PanelNc225
        '
        Me.PanelNc225.Controls.Add(Me.SplitButton226)
        Me.PanelNc225.Controls.Add(Me.CheckBoxNc227)
        Me.PanelNc225.Location = New System.Drawing.Point(8, 8)
        Me.PanelNc225.Size = New System.Drawing.Size(376, 46)
        Me.PanelNc225.TabIndex = 0
        Me.PanelNc225.Name = "PanelNc225"
        '
        'SplitButton226
        '
        Me.SplitButton226.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton226.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton226.TabIndex = 0
        Me.SplitButton226.Name = "SplitButton226"
        '
        'CheckBoxNc227
        '
        Me.CheckBoxNc227.Location = New System.Drawing.Point(196, 6)
        Me.CheckBoxNc227.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc227.TabIndex = 1
        Me.CheckBoxNc227.Name = "CheckBoxNc227"
        '
        'PanelNc228
        '
        Me.PanelNc228.Controls.Add(Me.SplitButton229)
        Me.PanelNc228.Location = New System.Drawing.Point(8, 60)
        Me.PanelNc228.Size = New System.Drawing.Size(376, 46)
        Me.PanelNc228.TabIndex = 1
        Me.PanelNc228.Name = "PanelNc228"
        '
        'SplitButton229
        '
        Me.SplitButton229.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton229.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton229.TabIndex = 0
        Me.SplitButton229.Name = "SplitButton229"
        '
        'PanelNc230
        '
        Me.PanelNc230.Controls.Add(Me.HeadingUnderline231)
        Me.PanelNc230.Controls.Add(Me.CheckBoxNc232)
        Me.PanelNc230.Location = New System.Drawing.Point(8, 112)
        Me.PanelNc230.Size = New System.Drawing.Size(376, 56)
        Me.PanelNc230.TabIndex = 2
        Me.PanelNc230.Name = "PanelNc230"
        '
        'HeadingUnderline231
        '
        Me.HeadingUnderline231.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline231.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline231.TabIndex = 0
        Me.HeadingUnderline231.Name = "HeadingUnderline231"
        '
        'CheckBoxNc232
        '
        Me.CheckBoxNc232.Location = New System.Drawing.Point(8, 20)
        Me.CheckBoxNc232.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc232.TabIndex = 1
        Me.CheckBoxNc232.Name = "CheckBoxNc232"
        '
        'PanelNc233
        '
        Me.PanelNc233.Controls.Add(Me.SplitButton234)
        Me.PanelNc233.Controls.Add(Me.ComboBoxNc235)
        Me.PanelNc233.Location = New System.Drawing.Point(8, 174)
        Me.PanelNc233.Size = New System.Drawing.Size(376, 46)
        Me.PanelNc233.TabIndex = 3
        Me.PanelNc233.Name = "PanelNc233"
        '
        'SplitButton234
        '
        Me.SplitButton234.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton234.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton234.TabIndex = 0
        Me.SplitButton234.Name = "SplitButton234"
        '
        'ComboBoxNc235
        '
        Me.ComboBoxNc235.Location = New System.Drawing.Point(196, 6)
        Me.ComboBoxNc235.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc235.TabIndex = 1
        Me.ComboBoxNc235.Name = "ComboBoxNc235"
        '
        'PanelNc236
        '
        Me.PanelNc236.Controls.Add(Me.SplitButton237)
        Me.PanelNc236.Location = New System.Drawing.Point(8, 226)
        Me.PanelNc236.Size = New System.Drawing.Size(376, 46)
        Me.PanelNc236.TabIndex = 4
        Me.PanelNc236.Name = "PanelNc236"
        '
        'SplitButton237
        '
        Me.SplitButton237.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton237.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton237.TabIndex = 0
        Me.SplitButton237.Name = "SplitButton237"
        '
        'PanelNc238
        '
        Me.PanelNc238.Controls.Add(Me.SplitButton239)
        Me.PanelNc238.Controls.Add(Me.ComboBoxNc240)
        Me.PanelNc238.Controls.Add(Me.CheckBoxNc241)
        Me.PanelNc238.Controls.Add(Me.CheckBoxNc242)
        Me.PanelNc238.Controls.Add(Me.CheckBoxNc243)
        Me.PanelNc238.Location = New System.Drawing.Point(8, 278)
        Me.PanelNc238.Size = New System.Drawing.Size(376, 102)
        Me.PanelNc238.TabIndex = 5
        Me.PanelNc238.Name = "PanelNc238"
        '
        'SplitButton239
        '
        Me.SplitButton239.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton239.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton239.TabIndex = 0
        Me.SplitButton239.Name = "SplitButton239"
        '
        'ComboBoxNc240
        '
        Me.ComboBoxNc240.Location = New System.Drawing.Point(196, 6)
        Me.ComboBoxNc240.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc240.TabIndex = 1
        Me.ComboBoxNc240.Name = "ComboBoxNc240"
        '
        'CheckBoxNc241
        '
        Me.CheckBoxNc241.Location = New System.Drawing.Point(8, 38)
        Me.CheckBoxNc241.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc241.TabIndex = 2
        Me.CheckBoxNc241.Name = "CheckBoxNc241"
        '
        'CheckBoxNc242
        '
        Me.CheckBoxNc242.Location = New System.Drawing.Point(196, 38)
        Me.CheckBoxNc242.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc242.TabIndex = 3
        Me.CheckBoxNc242.Name = "CheckBoxNc242"
        '
        'CheckBoxNc243
        '
        Me.CheckBoxNc243.Location = New System.Drawing.Point(8, 66)
        Me.CheckBoxNc243.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc243.TabIndex = 4
        Me.CheckBoxNc243.Name = "CheckBoxNc243"
        '
        'PanelNc244
        '
        Me.PanelNc244.Controls.Add(Me.SplitButton245)
        Me.PanelNc244.Location = New System.Drawing.Point(8, 386)
        Me.PanelNc244.Size = New System.Drawing.Size(376, 46)
        Me.PanelNc244.TabIndex = 6
        Me.PanelNc244.Name = "PanelNc244"
        '
        'SplitButton245
        '
        Me.SplitButton245.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton245.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton245.TabIndex = 0
        Me.SplitButton245.Name = "SplitButton245"
        '
        'TabPage246
        '
        Me.TabPage246.Controls.Add(Me.ComboBoxNc156)
        Me.TabPage246.Controls.Add(Me.ButtonNc157)
        Me.TabPage246.Controls.Add(Me.CheckBoxNc158)
        Me.TabPage246.Controls.Add(Me.CheckBoxNc159)
        Me.TabPage246.Controls.Add(Me.PanelNc160)
        Me.TabPage246.Controls.Add(Me.PanelNc162)
        Me.TabPage246.Controls.Add(Me.PanelNc170)
        Me.TabPage246.Controls.Add(Me.PanelNc172)
        Me.TabPage246.Controls.Add(Me.PanelNc180)
        Me.TabPage246.Controls.Add(Me.PanelNc184)
        Me.TabPage246.Controls.Add(Me.PanelNc189)
        Me.TabPage246.Controls.Add(Me.TabControlNc1)
        Me.TabPage246.AutoScroll = True
        Me.TabPage246.BackColor = System.Drawing.Color.White
        Me.TabPage246.UseVisualStyleBackColor = False
        Me.TabPage246.Name = "TabPage246"
        '
        'PanelLabelTop247
        '
        Me.PanelLabelTop247.Controls.Add(Me.ButtonNc248)
        Me.PanelLabelTop247.Location = New System.Drawing.Point(8, 438)
        Me.PanelLabelTop247.Size = New System.Drawing.Size(376, 64)
        Me.PanelLabelTop247.TabIndex = 7
        Me.PanelLabelTop247.Name = "PanelLabelTop247"
        '
        'ButtonNc248
        '
        Me.ButtonNc248.Location = New System.Drawing.Point(8, 24)
        Me.ButtonNc248.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc248.TabIndex = 0
        Me.ButtonNc248.Name = "ButtonNc248"
        '
        'TabControlNc249
        '
        Me.TabControlNc249.Controls.Add(Me.TabPage250)
        Me.TabControlNc249.Controls.Add(Me.TabPage293)
        Me.TabControlNc249.Controls.Add(Me.TabPage336)
        Me.TabControlNc249.Controls.Add(Me.TabPage379)
        Me.TabControlNc249.Controls.Add(Me.TabPage422)
        Me.TabControlNc249.Controls.Add(Me.TabPage468)
        Me.TabControlNc249.Location = New System.Drawing.Point(8, 604)
        Me.TabControlNc249.Size = New System.Drawing.Size(364, 220)
        Me.TabControlNc249.TabIndex = 8
        Me.TabControlNc249.Name = "TabControlNc249"
        '
        'TabPage250
        '
        Me.TabPage250.Controls.Add(Me.PanelNc190)
        Me.TabPage250.Controls.Add(Me.PanelNc195)
        Me.TabPage250.Controls.Add(Me.PanelNc201)
        Me.TabPage250.Controls.Add(Me.PanelNc205)
        Me.TabPage250.Controls.Add(Me.PanelLabelTop213)
        Me.TabPage250.Controls.Add(Me.PanelNc220)
        Me.TabPage250.AutoScroll = True
        Me.TabPage250.BackColor = System.Drawing.Color.White
        Me.TabPage250.UseVisualStyleBackColor = False
        Me.TabPage250.Name = "TabPage250"
        '
        'PanelNc251
        '
        Me.PanelNc251.Controls.Add(Me.LabelNc252)
        Me.PanelNc251.Controls.Add(Me.SplitButton253)
        Me.PanelNc251.Controls.Add(Me.LabelNc254)
        Me.PanelNc251.Controls.Add(Me.SplitButton255)
        Me.PanelNc251.Controls.Add(Me.LabelNc256)
        Me.PanelNc251.Controls.Add(Me.LabelNc257)
        Me.PanelNc251.Controls.Add(Me.SplitButton258)
        Me.PanelNc251.Controls.Add(Me.LabelNc259)
        Me.PanelNc251.Controls.Add(Me.LabelNc260)
        Me.PanelNc251.Controls.Add(Me.LabelNc261)
        Me.PanelNc251.Location = New System.Drawing.Point(8, 508)
        Me.PanelNc251.Size = New System.Drawing.Size(376, 162)
        Me.PanelNc251.TabIndex = 8
        Me.PanelNc251.Name = "PanelNc251"
        '
        'LabelNc252
        '
        Me.LabelNc252.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc252.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc252.TabIndex = 0
        Me.LabelNc252.Name = "LabelNc252"
        '
        'SplitButton253
        '
        Me.SplitButton253.Location = New System.Drawing.Point(196, 6)
        Me.SplitButton253.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton253.TabIndex = 1
        Me.SplitButton253.Name = "SplitButton253"
        '
        'LabelNc254
        '
        Me.LabelNc254.Location = New System.Drawing.Point(8, 38)
        Me.LabelNc254.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc254.TabIndex = 2
        Me.LabelNc254.Name = "LabelNc254"
        '
        'SplitButton255
        '
        Me.SplitButton255.Location = New System.Drawing.Point(196, 38)
        Me.SplitButton255.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton255.TabIndex = 3
        Me.SplitButton255.Name = "SplitButton255"
        '
        'LabelNc256
        '
        Me.LabelNc256.Location = New System.Drawing.Point(8, 70)
        Me.LabelNc256.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc256.TabIndex = 4
        Me.LabelNc256.Name = "LabelNc256"
        '
        'LabelNc257
        '
        Me.LabelNc257.Location = New System.Drawing.Point(196, 70)
        Me.LabelNc257.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc257.TabIndex = 5
        Me.LabelNc257.Name = "LabelNc257"
        '
        'SplitButton258
        '
        Me.SplitButton258.Location = New System.Drawing.Point(8, 96)
        Me.SplitButton258.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton258.TabIndex = 6
        Me.SplitButton258.Name = "SplitButton258"
        '
        'LabelNc259
        '
        Me.LabelNc259.Location = New System.Drawing.Point(196, 96)
        Me.LabelNc259.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc259.TabIndex = 7
        Me.LabelNc259.Name = "LabelNc259"
        '
        'LabelNc260
        '
        Me.LabelNc260.Location = New System.Drawing.Point(8, 128)
        Me.LabelNc260.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc260.TabIndex = 8
        Me.LabelNc260.Name = "LabelNc260"
        '
        'LabelNc261
        '
        Me.LabelNc261.Location = New System.Drawing.Point(196, 128)
        Me.LabelNc261.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc261.TabIndex = 9
        Me.LabelNc261.Name = "LabelNc261"
        '
        'SplitButton262
        '
        Me.SplitButton262.Location = New System.Drawing.Point(8, 8)
        Me.SplitButton262.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton262.TabIndex = 0
        Me.SplitButton262.Name = "SplitButton262"
        '
        'LabelNc264
        '
        Me.LabelNc264.Location = New System.Drawing.Point(196, 8)
        Me.LabelNc264.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc264.TabIndex = 1
        Me.LabelNc264.Name = "LabelNc264"
        '
        'LabelNc265
        '
        Me.LabelNc265.Location = New System.Drawing.Point(8, 40)
        Me.LabelNc265.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc265.TabIndex = 2
        Me.LabelNc265.Name = "LabelNc265"
        '
        'SplitButton266
        '
        Me.SplitButton266.Location = New System.Drawing.Point(196, 40)
        Me.SplitButton266.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton266.TabIndex = 3
        Me.SplitButton266.Name = "SplitButton266"
        '
        'LabelNc267
        '
        Me.LabelNc267.Location = New System.Drawing.Point(8, 72)
        Me.LabelNc267.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc267.TabIndex = 4
        Me.LabelNc267.Name = "LabelNc267"
        '
        'SplitButton268
        '
        Me.SplitButton268.Location = New System.Drawing.Point(196, 72)
        Me.SplitButton268.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton268.TabIndex = 5
        Me.SplitButton268.Name = "SplitButton268"
        '
        'SplitButton269
        '
        Me.SplitButton269.Location = New System.Drawing.Point(8, 104)
        Me.SplitButton269.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton269.TabIndex = 6
        Me.SplitButton269.Name = "SplitButton269"
        '
        'SplitButton270
        '
        Me.SplitButton270.Location = New System.Drawing.Point(196, 104)
        Me.SplitButton270.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton270.TabIndex = 7
        Me.SplitButton270.Name = "SplitButton270"
        '
        'SplitButton271
        '
        Me.SplitButton271.Location = New System.Drawing.Point(8, 136)
        Me.SplitButton271.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton271.TabIndex = 8
        Me.SplitButton271.Name = "SplitButton271"
        '
        'LabelNc273
        '
        Me.LabelNc273.Location = New System.Drawing.Point(196, 136)
        Me.LabelNc273.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc273.TabIndex = 9
        Me.LabelNc273.Name = "LabelNc273"
        '
        'SplitButton274
        '
        Me.SplitButton274.Location = New System.Drawing.Point(8, 168)
        Me.SplitButton274.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton274.TabIndex = 10
        Me.SplitButton274.Name = "SplitButton274"
        '
        'LabelNc275
        '
        Me.LabelNc275.Location = New System.Drawing.Point(196, 168)
        Me.LabelNc275.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc275.TabIndex = 11
        Me.LabelNc275.Name = "LabelNc275"
        '
        'SplitButton276
        '
        Me.SplitButton276.Location = New System.Drawing.Point(8, 200)
        Me.SplitButton276.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton276.TabIndex = 12
        Me.SplitButton276.Name = "SplitButton276"
        '
        'LabelNc277
        '
        Me.LabelNc277.Location = New System.Drawing.Point(196, 200)
        Me.LabelNc277.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc277.TabIndex = 13
        Me.LabelNc277.Name = "LabelNc277"
        '
        'SplitButton278
        '
        Me.SplitButton278.Location = New System.Drawing.Point(8, 232)
        Me.SplitButton278.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton278.TabIndex = 14
        Me.SplitButton278.Name = "SplitButton278"
        '
        'LabelNc279
        '
        Me.LabelNc279.Location = New System.Drawing.Point(196, 232)
        Me.LabelNc279.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc279.TabIndex = 15
        Me.LabelNc279.Name = "LabelNc279"
        '
        'SplitButton280
        '
        Me.SplitButton280.Location = New System.Drawing.Point(8, 264)
        Me.SplitButton280.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton280.TabIndex = 16
        Me.SplitButton280.Name = "SplitButton280"
        '
        'SplitButton281
        '
        Me.SplitButton281.Location = New System.Drawing.Point(196, 264)
        Me.SplitButton281.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton281.TabIndex = 17
        Me.SplitButton281.Name = "SplitButton281"
        '
        'LabelNc283
        '
        Me.LabelNc283.Location = New System.Drawing.Point(8, 296)
        Me.LabelNc283.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc283.TabIndex = 18
        Me.LabelNc283.Name = "LabelNc283"
        '
        'LabelNc284
        '
        Me.LabelNc284.Location = New System.Drawing.Point(196, 296)
        Me.LabelNc284.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc284.TabIndex = 19
        Me.LabelNc284.Name = "LabelNc284"
        '
        'SplitButton285
        '
        Me.SplitButton285.Location = New System.Drawing.Point(8, 322)
        Me.SplitButton285.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton285.TabIndex = 20
        Me.SplitButton285.Name = "SplitButton285"
        '
        'SplitButton286
        '
        Me.SplitButton286.Location = New System.Drawing.Point(196, 322)
        Me.SplitButton286.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton286.TabIndex = 21
        Me.SplitButton286.Name = "SplitButton286"
        '
        'LabelNc287
        '
        Me.LabelNc287.Location = New System.Drawing.Point(8, 354)
        Me.LabelNc287.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc287.TabIndex = 22
        Me.LabelNc287.Name = "LabelNc287"
        '
        'SplitButton288
        '
        Me.SplitButton288.Location = New System.Drawing.Point(196, 354)
        Me.SplitButton288.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton288.TabIndex = 23
        Me.SplitButton288.Name = "SplitButton288"
        '
        'SplitButton289
        '
        Me.SplitButton289.Location = New System.Drawing.Point(8, 386)
        Me.SplitButton289.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton289.TabIndex = 24
        Me.SplitButton289.Name = "SplitButton289"
        '
        'LabelNc290
        '
        Me.LabelNc290.Location = New System.Drawing.Point(196, 386)
        Me.LabelNc290.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc290.TabIndex = 25
        Me.LabelNc290.Name = "LabelNc290"
        '
        'LabelNc291
        '
        Me.LabelNc291.Location = New System.Drawing.Point(8, 418)
        Me.LabelNc291.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc291.TabIndex = 26
        Me.LabelNc291.Name = "LabelNc291"
        '
        'LabelNc292
        '
        Me.LabelNc292.Location = New System.Drawing.Point(196, 418)
        Me.LabelNc292.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc292.TabIndex = 27
        Me.LabelNc292.Name = "LabelNc292"
        '
        'TabPage293
        '
        Me.TabPage293.Controls.Add(Me.PanelNc225)
        Me.TabPage293.Controls.Add(Me.PanelNc228)
        Me.TabPage293.Controls.Add(Me.PanelNc230)
        Me.TabPage293.Controls.Add(Me.PanelNc233)
        Me.TabPage293.Controls.Add(Me.PanelNc236)
        Me.TabPage293.Controls.Add(Me.PanelNc238)
        Me.TabPage293.Controls.Add(Me.PanelNc244)
        Me.TabPage293.Controls.Add(Me.PanelLabelTop247)
        Me.TabPage293.Controls.Add(Me.PanelNc251)
        Me.TabPage293.AutoScroll = True
        Me.TabPage293.BackColor = System.Drawing.Color.White
        Me.TabPage293.UseVisualStyleBackColor = False
        Me.TabPage293.Name = "TabPage293"
        '
        'PanelNc294
        '
        Me.PanelNc294.Controls.Add(Me.LabelNc295)
        Me.PanelNc294.Controls.Add(Me.LabelNc296)
        Me.PanelNc294.Controls.Add(Me.LabelNc297)
        Me.PanelNc294.Controls.Add(Me.LabelNc298)
        Me.PanelNc294.Controls.Add(Me.LabelNc299)
        Me.PanelNc294.Location = New System.Drawing.Point(8, 444)
        Me.PanelNc294.Size = New System.Drawing.Size(376, 92)
        Me.PanelNc294.TabIndex = 28
        Me.PanelNc294.Name = "PanelNc294"
        '
        'LabelNc295
        '
        Me.LabelNc295.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc295.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc295.TabIndex = 0
        Me.LabelNc295.Name = "LabelNc295"
        '
        'LabelNc296
        '
        Me.LabelNc296.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc296.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc296.TabIndex = 1
        Me.LabelNc296.Name = "LabelNc296"
        '
        'LabelNc297
        '
        Me.LabelNc297.Location = New System.Drawing.Point(8, 32)
        Me.LabelNc297.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc297.TabIndex = 2
        Me.LabelNc297.Name = "LabelNc297"
        '
        'LabelNc298
        '
        Me.LabelNc298.Location = New System.Drawing.Point(196, 32)
        Me.LabelNc298.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc298.TabIndex = 3
        Me.LabelNc298.Name = "LabelNc298"
        '
        'LabelNc299
        '
        Me.LabelNc299.Location = New System.Drawing.Point(8, 58)
        Me.LabelNc299.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc299.TabIndex = 4
        Me.LabelNc299.Name = "LabelNc299"
        '
        'LabelNc300
        '
        Me.LabelNc300.Location = New System.Drawing.Point(8, 8)
        Me.LabelNc300.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc300.TabIndex = 0
        Me.LabelNc300.Name = "LabelNc300"
        '
        'LabelNc301
        '
        Me.LabelNc301.Location = New System.Drawing.Point(196, 8)
        Me.LabelNc301.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc301.TabIndex = 1
        Me.LabelNc301.Name = "LabelNc301"
        '
        'LabelNc302
        '
        Me.LabelNc302.Location = New System.Drawing.Point(8, 34)
        Me.LabelNc302.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc302.TabIndex = 2
        Me.LabelNc302.Name = "LabelNc302"
        '
        'LabelNc303
        '
        Me.LabelNc303.Location = New System.Drawing.Point(196, 34)
        Me.LabelNc303.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc303.TabIndex = 3
        Me.LabelNc303.Name = "LabelNc303"
        '
        'SplitButton304
        '
        Me.SplitButton304.Location = New System.Drawing.Point(8, 60)
        Me.SplitButton304.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton304.TabIndex = 4
        Me.SplitButton304.Name = "SplitButton304"
        '
        'LabelNc305
        '
        Me.LabelNc305.Location = New System.Drawing.Point(196, 60)
        Me.LabelNc305.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc305.TabIndex = 5
        Me.LabelNc305.Name = "LabelNc305"
        '
        'LabelNc306
        '
        Me.LabelNc306.Location = New System.Drawing.Point(8, 92)
        Me.LabelNc306.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc306.TabIndex = 6
        Me.LabelNc306.Name = "LabelNc306"
        '
        'LabelNc307
        '
        Me.LabelNc307.Location = New System.Drawing.Point(196, 92)
        Me.LabelNc307.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc307.TabIndex = 7
        Me.LabelNc307.Name = "LabelNc307"
        '
        'SplitButton308
        '
        Me.SplitButton308.Location = New System.Drawing.Point(8, 118)
        Me.SplitButton308.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton308.TabIndex = 8
        Me.SplitButton308.Name = "SplitButton308"
        '
        'SplitButton309
        '
        Me.SplitButton309.Location = New System.Drawing.Point(196, 118)
        Me.SplitButton309.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton309.TabIndex = 9
        Me.SplitButton309.Name = "SplitButton309"
        '
        'LabelNc310
        '
        Me.LabelNc310.Location = New System.Drawing.Point(8, 150)
        Me.LabelNc310.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc310.TabIndex = 10
        Me.LabelNc310.Name = "LabelNc310"
        '
        'SplitButton311
        '
        Me.SplitButton311.Location = New System.Drawing.Point(196, 150)
        Me.SplitButton311.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton311.TabIndex = 11
        Me.SplitButton311.Name = "SplitButton311"
        '
        'LabelNc312
        '
        Me.LabelNc312.Location = New System.Drawing.Point(8, 182)
        Me.LabelNc312.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc312.TabIndex = 12
        Me.LabelNc312.Name = "LabelNc312"
        '
        'SplitButton313
        '
        Me.SplitButton313.Location = New System.Drawing.Point(196, 182)
        Me.SplitButton313.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton313.TabIndex = 13
        Me.SplitButton313.Name = "SplitButton313"
        '
        'LabelNc314
        '
        Me.LabelNc314.Location = New System.Drawing.Point(8, 214)
        Me.LabelNc314.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc314.TabIndex = 14
        Me.LabelNc314.Name = "LabelNc314"
        '
        'SplitButton315
        '
        Me.SplitButton315.Location = New System.Drawing.Point(196, 214)
        Me.SplitButton315.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton315.TabIndex = 15
        Me.SplitButton315.Name = "SplitButton315"
        '
        'SplitButton316
        '
        Me.SplitButton316.Location = New System.Drawing.Point(8, 246)
        Me.SplitButton316.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton316.TabIndex = 16
        Me.SplitButton316.Name = "SplitButton316"
        '
        'LabelNc317
        '
        Me.LabelNc317.Location = New System.Drawing.Point(196, 246)
        Me.LabelNc317.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc317.TabIndex = 17
        Me.LabelNc317.Name = "LabelNc317"
        '
        'SplitButton318
        '
        Me.SplitButton318.Location = New System.Drawing.Point(8, 278)
        Me.SplitButton318.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton318.TabIndex = 18
        Me.SplitButton318.Name = "SplitButton318"
        '
        'SplitButton319
        '
        Me.SplitButton319.Location = New System.Drawing.Point(196, 278)
        Me.SplitButton319.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton319.TabIndex = 19
        Me.SplitButton319.Name = "SplitButton319"
        '
        'SplitButton320
        '
        Me.SplitButton320.Location = New System.Drawing.Point(8, 310)
        Me.SplitButton320.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton320.TabIndex = 20
        Me.SplitButton320.Name = "SplitButton320"
        '
        'LabelNc321
        '
        Me.LabelNc321.Location = New System.Drawing.Point(196, 310)
        Me.LabelNc321.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc321.TabIndex = 21
        Me.LabelNc321.Name = "LabelNc321"
        '
        'SplitButton322
        '
        Me.SplitButton322.Location = New System.Drawing.Point(8, 342)
        Me.SplitButton322.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton322.TabIndex = 22
        Me.SplitButton322.Name = "SplitButton322"
        '
        'SplitButton323
        '
        Me.SplitButton323.Location = New System.Drawing.Point(196, 342)
        Me.SplitButton323.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton323.TabIndex = 23
        Me.SplitButton323.Name = "SplitButton323"
        '
        'SplitButton324
        '
        Me.SplitButton324.Location = New System.Drawing.Point(8, 374)
        Me.SplitButton324.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton324.TabIndex = 24
        Me.SplitButton324.Name = "SplitButton324"
        '
        'LabelNc325
        '
        Me.LabelNc325.Location = New System.Drawing.Point(196, 374)
        Me.LabelNc325.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc325.TabIndex = 25
        Me.LabelNc325.Name = "LabelNc325"
        '
        'SplitButton326
        '
        Me.SplitButton326.Location = New System.Drawing.Point(8, 406)
        Me.SplitButton326.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton326.TabIndex = 26
        Me.SplitButton326.Name = "SplitButton326"
        '
        'LabelNc327
        '
        Me.LabelNc327.Location = New System.Drawing.Point(196, 406)
        Me.LabelNc327.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc327.TabIndex = 27
        Me.LabelNc327.Name = "LabelNc327"
        '
        'LabelNc328
        '
        Me.LabelNc328.Location = New System.Drawing.Point(8, 438)
        Me.LabelNc328.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc328.TabIndex = 28
        Me.LabelNc328.Name = "LabelNc328"
        '
        'SplitButton329
        '
        Me.SplitButton329.Location = New System.Drawing.Point(196, 438)
        Me.SplitButton329.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton329.TabIndex = 29
        Me.SplitButton329.Name = "SplitButton329"
        '
        'SplitButton330
        '
        Me.SplitButton330.Location = New System.Drawing.Point(8, 470)
        Me.SplitButton330.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton330.TabIndex = 30
        Me.SplitButton330.Name = "SplitButton330"
        '
        'SplitButton331
        '
        Me.SplitButton331.Location = New System.Drawing.Point(196, 470)
        Me.SplitButton331.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton331.TabIndex = 31
        Me.SplitButton331.Name = "SplitButton331"
        '
        'SplitButton332
        '
        Me.SplitButton332.Location = New System.Drawing.Point(8, 502)
        Me.SplitButton332.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton332.TabIndex = 32
        Me.SplitButton332.Name = "SplitButton332"
        '
        'SplitButton333
        '
        Me.SplitButton333.Location = New System.Drawing.Point(196, 502)
        Me.SplitButton333.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton333.TabIndex = 33
        Me.SplitButton333.Name = "SplitButton333"
        '
        'SplitButton334
        '
        Me.SplitButton334.Location = New System.Drawing.Point(8, 8)
        Me.SplitButton334.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton334.TabIndex = 0
        Me.SplitButton334.Name = "SplitButton334"
        '
        'LabelNc335
        '
        Me.LabelNc335.Location = New System.Drawing.Point(196, 8)
        Me.LabelNc335.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc335.TabIndex = 1
        Me.LabelNc335.Name = "LabelNc335"
        '
        'TabPage336
        '
        Me.TabPage336.Controls.Add(Me.SplitButton262)
        Me.TabPage336.Controls.Add(Me.LabelNc264)
        Me.TabPage336.Controls.Add(Me.LabelNc265)
        Me.TabPage336.Controls.Add(Me.SplitButton266)
        Me.TabPage336.Controls.Add(Me.LabelNc267)
        Me.TabPage336.Controls.Add(Me.SplitButton268)
        Me.TabPage336.Controls.Add(Me.SplitButton269)
        Me.TabPage336.Controls.Add(Me.SplitButton270)
        Me.TabPage336.Controls.Add(Me.SplitButton271)
        Me.TabPage336.Controls.Add(Me.LabelNc273)
        Me.TabPage336.Controls.Add(Me.SplitButton274)
        Me.TabPage336.Controls.Add(Me.LabelNc275)
        Me.TabPage336.Controls.Add(Me.SplitButton276)
        Me.TabPage336.Controls.Add(Me.LabelNc277)
        Me.TabPage336.Controls.Add(Me.SplitButton278)
        Me.TabPage336.Controls.Add(Me.LabelNc279)
        Me.TabPage336.Controls.Add(Me.SplitButton280)
        Me.TabPage336.Controls.Add(Me.SplitButton281)
        Me.TabPage336.Controls.Add(Me.LabelNc283)
        Me.TabPage336.Controls.Add(Me.LabelNc284)
        Me.TabPage336.Controls.Add(Me.SplitButton285)
        Me.TabPage336.Controls.Add(Me.SplitButton286)
        Me.TabPage336.Controls.Add(Me.LabelNc287)
        Me.TabPage336.Controls.Add(Me.SplitButton288)
        Me.TabPage336.Controls.Add(Me.SplitButton289)
        Me.TabPage336.Controls.Add(Me.LabelNc290)
        Me.TabPage336.Controls.Add(Me.LabelNc291)
        Me.TabPage336.Controls.Add(Me.LabelNc292)
        Me.TabPage336.Controls.Add(Me.PanelNc294)
        Me.TabPage336.AutoScroll = True
        Me.TabPage336.BackColor = System.Drawing.Color.White
        Me.TabPage336.UseVisualStyleBackColor = False
        Me.TabPage336.Name = "TabPage336"
        '
        'PanelNc337
        '
        Me.PanelNc337.Controls.Add(Me.LabelNc338)
        Me.PanelNc337.Controls.Add(Me.LabelNc339)
        Me.PanelNc337.Controls.Add(Me.LabelNc340)
        Me.PanelNc337.Controls.Add(Me.LabelNc341)
        Me.PanelNc337.Controls.Add(Me.SplitButton342)
        Me.PanelNc337.Controls.Add(Me.LabelNc343)
        Me.PanelNc337.Controls.Add(Me.LabelNc344)
        Me.PanelNc337.Controls.Add(Me.LabelNc345)
        Me.PanelNc337.Controls.Add(Me.SplitButton346)
        Me.PanelNc337.Controls.Add(Me.LabelNc347)
        Me.PanelNc337.Location = New System.Drawing.Point(8, 40)
        Me.PanelNc337.Size = New System.Drawing.Size(376, 156)
        Me.PanelNc337.TabIndex = 2
        Me.PanelNc337.Name = "PanelNc337"
        '
        'LabelNc338
        '
        Me.LabelNc338.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc338.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc338.TabIndex = 0
        Me.LabelNc338.Name = "LabelNc338"
        '
        'LabelNc339
        '
        Me.LabelNc339.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc339.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc339.TabIndex = 1
        Me.LabelNc339.Name = "LabelNc339"
        '
        'LabelNc340
        '
        Me.LabelNc340.Location = New System.Drawing.Point(8, 32)
        Me.LabelNc340.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc340.TabIndex = 2
        Me.LabelNc340.Name = "LabelNc340"
        '
        'LabelNc341
        '
        Me.LabelNc341.Location = New System.Drawing.Point(196, 32)
        Me.LabelNc341.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc341.TabIndex = 3
        Me.LabelNc341.Name = "LabelNc341"
        '
        'SplitButton342
        '
        Me.SplitButton342.Location = New System.Drawing.Point(8, 58)
        Me.SplitButton342.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton342.TabIndex = 4
        Me.SplitButton342.Name = "SplitButton342"
        '
        'LabelNc343
        '
        Me.LabelNc343.Location = New System.Drawing.Point(196, 58)
        Me.LabelNc343.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc343.TabIndex = 5
        Me.LabelNc343.Name = "LabelNc343"
        '
        'LabelNc344
        '
        Me.LabelNc344.Location = New System.Drawing.Point(8, 90)
        Me.LabelNc344.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc344.TabIndex = 6
        Me.LabelNc344.Name = "LabelNc344"
        '
        'LabelNc345
        '
        Me.LabelNc345.Location = New System.Drawing.Point(196, 90)
        Me.LabelNc345.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc345.TabIndex = 7
        Me.LabelNc345.Name = "LabelNc345"
        '
        'SplitButton346
        '
        Me.SplitButton346.Location = New System.Drawing.Point(8, 116)
        Me.SplitButton346.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton346.TabIndex = 8
        Me.SplitButton346.Name = "SplitButton346"
        '
        'LabelNc347
        '
        Me.LabelNc347.Location = New System.Drawing.Point(196, 116)
        Me.LabelNc347.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc347.TabIndex = 9
        Me.LabelNc347.Name = "LabelNc347"
        '
        'LabelNc348
        '
        Me.LabelNc348.Location = New System.Drawing.Point(8, 202)
        Me.LabelNc348.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc348.TabIndex = 3
        Me.LabelNc348.Name = "LabelNc348"
        '
        'SplitButton349
        '
        Me.SplitButton349.Location = New System.Drawing.Point(196, 202)
        Me.SplitButton349.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton349.TabIndex = 4
        Me.SplitButton349.Name = "SplitButton349"
        '
        'SplitButton350
        '
        Me.SplitButton350.Location = New System.Drawing.Point(8, 234)
        Me.SplitButton350.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton350.TabIndex = 5
        Me.SplitButton350.Name = "SplitButton350"
        '
        'SplitButton351
        '
        Me.SplitButton351.Location = New System.Drawing.Point(196, 234)
        Me.SplitButton351.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton351.TabIndex = 6
        Me.SplitButton351.Name = "SplitButton351"
        '
        'LabelNc352
        '
        Me.LabelNc352.Location = New System.Drawing.Point(8, 266)
        Me.LabelNc352.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc352.TabIndex = 7
        Me.LabelNc352.Name = "LabelNc352"
        '
        'LabelNc353
        '
        Me.LabelNc353.Location = New System.Drawing.Point(196, 266)
        Me.LabelNc353.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc353.TabIndex = 8
        Me.LabelNc353.Name = "LabelNc353"
        '
        'SplitButton354
        '
        Me.SplitButton354.Location = New System.Drawing.Point(8, 292)
        Me.SplitButton354.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton354.TabIndex = 9
        Me.SplitButton354.Name = "SplitButton354"
        '
        'SplitButton355
        '
        Me.SplitButton355.Location = New System.Drawing.Point(196, 292)
        Me.SplitButton355.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton355.TabIndex = 10
        Me.SplitButton355.Name = "SplitButton355"
        '
        'LabelNc356
        '
        Me.LabelNc356.Location = New System.Drawing.Point(8, 324)
        Me.LabelNc356.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc356.TabIndex = 11
        Me.LabelNc356.Name = "LabelNc356"
        '
        'SplitButton357
        '
        Me.SplitButton357.Location = New System.Drawing.Point(196, 324)
        Me.SplitButton357.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton357.TabIndex = 12
        Me.SplitButton357.Name = "SplitButton357"
        '
        'LabelNc358
        '
        Me.LabelNc358.Location = New System.Drawing.Point(8, 356)
        Me.LabelNc358.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc358.TabIndex = 13
        Me.LabelNc358.Name = "LabelNc358"
        '
        'SplitButton359
        '
        Me.SplitButton359.Location = New System.Drawing.Point(196, 356)
        Me.SplitButton359.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton359.TabIndex = 14
        Me.SplitButton359.Name = "SplitButton359"
        '
        'LabelNc360
        '
        Me.LabelNc360.Location = New System.Drawing.Point(8, 388)
        Me.LabelNc360.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc360.TabIndex = 15
        Me.LabelNc360.Name = "LabelNc360"
        '
        'LabelNc361
        '
        Me.LabelNc361.Location = New System.Drawing.Point(196, 388)
        Me.LabelNc361.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc361.TabIndex = 16
        Me.LabelNc361.Name = "LabelNc361"
        '
        'LabelNc362
        '
        Me.LabelNc362.Location = New System.Drawing.Point(8, 414)
        Me.LabelNc362.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc362.TabIndex = 17
        Me.LabelNc362.Name = "LabelNc362"
        '
        'SplitButton363
        '
        Me.SplitButton363.Location = New System.Drawing.Point(196, 414)
        Me.SplitButton363.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton363.TabIndex = 18
        Me.SplitButton363.Name = "SplitButton363"
        '
        'SplitButton364
        '
        Me.SplitButton364.Location = New System.Drawing.Point(8, 446)
        Me.SplitButton364.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton364.TabIndex = 19
        Me.SplitButton364.Name = "SplitButton364"
        '
        'LabelNc365
        '
        Me.LabelNc365.Location = New System.Drawing.Point(196, 446)
        Me.LabelNc365.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc365.TabIndex = 20
        Me.LabelNc365.Name = "LabelNc365"
        '
        'LabelNc366
        '
        Me.LabelNc366.Location = New System.Drawing.Point(8, 478)
        Me.LabelNc366.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc366.TabIndex = 21
        Me.LabelNc366.Name = "LabelNc366"
        '
        'SplitButton367
        '
        Me.SplitButton367.Location = New System.Drawing.Point(196, 478)
        Me.SplitButton367.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton367.TabIndex = 22
        Me.SplitButton367.Name = "SplitButton367"
        '
        'SplitButton368
        '
        Me.SplitButton368.Location = New System.Drawing.Point(8, 510)
        Me.SplitButton368.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton368.TabIndex = 23
        Me.SplitButton368.Name = "SplitButton368"
        '
        'SplitButton369
        '
        Me.SplitButton369.Location = New System.Drawing.Point(8, 8)
        Me.SplitButton369.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton369.TabIndex = 0
        Me.SplitButton369.Name = "SplitButton369"
        '
        'SplitButton370
        '
        Me.SplitButton370.Location = New System.Drawing.Point(196, 8)
        Me.SplitButton370.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton370.TabIndex = 1
        Me.SplitButton370.Name = "SplitButton370"
        '
        'LabelNc371
        '
        Me.LabelNc371.Location = New System.Drawing.Point(8, 40)
        Me.LabelNc371.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc371.TabIndex = 2
        Me.LabelNc371.Name = "LabelNc371"
        '
        'SplitButton372
        '
        Me.SplitButton372.Location = New System.Drawing.Point(196, 40)
        Me.SplitButton372.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton372.TabIndex = 3
        Me.SplitButton372.Name = "SplitButton372"
        '
        'LabelNc373
        '
        Me.LabelNc373.Location = New System.Drawing.Point(8, 72)
        Me.LabelNc373.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc373.TabIndex = 4
        Me.LabelNc373.Name = "LabelNc373"
        '
        'SplitButton374
        '
        Me.SplitButton374.Location = New System.Drawing.Point(196, 72)
        Me.SplitButton374.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton374.TabIndex = 5
        Me.SplitButton374.Name = "SplitButton374"
        '
        'LabelNc375
        '
        Me.LabelNc375.Location = New System.Drawing.Point(8, 104)
        Me.LabelNc375.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc375.TabIndex = 6
        Me.LabelNc375.Name = "LabelNc375"
        '
        'SplitButton376
        '
        Me.SplitButton376.Location = New System.Drawing.Point(196, 104)
        Me.SplitButton376.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton376.TabIndex = 7
        Me.SplitButton376.Name = "SplitButton376"
        '
        'SplitButton377
        '
        Me.SplitButton377.Location = New System.Drawing.Point(8, 136)
        Me.SplitButton377.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton377.TabIndex = 8
        Me.SplitButton377.Name = "SplitButton377"
        '
        'SplitButton378
        '
        Me.SplitButton378.Location = New System.Drawing.Point(196, 136)
        Me.SplitButton378.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton378.TabIndex = 9
        Me.SplitButton378.Name = "SplitButton378"
        '
        'TabPage379
        '
        Me.TabPage379.Controls.Add(Me.LabelNc300)
        Me.TabPage379.Controls.Add(Me.LabelNc301)
        Me.TabPage379.Controls.Add(Me.LabelNc302)
        Me.TabPage379.Controls.Add(Me.LabelNc303)
        Me.TabPage379.Controls.Add(Me.SplitButton304)
        Me.TabPage379.Controls.Add(Me.LabelNc305)
        Me.TabPage379.Controls.Add(Me.LabelNc306)
        Me.TabPage379.Controls.Add(Me.LabelNc307)
        Me.TabPage379.Controls.Add(Me.SplitButton308)
        Me.TabPage379.Controls.Add(Me.SplitButton309)
        Me.TabPage379.Controls.Add(Me.LabelNc310)
        Me.TabPage379.Controls.Add(Me.SplitButton311)
        Me.TabPage379.Controls.Add(Me.LabelNc312)
        Me.TabPage379.Controls.Add(Me.SplitButton313)
        Me.TabPage379.Controls.Add(Me.LabelNc314)
        Me.TabPage379.Controls.Add(Me.SplitButton315)
        Me.TabPage379.Controls.Add(Me.SplitButton316)
        Me.TabPage379.Controls.Add(Me.LabelNc317)
        Me.TabPage379.Controls.Add(Me.SplitButton318)
        Me.TabPage379.Controls.Add(Me.SplitButton319)
        Me.TabPage379.Controls.Add(Me.SplitButton320)
        Me.TabPage379.Controls.Add(Me.LabelNc321)
        Me.TabPage379.Controls.Add(Me.SplitButton322)
        Me.TabPage379.Controls.Add(Me.SplitButton323)
        Me.TabPage379.Controls.Add(Me.SplitButton324)
        Me.TabPage379.Controls.Add(Me.LabelNc325)
        Me.TabPage379.Controls.Add(Me.SplitButton326)
        Me.TabPage379.Controls.Add(Me.LabelNc327)
        Me.TabPage379.Controls.Add(Me.LabelNc328)
        Me.TabPage379.Controls.Add(Me.SplitButton329)
        Me.TabPage379.Controls.Add(Me.SplitButton330)
        Me.TabPage379.Controls.Add(Me.SplitButton331)
        Me.TabPage379.Controls.Add(Me.SplitButton332)
        Me.TabPage379.Controls.Add(Me.SplitButton333)
        Me.TabPage379.AutoScroll = True
        Me.TabPage379.BackColor = System.Drawing.Color.White
        Me.TabPage379.UseVisualStyleBackColor = False
        Me.TabPage379.Name = "TabPage379"
        '
        'PanelNc380
        '
        Me.PanelNc380.Controls.Add(Me.LabelNc381)
        Me.PanelNc380.Controls.Add(Me.SplitButton382)
        Me.PanelNc380.Controls.Add(Me.LabelNc383)
        Me.PanelNc380.Controls.Add(Me.LabelNc384)
        Me.PanelNc380.Controls.Add(Me.SplitButton385)
        Me.PanelNc380.Controls.Add(Me.SplitButton386)
        Me.PanelNc380.Controls.Add(Me.SplitButton387)
        Me.PanelNc380.Controls.Add(Me.LabelNc388)
        Me.PanelNc380.Controls.Add(Me.LabelNc389)
        Me.PanelNc380.Controls.Add(Me.SplitButton390)
        Me.PanelNc380.Location = New System.Drawing.Point(8, 168)
        Me.PanelNc380.Size = New System.Drawing.Size(376, 168)
        Me.PanelNc380.TabIndex = 10
        Me.PanelNc380.Name = "PanelNc380"
        '
        'LabelNc381
        '
        Me.LabelNc381.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc381.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc381.TabIndex = 0
        Me.LabelNc381.Name = "LabelNc381"
        '
        'SplitButton382
        '
        Me.SplitButton382.Location = New System.Drawing.Point(196, 6)
        Me.SplitButton382.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton382.TabIndex = 1
        Me.SplitButton382.Name = "SplitButton382"
        '
        'LabelNc383
        '
        Me.LabelNc383.Location = New System.Drawing.Point(8, 38)
        Me.LabelNc383.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc383.TabIndex = 2
        Me.LabelNc383.Name = "LabelNc383"
        '
        'LabelNc384
        '
        Me.LabelNc384.Location = New System.Drawing.Point(196, 38)
        Me.LabelNc384.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc384.TabIndex = 3
        Me.LabelNc384.Name = "LabelNc384"
        '
        'SplitButton385
        '
        Me.SplitButton385.Location = New System.Drawing.Point(8, 64)
        Me.SplitButton385.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton385.TabIndex = 4
        Me.SplitButton385.Name = "SplitButton385"
        '
        'SplitButton386
        '
        Me.SplitButton386.Location = New System.Drawing.Point(196, 64)
        Me.SplitButton386.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton386.TabIndex = 5
        Me.SplitButton386.Name = "SplitButton386"
        '
        'SplitButton387
        '
        Me.SplitButton387.Location = New System.Drawing.Point(8, 96)
        Me.SplitButton387.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton387.TabIndex = 6
        Me.SplitButton387.Name = "SplitButton387"
        '
        'LabelNc388
        '
        Me.LabelNc388.Location = New System.Drawing.Point(196, 96)
        Me.LabelNc388.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc388.TabIndex = 7
        Me.LabelNc388.Name = "LabelNc388"
        '
        'LabelNc389
        '
        Me.LabelNc389.Location = New System.Drawing.Point(8, 128)
        Me.LabelNc389.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc389.TabIndex = 8
        Me.LabelNc389.Name = "LabelNc389"
        '
        'SplitButton390
        '
        Me.SplitButton390.Location = New System.Drawing.Point(196, 128)
        Me.SplitButton390.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton390.TabIndex = 9
        Me.SplitButton390.Name = "SplitButton390"
        '
        'SplitButton391
        '
        Me.SplitButton391.Location = New System.Drawing.Point(8, 342)
        Me.SplitButton391.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton391.TabIndex = 11
        Me.SplitButton391.Name = "SplitButton391"
        '
        'LabelNc392
        '
        Me.LabelNc392.Location = New System.Drawing.Point(196, 342)
        Me.LabelNc392.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc392.TabIndex = 12
        Me.LabelNc392.Name = "LabelNc392"
        '
        'LabelNc393
        '
        Me.LabelNc393.Location = New System.Drawing.Point(8, 374)
        Me.LabelNc393.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc393.TabIndex = 13
        Me.LabelNc393.Name = "LabelNc393"
        '
        'LabelNc394
        '
        Me.LabelNc394.Location = New System.Drawing.Point(196, 374)
        Me.LabelNc394.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc394.TabIndex = 14
        Me.LabelNc394.Name = "LabelNc394"
        '
        'LabelNc395
        '
        Me.LabelNc395.Location = New System.Drawing.Point(8, 400)
        Me.LabelNc395.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc395.TabIndex = 15
        Me.LabelNc395.Name = "LabelNc395"
        '
        'SplitButton396
        '
        Me.SplitButton396.Location = New System.Drawing.Point(196, 400)
        Me.SplitButton396.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton396.TabIndex = 16
        Me.SplitButton396.Name = "SplitButton396"
        '
        'LabelNc397
        '
        Me.LabelNc397.Location = New System.Drawing.Point(8, 432)
        Me.LabelNc397.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc397.TabIndex = 17
        Me.LabelNc397.Name = "LabelNc397"
        '
        'LabelNc398
        '
        Me.LabelNc398.Location = New System.Drawing.Point(196, 432)
        Me.LabelNc398.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc398.TabIndex = 18
        Me.LabelNc398.Name = "LabelNc398"
        '
        'LabelNc399
        '
        Me.LabelNc399.Location = New System.Drawing.Point(8, 458)
        Me.LabelNc399.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc399.TabIndex = 19
        Me.LabelNc399.Name = "LabelNc399"
        '
        'SplitButton400
        '
        Me.SplitButton400.Location = New System.Drawing.Point(196, 458)
        Me.SplitButton400.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton400.TabIndex = 20
        Me.SplitButton400.Name = "SplitButton400"
        '
        'LabelNc401
        '
        Me.LabelNc401.Location = New System.Drawing.Point(8, 490)
        Me.LabelNc401.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc401.TabIndex = 21
        Me.LabelNc401.Name = "LabelNc401"
        '
        'LabelNc402
        '
        Me.LabelNc402.Location = New System.Drawing.Point(196, 490)
        Me.LabelNc402.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc402.TabIndex = 22
        Me.LabelNc402.Name = "LabelNc402"
        '
        'LabelNc403
        '
        Me.LabelNc403.Location = New System.Drawing.Point(8, 516)
        Me.LabelNc403.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc403.TabIndex = 23
        Me.LabelNc403.Name = "LabelNc403"
        '
        'LabelNc404
        '
        Me.LabelNc404.Location = New System.Drawing.Point(8, 8)
        Me.LabelNc404.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc404.TabIndex = 0
        Me.LabelNc404.Name = "LabelNc404"
        '
        'SplitButton405
        '
        Me.SplitButton405.Location = New System.Drawing.Point(196, 8)
        Me.SplitButton405.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton405.TabIndex = 1
        Me.SplitButton405.Name = "SplitButton405"
        '
        'LabelNc406
        '
        Me.LabelNc406.Location = New System.Drawing.Point(8, 40)
        Me.LabelNc406.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc406.TabIndex = 2
        Me.LabelNc406.Name = "LabelNc406"
        '
        'LabelNc407
        '
        Me.LabelNc407.Location = New System.Drawing.Point(196, 40)
        Me.LabelNc407.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc407.TabIndex = 3
        Me.LabelNc407.Name = "LabelNc407"
        '
        'SplitButton408
        '
        Me.SplitButton408.Location = New System.Drawing.Point(8, 66)
        Me.SplitButton408.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton408.TabIndex = 4
        Me.SplitButton408.Name = "SplitButton408"
        '
        'LabelNc409
        '
        Me.LabelNc409.Location = New System.Drawing.Point(196, 66)
        Me.LabelNc409.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc409.TabIndex = 5
        Me.LabelNc409.Name = "LabelNc409"
        '
        'SplitButton410
        '
        Me.SplitButton410.Location = New System.Drawing.Point(8, 98)
        Me.SplitButton410.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton410.TabIndex = 6
        Me.SplitButton410.Name = "SplitButton410"
        '
        'LabelNc411
        '
        Me.LabelNc411.Location = New System.Drawing.Point(196, 98)
        Me.LabelNc411.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc411.TabIndex = 7
        Me.LabelNc411.Name = "LabelNc411"
        '
        'SplitButton412
        '
        Me.SplitButton412.Location = New System.Drawing.Point(8, 130)
        Me.SplitButton412.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton412.TabIndex = 8
        Me.SplitButton412.Name = "SplitButton412"
        '
        'LabelNc413
        '
        Me.LabelNc413.Location = New System.Drawing.Point(196, 130)
        Me.LabelNc413.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc413.TabIndex = 9
        Me.LabelNc413.Name = "LabelNc413"
        '
        'SplitButton414
        '
        Me.SplitButton414.Location = New System.Drawing.Point(8, 162)
        Me.SplitButton414.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton414.TabIndex = 10
        Me.SplitButton414.Name = "SplitButton414"
        '
        'SplitButton415
        '
        Me.SplitButton415.Location = New System.Drawing.Point(196, 162)
        Me.SplitButton415.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton415.TabIndex = 11
        Me.SplitButton415.Name = "SplitButton415"
        '
        'SplitButton416
        '
        Me.SplitButton416.Location = New System.Drawing.Point(8, 194)
        Me.SplitButton416.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton416.TabIndex = 12
        Me.SplitButton416.Name = "SplitButton416"
        '
        'SplitButton417
        '
        Me.SplitButton417.Location = New System.Drawing.Point(196, 194)
        Me.SplitButton417.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton417.TabIndex = 13
        Me.SplitButton417.Name = "SplitButton417"
        '
        'SplitButton418
        '
        Me.SplitButton418.Location = New System.Drawing.Point(8, 226)
        Me.SplitButton418.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton418.TabIndex = 14
        Me.SplitButton418.Name = "SplitButton418"
        '
        'SplitButton419
        '
        Me.SplitButton419.Location = New System.Drawing.Point(196, 226)
        Me.SplitButton419.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton419.TabIndex = 15
        Me.SplitButton419.Name = "SplitButton419"
        '
        'SplitButton420
        '
        Me.SplitButton420.Location = New System.Drawing.Point(8, 258)
        Me.SplitButton420.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton420.TabIndex = 16
        Me.SplitButton420.Name = "SplitButton420"
        '
        'SplitButton421
        '
        Me.SplitButton421.Location = New System.Drawing.Point(196, 258)
        Me.SplitButton421.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton421.TabIndex = 17
        Me.SplitButton421.Name = "SplitButton421"
        '
        'TabPage422
        '
        Me.TabPage422.Controls.Add(Me.SplitButton334)
        Me.TabPage422.Controls.Add(Me.LabelNc335)
        Me.TabPage422.Controls.Add(Me.PanelNc337)
        Me.TabPage422.Controls.Add(Me.LabelNc348)
        Me.TabPage422.Controls.Add(Me.SplitButton349)
        Me.TabPage422.Controls.Add(Me.SplitButton350)
        Me.TabPage422.Controls.Add(Me.SplitButton351)
        Me.TabPage422.Controls.Add(Me.LabelNc352)
        Me.TabPage422.Controls.Add(Me.LabelNc353)
        Me.TabPage422.Controls.Add(Me.SplitButton354)
        Me.TabPage422.Controls.Add(Me.SplitButton355)
        Me.TabPage422.Controls.Add(Me.LabelNc356)
        Me.TabPage422.Controls.Add(Me.SplitButton357)
        Me.TabPage422.Controls.Add(Me.LabelNc358)
        Me.TabPage422.Controls.Add(Me.SplitButton359)
        Me.TabPage422.Controls.Add(Me.LabelNc360)
        Me.TabPage422.Controls.Add(Me.LabelNc361)
        Me.TabPage422.Controls.Add(Me.LabelNc362)
        Me.TabPage422.Controls.Add(Me.SplitButton363)
        Me.TabPage422.Controls.Add(Me.SplitButton364)
        Me.TabPage422.Controls.Add(Me.LabelNc365)
        Me.TabPage422.Controls.Add(Me.LabelNc366)
        Me.TabPage422.Controls.Add(Me.SplitButton367)
        Me.TabPage422.Controls.Add(Me.SplitButton368)
        Me.TabPage422.AutoScroll = True
        Me.TabPage422.BackColor = System.Drawing.Color.White
        Me.TabPage422.UseVisualStyleBackColor = False
        Me.TabPage422.Name = "TabPage422"
        '
        'PanelNc423
        '
        Me.PanelNc423.Controls.Add(Me.LabelNc424)
        Me.PanelNc423.Controls.Add(Me.SplitButton425)
        Me.PanelNc423.Controls.Add(Me.SplitButton426)
        Me.PanelNc423.Controls.Add(Me.SplitButton427)
        Me.PanelNc423.Controls.Add(Me.SplitButton428)
        Me.PanelNc423.Controls.Add(Me.LabelNc429)
        Me.PanelNc423.Controls.Add(Me.SplitButton430)
        Me.PanelNc423.Controls.Add(Me.LabelNc431)
        Me.PanelNc423.Controls.Add(Me.SplitButton432)
        Me.PanelNc423.Controls.Add(Me.SplitButton433)
        Me.PanelNc423.Location = New System.Drawing.Point(8, 290)
        Me.PanelNc423.Size = New System.Drawing.Size(376, 174)
        Me.PanelNc423.TabIndex = 18
        Me.PanelNc423.Name = "PanelNc423"
        '
        'LabelNc424
        '
        Me.LabelNc424.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc424.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc424.TabIndex = 0
        Me.LabelNc424.Name = "LabelNc424"
        '
        'SplitButton425
        '
        Me.SplitButton425.Location = New System.Drawing.Point(196, 6)
        Me.SplitButton425.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton425.TabIndex = 1
        Me.SplitButton425.Name = "SplitButton425"
        '
        'SplitButton426
        '
        Me.SplitButton426.Location = New System.Drawing.Point(8, 38)
        Me.SplitButton426.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton426.TabIndex = 2
        Me.SplitButton426.Name = "SplitButton426"
        '
        'SplitButton427
        '
        Me.SplitButton427.Location = New System.Drawing.Point(196, 38)
        Me.SplitButton427.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton427.TabIndex = 3
        Me.SplitButton427.Name = "SplitButton427"
        '
        'SplitButton428
        '
        Me.SplitButton428.Location = New System.Drawing.Point(8, 70)
        Me.SplitButton428.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton428.TabIndex = 4
        Me.SplitButton428.Name = "SplitButton428"
        '
        'LabelNc429
        '
        Me.LabelNc429.Location = New System.Drawing.Point(196, 70)
        Me.LabelNc429.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc429.TabIndex = 5
        Me.LabelNc429.Name = "LabelNc429"
        '
        'SplitButton430
        '
        Me.SplitButton430.Location = New System.Drawing.Point(8, 102)
        Me.SplitButton430.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton430.TabIndex = 6
        Me.SplitButton430.Name = "SplitButton430"
        '
        'LabelNc431
        '
        Me.LabelNc431.Location = New System.Drawing.Point(196, 102)
        Me.LabelNc431.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc431.TabIndex = 7
        Me.LabelNc431.Name = "LabelNc431"
        '
        'SplitButton432
        '
        Me.SplitButton432.Location = New System.Drawing.Point(8, 134)
        Me.SplitButton432.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton432.TabIndex = 8
        Me.SplitButton432.Name = "SplitButton432"
        '
        'SplitButton433
        '
        Me.SplitButton433.Location = New System.Drawing.Point(196, 134)
        Me.SplitButton433.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton433.TabIndex = 9
        Me.SplitButton433.Name = "SplitButton433"
        '
        'SplitButton434
        '
        Me.SplitButton434.Location = New System.Drawing.Point(8, 470)
        Me.SplitButton434.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton434.TabIndex = 19
        Me.SplitButton434.Name = "SplitButton434"
        '
        'LabelNc435
        '
        Me.LabelNc435.Location = New System.Drawing.Point(196, 470)
        Me.LabelNc435.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc435.TabIndex = 20
        Me.LabelNc435.Name = "LabelNc435"
        '
        'SplitButton436
        '
        Me.SplitButton436.Location = New System.Drawing.Point(8, 502)
        Me.SplitButton436.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton436.TabIndex = 21
        Me.SplitButton436.Name = "SplitButton436"
        '
        'LabelNc437
        '
        Me.LabelNc437.Location = New System.Drawing.Point(196, 502)
        Me.LabelNc437.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc437.TabIndex = 22
        Me.LabelNc437.Name = "LabelNc437"
        '
        'SplitButton438
        '
        Me.SplitButton438.Location = New System.Drawing.Point(8, 534)
        Me.SplitButton438.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton438.TabIndex = 23
        Me.SplitButton438.Name = "SplitButton438"
        '
        'SplitButton439
        '
        Me.SplitButton439.Location = New System.Drawing.Point(8, 8)
        Me.SplitButton439.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton439.TabIndex = 0
        Me.SplitButton439.Name = "SplitButton439"
        '
        'SplitButton440
        '
        Me.SplitButton440.Location = New System.Drawing.Point(196, 8)
        Me.SplitButton440.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton440.TabIndex = 1
        Me.SplitButton440.Name = "SplitButton440"
        '
        'SplitButton441
        '
        Me.SplitButton441.Location = New System.Drawing.Point(8, 40)
        Me.SplitButton441.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton441.TabIndex = 2
        Me.SplitButton441.Name = "SplitButton441"
        '
        'SplitButton442
        '
        Me.SplitButton442.Location = New System.Drawing.Point(196, 40)
        Me.SplitButton442.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton442.TabIndex = 3
        Me.SplitButton442.Name = "SplitButton442"
        '
        'LabelNc443
        '
        Me.LabelNc443.Location = New System.Drawing.Point(8, 72)
        Me.LabelNc443.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc443.TabIndex = 4
        Me.LabelNc443.Name = "LabelNc443"
        '
        'LabelNc444
        '
        Me.LabelNc444.Location = New System.Drawing.Point(196, 72)
        Me.LabelNc444.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc444.TabIndex = 5
        Me.LabelNc444.Name = "LabelNc444"
        '
        'SplitButton445
        '
        Me.SplitButton445.Location = New System.Drawing.Point(8, 98)
        Me.SplitButton445.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton445.TabIndex = 6
        Me.SplitButton445.Name = "SplitButton445"
        '
        'LabelNc446
        '
        Me.LabelNc446.Location = New System.Drawing.Point(196, 98)
        Me.LabelNc446.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc446.TabIndex = 7
        Me.LabelNc446.Name = "LabelNc446"
        '
        'LabelNc447
        '
        Me.LabelNc447.Location = New System.Drawing.Point(8, 130)
        Me.LabelNc447.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc447.TabIndex = 8
        Me.LabelNc447.Name = "LabelNc447"
        '
        'SplitButton448
        '
        Me.SplitButton448.Location = New System.Drawing.Point(196, 130)
        Me.SplitButton448.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton448.TabIndex = 9
        Me.SplitButton448.Name = "SplitButton448"
        '
        'LabelNc449
        '
        Me.LabelNc449.Location = New System.Drawing.Point(8, 162)
        Me.LabelNc449.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc449.TabIndex = 10
        Me.LabelNc449.Name = "LabelNc449"
        '
        'LabelNc450
        '
        Me.LabelNc450.Location = New System.Drawing.Point(196, 162)
        Me.LabelNc450.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc450.TabIndex = 11
        Me.LabelNc450.Name = "LabelNc450"
        '
        'SplitButton451
        '
        Me.SplitButton451.Location = New System.Drawing.Point(8, 188)
        Me.SplitButton451.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton451.TabIndex = 12
        Me.SplitButton451.Name = "SplitButton451"
        '
        'SplitButton452
        '
        Me.SplitButton452.Location = New System.Drawing.Point(196, 188)
        Me.SplitButton452.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton452.TabIndex = 13
        Me.SplitButton452.Name = "SplitButton452"
        '
        'SplitButton453
        '
        Me.SplitButton453.Location = New System.Drawing.Point(8, 220)
        Me.SplitButton453.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton453.TabIndex = 14
        Me.SplitButton453.Name = "SplitButton453"
        '
        'SplitButton454
        '
        Me.SplitButton454.Location = New System.Drawing.Point(196, 220)
        Me.SplitButton454.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton454.TabIndex = 15
        Me.SplitButton454.Name = "SplitButton454"
        '
        'LabelNc455
        '
        Me.LabelNc455.Location = New System.Drawing.Point(8, 252)
        Me.LabelNc455.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc455.TabIndex = 16
        Me.LabelNc455.Name = "LabelNc455"
        '
        'LabelNc456
        '
        Me.LabelNc456.Location = New System.Drawing.Point(196, 252)
        Me.LabelNc456.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc456.TabIndex = 17
        Me.LabelNc456.Name = "LabelNc456"
        '
        'LabelNc457
        '
        Me.LabelNc457.Location = New System.Drawing.Point(8, 278)
        Me.LabelNc457.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc457.TabIndex = 18
        Me.LabelNc457.Name = "LabelNc457"
        '
        'LabelNc458
        '
        Me.LabelNc458.Location = New System.Drawing.Point(196, 278)
        Me.LabelNc458.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc458.TabIndex = 19
        Me.LabelNc458.Name = "LabelNc458"
        '
        'LabelNc459
        '
        Me.LabelNc459.Location = New System.Drawing.Point(8, 304)
        Me.LabelNc459.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc459.TabIndex = 20
        Me.LabelNc459.Name = "LabelNc459"
        '
        'LabelNc460
        '
        Me.LabelNc460.Location = New System.Drawing.Point(196, 304)
        Me.LabelNc460.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc460.TabIndex = 21
        Me.LabelNc460.Name = "LabelNc460"
        '
        'LabelNc461
        '
        Me.LabelNc461.Location = New System.Drawing.Point(8, 330)
        Me.LabelNc461.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc461.TabIndex = 22
        Me.LabelNc461.Name = "LabelNc461"
        '
        'LabelNc462
        '
        Me.LabelNc462.Location = New System.Drawing.Point(196, 330)
        Me.LabelNc462.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc462.TabIndex = 23
        Me.LabelNc462.Name = "LabelNc462"
        '
        'LabelNc463
        '
        Me.LabelNc463.Location = New System.Drawing.Point(8, 356)
        Me.LabelNc463.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc463.TabIndex = 24
        Me.LabelNc463.Name = "LabelNc463"
        '
        'LabelNc464
        '
        Me.LabelNc464.Location = New System.Drawing.Point(196, 356)
        Me.LabelNc464.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc464.TabIndex = 25
        Me.LabelNc464.Name = "LabelNc464"
        '
        'PanelNc465
        '
        Me.PanelNc465.Controls.Add(Me.HeadingLine466)
        Me.PanelNc465.Controls.Add(Me.CheckBoxNc467)
        Me.PanelNc465.Location = New System.Drawing.Point(8, 382)
        Me.PanelNc465.Size = New System.Drawing.Size(376, 56)
        Me.PanelNc465.TabIndex = 26
        Me.PanelNc465.Name = "PanelNc465"
        '
        'HeadingLine466
        '
        Me.HeadingLine466.Location = New System.Drawing.Point(8, 6)
        Me.HeadingLine466.Size = New System.Drawing.Size(364, 8)
        Me.HeadingLine466.TabIndex = 0
        Me.HeadingLine466.Name = "HeadingLine466"
        '
        'CheckBoxNc467
        '
        Me.CheckBoxNc467.Location = New System.Drawing.Point(8, 20)
        Me.CheckBoxNc467.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc467.TabIndex = 1
        Me.CheckBoxNc467.Name = "CheckBoxNc467"
        '
        'TabPage468
        '
        Me.TabPage468.Controls.Add(Me.SplitButton369)
        Me.TabPage468.Controls.Add(Me.SplitButton370)
        Me.TabPage468.Controls.Add(Me.LabelNc371)
        Me.TabPage468.Controls.Add(Me.SplitButton372)
        Me.TabPage468.Controls.Add(Me.LabelNc373)
        Me.TabPage468.Controls.Add(Me.SplitButton374)
        Me.TabPage468.Controls.Add(Me.LabelNc375)
        Me.TabPage468.Controls.Add(Me.SplitButton376)
        Me.TabPage468.Controls.Add(Me.SplitButton377)
        Me.TabPage468.Controls.Add(Me.SplitButton378)
        Me.TabPage468.Controls.Add(Me.PanelNc380)
        Me.TabPage468.Controls.Add(Me.SplitButton391)
        Me.TabPage468.Controls.Add(Me.LabelNc392)
        Me.TabPage468.Controls.Add(Me.LabelNc393)
        Me.TabPage468.Controls.Add(Me.LabelNc394)
        Me.TabPage468.Controls.Add(Me.LabelNc395)
        Me.TabPage468.Controls.Add(Me.SplitButton396)
        Me.TabPage468.Controls.Add(Me.LabelNc397)
        Me.TabPage468.Controls.Add(Me.LabelNc398)
        Me.TabPage468.Controls.Add(Me.LabelNc399)
        Me.TabPage468.Controls.Add(Me.SplitButton400)
        Me.TabPage468.Controls.Add(Me.LabelNc401)
        Me.TabPage468.Controls.Add(Me.LabelNc402)
        Me.TabPage468.Controls.Add(Me.LabelNc403)
        Me.TabPage468.AutoScroll = True
        Me.TabPage468.BackColor = System.Drawing.Color.White
        Me.TabPage468.UseVisualStyleBackColor = False
        Me.TabPage468.Name = "TabPage468"
        '
        'PanelLabelTop469
        '
        Me.PanelLabelTop469.Controls.Add(Me.PanelNc472)
        Me.PanelLabelTop469.Location = New System.Drawing.Point(8, 444)
        Me.PanelLabelTop469.Size = New System.Drawing.Size(376, 46)
        Me.PanelLabelTop469.TabIndex = 27
        Me.PanelLabelTop469.Name = "PanelLabelTop469"
        '
        'TabControlNc470
        '
        Me.TabControlNc470.Controls.Add(Me.TabPage471)
        Me.TabControlNc470.Controls.Add(Me.TabPage536)
        Me.TabControlNc470.Controls.Add(Me.TabPage577)
        Me.TabControlNc470.Controls.Add(Me.TabPage627)
        Me.TabControlNc470.Controls.Add(Me.TabPage680)
        Me.TabControlNc470.Controls.Add(Me.TabPage724)
        Me.TabControlNc470.Controls.Add(Me.TabPage730)
        Me.TabControlNc470.Location = New System.Drawing.Point(8, 672)
        Me.TabControlNc470.Size = New System.Drawing.Size(364, 220)
        Me.TabControlNc470.TabIndex = 14
        Me.TabControlNc470.Name = "TabControlNc470"
        '
        'TabPage471
        '
        Me.TabPage471.Controls.Add(Me.LabelNc404)
        Me.TabPage471.Controls.Add(Me.SplitButton405)
        Me.TabPage471.Controls.Add(Me.LabelNc406)
        Me.TabPage471.Controls.Add(Me.LabelNc407)
        Me.TabPage471.Controls.Add(Me.SplitButton408)
        Me.TabPage471.Controls.Add(Me.LabelNc409)
        Me.TabPage471.Controls.Add(Me.SplitButton410)
        Me.TabPage471.Controls.Add(Me.LabelNc411)
        Me.TabPage471.Controls.Add(Me.SplitButton412)
        Me.TabPage471.Controls.Add(Me.LabelNc413)
        Me.TabPage471.Controls.Add(Me.SplitButton414)
        Me.TabPage471.Controls.Add(Me.SplitButton415)
        Me.TabPage471.Controls.Add(Me.SplitButton416)
        Me.TabPage471.Controls.Add(Me.SplitButton417)
        Me.TabPage471.Controls.Add(Me.SplitButton418)
        Me.TabPage471.Controls.Add(Me.SplitButton419)
        Me.TabPage471.Controls.Add(Me.SplitButton420)
        Me.TabPage471.Controls.Add(Me.SplitButton421)
        Me.TabPage471.Controls.Add(Me.PanelNc423)
        Me.TabPage471.Controls.Add(Me.SplitButton434)
        Me.TabPage471.Controls.Add(Me.LabelNc435)
        Me.TabPage471.Controls.Add(Me.SplitButton436)
        Me.TabPage471.Controls.Add(Me.LabelNc437)
        Me.TabPage471.Controls.Add(Me.SplitButton438)
        Me.TabPage471.AutoScroll = True
        Me.TabPage471.BackColor = System.Drawing.Color.White
        Me.TabPage471.UseVisualStyleBackColor = False
        Me.TabPage471.Name = "TabPage471"
        '
        'PanelNc472
        '
        Me.PanelNc472.Controls.Add(Me.PanelNc473)
        Me.PanelNc472.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc472.TabIndex = 0
        Me.PanelNc472.Name = "PanelNc472"
        '
        'PanelNc473
        '
        Me.PanelNc473.Controls.Add(Me.SplitButton474)
        Me.PanelNc473.Controls.Add(Me.LabelNc475)
        Me.PanelNc473.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc473.TabIndex = 0
        Me.PanelNc473.Name = "PanelNc473"
        '
        'SplitButton474
        '
        Me.SplitButton474.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton474.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton474.TabIndex = 0
        Me.SplitButton474.Name = "SplitButton474"
        '
        'LabelNc475
        '
        Me.LabelNc475.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc475.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc475.TabIndex = 1
        Me.LabelNc475.Name = "LabelNc475"
        '
        'SpinBoxNc476
        '
        Me.SpinBoxNc476.Location = New System.Drawing.Point(8, 8)
        Me.SpinBoxNc476.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc476.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc476.TabIndex = 0
        Me.SpinBoxNc476.Name = "SpinBoxNc476"
        '
        'HeadingUnderline477
        '
        Me.HeadingUnderline477.Location = New System.Drawing.Point(8, 36)
        Me.HeadingUnderline477.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline477.TabIndex = 1
        Me.HeadingUnderline477.Name = "HeadingUnderline477"
        '
        'CheckBoxNc478
        '
        Me.CheckBoxNc478.Location = New System.Drawing.Point(8, 50)
        Me.CheckBoxNc478.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc478.TabIndex = 2
        Me.CheckBoxNc478.Name = "CheckBoxNc478"
        '
        'PanelNc479
        '
        Me.PanelNc479.Controls.Add(Me.SplitButton480)
        Me.PanelNc479.Controls.Add(Me.CheckBoxNc481)
        Me.PanelNc479.Location = New System.Drawing.Point(8, 78)
        Me.PanelNc479.Size = New System.Drawing.Size(376, 46)
        Me.PanelNc479.TabIndex = 3
        Me.PanelNc479.Name = "PanelNc479"
        '
        'SplitButton480
        '
        Me.SplitButton480.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton480.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton480.TabIndex = 0
        Me.SplitButton480.Name = "SplitButton480"
        '
        'CheckBoxNc481
        '
        Me.CheckBoxNc481.Location = New System.Drawing.Point(196, 6)
        Me.CheckBoxNc481.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc481.TabIndex = 1
        Me.CheckBoxNc481.Name = "CheckBoxNc481"
        '
        'PanelNc482
        '
        Me.PanelNc482.Controls.Add(Me.PanelNc483)
        Me.PanelNc482.Location = New System.Drawing.Point(8, 130)
        Me.PanelNc482.Size = New System.Drawing.Size(376, 78)
        Me.PanelNc482.TabIndex = 4
        Me.PanelNc482.Name = "PanelNc482"
        '
        'PanelNc483
        '
        Me.PanelNc483.Controls.Add(Me.ButtonNc484)
        Me.PanelNc483.Controls.Add(Me.ComboBoxNc485)
        Me.PanelNc483.Controls.Add(Me.ButtonNc486)
        Me.PanelNc483.Controls.Add(Me.CheckBoxNc487)
        Me.PanelNc483.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc483.TabIndex = 0
        Me.PanelNc483.Name = "PanelNc483"
        '
        'ButtonNc484
        '
        Me.ButtonNc484.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc484.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc484.TabIndex = 0
        Me.ButtonNc484.Name = "ButtonNc484"
        '
        'ComboBoxNc485
        '
        Me.ComboBoxNc485.Location = New System.Drawing.Point(196, 6)
        Me.ComboBoxNc485.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc485.TabIndex = 1
        Me.ComboBoxNc485.Name = "ComboBoxNc485"
        '
        'ButtonNc486
        '
        Me.ButtonNc486.Location = New System.Drawing.Point(8, 38)
        Me.ButtonNc486.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc486.TabIndex = 2
        Me.ButtonNc486.Name = "ButtonNc486"
        '
        'CheckBoxNc487
        '
        Me.CheckBoxNc487.Location = New System.Drawing.Point(196, 38)
        Me.CheckBoxNc487.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc487.TabIndex = 3
        Me.CheckBoxNc487.Name = "CheckBoxNc487"
        '
        'PanelNc488
        '
        Me.PanelNc488.Controls.Add(Me.ButtonNc489)
        Me.PanelNc488.Controls.Add(Me.ComboBoxNc490)
        Me.PanelNc488.Controls.Add(Me.ButtonNc491)
        Me.PanelNc488.Controls.Add(Me.CheckBoxNc492)
        Me.PanelNc488.Controls.Add(Me.HeadingUnderline493)
        Me.PanelNc488.Location = New System.Drawing.Point(8, 214)
        Me.PanelNc488.Size = New System.Drawing.Size(376, 92)
        Me.PanelNc488.TabIndex = 5
        Me.PanelNc488.Name = "PanelNc488"
        '
        'ButtonNc489
        '
        Me.ButtonNc489.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc489.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc489.TabIndex = 0
        Me.ButtonNc489.Name = "ButtonNc489"
        '
        'ComboBoxNc490
        '
        Me.ComboBoxNc490.Location = New System.Drawing.Point(196, 6)
        Me.ComboBoxNc490.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc490.TabIndex = 1
        Me.ComboBoxNc490.Name = "ComboBoxNc490"
        '
        'ButtonNc491
        '
        Me.ButtonNc491.Location = New System.Drawing.Point(8, 38)
        Me.ButtonNc491.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc491.TabIndex = 2
        Me.ButtonNc491.Name = "ButtonNc491"
        '
        'CheckBoxNc492
        '
        Me.CheckBoxNc492.Location = New System.Drawing.Point(196, 38)
        Me.CheckBoxNc492.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc492.TabIndex = 3
        Me.CheckBoxNc492.Name = "CheckBoxNc492"
        '
        'HeadingUnderline493
        '
        Me.HeadingUnderline493.Location = New System.Drawing.Point(8, 70)
        Me.HeadingUnderline493.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline493.TabIndex = 4
        Me.HeadingUnderline493.Name = "HeadingUnderline493"
        '
        'PanelNc494
        '
        Me.PanelNc494.Controls.Add(Me.LabelNc495)
        Me.PanelNc494.Controls.Add(Me.SpinBoxNc496)
        Me.PanelNc494.Controls.Add(Me.CheckBoxNc497)
        Me.PanelNc494.Controls.Add(Me.LabelNc498)
        Me.PanelNc494.Controls.Add(Me.HeadingUnderline499)
        Me.PanelNc494.Location = New System.Drawing.Point(8, 312)
        Me.PanelNc494.Size = New System.Drawing.Size(376, 84)
        Me.PanelNc494.TabIndex = 6
        Me.PanelNc494.Name = "PanelNc494"
        '
        'LabelNc495
        '
        Me.LabelNc495.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc495.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc495.TabIndex = 0
        Me.LabelNc495.Name = "LabelNc495"
        '
        'SpinBoxNc496
        '
        Me.SpinBoxNc496.Location = New System.Drawing.Point(196, 6)
        Me.SpinBoxNc496.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc496.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc496.TabIndex = 1
        Me.SpinBoxNc496.Name = "SpinBoxNc496"
        '
        'CheckBoxNc497
        '
        Me.CheckBoxNc497.Location = New System.Drawing.Point(8, 34)
        Me.CheckBoxNc497.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc497.TabIndex = 2
        Me.CheckBoxNc497.Name = "CheckBoxNc497"
        '
        'LabelNc498
        '
        Me.LabelNc498.Location = New System.Drawing.Point(196, 34)
        Me.LabelNc498.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc498.TabIndex = 3
        Me.LabelNc498.Name = "LabelNc498"
        '
        'HeadingUnderline499
        '
        Me.HeadingUnderline499.Location = New System.Drawing.Point(8, 62)
        Me.HeadingUnderline499.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline499.TabIndex = 4
        Me.HeadingUnderline499.Name = "HeadingUnderline499"
        '
        'PanelNc500
        '
        Me.PanelNc500.Controls.Add(Me.RadioButtonNc501)
        Me.PanelNc500.Controls.Add(Me.RadioButtonNc502)
        Me.PanelNc500.Controls.Add(Me.RadioButtonNc503)
        Me.PanelNc500.Controls.Add(Me.RadioButtonNc504)
        Me.PanelNc500.Controls.Add(Me.RadioButtonNc505)
        Me.PanelNc500.Controls.Add(Me.RadioButtonNc506)
        Me.PanelNc500.Controls.Add(Me.RadioButtonNc507)
        Me.PanelNc500.Controls.Add(Me.RadioButtonNc508)
        Me.PanelNc500.Controls.Add(Me.RadioButtonNc509)
        Me.PanelNc500.Location = New System.Drawing.Point(8, 402)
        Me.PanelNc500.Size = New System.Drawing.Size(376, 154)
        Me.PanelNc500.TabIndex = 7
        Me.PanelNc500.Name = "PanelNc500"
        '
        'RadioButtonNc501
        '
        Me.RadioButtonNc501.Location = New System.Drawing.Point(8, 6)
        Me.RadioButtonNc501.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc501.TabIndex = 0
        Me.RadioButtonNc501.Name = "RadioButtonNc501"
        '
        'RadioButtonNc502
        '
        Me.RadioButtonNc502.Location = New System.Drawing.Point(196, 6)
        Me.RadioButtonNc502.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc502.TabIndex = 1
        Me.RadioButtonNc502.Name = "RadioButtonNc502"
        '
        'RadioButtonNc503
        '
        Me.RadioButtonNc503.Location = New System.Drawing.Point(8, 34)
        Me.RadioButtonNc503.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc503.TabIndex = 2
        Me.RadioButtonNc503.Name = "RadioButtonNc503"
        '
        'RadioButtonNc504
        '
        Me.RadioButtonNc504.Location = New System.Drawing.Point(196, 34)
        Me.RadioButtonNc504.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc504.TabIndex = 3
        Me.RadioButtonNc504.Name = "RadioButtonNc504"
        '
        'RadioButtonNc505
        '
        Me.RadioButtonNc505.Location = New System.Drawing.Point(8, 62)
        Me.RadioButtonNc505.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc505.TabIndex = 4
        Me.RadioButtonNc505.Name = "RadioButtonNc505"
        '
        'RadioButtonNc506
        '
        Me.RadioButtonNc506.Location = New System.Drawing.Point(196, 62)
        Me.RadioButtonNc506.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc506.TabIndex = 5
        Me.RadioButtonNc506.Name = "RadioButtonNc506"
        '
        'RadioButtonNc507
        '
        Me.RadioButtonNc507.Location = New System.Drawing.Point(8, 90)
        Me.RadioButtonNc507.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc507.TabIndex = 6
        Me.RadioButtonNc507.Name = "RadioButtonNc507"
        '
        'RadioButtonNc508
        '
        Me.RadioButtonNc508.Location = New System.Drawing.Point(196, 90)
        Me.RadioButtonNc508.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc508.TabIndex = 7
        Me.RadioButtonNc508.Name = "RadioButtonNc508"
        '
        'RadioButtonNc509
        '
        Me.RadioButtonNc509.Location = New System.Drawing.Point(8, 118)
        Me.RadioButtonNc509.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc509.TabIndex = 8
        Me.RadioButtonNc509.Name = "RadioButtonNc509"
        '
        'RadioButtonNc510
        '
        Me.RadioButtonNc510.Location = New System.Drawing.Point(8, 8)
        Me.RadioButtonNc510.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc510.TabIndex = 0
        Me.RadioButtonNc510.Name = "RadioButtonNc510"
        '
        'RadioButtonNc511
        '
        Me.RadioButtonNc511.Location = New System.Drawing.Point(196, 8)
        Me.RadioButtonNc511.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc511.TabIndex = 1
        Me.RadioButtonNc511.Name = "RadioButtonNc511"
        '
        'RadioButtonNc512
        '
        Me.RadioButtonNc512.Location = New System.Drawing.Point(8, 36)
        Me.RadioButtonNc512.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc512.TabIndex = 2
        Me.RadioButtonNc512.Name = "RadioButtonNc512"
        '
        'RadioButtonNc513
        '
        Me.RadioButtonNc513.Location = New System.Drawing.Point(196, 36)
        Me.RadioButtonNc513.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc513.TabIndex = 3
        Me.RadioButtonNc513.Name = "RadioButtonNc513"
        '
        'RadioButtonNc514
        '
        Me.RadioButtonNc514.Location = New System.Drawing.Point(8, 64)
        Me.RadioButtonNc514.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc514.TabIndex = 4
        Me.RadioButtonNc514.Name = "RadioButtonNc514"
        '
        'RadioButtonNc515
        '
        Me.RadioButtonNc515.Location = New System.Drawing.Point(196, 64)
        Me.RadioButtonNc515.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc515.TabIndex = 5
        Me.RadioButtonNc515.Name = "RadioButtonNc515"
        '
        'RadioButtonNc516
        '
        Me.RadioButtonNc516.Location = New System.Drawing.Point(8, 92)
        Me.RadioButtonNc516.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc516.TabIndex = 6
        Me.RadioButtonNc516.Name = "RadioButtonNc516"
        '
        'RadioButtonNc517
        '
        Me.RadioButtonNc517.Location = New System.Drawing.Point(196, 92)
        Me.RadioButtonNc517.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc517.TabIndex = 7
        Me.RadioButtonNc517.Name = "RadioButtonNc517"
        '
        'RadioButtonNc518
        '
        Me.RadioButtonNc518.Location = New System.Drawing.Point(8, 120)
        Me.RadioButtonNc518.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc518.TabIndex = 8
        Me.RadioButtonNc518.Name = "RadioButtonNc518"
        '
        'RadioButtonNc519
        '
        Me.RadioButtonNc519.Location = New System.Drawing.Point(196, 120)
        Me.RadioButtonNc519.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc519.TabIndex = 9
        Me.RadioButtonNc519.Name = "RadioButtonNc519"
        '
        'RadioButtonNc520
        '
        Me.RadioButtonNc520.Location = New System.Drawing.Point(8, 148)
        Me.RadioButtonNc520.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc520.TabIndex = 10
        Me.RadioButtonNc520.Name = "RadioButtonNc520"
        '
        'RadioButtonNc521
        '
        Me.RadioButtonNc521.Location = New System.Drawing.Point(196, 148)
        Me.RadioButtonNc521.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc521.TabIndex = 11
        Me.RadioButtonNc521.Name = "RadioButtonNc521"
        '
        'RadioButtonNc522
        '
        Me.RadioButtonNc522.Location = New System.Drawing.Point(8, 176)
        Me.RadioButtonNc522.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc522.TabIndex = 12
        Me.RadioButtonNc522.Name = "RadioButtonNc522"
        '
        'RadioButtonNc523
        '
        Me.RadioButtonNc523.Location = New System.Drawing.Point(196, 176)
        Me.RadioButtonNc523.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc523.TabIndex = 13
        Me.RadioButtonNc523.Name = "RadioButtonNc523"
        '
        'RadioButtonNc524
        '
        Me.RadioButtonNc524.Location = New System.Drawing.Point(8, 204)
        Me.RadioButtonNc524.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc524.TabIndex = 14
        Me.RadioButtonNc524.Name = "RadioButtonNc524"
        '
        'RadioButtonNc525
        '
        Me.RadioButtonNc525.Location = New System.Drawing.Point(196, 204)
        Me.RadioButtonNc525.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc525.TabIndex = 15
        Me.RadioButtonNc525.Name = "RadioButtonNc525"
        '
        'SpinBoxNc526
        '
        Me.SpinBoxNc526.Location = New System.Drawing.Point(8, 232)
        Me.SpinBoxNc526.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc526.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc526.TabIndex = 16
        Me.SpinBoxNc526.Name = "SpinBoxNc526"
        '
        'LabelNc527
        '
        Me.LabelNc527.Location = New System.Drawing.Point(196, 232)
        Me.LabelNc527.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc527.TabIndex = 17
        Me.LabelNc527.Name = "LabelNc527"
        '
        'LabelNc528
        '
        Me.LabelNc528.Location = New System.Drawing.Point(8, 260)
        Me.LabelNc528.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc528.TabIndex = 18
        Me.LabelNc528.Name = "LabelNc528"
        '
        'SpinBoxNc529
        '
        Me.SpinBoxNc529.Location = New System.Drawing.Point(196, 260)
        Me.SpinBoxNc529.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc529.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc529.TabIndex = 19
        Me.SpinBoxNc529.Name = "SpinBoxNc529"
        '
        'LabelNc530
        '
        Me.LabelNc530.Location = New System.Drawing.Point(8, 288)
        Me.LabelNc530.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc530.TabIndex = 20
        Me.LabelNc530.Name = "LabelNc530"
        '
        'LabelNc531
        '
        Me.LabelNc531.Location = New System.Drawing.Point(196, 288)
        Me.LabelNc531.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc531.TabIndex = 21
        Me.LabelNc531.Name = "LabelNc531"
        '
        'SpinBoxNc532
        '
        Me.SpinBoxNc532.Location = New System.Drawing.Point(8, 314)
        Me.SpinBoxNc532.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc532.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc532.TabIndex = 22
        Me.SpinBoxNc532.Name = "SpinBoxNc532"
        '
        'SpinBoxNc533
        '
        Me.SpinBoxNc533.Location = New System.Drawing.Point(196, 314)
        Me.SpinBoxNc533.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc533.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc533.TabIndex = 23
        Me.SpinBoxNc533.Name = "SpinBoxNc533"
        '
        'SpinBoxNc534
        '
        Me.SpinBoxNc534.Location = New System.Drawing.Point(8, 342)
        Me.SpinBoxNc534.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc534.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc534.TabIndex = 24
        Me.SpinBoxNc534.Name = "SpinBoxNc534"
        '
        'LabelNc535
        '
        Me.LabelNc535.Location = New System.Drawing.Point(196, 342)
        Me.LabelNc535.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc535.TabIndex = 25
        Me.LabelNc535.Name = "LabelNc535"
        '
        'TabPage536
        '
        Me.TabPage536.Controls.Add(Me.SplitButton439)
        Me.TabPage536.Controls.Add(Me.SplitButton440)
        Me.TabPage536.Controls.Add(Me.SplitButton441)
        Me.TabPage536.Controls.Add(Me.SplitButton442)
        Me.TabPage536.Controls.Add(Me.LabelNc443)
        Me.TabPage536.Controls.Add(Me.LabelNc444)
        Me.TabPage536.Controls.Add(Me.SplitButton445)
        Me.TabPage536.Controls.Add(Me.LabelNc446)
        Me.TabPage536.Controls.Add(Me.LabelNc447)
        Me.TabPage536.Controls.Add(Me.SplitButton448)
        Me.TabPage536.Controls.Add(Me.LabelNc449)
        Me.TabPage536.Controls.Add(Me.LabelNc450)
        Me.TabPage536.Controls.Add(Me.SplitButton451)
        Me.TabPage536.Controls.Add(Me.SplitButton452)
        Me.TabPage536.Controls.Add(Me.SplitButton453)
        Me.TabPage536.Controls.Add(Me.SplitButton454)
        Me.TabPage536.Controls.Add(Me.LabelNc455)
        Me.TabPage536.Controls.Add(Me.LabelNc456)
        Me.TabPage536.Controls.Add(Me.LabelNc457)
        Me.TabPage536.Controls.Add(Me.LabelNc458)
        Me.TabPage536.Controls.Add(Me.LabelNc459)
        Me.TabPage536.Controls.Add(Me.LabelNc460)
        Me.TabPage536.Controls.Add(Me.LabelNc461)
        Me.TabPage536.Controls.Add(Me.LabelNc462)
        Me.TabPage536.Controls.Add(Me.LabelNc463)
        Me.TabPage536.Controls.Add(Me.LabelNc464)
        Me.TabPage536.Controls.Add(Me.PanelNc465)
        Me.TabPage536.Controls.Add(Me.PanelLabelTop469)
        Me.TabPage536.AutoScroll = True
        Me.TabPage536.BackColor = System.Drawing.Color.White
        Me.TabPage536.UseVisualStyleBackColor = False
        Me.TabPage536.Name = "TabPage536"
        '
        'PanelNc537
        '
        Me.PanelNc537.Controls.Add(Me.ButtonNc538)
        Me.PanelNc537.Controls.Add(Me.ButtonNc539)
        Me.PanelNc537.Controls.Add(Me.ComboBoxNc540)
        Me.PanelNc537.Controls.Add(Me.LabelNc541)
        Me.PanelNc537.Controls.Add(Me.ListBoxNc542)
        Me.PanelNc537.Controls.Add(Me.LabelNc543)
        Me.PanelNc537.Controls.Add(Me.HeadingUnderline544)
        Me.PanelNc537.Location = New System.Drawing.Point(8, 370)
        Me.PanelNc537.Size = New System.Drawing.Size(376, 200)
        Me.PanelNc537.TabIndex = 26
        Me.PanelNc537.Name = "PanelNc537"
        '
        'ButtonNc538
        '
        Me.ButtonNc538.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc538.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc538.TabIndex = 0
        Me.ButtonNc538.Name = "ButtonNc538"
        '
        'ButtonNc539
        '
        Me.ButtonNc539.Location = New System.Drawing.Point(196, 6)
        Me.ButtonNc539.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc539.TabIndex = 1
        Me.ButtonNc539.Name = "ButtonNc539"
        '
        'ComboBoxNc540
        '
        Me.ComboBoxNc540.Location = New System.Drawing.Point(8, 38)
        Me.ComboBoxNc540.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc540.TabIndex = 2
        Me.ComboBoxNc540.Name = "ComboBoxNc540"
        '
        'LabelNc541
        '
        Me.LabelNc541.Location = New System.Drawing.Point(196, 38)
        Me.LabelNc541.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc541.TabIndex = 3
        Me.LabelNc541.Name = "LabelNc541"
        '
        'ListBoxNc542
        '
        Me.ListBoxNc542.Location = New System.Drawing.Point(8, 66)
        Me.ListBoxNc542.Size = New System.Drawing.Size(364, 80)
        Me.ListBoxNc542.TabIndex = 4
        Me.ListBoxNc542.Name = "ListBoxNc542"
        '
        'LabelNc543
        '
        Me.LabelNc543.Location = New System.Drawing.Point(8, 152)
        Me.LabelNc543.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc543.TabIndex = 5
        Me.LabelNc543.Name = "LabelNc543"
        '
        'HeadingUnderline544
        '
        Me.HeadingUnderline544.Location = New System.Drawing.Point(8, 178)
        Me.HeadingUnderline544.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline544.TabIndex = 6
        Me.HeadingUnderline544.Name = "HeadingUnderline544"
        '
        'PanelNc545
        '
        Me.PanelNc545.Controls.Add(Me.LabelNc546)
        Me.PanelNc545.Controls.Add(Me.SpinBoxNc547)
        Me.PanelNc545.Controls.Add(Me.ComboBoxNc548)
        Me.PanelNc545.Controls.Add(Me.HeadingUnderline549)
        Me.PanelNc545.Controls.Add(Me.LabelNc550)
        Me.PanelNc545.Controls.Add(Me.LabelNc551)
        Me.PanelNc545.Controls.Add(Me.LabelNc552)
        Me.PanelNc545.Controls.Add(Me.SpinBoxNc553)
        Me.PanelNc545.Location = New System.Drawing.Point(8, 8)
        Me.PanelNc545.Size = New System.Drawing.Size(376, 138)
        Me.PanelNc545.TabIndex = 0
        Me.PanelNc545.Name = "PanelNc545"
        '
        'LabelNc546
        '
        Me.LabelNc546.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc546.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc546.TabIndex = 0
        Me.LabelNc546.Name = "LabelNc546"
        '
        'SpinBoxNc547
        '
        Me.SpinBoxNc547.Location = New System.Drawing.Point(196, 6)
        Me.SpinBoxNc547.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc547.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc547.TabIndex = 1
        Me.SpinBoxNc547.Name = "SpinBoxNc547"
        '
        'ComboBoxNc548
        '
        Me.ComboBoxNc548.Location = New System.Drawing.Point(8, 34)
        Me.ComboBoxNc548.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc548.TabIndex = 2
        Me.ComboBoxNc548.Name = "ComboBoxNc548"
        '
        'HeadingUnderline549
        '
        Me.HeadingUnderline549.Location = New System.Drawing.Point(8, 62)
        Me.HeadingUnderline549.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline549.TabIndex = 3
        Me.HeadingUnderline549.Name = "HeadingUnderline549"
        '
        'LabelNc550
        '
        Me.LabelNc550.Location = New System.Drawing.Point(8, 76)
        Me.LabelNc550.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc550.TabIndex = 4
        Me.LabelNc550.Name = "LabelNc550"
        '
        'LabelNc551
        '
        Me.LabelNc551.Location = New System.Drawing.Point(196, 76)
        Me.LabelNc551.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc551.TabIndex = 5
        Me.LabelNc551.Name = "LabelNc551"
        '
        'LabelNc552
        '
        Me.LabelNc552.Location = New System.Drawing.Point(8, 102)
        Me.LabelNc552.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc552.TabIndex = 6
        Me.LabelNc552.Name = "LabelNc552"
        '
        'SpinBoxNc553
        '
        Me.SpinBoxNc553.Location = New System.Drawing.Point(196, 102)
        Me.SpinBoxNc553.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc553.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc553.TabIndex = 7
        Me.SpinBoxNc553.Name = "SpinBoxNc553"
        '
        'PanelNc554
        '
        Me.PanelNc554.Controls.Add(Me.LabelNc555)
        Me.PanelNc554.Controls.Add(Me.LabelNc556)
        Me.PanelNc554.Controls.Add(Me.LabelNc557)
        Me.PanelNc554.Controls.Add(Me.LabelNc558)
        Me.PanelNc554.Controls.Add(Me.LabelNc559)
        Me.PanelNc554.Controls.Add(Me.SpinBoxNc560)
        Me.PanelNc554.Controls.Add(Me.SpinBoxNc561)
        Me.PanelNc554.Controls.Add(Me.SpinBoxNc562)
        Me.PanelNc554.Controls.Add(Me.SpinBoxNc563)
        Me.PanelNc554.Controls.Add(Me.SpinBoxNc564)
        Me.PanelNc554.Location = New System.Drawing.Point(8, 152)
        Me.PanelNc554.Size = New System.Drawing.Size(376, 150)
        Me.PanelNc554.TabIndex = 1
        Me.PanelNc554.Name = "PanelNc554"
        '
        'LabelNc555
        '
        Me.LabelNc555.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc555.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc555.TabIndex = 0
        Me.LabelNc555.Name = "LabelNc555"
        '
        'LabelNc556
        '
        Me.LabelNc556.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc556.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc556.TabIndex = 1
        Me.LabelNc556.Name = "LabelNc556"
        '
        'LabelNc557
        '
        Me.LabelNc557.Location = New System.Drawing.Point(8, 32)
        Me.LabelNc557.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc557.TabIndex = 2
        Me.LabelNc557.Name = "LabelNc557"
        '
        'LabelNc558
        '
        Me.LabelNc558.Location = New System.Drawing.Point(196, 32)
        Me.LabelNc558.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc558.TabIndex = 3
        Me.LabelNc558.Name = "LabelNc558"
        '
        'LabelNc559
        '
        Me.LabelNc559.Location = New System.Drawing.Point(8, 58)
        Me.LabelNc559.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc559.TabIndex = 4
        Me.LabelNc559.Name = "LabelNc559"
        '
        'SpinBoxNc560
        '
        Me.SpinBoxNc560.Location = New System.Drawing.Point(196, 58)
        Me.SpinBoxNc560.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc560.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc560.TabIndex = 5
        Me.SpinBoxNc560.Name = "SpinBoxNc560"
        '
        'SpinBoxNc561
        '
        Me.SpinBoxNc561.Location = New System.Drawing.Point(8, 86)
        Me.SpinBoxNc561.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc561.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc561.TabIndex = 6
        Me.SpinBoxNc561.Name = "SpinBoxNc561"
        '
        'SpinBoxNc562
        '
        Me.SpinBoxNc562.Location = New System.Drawing.Point(196, 86)
        Me.SpinBoxNc562.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc562.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc562.TabIndex = 7
        Me.SpinBoxNc562.Name = "SpinBoxNc562"
        '
        'SpinBoxNc563
        '
        Me.SpinBoxNc563.Location = New System.Drawing.Point(8, 114)
        Me.SpinBoxNc563.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc563.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc563.TabIndex = 8
        Me.SpinBoxNc563.Name = "SpinBoxNc563"
        '
        'SpinBoxNc564
        '
        Me.SpinBoxNc564.Location = New System.Drawing.Point(196, 114)
        Me.SpinBoxNc564.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc564.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc564.TabIndex = 9
        Me.SpinBoxNc564.Name = "SpinBoxNc564"
        '
        'SpinBoxNc565
        '
        Me.SpinBoxNc565.Location = New System.Drawing.Point(8, 308)
        Me.SpinBoxNc565.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc565.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc565.TabIndex = 2
        Me.SpinBoxNc565.Name = "SpinBoxNc565"
        '
        'LabelNc566
        '
        Me.LabelNc566.Location = New System.Drawing.Point(196, 308)
        Me.LabelNc566.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc566.TabIndex = 3
        Me.LabelNc566.Name = "LabelNc566"
        '
        'LabelNc567
        '
        Me.LabelNc567.Location = New System.Drawing.Point(8, 336)
        Me.LabelNc567.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc567.TabIndex = 4
        Me.LabelNc567.Name = "LabelNc567"
        '
        'SpinBoxNc568
        '
        Me.SpinBoxNc568.Location = New System.Drawing.Point(196, 336)
        Me.SpinBoxNc568.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc568.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc568.TabIndex = 5
        Me.SpinBoxNc568.Name = "SpinBoxNc568"
        '
        'LabelNc569
        '
        Me.LabelNc569.Location = New System.Drawing.Point(8, 364)
        Me.LabelNc569.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc569.TabIndex = 6
        Me.LabelNc569.Name = "LabelNc569"
        '
        'HeadingUnderline570
        '
        Me.HeadingUnderline570.Location = New System.Drawing.Point(8, 390)
        Me.HeadingUnderline570.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline570.TabIndex = 7
        Me.HeadingUnderline570.Name = "HeadingUnderline570"
        '
        'PanelNc571
        '
        Me.PanelNc571.Controls.Add(Me.LabelNc572)
        Me.PanelNc571.Controls.Add(Me.ComboBoxNc573)
        Me.PanelNc571.Controls.Add(Me.ComboBoxNc574)
        Me.PanelNc571.Controls.Add(Me.HeadingUnderline575)
        Me.PanelNc571.Controls.Add(Me.LabelNc576)
        Me.PanelNc571.Location = New System.Drawing.Point(8, 404)
        Me.PanelNc571.Size = New System.Drawing.Size(376, 110)
        Me.PanelNc571.TabIndex = 8
        Me.PanelNc571.Name = "PanelNc571"
        '
        'LabelNc572
        '
        Me.LabelNc572.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc572.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc572.TabIndex = 0
        Me.LabelNc572.Name = "LabelNc572"
        '
        'ComboBoxNc573
        '
        Me.ComboBoxNc573.Location = New System.Drawing.Point(196, 6)
        Me.ComboBoxNc573.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc573.TabIndex = 1
        Me.ComboBoxNc573.Name = "ComboBoxNc573"
        '
        'ComboBoxNc574
        '
        Me.ComboBoxNc574.Location = New System.Drawing.Point(8, 34)
        Me.ComboBoxNc574.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc574.TabIndex = 2
        Me.ComboBoxNc574.Name = "ComboBoxNc574"
        '
        'HeadingUnderline575
        '
        Me.HeadingUnderline575.Location = New System.Drawing.Point(8, 62)
        Me.HeadingUnderline575.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline575.TabIndex = 3
        Me.HeadingUnderline575.Name = "HeadingUnderline575"
        '
        'LabelNc576
        '
        Me.LabelNc576.Location = New System.Drawing.Point(8, 76)
        Me.LabelNc576.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc576.TabIndex = 4
        Me.LabelNc576.Name = "LabelNc576"
        '
        'TabPage577
        '
        Me.TabPage577.Controls.Add(Me.SpinBoxNc476)
        Me.TabPage577.Controls.Add(Me.HeadingUnderline477)
        Me.TabPage577.Controls.Add(Me.CheckBoxNc478)
        Me.TabPage577.Controls.Add(Me.PanelNc479)
        Me.TabPage577.Controls.Add(Me.PanelNc482)
        Me.TabPage577.Controls.Add(Me.PanelNc488)
        Me.TabPage577.Controls.Add(Me.PanelNc494)
        Me.TabPage577.Controls.Add(Me.PanelNc500)
        Me.TabPage577.AutoScroll = True
        Me.TabPage577.BackColor = System.Drawing.Color.White
        Me.TabPage577.UseVisualStyleBackColor = False
        Me.TabPage577.Name = "TabPage577"
        '
        'PanelNc578
        '
        Me.PanelNc578.Controls.Add(Me.PanelNc579)
        Me.PanelNc578.Location = New System.Drawing.Point(8, 520)
        Me.PanelNc578.Size = New System.Drawing.Size(376, 40)
        Me.PanelNc578.TabIndex = 9
        Me.PanelNc578.Name = "PanelNc578"
        '
        'PanelNc579
        '
        Me.PanelNc579.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc579.TabIndex = 0
        Me.PanelNc579.Name = "PanelNc579"
        '
        'PanelNc580
        '
        Me.PanelNc580.Controls.Add(Me.ButtonNc581)
        Me.PanelNc580.Controls.Add(Me.ButtonNc582)
        Me.PanelNc580.Location = New System.Drawing.Point(8, 8)
        Me.PanelNc580.Size = New System.Drawing.Size(376, 46)
        Me.PanelNc580.TabIndex = 0
        Me.PanelNc580.Name = "PanelNc580"
        '
        'ButtonNc581
        '
        Me.ButtonNc581.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc581.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc581.TabIndex = 0
        Me.ButtonNc581.Name = "ButtonNc581"
        '
        'ButtonNc582
        '
        Me.ButtonNc582.Location = New System.Drawing.Point(196, 6)
        Me.ButtonNc582.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc582.TabIndex = 1
        Me.ButtonNc582.Name = "ButtonNc582"
        '
        'PanelNc583
        '
        Me.PanelNc583.Controls.Add(Me.PanelNc584)
        Me.PanelNc583.Location = New System.Drawing.Point(8, 60)
        Me.PanelNc583.Size = New System.Drawing.Size(376, 74)
        Me.PanelNc583.TabIndex = 1
        Me.PanelNc583.Name = "PanelNc583"
        '
        'PanelNc584
        '
        Me.PanelNc584.Controls.Add(Me.ButtonNc585)
        Me.PanelNc584.Controls.Add(Me.ButtonNc586)
        Me.PanelNc584.Controls.Add(Me.TextBoxNc587)
        Me.PanelNc584.Controls.Add(Me.CheckBoxNc588)
        Me.PanelNc584.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc584.TabIndex = 0
        Me.PanelNc584.Name = "PanelNc584"
        '
        'ButtonNc585
        '
        Me.ButtonNc585.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc585.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc585.TabIndex = 0
        Me.ButtonNc585.Name = "ButtonNc585"
        '
        'ButtonNc586
        '
        Me.ButtonNc586.Location = New System.Drawing.Point(196, 6)
        Me.ButtonNc586.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc586.TabIndex = 1
        Me.ButtonNc586.Name = "ButtonNc586"
        '
        'TextBoxNc587
        '
        Me.TextBoxNc587.Location = New System.Drawing.Point(8, 38)
        Me.TextBoxNc587.Size = New System.Drawing.Size(180, 22)
        Me.TextBoxNc587.TabIndex = 2
        Me.TextBoxNc587.Name = "TextBoxNc587"
        '
        'CheckBoxNc588
        '
        Me.CheckBoxNc588.Location = New System.Drawing.Point(196, 38)
        Me.CheckBoxNc588.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc588.TabIndex = 3
        Me.CheckBoxNc588.Name = "CheckBoxNc588"
        '
        'PanelNc589
        '
        Me.PanelNc589.Controls.Add(Me.SpinBoxNc590)
        Me.PanelNc589.Controls.Add(Me.CheckBoxNc591)
        Me.PanelNc589.Controls.Add(Me.CheckBoxNc592)
        Me.PanelNc589.Location = New System.Drawing.Point(8, 140)
        Me.PanelNc589.Size = New System.Drawing.Size(376, 70)
        Me.PanelNc589.TabIndex = 2
        Me.PanelNc589.Name = "PanelNc589"
        '
        'SpinBoxNc590
        '
        Me.SpinBoxNc590.Location = New System.Drawing.Point(8, 6)
        Me.SpinBoxNc590.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc590.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc590.TabIndex = 0
        Me.SpinBoxNc590.Name = "SpinBoxNc590"
        '
        'CheckBoxNc591
        '
        Me.CheckBoxNc591.Location = New System.Drawing.Point(196, 6)
        Me.CheckBoxNc591.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc591.TabIndex = 1
        Me.CheckBoxNc591.Name = "CheckBoxNc591"
        '
        'CheckBoxNc592
        '
        Me.CheckBoxNc592.Location = New System.Drawing.Point(8, 34)
        Me.CheckBoxNc592.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc592.TabIndex = 2
        Me.CheckBoxNc592.Name = "CheckBoxNc592"
        '
        'PanelNc593
        '
        Me.PanelNc593.Controls.Add(Me.SpinBoxNc594)
        Me.PanelNc593.Controls.Add(Me.LabelNc595)
        Me.PanelNc593.Controls.Add(Me.CheckBoxNc596)
        Me.PanelNc593.Location = New System.Drawing.Point(8, 216)
        Me.PanelNc593.Size = New System.Drawing.Size(376, 70)
        Me.PanelNc593.TabIndex = 3
        Me.PanelNc593.Name = "PanelNc593"
        '
        'SpinBoxNc594
        '
        Me.SpinBoxNc594.Location = New System.Drawing.Point(8, 6)
        Me.SpinBoxNc594.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc594.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc594.TabIndex = 0
        Me.SpinBoxNc594.Name = "SpinBoxNc594"
        '
        'LabelNc595
        '
        Me.LabelNc595.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc595.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc595.TabIndex = 1
        Me.LabelNc595.Name = "LabelNc595"
        '
        'CheckBoxNc596
        '
        Me.CheckBoxNc596.Location = New System.Drawing.Point(8, 34)
        Me.CheckBoxNc596.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc596.TabIndex = 2
        Me.CheckBoxNc596.Name = "CheckBoxNc596"
        '
        'PanelNc597
        '
        Me.PanelNc597.Controls.Add(Me.ButtonNc598)
        Me.PanelNc597.Location = New System.Drawing.Point(8, 292)
        Me.PanelNc597.Size = New System.Drawing.Size(376, 46)
        Me.PanelNc597.TabIndex = 4
        Me.PanelNc597.Name = "PanelNc597"
        '
        'ButtonNc598
        '
        Me.ButtonNc598.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc598.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc598.TabIndex = 0
        Me.ButtonNc598.Name = "ButtonNc598"
        '
        'PanelNc599
        '
        Me.PanelNc599.Controls.Add(Me.ButtonNc600)
        Me.PanelNc599.Location = New System.Drawing.Point(8, 344)
        Me.PanelNc599.Size = New System.Drawing.Size(376, 46)
        Me.PanelNc599.TabIndex = 5
        Me.PanelNc599.Name = "PanelNc599"
        '
        'ButtonNc600
        '
        Me.ButtonNc600.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc600.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc600.TabIndex = 0
        Me.ButtonNc600.Name = "ButtonNc600"
        '
        'PanelNc601
        '
        Me.PanelNc601.Controls.Add(Me.TextBoxNc602)
        Me.PanelNc601.Controls.Add(Me.CheckBoxNc603)
        Me.PanelNc601.Controls.Add(Me.CheckBoxNc604)
        Me.PanelNc601.Controls.Add(Me.CheckBoxNc605)
        Me.PanelNc601.Controls.Add(Me.HeadingUnderline606)
        Me.PanelNc601.Controls.Add(Me.CheckedListBox607)
        Me.PanelNc601.Location = New System.Drawing.Point(8, 396)
        Me.PanelNc601.Size = New System.Drawing.Size(376, 170)
        Me.PanelNc601.TabIndex = 6
        Me.PanelNc601.Name = "PanelNc601"
        '
        'TextBoxNc602
        '
        Me.TextBoxNc602.Location = New System.Drawing.Point(8, 6)
        Me.TextBoxNc602.Size = New System.Drawing.Size(180, 22)
        Me.TextBoxNc602.TabIndex = 0
        Me.TextBoxNc602.Name = "TextBoxNc602"
        '
        'CheckBoxNc603
        '
        Me.CheckBoxNc603.Location = New System.Drawing.Point(196, 6)
        Me.CheckBoxNc603.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc603.TabIndex = 1
        Me.CheckBoxNc603.Name = "CheckBoxNc603"
        '
        'CheckBoxNc604
        '
        Me.CheckBoxNc604.Location = New System.Drawing.Point(8, 34)
        Me.CheckBoxNc604.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc604.TabIndex = 2
        Me.CheckBoxNc604.Name = "CheckBoxNc604"
        '
        'CheckBoxNc605
        '
        Me.CheckBoxNc605.Location = New System.Drawing.Point(196, 34)
        Me.CheckBoxNc605.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc605.TabIndex = 3
        Me.CheckBoxNc605.Name = "CheckBoxNc605"
        '
        'HeadingUnderline606
        '
        Me.HeadingUnderline606.Location = New System.Drawing.Point(8, 62)
        Me.HeadingUnderline606.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline606.TabIndex = 4
        Me.HeadingUnderline606.Name = "HeadingUnderline606"
        '
        'CheckedListBox607
        '
        Me.CheckedListBox607.Location = New System.Drawing.Point(8, 76)
        Me.CheckedListBox607.Size = New System.Drawing.Size(364, 80)
        Me.CheckedListBox607.TabIndex = 5
        Me.CheckedListBox607.Name = "CheckedListBox607"
        '
        'PanelNc608
        '
        Me.PanelNc608.Controls.Add(Me.LabelNc609)
        Me.PanelNc608.Controls.Add(Me.ComboBoxNc610)
        Me.PanelNc608.Controls.Add(Me.LabelNc611)
        Me.PanelNc608.Controls.Add(Me.LabelNc612)
        Me.PanelNc608.Controls.Add(Me.SpinBoxNc613)
        Me.PanelNc608.Location = New System.Drawing.Point(8, 572)
        Me.PanelNc608.Size = New System.Drawing.Size(376, 96)
        Me.PanelNc608.TabIndex = 7
        Me.PanelNc608.Name = "PanelNc608"
        '
        'LabelNc609
        '
        Me.LabelNc609.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc609.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc609.TabIndex = 0
        Me.LabelNc609.Name = "LabelNc609"
        '
        'ComboBoxNc610
        '
        Me.ComboBoxNc610.Location = New System.Drawing.Point(196, 6)
        Me.ComboBoxNc610.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc610.TabIndex = 1
        Me.ComboBoxNc610.Name = "ComboBoxNc610"
        '
        'LabelNc611
        '
        Me.LabelNc611.Location = New System.Drawing.Point(8, 34)
        Me.LabelNc611.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc611.TabIndex = 2
        Me.LabelNc611.Name = "LabelNc611"
        '
        'LabelNc612
        '
        Me.LabelNc612.Location = New System.Drawing.Point(196, 34)
        Me.LabelNc612.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc612.TabIndex = 3
        Me.LabelNc612.Name = "LabelNc612"
        '
        'SpinBoxNc613
        '
        Me.SpinBoxNc613.Location = New System.Drawing.Point(8, 60)
        Me.SpinBoxNc613.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc613.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc613.TabIndex = 4
        Me.SpinBoxNc613.Name = "SpinBoxNc613"
        '
        'ComboBoxNc614
        '
        Me.ComboBoxNc614.Location = New System.Drawing.Point(8, 8)
        Me.ComboBoxNc614.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc614.TabIndex = 0
        Me.ComboBoxNc614.Name = "ComboBoxNc614"
        '
        'LabelNc615
        '
        Me.LabelNc615.Location = New System.Drawing.Point(196, 8)
        Me.LabelNc615.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc615.TabIndex = 1
        Me.LabelNc615.Name = "LabelNc615"
        '
        'HeadingUnderline616
        '
        Me.HeadingUnderline616.Location = New System.Drawing.Point(8, 36)
        Me.HeadingUnderline616.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline616.TabIndex = 2
        Me.HeadingUnderline616.Name = "HeadingUnderline616"
        '
        'PanelNc617
        '
        Me.PanelNc617.Controls.Add(Me.PanelNc618)
        Me.PanelNc617.Location = New System.Drawing.Point(8, 50)
        Me.PanelNc617.Size = New System.Drawing.Size(376, 144)
        Me.PanelNc617.TabIndex = 3
        Me.PanelNc617.Name = "PanelNc617"
        '
        'PanelNc618
        '
        Me.PanelNc618.Controls.Add(Me.LabelNc619)
        Me.PanelNc618.Controls.Add(Me.ComboBoxNc620)
        Me.PanelNc618.Controls.Add(Me.LabelNc621)
        Me.PanelNc618.Controls.Add(Me.ComboBoxNc622)
        Me.PanelNc618.Controls.Add(Me.ButtonNc623)
        Me.PanelNc618.Controls.Add(Me.ButtonNc624)
        Me.PanelNc618.Controls.Add(Me.CheckBoxNc625)
        Me.PanelNc618.Controls.Add(Me.HeadingUnderline626)
        Me.PanelNc618.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc618.TabIndex = 0
        Me.PanelNc618.Name = "PanelNc618"
        '
        'LabelNc619
        '
        Me.LabelNc619.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc619.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc619.TabIndex = 0
        Me.LabelNc619.Name = "LabelNc619"
        '
        'ComboBoxNc620
        '
        Me.ComboBoxNc620.Location = New System.Drawing.Point(196, 6)
        Me.ComboBoxNc620.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc620.TabIndex = 1
        Me.ComboBoxNc620.Name = "ComboBoxNc620"
        '
        'LabelNc621
        '
        Me.LabelNc621.Location = New System.Drawing.Point(8, 34)
        Me.LabelNc621.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc621.TabIndex = 2
        Me.LabelNc621.Name = "LabelNc621"
        '
        'ComboBoxNc622
        '
        Me.ComboBoxNc622.Location = New System.Drawing.Point(196, 34)
        Me.ComboBoxNc622.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc622.TabIndex = 3
        Me.ComboBoxNc622.Name = "ComboBoxNc622"
        '
        'ButtonNc623
        '
        Me.ButtonNc623.Location = New System.Drawing.Point(8, 62)
        Me.ButtonNc623.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc623.TabIndex = 4
        Me.ButtonNc623.Name = "ButtonNc623"
        '
        'ButtonNc624
        '
        Me.ButtonNc624.Location = New System.Drawing.Point(196, 62)
        Me.ButtonNc624.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc624.TabIndex = 5
        Me.ButtonNc624.Name = "ButtonNc624"
        '
        'CheckBoxNc625
        '
        Me.CheckBoxNc625.Location = New System.Drawing.Point(8, 94)
        Me.CheckBoxNc625.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc625.TabIndex = 6
        Me.CheckBoxNc625.Name = "CheckBoxNc625"
        '
        'HeadingUnderline626
        '
        Me.HeadingUnderline626.Location = New System.Drawing.Point(8, 122)
        Me.HeadingUnderline626.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline626.TabIndex = 7
        Me.HeadingUnderline626.Name = "HeadingUnderline626"
        '
        'TabPage627
        '
        Me.TabPage627.Controls.Add(Me.RadioButtonNc510)
        Me.TabPage627.Controls.Add(Me.RadioButtonNc511)
        Me.TabPage627.Controls.Add(Me.RadioButtonNc512)
        Me.TabPage627.Controls.Add(Me.RadioButtonNc513)
        Me.TabPage627.Controls.Add(Me.RadioButtonNc514)
        Me.TabPage627.Controls.Add(Me.RadioButtonNc515)
        Me.TabPage627.Controls.Add(Me.RadioButtonNc516)
        Me.TabPage627.Controls.Add(Me.RadioButtonNc517)
        Me.TabPage627.Controls.Add(Me.RadioButtonNc518)
        Me.TabPage627.Controls.Add(Me.RadioButtonNc519)
        Me.TabPage627.Controls.Add(Me.RadioButtonNc520)
        Me.TabPage627.Controls.Add(Me.RadioButtonNc521)
        Me.TabPage627.Controls.Add(Me.RadioButtonNc522)
        Me.TabPage627.Controls.Add(Me.RadioButtonNc523)
        Me.TabPage627.Controls.Add(Me.RadioButtonNc524)
        Me.TabPage627.Controls.Add(Me.RadioButtonNc525)
        Me.TabPage627.Controls.Add(Me.SpinBoxNc526)
        Me.TabPage627.Controls.Add(Me.LabelNc527)
        Me.TabPage627.Controls.Add(Me.LabelNc528)
        Me.TabPage627.Controls.Add(Me.SpinBoxNc529)
        Me.TabPage627.Controls.Add(Me.LabelNc530)
        Me.TabPage627.Controls.Add(Me.LabelNc531)
        Me.TabPage627.Controls.Add(Me.SpinBoxNc532)
        Me.TabPage627.Controls.Add(Me.SpinBoxNc533)
        Me.TabPage627.Controls.Add(Me.SpinBoxNc534)
        Me.TabPage627.Controls.Add(Me.LabelNc535)
        Me.TabPage627.Controls.Add(Me.PanelNc537)
        Me.TabPage627.AutoScroll = True
        Me.TabPage627.BackColor = System.Drawing.Color.White
        Me.TabPage627.UseVisualStyleBackColor = False
        Me.TabPage627.Name = "TabPage627"
        '
        'PanelNc628
        '
        Me.PanelNc628.Controls.Add(Me.PanelNc629)
        Me.PanelNc628.Location = New System.Drawing.Point(8, 200)
        Me.PanelNc628.Size = New System.Drawing.Size(376, 40)
        Me.PanelNc628.TabIndex = 4
        Me.PanelNc628.Name = "PanelNc628"
        '
        'PanelNc629
        '
        Me.PanelNc629.Controls.Add(Me.PanelNc630)
        Me.PanelNc629.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc629.TabIndex = 0
        Me.PanelNc629.Name = "PanelNc629"
        '
        'PanelNc630
        '
        Me.PanelNc630.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc630.TabIndex = 0
        Me.PanelNc630.Name = "PanelNc630"
        '
        'PanelNc631
        '
        Me.PanelNc631.Controls.Add(Me.ComboBoxNc632)
        Me.PanelNc631.Controls.Add(Me.LabelNc633)
        Me.PanelNc631.Controls.Add(Me.TextBoxNc634)
        Me.PanelNc631.Controls.Add(Me.LabelNc635)
        Me.PanelNc631.Controls.Add(Me.ComboBoxNc636)
        Me.PanelNc631.Controls.Add(Me.LabelNc637)
        Me.PanelNc631.Controls.Add(Me.CheckBoxNc638)
        Me.PanelNc631.Controls.Add(Me.CheckedListBox639)
        Me.PanelNc631.Location = New System.Drawing.Point(8, 246)
        Me.PanelNc631.Size = New System.Drawing.Size(376, 212)
        Me.PanelNc631.TabIndex = 5
        Me.PanelNc631.Name = "PanelNc631"
        '
        'ComboBoxNc632
        '
        Me.ComboBoxNc632.Location = New System.Drawing.Point(8, 6)
        Me.ComboBoxNc632.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc632.TabIndex = 0
        Me.ComboBoxNc632.Name = "ComboBoxNc632"
        '
        'LabelNc633
        '
        Me.LabelNc633.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc633.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc633.TabIndex = 1
        Me.LabelNc633.Name = "LabelNc633"
        '
        'TextBoxNc634
        '
        Me.TextBoxNc634.Location = New System.Drawing.Point(8, 34)
        Me.TextBoxNc634.Size = New System.Drawing.Size(180, 22)
        Me.TextBoxNc634.TabIndex = 2
        Me.TextBoxNc634.Name = "TextBoxNc634"
        '
        'LabelNc635
        '
        Me.LabelNc635.Location = New System.Drawing.Point(196, 34)
        Me.LabelNc635.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc635.TabIndex = 3
        Me.LabelNc635.Name = "LabelNc635"
        '
        'ComboBoxNc636
        '
        Me.ComboBoxNc636.Location = New System.Drawing.Point(8, 62)
        Me.ComboBoxNc636.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc636.TabIndex = 4
        Me.ComboBoxNc636.Name = "ComboBoxNc636"
        '
        'LabelNc637
        '
        Me.LabelNc637.Location = New System.Drawing.Point(196, 62)
        Me.LabelNc637.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc637.TabIndex = 5
        Me.LabelNc637.Name = "LabelNc637"
        '
        'CheckBoxNc638
        '
        Me.CheckBoxNc638.Location = New System.Drawing.Point(8, 90)
        Me.CheckBoxNc638.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc638.TabIndex = 6
        Me.CheckBoxNc638.Name = "CheckBoxNc638"
        '
        'CheckedListBox639
        '
        Me.CheckedListBox639.Location = New System.Drawing.Point(8, 118)
        Me.CheckedListBox639.Size = New System.Drawing.Size(364, 80)
        Me.CheckedListBox639.TabIndex = 7
        Me.CheckedListBox639.Name = "CheckedListBox639"
        '
        'PanelNc640
        '
        Me.PanelNc640.Controls.Add(Me.PanelNc641)
        Me.PanelNc640.Location = New System.Drawing.Point(8, 464)
        Me.PanelNc640.Size = New System.Drawing.Size(376, 74)
        Me.PanelNc640.TabIndex = 6
        Me.PanelNc640.Name = "PanelNc640"
        '
        'PanelNc641
        '
        Me.PanelNc641.Controls.Add(Me.ButtonNc642)
        Me.PanelNc641.Controls.Add(Me.ButtonNc643)
        Me.PanelNc641.Controls.Add(Me.TextBoxNc644)
        Me.PanelNc641.Controls.Add(Me.CheckBoxNc645)
        Me.PanelNc641.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc641.TabIndex = 0
        Me.PanelNc641.Name = "PanelNc641"
        '
        'ButtonNc642
        '
        Me.ButtonNc642.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc642.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc642.TabIndex = 0
        Me.ButtonNc642.Name = "ButtonNc642"
        '
        'ButtonNc643
        '
        Me.ButtonNc643.Location = New System.Drawing.Point(196, 6)
        Me.ButtonNc643.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc643.TabIndex = 1
        Me.ButtonNc643.Name = "ButtonNc643"
        '
        'TextBoxNc644
        '
        Me.TextBoxNc644.Location = New System.Drawing.Point(8, 38)
        Me.TextBoxNc644.Size = New System.Drawing.Size(180, 22)
        Me.TextBoxNc644.TabIndex = 2
        Me.TextBoxNc644.Name = "TextBoxNc644"
        '
        'CheckBoxNc645
        '
        Me.CheckBoxNc645.Location = New System.Drawing.Point(196, 38)
        Me.CheckBoxNc645.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc645.TabIndex = 3
        Me.CheckBoxNc645.Name = "CheckBoxNc645"
        '
        'PanelNc646
        '
        Me.PanelNc646.Controls.Add(Me.SpinBoxNc647)
        Me.PanelNc646.Controls.Add(Me.CheckBoxNc648)
        Me.PanelNc646.Location = New System.Drawing.Point(8, 544)
        Me.PanelNc646.Size = New System.Drawing.Size(376, 42)
        Me.PanelNc646.TabIndex = 7
        Me.PanelNc646.Name = "PanelNc646"
        '
        'SpinBoxNc647
        '
        Me.SpinBoxNc647.Location = New System.Drawing.Point(8, 6)
        Me.SpinBoxNc647.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc647.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc647.TabIndex = 0
        Me.SpinBoxNc647.Name = "SpinBoxNc647"
        '
        'CheckBoxNc648
        '
        Me.CheckBoxNc648.Location = New System.Drawing.Point(196, 6)
        Me.CheckBoxNc648.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc648.TabIndex = 1
        Me.CheckBoxNc648.Name = "CheckBoxNc648"
        '
        'CheckBoxNc649
        '
        Me.CheckBoxNc649.Location = New System.Drawing.Point(8, 8)
        Me.CheckBoxNc649.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc649.TabIndex = 0
        Me.CheckBoxNc649.Name = "CheckBoxNc649"
        '
        'PanelNc650
        '
        Me.PanelNc650.Controls.Add(Me.SpinBoxNc651)
        Me.PanelNc650.Location = New System.Drawing.Point(8, 36)
        Me.PanelNc650.Size = New System.Drawing.Size(376, 42)
        Me.PanelNc650.TabIndex = 1
        Me.PanelNc650.Name = "PanelNc650"
        '
        'SpinBoxNc651
        '
        Me.SpinBoxNc651.Location = New System.Drawing.Point(8, 6)
        Me.SpinBoxNc651.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc651.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc651.TabIndex = 0
        Me.SpinBoxNc651.Name = "SpinBoxNc651"
        '
        'PanelNc652
        '
        Me.PanelNc652.Controls.Add(Me.SpinBoxNc653)
        Me.PanelNc652.Location = New System.Drawing.Point(8, 84)
        Me.PanelNc652.Size = New System.Drawing.Size(376, 42)
        Me.PanelNc652.TabIndex = 2
        Me.PanelNc652.Name = "PanelNc652"
        '
        'SpinBoxNc653
        '
        Me.SpinBoxNc653.Location = New System.Drawing.Point(8, 6)
        Me.SpinBoxNc653.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc653.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc653.TabIndex = 0
        Me.SpinBoxNc653.Name = "SpinBoxNc653"
        '
        'PanelNc654
        '
        Me.PanelNc654.Controls.Add(Me.ButtonNc655)
        Me.PanelNc654.Location = New System.Drawing.Point(8, 132)
        Me.PanelNc654.Size = New System.Drawing.Size(376, 46)
        Me.PanelNc654.TabIndex = 3
        Me.PanelNc654.Name = "PanelNc654"
        '
        'ButtonNc655
        '
        Me.ButtonNc655.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc655.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc655.TabIndex = 0
        Me.ButtonNc655.Name = "ButtonNc655"
        '
        'PanelNc656
        '
        Me.PanelNc656.Controls.Add(Me.ButtonNc657)
        Me.PanelNc656.Controls.Add(Me.ComboBoxNc658)
        Me.PanelNc656.Controls.Add(Me.LabelNc659)
        Me.PanelNc656.Controls.Add(Me.CheckBoxNc660)
        Me.PanelNc656.Controls.Add(Me.CheckBoxNc661)
        Me.PanelNc656.Controls.Add(Me.CheckBoxNc662)
        Me.PanelNc656.Controls.Add(Me.CheckBoxNc663)
        Me.PanelNc656.Controls.Add(Me.HeadingUnderline664)
        Me.PanelNc656.Location = New System.Drawing.Point(8, 184)
        Me.PanelNc656.Size = New System.Drawing.Size(376, 144)
        Me.PanelNc656.TabIndex = 4
        Me.PanelNc656.Name = "PanelNc656"
        '
        'ButtonNc657
        '
        Me.ButtonNc657.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc657.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc657.TabIndex = 0
        Me.ButtonNc657.Name = "ButtonNc657"
        '
        'ComboBoxNc658
        '
        Me.ComboBoxNc658.Location = New System.Drawing.Point(196, 6)
        Me.ComboBoxNc658.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc658.TabIndex = 1
        Me.ComboBoxNc658.Name = "ComboBoxNc658"
        '
        'LabelNc659
        '
        Me.LabelNc659.Location = New System.Drawing.Point(8, 38)
        Me.LabelNc659.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc659.TabIndex = 2
        Me.LabelNc659.Name = "LabelNc659"
        '
        'CheckBoxNc660
        '
        Me.CheckBoxNc660.Location = New System.Drawing.Point(196, 38)
        Me.CheckBoxNc660.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc660.TabIndex = 3
        Me.CheckBoxNc660.Name = "CheckBoxNc660"
        '
        'CheckBoxNc661
        '
        Me.CheckBoxNc661.Location = New System.Drawing.Point(8, 66)
        Me.CheckBoxNc661.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc661.TabIndex = 4
        Me.CheckBoxNc661.Name = "CheckBoxNc661"
        '
        'CheckBoxNc662
        '
        Me.CheckBoxNc662.Location = New System.Drawing.Point(196, 66)
        Me.CheckBoxNc662.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc662.TabIndex = 5
        Me.CheckBoxNc662.Name = "CheckBoxNc662"
        '
        'CheckBoxNc663
        '
        Me.CheckBoxNc663.Location = New System.Drawing.Point(8, 94)
        Me.CheckBoxNc663.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc663.TabIndex = 6
        Me.CheckBoxNc663.Name = "CheckBoxNc663"
        '
        'HeadingUnderline664
        '
        Me.HeadingUnderline664.Location = New System.Drawing.Point(8, 122)
        Me.HeadingUnderline664.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline664.TabIndex = 7
        Me.HeadingUnderline664.Name = "HeadingUnderline664"
        '
        'PanelNc665
        '
        Me.PanelNc665.Controls.Add(Me.PanelNc666)
        Me.PanelNc665.Location = New System.Drawing.Point(8, 334)
        Me.PanelNc665.Size = New System.Drawing.Size(376, 112)
        Me.PanelNc665.TabIndex = 5
        Me.PanelNc665.Name = "PanelNc665"
        '
        'PanelNc666
        '
        Me.PanelNc666.Controls.Add(Me.SpinBoxNc667)
        Me.PanelNc666.Controls.Add(Me.LabelNc668)
        Me.PanelNc666.Controls.Add(Me.SpinBoxNc669)
        Me.PanelNc666.Controls.Add(Me.LabelNc670)
        Me.PanelNc666.Controls.Add(Me.LabelNc671)
        Me.PanelNc666.Controls.Add(Me.ComboBoxNc672)
        Me.PanelNc666.Controls.Add(Me.HeadingUnderline673)
        Me.PanelNc666.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc666.TabIndex = 0
        Me.PanelNc666.Name = "PanelNc666"
        '
        'SpinBoxNc667
        '
        Me.SpinBoxNc667.Location = New System.Drawing.Point(8, 6)
        Me.SpinBoxNc667.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc667.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc667.TabIndex = 0
        Me.SpinBoxNc667.Name = "SpinBoxNc667"
        '
        'LabelNc668
        '
        Me.LabelNc668.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc668.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc668.TabIndex = 1
        Me.LabelNc668.Name = "LabelNc668"
        '
        'SpinBoxNc669
        '
        Me.SpinBoxNc669.Location = New System.Drawing.Point(8, 34)
        Me.SpinBoxNc669.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc669.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc669.TabIndex = 2
        Me.SpinBoxNc669.Name = "SpinBoxNc669"
        '
        'LabelNc670
        '
        Me.LabelNc670.Location = New System.Drawing.Point(196, 34)
        Me.LabelNc670.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc670.TabIndex = 3
        Me.LabelNc670.Name = "LabelNc670"
        '
        'LabelNc671
        '
        Me.LabelNc671.Location = New System.Drawing.Point(8, 62)
        Me.LabelNc671.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc671.TabIndex = 4
        Me.LabelNc671.Name = "LabelNc671"
        '
        'ComboBoxNc672
        '
        Me.ComboBoxNc672.Location = New System.Drawing.Point(196, 62)
        Me.ComboBoxNc672.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc672.TabIndex = 5
        Me.ComboBoxNc672.Name = "ComboBoxNc672"
        '
        'HeadingUnderline673
        '
        Me.HeadingUnderline673.Location = New System.Drawing.Point(8, 90)
        Me.HeadingUnderline673.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline673.TabIndex = 6
        Me.HeadingUnderline673.Name = "HeadingUnderline673"
        '
        'PanelNc674
        '
        Me.PanelNc674.Controls.Add(Me.LabelNc675)
        Me.PanelNc674.Controls.Add(Me.ComboBoxNc676)
        Me.PanelNc674.Controls.Add(Me.ButtonNc677)
        Me.PanelNc674.Controls.Add(Me.ButtonNc678)
        Me.PanelNc674.Controls.Add(Me.HeadingUnderline679)
        Me.PanelNc674.Location = New System.Drawing.Point(8, 452)
        Me.PanelNc674.Size = New System.Drawing.Size(376, 88)
        Me.PanelNc674.TabIndex = 6
        Me.PanelNc674.Name = "PanelNc674"
        '
        'LabelNc675
        '
        Me.LabelNc675.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc675.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc675.TabIndex = 0
        Me.LabelNc675.Name = "LabelNc675"
        '
        'ComboBoxNc676
        '
        Me.ComboBoxNc676.Location = New System.Drawing.Point(196, 6)
        Me.ComboBoxNc676.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc676.TabIndex = 1
        Me.ComboBoxNc676.Name = "ComboBoxNc676"
        '
        'ButtonNc677
        '
        Me.ButtonNc677.Location = New System.Drawing.Point(8, 34)
        Me.ButtonNc677.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc677.TabIndex = 2
        Me.ButtonNc677.Name = "ButtonNc677"
        '
        'ButtonNc678
        '
        Me.ButtonNc678.Location = New System.Drawing.Point(196, 34)
        Me.ButtonNc678.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc678.TabIndex = 3
        Me.ButtonNc678.Name = "ButtonNc678"
        '
        'HeadingUnderline679
        '
        Me.HeadingUnderline679.Location = New System.Drawing.Point(8, 66)
        Me.HeadingUnderline679.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline679.TabIndex = 4
        Me.HeadingUnderline679.Name = "HeadingUnderline679"
        '
        'TabPage680
        '
        Me.TabPage680.Controls.Add(Me.PanelNc545)
        Me.TabPage680.Controls.Add(Me.PanelNc554)
        Me.TabPage680.Controls.Add(Me.SpinBoxNc565)
        Me.TabPage680.Controls.Add(Me.LabelNc566)
        Me.TabPage680.Controls.Add(Me.LabelNc567)
        Me.TabPage680.Controls.Add(Me.SpinBoxNc568)
        Me.TabPage680.Controls.Add(Me.LabelNc569)
        Me.TabPage680.Controls.Add(Me.HeadingUnderline570)
        Me.TabPage680.Controls.Add(Me.PanelNc571)
        Me.TabPage680.Controls.Add(Me.PanelNc578)
        Me.TabPage680.AutoScroll = True
        Me.TabPage680.BackColor = System.Drawing.Color.White
        Me.TabPage680.UseVisualStyleBackColor = False
        Me.TabPage680.Name = "TabPage680"
        '
        'PanelNc681
        '
        Me.PanelNc681.Controls.Add(Me.PanelNc682)
        Me.PanelNc681.Location = New System.Drawing.Point(8, 546)
        Me.PanelNc681.Size = New System.Drawing.Size(376, 100)
        Me.PanelNc681.TabIndex = 7
        Me.PanelNc681.Name = "PanelNc681"
        '
        'PanelNc682
        '
        Me.PanelNc682.Controls.Add(Me.CheckedListBox683)
        Me.PanelNc682.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc682.TabIndex = 0
        Me.PanelNc682.Name = "PanelNc682"
        '
        'CheckedListBox683
        '
        Me.CheckedListBox683.Location = New System.Drawing.Point(8, 6)
        Me.CheckedListBox683.Size = New System.Drawing.Size(364, 80)
        Me.CheckedListBox683.TabIndex = 0
        Me.CheckedListBox683.Name = "CheckedListBox683"
        '
        'PanelNc684
        '
        Me.PanelNc684.Controls.Add(Me.PanelNc685)
        Me.PanelNc684.Location = New System.Drawing.Point(8, 8)
        Me.PanelNc684.Size = New System.Drawing.Size(376, 74)
        Me.PanelNc684.TabIndex = 0
        Me.PanelNc684.Name = "PanelNc684"
        '
        'PanelNc685
        '
        Me.PanelNc685.Controls.Add(Me.ButtonNc686)
        Me.PanelNc685.Controls.Add(Me.ButtonNc687)
        Me.PanelNc685.Controls.Add(Me.TextBoxNc688)
        Me.PanelNc685.Controls.Add(Me.CheckBoxNc689)
        Me.PanelNc685.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc685.TabIndex = 0
        Me.PanelNc685.Name = "PanelNc685"
        '
        'ButtonNc686
        '
        Me.ButtonNc686.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc686.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc686.TabIndex = 0
        Me.ButtonNc686.Name = "ButtonNc686"
        '
        'ButtonNc687
        '
        Me.ButtonNc687.Location = New System.Drawing.Point(196, 6)
        Me.ButtonNc687.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc687.TabIndex = 1
        Me.ButtonNc687.Name = "ButtonNc687"
        '
        'TextBoxNc688
        '
        Me.TextBoxNc688.Location = New System.Drawing.Point(8, 38)
        Me.TextBoxNc688.Size = New System.Drawing.Size(180, 22)
        Me.TextBoxNc688.TabIndex = 2
        Me.TextBoxNc688.Name = "TextBoxNc688"
        '
        'CheckBoxNc689
        '
        Me.CheckBoxNc689.Location = New System.Drawing.Point(196, 38)
        Me.CheckBoxNc689.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc689.TabIndex = 3
        Me.CheckBoxNc689.Name = "CheckBoxNc689"
        '
        'PanelNc690
        '
        Me.PanelNc690.Controls.Add(Me.SpinBoxNc691)
        Me.PanelNc690.Controls.Add(Me.CheckBoxNc692)
        Me.PanelNc690.Controls.Add(Me.CheckBoxNc693)
        Me.PanelNc690.Controls.Add(Me.TextBoxNc694)
        Me.PanelNc690.Location = New System.Drawing.Point(8, 88)
        Me.PanelNc690.Size = New System.Drawing.Size(376, 70)
        Me.PanelNc690.TabIndex = 1
        Me.PanelNc690.Name = "PanelNc690"
        '
        'SpinBoxNc691
        '
        Me.SpinBoxNc691.Location = New System.Drawing.Point(8, 6)
        Me.SpinBoxNc691.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc691.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc691.TabIndex = 0
        Me.SpinBoxNc691.Name = "SpinBoxNc691"
        '
        'CheckBoxNc692
        '
        Me.CheckBoxNc692.Location = New System.Drawing.Point(196, 6)
        Me.CheckBoxNc692.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc692.TabIndex = 1
        Me.CheckBoxNc692.Name = "CheckBoxNc692"
        '
        'CheckBoxNc693
        '
        Me.CheckBoxNc693.Location = New System.Drawing.Point(8, 34)
        Me.CheckBoxNc693.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc693.TabIndex = 2
        Me.CheckBoxNc693.Name = "CheckBoxNc693"
        '
        'TextBoxNc694
        '
        Me.TextBoxNc694.Location = New System.Drawing.Point(196, 34)
        Me.TextBoxNc694.Size = New System.Drawing.Size(180, 22)
        Me.TextBoxNc694.TabIndex = 3
        Me.TextBoxNc694.Name = "TextBoxNc694"
        '
        'PanelNc695
        '
        Me.PanelNc695.Controls.Add(Me.SpinBoxNc696)
        Me.PanelNc695.Location = New System.Drawing.Point(8, 164)
        Me.PanelNc695.Size = New System.Drawing.Size(376, 42)
        Me.PanelNc695.TabIndex = 2
        Me.PanelNc695.Name = "PanelNc695"
        '
        'SpinBoxNc696
        '
        Me.SpinBoxNc696.Location = New System.Drawing.Point(8, 6)
        Me.SpinBoxNc696.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc696.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc696.TabIndex = 0
        Me.SpinBoxNc696.Name = "SpinBoxNc696"
        '
        'PanelNc697
        '
        Me.PanelNc697.Controls.Add(Me.SpinBoxNc698)
        Me.PanelNc697.Location = New System.Drawing.Point(8, 212)
        Me.PanelNc697.Size = New System.Drawing.Size(376, 42)
        Me.PanelNc697.TabIndex = 3
        Me.PanelNc697.Name = "PanelNc697"
        '
        'SpinBoxNc698
        '
        Me.SpinBoxNc698.Location = New System.Drawing.Point(8, 6)
        Me.SpinBoxNc698.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc698.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc698.TabIndex = 0
        Me.SpinBoxNc698.Name = "SpinBoxNc698"
        '
        'PanelNc699
        '
        Me.PanelNc699.Controls.Add(Me.ButtonNc700)
        Me.PanelNc699.Location = New System.Drawing.Point(8, 260)
        Me.PanelNc699.Size = New System.Drawing.Size(376, 46)
        Me.PanelNc699.TabIndex = 4
        Me.PanelNc699.Name = "PanelNc699"
        '
        'ButtonNc700
        '
        Me.ButtonNc700.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc700.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc700.TabIndex = 0
        Me.ButtonNc700.Name = "ButtonNc700"
        '
        'PanelNc701
        '
        Me.PanelNc701.Controls.Add(Me.ButtonNc702)
        Me.PanelNc701.Controls.Add(Me.LabelNc703)
        Me.PanelNc701.Controls.Add(Me.CheckBoxNc704)
        Me.PanelNc701.Controls.Add(Me.CheckBoxNc705)
        Me.PanelNc701.Controls.Add(Me.CheckBoxNc706)
        Me.PanelNc701.Controls.Add(Me.CheckBoxNc707)
        Me.PanelNc701.Controls.Add(Me.HeadingUnderline708)
        Me.PanelNc701.Location = New System.Drawing.Point(8, 312)
        Me.PanelNc701.Size = New System.Drawing.Size(376, 116)
        Me.PanelNc701.TabIndex = 5
        Me.PanelNc701.Name = "PanelNc701"
        '
        'ButtonNc702
        '
        Me.ButtonNc702.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc702.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc702.TabIndex = 0
        Me.ButtonNc702.Name = "ButtonNc702"
        '
        'LabelNc703
        '
        Me.LabelNc703.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc703.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc703.TabIndex = 1
        Me.LabelNc703.Name = "LabelNc703"
        '
        'CheckBoxNc704
        '
        Me.CheckBoxNc704.Location = New System.Drawing.Point(8, 38)
        Me.CheckBoxNc704.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc704.TabIndex = 2
        Me.CheckBoxNc704.Name = "CheckBoxNc704"
        '
        'CheckBoxNc705
        '
        Me.CheckBoxNc705.Location = New System.Drawing.Point(196, 38)
        Me.CheckBoxNc705.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc705.TabIndex = 3
        Me.CheckBoxNc705.Name = "CheckBoxNc705"
        '
        'CheckBoxNc706
        '
        Me.CheckBoxNc706.Location = New System.Drawing.Point(8, 66)
        Me.CheckBoxNc706.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc706.TabIndex = 4
        Me.CheckBoxNc706.Name = "CheckBoxNc706"
        '
        'CheckBoxNc707
        '
        Me.CheckBoxNc707.Location = New System.Drawing.Point(196, 66)
        Me.CheckBoxNc707.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc707.TabIndex = 5
        Me.CheckBoxNc707.Name = "CheckBoxNc707"
        '
        'HeadingUnderline708
        '
        Me.HeadingUnderline708.Location = New System.Drawing.Point(8, 94)
        Me.HeadingUnderline708.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline708.TabIndex = 6
        Me.HeadingUnderline708.Name = "HeadingUnderline708"
        '
        'PanelNc709
        '
        Me.PanelNc709.Controls.Add(Me.PanelNc710)
        Me.PanelNc709.Location = New System.Drawing.Point(8, 434)
        Me.PanelNc709.Size = New System.Drawing.Size(376, 112)
        Me.PanelNc709.TabIndex = 6
        Me.PanelNc709.Name = "PanelNc709"
        '
        'PanelNc710
        '
        Me.PanelNc710.Controls.Add(Me.SpinBoxNc711)
        Me.PanelNc710.Controls.Add(Me.LabelNc712)
        Me.PanelNc710.Controls.Add(Me.SpinBoxNc713)
        Me.PanelNc710.Controls.Add(Me.LabelNc714)
        Me.PanelNc710.Controls.Add(Me.LabelNc715)
        Me.PanelNc710.Controls.Add(Me.ComboBoxNc716)
        Me.PanelNc710.Controls.Add(Me.HeadingUnderline717)
        Me.PanelNc710.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc710.TabIndex = 0
        Me.PanelNc710.Name = "PanelNc710"
        '
        'SpinBoxNc711
        '
        Me.SpinBoxNc711.Location = New System.Drawing.Point(8, 6)
        Me.SpinBoxNc711.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc711.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc711.TabIndex = 0
        Me.SpinBoxNc711.Name = "SpinBoxNc711"
        '
        'LabelNc712
        '
        Me.LabelNc712.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc712.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc712.TabIndex = 1
        Me.LabelNc712.Name = "LabelNc712"
        '
        'SpinBoxNc713
        '
        Me.SpinBoxNc713.Location = New System.Drawing.Point(8, 34)
        Me.SpinBoxNc713.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc713.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc713.TabIndex = 2
        Me.SpinBoxNc713.Name = "SpinBoxNc713"
        '
        'LabelNc714
        '
        Me.LabelNc714.Location = New System.Drawing.Point(196, 34)
        Me.LabelNc714.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc714.TabIndex = 3
        Me.LabelNc714.Name = "LabelNc714"
        '
        'LabelNc715
        '
        Me.LabelNc715.Location = New System.Drawing.Point(8, 62)
        Me.LabelNc715.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc715.TabIndex = 4
        Me.LabelNc715.Name = "LabelNc715"
        '
        'ComboBoxNc716
        '
        Me.ComboBoxNc716.Location = New System.Drawing.Point(196, 62)
        Me.ComboBoxNc716.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc716.TabIndex = 5
        Me.ComboBoxNc716.Name = "ComboBoxNc716"
        '
        'HeadingUnderline717
        '
        Me.HeadingUnderline717.Location = New System.Drawing.Point(8, 90)
        Me.HeadingUnderline717.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline717.TabIndex = 6
        Me.HeadingUnderline717.Name = "HeadingUnderline717"
        '
        'PanelNc718
        '
        Me.PanelNc718.Controls.Add(Me.LabelNc719)
        Me.PanelNc718.Controls.Add(Me.ComboBoxNc720)
        Me.PanelNc718.Controls.Add(Me.ButtonNc721)
        Me.PanelNc718.Controls.Add(Me.ButtonNc722)
        Me.PanelNc718.Controls.Add(Me.HeadingUnderline723)
        Me.PanelNc718.Location = New System.Drawing.Point(8, 8)
        Me.PanelNc718.Size = New System.Drawing.Size(376, 88)
        Me.PanelNc718.TabIndex = 0
        Me.PanelNc718.Name = "PanelNc718"
        '
        'LabelNc719
        '
        Me.LabelNc719.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc719.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc719.TabIndex = 0
        Me.LabelNc719.Name = "LabelNc719"
        '
        'ComboBoxNc720
        '
        Me.ComboBoxNc720.Location = New System.Drawing.Point(196, 6)
        Me.ComboBoxNc720.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc720.TabIndex = 1
        Me.ComboBoxNc720.Name = "ComboBoxNc720"
        '
        'ButtonNc721
        '
        Me.ButtonNc721.Location = New System.Drawing.Point(8, 34)
        Me.ButtonNc721.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc721.TabIndex = 2
        Me.ButtonNc721.Name = "ButtonNc721"
        '
        'ButtonNc722
        '
        Me.ButtonNc722.Location = New System.Drawing.Point(196, 34)
        Me.ButtonNc722.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc722.TabIndex = 3
        Me.ButtonNc722.Name = "ButtonNc722"
        '
        'HeadingUnderline723
        '
        Me.HeadingUnderline723.Location = New System.Drawing.Point(8, 66)
        Me.HeadingUnderline723.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline723.TabIndex = 4
        Me.HeadingUnderline723.Name = "HeadingUnderline723"
        '
        'TabPage724
        '
        Me.TabPage724.Controls.Add(Me.PanelNc580)
        Me.TabPage724.Controls.Add(Me.PanelNc583)
        Me.TabPage724.Controls.Add(Me.PanelNc589)
        Me.TabPage724.Controls.Add(Me.PanelNc593)
        Me.TabPage724.Controls.Add(Me.PanelNc597)
        Me.TabPage724.Controls.Add(Me.PanelNc599)
        Me.TabPage724.Controls.Add(Me.PanelNc601)
        Me.TabPage724.Controls.Add(Me.PanelNc608)
        Me.TabPage724.AutoScroll = True
        Me.TabPage724.BackColor = System.Drawing.Color.White
        Me.TabPage724.UseVisualStyleBackColor = False
        Me.TabPage724.Name = "TabPage724"
        '
        'PanelLabelTop725
        '
        Me.PanelLabelTop725.Controls.Add(Me.PanelNc726)
        Me.PanelLabelTop725.Location = New System.Drawing.Point(8, 102)
        Me.PanelLabelTop725.Size = New System.Drawing.Size(376, 40)
        Me.PanelLabelTop725.TabIndex = 1
        Me.PanelLabelTop725.Name = "PanelLabelTop725"
        '
        'PanelNc726
        '
        Me.PanelNc726.Controls.Add(Me.HeadingUnderline727)
        Me.PanelNc726.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc726.TabIndex = 0
        Me.PanelNc726.Name = "PanelNc726"
        '
        'HeadingUnderline727
        '
        Me.HeadingUnderline727.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline727.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline727.TabIndex = 0
        Me.HeadingUnderline727.Name = "HeadingUnderline727"
        '
        'PanelNc728
        '
        Me.PanelNc728.Controls.Add(Me.HeadingUnderline729)
        Me.PanelNc728.Location = New System.Drawing.Point(8, 148)
        Me.PanelNc728.Size = New System.Drawing.Size(376, 40)
        Me.PanelNc728.TabIndex = 2
        Me.PanelNc728.Name = "PanelNc728"
        '
        'HeadingUnderline729
        '
        Me.HeadingUnderline729.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline729.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline729.TabIndex = 0
        Me.HeadingUnderline729.Name = "HeadingUnderline729"
        '
        'TabPage730
        '
        Me.TabPage730.Controls.Add(Me.ComboBoxNc614)
        Me.TabPage730.Controls.Add(Me.LabelNc615)
        Me.TabPage730.Controls.Add(Me.HeadingUnderline616)
        Me.TabPage730.Controls.Add(Me.PanelNc617)
        Me.TabPage730.Controls.Add(Me.PanelNc628)
        Me.TabPage730.Controls.Add(Me.PanelNc631)
        Me.TabPage730.Controls.Add(Me.PanelNc640)
        Me.TabPage730.Controls.Add(Me.PanelNc646)
        Me.TabPage730.AutoScroll = True
        Me.TabPage730.BackColor = System.Drawing.Color.White
        Me.TabPage730.UseVisualStyleBackColor = False
        Me.TabPage730.Name = "TabPage730"
        '
        'PanelLabelTop731
        '
        Me.PanelLabelTop731.Controls.Add(Me.PanelNc734)
        Me.PanelLabelTop731.Location = New System.Drawing.Point(8, 194)
        Me.PanelLabelTop731.Size = New System.Drawing.Size(376, 178)
        Me.PanelLabelTop731.TabIndex = 3
        Me.PanelLabelTop731.Name = "PanelLabelTop731"
        '
        'TabControlNc732
        '
        Me.TabControlNc732.Controls.Add(Me.TabPage733)
        Me.TabControlNc732.Controls.Add(Me.TabPage757)
        Me.TabControlNc732.Controls.Add(Me.TabPage784)
        Me.TabControlNc732.Controls.Add(Me.TabPage786)
        Me.TabControlNc732.Controls.Add(Me.TabPage800)
        Me.TabControlNc732.Controls.Add(Me.TabPage836)
        Me.TabControlNc732.Controls.Add(Me.TabPage839)
        Me.TabControlNc732.Controls.Add(Me.TabPage850)
        Me.TabControlNc732.Controls.Add(Me.TabPage873)
        Me.TabControlNc732.Controls.Add(Me.TabPage875)
        Me.TabControlNc732.Location = New System.Drawing.Point(8, 628)
        Me.TabControlNc732.Size = New System.Drawing.Size(364, 220)
        Me.TabControlNc732.TabIndex = 8
        Me.TabControlNc732.Name = "TabControlNc732"
        '
        'TabPage733
        '
        Me.TabPage733.Controls.Add(Me.CheckBoxNc649)
        Me.TabPage733.Controls.Add(Me.PanelNc650)
        Me.TabPage733.Controls.Add(Me.PanelNc652)
        Me.TabPage733.Controls.Add(Me.PanelNc654)
        Me.TabPage733.Controls.Add(Me.PanelNc656)
        Me.TabPage733.Controls.Add(Me.PanelNc665)
        Me.TabPage733.Controls.Add(Me.PanelNc674)
        Me.TabPage733.Controls.Add(Me.PanelNc681)
        Me.TabPage733.AutoScroll = True
        Me.TabPage733.BackColor = System.Drawing.Color.White
        Me.TabPage733.UseVisualStyleBackColor = False
        Me.TabPage733.Name = "TabPage733"
        '
        'PanelNc734
        '
        Me.PanelNc734.Controls.Add(Me.ButtonNc735)
        Me.PanelNc734.Controls.Add(Me.CheckedListBox736)
        Me.PanelNc734.Controls.Add(Me.ButtonNc737)
        Me.PanelNc734.Controls.Add(Me.HeadingUnderline738)
        Me.PanelNc734.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc734.TabIndex = 0
        Me.PanelNc734.Name = "PanelNc734"
        '
        'ButtonNc735
        '
        Me.ButtonNc735.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc735.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc735.TabIndex = 0
        Me.ButtonNc735.Name = "ButtonNc735"
        '
        'CheckedListBox736
        '
        Me.CheckedListBox736.Location = New System.Drawing.Point(8, 38)
        Me.CheckedListBox736.Size = New System.Drawing.Size(364, 80)
        Me.CheckedListBox736.TabIndex = 1
        Me.CheckedListBox736.Name = "CheckedListBox736"
        '
        'ButtonNc737
        '
        Me.ButtonNc737.Location = New System.Drawing.Point(8, 124)
        Me.ButtonNc737.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc737.TabIndex = 2
        Me.ButtonNc737.Name = "ButtonNc737"
        '
        'HeadingUnderline738
        '
        Me.HeadingUnderline738.Location = New System.Drawing.Point(8, 156)
        Me.HeadingUnderline738.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline738.TabIndex = 3
        Me.HeadingUnderline738.Name = "HeadingUnderline738"
        '
        'PanelNc739
        '
        Me.PanelNc739.Controls.Add(Me.TextBoxNc740)
        Me.PanelNc739.Controls.Add(Me.LabelNc741)
        Me.PanelNc739.Controls.Add(Me.TextBoxNc742)
        Me.PanelNc739.Controls.Add(Me.LabelNc743)
        Me.PanelNc739.Controls.Add(Me.SplitButton744)
        Me.PanelNc739.Controls.Add(Me.LabelNc745)
        Me.PanelNc739.Controls.Add(Me.LabelNc746)
        Me.PanelNc739.Controls.Add(Me.LabelNc747)
        Me.PanelNc739.Controls.Add(Me.TextBoxNc748)
        Me.PanelNc739.Controls.Add(Me.LabelNc749)
        Me.PanelNc739.Location = New System.Drawing.Point(8, 378)
        Me.PanelNc739.Size = New System.Drawing.Size(376, 156)
        Me.PanelNc739.TabIndex = 4
        Me.PanelNc739.Name = "PanelNc739"
        '
        'TextBoxNc740
        '
        Me.TextBoxNc740.Location = New System.Drawing.Point(8, 6)
        Me.TextBoxNc740.Size = New System.Drawing.Size(180, 22)
        Me.TextBoxNc740.TabIndex = 0
        Me.TextBoxNc740.Name = "TextBoxNc740"
        '
        'LabelNc741
        '
        Me.LabelNc741.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc741.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc741.TabIndex = 1
        Me.LabelNc741.Name = "LabelNc741"
        '
        'TextBoxNc742
        '
        Me.TextBoxNc742.Location = New System.Drawing.Point(8, 34)
        Me.TextBoxNc742.Size = New System.Drawing.Size(180, 22)
        Me.TextBoxNc742.TabIndex = 2
        Me.TextBoxNc742.Name = "TextBoxNc742"
        '
        'LabelNc743
        '
        Me.LabelNc743.Location = New System.Drawing.Point(196, 34)
        Me.LabelNc743.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc743.TabIndex = 3
        Me.LabelNc743.Name = "LabelNc743"
        '
        'SplitButton744
        '
        Me.SplitButton744.Location = New System.Drawing.Point(8, 62)
        Me.SplitButton744.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton744.TabIndex = 4
        Me.SplitButton744.Name = "SplitButton744"
        '
        'LabelNc745
        '
        Me.LabelNc745.Location = New System.Drawing.Point(196, 62)
        Me.LabelNc745.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc745.TabIndex = 5
        Me.LabelNc745.Name = "LabelNc745"
        '
        'LabelNc746
        '
        Me.LabelNc746.Location = New System.Drawing.Point(8, 94)
        Me.LabelNc746.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc746.TabIndex = 6
        Me.LabelNc746.Name = "LabelNc746"
        '
        'LabelNc747
        '
        Me.LabelNc747.Location = New System.Drawing.Point(196, 94)
        Me.LabelNc747.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc747.TabIndex = 7
        Me.LabelNc747.Name = "LabelNc747"
        '
        'TextBoxNc748
        '
        Me.TextBoxNc748.Location = New System.Drawing.Point(8, 120)
        Me.TextBoxNc748.Size = New System.Drawing.Size(180, 22)
        Me.TextBoxNc748.TabIndex = 8
        Me.TextBoxNc748.Name = "TextBoxNc748"
        '
        'LabelNc749
        '
        Me.LabelNc749.Location = New System.Drawing.Point(196, 120)
        Me.LabelNc749.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc749.TabIndex = 9
        Me.LabelNc749.Name = "LabelNc749"
        '
        'TextBoxNc750
        '
        Me.TextBoxNc750.Location = New System.Drawing.Point(8, 540)
        Me.TextBoxNc750.Size = New System.Drawing.Size(180, 22)
        Me.TextBoxNc750.TabIndex = 5
        Me.TextBoxNc750.Name = "TextBoxNc750"
        '
        'LabelNc751
        '
        Me.LabelNc751.Location = New System.Drawing.Point(196, 540)
        Me.LabelNc751.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc751.TabIndex = 6
        Me.LabelNc751.Name = "LabelNc751"
        '
        'LabelNc752
        '
        Me.LabelNc752.Location = New System.Drawing.Point(8, 568)
        Me.LabelNc752.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc752.TabIndex = 7
        Me.LabelNc752.Name = "LabelNc752"
        '
        'LabelNc753
        '
        Me.LabelNc753.Location = New System.Drawing.Point(196, 568)
        Me.LabelNc753.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc753.TabIndex = 8
        Me.LabelNc753.Name = "LabelNc753"
        '
        'LabelNc754
        '
        Me.LabelNc754.Location = New System.Drawing.Point(8, 594)
        Me.LabelNc754.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc754.TabIndex = 9
        Me.LabelNc754.Name = "LabelNc754"
        '
        'LabelNc755
        '
        Me.LabelNc755.Location = New System.Drawing.Point(196, 594)
        Me.LabelNc755.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc755.TabIndex = 10
        Me.LabelNc755.Name = "LabelNc755"
        '
        'LabelNc756
        '
        Me.LabelNc756.Location = New System.Drawing.Point(8, 8)
        Me.LabelNc756.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc756.TabIndex = 0
        Me.LabelNc756.Name = "LabelNc756"
        '
        'TabPage757
        '
        Me.TabPage757.Controls.Add(Me.PanelNc684)
        Me.TabPage757.Controls.Add(Me.PanelNc690)
        Me.TabPage757.Controls.Add(Me.PanelNc695)
        Me.TabPage757.Controls.Add(Me.PanelNc697)
        Me.TabPage757.Controls.Add(Me.PanelNc699)
        Me.TabPage757.Controls.Add(Me.PanelNc701)
        Me.TabPage757.Controls.Add(Me.PanelNc709)
        Me.TabPage757.AutoScroll = True
        Me.TabPage757.BackColor = System.Drawing.Color.White
        Me.TabPage757.UseVisualStyleBackColor = False
        Me.TabPage757.Name = "TabPage757"
        '
        'PanelNc758
        '
        Me.PanelNc758.Controls.Add(Me.HeadingUnderline759)
        Me.PanelNc758.Controls.Add(Me.ButtonNc760)
        Me.PanelNc758.Controls.Add(Me.CheckedListBox761)
        Me.PanelNc758.Controls.Add(Me.ButtonNc762)
        Me.PanelNc758.Location = New System.Drawing.Point(8, 34)
        Me.PanelNc758.Size = New System.Drawing.Size(376, 178)
        Me.PanelNc758.TabIndex = 1
        Me.PanelNc758.Name = "PanelNc758"
        '
        'HeadingUnderline759
        '
        Me.HeadingUnderline759.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline759.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline759.TabIndex = 0
        Me.HeadingUnderline759.Name = "HeadingUnderline759"
        '
        'ButtonNc760
        '
        Me.ButtonNc760.Location = New System.Drawing.Point(8, 20)
        Me.ButtonNc760.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc760.TabIndex = 1
        Me.ButtonNc760.Name = "ButtonNc760"
        '
        'CheckedListBox761
        '
        Me.CheckedListBox761.Location = New System.Drawing.Point(8, 52)
        Me.CheckedListBox761.Size = New System.Drawing.Size(364, 80)
        Me.CheckedListBox761.TabIndex = 2
        Me.CheckedListBox761.Name = "CheckedListBox761"
        '
        'ButtonNc762
        '
        Me.ButtonNc762.Location = New System.Drawing.Point(8, 138)
        Me.ButtonNc762.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc762.TabIndex = 3
        Me.ButtonNc762.Name = "ButtonNc762"
        '
        'PanelNc763
        '
        Me.PanelNc763.Controls.Add(Me.SpinBoxNc764)
        Me.PanelNc763.Controls.Add(Me.TextBoxNc765)
        Me.PanelNc763.Controls.Add(Me.LabelNc766)
        Me.PanelNc763.Controls.Add(Me.LabelNc767)
        Me.PanelNc763.Controls.Add(Me.LabelNc768)
        Me.PanelNc763.Controls.Add(Me.LabelNc769)
        Me.PanelNc763.Controls.Add(Me.LabelNc770)
        Me.PanelNc763.Controls.Add(Me.SpinBoxNc771)
        Me.PanelNc763.Controls.Add(Me.LabelNc772)
        Me.PanelNc763.Controls.Add(Me.TextBoxNc773)
        Me.PanelNc763.Location = New System.Drawing.Point(8, 218)
        Me.PanelNc763.Size = New System.Drawing.Size(376, 150)
        Me.PanelNc763.TabIndex = 2
        Me.PanelNc763.Name = "PanelNc763"
        '
        'SpinBoxNc764
        '
        Me.SpinBoxNc764.Location = New System.Drawing.Point(8, 6)
        Me.SpinBoxNc764.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc764.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc764.TabIndex = 0
        Me.SpinBoxNc764.Name = "SpinBoxNc764"
        '
        'TextBoxNc765
        '
        Me.TextBoxNc765.Location = New System.Drawing.Point(196, 6)
        Me.TextBoxNc765.Size = New System.Drawing.Size(180, 22)
        Me.TextBoxNc765.TabIndex = 1
        Me.TextBoxNc765.Name = "TextBoxNc765"
        '
        'LabelNc766
        '
        Me.LabelNc766.Location = New System.Drawing.Point(8, 34)
        Me.LabelNc766.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc766.TabIndex = 2
        Me.LabelNc766.Name = "LabelNc766"
        '
        'LabelNc767
        '
        Me.LabelNc767.Location = New System.Drawing.Point(196, 34)
        Me.LabelNc767.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc767.TabIndex = 3
        Me.LabelNc767.Name = "LabelNc767"
        '
        'LabelNc768
        '
        Me.LabelNc768.Location = New System.Drawing.Point(8, 60)
        Me.LabelNc768.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc768.TabIndex = 4
        Me.LabelNc768.Name = "LabelNc768"
        '
        'LabelNc769
        '
        Me.LabelNc769.Location = New System.Drawing.Point(196, 60)
        Me.LabelNc769.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc769.TabIndex = 5
        Me.LabelNc769.Name = "LabelNc769"
        '
        'LabelNc770
        '
        Me.LabelNc770.Location = New System.Drawing.Point(8, 86)
        Me.LabelNc770.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc770.TabIndex = 6
        Me.LabelNc770.Name = "LabelNc770"
        '
        'SpinBoxNc771
        '
        Me.SpinBoxNc771.Location = New System.Drawing.Point(196, 86)
        Me.SpinBoxNc771.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc771.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc771.TabIndex = 7
        Me.SpinBoxNc771.Name = "SpinBoxNc771"
        '
        'LabelNc772
        '
        Me.LabelNc772.Location = New System.Drawing.Point(8, 114)
        Me.LabelNc772.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc772.TabIndex = 8
        Me.LabelNc772.Name = "LabelNc772"
        '
        'TextBoxNc773
        '
        Me.TextBoxNc773.Location = New System.Drawing.Point(196, 114)
        Me.TextBoxNc773.Size = New System.Drawing.Size(180, 22)
        Me.TextBoxNc773.TabIndex = 9
        Me.TextBoxNc773.Name = "TextBoxNc773"
        '
        'LabelNc774
        '
        Me.LabelNc774.Location = New System.Drawing.Point(8, 374)
        Me.LabelNc774.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc774.TabIndex = 3
        Me.LabelNc774.Name = "LabelNc774"
        '
        'SpinBoxNc775
        '
        Me.SpinBoxNc775.Location = New System.Drawing.Point(196, 374)
        Me.SpinBoxNc775.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc775.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc775.TabIndex = 4
        Me.SpinBoxNc775.Name = "SpinBoxNc775"
        '
        'ButtonNc776
        '
        Me.ButtonNc776.Location = New System.Drawing.Point(8, 402)
        Me.ButtonNc776.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc776.TabIndex = 5
        Me.ButtonNc776.Name = "ButtonNc776"
        '
        'TextBoxNc777
        '
        Me.TextBoxNc777.Location = New System.Drawing.Point(196, 402)
        Me.TextBoxNc777.Size = New System.Drawing.Size(180, 22)
        Me.TextBoxNc777.TabIndex = 6
        Me.TextBoxNc777.Name = "TextBoxNc777"
        '
        'LabelNc778
        '
        Me.LabelNc778.Location = New System.Drawing.Point(8, 434)
        Me.LabelNc778.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc778.TabIndex = 7
        Me.LabelNc778.Name = "LabelNc778"
        '
        'LabelNc779
        '
        Me.LabelNc779.Location = New System.Drawing.Point(196, 434)
        Me.LabelNc779.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc779.TabIndex = 8
        Me.LabelNc779.Name = "LabelNc779"
        '
        'LabelNc780
        '
        Me.LabelNc780.Location = New System.Drawing.Point(8, 460)
        Me.LabelNc780.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc780.TabIndex = 9
        Me.LabelNc780.Name = "LabelNc780"
        '
        'LabelNc781
        '
        Me.LabelNc781.Location = New System.Drawing.Point(196, 460)
        Me.LabelNc781.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc781.TabIndex = 10
        Me.LabelNc781.Name = "LabelNc781"
        '
        'LabelNc782
        '
        Me.LabelNc782.Location = New System.Drawing.Point(8, 486)
        Me.LabelNc782.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc782.TabIndex = 11
        Me.LabelNc782.Name = "LabelNc782"
        '
        'LabelNc783
        '
        Me.LabelNc783.Location = New System.Drawing.Point(196, 486)
        Me.LabelNc783.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc783.TabIndex = 12
        Me.LabelNc783.Name = "LabelNc783"
        '
        'TabPage784
        '
        Me.TabPage784.Controls.Add(Me.PanelNc718)
        Me.TabPage784.Controls.Add(Me.PanelLabelTop725)
        Me.TabPage784.Controls.Add(Me.PanelNc728)
        Me.TabPage784.Controls.Add(Me.PanelLabelTop731)
        Me.TabPage784.Controls.Add(Me.PanelNc739)
        Me.TabPage784.Controls.Add(Me.TextBoxNc750)
        Me.TabPage784.Controls.Add(Me.LabelNc751)
        Me.TabPage784.Controls.Add(Me.LabelNc752)
        Me.TabPage784.Controls.Add(Me.LabelNc753)
        Me.TabPage784.Controls.Add(Me.LabelNc754)
        Me.TabPage784.Controls.Add(Me.LabelNc755)
        Me.TabPage784.AutoScroll = True
        Me.TabPage784.BackColor = System.Drawing.Color.White
        Me.TabPage784.UseVisualStyleBackColor = False
        Me.TabPage784.Name = "TabPage784"
        '
        'PanelLabelTop785
        '
        Me.PanelLabelTop785.Controls.Add(Me.PanelLabelTop787)
        Me.PanelLabelTop785.Location = New System.Drawing.Point(8, 512)
        Me.PanelLabelTop785.Size = New System.Drawing.Size(376, 40)
        Me.PanelLabelTop785.TabIndex = 13
        Me.PanelLabelTop785.Name = "PanelLabelTop785"
        '
        'TabPage786
        '
        Me.TabPage786.Controls.Add(Me.LabelNc756)
        Me.TabPage786.Controls.Add(Me.PanelNc758)
        Me.TabPage786.Controls.Add(Me.PanelNc763)
        Me.TabPage786.Controls.Add(Me.LabelNc774)
        Me.TabPage786.Controls.Add(Me.SpinBoxNc775)
        Me.TabPage786.Controls.Add(Me.ButtonNc776)
        Me.TabPage786.Controls.Add(Me.TextBoxNc777)
        Me.TabPage786.Controls.Add(Me.LabelNc778)
        Me.TabPage786.Controls.Add(Me.LabelNc779)
        Me.TabPage786.Controls.Add(Me.LabelNc780)
        Me.TabPage786.Controls.Add(Me.LabelNc781)
        Me.TabPage786.Controls.Add(Me.LabelNc782)
        Me.TabPage786.Controls.Add(Me.LabelNc783)
        Me.TabPage786.Controls.Add(Me.PanelLabelTop785)
        Me.TabPage786.Controls.Add(Me.PanelNc789)
        Me.TabPage786.Controls.Add(Me.PanelNc791)
        Me.TabPage786.AutoScroll = True
        Me.TabPage786.BackColor = System.Drawing.Color.White
        Me.TabPage786.UseVisualStyleBackColor = False
        Me.TabPage786.Name = "TabPage786"
        '
        'PanelLabelTop787
        '
        Me.PanelLabelTop787.Controls.Add(Me.PanelNc788)
        Me.PanelLabelTop787.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelLabelTop787.TabIndex = 0
        Me.PanelLabelTop787.Name = "PanelLabelTop787"
        '
        'PanelNc788
        '
        Me.PanelNc788.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc788.TabIndex = 0
        Me.PanelNc788.Name = "PanelNc788"
        '
        'PanelNc789
        '
        Me.PanelNc789.Controls.Add(Me.ButtonNc790)
        Me.PanelNc789.Location = New System.Drawing.Point(8, 558)
        Me.PanelNc789.Size = New System.Drawing.Size(376, 46)
        Me.PanelNc789.TabIndex = 14
        Me.PanelNc789.Name = "PanelNc789"
        '
        'ButtonNc790
        '
        Me.ButtonNc790.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc790.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc790.TabIndex = 0
        Me.ButtonNc790.Name = "ButtonNc790"
        '
        'PanelNc791
        '
        Me.PanelNc791.Controls.Add(Me.ButtonNc792)
        Me.PanelNc791.Location = New System.Drawing.Point(8, 610)
        Me.PanelNc791.Size = New System.Drawing.Size(376, 46)
        Me.PanelNc791.TabIndex = 15
        Me.PanelNc791.Name = "PanelNc791"
        '
        'ButtonNc792
        '
        Me.ButtonNc792.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc792.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc792.TabIndex = 0
        Me.ButtonNc792.Name = "ButtonNc792"
        '
        'LabelNc793
        '
        Me.LabelNc793.Location = New System.Drawing.Point(8, 8)
        Me.LabelNc793.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc793.TabIndex = 0
        Me.LabelNc793.Name = "LabelNc793"
        '
        'ButtonNc794
        '
        Me.ButtonNc794.Location = New System.Drawing.Point(196, 8)
        Me.ButtonNc794.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc794.TabIndex = 1
        Me.ButtonNc794.Name = "ButtonNc794"
        '
        'CheckBoxNc795
        '
        Me.CheckBoxNc795.Location = New System.Drawing.Point(8, 40)
        Me.CheckBoxNc795.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc795.TabIndex = 2
        Me.CheckBoxNc795.Name = "CheckBoxNc795"
        '
        'ButtonNc796
        '
        Me.ButtonNc796.Location = New System.Drawing.Point(196, 40)
        Me.ButtonNc796.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc796.TabIndex = 3
        Me.ButtonNc796.Name = "ButtonNc796"
        '
        'ListBoxNc797
        '
        Me.ListBoxNc797.Location = New System.Drawing.Point(8, 72)
        Me.ListBoxNc797.Size = New System.Drawing.Size(364, 80)
        Me.ListBoxNc797.TabIndex = 4
        Me.ListBoxNc797.Name = "ListBoxNc797"
        '
        'CheckBoxNc798
        '
        Me.CheckBoxNc798.Location = New System.Drawing.Point(8, 158)
        Me.CheckBoxNc798.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc798.TabIndex = 5
        Me.CheckBoxNc798.Name = "CheckBoxNc798"
        '
        'HeadingUnderline799
        '
        Me.HeadingUnderline799.Location = New System.Drawing.Point(8, 186)
        Me.HeadingUnderline799.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline799.TabIndex = 6
        Me.HeadingUnderline799.Name = "HeadingUnderline799"
        '
        'TabPage800
        '
        Me.TabPage800.Controls.Add(Me.LabelNc793)
        Me.TabPage800.Controls.Add(Me.ButtonNc794)
        Me.TabPage800.Controls.Add(Me.CheckBoxNc795)
        Me.TabPage800.Controls.Add(Me.ButtonNc796)
        Me.TabPage800.Controls.Add(Me.ListBoxNc797)
        Me.TabPage800.Controls.Add(Me.CheckBoxNc798)
        Me.TabPage800.Controls.Add(Me.HeadingUnderline799)
        Me.TabPage800.Controls.Add(Me.PanelLabelTop801)
        Me.TabPage800.Controls.Add(Me.PanelNc809)
        Me.TabPage800.Controls.Add(Me.PanelNc816)
        Me.TabPage800.Controls.Add(Me.PanelNc819)
        Me.TabPage800.Controls.Add(Me.PanelNc826)
        Me.TabPage800.AutoScroll = True
        Me.TabPage800.BackColor = System.Drawing.Color.White
        Me.TabPage800.UseVisualStyleBackColor = False
        Me.TabPage800.Name = "TabPage800"
        '
        'PanelLabelTop801
        '
        Me.PanelLabelTop801.Controls.Add(Me.PanelNc802)
        Me.PanelLabelTop801.Location = New System.Drawing.Point(8, 200)
        Me.PanelLabelTop801.Size = New System.Drawing.Size(376, 88)
        Me.PanelLabelTop801.TabIndex = 7
        Me.PanelLabelTop801.Name = "PanelLabelTop801"
        '
        'PanelNc802
        '
        Me.PanelNc802.Controls.Add(Me.PanelNc803)
        Me.PanelNc802.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc802.TabIndex = 0
        Me.PanelNc802.Name = "PanelNc802"
        '
        'PanelNc803
        '
        Me.PanelNc803.Controls.Add(Me.LabelNc804)
        Me.PanelNc803.Controls.Add(Me.SplitButton805)
        Me.PanelNc803.Controls.Add(Me.SpinBoxNc806)
        Me.PanelNc803.Controls.Add(Me.CheckBoxNc807)
        Me.PanelNc803.Controls.Add(Me.HeadingUnderline808)
        Me.PanelNc803.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc803.TabIndex = 0
        Me.PanelNc803.Name = "PanelNc803"
        '
        'LabelNc804
        '
        Me.LabelNc804.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc804.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc804.TabIndex = 0
        Me.LabelNc804.Name = "LabelNc804"
        '
        'SplitButton805
        '
        Me.SplitButton805.Location = New System.Drawing.Point(196, 6)
        Me.SplitButton805.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton805.TabIndex = 1
        Me.SplitButton805.Name = "SplitButton805"
        '
        'SpinBoxNc806
        '
        Me.SpinBoxNc806.Location = New System.Drawing.Point(8, 38)
        Me.SpinBoxNc806.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc806.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc806.TabIndex = 2
        Me.SpinBoxNc806.Name = "SpinBoxNc806"
        '
        'CheckBoxNc807
        '
        Me.CheckBoxNc807.Location = New System.Drawing.Point(196, 38)
        Me.CheckBoxNc807.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc807.TabIndex = 3
        Me.CheckBoxNc807.Name = "CheckBoxNc807"
        '
        'HeadingUnderline808
        '
        Me.HeadingUnderline808.Location = New System.Drawing.Point(8, 66)
        Me.HeadingUnderline808.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline808.TabIndex = 4
        Me.HeadingUnderline808.Name = "HeadingUnderline808"
        '
        'PanelNc809
        '
        Me.PanelNc809.Controls.Add(Me.PanelNc810)
        Me.PanelNc809.Location = New System.Drawing.Point(8, 294)
        Me.PanelNc809.Size = New System.Drawing.Size(376, 102)
        Me.PanelNc809.TabIndex = 8
        Me.PanelNc809.Name = "PanelNc809"
        '
        'PanelNc810
        '
        Me.PanelNc810.Controls.Add(Me.SpinBoxNc811)
        Me.PanelNc810.Controls.Add(Me.LabelNc812)
        Me.PanelNc810.Controls.Add(Me.SplitButton813)
        Me.PanelNc810.Controls.Add(Me.CheckBoxNc814)
        Me.PanelNc810.Controls.Add(Me.CheckBoxNc815)
        Me.PanelNc810.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc810.TabIndex = 0
        Me.PanelNc810.Name = "PanelNc810"
        '
        'SpinBoxNc811
        '
        Me.SpinBoxNc811.Location = New System.Drawing.Point(8, 6)
        Me.SpinBoxNc811.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc811.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc811.TabIndex = 0
        Me.SpinBoxNc811.Name = "SpinBoxNc811"
        '
        'LabelNc812
        '
        Me.LabelNc812.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc812.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc812.TabIndex = 1
        Me.LabelNc812.Name = "LabelNc812"
        '
        'SplitButton813
        '
        Me.SplitButton813.Location = New System.Drawing.Point(8, 34)
        Me.SplitButton813.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton813.TabIndex = 2
        Me.SplitButton813.Name = "SplitButton813"
        '
        'CheckBoxNc814
        '
        Me.CheckBoxNc814.Location = New System.Drawing.Point(196, 34)
        Me.CheckBoxNc814.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc814.TabIndex = 3
        Me.CheckBoxNc814.Name = "CheckBoxNc814"
        '
        'CheckBoxNc815
        '
        Me.CheckBoxNc815.Location = New System.Drawing.Point(8, 66)
        Me.CheckBoxNc815.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc815.TabIndex = 4
        Me.CheckBoxNc815.Name = "CheckBoxNc815"
        '
        'PanelNc816
        '
        Me.PanelNc816.Controls.Add(Me.SplitButton817)
        Me.PanelNc816.Controls.Add(Me.HeadingUnderline818)
        Me.PanelNc816.Location = New System.Drawing.Point(8, 402)
        Me.PanelNc816.Size = New System.Drawing.Size(376, 60)
        Me.PanelNc816.TabIndex = 9
        Me.PanelNc816.Name = "PanelNc816"
        '
        'SplitButton817
        '
        Me.SplitButton817.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton817.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton817.TabIndex = 0
        Me.SplitButton817.Name = "SplitButton817"
        '
        'HeadingUnderline818
        '
        Me.HeadingUnderline818.Location = New System.Drawing.Point(8, 38)
        Me.HeadingUnderline818.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline818.TabIndex = 1
        Me.HeadingUnderline818.Name = "HeadingUnderline818"
        '
        'PanelNc819
        '
        Me.PanelNc819.Controls.Add(Me.SpinBoxNc820)
        Me.PanelNc819.Controls.Add(Me.SpinBoxNc821)
        Me.PanelNc819.Controls.Add(Me.HeadingUnderline822)
        Me.PanelNc819.Controls.Add(Me.LabelNc823)
        Me.PanelNc819.Controls.Add(Me.LabelNc824)
        Me.PanelNc819.Controls.Add(Me.LabelNc825)
        Me.PanelNc819.Location = New System.Drawing.Point(8, 468)
        Me.PanelNc819.Size = New System.Drawing.Size(376, 108)
        Me.PanelNc819.TabIndex = 10
        Me.PanelNc819.Name = "PanelNc819"
        '
        'SpinBoxNc820
        '
        Me.SpinBoxNc820.Location = New System.Drawing.Point(8, 6)
        Me.SpinBoxNc820.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc820.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc820.TabIndex = 0
        Me.SpinBoxNc820.Name = "SpinBoxNc820"
        '
        'SpinBoxNc821
        '
        Me.SpinBoxNc821.Location = New System.Drawing.Point(196, 6)
        Me.SpinBoxNc821.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc821.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc821.TabIndex = 1
        Me.SpinBoxNc821.Name = "SpinBoxNc821"
        '
        'HeadingUnderline822
        '
        Me.HeadingUnderline822.Location = New System.Drawing.Point(8, 34)
        Me.HeadingUnderline822.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline822.TabIndex = 2
        Me.HeadingUnderline822.Name = "HeadingUnderline822"
        '
        'LabelNc823
        '
        Me.LabelNc823.Location = New System.Drawing.Point(8, 48)
        Me.LabelNc823.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc823.TabIndex = 3
        Me.LabelNc823.Name = "LabelNc823"
        '
        'LabelNc824
        '
        Me.LabelNc824.Location = New System.Drawing.Point(196, 48)
        Me.LabelNc824.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc824.TabIndex = 4
        Me.LabelNc824.Name = "LabelNc824"
        '
        'LabelNc825
        '
        Me.LabelNc825.Location = New System.Drawing.Point(8, 74)
        Me.LabelNc825.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc825.TabIndex = 5
        Me.LabelNc825.Name = "LabelNc825"
        '
        'PanelNc826
        '
        Me.PanelNc826.Controls.Add(Me.SpinBoxNc827)
        Me.PanelNc826.Location = New System.Drawing.Point(8, 582)
        Me.PanelNc826.Size = New System.Drawing.Size(376, 42)
        Me.PanelNc826.TabIndex = 11
        Me.PanelNc826.Name = "PanelNc826"
        '
        'SpinBoxNc827
        '
        Me.SpinBoxNc827.Location = New System.Drawing.Point(8, 6)
        Me.SpinBoxNc827.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc827.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc827.TabIndex = 0
        Me.SpinBoxNc827.Name = "SpinBoxNc827"
        '
        'SpinBoxNc828
        '
        Me.SpinBoxNc828.Location = New System.Drawing.Point(8, 8)
        Me.SpinBoxNc828.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc828.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc828.TabIndex = 0
        Me.SpinBoxNc828.Name = "SpinBoxNc828"
        '
        'SpinBoxNc829
        '
        Me.SpinBoxNc829.Location = New System.Drawing.Point(196, 8)
        Me.SpinBoxNc829.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc829.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc829.TabIndex = 1
        Me.SpinBoxNc829.Name = "SpinBoxNc829"
        '
        'SpinBoxNc830
        '
        Me.SpinBoxNc830.Location = New System.Drawing.Point(8, 36)
        Me.SpinBoxNc830.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc830.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc830.TabIndex = 2
        Me.SpinBoxNc830.Name = "SpinBoxNc830"
        '
        'HeadingUnderline831
        '
        Me.HeadingUnderline831.Location = New System.Drawing.Point(8, 64)
        Me.HeadingUnderline831.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline831.TabIndex = 3
        Me.HeadingUnderline831.Name = "HeadingUnderline831"
        '
        'LabelNc832
        '
        Me.LabelNc832.Location = New System.Drawing.Point(8, 78)
        Me.LabelNc832.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc832.TabIndex = 4
        Me.LabelNc832.Name = "LabelNc832"
        '
        'LabelNc833
        '
        Me.LabelNc833.Location = New System.Drawing.Point(196, 78)
        Me.LabelNc833.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc833.TabIndex = 5
        Me.LabelNc833.Name = "LabelNc833"
        '
        'LabelNc834
        '
        Me.LabelNc834.Location = New System.Drawing.Point(8, 104)
        Me.LabelNc834.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc834.TabIndex = 6
        Me.LabelNc834.Name = "LabelNc834"
        '
        'LabelNc835
        '
        Me.LabelNc835.Location = New System.Drawing.Point(196, 104)
        Me.LabelNc835.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc835.TabIndex = 7
        Me.LabelNc835.Name = "LabelNc835"
        '
        'TabPage836
        '
        Me.TabPage836.Controls.Add(Me.SpinBoxNc828)
        Me.TabPage836.Controls.Add(Me.SpinBoxNc829)
        Me.TabPage836.Controls.Add(Me.SpinBoxNc830)
        Me.TabPage836.Controls.Add(Me.HeadingUnderline831)
        Me.TabPage836.Controls.Add(Me.LabelNc832)
        Me.TabPage836.Controls.Add(Me.LabelNc833)
        Me.TabPage836.Controls.Add(Me.LabelNc834)
        Me.TabPage836.Controls.Add(Me.LabelNc835)
        Me.TabPage836.Controls.Add(Me.PanelLabelTop837)
        Me.TabPage836.Controls.Add(Me.PanelNc841)
        Me.TabPage836.Controls.Add(Me.PanelLabelTop851)
        Me.TabPage836.Controls.Add(Me.PanelNc855)
        Me.TabPage836.AutoScroll = True
        Me.TabPage836.BackColor = System.Drawing.Color.White
        Me.TabPage836.UseVisualStyleBackColor = False
        Me.TabPage836.Name = "TabPage836"
        '
        'PanelLabelTop837
        '
        Me.PanelLabelTop837.Controls.Add(Me.PanelNc838)
        Me.PanelLabelTop837.Location = New System.Drawing.Point(8, 130)
        Me.PanelLabelTop837.Size = New System.Drawing.Size(376, 40)
        Me.PanelLabelTop837.TabIndex = 8
        Me.PanelLabelTop837.Name = "PanelLabelTop837"
        '
        'PanelNc838
        '
        Me.PanelNc838.Controls.Add(Me.PanelLabelTop840)
        Me.PanelNc838.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc838.TabIndex = 0
        Me.PanelNc838.Name = "PanelNc838"
        '
        'TabPage839
        '
        Me.TabPage839.Controls.Add(Me.ComboBoxNc865)
        Me.TabPage839.Controls.Add(Me.LabelNc866)
        Me.TabPage839.Controls.Add(Me.PanelNc867)
        Me.TabPage839.Controls.Add(Me.PanelLabelTop874)
        Me.TabPage839.Controls.Add(Me.SplitContainer877)
        Me.TabPage839.Controls.Add(Me.PanelBlueBorder878)
        Me.TabPage839.Controls.Add(Me.PanelNc881)
        Me.TabPage839.Controls.Add(Me.PanelBlueBorder885)
        Me.TabPage839.Controls.Add(Me.TableLayout888)
        Me.TabPage839.Controls.Add(Me.PanelNc891)
        Me.TabPage839.AutoScroll = True
        Me.TabPage839.BackColor = System.Drawing.Color.White
        Me.TabPage839.UseVisualStyleBackColor = False
        Me.TabPage839.Name = "TabPage839"
        '
        'PanelLabelTop840
        '
        Me.PanelLabelTop840.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelLabelTop840.TabIndex = 0
        Me.PanelLabelTop840.Name = "PanelLabelTop840"
        '
        'PanelNc841
        '
        Me.PanelNc841.Controls.Add(Me.ButtonNc842)
        Me.PanelNc841.Controls.Add(Me.ButtonNc843)
        Me.PanelNc841.Controls.Add(Me.LabelNc844)
        Me.PanelNc841.Controls.Add(Me.HeadingLine845)
        Me.PanelNc841.Controls.Add(Me.ButtonNc846)
        Me.PanelNc841.Controls.Add(Me.ButtonNc847)
        Me.PanelNc841.Controls.Add(Me.ListBoxNc848)
        Me.PanelNc841.Controls.Add(Me.LabelNc849)
        Me.PanelNc841.Location = New System.Drawing.Point(8, 176)
        Me.PanelNc841.Size = New System.Drawing.Size(376, 230)
        Me.PanelNc841.TabIndex = 9
        Me.PanelNc841.Name = "PanelNc841"
        '
        'ButtonNc842
        '
        Me.ButtonNc842.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc842.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc842.TabIndex = 0
        Me.ButtonNc842.Name = "ButtonNc842"
        '
        'ButtonNc843
        '
        Me.ButtonNc843.Location = New System.Drawing.Point(196, 6)
        Me.ButtonNc843.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc843.TabIndex = 1
        Me.ButtonNc843.Name = "ButtonNc843"
        '
        'LabelNc844
        '
        Me.LabelNc844.Location = New System.Drawing.Point(8, 38)
        Me.LabelNc844.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc844.TabIndex = 2
        Me.LabelNc844.Name = "LabelNc844"
        '
        'HeadingLine845
        '
        Me.HeadingLine845.Location = New System.Drawing.Point(8, 64)
        Me.HeadingLine845.Size = New System.Drawing.Size(364, 8)
        Me.HeadingLine845.TabIndex = 3
        Me.HeadingLine845.Name = "HeadingLine845"
        '
        'ButtonNc846
        '
        Me.ButtonNc846.Location = New System.Drawing.Point(8, 78)
        Me.ButtonNc846.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc846.TabIndex = 4
        Me.ButtonNc846.Name = "ButtonNc846"
        '
        'ButtonNc847
        '
        Me.ButtonNc847.Location = New System.Drawing.Point(196, 78)
        Me.ButtonNc847.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc847.TabIndex = 5
        Me.ButtonNc847.Name = "ButtonNc847"
        '
        'ListBoxNc848
        '
        Me.ListBoxNc848.Location = New System.Drawing.Point(8, 110)
        Me.ListBoxNc848.Size = New System.Drawing.Size(364, 80)
        Me.ListBoxNc848.TabIndex = 6
        Me.ListBoxNc848.Name = "ListBoxNc848"
        '
        'LabelNc849
        '
        Me.LabelNc849.Location = New System.Drawing.Point(8, 196)
        Me.LabelNc849.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc849.TabIndex = 7
        Me.LabelNc849.Name = "LabelNc849"
        '
        'TabPage850
        '
        Me.TabPage850.Controls.Add(Me.PanelNc927)
        Me.TabPage850.Controls.Add(Me.PanelNc930)
        Me.TabPage850.Controls.Add(Me.PanelNc932)
        Me.TabPage850.Controls.Add(Me.PanelNc936)
        Me.TabPage850.Controls.Add(Me.PanelNc943)
        Me.TabPage850.Controls.Add(Me.PanelNc946)
        Me.TabPage850.Controls.Add(Me.PanelNc948)
        Me.TabPage850.Controls.Add(Me.PanelNc954)
        Me.TabPage850.Controls.Add(Me.PanelNc957)
        Me.TabPage850.AutoScroll = True
        Me.TabPage850.BackColor = System.Drawing.Color.White
        Me.TabPage850.UseVisualStyleBackColor = False
        Me.TabPage850.Name = "TabPage850"
        '
        'PanelLabelTop851
        '
        Me.PanelLabelTop851.Controls.Add(Me.PanelNc852)
        Me.PanelLabelTop851.Location = New System.Drawing.Point(8, 412)
        Me.PanelLabelTop851.Size = New System.Drawing.Size(376, 60)
        Me.PanelLabelTop851.TabIndex = 10
        Me.PanelLabelTop851.Name = "PanelLabelTop851"
        '
        'PanelNc852
        '
        Me.PanelNc852.Controls.Add(Me.HeadingUnderline853)
        Me.PanelNc852.Controls.Add(Me.ButtonNc854)
        Me.PanelNc852.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc852.TabIndex = 0
        Me.PanelNc852.Name = "PanelNc852"
        '
        'HeadingUnderline853
        '
        Me.HeadingUnderline853.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline853.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline853.TabIndex = 0
        Me.HeadingUnderline853.Name = "HeadingUnderline853"
        '
        'ButtonNc854
        '
        Me.ButtonNc854.Location = New System.Drawing.Point(8, 20)
        Me.ButtonNc854.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc854.TabIndex = 1
        Me.ButtonNc854.Name = "ButtonNc854"
        '
        'PanelNc855
        '
        Me.PanelNc855.Controls.Add(Me.CheckBoxNc856)
        Me.PanelNc855.Controls.Add(Me.HeadingUnderline857)
        Me.PanelNc855.Controls.Add(Me.CheckBoxNc858)
        Me.PanelNc855.Controls.Add(Me.ComboBoxNc859)
        Me.PanelNc855.Controls.Add(Me.LabelNc860)
        Me.PanelNc855.Controls.Add(Me.ComboBoxNc861)
        Me.PanelNc855.Controls.Add(Me.LabelNc862)
        Me.PanelNc855.Controls.Add(Me.LabelNc863)
        Me.PanelNc855.Controls.Add(Me.ComboBoxNc864)
        Me.PanelNc855.Location = New System.Drawing.Point(8, 478)
        Me.PanelNc855.Size = New System.Drawing.Size(376, 166)
        Me.PanelNc855.TabIndex = 11
        Me.PanelNc855.Name = "PanelNc855"
        '
        'CheckBoxNc856
        '
        Me.CheckBoxNc856.Location = New System.Drawing.Point(8, 6)
        Me.CheckBoxNc856.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc856.TabIndex = 0
        Me.CheckBoxNc856.Name = "CheckBoxNc856"
        '
        'HeadingUnderline857
        '
        Me.HeadingUnderline857.Location = New System.Drawing.Point(8, 34)
        Me.HeadingUnderline857.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline857.TabIndex = 1
        Me.HeadingUnderline857.Name = "HeadingUnderline857"
        '
        'CheckBoxNc858
        '
        Me.CheckBoxNc858.Location = New System.Drawing.Point(8, 48)
        Me.CheckBoxNc858.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc858.TabIndex = 2
        Me.CheckBoxNc858.Name = "CheckBoxNc858"
        '
        'ComboBoxNc859
        '
        Me.ComboBoxNc859.Location = New System.Drawing.Point(196, 48)
        Me.ComboBoxNc859.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc859.TabIndex = 3
        Me.ComboBoxNc859.Name = "ComboBoxNc859"
        '
        'LabelNc860
        '
        Me.LabelNc860.Location = New System.Drawing.Point(8, 76)
        Me.LabelNc860.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc860.TabIndex = 4
        Me.LabelNc860.Name = "LabelNc860"
        '
        'ComboBoxNc861
        '
        Me.ComboBoxNc861.Location = New System.Drawing.Point(196, 76)
        Me.ComboBoxNc861.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc861.TabIndex = 5
        Me.ComboBoxNc861.Name = "ComboBoxNc861"
        '
        'LabelNc862
        '
        Me.LabelNc862.Location = New System.Drawing.Point(8, 104)
        Me.LabelNc862.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc862.TabIndex = 6
        Me.LabelNc862.Name = "LabelNc862"
        '
        'LabelNc863
        '
        Me.LabelNc863.Location = New System.Drawing.Point(196, 104)
        Me.LabelNc863.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc863.TabIndex = 7
        Me.LabelNc863.Name = "LabelNc863"
        '
        'ComboBoxNc864
        '
        Me.ComboBoxNc864.Location = New System.Drawing.Point(8, 130)
        Me.ComboBoxNc864.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc864.TabIndex = 8
        Me.ComboBoxNc864.Name = "ComboBoxNc864"
        '
        'ComboBoxNc865
        '
        Me.ComboBoxNc865.Location = New System.Drawing.Point(8, 8)
        Me.ComboBoxNc865.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc865.TabIndex = 0
        Me.ComboBoxNc865.Name = "ComboBoxNc865"
        '
        'LabelNc866
        '
        Me.LabelNc866.Location = New System.Drawing.Point(196, 8)
        Me.LabelNc866.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc866.TabIndex = 1
        Me.LabelNc866.Name = "LabelNc866"
        '
        'PanelNc867
        '
        Me.PanelNc867.Controls.Add(Me.LabelNc868)
        Me.PanelNc867.Controls.Add(Me.SpinBoxNc869)
        Me.PanelNc867.Controls.Add(Me.SpinBoxNc870)
        Me.PanelNc867.Controls.Add(Me.HeadingUnderline871)
        Me.PanelNc867.Controls.Add(Me.LabelNc872)
        Me.PanelNc867.Location = New System.Drawing.Point(8, 36)
        Me.PanelNc867.Size = New System.Drawing.Size(376, 110)
        Me.PanelNc867.TabIndex = 2
        Me.PanelNc867.Name = "PanelNc867"
        '
        'LabelNc868
        '
        Me.LabelNc868.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc868.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc868.TabIndex = 0
        Me.LabelNc868.Name = "LabelNc868"
        '
        'SpinBoxNc869
        '
        Me.SpinBoxNc869.Location = New System.Drawing.Point(196, 6)
        Me.SpinBoxNc869.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc869.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc869.TabIndex = 1
        Me.SpinBoxNc869.Name = "SpinBoxNc869"
        '
        'SpinBoxNc870
        '
        Me.SpinBoxNc870.Location = New System.Drawing.Point(8, 34)
        Me.SpinBoxNc870.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc870.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc870.TabIndex = 2
        Me.SpinBoxNc870.Name = "SpinBoxNc870"
        '
        'HeadingUnderline871
        '
        Me.HeadingUnderline871.Location = New System.Drawing.Point(8, 62)
        Me.HeadingUnderline871.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline871.TabIndex = 3
        Me.HeadingUnderline871.Name = "HeadingUnderline871"
        '
        'LabelNc872
        '
        Me.LabelNc872.Location = New System.Drawing.Point(8, 76)
        Me.LabelNc872.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc872.TabIndex = 4
        Me.LabelNc872.Name = "LabelNc872"
        '
        'TabPage873
        '
        Me.TabPage873.Controls.Add(Me.SpinBoxNc961)
        Me.TabPage873.Controls.Add(Me.CheckBoxNc962)
        Me.TabPage873.Controls.Add(Me.PanelNc963)
        Me.TabPage873.Controls.Add(Me.PanelNc966)
        Me.TabPage873.Controls.Add(Me.LabelNc977)
        Me.TabPage873.Controls.Add(Me.SpinBoxNc978)
        Me.TabPage873.Controls.Add(Me.PanelNc979)
        Me.TabPage873.Controls.Add(Me.PanelNc990)
        Me.TabPage873.Controls.Add(Me.PanelNc992)
        Me.TabPage873.AutoScroll = True
        Me.TabPage873.BackColor = System.Drawing.Color.White
        Me.TabPage873.UseVisualStyleBackColor = False
        Me.TabPage873.Name = "TabPage873"
        '
        'PanelLabelTop874
        '
        Me.PanelLabelTop874.Controls.Add(Me.PanelLabelTop876)
        Me.PanelLabelTop874.Location = New System.Drawing.Point(8, 152)
        Me.PanelLabelTop874.Size = New System.Drawing.Size(376, 40)
        Me.PanelLabelTop874.TabIndex = 3
        Me.PanelLabelTop874.Name = "PanelLabelTop874"
        '
        'TabPage875
        '
        Me.TabPage875.Controls.Add(Me.CheckBoxNc995)
        Me.TabPage875.Controls.Add(Me.ButtonNc996)
        Me.TabPage875.Controls.Add(Me.LabelNc997)
        Me.TabPage875.Controls.Add(Me.ComboBoxNc998)
        Me.TabPage875.Controls.Add(Me.PanelNc999)
        Me.TabPage875.Controls.Add(Me.PanelNc1011)
        Me.TabPage875.Controls.Add(Me.OuterSplitContainer)
        Me.TabPage875.Controls.Add(Me.InnerSplitContainer)
        Me.TabPage875.Controls.Add(Me.BlueBorderPanel)
        Me.TabPage875.Controls.Add(Me.OrangeButton11)
        Me.TabPage875.Controls.Add(Me.OrangeButton12)
        Me.TabPage875.Controls.Add(Me.OrangeButton13)
        Me.TabPage875.Controls.Add(Me.OrangeButton14)
        Me.TabPage875.Controls.Add(Me.OrangeButton15)
        Me.TabPage875.Controls.Add(Me.OrangeButton16)
        Me.TabPage875.Controls.Add(Me.LowerBlueBorderPanel)
        Me.TabPage875.Controls.Add(Me.TabOnePanel2)
        Me.TabPage875.AutoScroll = True
        Me.TabPage875.BackColor = System.Drawing.Color.White
        Me.TabPage875.UseVisualStyleBackColor = False
        Me.TabPage875.Name = "TabPage875"
        '
        'PanelLabelTop876
        '
        Me.PanelLabelTop876.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelLabelTop876.TabIndex = 0
        Me.PanelLabelTop876.Name = "PanelLabelTop876"
        '
        'SplitContainer877
        '
        Me.SplitContainer877.Panel1.AutoScroll = True
        Me.SplitContainer877.Panel2.AutoScroll = True
        Me.SplitContainer877.Location = New System.Drawing.Point(8, 198)
        Me.SplitContainer877.Size = New System.Drawing.Size(364, 150)
        Me.SplitContainer877.SplitterWidth = 5
        Me.SplitContainer877.TabIndex = 4
        Me.SplitContainer877.Name = "SplitContainer877"
        '
        'PanelBlueBorder878
        '
        Me.PanelBlueBorder878.Controls.Add(Me.PanelNc879)
        Me.PanelBlueBorder878.Location = New System.Drawing.Point(8, 354)
        Me.PanelBlueBorder878.Size = New System.Drawing.Size(376, 40)
        Me.PanelBlueBorder878.Padding = New System.Windows.Forms.Padding(1)
        Me.PanelBlueBorder878.TabIndex = 5
        Me.PanelBlueBorder878.Name = "PanelBlueBorder878"
        '
        'PanelNc879
        '
        Me.PanelNc879.Controls.Add(Me.PanelBlueBorder880)
        Me.PanelNc879.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc879.TabIndex = 0
        Me.PanelNc879.Name = "PanelNc879"
        '
        'PanelBlueBorder880
        '
        Me.PanelBlueBorder880.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelBlueBorder880.Padding = New System.Windows.Forms.Padding(1)
        Me.PanelBlueBorder880.TabIndex = 0
        Me.PanelBlueBorder880.Name = "PanelBlueBorder880"
        '
        'PanelNc881
        '
        Me.PanelNc881.Controls.Add(Me.PanelNc883)
        Me.PanelNc881.Location = New System.Drawing.Point(8, 400)
        Me.PanelNc881.Size = New System.Drawing.Size(376, 42)
        Me.PanelNc881.TabIndex = 6
        Me.PanelNc881.Name = "PanelNc881"
        '
        'PictureBoxNc882
        '
        Me.PictureBoxNc882.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBoxNc882.BackColor = System.Drawing.Color.White
        Me.PictureBoxNc882.Name = "PictureBoxNc882"
        '
        'PanelNc883
        '
        Me.PanelNc883.Controls.Add(Me.CheckBoxNc884)
        Me.PanelNc883.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc883.TabIndex = 0
        Me.PanelNc883.Name = "PanelNc883"
        '
        'CheckBoxNc884
        '
        Me.CheckBoxNc884.Location = New System.Drawing.Point(8, 6)
        Me.CheckBoxNc884.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc884.TabIndex = 0
        Me.CheckBoxNc884.Name = "CheckBoxNc884"
        '
        'PanelBlueBorder885
        '
        Me.PanelBlueBorder885.Controls.Add(Me.PanelNc886)
        Me.PanelBlueBorder885.Location = New System.Drawing.Point(8, 448)
        Me.PanelBlueBorder885.Size = New System.Drawing.Size(376, 40)
        Me.PanelBlueBorder885.Padding = New System.Windows.Forms.Padding(1)
        Me.PanelBlueBorder885.TabIndex = 7
        Me.PanelBlueBorder885.Name = "PanelBlueBorder885"
        '
        'PanelNc886
        '
        Me.PanelNc886.Controls.Add(Me.PanelCurvedNc887)
        Me.PanelNc886.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc886.TabIndex = 0
        Me.PanelNc886.Name = "PanelNc886"
        '
        'PanelCurvedNc887
        '
        Me.PanelCurvedNc887.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelCurvedNc887.TabIndex = 0
        Me.PanelCurvedNc887.Name = "PanelCurvedNc887"
        '
        'TableLayout888
        '
        Me.TableLayout888.Controls.Add(Me.ButtonOrange889)
        Me.TableLayout888.Controls.Add(Me.ButtonNc890)
        Me.TableLayout888.Location = New System.Drawing.Point(8, 494)
        Me.TableLayout888.Size = New System.Drawing.Size(376, 46)
        Me.TableLayout888.ColumnCount = 2
        Me.TableLayout888.TabIndex = 8
        Me.TableLayout888.Name = "TableLayout888"
        '
        'ButtonOrange889
        '
        Me.ButtonOrange889.Location = New System.Drawing.Point(8, 6)
        Me.ButtonOrange889.Size = New System.Drawing.Size(90, 26)
        Me.ButtonOrange889.TabIndex = 0
        Me.ButtonOrange889.Name = "ButtonOrange889"
        '
        'ButtonNc890
        '
        Me.ButtonNc890.Location = New System.Drawing.Point(196, 6)
        Me.ButtonNc890.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc890.TabIndex = 1
        Me.ButtonNc890.Name = "ButtonNc890"
        '
        'PanelNc891
        '
        Me.PanelNc891.Controls.Add(Me.ButtonNc892)
        Me.PanelNc891.Controls.Add(Me.ButtonNc893)
        Me.PanelNc891.Controls.Add(Me.ButtonNc894)
        Me.PanelNc891.Controls.Add(Me.ButtonNc895)
        Me.PanelNc891.Controls.Add(Me.ButtonNc896)
        Me.PanelNc891.Controls.Add(Me.ButtonNc897)
        Me.PanelNc891.Controls.Add(Me.ComboBoxNc923)
        Me.PanelNc891.Controls.Add(Me.LabelNc924)
        Me.PanelNc891.Controls.Add(Me.CheckBoxNc925)
        Me.PanelNc891.Controls.Add(Me.CheckBoxNc926)
        Me.PanelNc891.Location = New System.Drawing.Point(8, 546)
        Me.PanelNc891.Size = New System.Drawing.Size(376, 166)
        Me.PanelNc891.TabIndex = 9
        Me.PanelNc891.Name = "PanelNc891"
        '
        'ButtonNc892
        '
        Me.ButtonNc892.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc892.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc892.TabIndex = 0
        Me.ButtonNc892.Name = "ButtonNc892"
        '
        'ButtonNc893
        '
        Me.ButtonNc893.Location = New System.Drawing.Point(196, 6)
        Me.ButtonNc893.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc893.TabIndex = 1
        Me.ButtonNc893.Name = "ButtonNc893"
        '
        'ButtonNc894
        '
        Me.ButtonNc894.Location = New System.Drawing.Point(8, 38)
        Me.ButtonNc894.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc894.TabIndex = 2
        Me.ButtonNc894.Name = "ButtonNc894"
        '
        'ButtonNc895
        '
        Me.ButtonNc895.Location = New System.Drawing.Point(196, 38)
        Me.ButtonNc895.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc895.TabIndex = 3
        Me.ButtonNc895.Name = "ButtonNc895"
        '
        'ButtonNc896
        '
        Me.ButtonNc896.Location = New System.Drawing.Point(8, 70)
        Me.ButtonNc896.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc896.TabIndex = 4
        Me.ButtonNc896.Name = "ButtonNc896"
        '
        'ButtonNc897
        '
        Me.ButtonNc897.Location = New System.Drawing.Point(196, 70)
        Me.ButtonNc897.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc897.TabIndex = 5
        Me.ButtonNc897.Name = "ButtonNc897"
        '
        'BackgroundWorker1
        '
        '
        'ToolTip1
        '
        '
        'ContextMenuStrip899
        '
        Me.ContextMenuStrip899.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem900, Me.MenuItem901, Me.MenuItem902, Me.MenuItem903, Me.MenuItem904, Me.MenuItem905, Me.MenuItem906, Me.MenuItem907, Me.MenuItem908, Me.MenuItem909, Me.MenuItem910})
        Me.ContextMenuStrip899.Name = "ContextMenuStrip899"
        '
        'MenuItem900
        '
        Me.MenuItem900.Name = "MenuItem900"
        '
        'MenuItem901
        '
        Me.MenuItem901.Name = "MenuItem901"
        '
        'MenuItem902
        '
        Me.MenuItem902.Name = "MenuItem902"
        '
        'MenuItem903
        '
        Me.MenuItem903.Name = "MenuItem903"
        '
        'MenuItem904
        '
        Me.MenuItem904.Name = "MenuItem904"
        '
        'MenuItem905
        '
        Me.MenuItem905.Name = "MenuItem905"
        '
        'MenuItem906
        '
        Me.MenuItem906.Name = "MenuItem906"
        '
        'MenuItem907
        '
        Me.MenuItem907.Name = "MenuItem907"
        '
        'MenuItem908
        '
        Me.MenuItem908.Name = "MenuItem908"
        '
        'MenuItem909
        '
        Me.MenuItem909.Name = "MenuItem909"
        '
        'MenuItem910
        '
        Me.MenuItem910.Name = "MenuItem910"
        '
        'ContextMenuStrip911
        '
        Me.ContextMenuStrip911.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem912, Me.MenuItem913, Me.MenuItem914, Me.MenuItem915, Me.MenuItem916, Me.MenuItem917, Me.MenuItem918, Me.MenuItem919, Me.MenuItem920, Me.MenuItem921, Me.MenuItem922})
        Me.ContextMenuStrip911.Name = "ContextMenuStrip911"
        '
        'MenuItem912
        '
        Me.MenuItem912.Name = "MenuItem912"
        '
        'MenuItem913
        '
        Me.MenuItem913.Name = "MenuItem913"
        '
        'MenuItem914
        '
        Me.MenuItem914.Name = "MenuItem914"
        '
        'MenuItem915
        '
        Me.MenuItem915.Name = "MenuItem915"
        '
        'MenuItem916
        '
        Me.MenuItem916.Name = "MenuItem916"
        '
        'MenuItem917
        '
        Me.MenuItem917.Name = "MenuItem917"
        '
        'MenuItem918
        '
        Me.MenuItem918.Name = "MenuItem918"
        '
        'MenuItem919
        '
        Me.MenuItem919.Name = "MenuItem919"
        '
        'MenuItem920
        '
        Me.MenuItem920.Name = "MenuItem920"
        '
        'MenuItem921
        '
        Me.MenuItem921.Name = "MenuItem921"
        '
        'MenuItem922
        '
        Me.MenuItem922.Name = "MenuItem922"
        '
        'ComboBoxNc923
        '
        Me.ComboBoxNc923.Location = New System.Drawing.Point(8, 102)
        Me.ComboBoxNc923.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc923.TabIndex = 6
        Me.ComboBoxNc923.Name = "ComboBoxNc923"
        '
        'LabelNc924
        '
        Me.LabelNc924.Location = New System.Drawing.Point(196, 102)
        Me.LabelNc924.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc924.TabIndex = 7
        Me.LabelNc924.Name = "LabelNc924"
        '
        'CheckBoxNc925
        '
        Me.CheckBoxNc925.Location = New System.Drawing.Point(8, 130)
        Me.CheckBoxNc925.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc925.TabIndex = 8
        Me.CheckBoxNc925.Name = "CheckBoxNc925"
        '
        'CheckBoxNc926
        '
        Me.CheckBoxNc926.Location = New System.Drawing.Point(196, 130)
        Me.CheckBoxNc926.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc926.TabIndex = 9
        Me.CheckBoxNc926.Name = "CheckBoxNc926"
        '
        'PanelNc927
        '
        Me.PanelNc927.Controls.Add(Me.CheckBoxNc928)
        Me.PanelNc927.Controls.Add(Me.SplitButton929)
        Me.PanelNc927.Location = New System.Drawing.Point(8, 8)
        Me.PanelNc927.Size = New System.Drawing.Size(376, 46)
        Me.PanelNc927.TabIndex = 0
        Me.PanelNc927.Name = "PanelNc927"
        '
        'CheckBoxNc928
        '
        Me.CheckBoxNc928.Location = New System.Drawing.Point(8, 6)
        Me.CheckBoxNc928.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc928.TabIndex = 0
        Me.CheckBoxNc928.Name = "CheckBoxNc928"
        '
        'SplitButton929
        '
        Me.SplitButton929.Location = New System.Drawing.Point(196, 6)
        Me.SplitButton929.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton929.TabIndex = 1
        Me.SplitButton929.Name = "SplitButton929"
        '
        'PanelNc930
        '
        Me.PanelNc930.Controls.Add(Me.CheckBoxNc931)
        Me.PanelNc930.Location = New System.Drawing.Point(8, 60)
        Me.PanelNc930.Size = New System.Drawing.Size(376, 42)
        Me.PanelNc930.TabIndex = 1
        Me.PanelNc930.Name = "PanelNc930"
        '
        'CheckBoxNc931
        '
        Me.CheckBoxNc931.Location = New System.Drawing.Point(8, 6)
        Me.CheckBoxNc931.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc931.TabIndex = 0
        Me.CheckBoxNc931.Name = "CheckBoxNc931"
        '
        'PanelNc932
        '
        Me.PanelNc932.Controls.Add(Me.SplitButton933)
        Me.PanelNc932.Controls.Add(Me.LabelNc934)
        Me.PanelNc932.Controls.Add(Me.SpinBoxNc935)
        Me.PanelNc932.Location = New System.Drawing.Point(8, 108)
        Me.PanelNc932.Size = New System.Drawing.Size(376, 74)
        Me.PanelNc932.TabIndex = 2
        Me.PanelNc932.Name = "PanelNc932"
        '
        'SplitButton933
        '
        Me.SplitButton933.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton933.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton933.TabIndex = 0
        Me.SplitButton933.Name = "SplitButton933"
        '
        'LabelNc934
        '
        Me.LabelNc934.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc934.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc934.TabIndex = 1
        Me.LabelNc934.Name = "LabelNc934"
        '
        'SpinBoxNc935
        '
        Me.SpinBoxNc935.Location = New System.Drawing.Point(8, 38)
        Me.SpinBoxNc935.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc935.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc935.TabIndex = 2
        Me.SpinBoxNc935.Name = "SpinBoxNc935"
        '
        'PanelNc936
        '
        Me.PanelNc936.Controls.Add(Me.PanelNc937)
        Me.PanelNc936.Location = New System.Drawing.Point(8, 188)
        Me.PanelNc936.Size = New System.Drawing.Size(376, 74)
        Me.PanelNc936.TabIndex = 3
        Me.PanelNc936.Name = "PanelNc936"
        '
        'PanelNc937
        '
        Me.PanelNc937.Controls.Add(Me.PanelNc938)
        Me.PanelNc937.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc937.TabIndex = 0
        Me.PanelNc937.Name = "PanelNc937"
        '
        'PanelNc938
        '
        Me.PanelNc938.Controls.Add(Me.SplitButton939)
        Me.PanelNc938.Controls.Add(Me.LabelNc940)
        Me.PanelNc938.Controls.Add(Me.SpinBoxNc941)
        Me.PanelNc938.Controls.Add(Me.CheckBoxNc942)
        Me.PanelNc938.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc938.TabIndex = 0
        Me.PanelNc938.Name = "PanelNc938"
        '
        'SplitButton939
        '
        Me.SplitButton939.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton939.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton939.TabIndex = 0
        Me.SplitButton939.Name = "SplitButton939"
        '
        'LabelNc940
        '
        Me.LabelNc940.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc940.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc940.TabIndex = 1
        Me.LabelNc940.Name = "LabelNc940"
        '
        'SpinBoxNc941
        '
        Me.SpinBoxNc941.Location = New System.Drawing.Point(8, 38)
        Me.SpinBoxNc941.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc941.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc941.TabIndex = 2
        Me.SpinBoxNc941.Name = "SpinBoxNc941"
        '
        'CheckBoxNc942
        '
        Me.CheckBoxNc942.Location = New System.Drawing.Point(196, 38)
        Me.CheckBoxNc942.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc942.TabIndex = 3
        Me.CheckBoxNc942.Name = "CheckBoxNc942"
        '
        'PanelNc943
        '
        Me.PanelNc943.Controls.Add(Me.SplitButton944)
        Me.PanelNc943.Controls.Add(Me.CheckBoxNc945)
        Me.PanelNc943.Location = New System.Drawing.Point(8, 268)
        Me.PanelNc943.Size = New System.Drawing.Size(376, 46)
        Me.PanelNc943.TabIndex = 4
        Me.PanelNc943.Name = "PanelNc943"
        '
        'SplitButton944
        '
        Me.SplitButton944.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton944.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton944.TabIndex = 0
        Me.SplitButton944.Name = "SplitButton944"
        '
        'CheckBoxNc945
        '
        Me.CheckBoxNc945.Location = New System.Drawing.Point(196, 6)
        Me.CheckBoxNc945.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc945.TabIndex = 1
        Me.CheckBoxNc945.Name = "CheckBoxNc945"
        '
        'PanelNc946
        '
        Me.PanelNc946.Controls.Add(Me.HeadingUnderline947)
        Me.PanelNc946.Location = New System.Drawing.Point(8, 320)
        Me.PanelNc946.Size = New System.Drawing.Size(376, 40)
        Me.PanelNc946.TabIndex = 5
        Me.PanelNc946.Name = "PanelNc946"
        '
        'HeadingUnderline947
        '
        Me.HeadingUnderline947.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline947.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline947.TabIndex = 0
        Me.HeadingUnderline947.Name = "HeadingUnderline947"
        '
        'PanelNc948
        '
        Me.PanelNc948.Controls.Add(Me.PanelNc949)
        Me.PanelNc948.Location = New System.Drawing.Point(8, 366)
        Me.PanelNc948.Size = New System.Drawing.Size(376, 74)
        Me.PanelNc948.TabIndex = 6
        Me.PanelNc948.Name = "PanelNc948"
        '
        'PanelNc949
        '
        Me.PanelNc949.Controls.Add(Me.SplitButton950)
        Me.PanelNc949.Controls.Add(Me.LabelNc951)
        Me.PanelNc949.Controls.Add(Me.SpinBoxNc952)
        Me.PanelNc949.Controls.Add(Me.CheckBoxNc953)
        Me.PanelNc949.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc949.TabIndex = 0
        Me.PanelNc949.Name = "PanelNc949"
        '
        'SplitButton950
        '
        Me.SplitButton950.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton950.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton950.TabIndex = 0
        Me.SplitButton950.Name = "SplitButton950"
        '
        'LabelNc951
        '
        Me.LabelNc951.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc951.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc951.TabIndex = 1
        Me.LabelNc951.Name = "LabelNc951"
        '
        'SpinBoxNc952
        '
        Me.SpinBoxNc952.Location = New System.Drawing.Point(8, 38)
        Me.SpinBoxNc952.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc952.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc952.TabIndex = 2
        Me.SpinBoxNc952.Name = "SpinBoxNc952"
        '
        'CheckBoxNc953
        '
        Me.CheckBoxNc953.Location = New System.Drawing.Point(196, 38)
        Me.CheckBoxNc953.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc953.TabIndex = 3
        Me.CheckBoxNc953.Name = "CheckBoxNc953"
        '
        'PanelNc954
        '
        Me.PanelNc954.Controls.Add(Me.SplitButton955)
        Me.PanelNc954.Controls.Add(Me.CheckBoxNc956)
        Me.PanelNc954.Location = New System.Drawing.Point(8, 446)
        Me.PanelNc954.Size = New System.Drawing.Size(376, 46)
        Me.PanelNc954.TabIndex = 7
        Me.PanelNc954.Name = "PanelNc954"
        '
        'SplitButton955
        '
        Me.SplitButton955.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton955.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton955.TabIndex = 0
        Me.SplitButton955.Name = "SplitButton955"
        '
        'CheckBoxNc956
        '
        Me.CheckBoxNc956.Location = New System.Drawing.Point(196, 6)
        Me.CheckBoxNc956.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc956.TabIndex = 1
        Me.CheckBoxNc956.Name = "CheckBoxNc956"
        '
        'PanelNc957
        '
        Me.PanelNc957.Controls.Add(Me.PanelNc958)
        Me.PanelNc957.Location = New System.Drawing.Point(8, 498)
        Me.PanelNc957.Size = New System.Drawing.Size(376, 46)
        Me.PanelNc957.TabIndex = 8
        Me.PanelNc957.Name = "PanelNc957"
        '
        'PanelNc958
        '
        Me.PanelNc958.Controls.Add(Me.SplitButton959)
        Me.PanelNc958.Controls.Add(Me.LabelNc960)
        Me.PanelNc958.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc958.TabIndex = 0
        Me.PanelNc958.Name = "PanelNc958"
        '
        'SplitButton959
        '
        Me.SplitButton959.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton959.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton959.TabIndex = 0
        Me.SplitButton959.Name = "SplitButton959"
        '
        'LabelNc960
        '
        Me.LabelNc960.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc960.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc960.TabIndex = 1
        Me.LabelNc960.Name = "LabelNc960"
        '
        'SpinBoxNc961
        '
        Me.SpinBoxNc961.Location = New System.Drawing.Point(8, 8)
        Me.SpinBoxNc961.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc961.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc961.TabIndex = 0
        Me.SpinBoxNc961.Name = "SpinBoxNc961"
        '
        'CheckBoxNc962
        '
        Me.CheckBoxNc962.Location = New System.Drawing.Point(196, 8)
        Me.CheckBoxNc962.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc962.TabIndex = 1
        Me.CheckBoxNc962.Name = "CheckBoxNc962"
        '
        'PanelNc963
        '
        Me.PanelNc963.Controls.Add(Me.SplitButton964)
        Me.PanelNc963.Controls.Add(Me.CheckBoxNc965)
        Me.PanelNc963.Location = New System.Drawing.Point(8, 36)
        Me.PanelNc963.Size = New System.Drawing.Size(376, 46)
        Me.PanelNc963.TabIndex = 2
        Me.PanelNc963.Name = "PanelNc963"
        '
        'SplitButton964
        '
        Me.SplitButton964.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton964.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton964.TabIndex = 0
        Me.SplitButton964.Name = "SplitButton964"
        '
        'CheckBoxNc965
        '
        Me.CheckBoxNc965.Location = New System.Drawing.Point(196, 6)
        Me.CheckBoxNc965.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc965.TabIndex = 1
        Me.CheckBoxNc965.Name = "CheckBoxNc965"
        '
        'PanelNc966
        '
        Me.PanelNc966.Controls.Add(Me.SplitButton967)
        Me.PanelNc966.Controls.Add(Me.CheckBoxNc968)
        Me.PanelNc966.Controls.Add(Me.SpinBoxNc969)
        Me.PanelNc966.Controls.Add(Me.LabelNc970)
        Me.PanelNc966.Controls.Add(Me.SpinBoxNc971)
        Me.PanelNc966.Controls.Add(Me.LabelNc972)
        Me.PanelNc966.Controls.Add(Me.LabelNc973)
        Me.PanelNc966.Controls.Add(Me.SpinBoxNc974)
        Me.PanelNc966.Controls.Add(Me.HeadingUnderline975)
        Me.PanelNc966.Controls.Add(Me.CheckBoxNc976)
        Me.PanelNc966.Location = New System.Drawing.Point(8, 88)
        Me.PanelNc966.Size = New System.Drawing.Size(376, 172)
        Me.PanelNc966.TabIndex = 3
        Me.PanelNc966.Name = "PanelNc966"
        '
        'SplitButton967
        '
        Me.SplitButton967.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton967.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton967.TabIndex = 0
        Me.SplitButton967.Name = "SplitButton967"
        '
        'CheckBoxNc968
        '
        Me.CheckBoxNc968.Location = New System.Drawing.Point(196, 6)
        Me.CheckBoxNc968.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc968.TabIndex = 1
        Me.CheckBoxNc968.Name = "CheckBoxNc968"
        '
        'SpinBoxNc969
        '
        Me.SpinBoxNc969.Location = New System.Drawing.Point(8, 38)
        Me.SpinBoxNc969.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc969.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc969.TabIndex = 2
        Me.SpinBoxNc969.Name = "SpinBoxNc969"
        '
        'LabelNc970
        '
        Me.LabelNc970.Location = New System.Drawing.Point(196, 38)
        Me.LabelNc970.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc970.TabIndex = 3
        Me.LabelNc970.Name = "LabelNc970"
        '
        'SpinBoxNc971
        '
        Me.SpinBoxNc971.Location = New System.Drawing.Point(8, 66)
        Me.SpinBoxNc971.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc971.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc971.TabIndex = 4
        Me.SpinBoxNc971.Name = "SpinBoxNc971"
        '
        'LabelNc972
        '
        Me.LabelNc972.Location = New System.Drawing.Point(196, 66)
        Me.LabelNc972.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc972.TabIndex = 5
        Me.LabelNc972.Name = "LabelNc972"
        '
        'LabelNc973
        '
        Me.LabelNc973.Location = New System.Drawing.Point(8, 94)
        Me.LabelNc973.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc973.TabIndex = 6
        Me.LabelNc973.Name = "LabelNc973"
        '
        'SpinBoxNc974
        '
        Me.SpinBoxNc974.Location = New System.Drawing.Point(196, 94)
        Me.SpinBoxNc974.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc974.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc974.TabIndex = 7
        Me.SpinBoxNc974.Name = "SpinBoxNc974"
        '
        'HeadingUnderline975
        '
        Me.HeadingUnderline975.Location = New System.Drawing.Point(8, 122)
        Me.HeadingUnderline975.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline975.TabIndex = 8
        Me.HeadingUnderline975.Name = "HeadingUnderline975"
        '
        'CheckBoxNc976
        '
        Me.CheckBoxNc976.Location = New System.Drawing.Point(8, 136)
        Me.CheckBoxNc976.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc976.TabIndex = 9
        Me.CheckBoxNc976.Name = "CheckBoxNc976"
        '
        'LabelNc977
        '
        Me.LabelNc977.Location = New System.Drawing.Point(8, 266)
        Me.LabelNc977.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc977.TabIndex = 4
        Me.LabelNc977.Name = "LabelNc977"
        '
        'SpinBoxNc978
        '
        Me.SpinBoxNc978.Location = New System.Drawing.Point(196, 266)
        Me.SpinBoxNc978.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc978.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc978.TabIndex = 5
        Me.SpinBoxNc978.Name = "SpinBoxNc978"
        '
        'PanelNc979
        '
        Me.PanelNc979.Controls.Add(Me.LabelNc980)
        Me.PanelNc979.Controls.Add(Me.LabelNc981)
        Me.PanelNc979.Controls.Add(Me.TextBoxNc982)
        Me.PanelNc979.Controls.Add(Me.TextBoxNc983)
        Me.PanelNc979.Controls.Add(Me.ComboBoxNc984)
        Me.PanelNc979.Controls.Add(Me.SpinBoxNc985)
        Me.PanelNc979.Controls.Add(Me.ComboBoxNc986)
        Me.PanelNc979.Controls.Add(Me.RadioButtonNc987)
        Me.PanelNc979.Controls.Add(Me.RadioButtonNc988)
        Me.PanelNc979.Controls.Add(Me.RadioButtonNc989)
        Me.PanelNc979.Location = New System.Drawing.Point(8, 294)
        Me.PanelNc979.Size = New System.Drawing.Size(376, 152)
        Me.PanelNc979.TabIndex = 6
        Me.PanelNc979.Name = "PanelNc979"
        '
        'LabelNc980
        '
        Me.LabelNc980.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc980.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc980.TabIndex = 0
        Me.LabelNc980.Name = "LabelNc980"
        '
        'LabelNc981
        '
        Me.LabelNc981.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc981.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc981.TabIndex = 1
        Me.LabelNc981.Name = "LabelNc981"
        '
        'TextBoxNc982
        '
        Me.TextBoxNc982.Location = New System.Drawing.Point(8, 32)
        Me.TextBoxNc982.Size = New System.Drawing.Size(180, 22)
        Me.TextBoxNc982.TabIndex = 2
        Me.TextBoxNc982.Name = "TextBoxNc982"
        '
        'TextBoxNc983
        '
        Me.TextBoxNc983.Location = New System.Drawing.Point(196, 32)
        Me.TextBoxNc983.Size = New System.Drawing.Size(180, 22)
        Me.TextBoxNc983.TabIndex = 3
        Me.TextBoxNc983.Name = "TextBoxNc983"
        '
        'ComboBoxNc984
        '
        Me.ComboBoxNc984.Location = New System.Drawing.Point(8, 60)
        Me.ComboBoxNc984.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc984.TabIndex = 4
        Me.ComboBoxNc984.Name = "ComboBoxNc984"
        '
        'SpinBoxNc985
        '
        Me.SpinBoxNc985.Location = New System.Drawing.Point(196, 60)
        Me.SpinBoxNc985.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc985.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc985.TabIndex = 5
        Me.SpinBoxNc985.Name = "SpinBoxNc985"
        '
        'ComboBoxNc986
        '
        Me.ComboBoxNc986.Location = New System.Drawing.Point(8, 88)
        Me.ComboBoxNc986.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc986.TabIndex = 6
        Me.ComboBoxNc986.Name = "ComboBoxNc986"
        '
        'RadioButtonNc987
        '
        Me.RadioButtonNc987.Location = New System.Drawing.Point(196, 88)
        Me.RadioButtonNc987.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc987.TabIndex = 7
        Me.RadioButtonNc987.Name = "RadioButtonNc987"
        '
        'RadioButtonNc988
        '
        Me.RadioButtonNc988.Location = New System.Drawing.Point(8, 116)
        Me.RadioButtonNc988.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc988.TabIndex = 8
        Me.RadioButtonNc988.Name = "RadioButtonNc988"
        '
        'RadioButtonNc989
        '
        Me.RadioButtonNc989.Location = New System.Drawing.Point(196, 116)
        Me.RadioButtonNc989.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc989.TabIndex = 9
        Me.RadioButtonNc989.Name = "RadioButtonNc989"
        '
        'PanelNc990
        '
        Me.PanelNc990.Controls.Add(Me.HeadingUnderline991)
        Me.PanelNc990.Location = New System.Drawing.Point(8, 452)
        Me.PanelNc990.Size = New System.Drawing.Size(376, 40)
        Me.PanelNc990.TabIndex = 7
        Me.PanelNc990.Name = "PanelNc990"
        '
        'HeadingUnderline991
        '
        Me.HeadingUnderline991.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline991.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline991.TabIndex = 0
        Me.HeadingUnderline991.Name = "HeadingUnderline991"
        '
        'PanelNc992
        '
        Me.PanelNc992.Controls.Add(Me.LabelNc993)
        Me.PanelNc992.Controls.Add(Me.TextBoxNc994)
        Me.PanelNc992.Location = New System.Drawing.Point(8, 498)
        Me.PanelNc992.Size = New System.Drawing.Size(376, 42)
        Me.PanelNc992.TabIndex = 8
        Me.PanelNc992.Name = "PanelNc992"
        '
        'LabelNc993
        '
        Me.LabelNc993.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc993.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc993.TabIndex = 0
        Me.LabelNc993.Name = "LabelNc993"
        '
        'TextBoxNc994
        '
        Me.TextBoxNc994.Location = New System.Drawing.Point(196, 6)
        Me.TextBoxNc994.Size = New System.Drawing.Size(180, 22)
        Me.TextBoxNc994.TabIndex = 1
        Me.TextBoxNc994.Name = "TextBoxNc994"
        '
        'CheckBoxNc995
        '
        Me.CheckBoxNc995.Location = New System.Drawing.Point(8, 8)
        Me.CheckBoxNc995.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc995.TabIndex = 0
        Me.CheckBoxNc995.Name = "CheckBoxNc995"
        '
        'ButtonNc996
        '
        Me.ButtonNc996.Location = New System.Drawing.Point(196, 8)
        Me.ButtonNc996.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc996.TabIndex = 1
        Me.ButtonNc996.Name = "ButtonNc996"
        '
        'LabelNc997
        '
        Me.LabelNc997.Location = New System.Drawing.Point(8, 40)
        Me.LabelNc997.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc997.TabIndex = 2
        Me.LabelNc997.Name = "LabelNc997"
        '
        'ComboBoxNc998
        '
        Me.ComboBoxNc998.Location = New System.Drawing.Point(196, 40)
        Me.ComboBoxNc998.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc998.TabIndex = 3
        Me.ComboBoxNc998.Name = "ComboBoxNc998"
        '
        'PanelNc999
        '
        Me.PanelNc999.Controls.Add(Me.PanelNc1009)
        Me.PanelNc999.Location = New System.Drawing.Point(8, 68)
        Me.PanelNc999.Size = New System.Drawing.Size(376, 46)
        Me.PanelNc999.TabIndex = 4
        Me.PanelNc999.Name = "PanelNc999"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.Top
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem1000, Me.Menu_Help})
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'MenuItem1000
        '
        Me.MenuItem1000.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem1001, Me.MenuSeparator1002, Me.MenuItem1003, Me.MenuItem1004, Me.MenuSeparator1005, Me.MenuItem1006, Me.MenuItem1007, Me.MenuItem1008, Me.FileSeparator, Me.OpenMenuItem, Me.SaveMenuItem, Me.HelpSeparator, Me.PrintMenuItem, Me.HelpMenuItem})
        Me.MenuItem1000.Name = "MenuItem1000"
        '
        'MenuItem1001
        '
        Me.MenuItem1001.Name = "MenuItem1001"
        '
        'MenuSeparator1002
        '
        Me.MenuSeparator1002.Name = "MenuSeparator1002"
        '
        'MenuItem1003
        '
        Me.MenuItem1003.Name = "MenuItem1003"
        '
        'MenuItem1004
        '
        Me.MenuItem1004.Name = "MenuItem1004"
        '
        'MenuSeparator1005
        '
        Me.MenuSeparator1005.Name = "MenuSeparator1005"
        '
        'MenuItem1006
        '
        Me.MenuItem1006.Name = "MenuItem1006"
        '
        'MenuItem1007
        '
        Me.MenuItem1007.Name = "MenuItem1007"
        '
        'MenuItem1008
        '
        Me.MenuItem1008.Name = "MenuItem1008"
        '
        'PanelNc1009
        '
        Me.PanelNc1009.Controls.Add(Me.ButtonOrange1010)
        Me.PanelNc1009.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc1009.TabIndex = 0
        Me.PanelNc1009.Name = "PanelNc1009"
        '
        'ButtonOrange1010
        '
        Me.ButtonOrange1010.Location = New System.Drawing.Point(8, 6)
        Me.ButtonOrange1010.Size = New System.Drawing.Size(90, 26)
        Me.ButtonOrange1010.TabIndex = 0
        Me.ButtonOrange1010.Name = "ButtonOrange1010"
        '
        'PanelNc1011
        '
        Me.PanelNc1011.Controls.Add(Me.RichTextBox_Notes3)
        Me.PanelNc1011.Controls.Add(Me.ShapeContainer1)
        Me.PanelNc1011.Location = New System.Drawing.Point(8, 120)
        Me.PanelNc1011.Size = New System.Drawing.Size(376, 166)
        Me.PanelNc1011.TabIndex = 5
        Me.PanelNc1011.Name = "PanelNc1011"
        '
        'RichTextBox_Notes3
        '
        Me.RichTextBox_Notes3.Location = New System.Drawing.Point(8, 6)
        Me.RichTextBox_Notes3.Size = New System.Drawing.Size(364, 80)
        Me.RichTextBox_Notes3.TabIndex = 0
        Me.RichTextBox_Notes3.Name = "RichTextBox_Notes3"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(8, 92)
        Me.ShapeContainer1.Size = New System.Drawing.Size(364, 60)
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.OutlineShape})
        Me.ShapeContainer1.TabIndex = 1
        Me.ShapeContainer1.Name = "ShapeContainer1"
        '
        'RectangleShape
        '
        Me.RectangleShape.Location = New System.Drawing.Point(4, 4)
        Me.RectangleShape.Size = New System.Drawing.Size(300, 40)
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.SplitContainer3)
        Me.FormBackPanel.Controls.Add(Me.HeaderPanel)
        Me.FormBackPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FormBackPanel.Padding = New System.Windows.Forms.Padding(5, 0, 5, 5)
        Me.FormBackPanel.Name = "FormBackPanel"
        '
        'OuterSplitContainer
        '
        Me.OuterSplitContainer.Panel1.AutoScroll = True
        Me.OuterSplitContainer.Panel2.AutoScroll = True
        Me.OuterSplitContainer.Location = New System.Drawing.Point(8, 292)
        Me.OuterSplitContainer.Size = New System.Drawing.Size(364, 150)
        Me.OuterSplitContainer.SplitterWidth = 5
        Me.OuterSplitContainer.TabIndex = 6
        Me.OuterSplitContainer.Name = "OuterSplitContainer"
        '
        'InnerSplitContainer
        '
        Me.InnerSplitContainer.Panel1.AutoScroll = True
        Me.InnerSplitContainer.Panel2.AutoScroll = True
        Me.InnerSplitContainer.Location = New System.Drawing.Point(8, 448)
        Me.InnerSplitContainer.Size = New System.Drawing.Size(364, 150)
        Me.InnerSplitContainer.SplitterWidth = 5
        Me.InnerSplitContainer.TabIndex = 7
        Me.InnerSplitContainer.Name = "InnerSplitContainer"
        '
        'BlueBorderPanel
        '
        Me.BlueBorderPanel.Controls.Add(Me.TopPanel)
        Me.BlueBorderPanel.Location = New System.Drawing.Point(8, 604)
        Me.BlueBorderPanel.Size = New System.Drawing.Size(376, 174)
        Me.BlueBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorderPanel.TabIndex = 8
        Me.BlueBorderPanel.Name = "BlueBorderPanel"
        '
        'TopPanel
        '
        Me.TopPanel.Controls.Add(Me.OrangeButton1)
        Me.TopPanel.Controls.Add(Me.OrangeButton2)
        Me.TopPanel.Controls.Add(Me.OrangeButton3)
        Me.TopPanel.Controls.Add(Me.OrangeButton4)
        Me.TopPanel.Controls.Add(Me.OrangeButton5)
        Me.TopPanel.Controls.Add(Me.OrangeButton6)
        Me.TopPanel.Controls.Add(Me.OrangeButton7)
        Me.TopPanel.Controls.Add(Me.OrangeButton8)
        Me.TopPanel.Controls.Add(Me.OrangeButton9)
        Me.TopPanel.Controls.Add(Me.OrangeButton10)
        Me.TopPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TopPanel.TabIndex = 0
        Me.TopPanel.Name = "TopPanel"
        '
        'OrangeButton1
        '
        Me.OrangeButton1.Location = New System.Drawing.Point(8, 6)
        Me.OrangeButton1.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton1.TabIndex = 0
        Me.OrangeButton1.Name = "OrangeButton1"
        '
        'OrangeButton2
        '
        Me.OrangeButton2.Location = New System.Drawing.Point(196, 6)
        Me.OrangeButton2.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton2.TabIndex = 1
        Me.OrangeButton2.Name = "OrangeButton2"
        '
        'OrangeButton3
        '
        Me.OrangeButton3.Location = New System.Drawing.Point(8, 38)
        Me.OrangeButton3.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton3.TabIndex = 2
        Me.OrangeButton3.Name = "OrangeButton3"
        '
        'OrangeButton4
        '
        Me.OrangeButton4.Location = New System.Drawing.Point(196, 38)
        Me.OrangeButton4.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton4.TabIndex = 3
        Me.OrangeButton4.Name = "OrangeButton4"
        '
        'OrangeButton5
        '
        Me.OrangeButton5.Location = New System.Drawing.Point(8, 70)
        Me.OrangeButton5.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton5.TabIndex = 4
        Me.OrangeButton5.Name = "OrangeButton5"
        '
        'OrangeButton6
        '
        Me.OrangeButton6.Location = New System.Drawing.Point(196, 70)
        Me.OrangeButton6.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton6.TabIndex = 5
        Me.OrangeButton6.Name = "OrangeButton6"
        '
        'OrangeButton7
        '
        Me.OrangeButton7.Location = New System.Drawing.Point(8, 102)
        Me.OrangeButton7.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton7.TabIndex = 6
        Me.OrangeButton7.Name = "OrangeButton7"
        '
        'OrangeButton8
        '
        Me.OrangeButton8.Location = New System.Drawing.Point(196, 102)
        Me.OrangeButton8.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton8.TabIndex = 7
        Me.OrangeButton8.Name = "OrangeButton8"
        '
        'OrangeButton9
        '
        Me.OrangeButton9.Location = New System.Drawing.Point(8, 134)
        Me.OrangeButton9.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton9.TabIndex = 8
        Me.OrangeButton9.Name = "OrangeButton9"
        '
        'OrangeButton10
        '
        Me.OrangeButton10.Location = New System.Drawing.Point(196, 134)
        Me.OrangeButton10.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton10.TabIndex = 9
        Me.OrangeButton10.Name = "OrangeButton10"
        '
        'OrangeButton11
        '
        Me.OrangeButton11.Location = New System.Drawing.Point(8, 784)
        Me.OrangeButton11.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton11.TabIndex = 9
        Me.OrangeButton11.Name = "OrangeButton11"
        '
        'OrangeButton12
        '
        Me.OrangeButton12.Location = New System.Drawing.Point(196, 784)
        Me.OrangeButton12.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton12.TabIndex = 10
        Me.OrangeButton12.Name = "OrangeButton12"
        '
        'OrangeButton13
        '
        Me.OrangeButton13.Location = New System.Drawing.Point(8, 816)
        Me.OrangeButton13.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton13.TabIndex = 11
        Me.OrangeButton13.Name = "OrangeButton13"
        '
        'OrangeButton14
        '
        Me.OrangeButton14.Location = New System.Drawing.Point(196, 816)
        Me.OrangeButton14.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton14.TabIndex = 12
        Me.OrangeButton14.Name = "OrangeButton14"
        '
        'OrangeButton15
        '
        Me.OrangeButton15.Location = New System.Drawing.Point(8, 848)
        Me.OrangeButton15.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton15.TabIndex = 13
        Me.OrangeButton15.Name = "OrangeButton15"
        '
        'OrangeButton16
        '
        Me.OrangeButton16.Location = New System.Drawing.Point(196, 848)
        Me.OrangeButton16.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton16.TabIndex = 14
        Me.OrangeButton16.Name = "OrangeButton16"
        '
        'LowerBlueBorderPanel
        '
        Me.LowerBlueBorderPanel.Controls.Add(Me.TabOneLabelPanel)
        Me.LowerBlueBorderPanel.Location = New System.Drawing.Point(8, 880)
        Me.LowerBlueBorderPanel.Size = New System.Drawing.Size(376, 40)
        Me.LowerBlueBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.LowerBlueBorderPanel.TabIndex = 15
        Me.LowerBlueBorderPanel.Name = "LowerBlueBorderPanel"
        '
        'MainTabControl
        '
        Me.MainTabControl.Controls.Add(Me.TabPageOne)
        Me.MainTabControl.Controls.Add(Me.TabPageTwo)
        Me.MainTabControl.Controls.Add(Me.TabPage1)
        Me.MainTabControl.Controls.Add(Me.HistogramTabPage22)
        Me.MainTabControl.Controls.Add(Me.HistogramTabPage25)
        Me.MainTabControl.Controls.Add(Me.HistogramTabPage36)
        Me.MainTabControl.Controls.Add(Me.HistogramTabPage59)
        Me.MainTabControl.Controls.Add(Me.HistogramTabPage61)
        Me.MainTabControl.Controls.Add(Me.TabPage50)
        Me.MainTabControl.Controls.Add(Me.TabSection1)
        Me.MainTabControl.Location = New System.Drawing.Point(8, 614)
        Me.MainTabControl.Size = New System.Drawing.Size(364, 220)
        Me.MainTabControl.TabIndex = 7
        Me.MainTabControl.Name = "MainTabControl"
        '
        'TabPageOne
        '
        Me.TabPageOne.Controls.Add(Me.TabOneButton1)
        Me.TabPageOne.Controls.Add(Me.TabOneButton2)
        Me.TabPageOne.Controls.Add(Me.TabOneComboBox1)
        Me.TabPageOne.Controls.Add(Me.TabOneHeadingUnderline1)
        Me.TabPageOne.Controls.Add(Me.TabOneCheckBox1)
        Me.TabPageOne.Controls.Add(Me.TabOneCheckBox2)
        Me.TabPageOne.Controls.Add(Me.TabOnePanel3)
        Me.TabPageOne.Controls.Add(Me.TabOnePanel4)
        Me.TabPageOne.Controls.Add(Me.TabOnePanel5)
        Me.TabPageOne.Controls.Add(Me.TabOnePanel6)
        Me.TabPageOne.Controls.Add(Me.TabOnePanel7)
        Me.TabPageOne.Controls.Add(Me.TabOnePanel8)
        Me.TabPageOne.AutoScroll = True
        Me.TabPageOne.BackColor = System.Drawing.Color.White
        Me.TabPageOne.UseVisualStyleBackColor = False
        Me.TabPageOne.Name = "TabPageOne"
        '
        'TabOneLabelPanel
        '
        Me.TabOneLabelPanel.Controls.Add(Me.TabOnePanel1)
        Me.TabOneLabelPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabOneLabelPanel.TabIndex = 0
        Me.TabOneLabelPanel.Name = "TabOneLabelPanel"
        '
        'TabOnePanel1
        '
        Me.TabOnePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabOnePanel1.TabIndex = 0
        Me.TabOnePanel1.Name = "TabOnePanel1"
        '
        'TabOnePanel2
        '
        Me.TabOnePanel2.Location = New System.Drawing.Point(8, 926)
        Me.TabOnePanel2.Size = New System.Drawing.Size(376, 40)
        Me.TabOnePanel2.TabIndex = 16
        Me.TabOnePanel2.Name = "TabOnePanel2"
        '
        'TabOneButton1
        '
        Me.TabOneButton1.Location = New System.Drawing.Point(8, 8)
        Me.TabOneButton1.Size = New System.Drawing.Size(90, 26)
        Me.TabOneButton1.TabIndex = 0
        Me.TabOneButton1.Name = "TabOneButton1"
        '
        'TabOneButton2
        '
        Me.TabOneButton2.Location = New System.Drawing.Point(196, 8)
        Me.TabOneButton2.Size = New System.Drawing.Size(90, 26)
        Me.TabOneButton2.TabIndex = 1
        Me.TabOneButton2.Name = "TabOneButton2"
        '
        'TabOneComboBox1
        '
        Me.TabOneComboBox1.Location = New System.Drawing.Point(8, 40)
        Me.TabOneComboBox1.Size = New System.Drawing.Size(180, 22)
        Me.TabOneComboBox1.TabIndex = 2
        Me.TabOneComboBox1.Name = "TabOneComboBox1"
        '
        'TabOneHeadingUnderline1
        '
        Me.TabOneHeadingUnderline1.Location = New System.Drawing.Point(8, 68)
        Me.TabOneHeadingUnderline1.Size = New System.Drawing.Size(364, 8)
        Me.TabOneHeadingUnderline1.TabIndex = 3
        Me.TabOneHeadingUnderline1.Name = "TabOneHeadingUnderline1"
        '
        'TabOneCheckBox1
        '
        Me.TabOneCheckBox1.Location = New System.Drawing.Point(8, 82)
        Me.TabOneCheckBox1.Size = New System.Drawing.Size(180, 22)
        Me.TabOneCheckBox1.TabIndex = 4
        Me.TabOneCheckBox1.Name = "TabOneCheckBox1"
        '
        'TabOneCheckBox2
        '
        Me.TabOneCheckBox2.Location = New System.Drawing.Point(196, 82)
        Me.TabOneCheckBox2.Size = New System.Drawing.Size(180, 22)
        Me.TabOneCheckBox2.TabIndex = 5
        Me.TabOneCheckBox2.Name = "TabOneCheckBox2"
        '
        'TabOnePanel3
        '
        Me.TabOnePanel3.Controls.Add(Me.TabOneButton3)
        Me.TabOnePanel3.Controls.Add(Me.TabOneComboBox2)
        Me.TabOnePanel3.Controls.Add(Me.TabOneButton4)
        Me.TabOnePanel3.Controls.Add(Me.TabOneCheckBox3)
        Me.TabOnePanel3.Location = New System.Drawing.Point(8, 110)
        Me.TabOnePanel3.Size = New System.Drawing.Size(376, 78)
        Me.TabOnePanel3.TabIndex = 6
        Me.TabOnePanel3.Name = "TabOnePanel3"
        '
        'TabOneButton3
        '
        Me.TabOneButton3.Location = New System.Drawing.Point(8, 6)
        Me.TabOneButton3.Size = New System.Drawing.Size(90, 26)
        Me.TabOneButton3.TabIndex = 0
        Me.TabOneButton3.Name = "TabOneButton3"
        '
        'TabOneComboBox2
        '
        Me.TabOneComboBox2.Location = New System.Drawing.Point(196, 6)
        Me.TabOneComboBox2.Size = New System.Drawing.Size(180, 22)
        Me.TabOneComboBox2.TabIndex = 1
        Me.TabOneComboBox2.Name = "TabOneComboBox2"
        '
        'TabOneButton4
        '
        Me.TabOneButton4.Location = New System.Drawing.Point(8, 38)
        Me.TabOneButton4.Size = New System.Drawing.Size(90, 26)
        Me.TabOneButton4.TabIndex = 2
        Me.TabOneButton4.Name = "TabOneButton4"
        '
        'TabOneCheckBox3
        '
        Me.TabOneCheckBox3.Location = New System.Drawing.Point(196, 38)
        Me.TabOneCheckBox3.Size = New System.Drawing.Size(180, 22)
        Me.TabOneCheckBox3.TabIndex = 3
        Me.TabOneCheckBox3.Name = "TabOneCheckBox3"
        '
        'TabOnePanel4
        '
        Me.TabOnePanel4.Controls.Add(Me.TabOneButton5)
        Me.TabOnePanel4.Controls.Add(Me.TabOneComboBox3)
        Me.TabOnePanel4.Controls.Add(Me.TabOneButton6)
        Me.TabOnePanel4.Controls.Add(Me.TabOneCheckBox4)
        Me.TabOnePanel4.Location = New System.Drawing.Point(8, 194)
        Me.TabOnePanel4.Size = New System.Drawing.Size(376, 78)
        Me.TabOnePanel4.TabIndex = 7
        Me.TabOnePanel4.Name = "TabOnePanel4"
        '
        'TabOneButton5
        '
        Me.TabOneButton5.Location = New System.Drawing.Point(8, 6)
        Me.TabOneButton5.Size = New System.Drawing.Size(90, 26)
        Me.TabOneButton5.TabIndex = 0
        Me.TabOneButton5.Name = "TabOneButton5"
        '
        'TabOneComboBox3
        '
        Me.TabOneComboBox3.Location = New System.Drawing.Point(196, 6)
        Me.TabOneComboBox3.Size = New System.Drawing.Size(180, 22)
        Me.TabOneComboBox3.TabIndex = 1
        Me.TabOneComboBox3.Name = "TabOneComboBox3"
        '
        'TabOneButton6
        '
        Me.TabOneButton6.Location = New System.Drawing.Point(8, 38)
        Me.TabOneButton6.Size = New System.Drawing.Size(90, 26)
        Me.TabOneButton6.TabIndex = 2
        Me.TabOneButton6.Name = "TabOneButton6"
        '
        'TabOneCheckBox4
        '
        Me.TabOneCheckBox4.Location = New System.Drawing.Point(196, 38)
        Me.TabOneCheckBox4.Size = New System.Drawing.Size(180, 22)
        Me.TabOneCheckBox4.TabIndex = 3
        Me.TabOneCheckBox4.Name = "TabOneCheckBox4"
        '
        'TabOnePanel5
        '
        Me.TabOnePanel5.Controls.Add(Me.TabOneButton7)
        Me.TabOnePanel5.Controls.Add(Me.TabOneComboBox4)
        Me.TabOnePanel5.Controls.Add(Me.TabOneButton8)
        Me.TabOnePanel5.Location = New System.Drawing.Point(8, 278)
        Me.TabOnePanel5.Size = New System.Drawing.Size(376, 78)
        Me.TabOnePanel5.TabIndex = 8
        Me.TabOnePanel5.Name = "TabOnePanel5"
        '
        'TabOneButton7
        '
        Me.TabOneButton7.Location = New System.Drawing.Point(8, 6)
        Me.TabOneButton7.Size = New System.Drawing.Size(90, 26)
        Me.TabOneButton7.TabIndex = 0
        Me.TabOneButton7.Name = "TabOneButton7"
        '
        'TabOneComboBox4
        '
        Me.TabOneComboBox4.Location = New System.Drawing.Point(196, 6)
        Me.TabOneComboBox4.Size = New System.Drawing.Size(180, 22)
        Me.TabOneComboBox4.TabIndex = 1
        Me.TabOneComboBox4.Name = "TabOneComboBox4"
        '
        'TabOneButton8
        '
        Me.TabOneButton8.Location = New System.Drawing.Point(8, 38)
        Me.TabOneButton8.Size = New System.Drawing.Size(90, 26)
        Me.TabOneButton8.TabIndex = 2
        Me.TabOneButton8.Name = "TabOneButton8"
        '
        'TabOnePanel6
        '
        Me.TabOnePanel6.Controls.Add(Me.TabOneHeadingUnderline2)
        Me.TabOnePanel6.Location = New System.Drawing.Point(8, 362)
        Me.TabOnePanel6.Size = New System.Drawing.Size(376, 40)
        Me.TabOnePanel6.TabIndex = 9
        Me.TabOnePanel6.Name = "TabOnePanel6"
        '
        'TabOneHeadingUnderline2
        '
        Me.TabOneHeadingUnderline2.Location = New System.Drawing.Point(8, 6)
        Me.TabOneHeadingUnderline2.Size = New System.Drawing.Size(364, 8)
        Me.TabOneHeadingUnderline2.TabIndex = 0
        Me.TabOneHeadingUnderline2.Name = "TabOneHeadingUnderline2"
        '
        'TabOnePanel7
        '
        Me.TabOnePanel7.Controls.Add(Me.TabOneButton9)
        Me.TabOnePanel7.Controls.Add(Me.TabOneComboBox5)
        Me.TabOnePanel7.Controls.Add(Me.TabOneButton10)
        Me.TabOnePanel7.Controls.Add(Me.TabOneCheckBox5)
        Me.TabOnePanel7.Controls.Add(Me.TabOneCheckBox6)
        Me.TabOnePanel7.Controls.Add(Me.TabOneCheckBox7)
        Me.TabOnePanel7.Controls.Add(Me.TabOneCheckBox8)
        Me.TabOnePanel7.Location = New System.Drawing.Point(8, 408)
        Me.TabOnePanel7.Size = New System.Drawing.Size(376, 134)
        Me.TabOnePanel7.TabIndex = 10
        Me.TabOnePanel7.Name = "TabOnePanel7"
        '
        'TabOneButton9
        '
        Me.TabOneButton9.Location = New System.Drawing.Point(8, 6)
        Me.TabOneButton9.Size = New System.Drawing.Size(90, 26)
        Me.TabOneButton9.TabIndex = 0
        Me.TabOneButton9.Name = "TabOneButton9"
        '
        'TabOneComboBox5
        '
        Me.TabOneComboBox5.Location = New System.Drawing.Point(196, 6)
        Me.TabOneComboBox5.Size = New System.Drawing.Size(180, 22)
        Me.TabOneComboBox5.TabIndex = 1
        Me.TabOneComboBox5.Name = "TabOneComboBox5"
        '
        'TabOneButton10
        '
        Me.TabOneButton10.Location = New System.Drawing.Point(8, 38)
        Me.TabOneButton10.Size = New System.Drawing.Size(90, 26)
        Me.TabOneButton10.TabIndex = 2
        Me.TabOneButton10.Name = "TabOneButton10"
        '
        'TabOneCheckBox5
        '
        Me.TabOneCheckBox5.Location = New System.Drawing.Point(196, 38)
        Me.TabOneCheckBox5.Size = New System.Drawing.Size(180, 22)
        Me.TabOneCheckBox5.TabIndex = 3
        Me.TabOneCheckBox5.Name = "TabOneCheckBox5"
        '
        'TabOneCheckBox6
        '
        Me.TabOneCheckBox6.Location = New System.Drawing.Point(8, 70)
        Me.TabOneCheckBox6.Size = New System.Drawing.Size(180, 22)
        Me.TabOneCheckBox6.TabIndex = 4
        Me.TabOneCheckBox6.Name = "TabOneCheckBox6"
        '
        'TabOneCheckBox7
        '
        Me.TabOneCheckBox7.Location = New System.Drawing.Point(196, 70)
        Me.TabOneCheckBox7.Size = New System.Drawing.Size(180, 22)
        Me.TabOneCheckBox7.TabIndex = 5
        Me.TabOneCheckBox7.Name = "TabOneCheckBox7"
        '
        'TabOneCheckBox8
        '
        Me.TabOneCheckBox8.Location = New System.Drawing.Point(8, 98)
        Me.TabOneCheckBox8.Size = New System.Drawing.Size(180, 22)
        Me.TabOneCheckBox8.TabIndex = 6
        Me.TabOneCheckBox8.Name = "TabOneCheckBox8"
        '
        'TabOnePanel8
        '
        Me.TabOnePanel8.Controls.Add(Me.TabOneButton11)
        Me.TabOnePanel8.Controls.Add(Me.TabOneComboBox6)
        Me.TabOnePanel8.Controls.Add(Me.TabOneButton12)
        Me.TabOnePanel8.Location = New System.Drawing.Point(8, 548)
        Me.TabOnePanel8.Size = New System.Drawing.Size(376, 78)
        Me.TabOnePanel8.TabIndex = 11
        Me.TabOnePanel8.Name = "TabOnePanel8"
        '
        'TabOneButton11
        '
        Me.TabOneButton11.Location = New System.Drawing.Point(8, 6)
        Me.TabOneButton11.Size = New System.Drawing.Size(90, 26)
        Me.TabOneButton11.TabIndex = 0
        Me.TabOneButton11.Name = "TabOneButton11"
        '
        'TabOneComboBox6
        '
        Me.TabOneComboBox6.Location = New System.Drawing.Point(196, 6)
        Me.TabOneComboBox6.Size = New System.Drawing.Size(180, 22)
        Me.TabOneComboBox6.TabIndex = 1
        Me.TabOneComboBox6.Name = "TabOneComboBox6"
        '
        'TabOneButton12
        '
        Me.TabOneButton12.Location = New System.Drawing.Point(8, 38)
        Me.TabOneButton12.Size = New System.Drawing.Size(90, 26)
        Me.TabOneButton12.TabIndex = 2
        Me.TabOneButton12.Name = "TabOneButton12"
        '
        'TabOnePanel9
        '
        Me.TabOnePanel9.Controls.Add(Me.TabOneButton13)
        Me.TabOnePanel9.Controls.Add(Me.TabOneComboBox7)
        Me.TabOnePanel9.Controls.Add(Me.TabOneButton14)
        Me.TabOnePanel9.Location = New System.Drawing.Point(8, 8)
        Me.TabOnePanel9.Size = New System.Drawing.Size(376, 78)
        Me.TabOnePanel9.TabIndex = 0
        Me.TabOnePanel9.Name = "TabOnePanel9"
        '
        'TabOneButton13
        '
        Me.TabOneButton13.Location = New System.Drawing.Point(8, 6)
        Me.TabOneButton13.Size = New System.Drawing.Size(90, 26)
        Me.TabOneButton13.TabIndex = 0
        Me.TabOneButton13.Name = "TabOneButton13"
        '
        'TabOneComboBox7
        '
        Me.TabOneComboBox7.Location = New System.Drawing.Point(196, 6)
        Me.TabOneComboBox7.Size = New System.Drawing.Size(180, 22)
        Me.TabOneComboBox7.TabIndex = 1
        Me.TabOneComboBox7.Name = "TabOneComboBox7"
        '
        'TabOneButton14
        '
        Me.TabOneButton14.Location = New System.Drawing.Point(8, 38)
        Me.TabOneButton14.Size = New System.Drawing.Size(90, 26)
        Me.TabOneButton14.TabIndex = 2
        Me.TabOneButton14.Name = "TabOneButton14"
        '
        'TabOnePanel10
        '
        Me.TabOnePanel10.Controls.Add(Me.TabOneButton15)
        Me.TabOnePanel10.Controls.Add(Me.TabOneComboBox8)
        Me.TabOnePanel10.Controls.Add(Me.TabOneButton16)
        Me.TabOnePanel10.Location = New System.Drawing.Point(8, 92)
        Me.TabOnePanel10.Size = New System.Drawing.Size(376, 78)
        Me.TabOnePanel10.TabIndex = 1
        Me.TabOnePanel10.Name = "TabOnePanel10"
        '
        'TabOneButton15
        '
        Me.TabOneButton15.Location = New System.Drawing.Point(8, 6)
        Me.TabOneButton15.Size = New System.Drawing.Size(90, 26)
        Me.TabOneButton15.TabIndex = 0
        Me.TabOneButton15.Name = "TabOneButton15"
        '
        'TabOneComboBox8
        '
        Me.TabOneComboBox8.Location = New System.Drawing.Point(196, 6)
        Me.TabOneComboBox8.Size = New System.Drawing.Size(180, 22)
        Me.TabOneComboBox8.TabIndex = 1
        Me.TabOneComboBox8.Name = "TabOneComboBox8"
        '
        'TabOneButton16
        '
        Me.TabOneButton16.Location = New System.Drawing.Point(8, 38)
        Me.TabOneButton16.Size = New System.Drawing.Size(90, 26)
        Me.TabOneButton16.TabIndex = 2
        Me.TabOneButton16.Name = "TabOneButton16"
        '
        'TabPageTwo
        '
        Me.TabPageTwo.Controls.Add(Me.TabOnePanel9)
        Me.TabPageTwo.Controls.Add(Me.TabOnePanel10)
        Me.TabPageTwo.Controls.Add(Me.TabTwoLabelPanel)
        Me.TabPageTwo.Controls.Add(Me.TabTwoPanel2)
        Me.TabPageTwo.Controls.Add(Me.TabTwoPanel3)
        Me.TabPageTwo.Controls.Add(Me.Panel1)
        Me.TabPageTwo.Controls.Add(Me.Panel2)
        Me.TabPageTwo.Controls.Add(Me.Panel3)
        Me.TabPageTwo.Controls.Add(Me.Panel4)
        Me.TabPageTwo.AutoScroll = True
        Me.TabPageTwo.BackColor = System.Drawing.Color.White
        Me.TabPageTwo.UseVisualStyleBackColor = False
        Me.TabPageTwo.Name = "TabPageTwo"
        '
        'TabTwoLabelPanel
        '
        Me.TabTwoLabelPanel.Controls.Add(Me.TabTwoPanel1)
        Me.TabTwoLabelPanel.Location = New System.Drawing.Point(8, 176)
        Me.TabTwoLabelPanel.Size = New System.Drawing.Size(376, 88)
        Me.TabTwoLabelPanel.TabIndex = 2
        Me.TabTwoLabelPanel.Name = "TabTwoLabelPanel"
        '
        'TabTwoPanel1
        '
        Me.TabTwoPanel1.Controls.Add(Me.TabTwoButton1)
        Me.TabTwoPanel1.Controls.Add(Me.TabTwoHeadingUnderline)
        Me.TabTwoPanel1.Controls.Add(Me.TabTwoCheckBox1)
        Me.TabTwoPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabTwoPanel1.TabIndex = 0
        Me.TabTwoPanel1.Name = "TabTwoPanel1"
        '
        'TabTwoButton1
        '
        Me.TabTwoButton1.Location = New System.Drawing.Point(8, 6)
        Me.TabTwoButton1.Size = New System.Drawing.Size(90, 26)
        Me.TabTwoButton1.TabIndex = 0
        Me.TabTwoButton1.Name = "TabTwoButton1"
        '
        'TabTwoHeadingUnderline
        '
        Me.TabTwoHeadingUnderline.Location = New System.Drawing.Point(8, 38)
        Me.TabTwoHeadingUnderline.Size = New System.Drawing.Size(364, 8)
        Me.TabTwoHeadingUnderline.TabIndex = 1
        Me.TabTwoHeadingUnderline.Name = "TabTwoHeadingUnderline"
        '
        'TabTwoCheckBox1
        '
        Me.TabTwoCheckBox1.Location = New System.Drawing.Point(8, 52)
        Me.TabTwoCheckBox1.Size = New System.Drawing.Size(180, 22)
        Me.TabTwoCheckBox1.TabIndex = 2
        Me.TabTwoCheckBox1.Name = "TabTwoCheckBox1"
        '
        'TabTwoPanel2
        '
        Me.TabTwoPanel2.Controls.Add(Me.TabTwoButton2)
        Me.TabTwoPanel2.Controls.Add(Me.TabTwoCheckBox2)
        Me.TabTwoPanel2.Location = New System.Drawing.Point(8, 270)
        Me.TabTwoPanel2.Size = New System.Drawing.Size(376, 46)
        Me.TabTwoPanel2.TabIndex = 3
        Me.TabTwoPanel2.Name = "TabTwoPanel2"
        '
        'TabTwoButton2
        '
        Me.TabTwoButton2.Location = New System.Drawing.Point(8, 6)
        Me.TabTwoButton2.Size = New System.Drawing.Size(90, 26)
        Me.TabTwoButton2.TabIndex = 0
        Me.TabTwoButton2.Name = "TabTwoButton2"
        '
        'TabTwoCheckBox2
        '
        Me.TabTwoCheckBox2.Location = New System.Drawing.Point(196, 6)
        Me.TabTwoCheckBox2.Size = New System.Drawing.Size(180, 22)
        Me.TabTwoCheckBox2.TabIndex = 1
        Me.TabTwoCheckBox2.Name = "TabTwoCheckBox2"
        '
        'TabTwoPanel3
        '
        Me.TabTwoPanel3.Controls.Add(Me.TabTwoButton3)
        Me.TabTwoPanel3.Location = New System.Drawing.Point(8, 322)
        Me.TabTwoPanel3.Size = New System.Drawing.Size(376, 46)
        Me.TabTwoPanel3.TabIndex = 4
        Me.TabTwoPanel3.Name = "TabTwoPanel3"
        '
        'TabTwoButton3
        '
        Me.TabTwoButton3.Location = New System.Drawing.Point(8, 6)
        Me.TabTwoButton3.Size = New System.Drawing.Size(90, 26)
        Me.TabTwoButton3.TabIndex = 0
        Me.TabTwoButton3.Name = "TabTwoButton3"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Heading1)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Controls.Add(Me.CheckBox2)
        Me.Panel1.Location = New System.Drawing.Point(8, 374)
        Me.Panel1.Size = New System.Drawing.Size(376, 88)
        Me.Panel1.TabIndex = 5
        Me.Panel1.Name = "Panel1"
        '
        'Heading1
        '
        Me.Heading1.Location = New System.Drawing.Point(8, 6)
        Me.Heading1.Size = New System.Drawing.Size(364, 8)
        Me.Heading1.TabIndex = 0
        Me.Heading1.Name = "Heading1"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(8, 20)
        Me.Button1.Size = New System.Drawing.Size(90, 26)
        Me.Button1.TabIndex = 1
        Me.Button1.Name = "Button1"
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(196, 20)
        Me.CheckBox1.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox1.TabIndex = 2
        Me.CheckBox1.Name = "CheckBox1"
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(8, 52)
        Me.CheckBox2.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox2.TabIndex = 3
        Me.CheckBox2.Name = "CheckBox2"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ComboBox1)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Location = New System.Drawing.Point(8, 468)
        Me.Panel2.Size = New System.Drawing.Size(376, 78)
        Me.Panel2.TabIndex = 6
        Me.Panel2.Name = "Panel2"
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(8, 6)
        Me.ComboBox1.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox1.TabIndex = 0
        Me.ComboBox1.Name = "ComboBox1"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(196, 6)
        Me.Button2.Size = New System.Drawing.Size(90, 26)
        Me.Button2.TabIndex = 1
        Me.Button2.Name = "Button2"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(8, 38)
        Me.Button3.Size = New System.Drawing.Size(90, 26)
        Me.Button3.TabIndex = 2
        Me.Button3.Name = "Button3"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(196, 38)
        Me.Label1.Size = New System.Drawing.Size(180, 20)
        Me.Label1.TabIndex = 3
        Me.Label1.Name = "Label1"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Button4)
        Me.Panel3.Controls.Add(Me.CheckBox3)
        Me.Panel3.Location = New System.Drawing.Point(8, 552)
        Me.Panel3.Size = New System.Drawing.Size(376, 46)
        Me.Panel3.TabIndex = 7
        Me.Panel3.Name = "Panel3"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(8, 6)
        Me.Button4.Size = New System.Drawing.Size(90, 26)
        Me.Button4.TabIndex = 0
        Me.Button4.Name = "Button4"
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(196, 6)
        Me.CheckBox3.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox3.TabIndex = 1
        Me.CheckBox3.Name = "CheckBox3"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.Button5)
        Me.Panel4.Location = New System.Drawing.Point(8, 604)
        Me.Panel4.Size = New System.Drawing.Size(376, 46)
        Me.Panel4.TabIndex = 8
        Me.Panel4.Name = "Panel4"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 6)
        Me.Label2.Size = New System.Drawing.Size(180, 20)
        Me.Label2.TabIndex = 0
        Me.Label2.Name = "Label2"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(196, 6)
        Me.Button5.Size = New System.Drawing.Size(90, 26)
        Me.Button5.TabIndex = 1
        Me.Button5.Name = "Button5"
        '
        'ComboBox2
        '
        Me.ComboBox2.Location = New System.Drawing.Point(8, 8)
        Me.ComboBox2.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox2.TabIndex = 0
        Me.ComboBox2.Name = "ComboBox2"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(196, 8)
        Me.Button6.Size = New System.Drawing.Size(90, 26)
        Me.Button6.TabIndex = 1
        Me.Button6.Name = "Button6"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Button7)
        Me.Panel5.Controls.Add(Me.CheckBox4)
        Me.Panel5.Location = New System.Drawing.Point(8, 40)
        Me.Panel5.Size = New System.Drawing.Size(376, 46)
        Me.Panel5.TabIndex = 2
        Me.Panel5.Name = "Panel5"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(8, 6)
        Me.Button7.Size = New System.Drawing.Size(90, 26)
        Me.Button7.TabIndex = 0
        Me.Button7.Name = "Button7"
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(196, 6)
        Me.CheckBox4.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox4.TabIndex = 1
        Me.CheckBox4.Name = "CheckBox4"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.ComboBox3)
        Me.Panel6.Controls.Add(Me.ComboBox4)
        Me.Panel6.Controls.Add(Me.Label3)
        Me.Panel6.Controls.Add(Me.Label4)
        Me.Panel6.Controls.Add(Me.Label5)
        Me.Panel6.Controls.Add(Me.Heading2)
        Me.Panel6.Location = New System.Drawing.Point(8, 92)
        Me.Panel6.Size = New System.Drawing.Size(376, 108)
        Me.Panel6.TabIndex = 3
        Me.Panel6.Name = "Panel6"
        '
        'ComboBox3
        '
        Me.ComboBox3.Location = New System.Drawing.Point(8, 6)
        Me.ComboBox3.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox3.TabIndex = 0
        Me.ComboBox3.Name = "ComboBox3"
        '
        'ComboBox4
        '
        Me.ComboBox4.Location = New System.Drawing.Point(196, 6)
        Me.ComboBox4.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox4.TabIndex = 1
        Me.ComboBox4.Name = "ComboBox4"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 34)
        Me.Label3.Size = New System.Drawing.Size(180, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(196, 34)
        Me.Label4.Size = New System.Drawing.Size(180, 20)
        Me.Label4.TabIndex = 3
        Me.Label4.Name = "Label4"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 60)
        Me.Label5.Size = New System.Drawing.Size(180, 20)
        Me.Label5.TabIndex = 4
        Me.Label5.Name = "Label5"
        '
        'Heading2
        '
        Me.Heading2.Location = New System.Drawing.Point(8, 86)
        Me.Heading2.Size = New System.Drawing.Size(364, 8)
        Me.Heading2.TabIndex = 5
        Me.Heading2.Name = "Heading2"
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.SplitButton1)
        Me.Panel7.Controls.Add(Me.Label6)
        Me.Panel7.Controls.Add(Me.ComboBox5)
        Me.Panel7.Location = New System.Drawing.Point(8, 206)
        Me.Panel7.Size = New System.Drawing.Size(376, 74)
        Me.Panel7.TabIndex = 4
        Me.Panel7.Name = "Panel7"
        '
        'SplitButton1
        '
        Me.SplitButton1.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton1.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton1.TabIndex = 0
        Me.SplitButton1.Name = "SplitButton1"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(196, 6)
        Me.Label6.Size = New System.Drawing.Size(180, 20)
        Me.Label6.TabIndex = 1
        Me.Label6.Name = "Label6"
        '
        'ComboBox5
        '
        Me.ComboBox5.Location = New System.Drawing.Point(8, 38)
        Me.ComboBox5.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox5.TabIndex = 2
        Me.ComboBox5.Name = "ComboBox5"
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.ComboBox6)
        Me.Panel8.Controls.Add(Me.Label7)
        Me.Panel8.Controls.Add(Me.SplitButton2)
        Me.Panel8.Controls.Add(Me.CheckBox5)
        Me.Panel8.Controls.Add(Me.CheckBox6)
        Me.Panel8.Location = New System.Drawing.Point(8, 286)
        Me.Panel8.Size = New System.Drawing.Size(376, 102)
        Me.Panel8.TabIndex = 5
        Me.Panel8.Name = "Panel8"
        '
        'ComboBox6
        '
        Me.ComboBox6.Location = New System.Drawing.Point(8, 6)
        Me.ComboBox6.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox6.TabIndex = 0
        Me.ComboBox6.Name = "ComboBox6"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(196, 6)
        Me.Label7.Size = New System.Drawing.Size(180, 20)
        Me.Label7.TabIndex = 1
        Me.Label7.Name = "Label7"
        '
        'SplitButton2
        '
        Me.SplitButton2.Location = New System.Drawing.Point(8, 34)
        Me.SplitButton2.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton2.TabIndex = 2
        Me.SplitButton2.Name = "SplitButton2"
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(196, 34)
        Me.CheckBox5.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox5.TabIndex = 3
        Me.CheckBox5.Name = "CheckBox5"
        '
        'CheckBox6
        '
        Me.CheckBox6.Location = New System.Drawing.Point(8, 66)
        Me.CheckBox6.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox6.TabIndex = 4
        Me.CheckBox6.Name = "CheckBox6"
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.Panel10)
        Me.Panel9.Location = New System.Drawing.Point(8, 394)
        Me.Panel9.Size = New System.Drawing.Size(376, 92)
        Me.Panel9.TabIndex = 6
        Me.Panel9.Name = "Panel9"
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.Button8)
        Me.Panel10.Controls.Add(Me.ComboBox7)
        Me.Panel10.Controls.Add(Me.Button9)
        Me.Panel10.Controls.Add(Me.Heading3)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel10.TabIndex = 0
        Me.Panel10.Name = "Panel10"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(8, 6)
        Me.Button8.Size = New System.Drawing.Size(90, 26)
        Me.Button8.TabIndex = 0
        Me.Button8.Name = "Button8"
        '
        'ComboBox7
        '
        Me.ComboBox7.Location = New System.Drawing.Point(196, 6)
        Me.ComboBox7.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox7.TabIndex = 1
        Me.ComboBox7.Name = "ComboBox7"
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(8, 38)
        Me.Button9.Size = New System.Drawing.Size(90, 26)
        Me.Button9.TabIndex = 2
        Me.Button9.Name = "Button9"
        '
        'Heading3
        '
        Me.Heading3.Location = New System.Drawing.Point(8, 70)
        Me.Heading3.Size = New System.Drawing.Size(364, 8)
        Me.Heading3.TabIndex = 3
        Me.Heading3.Name = "Heading3"
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.Button10)
        Me.Panel11.Controls.Add(Me.ComboBox8)
        Me.Panel11.Controls.Add(Me.Button11)
        Me.Panel11.Controls.Add(Me.CheckBox7)
        Me.Panel11.Controls.Add(Me.CheckBox8)
        Me.Panel11.Location = New System.Drawing.Point(8, 492)
        Me.Panel11.Size = New System.Drawing.Size(376, 106)
        Me.Panel11.TabIndex = 7
        Me.Panel11.Name = "Panel11"
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(8, 6)
        Me.Button10.Size = New System.Drawing.Size(90, 26)
        Me.Button10.TabIndex = 0
        Me.Button10.Name = "Button10"
        '
        'ComboBox8
        '
        Me.ComboBox8.Location = New System.Drawing.Point(196, 6)
        Me.ComboBox8.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox8.TabIndex = 1
        Me.ComboBox8.Name = "ComboBox8"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(8, 38)
        Me.Button11.Size = New System.Drawing.Size(90, 26)
        Me.Button11.TabIndex = 2
        Me.Button11.Name = "Button11"
        '
        'CheckBox7
        '
        Me.CheckBox7.Location = New System.Drawing.Point(196, 38)
        Me.CheckBox7.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox7.TabIndex = 3
        Me.CheckBox7.Name = "CheckBox7"
        '
        'CheckBox8
        '
        Me.CheckBox8.Location = New System.Drawing.Point(8, 70)
        Me.CheckBox8.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox8.TabIndex = 4
        Me.CheckBox8.Name = "CheckBox8"
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.ComboBox9)
        Me.Panel12.Controls.Add(Me.Button12)
        Me.Panel12.Controls.Add(Me.ComboBox10)
        Me.Panel12.Controls.Add(Me.Heading4)
        Me.Panel12.Controls.Add(Me.Label8)
        Me.Panel12.Controls.Add(Me.Label9)
        Me.Panel12.Controls.Add(Me.Label10)
        Me.Panel12.Location = New System.Drawing.Point(8, 8)
        Me.Panel12.Size = New System.Drawing.Size(376, 140)
        Me.Panel12.TabIndex = 0
        Me.Panel12.Name = "Panel12"
        '
        'ComboBox9
        '
        Me.ComboBox9.Location = New System.Drawing.Point(8, 6)
        Me.ComboBox9.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox9.TabIndex = 0
        Me.ComboBox9.Name = "ComboBox9"
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(196, 6)
        Me.Button12.Size = New System.Drawing.Size(90, 26)
        Me.Button12.TabIndex = 1
        Me.Button12.Name = "Button12"
        '
        'ComboBox10
        '
        Me.ComboBox10.Location = New System.Drawing.Point(8, 38)
        Me.ComboBox10.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox10.TabIndex = 2
        Me.ComboBox10.Name = "ComboBox10"
        '
        'Heading4
        '
        Me.Heading4.Location = New System.Drawing.Point(8, 66)
        Me.Heading4.Size = New System.Drawing.Size(364, 8)
        Me.Heading4.TabIndex = 3
        Me.Heading4.Name = "Heading4"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 80)
        Me.Label8.Size = New System.Drawing.Size(180, 20)
        Me.Label8.TabIndex = 4
        Me.Label8.Name = "Label8"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(196, 80)
        Me.Label9.Size = New System.Drawing.Size(180, 20)
        Me.Label9.TabIndex = 5
        Me.Label9.Name = "Label9"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 106)
        Me.Label10.Size = New System.Drawing.Size(180, 20)
        Me.Label10.TabIndex = 6
        Me.Label10.Name = "Label10"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ComboBox2)
        Me.TabPage1.Controls.Add(Me.Button6)
        Me.TabPage1.Controls.Add(Me.Panel5)
        Me.TabPage1.Controls.Add(Me.Panel6)
        Me.TabPage1.Controls.Add(Me.Panel7)
        Me.TabPage1.Controls.Add(Me.Panel8)
        Me.TabPage1.Controls.Add(Me.Panel9)
        Me.TabPage1.Controls.Add(Me.Panel11)
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.UseVisualStyleBackColor = False
        Me.TabPage1.Name = "TabPage1"
        '
        'PanelLabelTop1
        '
        Me.PanelLabelTop1.Controls.Add(Me.Panel13)
        Me.PanelLabelTop1.Location = New System.Drawing.Point(8, 154)
        Me.PanelLabelTop1.Size = New System.Drawing.Size(376, 88)
        Me.PanelLabelTop1.TabIndex = 1
        Me.PanelLabelTop1.Name = "PanelLabelTop1"
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.Panel14)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel13.TabIndex = 0
        Me.Panel13.Name = "Panel13"
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.Button13)
        Me.Panel14.Controls.Add(Me.Button14)
        Me.Panel14.Controls.Add(Me.Heading5)
        Me.Panel14.Controls.Add(Me.CheckBox9)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel14.TabIndex = 0
        Me.Panel14.Name = "Panel14"
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(8, 6)
        Me.Button13.Size = New System.Drawing.Size(90, 26)
        Me.Button13.TabIndex = 0
        Me.Button13.Name = "Button13"
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(196, 6)
        Me.Button14.Size = New System.Drawing.Size(90, 26)
        Me.Button14.TabIndex = 1
        Me.Button14.Name = "Button14"
        '
        'Heading5
        '
        Me.Heading5.Location = New System.Drawing.Point(8, 38)
        Me.Heading5.Size = New System.Drawing.Size(364, 8)
        Me.Heading5.TabIndex = 2
        Me.Heading5.Name = "Heading5"
        '
        'CheckBox9
        '
        Me.CheckBox9.Location = New System.Drawing.Point(8, 52)
        Me.CheckBox9.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox9.TabIndex = 3
        Me.CheckBox9.Name = "CheckBox9"
        '
        'Panel15
        '
        Me.Panel15.Controls.Add(Me.Button15)
        Me.Panel15.Controls.Add(Me.CheckBox10)
        Me.Panel15.Location = New System.Drawing.Point(8, 248)
        Me.Panel15.Size = New System.Drawing.Size(376, 46)
        Me.Panel15.TabIndex = 2
        Me.Panel15.Name = "Panel15"
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(8, 6)
        Me.Button15.Size = New System.Drawing.Size(90, 26)
        Me.Button15.TabIndex = 0
        Me.Button15.Name = "Button15"
        '
        'CheckBox10
        '
        Me.CheckBox10.Location = New System.Drawing.Point(196, 6)
        Me.CheckBox10.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox10.TabIndex = 1
        Me.CheckBox10.Name = "CheckBox10"
        '
        'Panel16
        '
        Me.Panel16.Controls.Add(Me.Button16)
        Me.Panel16.Location = New System.Drawing.Point(8, 300)
        Me.Panel16.Size = New System.Drawing.Size(376, 46)
        Me.Panel16.TabIndex = 3
        Me.Panel16.Name = "Panel16"
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(8, 6)
        Me.Button16.Size = New System.Drawing.Size(90, 26)
        Me.Button16.TabIndex = 0
        Me.Button16.Name = "Button16"
        '
        'Panel17
        '
        Me.Panel17.Controls.Add(Me.Button17)
        Me.Panel17.Controls.Add(Me.Label11)
        Me.Panel17.Controls.Add(Me.ComboBox11)
        Me.Panel17.Controls.Add(Me.Button18)
        Me.Panel17.Controls.Add(Me.CheckBox11)
        Me.Panel17.Controls.Add(Me.CheckBox12)
        Me.Panel17.Location = New System.Drawing.Point(8, 352)
        Me.Panel17.Size = New System.Drawing.Size(376, 106)
        Me.Panel17.TabIndex = 4
        Me.Panel17.Name = "Panel17"
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(8, 6)
        Me.Button17.Size = New System.Drawing.Size(90, 26)
        Me.Button17.TabIndex = 0
        Me.Button17.Name = "Button17"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(196, 6)
        Me.Label11.Size = New System.Drawing.Size(180, 20)
        Me.Label11.TabIndex = 1
        Me.Label11.Name = "Label11"
        '
        'ComboBox11
        '
        Me.ComboBox11.Location = New System.Drawing.Point(8, 38)
        Me.ComboBox11.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox11.TabIndex = 2
        Me.ComboBox11.Name = "ComboBox11"
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(196, 38)
        Me.Button18.Size = New System.Drawing.Size(90, 26)
        Me.Button18.TabIndex = 3
        Me.Button18.Name = "Button18"
        '
        'CheckBox11
        '
        Me.CheckBox11.Location = New System.Drawing.Point(8, 70)
        Me.CheckBox11.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox11.TabIndex = 4
        Me.CheckBox11.Name = "CheckBox11"
        '
        'CheckBox12
        '
        Me.CheckBox12.Location = New System.Drawing.Point(196, 70)
        Me.CheckBox12.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox12.TabIndex = 5
        Me.CheckBox12.Name = "CheckBox12"
        '
        'Panel18
        '
        Me.Panel18.Controls.Add(Me.Button19)
        Me.Panel18.Location = New System.Drawing.Point(8, 464)
        Me.Panel18.Size = New System.Drawing.Size(376, 46)
        Me.Panel18.TabIndex = 5
        Me.Panel18.Name = "Panel18"
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(8, 6)
        Me.Button19.Size = New System.Drawing.Size(90, 26)
        Me.Button19.TabIndex = 0
        Me.Button19.Name = "Button19"
        '
        'Panel19
        '
        Me.Panel19.Controls.Add(Me.HistogramCheckBox1)
        Me.Panel19.Location = New System.Drawing.Point(8, 516)
        Me.Panel19.Size = New System.Drawing.Size(376, 42)
        Me.Panel19.TabIndex = 6
        Me.Panel19.Name = "Panel19"
        '
        'HistogramCheckBox1
        '
        Me.HistogramCheckBox1.Location = New System.Drawing.Point(8, 6)
        Me.HistogramCheckBox1.Size = New System.Drawing.Size(180, 22)
        Me.HistogramCheckBox1.TabIndex = 0
        Me.HistogramCheckBox1.Name = "HistogramCheckBox1"
        '
        'HistogramPanel2
        '
        Me.HistogramPanel2.Controls.Add(Me.HistogramSplitButton3)
        Me.HistogramPanel2.Controls.Add(Me.HistogramHeadingUnderline4)
        Me.HistogramPanel2.Location = New System.Drawing.Point(8, 564)
        Me.HistogramPanel2.Size = New System.Drawing.Size(376, 60)
        Me.HistogramPanel2.TabIndex = 7
        Me.HistogramPanel2.Name = "HistogramPanel2"
        '
        'HistogramSplitButton3
        '
        Me.HistogramSplitButton3.Location = New System.Drawing.Point(8, 6)
        Me.HistogramSplitButton3.Size = New System.Drawing.Size(90, 26)
        Me.HistogramSplitButton3.TabIndex = 0
        Me.HistogramSplitButton3.Name = "HistogramSplitButton3"
        '
        'HistogramHeadingUnderline4
        '
        Me.HistogramHeadingUnderline4.Location = New System.Drawing.Point(8, 38)
        Me.HistogramHeadingUnderline4.Size = New System.Drawing.Size(364, 8)
        Me.HistogramHeadingUnderline4.TabIndex = 1
        Me.HistogramHeadingUnderline4.Name = "HistogramHeadingUnderline4"
        '
        'HistogramPanel5
        '
        Me.HistogramPanel5.Controls.Add(Me.HistogramSpinBox6)
        Me.HistogramPanel5.Controls.Add(Me.HistogramSpinBox7)
        Me.HistogramPanel5.Controls.Add(Me.HistogramHeadingUnderline8)
        Me.HistogramPanel5.Controls.Add(Me.HistogramLabel9)
        Me.HistogramPanel5.Controls.Add(Me.HistogramLabel10)
        Me.HistogramPanel5.Controls.Add(Me.HistogramLabel11)
        Me.HistogramPanel5.Location = New System.Drawing.Point(8, 8)
        Me.HistogramPanel5.Size = New System.Drawing.Size(376, 108)
        Me.HistogramPanel5.TabIndex = 0
        Me.HistogramPanel5.Name = "HistogramPanel5"
        '
        'HistogramSpinBox6
        '
        Me.HistogramSpinBox6.Location = New System.Drawing.Point(8, 6)
        Me.HistogramSpinBox6.Size = New System.Drawing.Size(80, 22)
        Me.HistogramSpinBox6.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.HistogramSpinBox6.TabIndex = 0
        Me.HistogramSpinBox6.Name = "HistogramSpinBox6"
        '
        'HistogramSpinBox7
        '
        Me.HistogramSpinBox7.Location = New System.Drawing.Point(196, 6)
        Me.HistogramSpinBox7.Size = New System.Drawing.Size(80, 22)
        Me.HistogramSpinBox7.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.HistogramSpinBox7.TabIndex = 1
        Me.HistogramSpinBox7.Name = "HistogramSpinBox7"
        '
        'HistogramHeadingUnderline8
        '
        Me.HistogramHeadingUnderline8.Location = New System.Drawing.Point(8, 34)
        Me.HistogramHeadingUnderline8.Size = New System.Drawing.Size(364, 8)
        Me.HistogramHeadingUnderline8.TabIndex = 2
        Me.HistogramHeadingUnderline8.Name = "HistogramHeadingUnderline8"
        '
        'HistogramLabel9
        '
        Me.HistogramLabel9.Location = New System.Drawing.Point(8, 48)
        Me.HistogramLabel9.Size = New System.Drawing.Size(180, 20)
        Me.HistogramLabel9.TabIndex = 3
        Me.HistogramLabel9.Name = "HistogramLabel9"
        '
        'HistogramLabel10
        '
        Me.HistogramLabel10.Location = New System.Drawing.Point(196, 48)
        Me.HistogramLabel10.Size = New System.Drawing.Size(180, 20)
        Me.HistogramLabel10.TabIndex = 4
        Me.HistogramLabel10.Name = "HistogramLabel10"
        '
        'HistogramLabel11
        '
        Me.HistogramLabel11.Location = New System.Drawing.Point(8, 74)
        Me.HistogramLabel11.Size = New System.Drawing.Size(180, 20)
        Me.HistogramLabel11.TabIndex = 5
        Me.HistogramLabel11.Name = "HistogramLabel11"
        '
        'HistogramPanel12
        '
        Me.HistogramPanel12.Controls.Add(Me.HistogramSpinBox13)
        Me.HistogramPanel12.Controls.Add(Me.HistogramSpinBox14)
        Me.HistogramPanel12.Controls.Add(Me.HistogramSpinBox15)
        Me.HistogramPanel12.Controls.Add(Me.HistogramSpinBox16)
        Me.HistogramPanel12.Controls.Add(Me.HistogramHeadingUnderline17)
        Me.HistogramPanel12.Controls.Add(Me.HistogramLabel18)
        Me.HistogramPanel12.Controls.Add(Me.HistogramLabel19)
        Me.HistogramPanel12.Controls.Add(Me.HistogramLabel20)
        Me.HistogramPanel12.Controls.Add(Me.HistogramLabel21)
        Me.HistogramPanel12.Location = New System.Drawing.Point(8, 122)
        Me.HistogramPanel12.Size = New System.Drawing.Size(376, 136)
        Me.HistogramPanel12.TabIndex = 1
        Me.HistogramPanel12.Name = "HistogramPanel12"
        '
        'HistogramSpinBox13
        '
        Me.HistogramSpinBox13.Location = New System.Drawing.Point(8, 6)
        Me.HistogramSpinBox13.Size = New System.Drawing.Size(80, 22)
        Me.HistogramSpinBox13.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.HistogramSpinBox13.TabIndex = 0
        Me.HistogramSpinBox13.Name = "HistogramSpinBox13"
        '
        'HistogramSpinBox14
        '
        Me.HistogramSpinBox14.Location = New System.Drawing.Point(196, 6)
        Me.HistogramSpinBox14.Size = New System.Drawing.Size(80, 22)
        Me.HistogramSpinBox14.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.HistogramSpinBox14.TabIndex = 1
        Me.HistogramSpinBox14.Name = "HistogramSpinBox14"
        '
        'HistogramSpinBox15
        '
        Me.HistogramSpinBox15.Location = New System.Drawing.Point(8, 34)
        Me.HistogramSpinBox15.Size = New System.Drawing.Size(80, 22)
        Me.HistogramSpinBox15.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.HistogramSpinBox15.TabIndex = 2
        Me.HistogramSpinBox15.Name = "HistogramSpinBox15"
        '
        'HistogramSpinBox16
        '
        Me.HistogramSpinBox16.Location = New System.Drawing.Point(196, 34)
        Me.HistogramSpinBox16.Size = New System.Drawing.Size(80, 22)
        Me.HistogramSpinBox16.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.HistogramSpinBox16.TabIndex = 3
        Me.HistogramSpinBox16.Name = "HistogramSpinBox16"
        '
        'HistogramHeadingUnderline17
        '
        Me.HistogramHeadingUnderline17.Location = New System.Drawing.Point(8, 62)
        Me.HistogramHeadingUnderline17.Size = New System.Drawing.Size(364, 8)
        Me.HistogramHeadingUnderline17.TabIndex = 4
        Me.HistogramHeadingUnderline17.Name = "HistogramHeadingUnderline17"
        '
        'HistogramLabel18
        '
        Me.HistogramLabel18.Location = New System.Drawing.Point(8, 76)
        Me.HistogramLabel18.Size = New System.Drawing.Size(180, 20)
        Me.HistogramLabel18.TabIndex = 5
        Me.HistogramLabel18.Name = "HistogramLabel18"
        '
        'HistogramLabel19
        '
        Me.HistogramLabel19.Location = New System.Drawing.Point(196, 76)
        Me.HistogramLabel19.Size = New System.Drawing.Size(180, 20)
        Me.HistogramLabel19.TabIndex = 6
        Me.HistogramLabel19.Name = "HistogramLabel19"
        '
        'HistogramLabel20
        '
        Me.HistogramLabel20.Location = New System.Drawing.Point(8, 102)
        Me.HistogramLabel20.Size = New System.Drawing.Size(180, 20)
        Me.HistogramLabel20.TabIndex = 7
        Me.HistogramLabel20.Name = "HistogramLabel20"
        '
        'HistogramLabel21
        '
        Me.HistogramLabel21.Location = New System.Drawing.Point(196, 102)
        Me.HistogramLabel21.Size = New System.Drawing.Size(180, 20)
        Me.HistogramLabel21.TabIndex = 8
        Me.HistogramLabel21.Name = "HistogramLabel21"
        '
        'HistogramTabPage22
        '
        Me.HistogramTabPage22.Controls.Add(Me.Panel12)
        Me.HistogramTabPage22.Controls.Add(Me.PanelLabelTop1)
        Me.HistogramTabPage22.Controls.Add(Me.Panel15)
        Me.HistogramTabPage22.Controls.Add(Me.Panel16)
        Me.HistogramTabPage22.Controls.Add(Me.Panel17)
        Me.HistogramTabPage22.Controls.Add(Me.Panel18)
        Me.HistogramTabPage22.Controls.Add(Me.Panel19)
        Me.HistogramTabPage22.Controls.Add(Me.HistogramPanel2)
        Me.HistogramTabPage22.AutoScroll = True
        Me.HistogramTabPage22.BackColor = System.Drawing.Color.White
        Me.HistogramTabPage22.UseVisualStyleBackColor = False
        Me.HistogramTabPage22.Name = "HistogramTabPage22"
        '
        'HistogramPanelLabelTop23
        '
        Me.HistogramPanelLabelTop23.Controls.Add(Me.HistogramPanel24)
        Me.HistogramPanelLabelTop23.Location = New System.Drawing.Point(8, 264)
        Me.HistogramPanelLabelTop23.Size = New System.Drawing.Size(376, 40)
        Me.HistogramPanelLabelTop23.TabIndex = 2
        Me.HistogramPanelLabelTop23.Name = "HistogramPanelLabelTop23"
        '
        'HistogramPanel24
        '
        Me.HistogramPanel24.Controls.Add(Me.HistogramPanelLabelTop26)
        Me.HistogramPanel24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HistogramPanel24.TabIndex = 0
        Me.HistogramPanel24.Name = "HistogramPanel24"
        '
        'HistogramTabPage25
        '
        Me.HistogramTabPage25.Controls.Add(Me.HistogramPanel5)
        Me.HistogramTabPage25.Controls.Add(Me.HistogramPanel12)
        Me.HistogramTabPage25.Controls.Add(Me.HistogramPanelLabelTop23)
        Me.HistogramTabPage25.Controls.Add(Me.HistogramPanel27)
        Me.HistogramTabPage25.Controls.Add(Me.HistogramPanelLabelTop37)
        Me.HistogramTabPage25.Controls.Add(Me.HistogramPanel41)
        Me.HistogramTabPage25.AutoScroll = True
        Me.HistogramTabPage25.BackColor = System.Drawing.Color.White
        Me.HistogramTabPage25.UseVisualStyleBackColor = False
        Me.HistogramTabPage25.Name = "HistogramTabPage25"
        '
        'HistogramPanelLabelTop26
        '
        Me.HistogramPanelLabelTop26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HistogramPanelLabelTop26.TabIndex = 0
        Me.HistogramPanelLabelTop26.Name = "HistogramPanelLabelTop26"
        '
        'HistogramPanel27
        '
        Me.HistogramPanel27.Controls.Add(Me.HistogramButton28)
        Me.HistogramPanel27.Controls.Add(Me.HistogramButton29)
        Me.HistogramPanel27.Controls.Add(Me.HistogramLabel30)
        Me.HistogramPanel27.Controls.Add(Me.HistogramHeadingLine31)
        Me.HistogramPanel27.Controls.Add(Me.HistogramButton32)
        Me.HistogramPanel27.Controls.Add(Me.HistogramButton33)
        Me.HistogramPanel27.Controls.Add(Me.HistogramListBox34)
        Me.HistogramPanel27.Controls.Add(Me.HistogramLabel35)
        Me.HistogramPanel27.Location = New System.Drawing.Point(8, 310)
        Me.HistogramPanel27.Size = New System.Drawing.Size(376, 230)
        Me.HistogramPanel27.TabIndex = 3
        Me.HistogramPanel27.Name = "HistogramPanel27"
        '
        'HistogramButton28
        '
        Me.HistogramButton28.Location = New System.Drawing.Point(8, 6)
        Me.HistogramButton28.Size = New System.Drawing.Size(90, 26)
        Me.HistogramButton28.TabIndex = 0
        Me.HistogramButton28.Name = "HistogramButton28"
        '
        'HistogramButton29
        '
        Me.HistogramButton29.Location = New System.Drawing.Point(196, 6)
        Me.HistogramButton29.Size = New System.Drawing.Size(90, 26)
        Me.HistogramButton29.TabIndex = 1
        Me.HistogramButton29.Name = "HistogramButton29"
        '
        'HistogramLabel30
        '
        Me.HistogramLabel30.Location = New System.Drawing.Point(8, 38)
        Me.HistogramLabel30.Size = New System.Drawing.Size(180, 20)
        Me.HistogramLabel30.TabIndex = 2
        Me.HistogramLabel30.Name = "HistogramLabel30"
        '
        'HistogramHeadingLine31
        '
        Me.HistogramHeadingLine31.Location = New System.Drawing.Point(8, 64)
        Me.HistogramHeadingLine31.Size = New System.Drawing.Size(364, 8)
        Me.HistogramHeadingLine31.TabIndex = 3
        Me.HistogramHeadingLine31.Name = "HistogramHeadingLine31"
        '
        'HistogramButton32
        '
        Me.HistogramButton32.Location = New System.Drawing.Point(8, 78)
        Me.HistogramButton32.Size = New System.Drawing.Size(90, 26)
        Me.HistogramButton32.TabIndex = 4
        Me.HistogramButton32.Name = "HistogramButton32"
        '
        'HistogramButton33
        '
        Me.HistogramButton33.Location = New System.Drawing.Point(196, 78)
        Me.HistogramButton33.Size = New System.Drawing.Size(90, 26)
        Me.HistogramButton33.TabIndex = 5
        Me.HistogramButton33.Name = "HistogramButton33"
        '
        'HistogramListBox34
        '
        Me.HistogramListBox34.Location = New System.Drawing.Point(8, 110)
        Me.HistogramListBox34.Size = New System.Drawing.Size(364, 80)
        Me.HistogramListBox34.TabIndex = 6
        Me.HistogramListBox34.Name = "HistogramListBox34"
        '
        'HistogramLabel35
        '
        Me.HistogramLabel35.Location = New System.Drawing.Point(8, 196)
        Me.HistogramLabel35.Size = New System.Drawing.Size(180, 20)
        Me.HistogramLabel35.TabIndex = 7
        Me.HistogramLabel35.Name = "HistogramLabel35"
        '
        'HistogramTabPage36
        '
        Me.HistogramTabPage36.Controls.Add(Me.HistogramCheckBox42)
        Me.HistogramTabPage36.Controls.Add(Me.HistogramHeadingUnderline43)
        Me.HistogramTabPage36.Controls.Add(Me.HistogramCheckBox44)
        Me.HistogramTabPage36.Controls.Add(Me.HistogramComboBox45)
        Me.HistogramTabPage36.Controls.Add(Me.HistogramLabel46)
        Me.HistogramTabPage36.Controls.Add(Me.HistogramComboBox47)
        Me.HistogramTabPage36.Controls.Add(Me.HistogramLabel48)
        Me.HistogramTabPage36.Controls.Add(Me.HistogramLabel49)
        Me.HistogramTabPage36.Controls.Add(Me.HistogramComboBox50)
        Me.HistogramTabPage36.Controls.Add(Me.HistogramComboBox51)
        Me.HistogramTabPage36.Controls.Add(Me.HistogramLabel52)
        Me.HistogramTabPage36.Controls.Add(Me.HistogramPanel53)
        Me.HistogramTabPage36.Controls.Add(Me.HistogramPanelLabelTop60)
        Me.HistogramTabPage36.Controls.Add(Me.HistogramSplitContainer63)
        Me.HistogramTabPage36.Controls.Add(Me.HistogramPanelBlueBorder64)
        Me.HistogramTabPage36.Controls.Add(Me.HistogramPanel67)
        Me.HistogramTabPage36.Controls.Add(Me.HistogramPanelBlueBorder71)
        Me.HistogramTabPage36.Controls.Add(Me.HistogramTableLayoutPanel74)
        Me.HistogramTabPage36.AutoScroll = True
        Me.HistogramTabPage36.BackColor = System.Drawing.Color.White
        Me.HistogramTabPage36.UseVisualStyleBackColor = False
        Me.HistogramTabPage36.Name = "HistogramTabPage36"
        '
        'HistogramPanelLabelTop37
        '
        Me.HistogramPanelLabelTop37.Controls.Add(Me.HistogramPanel38)
        Me.HistogramPanelLabelTop37.Location = New System.Drawing.Point(8, 546)
        Me.HistogramPanelLabelTop37.Size = New System.Drawing.Size(376, 60)
        Me.HistogramPanelLabelTop37.TabIndex = 4
        Me.HistogramPanelLabelTop37.Name = "HistogramPanelLabelTop37"
        '
        'HistogramPanel38
        '
        Me.HistogramPanel38.Controls.Add(Me.HistogramHeadingUnderline39)
        Me.HistogramPanel38.Controls.Add(Me.HistogramButton40)
        Me.HistogramPanel38.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HistogramPanel38.TabIndex = 0
        Me.HistogramPanel38.Name = "HistogramPanel38"
        '
        'HistogramHeadingUnderline39
        '
        Me.HistogramHeadingUnderline39.Location = New System.Drawing.Point(8, 6)
        Me.HistogramHeadingUnderline39.Size = New System.Drawing.Size(364, 8)
        Me.HistogramHeadingUnderline39.TabIndex = 0
        Me.HistogramHeadingUnderline39.Name = "HistogramHeadingUnderline39"
        '
        'HistogramButton40
        '
        Me.HistogramButton40.Location = New System.Drawing.Point(8, 20)
        Me.HistogramButton40.Size = New System.Drawing.Size(90, 26)
        Me.HistogramButton40.TabIndex = 1
        Me.HistogramButton40.Name = "HistogramButton40"
        '
        'HistogramPanel41
        '
        Me.HistogramPanel41.Location = New System.Drawing.Point(8, 612)
        Me.HistogramPanel41.Size = New System.Drawing.Size(376, 40)
        Me.HistogramPanel41.TabIndex = 5
        Me.HistogramPanel41.Name = "HistogramPanel41"
        '
        'HistogramCheckBox42
        '
        Me.HistogramCheckBox42.Location = New System.Drawing.Point(8, 8)
        Me.HistogramCheckBox42.Size = New System.Drawing.Size(180, 22)
        Me.HistogramCheckBox42.TabIndex = 0
        Me.HistogramCheckBox42.Name = "HistogramCheckBox42"
        '
        'HistogramHeadingUnderline43
        '
        Me.HistogramHeadingUnderline43.Location = New System.Drawing.Point(8, 36)
        Me.HistogramHeadingUnderline43.Size = New System.Drawing.Size(364, 8)
        Me.HistogramHeadingUnderline43.TabIndex = 1
        Me.HistogramHeadingUnderline43.Name = "HistogramHeadingUnderline43"
        '
        'HistogramCheckBox44
        '
        Me.HistogramCheckBox44.Location = New System.Drawing.Point(8, 50)
        Me.HistogramCheckBox44.Size = New System.Drawing.Size(180, 22)
        Me.HistogramCheckBox44.TabIndex = 2
        Me.HistogramCheckBox44.Name = "HistogramCheckBox44"
        '
        'HistogramComboBox45
        '
        Me.HistogramComboBox45.Location = New System.Drawing.Point(196, 50)
        Me.HistogramComboBox45.Size = New System.Drawing.Size(180, 22)
        Me.HistogramComboBox45.TabIndex = 3
        Me.HistogramComboBox45.Name = "HistogramComboBox45"
        '
        'HistogramLabel46
        '
        Me.HistogramLabel46.Location = New System.Drawing.Point(8, 78)
        Me.HistogramLabel46.Size = New System.Drawing.Size(180, 20)
        Me.HistogramLabel46.TabIndex = 4
        Me.HistogramLabel46.Name = "HistogramLabel46"
        '
        'HistogramComboBox47
        '
        Me.HistogramComboBox47.Location = New System.Drawing.Point(196, 78)
        Me.HistogramComboBox47.Size = New System.Drawing.Size(180, 22)
        Me.HistogramComboBox47.TabIndex = 5
        Me.HistogramComboBox47.Name = "HistogramComboBox47"
        '
        'HistogramLabel48
        '
        Me.HistogramLabel48.Location = New System.Drawing.Point(8, 106)
        Me.HistogramLabel48.Size = New System.Drawing.Size(180, 20)
        Me.HistogramLabel48.TabIndex = 6
        Me.HistogramLabel48.Name = "HistogramLabel48"
        '
        'HistogramLabel49
        '
        Me.HistogramLabel49.Location = New System.Drawing.Point(196, 106)
        Me.HistogramLabel49.Size = New System.Drawing.Size(180, 20)
        Me.HistogramLabel49.TabIndex = 7
        Me.HistogramLabel49.Name = "HistogramLabel49"
        '
        'HistogramComboBox50
        '
        Me.HistogramComboBox50.Location = New System.Drawing.Point(8, 132)
        Me.HistogramComboBox50.Size = New System.Drawing.Size(180, 22)
        Me.HistogramComboBox50.TabIndex = 8
        Me.HistogramComboBox50.Name = "HistogramComboBox50"
        '
        'HistogramComboBox51
        '
        Me.HistogramComboBox51.Location = New System.Drawing.Point(196, 132)
        Me.HistogramComboBox51.Size = New System.Drawing.Size(180, 22)
        Me.HistogramComboBox51.TabIndex = 9
        Me.HistogramComboBox51.Name = "HistogramComboBox51"
        '
        'HistogramLabel52
        '
        Me.HistogramLabel52.Location = New System.Drawing.Point(8, 160)
        Me.HistogramLabel52.Size = New System.Drawing.Size(180, 20)
        Me.HistogramLabel52.TabIndex = 10
        Me.HistogramLabel52.Name = "HistogramLabel52"
        '
        'HistogramPanel53
        '
        Me.HistogramPanel53.Controls.Add(Me.HistogramLabel54)
        Me.HistogramPanel53.Controls.Add(Me.HistogramSpinBox55)
        Me.HistogramPanel53.Controls.Add(Me.HistogramSpinBox56)
        Me.HistogramPanel53.Controls.Add(Me.HistogramHeadingUnderline57)
        Me.HistogramPanel53.Controls.Add(Me.HistogramLabel58)
        Me.HistogramPanel53.Location = New System.Drawing.Point(8, 186)
        Me.HistogramPanel53.Size = New System.Drawing.Size(376, 110)
        Me.HistogramPanel53.TabIndex = 11
        Me.HistogramPanel53.Name = "HistogramPanel53"
        '
        'HistogramLabel54
        '
        Me.HistogramLabel54.Location = New System.Drawing.Point(8, 6)
        Me.HistogramLabel54.Size = New System.Drawing.Size(180, 20)
        Me.HistogramLabel54.TabIndex = 0
        Me.HistogramLabel54.Name = "HistogramLabel54"
        '
        'HistogramSpinBox55
        '
        Me.HistogramSpinBox55.Location = New System.Drawing.Point(196, 6)
        Me.HistogramSpinBox55.Size = New System.Drawing.Size(80, 22)
        Me.HistogramSpinBox55.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.HistogramSpinBox55.TabIndex = 1
        Me.HistogramSpinBox55.Name = "HistogramSpinBox55"
        '
        'HistogramSpinBox56
        '
        Me.HistogramSpinBox56.Location = New System.Drawing.Point(8, 34)
        Me.HistogramSpinBox56.Size = New System.Drawing.Size(80, 22)
        Me.HistogramSpinBox56.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.HistogramSpinBox56.TabIndex = 2
        Me.HistogramSpinBox56.Name = "HistogramSpinBox56"
        '
        'HistogramHeadingUnderline57
        '
        Me.HistogramHeadingUnderline57.Location = New System.Drawing.Point(8, 62)
        Me.HistogramHeadingUnderline57.Size = New System.Drawing.Size(364, 8)
        Me.HistogramHeadingUnderline57.TabIndex = 3
        Me.HistogramHeadingUnderline57.Name = "HistogramHeadingUnderline57"
        '
        'HistogramLabel58
        '
        Me.HistogramLabel58.Location = New System.Drawing.Point(8, 76)
        Me.HistogramLabel58.Size = New System.Drawing.Size(180, 20)
        Me.HistogramLabel58.TabIndex = 4
        Me.HistogramLabel58.Name = "HistogramLabel58"
        '
        'HistogramTabPage59
        '
        Me.HistogramTabPage59.Controls.Add(Me.Button04)
        Me.HistogramTabPage59.Controls.Add(Me.HeadingUnderline05)
        Me.HistogramTabPage59.Controls.Add(Me.CheckBox06)
        Me.HistogramTabPage59.Controls.Add(Me.CheckBox07)
        Me.HistogramTabPage59.Controls.Add(Me.Panel08)
        Me.HistogramTabPage59.Controls.Add(Me.Panel102)
        Me.HistogramTabPage59.Controls.Add(Me.Panel182)
        Me.HistogramTabPage59.Controls.Add(Me.Panel22)
        Me.HistogramTabPage59.Controls.Add(Me.Panel27)
        Me.HistogramTabPage59.Controls.Add(Me.Panel33)
        Me.HistogramTabPage59.AutoScroll = True
        Me.HistogramTabPage59.BackColor = System.Drawing.Color.White
        Me.HistogramTabPage59.UseVisualStyleBackColor = False
        Me.HistogramTabPage59.Name = "HistogramTabPage59"
        '
        'HistogramPanelLabelTop60
        '
        Me.HistogramPanelLabelTop60.Controls.Add(Me.HistogramPanelLabelTop62)
        Me.HistogramPanelLabelTop60.Location = New System.Drawing.Point(8, 302)
        Me.HistogramPanelLabelTop60.Size = New System.Drawing.Size(376, 40)
        Me.HistogramPanelLabelTop60.TabIndex = 12
        Me.HistogramPanelLabelTop60.Name = "HistogramPanelLabelTop60"
        '
        'HistogramTabPage61
        '
        Me.HistogramTabPage61.Controls.Add(Me.CheckBox38)
        Me.HistogramTabPage61.Controls.Add(Me.Panel39)
        Me.HistogramTabPage61.Controls.Add(Me.Panel43)
        Me.HistogramTabPage61.Controls.Add(Me.PanelLabelTop51)
        Me.HistogramTabPage61.Controls.Add(Me.Panel58)
        Me.HistogramTabPage61.Controls.Add(Me.Panel63)
        Me.HistogramTabPage61.Controls.Add(Me.Panel66)
        Me.HistogramTabPage61.Controls.Add(Me.Panel68)
        Me.HistogramTabPage61.Controls.Add(Me.Panel71)
        Me.HistogramTabPage61.AutoScroll = True
        Me.HistogramTabPage61.BackColor = System.Drawing.Color.White
        Me.HistogramTabPage61.UseVisualStyleBackColor = False
        Me.HistogramTabPage61.Name = "HistogramTabPage61"
        '
        'HistogramPanelLabelTop62
        '
        Me.HistogramPanelLabelTop62.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HistogramPanelLabelTop62.TabIndex = 0
        Me.HistogramPanelLabelTop62.Name = "HistogramPanelLabelTop62"
        '
        'HistogramSplitContainer63
        '
        Me.HistogramSplitContainer63.Panel1.AutoScroll = True
        Me.HistogramSplitContainer63.Panel2.AutoScroll = True
        Me.HistogramSplitContainer63.Location = New System.Drawing.Point(8, 348)
        Me.HistogramSplitContainer63.Size = New System.Drawing.Size(364, 150)
        Me.HistogramSplitContainer63.SplitterWidth = 5
        Me.HistogramSplitContainer63.TabIndex = 13
        Me.HistogramSplitContainer63.Name = "HistogramSplitContainer63"
        '
        'HistogramPanelBlueBorder64
        '
        Me.HistogramPanelBlueBorder64.Controls.Add(Me.HistogramPanel65)
        Me.HistogramPanelBlueBorder64.Location = New System.Drawing.Point(8, 504)
        Me.HistogramPanelBlueBorder64.Size = New System.Drawing.Size(376, 40)
        Me.HistogramPanelBlueBorder64.Padding = New System.Windows.Forms.Padding(1)
        Me.HistogramPanelBlueBorder64.TabIndex = 14
        Me.HistogramPanelBlueBorder64.Name = "HistogramPanelBlueBorder64"
        '
        'HistogramPanel65
        '
        Me.HistogramPanel65.Controls.Add(Me.HistogramPanelBlueBorder66)
        Me.HistogramPanel65.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HistogramPanel65.TabIndex = 0
        Me.HistogramPanel65.Name = "HistogramPanel65"
        '
        'HistogramPanelBlueBorder66
        '
        Me.HistogramPanelBlueBorder66.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HistogramPanelBlueBorder66.Padding = New System.Windows.Forms.Padding(1)
        Me.HistogramPanelBlueBorder66.TabIndex = 0
        Me.HistogramPanelBlueBorder66.Name = "HistogramPanelBlueBorder66"
        '
        'HistogramPanel67
        '
        Me.HistogramPanel67.Controls.Add(Me.HistogramPanel69)
        Me.HistogramPanel67.Location = New System.Drawing.Point(8, 550)
        Me.HistogramPanel67.Size = New System.Drawing.Size(376, 42)
        Me.HistogramPanel67.TabIndex = 15
        Me.HistogramPanel67.Name = "HistogramPanel67"
        '
        'HistogramPictureBox68
        '
        Me.HistogramPictureBox68.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HistogramPictureBox68.BackColor = System.Drawing.Color.White
        Me.HistogramPictureBox68.Name = "HistogramPictureBox68"
        '
        'HistogramPanel69
        '
        Me.HistogramPanel69.Controls.Add(Me.HistogramCheckBox70)
        Me.HistogramPanel69.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HistogramPanel69.TabIndex = 0
        Me.HistogramPanel69.Name = "HistogramPanel69"
        '
        'HistogramCheckBox70
        '
        Me.HistogramCheckBox70.Location = New System.Drawing.Point(8, 6)
        Me.HistogramCheckBox70.Size = New System.Drawing.Size(180, 22)
        Me.HistogramCheckBox70.TabIndex = 0
        Me.HistogramCheckBox70.Name = "HistogramCheckBox70"
        '
        'HistogramPanelBlueBorder71
        '
        Me.HistogramPanelBlueBorder71.Controls.Add(Me.HistogramPanel72)
        Me.HistogramPanelBlueBorder71.Location = New System.Drawing.Point(8, 598)
        Me.HistogramPanelBlueBorder71.Size = New System.Drawing.Size(376, 40)
        Me.HistogramPanelBlueBorder71.Padding = New System.Windows.Forms.Padding(1)
        Me.HistogramPanelBlueBorder71.TabIndex = 16
        Me.HistogramPanelBlueBorder71.Name = "HistogramPanelBlueBorder71"
        '
        'HistogramPanel72
        '
        Me.HistogramPanel72.Controls.Add(Me.HistogramPanelCurved73)
        Me.HistogramPanel72.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HistogramPanel72.TabIndex = 0
        Me.HistogramPanel72.Name = "HistogramPanel72"
        '
        'HistogramPanelCurved73
        '
        Me.HistogramPanelCurved73.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HistogramPanelCurved73.TabIndex = 0
        Me.HistogramPanelCurved73.Name = "HistogramPanelCurved73"
        '
        'HistogramTableLayoutPanel74
        '
        Me.HistogramTableLayoutPanel74.Controls.Add(Me.HistogramButtonOrange75)
        Me.HistogramTableLayoutPanel74.Controls.Add(Me.Label01)
        Me.HistogramTableLayoutPanel74.Controls.Add(Me.Button02)
        Me.HistogramTableLayoutPanel74.Controls.Add(Me.ComboBox03)
        Me.HistogramTableLayoutPanel74.Location = New System.Drawing.Point(8, 644)
        Me.HistogramTableLayoutPanel74.Size = New System.Drawing.Size(376, 78)
        Me.HistogramTableLayoutPanel74.ColumnCount = 2
        Me.HistogramTableLayoutPanel74.TabIndex = 17
        Me.HistogramTableLayoutPanel74.Name = "HistogramTableLayoutPanel74"
        '
        'HistogramButtonOrange75
        '
        Me.HistogramButtonOrange75.Location = New System.Drawing.Point(8, 6)
        Me.HistogramButtonOrange75.Size = New System.Drawing.Size(90, 26)
        Me.HistogramButtonOrange75.TabIndex = 0
        Me.HistogramButtonOrange75.Name = "HistogramButtonOrange75"
        '
        'Label01
        '
        Me.Label01.Location = New System.Drawing.Point(196, 6)
        Me.Label01.Size = New System.Drawing.Size(180, 20)
        Me.Label01.TabIndex = 1
        Me.Label01.Name = "Label01"
        '
        'Button02
        '
        Me.Button02.Location = New System.Drawing.Point(8, 38)
        Me.Button02.Size = New System.Drawing.Size(90, 26)
        Me.Button02.TabIndex = 2
        Me.Button02.Name = "Button02"
        '
        'ComboBox03
        '
        Me.ComboBox03.Location = New System.Drawing.Point(196, 38)
        Me.ComboBox03.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox03.TabIndex = 3
        Me.ComboBox03.Name = "ComboBox03"
        '
        'Button04
        '
        Me.Button04.Location = New System.Drawing.Point(8, 8)
        Me.Button04.Size = New System.Drawing.Size(90, 26)
        Me.Button04.TabIndex = 0
        Me.Button04.Name = "Button04"
        '
        'HeadingUnderline05
        '
        Me.HeadingUnderline05.Location = New System.Drawing.Point(8, 40)
        Me.HeadingUnderline05.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline05.TabIndex = 1
        Me.HeadingUnderline05.Name = "HeadingUnderline05"
        '
        'CheckBox06
        '
        Me.CheckBox06.Location = New System.Drawing.Point(8, 54)
        Me.CheckBox06.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox06.TabIndex = 2
        Me.CheckBox06.Name = "CheckBox06"
        '
        'CheckBox07
        '
        Me.CheckBox07.Location = New System.Drawing.Point(196, 54)
        Me.CheckBox07.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox07.TabIndex = 3
        Me.CheckBox07.Name = "CheckBox07"
        '
        'Panel08
        '
        Me.Panel08.Controls.Add(Me.Button09)
        Me.Panel08.Location = New System.Drawing.Point(8, 82)
        Me.Panel08.Size = New System.Drawing.Size(376, 46)
        Me.Panel08.TabIndex = 4
        Me.Panel08.Name = "Panel08"
        '
        'Button09
        '
        Me.Button09.Location = New System.Drawing.Point(8, 6)
        Me.Button09.Size = New System.Drawing.Size(90, 26)
        Me.Button09.TabIndex = 0
        Me.Button09.Name = "Button09"
        '
        'Panel102
        '
        Me.Panel102.Controls.Add(Me.ComboBox112)
        Me.Panel102.Controls.Add(Me.Label12)
        Me.Panel102.Controls.Add(Me.ComboBox13)
        Me.Panel102.Controls.Add(Me.Label14)
        Me.Panel102.Controls.Add(Me.HeadingUnderline15)
        Me.Panel102.Controls.Add(Me.Label16)
        Me.Panel102.Controls.Add(Me.CheckBox17)
        Me.Panel102.Location = New System.Drawing.Point(8, 134)
        Me.Panel102.Size = New System.Drawing.Size(376, 112)
        Me.Panel102.TabIndex = 5
        Me.Panel102.Name = "Panel102"
        '
        'ComboBox112
        '
        Me.ComboBox112.Location = New System.Drawing.Point(8, 6)
        Me.ComboBox112.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox112.TabIndex = 0
        Me.ComboBox112.Name = "ComboBox112"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(196, 6)
        Me.Label12.Size = New System.Drawing.Size(180, 20)
        Me.Label12.TabIndex = 1
        Me.Label12.Name = "Label12"
        '
        'ComboBox13
        '
        Me.ComboBox13.Location = New System.Drawing.Point(8, 34)
        Me.ComboBox13.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox13.TabIndex = 2
        Me.ComboBox13.Name = "ComboBox13"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(196, 34)
        Me.Label14.Size = New System.Drawing.Size(180, 20)
        Me.Label14.TabIndex = 3
        Me.Label14.Name = "Label14"
        '
        'HeadingUnderline15
        '
        Me.HeadingUnderline15.Location = New System.Drawing.Point(8, 62)
        Me.HeadingUnderline15.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline15.TabIndex = 4
        Me.HeadingUnderline15.Name = "HeadingUnderline15"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(8, 76)
        Me.Label16.Size = New System.Drawing.Size(180, 20)
        Me.Label16.TabIndex = 5
        Me.Label16.Name = "Label16"
        '
        'CheckBox17
        '
        Me.CheckBox17.Location = New System.Drawing.Point(196, 76)
        Me.CheckBox17.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox17.TabIndex = 6
        Me.CheckBox17.Name = "CheckBox17"
        '
        'Panel182
        '
        Me.Panel182.Controls.Add(Me.Label19)
        Me.Panel182.Controls.Add(Me.SplitButton20)
        Me.Panel182.Controls.Add(Me.ComboBox21)
        Me.Panel182.Location = New System.Drawing.Point(8, 252)
        Me.Panel182.Size = New System.Drawing.Size(376, 74)
        Me.Panel182.TabIndex = 6
        Me.Panel182.Name = "Panel182"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(8, 6)
        Me.Label19.Size = New System.Drawing.Size(180, 20)
        Me.Label19.TabIndex = 0
        Me.Label19.Name = "Label19"
        '
        'SplitButton20
        '
        Me.SplitButton20.Location = New System.Drawing.Point(196, 6)
        Me.SplitButton20.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton20.TabIndex = 1
        Me.SplitButton20.Name = "SplitButton20"
        '
        'ComboBox21
        '
        Me.ComboBox21.Location = New System.Drawing.Point(8, 38)
        Me.ComboBox21.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox21.TabIndex = 2
        Me.ComboBox21.Name = "ComboBox21"
        '
        'Panel22
        '
        Me.Panel22.Controls.Add(Me.ComboBox23)
        Me.Panel22.Controls.Add(Me.SplitButton24)
        Me.Panel22.Controls.Add(Me.Label25)
        Me.Panel22.Controls.Add(Me.CheckBox26)
        Me.Panel22.Location = New System.Drawing.Point(8, 332)
        Me.Panel22.Size = New System.Drawing.Size(376, 74)
        Me.Panel22.TabIndex = 7
        Me.Panel22.Name = "Panel22"
        '
        'ComboBox23
        '
        Me.ComboBox23.Location = New System.Drawing.Point(8, 6)
        Me.ComboBox23.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox23.TabIndex = 0
        Me.ComboBox23.Name = "ComboBox23"
        '
        'SplitButton24
        '
        Me.SplitButton24.Location = New System.Drawing.Point(196, 6)
        Me.SplitButton24.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton24.TabIndex = 1
        Me.SplitButton24.Name = "SplitButton24"
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(8, 38)
        Me.Label25.Size = New System.Drawing.Size(180, 20)
        Me.Label25.TabIndex = 2
        Me.Label25.Name = "Label25"
        '
        'CheckBox26
        '
        Me.CheckBox26.Location = New System.Drawing.Point(196, 38)
        Me.CheckBox26.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox26.TabIndex = 3
        Me.CheckBox26.Name = "CheckBox26"
        '
        'Panel27
        '
        Me.Panel27.Controls.Add(Me.Panel28)
        Me.Panel27.Location = New System.Drawing.Point(8, 412)
        Me.Panel27.Size = New System.Drawing.Size(376, 92)
        Me.Panel27.TabIndex = 8
        Me.Panel27.Name = "Panel27"
        '
        'Panel28
        '
        Me.Panel28.Controls.Add(Me.Button29)
        Me.Panel28.Controls.Add(Me.ComboBox30)
        Me.Panel28.Controls.Add(Me.Button31)
        Me.Panel28.Controls.Add(Me.HeadingUnderline322)
        Me.Panel28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel28.TabIndex = 0
        Me.Panel28.Name = "Panel28"
        '
        'Button29
        '
        Me.Button29.Location = New System.Drawing.Point(8, 6)
        Me.Button29.Size = New System.Drawing.Size(90, 26)
        Me.Button29.TabIndex = 0
        Me.Button29.Name = "Button29"
        '
        'ComboBox30
        '
        Me.ComboBox30.Location = New System.Drawing.Point(196, 6)
        Me.ComboBox30.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox30.TabIndex = 1
        Me.ComboBox30.Name = "ComboBox30"
        '
        'Button31
        '
        Me.Button31.Location = New System.Drawing.Point(8, 38)
        Me.Button31.Size = New System.Drawing.Size(90, 26)
        Me.Button31.TabIndex = 2
        Me.Button31.Name = "Button31"
        '
        'HeadingUnderline322
        '
        Me.HeadingUnderline322.Location = New System.Drawing.Point(8, 70)
        Me.HeadingUnderline322.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline322.TabIndex = 3
        Me.HeadingUnderline322.Name = "HeadingUnderline322"
        '
        'Panel33
        '
        Me.Panel33.Controls.Add(Me.Button34)
        Me.Panel33.Controls.Add(Me.ComboBox35)
        Me.Panel33.Controls.Add(Me.Button36)
        Me.Panel33.Controls.Add(Me.CheckBox37)
        Me.Panel33.Location = New System.Drawing.Point(8, 510)
        Me.Panel33.Size = New System.Drawing.Size(376, 78)
        Me.Panel33.TabIndex = 9
        Me.Panel33.Name = "Panel33"
        '
        'Button34
        '
        Me.Button34.Location = New System.Drawing.Point(8, 6)
        Me.Button34.Size = New System.Drawing.Size(90, 26)
        Me.Button34.TabIndex = 0
        Me.Button34.Name = "Button34"
        '
        'ComboBox35
        '
        Me.ComboBox35.Location = New System.Drawing.Point(196, 6)
        Me.ComboBox35.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox35.TabIndex = 1
        Me.ComboBox35.Name = "ComboBox35"
        '
        'Button36
        '
        Me.Button36.Location = New System.Drawing.Point(8, 38)
        Me.Button36.Size = New System.Drawing.Size(90, 26)
        Me.Button36.TabIndex = 2
        Me.Button36.Name = "Button36"
        '
        'CheckBox37
        '
        Me.CheckBox37.Location = New System.Drawing.Point(196, 38)
        Me.CheckBox37.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox37.TabIndex = 3
        Me.CheckBox37.Name = "CheckBox37"
        '
        'CheckBox38
        '
        Me.CheckBox38.Location = New System.Drawing.Point(8, 8)
        Me.CheckBox38.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox38.TabIndex = 0
        Me.CheckBox38.Name = "CheckBox38"
        '
        'Panel39
        '
        Me.Panel39.Controls.Add(Me.ComboBox40)
        Me.Panel39.Controls.Add(Me.Label41)
        Me.Panel39.Controls.Add(Me.HeadingUnderline42)
        Me.Panel39.Location = New System.Drawing.Point(8, 36)
        Me.Panel39.Size = New System.Drawing.Size(376, 56)
        Me.Panel39.TabIndex = 1
        Me.Panel39.Name = "Panel39"
        '
        'ComboBox40
        '
        Me.ComboBox40.Location = New System.Drawing.Point(8, 6)
        Me.ComboBox40.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox40.TabIndex = 0
        Me.ComboBox40.Name = "ComboBox40"
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(196, 6)
        Me.Label41.Size = New System.Drawing.Size(180, 20)
        Me.Label41.TabIndex = 1
        Me.Label41.Name = "Label41"
        '
        'HeadingUnderline42
        '
        Me.HeadingUnderline42.Location = New System.Drawing.Point(8, 34)
        Me.HeadingUnderline42.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline42.TabIndex = 2
        Me.HeadingUnderline42.Name = "HeadingUnderline42"
        '
        'Panel43
        '
        Me.Panel43.Controls.Add(Me.ComboBox44)
        Me.Panel43.Controls.Add(Me.Label45)
        Me.Panel43.Controls.Add(Me.Button46)
        Me.Panel43.Controls.Add(Me.HeadingUnderline47)
        Me.Panel43.Controls.Add(Me.Label48)
        Me.Panel43.Controls.Add(Me.Label49)
        Me.Panel43.Location = New System.Drawing.Point(8, 98)
        Me.Panel43.Size = New System.Drawing.Size(376, 114)
        Me.Panel43.TabIndex = 2
        Me.Panel43.Name = "Panel43"
        '
        'ComboBox44
        '
        Me.ComboBox44.Location = New System.Drawing.Point(8, 6)
        Me.ComboBox44.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox44.TabIndex = 0
        Me.ComboBox44.Name = "ComboBox44"
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(196, 6)
        Me.Label45.Size = New System.Drawing.Size(180, 20)
        Me.Label45.TabIndex = 1
        Me.Label45.Name = "Label45"
        '
        'Button46
        '
        Me.Button46.Location = New System.Drawing.Point(8, 34)
        Me.Button46.Size = New System.Drawing.Size(90, 26)
        Me.Button46.TabIndex = 2
        Me.Button46.Name = "Button46"
        '
        'HeadingUnderline47
        '
        Me.HeadingUnderline47.Location = New System.Drawing.Point(8, 66)
        Me.HeadingUnderline47.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline47.TabIndex = 3
        Me.HeadingUnderline47.Name = "HeadingUnderline47"
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(8, 80)
        Me.Label48.Size = New System.Drawing.Size(180, 20)
        Me.Label48.TabIndex = 4
        Me.Label48.Name = "Label48"
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(196, 80)
        Me.Label49.Size = New System.Drawing.Size(180, 20)
        Me.Label49.TabIndex = 5
        Me.Label49.Name = "Label49"
        '
        'TabPage50
        '
        Me.TabPage50.Controls.Add(Me.ComboBox73)
        Me.TabPage50.Controls.Add(Me.Panel74)
        Me.TabPage50.Controls.Add(Me.Panel76)
        Me.TabPage50.Controls.Add(Me.MainPanel)
        Me.TabPage50.Controls.Add(Me.BottomPanel2)
        Me.TabPage50.Controls.Add(Me.PanelNc1)
        Me.TabPage50.Controls.Add(Me.PanelLabelTop12)
        Me.TabPage50.Controls.Add(Me.PanelNc2)
        Me.TabPage50.Controls.Add(Me.SplitButton5)
        Me.TabPage50.Controls.Add(Me.SplitButton6)
        Me.TabPage50.Controls.Add(Me.LabelNc8)
        Me.TabPage50.Controls.Add(Me.LabelNc9)
        Me.TabPage50.Controls.Add(Me.SplitButton7)
        Me.TabPage50.AutoScroll = True
        Me.TabPage50.BackColor = System.Drawing.Color.White
        Me.TabPage50.UseVisualStyleBackColor = False
        Me.TabPage50.Name = "TabPage50"
        '
        'PanelLabelTop51
        '
        Me.PanelLabelTop51.Controls.Add(Me.Panel52)
        Me.PanelLabelTop51.Location = New System.Drawing.Point(8, 218)
        Me.PanelLabelTop51.Size = New System.Drawing.Size(376, 88)
        Me.PanelLabelTop51.TabIndex = 3
        Me.PanelLabelTop51.Name = "PanelLabelTop51"
        '
        'Panel52
        '
        Me.Panel52.Controls.Add(Me.Panel53)
        Me.Panel52.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel52.TabIndex = 0
        Me.Panel52.Name = "Panel52"
        '
        'Panel53
        '
        Me.Panel53.Controls.Add(Me.SplitButton54)
        Me.Panel53.Controls.Add(Me.ComboBox55)
        Me.Panel53.Controls.Add(Me.HeadingUnderline56)
        Me.Panel53.Controls.Add(Me.CheckBox57)
        Me.Panel53.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel53.TabIndex = 0
        Me.Panel53.Name = "Panel53"
        '
        'SplitButton54
        '
        Me.SplitButton54.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton54.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton54.TabIndex = 0
        Me.SplitButton54.Name = "SplitButton54"
        '
        'ComboBox55
        '
        Me.ComboBox55.Location = New System.Drawing.Point(196, 6)
        Me.ComboBox55.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox55.TabIndex = 1
        Me.ComboBox55.Name = "ComboBox55"
        '
        'HeadingUnderline56
        '
        Me.HeadingUnderline56.Location = New System.Drawing.Point(8, 38)
        Me.HeadingUnderline56.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline56.TabIndex = 2
        Me.HeadingUnderline56.Name = "HeadingUnderline56"
        '
        'CheckBox57
        '
        Me.CheckBox57.Location = New System.Drawing.Point(8, 52)
        Me.CheckBox57.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox57.TabIndex = 3
        Me.CheckBox57.Name = "CheckBox57"
        '
        'Panel58
        '
        Me.Panel58.Controls.Add(Me.SplitButton59)
        Me.Panel58.Controls.Add(Me.ComboBox60)
        Me.Panel58.Controls.Add(Me.CheckBox61)
        Me.Panel58.Controls.Add(Me.CheckBox62)
        Me.Panel58.Location = New System.Drawing.Point(8, 312)
        Me.Panel58.Size = New System.Drawing.Size(376, 74)
        Me.Panel58.TabIndex = 4
        Me.Panel58.Name = "Panel58"
        '
        'SplitButton59
        '
        Me.SplitButton59.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton59.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton59.TabIndex = 0
        Me.SplitButton59.Name = "SplitButton59"
        '
        'ComboBox60
        '
        Me.ComboBox60.Location = New System.Drawing.Point(196, 6)
        Me.ComboBox60.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox60.TabIndex = 1
        Me.ComboBox60.Name = "ComboBox60"
        '
        'CheckBox61
        '
        Me.CheckBox61.Location = New System.Drawing.Point(8, 38)
        Me.CheckBox61.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox61.TabIndex = 2
        Me.CheckBox61.Name = "CheckBox61"
        '
        'CheckBox62
        '
        Me.CheckBox62.Location = New System.Drawing.Point(196, 38)
        Me.CheckBox62.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox62.TabIndex = 3
        Me.CheckBox62.Name = "CheckBox62"
        '
        'Panel63
        '
        Me.Panel63.Controls.Add(Me.SplitButton64)
        Me.Panel63.Controls.Add(Me.CheckBox65)
        Me.Panel63.Location = New System.Drawing.Point(8, 392)
        Me.Panel63.Size = New System.Drawing.Size(376, 46)
        Me.Panel63.TabIndex = 5
        Me.Panel63.Name = "Panel63"
        '
        'SplitButton64
        '
        Me.SplitButton64.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton64.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton64.TabIndex = 0
        Me.SplitButton64.Name = "SplitButton64"
        '
        'CheckBox65
        '
        Me.CheckBox65.Location = New System.Drawing.Point(196, 6)
        Me.CheckBox65.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox65.TabIndex = 1
        Me.CheckBox65.Name = "CheckBox65"
        '
        'Panel66
        '
        Me.Panel66.Controls.Add(Me.SplitButton67)
        Me.Panel66.Location = New System.Drawing.Point(8, 444)
        Me.Panel66.Size = New System.Drawing.Size(376, 46)
        Me.Panel66.TabIndex = 6
        Me.Panel66.Name = "Panel66"
        '
        'SplitButton67
        '
        Me.SplitButton67.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton67.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton67.TabIndex = 0
        Me.SplitButton67.Name = "SplitButton67"
        '
        'Panel68
        '
        Me.Panel68.Controls.Add(Me.HeadingUnderline69)
        Me.Panel68.Controls.Add(Me.CheckBox70)
        Me.Panel68.Location = New System.Drawing.Point(8, 496)
        Me.Panel68.Size = New System.Drawing.Size(376, 56)
        Me.Panel68.TabIndex = 7
        Me.Panel68.Name = "Panel68"
        '
        'HeadingUnderline69
        '
        Me.HeadingUnderline69.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline69.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline69.TabIndex = 0
        Me.HeadingUnderline69.Name = "HeadingUnderline69"
        '
        'CheckBox70
        '
        Me.CheckBox70.Location = New System.Drawing.Point(8, 20)
        Me.CheckBox70.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox70.TabIndex = 1
        Me.CheckBox70.Name = "CheckBox70"
        '
        'Panel71
        '
        Me.Panel71.Controls.Add(Me.SplitButton72)
        Me.Panel71.Location = New System.Drawing.Point(8, 558)
        Me.Panel71.Size = New System.Drawing.Size(376, 46)
        Me.Panel71.TabIndex = 8
        Me.Panel71.Name = "Panel71"
        '
        'SplitButton72
        '
        Me.SplitButton72.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton72.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton72.TabIndex = 0
        Me.SplitButton72.Name = "SplitButton72"
        '
        'ComboBox73
        '
        Me.ComboBox73.Location = New System.Drawing.Point(8, 8)
        Me.ComboBox73.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox73.TabIndex = 0
        Me.ComboBox73.Name = "ComboBox73"
        '
        'Panel74
        '
        Me.Panel74.Controls.Add(Me.SplitButton75)
        Me.Panel74.Location = New System.Drawing.Point(8, 36)
        Me.Panel74.Size = New System.Drawing.Size(376, 46)
        Me.Panel74.TabIndex = 1
        Me.Panel74.Name = "Panel74"
        '
        'SplitButton75
        '
        Me.SplitButton75.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton75.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton75.TabIndex = 0
        Me.SplitButton75.Name = "SplitButton75"
        '
        'Panel76
        '
        Me.Panel76.Controls.Add(Me.SplitButton77)
        Me.Panel76.Controls.Add(Me.ComboBox78)
        Me.Panel76.Controls.Add(Me.CheckBox79)
        Me.Panel76.Controls.Add(Me.CheckBox80)
        Me.Panel76.Controls.Add(Me.CheckBox81)
        Me.Panel76.Location = New System.Drawing.Point(8, 88)
        Me.Panel76.Size = New System.Drawing.Size(376, 102)
        Me.Panel76.TabIndex = 2
        Me.Panel76.Name = "Panel76"
        '
        'SplitButton77
        '
        Me.SplitButton77.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton77.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton77.TabIndex = 0
        Me.SplitButton77.Name = "SplitButton77"
        '
        'ComboBox78
        '
        Me.ComboBox78.Location = New System.Drawing.Point(196, 6)
        Me.ComboBox78.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox78.TabIndex = 1
        Me.ComboBox78.Name = "ComboBox78"
        '
        'CheckBox79
        '
        Me.CheckBox79.Location = New System.Drawing.Point(8, 38)
        Me.CheckBox79.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox79.TabIndex = 2
        Me.CheckBox79.Name = "CheckBox79"
        '
        'CheckBox80
        '
        Me.CheckBox80.Location = New System.Drawing.Point(196, 38)
        Me.CheckBox80.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox80.TabIndex = 3
        Me.CheckBox80.Name = "CheckBox80"
        '
        'CheckBox81
        '
        Me.CheckBox81.Location = New System.Drawing.Point(8, 66)
        Me.CheckBox81.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox81.TabIndex = 4
        Me.CheckBox81.Name = "CheckBox81"
        '
        'FileSeparator
        '
        Me.FileSeparator.Name = "FileSeparator"
        '
        'OpenMenuItem
        '
        Me.OpenMenuItem.Name = "OpenMenuItem"
        '
        'SaveMenuItem
        '
        Me.SaveMenuItem.Name = "SaveMenuItem"
        '
        'HelpSeparator
        '
        Me.HelpSeparator.Name = "HelpSeparator"
        '
        'PrintMenuItem
        '
        Me.PrintMenuItem.Name = "PrintMenuItem"
        '
        'HelpMenuItem
        '
        Me.HelpMenuItem.Name = "HelpMenuItem"
        '
        'Menu_Help
        '
        Me.Menu_Help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CloseMenuItem})
        Me.Menu_Help.Name = "Menu_Help"
        '
        'CloseMenuItem
        '
        Me.CloseMenuItem.Name = "CloseMenuItem"
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.ActionButton)
        Me.MainPanel.Location = New System.Drawing.Point(8, 196)
        Me.MainPanel.Size = New System.Drawing.Size(376, 46)
        Me.MainPanel.TabIndex = 3
        Me.MainPanel.Name = "MainPanel"
        '
        'ActionButton
        '
        Me.ActionButton.Location = New System.Drawing.Point(8, 6)
        Me.ActionButton.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton.TabIndex = 0
        Me.ActionButton.Name = "ActionButton"
        '
        'BottomPanel2
        '
        Me.BottomPanel2.Controls.Add(Me.RichTextBox_Notes)
        Me.BottomPanel2.Controls.Add(Me.ShapeHolder)
        Me.BottomPanel2.Location = New System.Drawing.Point(8, 248)
        Me.BottomPanel2.Size = New System.Drawing.Size(376, 166)
        Me.BottomPanel2.TabIndex = 4
        Me.BottomPanel2.Name = "BottomPanel2"
        '
        'RichTextBox_Notes
        '
        Me.RichTextBox_Notes.Location = New System.Drawing.Point(8, 6)
        Me.RichTextBox_Notes.Size = New System.Drawing.Size(364, 80)
        Me.RichTextBox_Notes.TabIndex = 0
        Me.RichTextBox_Notes.Name = "RichTextBox_Notes"
        '
        'ShapeHolder
        '
        Me.ShapeHolder.Location = New System.Drawing.Point(8, 92)
        Me.ShapeHolder.Size = New System.Drawing.Size(364, 60)
        Me.ShapeHolder.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape})
        Me.ShapeHolder.TabIndex = 1
        Me.ShapeHolder.Name = "ShapeHolder"
        '
        'OutlineShape
        '
        Me.OutlineShape.Location = New System.Drawing.Point(4, 4)
        Me.OutlineShape.Size = New System.Drawing.Size(300, 40)
        '
        'PanelNc1
        '
        Me.PanelNc1.Controls.Add(Me.SplitButton12)
        Me.PanelNc1.Location = New System.Drawing.Point(8, 420)
        Me.PanelNc1.Size = New System.Drawing.Size(376, 46)
        Me.PanelNc1.TabIndex = 5
        Me.PanelNc1.Name = "PanelNc1"
        '
        'SplitButton12
        '
        Me.SplitButton12.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton12.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton12.TabIndex = 0
        Me.SplitButton12.Name = "SplitButton12"
        '
        'TabSection1
        '
        Me.TabSection1.Controls.Add(Me.LabelNc10)
        Me.TabSection1.Controls.Add(Me.SplitButton8)
        Me.TabSection1.Controls.Add(Me.SplitButton9)
        Me.TabSection1.Controls.Add(Me.SplitButton10)
        Me.TabSection1.Controls.Add(Me.SplitButton11)
        Me.TabSection1.Controls.Add(Me.SplitButton122)
        Me.TabSection1.Controls.Add(Me.LabelNc11)
        Me.TabSection1.Controls.Add(Me.SplitButton13)
        Me.TabSection1.Controls.Add(Me.LabelNc12)
        Me.TabSection1.Controls.Add(Me.SplitButton14)
        Me.TabSection1.Controls.Add(Me.LabelNc13)
        Me.TabSection1.Controls.Add(Me.SplitButton15)
        Me.TabSection1.Controls.Add(Me.LabelNc14)
        Me.TabSection1.Controls.Add(Me.SplitButton16)
        Me.TabSection1.Controls.Add(Me.SplitButton17)
        Me.TabSection1.Controls.Add(Me.LabelNc15)
        Me.TabSection1.Controls.Add(Me.LabelNc16)
        Me.TabSection1.Controls.Add(Me.LabelNc17)
        Me.TabSection1.Controls.Add(Me.SplitButton18)
        Me.TabSection1.Controls.Add(Me.SplitButton19)
        Me.TabSection1.Controls.Add(Me.LabelNc18)
        Me.TabSection1.Controls.Add(Me.SplitButton202)
        Me.TabSection1.Controls.Add(Me.SplitButton21)
        Me.TabSection1.Controls.Add(Me.LabelNc19)
        Me.TabSection1.Controls.Add(Me.LabelNc20)
        Me.TabSection1.Controls.Add(Me.LabelNc21)
        Me.TabSection1.Controls.Add(Me.PanelNc3)
        Me.TabSection1.AutoScroll = True
        Me.TabSection1.BackColor = System.Drawing.Color.White
        Me.TabSection1.UseVisualStyleBackColor = False
        Me.TabSection1.Name = "TabSection1"
        '
        'PanelLabelTop12
        '
        Me.PanelLabelTop12.Controls.Add(Me.ButtonNc1)
        Me.PanelLabelTop12.Location = New System.Drawing.Point(8, 472)
        Me.PanelLabelTop12.Size = New System.Drawing.Size(376, 64)
        Me.PanelLabelTop12.TabIndex = 6
        Me.PanelLabelTop12.Name = "PanelLabelTop12"
        '
        'ButtonNc1
        '
        Me.ButtonNc1.Location = New System.Drawing.Point(8, 24)
        Me.ButtonNc1.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc1.TabIndex = 0
        Me.ButtonNc1.Name = "ButtonNc1"
        '
        'TabControlNc1
        '
        Me.TabControlNc1.Controls.Add(Me.TabSection2)
        Me.TabControlNc1.Controls.Add(Me.TabSection3)
        Me.TabControlNc1.Controls.Add(Me.TabPage11)
        Me.TabControlNc1.Controls.Add(Me.TabPage54)
        Me.TabControlNc1.Controls.Add(Me.TabPage12)
        Me.TabControlNc1.Controls.Add(Me.TabPage2)
        Me.TabControlNc1.Location = New System.Drawing.Point(8, 622)
        Me.TabControlNc1.Size = New System.Drawing.Size(364, 220)
        Me.TabControlNc1.TabIndex = 11
        Me.TabControlNc1.Name = "TabControlNc1"
        '
        'TabSection2
        '
        Me.TabSection2.Controls.Add(Me.LabelNc29)
        Me.TabSection2.Controls.Add(Me.LabelNc30)
        Me.TabSection2.Controls.Add(Me.SplitButton222)
        Me.TabSection2.Controls.Add(Me.LabelNc31)
        Me.TabSection2.Controls.Add(Me.LabelNc32)
        Me.TabSection2.Controls.Add(Me.LabelNc33)
        Me.TabSection2.Controls.Add(Me.SplitButton23)
        Me.TabSection2.Controls.Add(Me.SplitButton242)
        Me.TabSection2.Controls.Add(Me.LabelNc34)
        Me.TabSection2.Controls.Add(Me.SplitButton25)
        Me.TabSection2.Controls.Add(Me.LabelNc35)
        Me.TabSection2.Controls.Add(Me.SplitButton26)
        Me.TabSection2.Controls.Add(Me.LabelNc36)
        Me.TabSection2.Controls.Add(Me.SplitButton27)
        Me.TabSection2.Controls.Add(Me.SplitButton28)
        Me.TabSection2.Controls.Add(Me.LabelNc37)
        Me.TabSection2.Controls.Add(Me.SplitButton29)
        Me.TabSection2.Controls.Add(Me.SplitButton30)
        Me.TabSection2.Controls.Add(Me.SplitButton31)
        Me.TabSection2.Controls.Add(Me.LabelNc38)
        Me.TabSection2.Controls.Add(Me.SplitButton32)
        Me.TabSection2.Controls.Add(Me.SplitButton33)
        Me.TabSection2.Controls.Add(Me.SplitButton34)
        Me.TabSection2.Controls.Add(Me.LabelNc39)
        Me.TabSection2.Controls.Add(Me.SplitButton110)
        Me.TabSection2.Controls.Add(Me.LabelNc212)
        Me.TabSection2.Controls.Add(Me.LabelNc311)
        Me.TabSection2.Controls.Add(Me.SplitButton42)
        Me.TabSection2.Controls.Add(Me.SplitButton52)
        Me.TabSection2.Controls.Add(Me.SplitButton62)
        Me.TabSection2.Controls.Add(Me.SplitButton73)
        Me.TabSection2.Controls.Add(Me.SplitButton82)
        Me.TabSection2.Controls.Add(Me.SplitButton92)
        Me.TabSection2.Controls.Add(Me.LabelNc102)
        Me.TabSection2.AutoScroll = True
        Me.TabSection2.BackColor = System.Drawing.Color.White
        Me.TabSection2.UseVisualStyleBackColor = False
        Me.TabSection2.Name = "TabSection2"
        '
        'PanelNc2
        '
        Me.PanelNc2.Controls.Add(Me.LabelNc1)
        Me.PanelNc2.Controls.Add(Me.SplitButton22)
        Me.PanelNc2.Controls.Add(Me.LabelNc2)
        Me.PanelNc2.Controls.Add(Me.SplitButton3)
        Me.PanelNc2.Controls.Add(Me.LabelNc3)
        Me.PanelNc2.Controls.Add(Me.LabelNc4)
        Me.PanelNc2.Controls.Add(Me.SplitButton4)
        Me.PanelNc2.Controls.Add(Me.LabelNc5)
        Me.PanelNc2.Controls.Add(Me.LabelNc6)
        Me.PanelNc2.Controls.Add(Me.LabelNc7)
        Me.PanelNc2.Location = New System.Drawing.Point(8, 542)
        Me.PanelNc2.Size = New System.Drawing.Size(376, 162)
        Me.PanelNc2.TabIndex = 7
        Me.PanelNc2.Name = "PanelNc2"
        '
        'LabelNc1
        '
        Me.LabelNc1.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc1.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc1.TabIndex = 0
        Me.LabelNc1.Name = "LabelNc1"
        '
        'SplitButton22
        '
        Me.SplitButton22.Location = New System.Drawing.Point(196, 6)
        Me.SplitButton22.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton22.TabIndex = 1
        Me.SplitButton22.Name = "SplitButton22"
        '
        'LabelNc2
        '
        Me.LabelNc2.Location = New System.Drawing.Point(8, 38)
        Me.LabelNc2.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc2.TabIndex = 2
        Me.LabelNc2.Name = "LabelNc2"
        '
        'SplitButton3
        '
        Me.SplitButton3.Location = New System.Drawing.Point(196, 38)
        Me.SplitButton3.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton3.TabIndex = 3
        Me.SplitButton3.Name = "SplitButton3"
        '
        'LabelNc3
        '
        Me.LabelNc3.Location = New System.Drawing.Point(8, 70)
        Me.LabelNc3.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc3.TabIndex = 4
        Me.LabelNc3.Name = "LabelNc3"
        '
        'LabelNc4
        '
        Me.LabelNc4.Location = New System.Drawing.Point(196, 70)
        Me.LabelNc4.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc4.TabIndex = 5
        Me.LabelNc4.Name = "LabelNc4"
        '
        'SplitButton4
        '
        Me.SplitButton4.Location = New System.Drawing.Point(8, 96)
        Me.SplitButton4.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton4.TabIndex = 6
        Me.SplitButton4.Name = "SplitButton4"
        '
        'LabelNc5
        '
        Me.LabelNc5.Location = New System.Drawing.Point(196, 96)
        Me.LabelNc5.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc5.TabIndex = 7
        Me.LabelNc5.Name = "LabelNc5"
        '
        'LabelNc6
        '
        Me.LabelNc6.Location = New System.Drawing.Point(8, 128)
        Me.LabelNc6.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc6.TabIndex = 8
        Me.LabelNc6.Name = "LabelNc6"
        '
        'LabelNc7
        '
        Me.LabelNc7.Location = New System.Drawing.Point(196, 128)
        Me.LabelNc7.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc7.TabIndex = 9
        Me.LabelNc7.Name = "LabelNc7"
        '
        'SplitButton5
        '
        Me.SplitButton5.Location = New System.Drawing.Point(8, 710)
        Me.SplitButton5.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton5.TabIndex = 8
        Me.SplitButton5.Name = "SplitButton5"
        '
        'SplitButton6
        '
        Me.SplitButton6.Location = New System.Drawing.Point(196, 710)
        Me.SplitButton6.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton6.TabIndex = 9
        Me.SplitButton6.Name = "SplitButton6"
        '
        'LabelNc8
        '
        Me.LabelNc8.Location = New System.Drawing.Point(8, 742)
        Me.LabelNc8.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc8.TabIndex = 10
        Me.LabelNc8.Name = "LabelNc8"
        '
        'LabelNc9
        '
        Me.LabelNc9.Location = New System.Drawing.Point(196, 742)
        Me.LabelNc9.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc9.TabIndex = 11
        Me.LabelNc9.Name = "LabelNc9"
        '
        'SplitButton7
        '
        Me.SplitButton7.Location = New System.Drawing.Point(8, 768)
        Me.SplitButton7.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton7.TabIndex = 12
        Me.SplitButton7.Name = "SplitButton7"
        '
        'LabelNc10
        '
        Me.LabelNc10.Location = New System.Drawing.Point(8, 8)
        Me.LabelNc10.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc10.TabIndex = 0
        Me.LabelNc10.Name = "LabelNc10"
        '
        'SplitButton8
        '
        Me.SplitButton8.Location = New System.Drawing.Point(196, 8)
        Me.SplitButton8.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton8.TabIndex = 1
        Me.SplitButton8.Name = "SplitButton8"
        '
        'SplitButton9
        '
        Me.SplitButton9.Location = New System.Drawing.Point(8, 40)
        Me.SplitButton9.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton9.TabIndex = 2
        Me.SplitButton9.Name = "SplitButton9"
        '
        'SplitButton10
        '
        Me.SplitButton10.Location = New System.Drawing.Point(196, 40)
        Me.SplitButton10.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton10.TabIndex = 3
        Me.SplitButton10.Name = "SplitButton10"
        '
        'SplitButton11
        '
        Me.SplitButton11.Location = New System.Drawing.Point(8, 72)
        Me.SplitButton11.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton11.TabIndex = 4
        Me.SplitButton11.Name = "SplitButton11"
        '
        'SplitButton122
        '
        Me.SplitButton122.Location = New System.Drawing.Point(196, 72)
        Me.SplitButton122.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton122.TabIndex = 5
        Me.SplitButton122.Name = "SplitButton122"
        '
        'LabelNc11
        '
        Me.LabelNc11.Location = New System.Drawing.Point(8, 104)
        Me.LabelNc11.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc11.TabIndex = 6
        Me.LabelNc11.Name = "LabelNc11"
        '
        'SplitButton13
        '
        Me.SplitButton13.Location = New System.Drawing.Point(196, 104)
        Me.SplitButton13.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton13.TabIndex = 7
        Me.SplitButton13.Name = "SplitButton13"
        '
        'LabelNc12
        '
        Me.LabelNc12.Location = New System.Drawing.Point(8, 136)
        Me.LabelNc12.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc12.TabIndex = 8
        Me.LabelNc12.Name = "LabelNc12"
        '
        'SplitButton14
        '
        Me.SplitButton14.Location = New System.Drawing.Point(196, 136)
        Me.SplitButton14.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton14.TabIndex = 9
        Me.SplitButton14.Name = "SplitButton14"
        '
        'LabelNc13
        '
        Me.LabelNc13.Location = New System.Drawing.Point(8, 168)
        Me.LabelNc13.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc13.TabIndex = 10
        Me.LabelNc13.Name = "LabelNc13"
        '
        'SplitButton15
        '
        Me.SplitButton15.Location = New System.Drawing.Point(196, 168)
        Me.SplitButton15.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton15.TabIndex = 11
        Me.SplitButton15.Name = "SplitButton15"
        '
        'LabelNc14
        '
        Me.LabelNc14.Location = New System.Drawing.Point(8, 200)
        Me.LabelNc14.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc14.TabIndex = 12
        Me.LabelNc14.Name = "LabelNc14"
        '
        'SplitButton16
        '
        Me.SplitButton16.Location = New System.Drawing.Point(196, 200)
        Me.SplitButton16.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton16.TabIndex = 13
        Me.SplitButton16.Name = "SplitButton16"
        '
        'SplitButton17
        '
        Me.SplitButton17.Location = New System.Drawing.Point(8, 232)
        Me.SplitButton17.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton17.TabIndex = 14
        Me.SplitButton17.Name = "SplitButton17"
        '
        'LabelNc15
        '
        Me.LabelNc15.Location = New System.Drawing.Point(196, 232)
        Me.LabelNc15.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc15.TabIndex = 15
        Me.LabelNc15.Name = "LabelNc15"
        '
        'LabelNc16
        '
        Me.LabelNc16.Location = New System.Drawing.Point(8, 264)
        Me.LabelNc16.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc16.TabIndex = 16
        Me.LabelNc16.Name = "LabelNc16"
        '
        'LabelNc17
        '
        Me.LabelNc17.Location = New System.Drawing.Point(196, 264)
        Me.LabelNc17.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc17.TabIndex = 17
        Me.LabelNc17.Name = "LabelNc17"
        '
        'SplitButton18
        '
        Me.SplitButton18.Location = New System.Drawing.Point(8, 290)
        Me.SplitButton18.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton18.TabIndex = 18
        Me.SplitButton18.Name = "SplitButton18"
        '
        'SplitButton19
        '
        Me.SplitButton19.Location = New System.Drawing.Point(196, 290)
        Me.SplitButton19.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton19.TabIndex = 19
        Me.SplitButton19.Name = "SplitButton19"
        '
        'LabelNc18
        '
        Me.LabelNc18.Location = New System.Drawing.Point(8, 322)
        Me.LabelNc18.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc18.TabIndex = 20
        Me.LabelNc18.Name = "LabelNc18"
        '
        'SplitButton202
        '
        Me.SplitButton202.Location = New System.Drawing.Point(196, 322)
        Me.SplitButton202.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton202.TabIndex = 21
        Me.SplitButton202.Name = "SplitButton202"
        '
        'SplitButton21
        '
        Me.SplitButton21.Location = New System.Drawing.Point(8, 354)
        Me.SplitButton21.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton21.TabIndex = 22
        Me.SplitButton21.Name = "SplitButton21"
        '
        'LabelNc19
        '
        Me.LabelNc19.Location = New System.Drawing.Point(196, 354)
        Me.LabelNc19.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc19.TabIndex = 23
        Me.LabelNc19.Name = "LabelNc19"
        '
        'LabelNc20
        '
        Me.LabelNc20.Location = New System.Drawing.Point(8, 386)
        Me.LabelNc20.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc20.TabIndex = 24
        Me.LabelNc20.Name = "LabelNc20"
        '
        'LabelNc21
        '
        Me.LabelNc21.Location = New System.Drawing.Point(196, 386)
        Me.LabelNc21.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc21.TabIndex = 25
        Me.LabelNc21.Name = "LabelNc21"
        '
        'TabSection3
        '
        Me.TabSection3.Controls.Add(Me.PanelNc12)
        Me.TabSection3.Controls.Add(Me.LabelNc232)
        Me.TabSection3.Controls.Add(Me.SplitButton243)
        Me.TabSection3.Controls.Add(Me.SplitButton252)
        Me.TabSection3.Controls.Add(Me.SplitButton263)
        Me.TabSection3.Controls.Add(Me.LabelNc272)
        Me.TabSection3.Controls.Add(Me.LabelNc282)
        Me.TabSection3.Controls.Add(Me.SplitButton292)
        Me.TabSection3.Controls.Add(Me.SplitButton302)
        Me.TabSection3.Controls.Add(Me.LabelNc313)
        Me.TabSection3.Controls.Add(Me.SplitButton325)
        Me.TabSection3.Controls.Add(Me.LabelNc332)
        Me.TabSection3.Controls.Add(Me.SplitButton343)
        Me.TabSection3.Controls.Add(Me.LabelNc354)
        Me.TabSection3.Controls.Add(Me.LabelNc363)
        Me.TabSection3.Controls.Add(Me.LabelNc372)
        Me.TabSection3.Controls.Add(Me.SplitButton38)
        Me.TabSection3.Controls.Add(Me.SplitButton39)
        Me.TabSection3.Controls.Add(Me.LabelNc40)
        Me.TabSection3.Controls.Add(Me.LabelNc41)
        Me.TabSection3.Controls.Add(Me.SplitButton422)
        Me.TabSection3.Controls.Add(Me.SplitButton43)
        Me.TabSection3.Controls.Add(Me.SplitButton44)
        Me.TabSection3.Controls.Add(Me.SplitButton45)
        Me.TabSection3.AutoScroll = True
        Me.TabSection3.BackColor = System.Drawing.Color.White
        Me.TabSection3.UseVisualStyleBackColor = False
        Me.TabSection3.Name = "TabSection3"
        '
        'PanelNc3
        '
        Me.PanelNc3.Controls.Add(Me.LabelNc22)
        Me.PanelNc3.Controls.Add(Me.LabelNc23)
        Me.PanelNc3.Controls.Add(Me.LabelNc24)
        Me.PanelNc3.Controls.Add(Me.LabelNc25)
        Me.PanelNc3.Controls.Add(Me.LabelNc26)
        Me.PanelNc3.Controls.Add(Me.LabelNc27)
        Me.PanelNc3.Controls.Add(Me.LabelNc28)
        Me.PanelNc3.Location = New System.Drawing.Point(8, 412)
        Me.PanelNc3.Size = New System.Drawing.Size(376, 118)
        Me.PanelNc3.TabIndex = 26
        Me.PanelNc3.Name = "PanelNc3"
        '
        'LabelNc22
        '
        Me.LabelNc22.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc22.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc22.TabIndex = 0
        Me.LabelNc22.Name = "LabelNc22"
        '
        'LabelNc23
        '
        Me.LabelNc23.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc23.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc23.TabIndex = 1
        Me.LabelNc23.Name = "LabelNc23"
        '
        'LabelNc24
        '
        Me.LabelNc24.Location = New System.Drawing.Point(8, 32)
        Me.LabelNc24.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc24.TabIndex = 2
        Me.LabelNc24.Name = "LabelNc24"
        '
        'LabelNc25
        '
        Me.LabelNc25.Location = New System.Drawing.Point(196, 32)
        Me.LabelNc25.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc25.TabIndex = 3
        Me.LabelNc25.Name = "LabelNc25"
        '
        'LabelNc26
        '
        Me.LabelNc26.Location = New System.Drawing.Point(8, 58)
        Me.LabelNc26.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc26.TabIndex = 4
        Me.LabelNc26.Name = "LabelNc26"
        '
        'LabelNc27
        '
        Me.LabelNc27.Location = New System.Drawing.Point(196, 58)
        Me.LabelNc27.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc27.TabIndex = 5
        Me.LabelNc27.Name = "LabelNc27"
        '
        'LabelNc28
        '
        Me.LabelNc28.Location = New System.Drawing.Point(8, 84)
        Me.LabelNc28.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc28.TabIndex = 6
        Me.LabelNc28.Name = "LabelNc28"
        '
        'LabelNc29
        '
        Me.LabelNc29.Location = New System.Drawing.Point(8, 8)
        Me.LabelNc29.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc29.TabIndex = 0
        Me.LabelNc29.Name = "LabelNc29"
        '
        'LabelNc30
        '
        Me.LabelNc30.Location = New System.Drawing.Point(196, 8)
        Me.LabelNc30.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc30.TabIndex = 1
        Me.LabelNc30.Name = "LabelNc30"
        '
        'SplitButton222
        '
        Me.SplitButton222.Location = New System.Drawing.Point(8, 34)
        Me.SplitButton222.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton222.TabIndex = 2
        Me.SplitButton222.Name = "SplitButton222"
        '
        'LabelNc31
        '
        Me.LabelNc31.Location = New System.Drawing.Point(196, 34)
        Me.LabelNc31.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc31.TabIndex = 3
        Me.LabelNc31.Name = "LabelNc31"
        '
        'LabelNc32
        '
        Me.LabelNc32.Location = New System.Drawing.Point(8, 66)
        Me.LabelNc32.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc32.TabIndex = 4
        Me.LabelNc32.Name = "LabelNc32"
        '
        'LabelNc33
        '
        Me.LabelNc33.Location = New System.Drawing.Point(196, 66)
        Me.LabelNc33.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc33.TabIndex = 5
        Me.LabelNc33.Name = "LabelNc33"
        '
        'SplitButton23
        '
        Me.SplitButton23.Location = New System.Drawing.Point(8, 92)
        Me.SplitButton23.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton23.TabIndex = 6
        Me.SplitButton23.Name = "SplitButton23"
        '
        'SplitButton242
        '
        Me.SplitButton242.Location = New System.Drawing.Point(196, 92)
        Me.SplitButton242.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton242.TabIndex = 7
        Me.SplitButton242.Name = "SplitButton242"
        '
        'LabelNc34
        '
        Me.LabelNc34.Location = New System.Drawing.Point(8, 124)
        Me.LabelNc34.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc34.TabIndex = 8
        Me.LabelNc34.Name = "LabelNc34"
        '
        'SplitButton25
        '
        Me.SplitButton25.Location = New System.Drawing.Point(196, 124)
        Me.SplitButton25.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton25.TabIndex = 9
        Me.SplitButton25.Name = "SplitButton25"
        '
        'LabelNc35
        '
        Me.LabelNc35.Location = New System.Drawing.Point(8, 156)
        Me.LabelNc35.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc35.TabIndex = 10
        Me.LabelNc35.Name = "LabelNc35"
        '
        'SplitButton26
        '
        Me.SplitButton26.Location = New System.Drawing.Point(196, 156)
        Me.SplitButton26.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton26.TabIndex = 11
        Me.SplitButton26.Name = "SplitButton26"
        '
        'LabelNc36
        '
        Me.LabelNc36.Location = New System.Drawing.Point(8, 188)
        Me.LabelNc36.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc36.TabIndex = 12
        Me.LabelNc36.Name = "LabelNc36"
        '
        'SplitButton27
        '
        Me.SplitButton27.Location = New System.Drawing.Point(196, 188)
        Me.SplitButton27.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton27.TabIndex = 13
        Me.SplitButton27.Name = "SplitButton27"
        '
        'SplitButton28
        '
        Me.SplitButton28.Location = New System.Drawing.Point(8, 220)
        Me.SplitButton28.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton28.TabIndex = 14
        Me.SplitButton28.Name = "SplitButton28"
        '
        'LabelNc37
        '
        Me.LabelNc37.Location = New System.Drawing.Point(196, 220)
        Me.LabelNc37.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc37.TabIndex = 15
        Me.LabelNc37.Name = "LabelNc37"
        '
        'SplitButton29
        '
        Me.SplitButton29.Location = New System.Drawing.Point(8, 252)
        Me.SplitButton29.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton29.TabIndex = 16
        Me.SplitButton29.Name = "SplitButton29"
        '
        'SplitButton30
        '
        Me.SplitButton30.Location = New System.Drawing.Point(196, 252)
        Me.SplitButton30.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton30.TabIndex = 17
        Me.SplitButton30.Name = "SplitButton30"
        '
        'SplitButton31
        '
        Me.SplitButton31.Location = New System.Drawing.Point(8, 284)
        Me.SplitButton31.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton31.TabIndex = 18
        Me.SplitButton31.Name = "SplitButton31"
        '
        'LabelNc38
        '
        Me.LabelNc38.Location = New System.Drawing.Point(196, 284)
        Me.LabelNc38.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc38.TabIndex = 19
        Me.LabelNc38.Name = "LabelNc38"
        '
        'SplitButton32
        '
        Me.SplitButton32.Location = New System.Drawing.Point(8, 316)
        Me.SplitButton32.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton32.TabIndex = 20
        Me.SplitButton32.Name = "SplitButton32"
        '
        'SplitButton33
        '
        Me.SplitButton33.Location = New System.Drawing.Point(196, 316)
        Me.SplitButton33.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton33.TabIndex = 21
        Me.SplitButton33.Name = "SplitButton33"
        '
        'SplitButton34
        '
        Me.SplitButton34.Location = New System.Drawing.Point(8, 348)
        Me.SplitButton34.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton34.TabIndex = 22
        Me.SplitButton34.Name = "SplitButton34"
        '
        'LabelNc39
        '
        Me.LabelNc39.Location = New System.Drawing.Point(196, 348)
        Me.LabelNc39.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc39.TabIndex = 23
        Me.LabelNc39.Name = "LabelNc39"
        '
        'SplitButton110
        '
        Me.SplitButton110.Location = New System.Drawing.Point(8, 380)
        Me.SplitButton110.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton110.TabIndex = 24
        Me.SplitButton110.Name = "SplitButton110"
        '
        'LabelNc212
        '
        Me.LabelNc212.Location = New System.Drawing.Point(196, 380)
        Me.LabelNc212.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc212.TabIndex = 25
        Me.LabelNc212.Name = "LabelNc212"
        '
        'LabelNc311
        '
        Me.LabelNc311.Location = New System.Drawing.Point(8, 412)
        Me.LabelNc311.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc311.TabIndex = 26
        Me.LabelNc311.Name = "LabelNc311"
        '
        'SplitButton42
        '
        Me.SplitButton42.Location = New System.Drawing.Point(196, 412)
        Me.SplitButton42.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton42.TabIndex = 27
        Me.SplitButton42.Name = "SplitButton42"
        '
        'SplitButton52
        '
        Me.SplitButton52.Location = New System.Drawing.Point(8, 444)
        Me.SplitButton52.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton52.TabIndex = 28
        Me.SplitButton52.Name = "SplitButton52"
        '
        'SplitButton62
        '
        Me.SplitButton62.Location = New System.Drawing.Point(196, 444)
        Me.SplitButton62.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton62.TabIndex = 29
        Me.SplitButton62.Name = "SplitButton62"
        '
        'SplitButton73
        '
        Me.SplitButton73.Location = New System.Drawing.Point(8, 476)
        Me.SplitButton73.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton73.TabIndex = 30
        Me.SplitButton73.Name = "SplitButton73"
        '
        'SplitButton82
        '
        Me.SplitButton82.Location = New System.Drawing.Point(196, 476)
        Me.SplitButton82.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton82.TabIndex = 31
        Me.SplitButton82.Name = "SplitButton82"
        '
        'SplitButton92
        '
        Me.SplitButton92.Location = New System.Drawing.Point(8, 508)
        Me.SplitButton92.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton92.TabIndex = 32
        Me.SplitButton92.Name = "SplitButton92"
        '
        'LabelNc102
        '
        Me.LabelNc102.Location = New System.Drawing.Point(196, 508)
        Me.LabelNc102.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc102.TabIndex = 33
        Me.LabelNc102.Name = "LabelNc102"
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.LabelNc46)
        Me.TabPage11.Controls.Add(Me.SplitButton47)
        Me.TabPage11.Controls.Add(Me.LabelNc48)
        Me.TabPage11.Controls.Add(Me.SplitButton49)
        Me.TabPage11.Controls.Add(Me.LabelNc50)
        Me.TabPage11.Controls.Add(Me.SplitButton51)
        Me.TabPage11.Controls.Add(Me.SplitButton522)
        Me.TabPage11.Controls.Add(Me.SplitButton53)
        Me.TabPage11.Controls.Add(Me.PanelNc55)
        Me.TabPage11.Controls.Add(Me.SplitButton66)
        Me.TabPage11.Controls.Add(Me.LabelNc67)
        Me.TabPage11.Controls.Add(Me.LabelNc68)
        Me.TabPage11.Controls.Add(Me.LabelNc69)
        Me.TabPage11.Controls.Add(Me.LabelNc70)
        Me.TabPage11.Controls.Add(Me.SplitButton71)
        Me.TabPage11.Controls.Add(Me.LabelNc72)
        Me.TabPage11.Controls.Add(Me.LabelNc73)
        Me.TabPage11.Controls.Add(Me.LabelNc74)
        Me.TabPage11.Controls.Add(Me.SplitButton752)
        Me.TabPage11.Controls.Add(Me.LabelNc76)
        Me.TabPage11.Controls.Add(Me.LabelNc77)
        Me.TabPage11.Controls.Add(Me.LabelNc78)
        Me.TabPage11.Controls.Add(Me.LabelNc79)
        Me.TabPage11.Controls.Add(Me.SplitButton80)
        Me.TabPage11.AutoScroll = True
        Me.TabPage11.BackColor = System.Drawing.Color.White
        Me.TabPage11.UseVisualStyleBackColor = False
        Me.TabPage11.Name = "TabPage11"
        '
        'PanelNc12
        '
        Me.PanelNc12.Controls.Add(Me.LabelNc132)
        Me.PanelNc12.Controls.Add(Me.LabelNc142)
        Me.PanelNc12.Controls.Add(Me.LabelNc152)
        Me.PanelNc12.Controls.Add(Me.LabelNc162)
        Me.PanelNc12.Controls.Add(Me.SplitButton172)
        Me.PanelNc12.Controls.Add(Me.LabelNc182)
        Me.PanelNc12.Controls.Add(Me.LabelNc192)
        Me.PanelNc12.Controls.Add(Me.LabelNc202)
        Me.PanelNc12.Controls.Add(Me.SplitButton212)
        Me.PanelNc12.Controls.Add(Me.LabelNc222)
        Me.PanelNc12.Location = New System.Drawing.Point(8, 8)
        Me.PanelNc12.Size = New System.Drawing.Size(376, 156)
        Me.PanelNc12.TabIndex = 0
        Me.PanelNc12.Name = "PanelNc12"
        '
        'LabelNc132
        '
        Me.LabelNc132.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc132.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc132.TabIndex = 0
        Me.LabelNc132.Name = "LabelNc132"
        '
        'LabelNc142
        '
        Me.LabelNc142.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc142.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc142.TabIndex = 1
        Me.LabelNc142.Name = "LabelNc142"
        '
        'LabelNc152
        '
        Me.LabelNc152.Location = New System.Drawing.Point(8, 32)
        Me.LabelNc152.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc152.TabIndex = 2
        Me.LabelNc152.Name = "LabelNc152"
        '
        'LabelNc162
        '
        Me.LabelNc162.Location = New System.Drawing.Point(196, 32)
        Me.LabelNc162.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc162.TabIndex = 3
        Me.LabelNc162.Name = "LabelNc162"
        '
        'SplitButton172
        '
        Me.SplitButton172.Location = New System.Drawing.Point(8, 58)
        Me.SplitButton172.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton172.TabIndex = 4
        Me.SplitButton172.Name = "SplitButton172"
        '
        'LabelNc182
        '
        Me.LabelNc182.Location = New System.Drawing.Point(196, 58)
        Me.LabelNc182.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc182.TabIndex = 5
        Me.LabelNc182.Name = "LabelNc182"
        '
        'LabelNc192
        '
        Me.LabelNc192.Location = New System.Drawing.Point(8, 90)
        Me.LabelNc192.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc192.TabIndex = 6
        Me.LabelNc192.Name = "LabelNc192"
        '
        'LabelNc202
        '
        Me.LabelNc202.Location = New System.Drawing.Point(196, 90)
        Me.LabelNc202.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc202.TabIndex = 7
        Me.LabelNc202.Name = "LabelNc202"
        '
        'SplitButton212
        '
        Me.SplitButton212.Location = New System.Drawing.Point(8, 116)
        Me.SplitButton212.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton212.TabIndex = 8
        Me.SplitButton212.Name = "SplitButton212"
        '
        'LabelNc222
        '
        Me.LabelNc222.Location = New System.Drawing.Point(196, 116)
        Me.LabelNc222.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc222.TabIndex = 9
        Me.LabelNc222.Name = "LabelNc222"
        '
        'LabelNc232
        '
        Me.LabelNc232.Location = New System.Drawing.Point(8, 170)
        Me.LabelNc232.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc232.TabIndex = 1
        Me.LabelNc232.Name = "LabelNc232"
        '
        'SplitButton243
        '
        Me.SplitButton243.Location = New System.Drawing.Point(196, 170)
        Me.SplitButton243.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton243.TabIndex = 2
        Me.SplitButton243.Name = "SplitButton243"
        '
        'SplitButton252
        '
        Me.SplitButton252.Location = New System.Drawing.Point(8, 202)
        Me.SplitButton252.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton252.TabIndex = 3
        Me.SplitButton252.Name = "SplitButton252"
        '
        'SplitButton263
        '
        Me.SplitButton263.Location = New System.Drawing.Point(196, 202)
        Me.SplitButton263.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton263.TabIndex = 4
        Me.SplitButton263.Name = "SplitButton263"
        '
        'LabelNc272
        '
        Me.LabelNc272.Location = New System.Drawing.Point(8, 234)
        Me.LabelNc272.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc272.TabIndex = 5
        Me.LabelNc272.Name = "LabelNc272"
        '
        'LabelNc282
        '
        Me.LabelNc282.Location = New System.Drawing.Point(196, 234)
        Me.LabelNc282.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc282.TabIndex = 6
        Me.LabelNc282.Name = "LabelNc282"
        '
        'SplitButton292
        '
        Me.SplitButton292.Location = New System.Drawing.Point(8, 260)
        Me.SplitButton292.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton292.TabIndex = 7
        Me.SplitButton292.Name = "SplitButton292"
        '
        'SplitButton302
        '
        Me.SplitButton302.Location = New System.Drawing.Point(196, 260)
        Me.SplitButton302.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton302.TabIndex = 8
        Me.SplitButton302.Name = "SplitButton302"
        '
        'LabelNc313
        '
        Me.LabelNc313.Location = New System.Drawing.Point(8, 292)
        Me.LabelNc313.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc313.TabIndex = 9
        Me.LabelNc313.Name = "LabelNc313"
        '
        'SplitButton325
        '
        Me.SplitButton325.Location = New System.Drawing.Point(196, 292)
        Me.SplitButton325.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton325.TabIndex = 10
        Me.SplitButton325.Name = "SplitButton325"
        '
        'LabelNc332
        '
        Me.LabelNc332.Location = New System.Drawing.Point(8, 324)
        Me.LabelNc332.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc332.TabIndex = 11
        Me.LabelNc332.Name = "LabelNc332"
        '
        'SplitButton343
        '
        Me.SplitButton343.Location = New System.Drawing.Point(196, 324)
        Me.SplitButton343.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton343.TabIndex = 12
        Me.SplitButton343.Name = "SplitButton343"
        '
        'LabelNc354
        '
        Me.LabelNc354.Location = New System.Drawing.Point(8, 356)
        Me.LabelNc354.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc354.TabIndex = 13
        Me.LabelNc354.Name = "LabelNc354"
        '
        'LabelNc363
        '
        Me.LabelNc363.Location = New System.Drawing.Point(196, 356)
        Me.LabelNc363.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc363.TabIndex = 14
        Me.LabelNc363.Name = "LabelNc363"
        '
        'LabelNc372
        '
        Me.LabelNc372.Location = New System.Drawing.Point(8, 382)
        Me.LabelNc372.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc372.TabIndex = 15
        Me.LabelNc372.Name = "LabelNc372"
        '
        'SplitButton38
        '
        Me.SplitButton38.Location = New System.Drawing.Point(196, 382)
        Me.SplitButton38.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton38.TabIndex = 16
        Me.SplitButton38.Name = "SplitButton38"
        '
        'SplitButton39
        '
        Me.SplitButton39.Location = New System.Drawing.Point(8, 414)
        Me.SplitButton39.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton39.TabIndex = 17
        Me.SplitButton39.Name = "SplitButton39"
        '
        'LabelNc40
        '
        Me.LabelNc40.Location = New System.Drawing.Point(196, 414)
        Me.LabelNc40.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc40.TabIndex = 18
        Me.LabelNc40.Name = "LabelNc40"
        '
        'LabelNc41
        '
        Me.LabelNc41.Location = New System.Drawing.Point(8, 446)
        Me.LabelNc41.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc41.TabIndex = 19
        Me.LabelNc41.Name = "LabelNc41"
        '
        'SplitButton422
        '
        Me.SplitButton422.Location = New System.Drawing.Point(196, 446)
        Me.SplitButton422.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton422.TabIndex = 20
        Me.SplitButton422.Name = "SplitButton422"
        '
        'SplitButton43
        '
        Me.SplitButton43.Location = New System.Drawing.Point(8, 478)
        Me.SplitButton43.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton43.TabIndex = 21
        Me.SplitButton43.Name = "SplitButton43"
        '
        'SplitButton44
        '
        Me.SplitButton44.Location = New System.Drawing.Point(196, 478)
        Me.SplitButton44.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton44.TabIndex = 22
        Me.SplitButton44.Name = "SplitButton44"
        '
        'SplitButton45
        '
        Me.SplitButton45.Location = New System.Drawing.Point(8, 510)
        Me.SplitButton45.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton45.TabIndex = 23
        Me.SplitButton45.Name = "SplitButton45"
        '
        'LabelNc46
        '
        Me.LabelNc46.Location = New System.Drawing.Point(8, 8)
        Me.LabelNc46.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc46.TabIndex = 0
        Me.LabelNc46.Name = "LabelNc46"
        '
        'SplitButton47
        '
        Me.SplitButton47.Location = New System.Drawing.Point(196, 8)
        Me.SplitButton47.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton47.TabIndex = 1
        Me.SplitButton47.Name = "SplitButton47"
        '
        'LabelNc48
        '
        Me.LabelNc48.Location = New System.Drawing.Point(8, 40)
        Me.LabelNc48.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc48.TabIndex = 2
        Me.LabelNc48.Name = "LabelNc48"
        '
        'SplitButton49
        '
        Me.SplitButton49.Location = New System.Drawing.Point(196, 40)
        Me.SplitButton49.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton49.TabIndex = 3
        Me.SplitButton49.Name = "SplitButton49"
        '
        'LabelNc50
        '
        Me.LabelNc50.Location = New System.Drawing.Point(8, 72)
        Me.LabelNc50.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc50.TabIndex = 4
        Me.LabelNc50.Name = "LabelNc50"
        '
        'SplitButton51
        '
        Me.SplitButton51.Location = New System.Drawing.Point(196, 72)
        Me.SplitButton51.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton51.TabIndex = 5
        Me.SplitButton51.Name = "SplitButton51"
        '
        'SplitButton522
        '
        Me.SplitButton522.Location = New System.Drawing.Point(8, 104)
        Me.SplitButton522.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton522.TabIndex = 6
        Me.SplitButton522.Name = "SplitButton522"
        '
        'SplitButton53
        '
        Me.SplitButton53.Location = New System.Drawing.Point(196, 104)
        Me.SplitButton53.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton53.TabIndex = 7
        Me.SplitButton53.Name = "SplitButton53"
        '
        'TabPage54
        '
        Me.TabPage54.Controls.Add(Me.LabelNc81)
        Me.TabPage54.Controls.Add(Me.LabelNc82)
        Me.TabPage54.Controls.Add(Me.SplitButton112)
        Me.TabPage54.Controls.Add(Me.Label13)
        Me.TabPage54.Controls.Add(Me.SplitButton210)
        Me.TabPage54.Controls.Add(Me.Label22)
        Me.TabPage54.Controls.Add(Me.SplitButton35)
        Me.TabPage54.Controls.Add(Me.Label32)
        Me.TabPage54.Controls.Add(Me.SplitButton46)
        Me.TabPage54.Controls.Add(Me.SplitButton55)
        Me.TabPage54.Controls.Add(Me.SplitButton63)
        Me.TabPage54.Controls.Add(Me.SplitButton74)
        Me.TabPage54.Controls.Add(Me.SplitButton83)
        Me.TabPage54.Controls.Add(Me.SplitButton93)
        Me.TabPage54.Controls.Add(Me.SplitButton102)
        Me.TabPage54.Controls.Add(Me.SplitButton113)
        Me.TabPage54.Controls.Add(Me.Panel110)
        Me.TabPage54.Controls.Add(Me.SplitButton192)
        Me.TabPage54.Controls.Add(Me.Label72)
        Me.TabPage54.Controls.Add(Me.SplitButton203)
        Me.TabPage54.Controls.Add(Me.Label82)
        Me.TabPage54.Controls.Add(Me.SplitButton213)
        Me.TabPage54.Controls.Add(Me.SplitButton223)
        Me.TabPage54.Controls.Add(Me.SplitButton232)
        Me.TabPage54.AutoScroll = True
        Me.TabPage54.BackColor = System.Drawing.Color.White
        Me.TabPage54.UseVisualStyleBackColor = False
        Me.TabPage54.Name = "TabPage54"
        '
        'PanelNc55
        '
        Me.PanelNc55.Controls.Add(Me.LabelNc56)
        Me.PanelNc55.Controls.Add(Me.SplitButton57)
        Me.PanelNc55.Controls.Add(Me.LabelNc58)
        Me.PanelNc55.Controls.Add(Me.LabelNc59)
        Me.PanelNc55.Controls.Add(Me.SplitButton60)
        Me.PanelNc55.Controls.Add(Me.SplitButton61)
        Me.PanelNc55.Controls.Add(Me.SplitButton622)
        Me.PanelNc55.Controls.Add(Me.LabelNc63)
        Me.PanelNc55.Controls.Add(Me.LabelNc64)
        Me.PanelNc55.Controls.Add(Me.SplitButton65)
        Me.PanelNc55.Location = New System.Drawing.Point(8, 136)
        Me.PanelNc55.Size = New System.Drawing.Size(376, 168)
        Me.PanelNc55.TabIndex = 8
        Me.PanelNc55.Name = "PanelNc55"
        '
        'LabelNc56
        '
        Me.LabelNc56.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc56.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc56.TabIndex = 0
        Me.LabelNc56.Name = "LabelNc56"
        '
        'SplitButton57
        '
        Me.SplitButton57.Location = New System.Drawing.Point(196, 6)
        Me.SplitButton57.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton57.TabIndex = 1
        Me.SplitButton57.Name = "SplitButton57"
        '
        'LabelNc58
        '
        Me.LabelNc58.Location = New System.Drawing.Point(8, 38)
        Me.LabelNc58.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc58.TabIndex = 2
        Me.LabelNc58.Name = "LabelNc58"
        '
        'LabelNc59
        '
        Me.LabelNc59.Location = New System.Drawing.Point(196, 38)
        Me.LabelNc59.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc59.TabIndex = 3
        Me.LabelNc59.Name = "LabelNc59"
        '
        'SplitButton60
        '
        Me.SplitButton60.Location = New System.Drawing.Point(8, 64)
        Me.SplitButton60.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton60.TabIndex = 4
        Me.SplitButton60.Name = "SplitButton60"
        '
        'SplitButton61
        '
        Me.SplitButton61.Location = New System.Drawing.Point(196, 64)
        Me.SplitButton61.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton61.TabIndex = 5
        Me.SplitButton61.Name = "SplitButton61"
        '
        'SplitButton622
        '
        Me.SplitButton622.Location = New System.Drawing.Point(8, 96)
        Me.SplitButton622.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton622.TabIndex = 6
        Me.SplitButton622.Name = "SplitButton622"
        '
        'LabelNc63
        '
        Me.LabelNc63.Location = New System.Drawing.Point(196, 96)
        Me.LabelNc63.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc63.TabIndex = 7
        Me.LabelNc63.Name = "LabelNc63"
        '
        'LabelNc64
        '
        Me.LabelNc64.Location = New System.Drawing.Point(8, 128)
        Me.LabelNc64.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc64.TabIndex = 8
        Me.LabelNc64.Name = "LabelNc64"
        '
        'SplitButton65
        '
        Me.SplitButton65.Location = New System.Drawing.Point(196, 128)
        Me.SplitButton65.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton65.TabIndex = 9
        Me.SplitButton65.Name = "SplitButton65"
        '
        'SplitButton66
        '
        Me.SplitButton66.Location = New System.Drawing.Point(8, 310)
        Me.SplitButton66.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton66.TabIndex = 9
        Me.SplitButton66.Name = "SplitButton66"
        '
        'LabelNc67
        '
        Me.LabelNc67.Location = New System.Drawing.Point(196, 310)
        Me.LabelNc67.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc67.TabIndex = 10
        Me.LabelNc67.Name = "LabelNc67"
        '
        'LabelNc68
        '
        Me.LabelNc68.Location = New System.Drawing.Point(8, 342)
        Me.LabelNc68.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc68.TabIndex = 11
        Me.LabelNc68.Name = "LabelNc68"
        '
        'LabelNc69
        '
        Me.LabelNc69.Location = New System.Drawing.Point(196, 342)
        Me.LabelNc69.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc69.TabIndex = 12
        Me.LabelNc69.Name = "LabelNc69"
        '
        'LabelNc70
        '
        Me.LabelNc70.Location = New System.Drawing.Point(8, 368)
        Me.LabelNc70.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc70.TabIndex = 13
        Me.LabelNc70.Name = "LabelNc70"
        '
        'SplitButton71
        '
        Me.SplitButton71.Location = New System.Drawing.Point(196, 368)
        Me.SplitButton71.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton71.TabIndex = 14
        Me.SplitButton71.Name = "SplitButton71"
        '
        'LabelNc72
        '
        Me.LabelNc72.Location = New System.Drawing.Point(8, 400)
        Me.LabelNc72.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc72.TabIndex = 15
        Me.LabelNc72.Name = "LabelNc72"
        '
        'LabelNc73
        '
        Me.LabelNc73.Location = New System.Drawing.Point(196, 400)
        Me.LabelNc73.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc73.TabIndex = 16
        Me.LabelNc73.Name = "LabelNc73"
        '
        'LabelNc74
        '
        Me.LabelNc74.Location = New System.Drawing.Point(8, 426)
        Me.LabelNc74.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc74.TabIndex = 17
        Me.LabelNc74.Name = "LabelNc74"
        '
        'SplitButton752
        '
        Me.SplitButton752.Location = New System.Drawing.Point(196, 426)
        Me.SplitButton752.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton752.TabIndex = 18
        Me.SplitButton752.Name = "SplitButton752"
        '
        'LabelNc76
        '
        Me.LabelNc76.Location = New System.Drawing.Point(8, 458)
        Me.LabelNc76.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc76.TabIndex = 19
        Me.LabelNc76.Name = "LabelNc76"
        '
        'LabelNc77
        '
        Me.LabelNc77.Location = New System.Drawing.Point(196, 458)
        Me.LabelNc77.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc77.TabIndex = 20
        Me.LabelNc77.Name = "LabelNc77"
        '
        'LabelNc78
        '
        Me.LabelNc78.Location = New System.Drawing.Point(8, 484)
        Me.LabelNc78.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc78.TabIndex = 21
        Me.LabelNc78.Name = "LabelNc78"
        '
        'LabelNc79
        '
        Me.LabelNc79.Location = New System.Drawing.Point(196, 484)
        Me.LabelNc79.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc79.TabIndex = 22
        Me.LabelNc79.Name = "LabelNc79"
        '
        'SplitButton80
        '
        Me.SplitButton80.Location = New System.Drawing.Point(8, 510)
        Me.SplitButton80.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton80.TabIndex = 23
        Me.SplitButton80.Name = "SplitButton80"
        '
        'LabelNc81
        '
        Me.LabelNc81.Location = New System.Drawing.Point(8, 8)
        Me.LabelNc81.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc81.TabIndex = 0
        Me.LabelNc81.Name = "LabelNc81"
        '
        'LabelNc82
        '
        Me.LabelNc82.Location = New System.Drawing.Point(196, 8)
        Me.LabelNc82.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc82.TabIndex = 1
        Me.LabelNc82.Name = "LabelNc82"
        '
        'SplitButton112
        '
        Me.SplitButton112.Location = New System.Drawing.Point(8, 34)
        Me.SplitButton112.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton112.TabIndex = 2
        Me.SplitButton112.Name = "SplitButton112"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(196, 34)
        Me.Label13.Size = New System.Drawing.Size(180, 20)
        Me.Label13.TabIndex = 3
        Me.Label13.Name = "Label13"
        '
        'SplitButton210
        '
        Me.SplitButton210.Location = New System.Drawing.Point(8, 66)
        Me.SplitButton210.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton210.TabIndex = 4
        Me.SplitButton210.Name = "SplitButton210"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(196, 66)
        Me.Label22.Size = New System.Drawing.Size(180, 20)
        Me.Label22.TabIndex = 5
        Me.Label22.Name = "Label22"
        '
        'SplitButton35
        '
        Me.SplitButton35.Location = New System.Drawing.Point(8, 98)
        Me.SplitButton35.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton35.TabIndex = 6
        Me.SplitButton35.Name = "SplitButton35"
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(196, 98)
        Me.Label32.Size = New System.Drawing.Size(180, 20)
        Me.Label32.TabIndex = 7
        Me.Label32.Name = "Label32"
        '
        'SplitButton46
        '
        Me.SplitButton46.Location = New System.Drawing.Point(8, 130)
        Me.SplitButton46.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton46.TabIndex = 8
        Me.SplitButton46.Name = "SplitButton46"
        '
        'SplitButton55
        '
        Me.SplitButton55.Location = New System.Drawing.Point(196, 130)
        Me.SplitButton55.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton55.TabIndex = 9
        Me.SplitButton55.Name = "SplitButton55"
        '
        'SplitButton63
        '
        Me.SplitButton63.Location = New System.Drawing.Point(8, 162)
        Me.SplitButton63.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton63.TabIndex = 10
        Me.SplitButton63.Name = "SplitButton63"
        '
        'SplitButton74
        '
        Me.SplitButton74.Location = New System.Drawing.Point(196, 162)
        Me.SplitButton74.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton74.TabIndex = 11
        Me.SplitButton74.Name = "SplitButton74"
        '
        'SplitButton83
        '
        Me.SplitButton83.Location = New System.Drawing.Point(8, 194)
        Me.SplitButton83.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton83.TabIndex = 12
        Me.SplitButton83.Name = "SplitButton83"
        '
        'SplitButton93
        '
        Me.SplitButton93.Location = New System.Drawing.Point(196, 194)
        Me.SplitButton93.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton93.TabIndex = 13
        Me.SplitButton93.Name = "SplitButton93"
        '
        'SplitButton102
        '
        Me.SplitButton102.Location = New System.Drawing.Point(8, 226)
        Me.SplitButton102.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton102.TabIndex = 14
        Me.SplitButton102.Name = "SplitButton102"
        '
        'SplitButton113
        '
        Me.SplitButton113.Location = New System.Drawing.Point(196, 226)
        Me.SplitButton113.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton113.TabIndex = 15
        Me.SplitButton113.Name = "SplitButton113"
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.SplitButton244)
        Me.TabPage12.Controls.Add(Me.SplitButton254)
        Me.TabPage12.Controls.Add(Me.Label92)
        Me.TabPage12.Controls.Add(Me.Label102)
        Me.TabPage12.Controls.Add(Me.SplitButton264)
        Me.TabPage12.Controls.Add(Me.Label112)
        Me.TabPage12.Controls.Add(Me.Label122)
        Me.TabPage12.Controls.Add(Me.SplitButton272)
        Me.TabPage12.Controls.Add(Me.Label132)
        Me.TabPage12.Controls.Add(Me.Label142)
        Me.TabPage12.Controls.Add(Me.SplitButton282)
        Me.TabPage12.Controls.Add(Me.SplitButton293)
        Me.TabPage12.Controls.Add(Me.SplitButton303)
        Me.TabPage12.Controls.Add(Me.SplitButton312)
        Me.TabPage12.Controls.Add(Me.Label15)
        Me.TabPage12.Controls.Add(Me.Label162)
        Me.TabPage12.Controls.Add(Me.Label17)
        Me.TabPage12.Controls.Add(Me.Label18)
        Me.TabPage12.Controls.Add(Me.Label192)
        Me.TabPage12.Controls.Add(Me.Label20)
        Me.TabPage12.Controls.Add(Me.Label21)
        Me.TabPage12.Controls.Add(Me.Label222)
        Me.TabPage12.Controls.Add(Me.Label23)
        Me.TabPage12.Controls.Add(Me.Label24)
        Me.TabPage12.Controls.Add(Me.Panel23)
        Me.TabPage12.Controls.Add(Me.PanelLabelTop13)
        Me.TabPage12.AutoScroll = True
        Me.TabPage12.BackColor = System.Drawing.Color.White
        Me.TabPage12.UseVisualStyleBackColor = False
        Me.TabPage12.Name = "TabPage12"
        '
        'Panel110
        '
        Me.Panel110.Controls.Add(Me.Label42)
        Me.Panel110.Controls.Add(Me.SplitButton123)
        Me.Panel110.Controls.Add(Me.SplitButton132)
        Me.Panel110.Controls.Add(Me.SplitButton142)
        Me.Panel110.Controls.Add(Me.SplitButton152)
        Me.Panel110.Controls.Add(Me.Label52)
        Me.Panel110.Controls.Add(Me.SplitButton162)
        Me.Panel110.Controls.Add(Me.Label62)
        Me.Panel110.Controls.Add(Me.SplitButton173)
        Me.Panel110.Controls.Add(Me.SplitButton183)
        Me.Panel110.Location = New System.Drawing.Point(8, 258)
        Me.Panel110.Size = New System.Drawing.Size(376, 174)
        Me.Panel110.TabIndex = 16
        Me.Panel110.Name = "Panel110"
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(8, 6)
        Me.Label42.Size = New System.Drawing.Size(180, 20)
        Me.Label42.TabIndex = 0
        Me.Label42.Name = "Label42"
        '
        'SplitButton123
        '
        Me.SplitButton123.Location = New System.Drawing.Point(196, 6)
        Me.SplitButton123.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton123.TabIndex = 1
        Me.SplitButton123.Name = "SplitButton123"
        '
        'SplitButton132
        '
        Me.SplitButton132.Location = New System.Drawing.Point(8, 38)
        Me.SplitButton132.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton132.TabIndex = 2
        Me.SplitButton132.Name = "SplitButton132"
        '
        'SplitButton142
        '
        Me.SplitButton142.Location = New System.Drawing.Point(196, 38)
        Me.SplitButton142.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton142.TabIndex = 3
        Me.SplitButton142.Name = "SplitButton142"
        '
        'SplitButton152
        '
        Me.SplitButton152.Location = New System.Drawing.Point(8, 70)
        Me.SplitButton152.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton152.TabIndex = 4
        Me.SplitButton152.Name = "SplitButton152"
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(196, 70)
        Me.Label52.Size = New System.Drawing.Size(180, 20)
        Me.Label52.TabIndex = 5
        Me.Label52.Name = "Label52"
        '
        'SplitButton162
        '
        Me.SplitButton162.Location = New System.Drawing.Point(8, 102)
        Me.SplitButton162.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton162.TabIndex = 6
        Me.SplitButton162.Name = "SplitButton162"
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(196, 102)
        Me.Label62.Size = New System.Drawing.Size(180, 20)
        Me.Label62.TabIndex = 7
        Me.Label62.Name = "Label62"
        '
        'SplitButton173
        '
        Me.SplitButton173.Location = New System.Drawing.Point(8, 134)
        Me.SplitButton173.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton173.TabIndex = 8
        Me.SplitButton173.Name = "SplitButton173"
        '
        'SplitButton183
        '
        Me.SplitButton183.Location = New System.Drawing.Point(196, 134)
        Me.SplitButton183.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton183.TabIndex = 9
        Me.SplitButton183.Name = "SplitButton183"
        '
        'SplitButton192
        '
        Me.SplitButton192.Location = New System.Drawing.Point(8, 438)
        Me.SplitButton192.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton192.TabIndex = 17
        Me.SplitButton192.Name = "SplitButton192"
        '
        'Label72
        '
        Me.Label72.Location = New System.Drawing.Point(196, 438)
        Me.Label72.Size = New System.Drawing.Size(180, 20)
        Me.Label72.TabIndex = 18
        Me.Label72.Name = "Label72"
        '
        'SplitButton203
        '
        Me.SplitButton203.Location = New System.Drawing.Point(8, 470)
        Me.SplitButton203.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton203.TabIndex = 19
        Me.SplitButton203.Name = "SplitButton203"
        '
        'Label82
        '
        Me.Label82.Location = New System.Drawing.Point(196, 470)
        Me.Label82.Size = New System.Drawing.Size(180, 20)
        Me.Label82.TabIndex = 20
        Me.Label82.Name = "Label82"
        '
        'SplitButton213
        '
        Me.SplitButton213.Location = New System.Drawing.Point(8, 502)
        Me.SplitButton213.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton213.TabIndex = 21
        Me.SplitButton213.Name = "SplitButton213"
        '
        'SplitButton223
        '
        Me.SplitButton223.Location = New System.Drawing.Point(196, 502)
        Me.SplitButton223.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton223.TabIndex = 22
        Me.SplitButton223.Name = "SplitButton223"
        '
        'SplitButton232
        '
        Me.SplitButton232.Location = New System.Drawing.Point(8, 534)
        Me.SplitButton232.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton232.TabIndex = 23
        Me.SplitButton232.Name = "SplitButton232"
        '
        'SplitButton244
        '
        Me.SplitButton244.Location = New System.Drawing.Point(8, 8)
        Me.SplitButton244.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton244.TabIndex = 0
        Me.SplitButton244.Name = "SplitButton244"
        '
        'SplitButton254
        '
        Me.SplitButton254.Location = New System.Drawing.Point(196, 8)
        Me.SplitButton254.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton254.TabIndex = 1
        Me.SplitButton254.Name = "SplitButton254"
        '
        'Label92
        '
        Me.Label92.Location = New System.Drawing.Point(8, 40)
        Me.Label92.Size = New System.Drawing.Size(180, 20)
        Me.Label92.TabIndex = 2
        Me.Label92.Name = "Label92"
        '
        'Label102
        '
        Me.Label102.Location = New System.Drawing.Point(196, 40)
        Me.Label102.Size = New System.Drawing.Size(180, 20)
        Me.Label102.TabIndex = 3
        Me.Label102.Name = "Label102"
        '
        'SplitButton264
        '
        Me.SplitButton264.Location = New System.Drawing.Point(8, 66)
        Me.SplitButton264.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton264.TabIndex = 4
        Me.SplitButton264.Name = "SplitButton264"
        '
        'Label112
        '
        Me.Label112.Location = New System.Drawing.Point(196, 66)
        Me.Label112.Size = New System.Drawing.Size(180, 20)
        Me.Label112.TabIndex = 5
        Me.Label112.Name = "Label112"
        '
        'Label122
        '
        Me.Label122.Location = New System.Drawing.Point(8, 98)
        Me.Label122.Size = New System.Drawing.Size(180, 20)
        Me.Label122.TabIndex = 6
        Me.Label122.Name = "Label122"
        '
        'SplitButton272
        '
        Me.SplitButton272.Location = New System.Drawing.Point(196, 98)
        Me.SplitButton272.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton272.TabIndex = 7
        Me.SplitButton272.Name = "SplitButton272"
        '
        'Label132
        '
        Me.Label132.Location = New System.Drawing.Point(8, 130)
        Me.Label132.Size = New System.Drawing.Size(180, 20)
        Me.Label132.TabIndex = 8
        Me.Label132.Name = "Label132"
        '
        'Label142
        '
        Me.Label142.Location = New System.Drawing.Point(196, 130)
        Me.Label142.Size = New System.Drawing.Size(180, 20)
        Me.Label142.TabIndex = 9
        Me.Label142.Name = "Label142"
        '
        'SplitButton282
        '
        Me.SplitButton282.Location = New System.Drawing.Point(8, 156)
        Me.SplitButton282.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton282.TabIndex = 10
        Me.SplitButton282.Name = "SplitButton282"
        '
        'SplitButton293
        '
        Me.SplitButton293.Location = New System.Drawing.Point(196, 156)
        Me.SplitButton293.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton293.TabIndex = 11
        Me.SplitButton293.Name = "SplitButton293"
        '
        'SplitButton303
        '
        Me.SplitButton303.Location = New System.Drawing.Point(8, 188)
        Me.SplitButton303.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton303.TabIndex = 12
        Me.SplitButton303.Name = "SplitButton303"
        '
        'SplitButton312
        '
        Me.SplitButton312.Location = New System.Drawing.Point(196, 188)
        Me.SplitButton312.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton312.TabIndex = 13
        Me.SplitButton312.Name = "SplitButton312"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(8, 220)
        Me.Label15.Size = New System.Drawing.Size(180, 20)
        Me.Label15.TabIndex = 14
        Me.Label15.Name = "Label15"
        '
        'Label162
        '
        Me.Label162.Location = New System.Drawing.Point(196, 220)
        Me.Label162.Size = New System.Drawing.Size(180, 20)
        Me.Label162.TabIndex = 15
        Me.Label162.Name = "Label162"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(8, 246)
        Me.Label17.Size = New System.Drawing.Size(180, 20)
        Me.Label17.TabIndex = 16
        Me.Label17.Name = "Label17"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(196, 246)
        Me.Label18.Size = New System.Drawing.Size(180, 20)
        Me.Label18.TabIndex = 17
        Me.Label18.Name = "Label18"
        '
        'Label192
        '
        Me.Label192.Location = New System.Drawing.Point(8, 272)
        Me.Label192.Size = New System.Drawing.Size(180, 20)
        Me.Label192.TabIndex = 18
        Me.Label192.Name = "Label192"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(196, 272)
        Me.Label20.Size = New System.Drawing.Size(180, 20)
        Me.Label20.TabIndex = 19
        Me.Label20.Name = "Label20"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(8, 298)
        Me.Label21.Size = New System.Drawing.Size(180, 20)
        Me.Label21.TabIndex = 20
        Me.Label21.Name = "Label21"
        '
        'Label222
        '
        Me.Label222.Location = New System.Drawing.Point(196, 298)
        Me.Label222.Size = New System.Drawing.Size(180, 20)
        Me.Label222.TabIndex = 21
        Me.Label222.Name = "Label222"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(8, 324)
        Me.Label23.Size = New System.Drawing.Size(180, 20)
        Me.Label23.TabIndex = 22
        Me.Label23.Name = "Label23"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(196, 324)
        Me.Label24.Size = New System.Drawing.Size(180, 20)
        Me.Label24.TabIndex = 23
        Me.Label24.Name = "Label24"
        '
        'Panel23
        '
        Me.Panel23.Controls.Add(Me.HeadingLine1)
        Me.Panel23.Controls.Add(Me.CheckBox13)
        Me.Panel23.Location = New System.Drawing.Point(8, 350)
        Me.Panel23.Size = New System.Drawing.Size(376, 56)
        Me.Panel23.TabIndex = 24
        Me.Panel23.Name = "Panel23"
        '
        'HeadingLine1
        '
        Me.HeadingLine1.Location = New System.Drawing.Point(8, 6)
        Me.HeadingLine1.Size = New System.Drawing.Size(364, 8)
        Me.HeadingLine1.TabIndex = 0
        Me.HeadingLine1.Name = "HeadingLine1"
        '
        'CheckBox13
        '
        Me.CheckBox13.Location = New System.Drawing.Point(8, 20)
        Me.CheckBox13.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox13.TabIndex = 1
        Me.CheckBox13.Name = "CheckBox13"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.CheckBox22)
        Me.TabPage2.Controls.Add(Me.Panel54)
        Me.TabPage2.Controls.Add(Me.Panel62)
        Me.TabPage2.Controls.Add(Me.Panel82)
        Me.TabPage2.Controls.Add(Me.Panel55)
        Me.TabPage2.Controls.Add(Me.Panel112)
        Me.TabPage2.Controls.Add(Me.RadioButton22)
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.UseVisualStyleBackColor = False
        Me.TabPage2.Name = "TabPage2"
        '
        'PanelLabelTop13
        '
        Me.PanelLabelTop13.Controls.Add(Me.Panel32)
        Me.PanelLabelTop13.Location = New System.Drawing.Point(8, 412)
        Me.PanelLabelTop13.Size = New System.Drawing.Size(376, 88)
        Me.PanelLabelTop13.TabIndex = 25
        Me.PanelLabelTop13.Name = "PanelLabelTop13"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage47)
        Me.TabControl1.Controls.Add(Me.TabPage01)
        Me.TabControl1.Controls.Add(Me.TabPage02)
        Me.TabControl1.Controls.Add(Me.Page01)
        Me.TabControl1.Controls.Add(Me.Page02)
        Me.TabControl1.Controls.Add(Me.Page03)
        Me.TabControl1.Location = New System.Drawing.Point(8, 830)
        Me.TabControl1.Size = New System.Drawing.Size(364, 220)
        Me.TabControl1.TabIndex = 9
        Me.TabControl1.Name = "TabControl1"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.RadioButton23)
        Me.TabPage3.Controls.Add(Me.RadioButton24)
        Me.TabPage3.Controls.Add(Me.RadioButton25)
        Me.TabPage3.Controls.Add(Me.RadioButton26)
        Me.TabPage3.Controls.Add(Me.RadioButton27)
        Me.TabPage3.Controls.Add(Me.RadioButton28)
        Me.TabPage3.Controls.Add(Me.RadioButton29)
        Me.TabPage3.Controls.Add(Me.RadioButton30)
        Me.TabPage3.Controls.Add(Me.RadioButton31)
        Me.TabPage3.Controls.Add(Me.RadioButton32)
        Me.TabPage3.Controls.Add(Me.RadioButton33)
        Me.TabPage3.Controls.Add(Me.RadioButton34)
        Me.TabPage3.Controls.Add(Me.RadioButton35)
        Me.TabPage3.Controls.Add(Me.RadioButton36)
        Me.TabPage3.Controls.Add(Me.SpinBox37)
        Me.TabPage3.Controls.Add(Me.Label38)
        Me.TabPage3.Controls.Add(Me.Label39)
        Me.TabPage3.Controls.Add(Me.SpinBox40)
        Me.TabPage3.Controls.Add(Me.Label412)
        Me.TabPage3.Controls.Add(Me.Label422)
        Me.TabPage3.Controls.Add(Me.SpinBox43)
        Me.TabPage3.Controls.Add(Me.SpinBox44)
        Me.TabPage3.Controls.Add(Me.SpinBox45)
        Me.TabPage3.Controls.Add(Me.Label46)
        Me.TabPage3.Controls.Add(Me.Panel48)
        Me.TabPage3.Controls.Add(Me.Panel56)
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.BackColor = System.Drawing.Color.White
        Me.TabPage3.UseVisualStyleBackColor = False
        Me.TabPage3.Name = "TabPage3"
        '
        'Panel32
        '
        Me.Panel32.Controls.Add(Me.Panel42)
        Me.Panel32.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel32.TabIndex = 0
        Me.Panel32.Name = "Panel32"
        '
        'Panel42
        '
        Me.Panel42.Controls.Add(Me.SplitButton327)
        Me.Panel42.Controls.Add(Me.Label252)
        Me.Panel42.Controls.Add(Me.SpinBox1)
        Me.Panel42.Controls.Add(Me.HeadingUnderline1)
        Me.Panel42.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel42.TabIndex = 0
        Me.Panel42.Name = "Panel42"
        '
        'SplitButton327
        '
        Me.SplitButton327.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton327.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton327.TabIndex = 0
        Me.SplitButton327.Name = "SplitButton327"
        '
        'Label252
        '
        Me.Label252.Location = New System.Drawing.Point(196, 6)
        Me.Label252.Size = New System.Drawing.Size(180, 20)
        Me.Label252.TabIndex = 1
        Me.Label252.Name = "Label252"
        '
        'SpinBox1
        '
        Me.SpinBox1.Location = New System.Drawing.Point(8, 38)
        Me.SpinBox1.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox1.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox1.TabIndex = 2
        Me.SpinBox1.Name = "SpinBox1"
        '
        'HeadingUnderline1
        '
        Me.HeadingUnderline1.Location = New System.Drawing.Point(8, 66)
        Me.HeadingUnderline1.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline1.TabIndex = 3
        Me.HeadingUnderline1.Name = "HeadingUnderline1"
        '
        'CheckBox22
        '
        Me.CheckBox22.Location = New System.Drawing.Point(8, 8)
        Me.CheckBox22.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox22.TabIndex = 0
        Me.CheckBox22.Name = "CheckBox22"
        '
        'Panel54
        '
        Me.Panel54.Controls.Add(Me.SplitButton335)
        Me.Panel54.Controls.Add(Me.CheckBox32)
        Me.Panel54.Location = New System.Drawing.Point(8, 36)
        Me.Panel54.Size = New System.Drawing.Size(376, 46)
        Me.Panel54.TabIndex = 1
        Me.Panel54.Name = "Panel54"
        '
        'SplitButton335
        '
        Me.SplitButton335.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton335.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton335.TabIndex = 0
        Me.SplitButton335.Name = "SplitButton335"
        '
        'CheckBox32
        '
        Me.CheckBox32.Location = New System.Drawing.Point(196, 6)
        Me.CheckBox32.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox32.TabIndex = 1
        Me.CheckBox32.Name = "CheckBox32"
        '
        'Panel62
        '
        Me.Panel62.Controls.Add(Me.Panel72)
        Me.Panel62.Location = New System.Drawing.Point(8, 88)
        Me.Panel62.Size = New System.Drawing.Size(376, 78)
        Me.Panel62.TabIndex = 2
        Me.Panel62.Name = "Panel62"
        '
        'Panel72
        '
        Me.Panel72.Controls.Add(Me.Button110)
        Me.Panel72.Controls.Add(Me.ComboBox12)
        Me.Panel72.Controls.Add(Me.Button22)
        Me.Panel72.Controls.Add(Me.CheckBox42)
        Me.Panel72.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel72.TabIndex = 0
        Me.Panel72.Name = "Panel72"
        '
        'Button110
        '
        Me.Button110.Location = New System.Drawing.Point(8, 6)
        Me.Button110.Size = New System.Drawing.Size(90, 26)
        Me.Button110.TabIndex = 0
        Me.Button110.Name = "Button110"
        '
        'ComboBox12
        '
        Me.ComboBox12.Location = New System.Drawing.Point(196, 6)
        Me.ComboBox12.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox12.TabIndex = 1
        Me.ComboBox12.Name = "ComboBox12"
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(8, 38)
        Me.Button22.Size = New System.Drawing.Size(90, 26)
        Me.Button22.TabIndex = 2
        Me.Button22.Name = "Button22"
        '
        'CheckBox42
        '
        Me.CheckBox42.Location = New System.Drawing.Point(196, 38)
        Me.CheckBox42.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox42.TabIndex = 3
        Me.CheckBox42.Name = "CheckBox42"
        '
        'Panel82
        '
        Me.Panel82.Controls.Add(Me.Button32)
        Me.Panel82.Controls.Add(Me.ComboBox14)
        Me.Panel82.Controls.Add(Me.Button23)
        Me.Panel82.Controls.Add(Me.CheckBox33)
        Me.Panel82.Controls.Add(Me.Heading42)
        Me.Panel82.Location = New System.Drawing.Point(8, 172)
        Me.Panel82.Size = New System.Drawing.Size(376, 92)
        Me.Panel82.TabIndex = 3
        Me.Panel82.Name = "Panel82"
        '
        'Button32
        '
        Me.Button32.Location = New System.Drawing.Point(8, 6)
        Me.Button32.Size = New System.Drawing.Size(90, 26)
        Me.Button32.TabIndex = 0
        Me.Button32.Name = "Button32"
        '
        'ComboBox14
        '
        Me.ComboBox14.Location = New System.Drawing.Point(196, 6)
        Me.ComboBox14.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox14.TabIndex = 1
        Me.ComboBox14.Name = "ComboBox14"
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(8, 38)
        Me.Button23.Size = New System.Drawing.Size(90, 26)
        Me.Button23.TabIndex = 2
        Me.Button23.Name = "Button23"
        '
        'CheckBox33
        '
        Me.CheckBox33.Location = New System.Drawing.Point(196, 38)
        Me.CheckBox33.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox33.TabIndex = 3
        Me.CheckBox33.Name = "CheckBox33"
        '
        'Heading42
        '
        Me.Heading42.Location = New System.Drawing.Point(8, 70)
        Me.Heading42.Size = New System.Drawing.Size(364, 8)
        Me.Heading42.TabIndex = 4
        Me.Heading42.Name = "Heading42"
        '
        'Panel55
        '
        Me.Panel55.Controls.Add(Me.Label63)
        Me.Panel55.Controls.Add(Me.SpinBox7)
        Me.Panel55.Controls.Add(Me.CheckBox82)
        Me.Panel55.Controls.Add(Me.Label93)
        Me.Panel55.Controls.Add(Me.Heading10)
        Me.Panel55.Location = New System.Drawing.Point(8, 270)
        Me.Panel55.Size = New System.Drawing.Size(376, 84)
        Me.Panel55.TabIndex = 4
        Me.Panel55.Name = "Panel55"
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(8, 6)
        Me.Label63.Size = New System.Drawing.Size(180, 20)
        Me.Label63.TabIndex = 0
        Me.Label63.Name = "Label63"
        '
        'SpinBox7
        '
        Me.SpinBox7.Location = New System.Drawing.Point(196, 6)
        Me.SpinBox7.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox7.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox7.TabIndex = 1
        Me.SpinBox7.Name = "SpinBox7"
        '
        'CheckBox82
        '
        Me.CheckBox82.Location = New System.Drawing.Point(8, 34)
        Me.CheckBox82.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox82.TabIndex = 2
        Me.CheckBox82.Name = "CheckBox82"
        '
        'Label93
        '
        Me.Label93.Location = New System.Drawing.Point(196, 34)
        Me.Label93.Size = New System.Drawing.Size(180, 20)
        Me.Label93.TabIndex = 3
        Me.Label93.Name = "Label93"
        '
        'Heading10
        '
        Me.Heading10.Location = New System.Drawing.Point(8, 62)
        Me.Heading10.Size = New System.Drawing.Size(364, 8)
        Me.Heading10.TabIndex = 4
        Me.Heading10.Name = "Heading10"
        '
        'Panel112
        '
        Me.Panel112.Controls.Add(Me.RadioButton12)
        Me.Panel112.Controls.Add(Me.RadioButton13)
        Me.Panel112.Controls.Add(Me.RadioButton14)
        Me.Panel112.Controls.Add(Me.RadioButton15)
        Me.Panel112.Controls.Add(Me.RadioButton16)
        Me.Panel112.Controls.Add(Me.RadioButton17)
        Me.Panel112.Controls.Add(Me.RadioButton18)
        Me.Panel112.Controls.Add(Me.RadioButton19)
        Me.Panel112.Controls.Add(Me.RadioButton20)
        Me.Panel112.Controls.Add(Me.RadioButton21)
        Me.Panel112.Location = New System.Drawing.Point(8, 360)
        Me.Panel112.Size = New System.Drawing.Size(376, 154)
        Me.Panel112.TabIndex = 5
        Me.Panel112.Name = "Panel112"
        '
        'RadioButton12
        '
        Me.RadioButton12.Location = New System.Drawing.Point(8, 6)
        Me.RadioButton12.Size = New System.Drawing.Size(180, 22)
        Me.RadioButton12.TabIndex = 0
        Me.RadioButton12.Name = "RadioButton12"
        '
        'RadioButton13
        '
        Me.RadioButton13.Location = New System.Drawing.Point(196, 6)
        Me.RadioButton13.Size = New System.Drawing.Size(180, 22)
        Me.RadioButton13.TabIndex = 1
        Me.RadioButton13.Name = "RadioButton13"
        '
        'RadioButton14
        '
        Me.RadioButton14.Location = New System.Drawing.Point(8, 34)
        Me.RadioButton14.Size = New System.Drawing.Size(180, 22)
        Me.RadioButton14.TabIndex = 2
        Me.RadioButton14.Name = "RadioButton14"
        '
        'RadioButton15
        '
        Me.RadioButton15.Location = New System.Drawing.Point(196, 34)
        Me.RadioButton15.Size = New System.Drawing.Size(180, 22)
        Me.RadioButton15.TabIndex = 3
        Me.RadioButton15.Name = "RadioButton15"
        '
        'RadioButton16
        '
        Me.RadioButton16.Location = New System.Drawing.Point(8, 62)
        Me.RadioButton16.Size = New System.Drawing.Size(180, 22)
        Me.RadioButton16.TabIndex = 4
        Me.RadioButton16.Name = "RadioButton16"
        '
        'RadioButton17
        '
        Me.RadioButton17.Location = New System.Drawing.Point(196, 62)
        Me.RadioButton17.Size = New System.Drawing.Size(180, 22)
        Me.RadioButton17.TabIndex = 5
        Me.RadioButton17.Name = "RadioButton17"
        '
        'RadioButton18
        '
        Me.RadioButton18.Location = New System.Drawing.Point(8, 90)
        Me.RadioButton18.Size = New System.Drawing.Size(180, 22)
        Me.RadioButton18.TabIndex = 6
        Me.RadioButton18.Name = "RadioButton18"
        '
        'RadioButton19
        '
        Me.RadioButton19.Location = New System.Drawing.Point(196, 90)
        Me.RadioButton19.Size = New System.Drawing.Size(180, 22)
        Me.RadioButton19.TabIndex = 7
        Me.RadioButton19.Name = "RadioButton19"
        '
        'RadioButton20
        '
        Me.RadioButton20.Location = New System.Drawing.Point(8, 118)
        Me.RadioButton20.Size = New System.Drawing.Size(180, 22)
        Me.RadioButton20.TabIndex = 8
        Me.RadioButton20.Name = "RadioButton20"
        '
        'RadioButton21
        '
        Me.RadioButton21.Location = New System.Drawing.Point(196, 118)
        Me.RadioButton21.Size = New System.Drawing.Size(180, 22)
        Me.RadioButton21.TabIndex = 9
        Me.RadioButton21.Name = "RadioButton21"
        '
        'RadioButton22
        '
        Me.RadioButton22.Location = New System.Drawing.Point(8, 520)
        Me.RadioButton22.Size = New System.Drawing.Size(180, 22)
        Me.RadioButton22.TabIndex = 6
        Me.RadioButton22.Name = "RadioButton22"
        '
        'RadioButton23
        '
        Me.RadioButton23.Location = New System.Drawing.Point(8, 8)
        Me.RadioButton23.Size = New System.Drawing.Size(180, 22)
        Me.RadioButton23.TabIndex = 0
        Me.RadioButton23.Name = "RadioButton23"
        '
        'RadioButton24
        '
        Me.RadioButton24.Location = New System.Drawing.Point(196, 8)
        Me.RadioButton24.Size = New System.Drawing.Size(180, 22)
        Me.RadioButton24.TabIndex = 1
        Me.RadioButton24.Name = "RadioButton24"
        '
        'RadioButton25
        '
        Me.RadioButton25.Location = New System.Drawing.Point(8, 36)
        Me.RadioButton25.Size = New System.Drawing.Size(180, 22)
        Me.RadioButton25.TabIndex = 2
        Me.RadioButton25.Name = "RadioButton25"
        '
        'RadioButton26
        '
        Me.RadioButton26.Location = New System.Drawing.Point(196, 36)
        Me.RadioButton26.Size = New System.Drawing.Size(180, 22)
        Me.RadioButton26.TabIndex = 3
        Me.RadioButton26.Name = "RadioButton26"
        '
        'RadioButton27
        '
        Me.RadioButton27.Location = New System.Drawing.Point(8, 64)
        Me.RadioButton27.Size = New System.Drawing.Size(180, 22)
        Me.RadioButton27.TabIndex = 4
        Me.RadioButton27.Name = "RadioButton27"
        '
        'RadioButton28
        '
        Me.RadioButton28.Location = New System.Drawing.Point(196, 64)
        Me.RadioButton28.Size = New System.Drawing.Size(180, 22)
        Me.RadioButton28.TabIndex = 5
        Me.RadioButton28.Name = "RadioButton28"
        '
        'RadioButton29
        '
        Me.RadioButton29.Location = New System.Drawing.Point(8, 92)
        Me.RadioButton29.Size = New System.Drawing.Size(180, 22)
        Me.RadioButton29.TabIndex = 6
        Me.RadioButton29.Name = "RadioButton29"
        '
        'RadioButton30
        '
        Me.RadioButton30.Location = New System.Drawing.Point(196, 92)
        Me.RadioButton30.Size = New System.Drawing.Size(180, 22)
        Me.RadioButton30.TabIndex = 7
        Me.RadioButton30.Name = "RadioButton30"
        '
        'RadioButton31
        '
        Me.RadioButton31.Location = New System.Drawing.Point(8, 120)
        Me.RadioButton31.Size = New System.Drawing.Size(180, 22)
        Me.RadioButton31.TabIndex = 8
        Me.RadioButton31.Name = "RadioButton31"
        '
        'RadioButton32
        '
        Me.RadioButton32.Location = New System.Drawing.Point(196, 120)
        Me.RadioButton32.Size = New System.Drawing.Size(180, 22)
        Me.RadioButton32.TabIndex = 9
        Me.RadioButton32.Name = "RadioButton32"
        '
        'RadioButton33
        '
        Me.RadioButton33.Location = New System.Drawing.Point(8, 148)
        Me.RadioButton33.Size = New System.Drawing.Size(180, 22)
        Me.RadioButton33.TabIndex = 10
        Me.RadioButton33.Name = "RadioButton33"
        '
        'RadioButton34
        '
        Me.RadioButton34.Location = New System.Drawing.Point(196, 148)
        Me.RadioButton34.Size = New System.Drawing.Size(180, 22)
        Me.RadioButton34.TabIndex = 11
        Me.RadioButton34.Name = "RadioButton34"
        '
        'RadioButton35
        '
        Me.RadioButton35.Location = New System.Drawing.Point(8, 176)
        Me.RadioButton35.Size = New System.Drawing.Size(180, 22)
        Me.RadioButton35.TabIndex = 12
        Me.RadioButton35.Name = "RadioButton35"
        '
        'RadioButton36
        '
        Me.RadioButton36.Location = New System.Drawing.Point(196, 176)
        Me.RadioButton36.Size = New System.Drawing.Size(180, 22)
        Me.RadioButton36.TabIndex = 13
        Me.RadioButton36.Name = "RadioButton36"
        '
        'SpinBox37
        '
        Me.SpinBox37.Location = New System.Drawing.Point(8, 204)
        Me.SpinBox37.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox37.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox37.TabIndex = 14
        Me.SpinBox37.Name = "SpinBox37"
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(196, 204)
        Me.Label38.Size = New System.Drawing.Size(180, 20)
        Me.Label38.TabIndex = 15
        Me.Label38.Name = "Label38"
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(8, 232)
        Me.Label39.Size = New System.Drawing.Size(180, 20)
        Me.Label39.TabIndex = 16
        Me.Label39.Name = "Label39"
        '
        'SpinBox40
        '
        Me.SpinBox40.Location = New System.Drawing.Point(196, 232)
        Me.SpinBox40.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox40.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox40.TabIndex = 17
        Me.SpinBox40.Name = "SpinBox40"
        '
        'Label412
        '
        Me.Label412.Location = New System.Drawing.Point(8, 260)
        Me.Label412.Size = New System.Drawing.Size(180, 20)
        Me.Label412.TabIndex = 18
        Me.Label412.Name = "Label412"
        '
        'Label422
        '
        Me.Label422.Location = New System.Drawing.Point(196, 260)
        Me.Label422.Size = New System.Drawing.Size(180, 20)
        Me.Label422.TabIndex = 19
        Me.Label422.Name = "Label422"
        '
        'SpinBox43
        '
        Me.SpinBox43.Location = New System.Drawing.Point(8, 286)
        Me.SpinBox43.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox43.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox43.TabIndex = 20
        Me.SpinBox43.Name = "SpinBox43"
        '
        'SpinBox44
        '
        Me.SpinBox44.Location = New System.Drawing.Point(196, 286)
        Me.SpinBox44.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox44.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox44.TabIndex = 21
        Me.SpinBox44.Name = "SpinBox44"
        '
        'SpinBox45
        '
        Me.SpinBox45.Location = New System.Drawing.Point(8, 314)
        Me.SpinBox45.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox45.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox45.TabIndex = 22
        Me.SpinBox45.Name = "SpinBox45"
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(196, 314)
        Me.Label46.Size = New System.Drawing.Size(180, 20)
        Me.Label46.TabIndex = 23
        Me.Label46.Name = "Label46"
        '
        'TabPage47
        '
        Me.TabPage47.Controls.Add(Me.SpinBox58)
        Me.TabPage47.Controls.Add(Me.ComboBox59)
        Me.TabPage47.Controls.Add(Me.Heading60)
        Me.TabPage47.Controls.Add(Me.Label61)
        Me.TabPage47.Controls.Add(Me.Label622)
        Me.TabPage47.Controls.Add(Me.Label632)
        Me.TabPage47.Controls.Add(Me.SpinBox64)
        Me.TabPage47.Controls.Add(Me.Panel65)
        Me.TabPage47.Controls.Add(Me.SpinBox76)
        Me.TabPage47.Controls.Add(Me.Label77)
        Me.TabPage47.Controls.Add(Me.Label78)
        Me.TabPage47.Controls.Add(Me.SpinBox79)
        Me.TabPage47.Controls.Add(Me.Label80)
        Me.TabPage47.Controls.Add(Me.Heading81)
        Me.TabPage47.Controls.Add(Me.Panel01)
        Me.TabPage47.Controls.Add(Me.Panel02)
        Me.TabPage47.AutoScroll = True
        Me.TabPage47.BackColor = System.Drawing.Color.White
        Me.TabPage47.UseVisualStyleBackColor = False
        Me.TabPage47.Name = "TabPage47"
        '
        'Panel48
        '
        Me.Panel48.Controls.Add(Me.Button49)
        Me.Panel48.Controls.Add(Me.Button50)
        Me.Panel48.Controls.Add(Me.ComboBox51)
        Me.Panel48.Controls.Add(Me.Label522)
        Me.Panel48.Controls.Add(Me.ListBox53)
        Me.Panel48.Controls.Add(Me.Label54)
        Me.Panel48.Controls.Add(Me.Heading55)
        Me.Panel48.Location = New System.Drawing.Point(8, 342)
        Me.Panel48.Size = New System.Drawing.Size(376, 200)
        Me.Panel48.TabIndex = 24
        Me.Panel48.Name = "Panel48"
        '
        'Button49
        '
        Me.Button49.Location = New System.Drawing.Point(8, 6)
        Me.Button49.Size = New System.Drawing.Size(90, 26)
        Me.Button49.TabIndex = 0
        Me.Button49.Name = "Button49"
        '
        'Button50
        '
        Me.Button50.Location = New System.Drawing.Point(196, 6)
        Me.Button50.Size = New System.Drawing.Size(90, 26)
        Me.Button50.TabIndex = 1
        Me.Button50.Name = "Button50"
        '
        'ComboBox51
        '
        Me.ComboBox51.Location = New System.Drawing.Point(8, 38)
        Me.ComboBox51.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox51.TabIndex = 2
        Me.ComboBox51.Name = "ComboBox51"
        '
        'Label522
        '
        Me.Label522.Location = New System.Drawing.Point(196, 38)
        Me.Label522.Size = New System.Drawing.Size(180, 20)
        Me.Label522.TabIndex = 3
        Me.Label522.Name = "Label522"
        '
        'ListBox53
        '
        Me.ListBox53.Location = New System.Drawing.Point(8, 66)
        Me.ListBox53.Size = New System.Drawing.Size(364, 80)
        Me.ListBox53.TabIndex = 4
        Me.ListBox53.Name = "ListBox53"
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(8, 152)
        Me.Label54.Size = New System.Drawing.Size(180, 20)
        Me.Label54.TabIndex = 5
        Me.Label54.Name = "Label54"
        '
        'Heading55
        '
        Me.Heading55.Location = New System.Drawing.Point(8, 178)
        Me.Heading55.Size = New System.Drawing.Size(364, 8)
        Me.Heading55.TabIndex = 6
        Me.Heading55.Name = "Heading55"
        '
        'Panel56
        '
        Me.Panel56.Controls.Add(Me.Label57)
        Me.Panel56.Location = New System.Drawing.Point(8, 548)
        Me.Panel56.Size = New System.Drawing.Size(376, 40)
        Me.Panel56.TabIndex = 25
        Me.Panel56.Name = "Panel56"
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(8, 6)
        Me.Label57.Size = New System.Drawing.Size(180, 20)
        Me.Label57.TabIndex = 0
        Me.Label57.Name = "Label57"
        '
        'SpinBox58
        '
        Me.SpinBox58.Location = New System.Drawing.Point(8, 8)
        Me.SpinBox58.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox58.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox58.TabIndex = 0
        Me.SpinBox58.Name = "SpinBox58"
        '
        'ComboBox59
        '
        Me.ComboBox59.Location = New System.Drawing.Point(196, 8)
        Me.ComboBox59.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox59.TabIndex = 1
        Me.ComboBox59.Name = "ComboBox59"
        '
        'Heading60
        '
        Me.Heading60.Location = New System.Drawing.Point(8, 36)
        Me.Heading60.Size = New System.Drawing.Size(364, 8)
        Me.Heading60.TabIndex = 2
        Me.Heading60.Name = "Heading60"
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(8, 50)
        Me.Label61.Size = New System.Drawing.Size(180, 20)
        Me.Label61.TabIndex = 3
        Me.Label61.Name = "Label61"
        '
        'Label622
        '
        Me.Label622.Location = New System.Drawing.Point(196, 50)
        Me.Label622.Size = New System.Drawing.Size(180, 20)
        Me.Label622.TabIndex = 4
        Me.Label622.Name = "Label622"
        '
        'Label632
        '
        Me.Label632.Location = New System.Drawing.Point(8, 76)
        Me.Label632.Size = New System.Drawing.Size(180, 20)
        Me.Label632.TabIndex = 5
        Me.Label632.Name = "Label632"
        '
        'SpinBox64
        '
        Me.SpinBox64.Location = New System.Drawing.Point(196, 76)
        Me.SpinBox64.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox64.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox64.TabIndex = 6
        Me.SpinBox64.Name = "SpinBox64"
        '
        'Panel65
        '
        Me.Panel65.Controls.Add(Me.Label66)
        Me.Panel65.Controls.Add(Me.Label67)
        Me.Panel65.Controls.Add(Me.Label68)
        Me.Panel65.Controls.Add(Me.Label69)
        Me.Panel65.Controls.Add(Me.Label70)
        Me.Panel65.Controls.Add(Me.SpinBox71)
        Me.Panel65.Controls.Add(Me.SpinBox72)
        Me.Panel65.Controls.Add(Me.SpinBox73)
        Me.Panel65.Controls.Add(Me.SpinBox74)
        Me.Panel65.Controls.Add(Me.SpinBox75)
        Me.Panel65.Location = New System.Drawing.Point(8, 104)
        Me.Panel65.Size = New System.Drawing.Size(376, 150)
        Me.Panel65.TabIndex = 7
        Me.Panel65.Name = "Panel65"
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(8, 6)
        Me.Label66.Size = New System.Drawing.Size(180, 20)
        Me.Label66.TabIndex = 0
        Me.Label66.Name = "Label66"
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(196, 6)
        Me.Label67.Size = New System.Drawing.Size(180, 20)
        Me.Label67.TabIndex = 1
        Me.Label67.Name = "Label67"
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(8, 32)
        Me.Label68.Size = New System.Drawing.Size(180, 20)
        Me.Label68.TabIndex = 2
        Me.Label68.Name = "Label68"
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(196, 32)
        Me.Label69.Size = New System.Drawing.Size(180, 20)
        Me.Label69.TabIndex = 3
        Me.Label69.Name = "Label69"
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(8, 58)
        Me.Label70.Size = New System.Drawing.Size(180, 20)
        Me.Label70.TabIndex = 4
        Me.Label70.Name = "Label70"
        '
        'SpinBox71
        '
        Me.SpinBox71.Location = New System.Drawing.Point(196, 58)
        Me.SpinBox71.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox71.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox71.TabIndex = 5
        Me.SpinBox71.Name = "SpinBox71"
        '
        'SpinBox72
        '
        Me.SpinBox72.Location = New System.Drawing.Point(8, 86)
        Me.SpinBox72.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox72.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox72.TabIndex = 6
        Me.SpinBox72.Name = "SpinBox72"
        '
        'SpinBox73
        '
        Me.SpinBox73.Location = New System.Drawing.Point(196, 86)
        Me.SpinBox73.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox73.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox73.TabIndex = 7
        Me.SpinBox73.Name = "SpinBox73"
        '
        'SpinBox74
        '
        Me.SpinBox74.Location = New System.Drawing.Point(8, 114)
        Me.SpinBox74.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox74.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox74.TabIndex = 8
        Me.SpinBox74.Name = "SpinBox74"
        '
        'SpinBox75
        '
        Me.SpinBox75.Location = New System.Drawing.Point(196, 114)
        Me.SpinBox75.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox75.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox75.TabIndex = 9
        Me.SpinBox75.Name = "SpinBox75"
        '
        'SpinBox76
        '
        Me.SpinBox76.Location = New System.Drawing.Point(8, 260)
        Me.SpinBox76.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox76.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox76.TabIndex = 8
        Me.SpinBox76.Name = "SpinBox76"
        '
        'Label77
        '
        Me.Label77.Location = New System.Drawing.Point(196, 260)
        Me.Label77.Size = New System.Drawing.Size(180, 20)
        Me.Label77.TabIndex = 9
        Me.Label77.Name = "Label77"
        '
        'Label78
        '
        Me.Label78.Location = New System.Drawing.Point(8, 288)
        Me.Label78.Size = New System.Drawing.Size(180, 20)
        Me.Label78.TabIndex = 10
        Me.Label78.Name = "Label78"
        '
        'SpinBox79
        '
        Me.SpinBox79.Location = New System.Drawing.Point(196, 288)
        Me.SpinBox79.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox79.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox79.TabIndex = 11
        Me.SpinBox79.Name = "SpinBox79"
        '
        'Label80
        '
        Me.Label80.Location = New System.Drawing.Point(8, 316)
        Me.Label80.Size = New System.Drawing.Size(180, 20)
        Me.Label80.TabIndex = 12
        Me.Label80.Name = "Label80"
        '
        'Heading81
        '
        Me.Heading81.Location = New System.Drawing.Point(8, 342)
        Me.Heading81.Size = New System.Drawing.Size(364, 8)
        Me.Heading81.TabIndex = 13
        Me.Heading81.Name = "Heading81"
        '
        'Panel01
        '
        Me.Panel01.Controls.Add(Me.Label012)
        Me.Panel01.Controls.Add(Me.ComboBox01)
        Me.Panel01.Controls.Add(Me.ComboBox02)
        Me.Panel01.Controls.Add(Me.Heading01)
        Me.Panel01.Controls.Add(Me.Label02)
        Me.Panel01.Location = New System.Drawing.Point(8, 356)
        Me.Panel01.Size = New System.Drawing.Size(376, 110)
        Me.Panel01.TabIndex = 14
        Me.Panel01.Name = "Panel01"
        '
        'Label012
        '
        Me.Label012.Location = New System.Drawing.Point(8, 6)
        Me.Label012.Size = New System.Drawing.Size(180, 20)
        Me.Label012.TabIndex = 0
        Me.Label012.Name = "Label012"
        '
        'ComboBox01
        '
        Me.ComboBox01.Location = New System.Drawing.Point(196, 6)
        Me.ComboBox01.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox01.TabIndex = 1
        Me.ComboBox01.Name = "ComboBox01"
        '
        'ComboBox02
        '
        Me.ComboBox02.Location = New System.Drawing.Point(8, 34)
        Me.ComboBox02.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox02.TabIndex = 2
        Me.ComboBox02.Name = "ComboBox02"
        '
        'Heading01
        '
        Me.Heading01.Location = New System.Drawing.Point(8, 62)
        Me.Heading01.Size = New System.Drawing.Size(364, 8)
        Me.Heading01.TabIndex = 3
        Me.Heading01.Name = "Heading01"
        '
        'Label02
        '
        Me.Label02.Location = New System.Drawing.Point(8, 76)
        Me.Label02.Size = New System.Drawing.Size(180, 20)
        Me.Label02.TabIndex = 4
        Me.Label02.Name = "Label02"
        '
        'TabPage01
        '
        Me.TabPage01.Controls.Add(Me.Button022)
        Me.TabPage01.Controls.Add(Me.Panel05)
        Me.TabPage01.Controls.Add(Me.Panel07)
        Me.TabPage01.Controls.Add(Me.Panel082)
        Me.TabPage01.Controls.Add(Me.Panel09)
        Me.TabPage01.Controls.Add(Me.Panel103)
        Me.TabPage01.Controls.Add(Me.Panel113)
        Me.TabPage01.Controls.Add(Me.Panel122)
        Me.TabPage01.AutoScroll = True
        Me.TabPage01.BackColor = System.Drawing.Color.White
        Me.TabPage01.UseVisualStyleBackColor = False
        Me.TabPage01.Name = "TabPage01"
        '
        'Panel02
        '
        Me.Panel02.Controls.Add(Me.Panel03)
        Me.Panel02.Location = New System.Drawing.Point(8, 472)
        Me.Panel02.Size = New System.Drawing.Size(376, 46)
        Me.Panel02.TabIndex = 15
        Me.Panel02.Name = "Panel02"
        '
        'Panel03
        '
        Me.Panel03.Controls.Add(Me.Panel04)
        Me.Panel03.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel03.TabIndex = 0
        Me.Panel03.Name = "Panel03"
        '
        'Panel04
        '
        Me.Panel04.Controls.Add(Me.Button01)
        Me.Panel04.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel04.TabIndex = 0
        Me.Panel04.Name = "Panel04"
        '
        'Button01
        '
        Me.Button01.Location = New System.Drawing.Point(8, 6)
        Me.Button01.Size = New System.Drawing.Size(90, 26)
        Me.Button01.TabIndex = 0
        Me.Button01.Name = "Button01"
        '
        'Button022
        '
        Me.Button022.Location = New System.Drawing.Point(8, 8)
        Me.Button022.Size = New System.Drawing.Size(90, 26)
        Me.Button022.TabIndex = 0
        Me.Button022.Name = "Button022"
        '
        'Panel05
        '
        Me.Panel05.Controls.Add(Me.Panel06)
        Me.Panel05.Location = New System.Drawing.Point(8, 40)
        Me.Panel05.Size = New System.Drawing.Size(376, 74)
        Me.Panel05.TabIndex = 1
        Me.Panel05.Name = "Panel05"
        '
        'Panel06
        '
        Me.Panel06.Controls.Add(Me.Button03)
        Me.Panel06.Controls.Add(Me.Button042)
        Me.Panel06.Controls.Add(Me.TextBox01)
        Me.Panel06.Controls.Add(Me.CheckBox01)
        Me.Panel06.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel06.TabIndex = 0
        Me.Panel06.Name = "Panel06"
        '
        'Button03
        '
        Me.Button03.Location = New System.Drawing.Point(8, 6)
        Me.Button03.Size = New System.Drawing.Size(90, 26)
        Me.Button03.TabIndex = 0
        Me.Button03.Name = "Button03"
        '
        'Button042
        '
        Me.Button042.Location = New System.Drawing.Point(196, 6)
        Me.Button042.Size = New System.Drawing.Size(90, 26)
        Me.Button042.TabIndex = 1
        Me.Button042.Name = "Button042"
        '
        'TextBox01
        '
        Me.TextBox01.Location = New System.Drawing.Point(8, 38)
        Me.TextBox01.Size = New System.Drawing.Size(180, 22)
        Me.TextBox01.TabIndex = 2
        Me.TextBox01.Name = "TextBox01"
        '
        'CheckBox01
        '
        Me.CheckBox01.Location = New System.Drawing.Point(196, 38)
        Me.CheckBox01.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox01.TabIndex = 3
        Me.CheckBox01.Name = "CheckBox01"
        '
        'Panel07
        '
        Me.Panel07.Controls.Add(Me.SpinBox01)
        Me.Panel07.Controls.Add(Me.CheckBox02)
        Me.Panel07.Controls.Add(Me.CheckBox03)
        Me.Panel07.Location = New System.Drawing.Point(8, 120)
        Me.Panel07.Size = New System.Drawing.Size(376, 70)
        Me.Panel07.TabIndex = 2
        Me.Panel07.Name = "Panel07"
        '
        'SpinBox01
        '
        Me.SpinBox01.Location = New System.Drawing.Point(8, 6)
        Me.SpinBox01.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox01.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox01.TabIndex = 0
        Me.SpinBox01.Name = "SpinBox01"
        '
        'CheckBox02
        '
        Me.CheckBox02.Location = New System.Drawing.Point(196, 6)
        Me.CheckBox02.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox02.TabIndex = 1
        Me.CheckBox02.Name = "CheckBox02"
        '
        'CheckBox03
        '
        Me.CheckBox03.Location = New System.Drawing.Point(8, 34)
        Me.CheckBox03.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox03.TabIndex = 2
        Me.CheckBox03.Name = "CheckBox03"
        '
        'Panel082
        '
        Me.Panel082.Controls.Add(Me.SpinBox02)
        Me.Panel082.Controls.Add(Me.Label03)
        Me.Panel082.Controls.Add(Me.CheckBox04)
        Me.Panel082.Location = New System.Drawing.Point(8, 196)
        Me.Panel082.Size = New System.Drawing.Size(376, 70)
        Me.Panel082.TabIndex = 3
        Me.Panel082.Name = "Panel082"
        '
        'SpinBox02
        '
        Me.SpinBox02.Location = New System.Drawing.Point(8, 6)
        Me.SpinBox02.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox02.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox02.TabIndex = 0
        Me.SpinBox02.Name = "SpinBox02"
        '
        'Label03
        '
        Me.Label03.Location = New System.Drawing.Point(196, 6)
        Me.Label03.Size = New System.Drawing.Size(180, 20)
        Me.Label03.TabIndex = 1
        Me.Label03.Name = "Label03"
        '
        'CheckBox04
        '
        Me.CheckBox04.Location = New System.Drawing.Point(8, 34)
        Me.CheckBox04.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox04.TabIndex = 2
        Me.CheckBox04.Name = "CheckBox04"
        '
        'Panel09
        '
        Me.Panel09.Controls.Add(Me.Button05)
        Me.Panel09.Location = New System.Drawing.Point(8, 272)
        Me.Panel09.Size = New System.Drawing.Size(376, 46)
        Me.Panel09.TabIndex = 4
        Me.Panel09.Name = "Panel09"
        '
        'Button05
        '
        Me.Button05.Location = New System.Drawing.Point(8, 6)
        Me.Button05.Size = New System.Drawing.Size(90, 26)
        Me.Button05.TabIndex = 0
        Me.Button05.Name = "Button05"
        '
        'Panel103
        '
        Me.Panel103.Controls.Add(Me.Button06)
        Me.Panel103.Location = New System.Drawing.Point(8, 324)
        Me.Panel103.Size = New System.Drawing.Size(376, 46)
        Me.Panel103.TabIndex = 5
        Me.Panel103.Name = "Panel103"
        '
        'Button06
        '
        Me.Button06.Location = New System.Drawing.Point(8, 6)
        Me.Button06.Size = New System.Drawing.Size(90, 26)
        Me.Button06.TabIndex = 0
        Me.Button06.Name = "Button06"
        '
        'Panel113
        '
        Me.Panel113.Controls.Add(Me.TextBox02)
        Me.Panel113.Controls.Add(Me.CheckBox05)
        Me.Panel113.Controls.Add(Me.CheckBox062)
        Me.Panel113.Controls.Add(Me.CheckBox072)
        Me.Panel113.Controls.Add(Me.Heading02)
        Me.Panel113.Controls.Add(Me.CheckedList01)
        Me.Panel113.Location = New System.Drawing.Point(8, 376)
        Me.Panel113.Size = New System.Drawing.Size(376, 170)
        Me.Panel113.TabIndex = 6
        Me.Panel113.Name = "Panel113"
        '
        'TextBox02
        '
        Me.TextBox02.Location = New System.Drawing.Point(8, 6)
        Me.TextBox02.Size = New System.Drawing.Size(180, 22)
        Me.TextBox02.TabIndex = 0
        Me.TextBox02.Name = "TextBox02"
        '
        'CheckBox05
        '
        Me.CheckBox05.Location = New System.Drawing.Point(196, 6)
        Me.CheckBox05.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox05.TabIndex = 1
        Me.CheckBox05.Name = "CheckBox05"
        '
        'CheckBox062
        '
        Me.CheckBox062.Location = New System.Drawing.Point(8, 34)
        Me.CheckBox062.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox062.TabIndex = 2
        Me.CheckBox062.Name = "CheckBox062"
        '
        'CheckBox072
        '
        Me.CheckBox072.Location = New System.Drawing.Point(196, 34)
        Me.CheckBox072.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox072.TabIndex = 3
        Me.CheckBox072.Name = "CheckBox072"
        '
        'Heading02
        '
        Me.Heading02.Location = New System.Drawing.Point(8, 62)
        Me.Heading02.Size = New System.Drawing.Size(364, 8)
        Me.Heading02.TabIndex = 4
        Me.Heading02.Name = "Heading02"
        '
        'CheckedList01
        '
        Me.CheckedList01.Location = New System.Drawing.Point(8, 76)
        Me.CheckedList01.Size = New System.Drawing.Size(364, 80)
        Me.CheckedList01.TabIndex = 5
        Me.CheckedList01.Name = "CheckedList01"
        '
        'Panel122
        '
        Me.Panel122.Controls.Add(Me.Label04)
        Me.Panel122.Controls.Add(Me.ComboBox032)
        Me.Panel122.Controls.Add(Me.Label05)
        Me.Panel122.Controls.Add(Me.Label06)
        Me.Panel122.Controls.Add(Me.SpinBox03)
        Me.Panel122.Controls.Add(Me.ComboBox04)
        Me.Panel122.Controls.Add(Me.Label07)
        Me.Panel122.Location = New System.Drawing.Point(8, 552)
        Me.Panel122.Size = New System.Drawing.Size(376, 122)
        Me.Panel122.TabIndex = 7
        Me.Panel122.Name = "Panel122"
        '
        'Label04
        '
        Me.Label04.Location = New System.Drawing.Point(8, 6)
        Me.Label04.Size = New System.Drawing.Size(180, 20)
        Me.Label04.TabIndex = 0
        Me.Label04.Name = "Label04"
        '
        'ComboBox032
        '
        Me.ComboBox032.Location = New System.Drawing.Point(196, 6)
        Me.ComboBox032.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox032.TabIndex = 1
        Me.ComboBox032.Name = "ComboBox032"
        '
        'Label05
        '
        Me.Label05.Location = New System.Drawing.Point(8, 34)
        Me.Label05.Size = New System.Drawing.Size(180, 20)
        Me.Label05.TabIndex = 2
        Me.Label05.Name = "Label05"
        '
        'Label06
        '
        Me.Label06.Location = New System.Drawing.Point(196, 34)
        Me.Label06.Size = New System.Drawing.Size(180, 20)
        Me.Label06.TabIndex = 3
        Me.Label06.Name = "Label06"
        '
        'SpinBox03
        '
        Me.SpinBox03.Location = New System.Drawing.Point(8, 60)
        Me.SpinBox03.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox03.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox03.TabIndex = 4
        Me.SpinBox03.Name = "SpinBox03"
        '
        'ComboBox04
        '
        Me.ComboBox04.Location = New System.Drawing.Point(196, 60)
        Me.ComboBox04.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox04.TabIndex = 5
        Me.ComboBox04.Name = "ComboBox04"
        '
        'Label07
        '
        Me.Label07.Location = New System.Drawing.Point(8, 88)
        Me.Label07.Size = New System.Drawing.Size(180, 20)
        Me.Label07.TabIndex = 6
        Me.Label07.Name = "Label07"
        '
        'Heading03
        '
        Me.Heading03.Location = New System.Drawing.Point(8, 8)
        Me.Heading03.Size = New System.Drawing.Size(364, 8)
        Me.Heading03.TabIndex = 0
        Me.Heading03.Name = "Heading03"
        '
        'Panel132
        '
        Me.Panel132.Controls.Add(Me.Panel142)
        Me.Panel132.Location = New System.Drawing.Point(8, 22)
        Me.Panel132.Size = New System.Drawing.Size(376, 144)
        Me.Panel132.TabIndex = 1
        Me.Panel132.Name = "Panel132"
        '
        'Panel142
        '
        Me.Panel142.Controls.Add(Me.Label08)
        Me.Panel142.Controls.Add(Me.ComboBox05)
        Me.Panel142.Controls.Add(Me.Label09)
        Me.Panel142.Controls.Add(Me.ComboBox06)
        Me.Panel142.Controls.Add(Me.Button07)
        Me.Panel142.Controls.Add(Me.Button08)
        Me.Panel142.Controls.Add(Me.CheckBox08)
        Me.Panel142.Controls.Add(Me.Heading04)
        Me.Panel142.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel142.TabIndex = 0
        Me.Panel142.Name = "Panel142"
        '
        'Label08
        '
        Me.Label08.Location = New System.Drawing.Point(8, 6)
        Me.Label08.Size = New System.Drawing.Size(180, 20)
        Me.Label08.TabIndex = 0
        Me.Label08.Name = "Label08"
        '
        'ComboBox05
        '
        Me.ComboBox05.Location = New System.Drawing.Point(196, 6)
        Me.ComboBox05.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox05.TabIndex = 1
        Me.ComboBox05.Name = "ComboBox05"
        '
        'Label09
        '
        Me.Label09.Location = New System.Drawing.Point(8, 34)
        Me.Label09.Size = New System.Drawing.Size(180, 20)
        Me.Label09.TabIndex = 2
        Me.Label09.Name = "Label09"
        '
        'ComboBox06
        '
        Me.ComboBox06.Location = New System.Drawing.Point(196, 34)
        Me.ComboBox06.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox06.TabIndex = 3
        Me.ComboBox06.Name = "ComboBox06"
        '
        'Button07
        '
        Me.Button07.Location = New System.Drawing.Point(8, 62)
        Me.Button07.Size = New System.Drawing.Size(90, 26)
        Me.Button07.TabIndex = 4
        Me.Button07.Name = "Button07"
        '
        'Button08
        '
        Me.Button08.Location = New System.Drawing.Point(196, 62)
        Me.Button08.Size = New System.Drawing.Size(90, 26)
        Me.Button08.TabIndex = 5
        Me.Button08.Name = "Button08"
        '
        'CheckBox08
        '
        Me.CheckBox08.Location = New System.Drawing.Point(8, 94)
        Me.CheckBox08.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox08.TabIndex = 6
        Me.CheckBox08.Name = "CheckBox08"
        '
        'Heading04
        '
        Me.Heading04.Location = New System.Drawing.Point(8, 122)
        Me.Heading04.Size = New System.Drawing.Size(364, 8)
        Me.Heading04.TabIndex = 7
        Me.Heading04.Name = "Heading04"
        '
        'TabPage02
        '
        Me.TabPage02.Controls.Add(Me.Heading03)
        Me.TabPage02.Controls.Add(Me.Panel132)
        Me.TabPage02.Controls.Add(Me.Panel152)
        Me.TabPage02.Controls.Add(Me.Panel183)
        Me.TabPage02.Controls.Add(Me.Panel192)
        Me.TabPage02.Controls.Add(Me.Panel21)
        Me.TabPage02.Controls.Add(Me.Panel222)
        Me.TabPage02.AutoScroll = True
        Me.TabPage02.BackColor = System.Drawing.Color.White
        Me.TabPage02.UseVisualStyleBackColor = False
        Me.TabPage02.Name = "TabPage02"
        '
        'Panel152
        '
        Me.Panel152.Controls.Add(Me.Panel162)
        Me.Panel152.Location = New System.Drawing.Point(8, 172)
        Me.Panel152.Size = New System.Drawing.Size(376, 40)
        Me.Panel152.TabIndex = 2
        Me.Panel152.Name = "Panel152"
        '
        'Panel162
        '
        Me.Panel162.Controls.Add(Me.Panel172)
        Me.Panel162.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel162.TabIndex = 0
        Me.Panel162.Name = "Panel162"
        '
        'Panel172
        '
        Me.Panel172.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel172.TabIndex = 0
        Me.Panel172.Name = "Panel172"
        '
        'Panel183
        '
        Me.Panel183.Controls.Add(Me.ComboBox07)
        Me.Panel183.Controls.Add(Me.Label103)
        Me.Panel183.Controls.Add(Me.TextBox03)
        Me.Panel183.Controls.Add(Me.Label113)
        Me.Panel183.Controls.Add(Me.ComboBox08)
        Me.Panel183.Controls.Add(Me.Label123)
        Me.Panel183.Controls.Add(Me.CheckBox09)
        Me.Panel183.Controls.Add(Me.CheckedList02)
        Me.Panel183.Location = New System.Drawing.Point(8, 218)
        Me.Panel183.Size = New System.Drawing.Size(376, 212)
        Me.Panel183.TabIndex = 3
        Me.Panel183.Name = "Panel183"
        '
        'ComboBox07
        '
        Me.ComboBox07.Location = New System.Drawing.Point(8, 6)
        Me.ComboBox07.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox07.TabIndex = 0
        Me.ComboBox07.Name = "ComboBox07"
        '
        'Label103
        '
        Me.Label103.Location = New System.Drawing.Point(196, 6)
        Me.Label103.Size = New System.Drawing.Size(180, 20)
        Me.Label103.TabIndex = 1
        Me.Label103.Name = "Label103"
        '
        'TextBox03
        '
        Me.TextBox03.Location = New System.Drawing.Point(8, 34)
        Me.TextBox03.Size = New System.Drawing.Size(180, 22)
        Me.TextBox03.TabIndex = 2
        Me.TextBox03.Name = "TextBox03"
        '
        'Label113
        '
        Me.Label113.Location = New System.Drawing.Point(196, 34)
        Me.Label113.Size = New System.Drawing.Size(180, 20)
        Me.Label113.TabIndex = 3
        Me.Label113.Name = "Label113"
        '
        'ComboBox08
        '
        Me.ComboBox08.Location = New System.Drawing.Point(8, 62)
        Me.ComboBox08.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox08.TabIndex = 4
        Me.ComboBox08.Name = "ComboBox08"
        '
        'Label123
        '
        Me.Label123.Location = New System.Drawing.Point(196, 62)
        Me.Label123.Size = New System.Drawing.Size(180, 20)
        Me.Label123.TabIndex = 5
        Me.Label123.Name = "Label123"
        '
        'CheckBox09
        '
        Me.CheckBox09.Location = New System.Drawing.Point(8, 90)
        Me.CheckBox09.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox09.TabIndex = 6
        Me.CheckBox09.Name = "CheckBox09"
        '
        'CheckedList02
        '
        Me.CheckedList02.Location = New System.Drawing.Point(8, 118)
        Me.CheckedList02.Size = New System.Drawing.Size(364, 80)
        Me.CheckedList02.TabIndex = 7
        Me.CheckedList02.Name = "CheckedList02"
        '
        'Panel192
        '
        Me.Panel192.Controls.Add(Me.Panel20)
        Me.Panel192.Location = New System.Drawing.Point(8, 436)
        Me.Panel192.Size = New System.Drawing.Size(376, 74)
        Me.Panel192.TabIndex = 4
        Me.Panel192.Name = "Panel192"
        '
        'Panel20
        '
        Me.Panel20.Controls.Add(Me.Button092)
        Me.Panel20.Controls.Add(Me.Button102)
        Me.Panel20.Controls.Add(Me.TextBox04)
        Me.Panel20.Controls.Add(Me.CheckBox102)
        Me.Panel20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel20.TabIndex = 0
        Me.Panel20.Name = "Panel20"
        '
        'Button092
        '
        Me.Button092.Location = New System.Drawing.Point(8, 6)
        Me.Button092.Size = New System.Drawing.Size(90, 26)
        Me.Button092.TabIndex = 0
        Me.Button092.Name = "Button092"
        '
        'Button102
        '
        Me.Button102.Location = New System.Drawing.Point(196, 6)
        Me.Button102.Size = New System.Drawing.Size(90, 26)
        Me.Button102.TabIndex = 1
        Me.Button102.Name = "Button102"
        '
        'TextBox04
        '
        Me.TextBox04.Location = New System.Drawing.Point(8, 38)
        Me.TextBox04.Size = New System.Drawing.Size(180, 22)
        Me.TextBox04.TabIndex = 2
        Me.TextBox04.Name = "TextBox04"
        '
        'CheckBox102
        '
        Me.CheckBox102.Location = New System.Drawing.Point(196, 38)
        Me.CheckBox102.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox102.TabIndex = 3
        Me.CheckBox102.Name = "CheckBox102"
        '
        'Panel21
        '
        Me.Panel21.Controls.Add(Me.SpinBox04)
        Me.Panel21.Controls.Add(Me.CheckBox112)
        Me.Panel21.Controls.Add(Me.CheckBox122)
        Me.Panel21.Location = New System.Drawing.Point(8, 516)
        Me.Panel21.Size = New System.Drawing.Size(376, 70)
        Me.Panel21.TabIndex = 5
        Me.Panel21.Name = "Panel21"
        '
        'SpinBox04
        '
        Me.SpinBox04.Location = New System.Drawing.Point(8, 6)
        Me.SpinBox04.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox04.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox04.TabIndex = 0
        Me.SpinBox04.Name = "SpinBox04"
        '
        'CheckBox112
        '
        Me.CheckBox112.Location = New System.Drawing.Point(196, 6)
        Me.CheckBox112.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox112.TabIndex = 1
        Me.CheckBox112.Name = "CheckBox112"
        '
        'CheckBox122
        '
        Me.CheckBox122.Location = New System.Drawing.Point(8, 34)
        Me.CheckBox122.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox122.TabIndex = 2
        Me.CheckBox122.Name = "CheckBox122"
        '
        'Panel222
        '
        Me.Panel222.Location = New System.Drawing.Point(8, 592)
        Me.Panel222.Size = New System.Drawing.Size(376, 40)
        Me.Panel222.TabIndex = 6
        Me.Panel222.Name = "Panel222"
        '
        'SpinBox05
        '
        Me.SpinBox05.Location = New System.Drawing.Point(8, 8)
        Me.SpinBox05.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox05.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox05.TabIndex = 0
        Me.SpinBox05.Name = "SpinBox05"
        '
        'Panel012
        '
        Me.Panel012.Controls.Add(Me.Spin01)
        Me.Panel012.Location = New System.Drawing.Point(8, 36)
        Me.Panel012.Size = New System.Drawing.Size(376, 42)
        Me.Panel012.TabIndex = 1
        Me.Panel012.Name = "Panel012"
        '
        'Spin01
        '
        Me.Spin01.Location = New System.Drawing.Point(8, 6)
        Me.Spin01.Size = New System.Drawing.Size(80, 22)
        Me.Spin01.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Spin01.TabIndex = 0
        Me.Spin01.Name = "Spin01"
        '
        'Panel022
        '
        Me.Panel022.Controls.Add(Me.Button012)
        Me.Panel022.Location = New System.Drawing.Point(8, 84)
        Me.Panel022.Size = New System.Drawing.Size(376, 46)
        Me.Panel022.TabIndex = 2
        Me.Panel022.Name = "Panel022"
        '
        'Button012
        '
        Me.Button012.Location = New System.Drawing.Point(8, 6)
        Me.Button012.Size = New System.Drawing.Size(90, 26)
        Me.Button012.TabIndex = 0
        Me.Button012.Name = "Button012"
        '
        'Panel032
        '
        Me.Panel032.Controls.Add(Me.Button023)
        Me.Panel032.Controls.Add(Me.Combo01)
        Me.Panel032.Controls.Add(Me.Label013)
        Me.Panel032.Controls.Add(Me.Check01)
        Me.Panel032.Controls.Add(Me.Check02)
        Me.Panel032.Controls.Add(Me.Check03)
        Me.Panel032.Controls.Add(Me.Check04)
        Me.Panel032.Controls.Add(Me.Heading012)
        Me.Panel032.Location = New System.Drawing.Point(8, 136)
        Me.Panel032.Size = New System.Drawing.Size(376, 144)
        Me.Panel032.TabIndex = 3
        Me.Panel032.Name = "Panel032"
        '
        'Button023
        '
        Me.Button023.Location = New System.Drawing.Point(8, 6)
        Me.Button023.Size = New System.Drawing.Size(90, 26)
        Me.Button023.TabIndex = 0
        Me.Button023.Name = "Button023"
        '
        'Combo01
        '
        Me.Combo01.Location = New System.Drawing.Point(196, 6)
        Me.Combo01.Size = New System.Drawing.Size(180, 22)
        Me.Combo01.TabIndex = 1
        Me.Combo01.Name = "Combo01"
        '
        'Label013
        '
        Me.Label013.Location = New System.Drawing.Point(8, 38)
        Me.Label013.Size = New System.Drawing.Size(180, 20)
        Me.Label013.TabIndex = 2
        Me.Label013.Name = "Label013"
        '
        'Check01
        '
        Me.Check01.Location = New System.Drawing.Point(196, 38)
        Me.Check01.Size = New System.Drawing.Size(180, 22)
        Me.Check01.TabIndex = 3
        Me.Check01.Name = "Check01"
        '
        'Check02
        '
        Me.Check02.Location = New System.Drawing.Point(8, 66)
        Me.Check02.Size = New System.Drawing.Size(180, 22)
        Me.Check02.TabIndex = 4
        Me.Check02.Name = "Check02"
        '
        'Check03
        '
        Me.Check03.Location = New System.Drawing.Point(196, 66)
        Me.Check03.Size = New System.Drawing.Size(180, 22)
        Me.Check03.TabIndex = 5
        Me.Check03.Name = "Check03"
        '
        'Check04
        '
        Me.Check04.Location = New System.Drawing.Point(8, 94)
        Me.Check04.Size = New System.Drawing.Size(180, 22)
        Me.Check04.TabIndex = 6
        Me.Check04.Name = "Check04"
        '
        'Heading012
        '
        Me.Heading012.Location = New System.Drawing.Point(8, 122)
        Me.Heading012.Size = New System.Drawing.Size(364, 8)
        Me.Heading012.TabIndex = 7
        Me.Heading012.Name = "Heading012"
        '
        'Panel042
        '
        Me.Panel042.Controls.Add(Me.Panel052)
        Me.Panel042.Location = New System.Drawing.Point(8, 286)
        Me.Panel042.Size = New System.Drawing.Size(376, 112)
        Me.Panel042.TabIndex = 4
        Me.Panel042.Name = "Panel042"
        '
        'Panel052
        '
        Me.Panel052.Controls.Add(Me.Spin02)
        Me.Panel052.Controls.Add(Me.Label022)
        Me.Panel052.Controls.Add(Me.Spin03)
        Me.Panel052.Controls.Add(Me.Label032)
        Me.Panel052.Controls.Add(Me.Label042)
        Me.Panel052.Controls.Add(Me.Combo02)
        Me.Panel052.Controls.Add(Me.Heading022)
        Me.Panel052.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel052.TabIndex = 0
        Me.Panel052.Name = "Panel052"
        '
        'Spin02
        '
        Me.Spin02.Location = New System.Drawing.Point(8, 6)
        Me.Spin02.Size = New System.Drawing.Size(80, 22)
        Me.Spin02.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Spin02.TabIndex = 0
        Me.Spin02.Name = "Spin02"
        '
        'Label022
        '
        Me.Label022.Location = New System.Drawing.Point(196, 6)
        Me.Label022.Size = New System.Drawing.Size(180, 20)
        Me.Label022.TabIndex = 1
        Me.Label022.Name = "Label022"
        '
        'Spin03
        '
        Me.Spin03.Location = New System.Drawing.Point(8, 34)
        Me.Spin03.Size = New System.Drawing.Size(80, 22)
        Me.Spin03.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Spin03.TabIndex = 2
        Me.Spin03.Name = "Spin03"
        '
        'Label032
        '
        Me.Label032.Location = New System.Drawing.Point(196, 34)
        Me.Label032.Size = New System.Drawing.Size(180, 20)
        Me.Label032.TabIndex = 3
        Me.Label032.Name = "Label032"
        '
        'Label042
        '
        Me.Label042.Location = New System.Drawing.Point(8, 62)
        Me.Label042.Size = New System.Drawing.Size(180, 20)
        Me.Label042.TabIndex = 4
        Me.Label042.Name = "Label042"
        '
        'Combo02
        '
        Me.Combo02.Location = New System.Drawing.Point(196, 62)
        Me.Combo02.Size = New System.Drawing.Size(180, 22)
        Me.Combo02.TabIndex = 5
        Me.Combo02.Name = "Combo02"
        '
        'Heading022
        '
        Me.Heading022.Location = New System.Drawing.Point(8, 90)
        Me.Heading022.Size = New System.Drawing.Size(364, 8)
        Me.Heading022.TabIndex = 6
        Me.Heading022.Name = "Heading022"
        '
        'Panel062
        '
        Me.Panel062.Controls.Add(Me.Label052)
        Me.Panel062.Controls.Add(Me.Combo03)
        Me.Panel062.Controls.Add(Me.Button032)
        Me.Panel062.Controls.Add(Me.Button043)
        Me.Panel062.Controls.Add(Me.Heading032)
        Me.Panel062.Location = New System.Drawing.Point(8, 404)
        Me.Panel062.Size = New System.Drawing.Size(376, 88)
        Me.Panel062.TabIndex = 5
        Me.Panel062.Name = "Panel062"
        '
        'Label052
        '
        Me.Label052.Location = New System.Drawing.Point(8, 6)
        Me.Label052.Size = New System.Drawing.Size(180, 20)
        Me.Label052.TabIndex = 0
        Me.Label052.Name = "Label052"
        '
        'Combo03
        '
        Me.Combo03.Location = New System.Drawing.Point(196, 6)
        Me.Combo03.Size = New System.Drawing.Size(180, 22)
        Me.Combo03.TabIndex = 1
        Me.Combo03.Name = "Combo03"
        '
        'Button032
        '
        Me.Button032.Location = New System.Drawing.Point(8, 34)
        Me.Button032.Size = New System.Drawing.Size(90, 26)
        Me.Button032.TabIndex = 2
        Me.Button032.Name = "Button032"
        '
        'Button043
        '
        Me.Button043.Location = New System.Drawing.Point(196, 34)
        Me.Button043.Size = New System.Drawing.Size(90, 26)
        Me.Button043.TabIndex = 3
        Me.Button043.Name = "Button043"
        '
        'Heading032
        '
        Me.Heading032.Location = New System.Drawing.Point(8, 66)
        Me.Heading032.Size = New System.Drawing.Size(364, 8)
        Me.Heading032.TabIndex = 4
        Me.Heading032.Name = "Heading032"
        '
        'Page01
        '
        Me.Page01.Controls.Add(Me.SpinBox05)
        Me.Page01.Controls.Add(Me.Panel012)
        Me.Page01.Controls.Add(Me.Panel022)
        Me.Page01.Controls.Add(Me.Panel032)
        Me.Page01.Controls.Add(Me.Panel042)
        Me.Page01.Controls.Add(Me.Panel062)
        Me.Page01.Controls.Add(Me.Panel072)
        Me.Page01.Controls.Add(Me.Panel092)
        Me.Page01.AutoScroll = True
        Me.Page01.BackColor = System.Drawing.Color.White
        Me.Page01.UseVisualStyleBackColor = False
        Me.Page01.Name = "Page01"
        '
        'Panel072
        '
        Me.Panel072.Controls.Add(Me.Panel083)
        Me.Panel072.Location = New System.Drawing.Point(8, 498)
        Me.Panel072.Size = New System.Drawing.Size(376, 100)
        Me.Panel072.TabIndex = 6
        Me.Panel072.Name = "Panel072"
        '
        'Panel083
        '
        Me.Panel083.Controls.Add(Me.ItemList)
        Me.Panel083.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel083.TabIndex = 0
        Me.Panel083.Name = "Panel083"
        '
        'ItemList
        '
        Me.ItemList.Location = New System.Drawing.Point(8, 6)
        Me.ItemList.Size = New System.Drawing.Size(364, 80)
        Me.ItemList.TabIndex = 0
        Me.ItemList.Name = "ItemList"
        '
        'Panel092
        '
        Me.Panel092.Controls.Add(Me.Panel104)
        Me.Panel092.Location = New System.Drawing.Point(8, 604)
        Me.Panel092.Size = New System.Drawing.Size(376, 40)
        Me.Panel092.TabIndex = 7
        Me.Panel092.Name = "Panel092"
        '
        'Panel104
        '
        Me.Panel104.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel104.TabIndex = 0
        Me.Panel104.Name = "Panel104"
        '
        'Button052
        '
        Me.Button052.Location = New System.Drawing.Point(8, 8)
        Me.Button052.Size = New System.Drawing.Size(90, 26)
        Me.Button052.TabIndex = 0
        Me.Button052.Name = "Button052"
        '
        'Button062
        '
        Me.Button062.Location = New System.Drawing.Point(196, 8)
        Me.Button062.Size = New System.Drawing.Size(90, 26)
        Me.Button062.TabIndex = 1
        Me.Button062.Name = "Button062"
        '
        'Text01
        '
        Me.Text01.Location = New System.Drawing.Point(8, 40)
        Me.Text01.Size = New System.Drawing.Size(180, 22)
        Me.Text01.TabIndex = 2
        Me.Text01.Name = "Text01"
        '
        'Check05
        '
        Me.Check05.Location = New System.Drawing.Point(196, 40)
        Me.Check05.Size = New System.Drawing.Size(180, 22)
        Me.Check05.TabIndex = 3
        Me.Check05.Name = "Check05"
        '
        'Panel114
        '
        Me.Panel114.Controls.Add(Me.Spin04)
        Me.Panel114.Controls.Add(Me.Check06)
        Me.Panel114.Controls.Add(Me.Check07)
        Me.Panel114.Controls.Add(Me.Text02)
        Me.Panel114.Location = New System.Drawing.Point(8, 68)
        Me.Panel114.Size = New System.Drawing.Size(376, 70)
        Me.Panel114.TabIndex = 4
        Me.Panel114.Name = "Panel114"
        '
        'Spin04
        '
        Me.Spin04.Location = New System.Drawing.Point(8, 6)
        Me.Spin04.Size = New System.Drawing.Size(80, 22)
        Me.Spin04.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Spin04.TabIndex = 0
        Me.Spin04.Name = "Spin04"
        '
        'Check06
        '
        Me.Check06.Location = New System.Drawing.Point(196, 6)
        Me.Check06.Size = New System.Drawing.Size(180, 22)
        Me.Check06.TabIndex = 1
        Me.Check06.Name = "Check06"
        '
        'Check07
        '
        Me.Check07.Location = New System.Drawing.Point(8, 34)
        Me.Check07.Size = New System.Drawing.Size(180, 22)
        Me.Check07.TabIndex = 2
        Me.Check07.Name = "Check07"
        '
        'Text02
        '
        Me.Text02.Location = New System.Drawing.Point(196, 34)
        Me.Text02.Size = New System.Drawing.Size(180, 22)
        Me.Text02.TabIndex = 3
        Me.Text02.Name = "Text02"
        '
        'Panel123
        '
        Me.Panel123.Controls.Add(Me.Spin05)
        Me.Panel123.Location = New System.Drawing.Point(8, 144)
        Me.Panel123.Size = New System.Drawing.Size(376, 42)
        Me.Panel123.TabIndex = 5
        Me.Panel123.Name = "Panel123"
        '
        'Spin05
        '
        Me.Spin05.Location = New System.Drawing.Point(8, 6)
        Me.Spin05.Size = New System.Drawing.Size(80, 22)
        Me.Spin05.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Spin05.TabIndex = 0
        Me.Spin05.Name = "Spin05"
        '
        'Panel133
        '
        Me.Panel133.Controls.Add(Me.Spin06)
        Me.Panel133.Location = New System.Drawing.Point(8, 192)
        Me.Panel133.Size = New System.Drawing.Size(376, 42)
        Me.Panel133.TabIndex = 6
        Me.Panel133.Name = "Panel133"
        '
        'Spin06
        '
        Me.Spin06.Location = New System.Drawing.Point(8, 6)
        Me.Spin06.Size = New System.Drawing.Size(80, 22)
        Me.Spin06.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Spin06.TabIndex = 0
        Me.Spin06.Name = "Spin06"
        '
        'Panel143
        '
        Me.Panel143.Controls.Add(Me.Button072)
        Me.Panel143.Location = New System.Drawing.Point(8, 240)
        Me.Panel143.Size = New System.Drawing.Size(376, 46)
        Me.Panel143.TabIndex = 7
        Me.Panel143.Name = "Panel143"
        '
        'Button072
        '
        Me.Button072.Location = New System.Drawing.Point(8, 6)
        Me.Button072.Size = New System.Drawing.Size(90, 26)
        Me.Button072.TabIndex = 0
        Me.Button072.Name = "Button072"
        '
        'Panel153
        '
        Me.Panel153.Controls.Add(Me.Button082)
        Me.Panel153.Controls.Add(Me.Label062)
        Me.Panel153.Controls.Add(Me.Check08)
        Me.Panel153.Controls.Add(Me.Check09)
        Me.Panel153.Controls.Add(Me.Check10)
        Me.Panel153.Controls.Add(Me.Check11)
        Me.Panel153.Controls.Add(Me.Heading042)
        Me.Panel153.Location = New System.Drawing.Point(8, 292)
        Me.Panel153.Size = New System.Drawing.Size(376, 116)
        Me.Panel153.TabIndex = 8
        Me.Panel153.Name = "Panel153"
        '
        'Button082
        '
        Me.Button082.Location = New System.Drawing.Point(8, 6)
        Me.Button082.Size = New System.Drawing.Size(90, 26)
        Me.Button082.TabIndex = 0
        Me.Button082.Name = "Button082"
        '
        'Label062
        '
        Me.Label062.Location = New System.Drawing.Point(196, 6)
        Me.Label062.Size = New System.Drawing.Size(180, 20)
        Me.Label062.TabIndex = 1
        Me.Label062.Name = "Label062"
        '
        'Check08
        '
        Me.Check08.Location = New System.Drawing.Point(8, 38)
        Me.Check08.Size = New System.Drawing.Size(180, 22)
        Me.Check08.TabIndex = 2
        Me.Check08.Name = "Check08"
        '
        'Check09
        '
        Me.Check09.Location = New System.Drawing.Point(196, 38)
        Me.Check09.Size = New System.Drawing.Size(180, 22)
        Me.Check09.TabIndex = 3
        Me.Check09.Name = "Check09"
        '
        'Check10
        '
        Me.Check10.Location = New System.Drawing.Point(8, 66)
        Me.Check10.Size = New System.Drawing.Size(180, 22)
        Me.Check10.TabIndex = 4
        Me.Check10.Name = "Check10"
        '
        'Check11
        '
        Me.Check11.Location = New System.Drawing.Point(196, 66)
        Me.Check11.Size = New System.Drawing.Size(180, 22)
        Me.Check11.TabIndex = 5
        Me.Check11.Name = "Check11"
        '
        'Heading042
        '
        Me.Heading042.Location = New System.Drawing.Point(8, 94)
        Me.Heading042.Size = New System.Drawing.Size(364, 8)
        Me.Heading042.TabIndex = 6
        Me.Heading042.Name = "Heading042"
        '
        'Panel163
        '
        Me.Panel163.Controls.Add(Me.Panel173)
        Me.Panel163.Location = New System.Drawing.Point(8, 414)
        Me.Panel163.Size = New System.Drawing.Size(376, 112)
        Me.Panel163.TabIndex = 9
        Me.Panel163.Name = "Panel163"
        '
        'Panel173
        '
        Me.Panel173.Controls.Add(Me.Spin07)
        Me.Panel173.Controls.Add(Me.Label072)
        Me.Panel173.Controls.Add(Me.Spin08)
        Me.Panel173.Controls.Add(Me.Label082)
        Me.Panel173.Controls.Add(Me.Label092)
        Me.Panel173.Controls.Add(Me.Combo04)
        Me.Panel173.Controls.Add(Me.Heading05)
        Me.Panel173.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel173.TabIndex = 0
        Me.Panel173.Name = "Panel173"
        '
        'Spin07
        '
        Me.Spin07.Location = New System.Drawing.Point(8, 6)
        Me.Spin07.Size = New System.Drawing.Size(80, 22)
        Me.Spin07.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Spin07.TabIndex = 0
        Me.Spin07.Name = "Spin07"
        '
        'Label072
        '
        Me.Label072.Location = New System.Drawing.Point(196, 6)
        Me.Label072.Size = New System.Drawing.Size(180, 20)
        Me.Label072.TabIndex = 1
        Me.Label072.Name = "Label072"
        '
        'Spin08
        '
        Me.Spin08.Location = New System.Drawing.Point(8, 34)
        Me.Spin08.Size = New System.Drawing.Size(80, 22)
        Me.Spin08.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Spin08.TabIndex = 2
        Me.Spin08.Name = "Spin08"
        '
        'Label082
        '
        Me.Label082.Location = New System.Drawing.Point(196, 34)
        Me.Label082.Size = New System.Drawing.Size(180, 20)
        Me.Label082.TabIndex = 3
        Me.Label082.Name = "Label082"
        '
        'Label092
        '
        Me.Label092.Location = New System.Drawing.Point(8, 62)
        Me.Label092.Size = New System.Drawing.Size(180, 20)
        Me.Label092.TabIndex = 4
        Me.Label092.Name = "Label092"
        '
        'Combo04
        '
        Me.Combo04.Location = New System.Drawing.Point(196, 62)
        Me.Combo04.Size = New System.Drawing.Size(180, 22)
        Me.Combo04.TabIndex = 5
        Me.Combo04.Name = "Combo04"
        '
        'Heading05
        '
        Me.Heading05.Location = New System.Drawing.Point(8, 90)
        Me.Heading05.Size = New System.Drawing.Size(364, 8)
        Me.Heading05.TabIndex = 6
        Me.Heading05.Name = "Heading05"
        '
        'Panel184
        '
        Me.Panel184.Controls.Add(Me.Label104)
        Me.Panel184.Location = New System.Drawing.Point(8, 532)
        Me.Panel184.Size = New System.Drawing.Size(376, 40)
        Me.Panel184.TabIndex = 10
        Me.Panel184.Name = "Panel184"
        '
        'Label104
        '
        Me.Label104.Location = New System.Drawing.Point(8, 6)
        Me.Label104.Size = New System.Drawing.Size(180, 20)
        Me.Label104.TabIndex = 0
        Me.Label104.Name = "Label104"
        '
        'Combo05
        '
        Me.Combo05.Location = New System.Drawing.Point(8, 8)
        Me.Combo05.Size = New System.Drawing.Size(180, 22)
        Me.Combo05.TabIndex = 0
        Me.Combo05.Name = "Combo05"
        '
        'Button093
        '
        Me.Button093.Location = New System.Drawing.Point(196, 8)
        Me.Button093.Size = New System.Drawing.Size(90, 26)
        Me.Button093.TabIndex = 1
        Me.Button093.Name = "Button093"
        '
        'Button103
        '
        Me.Button103.Location = New System.Drawing.Point(8, 40)
        Me.Button103.Size = New System.Drawing.Size(90, 26)
        Me.Button103.TabIndex = 2
        Me.Button103.Name = "Button103"
        '
        'Heading06
        '
        Me.Heading06.Location = New System.Drawing.Point(8, 72)
        Me.Heading06.Size = New System.Drawing.Size(364, 8)
        Me.Heading06.TabIndex = 3
        Me.Heading06.Name = "Heading06"
        '
        'Page02
        '
        Me.Page02.Controls.Add(Me.Button052)
        Me.Page02.Controls.Add(Me.Button062)
        Me.Page02.Controls.Add(Me.Text01)
        Me.Page02.Controls.Add(Me.Check05)
        Me.Page02.Controls.Add(Me.Panel114)
        Me.Page02.Controls.Add(Me.Panel123)
        Me.Page02.Controls.Add(Me.Panel133)
        Me.Page02.Controls.Add(Me.Panel143)
        Me.Page02.Controls.Add(Me.Panel153)
        Me.Page02.Controls.Add(Me.Panel163)
        Me.Page02.Controls.Add(Me.Panel184)
        Me.Page02.AutoScroll = True
        Me.Page02.BackColor = System.Drawing.Color.White
        Me.Page02.UseVisualStyleBackColor = False
        Me.Page02.Name = "Page02"
        '
        'LabelTop01
        '
        Me.LabelTop01.Controls.Add(Me.Panel193)
        Me.LabelTop01.Location = New System.Drawing.Point(8, 86)
        Me.LabelTop01.Size = New System.Drawing.Size(376, 40)
        Me.LabelTop01.TabIndex = 4
        Me.LabelTop01.Name = "LabelTop01"
        '
        'Panel193
        '
        Me.Panel193.Controls.Add(Me.Heading07)
        Me.Panel193.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel193.TabIndex = 0
        Me.Panel193.Name = "Panel193"
        '
        'Heading07
        '
        Me.Heading07.Location = New System.Drawing.Point(8, 6)
        Me.Heading07.Size = New System.Drawing.Size(364, 8)
        Me.Heading07.TabIndex = 0
        Me.Heading07.Name = "Heading07"
        '
        'Panel202
        '
        Me.Panel202.Controls.Add(Me.Heading08)
        Me.Panel202.Location = New System.Drawing.Point(8, 132)
        Me.Panel202.Size = New System.Drawing.Size(376, 40)
        Me.Panel202.TabIndex = 5
        Me.Panel202.Name = "Panel202"
        '
        'Heading08
        '
        Me.Heading08.Location = New System.Drawing.Point(8, 6)
        Me.Heading08.Size = New System.Drawing.Size(364, 8)
        Me.Heading08.TabIndex = 0
        Me.Heading08.Name = "Heading08"
        '
        'Page03
        '
        Me.Page03.Controls.Add(Me.Combo05)
        Me.Page03.Controls.Add(Me.Button093)
        Me.Page03.Controls.Add(Me.Button103)
        Me.Page03.Controls.Add(Me.Heading06)
        Me.Page03.Controls.Add(Me.LabelTop01)
        Me.Page03.Controls.Add(Me.Panel202)
        Me.Page03.Controls.Add(Me.LabelTop02)
        Me.Page03.Controls.Add(Me.ChannelPanel)
        Me.Page03.Controls.Add(Me.StatisticsTextBox)
        Me.Page03.Controls.Add(Me.MeanLabel)
        Me.Page03.Controls.Add(Me.MedianLabel)
        Me.Page03.Controls.Add(Me.ModeLabel)
        Me.Page03.Controls.Add(Me.StdDevLabel)
        Me.Page03.Controls.Add(Me.VarianceLabel)
        Me.Page03.Controls.Add(Me.SkewnessLabel)
        Me.Page03.Controls.Add(Me.SecondPanel)
        Me.Page03.AutoScroll = True
        Me.Page03.BackColor = System.Drawing.Color.White
        Me.Page03.UseVisualStyleBackColor = False
        Me.Page03.Name = "Page03"
        '
        'LabelTop02
        '
        Me.LabelTop02.Controls.Add(Me.HistogramPanel)
        Me.LabelTop02.Location = New System.Drawing.Point(8, 178)
        Me.LabelTop02.Size = New System.Drawing.Size(376, 178)
        Me.LabelTop02.TabIndex = 6
        Me.LabelTop02.Name = "LabelTop02"
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.HistogramTab)
        Me.TabControl.Controls.Add(Me.SecondTab)
        Me.TabControl.Controls.Add(Me.ThirdTab)
        Me.TabControl.Controls.Add(Me.FourthTab)
        Me.TabControl.Controls.Add(Me.FifthTab)
        Me.TabControl.Location = New System.Drawing.Point(8, 898)
        Me.TabControl.Size = New System.Drawing.Size(364, 220)
        Me.TabControl.TabIndex = 15
        Me.TabControl.Name = "TabControl"
        '
        'HistogramTab
        '
        Me.HistogramTab.Controls.Add(Me.SecondHeading)
        Me.HistogramTab.Controls.Add(Me.SecondButton)
        Me.HistogramTab.Controls.Add(Me.SecondChannelList)
        Me.HistogramTab.Controls.Add(Me.SecondSelectAllButton)
        Me.HistogramTab.Controls.Add(Me.SecondOptionsPanel)
        Me.HistogramTab.Controls.Add(Me.OffsetLabel)
        Me.HistogramTab.Controls.Add(Me.OffsetSpinBox)
        Me.HistogramTab.Controls.Add(Me.ResetButton)
        Me.HistogramTab.Controls.Add(Me.OffsetTextBox)
        Me.HistogramTab.Controls.Add(Me.TitleLabel)
        Me.HistogramTab.Controls.Add(Me.UnitLabel)
        Me.HistogramTab.Controls.Add(Me.ColorLabel)
        Me.HistogramTab.Controls.Add(Me.LegendLabel)
        Me.HistogramTab.Controls.Add(Me.NoteLabel)
        Me.HistogramTab.Controls.Add(Me.AxisLabel)
        Me.HistogramTab.Controls.Add(Me.TopPanel2)
        Me.HistogramTab.Controls.Add(Me.ChartPanel)
        Me.HistogramTab.Controls.Add(Me.ControlPanel)
        Me.HistogramTab.AutoScroll = True
        Me.HistogramTab.BackColor = System.Drawing.Color.White
        Me.HistogramTab.UseVisualStyleBackColor = False
        Me.HistogramTab.Name = "HistogramTab"
        '
        'HistogramPanel
        '
        Me.HistogramPanel.Controls.Add(Me.HistogramButton)
        Me.HistogramPanel.Controls.Add(Me.ChannelList)
        Me.HistogramPanel.Controls.Add(Me.SelectAllButton)
        Me.HistogramPanel.Controls.Add(Me.ChannelHeading)
        Me.HistogramPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HistogramPanel.TabIndex = 0
        Me.HistogramPanel.Name = "HistogramPanel"
        '
        'HistogramButton
        '
        Me.HistogramButton.Location = New System.Drawing.Point(8, 6)
        Me.HistogramButton.Size = New System.Drawing.Size(90, 26)
        Me.HistogramButton.TabIndex = 0
        Me.HistogramButton.Name = "HistogramButton"
        '
        'ChannelList
        '
        Me.ChannelList.Location = New System.Drawing.Point(8, 38)
        Me.ChannelList.Size = New System.Drawing.Size(364, 80)
        Me.ChannelList.TabIndex = 1
        Me.ChannelList.Name = "ChannelList"
        '
        'SelectAllButton
        '
        Me.SelectAllButton.Location = New System.Drawing.Point(8, 124)
        Me.SelectAllButton.Size = New System.Drawing.Size(90, 26)
        Me.SelectAllButton.TabIndex = 2
        Me.SelectAllButton.Name = "SelectAllButton"
        '
        'ChannelHeading
        '
        Me.ChannelHeading.Location = New System.Drawing.Point(8, 156)
        Me.ChannelHeading.Size = New System.Drawing.Size(364, 8)
        Me.ChannelHeading.TabIndex = 3
        Me.ChannelHeading.Name = "ChannelHeading"
        '
        'ChannelPanel
        '
        Me.ChannelPanel.Controls.Add(Me.MinValueTextBox)
        Me.ChannelPanel.Controls.Add(Me.MinValueLabel)
        Me.ChannelPanel.Controls.Add(Me.MaxValueTextBox)
        Me.ChannelPanel.Controls.Add(Me.MaxValueLabel)
        Me.ChannelPanel.Controls.Add(Me.ExportSplitButton)
        Me.ChannelPanel.Controls.Add(Me.BinCountLabel)
        Me.ChannelPanel.Controls.Add(Me.BinWidthLabel)
        Me.ChannelPanel.Controls.Add(Me.RangeLabel)
        Me.ChannelPanel.Controls.Add(Me.RangeTextBox)
        Me.ChannelPanel.Controls.Add(Me.StatisticsLabel)
        Me.ChannelPanel.Location = New System.Drawing.Point(8, 362)
        Me.ChannelPanel.Size = New System.Drawing.Size(376, 156)
        Me.ChannelPanel.TabIndex = 7
        Me.ChannelPanel.Name = "ChannelPanel"
        '
        'MinValueTextBox
        '
        Me.MinValueTextBox.Location = New System.Drawing.Point(8, 6)
        Me.MinValueTextBox.Size = New System.Drawing.Size(180, 22)
        Me.MinValueTextBox.TabIndex = 0
        Me.MinValueTextBox.Name = "MinValueTextBox"
        '
        'MinValueLabel
        '
        Me.MinValueLabel.Location = New System.Drawing.Point(196, 6)
        Me.MinValueLabel.Size = New System.Drawing.Size(180, 20)
        Me.MinValueLabel.TabIndex = 1
        Me.MinValueLabel.Name = "MinValueLabel"
        '
        'MaxValueTextBox
        '
        Me.MaxValueTextBox.Location = New System.Drawing.Point(8, 34)
        Me.MaxValueTextBox.Size = New System.Drawing.Size(180, 22)
        Me.MaxValueTextBox.TabIndex = 2
        Me.MaxValueTextBox.Name = "MaxValueTextBox"
        '
        'MaxValueLabel
        '
        Me.MaxValueLabel.Location = New System.Drawing.Point(196, 34)
        Me.MaxValueLabel.Size = New System.Drawing.Size(180, 20)
        Me.MaxValueLabel.TabIndex = 3
        Me.MaxValueLabel.Name = "MaxValueLabel"
        '
        'ExportSplitButton
        '
        Me.ExportSplitButton.Location = New System.Drawing.Point(8, 62)
        Me.ExportSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.ExportSplitButton.TabIndex = 4
        Me.ExportSplitButton.Name = "ExportSplitButton"
        '
        'BinCountLabel
        '
        Me.BinCountLabel.Location = New System.Drawing.Point(196, 62)
        Me.BinCountLabel.Size = New System.Drawing.Size(180, 20)
        Me.BinCountLabel.TabIndex = 5
        Me.BinCountLabel.Name = "BinCountLabel"
        '
        'BinWidthLabel
        '
        Me.BinWidthLabel.Location = New System.Drawing.Point(8, 94)
        Me.BinWidthLabel.Size = New System.Drawing.Size(180, 20)
        Me.BinWidthLabel.TabIndex = 6
        Me.BinWidthLabel.Name = "BinWidthLabel"
        '
        'RangeLabel
        '
        Me.RangeLabel.Location = New System.Drawing.Point(196, 94)
        Me.RangeLabel.Size = New System.Drawing.Size(180, 20)
        Me.RangeLabel.TabIndex = 7
        Me.RangeLabel.Name = "RangeLabel"
        '
        'RangeTextBox
        '
        Me.RangeTextBox.Location = New System.Drawing.Point(8, 120)
        Me.RangeTextBox.Size = New System.Drawing.Size(180, 22)
        Me.RangeTextBox.TabIndex = 8
        Me.RangeTextBox.Name = "RangeTextBox"
        '
        'StatisticsLabel
        '
        Me.StatisticsLabel.Location = New System.Drawing.Point(196, 120)
        Me.StatisticsLabel.Size = New System.Drawing.Size(180, 20)
        Me.StatisticsLabel.TabIndex = 9
        Me.StatisticsLabel.Name = "StatisticsLabel"
        '
        'StatisticsTextBox
        '
        Me.StatisticsTextBox.Location = New System.Drawing.Point(8, 524)
        Me.StatisticsTextBox.Size = New System.Drawing.Size(180, 22)
        Me.StatisticsTextBox.TabIndex = 8
        Me.StatisticsTextBox.Name = "StatisticsTextBox"
        '
        'MeanLabel
        '
        Me.MeanLabel.Location = New System.Drawing.Point(196, 524)
        Me.MeanLabel.Size = New System.Drawing.Size(180, 20)
        Me.MeanLabel.TabIndex = 9
        Me.MeanLabel.Name = "MeanLabel"
        '
        'MedianLabel
        '
        Me.MedianLabel.Location = New System.Drawing.Point(8, 552)
        Me.MedianLabel.Size = New System.Drawing.Size(180, 20)
        Me.MedianLabel.TabIndex = 10
        Me.MedianLabel.Name = "MedianLabel"
        '
        'ModeLabel
        '
        Me.ModeLabel.Location = New System.Drawing.Point(196, 552)
        Me.ModeLabel.Size = New System.Drawing.Size(180, 20)
        Me.ModeLabel.TabIndex = 11
        Me.ModeLabel.Name = "ModeLabel"
        '
        'StdDevLabel
        '
        Me.StdDevLabel.Location = New System.Drawing.Point(8, 578)
        Me.StdDevLabel.Size = New System.Drawing.Size(180, 20)
        Me.StdDevLabel.TabIndex = 12
        Me.StdDevLabel.Name = "StdDevLabel"
        '
        'VarianceLabel
        '
        Me.VarianceLabel.Location = New System.Drawing.Point(196, 578)
        Me.VarianceLabel.Size = New System.Drawing.Size(180, 20)
        Me.VarianceLabel.TabIndex = 13
        Me.VarianceLabel.Name = "VarianceLabel"
        '
        'SkewnessLabel
        '
        Me.SkewnessLabel.Location = New System.Drawing.Point(8, 604)
        Me.SkewnessLabel.Size = New System.Drawing.Size(180, 20)
        Me.SkewnessLabel.TabIndex = 14
        Me.SkewnessLabel.Name = "SkewnessLabel"
        '
        'SecondTab
        '
        Me.SecondTab.Controls.Add(Me.ShowGridCheckBox)
        Me.SecondTab.Controls.Add(Me.RefreshButton)
        Me.SecondTab.Controls.Add(Me.SeriesListBox)
        Me.SecondTab.Controls.Add(Me.ShowLegendCheckBox)
        Me.SecondTab.Controls.Add(Me.StatisticsHeading)
        Me.SecondTab.Controls.Add(Me.AxisPanel)
        Me.SecondTab.Controls.Add(Me.LegendPanel)
        Me.SecondTab.Controls.Add(Me.ChartPanel2)
        Me.SecondTab.Controls.Add(Me.PanelFormBack)
        Me.SecondTab.AutoScroll = True
        Me.SecondTab.BackColor = System.Drawing.Color.White
        Me.SecondTab.UseVisualStyleBackColor = False
        Me.SecondTab.Name = "SecondTab"
        '
        'SecondPanel
        '
        Me.SecondPanel.Location = New System.Drawing.Point(8, 630)
        Me.SecondPanel.Size = New System.Drawing.Size(376, 40)
        Me.SecondPanel.TabIndex = 15
        Me.SecondPanel.Name = "SecondPanel"
        '
        'SecondHeading
        '
        Me.SecondHeading.Location = New System.Drawing.Point(8, 8)
        Me.SecondHeading.Size = New System.Drawing.Size(364, 8)
        Me.SecondHeading.TabIndex = 0
        Me.SecondHeading.Name = "SecondHeading"
        '
        'SecondButton
        '
        Me.SecondButton.Location = New System.Drawing.Point(8, 22)
        Me.SecondButton.Size = New System.Drawing.Size(90, 26)
        Me.SecondButton.TabIndex = 1
        Me.SecondButton.Name = "SecondButton"
        '
        'SecondChannelList
        '
        Me.SecondChannelList.Location = New System.Drawing.Point(8, 54)
        Me.SecondChannelList.Size = New System.Drawing.Size(364, 80)
        Me.SecondChannelList.ContextMenuStrip = Me.SecondContextMenu
        Me.SecondChannelList.TabIndex = 2
        Me.SecondChannelList.Name = "SecondChannelList"
        '
        'SecondSelectAllButton
        '
        Me.SecondSelectAllButton.Location = New System.Drawing.Point(8, 140)
        Me.SecondSelectAllButton.Size = New System.Drawing.Size(90, 26)
        Me.SecondSelectAllButton.TabIndex = 3
        Me.SecondSelectAllButton.Name = "SecondSelectAllButton"
        '
        'SecondOptionsPanel
        '
        Me.SecondOptionsPanel.Controls.Add(Me.BinCountSpinBox)
        Me.SecondOptionsPanel.Controls.Add(Me.BinTextBox)
        Me.SecondOptionsPanel.Controls.Add(Me.BinLabel)
        Me.SecondOptionsPanel.Controls.Add(Me.IntervalLabel)
        Me.SecondOptionsPanel.Controls.Add(Me.ThresholdLabel)
        Me.SecondOptionsPanel.Controls.Add(Me.LowerBoundLabel)
        Me.SecondOptionsPanel.Controls.Add(Me.UpperBoundLabel)
        Me.SecondOptionsPanel.Controls.Add(Me.ThresholdSpinBox)
        Me.SecondOptionsPanel.Controls.Add(Me.ScaleLabel)
        Me.SecondOptionsPanel.Controls.Add(Me.ScaleTextBox)
        Me.SecondOptionsPanel.Location = New System.Drawing.Point(8, 172)
        Me.SecondOptionsPanel.Size = New System.Drawing.Size(376, 150)
        Me.SecondOptionsPanel.TabIndex = 4
        Me.SecondOptionsPanel.Name = "SecondOptionsPanel"
        '
        'BinCountSpinBox
        '
        Me.BinCountSpinBox.Location = New System.Drawing.Point(8, 6)
        Me.BinCountSpinBox.Size = New System.Drawing.Size(80, 22)
        Me.BinCountSpinBox.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.BinCountSpinBox.TabIndex = 0
        Me.BinCountSpinBox.Name = "BinCountSpinBox"
        '
        'BinTextBox
        '
        Me.BinTextBox.Location = New System.Drawing.Point(196, 6)
        Me.BinTextBox.Size = New System.Drawing.Size(180, 22)
        Me.BinTextBox.TabIndex = 1
        Me.BinTextBox.Name = "BinTextBox"
        '
        'BinLabel
        '
        Me.BinLabel.Location = New System.Drawing.Point(8, 34)
        Me.BinLabel.Size = New System.Drawing.Size(180, 20)
        Me.BinLabel.TabIndex = 2
        Me.BinLabel.Name = "BinLabel"
        '
        'IntervalLabel
        '
        Me.IntervalLabel.Location = New System.Drawing.Point(196, 34)
        Me.IntervalLabel.Size = New System.Drawing.Size(180, 20)
        Me.IntervalLabel.TabIndex = 3
        Me.IntervalLabel.Name = "IntervalLabel"
        '
        'ThresholdLabel
        '
        Me.ThresholdLabel.Location = New System.Drawing.Point(8, 60)
        Me.ThresholdLabel.Size = New System.Drawing.Size(180, 20)
        Me.ThresholdLabel.TabIndex = 4
        Me.ThresholdLabel.Name = "ThresholdLabel"
        '
        'LowerBoundLabel
        '
        Me.LowerBoundLabel.Location = New System.Drawing.Point(196, 60)
        Me.LowerBoundLabel.Size = New System.Drawing.Size(180, 20)
        Me.LowerBoundLabel.TabIndex = 5
        Me.LowerBoundLabel.Name = "LowerBoundLabel"
        '
        'UpperBoundLabel
        '
        Me.UpperBoundLabel.Location = New System.Drawing.Point(8, 86)
        Me.UpperBoundLabel.Size = New System.Drawing.Size(180, 20)
        Me.UpperBoundLabel.TabIndex = 6
        Me.UpperBoundLabel.Name = "UpperBoundLabel"
        '
        'ThresholdSpinBox
        '
        Me.ThresholdSpinBox.Location = New System.Drawing.Point(196, 86)
        Me.ThresholdSpinBox.Size = New System.Drawing.Size(80, 22)
        Me.ThresholdSpinBox.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.ThresholdSpinBox.TabIndex = 7
        Me.ThresholdSpinBox.Name = "ThresholdSpinBox"
        '
        'ScaleLabel
        '
        Me.ScaleLabel.Location = New System.Drawing.Point(8, 114)
        Me.ScaleLabel.Size = New System.Drawing.Size(180, 20)
        Me.ScaleLabel.TabIndex = 8
        Me.ScaleLabel.Name = "ScaleLabel"
        '
        'ScaleTextBox
        '
        Me.ScaleTextBox.Location = New System.Drawing.Point(196, 114)
        Me.ScaleTextBox.Size = New System.Drawing.Size(180, 22)
        Me.ScaleTextBox.TabIndex = 9
        Me.ScaleTextBox.Name = "ScaleTextBox"
        '
        'OffsetLabel
        '
        Me.OffsetLabel.Location = New System.Drawing.Point(8, 328)
        Me.OffsetLabel.Size = New System.Drawing.Size(180, 20)
        Me.OffsetLabel.TabIndex = 5
        Me.OffsetLabel.Name = "OffsetLabel"
        '
        'OffsetSpinBox
        '
        Me.OffsetSpinBox.Location = New System.Drawing.Point(196, 328)
        Me.OffsetSpinBox.Size = New System.Drawing.Size(80, 22)
        Me.OffsetSpinBox.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.OffsetSpinBox.TabIndex = 6
        Me.OffsetSpinBox.Name = "OffsetSpinBox"
        '
        'ResetButton
        '
        Me.ResetButton.Location = New System.Drawing.Point(8, 356)
        Me.ResetButton.Size = New System.Drawing.Size(90, 26)
        Me.ResetButton.TabIndex = 7
        Me.ResetButton.Name = "ResetButton"
        '
        'OffsetTextBox
        '
        Me.OffsetTextBox.Location = New System.Drawing.Point(196, 356)
        Me.OffsetTextBox.Size = New System.Drawing.Size(180, 22)
        Me.OffsetTextBox.TabIndex = 8
        Me.OffsetTextBox.Name = "OffsetTextBox"
        '
        'TitleLabel
        '
        Me.TitleLabel.Location = New System.Drawing.Point(8, 388)
        Me.TitleLabel.Size = New System.Drawing.Size(180, 20)
        Me.TitleLabel.TabIndex = 9
        Me.TitleLabel.Name = "TitleLabel"
        '
        'UnitLabel
        '
        Me.UnitLabel.Location = New System.Drawing.Point(196, 388)
        Me.UnitLabel.Size = New System.Drawing.Size(180, 20)
        Me.UnitLabel.TabIndex = 10
        Me.UnitLabel.Name = "UnitLabel"
        '
        'ColorLabel
        '
        Me.ColorLabel.Location = New System.Drawing.Point(8, 414)
        Me.ColorLabel.Size = New System.Drawing.Size(180, 20)
        Me.ColorLabel.TabIndex = 11
        Me.ColorLabel.Name = "ColorLabel"
        '
        'LegendLabel
        '
        Me.LegendLabel.Location = New System.Drawing.Point(196, 414)
        Me.LegendLabel.Size = New System.Drawing.Size(180, 20)
        Me.LegendLabel.TabIndex = 12
        Me.LegendLabel.Name = "LegendLabel"
        '
        'NoteLabel
        '
        Me.NoteLabel.Location = New System.Drawing.Point(8, 440)
        Me.NoteLabel.Size = New System.Drawing.Size(180, 20)
        Me.NoteLabel.TabIndex = 13
        Me.NoteLabel.Name = "NoteLabel"
        '
        'AxisLabel
        '
        Me.AxisLabel.Location = New System.Drawing.Point(196, 440)
        Me.AxisLabel.Size = New System.Drawing.Size(180, 20)
        Me.AxisLabel.TabIndex = 14
        Me.AxisLabel.Name = "AxisLabel"
        '
        'ThirdTab
        '
        Me.ThirdTab.Controls.Add(Me.Panel043)
        Me.ThirdTab.Controls.Add(Me.Panel073)
        Me.ThirdTab.Controls.Add(Me.Panel093)
        Me.ThirdTab.Controls.Add(Me.Panel134)
        Me.ThirdTab.Controls.Add(Me.Panel203)
        Me.ThirdTab.Controls.Add(Me.Panel232)
        Me.ThirdTab.Controls.Add(Me.Panel25)
        Me.ThirdTab.Controls.Add(Me.Panel31)
        Me.ThirdTab.Controls.Add(Me.Panel34)
        Me.ThirdTab.AutoScroll = True
        Me.ThirdTab.BackColor = System.Drawing.Color.White
        Me.ThirdTab.UseVisualStyleBackColor = False
        Me.ThirdTab.Name = "ThirdTab"
        '
        'TopPanel2
        '
        Me.TopPanel2.Controls.Add(Me.BottomPanel)
        Me.TopPanel2.Location = New System.Drawing.Point(8, 466)
        Me.TopPanel2.Size = New System.Drawing.Size(376, 40)
        Me.TopPanel2.TabIndex = 15
        Me.TopPanel2.Name = "TopPanel2"
        '
        'FourthTab
        '
        Me.FourthTab.Controls.Add(Me.SpinBox38)
        Me.FourthTab.Controls.Add(Me.CheckBox39)
        Me.FourthTab.Controls.Add(Me.Panel40)
        Me.FourthTab.Controls.Add(Me.Panel432)
        Me.FourthTab.Controls.Add(Me.LabelNc54)
        Me.FourthTab.Controls.Add(Me.SpinBox55)
        Me.FourthTab.Controls.Add(Me.Panel562)
        Me.FourthTab.Controls.Add(Me.Panel67)
        Me.FourthTab.Controls.Add(Me.Panel69)
        Me.FourthTab.AutoScroll = True
        Me.FourthTab.BackColor = System.Drawing.Color.White
        Me.FourthTab.UseVisualStyleBackColor = False
        Me.FourthTab.Name = "FourthTab"
        '
        'BottomPanel
        '
        Me.BottomPanel.Controls.Add(Me.StatisticsPanel)
        Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BottomPanel.TabIndex = 0
        Me.BottomPanel.Name = "BottomPanel"
        '
        'StatisticsPanel
        '
        Me.StatisticsPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StatisticsPanel.TabIndex = 0
        Me.StatisticsPanel.Name = "StatisticsPanel"
        '
        'ChartPanel
        '
        Me.ChartPanel.Controls.Add(Me.ApplyButton)
        Me.ChartPanel.Location = New System.Drawing.Point(8, 512)
        Me.ChartPanel.Size = New System.Drawing.Size(376, 46)
        Me.ChartPanel.TabIndex = 16
        Me.ChartPanel.Name = "ChartPanel"
        '
        'ApplyButton
        '
        Me.ApplyButton.Location = New System.Drawing.Point(8, 6)
        Me.ApplyButton.Size = New System.Drawing.Size(90, 26)
        Me.ApplyButton.TabIndex = 0
        Me.ApplyButton.Name = "ApplyButton"
        '
        'ControlPanel
        '
        Me.ControlPanel.Controls.Add(Me.CloseButton)
        Me.ControlPanel.Controls.Add(Me.PreviewLabel)
        Me.ControlPanel.Controls.Add(Me.CopyButton)
        Me.ControlPanel.Location = New System.Drawing.Point(8, 564)
        Me.ControlPanel.Size = New System.Drawing.Size(376, 78)
        Me.ControlPanel.TabIndex = 17
        Me.ControlPanel.Name = "ControlPanel"
        '
        'CloseButton
        '
        Me.CloseButton.Location = New System.Drawing.Point(8, 6)
        Me.CloseButton.Size = New System.Drawing.Size(90, 26)
        Me.CloseButton.TabIndex = 0
        Me.CloseButton.Name = "CloseButton"
        '
        'PreviewLabel
        '
        Me.PreviewLabel.Location = New System.Drawing.Point(196, 6)
        Me.PreviewLabel.Size = New System.Drawing.Size(180, 20)
        Me.PreviewLabel.TabIndex = 1
        Me.PreviewLabel.Name = "PreviewLabel"
        '
        'CopyButton
        '
        Me.CopyButton.Location = New System.Drawing.Point(8, 38)
        Me.CopyButton.Size = New System.Drawing.Size(90, 26)
        Me.CopyButton.TabIndex = 2
        Me.CopyButton.Name = "CopyButton"
        '
        'ShowGridCheckBox
        '
        Me.ShowGridCheckBox.Location = New System.Drawing.Point(8, 8)
        Me.ShowGridCheckBox.Size = New System.Drawing.Size(180, 22)
        Me.ShowGridCheckBox.TabIndex = 0
        Me.ShowGridCheckBox.Name = "ShowGridCheckBox"
        '
        'RefreshButton
        '
        Me.RefreshButton.Location = New System.Drawing.Point(196, 8)
        Me.RefreshButton.Size = New System.Drawing.Size(90, 26)
        Me.RefreshButton.TabIndex = 1
        Me.RefreshButton.Name = "RefreshButton"
        '
        'SeriesListBox
        '
        Me.SeriesListBox.Location = New System.Drawing.Point(8, 40)
        Me.SeriesListBox.Size = New System.Drawing.Size(364, 80)
        Me.SeriesListBox.TabIndex = 2
        Me.SeriesListBox.Name = "SeriesListBox"
        '
        'ShowLegendCheckBox
        '
        Me.ShowLegendCheckBox.Location = New System.Drawing.Point(8, 126)
        Me.ShowLegendCheckBox.Size = New System.Drawing.Size(180, 22)
        Me.ShowLegendCheckBox.TabIndex = 3
        Me.ShowLegendCheckBox.Name = "ShowLegendCheckBox"
        '
        'StatisticsHeading
        '
        Me.StatisticsHeading.Location = New System.Drawing.Point(8, 154)
        Me.StatisticsHeading.Size = New System.Drawing.Size(364, 8)
        Me.StatisticsHeading.TabIndex = 4
        Me.StatisticsHeading.Name = "StatisticsHeading"
        '
        'FifthTab
        '
        Me.FifthTab.Controls.Add(Me.CheckBox72)
        Me.FifthTab.Controls.Add(Me.Button73)
        Me.FifthTab.Controls.Add(Me.LabelNc742)
        Me.FifthTab.Controls.Add(Me.ComboBox75)
        Me.FifthTab.Controls.Add(Me.Panel762)
        Me.FifthTab.AutoScroll = True
        Me.FifthTab.BackColor = System.Drawing.Color.White
        Me.FifthTab.UseVisualStyleBackColor = False
        Me.FifthTab.Name = "FifthTab"
        '
        'HeaderPanel
        '
        Me.HeaderPanel.Controls.Add(Me.Button_Run)
        Me.HeaderPanel.Controls.Add(Me.ButtonOrange8)
        Me.HeaderPanel.Controls.Add(Me.ButtonOrange9)
        Me.HeaderPanel.Controls.Add(Me.ButtonOrange10)
        Me.HeaderPanel.Controls.Add(Me.ButtonOrange11)
        Me.HeaderPanel.Controls.Add(Me.ButtonOrange12)
        Me.HeaderPanel.Controls.Add(Me.ButtonOrange13)
        Me.HeaderPanel.Controls.Add(Me.ButtonOrange14)
        Me.HeaderPanel.Controls.Add(Me.ButtonOrange15)
        Me.HeaderPanel.Controls.Add(Me.ButtonOrange16)
        Me.HeaderPanel.Controls.Add(Me.ButtonOrange17)
        Me.HeaderPanel.Controls.Add(Me.ButtonOrange18)
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderPanel.Size = New System.Drawing.Size(1190, 34)
        Me.HeaderPanel.Name = "HeaderPanel"
        '
        'AxisPanel
        '
        Me.AxisPanel.Controls.Add(Me.GridPanel)
        Me.AxisPanel.Location = New System.Drawing.Point(8, 168)
        Me.AxisPanel.Size = New System.Drawing.Size(376, 88)
        Me.AxisPanel.TabIndex = 5
        Me.AxisPanel.Name = "AxisPanel"
        '
        'GridPanel
        '
        Me.GridPanel.Controls.Add(Me.GridLabel)
        Me.GridPanel.Controls.Add(Me.ApplySplitButton)
        Me.GridPanel.Controls.Add(Me.GridSpinBox)
        Me.GridPanel.Controls.Add(Me.NormalizeCheckBox)
        Me.GridPanel.Controls.Add(Me.OptionsHeading)
        Me.GridPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPanel.TabIndex = 0
        Me.GridPanel.Name = "GridPanel"
        '
        'GridLabel
        '
        Me.GridLabel.Location = New System.Drawing.Point(8, 6)
        Me.GridLabel.Size = New System.Drawing.Size(180, 20)
        Me.GridLabel.TabIndex = 0
        Me.GridLabel.Name = "GridLabel"
        '
        'ApplySplitButton
        '
        Me.ApplySplitButton.Location = New System.Drawing.Point(196, 6)
        Me.ApplySplitButton.Size = New System.Drawing.Size(90, 26)
        Me.ApplySplitButton.TabIndex = 1
        Me.ApplySplitButton.Name = "ApplySplitButton"
        '
        'GridSpinBox
        '
        Me.GridSpinBox.Location = New System.Drawing.Point(8, 38)
        Me.GridSpinBox.Size = New System.Drawing.Size(80, 22)
        Me.GridSpinBox.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.GridSpinBox.TabIndex = 2
        Me.GridSpinBox.Name = "GridSpinBox"
        '
        'NormalizeCheckBox
        '
        Me.NormalizeCheckBox.Location = New System.Drawing.Point(196, 38)
        Me.NormalizeCheckBox.Size = New System.Drawing.Size(180, 22)
        Me.NormalizeCheckBox.TabIndex = 3
        Me.NormalizeCheckBox.Name = "NormalizeCheckBox"
        '
        'OptionsHeading
        '
        Me.OptionsHeading.Location = New System.Drawing.Point(8, 66)
        Me.OptionsHeading.Size = New System.Drawing.Size(364, 8)
        Me.OptionsHeading.TabIndex = 4
        Me.OptionsHeading.Name = "OptionsHeading"
        '
        'LegendPanel
        '
        Me.LegendPanel.Controls.Add(Me.FooterPanel)
        Me.LegendPanel.Location = New System.Drawing.Point(8, 262)
        Me.LegendPanel.Size = New System.Drawing.Size(376, 106)
        Me.LegendPanel.TabIndex = 6
        Me.LegendPanel.Name = "LegendPanel"
        '
        'FooterPanel
        '
        Me.FooterPanel.Controls.Add(Me.DecimalSpinBox)
        Me.FooterPanel.Controls.Add(Me.DecimalLabel)
        Me.FooterPanel.Controls.Add(Me.CopySplitButton)
        Me.FooterPanel.Controls.Add(Me.CumulativeCheckBox)
        Me.FooterPanel.Controls.Add(Me.PrimaryButton)
        Me.FooterPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FooterPanel.TabIndex = 0
        Me.FooterPanel.Name = "FooterPanel"
        '
        'DecimalSpinBox
        '
        Me.DecimalSpinBox.Location = New System.Drawing.Point(8, 6)
        Me.DecimalSpinBox.Size = New System.Drawing.Size(80, 22)
        Me.DecimalSpinBox.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.DecimalSpinBox.TabIndex = 0
        Me.DecimalSpinBox.Name = "DecimalSpinBox"
        '
        'DecimalLabel
        '
        Me.DecimalLabel.Location = New System.Drawing.Point(196, 6)
        Me.DecimalLabel.Size = New System.Drawing.Size(180, 20)
        Me.DecimalLabel.TabIndex = 1
        Me.DecimalLabel.Name = "DecimalLabel"
        '
        'CopySplitButton
        '
        Me.CopySplitButton.Location = New System.Drawing.Point(8, 34)
        Me.CopySplitButton.Size = New System.Drawing.Size(90, 26)
        Me.CopySplitButton.TabIndex = 2
        Me.CopySplitButton.Name = "CopySplitButton"
        '
        'CumulativeCheckBox
        '
        Me.CumulativeCheckBox.Location = New System.Drawing.Point(196, 34)
        Me.CumulativeCheckBox.Size = New System.Drawing.Size(180, 22)
        Me.CumulativeCheckBox.TabIndex = 3
        Me.CumulativeCheckBox.Name = "CumulativeCheckBox"
        '
        'PrimaryButton
        '
        Me.PrimaryButton.Location = New System.Drawing.Point(8, 66)
        Me.PrimaryButton.Size = New System.Drawing.Size(90, 26)
        Me.PrimaryButton.TabIndex = 4
        Me.PrimaryButton.Name = "PrimaryButton"
        '
        'ChartPanel2
        '
        Me.ChartPanel2.Controls.Add(Me.OpenButton)
        Me.ChartPanel2.Controls.Add(Me.ExportButton)
        Me.ChartPanel2.Controls.Add(Me.ResetButton2)
        Me.ChartPanel2.Controls.Add(Me.PrintButton)
        Me.ChartPanel2.Controls.Add(Me.CloseButton2)
        Me.ChartPanel2.Controls.Add(Me.RefreshButton2)
        Me.ChartPanel2.Controls.Add(Me.BinComboBox)
        Me.ChartPanel2.Controls.Add(Me.HistogramBtn)
        Me.ChartPanel2.Controls.Add(Me.NotesBntOpen)
        Me.ChartPanel2.Location = New System.Drawing.Point(8, 374)
        Me.ChartPanel2.Size = New System.Drawing.Size(376, 174)
        Me.ChartPanel2.TabIndex = 7
        Me.ChartPanel2.Name = "ChartPanel2"
        '
        'OpenButton
        '
        Me.OpenButton.Location = New System.Drawing.Point(8, 6)
        Me.OpenButton.Size = New System.Drawing.Size(90, 26)
        Me.OpenButton.TabIndex = 0
        Me.OpenButton.Name = "OpenButton"
        '
        'ExportButton
        '
        Me.ExportButton.Location = New System.Drawing.Point(196, 6)
        Me.ExportButton.Size = New System.Drawing.Size(90, 26)
        Me.ExportButton.TabIndex = 1
        Me.ExportButton.Name = "ExportButton"
        '
        'ResetButton2
        '
        Me.ResetButton2.Location = New System.Drawing.Point(8, 38)
        Me.ResetButton2.Size = New System.Drawing.Size(90, 26)
        Me.ResetButton2.TabIndex = 2
        Me.ResetButton2.Name = "ResetButton2"
        '
        'PrintButton
        '
        Me.PrintButton.Location = New System.Drawing.Point(196, 38)
        Me.PrintButton.Size = New System.Drawing.Size(90, 26)
        Me.PrintButton.TabIndex = 3
        Me.PrintButton.Name = "PrintButton"
        '
        'CloseButton2
        '
        Me.CloseButton2.Location = New System.Drawing.Point(8, 70)
        Me.CloseButton2.Size = New System.Drawing.Size(90, 26)
        Me.CloseButton2.TabIndex = 4
        Me.CloseButton2.Name = "CloseButton2"
        '
        'RefreshButton2
        '
        Me.RefreshButton2.Location = New System.Drawing.Point(196, 70)
        Me.RefreshButton2.Size = New System.Drawing.Size(90, 26)
        Me.RefreshButton2.TabIndex = 5
        Me.RefreshButton2.Name = "RefreshButton2"
        '
        'HistogramWorker
        '
        '
        'HelpTooltip
        '
        '
        'ChartContextMenu
        '
        Me.ChartContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemOne, Me.MenuItemTwo, Me.MenuItemThree, Me.MenuItemFour, Me.MenuItemFive, Me.MenuItemSix, Me.MenuItemSeven, Me.MenuItemEight, Me.MenuItemNine, Me.MenuItemTen, Me.MenuItemEleven})
        Me.ChartContextMenu.Name = "ChartContextMenu"
        '
        'MenuItemOne
        '
        Me.MenuItemOne.Name = "MenuItemOne"
        '
        'MenuItemTwo
        '
        Me.MenuItemTwo.Name = "MenuItemTwo"
        '
        'MenuItemThree
        '
        Me.MenuItemThree.Name = "MenuItemThree"
        '
        'MenuItemFour
        '
        Me.MenuItemFour.Name = "MenuItemFour"
        '
        'MenuItemFive
        '
        Me.MenuItemFive.Name = "MenuItemFive"
        '
        'MenuItemSix
        '
        Me.MenuItemSix.Name = "MenuItemSix"
        '
        'MenuItemSeven
        '
        Me.MenuItemSeven.Name = "MenuItemSeven"
        '
        'MenuItemEight
        '
        Me.MenuItemEight.Name = "MenuItemEight"
        '
        'MenuItemNine
        '
        Me.MenuItemNine.Name = "MenuItemNine"
        '
        'MenuItemTen
        '
        Me.MenuItemTen.Name = "MenuItemTen"
        '
        'MenuItemEleven
        '
        Me.MenuItemEleven.Name = "MenuItemEleven"
        '
        'SecondContextMenu
        '
        Me.SecondContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SecondMenuItemOne, Me.SecondMenuItemTwo, Me.SecondMenuItemThree, Me.SecondMenuItemFour, Me.SecondMenuItemFive, Me.SecondMenuItemSix, Me.SecondMenuItemSeven, Me.SecondMenuItemEight, Me.SecondMenuItemNine, Me.SecondMenuItemTen, Me.SecondMenuItemEleven, Me.HistogramMenuItem, Me.SpinMenuItemA2, Me.SpinMenuItemA3, Me.SpinMenuItemA4, Me.SpinMenuItemA5, Me.SpinMenuItemA6, Me.SpinMenuItemA7, Me.SpinMenuItemA8, Me.SpinMenuItemA9, Me.SpinMenuItemA10, Me.SpinMenuItemA11, Me.SpinMenuItemA1, Me.SpinMenuItemB2, Me.SpinMenuItemB3, Me.SpinMenuItemB4, Me.SpinMenuItemB5, Me.SpinMenuItemB6, Me.SpinMenuItemB7, Me.SpinMenuItemB8, Me.SpinMenuItemB9, Me.SpinMenuItemB10, Me.SpinMenuItemB11, Me.SpinMenuItemB1})
        Me.SecondContextMenu.Name = "SecondContextMenu"
        '
        'SecondMenuItemOne
        '
        Me.SecondMenuItemOne.Name = "SecondMenuItemOne"
        '
        'SecondMenuItemTwo
        '
        Me.SecondMenuItemTwo.Name = "SecondMenuItemTwo"
        '
        'SecondMenuItemThree
        '
        Me.SecondMenuItemThree.Name = "SecondMenuItemThree"
        '
        'SecondMenuItemFour
        '
        Me.SecondMenuItemFour.Name = "SecondMenuItemFour"
        '
        'SecondMenuItemFive
        '
        Me.SecondMenuItemFive.Name = "SecondMenuItemFive"
        '
        'SecondMenuItemSix
        '
        Me.SecondMenuItemSix.Name = "SecondMenuItemSix"
        '
        'SecondMenuItemSeven
        '
        Me.SecondMenuItemSeven.Name = "SecondMenuItemSeven"
        '
        'SecondMenuItemEight
        '
        Me.SecondMenuItemEight.Name = "SecondMenuItemEight"
        '
        'SecondMenuItemNine
        '
        Me.SecondMenuItemNine.Name = "SecondMenuItemNine"
        '
        'SecondMenuItemTen
        '
        Me.SecondMenuItemTen.Name = "SecondMenuItemTen"
        '
        'SecondMenuItemEleven
        '
        Me.SecondMenuItemEleven.Name = "SecondMenuItemEleven"
        '
        'BinComboBox
        '
        Me.BinComboBox.Location = New System.Drawing.Point(8, 102)
        Me.BinComboBox.Size = New System.Drawing.Size(180, 22)
        Me.BinComboBox.TabIndex = 6
        Me.BinComboBox.Name = "BinComboBox"
        '
        'HistogramBtn
        '
        Me.HistogramBtn.Location = New System.Drawing.Point(196, 102)
        Me.HistogramBtn.Size = New System.Drawing.Size(90, 26)
        Me.HistogramBtn.TabIndex = 7
        Me.HistogramBtn.Name = "HistogramBtn"
        '
        'HistogramMenuItem
        '
        Me.HistogramMenuItem.Name = "HistogramMenuItem"
        '
        'NotesBntOpen
        '
        Me.NotesBntOpen.Location = New System.Drawing.Point(8, 134)
        Me.NotesBntOpen.Size = New System.Drawing.Size(90, 26)
        Me.NotesBntOpen.TabIndex = 8
        Me.NotesBntOpen.Name = "NotesBntOpen"
        '
        'SpinMenuItemA2
        '
        Me.SpinMenuItemA2.Name = "SpinMenuItemA2"
        '
        'SpinMenuItemA3
        '
        Me.SpinMenuItemA3.Name = "SpinMenuItemA3"
        '
        'SpinMenuItemA4
        '
        Me.SpinMenuItemA4.Name = "SpinMenuItemA4"
        '
        'SpinMenuItemA5
        '
        Me.SpinMenuItemA5.Name = "SpinMenuItemA5"
        '
        'SpinMenuItemA6
        '
        Me.SpinMenuItemA6.Name = "SpinMenuItemA6"
        '
        'SpinMenuItemA7
        '
        Me.SpinMenuItemA7.Name = "SpinMenuItemA7"
        '
        'SpinMenuItemA8
        '
        Me.SpinMenuItemA8.Name = "SpinMenuItemA8"
        '
        'SpinMenuItemA9
        '
        Me.SpinMenuItemA9.Name = "SpinMenuItemA9"
        '
        'SpinMenuItemA10
        '
        Me.SpinMenuItemA10.Name = "SpinMenuItemA10"
        '
        'SpinMenuItemA11
        '
        Me.SpinMenuItemA11.Name = "SpinMenuItemA11"
        '
        'SpinMenuItemA1
        '
        Me.SpinMenuItemA1.Name = "SpinMenuItemA1"
        '
        'SpinMenuItemB2
        '
        Me.SpinMenuItemB2.Name = "SpinMenuItemB2"
        '
        'SpinMenuItemB3
        '
        Me.SpinMenuItemB3.Name = "SpinMenuItemB3"
        '
        'SpinMenuItemB4
        '
        Me.SpinMenuItemB4.Name = "SpinMenuItemB4"
        '
        'SpinMenuItemB5
        '
        Me.SpinMenuItemB5.Name = "SpinMenuItemB5"
        '
        'SpinMenuItemB6
        '
        Me.SpinMenuItemB6.Name = "SpinMenuItemB6"
        '
        'SpinMenuItemB7
        '
        Me.SpinMenuItemB7.Name = "SpinMenuItemB7"
        '
        'SpinMenuItemB8
        '
        Me.SpinMenuItemB8.Name = "SpinMenuItemB8"
        '
        'SpinMenuItemB9
        '
        Me.SpinMenuItemB9.Name = "SpinMenuItemB9"
        '
        'SpinMenuItemB10
        '
        Me.SpinMenuItemB10.Name = "SpinMenuItemB10"
        '
        'SpinMenuItemB11
        '
        Me.SpinMenuItemB11.Name = "SpinMenuItemB11"
        '
        'SpinMenuItemB1
        '
        Me.SpinMenuItemB1.Name = "SpinMenuItemB1"
        '
        'PanelFormBack
        '
        Me.PanelFormBack.Controls.Add(Me.KeyInputControl)
        Me.PanelFormBack.Controls.Add(Me.LabelNc01)
        Me.PanelFormBack.Controls.Add(Me.CheckBox022)
        Me.PanelFormBack.Controls.Add(Me.CheckBox032)
        Me.PanelFormBack.Location = New System.Drawing.Point(8, 554)
        Me.PanelFormBack.Size = New System.Drawing.Size(376, 70)
        Me.PanelFormBack.TabIndex = 8
        Me.PanelFormBack.Name = "PanelFormBack"
        '
        'KeyInputControl
        '
        Me.KeyInputControl.Location = New System.Drawing.Point(8, 6)
        Me.KeyInputControl.Size = New System.Drawing.Size(180, 22)
        Me.KeyInputControl.TabIndex = 0
        Me.KeyInputControl.Name = "KeyInputControl"
        '
        'LabelNc01
        '
        Me.LabelNc01.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc01.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc01.TabIndex = 1
        Me.LabelNc01.Name = "LabelNc01"
        '
        'CheckBox022
        '
        Me.CheckBox022.Location = New System.Drawing.Point(8, 34)
        Me.CheckBox022.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox022.TabIndex = 2
        Me.CheckBox022.Name = "CheckBox022"
        '
        'CheckBox032
        '
        Me.CheckBox032.Location = New System.Drawing.Point(196, 34)
        Me.CheckBox032.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox032.TabIndex = 3
        Me.CheckBox032.Name = "CheckBox032"
        '
        'Panel043
        '
        Me.Panel043.Controls.Add(Me.CheckBox052)
        Me.Panel043.Controls.Add(Me.SplitButton06)
        Me.Panel043.Location = New System.Drawing.Point(8, 8)
        Me.Panel043.Size = New System.Drawing.Size(376, 46)
        Me.Panel043.TabIndex = 0
        Me.Panel043.Name = "Panel043"
        '
        'CheckBox052
        '
        Me.CheckBox052.Location = New System.Drawing.Point(8, 6)
        Me.CheckBox052.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox052.TabIndex = 0
        Me.CheckBox052.Name = "CheckBox052"
        '
        'SplitButton06
        '
        Me.SplitButton06.Location = New System.Drawing.Point(196, 6)
        Me.SplitButton06.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton06.TabIndex = 1
        Me.SplitButton06.Name = "SplitButton06"
        '
        'Panel073
        '
        Me.Panel073.Controls.Add(Me.CheckBox082)
        Me.Panel073.Location = New System.Drawing.Point(8, 60)
        Me.Panel073.Size = New System.Drawing.Size(376, 42)
        Me.Panel073.TabIndex = 1
        Me.Panel073.Name = "Panel073"
        '
        'CheckBox082
        '
        Me.CheckBox082.Location = New System.Drawing.Point(8, 6)
        Me.CheckBox082.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox082.TabIndex = 0
        Me.CheckBox082.Name = "CheckBox082"
        '
        'Panel093
        '
        Me.Panel093.Controls.Add(Me.SplitButton103)
        Me.Panel093.Controls.Add(Me.LabelNc113)
        Me.Panel093.Controls.Add(Me.SpinBox12)
        Me.Panel093.Location = New System.Drawing.Point(8, 108)
        Me.Panel093.Size = New System.Drawing.Size(376, 74)
        Me.Panel093.TabIndex = 2
        Me.Panel093.Name = "Panel093"
        '
        'SplitButton103
        '
        Me.SplitButton103.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton103.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton103.TabIndex = 0
        Me.SplitButton103.Name = "SplitButton103"
        '
        'LabelNc113
        '
        Me.LabelNc113.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc113.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc113.TabIndex = 1
        Me.LabelNc113.Name = "LabelNc113"
        '
        'SpinBox12
        '
        Me.SpinBox12.Location = New System.Drawing.Point(8, 38)
        Me.SpinBox12.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox12.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox12.TabIndex = 2
        Me.SpinBox12.Name = "SpinBox12"
        '
        'Panel134
        '
        Me.Panel134.Controls.Add(Me.Panel144)
        Me.Panel134.Location = New System.Drawing.Point(8, 188)
        Me.Panel134.Size = New System.Drawing.Size(376, 74)
        Me.Panel134.TabIndex = 3
        Me.Panel134.Name = "Panel134"
        '
        'Panel144
        '
        Me.Panel144.Controls.Add(Me.Panel154)
        Me.Panel144.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel144.TabIndex = 0
        Me.Panel144.Name = "Panel144"
        '
        'Panel154
        '
        Me.Panel154.Controls.Add(Me.SplitButton163)
        Me.Panel154.Controls.Add(Me.LabelNc172)
        Me.Panel154.Controls.Add(Me.SpinBox18)
        Me.Panel154.Controls.Add(Me.CheckBox19)
        Me.Panel154.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel154.TabIndex = 0
        Me.Panel154.Name = "Panel154"
        '
        'SplitButton163
        '
        Me.SplitButton163.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton163.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton163.TabIndex = 0
        Me.SplitButton163.Name = "SplitButton163"
        '
        'LabelNc172
        '
        Me.LabelNc172.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc172.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc172.TabIndex = 1
        Me.LabelNc172.Name = "LabelNc172"
        '
        'SpinBox18
        '
        Me.SpinBox18.Location = New System.Drawing.Point(8, 38)
        Me.SpinBox18.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox18.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox18.TabIndex = 2
        Me.SpinBox18.Name = "SpinBox18"
        '
        'CheckBox19
        '
        Me.CheckBox19.Location = New System.Drawing.Point(196, 38)
        Me.CheckBox19.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox19.TabIndex = 3
        Me.CheckBox19.Name = "CheckBox19"
        '
        'Panel203
        '
        Me.Panel203.Controls.Add(Me.SplitButton214)
        Me.Panel203.Controls.Add(Me.CheckBox222)
        Me.Panel203.Location = New System.Drawing.Point(8, 268)
        Me.Panel203.Size = New System.Drawing.Size(376, 46)
        Me.Panel203.TabIndex = 4
        Me.Panel203.Name = "Panel203"
        '
        'SplitButton214
        '
        Me.SplitButton214.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton214.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton214.TabIndex = 0
        Me.SplitButton214.Name = "SplitButton214"
        '
        'CheckBox222
        '
        Me.CheckBox222.Location = New System.Drawing.Point(196, 6)
        Me.CheckBox222.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox222.TabIndex = 1
        Me.CheckBox222.Name = "CheckBox222"
        '
        'Panel232
        '
        Me.Panel232.Controls.Add(Me.HeadingUnderline24)
        Me.Panel232.Location = New System.Drawing.Point(8, 320)
        Me.Panel232.Size = New System.Drawing.Size(376, 40)
        Me.Panel232.TabIndex = 5
        Me.Panel232.Name = "Panel232"
        '
        'HeadingUnderline24
        '
        Me.HeadingUnderline24.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline24.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline24.TabIndex = 0
        Me.HeadingUnderline24.Name = "HeadingUnderline24"
        '
        'Panel25
        '
        Me.Panel25.Controls.Add(Me.Panel26)
        Me.Panel25.Location = New System.Drawing.Point(8, 366)
        Me.Panel25.Size = New System.Drawing.Size(376, 74)
        Me.Panel25.TabIndex = 6
        Me.Panel25.Name = "Panel25"
        '
        'Panel26
        '
        Me.Panel26.Controls.Add(Me.SplitButton273)
        Me.Panel26.Controls.Add(Me.LabelNc285)
        Me.Panel26.Controls.Add(Me.SpinBox29)
        Me.Panel26.Controls.Add(Me.CheckBox30)
        Me.Panel26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel26.TabIndex = 0
        Me.Panel26.Name = "Panel26"
        '
        'SplitButton273
        '
        Me.SplitButton273.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton273.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton273.TabIndex = 0
        Me.SplitButton273.Name = "SplitButton273"
        '
        'LabelNc285
        '
        Me.LabelNc285.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc285.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc285.TabIndex = 1
        Me.LabelNc285.Name = "LabelNc285"
        '
        'SpinBox29
        '
        Me.SpinBox29.Location = New System.Drawing.Point(8, 38)
        Me.SpinBox29.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox29.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox29.TabIndex = 2
        Me.SpinBox29.Name = "SpinBox29"
        '
        'CheckBox30
        '
        Me.CheckBox30.Location = New System.Drawing.Point(196, 38)
        Me.CheckBox30.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox30.TabIndex = 3
        Me.CheckBox30.Name = "CheckBox30"
        '
        'Panel31
        '
        Me.Panel31.Controls.Add(Me.SplitButton328)
        Me.Panel31.Controls.Add(Me.CheckBox332)
        Me.Panel31.Location = New System.Drawing.Point(8, 446)
        Me.Panel31.Size = New System.Drawing.Size(376, 46)
        Me.Panel31.TabIndex = 7
        Me.Panel31.Name = "Panel31"
        '
        'SplitButton328
        '
        Me.SplitButton328.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton328.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton328.TabIndex = 0
        Me.SplitButton328.Name = "SplitButton328"
        '
        'CheckBox332
        '
        Me.CheckBox332.Location = New System.Drawing.Point(196, 6)
        Me.CheckBox332.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox332.TabIndex = 1
        Me.CheckBox332.Name = "CheckBox332"
        '
        'Panel34
        '
        Me.Panel34.Controls.Add(Me.Panel35)
        Me.Panel34.Location = New System.Drawing.Point(8, 498)
        Me.Panel34.Size = New System.Drawing.Size(376, 46)
        Me.Panel34.TabIndex = 8
        Me.Panel34.Name = "Panel34"
        '
        'Panel35
        '
        Me.Panel35.Controls.Add(Me.SplitButton36)
        Me.Panel35.Controls.Add(Me.LabelNc374)
        Me.Panel35.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel35.TabIndex = 0
        Me.Panel35.Name = "Panel35"
        '
        'SplitButton36
        '
        Me.SplitButton36.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton36.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton36.TabIndex = 0
        Me.SplitButton36.Name = "SplitButton36"
        '
        'LabelNc374
        '
        Me.LabelNc374.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc374.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc374.TabIndex = 1
        Me.LabelNc374.Name = "LabelNc374"
        '
        'SpinBox38
        '
        Me.SpinBox38.Location = New System.Drawing.Point(8, 8)
        Me.SpinBox38.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox38.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox38.TabIndex = 0
        Me.SpinBox38.Name = "SpinBox38"
        '
        'CheckBox39
        '
        Me.CheckBox39.Location = New System.Drawing.Point(196, 8)
        Me.CheckBox39.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox39.TabIndex = 1
        Me.CheckBox39.Name = "CheckBox39"
        '
        'Panel40
        '
        Me.Panel40.Controls.Add(Me.SplitButton41)
        Me.Panel40.Controls.Add(Me.CheckBox422)
        Me.Panel40.Location = New System.Drawing.Point(8, 36)
        Me.Panel40.Size = New System.Drawing.Size(376, 46)
        Me.Panel40.TabIndex = 2
        Me.Panel40.Name = "Panel40"
        '
        'SplitButton41
        '
        Me.SplitButton41.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton41.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton41.TabIndex = 0
        Me.SplitButton41.Name = "SplitButton41"
        '
        'CheckBox422
        '
        Me.CheckBox422.Location = New System.Drawing.Point(196, 6)
        Me.CheckBox422.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox422.TabIndex = 1
        Me.CheckBox422.Name = "CheckBox422"
        '
        'Panel432
        '
        Me.Panel432.Controls.Add(Me.SplitButton443)
        Me.Panel432.Controls.Add(Me.CheckBox45)
        Me.Panel432.Controls.Add(Me.SpinBox46)
        Me.Panel432.Controls.Add(Me.LabelNc47)
        Me.Panel432.Controls.Add(Me.SpinBox48)
        Me.Panel432.Controls.Add(Me.LabelNc49)
        Me.Panel432.Controls.Add(Me.LabelNc502)
        Me.Panel432.Controls.Add(Me.SpinBox51)
        Me.Panel432.Controls.Add(Me.HeadingUnderline52)
        Me.Panel432.Controls.Add(Me.CheckBox53)
        Me.Panel432.Location = New System.Drawing.Point(8, 88)
        Me.Panel432.Size = New System.Drawing.Size(376, 172)
        Me.Panel432.TabIndex = 3
        Me.Panel432.Name = "Panel432"
        '
        'SplitButton443
        '
        Me.SplitButton443.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton443.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton443.TabIndex = 0
        Me.SplitButton443.Name = "SplitButton443"
        '
        'CheckBox45
        '
        Me.CheckBox45.Location = New System.Drawing.Point(196, 6)
        Me.CheckBox45.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox45.TabIndex = 1
        Me.CheckBox45.Name = "CheckBox45"
        '
        'SpinBox46
        '
        Me.SpinBox46.Location = New System.Drawing.Point(8, 38)
        Me.SpinBox46.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox46.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox46.TabIndex = 2
        Me.SpinBox46.Name = "SpinBox46"
        '
        'LabelNc47
        '
        Me.LabelNc47.Location = New System.Drawing.Point(196, 38)
        Me.LabelNc47.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc47.TabIndex = 3
        Me.LabelNc47.Name = "LabelNc47"
        '
        'SpinBox48
        '
        Me.SpinBox48.Location = New System.Drawing.Point(8, 66)
        Me.SpinBox48.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox48.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox48.TabIndex = 4
        Me.SpinBox48.Name = "SpinBox48"
        '
        'LabelNc49
        '
        Me.LabelNc49.Location = New System.Drawing.Point(196, 66)
        Me.LabelNc49.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc49.TabIndex = 5
        Me.LabelNc49.Name = "LabelNc49"
        '
        'LabelNc502
        '
        Me.LabelNc502.Location = New System.Drawing.Point(8, 94)
        Me.LabelNc502.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc502.TabIndex = 6
        Me.LabelNc502.Name = "LabelNc502"
        '
        'SpinBox51
        '
        Me.SpinBox51.Location = New System.Drawing.Point(196, 94)
        Me.SpinBox51.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox51.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox51.TabIndex = 7
        Me.SpinBox51.Name = "SpinBox51"
        '
        'HeadingUnderline52
        '
        Me.HeadingUnderline52.Location = New System.Drawing.Point(8, 122)
        Me.HeadingUnderline52.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline52.TabIndex = 8
        Me.HeadingUnderline52.Name = "HeadingUnderline52"
        '
        'CheckBox53
        '
        Me.CheckBox53.Location = New System.Drawing.Point(8, 136)
        Me.CheckBox53.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox53.TabIndex = 9
        Me.CheckBox53.Name = "CheckBox53"
        '
        'LabelNc54
        '
        Me.LabelNc54.Location = New System.Drawing.Point(8, 266)
        Me.LabelNc54.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc54.TabIndex = 4
        Me.LabelNc54.Name = "LabelNc54"
        '
        'SpinBox55
        '
        Me.SpinBox55.Location = New System.Drawing.Point(196, 266)
        Me.SpinBox55.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox55.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox55.TabIndex = 5
        Me.SpinBox55.Name = "SpinBox55"
        '
        'Panel562
        '
        Me.Panel562.Controls.Add(Me.LabelNc57)
        Me.Panel562.Controls.Add(Me.LabelNc582)
        Me.Panel562.Controls.Add(Me.TextBox59)
        Me.Panel562.Controls.Add(Me.TextBox60)
        Me.Panel562.Controls.Add(Me.ComboBox61)
        Me.Panel562.Controls.Add(Me.SpinBox62)
        Me.Panel562.Controls.Add(Me.ComboBox63)
        Me.Panel562.Controls.Add(Me.RadioButton64)
        Me.Panel562.Controls.Add(Me.RadioButton65)
        Me.Panel562.Controls.Add(Me.RadioButton66)
        Me.Panel562.Location = New System.Drawing.Point(8, 294)
        Me.Panel562.Size = New System.Drawing.Size(376, 152)
        Me.Panel562.TabIndex = 6
        Me.Panel562.Name = "Panel562"
        '
        'LabelNc57
        '
        Me.LabelNc57.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc57.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc57.TabIndex = 0
        Me.LabelNc57.Name = "LabelNc57"
        '
        'LabelNc582
        '
        Me.LabelNc582.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc582.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc582.TabIndex = 1
        Me.LabelNc582.Name = "LabelNc582"
        '
        'TextBox59
        '
        Me.TextBox59.Location = New System.Drawing.Point(8, 32)
        Me.TextBox59.Size = New System.Drawing.Size(180, 22)
        Me.TextBox59.TabIndex = 2
        Me.TextBox59.Name = "TextBox59"
        '
        'TextBox60
        '
        Me.TextBox60.Location = New System.Drawing.Point(196, 32)
        Me.TextBox60.Size = New System.Drawing.Size(180, 22)
        Me.TextBox60.TabIndex = 3
        Me.TextBox60.Name = "TextBox60"
        '
        'ComboBox61
        '
        Me.ComboBox61.Location = New System.Drawing.Point(8, 60)
        Me.ComboBox61.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox61.TabIndex = 4
        Me.ComboBox61.Name = "ComboBox61"
        '
        'SpinBox62
        '
        Me.SpinBox62.Location = New System.Drawing.Point(196, 60)
        Me.SpinBox62.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox62.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox62.TabIndex = 5
        Me.SpinBox62.Name = "SpinBox62"
        '
        'ComboBox63
        '
        Me.ComboBox63.Location = New System.Drawing.Point(8, 88)
        Me.ComboBox63.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox63.TabIndex = 6
        Me.ComboBox63.Name = "ComboBox63"
        '
        'RadioButton64
        '
        Me.RadioButton64.Location = New System.Drawing.Point(196, 88)
        Me.RadioButton64.Size = New System.Drawing.Size(180, 22)
        Me.RadioButton64.TabIndex = 7
        Me.RadioButton64.Name = "RadioButton64"
        '
        'RadioButton65
        '
        Me.RadioButton65.Location = New System.Drawing.Point(8, 116)
        Me.RadioButton65.Size = New System.Drawing.Size(180, 22)
        Me.RadioButton65.TabIndex = 8
        Me.RadioButton65.Name = "RadioButton65"
        '
        'RadioButton66
        '
        Me.RadioButton66.Location = New System.Drawing.Point(196, 116)
        Me.RadioButton66.Size = New System.Drawing.Size(180, 22)
        Me.RadioButton66.TabIndex = 9
        Me.RadioButton66.Name = "RadioButton66"
        '
        'Panel67
        '
        Me.Panel67.Controls.Add(Me.HeadingUnderline68)
        Me.Panel67.Location = New System.Drawing.Point(8, 452)
        Me.Panel67.Size = New System.Drawing.Size(376, 40)
        Me.Panel67.TabIndex = 7
        Me.Panel67.Name = "Panel67"
        '
        'HeadingUnderline68
        '
        Me.HeadingUnderline68.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline68.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline68.TabIndex = 0
        Me.HeadingUnderline68.Name = "HeadingUnderline68"
        '
        'Panel69
        '
        Me.Panel69.Controls.Add(Me.LabelNc702)
        Me.Panel69.Controls.Add(Me.TextBox71)
        Me.Panel69.Location = New System.Drawing.Point(8, 498)
        Me.Panel69.Size = New System.Drawing.Size(376, 42)
        Me.Panel69.TabIndex = 8
        Me.Panel69.Name = "Panel69"
        '
        'LabelNc702
        '
        Me.LabelNc702.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc702.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc702.TabIndex = 0
        Me.LabelNc702.Name = "LabelNc702"
        '
        'TextBox71
        '
        Me.TextBox71.Location = New System.Drawing.Point(196, 6)
        Me.TextBox71.Size = New System.Drawing.Size(180, 22)
        Me.TextBox71.TabIndex = 1
        Me.TextBox71.Name = "TextBox71"
        '
        'CheckBox72
        '
        Me.CheckBox72.Location = New System.Drawing.Point(8, 8)
        Me.CheckBox72.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox72.TabIndex = 0
        Me.CheckBox72.Name = "CheckBox72"
        '
        'Button73
        '
        Me.Button73.Location = New System.Drawing.Point(196, 8)
        Me.Button73.Size = New System.Drawing.Size(90, 26)
        Me.Button73.TabIndex = 1
        Me.Button73.Name = "Button73"
        '
        'LabelNc742
        '
        Me.LabelNc742.Location = New System.Drawing.Point(8, 40)
        Me.LabelNc742.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc742.TabIndex = 2
        Me.LabelNc742.Name = "LabelNc742"
        '
        'ComboBox75
        '
        Me.ComboBox75.Location = New System.Drawing.Point(196, 40)
        Me.ComboBox75.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox75.TabIndex = 3
        Me.ComboBox75.Name = "ComboBox75"
        '
        'Panel762
        '
        Me.Panel762.Controls.Add(Me.MenuStrip77)
        Me.Panel762.Location = New System.Drawing.Point(8, 68)
        Me.Panel762.Size = New System.Drawing.Size(376, 44)
        Me.Panel762.TabIndex = 4
        Me.Panel762.Name = "Panel762"
        '
        'MenuStrip77
        '
        Me.MenuStrip77.Location = New System.Drawing.Point(8, 6)
        Me.MenuStrip77.Size = New System.Drawing.Size(364, 24)
        Me.MenuStrip77.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem78})
        Me.MenuStrip77.TabIndex = 0
        Me.MenuStrip77.Name = "MenuStrip77"
        '
        'ToolStripMenuItem78
        '
        Me.ToolStripMenuItem78.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem79})
        Me.ToolStripMenuItem78.Name = "ToolStripMenuItem78"
        '
        'ToolStripMenuItem79
        '
        Me.ToolStripMenuItem79.Name = "ToolStripMenuItem79"
        '
        'HistogramFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1200, 800)
        Me.Controls.Add(Me.FormBackPanel)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "HistogramFrm"
        Me.MenuStrip77.ResumeLayout(False)
        Me.Panel762.ResumeLayout(False)
        Me.Panel69.ResumeLayout(False)
        Me.Panel67.ResumeLayout(False)
        CType(Me.SpinBox62, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel562.ResumeLayout(False)
        CType(Me.SpinBox55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox46, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel432.ResumeLayout(False)
        Me.Panel40.ResumeLayout(False)
        CType(Me.SpinBox38, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel35.ResumeLayout(False)
        Me.Panel34.ResumeLayout(False)
        Me.Panel31.ResumeLayout(False)
        CType(Me.SpinBox29, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel26.ResumeLayout(False)
        Me.Panel25.ResumeLayout(False)
        Me.Panel232.ResumeLayout(False)
        Me.Panel203.ResumeLayout(False)
        CType(Me.SpinBox18, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel154.ResumeLayout(False)
        Me.Panel144.ResumeLayout(False)
        Me.Panel134.ResumeLayout(False)
        CType(Me.SpinBox12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel093.ResumeLayout(False)
        Me.Panel073.ResumeLayout(False)
        Me.Panel043.ResumeLayout(False)
        Me.PanelFormBack.ResumeLayout(False)
        Me.SecondContextMenu.ResumeLayout(False)
        Me.ChartContextMenu.ResumeLayout(False)
        Me.ChartPanel2.ResumeLayout(False)
        CType(Me.DecimalSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FooterPanel.ResumeLayout(False)
        Me.LegendPanel.ResumeLayout(False)
        CType(Me.GridSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GridPanel.ResumeLayout(False)
        Me.AxisPanel.ResumeLayout(False)
        Me.HeaderPanel.ResumeLayout(False)
        Me.FifthTab.ResumeLayout(False)
        Me.ControlPanel.ResumeLayout(False)
        Me.ChartPanel.ResumeLayout(False)
        Me.BottomPanel.ResumeLayout(False)
        Me.FourthTab.ResumeLayout(False)
        Me.TopPanel2.ResumeLayout(False)
        Me.ThirdTab.ResumeLayout(False)
        CType(Me.OffsetSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ThresholdSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BinCountSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SecondOptionsPanel.ResumeLayout(False)
        Me.SecondTab.ResumeLayout(False)
        Me.ChannelPanel.ResumeLayout(False)
        Me.HistogramPanel.ResumeLayout(False)
        Me.HistogramTab.ResumeLayout(False)
        Me.TabControl.ResumeLayout(False)
        Me.LabelTop02.ResumeLayout(False)
        Me.Page03.ResumeLayout(False)
        Me.Panel202.ResumeLayout(False)
        Me.Panel193.ResumeLayout(False)
        Me.LabelTop01.ResumeLayout(False)
        Me.Page02.ResumeLayout(False)
        Me.Panel184.ResumeLayout(False)
        CType(Me.Spin08, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin07, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel173.ResumeLayout(False)
        Me.Panel163.ResumeLayout(False)
        Me.Panel153.ResumeLayout(False)
        Me.Panel143.ResumeLayout(False)
        CType(Me.Spin06, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel133.ResumeLayout(False)
        CType(Me.Spin05, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel123.ResumeLayout(False)
        CType(Me.Spin04, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel114.ResumeLayout(False)
        Me.Panel092.ResumeLayout(False)
        Me.Panel083.ResumeLayout(False)
        Me.Panel072.ResumeLayout(False)
        Me.Page01.ResumeLayout(False)
        Me.Panel062.ResumeLayout(False)
        CType(Me.Spin03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin02, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel052.ResumeLayout(False)
        Me.Panel042.ResumeLayout(False)
        Me.Panel032.ResumeLayout(False)
        Me.Panel022.ResumeLayout(False)
        CType(Me.Spin01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel012.ResumeLayout(False)
        CType(Me.SpinBox05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox04, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel21.ResumeLayout(False)
        Me.Panel20.ResumeLayout(False)
        Me.Panel192.ResumeLayout(False)
        Me.Panel183.ResumeLayout(False)
        Me.Panel162.ResumeLayout(False)
        Me.Panel152.ResumeLayout(False)
        Me.TabPage02.ResumeLayout(False)
        Me.Panel142.ResumeLayout(False)
        Me.Panel132.ResumeLayout(False)
        CType(Me.SpinBox03, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel122.ResumeLayout(False)
        Me.Panel113.ResumeLayout(False)
        Me.Panel103.ResumeLayout(False)
        Me.Panel09.ResumeLayout(False)
        CType(Me.SpinBox02, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel082.ResumeLayout(False)
        CType(Me.SpinBox01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel07.ResumeLayout(False)
        Me.Panel06.ResumeLayout(False)
        Me.Panel05.ResumeLayout(False)
        Me.Panel04.ResumeLayout(False)
        Me.Panel03.ResumeLayout(False)
        Me.Panel02.ResumeLayout(False)
        Me.TabPage01.ResumeLayout(False)
        Me.Panel01.ResumeLayout(False)
        CType(Me.SpinBox79, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox76, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox75, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox74, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox73, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox72, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox71, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel65.ResumeLayout(False)
        CType(Me.SpinBox64, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox58, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel56.ResumeLayout(False)
        Me.Panel48.ResumeLayout(False)
        Me.TabPage47.ResumeLayout(False)
        CType(Me.SpinBox45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox37, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel112.ResumeLayout(False)
        CType(Me.SpinBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel55.ResumeLayout(False)
        Me.Panel82.ResumeLayout(False)
        Me.Panel72.ResumeLayout(False)
        Me.Panel62.ResumeLayout(False)
        Me.Panel54.ResumeLayout(False)
        CType(Me.SpinBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel42.ResumeLayout(False)
        Me.Panel32.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.PanelLabelTop13.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel23.ResumeLayout(False)
        Me.Panel110.ResumeLayout(False)
        Me.TabPage12.ResumeLayout(False)
        Me.PanelNc55.ResumeLayout(False)
        Me.TabPage54.ResumeLayout(False)
        Me.PanelNc12.ResumeLayout(False)
        Me.TabPage11.ResumeLayout(False)
        Me.PanelNc3.ResumeLayout(False)
        Me.TabSection3.ResumeLayout(False)
        Me.PanelNc2.ResumeLayout(False)
        Me.TabSection2.ResumeLayout(False)
        Me.TabControlNc1.ResumeLayout(False)
        Me.PanelLabelTop12.ResumeLayout(False)
        Me.TabSection1.ResumeLayout(False)
        Me.PanelNc1.ResumeLayout(False)
        Me.BottomPanel2.ResumeLayout(False)
        Me.MainPanel.ResumeLayout(False)
        Me.Panel76.ResumeLayout(False)
        Me.Panel74.ResumeLayout(False)
        Me.Panel71.ResumeLayout(False)
        Me.Panel68.ResumeLayout(False)
        Me.Panel66.ResumeLayout(False)
        Me.Panel63.ResumeLayout(False)
        Me.Panel58.ResumeLayout(False)
        Me.Panel53.ResumeLayout(False)
        Me.Panel52.ResumeLayout(False)
        Me.PanelLabelTop51.ResumeLayout(False)
        Me.TabPage50.ResumeLayout(False)
        Me.Panel43.ResumeLayout(False)
        Me.Panel39.ResumeLayout(False)
        Me.Panel33.ResumeLayout(False)
        Me.Panel28.ResumeLayout(False)
        Me.Panel27.ResumeLayout(False)
        Me.Panel22.ResumeLayout(False)
        Me.Panel182.ResumeLayout(False)
        Me.Panel102.ResumeLayout(False)
        Me.Panel08.ResumeLayout(False)
        Me.HistogramTableLayoutPanel74.ResumeLayout(False)
        Me.HistogramPanel72.ResumeLayout(False)
        Me.HistogramPanelBlueBorder71.ResumeLayout(False)
        Me.HistogramPanel69.ResumeLayout(False)
        CType(Me.HistogramPictureBox68, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HistogramPanel67.ResumeLayout(False)
        Me.HistogramPanel65.ResumeLayout(False)
        Me.HistogramPanelBlueBorder64.ResumeLayout(False)
        Me.HistogramSplitContainer63.Panel1.ResumeLayout(False)
        Me.HistogramSplitContainer63.Panel2.ResumeLayout(False)
        CType(Me.HistogramSplitContainer63, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HistogramTabPage61.ResumeLayout(False)
        Me.HistogramPanelLabelTop60.ResumeLayout(False)
        Me.HistogramTabPage59.ResumeLayout(False)
        CType(Me.HistogramSpinBox56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HistogramSpinBox55, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HistogramPanel53.ResumeLayout(False)
        Me.HistogramPanel38.ResumeLayout(False)
        Me.HistogramPanelLabelTop37.ResumeLayout(False)
        Me.HistogramTabPage36.ResumeLayout(False)
        Me.HistogramPanel27.ResumeLayout(False)
        Me.HistogramTabPage25.ResumeLayout(False)
        Me.HistogramPanel24.ResumeLayout(False)
        Me.HistogramPanelLabelTop23.ResumeLayout(False)
        Me.HistogramTabPage22.ResumeLayout(False)
        CType(Me.HistogramSpinBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HistogramSpinBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HistogramSpinBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HistogramSpinBox13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HistogramPanel12.ResumeLayout(False)
        CType(Me.HistogramSpinBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HistogramSpinBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HistogramPanel5.ResumeLayout(False)
        Me.HistogramPanel2.ResumeLayout(False)
        Me.Panel19.ResumeLayout(False)
        Me.Panel18.ResumeLayout(False)
        Me.Panel17.ResumeLayout(False)
        Me.Panel16.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.PanelLabelTop1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TabTwoPanel3.ResumeLayout(False)
        Me.TabTwoPanel2.ResumeLayout(False)
        Me.TabTwoPanel1.ResumeLayout(False)
        Me.TabTwoLabelPanel.ResumeLayout(False)
        Me.TabPageTwo.ResumeLayout(False)
        Me.TabOnePanel10.ResumeLayout(False)
        Me.TabOnePanel9.ResumeLayout(False)
        Me.TabOnePanel8.ResumeLayout(False)
        Me.TabOnePanel7.ResumeLayout(False)
        Me.TabOnePanel6.ResumeLayout(False)
        Me.TabOnePanel5.ResumeLayout(False)
        Me.TabOnePanel4.ResumeLayout(False)
        Me.TabOnePanel3.ResumeLayout(False)
        Me.TabOneLabelPanel.ResumeLayout(False)
        Me.TabPageOne.ResumeLayout(False)
        Me.MainTabControl.ResumeLayout(False)
        Me.LowerBlueBorderPanel.ResumeLayout(False)
        Me.TopPanel.ResumeLayout(False)
        Me.BlueBorderPanel.ResumeLayout(False)
        Me.InnerSplitContainer.Panel1.ResumeLayout(False)
        Me.InnerSplitContainer.Panel2.ResumeLayout(False)
        CType(Me.InnerSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OuterSplitContainer.Panel1.ResumeLayout(False)
        Me.OuterSplitContainer.Panel2.ResumeLayout(False)
        CType(Me.OuterSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FormBackPanel.ResumeLayout(False)
        Me.PanelNc1011.ResumeLayout(False)
        Me.PanelNc1009.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.PanelNc999.ResumeLayout(False)
        Me.PanelNc992.ResumeLayout(False)
        Me.PanelNc990.ResumeLayout(False)
        CType(Me.SpinBoxNc985, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc979.ResumeLayout(False)
        CType(Me.SpinBoxNc978, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc974, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc971, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc969, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc966.ResumeLayout(False)
        Me.PanelNc963.ResumeLayout(False)
        CType(Me.SpinBoxNc961, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc958.ResumeLayout(False)
        Me.PanelNc957.ResumeLayout(False)
        Me.PanelNc954.ResumeLayout(False)
        CType(Me.SpinBoxNc952, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc949.ResumeLayout(False)
        Me.PanelNc948.ResumeLayout(False)
        Me.PanelNc946.ResumeLayout(False)
        Me.PanelNc943.ResumeLayout(False)
        CType(Me.SpinBoxNc941, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc938.ResumeLayout(False)
        Me.PanelNc937.ResumeLayout(False)
        Me.PanelNc936.ResumeLayout(False)
        CType(Me.SpinBoxNc935, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc932.ResumeLayout(False)
        Me.PanelNc930.ResumeLayout(False)
        Me.PanelNc927.ResumeLayout(False)
        Me.ContextMenuStrip911.ResumeLayout(False)
        Me.ContextMenuStrip899.ResumeLayout(False)
        Me.PanelNc891.ResumeLayout(False)
        Me.TableLayout888.ResumeLayout(False)
        Me.PanelNc886.ResumeLayout(False)
        Me.PanelBlueBorder885.ResumeLayout(False)
        Me.PanelNc883.ResumeLayout(False)
        CType(Me.PictureBoxNc882, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc881.ResumeLayout(False)
        Me.PanelNc879.ResumeLayout(False)
        Me.PanelBlueBorder878.ResumeLayout(False)
        Me.SplitContainer877.Panel1.ResumeLayout(False)
        Me.SplitContainer877.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer877, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage875.ResumeLayout(False)
        Me.PanelLabelTop874.ResumeLayout(False)
        Me.TabPage873.ResumeLayout(False)
        CType(Me.SpinBoxNc870, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc869, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc867.ResumeLayout(False)
        Me.PanelNc855.ResumeLayout(False)
        Me.PanelNc852.ResumeLayout(False)
        Me.PanelLabelTop851.ResumeLayout(False)
        Me.TabPage850.ResumeLayout(False)
        Me.PanelNc841.ResumeLayout(False)
        Me.TabPage839.ResumeLayout(False)
        Me.PanelNc838.ResumeLayout(False)
        Me.PanelLabelTop837.ResumeLayout(False)
        Me.TabPage836.ResumeLayout(False)
        CType(Me.SpinBoxNc830, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc829, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc828, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc827, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc826.ResumeLayout(False)
        CType(Me.SpinBoxNc821, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc820, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc819.ResumeLayout(False)
        Me.PanelNc816.ResumeLayout(False)
        CType(Me.SpinBoxNc811, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc810.ResumeLayout(False)
        Me.PanelNc809.ResumeLayout(False)
        CType(Me.SpinBoxNc806, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc803.ResumeLayout(False)
        Me.PanelNc802.ResumeLayout(False)
        Me.PanelLabelTop801.ResumeLayout(False)
        Me.TabPage800.ResumeLayout(False)
        Me.PanelNc791.ResumeLayout(False)
        Me.PanelNc789.ResumeLayout(False)
        Me.PanelLabelTop787.ResumeLayout(False)
        Me.TabPage786.ResumeLayout(False)
        Me.PanelLabelTop785.ResumeLayout(False)
        Me.TabPage784.ResumeLayout(False)
        CType(Me.SpinBoxNc775, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc771, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc764, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc763.ResumeLayout(False)
        Me.PanelNc758.ResumeLayout(False)
        Me.TabPage757.ResumeLayout(False)
        Me.PanelNc739.ResumeLayout(False)
        Me.PanelNc734.ResumeLayout(False)
        Me.TabPage733.ResumeLayout(False)
        Me.TabControlNc732.ResumeLayout(False)
        Me.PanelLabelTop731.ResumeLayout(False)
        Me.TabPage730.ResumeLayout(False)
        Me.PanelNc728.ResumeLayout(False)
        Me.PanelNc726.ResumeLayout(False)
        Me.PanelLabelTop725.ResumeLayout(False)
        Me.TabPage724.ResumeLayout(False)
        Me.PanelNc718.ResumeLayout(False)
        CType(Me.SpinBoxNc713, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc711, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc710.ResumeLayout(False)
        Me.PanelNc709.ResumeLayout(False)
        Me.PanelNc701.ResumeLayout(False)
        Me.PanelNc699.ResumeLayout(False)
        CType(Me.SpinBoxNc698, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc697.ResumeLayout(False)
        CType(Me.SpinBoxNc696, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc695.ResumeLayout(False)
        CType(Me.SpinBoxNc691, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc690.ResumeLayout(False)
        Me.PanelNc685.ResumeLayout(False)
        Me.PanelNc684.ResumeLayout(False)
        Me.PanelNc682.ResumeLayout(False)
        Me.PanelNc681.ResumeLayout(False)
        Me.TabPage680.ResumeLayout(False)
        Me.PanelNc674.ResumeLayout(False)
        CType(Me.SpinBoxNc669, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc667, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc666.ResumeLayout(False)
        Me.PanelNc665.ResumeLayout(False)
        Me.PanelNc656.ResumeLayout(False)
        Me.PanelNc654.ResumeLayout(False)
        CType(Me.SpinBoxNc653, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc652.ResumeLayout(False)
        CType(Me.SpinBoxNc651, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc650.ResumeLayout(False)
        CType(Me.SpinBoxNc647, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc646.ResumeLayout(False)
        Me.PanelNc641.ResumeLayout(False)
        Me.PanelNc640.ResumeLayout(False)
        Me.PanelNc631.ResumeLayout(False)
        Me.PanelNc629.ResumeLayout(False)
        Me.PanelNc628.ResumeLayout(False)
        Me.TabPage627.ResumeLayout(False)
        Me.PanelNc618.ResumeLayout(False)
        Me.PanelNc617.ResumeLayout(False)
        CType(Me.SpinBoxNc613, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc608.ResumeLayout(False)
        Me.PanelNc601.ResumeLayout(False)
        Me.PanelNc599.ResumeLayout(False)
        Me.PanelNc597.ResumeLayout(False)
        CType(Me.SpinBoxNc594, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc593.ResumeLayout(False)
        CType(Me.SpinBoxNc590, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc589.ResumeLayout(False)
        Me.PanelNc584.ResumeLayout(False)
        Me.PanelNc583.ResumeLayout(False)
        Me.PanelNc580.ResumeLayout(False)
        Me.PanelNc578.ResumeLayout(False)
        Me.TabPage577.ResumeLayout(False)
        Me.PanelNc571.ResumeLayout(False)
        CType(Me.SpinBoxNc568, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc565, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc564, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc563, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc562, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc561, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc560, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc554.ResumeLayout(False)
        CType(Me.SpinBoxNc553, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc547, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc545.ResumeLayout(False)
        Me.PanelNc537.ResumeLayout(False)
        Me.TabPage536.ResumeLayout(False)
        CType(Me.SpinBoxNc534, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc533, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc532, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc529, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc526, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc500.ResumeLayout(False)
        CType(Me.SpinBoxNc496, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc494.ResumeLayout(False)
        Me.PanelNc488.ResumeLayout(False)
        Me.PanelNc483.ResumeLayout(False)
        Me.PanelNc482.ResumeLayout(False)
        Me.PanelNc479.ResumeLayout(False)
        CType(Me.SpinBoxNc476, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc473.ResumeLayout(False)
        Me.PanelNc472.ResumeLayout(False)
        Me.TabPage471.ResumeLayout(False)
        Me.TabControlNc470.ResumeLayout(False)
        Me.PanelLabelTop469.ResumeLayout(False)
        Me.TabPage468.ResumeLayout(False)
        Me.PanelNc465.ResumeLayout(False)
        Me.PanelNc423.ResumeLayout(False)
        Me.TabPage422.ResumeLayout(False)
        Me.PanelNc380.ResumeLayout(False)
        Me.TabPage379.ResumeLayout(False)
        Me.PanelNc337.ResumeLayout(False)
        Me.TabPage336.ResumeLayout(False)
        Me.PanelNc294.ResumeLayout(False)
        Me.TabPage293.ResumeLayout(False)
        Me.PanelNc251.ResumeLayout(False)
        Me.TabPage250.ResumeLayout(False)
        Me.TabControlNc249.ResumeLayout(False)
        Me.PanelLabelTop247.ResumeLayout(False)
        Me.TabPage246.ResumeLayout(False)
        Me.PanelNc244.ResumeLayout(False)
        Me.PanelNc238.ResumeLayout(False)
        Me.PanelNc236.ResumeLayout(False)
        Me.PanelNc233.ResumeLayout(False)
        Me.PanelNc230.ResumeLayout(False)
        Me.PanelNc228.ResumeLayout(False)
        Me.PanelNc225.ResumeLayout(False)
        Me.PanelNc220.ResumeLayout(False)
        Me.PanelNc215.ResumeLayout(False)
        Me.PanelNc214.ResumeLayout(False)
        Me.PanelLabelTop213.ResumeLayout(False)
        Me.TabPage212.ResumeLayout(False)
        Me.PanelNc205.ResumeLayout(False)
        Me.PanelNc201.ResumeLayout(False)
        Me.PanelNc195.ResumeLayout(False)
        Me.PanelNc190.ResumeLayout(False)
        Me.PanelNc184.ResumeLayout(False)
        Me.PanelNc180.ResumeLayout(False)
        Me.PanelNc172.ResumeLayout(False)
        Me.PanelNc170.ResumeLayout(False)
        Me.PanelNc162.ResumeLayout(False)
        Me.PanelNc160.ResumeLayout(False)
        Me.PanelNc153.ResumeLayout(False)
        Me.PanelNc151.ResumeLayout(False)
        Me.PanelNc148.ResumeLayout(False)
        Me.PanelNc143.ResumeLayout(False)
        Me.PanelNc142.ResumeLayout(False)
        Me.PanelLabelTop141.ResumeLayout(False)
        Me.TabPage140.ResumeLayout(False)
        Me.PanelNc132.ResumeLayout(False)
        Me.PanelNc126.ResumeLayout(False)
        Me.PanelNc121.ResumeLayout(False)
        Me.PanelNc114.ResumeLayout(False)
        Me.PanelNc110.ResumeLayout(False)
        Me.PanelNc103.ResumeLayout(False)
        Me.PanelNc100.ResumeLayout(False)
        Me.PanelNc95.ResumeLayout(False)
        Me.PanelNc92.ResumeLayout(False)
        Me.PanelNc87.ResumeLayout(False)
        Me.PanelNc82.ResumeLayout(False)
        Me.PanelNc80.ResumeLayout(False)
        Me.PanelNc77.ResumeLayout(False)
        Me.PanelNc73.ResumeLayout(False)
        Me.PanelLabelTop72.ResumeLayout(False)
        Me.TabPage71.ResumeLayout(False)
        Me.PanelNc67.ResumeLayout(False)
        Me.PanelNc63.ResumeLayout(False)
        Me.PanelNc59.ResumeLayout(False)
        Me.PanelNc49.ResumeLayout(False)
        Me.PanelNc45.ResumeLayout(False)
        Me.PanelNc40.ResumeLayout(False)
        Me.PanelNc35.ResumeLayout(False)
        Me.PanelNc28.ResumeLayout(False)
        Me.PanelLabelTop26.ResumeLayout(False)
        Me.TabPage25.ResumeLayout(False)
        Me.TabControl24.ResumeLayout(False)
        Me.PanelBlueBorder23.ResumeLayout(False)
        Me.Panel_Run.ResumeLayout(False)
        Me.PanelBlueBorder5.ResumeLayout(False)
        Me.SplitContainer4.Panel1.ResumeLayout(False)
        Me.SplitContainer4.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelFormBack1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
