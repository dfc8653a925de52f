Partial Class ScatterPlotFrm1
    Inherits System.Windows.Forms.Form

    Friend WithEvents FormBackPanel2 As GALVITRO2.PanelFormBack
    Friend WithEvents MainSplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents ChartSplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents ChartBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents OptionsPanel As GALVITRO2.PanelNC
    Friend WithEvents PlotBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents PlotPanel As GALVITRO2.PanelNC
    Friend WithEvents PlotButton As GALVITRO2.ButtonNC
    Friend WithEvents ResetButton As GALVITRO2.ButtonNC
    Friend WithEvents PointButton As GALVITRO2.ButtonOrange
    Friend WithEvents LineButton As GALVITRO2.ButtonOrange
    Friend WithEvents BarButton As GALVITRO2.ButtonOrange
    Friend WithEvents ColorButton As GALVITRO2.ButtonOrange
    Friend WithEvents FontButton As GALVITRO2.ButtonOrange
    Friend WithEvents TitleButton As GALVITRO2.ButtonOrange
    Friend WithEvents LegendButton As GALVITRO2.ButtonOrange
    Friend WithEvents GridButton As GALVITRO2.ButtonOrange
    Friend WithEvents ExportButton As GALVITRO2.ButtonOrange
    Friend WithEvents ImportButton As GALVITRO2.ButtonOrange
    Friend WithEvents OptionsTabs As System.Windows.Forms.TabControl
    Friend WithEvents DataTab As System.Windows.Forms.TabPage
    Friend WithEvents DataHeaderPanel As GALVITRO2.PanelLabelTop
    Friend WithEvents StyleTab As System.Windows.Forms.TabPage
    Friend WithEvents StyleHeaderPanel As GALVITRO2.PanelLabelTop
    Friend WithEvents AxesTab As System.Windows.Forms.TabPage
    Friend WithEvents AxesHeaderPanel As GALVITRO2.PanelLabelTop
    Friend WithEvents LabelsTab As System.Windows.Forms.TabPage
    Friend WithEvents LabelsHeaderPanel As GALVITRO2.PanelLabelTop
    Friend WithEvents SeriesTab As System.Windows.Forms.TabPage
    Friend WithEvents SeriesHeaderPanel As GALVITRO2.PanelLabelTop
    Friend WithEvents GridTab As System.Windows.Forms.TabPage
    Friend WithEvents GridHeaderPanel As GALVITRO2.PanelLabelTop
    Friend WithEvents LegendTab As System.Windows.Forms.TabPage
    Friend WithEvents LegendHeaderPanel As GALVITRO2.PanelLabelTop
    Friend WithEvents OutputTab As System.Windows.Forms.TabPage
    Friend WithEvents OutputHeaderPanel As GALVITRO2.PanelLabelTop
    Friend WithEvents HelpTab As System.Windows.Forms.TabPage
    Friend WithEvents HelpHeaderPanel As GALVITRO2.PanelLabelTop
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents SidePanel As GALVITRO2.PanelNC
    Friend WithEvents HintToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents XAxisLabel As GALVITRO2.LabelNC
    Friend WithEvents YAxisLabel As GALVITRO2.LabelNC
    Friend WithEvents ScaleLabel As GALVITRO2.LabelNC
    Friend WithEvents ShowGridCheck As GALVITRO2.CheckBoxNC
    Friend WithEvents ShowLegendCheck As GALVITRO2.CheckBoxNC
    Friend WithEvents ShowLabelsCheck As GALVITRO2.CheckBoxNC
    Friend WithEvents LogScaleCheck As GALVITRO2.CheckBoxNC
    Friend WithEvents ShowTrendCheck As GALVITRO2.CheckBoxNC
    Friend WithEvents ShowMarkersCheck As GALVITRO2.CheckBoxNC
    Friend WithEvents ShowAxisCheck As GALVITRO2.CheckBoxNC
    Friend WithEvents ShowTitleCheck As GALVITRO2.CheckBoxNC
    Friend WithEvents ShowErrorBarsCheck As GALVITRO2.CheckBoxNC
    Friend WithEvents ShowRegressionCheck As GALVITRO2.CheckBoxNC
    Friend WithEvents HeaderPanel As GALVITRO2.PanelBlueTop
    Friend WithEvents SubtitleLabel As GALVITRO2.LabelNC
    Friend WithEvents Label2 As GALVITRO2.LabelNC
    Friend WithEvents HeadingDivider As GALVITRO2.HeadingLine
    Friend WithEvents TitleUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents SubtitleUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents XAxisCaption As GALVITRO2.LabelNC
    Friend WithEvents YAxisCaption As GALVITRO2.LabelNC
    Friend WithEvents XColumnCombo As GALVITRO2.ComboBoxNC
    Friend WithEvents YColumnCombo As GALVITRO2.ComboBoxNC
    Friend WithEvents SeriesLabel As GALVITRO2.LabelNC
    Friend WithEvents SeriesPanel As GALVITRO2.PanelNC
    Friend WithEvents UseColorCheck As GALVITRO2.CheckBoxNC
    Friend WithEvents UseSymbolCheck As GALVITRO2.CheckBoxNC
    Friend WithEvents ColorCombo As GALVITRO2.ComboBoxNC
    Friend WithEvents AddSeriesButton As GALVITRO2.ButtonNC
    Friend WithEvents SeriesListPanel As GALVITRO2.PanelNC
    Friend WithEvents ShowLineCheck As GALVITRO2.CheckBoxNC
    Friend WithEvents ShowPointsCheck As GALVITRO2.CheckBoxNC
    Friend WithEvents SymbolCombo As GALVITRO2.ComboBoxNC
    Friend WithEvents RemoveSeriesButton As GALVITRO2.ButtonNC
    Friend WithEvents SizeCombo As GALVITRO2.ComboBoxNC

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.FormBackPanel = New GALVITRO2.PanelFormBack()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.BlueBorderPanel1 = New GALVITRO2.PanelBlueBorder()
        Me.PanelLeft = New GALVITRO2.PanelNC()
        Me.BlueBorderPanel2 = New GALVITRO2.PanelBlueBorder()
        Me.NcPanel2 = New GALVITRO2.PanelNC()
        Me.NcButton1 = New GALVITRO2.ButtonNC()
        Me.NcButton2 = New GALVITRO2.ButtonNC()
        Me.OrangeButton2 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton3 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton4 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton5 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton6 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton7 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton8 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton9 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton10 = New GALVITRO2.ButtonOrange()
        Me.MainTabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.LabelTopPanel1 = New GALVITRO2.PanelLabelTop()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.LabelTopPanel2 = New GALVITRO2.PanelLabelTop()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.LabelTopPanel3 = New GALVITRO2.PanelLabelTop()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.LabelTopPanel4 = New GALVITRO2.PanelLabelTop()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.LabelTopPanel5 = New GALVITRO2.PanelLabelTop()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.LabelTopPanel6 = New GALVITRO2.PanelLabelTop()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.LabelTopPanel7 = New GALVITRO2.PanelLabelTop()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.LabelTopPanel8 = New GALVITRO2.PanelLabelTop()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.LabelTopPanel9 = New GALVITRO2.PanelLabelTop()
        Me.NcPanel3 = New GALVITRO2.PanelNC()
        Me.NcPanel4 = New GALVITRO2.PanelNC()
        Me.ToolTip = New System.Windows.Forms.ToolTip()
        Me.NcPanel5 = New GALVITRO2.PanelNC()
        Me.NcLabel1 = New GALVITRO2.LabelNC()
        Me.NcLabel2 = New GALVITRO2.LabelNC()
        Me.NcLabel3 = New GALVITRO2.LabelNC()
        Me.NcLabel4 = New GALVITRO2.LabelNC()
        Me.NcCheckBox1 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox2 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox3 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox4 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox5 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox6 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox7 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox8 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox9 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox10 = New GALVITRO2.CheckBoxNC()
        Me.BlueTopPanel = New GALVITRO2.PanelBlueTop()
        Me.NcLabel5 = New GALVITRO2.LabelNC()
        Me.NcLabel6 = New GALVITRO2.LabelNC()
        Me.HeadingLine1 = New GALVITRO2.HeadingLine()
        Me.HeadingUnderline2 = New GALVITRO2.HeadingUnderline()
        Me.NcLabel7 = New GALVITRO2.LabelNC()
        Me.NcLabel8 = New GALVITRO2.LabelNC()
        Me.NcComboBox1 = New GALVITRO2.ComboBoxNC()
        Me.NcComboBox2 = New GALVITRO2.ComboBoxNC()
        Me.NcLabel9 = New GALVITRO2.LabelNC()
        Me.NcPanel6 = New GALVITRO2.PanelNC()
        Me.NcCheckBox11 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox12 = New GALVITRO2.CheckBoxNC()
        Me.NcComboBox3 = New GALVITRO2.ComboBoxNC()
        Me.NcButton3 = New GALVITRO2.ButtonNC()
        Me.NcPanel7 = New GALVITRO2.PanelNC()
        Me.NcCheckBox13 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox14 = New GALVITRO2.CheckBoxNC()
        Me.NcComboBox4 = New GALVITRO2.ComboBoxNC()
        Me.NcButton4 = New GALVITRO2.ButtonNC()
        Me.NcComboBox5 = New GALVITRO2.ComboBoxNC()
        Me.NcButton5 = New GALVITRO2.ButtonNC()
        Me.NcButton6 = New GALVITRO2.ButtonNC()
        Me.NcCheckBox15 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox16 = New GALVITRO2.CheckBoxNC()
        Me.NcButton7 = New GALVITRO2.ButtonNC()
        Me.NcButton8 = New GALVITRO2.ButtonNC()
        Me.NcComboBox6 = New GALVITRO2.ComboBoxNC()
        Me.NcCheckBox17 = New GALVITRO2.CheckBoxNC()
        Me.NcComboBox7 = New GALVITRO2.ComboBoxNC()
        Me.NcComboBox8 = New GALVITRO2.ComboBoxNC()
        Me.NcCheckBox18 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox19 = New GALVITRO2.CheckBoxNC()
        Me.NcComboBox9 = New GALVITRO2.ComboBoxNC()
        Me.NcButton9 = New GALVITRO2.ButtonNC()
        Me.SplitButton1 = New GALVITRO2.SplitButton()
        Me.SplitButton2 = New GALVITRO2.SplitButton()
        Me.NcCheckBox20 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox21 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox22 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox23 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox24 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox25 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox26 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox27 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox28 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox29 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox30 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox31 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox32 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox33 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox34 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox35 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox36 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox37 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox38 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox39 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox40 = New GALVITRO2.CheckBoxNC()
        Me.SplitButton3 = New GALVITRO2.SplitButton()
        Me.SplitButton4 = New GALVITRO2.SplitButton()
        Me.SplitButton5 = New GALVITRO2.SplitButton()
        Me.SplitButton6 = New GALVITRO2.SplitButton()
        Me.SplitButton7 = New GALVITRO2.SplitButton()
        Me.NcLabel10 = New GALVITRO2.LabelNC()
        Me.SplitButton8 = New GALVITRO2.SplitButton()
        Me.NcLabel11 = New GALVITRO2.LabelNC()
        Me.SplitButton9 = New GALVITRO2.SplitButton()
        Me.NcLabel12 = New GALVITRO2.LabelNC()
        Me.SplitButton10 = New GALVITRO2.SplitButton()
        Me.NcLabel13 = New GALVITRO2.LabelNC()
        Me.SplitButton11 = New GALVITRO2.SplitButton()
        Me.NcLabel14 = New GALVITRO2.LabelNC()
        Me.SplitButton12 = New GALVITRO2.SplitButton()
        Me.NcLabel15 = New GALVITRO2.LabelNC()
        Me.SplitButton13 = New GALVITRO2.SplitButton()
        Me.SplitButton14 = New GALVITRO2.SplitButton()
        Me.SplitButton15 = New GALVITRO2.SplitButton()
        Me.SplitButton16 = New GALVITRO2.SplitButton()
        Me.SplitButton17 = New GALVITRO2.SplitButton()
        Me.SplitButton18 = New GALVITRO2.SplitButton()
        Me.SplitButton19 = New GALVITRO2.SplitButton()
        Me.SplitButton20 = New GALVITRO2.SplitButton()
        Me.SplitButton21 = New GALVITRO2.SplitButton()
        Me.SplitButton22 = New GALVITRO2.SplitButton()
        Me.NcPanel8 = New GALVITRO2.PanelNC()
        Me.NcPanel9 = New GALVITRO2.PanelNC()
        Me.NcPanel10 = New GALVITRO2.PanelNC()
        Me.NcPanel11 = New GALVITRO2.PanelNC()
        Me.NcPanel12 = New GALVITRO2.PanelNC()
        Me.NcPanel13 = New GALVITRO2.PanelNC()
        Me.NcPanel14 = New GALVITRO2.PanelNC()
        Me.NcPanel15 = New GALVITRO2.PanelNC()
        Me.NcPanel16 = New GALVITRO2.PanelNC()
        Me.NcPanel17 = New GALVITRO2.PanelNC()
        Me.NcPanel18 = New GALVITRO2.PanelNC()
        Me.NcCheckBox41 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox42 = New GALVITRO2.CheckBoxNC()
        Me.NcPanel19 = New GALVITRO2.PanelNC()
        Me.NcButton10 = New GALVITRO2.ButtonNC()
        Me.NcComboBox10 = New GALVITRO2.ComboBoxNC()
        Me.NcButton11 = New GALVITRO2.ButtonNC()
        Me.NcComboBox11 = New GALVITRO2.ComboBoxNC()
        Me.NcCheckBox43 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox44 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox45 = New GALVITRO2.CheckBoxNC()
        Me.NcPanel20 = New GALVITRO2.PanelNC()
        Me.NcCheckBox46 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox47 = New GALVITRO2.CheckBoxNC()
        Me.NcButton12 = New GALVITRO2.ButtonNC()
        Me.NcButton13 = New GALVITRO2.ButtonNC()
        Me.NcButton14 = New GALVITRO2.ButtonNC()
        Me.NcButton15 = New GALVITRO2.ButtonNC()
        Me.NcComboBox12 = New GALVITRO2.ComboBoxNC()
        Me.NcButton16 = New GALVITRO2.ButtonNC()
        Me.NcComboBox13 = New GALVITRO2.ComboBoxNC()
        Me.NcButton17 = New GALVITRO2.ButtonNC()
        Me.NcButton18 = New GALVITRO2.ButtonNC()
        Me.NcCheckBox48 = New GALVITRO2.CheckBoxNC()
        Me.NcButton19 = New GALVITRO2.ButtonNC()
        Me.NcCheckBox49 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox50 = New GALVITRO2.CheckBoxNC()
        Me.NcLabel16 = New GALVITRO2.LabelNC()
        Me.NcLabel17 = New GALVITRO2.LabelNC()
        Me.NcLabel18 = New GALVITRO2.LabelNC()
        Me.NcLabel20 = New GALVITRO2.LabelNC()
        Me.NcLabel21 = New GALVITRO2.LabelNC()
        Me.NcLabel23 = New GALVITRO2.LabelNC()
        Me.NcLabel24 = New GALVITRO2.LabelNC()
        Me.NcLabel25 = New GALVITRO2.LabelNC()
        Me.NcLabel26 = New GALVITRO2.LabelNC()
        Me.NcLabel27 = New GALVITRO2.LabelNC()
        Me.NcLabel28 = New GALVITRO2.LabelNC()
        Me.NcLabel29 = New GALVITRO2.LabelNC()
        Me.NcLabel30 = New GALVITRO2.LabelNC()
        Me.NcLabel31 = New GALVITRO2.LabelNC()
        Me.NcLabel32 = New GALVITRO2.LabelNC()
        Me.NcLabel33 = New GALVITRO2.LabelNC()
        Me.NcLabel34 = New GALVITRO2.LabelNC()
        Me.NcLabel36 = New GALVITRO2.LabelNC()
        Me.NcLabel37 = New GALVITRO2.LabelNC()
        Me.SplitButton23 = New GALVITRO2.SplitButton()
        Me.SplitButton24 = New GALVITRO2.SplitButton()
        Me.SplitButton25 = New GALVITRO2.SplitButton()
        Me.SplitButton26 = New GALVITRO2.SplitButton()
        Me.SplitButton27 = New GALVITRO2.SplitButton()
        Me.SplitButton28 = New GALVITRO2.SplitButton()
        Me.SplitButton29 = New GALVITRO2.SplitButton()
        Me.SplitButton30 = New GALVITRO2.SplitButton()
        Me.NcLabel38 = New GALVITRO2.LabelNC()
        Me.NcLabel39 = New GALVITRO2.LabelNC()
        Me.NcLabel40 = New GALVITRO2.LabelNC()
        Me.NcLabel41 = New GALVITRO2.LabelNC()
        Me.NcLabel42 = New GALVITRO2.LabelNC()
        Me.NcLabel43 = New GALVITRO2.LabelNC()
        Me.NcLabel45 = New GALVITRO2.LabelNC()
        Me.SplitButton31 = New GALVITRO2.SplitButton()
        Me.SplitButton32 = New GALVITRO2.SplitButton()
        Me.SplitButton33 = New GALVITRO2.SplitButton()
        Me.SplitButton34 = New GALVITRO2.SplitButton()
        Me.SplitButton35 = New GALVITRO2.SplitButton()
        Me.SplitButton36 = New GALVITRO2.SplitButton()
        Me.SplitButton37 = New GALVITRO2.SplitButton()
        Me.SplitButton38 = New GALVITRO2.SplitButton()
        Me.NcLabel46 = New GALVITRO2.LabelNC()
        Me.NcLabel47 = New GALVITRO2.LabelNC()
        Me.NcLabel48 = New GALVITRO2.LabelNC()
        Me.NcLabel49 = New GALVITRO2.LabelNC()
        Me.NcLabel50 = New GALVITRO2.LabelNC()
        Me.NcLabel51 = New GALVITRO2.LabelNC()
        Me.NcLabel53 = New GALVITRO2.LabelNC()
        Me.SplitButton39 = New GALVITRO2.SplitButton()
        Me.SplitButton40 = New GALVITRO2.SplitButton()
        Me.SplitButton41 = New GALVITRO2.SplitButton()
        Me.SplitButton42 = New GALVITRO2.SplitButton()
        Me.SplitButton43 = New GALVITRO2.SplitButton()
        Me.SplitButton44 = New GALVITRO2.SplitButton()
        Me.SplitButton46 = New GALVITRO2.SplitButton()
        Me.NcLabel54 = New GALVITRO2.LabelNC()
        Me.NcLabel55 = New GALVITRO2.LabelNC()
        Me.NcLabel56 = New GALVITRO2.LabelNC()
        Me.NcLabel57 = New GALVITRO2.LabelNC()
        Me.NcLabel58 = New GALVITRO2.LabelNC()
        Me.NcLabel59 = New GALVITRO2.LabelNC()
        Me.NcLabel60 = New GALVITRO2.LabelNC()
        Me.NcLabel61 = New GALVITRO2.LabelNC()
        Me.SplitButton47 = New GALVITRO2.SplitButton()
        Me.SplitButton48 = New GALVITRO2.SplitButton()
        Me.SplitButton49 = New GALVITRO2.SplitButton()
        Me.SplitButton50 = New GALVITRO2.SplitButton()
        Me.SplitButton51 = New GALVITRO2.SplitButton()
        Me.SplitButton52 = New GALVITRO2.SplitButton()
        Me.SplitButton53 = New GALVITRO2.SplitButton()
        Me.SplitButton54 = New GALVITRO2.SplitButton()
        Me.NcLabel62 = New GALVITRO2.LabelNC()
        Me.NcLabel63 = New GALVITRO2.LabelNC()
        Me.NcLabel64 = New GALVITRO2.LabelNC()
        Me.NcLabel65 = New GALVITRO2.LabelNC()
        Me.NcLabel66 = New GALVITRO2.LabelNC()
        Me.NcLabel67 = New GALVITRO2.LabelNC()
        Me.NcLabel68 = New GALVITRO2.LabelNC()
        Me.NcLabel69 = New GALVITRO2.LabelNC()
        Me.SplitButton55 = New GALVITRO2.SplitButton()
        Me.SplitButton56 = New GALVITRO2.SplitButton()
        Me.SplitButton57 = New GALVITRO2.SplitButton()
        Me.SplitButton58 = New GALVITRO2.SplitButton()
        Me.SplitButton59 = New GALVITRO2.SplitButton()
        Me.SplitButton60 = New GALVITRO2.SplitButton()
        Me.SplitButton61 = New GALVITRO2.SplitButton()
        Me.SplitButton62 = New GALVITRO2.SplitButton()
        Me.NcLabel70 = New GALVITRO2.LabelNC()
        Me.NcLabel71 = New GALVITRO2.LabelNC()
        Me.NcLabel72 = New GALVITRO2.LabelNC()
        Me.NcLabel73 = New GALVITRO2.LabelNC()
        Me.NcLabel74 = New GALVITRO2.LabelNC()
        Me.NcLabel75 = New GALVITRO2.LabelNC()
        Me.NcLabel76 = New GALVITRO2.LabelNC()
        Me.NcLabel77 = New GALVITRO2.LabelNC()
        Me.SplitButton63 = New GALVITRO2.SplitButton()
        Me.SplitButton64 = New GALVITRO2.SplitButton()
        Me.SplitButton65 = New GALVITRO2.SplitButton()
        Me.SplitButton66 = New GALVITRO2.SplitButton()
        Me.SplitButton67 = New GALVITRO2.SplitButton()
        Me.SplitButton68 = New GALVITRO2.SplitButton()
        Me.SplitButton69 = New GALVITRO2.SplitButton()
        Me.SplitButton70 = New GALVITRO2.SplitButton()
        Me.NcLabel79 = New GALVITRO2.LabelNC()
        Me.NcLabel80 = New GALVITRO2.LabelNC()
        Me.NcLabel81 = New GALVITRO2.LabelNC()
        Me.NcLabel82 = New GALVITRO2.LabelNC()
        Me.NcLabel83 = New GALVITRO2.LabelNC()
        Me.NcLabel85 = New GALVITRO2.LabelNC()
        Me.SplitButton71 = New GALVITRO2.SplitButton()
        Me.SplitButton72 = New GALVITRO2.SplitButton()
        Me.SplitButton73 = New GALVITRO2.SplitButton()
        Me.SplitButton74 = New GALVITRO2.SplitButton()
        Me.SplitButton75 = New GALVITRO2.SplitButton()
        Me.SplitButton76 = New GALVITRO2.SplitButton()
        Me.SplitButton77 = New GALVITRO2.SplitButton()
        Me.SplitButton78 = New GALVITRO2.SplitButton()
        Me.NcLabel86 = New GALVITRO2.LabelNC()
        Me.NcLabel87 = New GALVITRO2.LabelNC()
        Me.NcLabel88 = New GALVITRO2.LabelNC()
        Me.NcLabel89 = New GALVITRO2.LabelNC()
        Me.NcLabel90 = New GALVITRO2.LabelNC()
        Me.NcLabel91 = New GALVITRO2.LabelNC()
        Me.NcLabel92 = New GALVITRO2.LabelNC()
        Me.NcLabel93 = New GALVITRO2.LabelNC()
        Me.SplitButton79 = New GALVITRO2.SplitButton()
        Me.SplitButton80 = New GALVITRO2.SplitButton()
        Me.SplitButton81 = New GALVITRO2.SplitButton()
        Me.SplitButton82 = New GALVITRO2.SplitButton()
        Me.SplitButton83 = New GALVITRO2.SplitButton()
        Me.SplitButton84 = New GALVITRO2.SplitButton()
        Me.SplitButton85 = New GALVITRO2.SplitButton()
        Me.SplitButton86 = New GALVITRO2.SplitButton()
        Me.NcLabel94 = New GALVITRO2.LabelNC()
        Me.NcLabel95 = New GALVITRO2.LabelNC()
        Me.NcLabel96 = New GALVITRO2.LabelNC()
        Me.NcLabel97 = New GALVITRO2.LabelNC()
        Me.NcLabel98 = New GALVITRO2.LabelNC()
        Me.NcLabel99 = New GALVITRO2.LabelNC()
        Me.NcLabel100 = New GALVITRO2.LabelNC()
        Me.NcLabel101 = New GALVITRO2.LabelNC()
        Me.SplitButton87 = New GALVITRO2.SplitButton()
        Me.SplitButton88 = New GALVITRO2.SplitButton()
        Me.SplitButton89 = New GALVITRO2.SplitButton()
        Me.SplitButton90 = New GALVITRO2.SplitButton()
        Me.SplitButton91 = New GALVITRO2.SplitButton()
        Me.SplitButton92 = New GALVITRO2.SplitButton()
        Me.SplitButton93 = New GALVITRO2.SplitButton()
        Me.NcLabel102 = New GALVITRO2.LabelNC()
        Me.NcLabel104 = New GALVITRO2.LabelNC()
        Me.NcLabel105 = New GALVITRO2.LabelNC()
        Me.SplitButton95 = New GALVITRO2.SplitButton()
        Me.SplitButton96 = New GALVITRO2.SplitButton()
        Me.SplitButton97 = New GALVITRO2.SplitButton()
        Me.SplitButton98 = New GALVITRO2.SplitButton()
        Me.NcLabel106 = New GALVITRO2.LabelNC()
        Me.NcLabel107 = New GALVITRO2.LabelNC()
        Me.NcLabel108 = New GALVITRO2.LabelNC()
        Me.NcLabel109 = New GALVITRO2.LabelNC()
        Me.SplitButton99 = New GALVITRO2.SplitButton()
        Me.SplitButton100 = New GALVITRO2.SplitButton()
        Me.SplitButton101 = New GALVITRO2.SplitButton()
        Me.SplitButton102 = New GALVITRO2.SplitButton()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.OrangeButton11 = New GALVITRO2.ButtonOrange()
        Me.LabelTopPanel10 = New GALVITRO2.PanelLabelTop()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.LabelTopPanel11 = New GALVITRO2.PanelLabelTop()
        Me.NcCheckBox51 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox52 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox53 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox54 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox55 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox56 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox57 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox58 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox59 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox60 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox61 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox62 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox63 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox64 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox65 = New GALVITRO2.CheckBoxNC()
        Me.NcPanel21 = New GALVITRO2.PanelNC()
        Me.SplitButton103 = New GALVITRO2.SplitButton()
        Me.SplitButton105 = New GALVITRO2.SplitButton()
        Me.SplitButton106 = New GALVITRO2.SplitButton()
        Me.SplitButton107 = New GALVITRO2.SplitButton()
        Me.SplitButton108 = New GALVITRO2.SplitButton()
        Me.SplitButton109 = New GALVITRO2.SplitButton()
        Me.SplitButton110 = New GALVITRO2.SplitButton()
        Me.SplitButton111 = New GALVITRO2.SplitButton()
        Me.SplitButton112 = New GALVITRO2.SplitButton()
        Me.NcButton20 = New GALVITRO2.ButtonNC()
        Me.NcButton21 = New GALVITRO2.ButtonNC()
        Me.NcButton22 = New GALVITRO2.ButtonNC()
        Me.NcButton23 = New GALVITRO2.ButtonNC()
        Me.NcButton24 = New GALVITRO2.ButtonNC()
        Me.NcButton25 = New GALVITRO2.ButtonNC()
        Me.NcButton26 = New GALVITRO2.ButtonNC()
        Me.NcButton27 = New GALVITRO2.ButtonNC()
        Me.NcButton28 = New GALVITRO2.ButtonNC()
        Me.NcButton29 = New GALVITRO2.ButtonNC()
        Me.NcButton30 = New GALVITRO2.ButtonNC()
        Me.NcButton31 = New GALVITRO2.ButtonNC()
        Me.NcButton32 = New GALVITRO2.ButtonNC()
        Me.NcButton33 = New GALVITRO2.ButtonNC()
        Me.NcButton34 = New GALVITRO2.ButtonNC()
        Me.NcButton35 = New GALVITRO2.ButtonNC()
        Me.NcButton36 = New GALVITRO2.ButtonNC()
        Me.NcButton37 = New GALVITRO2.ButtonNC()
        Me.NcButton38 = New GALVITRO2.ButtonNC()
        Me.HeadingUnderline3 = New GALVITRO2.HeadingUnderline()
        Me.NcButton39 = New GALVITRO2.ButtonNC()
        Me.NcButton40 = New GALVITRO2.ButtonNC()
        Me.NcPanel23 = New GALVITRO2.PanelNC()
        Me.NcPanel24 = New GALVITRO2.PanelNC()
        Me.NcLabel110 = New GALVITRO2.LabelNC()
        Me.NcLabel111 = New GALVITRO2.LabelNC()
        Me.HeadingUnderline4 = New GALVITRO2.HeadingUnderline()
        Me.NcPanel25 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline5 = New GALVITRO2.HeadingUnderline()
        Me.NcPanel26 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline6 = New GALVITRO2.HeadingUnderline()
        Me.NcLabel112 = New GALVITRO2.LabelNC()
        Me.NcLabel113 = New GALVITRO2.LabelNC()
        Me.NcButton41 = New GALVITRO2.ButtonNC()
        Me.NcButton42 = New GALVITRO2.ButtonNC()
        Me.NcButton43 = New GALVITRO2.ButtonNC()
        Me.NcButton44 = New GALVITRO2.ButtonNC()
        Me.NcButton45 = New GALVITRO2.ButtonNC()
        Me.NcButton46 = New GALVITRO2.ButtonNC()
        Me.NcButton47 = New GALVITRO2.ButtonNC()
        Me.NcButton48 = New GALVITRO2.ButtonNC()
        Me.NcButton49 = New GALVITRO2.ButtonNC()
        Me.NcPanel27 = New GALVITRO2.PanelNC()
        Me.NcLabel114 = New GALVITRO2.LabelNC()
        Me.NcLabel115 = New GALVITRO2.LabelNC()
        Me.NcLabel116 = New GALVITRO2.LabelNC()
        Me.HeadingUnderline7 = New GALVITRO2.HeadingUnderline()
        Me.NcPanel28 = New GALVITRO2.PanelNC()
        Me.NcButton50 = New GALVITRO2.ButtonNC()
        Me.NcComboBox14 = New GALVITRO2.ComboBoxNC()
        Me.NcButton51 = New GALVITRO2.ButtonNC()
        Me.NcPanel29 = New GALVITRO2.PanelNC()
        Me.NcButton52 = New GALVITRO2.ButtonNC()
        Me.NcComboBox15 = New GALVITRO2.ComboBoxNC()
        Me.NcButton53 = New GALVITRO2.ButtonNC()
        Me.NcPanel30 = New GALVITRO2.PanelNC()
        Me.SplitButton113 = New GALVITRO2.SplitButton()
        Me.SplitButton114 = New GALVITRO2.SplitButton()
        Me.NcPanel31 = New GALVITRO2.PanelNC()
        Me.NcButton54 = New GALVITRO2.ButtonNC()
        Me.NcComboBox16 = New GALVITRO2.ComboBoxNC()
        Me.NcButton55 = New GALVITRO2.ButtonNC()
        Me.NcPanel32 = New GALVITRO2.PanelNC()
        Me.NcButton56 = New GALVITRO2.ButtonNC()
        Me.NcLabel117 = New GALVITRO2.LabelNC()
        Me.NcComboBox17 = New GALVITRO2.ComboBoxNC()
        Me.NcButton57 = New GALVITRO2.ButtonNC()
        Me.NcButton58 = New GALVITRO2.ButtonNC()
        Me.NcButton59 = New GALVITRO2.ButtonNC()
        Me.NcButton60 = New GALVITRO2.ButtonNC()
        Me.NcButton61 = New GALVITRO2.ButtonNC()
        Me.NcButton62 = New GALVITRO2.ButtonNC()
        Me.NcComboBox18 = New GALVITRO2.ComboBoxNC()
        Me.NcButton63 = New GALVITRO2.ButtonNC()
        Me.NcButton64 = New GALVITRO2.ButtonNC()
        Me.NcComboBox19 = New GALVITRO2.ComboBoxNC()
        Me.NcButton65 = New GALVITRO2.ButtonNC()
        Me.NcCheckBox66 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox67 = New GALVITRO2.CheckBoxNC()
        Me.NcButton66 = New GALVITRO2.ButtonNC()
        Me.NcComboBox20 = New GALVITRO2.ComboBoxNC()
        Me.NcButton67 = New GALVITRO2.ButtonNC()
        Me.NcButton68 = New GALVITRO2.ButtonNC()
        Me.NcComboBox21 = New GALVITRO2.ComboBoxNC()
        Me.NcButton69 = New GALVITRO2.ButtonNC()
        Me.NcCheckBox68 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox69 = New GALVITRO2.CheckBoxNC()
        Me.NcPanel33 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline8 = New GALVITRO2.HeadingUnderline()
        Me.NcLabel118 = New GALVITRO2.LabelNC()
        Me.NcLabel119 = New GALVITRO2.LabelNC()
        Me.NcLabel120 = New GALVITRO2.LabelNC()
        Me.NcLabel121 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc1 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc2 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc3 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc4 = New GALVITRO2.SpinBoxNC()
        Me.OrangeButton12 = New GALVITRO2.ButtonOrange()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.LabelTopPanel12 = New GALVITRO2.PanelLabelTop()
        Me.BlueBorderPanel3 = New GALVITRO2.PanelBlueBorder()
        Me.NcPanel34 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline9 = New GALVITRO2.HeadingUnderline()
        Me.NcLabel122 = New GALVITRO2.LabelNC()
        Me.NcLabel123 = New GALVITRO2.LabelNC()
        Me.NcLabel124 = New GALVITRO2.LabelNC()
        Me.NcLabel125 = New GALVITRO2.LabelNC()
        Me.NcPanel35 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline10 = New GALVITRO2.HeadingUnderline()
        Me.NcLabel126 = New GALVITRO2.LabelNC()
        Me.NcPanel36 = New GALVITRO2.PanelNC()
        Me.NcPanel37 = New GALVITRO2.PanelNC()
        Me.NcPanel38 = New GALVITRO2.PanelNC()
        Me.NcPanel39 = New GALVITRO2.PanelNC()
        Me.NcPanel40 = New GALVITRO2.PanelNC()
        Me.NcPanel41 = New GALVITRO2.PanelNC()
        Me.NcPanel43 = New GALVITRO2.PanelNC()
        Me.NcPanel44 = New GALVITRO2.PanelNC()
        Me.NcPanel45 = New GALVITRO2.PanelNC()
        Me.NcPanel46 = New GALVITRO2.PanelNC()
        Me.NcPanel47 = New GALVITRO2.PanelNC()
        Me.NcPanel48 = New GALVITRO2.PanelNC()
        Me.NcPanel49 = New GALVITRO2.PanelNC()
        Me.NcPanel50 = New GALVITRO2.PanelNC()
        Me.NcPanel51 = New GALVITRO2.PanelNC()
        Me.NcPanel52 = New GALVITRO2.PanelNC()
        Me.NcPanel53 = New GALVITRO2.PanelNC()
        Me.NcPanel54 = New GALVITRO2.PanelNC()
        Me.NcPanel55 = New GALVITRO2.PanelNC()
        Me.NcPanel56 = New GALVITRO2.PanelNC()
        Me.NcPanel57 = New GALVITRO2.PanelNC()
        Me.NcPanel58 = New GALVITRO2.PanelNC()
        Me.NcPanel59 = New GALVITRO2.PanelNC()
        Me.NcPanel60 = New GALVITRO2.PanelNC()
        Me.NcPanel61 = New GALVITRO2.PanelNC()
        Me.NcPanel62 = New GALVITRO2.PanelNC()
        Me.OrangeButton13 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton14 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton15 = New GALVITRO2.ButtonOrange()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.TabPage15 = New System.Windows.Forms.TabPage()
        Me.LabelTopPanel13 = New GALVITRO2.PanelLabelTop()
        Me.LabelTopPanel14 = New GALVITRO2.PanelLabelTop()
        Me.LabelTopPanel15 = New GALVITRO2.PanelLabelTop()
        Me.NcPanel63 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline11 = New GALVITRO2.HeadingUnderline()
        Me.NcPanel64 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline12 = New GALVITRO2.HeadingUnderline()
        Me.NcPanel65 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline13 = New GALVITRO2.HeadingUnderline()
        Me.NcPanel66 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline14 = New GALVITRO2.HeadingUnderline()
        Me.NcPanel67 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline15 = New GALVITRO2.HeadingUnderline()
        Me.NcPanel68 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline16 = New GALVITRO2.HeadingUnderline()
        Me.NcPanel69 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline17 = New GALVITRO2.HeadingUnderline()
        Me.NcPanel70 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline18 = New GALVITRO2.HeadingUnderline()
        Me.OrangeButton16 = New GALVITRO2.ButtonOrange()
        Me.TabPage16 = New System.Windows.Forms.TabPage()
        Me.LabelTopPanel16 = New GALVITRO2.PanelLabelTop()
        Me.NcLabel127 = New GALVITRO2.LabelNC()
        Me.NcPanel71 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline19 = New GALVITRO2.HeadingUnderline()
        Me.NcLabel128 = New GALVITRO2.LabelNC()
        Me.NcLabel129 = New GALVITRO2.LabelNC()
        Me.HeadingUnderline20 = New GALVITRO2.HeadingUnderline()
        Me.SpinBoxNc5 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc6 = New GALVITRO2.SpinBoxNC()
        Me.NcLabel130 = New GALVITRO2.LabelNC()
        Me.HeadingUnderline21 = New GALVITRO2.HeadingUnderline()
        Me.NcLabel131 = New GALVITRO2.LabelNC()
        Me.NcLabel132 = New GALVITRO2.LabelNC()
        Me.HeadingUnderline22 = New GALVITRO2.HeadingUnderline()
        Me.NcCheckBox70 = New GALVITRO2.CheckBoxNC()
        Me.NcPanel72 = New GALVITRO2.PanelNC()
        Me.SplitButton115 = New GALVITRO2.SplitButton()
        Me.SpinBoxNc7 = New GALVITRO2.SpinBoxNC()
        Me.NcLabel133 = New GALVITRO2.LabelNC()
        Me.SplitButton116 = New GALVITRO2.SplitButton()
        Me.NcCheckBox71 = New GALVITRO2.CheckBoxNC()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenuStrip()
        Me.MenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinBoxNc8 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc9 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc10 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc11 = New GALVITRO2.SpinBoxNC()
        Me.ContextMenu2 = New System.Windows.Forms.ContextMenuStrip()
        Me.MenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem19 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem21 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem22 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinBoxNc12 = New GALVITRO2.SpinBoxNC()
        Me.NcLabel134 = New GALVITRO2.LabelNC()
        Me.NcPanel74 = New GALVITRO2.PanelNC()
        Me.SpinBoxNc13 = New GALVITRO2.SpinBoxNC()
        Me.HeadingUnderline23 = New GALVITRO2.HeadingUnderline()
        Me.NcLabel135 = New GALVITRO2.LabelNC()
        Me.NcPanel75 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline24 = New GALVITRO2.HeadingUnderline()
        Me.NcTabControl1 = New GALVITRO2.TabControlNC()
        Me.TabPage18 = New System.Windows.Forms.TabPage()
        Me.NcPanel76 = New GALVITRO2.PanelNC()
        Me.NcPanel77 = New GALVITRO2.PanelNC()
        Me.TabPage19 = New System.Windows.Forms.TabPage()
        Me.NcRadioButton1 = New GALVITRO2.RadioButtonNC()
        Me.NcRadioButton2 = New GALVITRO2.RadioButtonNC()
        Me.NcRadioButton3 = New GALVITRO2.RadioButtonNC()
        Me.NcRadioButton4 = New GALVITRO2.RadioButtonNC()
        Me.NcRadioButton5 = New GALVITRO2.RadioButtonNC()
        Me.NcRadioButton6 = New GALVITRO2.RadioButtonNC()
        Me.NcRadioButton7 = New GALVITRO2.RadioButtonNC()
        Me.NcRadioButton8 = New GALVITRO2.RadioButtonNC()
        Me.NcRadioButton9 = New GALVITRO2.RadioButtonNC()
        Me.NcRadioButton10 = New GALVITRO2.RadioButtonNC()
        Me.NcRadioButton11 = New GALVITRO2.RadioButtonNC()
        Me.NcRadioButton12 = New GALVITRO2.RadioButtonNC()
        Me.NcRadioButton13 = New GALVITRO2.RadioButtonNC()
        Me.NcRadioButton14 = New GALVITRO2.RadioButtonNC()
        Me.NcRadioButton15 = New GALVITRO2.RadioButtonNC()
        Me.NcRadioButton16 = New GALVITRO2.RadioButtonNC()
        Me.NcRadioButton17 = New GALVITRO2.RadioButtonNC()
        Me.NcRadioButton18 = New GALVITRO2.RadioButtonNC()
        Me.NcRadioButton19 = New GALVITRO2.RadioButtonNC()
        Me.NcRadioButton20 = New GALVITRO2.RadioButtonNC()
        Me.NcRadioButton21 = New GALVITRO2.RadioButtonNC()
        Me.NcPanel78 = New GALVITRO2.PanelNC()
        Me.SpinBoxNc14 = New GALVITRO2.SpinBoxNC()
        Me.NcButton70 = New GALVITRO2.ButtonNC()
        Me.NcPanel79 = New GALVITRO2.PanelNC()
        Me.NcTabControl2 = New GALVITRO2.TabControlNC()
        Me.TabPage20 = New System.Windows.Forms.TabPage()
        Me.NcPanel80 = New GALVITRO2.PanelNC()
        Me.TabPage21 = New System.Windows.Forms.TabPage()
        Me.TabPage22 = New System.Windows.Forms.TabPage()
        Me.NcPanel81 = New GALVITRO2.PanelNC()
        Me.NcPanel82 = New GALVITRO2.PanelNC()
        Me.TabPage23 = New System.Windows.Forms.TabPage()
        Me.NcPanel83 = New GALVITRO2.PanelNC()
        Me.NcPanel84 = New GALVITRO2.PanelNC()
        Me.NcPanel85 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline25 = New GALVITRO2.HeadingUnderline()
        Me.NcPanel86 = New GALVITRO2.PanelNC()
        Me.NcTextBox1 = New GALVITRO2.TextBoxNC()
        Me.NcLabel136 = New GALVITRO2.LabelNC()
        Me.NcTextBox2 = New GALVITRO2.TextBoxNC()
        Me.NcLabel137 = New GALVITRO2.LabelNC()
        Me.NcTextBox3 = New GALVITRO2.TextBoxNC()
        Me.NcLabel138 = New GALVITRO2.LabelNC()
        Me.NcTextBox4 = New GALVITRO2.TextBoxNC()
        Me.SplitButton117 = New GALVITRO2.SplitButton()
        Me.NcButton71 = New GALVITRO2.ButtonNC()
        Me.NcLabel139 = New GALVITRO2.LabelNC()
        Me.NcLabel140 = New GALVITRO2.LabelNC()
        Me.NcLabel141 = New GALVITRO2.LabelNC()
        Me.NcLabel142 = New GALVITRO2.LabelNC()
        Me.NcLabel143 = New GALVITRO2.LabelNC()
        Me.NcLabel144 = New GALVITRO2.LabelNC()
        Me.NcLabel145 = New GALVITRO2.LabelNC()
        Me.NcButton72 = New GALVITRO2.ButtonNC()
        Me.NcPanel88 = New GALVITRO2.PanelNC()
        Me.NcButton73 = New GALVITRO2.ButtonNC()
        Me.NcTextBox5 = New GALVITRO2.TextBoxNC()
        Me.NcTextBox6 = New GALVITRO2.TextBoxNC()
        Me.NcTextBox7 = New GALVITRO2.TextBoxNC()
        Me.SpinBoxNc15 = New GALVITRO2.SpinBoxNC()
        Me.NcLabel146 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc16 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc17 = New GALVITRO2.SpinBoxNC()
        Me.NcLabel147 = New GALVITRO2.LabelNC()
        Me.NcButton74 = New GALVITRO2.ButtonNC()
        Me.NcPanel89 = New GALVITRO2.PanelNC()
        Me.NcLabel148 = New GALVITRO2.LabelNC()
        Me.NcLabel149 = New GALVITRO2.LabelNC()
        Me.NcTextBox8 = New GALVITRO2.TextBoxNC()
        Me.NcLabel150 = New GALVITRO2.LabelNC()
        Me.NcTextBox9 = New GALVITRO2.TextBoxNC()
        Me.NcLabel151 = New GALVITRO2.LabelNC()
        Me.NcLabel152 = New GALVITRO2.LabelNC()
        Me.NcLabel153 = New GALVITRO2.LabelNC()
        Me.NcLabel154 = New GALVITRO2.LabelNC()
        Me.NcButton75 = New GALVITRO2.ButtonNC()
        Me.NcTextBox10 = New GALVITRO2.TextBoxNC()
        Me.NcButton76 = New GALVITRO2.ButtonNC()
        Me.NcButton77 = New GALVITRO2.ButtonNC()
        Me.TabPage25 = New System.Windows.Forms.TabPage()
        Me.NcPanel90 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline27 = New GALVITRO2.HeadingUnderline()
        Me.NcButton78 = New GALVITRO2.ButtonNC()
        Me.NcCheckBox72 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox73 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox74 = New GALVITRO2.CheckBoxNC()
        Me.NcPanel91 = New GALVITRO2.PanelNC()
        Me.NcLabel155 = New GALVITRO2.LabelNC()
        Me.NcLabel156 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc18 = New GALVITRO2.SpinBoxNC()
        Me.HeadingUnderline28 = New GALVITRO2.HeadingUnderline()
        Me.NcLabel157 = New GALVITRO2.LabelNC()
        Me.NcComboBox22 = New GALVITRO2.ComboBoxNC()
        Me.NcLabel158 = New GALVITRO2.LabelNC()
        Me.NcComboBox23 = New GALVITRO2.ComboBoxNC()
        Me.NcPanel93 = New GALVITRO2.PanelNC()
        Me.NcCheckBox75 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox76 = New GALVITRO2.CheckBoxNC()
        Me.HeadingUnderline29 = New GALVITRO2.HeadingUnderline()
        Me.NcPanel94 = New GALVITRO2.PanelNC()
        Me.NcLabel159 = New GALVITRO2.LabelNC()
        Me.HeadingUnderline30 = New GALVITRO2.HeadingUnderline()
        Me.NcPanel95 = New GALVITRO2.PanelNC()
        Me.NcLabel160 = New GALVITRO2.LabelNC()
        Me.NcComboBox24 = New GALVITRO2.ComboBoxNC()
        Me.NcLabel161 = New GALVITRO2.LabelNC()
        Me.NcComboBox25 = New GALVITRO2.ComboBoxNC()
        Me.NcButton79 = New GALVITRO2.ButtonNC()
        Me.NcButton80 = New GALVITRO2.ButtonNC()
        Me.HeadingUnderline31 = New GALVITRO2.HeadingUnderline()
        Me.SpinBoxNc19 = New GALVITRO2.SpinBoxNC()
        Me.NcButton81 = New GALVITRO2.ButtonNC()
        Me.NcButton82 = New GALVITRO2.ButtonNC()
        Me.SpinBoxNc20 = New GALVITRO2.SpinBoxNC()
        Me.NcCheckBox77 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox78 = New GALVITRO2.CheckBoxNC()
        Me.SpinBoxNc21 = New GALVITRO2.SpinBoxNC()
        Me.NcLabel162 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc22 = New GALVITRO2.SpinBoxNC()
        Me.NcPanel96 = New GALVITRO2.PanelNC()
        Me.NcComboBox26 = New GALVITRO2.ComboBoxNC()
        Me.NcLabel163 = New GALVITRO2.LabelNC()
        Me.TabPage26 = New System.Windows.Forms.TabPage()
        Me.NcPanel97 = New GALVITRO2.PanelNC()
        Me.TabPage27 = New System.Windows.Forms.TabPage()
        Me.NcPanel98 = New GALVITRO2.PanelNC()
        Me.NcPanel99 = New GALVITRO2.PanelNC()
        Me.NcPanel100 = New GALVITRO2.PanelNC()
        Me.NcPanel101 = New GALVITRO2.PanelNC()
        Me.NcPanel102 = New GALVITRO2.PanelNC()
        Me.NcPanel103 = New GALVITRO2.PanelNC()
        Me.NcPanel105 = New GALVITRO2.PanelNC()
        Me.NcPanel106 = New GALVITRO2.PanelNC()
        Me.NcPanel107 = New GALVITRO2.PanelNC()
        Me.NcPanel108 = New GALVITRO2.PanelNC()
        Me.NcLabel164 = New GALVITRO2.LabelNC()
        Me.NcComboBox27 = New GALVITRO2.ComboBoxNC()
        Me.NcButton83 = New GALVITRO2.ButtonNC()
        Me.NcButton84 = New GALVITRO2.ButtonNC()
        Me.HeadingUnderline32 = New GALVITRO2.HeadingUnderline()
        Me.NcPanel109 = New GALVITRO2.PanelNC()
        Me.NcLabel165 = New GALVITRO2.LabelNC()
        Me.NcComboBox28 = New GALVITRO2.ComboBoxNC()
        Me.NcButton85 = New GALVITRO2.ButtonNC()
        Me.NcButton86 = New GALVITRO2.ButtonNC()
        Me.HeadingUnderline33 = New GALVITRO2.HeadingUnderline()
        Me.NcPanel110 = New GALVITRO2.PanelNC()
        Me.NcPanel111 = New GALVITRO2.PanelNC()
        Me.NcPanel112 = New GALVITRO2.PanelNC()
        Me.SpinBoxNc23 = New GALVITRO2.SpinBoxNC()
        Me.NcPanel113 = New GALVITRO2.PanelNC()
        Me.SpinBoxNc24 = New GALVITRO2.SpinBoxNC()
        Me.NcButton87 = New GALVITRO2.ButtonNC()
        Me.NcPanel115 = New GALVITRO2.PanelNC()
        Me.NcButton88 = New GALVITRO2.ButtonNC()
        Me.NcLabel166 = New GALVITRO2.LabelNC()
        Me.NcCheckBox79 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox80 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox81 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox82 = New GALVITRO2.CheckBoxNC()
        Me.HeadingUnderline34 = New GALVITRO2.HeadingUnderline()
        Me.NcPanel116 = New GALVITRO2.PanelNC()
        Me.NcPanel117 = New GALVITRO2.PanelNC()
        Me.SpinBoxNc25 = New GALVITRO2.SpinBoxNC()
        Me.NcLabel167 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc26 = New GALVITRO2.SpinBoxNC()
        Me.NcLabel168 = New GALVITRO2.LabelNC()
        Me.NcLabel169 = New GALVITRO2.LabelNC()
        Me.NcComboBox29 = New GALVITRO2.ComboBoxNC()
        Me.NcPanel118 = New GALVITRO2.PanelNC()
        Me.NcPanel119 = New GALVITRO2.PanelNC()
        Me.NcPanel120 = New GALVITRO2.PanelNC()
        Me.NcButton89 = New GALVITRO2.ButtonNC()
        Me.NcPanel121 = New GALVITRO2.PanelNC()
        Me.NcButton90 = New GALVITRO2.ButtonNC()
        Me.NcLabel170 = New GALVITRO2.LabelNC()
        Me.NcCheckBox83 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox84 = New GALVITRO2.CheckBoxNC()
        Me.HeadingUnderline36 = New GALVITRO2.HeadingUnderline()
        Me.NcPanel122 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline37 = New GALVITRO2.HeadingUnderline()
        Me.NcTextBox11 = New GALVITRO2.TextBoxNC()
        Me.NcTextBox12 = New GALVITRO2.TextBoxNC()
        Me.NcCheckBox85 = New GALVITRO2.CheckBoxNC()
        Me.NcRadioButton22 = New GALVITRO2.RadioButtonNC()
        Me.NcRadioButton23 = New GALVITRO2.RadioButtonNC()
        Me.NcRadioButton24 = New GALVITRO2.RadioButtonNC()
        Me.NcRadioButton25 = New GALVITRO2.RadioButtonNC()
        Me.SpinBoxNc27 = New GALVITRO2.SpinBoxNC()
        Me.NcLabel171 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc28 = New GALVITRO2.SpinBoxNC()
        Me.NcLabel172 = New GALVITRO2.LabelNC()
        Me.NcPanel123 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline38 = New GALVITRO2.HeadingUnderline()
        Me.NcPanel124 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline39 = New GALVITRO2.HeadingUnderline()
        Me.NcLabel173 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc29 = New GALVITRO2.SpinBoxNC()
        Me.NcLabel174 = New GALVITRO2.LabelNC()
        Me.NcLabel175 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc30 = New GALVITRO2.SpinBoxNC()
        Me.NcPanel125 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline40 = New GALVITRO2.HeadingUnderline()
        Me.SpinBoxNc31 = New GALVITRO2.SpinBoxNC()
        Me.NcLabel176 = New GALVITRO2.LabelNC()
        Me.NcComboBox30 = New GALVITRO2.ComboBoxNC()
        Me.NcLabel177 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc32 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc33 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc34 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc35 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc36 = New GALVITRO2.SpinBoxNC()
        Me.NcComboBox31 = New GALVITRO2.ComboBoxNC()
        Me.NcLabel178 = New GALVITRO2.LabelNC()
        Me.NcComboBox32 = New GALVITRO2.ComboBoxNC()
        Me.NcLabel179 = New GALVITRO2.LabelNC()
        Me.NcComboBox33 = New GALVITRO2.ComboBoxNC()
        Me.NcLabel180 = New GALVITRO2.LabelNC()
        Me.NcCheckBox86 = New GALVITRO2.CheckBoxNC()
        Me.NcPanel126 = New GALVITRO2.PanelNC()
        Me.NcCheckBox87 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox88 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox89 = New GALVITRO2.CheckBoxNC()
        Me.NcPanel127 = New GALVITRO2.PanelNC()
        Me.NcPanel128 = New GALVITRO2.PanelNC()
        Me.SpinBoxNc37 = New GALVITRO2.SpinBoxNC()
        Me.NcLabel181 = New GALVITRO2.LabelNC()
        Me.NcCheckBox90 = New GALVITRO2.CheckBoxNC()
        Me.NcComboBox34 = New GALVITRO2.ComboBoxNC()
        Me.NcLabel182 = New GALVITRO2.LabelNC()
        Me.NcComboBox35 = New GALVITRO2.ComboBoxNC()
        Me.NcLabel183 = New GALVITRO2.LabelNC()
        Me.NcLabel184 = New GALVITRO2.LabelNC()
        Me.NcLabel185 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc38 = New GALVITRO2.SpinBoxNC()
        Me.NcLabel186 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc39 = New GALVITRO2.SpinBoxNC()
        Me.NcComboBox36 = New GALVITRO2.ComboBoxNC()
        Me.NcLabel187 = New GALVITRO2.LabelNC()
        Me.NcComboBox37 = New GALVITRO2.ComboBoxNC()
        Me.NcTextBox13 = New GALVITRO2.TextBoxNC()
        Me.NcLabel188 = New GALVITRO2.LabelNC()
        Me.NcComboBox38 = New GALVITRO2.ComboBoxNC()
        Me.NcLabel189 = New GALVITRO2.LabelNC()
        Me.NcLabel190 = New GALVITRO2.LabelNC()
        Me.NcComboBox39 = New GALVITRO2.ComboBoxNC()
        Me.NcCheckBox91 = New GALVITRO2.CheckBoxNC()
        Me.NcLabel191 = New GALVITRO2.LabelNC()
        Me.NcPanel130 = New GALVITRO2.PanelNC()
        Me.NcCheckBox92 = New GALVITRO2.CheckBoxNC()
        Me.NcPanel131 = New GALVITRO2.PanelNC()
        Me.NcButton91 = New GALVITRO2.ButtonNC()
        Me.NcComboBox40 = New GALVITRO2.ComboBoxNC()
        Me.NcButton92 = New GALVITRO2.ButtonNC()
        Me.NcCheckBox93 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox94 = New GALVITRO2.CheckBoxNC()
        Me.NcPanel132 = New GALVITRO2.PanelNC()
        Me.SpinBoxNc40 = New GALVITRO2.SpinBoxNC()
        Me.NcCheckBox95 = New GALVITRO2.CheckBoxNC()
        Me.NcPanel133 = New GALVITRO2.PanelNC()
        Me.SpinBoxNc41 = New GALVITRO2.SpinBoxNC()
        Me.NcCheckBox96 = New GALVITRO2.CheckBoxNC()
        Me.NcPanel134 = New GALVITRO2.PanelNC()
        Me.SpinBoxNc42 = New GALVITRO2.SpinBoxNC()
        Me.NcCheckBox97 = New GALVITRO2.CheckBoxNC()
        Me.NcPanel135 = New GALVITRO2.PanelNC()
        Me.SpinBoxNc43 = New GALVITRO2.SpinBoxNC()
        Me.NcCheckBox98 = New GALVITRO2.CheckBoxNC()
        Me.NcLabel192 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc44 = New GALVITRO2.SpinBoxNC()
        Me.NcLabel193 = New GALVITRO2.LabelNC()
        Me.CheckedList1 = New System.Windows.Forms.CheckedListBox()
        Me.CheckedList2 = New System.Windows.Forms.CheckedListBox()
        Me.CheckedList3 = New System.Windows.Forms.CheckedListBox()
        Me.CheckedList4 = New System.Windows.Forms.CheckedListBox()
        Me.NcPanel136 = New GALVITRO2.PanelNC()
        Me.NcLabel194 = New GALVITRO2.LabelNC()
        Me.CheckedList5 = New System.Windows.Forms.CheckedListBox()
        Me.CheckedList6 = New System.Windows.Forms.CheckedListBox()
        Me.CheckedList7 = New System.Windows.Forms.CheckedListBox()
        Me.NcPanel137 = New GALVITRO2.PanelNC()
        Me.NcPanel138 = New GALVITRO2.PanelNC()
        Me.NcTextBox14 = New GALVITRO2.TextBoxNC()
        Me.NcCheckBox99 = New GALVITRO2.CheckBoxNC()
        Me.NcButton93 = New GALVITRO2.ButtonNC()
        Me.NcButton94 = New GALVITRO2.ButtonNC()
        Me.NcPanel139 = New GALVITRO2.PanelNC()
        Me.NcButton95 = New GALVITRO2.ButtonNC()
        Me.NcButton96 = New GALVITRO2.ButtonNC()
        Me.NcTextBox15 = New GALVITRO2.TextBoxNC()
        Me.NcCheckBox100 = New GALVITRO2.CheckBoxNC()
        Me.NcPanel140 = New GALVITRO2.PanelNC()
        Me.NcButton97 = New GALVITRO2.ButtonNC()
        Me.NcButton98 = New GALVITRO2.ButtonNC()
        Me.NcTextBox16 = New GALVITRO2.TextBoxNC()
        Me.NcCheckBox101 = New GALVITRO2.CheckBoxNC()
        Me.NcPanel141 = New GALVITRO2.PanelNC()
        Me.NcButton99 = New GALVITRO2.ButtonNC()
        Me.NcButton100 = New GALVITRO2.ButtonNC()
        Me.NcTextBox17 = New GALVITRO2.TextBoxNC()
        Me.NcCheckBox102 = New GALVITRO2.CheckBoxNC()
        Me.NcButton101 = New GALVITRO2.ButtonNC()
        Me.NcButton102 = New GALVITRO2.ButtonNC()
        Me.NcPanel142 = New GALVITRO2.PanelNC()
        Me.NcPanel143 = New GALVITRO2.PanelNC()
        Me.NcPanel145 = New GALVITRO2.PanelNC()
        Me.NcPanel146 = New GALVITRO2.PanelNC()
        Me.NcPanel147 = New GALVITRO2.PanelNC()
        Me.NcPanel148 = New GALVITRO2.PanelNC()
        Me.NcPanel149 = New GALVITRO2.PanelNC()
        Me.NcButton103 = New GALVITRO2.ButtonNC()
        Me.NcButton104 = New GALVITRO2.ButtonNC()
        Me.NcButton105 = New GALVITRO2.ButtonNC()
        Me.NcButton106 = New GALVITRO2.ButtonNC()
        Me.NcLabel195 = New GALVITRO2.LabelNC()
        Me.NcPanel150 = New GALVITRO2.PanelNC()
        Me.NcButton107 = New GALVITRO2.ButtonNC()
        Me.NcPanel151 = New GALVITRO2.PanelNC()
        Me.NcButton108 = New GALVITRO2.ButtonNC()
        Me.NcButton109 = New GALVITRO2.ButtonNC()
        Me.NcPanel153 = New GALVITRO2.PanelNC()
        Me.NcButton110 = New GALVITRO2.ButtonNC()
        Me.NcLabel196 = New GALVITRO2.LabelNC()
        Me.NcButton111 = New GALVITRO2.ButtonNC()
        Me.NcButton112 = New GALVITRO2.ButtonNC()
        Me.NcButton113 = New GALVITRO2.ButtonNC()
        Me.NcButton114 = New GALVITRO2.ButtonNC()
        Me.NcButton115 = New GALVITRO2.ButtonNC()
        Me.NcPanel154 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline41 = New GALVITRO2.HeadingUnderline()
        Me.NcButton116 = New GALVITRO2.ButtonNC()
        Me.NcCheckBox103 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox104 = New GALVITRO2.CheckBoxNC()
        Me.NcButton117 = New GALVITRO2.ButtonNC()
        Me.NcPanel155 = New GALVITRO2.PanelNC()
        Me.NcPanel156 = New GALVITRO2.PanelNC()
        Me.NcPanel157 = New GALVITRO2.PanelNC()
        Me.NcPanel158 = New GALVITRO2.PanelNC()
        Me.NcPanel159 = New GALVITRO2.PanelNC()
        Me.NcPanel160 = New GALVITRO2.PanelNC()
        Me.NcPanel161 = New GALVITRO2.PanelNC()
        Me.NcButton118 = New GALVITRO2.ButtonNC()
        Me.NcPanel162 = New GALVITRO2.PanelNC()
        Me.NcButton119 = New GALVITRO2.ButtonNC()
        Me.NcCheckBox105 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox106 = New GALVITRO2.CheckBoxNC()
        Me.NcButton120 = New GALVITRO2.ButtonNC()
        Me.NcButton121 = New GALVITRO2.ButtonNC()
        Me.NcListBox1 = New GALVITRO2.ListBoxNC()
        Me.NcLabel197 = New GALVITRO2.LabelNC()
        Me.NcLabel198 = New GALVITRO2.LabelNC()
        Me.NcButton122 = New GALVITRO2.ButtonNC()
        Me.NcButton123 = New GALVITRO2.ButtonNC()
        Me.NcListBox2 = New GALVITRO2.ListBoxNC()
        Me.NcLabel199 = New GALVITRO2.LabelNC()
        Me.SplitButton119 = New GALVITRO2.SplitButton()
        Me.SpinBoxNc45 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc46 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc47 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc48 = New GALVITRO2.SpinBoxNC()
        Me.NcCheckBox107 = New GALVITRO2.CheckBoxNC()
        Me.PlotTimer = New System.Windows.Forms.Timer()
        Me.NcPanel164 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline43 = New GALVITRO2.HeadingUnderline()
        Me.NcPanel165 = New GALVITRO2.PanelNC()
        Me.NcLabel200 = New GALVITRO2.LabelNC()
        Me.NcLabel201 = New GALVITRO2.LabelNC()
        Me.NcLabel202 = New GALVITRO2.LabelNC()
        Me.NcLabel203 = New GALVITRO2.LabelNC()
        Me.NcLabel204 = New GALVITRO2.LabelNC()
        Me.NcPanel166 = New GALVITRO2.PanelNC()
        Me.NcLabel205 = New GALVITRO2.LabelNC()
        Me.NcLabel206 = New GALVITRO2.LabelNC()
        Me.NcLabel207 = New GALVITRO2.LabelNC()
        Me.NcLabel208 = New GALVITRO2.LabelNC()
        Me.NcLabel209 = New GALVITRO2.LabelNC()
        Me.NcLabel210 = New GALVITRO2.LabelNC()
        Me.NcLabel211 = New GALVITRO2.LabelNC()
        Me.NcLabel212 = New GALVITRO2.LabelNC()
        Me.NcLabel213 = New GALVITRO2.LabelNC()
        Me.NcTabControl3 = New GALVITRO2.TabControlNC()
        Me.TabPage28 = New System.Windows.Forms.TabPage()
        Me.NcPanel167 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline44 = New GALVITRO2.HeadingUnderline()
        Me.TabPage29 = New System.Windows.Forms.TabPage()
        Me.NcLabel214 = New GALVITRO2.LabelNC()
        Me.NcLabel215 = New GALVITRO2.LabelNC()
        Me.NcLabel216 = New GALVITRO2.LabelNC()
        Me.NcLabel217 = New GALVITRO2.LabelNC()
        Me.NcLabel218 = New GALVITRO2.LabelNC()
        Me.TabPage30 = New System.Windows.Forms.TabPage()
        Me.NcLabel219 = New GALVITRO2.LabelNC()
        Me.NcButton124 = New GALVITRO2.ButtonNC()
        Me.NcButton125 = New GALVITRO2.ButtonNC()
        Me.NcLabel220 = New GALVITRO2.LabelNC()
        Me.NcButton126 = New GALVITRO2.ButtonNC()
        Me.NcButton127 = New GALVITRO2.ButtonNC()
        Me.NcPanel168 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline45 = New GALVITRO2.HeadingUnderline()
        Me.NcLabel221 = New GALVITRO2.LabelNC()
        Me.NcLabel222 = New GALVITRO2.LabelNC()
        Me.NcLabel223 = New GALVITRO2.LabelNC()
        Me.NcPanel169 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline46 = New GALVITRO2.HeadingUnderline()
        Me.NcLabel224 = New GALVITRO2.LabelNC()
        Me.NcLabel225 = New GALVITRO2.LabelNC()
        Me.NcButton128 = New GALVITRO2.ButtonNC()
        Me.NcComboBox41 = New GALVITRO2.ComboBoxNC()
        Me.NcPanel170 = New GALVITRO2.PanelNC()
        Me.NcLabel226 = New GALVITRO2.LabelNC()
        Me.NcComboBox42 = New GALVITRO2.ComboBoxNC()
        Me.NcComboBox43 = New GALVITRO2.ComboBoxNC()
        Me.NcLabel227 = New GALVITRO2.LabelNC()
        Me.NcLabel228 = New GALVITRO2.LabelNC()
        Me.NcPanel171 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline47 = New GALVITRO2.HeadingUnderline()
        Me.NcPanel172 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline48 = New GALVITRO2.HeadingUnderline()
        Me.NcLabel229 = New GALVITRO2.LabelNC()
        Me.NcComboBox44 = New GALVITRO2.ComboBoxNC()
        Me.NcLabel230 = New GALVITRO2.LabelNC()
        Me.NcComboBox45 = New GALVITRO2.ComboBoxNC()
        Me.NcComboBox46 = New GALVITRO2.ComboBoxNC()
        Me.NcLabel231 = New GALVITRO2.LabelNC()
        Me.NcLabel232 = New GALVITRO2.LabelNC()
        Me.NcLabel233 = New GALVITRO2.LabelNC()
        Me.NcLabel234 = New GALVITRO2.LabelNC()
        Me.NcPanel174 = New GALVITRO2.PanelNC()
        Me.NcButton129 = New GALVITRO2.ButtonNC()
        Me.HeadingUnderline49 = New GALVITRO2.HeadingUnderline()
        Me.NcLabel235 = New GALVITRO2.LabelNC()
        Me.HeadingLine2 = New GALVITRO2.HeadingLine()
        Me.NcPanel175 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline50 = New GALVITRO2.HeadingUnderline()
        Me.NcPanel176 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline51 = New GALVITRO2.HeadingUnderline()
        Me.NcPanel177 = New GALVITRO2.PanelNC()
        Me.NcButton130 = New GALVITRO2.ButtonNC()
        Me.NcButton131 = New GALVITRO2.ButtonNC()
        Me.NcLabel236 = New GALVITRO2.LabelNC()
        Me.NcButton132 = New GALVITRO2.ButtonNC()
        Me.NcButton133 = New GALVITRO2.ButtonNC()
        Me.NcListBox3 = New GALVITRO2.ListBoxNC()
        Me.NcButton134 = New GALVITRO2.ButtonNC()
        Me.NcButton135 = New GALVITRO2.ButtonNC()
        Me.NcButton136 = New GALVITRO2.ButtonNC()
        Me.NcPanel178 = New GALVITRO2.PanelNC()
        Me.NcButton137 = New GALVITRO2.ButtonNC()
        Me.NcButton138 = New GALVITRO2.ButtonNC()
        Me.NcListBox4 = New GALVITRO2.ListBoxNC()
        Me.NcLabel237 = New GALVITRO2.LabelNC()
        Me.HeadingLine3 = New GALVITRO2.HeadingLine()
        Me.NcButton139 = New GALVITRO2.ButtonNC()
        Me.NcButton140 = New GALVITRO2.ButtonNC()
        Me.NcLabel238 = New GALVITRO2.LabelNC()
        Me.NcComboBox47 = New GALVITRO2.ComboBoxNC()
        Me.NcComboBox48 = New GALVITRO2.ComboBoxNC()
        Me.NcComboBox49 = New GALVITRO2.ComboBoxNC()
        Me.NcComboBox50 = New GALVITRO2.ComboBoxNC()
        Me.NcComboBox51 = New GALVITRO2.ComboBoxNC()
        Me.NcComboBox52 = New GALVITRO2.ComboBoxNC()
        Me.NcComboBox53 = New GALVITRO2.ComboBoxNC()
        Me.NcComboBox54 = New GALVITRO2.ComboBoxNC()
        Me.NcComboBox55 = New GALVITRO2.ComboBoxNC()
        Me.NcComboBox56 = New GALVITRO2.ComboBoxNC()
        Me.NcComboBox57 = New GALVITRO2.ComboBoxNC()
        Me.NcComboBox58 = New GALVITRO2.ComboBoxNC()
        Me.NcComboBox59 = New GALVITRO2.ComboBoxNC()
        Me.NcComboBox60 = New GALVITRO2.ComboBoxNC()
        Me.NcComboBox61 = New GALVITRO2.ComboBoxNC()
        Me.NcComboBox62 = New GALVITRO2.ComboBoxNC()
        Me.NcButton141 = New GALVITRO2.ButtonNC()
        Me.NcLabel239 = New GALVITRO2.LabelNC()
        Me.NcLabel240 = New GALVITRO2.LabelNC()
        Me.NcLabel241 = New GALVITRO2.LabelNC()
        Me.NcLabel242 = New GALVITRO2.LabelNC()
        Me.NcLabel243 = New GALVITRO2.LabelNC()
        Me.HeadingUnderline53 = New GALVITRO2.HeadingUnderline()
        Me.NcCheckBox108 = New GALVITRO2.CheckBoxNC()
        Me.NcCheckBox109 = New GALVITRO2.CheckBoxNC()
        Me.NcLabel244 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc49 = New GALVITRO2.SpinBoxNC()
        Me.NcLabel245 = New GALVITRO2.LabelNC()
        Me.NcComboBox63 = New GALVITRO2.ComboBoxNC()
        Me.NcLabel246 = New GALVITRO2.LabelNC()
        Me.NcComboBox64 = New GALVITRO2.ComboBoxNC()
        Me.NcLabel247 = New GALVITRO2.LabelNC()
        Me.NcComboBox65 = New GALVITRO2.ComboBoxNC()
        Me.NcLabel248 = New GALVITRO2.LabelNC()
        Me.NcComboBox66 = New GALVITRO2.ComboBoxNC()
        Me.NcPanel179 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline54 = New GALVITRO2.HeadingUnderline()
        Me.NcButton142 = New GALVITRO2.ButtonNC()
        Me.NcPanel180 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline55 = New GALVITRO2.HeadingUnderline()
        Me.NcCheckBox110 = New GALVITRO2.CheckBoxNC()
        Me.NcPanel181 = New GALVITRO2.PanelNC()
        Me.SplitButton120 = New GALVITRO2.SplitButton()
        Me.NcPanel182 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline56 = New GALVITRO2.HeadingUnderline()
        Me.NcCheckBox111 = New GALVITRO2.CheckBoxNC()
        Me.NcPanel183 = New GALVITRO2.PanelNC()
        Me.NcLabel249 = New GALVITRO2.LabelNC()
        Me.NcCheckBox112 = New GALVITRO2.CheckBoxNC()
        Me.NcPanel184 = New GALVITRO2.PanelNC()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.BlueBorderPanel4 = New GALVITRO2.PanelBlueBorder()
        Me.NcPanel185 = New GALVITRO2.PanelNC()
        Me.PictureBoxNc1 = New GALVITRO2.PictureBoxNC()
        Me.NcPanel186 = New GALVITRO2.PanelNC()
        Me.NcCheckBox113 = New GALVITRO2.CheckBoxNC()
        Me.OrangeButton17 = New GALVITRO2.ButtonOrange()
        Me.CurvedPanel1 = New GALVITRO2.PanelCurvedNC()
        Me.NcButton143 = New GALVITRO2.ButtonNC()
        Me.NcPanel187 = New GALVITRO2.PanelNC()
        Me.LayoutTable1 = New System.Windows.Forms.TableLayoutPanel()
        Me.BlueBorderPanel5 = New GALVITRO2.PanelBlueBorder()
        Me.NcPanel188 = New GALVITRO2.PanelNC()
        Me.Worker1 = New System.ComponentModel.BackgroundWorker()
        Me.NcButton144 = New GALVITRO2.ButtonNC()
        Me.NcLabel250 = New GALVITRO2.LabelNC()
        Me.NcComboBox67 = New GALVITRO2.ComboBoxNC()
        Me.NcPanel189 = New GALVITRO2.PanelNC()
        Me.NotesTextBox = New System.Windows.Forms.RichTextBox()
        Me.NcPanel190 = New GALVITRO2.PanelNC()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MenuItem23 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem24 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem25 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem26 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem27 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem28 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NcPanel191 = New GALVITRO2.PanelNC()
        Me.MenuItem29 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrangeButton18 = New GALVITRO2.ButtonOrange()
        Me.HeadingLine4 = New GALVITRO2.HeadingLine()
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.HeadingUnderline57 = New GALVITRO2.HeadingUnderline()
        Me.HeadingLine5 = New GALVITRO2.HeadingLine()
        Me.HeadingLine6 = New GALVITRO2.HeadingLine()
        Me.HeadingLine7 = New GALVITRO2.HeadingLine()
        Me.HeadingLine8 = New GALVITRO2.HeadingLine()
        Me.FormBackPanel2 = New GALVITRO2.PanelFormBack()
        Me.MainSplitContainer = New System.Windows.Forms.SplitContainer()
        Me.ChartSplitContainer = New System.Windows.Forms.SplitContainer()
        Me.ChartBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.OptionsPanel = New GALVITRO2.PanelNC()
        Me.PlotBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.PlotPanel = New GALVITRO2.PanelNC()
        Me.PlotButton = New GALVITRO2.ButtonNC()
        Me.ResetButton = New GALVITRO2.ButtonNC()
        Me.PointButton = New GALVITRO2.ButtonOrange()
        Me.LineButton = New GALVITRO2.ButtonOrange()
        Me.BarButton = New GALVITRO2.ButtonOrange()
        Me.ColorButton = New GALVITRO2.ButtonOrange()
        Me.FontButton = New GALVITRO2.ButtonOrange()
        Me.TitleButton = New GALVITRO2.ButtonOrange()
        Me.LegendButton = New GALVITRO2.ButtonOrange()
        Me.GridButton = New GALVITRO2.ButtonOrange()
        Me.ExportButton = New GALVITRO2.ButtonOrange()
        Me.ImportButton = New GALVITRO2.ButtonOrange()
        Me.OptionsTabs = New System.Windows.Forms.TabControl()
        Me.DataTab = New System.Windows.Forms.TabPage()
        Me.DataHeaderPanel = New GALVITRO2.PanelLabelTop()
        Me.StyleTab = New System.Windows.Forms.TabPage()
        Me.StyleHeaderPanel = New GALVITRO2.PanelLabelTop()
        Me.AxesTab = New System.Windows.Forms.TabPage()
        Me.AxesHeaderPanel = New GALVITRO2.PanelLabelTop()
        Me.LabelsTab = New System.Windows.Forms.TabPage()
        Me.LabelsHeaderPanel = New GALVITRO2.PanelLabelTop()
        Me.SeriesTab = New System.Windows.Forms.TabPage()
        Me.SeriesHeaderPanel = New GALVITRO2.PanelLabelTop()
        Me.GridTab = New System.Windows.Forms.TabPage()
        Me.GridHeaderPanel = New GALVITRO2.PanelLabelTop()
        Me.LegendTab = New System.Windows.Forms.TabPage()
        Me.LegendHeaderPanel = New GALVITRO2.PanelLabelTop()
        Me.OutputTab = New System.Windows.Forms.TabPage()
        Me.OutputHeaderPanel = New GALVITRO2.PanelLabelTop()
        Me.HelpTab = New System.Windows.Forms.TabPage()
        Me.HelpHeaderPanel = New GALVITRO2.PanelLabelTop()
        Me.ContentPanel = New GALVITRO2.PanelNC()
        Me.SidePanel = New GALVITRO2.PanelNC()
        Me.HintToolTip = New System.Windows.Forms.ToolTip()
        Me.FooterPanel = New GALVITRO2.PanelNC()
        Me.TitleLabel = New GALVITRO2.LabelNC()
        Me.XAxisLabel = New GALVITRO2.LabelNC()
        Me.YAxisLabel = New GALVITRO2.LabelNC()
        Me.ScaleLabel = New GALVITRO2.LabelNC()
        Me.ShowGridCheck = New GALVITRO2.CheckBoxNC()
        Me.ShowLegendCheck = New GALVITRO2.CheckBoxNC()
        Me.ShowLabelsCheck = New GALVITRO2.CheckBoxNC()
        Me.LogScaleCheck = New GALVITRO2.CheckBoxNC()
        Me.ShowTrendCheck = New GALVITRO2.CheckBoxNC()
        Me.ShowMarkersCheck = New GALVITRO2.CheckBoxNC()
        Me.ShowAxisCheck = New GALVITRO2.CheckBoxNC()
        Me.ShowTitleCheck = New GALVITRO2.CheckBoxNC()
        Me.ShowErrorBarsCheck = New GALVITRO2.CheckBoxNC()
        Me.ShowRegressionCheck = New GALVITRO2.CheckBoxNC()
        Me.HeaderPanel = New GALVITRO2.PanelBlueTop()
        Me.SubtitleLabel = New GALVITRO2.LabelNC()
        Me.Label2 = New GALVITRO2.LabelNC()
        Me.HeadingDivider = New GALVITRO2.HeadingLine()
        Me.TitleUnderline = New GALVITRO2.HeadingUnderline()
        Me.SubtitleUnderline = New GALVITRO2.HeadingUnderline()
        Me.XAxisCaption = New GALVITRO2.LabelNC()
        Me.YAxisCaption = New GALVITRO2.LabelNC()
        Me.XColumnCombo = New GALVITRO2.ComboBoxNC()
        Me.YColumnCombo = New GALVITRO2.ComboBoxNC()
        Me.SeriesLabel = New GALVITRO2.LabelNC()
        Me.SeriesPanel = New GALVITRO2.PanelNC()
        Me.UseColorCheck = New GALVITRO2.CheckBoxNC()
        Me.UseSymbolCheck = New GALVITRO2.CheckBoxNC()
        Me.ColorCombo = New GALVITRO2.ComboBoxNC()
        Me.AddSeriesButton = New GALVITRO2.ButtonNC()
        Me.SeriesListPanel = New GALVITRO2.PanelNC()
        Me.ShowLineCheck = New GALVITRO2.CheckBoxNC()
        Me.ShowPointsCheck = New GALVITRO2.CheckBoxNC()
        Me.SymbolCombo = New GALVITRO2.ComboBoxNC()
        Me.RemoveSeriesButton = New GALVITRO2.ButtonNC()
        Me.SizeCombo = New GALVITRO2.ComboBoxNC()
        Me.CheckBox110 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox210 = New GALVITRO2.CheckBoxNC()
        Me.Panel13 = New GALVITRO2.PanelNC()
        Me.CheckBox32 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox42 = New GALVITRO2.CheckBoxNC()
        Me.Button12 = New GALVITRO2.ButtonNC()
        Me.Button22 = New GALVITRO2.ButtonNC()
        Me.Button32 = New GALVITRO2.ButtonNC()
        Me.Button42 = New GALVITRO2.ButtonNC()
        Me.ComboBox12 = New GALVITRO2.ComboBoxNC()
        Me.Button52 = New GALVITRO2.ButtonNC()
        Me.ComboBox22 = New GALVITRO2.ComboBoxNC()
        Me.Button62 = New GALVITRO2.ButtonNC()
        Me.Button72 = New GALVITRO2.ButtonNC()
        Me.CheckBox52 = New GALVITRO2.CheckBoxNC()
        Me.Button8 = New GALVITRO2.ButtonNC()
        Me.CheckBox62 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox72 = New GALVITRO2.CheckBoxNC()
        Me.Label12 = New GALVITRO2.LabelNC()
        Me.Label22 = New GALVITRO2.LabelNC()
        Me.Label32 = New GALVITRO2.LabelNC()
        Me.Label42 = New GALVITRO2.LabelNC()
        Me.Label52 = New GALVITRO2.LabelNC()
        Me.Label62 = New GALVITRO2.LabelNC()
        Me.Label7 = New GALVITRO2.LabelNC()
        Me.Label8 = New GALVITRO2.LabelNC()
        Me.Label9 = New GALVITRO2.LabelNC()
        Me.Label10 = New GALVITRO2.LabelNC()
        Me.Label11 = New GALVITRO2.LabelNC()
        Me.Label122 = New GALVITRO2.LabelNC()
        Me.Label13 = New GALVITRO2.LabelNC()
        Me.Label14 = New GALVITRO2.LabelNC()
        Me.Label15 = New GALVITRO2.LabelNC()
        Me.Label16 = New GALVITRO2.LabelNC()
        Me.Label17 = New GALVITRO2.LabelNC()
        Me.Label18 = New GALVITRO2.LabelNC()
        Me.Label19 = New GALVITRO2.LabelNC()
        Me.Label20 = New GALVITRO2.LabelNC()
        Me.Label21 = New GALVITRO2.LabelNC()
        Me.Label222 = New GALVITRO2.LabelNC()
        Me.SplitButton118 = New GALVITRO2.SplitButton()
        Me.SplitButton210 = New GALVITRO2.SplitButton()
        Me.SplitButton310 = New GALVITRO2.SplitButton()
        Me.SplitButton45 = New GALVITRO2.SplitButton()
        Me.SplitButton510 = New GALVITRO2.SplitButton()
        Me.SplitButton610 = New GALVITRO2.SplitButton()
        Me.SplitButton711 = New GALVITRO2.SplitButton()
        Me.SplitButton810 = New GALVITRO2.SplitButton()
        Me.Label23 = New GALVITRO2.LabelNC()
        Me.Label24 = New GALVITRO2.LabelNC()
        Me.Label25 = New GALVITRO2.LabelNC()
        Me.Label26 = New GALVITRO2.LabelNC()
        Me.Label27 = New GALVITRO2.LabelNC()
        Me.Label28 = New GALVITRO2.LabelNC()
        Me.Label29 = New GALVITRO2.LabelNC()
        Me.Label30 = New GALVITRO2.LabelNC()
        Me.SplitButton94 = New GALVITRO2.SplitButton()
        Me.SplitButton104 = New GALVITRO2.SplitButton()
        Me.SplitButton1110 = New GALVITRO2.SplitButton()
        Me.SplitButton123 = New GALVITRO2.SplitButton()
        Me.SplitButton133 = New GALVITRO2.SplitButton()
        Me.SplitButton143 = New GALVITRO2.SplitButton()
        Me.SplitButton153 = New GALVITRO2.SplitButton()
        Me.SplitButton163 = New GALVITRO2.SplitButton()
        Me.Label31 = New GALVITRO2.LabelNC()
        Me.Label322 = New GALVITRO2.LabelNC()
        Me.Label33 = New GALVITRO2.LabelNC()
        Me.Label34 = New GALVITRO2.LabelNC()
        Me.Label35 = New GALVITRO2.LabelNC()
        Me.Label36 = New GALVITRO2.LabelNC()
        Me.Label37 = New GALVITRO2.LabelNC()
        Me.Label38 = New GALVITRO2.LabelNC()
        Me.SplitButton173 = New GALVITRO2.SplitButton()
        Me.SplitButton183 = New GALVITRO2.SplitButton()
        Me.SplitButton193 = New GALVITRO2.SplitButton()
        Me.SplitButton203 = New GALVITRO2.SplitButton()
        Me.SplitButton213 = New GALVITRO2.SplitButton()
        Me.SplitButton223 = New GALVITRO2.SplitButton()
        Me.SplitButton232 = New GALVITRO2.SplitButton()
        Me.SplitButton242 = New GALVITRO2.SplitButton()
        Me.Label39 = New GALVITRO2.LabelNC()
        Me.Label40 = New GALVITRO2.LabelNC()
        Me.Button1 = New GALVITRO2.ButtonNC()
        Me.Button2 = New GALVITRO2.ButtonNC()
        Me.CheckBox1 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox2 = New GALVITRO2.CheckBoxNC()
        Me.Button3 = New GALVITRO2.ButtonNC()
        Me.Button4 = New GALVITRO2.ButtonNC()
        Me.ComboBox1 = New GALVITRO2.ComboBoxNC()
        Me.CheckBox3 = New GALVITRO2.CheckBoxNC()
        Me.ComboBox2 = New GALVITRO2.ComboBoxNC()
        Me.ComboBox3 = New GALVITRO2.ComboBoxNC()
        Me.CheckBox4 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox5 = New GALVITRO2.CheckBoxNC()
        Me.ComboBox4 = New GALVITRO2.ComboBoxNC()
        Me.Button5 = New GALVITRO2.ButtonNC()
        Me.CheckBox6 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox7 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox8 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox9 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox10 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox11 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox12 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox13 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox14 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox15 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox16 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox17 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox18 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox19 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox20 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox21 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox22 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox23 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox24 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox25 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox26 = New GALVITRO2.CheckBoxNC()
        Me.SplitButton710 = New GALVITRO2.SplitButton()
        Me.Label1 = New GALVITRO2.LabelNC()
        Me.Label215 = New GALVITRO2.LabelNC()
        Me.Label3 = New GALVITRO2.LabelNC()
        Me.Label4 = New GALVITRO2.LabelNC()
        Me.Label5 = New GALVITRO2.LabelNC()
        Me.SplitButton122 = New GALVITRO2.SplitButton()
        Me.Label6 = New GALVITRO2.LabelNC()
        Me.SplitButton132 = New GALVITRO2.SplitButton()
        Me.SplitButton142 = New GALVITRO2.SplitButton()
        Me.SplitButton152 = New GALVITRO2.SplitButton()
        Me.SplitButton162 = New GALVITRO2.SplitButton()
        Me.SplitButton172 = New GALVITRO2.SplitButton()
        Me.SplitButton182 = New GALVITRO2.SplitButton()
        Me.SplitButton192 = New GALVITRO2.SplitButton()
        Me.SplitButton202 = New GALVITRO2.SplitButton()
        Me.SplitButton212 = New GALVITRO2.SplitButton()
        Me.SplitButton222 = New GALVITRO2.SplitButton()
        Me.Panel1 = New GALVITRO2.PanelNC()
        Me.Panel2 = New GALVITRO2.PanelNC()
        Me.Panel3 = New GALVITRO2.PanelNC()
        Me.Panel4 = New GALVITRO2.PanelNC()
        Me.Panel5 = New GALVITRO2.PanelNC()
        Me.Panel6 = New GALVITRO2.PanelNC()
        Me.Panel7 = New GALVITRO2.PanelNC()
        Me.Panel8 = New GALVITRO2.PanelNC()
        Me.Panel9 = New GALVITRO2.PanelNC()
        Me.Panel10 = New GALVITRO2.PanelNC()
        Me.Panel11 = New GALVITRO2.PanelNC()
        Me.CheckBox27 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox28 = New GALVITRO2.CheckBoxNC()
        Me.Panel12 = New GALVITRO2.PanelNC()
        Me.Button6 = New GALVITRO2.ButtonNC()
        Me.ComboBox5 = New GALVITRO2.ComboBoxNC()
        Me.Button7 = New GALVITRO2.ButtonNC()
        Me.ComboBox6 = New GALVITRO2.ComboBoxNC()
        Me.CheckBox29 = New GALVITRO2.CheckBoxNC()
        Me.LabelText01 = New GALVITRO2.LabelNC()
        Me.LabelText02 = New GALVITRO2.LabelNC()
        Me.LabelText03 = New GALVITRO2.LabelNC()
        Me.LabelText04 = New GALVITRO2.LabelNC()
        Me.LabelText05 = New GALVITRO2.LabelNC()
        Me.LabelText06 = New GALVITRO2.LabelNC()
        Me.SplitButtonAction01 = New GALVITRO2.SplitButton()
        Me.SplitButtonAction02 = New GALVITRO2.SplitButton()
        Me.SplitButtonAction03 = New GALVITRO2.SplitButton()
        Me.SplitButtonAction04 = New GALVITRO2.SplitButton()
        Me.SplitButtonAction05 = New GALVITRO2.SplitButton()
        Me.SplitButtonAction06 = New GALVITRO2.SplitButton()
        Me.SplitButtonAction07 = New GALVITRO2.SplitButton()
        Me.SplitButtonAction08 = New GALVITRO2.SplitButton()
        Me.LabelText07 = New GALVITRO2.LabelNC()
        Me.LabelText08 = New GALVITRO2.LabelNC()
        Me.LabelText09 = New GALVITRO2.LabelNC()
        Me.LabelText10 = New GALVITRO2.LabelNC()
        Me.LabelText11 = New GALVITRO2.LabelNC()
        Me.LabelText12 = New GALVITRO2.LabelNC()
        Me.LabelText13 = New GALVITRO2.LabelNC()
        Me.LabelText14 = New GALVITRO2.LabelNC()
        Me.SplitButtonAction09 = New GALVITRO2.SplitButton()
        Me.SplitButtonAction10 = New GALVITRO2.SplitButton()
        Me.SplitButtonAction11 = New GALVITRO2.SplitButton()
        Me.SplitButtonAction12 = New GALVITRO2.SplitButton()
        Me.SplitButtonAction13 = New GALVITRO2.SplitButton()
        Me.SplitButtonAction14 = New GALVITRO2.SplitButton()
        Me.SplitButtonAction15 = New GALVITRO2.SplitButton()
        Me.SplitButtonAction16 = New GALVITRO2.SplitButton()
        Me.LabelText15 = New GALVITRO2.LabelNC()
        Me.LabelText16 = New GALVITRO2.LabelNC()
        Me.LabelText17 = New GALVITRO2.LabelNC()
        Me.LabelText18 = New GALVITRO2.LabelNC()
        Me.LabelText19 = New GALVITRO2.LabelNC()
        Me.LabelText20 = New GALVITRO2.LabelNC()
        Me.LabelText21 = New GALVITRO2.LabelNC()
        Me.LabelText22 = New GALVITRO2.LabelNC()
        Me.SplitButtonAction17 = New GALVITRO2.SplitButton()
        Me.SplitButtonAction18 = New GALVITRO2.SplitButton()
        Me.SplitButtonAction19 = New GALVITRO2.SplitButton()
        Me.SplitButtonAction20 = New GALVITRO2.SplitButton()
        Me.SplitButtonAction21 = New GALVITRO2.SplitButton()
        Me.SplitButtonAction22 = New GALVITRO2.SplitButton()
        Me.SplitButtonAction23 = New GALVITRO2.SplitButton()
        Me.SplitButtonAction24 = New GALVITRO2.SplitButton()
        Me.LabelText23 = New GALVITRO2.LabelNC()
        Me.LabelText24 = New GALVITRO2.LabelNC()
        Me.LabelText25 = New GALVITRO2.LabelNC()
        Me.LabelText26 = New GALVITRO2.LabelNC()
        Me.LabelText27 = New GALVITRO2.LabelNC()
        Me.LabelText28 = New GALVITRO2.LabelNC()
        Me.LabelText29 = New GALVITRO2.LabelNC()
        Me.LabelText30 = New GALVITRO2.LabelNC()
        Me.SplitButtonAction25 = New GALVITRO2.SplitButton()
        Me.SplitButtonAction26 = New GALVITRO2.SplitButton()
        Me.SplitButtonAction27 = New GALVITRO2.SplitButton()
        Me.SplitButtonAction28 = New GALVITRO2.SplitButton()
        Me.SplitButtonAction29 = New GALVITRO2.SplitButton()
        Me.SplitButtonAction30 = New GALVITRO2.SplitButton()
        Me.SplitButtonAction31 = New GALVITRO2.SplitButton()
        Me.SplitButtonAction32 = New GALVITRO2.SplitButton()
        Me.LabelText31 = New GALVITRO2.LabelNC()
        Me.LabelText32 = New GALVITRO2.LabelNC()
        Me.LabelText33 = New GALVITRO2.LabelNC()
        Me.LabelText34 = New GALVITRO2.LabelNC()
        Me.LabelText35 = New GALVITRO2.LabelNC()
        Me.LabelText36 = New GALVITRO2.LabelNC()
        Me.LabelText37 = New GALVITRO2.LabelNC()
        Me.LabelText38 = New GALVITRO2.LabelNC()
        Me.SplitButtonAction33 = New GALVITRO2.SplitButton()
        Me.SplitButtonAction34 = New GALVITRO2.SplitButton()
        Me.SplitButtonAction35 = New GALVITRO2.SplitButton()
        Me.SplitButtonAction36 = New GALVITRO2.SplitButton()
        Me.SplitButtonAction37 = New GALVITRO2.SplitButton()
        Me.SplitButtonAction38 = New GALVITRO2.SplitButton()
        Me.SplitButtonAction39 = New GALVITRO2.SplitButton()
        Me.SplitButtonAction40 = New GALVITRO2.SplitButton()
        Me.LabelText39 = New GALVITRO2.LabelNC()
        Me.LabelText40 = New GALVITRO2.LabelNC()
        Me.LabelText41 = New GALVITRO2.LabelNC()
        Me.LoadMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnlineHelpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsPanel6 = New GALVITRO2.PanelNC()
        Me.SaveMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnlineHelpButton = New GALVITRO2.ButtonOrange()
        Me.TitleHeadingLine = New GALVITRO2.HeadingLine()
        Me.FrameRectangle = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.ShapeHost = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.TitleUnderline3 = New GALVITRO2.HeadingUnderline()
        Me.SectionHeadingOne = New GALVITRO2.HeadingLine()
        Me.SectionHeadingTwo = New GALVITRO2.HeadingLine()
        Me.SectionHeadingThree = New GALVITRO2.HeadingLine()
        Me.SectionHeadingFour = New GALVITRO2.HeadingLine()
        Me.XAxisLabel2 = New GALVITRO2.LabelNC()
        Me.YAxisLabel2 = New GALVITRO2.LabelNC()
        Me.ZoomLabel = New GALVITRO2.LabelNC()
        Me.MarkerLabel = New GALVITRO2.LabelNC()
        Me.SizeLabel = New GALVITRO2.LabelNC()
        Me.XMinSplit = New GALVITRO2.SplitButton()
        Me.XMaxSplit = New GALVITRO2.SplitButton()
        Me.YMinSplit = New GALVITRO2.SplitButton()
        Me.YMaxSplit = New GALVITRO2.SplitButton()
        Me.ColorSplit = New GALVITRO2.SplitButton()
        Me.ShapeSplit = New GALVITRO2.SplitButton()
        Me.FontSplit = New GALVITRO2.SplitButton()
        Me.LineSplit = New GALVITRO2.SplitButton()
        Me.LegendLabel = New GALVITRO2.LabelNC()
        Me.GroupLabel = New GALVITRO2.LabelNC()
        Me.FilterLabel = New GALVITRO2.LabelNC()
        Me.StatusLabel = New GALVITRO2.LabelNC()
        Me.PointSizeSplit = New GALVITRO2.SplitButton()
        Me.PointColorSplit = New GALVITRO2.SplitButton()
        Me.AxisScaleSplit = New GALVITRO2.SplitButton()
        Me.GridSplit = New GALVITRO2.SplitButton()
        Me.RangeLabel = New GALVITRO2.LabelNC()
        Me.MinLabel = New GALVITRO2.LabelNC()
        Me.MaxLabel = New GALVITRO2.LabelNC()
        Me.CountLabel = New GALVITRO2.LabelNC()
        Me.SaveSplit = New GALVITRO2.SplitButton()
        Me.ExportSplit = New GALVITRO2.SplitButton()
        Me.PrintSplit = New GALVITRO2.SplitButton()
        Me.ResetSplit = New GALVITRO2.SplitButton()
        Me.PlotTab = New System.Windows.Forms.TabPage()
        Me.RunButton = New GALVITRO2.ButtonOrange()
        Me.HeaderPanel2 = New GALVITRO2.PanelLabelTop()
        Me.OptionsTab = New System.Windows.Forms.TabPage()
        Me.FooterPanel2 = New GALVITRO2.PanelLabelTop()
        Me.ShowGridCheck2 = New GALVITRO2.CheckBoxNC()
        Me.ShowLegendCheck2 = New GALVITRO2.CheckBoxNC()
        Me.ShowTrendCheck2 = New GALVITRO2.CheckBoxNC()
        Me.ShowLabelsCheck2 = New GALVITRO2.CheckBoxNC()
        Me.ShowMeanCheck = New GALVITRO2.CheckBoxNC()
        Me.ShowRegressionCheck2 = New GALVITRO2.CheckBoxNC()
        Me.ShowResidualsCheck = New GALVITRO2.CheckBoxNC()
        Me.LogXCheck = New GALVITRO2.CheckBoxNC()
        Me.LogYCheck = New GALVITRO2.CheckBoxNC()
        Me.ShowOutliersCheck = New GALVITRO2.CheckBoxNC()
        Me.ShowConfidenceCheck = New GALVITRO2.CheckBoxNC()
        Me.ShowMarginalCheck = New GALVITRO2.CheckBoxNC()
        Me.ShowDiagonalCheck = New GALVITRO2.CheckBoxNC()
        Me.ShowFrameCheck = New GALVITRO2.CheckBoxNC()
        Me.AutoScaleCheck = New GALVITRO2.CheckBoxNC()
        Me.OptionsPanel2 = New GALVITRO2.PanelNC()
        Me.ColorPresetSplit = New GALVITRO2.SplitButton()
        Me.MarkerPresetSplit = New GALVITRO2.SplitButton()
        Me.FontPresetSplit = New GALVITRO2.SplitButton()
        Me.LinePresetSplit = New GALVITRO2.SplitButton()
        Me.AxisPresetSplit = New GALVITRO2.SplitButton()
        Me.GridPresetSplit = New GALVITRO2.SplitButton()
        Me.ZoomPresetSplit = New GALVITRO2.SplitButton()
        Me.SizePresetSplit = New GALVITRO2.SplitButton()
        Me.ShapePresetSplit = New GALVITRO2.SplitButton()
        Me.ThemePresetSplit = New GALVITRO2.SplitButton()
        Me.ZoomInButton = New GALVITRO2.ButtonNC()
        Me.ZoomOutButton = New GALVITRO2.ButtonNC()
        Me.ResetZoomButton = New GALVITRO2.ButtonNC()
        Me.PanLeftButton = New GALVITRO2.ButtonNC()
        Me.PanRightButton = New GALVITRO2.ButtonNC()
        Me.PanUpButton = New GALVITRO2.ButtonNC()
        Me.PanDownButton = New GALVITRO2.ButtonNC()
        Me.SelectAllButton = New GALVITRO2.ButtonNC()
        Me.ClearSelectionButton = New GALVITRO2.ButtonNC()
        Me.InvertSelectionButton = New GALVITRO2.ButtonNC()
        Me.ExportPngButton = New GALVITRO2.ButtonNC()
        Me.ExportSvgButton = New GALVITRO2.ButtonNC()
        Me.ExportCsvButton = New GALVITRO2.ButtonNC()
        Me.CopyImageButton = New GALVITRO2.ButtonNC()
        Me.PrintButton = New GALVITRO2.ButtonNC()
        Me.RefreshButton = New GALVITRO2.ButtonNC()
        Me.ApplyButton = New GALVITRO2.ButtonNC()
        Me.CancelButton = New GALVITRO2.ButtonNC()
        Me.CloseButton = New GALVITRO2.ButtonNC()
        Me.HeadingRule = New GALVITRO2.HeadingUnderline()
        Me.ActionButton01 = New GALVITRO2.ButtonNC()
        Me.ActionButton02 = New GALVITRO2.ButtonNC()
        Me.PlotPanel01 = New GALVITRO2.PanelNC()
        Me.PlotPanel02 = New GALVITRO2.PanelNC()
        Me.PlotPanel03 = New GALVITRO2.PanelNC()
        Me.CaptionLabel01 = New GALVITRO2.LabelNC()
        Me.CaptionLabel02 = New GALVITRO2.LabelNC()
        Me.Heading01 = New GALVITRO2.HeadingUnderline()
        Me.PlotPanel04 = New GALVITRO2.PanelNC()
        Me.Heading02 = New GALVITRO2.HeadingUnderline()
        Me.PlotPanel05 = New GALVITRO2.PanelNC()
        Me.Heading03 = New GALVITRO2.HeadingUnderline()
        Me.CaptionLabel03 = New GALVITRO2.LabelNC()
        Me.CaptionLabel04 = New GALVITRO2.LabelNC()
        Me.ActionButton03 = New GALVITRO2.ButtonNC()
        Me.ActionButton04 = New GALVITRO2.ButtonNC()
        Me.ActionButton05 = New GALVITRO2.ButtonNC()
        Me.ActionButton06 = New GALVITRO2.ButtonNC()
        Me.ActionButton07 = New GALVITRO2.ButtonNC()
        Me.ActionButton08 = New GALVITRO2.ButtonNC()
        Me.ActionButton09 = New GALVITRO2.ButtonNC()
        Me.ActionButton10 = New GALVITRO2.ButtonNC()
        Me.ActionButton11 = New GALVITRO2.ButtonNC()
        Me.PlotPanel06 = New GALVITRO2.PanelNC()
        Me.CaptionLabel05 = New GALVITRO2.LabelNC()
        Me.CaptionLabel06 = New GALVITRO2.LabelNC()
        Me.CaptionLabel07 = New GALVITRO2.LabelNC()
        Me.Heading04 = New GALVITRO2.HeadingUnderline()
        Me.PlotPanel07 = New GALVITRO2.PanelNC()
        Me.ActionButton12 = New GALVITRO2.ButtonNC()
        Me.ComboBox01 = New GALVITRO2.ComboBoxNC()
        Me.ActionButton13 = New GALVITRO2.ButtonNC()
        Me.PlotPanel08 = New GALVITRO2.PanelNC()
        Me.ActionButton14 = New GALVITRO2.ButtonNC()
        Me.ComboBox02 = New GALVITRO2.ComboBoxNC()
        Me.ActionButton15 = New GALVITRO2.ButtonNC()
        Me.PlotPanel09 = New GALVITRO2.PanelNC()
        Me.SplitButton01 = New GALVITRO2.SplitButton()
        Me.SplitButton02 = New GALVITRO2.SplitButton()
        Me.PlotPanel10 = New GALVITRO2.PanelNC()
        Me.ActionButton16 = New GALVITRO2.ButtonNC()
        Me.ComboBox03 = New GALVITRO2.ComboBoxNC()
        Me.ActionButton17 = New GALVITRO2.ButtonNC()
        Me.PlotPanel11 = New GALVITRO2.PanelNC()
        Me.ActionButton18 = New GALVITRO2.ButtonNC()
        Me.CaptionLabel08 = New GALVITRO2.LabelNC()
        Me.ComboBox04 = New GALVITRO2.ComboBoxNC()
        Me.ActionButton19 = New GALVITRO2.ButtonNC()
        Me.ActionButton20 = New GALVITRO2.ButtonNC()
        Me.ActionButton21 = New GALVITRO2.ButtonNC()
        Me.ActionButton22 = New GALVITRO2.ButtonNC()
        Me.ActionButton23 = New GALVITRO2.ButtonNC()
        Me.ActionButton24 = New GALVITRO2.ButtonNC()
        Me.ComboBox05 = New GALVITRO2.ComboBoxNC()
        Me.ActionButton25 = New GALVITRO2.ButtonNC()
        Me.ActionButton26 = New GALVITRO2.ButtonNC()
        Me.ComboBox06 = New GALVITRO2.ComboBoxNC()
        Me.ActionButton27 = New GALVITRO2.ButtonNC()
        Me.CheckBox01 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox02 = New GALVITRO2.CheckBoxNC()
        Me.ActionButton28 = New GALVITRO2.ButtonNC()
        Me.ComboBox07 = New GALVITRO2.ComboBoxNC()
        Me.ActionButton29 = New GALVITRO2.ButtonNC()
        Me.ActionButton30 = New GALVITRO2.ButtonNC()
        Me.ComboBox08 = New GALVITRO2.ComboBoxNC()
        Me.ActionButton31 = New GALVITRO2.ButtonNC()
        Me.CheckBox03 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox04 = New GALVITRO2.CheckBoxNC()
        Me.PlotPanel12 = New GALVITRO2.PanelNC()
        Me.Heading05 = New GALVITRO2.HeadingUnderline()
        Me.CaptionLabel09 = New GALVITRO2.LabelNC()
        Me.CaptionLabel10 = New GALVITRO2.LabelNC()
        Me.CaptionLabel11 = New GALVITRO2.LabelNC()
        Me.CaptionLabel12 = New GALVITRO2.LabelNC()
        Me.SpinBox01 = New GALVITRO2.SpinBoxNC()
        Me.SpinBox02 = New GALVITRO2.SpinBoxNC()
        Me.SpinBox03 = New GALVITRO2.SpinBoxNC()
        Me.SpinBox04 = New GALVITRO2.SpinBoxNC()
        Me.OrangeButton1 = New GALVITRO2.ButtonOrange()
        Me.PageTab1 = New System.Windows.Forms.TabPage()
        Me.TopLabelPanel1 = New GALVITRO2.PanelLabelTop()
        Me.BlueBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.NcPanel1 = New GALVITRO2.PanelNC()
        Me.UnderlinedHeading1 = New GALVITRO2.HeadingUnderline()
        Me.NcLabel19 = New GALVITRO2.LabelNC()
        Me.NcLabel22 = New GALVITRO2.LabelNC()
        Me.NcLabel35 = New GALVITRO2.LabelNC()
        Me.NcLabel44 = New GALVITRO2.LabelNC()
        Me.NcPanel22 = New GALVITRO2.PanelNC()
        Me.UnderlinedHeading2 = New GALVITRO2.HeadingUnderline()
        Me.NcLabel52 = New GALVITRO2.LabelNC()
        Me.NcPanel310 = New GALVITRO2.PanelNC()
        Me.NcPanel42 = New GALVITRO2.PanelNC()
        Me.NcPanel510 = New GALVITRO2.PanelNC()
        Me.NcPanel610 = New GALVITRO2.PanelNC()
        Me.NcPanel73 = New GALVITRO2.PanelNC()
        Me.NcPanel87 = New GALVITRO2.PanelNC()
        Me.NcPanel92 = New GALVITRO2.PanelNC()
        Me.NcPanel104 = New GALVITRO2.PanelNC()
        Me.NcPanel114 = New GALVITRO2.PanelNC()
        Me.NcPanel129 = New GALVITRO2.PanelNC()
        Me.NcPanel1310 = New GALVITRO2.PanelNC()
        Me.NcPanel144 = New GALVITRO2.PanelNC()
        Me.NcPanel152 = New GALVITRO2.PanelNC()
        Me.NcPanel163 = New GALVITRO2.PanelNC()
        Me.NcPanel173 = New GALVITRO2.PanelNC()
        Me.NcPanel1810 = New GALVITRO2.PanelNC()
        Me.NcPanel192 = New GALVITRO2.PanelNC()
        Me.NcPanel202 = New GALVITRO2.PanelNC()
        Me.NcPanel212 = New GALVITRO2.PanelNC()
        Me.NcPanel222 = New GALVITRO2.PanelNC()
        Me.NcPanel232 = New GALVITRO2.PanelNC()
        Me.NcPanel242 = New GALVITRO2.PanelNC()
        Me.NcPanel252 = New GALVITRO2.PanelNC()
        Me.NcPanel262 = New GALVITRO2.PanelNC()
        Me.NcPanel272 = New GALVITRO2.PanelNC()
        Me.NcPanel282 = New GALVITRO2.PanelNC()
        Me.NcPanel292 = New GALVITRO2.PanelNC()
        Me.OrangeButton22 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton32 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton42 = New GALVITRO2.ButtonOrange()
        Me.PageTab2 = New System.Windows.Forms.TabPage()
        Me.PageTab3 = New System.Windows.Forms.TabPage()
        Me.PageTab4 = New System.Windows.Forms.TabPage()
        Me.TopLabelPanel2 = New GALVITRO2.PanelLabelTop()
        Me.TopLabelPanel3 = New GALVITRO2.PanelLabelTop()
        Me.TopLabelPanel4 = New GALVITRO2.PanelLabelTop()
        Me.NcPanel302 = New GALVITRO2.PanelNC()
        Me.UnderlinedHeading3 = New GALVITRO2.HeadingUnderline()
        Me.NcPanel312 = New GALVITRO2.PanelNC()
        Me.UnderlinedHeading4 = New GALVITRO2.HeadingUnderline()
        Me.NcPanel322 = New GALVITRO2.PanelNC()
        Me.UnderlinedHeading5 = New GALVITRO2.HeadingUnderline()
        Me.NcPanel332 = New GALVITRO2.PanelNC()
        Me.UnderlinedHeading6 = New GALVITRO2.HeadingUnderline()
        Me.NcPanel342 = New GALVITRO2.PanelNC()
        Me.UnderlinedHeading7 = New GALVITRO2.HeadingUnderline()
        Me.NcPanel352 = New GALVITRO2.PanelNC()
        Me.UnderlinedHeading8 = New GALVITRO2.HeadingUnderline()
        Me.NcPanel362 = New GALVITRO2.PanelNC()
        Me.UnderlinedHeading9 = New GALVITRO2.HeadingUnderline()
        Me.NcPanel372 = New GALVITRO2.PanelNC()
        Me.UnderlinedHeading10 = New GALVITRO2.HeadingUnderline()
        Me.OrangeButton52 = New GALVITRO2.ButtonOrange()
        Me.PageTab5 = New System.Windows.Forms.TabPage()
        Me.TopLabelPanel5 = New GALVITRO2.PanelLabelTop()
        Me.NcLabel610 = New GALVITRO2.LabelNC()
        Me.NcPanel382 = New GALVITRO2.PanelNC()
        Me.UnderlinedHeading11 = New GALVITRO2.HeadingUnderline()
        Me.NcLabel78 = New GALVITRO2.LabelNC()
        Me.NcLabel84 = New GALVITRO2.LabelNC()
        Me.UnderlinedHeading12 = New GALVITRO2.HeadingUnderline()
        Me.NcSpinBox1 = New GALVITRO2.SpinBoxNC()
        Me.NcSpinBox2 = New GALVITRO2.SpinBoxNC()
        Me.NcLabel910 = New GALVITRO2.LabelNC()
        Me.UnderlinedHeading13 = New GALVITRO2.HeadingUnderline()
        Me.NcLabel103 = New GALVITRO2.LabelNC()
        Me.NcLabel1110 = New GALVITRO2.LabelNC()
        Me.UnderlinedHeading14 = New GALVITRO2.HeadingUnderline()
        Me.GridCheckBox = New GALVITRO2.CheckBoxNC()
        Me.GridPanel = New GALVITRO2.PanelNC()
        Me.ColorSplitButton = New GALVITRO2.SplitButton()
        Me.MarkerSizeSpinBox = New GALVITRO2.SpinBoxNC()
        Me.MarkerSizeLabel = New GALVITRO2.LabelNC()
        Me.MarkerSplitButton = New GALVITRO2.SplitButton()
        Me.TrendLineCheckBox = New GALVITRO2.CheckBoxNC()
        Me.TrendLinePanel = New GALVITRO2.PanelNC()
        Me.PointContextMenu = New System.Windows.Forms.ContextMenuStrip()
        Me.PointMenuItemFirst = New System.Windows.Forms.ToolStripMenuItem()
        Me.PointMenuItemSecond = New System.Windows.Forms.ToolStripMenuItem()
        Me.PointMenuItemThird = New System.Windows.Forms.ToolStripMenuItem()
        Me.PointMenuItemFourth = New System.Windows.Forms.ToolStripMenuItem()
        Me.PointMenuItemFifth = New System.Windows.Forms.ToolStripMenuItem()
        Me.PointMenuItemSixth = New System.Windows.Forms.ToolStripMenuItem()
        Me.PointMenuItemSeventh = New System.Windows.Forms.ToolStripMenuItem()
        Me.PointMenuItemEighth = New System.Windows.Forms.ToolStripMenuItem()
        Me.PointMenuItemNinth = New System.Windows.Forms.ToolStripMenuItem()
        Me.PointMenuItemTenth = New System.Windows.Forms.ToolStripMenuItem()
        Me.PointMenuItemEleventh = New System.Windows.Forms.ToolStripMenuItem()
        Me.XMinSpinBox = New GALVITRO2.SpinBoxNC()
        Me.XMaxSpinBox = New GALVITRO2.SpinBoxNC()
        Me.YMinSpinBox = New GALVITRO2.SpinBoxNC()
        Me.YMaxSpinBox = New GALVITRO2.SpinBoxNC()
        Me.AxisContextMenu = New System.Windows.Forms.ContextMenuStrip()
        Me.AxisMenuItemFirst = New System.Windows.Forms.ToolStripMenuItem()
        Me.AxisMenuItemSecond = New System.Windows.Forms.ToolStripMenuItem()
        Me.AxisMenuItemThird = New System.Windows.Forms.ToolStripMenuItem()
        Me.AxisMenuItemFourth = New System.Windows.Forms.ToolStripMenuItem()
        Me.AxisMenuItemFifth = New System.Windows.Forms.ToolStripMenuItem()
        Me.AxisMenuItemSixth = New System.Windows.Forms.ToolStripMenuItem()
        Me.AxisMenuItemSeventh = New System.Windows.Forms.ToolStripMenuItem()
        Me.AxisMenuItemEighth = New System.Windows.Forms.ToolStripMenuItem()
        Me.AxisMenuItemNinth = New System.Windows.Forms.ToolStripMenuItem()
        Me.AxisMenuItemTenth = New System.Windows.Forms.ToolStripMenuItem()
        Me.AxisMenuItemEleventh = New System.Windows.Forms.ToolStripMenuItem()
        Me.TickCountSpinBox = New GALVITRO2.SpinBoxNC()
        Me.TickCountLabel = New GALVITRO2.LabelNC()
        Me.TickPanel = New GALVITRO2.PanelNC()
        Me.TickSpacingSpinBox = New GALVITRO2.SpinBoxNC()
        Me.TickHeadingUnderline = New GALVITRO2.HeadingUnderline()
        Me.AxisLabel = New GALVITRO2.LabelNC()
        Me.AxisPanel = New GALVITRO2.PanelNC()
        Me.AxisHeadingUnderline = New GALVITRO2.HeadingUnderline()
        Me.OptionsTabControl = New GALVITRO2.TabControlNC()
        Me.PointsTabPage = New System.Windows.Forms.TabPage()
        Me.AxisTabPage = New System.Windows.Forms.TabPage()
        Me.PointsPanel = New GALVITRO2.PanelNC()
        Me.AxisOptionsPanel = New GALVITRO2.PanelNC()
        Me.GridTabPage = New System.Windows.Forms.TabPage()
        Me.GroupRadioFirst = New GALVITRO2.RadioButtonNC()
        Me.GroupRadioSecond = New GALVITRO2.RadioButtonNC()
        Me.GroupRadioThird = New GALVITRO2.RadioButtonNC()
        Me.GroupRadioFourth = New GALVITRO2.RadioButtonNC()
        Me.GroupRadioFifth = New GALVITRO2.RadioButtonNC()
        Me.GroupRadioSixth = New GALVITRO2.RadioButtonNC()
        Me.ShapeCircleRadio = New GALVITRO2.RadioButtonNC()
        Me.ShapeSquareRadio = New GALVITRO2.RadioButtonNC()
        Me.ShapeTriangleRadio = New GALVITRO2.RadioButtonNC()
        Me.ShapeDiamondRadio = New GALVITRO2.RadioButtonNC()
        Me.ColorRedRadio = New GALVITRO2.RadioButtonNC()
        Me.ColorBlueRadio = New GALVITRO2.RadioButtonNC()
        Me.ColorGreenRadio = New GALVITRO2.RadioButtonNC()
        Me.ColorBlackRadio = New GALVITRO2.RadioButtonNC()
        Me.SizeSmallRadio = New GALVITRO2.RadioButtonNC()
        Me.SizeMediumRadio = New GALVITRO2.RadioButtonNC()
        Me.SizeLargeRadio = New GALVITRO2.RadioButtonNC()
        Me.AxisLinearRadio = New GALVITRO2.RadioButtonNC()
        Me.AxisLogRadio = New GALVITRO2.RadioButtonNC()
        Me.GridOnRadio = New GALVITRO2.RadioButtonNC()
        Me.GridOffRadio = New GALVITRO2.RadioButtonNC()
        Me.OptionsPanel3 = New GALVITRO2.PanelNC()
        Me.MarkerSizeSpinBox2 = New GALVITRO2.SpinBoxNC()
        Me.ResetButton2 = New GALVITRO2.ButtonNC()
        Me.PreviewPanel = New GALVITRO2.PanelNC()
        Me.MainTabControl2 = New GALVITRO2.TabControlNC()
        Me.DataTab2 = New System.Windows.Forms.TabPage()
        Me.DataPanel = New GALVITRO2.PanelNC()
        Me.StyleTab2 = New System.Windows.Forms.TabPage()
        Me.AxesTab2 = New System.Windows.Forms.TabPage()
        Me.AxesPanel = New GALVITRO2.PanelNC()
        Me.AxisXPanel = New GALVITRO2.PanelNC()
        Me.RangeTab = New System.Windows.Forms.TabPage()
        Me.LabelsTab2 = New System.Windows.Forms.TabPage()
        Me.LabelsPanel = New GALVITRO2.PanelNC()
        Me.TitlesPanel = New GALVITRO2.PanelNC()
        Me.LegendPanel = New GALVITRO2.PanelNC()
        Me.LegendHeading = New GALVITRO2.HeadingUnderline()
        Me.GridPanel2 = New GALVITRO2.PanelNC()
        Me.TitleTextBox = New GALVITRO2.TextBoxNC()
        Me.TitleLabel2 = New GALVITRO2.LabelNC()
        Me.XTitleTextBox = New GALVITRO2.TextBoxNC()
        Me.XTitleLabel = New GALVITRO2.LabelNC()
        Me.YTitleTextBox = New GALVITRO2.TextBoxNC()
        Me.YTitleLabel = New GALVITRO2.LabelNC()
        Me.SubtitleTextBox = New GALVITRO2.TextBoxNC()
        Me.ExportSplitButton = New GALVITRO2.SplitButton()
        Me.ExportButton2 = New GALVITRO2.ButtonNC()
        Me.XMinLabel = New GALVITRO2.LabelNC()
        Me.XMaxLabel = New GALVITRO2.LabelNC()
        Me.YMinLabel = New GALVITRO2.LabelNC()
        Me.YMaxLabel = New GALVITRO2.LabelNC()
        Me.XStepLabel = New GALVITRO2.LabelNC()
        Me.YStepLabel = New GALVITRO2.LabelNC()
        Me.DataSourceLabel = New GALVITRO2.LabelNC()
        Me.DataSourcePanel = New GALVITRO2.PanelNC()
        Me.BrowseButton = New GALVITRO2.ButtonNC()
        Me.RangePanel = New GALVITRO2.PanelNC()
        Me.ApplyRangeButton = New GALVITRO2.ButtonNC()
        Me.XMinTextBox = New GALVITRO2.TextBoxNC()
        Me.XMaxTextBox = New GALVITRO2.TextBoxNC()
        Me.YMinTextBox = New GALVITRO2.TextBoxNC()
        Me.XStepSpinBox = New GALVITRO2.SpinBoxNC()
        Me.XStepSpinLabel = New GALVITRO2.LabelNC()
        Me.YStepSpinBox = New GALVITRO2.SpinBoxNC()
        Me.DecimalsSpinBox = New GALVITRO2.SpinBoxNC()
        Me.DecimalsLabel = New GALVITRO2.LabelNC()
        Me.ColorButton2 = New GALVITRO2.ButtonNC()
        Me.ColorPanel = New GALVITRO2.PanelNC()
        Me.ColorLabel = New GALVITRO2.LabelNC()
        Me.SizeLabel2 = New GALVITRO2.LabelNC()
        Me.SizeTextBox = New GALVITRO2.TextBoxNC()
        Me.SeriesLabel2 = New GALVITRO2.LabelNC()
        Me.SeriesTextBox = New GALVITRO2.TextBoxNC()
        Me.CommentLabel = New GALVITRO2.LabelNC()
        Me.NotesLabel = New GALVITRO2.LabelNC()
        Me.FooterLabel = New GALVITRO2.LabelNC()
        Me.SaveSplitButton = New GALVITRO2.SplitButton()
        Me.SaveHeading = New GALVITRO2.HeadingUnderline()
        Me.SaveLabel = New GALVITRO2.LabelNC()
        Me.PlotButton2 = New GALVITRO2.ButtonNC()
        Me.FileNameTextBox = New GALVITRO2.TextBoxNC()
        Me.CancelButton2 = New GALVITRO2.ButtonNC()
        Me.OkButton = New GALVITRO2.ButtonNC()
        Me.SummaryTab = New System.Windows.Forms.TabPage()
        Me.SummaryPanel = New GALVITRO2.PanelNC()
        Me.Heading1 = New GALVITRO2.HeadingUnderline()
        Me.ActionButton1 = New GALVITRO2.ButtonNC()
        Me.OptionCheckBox1 = New GALVITRO2.CheckBoxNC()
        Me.OptionCheckBox2 = New GALVITRO2.CheckBoxNC()
        Me.OptionCheckBox3 = New GALVITRO2.CheckBoxNC()
        Me.ContentPanel1 = New GALVITRO2.PanelNC()
        Me.TextLabel1 = New GALVITRO2.LabelNC()
        Me.TextLabel2 = New GALVITRO2.LabelNC()
        Me.NumberSpin1 = New GALVITRO2.SpinBoxNC()
        Me.Heading2 = New GALVITRO2.HeadingUnderline()
        Me.TextLabel3 = New GALVITRO2.LabelNC()
        Me.ChoiceCombo1 = New GALVITRO2.ComboBoxNC()
        Me.TextLabel4 = New GALVITRO2.LabelNC()
        Me.ChoiceCombo2 = New GALVITRO2.ComboBoxNC()
        Me.ContentPanel2 = New GALVITRO2.PanelNC()
        Me.ContentPanel3 = New GALVITRO2.PanelNC()
        Me.OptionCheckBox4 = New GALVITRO2.CheckBoxNC()
        Me.OptionCheckBox5 = New GALVITRO2.CheckBoxNC()
        Me.Heading3 = New GALVITRO2.HeadingUnderline()
        Me.ContentPanel4 = New GALVITRO2.PanelNC()
        Me.TextLabel5 = New GALVITRO2.LabelNC()
        Me.Heading4 = New GALVITRO2.HeadingUnderline()
        Me.ContentPanel5 = New GALVITRO2.PanelNC()
        Me.TextLabel6 = New GALVITRO2.LabelNC()
        Me.ChoiceCombo3 = New GALVITRO2.ComboBoxNC()
        Me.TextLabel7 = New GALVITRO2.LabelNC()
        Me.ChoiceCombo4 = New GALVITRO2.ComboBoxNC()
        Me.ActionButton2 = New GALVITRO2.ButtonNC()
        Me.ActionButton3 = New GALVITRO2.ButtonNC()
        Me.Heading5 = New GALVITRO2.HeadingUnderline()
        Me.NumberSpin2 = New GALVITRO2.SpinBoxNC()
        Me.ActionButton4 = New GALVITRO2.ButtonNC()
        Me.ActionButton5 = New GALVITRO2.ButtonNC()
        Me.NumberSpin3 = New GALVITRO2.SpinBoxNC()
        Me.OptionCheckBox6 = New GALVITRO2.CheckBoxNC()
        Me.OptionCheckBox7 = New GALVITRO2.CheckBoxNC()
        Me.NumberSpin4 = New GALVITRO2.SpinBoxNC()
        Me.TextLabel8 = New GALVITRO2.LabelNC()
        Me.NumberSpin5 = New GALVITRO2.SpinBoxNC()
        Me.ContentPanel6 = New GALVITRO2.PanelNC()
        Me.ChoiceCombo5 = New GALVITRO2.ComboBoxNC()
        Me.TextLabel9 = New GALVITRO2.LabelNC()
        Me.SettingsTab1 = New System.Windows.Forms.TabPage()
        Me.ContentPanel7 = New GALVITRO2.PanelNC()
        Me.SettingsTab2 = New System.Windows.Forms.TabPage()
        Me.ContentPanel8 = New GALVITRO2.PanelNC()
        Me.ContentPanel9 = New GALVITRO2.PanelNC()
        Me.ContentPanel10 = New GALVITRO2.PanelNC()
        Me.ContentPanel11 = New GALVITRO2.PanelNC()
        Me.ContentPanel12 = New GALVITRO2.PanelNC()
        Me.ContentPanel13 = New GALVITRO2.PanelNC()
        Me.ContentPanel14 = New GALVITRO2.PanelNC()
        Me.ContentPanel15 = New GALVITRO2.PanelNC()
        Me.ContentPanel16 = New GALVITRO2.PanelNC()
        Me.ContentPanel17 = New GALVITRO2.PanelNC()
        Me.ContentPanel18 = New GALVITRO2.PanelNC()
        Me.TextLabel10 = New GALVITRO2.LabelNC()
        Me.ChoiceCombo6 = New GALVITRO2.ComboBoxNC()
        Me.ActionButton6 = New GALVITRO2.ButtonNC()
        Me.ActionButton7 = New GALVITRO2.ButtonNC()
        Me.Heading6 = New GALVITRO2.HeadingUnderline()
        Me.ContentPanel19 = New GALVITRO2.PanelNC()
        Me.TextLabel11 = New GALVITRO2.LabelNC()
        Me.ChoiceCombo7 = New GALVITRO2.ComboBoxNC()
        Me.ActionButton8 = New GALVITRO2.ButtonNC()
        Me.ActionButton9 = New GALVITRO2.ButtonNC()
        Me.Heading7 = New GALVITRO2.HeadingUnderline()
        Me.ContentPanel20 = New GALVITRO2.PanelNC()
        Me.ContentPanel21 = New GALVITRO2.PanelNC()
        Me.ContentPanel22 = New GALVITRO2.PanelNC()
        Me.NumberSpin6 = New GALVITRO2.SpinBoxNC()
        Me.ContentPanel23 = New GALVITRO2.PanelNC()
        Me.NumberSpin7 = New GALVITRO2.SpinBoxNC()
        Me.ContentPanel24 = New GALVITRO2.PanelNC()
        Me.ActionButton102 = New GALVITRO2.ButtonNC()
        Me.ContentPanel25 = New GALVITRO2.PanelNC()
        Me.ActionButton112 = New GALVITRO2.ButtonNC()
        Me.TextLabel12 = New GALVITRO2.LabelNC()
        Me.OptionCheckBox8 = New GALVITRO2.CheckBoxNC()
        Me.OptionCheckBox9 = New GALVITRO2.CheckBoxNC()
        Me.OptionCheckBox10 = New GALVITRO2.CheckBoxNC()
        Me.OptionCheckBox11 = New GALVITRO2.CheckBoxNC()
        Me.SeriesHeading = New GALVITRO2.HeadingUnderline()
        Me.SeriesPanel2 = New GALVITRO2.PanelNC()
        Me.AxisPanel2 = New GALVITRO2.PanelNC()
        Me.XMinSpin = New GALVITRO2.SpinBoxNC()
        Me.XMinLabel2 = New GALVITRO2.LabelNC()
        Me.XMaxSpin = New GALVITRO2.SpinBoxNC()
        Me.XMaxLabel2 = New GALVITRO2.LabelNC()
        Me.XScaleLabel = New GALVITRO2.LabelNC()
        Me.XScaleCombo = New GALVITRO2.ComboBoxNC()
        Me.AxisHeading = New GALVITRO2.HeadingUnderline()
        Me.YAxisPanel = New GALVITRO2.PanelNC()
        Me.MarkerPanel = New GALVITRO2.PanelNC()
        Me.LegendPanel2 = New GALVITRO2.PanelNC()
        Me.ApplyButton2 = New GALVITRO2.ButtonNC()
        Me.ButtonPanel = New GALVITRO2.PanelNC()
        Me.CloseButton2 = New GALVITRO2.ButtonNC()
        Me.StatusLabel2 = New GALVITRO2.LabelNC()
        Me.ShowGridCheck3 = New GALVITRO2.CheckBoxNC()
        Me.ShowLegendCheck3 = New GALVITRO2.CheckBoxNC()
        Me.GridHeading = New GALVITRO2.HeadingUnderline()
        Me.GridPanel3 = New GALVITRO2.PanelNC()
        Me.LabelHeading = New GALVITRO2.HeadingUnderline()
        Me.TitleText = New GALVITRO2.TextBoxNC()
        Me.SubtitleText = New GALVITRO2.TextBoxNC()
        Me.ShowTitleCheck2 = New GALVITRO2.CheckBoxNC()
        Me.MarkerCircleOption = New GALVITRO2.RadioButtonNC()
        Me.MarkerSquareOption = New GALVITRO2.RadioButtonNC()
        Me.MarkerTriangleOption = New GALVITRO2.RadioButtonNC()
        Me.MarkerNoneOption = New GALVITRO2.RadioButtonNC()
        Me.MarkerSizeSpin = New GALVITRO2.SpinBoxNC()
        Me.MarkerSizeLabel2 = New GALVITRO2.LabelNC()
        Me.PointOpacitySpin = New GALVITRO2.SpinBoxNC()
        Me.PointOpacityLabel = New GALVITRO2.LabelNC()
        Me.RegressionPanel = New GALVITRO2.PanelNC()
        Me.RegressionHeading = New GALVITRO2.HeadingUnderline()
        Me.ConfidencePanel = New GALVITRO2.PanelNC()
        Me.ConfidenceHeading = New GALVITRO2.HeadingUnderline()
        Me.ConfidenceLevelLabel = New GALVITRO2.LabelNC()
        Me.ConfidenceLevelSpin = New GALVITRO2.SpinBoxNC()
        Me.LineWidthLabel = New GALVITRO2.LabelNC()
        Me.LineColorLabel = New GALVITRO2.LabelNC()
        Me.LineWidthSpin = New GALVITRO2.SpinBoxNC()
        Me.JitterPanel = New GALVITRO2.PanelNC()
        Me.JitterHeading = New GALVITRO2.HeadingUnderline()
        Me.JitterAmountSpin = New GALVITRO2.SpinBoxNC()
        Me.JitterAmountLabel = New GALVITRO2.LabelNC()
        Me.JitterModeCombo = New GALVITRO2.ComboBoxNC()
        Me.JitterModeLabel = New GALVITRO2.LabelNC()
        Me.XTickCountSpin = New GALVITRO2.SpinBoxNC()
        Me.YTickCountSpin = New GALVITRO2.SpinBoxNC()
        Me.FontSizeSpin = New GALVITRO2.SpinBoxNC()
        Me.MarginLeftSpin = New GALVITRO2.SpinBoxNC()
        Me.MarginTopSpin = New GALVITRO2.SpinBoxNC()
        Me.FontFamilyCombo = New GALVITRO2.ComboBoxNC()
        Me.FontFamilyLabel = New GALVITRO2.LabelNC()
        Me.ColorPaletteCombo = New GALVITRO2.ComboBoxNC()
        Me.ColorPaletteLabel = New GALVITRO2.LabelNC()
        Me.LineStyleCombo = New GALVITRO2.ComboBoxNC()
        Me.LineStyleLabel = New GALVITRO2.LabelNC()
        Me.ShowAxesCheck = New GALVITRO2.CheckBoxNC()
        Me.OptionsPanel4 = New GALVITRO2.PanelNC()
        Me.ShowDiagonalCheck2 = New GALVITRO2.CheckBoxNC()
        Me.LogScaleXCheck = New GALVITRO2.CheckBoxNC()
        Me.LogScaleYCheck = New GALVITRO2.CheckBoxNC()
        Me.ExportPanel = New GALVITRO2.PanelNC()
        Me.PreviewPanel2 = New GALVITRO2.PanelNC()
        Me.ExportDpiSpin = New GALVITRO2.SpinBoxNC()
        Me.ExportDpiLabel = New GALVITRO2.LabelNC()
        Me.TransparentBackgroundCheck = New GALVITRO2.CheckBoxNC()
        Me.ExportFormatCombo = New GALVITRO2.ComboBoxNC()
        Me.ExportFormatLabel = New GALVITRO2.LabelNC()
        Me.PaperSizeCombo = New GALVITRO2.ComboBoxNC()
        Me.PaperSizeLabel = New GALVITRO2.LabelNC()
        Me.OrientationLabel = New GALVITRO2.LabelNC()
        Me.MarginUnitLabel = New GALVITRO2.LabelNC()
        Me.MarginSpin = New GALVITRO2.SpinBoxNC()
        Me.MarginLabel = New GALVITRO2.LabelNC()
        Me.ScaleSpin = New GALVITRO2.SpinBoxNC()
        Me.ScaleUnitCombo = New GALVITRO2.ComboBoxNC()
        Me.ScaleUnitLabel = New GALVITRO2.LabelNC()
        Me.FooterPanel3 = New GALVITRO2.PanelNC()
        Me.ComboBox13 = New GALVITRO2.ComboBoxNC()
        Me.TextBox1 = New GALVITRO2.TextBoxNC()
        Me.Label110 = New GALVITRO2.LabelNC()
        Me.ComboBox23 = New GALVITRO2.ComboBoxNC()
        Me.Label210 = New GALVITRO2.LabelNC()
        Me.Label310 = New GALVITRO2.LabelNC()
        Me.ComboBox32 = New GALVITRO2.ComboBoxNC()
        Me.CheckBox111 = New GALVITRO2.CheckBoxNC()
        Me.Label43 = New GALVITRO2.LabelNC()
        Me.Panel14 = New GALVITRO2.PanelNC()
        Me.CheckBox211 = New GALVITRO2.CheckBoxNC()
        Me.Panel22 = New GALVITRO2.PanelNC()
        Me.Button13 = New GALVITRO2.ButtonNC()
        Me.ComboBox42 = New GALVITRO2.ComboBoxNC()
        Me.Button23 = New GALVITRO2.ButtonNC()
        Me.CheckBox33 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox43 = New GALVITRO2.CheckBoxNC()
        Me.Panel32 = New GALVITRO2.PanelNC()
        Me.SpinBox1 = New GALVITRO2.SpinBoxNC()
        Me.CheckBox53 = New GALVITRO2.CheckBoxNC()
        Me.Panel42 = New GALVITRO2.PanelNC()
        Me.SpinBox2 = New GALVITRO2.SpinBoxNC()
        Me.CheckBox63 = New GALVITRO2.CheckBoxNC()
        Me.Panel52 = New GALVITRO2.PanelNC()
        Me.SpinBox3 = New GALVITRO2.SpinBoxNC()
        Me.CheckBox73 = New GALVITRO2.CheckBoxNC()
        Me.Panel62 = New GALVITRO2.PanelNC()
        Me.SpinBox4 = New GALVITRO2.SpinBoxNC()
        Me.CheckBox82 = New GALVITRO2.CheckBoxNC()
        Me.Label53 = New GALVITRO2.LabelNC()
        Me.SpinBox5 = New GALVITRO2.SpinBoxNC()
        Me.Label63 = New GALVITRO2.LabelNC()
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox()
        Me.CheckedListBox2 = New System.Windows.Forms.CheckedListBox()
        Me.CheckedListBox3 = New System.Windows.Forms.CheckedListBox()
        Me.CheckedListBox4 = New System.Windows.Forms.CheckedListBox()
        Me.Panel72 = New GALVITRO2.PanelNC()
        Me.Label72 = New GALVITRO2.LabelNC()
        Me.CheckedListBox5 = New System.Windows.Forms.CheckedListBox()
        Me.CheckedListBox6 = New System.Windows.Forms.CheckedListBox()
        Me.CheckedListBox7 = New System.Windows.Forms.CheckedListBox()
        Me.Panel82 = New GALVITRO2.PanelNC()
        Me.Panel92 = New GALVITRO2.PanelNC()
        Me.TextBox2 = New GALVITRO2.TextBoxNC()
        Me.CheckBox92 = New GALVITRO2.CheckBoxNC()
        Me.Button33 = New GALVITRO2.ButtonNC()
        Me.Button43 = New GALVITRO2.ButtonNC()
        Me.Panel102 = New GALVITRO2.PanelNC()
        Me.Button53 = New GALVITRO2.ButtonNC()
        Me.Button63 = New GALVITRO2.ButtonNC()
        Me.TextBox3 = New GALVITRO2.TextBoxNC()
        Me.CheckBox102 = New GALVITRO2.CheckBoxNC()
        Me.Panel112 = New GALVITRO2.PanelNC()
        Me.Button73 = New GALVITRO2.ButtonNC()
        Me.Button82 = New GALVITRO2.ButtonNC()
        Me.TextBox4 = New GALVITRO2.TextBoxNC()
        Me.CheckBox112 = New GALVITRO2.CheckBoxNC()
        Me.Panel122 = New GALVITRO2.PanelNC()
        Me.Button9 = New GALVITRO2.ButtonNC()
        Me.Button10 = New GALVITRO2.ButtonNC()
        Me.TextBox5 = New GALVITRO2.TextBoxNC()
        Me.CheckBox122 = New GALVITRO2.CheckBoxNC()
        Me.Button11 = New GALVITRO2.ButtonNC()
        Me.Button122 = New GALVITRO2.ButtonNC()
        Me.Panel132 = New GALVITRO2.PanelNC()
        Me.Panel142 = New GALVITRO2.PanelNC()
        Me.Panel15 = New GALVITRO2.PanelNC()
        Me.Panel16 = New GALVITRO2.PanelNC()
        Me.Panel17 = New GALVITRO2.PanelNC()
        Me.Panel18 = New GALVITRO2.PanelNC()
        Me.Panel19 = New GALVITRO2.PanelNC()
        Me.Panel20 = New GALVITRO2.PanelNC()
        Me.Button132 = New GALVITRO2.ButtonNC()
        Me.Button14 = New GALVITRO2.ButtonNC()
        Me.Button15 = New GALVITRO2.ButtonNC()
        Me.Button16 = New GALVITRO2.ButtonNC()
        Me.Label82 = New GALVITRO2.LabelNC()
        Me.Panel21 = New GALVITRO2.PanelNC()
        Me.Button17 = New GALVITRO2.ButtonNC()
        Me.Panel222 = New GALVITRO2.PanelNC()
        Me.Button18 = New GALVITRO2.ButtonNC()
        Me.Panel110 = New GALVITRO2.PanelNC()
        Me.Button19 = New GALVITRO2.ButtonNC()
        Me.Panel23 = New GALVITRO2.PanelNC()
        Me.Button24 = New GALVITRO2.ButtonNC()
        Me.Label111 = New GALVITRO2.LabelNC()
        Me.Button34 = New GALVITRO2.ButtonNC()
        Me.Button44 = New GALVITRO2.ButtonNC()
        Me.Button54 = New GALVITRO2.ButtonNC()
        Me.Button64 = New GALVITRO2.ButtonNC()
        Me.Button74 = New GALVITRO2.ButtonNC()
        Me.Panel33 = New GALVITRO2.PanelNC()
        Me.Heading12 = New GALVITRO2.HeadingUnderline()
        Me.Button83 = New GALVITRO2.ButtonNC()
        Me.CheckBox113 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox212 = New GALVITRO2.CheckBoxNC()
        Me.Button92 = New GALVITRO2.ButtonNC()
        Me.Panel43 = New GALVITRO2.PanelNC()
        Me.Panel53 = New GALVITRO2.PanelNC()
        Me.Panel63 = New GALVITRO2.PanelNC()
        Me.Panel73 = New GALVITRO2.PanelNC()
        Me.Panel83 = New GALVITRO2.PanelNC()
        Me.Panel93 = New GALVITRO2.PanelNC()
        Me.Panel103 = New GALVITRO2.PanelNC()
        Me.Button102 = New GALVITRO2.ButtonNC()
        Me.Panel113 = New GALVITRO2.PanelNC()
        Me.Button112 = New GALVITRO2.ButtonNC()
        Me.CheckBox34 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox44 = New GALVITRO2.CheckBoxNC()
        Me.Panel123 = New GALVITRO2.PanelNC()
        Me.Heading22 = New GALVITRO2.HeadingUnderline()
        Me.Button123 = New GALVITRO2.ButtonNC()
        Me.Button133 = New GALVITRO2.ButtonNC()
        Me.ListBox1 = New GALVITRO2.ListBoxNC()
        Me.Label211 = New GALVITRO2.LabelNC()
        Me.Label311 = New GALVITRO2.LabelNC()
        Me.Button142 = New GALVITRO2.ButtonNC()
        Me.Button152 = New GALVITRO2.ButtonNC()
        Me.ListBox2 = New GALVITRO2.ListBoxNC()
        Me.Label44 = New GALVITRO2.LabelNC()
        Me.SplitButton121 = New GALVITRO2.SplitButton()
        Me.SpinBox12 = New GALVITRO2.SpinBoxNC()
        Me.SpinBox22 = New GALVITRO2.SpinBoxNC()
        Me.SpinBox32 = New GALVITRO2.SpinBoxNC()
        Me.SpinBox42 = New GALVITRO2.SpinBoxNC()
        Me.CheckBox54 = New GALVITRO2.CheckBoxNC()
        Me.RefreshTimer = New System.Windows.Forms.Timer()
        Me.Panel133 = New GALVITRO2.PanelNC()
        Me.Heading32 = New GALVITRO2.HeadingUnderline()
        Me.Panel143 = New GALVITRO2.PanelNC()
        Me.Label54 = New GALVITRO2.LabelNC()
        Me.Label64 = New GALVITRO2.LabelNC()
        Me.Label73 = New GALVITRO2.LabelNC()
        Me.Label83 = New GALVITRO2.LabelNC()
        Me.Label92 = New GALVITRO2.LabelNC()
        Me.Panel152 = New GALVITRO2.PanelNC()
        Me.Label102 = New GALVITRO2.LabelNC()
        Me.Label112 = New GALVITRO2.LabelNC()
        Me.Label123 = New GALVITRO2.LabelNC()
        Me.Label132 = New GALVITRO2.LabelNC()
        Me.Label142 = New GALVITRO2.LabelNC()
        Me.Label152 = New GALVITRO2.LabelNC()
        Me.Label162 = New GALVITRO2.LabelNC()
        Me.Label172 = New GALVITRO2.LabelNC()
        Me.Label182 = New GALVITRO2.LabelNC()
        Me.TabControl1 = New GALVITRO2.TabControlNC()
        Me.TabPage17 = New System.Windows.Forms.TabPage()
        Me.Panel162 = New GALVITRO2.PanelNC()
        Me.Heading42 = New GALVITRO2.HeadingUnderline()
        Me.TabPage24 = New System.Windows.Forms.TabPage()
        Me.Label192 = New GALVITRO2.LabelNC()
        Me.Label202 = New GALVITRO2.LabelNC()
        Me.Label212 = New GALVITRO2.LabelNC()
        Me.Label223 = New GALVITRO2.LabelNC()
        Me.Label232 = New GALVITRO2.LabelNC()
        Me.TabPage32 = New System.Windows.Forms.TabPage()
        Me.Label242 = New GALVITRO2.LabelNC()
        Me.Button162 = New GALVITRO2.ButtonNC()
        Me.Button172 = New GALVITRO2.ButtonNC()
        Me.Label252 = New GALVITRO2.LabelNC()
        Me.Button182 = New GALVITRO2.ButtonNC()
        Me.Button192 = New GALVITRO2.ButtonNC()
        Me.Panel172 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline1 = New GALVITRO2.HeadingUnderline()
        Me.LabelNc1 = New GALVITRO2.LabelNC()
        Me.LabelNc2 = New GALVITRO2.LabelNC()
        Me.LabelNc3 = New GALVITRO2.LabelNC()
        Me.PanelNc1 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline26 = New GALVITRO2.HeadingUnderline()
        Me.LabelNc4 = New GALVITRO2.LabelNC()
        Me.LabelNc5 = New GALVITRO2.LabelNC()
        Me.ButtonNc1 = New GALVITRO2.ButtonNC()
        Me.ComboBoxNc1 = New GALVITRO2.ComboBoxNC()
        Me.PanelNc2 = New GALVITRO2.PanelNC()
        Me.LabelNc6 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc2 = New GALVITRO2.ComboBoxNC()
        Me.ComboBoxNc3 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc7 = New GALVITRO2.LabelNC()
        Me.LabelNc8 = New GALVITRO2.LabelNC()
        Me.PanelNc3 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline35 = New GALVITRO2.HeadingUnderline()
        Me.PanelNc4 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline42 = New GALVITRO2.HeadingUnderline()
        Me.LabelNc9 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc4 = New GALVITRO2.ComboBoxNC()
        Me.PanelNc5 = New GALVITRO2.PanelNC()
        Me.LabelNc10 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc5 = New GALVITRO2.ComboBoxNC()
        Me.ComboBoxNc6 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc11 = New GALVITRO2.LabelNC()
        Me.LabelNc12 = New GALVITRO2.LabelNC()
        Me.LabelNc13 = New GALVITRO2.LabelNC()
        Me.LabelNc14 = New GALVITRO2.LabelNC()
        Me.PanelNc6 = New GALVITRO2.PanelNC()
        Me.ButtonNc2 = New GALVITRO2.ButtonNC()
        Me.HeadingUnderline52 = New GALVITRO2.HeadingUnderline()
        Me.LabelNc15 = New GALVITRO2.LabelNC()
        Me.HeadingLine12 = New GALVITRO2.HeadingLine()
        Me.PanelNc7 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline62 = New GALVITRO2.HeadingUnderline()
        Me.PanelNc8 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline72 = New GALVITRO2.HeadingUnderline()
        Me.PanelNc9 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline82 = New GALVITRO2.HeadingUnderline()
        Me.ButtonNc3 = New GALVITRO2.ButtonNC()
        Me.ButtonNc4 = New GALVITRO2.ButtonNC()
        Me.LabelNc16 = New GALVITRO2.LabelNC()
        Me.ButtonNc5 = New GALVITRO2.ButtonNC()
        Me.ButtonNc6 = New GALVITRO2.ButtonNC()
        Me.ListBoxNc1 = New GALVITRO2.ListBoxNC()
        Me.ButtonNc7 = New GALVITRO2.ButtonNC()
        Me.ButtonNc8 = New GALVITRO2.ButtonNC()
        Me.ButtonNc9 = New GALVITRO2.ButtonNC()
        Me.PanelNc10 = New GALVITRO2.PanelNC()
        Me.ButtonNc10 = New GALVITRO2.ButtonNC()
        Me.ButtonNc11 = New GALVITRO2.ButtonNC()
        Me.ListBoxNc2 = New GALVITRO2.ListBoxNC()
        Me.LabelNc17 = New GALVITRO2.LabelNC()
        Me.HeadingLine22 = New GALVITRO2.HeadingLine()
        Me.ButtonNc12 = New GALVITRO2.ButtonNC()
        Me.ButtonNc13 = New GALVITRO2.ButtonNC()
        Me.LabelNc18 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc7 = New GALVITRO2.ComboBoxNC()
        Me.ComboBoxNc8 = New GALVITRO2.ComboBoxNC()
        Me.ComboBoxNc9 = New GALVITRO2.ComboBoxNC()
        Me.ComboBoxNc10 = New GALVITRO2.ComboBoxNC()
        Me.ComboBoxNc11 = New GALVITRO2.ComboBoxNC()
        Me.ComboBoxNc12 = New GALVITRO2.ComboBoxNC()
        Me.ComboBoxNc13 = New GALVITRO2.ComboBoxNC()
        Me.ComboBoxNc14 = New GALVITRO2.ComboBoxNC()
        Me.ComboBoxNc15 = New GALVITRO2.ComboBoxNC()
        Me.ComboBoxNc16 = New GALVITRO2.ComboBoxNC()
        Me.ComboBoxNc17 = New GALVITRO2.ComboBoxNC()
        Me.ComboBoxNc18 = New GALVITRO2.ComboBoxNC()
        Me.ComboBoxNc19 = New GALVITRO2.ComboBoxNC()
        Me.ComboBoxNc20 = New GALVITRO2.ComboBoxNC()
        Me.ComboBoxNc21 = New GALVITRO2.ComboBoxNC()
        Me.ComboBoxNc22 = New GALVITRO2.ComboBoxNC()
        Me.ButtonNc14 = New GALVITRO2.ButtonNC()
        Me.LabelNc19 = New GALVITRO2.LabelNC()
        Me.LabelNc20 = New GALVITRO2.LabelNC()
        Me.LabelNc21 = New GALVITRO2.LabelNC()
        Me.LabelNc22 = New GALVITRO2.LabelNC()
        Me.TitleLabel3 = New GALVITRO2.LabelNC()
        Me.TitleUnderline2 = New GALVITRO2.HeadingUnderline()
        Me.ShowLegendCheckBox = New GALVITRO2.CheckBoxNC()
        Me.ShowTrendCheckBox = New GALVITRO2.CheckBoxNC()
        Me.XAxisLabel3 = New GALVITRO2.LabelNC()
        Me.XAxisSpinBox = New GALVITRO2.SpinBoxNC()
        Me.YAxisLabel3 = New GALVITRO2.LabelNC()
        Me.YAxisComboBox = New GALVITRO2.ComboBoxNC()
        Me.XColumnLabel = New GALVITRO2.LabelNC()
        Me.XColumnComboBox = New GALVITRO2.ComboBoxNC()
        Me.YColumnLabel = New GALVITRO2.LabelNC()
        Me.YColumnComboBox = New GALVITRO2.ComboBoxNC()
        Me.GroupLabel2 = New GALVITRO2.LabelNC()
        Me.GroupComboBox = New GALVITRO2.ComboBoxNC()
        Me.OptionsPanel5 = New GALVITRO2.PanelNC()
        Me.OptionsUnderline = New GALVITRO2.HeadingUnderline()
        Me.ResetButton3 = New GALVITRO2.ButtonNC()
        Me.ControlsPanel = New GALVITRO2.PanelNC()
        Me.SeparatorUnderline = New GALVITRO2.HeadingUnderline()
        Me.ShowMarkersCheckBox = New GALVITRO2.CheckBoxNC()
        Me.MarkerPanel2 = New GALVITRO2.PanelNC()
        Me.ExportSplitButton2 = New GALVITRO2.SplitButton()
        Me.ExportPanel2 = New GALVITRO2.PanelNC()
        Me.ExportUnderline = New GALVITRO2.HeadingUnderline()
        Me.ExportCheckBox = New GALVITRO2.CheckBoxNC()
        Me.FooterPanel4 = New GALVITRO2.PanelNC()
        Me.FooterLabel2 = New GALVITRO2.LabelNC()
        Me.AutoScaleCheckBox = New GALVITRO2.CheckBoxNC()
        Me.ScalePanel = New GALVITRO2.PanelNC()
        Me.MainSplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.PlotBorderPanel2 = New GALVITRO2.PanelBlueBorder()
        Me.PlotPanel2 = New GALVITRO2.PanelNC()
        Me.PlotPictureBox = New GALVITRO2.PictureBoxNC()
        Me.LegendPanel3 = New GALVITRO2.PanelNC()
        Me.LegendCheckBox = New GALVITRO2.CheckBoxNC()
        Me.ApplyButton3 = New GALVITRO2.ButtonOrange()
        Me.CurvedPanel = New GALVITRO2.PanelCurvedNC()
        Me.HelpButton = New GALVITRO2.ButtonNC()
        Me.CanvasPanel = New GALVITRO2.PanelNC()
        Me.LayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.InputBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.InputPanel = New GALVITRO2.PanelNC()
        Me.RenderWorker = New System.ComponentModel.BackgroundWorker()
        Me.CloseButton3 = New GALVITRO2.ButtonNC()
        Me.StatusLabel3 = New GALVITRO2.LabelNC()
        Me.ThemeComboBox = New GALVITRO2.ComboBoxNC()
        Me.ThemePanel = New GALVITRO2.PanelNC()
        Me.RichTextBox_Notes = New System.Windows.Forms.RichTextBox()
        Me.NotesPanel = New GALVITRO2.PanelNC()
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.FileMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ResetMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadFileMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadButton = New GALVITRO2.ButtonNC()
        Me.PercentItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PercentItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PercentItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PercentItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PercentItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PercentItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PercentItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PercentItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PercentItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PercentItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PercentItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SizeItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SizeItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SizeItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SizeItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SizeItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SizeItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SizeItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SizeItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SizeItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SizeItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SizeItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItemListBox = New GALVITRO2.ListBoxNC()
        Me.sfTitle = New GALVITRO2.TextBoxNC()
        Me.ButtonOrange10 = New GALVITRO2.ButtonOrange()
        Me.FormBackPanel.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.BlueBorderPanel1.SuspendLayout()
        Me.PanelLeft.SuspendLayout()
        Me.NcPanel2.SuspendLayout()
        Me.MainTabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.LabelTopPanel1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.LabelTopPanel2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.LabelTopPanel4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.LabelTopPanel5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.LabelTopPanel7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.LabelTopPanel8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.NcPanel3.SuspendLayout()
        Me.NcPanel4.SuspendLayout()
        Me.NcPanel5.SuspendLayout()
        Me.BlueTopPanel.SuspendLayout()
        Me.NcPanel6.SuspendLayout()
        Me.NcPanel7.SuspendLayout()
        Me.NcPanel8.SuspendLayout()
        Me.NcPanel9.SuspendLayout()
        Me.NcPanel11.SuspendLayout()
        Me.NcPanel12.SuspendLayout()
        Me.NcPanel14.SuspendLayout()
        Me.NcPanel15.SuspendLayout()
        Me.NcPanel17.SuspendLayout()
        Me.NcPanel18.SuspendLayout()
        Me.NcPanel19.SuspendLayout()
        Me.NcPanel20.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.LabelTopPanel10.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.LabelTopPanel11.SuspendLayout()
        Me.NcPanel21.SuspendLayout()
        Me.NcPanel23.SuspendLayout()
        Me.NcPanel24.SuspendLayout()
        Me.NcPanel25.SuspendLayout()
        Me.NcPanel26.SuspendLayout()
        Me.NcPanel27.SuspendLayout()
        Me.NcPanel28.SuspendLayout()
        Me.NcPanel29.SuspendLayout()
        Me.NcPanel30.SuspendLayout()
        Me.NcPanel31.SuspendLayout()
        Me.NcPanel32.SuspendLayout()
        Me.NcPanel33.SuspendLayout()
        CType(Me.SpinBoxNc1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage12.SuspendLayout()
        Me.LabelTopPanel12.SuspendLayout()
        Me.BlueBorderPanel3.SuspendLayout()
        Me.NcPanel34.SuspendLayout()
        Me.NcPanel35.SuspendLayout()
        Me.NcPanel36.SuspendLayout()
        Me.NcPanel37.SuspendLayout()
        Me.NcPanel40.SuspendLayout()
        Me.NcPanel41.SuspendLayout()
        Me.NcPanel44.SuspendLayout()
        Me.NcPanel45.SuspendLayout()
        Me.NcPanel47.SuspendLayout()
        Me.NcPanel48.SuspendLayout()
        Me.NcPanel50.SuspendLayout()
        Me.NcPanel51.SuspendLayout()
        Me.NcPanel53.SuspendLayout()
        Me.NcPanel54.SuspendLayout()
        Me.NcPanel56.SuspendLayout()
        Me.NcPanel57.SuspendLayout()
        Me.NcPanel59.SuspendLayout()
        Me.NcPanel60.SuspendLayout()
        Me.NcPanel62.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.TabPage15.SuspendLayout()
        Me.LabelTopPanel13.SuspendLayout()
        Me.LabelTopPanel14.SuspendLayout()
        Me.NcPanel63.SuspendLayout()
        Me.NcPanel64.SuspendLayout()
        Me.NcPanel65.SuspendLayout()
        Me.NcPanel66.SuspendLayout()
        Me.NcPanel67.SuspendLayout()
        Me.NcPanel69.SuspendLayout()
        Me.NcPanel70.SuspendLayout()
        Me.TabPage16.SuspendLayout()
        Me.LabelTopPanel16.SuspendLayout()
        Me.NcPanel71.SuspendLayout()
        CType(Me.SpinBoxNc5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NcPanel72.SuspendLayout()
        CType(Me.SpinBoxNc7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenu1.SuspendLayout()
        CType(Me.SpinBoxNc8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenu2.SuspendLayout()
        CType(Me.SpinBoxNc12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NcPanel74.SuspendLayout()
        CType(Me.SpinBoxNc13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NcTabControl1.SuspendLayout()
        Me.TabPage18.SuspendLayout()
        Me.NcPanel76.SuspendLayout()
        Me.NcPanel77.SuspendLayout()
        Me.TabPage19.SuspendLayout()
        Me.NcPanel78.SuspendLayout()
        CType(Me.SpinBoxNc14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NcPanel79.SuspendLayout()
        Me.NcTabControl2.SuspendLayout()
        Me.TabPage20.SuspendLayout()
        Me.NcPanel80.SuspendLayout()
        Me.TabPage21.SuspendLayout()
        Me.TabPage22.SuspendLayout()
        Me.NcPanel82.SuspendLayout()
        Me.TabPage23.SuspendLayout()
        Me.NcPanel83.SuspendLayout()
        Me.NcPanel85.SuspendLayout()
        Me.NcPanel86.SuspendLayout()
        Me.NcPanel88.SuspendLayout()
        CType(Me.SpinBoxNc15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NcPanel89.SuspendLayout()
        Me.TabPage25.SuspendLayout()
        Me.NcPanel90.SuspendLayout()
        Me.NcPanel91.SuspendLayout()
        CType(Me.SpinBoxNc18, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NcPanel93.SuspendLayout()
        Me.NcPanel94.SuspendLayout()
        Me.NcPanel95.SuspendLayout()
        CType(Me.SpinBoxNc19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NcPanel96.SuspendLayout()
        Me.TabPage26.SuspendLayout()
        Me.NcPanel97.SuspendLayout()
        Me.TabPage27.SuspendLayout()
        Me.NcPanel98.SuspendLayout()
        Me.NcPanel100.SuspendLayout()
        Me.NcPanel101.SuspendLayout()
        Me.NcPanel103.SuspendLayout()
        Me.NcPanel105.SuspendLayout()
        Me.NcPanel107.SuspendLayout()
        Me.NcPanel108.SuspendLayout()
        Me.NcPanel109.SuspendLayout()
        Me.NcPanel110.SuspendLayout()
        Me.NcPanel111.SuspendLayout()
        Me.NcPanel112.SuspendLayout()
        CType(Me.SpinBoxNc23, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NcPanel113.SuspendLayout()
        CType(Me.SpinBoxNc24, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NcPanel115.SuspendLayout()
        Me.NcPanel116.SuspendLayout()
        Me.NcPanel117.SuspendLayout()
        CType(Me.SpinBoxNc25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc26, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NcPanel118.SuspendLayout()
        Me.NcPanel119.SuspendLayout()
        Me.NcPanel120.SuspendLayout()
        Me.NcPanel121.SuspendLayout()
        Me.NcPanel122.SuspendLayout()
        CType(Me.SpinBoxNc27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc28, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NcPanel123.SuspendLayout()
        Me.NcPanel124.SuspendLayout()
        CType(Me.SpinBoxNc29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc30, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NcPanel125.SuspendLayout()
        CType(Me.SpinBoxNc31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc36, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NcPanel126.SuspendLayout()
        Me.NcPanel127.SuspendLayout()
        Me.NcPanel128.SuspendLayout()
        CType(Me.SpinBoxNc37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc39, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NcPanel130.SuspendLayout()
        Me.NcPanel131.SuspendLayout()
        Me.NcPanel132.SuspendLayout()
        CType(Me.SpinBoxNc40, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NcPanel133.SuspendLayout()
        CType(Me.SpinBoxNc41, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NcPanel134.SuspendLayout()
        CType(Me.SpinBoxNc42, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NcPanel135.SuspendLayout()
        CType(Me.SpinBoxNc43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc44, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NcPanel136.SuspendLayout()
        Me.NcPanel137.SuspendLayout()
        Me.NcPanel138.SuspendLayout()
        Me.NcPanel139.SuspendLayout()
        Me.NcPanel140.SuspendLayout()
        Me.NcPanel141.SuspendLayout()
        Me.NcPanel142.SuspendLayout()
        Me.NcPanel143.SuspendLayout()
        Me.NcPanel146.SuspendLayout()
        Me.NcPanel148.SuspendLayout()
        Me.NcPanel149.SuspendLayout()
        Me.NcPanel150.SuspendLayout()
        Me.NcPanel151.SuspendLayout()
        Me.NcPanel153.SuspendLayout()
        Me.NcPanel154.SuspendLayout()
        Me.NcPanel155.SuspendLayout()
        Me.NcPanel156.SuspendLayout()
        Me.NcPanel158.SuspendLayout()
        Me.NcPanel159.SuspendLayout()
        Me.NcPanel161.SuspendLayout()
        Me.NcPanel162.SuspendLayout()
        CType(Me.SpinBoxNc45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc48, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NcPanel164.SuspendLayout()
        Me.NcPanel165.SuspendLayout()
        Me.NcPanel166.SuspendLayout()
        Me.NcTabControl3.SuspendLayout()
        Me.TabPage28.SuspendLayout()
        Me.NcPanel167.SuspendLayout()
        Me.TabPage29.SuspendLayout()
        Me.TabPage30.SuspendLayout()
        Me.NcPanel168.SuspendLayout()
        Me.NcPanel169.SuspendLayout()
        Me.NcPanel170.SuspendLayout()
        Me.NcPanel171.SuspendLayout()
        Me.NcPanel172.SuspendLayout()
        Me.NcPanel174.SuspendLayout()
        Me.NcPanel175.SuspendLayout()
        Me.NcPanel176.SuspendLayout()
        Me.NcPanel177.SuspendLayout()
        Me.NcPanel178.SuspendLayout()
        CType(Me.SpinBoxNc49, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NcPanel179.SuspendLayout()
        Me.NcPanel180.SuspendLayout()
        Me.NcPanel181.SuspendLayout()
        Me.NcPanel182.SuspendLayout()
        Me.NcPanel183.SuspendLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.BlueBorderPanel4.SuspendLayout()
        Me.NcPanel185.SuspendLayout()
        CType(Me.PictureBoxNc1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NcPanel186.SuspendLayout()
        Me.CurvedPanel1.SuspendLayout()
        Me.NcPanel187.SuspendLayout()
        Me.LayoutTable1.SuspendLayout()
        Me.NcPanel188.SuspendLayout()
        Me.NcPanel189.SuspendLayout()
        Me.NcPanel190.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.NcPanel191.SuspendLayout()
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitContainer.Panel1.SuspendLayout()
        Me.MainSplitContainer.Panel2.SuspendLayout()
        CType(Me.ChartSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ChartSplitContainer.Panel1.SuspendLayout()
        Me.ChartSplitContainer.Panel2.SuspendLayout()
        Me.ChartBorderPanel.SuspendLayout()
        Me.OptionsPanel.SuspendLayout()
        Me.PlotPanel.SuspendLayout()
        Me.OptionsTabs.SuspendLayout()
        Me.DataTab.SuspendLayout()
        Me.DataHeaderPanel.SuspendLayout()
        Me.StyleTab.SuspendLayout()
        Me.StyleHeaderPanel.SuspendLayout()
        Me.AxesTab.SuspendLayout()
        Me.LabelsTab.SuspendLayout()
        Me.LabelsHeaderPanel.SuspendLayout()
        Me.SeriesTab.SuspendLayout()
        Me.SeriesHeaderPanel.SuspendLayout()
        Me.GridTab.SuspendLayout()
        Me.LegendTab.SuspendLayout()
        Me.LegendHeaderPanel.SuspendLayout()
        Me.OutputTab.SuspendLayout()
        Me.OutputHeaderPanel.SuspendLayout()
        Me.HelpTab.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        Me.SidePanel.SuspendLayout()
        Me.FooterPanel.SuspendLayout()
        Me.HeaderPanel.SuspendLayout()
        Me.SeriesPanel.SuspendLayout()
        Me.SeriesListPanel.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.OptionsPanel6.SuspendLayout()
        Me.PlotTab.SuspendLayout()
        Me.HeaderPanel2.SuspendLayout()
        Me.OptionsTab.SuspendLayout()
        Me.FooterPanel2.SuspendLayout()
        Me.OptionsPanel2.SuspendLayout()
        Me.PlotPanel01.SuspendLayout()
        Me.PlotPanel02.SuspendLayout()
        Me.PlotPanel03.SuspendLayout()
        Me.PlotPanel04.SuspendLayout()
        Me.PlotPanel05.SuspendLayout()
        Me.PlotPanel06.SuspendLayout()
        Me.PlotPanel07.SuspendLayout()
        Me.PlotPanel08.SuspendLayout()
        Me.PlotPanel09.SuspendLayout()
        Me.PlotPanel10.SuspendLayout()
        Me.PlotPanel11.SuspendLayout()
        Me.PlotPanel12.SuspendLayout()
        CType(Me.SpinBox01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox04, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PageTab1.SuspendLayout()
        Me.TopLabelPanel1.SuspendLayout()
        Me.BlueBorderPanel.SuspendLayout()
        Me.NcPanel1.SuspendLayout()
        Me.NcPanel22.SuspendLayout()
        Me.NcPanel310.SuspendLayout()
        Me.NcPanel42.SuspendLayout()
        Me.NcPanel610.SuspendLayout()
        Me.NcPanel73.SuspendLayout()
        Me.NcPanel92.SuspendLayout()
        Me.NcPanel104.SuspendLayout()
        Me.NcPanel129.SuspendLayout()
        Me.NcPanel1310.SuspendLayout()
        Me.NcPanel152.SuspendLayout()
        Me.NcPanel163.SuspendLayout()
        Me.NcPanel1810.SuspendLayout()
        Me.NcPanel192.SuspendLayout()
        Me.NcPanel212.SuspendLayout()
        Me.NcPanel222.SuspendLayout()
        Me.NcPanel242.SuspendLayout()
        Me.NcPanel252.SuspendLayout()
        Me.NcPanel282.SuspendLayout()
        Me.NcPanel292.SuspendLayout()
        Me.PageTab2.SuspendLayout()
        Me.PageTab3.SuspendLayout()
        Me.PageTab4.SuspendLayout()
        Me.TopLabelPanel2.SuspendLayout()
        Me.TopLabelPanel3.SuspendLayout()
        Me.NcPanel302.SuspendLayout()
        Me.NcPanel312.SuspendLayout()
        Me.NcPanel322.SuspendLayout()
        Me.NcPanel332.SuspendLayout()
        Me.NcPanel342.SuspendLayout()
        Me.NcPanel352.SuspendLayout()
        Me.NcPanel362.SuspendLayout()
        Me.NcPanel372.SuspendLayout()
        Me.PageTab5.SuspendLayout()
        Me.TopLabelPanel5.SuspendLayout()
        Me.NcPanel382.SuspendLayout()
        CType(Me.NcSpinBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NcSpinBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GridPanel.SuspendLayout()
        CType(Me.MarkerSizeSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TrendLinePanel.SuspendLayout()
        Me.PointContextMenu.SuspendLayout()
        CType(Me.XMinSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XMaxSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.YMinSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.YMaxSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AxisContextMenu.SuspendLayout()
        CType(Me.TickCountSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TickPanel.SuspendLayout()
        CType(Me.TickSpacingSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AxisPanel.SuspendLayout()
        Me.OptionsTabControl.SuspendLayout()
        Me.PointsTabPage.SuspendLayout()
        Me.AxisTabPage.SuspendLayout()
        Me.PointsPanel.SuspendLayout()
        Me.AxisOptionsPanel.SuspendLayout()
        Me.GridTabPage.SuspendLayout()
        Me.OptionsPanel3.SuspendLayout()
        CType(Me.MarkerSizeSpinBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PreviewPanel.SuspendLayout()
        Me.MainTabControl2.SuspendLayout()
        Me.DataTab2.SuspendLayout()
        Me.DataPanel.SuspendLayout()
        Me.StyleTab2.SuspendLayout()
        Me.AxesTab2.SuspendLayout()
        Me.AxisXPanel.SuspendLayout()
        Me.RangeTab.SuspendLayout()
        Me.LabelsTab2.SuspendLayout()
        Me.LabelsPanel.SuspendLayout()
        Me.LegendPanel.SuspendLayout()
        Me.GridPanel2.SuspendLayout()
        Me.DataSourcePanel.SuspendLayout()
        Me.RangePanel.SuspendLayout()
        CType(Me.XStepSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.YStepSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DecimalsSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ColorPanel.SuspendLayout()
        Me.SummaryTab.SuspendLayout()
        Me.SummaryPanel.SuspendLayout()
        Me.ContentPanel1.SuspendLayout()
        CType(Me.NumberSpin1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContentPanel2.SuspendLayout()
        Me.ContentPanel3.SuspendLayout()
        Me.ContentPanel4.SuspendLayout()
        Me.ContentPanel5.SuspendLayout()
        CType(Me.NumberSpin2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberSpin3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberSpin4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberSpin5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContentPanel6.SuspendLayout()
        Me.SettingsTab1.SuspendLayout()
        Me.ContentPanel7.SuspendLayout()
        Me.SettingsTab2.SuspendLayout()
        Me.ContentPanel8.SuspendLayout()
        Me.ContentPanel10.SuspendLayout()
        Me.ContentPanel11.SuspendLayout()
        Me.ContentPanel13.SuspendLayout()
        Me.ContentPanel15.SuspendLayout()
        Me.ContentPanel16.SuspendLayout()
        Me.ContentPanel18.SuspendLayout()
        Me.ContentPanel19.SuspendLayout()
        Me.ContentPanel20.SuspendLayout()
        Me.ContentPanel21.SuspendLayout()
        Me.ContentPanel22.SuspendLayout()
        CType(Me.NumberSpin6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContentPanel23.SuspendLayout()
        CType(Me.NumberSpin7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContentPanel24.SuspendLayout()
        Me.ContentPanel25.SuspendLayout()
        Me.SeriesPanel2.SuspendLayout()
        Me.AxisPanel2.SuspendLayout()
        CType(Me.XMinSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XMaxSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.YAxisPanel.SuspendLayout()
        Me.MarkerPanel.SuspendLayout()
        Me.LegendPanel2.SuspendLayout()
        Me.ButtonPanel.SuspendLayout()
        Me.GridPanel3.SuspendLayout()
        CType(Me.MarkerSizeSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PointOpacitySpin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RegressionPanel.SuspendLayout()
        Me.ConfidencePanel.SuspendLayout()
        CType(Me.ConfidenceLevelSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LineWidthSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.JitterPanel.SuspendLayout()
        CType(Me.JitterAmountSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XTickCountSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.YTickCountSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FontSizeSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MarginLeftSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MarginTopSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OptionsPanel4.SuspendLayout()
        Me.ExportPanel.SuspendLayout()
        Me.PreviewPanel2.SuspendLayout()
        CType(Me.ExportDpiSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MarginSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ScaleSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FooterPanel3.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.Panel32.SuspendLayout()
        CType(Me.SpinBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel42.SuspendLayout()
        CType(Me.SpinBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel52.SuspendLayout()
        CType(Me.SpinBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel62.SuspendLayout()
        CType(Me.SpinBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel72.SuspendLayout()
        Me.Panel82.SuspendLayout()
        Me.Panel92.SuspendLayout()
        Me.Panel102.SuspendLayout()
        Me.Panel112.SuspendLayout()
        Me.Panel122.SuspendLayout()
        Me.Panel132.SuspendLayout()
        Me.Panel142.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.Panel222.SuspendLayout()
        Me.Panel110.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.Panel33.SuspendLayout()
        Me.Panel43.SuspendLayout()
        Me.Panel53.SuspendLayout()
        Me.Panel73.SuspendLayout()
        Me.Panel83.SuspendLayout()
        Me.Panel103.SuspendLayout()
        Me.Panel113.SuspendLayout()
        Me.Panel123.SuspendLayout()
        CType(Me.SpinBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox42, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel133.SuspendLayout()
        Me.Panel143.SuspendLayout()
        Me.Panel152.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage17.SuspendLayout()
        Me.Panel162.SuspendLayout()
        Me.TabPage24.SuspendLayout()
        Me.Panel172.SuspendLayout()
        Me.PanelNc1.SuspendLayout()
        Me.PanelNc2.SuspendLayout()
        Me.PanelNc3.SuspendLayout()
        Me.PanelNc4.SuspendLayout()
        Me.PanelNc5.SuspendLayout()
        Me.PanelNc6.SuspendLayout()
        Me.PanelNc7.SuspendLayout()
        Me.PanelNc8.SuspendLayout()
        Me.PanelNc9.SuspendLayout()
        Me.PanelNc10.SuspendLayout()
        CType(Me.XAxisSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OptionsPanel5.SuspendLayout()
        Me.ControlsPanel.SuspendLayout()
        Me.MarkerPanel2.SuspendLayout()
        Me.ExportPanel2.SuspendLayout()
        Me.FooterPanel4.SuspendLayout()
        CType(Me.MainSplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitContainer2.Panel1.SuspendLayout()
        Me.MainSplitContainer2.Panel2.SuspendLayout()
        Me.PlotPanel2.SuspendLayout()
        CType(Me.PlotPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LegendPanel3.SuspendLayout()
        Me.CurvedPanel.SuspendLayout()
        Me.CanvasPanel.SuspendLayout()
        Me.LayoutPanel.SuspendLayout()
        Me.InputPanel.SuspendLayout()
        Me.ThemePanel.SuspendLayout()
        Me.NotesPanel.SuspendLayout()
        Me.MainMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.SplitContainer1)
        Me.FormBackPanel.Controls.Add(Me.HeaderPanel)
        Me.FormBackPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FormBackPanel.Padding = New System.Windows.Forms.Padding(5, 0, 5, 5)
        Me.FormBackPanel.Name = "FormBackPanel"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.MainTabControl)
        Me.SplitContainer1.Panel1.AutoScroll = True
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Panel2.AutoScroll = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Size = New System.Drawing.Size(1190, 760)
        Me.SplitContainer1.SplitterDistance = 420
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.PictureBoxNc1)
        Me.SplitContainer2.Panel1.AutoScroll = True
        Me.SplitContainer2.Panel2.Controls.Add(Me.PlotPictureBox)
        Me.SplitContainer2.Panel2.AutoScroll = True
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitContainer2.Size = New System.Drawing.Size(760, 760)
        Me.SplitContainer2.SplitterDistance = 506
        Me.SplitContainer2.SplitterWidth = 5
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'BlueBorderPanel1
        '
        Me.BlueBorderPanel1.Controls.Add(Me.PanelLeft)
        Me.BlueBorderPanel1.Location = New System.Drawing.Point(8, 8)
        Me.BlueBorderPanel1.Size = New System.Drawing.Size(376, 40)
        Me.BlueBorderPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorderPanel1.TabIndex = 0
        Me.BlueBorderPanel1.Name = "BlueBorderPanel1"
        '
        'PanelLeft
        '
        Me.PanelLeft.Controls.Add(Me.BlueBorderPanel2)
        Me.PanelLeft.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelLeft.TabIndex = 0
        Me.PanelLeft.Name = "PanelLeft"
        '
        'BlueBorderPanel2
        '
        Me.BlueBorderPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BlueBorderPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorderPanel2.TabIndex = 0
        Me.BlueBorderPanel2.Name = "BlueBorderPanel2"
        '
        'NcPanel2
        '
        Me.NcPanel2.Controls.Add(Me.NcButton1)
        Me.NcPanel2.Controls.Add(Me.NcButton2)
        Me.NcPanel2.Location = New System.Drawing.Point(8, 54)
        Me.NcPanel2.Size = New System.Drawing.Size(376, 46)
        Me.NcPanel2.TabIndex = 1
        Me.NcPanel2.Name = "NcPanel2"
        '
        'NcButton1
        '
        Me.NcButton1.Location = New System.Drawing.Point(8, 6)
        Me.NcButton1.Size = New System.Drawing.Size(90, 26)
        Me.NcButton1.TabIndex = 0
        Me.NcButton1.Name = "NcButton1"
        '
        'NcButton2
        '
        Me.NcButton2.Location = New System.Drawing.Point(196, 6)
        Me.NcButton2.Size = New System.Drawing.Size(90, 26)
        Me.NcButton2.TabIndex = 1
        Me.NcButton2.Name = "NcButton2"
        '
        'OrangeButton2
        '
        Me.OrangeButton2.Location = New System.Drawing.Point(4, 4)
        Me.OrangeButton2.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton2.Name = "OrangeButton2"
        '
        'OrangeButton3
        '
        Me.OrangeButton3.Location = New System.Drawing.Point(98, 4)
        Me.OrangeButton3.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton3.Name = "OrangeButton3"
        '
        'OrangeButton4
        '
        Me.OrangeButton4.Location = New System.Drawing.Point(192, 4)
        Me.OrangeButton4.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton4.Name = "OrangeButton4"
        '
        'OrangeButton5
        '
        Me.OrangeButton5.Location = New System.Drawing.Point(286, 4)
        Me.OrangeButton5.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton5.Name = "OrangeButton5"
        '
        'OrangeButton6
        '
        Me.OrangeButton6.Location = New System.Drawing.Point(380, 4)
        Me.OrangeButton6.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton6.Name = "OrangeButton6"
        '
        'OrangeButton7
        '
        Me.OrangeButton7.Location = New System.Drawing.Point(474, 4)
        Me.OrangeButton7.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton7.Name = "OrangeButton7"
        '
        'OrangeButton8
        '
        Me.OrangeButton8.Location = New System.Drawing.Point(568, 4)
        Me.OrangeButton8.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton8.Name = "OrangeButton8"
        '
        'OrangeButton9
        '
        Me.OrangeButton9.Location = New System.Drawing.Point(662, 4)
        Me.OrangeButton9.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton9.Name = "OrangeButton9"
        '
        'OrangeButton10
        '
        Me.OrangeButton10.Location = New System.Drawing.Point(756, 4)
        Me.OrangeButton10.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton10.Name = "OrangeButton10"
        '
        'MainTabControl
        '
        Me.MainTabControl.Controls.Add(Me.TabPage1)
        Me.MainTabControl.Controls.Add(Me.TabPage2)
        Me.MainTabControl.Controls.Add(Me.TabPage3)
        Me.MainTabControl.Controls.Add(Me.TabPage4)
        Me.MainTabControl.Controls.Add(Me.TabPage5)
        Me.MainTabControl.Controls.Add(Me.TabPage6)
        Me.MainTabControl.Controls.Add(Me.TabPage7)
        Me.MainTabControl.Controls.Add(Me.TabPage8)
        Me.MainTabControl.Controls.Add(Me.TabPage9)
        Me.MainTabControl.Controls.Add(Me.TabPage10)
        Me.MainTabControl.Controls.Add(Me.TabPage11)
        Me.MainTabControl.Controls.Add(Me.TabPage12)
        Me.MainTabControl.Controls.Add(Me.TabPage13)
        Me.MainTabControl.Controls.Add(Me.TabPage14)
        Me.MainTabControl.Controls.Add(Me.TabPage15)
        Me.MainTabControl.Controls.Add(Me.TabPage16)
        Me.MainTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainTabControl.Name = "MainTabControl"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.BlueBorderPanel1)
        Me.TabPage1.Controls.Add(Me.NcPanel2)
        Me.TabPage1.Controls.Add(Me.LabelTopPanel1)
        Me.TabPage1.Controls.Add(Me.LabelTopPanel4)
        Me.TabPage1.Controls.Add(Me.LabelTopPanel7)
        Me.TabPage1.Controls.Add(Me.NcPanel3)
        Me.TabPage1.Controls.Add(Me.NcCheckBox7)
        Me.TabPage1.Controls.Add(Me.NcCheckBox8)
        Me.TabPage1.Controls.Add(Me.NcCheckBox9)
        Me.TabPage1.Controls.Add(Me.NcCheckBox10)
        Me.TabPage1.Controls.Add(Me.BlueTopPanel)
        Me.TabPage1.Controls.Add(Me.NcTabControl1)
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.UseVisualStyleBackColor = False
        Me.TabPage1.Name = "TabPage1"
        '
        'LabelTopPanel1
        '
        Me.LabelTopPanel1.Controls.Add(Me.LabelTopPanel2)
        Me.LabelTopPanel1.Location = New System.Drawing.Point(8, 106)
        Me.LabelTopPanel1.Size = New System.Drawing.Size(376, 40)
        Me.LabelTopPanel1.TabIndex = 2
        Me.LabelTopPanel1.Name = "LabelTopPanel1"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.NcLabel8)
        Me.TabPage2.Controls.Add(Me.NcComboBox1)
        Me.TabPage2.Controls.Add(Me.NcComboBox2)
        Me.TabPage2.Controls.Add(Me.NcLabel9)
        Me.TabPage2.Controls.Add(Me.NcPanel6)
        Me.TabPage2.Controls.Add(Me.NcPanel7)
        Me.TabPage2.Controls.Add(Me.NcButton8)
        Me.TabPage2.Controls.Add(Me.NcComboBox6)
        Me.TabPage2.Controls.Add(Me.NcCheckBox17)
        Me.TabPage2.Controls.Add(Me.NcComboBox7)
        Me.TabPage2.Controls.Add(Me.NcComboBox8)
        Me.TabPage2.Controls.Add(Me.NcCheckBox18)
        Me.TabPage2.Controls.Add(Me.NcCheckBox19)
        Me.TabPage2.Controls.Add(Me.NcComboBox9)
        Me.TabPage2.Controls.Add(Me.NcButton9)
        Me.TabPage2.Controls.Add(Me.SplitButton1)
        Me.TabPage2.Controls.Add(Me.SplitButton2)
        Me.TabPage2.Controls.Add(Me.NcCheckBox20)
        Me.TabPage2.Controls.Add(Me.NcCheckBox21)
        Me.TabPage2.Controls.Add(Me.NcCheckBox22)
        Me.TabPage2.Controls.Add(Me.NcCheckBox23)
        Me.TabPage2.Controls.Add(Me.NcCheckBox24)
        Me.TabPage2.Controls.Add(Me.NcCheckBox25)
        Me.TabPage2.Controls.Add(Me.NcCheckBox26)
        Me.TabPage2.Controls.Add(Me.NcTabControl2)
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.UseVisualStyleBackColor = False
        Me.TabPage2.Name = "TabPage2"
        '
        'LabelTopPanel2
        '
        Me.LabelTopPanel2.Controls.Add(Me.LabelTopPanel3)
        Me.LabelTopPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelTopPanel2.TabIndex = 0
        Me.LabelTopPanel2.Name = "LabelTopPanel2"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.NcCheckBox27)
        Me.TabPage3.Controls.Add(Me.NcCheckBox28)
        Me.TabPage3.Controls.Add(Me.NcCheckBox29)
        Me.TabPage3.Controls.Add(Me.NcCheckBox30)
        Me.TabPage3.Controls.Add(Me.NcCheckBox31)
        Me.TabPage3.Controls.Add(Me.NcCheckBox32)
        Me.TabPage3.Controls.Add(Me.NcCheckBox33)
        Me.TabPage3.Controls.Add(Me.NcCheckBox34)
        Me.TabPage3.Controls.Add(Me.NcCheckBox35)
        Me.TabPage3.Controls.Add(Me.NcCheckBox36)
        Me.TabPage3.Controls.Add(Me.NcCheckBox37)
        Me.TabPage3.Controls.Add(Me.NcCheckBox38)
        Me.TabPage3.Controls.Add(Me.NcCheckBox39)
        Me.TabPage3.Controls.Add(Me.NcCheckBox40)
        Me.TabPage3.Controls.Add(Me.SplitButton3)
        Me.TabPage3.Controls.Add(Me.SplitButton4)
        Me.TabPage3.Controls.Add(Me.SplitButton5)
        Me.TabPage3.Controls.Add(Me.SplitButton6)
        Me.TabPage3.Controls.Add(Me.SplitButton7)
        Me.TabPage3.Controls.Add(Me.NcLabel10)
        Me.TabPage3.Controls.Add(Me.SplitButton8)
        Me.TabPage3.Controls.Add(Me.NcLabel11)
        Me.TabPage3.Controls.Add(Me.SplitButton9)
        Me.TabPage3.Controls.Add(Me.NcLabel12)
        Me.TabPage3.Controls.Add(Me.SplitButton10)
        Me.TabPage3.Controls.Add(Me.NcLabel13)
        Me.TabPage3.Controls.Add(Me.SplitButton11)
        Me.TabPage3.Controls.Add(Me.NcLabel14)
        Me.TabPage3.Controls.Add(Me.SplitButton12)
        Me.TabPage3.Controls.Add(Me.NcLabel15)
        Me.TabPage3.Controls.Add(Me.SplitButton13)
        Me.TabPage3.Controls.Add(Me.SplitButton14)
        Me.TabPage3.Controls.Add(Me.SplitButton15)
        Me.TabPage3.Controls.Add(Me.SplitButton16)
        Me.TabPage3.Controls.Add(Me.SplitButton17)
        Me.TabPage3.Controls.Add(Me.SplitButton18)
        Me.TabPage3.Controls.Add(Me.SplitButton19)
        Me.TabPage3.Controls.Add(Me.SplitButton20)
        Me.TabPage3.Controls.Add(Me.NcTabControl3)
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.BackColor = System.Drawing.Color.White
        Me.TabPage3.UseVisualStyleBackColor = False
        Me.TabPage3.Name = "TabPage3"
        '
        'LabelTopPanel3
        '
        Me.LabelTopPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelTopPanel3.TabIndex = 0
        Me.LabelTopPanel3.Name = "LabelTopPanel3"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.SplitButton21)
        Me.TabPage4.Controls.Add(Me.SplitButton22)
        Me.TabPage4.Controls.Add(Me.NcPanel8)
        Me.TabPage4.Controls.Add(Me.NcPanel11)
        Me.TabPage4.Controls.Add(Me.NcPanel14)
        Me.TabPage4.Controls.Add(Me.NcPanel17)
        Me.TabPage4.Controls.Add(Me.NcPanel19)
        Me.TabPage4.Controls.Add(Me.NcPanel20)
        Me.TabPage4.Controls.Add(Me.NcButton18)
        Me.TabPage4.Controls.Add(Me.NcCheckBox48)
        Me.TabPage4.Controls.Add(Me.NcButton19)
        Me.TabPage4.Controls.Add(Me.NcCheckBox49)
        Me.TabPage4.Controls.Add(Me.OptionsTabs)
        Me.TabPage4.AutoScroll = True
        Me.TabPage4.BackColor = System.Drawing.Color.White
        Me.TabPage4.UseVisualStyleBackColor = False
        Me.TabPage4.Name = "TabPage4"
        '
        'LabelTopPanel4
        '
        Me.LabelTopPanel4.Controls.Add(Me.LabelTopPanel5)
        Me.LabelTopPanel4.Location = New System.Drawing.Point(8, 152)
        Me.LabelTopPanel4.Size = New System.Drawing.Size(376, 40)
        Me.LabelTopPanel4.TabIndex = 3
        Me.LabelTopPanel4.Name = "LabelTopPanel4"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.NcCheckBox50)
        Me.TabPage5.Controls.Add(Me.NcLabel16)
        Me.TabPage5.Controls.Add(Me.NcLabel17)
        Me.TabPage5.Controls.Add(Me.NcLabel18)
        Me.TabPage5.Controls.Add(Me.NcLabel20)
        Me.TabPage5.Controls.Add(Me.NcLabel21)
        Me.TabPage5.Controls.Add(Me.NcLabel23)
        Me.TabPage5.Controls.Add(Me.NcLabel24)
        Me.TabPage5.Controls.Add(Me.NcLabel25)
        Me.TabPage5.Controls.Add(Me.NcLabel26)
        Me.TabPage5.Controls.Add(Me.NcLabel27)
        Me.TabPage5.Controls.Add(Me.NcLabel28)
        Me.TabPage5.Controls.Add(Me.NcLabel29)
        Me.TabPage5.Controls.Add(Me.NcLabel30)
        Me.TabPage5.Controls.Add(Me.NcLabel31)
        Me.TabPage5.Controls.Add(Me.NcLabel32)
        Me.TabPage5.Controls.Add(Me.NcLabel33)
        Me.TabPage5.Controls.Add(Me.NcLabel34)
        Me.TabPage5.Controls.Add(Me.NcLabel36)
        Me.TabPage5.Controls.Add(Me.NcLabel37)
        Me.TabPage5.Controls.Add(Me.SplitButton23)
        Me.TabPage5.Controls.Add(Me.SplitButton24)
        Me.TabPage5.Controls.Add(Me.SplitButton25)
        Me.TabPage5.Controls.Add(Me.SplitButton26)
        Me.TabPage5.Controls.Add(Me.SplitButton27)
        Me.TabPage5.Controls.Add(Me.SplitButton28)
        Me.TabPage5.Controls.Add(Me.SplitButton29)
        Me.TabPage5.Controls.Add(Me.SplitButton30)
        Me.TabPage5.Controls.Add(Me.NcLabel38)
        Me.TabPage5.Controls.Add(Me.NcLabel39)
        Me.TabPage5.Controls.Add(Me.NcLabel40)
        Me.TabPage5.Controls.Add(Me.NcLabel41)
        Me.TabPage5.Controls.Add(Me.NcLabel42)
        Me.TabPage5.Controls.Add(Me.NcLabel43)
        Me.TabPage5.Controls.Add(Me.NcLabel45)
        Me.TabPage5.Controls.Add(Me.SplitButton31)
        Me.TabPage5.Controls.Add(Me.SplitButton32)
        Me.TabPage5.Controls.Add(Me.SplitButton33)
        Me.TabPage5.Controls.Add(Me.OptionsTabControl)
        Me.TabPage5.AutoScroll = True
        Me.TabPage5.BackColor = System.Drawing.Color.White
        Me.TabPage5.UseVisualStyleBackColor = False
        Me.TabPage5.Name = "TabPage5"
        '
        'LabelTopPanel5
        '
        Me.LabelTopPanel5.Controls.Add(Me.LabelTopPanel6)
        Me.LabelTopPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelTopPanel5.TabIndex = 0
        Me.LabelTopPanel5.Name = "LabelTopPanel5"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.SplitButton34)
        Me.TabPage6.Controls.Add(Me.SplitButton35)
        Me.TabPage6.Controls.Add(Me.SplitButton36)
        Me.TabPage6.Controls.Add(Me.SplitButton37)
        Me.TabPage6.Controls.Add(Me.SplitButton38)
        Me.TabPage6.Controls.Add(Me.NcLabel46)
        Me.TabPage6.Controls.Add(Me.NcLabel47)
        Me.TabPage6.Controls.Add(Me.NcLabel48)
        Me.TabPage6.Controls.Add(Me.NcLabel49)
        Me.TabPage6.Controls.Add(Me.NcLabel50)
        Me.TabPage6.Controls.Add(Me.NcLabel51)
        Me.TabPage6.Controls.Add(Me.NcLabel53)
        Me.TabPage6.Controls.Add(Me.SplitButton39)
        Me.TabPage6.Controls.Add(Me.SplitButton40)
        Me.TabPage6.Controls.Add(Me.SplitButton41)
        Me.TabPage6.Controls.Add(Me.SplitButton42)
        Me.TabPage6.Controls.Add(Me.SplitButton43)
        Me.TabPage6.Controls.Add(Me.SplitButton44)
        Me.TabPage6.Controls.Add(Me.SplitButton46)
        Me.TabPage6.Controls.Add(Me.NcLabel54)
        Me.TabPage6.Controls.Add(Me.NcLabel55)
        Me.TabPage6.Controls.Add(Me.NcLabel56)
        Me.TabPage6.Controls.Add(Me.NcLabel57)
        Me.TabPage6.Controls.Add(Me.NcLabel58)
        Me.TabPage6.Controls.Add(Me.NcLabel59)
        Me.TabPage6.Controls.Add(Me.NcLabel60)
        Me.TabPage6.Controls.Add(Me.NcLabel61)
        Me.TabPage6.Controls.Add(Me.SplitButton47)
        Me.TabPage6.Controls.Add(Me.SplitButton48)
        Me.TabPage6.Controls.Add(Me.SplitButton49)
        Me.TabPage6.Controls.Add(Me.SplitButton50)
        Me.TabPage6.Controls.Add(Me.SplitButton51)
        Me.TabPage6.Controls.Add(Me.SplitButton52)
        Me.TabPage6.Controls.Add(Me.SplitButton53)
        Me.TabPage6.Controls.Add(Me.SplitButton54)
        Me.TabPage6.Controls.Add(Me.NcLabel62)
        Me.TabPage6.Controls.Add(Me.NcLabel63)
        Me.TabPage6.Controls.Add(Me.NcLabel64)
        Me.TabPage6.Controls.Add(Me.MainTabControl2)
        Me.TabPage6.AutoScroll = True
        Me.TabPage6.BackColor = System.Drawing.Color.White
        Me.TabPage6.UseVisualStyleBackColor = False
        Me.TabPage6.Name = "TabPage6"
        '
        'LabelTopPanel6
        '
        Me.LabelTopPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelTopPanel6.TabIndex = 0
        Me.LabelTopPanel6.Name = "LabelTopPanel6"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.NcLabel65)
        Me.TabPage7.Controls.Add(Me.NcLabel66)
        Me.TabPage7.Controls.Add(Me.NcLabel67)
        Me.TabPage7.Controls.Add(Me.NcLabel68)
        Me.TabPage7.Controls.Add(Me.NcLabel69)
        Me.TabPage7.Controls.Add(Me.SplitButton55)
        Me.TabPage7.Controls.Add(Me.SplitButton56)
        Me.TabPage7.Controls.Add(Me.SplitButton57)
        Me.TabPage7.Controls.Add(Me.SplitButton58)
        Me.TabPage7.Controls.Add(Me.SplitButton59)
        Me.TabPage7.Controls.Add(Me.SplitButton60)
        Me.TabPage7.Controls.Add(Me.SplitButton61)
        Me.TabPage7.Controls.Add(Me.SplitButton62)
        Me.TabPage7.Controls.Add(Me.NcLabel70)
        Me.TabPage7.Controls.Add(Me.NcLabel71)
        Me.TabPage7.Controls.Add(Me.NcLabel72)
        Me.TabPage7.Controls.Add(Me.NcLabel73)
        Me.TabPage7.Controls.Add(Me.NcLabel74)
        Me.TabPage7.Controls.Add(Me.NcLabel75)
        Me.TabPage7.Controls.Add(Me.NcLabel76)
        Me.TabPage7.Controls.Add(Me.NcLabel77)
        Me.TabPage7.Controls.Add(Me.SplitButton63)
        Me.TabPage7.Controls.Add(Me.SplitButton64)
        Me.TabPage7.Controls.Add(Me.SplitButton65)
        Me.TabPage7.Controls.Add(Me.SplitButton66)
        Me.TabPage7.Controls.Add(Me.SplitButton67)
        Me.TabPage7.Controls.Add(Me.SplitButton68)
        Me.TabPage7.Controls.Add(Me.SplitButton69)
        Me.TabPage7.Controls.Add(Me.SplitButton70)
        Me.TabPage7.Controls.Add(Me.NcLabel79)
        Me.TabPage7.Controls.Add(Me.NcLabel80)
        Me.TabPage7.Controls.Add(Me.NcLabel81)
        Me.TabPage7.Controls.Add(Me.NcLabel82)
        Me.TabPage7.Controls.Add(Me.NcLabel83)
        Me.TabPage7.Controls.Add(Me.NcLabel85)
        Me.TabPage7.Controls.Add(Me.SplitButton71)
        Me.TabPage7.Controls.Add(Me.SplitButton72)
        Me.TabPage7.Controls.Add(Me.SplitButton73)
        Me.TabPage7.Controls.Add(Me.TabControl1)
        Me.TabPage7.AutoScroll = True
        Me.TabPage7.BackColor = System.Drawing.Color.White
        Me.TabPage7.UseVisualStyleBackColor = False
        Me.TabPage7.Name = "TabPage7"
        '
        'LabelTopPanel7
        '
        Me.LabelTopPanel7.Controls.Add(Me.LabelTopPanel8)
        Me.LabelTopPanel7.Location = New System.Drawing.Point(8, 198)
        Me.LabelTopPanel7.Size = New System.Drawing.Size(376, 40)
        Me.LabelTopPanel7.TabIndex = 4
        Me.LabelTopPanel7.Name = "LabelTopPanel7"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.SplitButton74)
        Me.TabPage8.Controls.Add(Me.SplitButton75)
        Me.TabPage8.Controls.Add(Me.SplitButton76)
        Me.TabPage8.Controls.Add(Me.SplitButton77)
        Me.TabPage8.Controls.Add(Me.SplitButton78)
        Me.TabPage8.Controls.Add(Me.NcLabel86)
        Me.TabPage8.Controls.Add(Me.NcLabel87)
        Me.TabPage8.Controls.Add(Me.NcLabel88)
        Me.TabPage8.Controls.Add(Me.NcLabel89)
        Me.TabPage8.Controls.Add(Me.NcLabel90)
        Me.TabPage8.Controls.Add(Me.NcLabel91)
        Me.TabPage8.Controls.Add(Me.NcLabel92)
        Me.TabPage8.Controls.Add(Me.NcLabel93)
        Me.TabPage8.Controls.Add(Me.SplitButton79)
        Me.TabPage8.Controls.Add(Me.SplitButton80)
        Me.TabPage8.Controls.Add(Me.SplitButton81)
        Me.TabPage8.Controls.Add(Me.SplitButton82)
        Me.TabPage8.Controls.Add(Me.SplitButton83)
        Me.TabPage8.Controls.Add(Me.SplitButton84)
        Me.TabPage8.Controls.Add(Me.SplitButton85)
        Me.TabPage8.Controls.Add(Me.SplitButton86)
        Me.TabPage8.Controls.Add(Me.NcLabel94)
        Me.TabPage8.Controls.Add(Me.NcLabel95)
        Me.TabPage8.Controls.Add(Me.NcLabel96)
        Me.TabPage8.Controls.Add(Me.NcLabel97)
        Me.TabPage8.Controls.Add(Me.NcLabel98)
        Me.TabPage8.Controls.Add(Me.NcLabel99)
        Me.TabPage8.Controls.Add(Me.NcLabel100)
        Me.TabPage8.Controls.Add(Me.NcLabel101)
        Me.TabPage8.Controls.Add(Me.SplitButton87)
        Me.TabPage8.Controls.Add(Me.SplitButton88)
        Me.TabPage8.Controls.Add(Me.SplitButton89)
        Me.TabPage8.Controls.Add(Me.SplitButton90)
        Me.TabPage8.Controls.Add(Me.SplitButton91)
        Me.TabPage8.Controls.Add(Me.SplitButton92)
        Me.TabPage8.Controls.Add(Me.SplitButton93)
        Me.TabPage8.Controls.Add(Me.NcLabel102)
        Me.TabPage8.Controls.Add(Me.NcLabel104)
        Me.TabPage8.AutoScroll = True
        Me.TabPage8.BackColor = System.Drawing.Color.White
        Me.TabPage8.UseVisualStyleBackColor = False
        Me.TabPage8.Name = "TabPage8"
        '
        'LabelTopPanel8
        '
        Me.LabelTopPanel8.Controls.Add(Me.LabelTopPanel9)
        Me.LabelTopPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelTopPanel8.TabIndex = 0
        Me.LabelTopPanel8.Name = "LabelTopPanel8"
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.NcLabel105)
        Me.TabPage9.Controls.Add(Me.SplitButton95)
        Me.TabPage9.Controls.Add(Me.SplitButton96)
        Me.TabPage9.Controls.Add(Me.SplitButton97)
        Me.TabPage9.Controls.Add(Me.SplitButton98)
        Me.TabPage9.Controls.Add(Me.NcLabel106)
        Me.TabPage9.Controls.Add(Me.NcLabel107)
        Me.TabPage9.Controls.Add(Me.NcLabel108)
        Me.TabPage9.Controls.Add(Me.NcLabel109)
        Me.TabPage9.Controls.Add(Me.SplitButton99)
        Me.TabPage9.Controls.Add(Me.SplitButton100)
        Me.TabPage9.Controls.Add(Me.SplitButton101)
        Me.TabPage9.Controls.Add(Me.SplitButton102)
        Me.TabPage9.Controls.Add(Me.LabelTopPanel10)
        Me.TabPage9.Controls.Add(Me.NcCheckBox61)
        Me.TabPage9.Controls.Add(Me.NcCheckBox62)
        Me.TabPage9.Controls.Add(Me.NcCheckBox63)
        Me.TabPage9.Controls.Add(Me.NcCheckBox64)
        Me.TabPage9.Controls.Add(Me.NcCheckBox65)
        Me.TabPage9.Controls.Add(Me.NcPanel21)
        Me.TabPage9.AutoScroll = True
        Me.TabPage9.BackColor = System.Drawing.Color.White
        Me.TabPage9.UseVisualStyleBackColor = False
        Me.TabPage9.Name = "TabPage9"
        '
        'LabelTopPanel9
        '
        Me.LabelTopPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelTopPanel9.TabIndex = 0
        Me.LabelTopPanel9.Name = "LabelTopPanel9"
        '
        'NcPanel3
        '
        Me.NcPanel3.Controls.Add(Me.NcPanel4)
        Me.NcPanel3.Location = New System.Drawing.Point(8, 244)
        Me.NcPanel3.Size = New System.Drawing.Size(376, 150)
        Me.NcPanel3.TabIndex = 5
        Me.NcPanel3.Name = "NcPanel3"
        '
        'NcPanel4
        '
        Me.NcPanel4.Controls.Add(Me.NcPanel5)
        Me.NcPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel4.TabIndex = 0
        Me.NcPanel4.Name = "NcPanel4"
        '
        'ToolTip
        '
        '
        'NcPanel5
        '
        Me.NcPanel5.Controls.Add(Me.NcLabel1)
        Me.NcPanel5.Controls.Add(Me.NcLabel2)
        Me.NcPanel5.Controls.Add(Me.NcLabel3)
        Me.NcPanel5.Controls.Add(Me.NcLabel4)
        Me.NcPanel5.Controls.Add(Me.NcCheckBox1)
        Me.NcPanel5.Controls.Add(Me.NcCheckBox2)
        Me.NcPanel5.Controls.Add(Me.NcCheckBox3)
        Me.NcPanel5.Controls.Add(Me.NcCheckBox4)
        Me.NcPanel5.Controls.Add(Me.NcCheckBox5)
        Me.NcPanel5.Controls.Add(Me.NcCheckBox6)
        Me.NcPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel5.TabIndex = 0
        Me.NcPanel5.Name = "NcPanel5"
        '
        'NcLabel1
        '
        Me.NcLabel1.Location = New System.Drawing.Point(8, 6)
        Me.NcLabel1.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel1.TabIndex = 0
        Me.NcLabel1.Name = "NcLabel1"
        '
        'NcLabel2
        '
        Me.NcLabel2.Location = New System.Drawing.Point(196, 6)
        Me.NcLabel2.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel2.TabIndex = 1
        Me.NcLabel2.Name = "NcLabel2"
        '
        'NcLabel3
        '
        Me.NcLabel3.Location = New System.Drawing.Point(8, 32)
        Me.NcLabel3.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel3.TabIndex = 2
        Me.NcLabel3.Name = "NcLabel3"
        '
        'NcLabel4
        '
        Me.NcLabel4.Location = New System.Drawing.Point(196, 32)
        Me.NcLabel4.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel4.TabIndex = 3
        Me.NcLabel4.Name = "NcLabel4"
        '
        'NcCheckBox1
        '
        Me.NcCheckBox1.Location = New System.Drawing.Point(8, 58)
        Me.NcCheckBox1.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox1.TabIndex = 4
        Me.NcCheckBox1.Name = "NcCheckBox1"
        '
        'NcCheckBox2
        '
        Me.NcCheckBox2.Location = New System.Drawing.Point(196, 58)
        Me.NcCheckBox2.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox2.TabIndex = 5
        Me.NcCheckBox2.Name = "NcCheckBox2"
        '
        'NcCheckBox3
        '
        Me.NcCheckBox3.Location = New System.Drawing.Point(8, 86)
        Me.NcCheckBox3.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox3.TabIndex = 6
        Me.NcCheckBox3.Name = "NcCheckBox3"
        '
        'NcCheckBox4
        '
        Me.NcCheckBox4.Location = New System.Drawing.Point(196, 86)
        Me.NcCheckBox4.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox4.TabIndex = 7
        Me.NcCheckBox4.Name = "NcCheckBox4"
        '
        'NcCheckBox5
        '
        Me.NcCheckBox5.Location = New System.Drawing.Point(8, 114)
        Me.NcCheckBox5.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox5.TabIndex = 8
        Me.NcCheckBox5.Name = "NcCheckBox5"
        '
        'NcCheckBox6
        '
        Me.NcCheckBox6.Location = New System.Drawing.Point(196, 114)
        Me.NcCheckBox6.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox6.TabIndex = 9
        Me.NcCheckBox6.Name = "NcCheckBox6"
        '
        'NcCheckBox7
        '
        Me.NcCheckBox7.Location = New System.Drawing.Point(8, 400)
        Me.NcCheckBox7.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox7.TabIndex = 6
        Me.NcCheckBox7.Name = "NcCheckBox7"
        '
        'NcCheckBox8
        '
        Me.NcCheckBox8.Location = New System.Drawing.Point(196, 400)
        Me.NcCheckBox8.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox8.TabIndex = 7
        Me.NcCheckBox8.Name = "NcCheckBox8"
        '
        'NcCheckBox9
        '
        Me.NcCheckBox9.Location = New System.Drawing.Point(8, 428)
        Me.NcCheckBox9.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox9.TabIndex = 8
        Me.NcCheckBox9.Name = "NcCheckBox9"
        '
        'NcCheckBox10
        '
        Me.NcCheckBox10.Location = New System.Drawing.Point(196, 428)
        Me.NcCheckBox10.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox10.TabIndex = 9
        Me.NcCheckBox10.Name = "NcCheckBox10"
        '
        'BlueTopPanel
        '
        Me.BlueTopPanel.Controls.Add(Me.NcLabel5)
        Me.BlueTopPanel.Controls.Add(Me.NcLabel6)
        Me.BlueTopPanel.Controls.Add(Me.HeadingLine1)
        Me.BlueTopPanel.Controls.Add(Me.HeadingUnderline2)
        Me.BlueTopPanel.Controls.Add(Me.NcLabel7)
        Me.BlueTopPanel.Location = New System.Drawing.Point(8, 456)
        Me.BlueTopPanel.Size = New System.Drawing.Size(376, 94)
        Me.BlueTopPanel.TabIndex = 10
        Me.BlueTopPanel.Name = "BlueTopPanel"
        '
        'NcLabel5
        '
        Me.NcLabel5.Location = New System.Drawing.Point(8, 6)
        Me.NcLabel5.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel5.TabIndex = 0
        Me.NcLabel5.Name = "NcLabel5"
        '
        'NcLabel6
        '
        Me.NcLabel6.Location = New System.Drawing.Point(196, 6)
        Me.NcLabel6.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel6.TabIndex = 1
        Me.NcLabel6.Name = "NcLabel6"
        '
        'HeadingLine1
        '
        Me.HeadingLine1.Location = New System.Drawing.Point(8, 32)
        Me.HeadingLine1.Size = New System.Drawing.Size(364, 8)
        Me.HeadingLine1.TabIndex = 2
        Me.HeadingLine1.Name = "HeadingLine1"
        '
        'HeadingUnderline2
        '
        Me.HeadingUnderline2.Location = New System.Drawing.Point(8, 46)
        Me.HeadingUnderline2.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline2.TabIndex = 3
        Me.HeadingUnderline2.Name = "HeadingUnderline2"
        '
        'NcLabel7
        '
        Me.NcLabel7.Location = New System.Drawing.Point(8, 60)
        Me.NcLabel7.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel7.TabIndex = 4
        Me.NcLabel7.Name = "NcLabel7"
        '
        'NcLabel8
        '
        Me.NcLabel8.Location = New System.Drawing.Point(8, 8)
        Me.NcLabel8.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel8.TabIndex = 0
        Me.NcLabel8.Name = "NcLabel8"
        '
        'NcComboBox1
        '
        Me.NcComboBox1.Location = New System.Drawing.Point(196, 8)
        Me.NcComboBox1.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox1.TabIndex = 1
        Me.NcComboBox1.Name = "NcComboBox1"
        '
        'NcComboBox2
        '
        Me.NcComboBox2.Location = New System.Drawing.Point(8, 36)
        Me.NcComboBox2.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox2.TabIndex = 2
        Me.NcComboBox2.Name = "NcComboBox2"
        '
        'NcLabel9
        '
        Me.NcLabel9.Location = New System.Drawing.Point(196, 36)
        Me.NcLabel9.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel9.TabIndex = 3
        Me.NcLabel9.Name = "NcLabel9"
        '
        'NcPanel6
        '
        Me.NcPanel6.Controls.Add(Me.NcCheckBox11)
        Me.NcPanel6.Controls.Add(Me.NcCheckBox12)
        Me.NcPanel6.Controls.Add(Me.NcComboBox3)
        Me.NcPanel6.Controls.Add(Me.NcButton3)
        Me.NcPanel6.Location = New System.Drawing.Point(8, 64)
        Me.NcPanel6.Size = New System.Drawing.Size(376, 74)
        Me.NcPanel6.TabIndex = 4
        Me.NcPanel6.Name = "NcPanel6"
        '
        'NcCheckBox11
        '
        Me.NcCheckBox11.Location = New System.Drawing.Point(8, 6)
        Me.NcCheckBox11.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox11.TabIndex = 0
        Me.NcCheckBox11.Name = "NcCheckBox11"
        '
        'NcCheckBox12
        '
        Me.NcCheckBox12.Location = New System.Drawing.Point(196, 6)
        Me.NcCheckBox12.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox12.TabIndex = 1
        Me.NcCheckBox12.Name = "NcCheckBox12"
        '
        'NcComboBox3
        '
        Me.NcComboBox3.Location = New System.Drawing.Point(8, 34)
        Me.NcComboBox3.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox3.TabIndex = 2
        Me.NcComboBox3.Name = "NcComboBox3"
        '
        'NcButton3
        '
        Me.NcButton3.Location = New System.Drawing.Point(196, 34)
        Me.NcButton3.Size = New System.Drawing.Size(90, 26)
        Me.NcButton3.TabIndex = 3
        Me.NcButton3.Name = "NcButton3"
        '
        'NcPanel7
        '
        Me.NcPanel7.Controls.Add(Me.NcCheckBox13)
        Me.NcPanel7.Controls.Add(Me.NcCheckBox14)
        Me.NcPanel7.Controls.Add(Me.NcComboBox4)
        Me.NcPanel7.Controls.Add(Me.NcButton4)
        Me.NcPanel7.Controls.Add(Me.NcComboBox5)
        Me.NcPanel7.Controls.Add(Me.NcButton5)
        Me.NcPanel7.Controls.Add(Me.NcButton6)
        Me.NcPanel7.Controls.Add(Me.NcCheckBox15)
        Me.NcPanel7.Controls.Add(Me.NcCheckBox16)
        Me.NcPanel7.Controls.Add(Me.NcButton7)
        Me.NcPanel7.Location = New System.Drawing.Point(8, 144)
        Me.NcPanel7.Size = New System.Drawing.Size(376, 170)
        Me.NcPanel7.TabIndex = 5
        Me.NcPanel7.Name = "NcPanel7"
        '
        'NcCheckBox13
        '
        Me.NcCheckBox13.Location = New System.Drawing.Point(8, 6)
        Me.NcCheckBox13.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox13.TabIndex = 0
        Me.NcCheckBox13.Name = "NcCheckBox13"
        '
        'NcCheckBox14
        '
        Me.NcCheckBox14.Location = New System.Drawing.Point(196, 6)
        Me.NcCheckBox14.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox14.TabIndex = 1
        Me.NcCheckBox14.Name = "NcCheckBox14"
        '
        'NcComboBox4
        '
        Me.NcComboBox4.Location = New System.Drawing.Point(8, 34)
        Me.NcComboBox4.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox4.TabIndex = 2
        Me.NcComboBox4.Name = "NcComboBox4"
        '
        'NcButton4
        '
        Me.NcButton4.Location = New System.Drawing.Point(196, 34)
        Me.NcButton4.Size = New System.Drawing.Size(90, 26)
        Me.NcButton4.TabIndex = 3
        Me.NcButton4.Name = "NcButton4"
        '
        'NcComboBox5
        '
        Me.NcComboBox5.Location = New System.Drawing.Point(8, 66)
        Me.NcComboBox5.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox5.TabIndex = 4
        Me.NcComboBox5.Name = "NcComboBox5"
        '
        'NcButton5
        '
        Me.NcButton5.Location = New System.Drawing.Point(196, 66)
        Me.NcButton5.Size = New System.Drawing.Size(90, 26)
        Me.NcButton5.TabIndex = 5
        Me.NcButton5.Name = "NcButton5"
        '
        'NcButton6
        '
        Me.NcButton6.Location = New System.Drawing.Point(8, 98)
        Me.NcButton6.Size = New System.Drawing.Size(90, 26)
        Me.NcButton6.TabIndex = 6
        Me.NcButton6.Name = "NcButton6"
        '
        'NcCheckBox15
        '
        Me.NcCheckBox15.Location = New System.Drawing.Point(196, 98)
        Me.NcCheckBox15.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox15.TabIndex = 7
        Me.NcCheckBox15.Name = "NcCheckBox15"
        '
        'NcCheckBox16
        '
        Me.NcCheckBox16.Location = New System.Drawing.Point(8, 130)
        Me.NcCheckBox16.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox16.TabIndex = 8
        Me.NcCheckBox16.Name = "NcCheckBox16"
        '
        'NcButton7
        '
        Me.NcButton7.Location = New System.Drawing.Point(196, 130)
        Me.NcButton7.Size = New System.Drawing.Size(90, 26)
        Me.NcButton7.TabIndex = 9
        Me.NcButton7.Name = "NcButton7"
        '
        'NcButton8
        '
        Me.NcButton8.Location = New System.Drawing.Point(8, 320)
        Me.NcButton8.Size = New System.Drawing.Size(90, 26)
        Me.NcButton8.TabIndex = 6
        Me.NcButton8.Name = "NcButton8"
        '
        'NcComboBox6
        '
        Me.NcComboBox6.Location = New System.Drawing.Point(196, 320)
        Me.NcComboBox6.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox6.TabIndex = 7
        Me.NcComboBox6.Name = "NcComboBox6"
        '
        'NcCheckBox17
        '
        Me.NcCheckBox17.Location = New System.Drawing.Point(8, 352)
        Me.NcCheckBox17.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox17.TabIndex = 8
        Me.NcCheckBox17.Name = "NcCheckBox17"
        '
        'NcComboBox7
        '
        Me.NcComboBox7.Location = New System.Drawing.Point(196, 352)
        Me.NcComboBox7.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox7.TabIndex = 9
        Me.NcComboBox7.Name = "NcComboBox7"
        '
        'NcComboBox8
        '
        Me.NcComboBox8.Location = New System.Drawing.Point(8, 380)
        Me.NcComboBox8.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox8.TabIndex = 10
        Me.NcComboBox8.Name = "NcComboBox8"
        '
        'NcCheckBox18
        '
        Me.NcCheckBox18.Location = New System.Drawing.Point(196, 380)
        Me.NcCheckBox18.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox18.TabIndex = 11
        Me.NcCheckBox18.Name = "NcCheckBox18"
        '
        'NcCheckBox19
        '
        Me.NcCheckBox19.Location = New System.Drawing.Point(8, 408)
        Me.NcCheckBox19.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox19.TabIndex = 12
        Me.NcCheckBox19.Name = "NcCheckBox19"
        '
        'NcComboBox9
        '
        Me.NcComboBox9.Location = New System.Drawing.Point(196, 408)
        Me.NcComboBox9.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox9.TabIndex = 13
        Me.NcComboBox9.Name = "NcComboBox9"
        '
        'NcButton9
        '
        Me.NcButton9.Location = New System.Drawing.Point(8, 436)
        Me.NcButton9.Size = New System.Drawing.Size(90, 26)
        Me.NcButton9.TabIndex = 14
        Me.NcButton9.Name = "NcButton9"
        '
        'SplitButton1
        '
        Me.SplitButton1.Location = New System.Drawing.Point(196, 436)
        Me.SplitButton1.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton1.TabIndex = 15
        Me.SplitButton1.Name = "SplitButton1"
        '
        'SplitButton2
        '
        Me.SplitButton2.Location = New System.Drawing.Point(8, 468)
        Me.SplitButton2.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton2.TabIndex = 16
        Me.SplitButton2.Name = "SplitButton2"
        '
        'NcCheckBox20
        '
        Me.NcCheckBox20.Location = New System.Drawing.Point(196, 468)
        Me.NcCheckBox20.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox20.TabIndex = 17
        Me.NcCheckBox20.Name = "NcCheckBox20"
        '
        'NcCheckBox21
        '
        Me.NcCheckBox21.Location = New System.Drawing.Point(8, 500)
        Me.NcCheckBox21.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox21.TabIndex = 18
        Me.NcCheckBox21.Name = "NcCheckBox21"
        '
        'NcCheckBox22
        '
        Me.NcCheckBox22.Location = New System.Drawing.Point(196, 500)
        Me.NcCheckBox22.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox22.TabIndex = 19
        Me.NcCheckBox22.Name = "NcCheckBox22"
        '
        'NcCheckBox23
        '
        Me.NcCheckBox23.Location = New System.Drawing.Point(8, 528)
        Me.NcCheckBox23.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox23.TabIndex = 20
        Me.NcCheckBox23.Name = "NcCheckBox23"
        '
        'NcCheckBox24
        '
        Me.NcCheckBox24.Location = New System.Drawing.Point(196, 528)
        Me.NcCheckBox24.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox24.TabIndex = 21
        Me.NcCheckBox24.Name = "NcCheckBox24"
        '
        'NcCheckBox25
        '
        Me.NcCheckBox25.Location = New System.Drawing.Point(8, 556)
        Me.NcCheckBox25.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox25.TabIndex = 22
        Me.NcCheckBox25.Name = "NcCheckBox25"
        '
        'NcCheckBox26
        '
        Me.NcCheckBox26.Location = New System.Drawing.Point(196, 556)
        Me.NcCheckBox26.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox26.TabIndex = 23
        Me.NcCheckBox26.Name = "NcCheckBox26"
        '
        'NcCheckBox27
        '
        Me.NcCheckBox27.Location = New System.Drawing.Point(8, 8)
        Me.NcCheckBox27.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox27.TabIndex = 0
        Me.NcCheckBox27.Name = "NcCheckBox27"
        '
        'NcCheckBox28
        '
        Me.NcCheckBox28.Location = New System.Drawing.Point(196, 8)
        Me.NcCheckBox28.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox28.TabIndex = 1
        Me.NcCheckBox28.Name = "NcCheckBox28"
        '
        'NcCheckBox29
        '
        Me.NcCheckBox29.Location = New System.Drawing.Point(8, 36)
        Me.NcCheckBox29.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox29.TabIndex = 2
        Me.NcCheckBox29.Name = "NcCheckBox29"
        '
        'NcCheckBox30
        '
        Me.NcCheckBox30.Location = New System.Drawing.Point(196, 36)
        Me.NcCheckBox30.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox30.TabIndex = 3
        Me.NcCheckBox30.Name = "NcCheckBox30"
        '
        'NcCheckBox31
        '
        Me.NcCheckBox31.Location = New System.Drawing.Point(8, 64)
        Me.NcCheckBox31.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox31.TabIndex = 4
        Me.NcCheckBox31.Name = "NcCheckBox31"
        '
        'NcCheckBox32
        '
        Me.NcCheckBox32.Location = New System.Drawing.Point(196, 64)
        Me.NcCheckBox32.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox32.TabIndex = 5
        Me.NcCheckBox32.Name = "NcCheckBox32"
        '
        'NcCheckBox33
        '
        Me.NcCheckBox33.Location = New System.Drawing.Point(8, 92)
        Me.NcCheckBox33.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox33.TabIndex = 6
        Me.NcCheckBox33.Name = "NcCheckBox33"
        '
        'NcCheckBox34
        '
        Me.NcCheckBox34.Location = New System.Drawing.Point(196, 92)
        Me.NcCheckBox34.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox34.TabIndex = 7
        Me.NcCheckBox34.Name = "NcCheckBox34"
        '
        'NcCheckBox35
        '
        Me.NcCheckBox35.Location = New System.Drawing.Point(8, 120)
        Me.NcCheckBox35.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox35.TabIndex = 8
        Me.NcCheckBox35.Name = "NcCheckBox35"
        '
        'NcCheckBox36
        '
        Me.NcCheckBox36.Location = New System.Drawing.Point(196, 120)
        Me.NcCheckBox36.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox36.TabIndex = 9
        Me.NcCheckBox36.Name = "NcCheckBox36"
        '
        'NcCheckBox37
        '
        Me.NcCheckBox37.Location = New System.Drawing.Point(8, 148)
        Me.NcCheckBox37.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox37.TabIndex = 10
        Me.NcCheckBox37.Name = "NcCheckBox37"
        '
        'NcCheckBox38
        '
        Me.NcCheckBox38.Location = New System.Drawing.Point(196, 148)
        Me.NcCheckBox38.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox38.TabIndex = 11
        Me.NcCheckBox38.Name = "NcCheckBox38"
        '
        'NcCheckBox39
        '
        Me.NcCheckBox39.Location = New System.Drawing.Point(8, 176)
        Me.NcCheckBox39.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox39.TabIndex = 12
        Me.NcCheckBox39.Name = "NcCheckBox39"
        '
        'NcCheckBox40
        '
        Me.NcCheckBox40.Location = New System.Drawing.Point(196, 176)
        Me.NcCheckBox40.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox40.TabIndex = 13
        Me.NcCheckBox40.Name = "NcCheckBox40"
        '
        'SplitButton3
        '
        Me.SplitButton3.Location = New System.Drawing.Point(8, 204)
        Me.SplitButton3.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton3.TabIndex = 14
        Me.SplitButton3.Name = "SplitButton3"
        '
        'SplitButton4
        '
        Me.SplitButton4.Location = New System.Drawing.Point(196, 204)
        Me.SplitButton4.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton4.TabIndex = 15
        Me.SplitButton4.Name = "SplitButton4"
        '
        'SplitButton5
        '
        Me.SplitButton5.Location = New System.Drawing.Point(8, 236)
        Me.SplitButton5.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton5.TabIndex = 16
        Me.SplitButton5.Name = "SplitButton5"
        '
        'SplitButton6
        '
        Me.SplitButton6.Location = New System.Drawing.Point(196, 236)
        Me.SplitButton6.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton6.TabIndex = 17
        Me.SplitButton6.Name = "SplitButton6"
        '
        'SplitButton7
        '
        Me.SplitButton7.Location = New System.Drawing.Point(8, 268)
        Me.SplitButton7.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton7.TabIndex = 18
        Me.SplitButton7.Name = "SplitButton7"
        '
        'NcLabel10
        '
        Me.NcLabel10.Location = New System.Drawing.Point(196, 268)
        Me.NcLabel10.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel10.TabIndex = 19
        Me.NcLabel10.Name = "NcLabel10"
        '
        'SplitButton8
        '
        Me.SplitButton8.Location = New System.Drawing.Point(8, 300)
        Me.SplitButton8.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton8.TabIndex = 20
        Me.SplitButton8.Name = "SplitButton8"
        '
        'NcLabel11
        '
        Me.NcLabel11.Location = New System.Drawing.Point(196, 300)
        Me.NcLabel11.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel11.TabIndex = 21
        Me.NcLabel11.Name = "NcLabel11"
        '
        'SplitButton9
        '
        Me.SplitButton9.Location = New System.Drawing.Point(8, 332)
        Me.SplitButton9.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton9.TabIndex = 22
        Me.SplitButton9.Name = "SplitButton9"
        '
        'NcLabel12
        '
        Me.NcLabel12.Location = New System.Drawing.Point(196, 332)
        Me.NcLabel12.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel12.TabIndex = 23
        Me.NcLabel12.Name = "NcLabel12"
        '
        'SplitButton10
        '
        Me.SplitButton10.Location = New System.Drawing.Point(8, 364)
        Me.SplitButton10.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton10.TabIndex = 24
        Me.SplitButton10.Name = "SplitButton10"
        '
        'NcLabel13
        '
        Me.NcLabel13.Location = New System.Drawing.Point(196, 364)
        Me.NcLabel13.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel13.TabIndex = 25
        Me.NcLabel13.Name = "NcLabel13"
        '
        'SplitButton11
        '
        Me.SplitButton11.Location = New System.Drawing.Point(8, 396)
        Me.SplitButton11.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton11.TabIndex = 26
        Me.SplitButton11.Name = "SplitButton11"
        '
        'NcLabel14
        '
        Me.NcLabel14.Location = New System.Drawing.Point(196, 396)
        Me.NcLabel14.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel14.TabIndex = 27
        Me.NcLabel14.Name = "NcLabel14"
        '
        'SplitButton12
        '
        Me.SplitButton12.Location = New System.Drawing.Point(8, 428)
        Me.SplitButton12.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton12.TabIndex = 28
        Me.SplitButton12.Name = "SplitButton12"
        '
        'NcLabel15
        '
        Me.NcLabel15.Location = New System.Drawing.Point(196, 428)
        Me.NcLabel15.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel15.TabIndex = 29
        Me.NcLabel15.Name = "NcLabel15"
        '
        'SplitButton13
        '
        Me.SplitButton13.Location = New System.Drawing.Point(8, 460)
        Me.SplitButton13.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton13.TabIndex = 30
        Me.SplitButton13.Name = "SplitButton13"
        '
        'SplitButton14
        '
        Me.SplitButton14.Location = New System.Drawing.Point(196, 460)
        Me.SplitButton14.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton14.TabIndex = 31
        Me.SplitButton14.Name = "SplitButton14"
        '
        'SplitButton15
        '
        Me.SplitButton15.Location = New System.Drawing.Point(8, 492)
        Me.SplitButton15.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton15.TabIndex = 32
        Me.SplitButton15.Name = "SplitButton15"
        '
        'SplitButton16
        '
        Me.SplitButton16.Location = New System.Drawing.Point(196, 492)
        Me.SplitButton16.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton16.TabIndex = 33
        Me.SplitButton16.Name = "SplitButton16"
        '
        'SplitButton17
        '
        Me.SplitButton17.Location = New System.Drawing.Point(8, 524)
        Me.SplitButton17.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton17.TabIndex = 34
        Me.SplitButton17.Name = "SplitButton17"
        '
        'SplitButton18
        '
        Me.SplitButton18.Location = New System.Drawing.Point(196, 524)
        Me.SplitButton18.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton18.TabIndex = 35
        Me.SplitButton18.Name = "SplitButton18"
        '
        'SplitButton19
        '
        Me.SplitButton19.Location = New System.Drawing.Point(8, 556)
        Me.SplitButton19.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton19.TabIndex = 36
        Me.SplitButton19.Name = "SplitButton19"
        '
        'SplitButton20
        '
        Me.SplitButton20.Location = New System.Drawing.Point(196, 556)
        Me.SplitButton20.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton20.TabIndex = 37
        Me.SplitButton20.Name = "SplitButton20"
        '
        'SplitButton21
        '
        Me.SplitButton21.Location = New System.Drawing.Point(8, 8)
        Me.SplitButton21.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton21.TabIndex = 0
        Me.SplitButton21.Name = "SplitButton21"
        '
        'SplitButton22
        '
        Me.SplitButton22.Location = New System.Drawing.Point(196, 8)
        Me.SplitButton22.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton22.TabIndex = 1
        Me.SplitButton22.Name = "SplitButton22"
        '
        'NcPanel8
        '
        Me.NcPanel8.Controls.Add(Me.NcPanel9)
        Me.NcPanel8.Location = New System.Drawing.Point(8, 40)
        Me.NcPanel8.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel8.TabIndex = 2
        Me.NcPanel8.Name = "NcPanel8"
        '
        'NcPanel9
        '
        Me.NcPanel9.Controls.Add(Me.NcPanel10)
        Me.NcPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel9.TabIndex = 0
        Me.NcPanel9.Name = "NcPanel9"
        '
        'NcPanel10
        '
        Me.NcPanel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel10.TabIndex = 0
        Me.NcPanel10.Name = "NcPanel10"
        '
        'NcPanel11
        '
        Me.NcPanel11.Controls.Add(Me.NcPanel12)
        Me.NcPanel11.Location = New System.Drawing.Point(8, 86)
        Me.NcPanel11.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel11.TabIndex = 3
        Me.NcPanel11.Name = "NcPanel11"
        '
        'NcPanel12
        '
        Me.NcPanel12.Controls.Add(Me.NcPanel13)
        Me.NcPanel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel12.TabIndex = 0
        Me.NcPanel12.Name = "NcPanel12"
        '
        'NcPanel13
        '
        Me.NcPanel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel13.TabIndex = 0
        Me.NcPanel13.Name = "NcPanel13"
        '
        'NcPanel14
        '
        Me.NcPanel14.Controls.Add(Me.NcPanel15)
        Me.NcPanel14.Location = New System.Drawing.Point(8, 132)
        Me.NcPanel14.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel14.TabIndex = 4
        Me.NcPanel14.Name = "NcPanel14"
        '
        'NcPanel15
        '
        Me.NcPanel15.Controls.Add(Me.NcPanel16)
        Me.NcPanel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel15.TabIndex = 0
        Me.NcPanel15.Name = "NcPanel15"
        '
        'NcPanel16
        '
        Me.NcPanel16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel16.TabIndex = 0
        Me.NcPanel16.Name = "NcPanel16"
        '
        'NcPanel17
        '
        Me.NcPanel17.Controls.Add(Me.NcPanel18)
        Me.NcPanel17.Location = New System.Drawing.Point(8, 178)
        Me.NcPanel17.Size = New System.Drawing.Size(376, 42)
        Me.NcPanel17.TabIndex = 5
        Me.NcPanel17.Name = "NcPanel17"
        '
        'NcPanel18
        '
        Me.NcPanel18.Controls.Add(Me.NcCheckBox41)
        Me.NcPanel18.Controls.Add(Me.NcCheckBox42)
        Me.NcPanel18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel18.TabIndex = 0
        Me.NcPanel18.Name = "NcPanel18"
        '
        'NcCheckBox41
        '
        Me.NcCheckBox41.Location = New System.Drawing.Point(8, 6)
        Me.NcCheckBox41.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox41.TabIndex = 0
        Me.NcCheckBox41.Name = "NcCheckBox41"
        '
        'NcCheckBox42
        '
        Me.NcCheckBox42.Location = New System.Drawing.Point(196, 6)
        Me.NcCheckBox42.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox42.TabIndex = 1
        Me.NcCheckBox42.Name = "NcCheckBox42"
        '
        'NcPanel19
        '
        Me.NcPanel19.Controls.Add(Me.NcButton10)
        Me.NcPanel19.Controls.Add(Me.NcComboBox10)
        Me.NcPanel19.Controls.Add(Me.NcButton11)
        Me.NcPanel19.Controls.Add(Me.NcComboBox11)
        Me.NcPanel19.Controls.Add(Me.NcCheckBox43)
        Me.NcPanel19.Controls.Add(Me.NcCheckBox44)
        Me.NcPanel19.Controls.Add(Me.NcCheckBox45)
        Me.NcPanel19.Location = New System.Drawing.Point(8, 226)
        Me.NcPanel19.Size = New System.Drawing.Size(376, 134)
        Me.NcPanel19.TabIndex = 6
        Me.NcPanel19.Name = "NcPanel19"
        '
        'NcButton10
        '
        Me.NcButton10.Location = New System.Drawing.Point(8, 6)
        Me.NcButton10.Size = New System.Drawing.Size(90, 26)
        Me.NcButton10.TabIndex = 0
        Me.NcButton10.Name = "NcButton10"
        '
        'NcComboBox10
        '
        Me.NcComboBox10.Location = New System.Drawing.Point(196, 6)
        Me.NcComboBox10.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox10.TabIndex = 1
        Me.NcComboBox10.Name = "NcComboBox10"
        '
        'NcButton11
        '
        Me.NcButton11.Location = New System.Drawing.Point(8, 38)
        Me.NcButton11.Size = New System.Drawing.Size(90, 26)
        Me.NcButton11.TabIndex = 2
        Me.NcButton11.Name = "NcButton11"
        '
        'NcComboBox11
        '
        Me.NcComboBox11.Location = New System.Drawing.Point(196, 38)
        Me.NcComboBox11.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox11.TabIndex = 3
        Me.NcComboBox11.Name = "NcComboBox11"
        '
        'NcCheckBox43
        '
        Me.NcCheckBox43.Location = New System.Drawing.Point(8, 70)
        Me.NcCheckBox43.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox43.TabIndex = 4
        Me.NcCheckBox43.Name = "NcCheckBox43"
        '
        'NcCheckBox44
        '
        Me.NcCheckBox44.Location = New System.Drawing.Point(196, 70)
        Me.NcCheckBox44.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox44.TabIndex = 5
        Me.NcCheckBox44.Name = "NcCheckBox44"
        '
        'NcCheckBox45
        '
        Me.NcCheckBox45.Location = New System.Drawing.Point(8, 98)
        Me.NcCheckBox45.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox45.TabIndex = 6
        Me.NcCheckBox45.Name = "NcCheckBox45"
        '
        'NcPanel20
        '
        Me.NcPanel20.Controls.Add(Me.NcCheckBox46)
        Me.NcPanel20.Controls.Add(Me.NcCheckBox47)
        Me.NcPanel20.Controls.Add(Me.NcButton12)
        Me.NcPanel20.Controls.Add(Me.NcButton13)
        Me.NcPanel20.Controls.Add(Me.NcButton14)
        Me.NcPanel20.Controls.Add(Me.NcButton15)
        Me.NcPanel20.Controls.Add(Me.NcComboBox12)
        Me.NcPanel20.Controls.Add(Me.NcButton16)
        Me.NcPanel20.Controls.Add(Me.NcComboBox13)
        Me.NcPanel20.Controls.Add(Me.NcButton17)
        Me.NcPanel20.Location = New System.Drawing.Point(8, 366)
        Me.NcPanel20.Size = New System.Drawing.Size(376, 170)
        Me.NcPanel20.TabIndex = 7
        Me.NcPanel20.Name = "NcPanel20"
        '
        'NcCheckBox46
        '
        Me.NcCheckBox46.Location = New System.Drawing.Point(8, 6)
        Me.NcCheckBox46.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox46.TabIndex = 0
        Me.NcCheckBox46.Name = "NcCheckBox46"
        '
        'NcCheckBox47
        '
        Me.NcCheckBox47.Location = New System.Drawing.Point(196, 6)
        Me.NcCheckBox47.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox47.TabIndex = 1
        Me.NcCheckBox47.Name = "NcCheckBox47"
        '
        'NcButton12
        '
        Me.NcButton12.Location = New System.Drawing.Point(8, 34)
        Me.NcButton12.Size = New System.Drawing.Size(90, 26)
        Me.NcButton12.TabIndex = 2
        Me.NcButton12.Name = "NcButton12"
        '
        'NcButton13
        '
        Me.NcButton13.Location = New System.Drawing.Point(196, 34)
        Me.NcButton13.Size = New System.Drawing.Size(90, 26)
        Me.NcButton13.TabIndex = 3
        Me.NcButton13.Name = "NcButton13"
        '
        'NcButton14
        '
        Me.NcButton14.Location = New System.Drawing.Point(8, 66)
        Me.NcButton14.Size = New System.Drawing.Size(90, 26)
        Me.NcButton14.TabIndex = 4
        Me.NcButton14.Name = "NcButton14"
        '
        'NcButton15
        '
        Me.NcButton15.Location = New System.Drawing.Point(196, 66)
        Me.NcButton15.Size = New System.Drawing.Size(90, 26)
        Me.NcButton15.TabIndex = 5
        Me.NcButton15.Name = "NcButton15"
        '
        'NcComboBox12
        '
        Me.NcComboBox12.Location = New System.Drawing.Point(8, 98)
        Me.NcComboBox12.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox12.TabIndex = 6
        Me.NcComboBox12.Name = "NcComboBox12"
        '
        'NcButton16
        '
        Me.NcButton16.Location = New System.Drawing.Point(196, 98)
        Me.NcButton16.Size = New System.Drawing.Size(90, 26)
        Me.NcButton16.TabIndex = 7
        Me.NcButton16.Name = "NcButton16"
        '
        'NcComboBox13
        '
        Me.NcComboBox13.Location = New System.Drawing.Point(8, 130)
        Me.NcComboBox13.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox13.TabIndex = 8
        Me.NcComboBox13.Name = "NcComboBox13"
        '
        'NcButton17
        '
        Me.NcButton17.Location = New System.Drawing.Point(196, 130)
        Me.NcButton17.Size = New System.Drawing.Size(90, 26)
        Me.NcButton17.TabIndex = 9
        Me.NcButton17.Name = "NcButton17"
        '
        'NcButton18
        '
        Me.NcButton18.Location = New System.Drawing.Point(8, 542)
        Me.NcButton18.Size = New System.Drawing.Size(90, 26)
        Me.NcButton18.TabIndex = 8
        Me.NcButton18.Name = "NcButton18"
        '
        'NcCheckBox48
        '
        Me.NcCheckBox48.Location = New System.Drawing.Point(196, 542)
        Me.NcCheckBox48.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox48.TabIndex = 9
        Me.NcCheckBox48.Name = "NcCheckBox48"
        '
        'NcButton19
        '
        Me.NcButton19.Location = New System.Drawing.Point(8, 574)
        Me.NcButton19.Size = New System.Drawing.Size(90, 26)
        Me.NcButton19.TabIndex = 10
        Me.NcButton19.Name = "NcButton19"
        '
        'NcCheckBox49
        '
        Me.NcCheckBox49.Location = New System.Drawing.Point(196, 574)
        Me.NcCheckBox49.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox49.TabIndex = 11
        Me.NcCheckBox49.Name = "NcCheckBox49"
        '
        'NcCheckBox50
        '
        Me.NcCheckBox50.Location = New System.Drawing.Point(8, 8)
        Me.NcCheckBox50.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox50.TabIndex = 0
        Me.NcCheckBox50.Name = "NcCheckBox50"
        '
        'NcLabel16
        '
        Me.NcLabel16.Location = New System.Drawing.Point(196, 8)
        Me.NcLabel16.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel16.TabIndex = 1
        Me.NcLabel16.Name = "NcLabel16"
        '
        'NcLabel17
        '
        Me.NcLabel17.Location = New System.Drawing.Point(8, 36)
        Me.NcLabel17.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel17.TabIndex = 2
        Me.NcLabel17.Name = "NcLabel17"
        '
        'NcLabel18
        '
        Me.NcLabel18.Location = New System.Drawing.Point(196, 36)
        Me.NcLabel18.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel18.TabIndex = 3
        Me.NcLabel18.Name = "NcLabel18"
        '
        'NcLabel20
        '
        Me.NcLabel20.Location = New System.Drawing.Point(8, 62)
        Me.NcLabel20.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel20.TabIndex = 4
        Me.NcLabel20.Name = "NcLabel20"
        '
        'NcLabel21
        '
        Me.NcLabel21.Location = New System.Drawing.Point(196, 62)
        Me.NcLabel21.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel21.TabIndex = 5
        Me.NcLabel21.Name = "NcLabel21"
        '
        'NcLabel23
        '
        Me.NcLabel23.Location = New System.Drawing.Point(8, 88)
        Me.NcLabel23.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel23.TabIndex = 6
        Me.NcLabel23.Name = "NcLabel23"
        '
        'NcLabel24
        '
        Me.NcLabel24.Location = New System.Drawing.Point(196, 88)
        Me.NcLabel24.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel24.TabIndex = 7
        Me.NcLabel24.Name = "NcLabel24"
        '
        'NcLabel25
        '
        Me.NcLabel25.Location = New System.Drawing.Point(8, 114)
        Me.NcLabel25.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel25.TabIndex = 8
        Me.NcLabel25.Name = "NcLabel25"
        '
        'NcLabel26
        '
        Me.NcLabel26.Location = New System.Drawing.Point(196, 114)
        Me.NcLabel26.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel26.TabIndex = 9
        Me.NcLabel26.Name = "NcLabel26"
        '
        'NcLabel27
        '
        Me.NcLabel27.Location = New System.Drawing.Point(8, 140)
        Me.NcLabel27.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel27.TabIndex = 10
        Me.NcLabel27.Name = "NcLabel27"
        '
        'NcLabel28
        '
        Me.NcLabel28.Location = New System.Drawing.Point(196, 140)
        Me.NcLabel28.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel28.TabIndex = 11
        Me.NcLabel28.Name = "NcLabel28"
        '
        'NcLabel29
        '
        Me.NcLabel29.Location = New System.Drawing.Point(8, 166)
        Me.NcLabel29.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel29.TabIndex = 12
        Me.NcLabel29.Name = "NcLabel29"
        '
        'NcLabel30
        '
        Me.NcLabel30.Location = New System.Drawing.Point(196, 166)
        Me.NcLabel30.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel30.TabIndex = 13
        Me.NcLabel30.Name = "NcLabel30"
        '
        'NcLabel31
        '
        Me.NcLabel31.Location = New System.Drawing.Point(8, 192)
        Me.NcLabel31.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel31.TabIndex = 14
        Me.NcLabel31.Name = "NcLabel31"
        '
        'NcLabel32
        '
        Me.NcLabel32.Location = New System.Drawing.Point(196, 192)
        Me.NcLabel32.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel32.TabIndex = 15
        Me.NcLabel32.Name = "NcLabel32"
        '
        'NcLabel33
        '
        Me.NcLabel33.Location = New System.Drawing.Point(8, 218)
        Me.NcLabel33.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel33.TabIndex = 16
        Me.NcLabel33.Name = "NcLabel33"
        '
        'NcLabel34
        '
        Me.NcLabel34.Location = New System.Drawing.Point(196, 218)
        Me.NcLabel34.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel34.TabIndex = 17
        Me.NcLabel34.Name = "NcLabel34"
        '
        'NcLabel36
        '
        Me.NcLabel36.Location = New System.Drawing.Point(8, 244)
        Me.NcLabel36.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel36.TabIndex = 18
        Me.NcLabel36.Name = "NcLabel36"
        '
        'NcLabel37
        '
        Me.NcLabel37.Location = New System.Drawing.Point(196, 244)
        Me.NcLabel37.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel37.TabIndex = 19
        Me.NcLabel37.Name = "NcLabel37"
        '
        'SplitButton23
        '
        Me.SplitButton23.Location = New System.Drawing.Point(8, 270)
        Me.SplitButton23.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton23.TabIndex = 20
        Me.SplitButton23.Name = "SplitButton23"
        '
        'SplitButton24
        '
        Me.SplitButton24.Location = New System.Drawing.Point(196, 270)
        Me.SplitButton24.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton24.TabIndex = 21
        Me.SplitButton24.Name = "SplitButton24"
        '
        'SplitButton25
        '
        Me.SplitButton25.Location = New System.Drawing.Point(8, 302)
        Me.SplitButton25.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton25.TabIndex = 22
        Me.SplitButton25.Name = "SplitButton25"
        '
        'SplitButton26
        '
        Me.SplitButton26.Location = New System.Drawing.Point(196, 302)
        Me.SplitButton26.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton26.TabIndex = 23
        Me.SplitButton26.Name = "SplitButton26"
        '
        'SplitButton27
        '
        Me.SplitButton27.Location = New System.Drawing.Point(8, 334)
        Me.SplitButton27.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton27.TabIndex = 24
        Me.SplitButton27.Name = "SplitButton27"
        '
        'SplitButton28
        '
        Me.SplitButton28.Location = New System.Drawing.Point(196, 334)
        Me.SplitButton28.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton28.TabIndex = 25
        Me.SplitButton28.Name = "SplitButton28"
        '
        'SplitButton29
        '
        Me.SplitButton29.Location = New System.Drawing.Point(8, 366)
        Me.SplitButton29.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton29.TabIndex = 26
        Me.SplitButton29.Name = "SplitButton29"
        '
        'SplitButton30
        '
        Me.SplitButton30.Location = New System.Drawing.Point(196, 366)
        Me.SplitButton30.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton30.TabIndex = 27
        Me.SplitButton30.Name = "SplitButton30"
        '
        'NcLabel38
        '
        Me.NcLabel38.Location = New System.Drawing.Point(8, 398)
        Me.NcLabel38.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel38.TabIndex = 28
        Me.NcLabel38.Name = "NcLabel38"
        '
        'NcLabel39
        '
        Me.NcLabel39.Location = New System.Drawing.Point(196, 398)
        Me.NcLabel39.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel39.TabIndex = 29
        Me.NcLabel39.Name = "NcLabel39"
        '
        'NcLabel40
        '
        Me.NcLabel40.Location = New System.Drawing.Point(8, 424)
        Me.NcLabel40.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel40.TabIndex = 30
        Me.NcLabel40.Name = "NcLabel40"
        '
        'NcLabel41
        '
        Me.NcLabel41.Location = New System.Drawing.Point(196, 424)
        Me.NcLabel41.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel41.TabIndex = 31
        Me.NcLabel41.Name = "NcLabel41"
        '
        'NcLabel42
        '
        Me.NcLabel42.Location = New System.Drawing.Point(8, 450)
        Me.NcLabel42.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel42.TabIndex = 32
        Me.NcLabel42.Name = "NcLabel42"
        '
        'NcLabel43
        '
        Me.NcLabel43.Location = New System.Drawing.Point(196, 450)
        Me.NcLabel43.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel43.TabIndex = 33
        Me.NcLabel43.Name = "NcLabel43"
        '
        'NcLabel45
        '
        Me.NcLabel45.Location = New System.Drawing.Point(8, 476)
        Me.NcLabel45.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel45.TabIndex = 34
        Me.NcLabel45.Name = "NcLabel45"
        '
        'SplitButton31
        '
        Me.SplitButton31.Location = New System.Drawing.Point(196, 476)
        Me.SplitButton31.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton31.TabIndex = 35
        Me.SplitButton31.Name = "SplitButton31"
        '
        'SplitButton32
        '
        Me.SplitButton32.Location = New System.Drawing.Point(8, 508)
        Me.SplitButton32.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton32.TabIndex = 36
        Me.SplitButton32.Name = "SplitButton32"
        '
        'SplitButton33
        '
        Me.SplitButton33.Location = New System.Drawing.Point(196, 508)
        Me.SplitButton33.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton33.TabIndex = 37
        Me.SplitButton33.Name = "SplitButton33"
        '
        'SplitButton34
        '
        Me.SplitButton34.Location = New System.Drawing.Point(8, 8)
        Me.SplitButton34.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton34.TabIndex = 0
        Me.SplitButton34.Name = "SplitButton34"
        '
        'SplitButton35
        '
        Me.SplitButton35.Location = New System.Drawing.Point(196, 8)
        Me.SplitButton35.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton35.TabIndex = 1
        Me.SplitButton35.Name = "SplitButton35"
        '
        'SplitButton36
        '
        Me.SplitButton36.Location = New System.Drawing.Point(8, 40)
        Me.SplitButton36.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton36.TabIndex = 2
        Me.SplitButton36.Name = "SplitButton36"
        '
        'SplitButton37
        '
        Me.SplitButton37.Location = New System.Drawing.Point(196, 40)
        Me.SplitButton37.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton37.TabIndex = 3
        Me.SplitButton37.Name = "SplitButton37"
        '
        'SplitButton38
        '
        Me.SplitButton38.Location = New System.Drawing.Point(8, 72)
        Me.SplitButton38.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton38.TabIndex = 4
        Me.SplitButton38.Name = "SplitButton38"
        '
        'NcLabel46
        '
        Me.NcLabel46.Location = New System.Drawing.Point(196, 72)
        Me.NcLabel46.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel46.TabIndex = 5
        Me.NcLabel46.Name = "NcLabel46"
        '
        'NcLabel47
        '
        Me.NcLabel47.Location = New System.Drawing.Point(8, 104)
        Me.NcLabel47.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel47.TabIndex = 6
        Me.NcLabel47.Name = "NcLabel47"
        '
        'NcLabel48
        '
        Me.NcLabel48.Location = New System.Drawing.Point(196, 104)
        Me.NcLabel48.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel48.TabIndex = 7
        Me.NcLabel48.Name = "NcLabel48"
        '
        'NcLabel49
        '
        Me.NcLabel49.Location = New System.Drawing.Point(8, 130)
        Me.NcLabel49.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel49.TabIndex = 8
        Me.NcLabel49.Name = "NcLabel49"
        '
        'NcLabel50
        '
        Me.NcLabel50.Location = New System.Drawing.Point(196, 130)
        Me.NcLabel50.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel50.TabIndex = 9
        Me.NcLabel50.Name = "NcLabel50"
        '
        'NcLabel51
        '
        Me.NcLabel51.Location = New System.Drawing.Point(8, 156)
        Me.NcLabel51.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel51.TabIndex = 10
        Me.NcLabel51.Name = "NcLabel51"
        '
        'NcLabel53
        '
        Me.NcLabel53.Location = New System.Drawing.Point(196, 156)
        Me.NcLabel53.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel53.TabIndex = 11
        Me.NcLabel53.Name = "NcLabel53"
        '
        'SplitButton39
        '
        Me.SplitButton39.Location = New System.Drawing.Point(8, 182)
        Me.SplitButton39.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton39.TabIndex = 12
        Me.SplitButton39.Name = "SplitButton39"
        '
        'SplitButton40
        '
        Me.SplitButton40.Location = New System.Drawing.Point(196, 182)
        Me.SplitButton40.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton40.TabIndex = 13
        Me.SplitButton40.Name = "SplitButton40"
        '
        'SplitButton41
        '
        Me.SplitButton41.Location = New System.Drawing.Point(8, 214)
        Me.SplitButton41.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton41.TabIndex = 14
        Me.SplitButton41.Name = "SplitButton41"
        '
        'SplitButton42
        '
        Me.SplitButton42.Location = New System.Drawing.Point(196, 214)
        Me.SplitButton42.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton42.TabIndex = 15
        Me.SplitButton42.Name = "SplitButton42"
        '
        'SplitButton43
        '
        Me.SplitButton43.Location = New System.Drawing.Point(8, 246)
        Me.SplitButton43.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton43.TabIndex = 16
        Me.SplitButton43.Name = "SplitButton43"
        '
        'SplitButton44
        '
        Me.SplitButton44.Location = New System.Drawing.Point(196, 246)
        Me.SplitButton44.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton44.TabIndex = 17
        Me.SplitButton44.Name = "SplitButton44"
        '
        'SplitButton46
        '
        Me.SplitButton46.Location = New System.Drawing.Point(8, 278)
        Me.SplitButton46.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton46.TabIndex = 18
        Me.SplitButton46.Name = "SplitButton46"
        '
        'NcLabel54
        '
        Me.NcLabel54.Location = New System.Drawing.Point(196, 278)
        Me.NcLabel54.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel54.TabIndex = 19
        Me.NcLabel54.Name = "NcLabel54"
        '
        'NcLabel55
        '
        Me.NcLabel55.Location = New System.Drawing.Point(8, 310)
        Me.NcLabel55.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel55.TabIndex = 20
        Me.NcLabel55.Name = "NcLabel55"
        '
        'NcLabel56
        '
        Me.NcLabel56.Location = New System.Drawing.Point(196, 310)
        Me.NcLabel56.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel56.TabIndex = 21
        Me.NcLabel56.Name = "NcLabel56"
        '
        'NcLabel57
        '
        Me.NcLabel57.Location = New System.Drawing.Point(8, 336)
        Me.NcLabel57.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel57.TabIndex = 22
        Me.NcLabel57.Name = "NcLabel57"
        '
        'NcLabel58
        '
        Me.NcLabel58.Location = New System.Drawing.Point(196, 336)
        Me.NcLabel58.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel58.TabIndex = 23
        Me.NcLabel58.Name = "NcLabel58"
        '
        'NcLabel59
        '
        Me.NcLabel59.Location = New System.Drawing.Point(8, 362)
        Me.NcLabel59.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel59.TabIndex = 24
        Me.NcLabel59.Name = "NcLabel59"
        '
        'NcLabel60
        '
        Me.NcLabel60.Location = New System.Drawing.Point(196, 362)
        Me.NcLabel60.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel60.TabIndex = 25
        Me.NcLabel60.Name = "NcLabel60"
        '
        'NcLabel61
        '
        Me.NcLabel61.Location = New System.Drawing.Point(8, 388)
        Me.NcLabel61.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel61.TabIndex = 26
        Me.NcLabel61.Name = "NcLabel61"
        '
        'SplitButton47
        '
        Me.SplitButton47.Location = New System.Drawing.Point(196, 388)
        Me.SplitButton47.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton47.TabIndex = 27
        Me.SplitButton47.Name = "SplitButton47"
        '
        'SplitButton48
        '
        Me.SplitButton48.Location = New System.Drawing.Point(8, 420)
        Me.SplitButton48.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton48.TabIndex = 28
        Me.SplitButton48.Name = "SplitButton48"
        '
        'SplitButton49
        '
        Me.SplitButton49.Location = New System.Drawing.Point(196, 420)
        Me.SplitButton49.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton49.TabIndex = 29
        Me.SplitButton49.Name = "SplitButton49"
        '
        'SplitButton50
        '
        Me.SplitButton50.Location = New System.Drawing.Point(8, 452)
        Me.SplitButton50.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton50.TabIndex = 30
        Me.SplitButton50.Name = "SplitButton50"
        '
        'SplitButton51
        '
        Me.SplitButton51.Location = New System.Drawing.Point(196, 452)
        Me.SplitButton51.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton51.TabIndex = 31
        Me.SplitButton51.Name = "SplitButton51"
        '
        'SplitButton52
        '
        Me.SplitButton52.Location = New System.Drawing.Point(8, 484)
        Me.SplitButton52.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton52.TabIndex = 32
        Me.SplitButton52.Name = "SplitButton52"
        '
        'SplitButton53
        '
        Me.SplitButton53.Location = New System.Drawing.Point(196, 484)
        Me.SplitButton53.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton53.TabIndex = 33
        Me.SplitButton53.Name = "SplitButton53"
        '
        'SplitButton54
        '
        Me.SplitButton54.Location = New System.Drawing.Point(8, 516)
        Me.SplitButton54.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton54.TabIndex = 34
        Me.SplitButton54.Name = "SplitButton54"
        '
        'NcLabel62
        '
        Me.NcLabel62.Location = New System.Drawing.Point(196, 516)
        Me.NcLabel62.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel62.TabIndex = 35
        Me.NcLabel62.Name = "NcLabel62"
        '
        'NcLabel63
        '
        Me.NcLabel63.Location = New System.Drawing.Point(8, 548)
        Me.NcLabel63.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel63.TabIndex = 36
        Me.NcLabel63.Name = "NcLabel63"
        '
        'NcLabel64
        '
        Me.NcLabel64.Location = New System.Drawing.Point(196, 548)
        Me.NcLabel64.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel64.TabIndex = 37
        Me.NcLabel64.Name = "NcLabel64"
        '
        'NcLabel65
        '
        Me.NcLabel65.Location = New System.Drawing.Point(8, 8)
        Me.NcLabel65.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel65.TabIndex = 0
        Me.NcLabel65.Name = "NcLabel65"
        '
        'NcLabel66
        '
        Me.NcLabel66.Location = New System.Drawing.Point(196, 8)
        Me.NcLabel66.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel66.TabIndex = 1
        Me.NcLabel66.Name = "NcLabel66"
        '
        'NcLabel67
        '
        Me.NcLabel67.Location = New System.Drawing.Point(8, 34)
        Me.NcLabel67.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel67.TabIndex = 2
        Me.NcLabel67.Name = "NcLabel67"
        '
        'NcLabel68
        '
        Me.NcLabel68.Location = New System.Drawing.Point(196, 34)
        Me.NcLabel68.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel68.TabIndex = 3
        Me.NcLabel68.Name = "NcLabel68"
        '
        'NcLabel69
        '
        Me.NcLabel69.Location = New System.Drawing.Point(8, 60)
        Me.NcLabel69.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel69.TabIndex = 4
        Me.NcLabel69.Name = "NcLabel69"
        '
        'SplitButton55
        '
        Me.SplitButton55.Location = New System.Drawing.Point(196, 60)
        Me.SplitButton55.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton55.TabIndex = 5
        Me.SplitButton55.Name = "SplitButton55"
        '
        'SplitButton56
        '
        Me.SplitButton56.Location = New System.Drawing.Point(8, 92)
        Me.SplitButton56.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton56.TabIndex = 6
        Me.SplitButton56.Name = "SplitButton56"
        '
        'SplitButton57
        '
        Me.SplitButton57.Location = New System.Drawing.Point(196, 92)
        Me.SplitButton57.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton57.TabIndex = 7
        Me.SplitButton57.Name = "SplitButton57"
        '
        'SplitButton58
        '
        Me.SplitButton58.Location = New System.Drawing.Point(8, 124)
        Me.SplitButton58.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton58.TabIndex = 8
        Me.SplitButton58.Name = "SplitButton58"
        '
        'SplitButton59
        '
        Me.SplitButton59.Location = New System.Drawing.Point(196, 124)
        Me.SplitButton59.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton59.TabIndex = 9
        Me.SplitButton59.Name = "SplitButton59"
        '
        'SplitButton60
        '
        Me.SplitButton60.Location = New System.Drawing.Point(8, 156)
        Me.SplitButton60.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton60.TabIndex = 10
        Me.SplitButton60.Name = "SplitButton60"
        '
        'SplitButton61
        '
        Me.SplitButton61.Location = New System.Drawing.Point(196, 156)
        Me.SplitButton61.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton61.TabIndex = 11
        Me.SplitButton61.Name = "SplitButton61"
        '
        'SplitButton62
        '
        Me.SplitButton62.Location = New System.Drawing.Point(8, 188)
        Me.SplitButton62.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton62.TabIndex = 12
        Me.SplitButton62.Name = "SplitButton62"
        '
        'NcLabel70
        '
        Me.NcLabel70.Location = New System.Drawing.Point(196, 188)
        Me.NcLabel70.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel70.TabIndex = 13
        Me.NcLabel70.Name = "NcLabel70"
        '
        'NcLabel71
        '
        Me.NcLabel71.Location = New System.Drawing.Point(8, 220)
        Me.NcLabel71.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel71.TabIndex = 14
        Me.NcLabel71.Name = "NcLabel71"
        '
        'NcLabel72
        '
        Me.NcLabel72.Location = New System.Drawing.Point(196, 220)
        Me.NcLabel72.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel72.TabIndex = 15
        Me.NcLabel72.Name = "NcLabel72"
        '
        'NcLabel73
        '
        Me.NcLabel73.Location = New System.Drawing.Point(8, 246)
        Me.NcLabel73.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel73.TabIndex = 16
        Me.NcLabel73.Name = "NcLabel73"
        '
        'NcLabel74
        '
        Me.NcLabel74.Location = New System.Drawing.Point(196, 246)
        Me.NcLabel74.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel74.TabIndex = 17
        Me.NcLabel74.Name = "NcLabel74"
        '
        'NcLabel75
        '
        Me.NcLabel75.Location = New System.Drawing.Point(8, 272)
        Me.NcLabel75.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel75.TabIndex = 18
        Me.NcLabel75.Name = "NcLabel75"
        '
        'NcLabel76
        '
        Me.NcLabel76.Location = New System.Drawing.Point(196, 272)
        Me.NcLabel76.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel76.TabIndex = 19
        Me.NcLabel76.Name = "NcLabel76"
        '
        'NcLabel77
        '
        Me.NcLabel77.Location = New System.Drawing.Point(8, 298)
        Me.NcLabel77.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel77.TabIndex = 20
        Me.NcLabel77.Name = "NcLabel77"
        '
        'SplitButton63
        '
        Me.SplitButton63.Location = New System.Drawing.Point(196, 298)
        Me.SplitButton63.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton63.TabIndex = 21
        Me.SplitButton63.Name = "SplitButton63"
        '
        'SplitButton64
        '
        Me.SplitButton64.Location = New System.Drawing.Point(8, 330)
        Me.SplitButton64.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton64.TabIndex = 22
        Me.SplitButton64.Name = "SplitButton64"
        '
        'SplitButton65
        '
        Me.SplitButton65.Location = New System.Drawing.Point(196, 330)
        Me.SplitButton65.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton65.TabIndex = 23
        Me.SplitButton65.Name = "SplitButton65"
        '
        'SplitButton66
        '
        Me.SplitButton66.Location = New System.Drawing.Point(8, 362)
        Me.SplitButton66.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton66.TabIndex = 24
        Me.SplitButton66.Name = "SplitButton66"
        '
        'SplitButton67
        '
        Me.SplitButton67.Location = New System.Drawing.Point(196, 362)
        Me.SplitButton67.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton67.TabIndex = 25
        Me.SplitButton67.Name = "SplitButton67"
        '
        'SplitButton68
        '
        Me.SplitButton68.Location = New System.Drawing.Point(8, 394)
        Me.SplitButton68.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton68.TabIndex = 26
        Me.SplitButton68.Name = "SplitButton68"
        '
        'SplitButton69
        '
        Me.SplitButton69.Location = New System.Drawing.Point(196, 394)
        Me.SplitButton69.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton69.TabIndex = 27
        Me.SplitButton69.Name = "SplitButton69"
        '
        'SplitButton70
        '
        Me.SplitButton70.Location = New System.Drawing.Point(8, 426)
        Me.SplitButton70.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton70.TabIndex = 28
        Me.SplitButton70.Name = "SplitButton70"
        '
        'NcLabel79
        '
        Me.NcLabel79.Location = New System.Drawing.Point(196, 426)
        Me.NcLabel79.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel79.TabIndex = 29
        Me.NcLabel79.Name = "NcLabel79"
        '
        'NcLabel80
        '
        Me.NcLabel80.Location = New System.Drawing.Point(8, 458)
        Me.NcLabel80.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel80.TabIndex = 30
        Me.NcLabel80.Name = "NcLabel80"
        '
        'NcLabel81
        '
        Me.NcLabel81.Location = New System.Drawing.Point(196, 458)
        Me.NcLabel81.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel81.TabIndex = 31
        Me.NcLabel81.Name = "NcLabel81"
        '
        'NcLabel82
        '
        Me.NcLabel82.Location = New System.Drawing.Point(8, 484)
        Me.NcLabel82.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel82.TabIndex = 32
        Me.NcLabel82.Name = "NcLabel82"
        '
        'NcLabel83
        '
        Me.NcLabel83.Location = New System.Drawing.Point(196, 484)
        Me.NcLabel83.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel83.TabIndex = 33
        Me.NcLabel83.Name = "NcLabel83"
        '
        'NcLabel85
        '
        Me.NcLabel85.Location = New System.Drawing.Point(8, 510)
        Me.NcLabel85.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel85.TabIndex = 34
        Me.NcLabel85.Name = "NcLabel85"
        '
        'SplitButton71
        '
        Me.SplitButton71.Location = New System.Drawing.Point(196, 510)
        Me.SplitButton71.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton71.TabIndex = 35
        Me.SplitButton71.Name = "SplitButton71"
        '
        'SplitButton72
        '
        Me.SplitButton72.Location = New System.Drawing.Point(8, 542)
        Me.SplitButton72.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton72.TabIndex = 36
        Me.SplitButton72.Name = "SplitButton72"
        '
        'SplitButton73
        '
        Me.SplitButton73.Location = New System.Drawing.Point(196, 542)
        Me.SplitButton73.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton73.TabIndex = 37
        Me.SplitButton73.Name = "SplitButton73"
        '
        'SplitButton74
        '
        Me.SplitButton74.Location = New System.Drawing.Point(8, 8)
        Me.SplitButton74.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton74.TabIndex = 0
        Me.SplitButton74.Name = "SplitButton74"
        '
        'SplitButton75
        '
        Me.SplitButton75.Location = New System.Drawing.Point(196, 8)
        Me.SplitButton75.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton75.TabIndex = 1
        Me.SplitButton75.Name = "SplitButton75"
        '
        'SplitButton76
        '
        Me.SplitButton76.Location = New System.Drawing.Point(8, 40)
        Me.SplitButton76.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton76.TabIndex = 2
        Me.SplitButton76.Name = "SplitButton76"
        '
        'SplitButton77
        '
        Me.SplitButton77.Location = New System.Drawing.Point(196, 40)
        Me.SplitButton77.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton77.TabIndex = 3
        Me.SplitButton77.Name = "SplitButton77"
        '
        'SplitButton78
        '
        Me.SplitButton78.Location = New System.Drawing.Point(8, 72)
        Me.SplitButton78.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton78.TabIndex = 4
        Me.SplitButton78.Name = "SplitButton78"
        '
        'NcLabel86
        '
        Me.NcLabel86.Location = New System.Drawing.Point(196, 72)
        Me.NcLabel86.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel86.TabIndex = 5
        Me.NcLabel86.Name = "NcLabel86"
        '
        'NcLabel87
        '
        Me.NcLabel87.Location = New System.Drawing.Point(8, 104)
        Me.NcLabel87.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel87.TabIndex = 6
        Me.NcLabel87.Name = "NcLabel87"
        '
        'NcLabel88
        '
        Me.NcLabel88.Location = New System.Drawing.Point(196, 104)
        Me.NcLabel88.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel88.TabIndex = 7
        Me.NcLabel88.Name = "NcLabel88"
        '
        'NcLabel89
        '
        Me.NcLabel89.Location = New System.Drawing.Point(8, 130)
        Me.NcLabel89.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel89.TabIndex = 8
        Me.NcLabel89.Name = "NcLabel89"
        '
        'NcLabel90
        '
        Me.NcLabel90.Location = New System.Drawing.Point(196, 130)
        Me.NcLabel90.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel90.TabIndex = 9
        Me.NcLabel90.Name = "NcLabel90"
        '
        'NcLabel91
        '
        Me.NcLabel91.Location = New System.Drawing.Point(8, 156)
        Me.NcLabel91.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel91.TabIndex = 10
        Me.NcLabel91.Name = "NcLabel91"
        '
        'NcLabel92
        '
        Me.NcLabel92.Location = New System.Drawing.Point(196, 156)
        Me.NcLabel92.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel92.TabIndex = 11
        Me.NcLabel92.Name = "NcLabel92"
        '
        'NcLabel93
        '
        Me.NcLabel93.Location = New System.Drawing.Point(8, 182)
        Me.NcLabel93.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel93.TabIndex = 12
        Me.NcLabel93.Name = "NcLabel93"
        '
        'SplitButton79
        '
        Me.SplitButton79.Location = New System.Drawing.Point(196, 182)
        Me.SplitButton79.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton79.TabIndex = 13
        Me.SplitButton79.Name = "SplitButton79"
        '
        'SplitButton80
        '
        Me.SplitButton80.Location = New System.Drawing.Point(8, 214)
        Me.SplitButton80.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton80.TabIndex = 14
        Me.SplitButton80.Name = "SplitButton80"
        '
        'SplitButton81
        '
        Me.SplitButton81.Location = New System.Drawing.Point(196, 214)
        Me.SplitButton81.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton81.TabIndex = 15
        Me.SplitButton81.Name = "SplitButton81"
        '
        'SplitButton82
        '
        Me.SplitButton82.Location = New System.Drawing.Point(8, 246)
        Me.SplitButton82.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton82.TabIndex = 16
        Me.SplitButton82.Name = "SplitButton82"
        '
        'SplitButton83
        '
        Me.SplitButton83.Location = New System.Drawing.Point(196, 246)
        Me.SplitButton83.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton83.TabIndex = 17
        Me.SplitButton83.Name = "SplitButton83"
        '
        'SplitButton84
        '
        Me.SplitButton84.Location = New System.Drawing.Point(8, 278)
        Me.SplitButton84.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton84.TabIndex = 18
        Me.SplitButton84.Name = "SplitButton84"
        '
        'SplitButton85
        '
        Me.SplitButton85.Location = New System.Drawing.Point(196, 278)
        Me.SplitButton85.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton85.TabIndex = 19
        Me.SplitButton85.Name = "SplitButton85"
        '
        'SplitButton86
        '
        Me.SplitButton86.Location = New System.Drawing.Point(8, 310)
        Me.SplitButton86.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton86.TabIndex = 20
        Me.SplitButton86.Name = "SplitButton86"
        '
        'NcLabel94
        '
        Me.NcLabel94.Location = New System.Drawing.Point(196, 310)
        Me.NcLabel94.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel94.TabIndex = 21
        Me.NcLabel94.Name = "NcLabel94"
        '
        'NcLabel95
        '
        Me.NcLabel95.Location = New System.Drawing.Point(8, 342)
        Me.NcLabel95.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel95.TabIndex = 22
        Me.NcLabel95.Name = "NcLabel95"
        '
        'NcLabel96
        '
        Me.NcLabel96.Location = New System.Drawing.Point(196, 342)
        Me.NcLabel96.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel96.TabIndex = 23
        Me.NcLabel96.Name = "NcLabel96"
        '
        'NcLabel97
        '
        Me.NcLabel97.Location = New System.Drawing.Point(8, 368)
        Me.NcLabel97.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel97.TabIndex = 24
        Me.NcLabel97.Name = "NcLabel97"
        '
        'NcLabel98
        '
        Me.NcLabel98.Location = New System.Drawing.Point(196, 368)
        Me.NcLabel98.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel98.TabIndex = 25
        Me.NcLabel98.Name = "NcLabel98"
        '
        'NcLabel99
        '
        Me.NcLabel99.Location = New System.Drawing.Point(8, 394)
        Me.NcLabel99.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel99.TabIndex = 26
        Me.NcLabel99.Name = "NcLabel99"
        '
        'NcLabel100
        '
        Me.NcLabel100.Location = New System.Drawing.Point(196, 394)
        Me.NcLabel100.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel100.TabIndex = 27
        Me.NcLabel100.Name = "NcLabel100"
        '
        'NcLabel101
        '
        Me.NcLabel101.Location = New System.Drawing.Point(8, 420)
        Me.NcLabel101.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel101.TabIndex = 28
        Me.NcLabel101.Name = "NcLabel101"
        '
        'SplitButton87
        '
        Me.SplitButton87.Location = New System.Drawing.Point(196, 420)
        Me.SplitButton87.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton87.TabIndex = 29
        Me.SplitButton87.Name = "SplitButton87"
        '
        'SplitButton88
        '
        Me.SplitButton88.Location = New System.Drawing.Point(8, 452)
        Me.SplitButton88.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton88.TabIndex = 30
        Me.SplitButton88.Name = "SplitButton88"
        '
        'SplitButton89
        '
        Me.SplitButton89.Location = New System.Drawing.Point(196, 452)
        Me.SplitButton89.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton89.TabIndex = 31
        Me.SplitButton89.Name = "SplitButton89"
        '
        'SplitButton90
        '
        Me.SplitButton90.Location = New System.Drawing.Point(8, 484)
        Me.SplitButton90.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton90.TabIndex = 32
        Me.SplitButton90.Name = "SplitButton90"
        '
        'SplitButton91
        '
        Me.SplitButton91.Location = New System.Drawing.Point(196, 484)
        Me.SplitButton91.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton91.TabIndex = 33
        Me.SplitButton91.Name = "SplitButton91"
        '
        'SplitButton92
        '
        Me.SplitButton92.Location = New System.Drawing.Point(8, 516)
        Me.SplitButton92.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton92.TabIndex = 34
        Me.SplitButton92.Name = "SplitButton92"
        '
        'SplitButton93
        '
        Me.SplitButton93.Location = New System.Drawing.Point(196, 516)
        Me.SplitButton93.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton93.TabIndex = 35
        Me.SplitButton93.Name = "SplitButton93"
        '
        'NcLabel102
        '
        Me.NcLabel102.Location = New System.Drawing.Point(8, 548)
        Me.NcLabel102.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel102.TabIndex = 36
        Me.NcLabel102.Name = "NcLabel102"
        '
        'NcLabel104
        '
        Me.NcLabel104.Location = New System.Drawing.Point(196, 548)
        Me.NcLabel104.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel104.TabIndex = 37
        Me.NcLabel104.Name = "NcLabel104"
        '
        'NcLabel105
        '
        Me.NcLabel105.Location = New System.Drawing.Point(8, 8)
        Me.NcLabel105.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel105.TabIndex = 0
        Me.NcLabel105.Name = "NcLabel105"
        '
        'SplitButton95
        '
        Me.SplitButton95.Location = New System.Drawing.Point(196, 8)
        Me.SplitButton95.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton95.TabIndex = 1
        Me.SplitButton95.Name = "SplitButton95"
        '
        'SplitButton96
        '
        Me.SplitButton96.Location = New System.Drawing.Point(8, 40)
        Me.SplitButton96.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton96.TabIndex = 2
        Me.SplitButton96.Name = "SplitButton96"
        '
        'SplitButton97
        '
        Me.SplitButton97.Location = New System.Drawing.Point(196, 40)
        Me.SplitButton97.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton97.TabIndex = 3
        Me.SplitButton97.Name = "SplitButton97"
        '
        'SplitButton98
        '
        Me.SplitButton98.Location = New System.Drawing.Point(8, 72)
        Me.SplitButton98.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton98.TabIndex = 4
        Me.SplitButton98.Name = "SplitButton98"
        '
        'NcLabel106
        '
        Me.NcLabel106.Location = New System.Drawing.Point(196, 72)
        Me.NcLabel106.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel106.TabIndex = 5
        Me.NcLabel106.Name = "NcLabel106"
        '
        'NcLabel107
        '
        Me.NcLabel107.Location = New System.Drawing.Point(8, 104)
        Me.NcLabel107.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel107.TabIndex = 6
        Me.NcLabel107.Name = "NcLabel107"
        '
        'NcLabel108
        '
        Me.NcLabel108.Location = New System.Drawing.Point(196, 104)
        Me.NcLabel108.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel108.TabIndex = 7
        Me.NcLabel108.Name = "NcLabel108"
        '
        'NcLabel109
        '
        Me.NcLabel109.Location = New System.Drawing.Point(8, 130)
        Me.NcLabel109.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel109.TabIndex = 8
        Me.NcLabel109.Name = "NcLabel109"
        '
        'SplitButton99
        '
        Me.SplitButton99.Location = New System.Drawing.Point(196, 130)
        Me.SplitButton99.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton99.TabIndex = 9
        Me.SplitButton99.Name = "SplitButton99"
        '
        'SplitButton100
        '
        Me.SplitButton100.Location = New System.Drawing.Point(8, 162)
        Me.SplitButton100.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton100.TabIndex = 10
        Me.SplitButton100.Name = "SplitButton100"
        '
        'SplitButton101
        '
        Me.SplitButton101.Location = New System.Drawing.Point(196, 162)
        Me.SplitButton101.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton101.TabIndex = 11
        Me.SplitButton101.Name = "SplitButton101"
        '
        'SplitButton102
        '
        Me.SplitButton102.Location = New System.Drawing.Point(8, 194)
        Me.SplitButton102.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton102.TabIndex = 12
        Me.SplitButton102.Name = "SplitButton102"
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.SplitButton111)
        Me.TabPage10.Controls.Add(Me.SplitButton112)
        Me.TabPage10.Controls.Add(Me.NcButton20)
        Me.TabPage10.Controls.Add(Me.NcButton21)
        Me.TabPage10.Controls.Add(Me.NcButton22)
        Me.TabPage10.Controls.Add(Me.NcButton23)
        Me.TabPage10.Controls.Add(Me.NcButton24)
        Me.TabPage10.Controls.Add(Me.NcButton25)
        Me.TabPage10.Controls.Add(Me.NcButton26)
        Me.TabPage10.Controls.Add(Me.NcButton27)
        Me.TabPage10.Controls.Add(Me.NcButton28)
        Me.TabPage10.Controls.Add(Me.NcButton29)
        Me.TabPage10.Controls.Add(Me.NcButton30)
        Me.TabPage10.Controls.Add(Me.NcButton31)
        Me.TabPage10.Controls.Add(Me.NcButton32)
        Me.TabPage10.Controls.Add(Me.NcButton33)
        Me.TabPage10.Controls.Add(Me.NcButton34)
        Me.TabPage10.Controls.Add(Me.NcButton35)
        Me.TabPage10.Controls.Add(Me.NcButton36)
        Me.TabPage10.Controls.Add(Me.NcButton37)
        Me.TabPage10.Controls.Add(Me.NcButton38)
        Me.TabPage10.Controls.Add(Me.HeadingUnderline3)
        Me.TabPage10.Controls.Add(Me.NcButton39)
        Me.TabPage10.Controls.Add(Me.NcButton40)
        Me.TabPage10.Controls.Add(Me.NcPanel23)
        Me.TabPage10.Controls.Add(Me.NcPanel25)
        Me.TabPage10.Controls.Add(Me.NcPanel26)
        Me.TabPage10.AutoScroll = True
        Me.TabPage10.BackColor = System.Drawing.Color.White
        Me.TabPage10.UseVisualStyleBackColor = False
        Me.TabPage10.Name = "TabPage10"
        '
        'OrangeButton11
        '
        Me.OrangeButton11.Location = New System.Drawing.Point(850, 4)
        Me.OrangeButton11.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton11.Name = "OrangeButton11"
        '
        'LabelTopPanel10
        '
        Me.LabelTopPanel10.Controls.Add(Me.LabelTopPanel11)
        Me.LabelTopPanel10.Location = New System.Drawing.Point(8, 226)
        Me.LabelTopPanel10.Size = New System.Drawing.Size(376, 172)
        Me.LabelTopPanel10.TabIndex = 13
        Me.LabelTopPanel10.Name = "LabelTopPanel10"
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.NcButton44)
        Me.TabPage11.Controls.Add(Me.NcButton45)
        Me.TabPage11.Controls.Add(Me.NcButton46)
        Me.TabPage11.Controls.Add(Me.NcButton47)
        Me.TabPage11.Controls.Add(Me.NcButton48)
        Me.TabPage11.Controls.Add(Me.NcButton49)
        Me.TabPage11.Controls.Add(Me.NcPanel27)
        Me.TabPage11.Controls.Add(Me.NcPanel28)
        Me.TabPage11.Controls.Add(Me.NcPanel29)
        Me.TabPage11.Controls.Add(Me.NcPanel30)
        Me.TabPage11.Controls.Add(Me.NcPanel31)
        Me.TabPage11.Controls.Add(Me.NcPanel32)
        Me.TabPage11.Controls.Add(Me.NcButton63)
        Me.TabPage11.AutoScroll = True
        Me.TabPage11.BackColor = System.Drawing.Color.White
        Me.TabPage11.UseVisualStyleBackColor = False
        Me.TabPage11.Name = "TabPage11"
        '
        'LabelTopPanel11
        '
        Me.LabelTopPanel11.Controls.Add(Me.NcCheckBox51)
        Me.LabelTopPanel11.Controls.Add(Me.NcCheckBox52)
        Me.LabelTopPanel11.Controls.Add(Me.NcCheckBox53)
        Me.LabelTopPanel11.Controls.Add(Me.NcCheckBox54)
        Me.LabelTopPanel11.Controls.Add(Me.NcCheckBox55)
        Me.LabelTopPanel11.Controls.Add(Me.NcCheckBox56)
        Me.LabelTopPanel11.Controls.Add(Me.NcCheckBox57)
        Me.LabelTopPanel11.Controls.Add(Me.NcCheckBox58)
        Me.LabelTopPanel11.Controls.Add(Me.NcCheckBox59)
        Me.LabelTopPanel11.Controls.Add(Me.NcCheckBox60)
        Me.LabelTopPanel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelTopPanel11.TabIndex = 0
        Me.LabelTopPanel11.Name = "LabelTopPanel11"
        '
        'NcCheckBox51
        '
        Me.NcCheckBox51.Location = New System.Drawing.Point(8, 24)
        Me.NcCheckBox51.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox51.TabIndex = 0
        Me.NcCheckBox51.Name = "NcCheckBox51"
        '
        'NcCheckBox52
        '
        Me.NcCheckBox52.Location = New System.Drawing.Point(196, 24)
        Me.NcCheckBox52.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox52.TabIndex = 1
        Me.NcCheckBox52.Name = "NcCheckBox52"
        '
        'NcCheckBox53
        '
        Me.NcCheckBox53.Location = New System.Drawing.Point(8, 52)
        Me.NcCheckBox53.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox53.TabIndex = 2
        Me.NcCheckBox53.Name = "NcCheckBox53"
        '
        'NcCheckBox54
        '
        Me.NcCheckBox54.Location = New System.Drawing.Point(196, 52)
        Me.NcCheckBox54.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox54.TabIndex = 3
        Me.NcCheckBox54.Name = "NcCheckBox54"
        '
        'NcCheckBox55
        '
        Me.NcCheckBox55.Location = New System.Drawing.Point(8, 80)
        Me.NcCheckBox55.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox55.TabIndex = 4
        Me.NcCheckBox55.Name = "NcCheckBox55"
        '
        'NcCheckBox56
        '
        Me.NcCheckBox56.Location = New System.Drawing.Point(196, 80)
        Me.NcCheckBox56.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox56.TabIndex = 5
        Me.NcCheckBox56.Name = "NcCheckBox56"
        '
        'NcCheckBox57
        '
        Me.NcCheckBox57.Location = New System.Drawing.Point(8, 108)
        Me.NcCheckBox57.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox57.TabIndex = 6
        Me.NcCheckBox57.Name = "NcCheckBox57"
        '
        'NcCheckBox58
        '
        Me.NcCheckBox58.Location = New System.Drawing.Point(196, 108)
        Me.NcCheckBox58.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox58.TabIndex = 7
        Me.NcCheckBox58.Name = "NcCheckBox58"
        '
        'NcCheckBox59
        '
        Me.NcCheckBox59.Location = New System.Drawing.Point(8, 136)
        Me.NcCheckBox59.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox59.TabIndex = 8
        Me.NcCheckBox59.Name = "NcCheckBox59"
        '
        'NcCheckBox60
        '
        Me.NcCheckBox60.Location = New System.Drawing.Point(196, 136)
        Me.NcCheckBox60.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox60.TabIndex = 9
        Me.NcCheckBox60.Name = "NcCheckBox60"
        '
        'NcCheckBox61
        '
        Me.NcCheckBox61.Location = New System.Drawing.Point(8, 404)
        Me.NcCheckBox61.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox61.TabIndex = 14
        Me.NcCheckBox61.Name = "NcCheckBox61"
        '
        'NcCheckBox62
        '
        Me.NcCheckBox62.Location = New System.Drawing.Point(196, 404)
        Me.NcCheckBox62.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox62.TabIndex = 15
        Me.NcCheckBox62.Name = "NcCheckBox62"
        '
        'NcCheckBox63
        '
        Me.NcCheckBox63.Location = New System.Drawing.Point(8, 432)
        Me.NcCheckBox63.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox63.TabIndex = 16
        Me.NcCheckBox63.Name = "NcCheckBox63"
        '
        'NcCheckBox64
        '
        Me.NcCheckBox64.Location = New System.Drawing.Point(196, 432)
        Me.NcCheckBox64.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox64.TabIndex = 17
        Me.NcCheckBox64.Name = "NcCheckBox64"
        '
        'NcCheckBox65
        '
        Me.NcCheckBox65.Location = New System.Drawing.Point(8, 460)
        Me.NcCheckBox65.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox65.TabIndex = 18
        Me.NcCheckBox65.Name = "NcCheckBox65"
        '
        'NcPanel21
        '
        Me.NcPanel21.Controls.Add(Me.SplitButton103)
        Me.NcPanel21.Controls.Add(Me.SplitButton105)
        Me.NcPanel21.Controls.Add(Me.SplitButton106)
        Me.NcPanel21.Controls.Add(Me.SplitButton107)
        Me.NcPanel21.Controls.Add(Me.SplitButton108)
        Me.NcPanel21.Controls.Add(Me.SplitButton109)
        Me.NcPanel21.Controls.Add(Me.SplitButton110)
        Me.NcPanel21.Location = New System.Drawing.Point(8, 488)
        Me.NcPanel21.Size = New System.Drawing.Size(376, 142)
        Me.NcPanel21.TabIndex = 19
        Me.NcPanel21.Name = "NcPanel21"
        '
        'SplitButton103
        '
        Me.SplitButton103.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton103.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton103.TabIndex = 0
        Me.SplitButton103.Name = "SplitButton103"
        '
        'SplitButton105
        '
        Me.SplitButton105.Location = New System.Drawing.Point(196, 6)
        Me.SplitButton105.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton105.TabIndex = 1
        Me.SplitButton105.Name = "SplitButton105"
        '
        'SplitButton106
        '
        Me.SplitButton106.Location = New System.Drawing.Point(8, 38)
        Me.SplitButton106.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton106.TabIndex = 2
        Me.SplitButton106.Name = "SplitButton106"
        '
        'SplitButton107
        '
        Me.SplitButton107.Location = New System.Drawing.Point(196, 38)
        Me.SplitButton107.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton107.TabIndex = 3
        Me.SplitButton107.Name = "SplitButton107"
        '
        'SplitButton108
        '
        Me.SplitButton108.Location = New System.Drawing.Point(8, 70)
        Me.SplitButton108.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton108.TabIndex = 4
        Me.SplitButton108.Name = "SplitButton108"
        '
        'SplitButton109
        '
        Me.SplitButton109.Location = New System.Drawing.Point(196, 70)
        Me.SplitButton109.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton109.TabIndex = 5
        Me.SplitButton109.Name = "SplitButton109"
        '
        'SplitButton110
        '
        Me.SplitButton110.Location = New System.Drawing.Point(8, 102)
        Me.SplitButton110.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton110.TabIndex = 6
        Me.SplitButton110.Name = "SplitButton110"
        '
        'SplitButton111
        '
        Me.SplitButton111.Location = New System.Drawing.Point(8, 8)
        Me.SplitButton111.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton111.TabIndex = 0
        Me.SplitButton111.Name = "SplitButton111"
        '
        'SplitButton112
        '
        Me.SplitButton112.Location = New System.Drawing.Point(196, 8)
        Me.SplitButton112.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton112.TabIndex = 1
        Me.SplitButton112.Name = "SplitButton112"
        '
        'NcButton20
        '
        Me.NcButton20.Location = New System.Drawing.Point(8, 40)
        Me.NcButton20.Size = New System.Drawing.Size(90, 26)
        Me.NcButton20.TabIndex = 2
        Me.NcButton20.Name = "NcButton20"
        '
        'NcButton21
        '
        Me.NcButton21.Location = New System.Drawing.Point(196, 40)
        Me.NcButton21.Size = New System.Drawing.Size(90, 26)
        Me.NcButton21.TabIndex = 3
        Me.NcButton21.Name = "NcButton21"
        '
        'NcButton22
        '
        Me.NcButton22.Location = New System.Drawing.Point(8, 72)
        Me.NcButton22.Size = New System.Drawing.Size(90, 26)
        Me.NcButton22.TabIndex = 4
        Me.NcButton22.Name = "NcButton22"
        '
        'NcButton23
        '
        Me.NcButton23.Location = New System.Drawing.Point(196, 72)
        Me.NcButton23.Size = New System.Drawing.Size(90, 26)
        Me.NcButton23.TabIndex = 5
        Me.NcButton23.Name = "NcButton23"
        '
        'NcButton24
        '
        Me.NcButton24.Location = New System.Drawing.Point(8, 104)
        Me.NcButton24.Size = New System.Drawing.Size(90, 26)
        Me.NcButton24.TabIndex = 6
        Me.NcButton24.Name = "NcButton24"
        '
        'NcButton25
        '
        Me.NcButton25.Location = New System.Drawing.Point(196, 104)
        Me.NcButton25.Size = New System.Drawing.Size(90, 26)
        Me.NcButton25.TabIndex = 7
        Me.NcButton25.Name = "NcButton25"
        '
        'NcButton26
        '
        Me.NcButton26.Location = New System.Drawing.Point(8, 136)
        Me.NcButton26.Size = New System.Drawing.Size(90, 26)
        Me.NcButton26.TabIndex = 8
        Me.NcButton26.Name = "NcButton26"
        '
        'NcButton27
        '
        Me.NcButton27.Location = New System.Drawing.Point(196, 136)
        Me.NcButton27.Size = New System.Drawing.Size(90, 26)
        Me.NcButton27.TabIndex = 9
        Me.NcButton27.Name = "NcButton27"
        '
        'NcButton28
        '
        Me.NcButton28.Location = New System.Drawing.Point(8, 168)
        Me.NcButton28.Size = New System.Drawing.Size(90, 26)
        Me.NcButton28.TabIndex = 10
        Me.NcButton28.Name = "NcButton28"
        '
        'NcButton29
        '
        Me.NcButton29.Location = New System.Drawing.Point(196, 168)
        Me.NcButton29.Size = New System.Drawing.Size(90, 26)
        Me.NcButton29.TabIndex = 11
        Me.NcButton29.Name = "NcButton29"
        '
        'NcButton30
        '
        Me.NcButton30.Location = New System.Drawing.Point(8, 200)
        Me.NcButton30.Size = New System.Drawing.Size(90, 26)
        Me.NcButton30.TabIndex = 12
        Me.NcButton30.Name = "NcButton30"
        '
        'NcButton31
        '
        Me.NcButton31.Location = New System.Drawing.Point(196, 200)
        Me.NcButton31.Size = New System.Drawing.Size(90, 26)
        Me.NcButton31.TabIndex = 13
        Me.NcButton31.Name = "NcButton31"
        '
        'NcButton32
        '
        Me.NcButton32.Location = New System.Drawing.Point(8, 232)
        Me.NcButton32.Size = New System.Drawing.Size(90, 26)
        Me.NcButton32.TabIndex = 14
        Me.NcButton32.Name = "NcButton32"
        '
        'NcButton33
        '
        Me.NcButton33.Location = New System.Drawing.Point(196, 232)
        Me.NcButton33.Size = New System.Drawing.Size(90, 26)
        Me.NcButton33.TabIndex = 15
        Me.NcButton33.Name = "NcButton33"
        '
        'NcButton34
        '
        Me.NcButton34.Location = New System.Drawing.Point(8, 264)
        Me.NcButton34.Size = New System.Drawing.Size(90, 26)
        Me.NcButton34.TabIndex = 16
        Me.NcButton34.Name = "NcButton34"
        '
        'NcButton35
        '
        Me.NcButton35.Location = New System.Drawing.Point(196, 264)
        Me.NcButton35.Size = New System.Drawing.Size(90, 26)
        Me.NcButton35.TabIndex = 17
        Me.NcButton35.Name = "NcButton35"
        '
        'NcButton36
        '
        Me.NcButton36.Location = New System.Drawing.Point(8, 296)
        Me.NcButton36.Size = New System.Drawing.Size(90, 26)
        Me.NcButton36.TabIndex = 18
        Me.NcButton36.Name = "NcButton36"
        '
        'NcButton37
        '
        Me.NcButton37.Location = New System.Drawing.Point(196, 296)
        Me.NcButton37.Size = New System.Drawing.Size(90, 26)
        Me.NcButton37.TabIndex = 19
        Me.NcButton37.Name = "NcButton37"
        '
        'NcButton38
        '
        Me.NcButton38.Location = New System.Drawing.Point(8, 328)
        Me.NcButton38.Size = New System.Drawing.Size(90, 26)
        Me.NcButton38.TabIndex = 20
        Me.NcButton38.Name = "NcButton38"
        '
        'HeadingUnderline3
        '
        Me.HeadingUnderline3.Location = New System.Drawing.Point(8, 360)
        Me.HeadingUnderline3.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline3.TabIndex = 21
        Me.HeadingUnderline3.Name = "HeadingUnderline3"
        '
        'NcButton39
        '
        Me.NcButton39.Location = New System.Drawing.Point(8, 374)
        Me.NcButton39.Size = New System.Drawing.Size(90, 26)
        Me.NcButton39.TabIndex = 22
        Me.NcButton39.Name = "NcButton39"
        '
        'NcButton40
        '
        Me.NcButton40.Location = New System.Drawing.Point(196, 374)
        Me.NcButton40.Size = New System.Drawing.Size(90, 26)
        Me.NcButton40.TabIndex = 23
        Me.NcButton40.Name = "NcButton40"
        '
        'NcPanel23
        '
        Me.NcPanel23.Controls.Add(Me.NcPanel24)
        Me.NcPanel23.Location = New System.Drawing.Point(8, 406)
        Me.NcPanel23.Size = New System.Drawing.Size(376, 54)
        Me.NcPanel23.TabIndex = 24
        Me.NcPanel23.Name = "NcPanel23"
        '
        'NcPanel24
        '
        Me.NcPanel24.Controls.Add(Me.NcLabel110)
        Me.NcPanel24.Controls.Add(Me.NcLabel111)
        Me.NcPanel24.Controls.Add(Me.HeadingUnderline4)
        Me.NcPanel24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel24.TabIndex = 0
        Me.NcPanel24.Name = "NcPanel24"
        '
        'NcLabel110
        '
        Me.NcLabel110.Location = New System.Drawing.Point(8, 6)
        Me.NcLabel110.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel110.TabIndex = 0
        Me.NcLabel110.Name = "NcLabel110"
        '
        'NcLabel111
        '
        Me.NcLabel111.Location = New System.Drawing.Point(196, 6)
        Me.NcLabel111.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel111.TabIndex = 1
        Me.NcLabel111.Name = "NcLabel111"
        '
        'HeadingUnderline4
        '
        Me.HeadingUnderline4.Location = New System.Drawing.Point(8, 32)
        Me.HeadingUnderline4.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline4.TabIndex = 2
        Me.HeadingUnderline4.Name = "HeadingUnderline4"
        '
        'NcPanel25
        '
        Me.NcPanel25.Controls.Add(Me.HeadingUnderline5)
        Me.NcPanel25.Location = New System.Drawing.Point(8, 466)
        Me.NcPanel25.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel25.TabIndex = 25
        Me.NcPanel25.Name = "NcPanel25"
        '
        'HeadingUnderline5
        '
        Me.HeadingUnderline5.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline5.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline5.TabIndex = 0
        Me.HeadingUnderline5.Name = "HeadingUnderline5"
        '
        'NcPanel26
        '
        Me.NcPanel26.Controls.Add(Me.HeadingUnderline6)
        Me.NcPanel26.Controls.Add(Me.NcLabel112)
        Me.NcPanel26.Controls.Add(Me.NcLabel113)
        Me.NcPanel26.Controls.Add(Me.NcButton41)
        Me.NcPanel26.Controls.Add(Me.NcButton42)
        Me.NcPanel26.Controls.Add(Me.NcButton43)
        Me.NcPanel26.Location = New System.Drawing.Point(8, 512)
        Me.NcPanel26.Size = New System.Drawing.Size(376, 118)
        Me.NcPanel26.TabIndex = 26
        Me.NcPanel26.Name = "NcPanel26"
        '
        'HeadingUnderline6
        '
        Me.HeadingUnderline6.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline6.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline6.TabIndex = 0
        Me.HeadingUnderline6.Name = "HeadingUnderline6"
        '
        'NcLabel112
        '
        Me.NcLabel112.Location = New System.Drawing.Point(8, 20)
        Me.NcLabel112.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel112.TabIndex = 1
        Me.NcLabel112.Name = "NcLabel112"
        '
        'NcLabel113
        '
        Me.NcLabel113.Location = New System.Drawing.Point(196, 20)
        Me.NcLabel113.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel113.TabIndex = 2
        Me.NcLabel113.Name = "NcLabel113"
        '
        'NcButton41
        '
        Me.NcButton41.Location = New System.Drawing.Point(8, 46)
        Me.NcButton41.Size = New System.Drawing.Size(90, 26)
        Me.NcButton41.TabIndex = 3
        Me.NcButton41.Name = "NcButton41"
        '
        'NcButton42
        '
        Me.NcButton42.Location = New System.Drawing.Point(196, 46)
        Me.NcButton42.Size = New System.Drawing.Size(90, 26)
        Me.NcButton42.TabIndex = 4
        Me.NcButton42.Name = "NcButton42"
        '
        'NcButton43
        '
        Me.NcButton43.Location = New System.Drawing.Point(8, 78)
        Me.NcButton43.Size = New System.Drawing.Size(90, 26)
        Me.NcButton43.TabIndex = 5
        Me.NcButton43.Name = "NcButton43"
        '
        'NcButton44
        '
        Me.NcButton44.Location = New System.Drawing.Point(8, 8)
        Me.NcButton44.Size = New System.Drawing.Size(90, 26)
        Me.NcButton44.TabIndex = 0
        Me.NcButton44.Name = "NcButton44"
        '
        'NcButton45
        '
        Me.NcButton45.Location = New System.Drawing.Point(196, 8)
        Me.NcButton45.Size = New System.Drawing.Size(90, 26)
        Me.NcButton45.TabIndex = 1
        Me.NcButton45.Name = "NcButton45"
        '
        'NcButton46
        '
        Me.NcButton46.Location = New System.Drawing.Point(8, 40)
        Me.NcButton46.Size = New System.Drawing.Size(90, 26)
        Me.NcButton46.TabIndex = 2
        Me.NcButton46.Name = "NcButton46"
        '
        'NcButton47
        '
        Me.NcButton47.Location = New System.Drawing.Point(196, 40)
        Me.NcButton47.Size = New System.Drawing.Size(90, 26)
        Me.NcButton47.TabIndex = 3
        Me.NcButton47.Name = "NcButton47"
        '
        'NcButton48
        '
        Me.NcButton48.Location = New System.Drawing.Point(8, 72)
        Me.NcButton48.Size = New System.Drawing.Size(90, 26)
        Me.NcButton48.TabIndex = 4
        Me.NcButton48.Name = "NcButton48"
        '
        'NcButton49
        '
        Me.NcButton49.Location = New System.Drawing.Point(196, 72)
        Me.NcButton49.Size = New System.Drawing.Size(90, 26)
        Me.NcButton49.TabIndex = 5
        Me.NcButton49.Name = "NcButton49"
        '
        'NcPanel27
        '
        Me.NcPanel27.Controls.Add(Me.NcLabel114)
        Me.NcPanel27.Controls.Add(Me.NcLabel115)
        Me.NcPanel27.Controls.Add(Me.NcLabel116)
        Me.NcPanel27.Controls.Add(Me.HeadingUnderline7)
        Me.NcPanel27.Location = New System.Drawing.Point(8, 104)
        Me.NcPanel27.Size = New System.Drawing.Size(376, 80)
        Me.NcPanel27.TabIndex = 6
        Me.NcPanel27.Name = "NcPanel27"
        '
        'NcLabel114
        '
        Me.NcLabel114.Location = New System.Drawing.Point(8, 6)
        Me.NcLabel114.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel114.TabIndex = 0
        Me.NcLabel114.Name = "NcLabel114"
        '
        'NcLabel115
        '
        Me.NcLabel115.Location = New System.Drawing.Point(196, 6)
        Me.NcLabel115.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel115.TabIndex = 1
        Me.NcLabel115.Name = "NcLabel115"
        '
        'NcLabel116
        '
        Me.NcLabel116.Location = New System.Drawing.Point(8, 32)
        Me.NcLabel116.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel116.TabIndex = 2
        Me.NcLabel116.Name = "NcLabel116"
        '
        'HeadingUnderline7
        '
        Me.HeadingUnderline7.Location = New System.Drawing.Point(8, 58)
        Me.HeadingUnderline7.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline7.TabIndex = 3
        Me.HeadingUnderline7.Name = "HeadingUnderline7"
        '
        'NcPanel28
        '
        Me.NcPanel28.Controls.Add(Me.NcButton50)
        Me.NcPanel28.Controls.Add(Me.NcComboBox14)
        Me.NcPanel28.Controls.Add(Me.NcButton51)
        Me.NcPanel28.Location = New System.Drawing.Point(8, 190)
        Me.NcPanel28.Size = New System.Drawing.Size(376, 78)
        Me.NcPanel28.TabIndex = 7
        Me.NcPanel28.Name = "NcPanel28"
        '
        'NcButton50
        '
        Me.NcButton50.Location = New System.Drawing.Point(8, 6)
        Me.NcButton50.Size = New System.Drawing.Size(90, 26)
        Me.NcButton50.TabIndex = 0
        Me.NcButton50.Name = "NcButton50"
        '
        'NcComboBox14
        '
        Me.NcComboBox14.Location = New System.Drawing.Point(196, 6)
        Me.NcComboBox14.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox14.TabIndex = 1
        Me.NcComboBox14.Name = "NcComboBox14"
        '
        'NcButton51
        '
        Me.NcButton51.Location = New System.Drawing.Point(8, 38)
        Me.NcButton51.Size = New System.Drawing.Size(90, 26)
        Me.NcButton51.TabIndex = 2
        Me.NcButton51.Name = "NcButton51"
        '
        'NcPanel29
        '
        Me.NcPanel29.Controls.Add(Me.NcButton52)
        Me.NcPanel29.Controls.Add(Me.NcComboBox15)
        Me.NcPanel29.Controls.Add(Me.NcButton53)
        Me.NcPanel29.Location = New System.Drawing.Point(8, 274)
        Me.NcPanel29.Size = New System.Drawing.Size(376, 78)
        Me.NcPanel29.TabIndex = 8
        Me.NcPanel29.Name = "NcPanel29"
        '
        'NcButton52
        '
        Me.NcButton52.Location = New System.Drawing.Point(8, 6)
        Me.NcButton52.Size = New System.Drawing.Size(90, 26)
        Me.NcButton52.TabIndex = 0
        Me.NcButton52.Name = "NcButton52"
        '
        'NcComboBox15
        '
        Me.NcComboBox15.Location = New System.Drawing.Point(196, 6)
        Me.NcComboBox15.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox15.TabIndex = 1
        Me.NcComboBox15.Name = "NcComboBox15"
        '
        'NcButton53
        '
        Me.NcButton53.Location = New System.Drawing.Point(8, 38)
        Me.NcButton53.Size = New System.Drawing.Size(90, 26)
        Me.NcButton53.TabIndex = 2
        Me.NcButton53.Name = "NcButton53"
        '
        'NcPanel30
        '
        Me.NcPanel30.Controls.Add(Me.SplitButton113)
        Me.NcPanel30.Controls.Add(Me.SplitButton114)
        Me.NcPanel30.Location = New System.Drawing.Point(8, 358)
        Me.NcPanel30.Size = New System.Drawing.Size(376, 46)
        Me.NcPanel30.TabIndex = 9
        Me.NcPanel30.Name = "NcPanel30"
        '
        'SplitButton113
        '
        Me.SplitButton113.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton113.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton113.TabIndex = 0
        Me.SplitButton113.Name = "SplitButton113"
        '
        'SplitButton114
        '
        Me.SplitButton114.Location = New System.Drawing.Point(196, 6)
        Me.SplitButton114.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton114.TabIndex = 1
        Me.SplitButton114.Name = "SplitButton114"
        '
        'NcPanel31
        '
        Me.NcPanel31.Controls.Add(Me.NcButton54)
        Me.NcPanel31.Controls.Add(Me.NcComboBox16)
        Me.NcPanel31.Controls.Add(Me.NcButton55)
        Me.NcPanel31.Location = New System.Drawing.Point(8, 410)
        Me.NcPanel31.Size = New System.Drawing.Size(376, 78)
        Me.NcPanel31.TabIndex = 10
        Me.NcPanel31.Name = "NcPanel31"
        '
        'NcButton54
        '
        Me.NcButton54.Location = New System.Drawing.Point(8, 6)
        Me.NcButton54.Size = New System.Drawing.Size(90, 26)
        Me.NcButton54.TabIndex = 0
        Me.NcButton54.Name = "NcButton54"
        '
        'NcComboBox16
        '
        Me.NcComboBox16.Location = New System.Drawing.Point(196, 6)
        Me.NcComboBox16.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox16.TabIndex = 1
        Me.NcComboBox16.Name = "NcComboBox16"
        '
        'NcButton55
        '
        Me.NcButton55.Location = New System.Drawing.Point(8, 38)
        Me.NcButton55.Size = New System.Drawing.Size(90, 26)
        Me.NcButton55.TabIndex = 2
        Me.NcButton55.Name = "NcButton55"
        '
        'NcPanel32
        '
        Me.NcPanel32.Controls.Add(Me.NcButton56)
        Me.NcPanel32.Controls.Add(Me.NcLabel117)
        Me.NcPanel32.Controls.Add(Me.NcComboBox17)
        Me.NcPanel32.Controls.Add(Me.NcButton57)
        Me.NcPanel32.Controls.Add(Me.NcButton58)
        Me.NcPanel32.Controls.Add(Me.NcButton59)
        Me.NcPanel32.Controls.Add(Me.NcButton60)
        Me.NcPanel32.Controls.Add(Me.NcButton61)
        Me.NcPanel32.Controls.Add(Me.NcButton62)
        Me.NcPanel32.Controls.Add(Me.NcComboBox18)
        Me.NcPanel32.Location = New System.Drawing.Point(8, 494)
        Me.NcPanel32.Size = New System.Drawing.Size(376, 174)
        Me.NcPanel32.TabIndex = 11
        Me.NcPanel32.Name = "NcPanel32"
        '
        'NcButton56
        '
        Me.NcButton56.Location = New System.Drawing.Point(8, 6)
        Me.NcButton56.Size = New System.Drawing.Size(90, 26)
        Me.NcButton56.TabIndex = 0
        Me.NcButton56.Name = "NcButton56"
        '
        'NcLabel117
        '
        Me.NcLabel117.Location = New System.Drawing.Point(196, 6)
        Me.NcLabel117.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel117.TabIndex = 1
        Me.NcLabel117.Name = "NcLabel117"
        '
        'NcComboBox17
        '
        Me.NcComboBox17.Location = New System.Drawing.Point(8, 38)
        Me.NcComboBox17.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox17.TabIndex = 2
        Me.NcComboBox17.Name = "NcComboBox17"
        '
        'NcButton57
        '
        Me.NcButton57.Location = New System.Drawing.Point(196, 38)
        Me.NcButton57.Size = New System.Drawing.Size(90, 26)
        Me.NcButton57.TabIndex = 3
        Me.NcButton57.Name = "NcButton57"
        '
        'NcButton58
        '
        Me.NcButton58.Location = New System.Drawing.Point(8, 70)
        Me.NcButton58.Size = New System.Drawing.Size(90, 26)
        Me.NcButton58.TabIndex = 4
        Me.NcButton58.Name = "NcButton58"
        '
        'NcButton59
        '
        Me.NcButton59.Location = New System.Drawing.Point(196, 70)
        Me.NcButton59.Size = New System.Drawing.Size(90, 26)
        Me.NcButton59.TabIndex = 5
        Me.NcButton59.Name = "NcButton59"
        '
        'NcButton60
        '
        Me.NcButton60.Location = New System.Drawing.Point(8, 102)
        Me.NcButton60.Size = New System.Drawing.Size(90, 26)
        Me.NcButton60.TabIndex = 6
        Me.NcButton60.Name = "NcButton60"
        '
        'NcButton61
        '
        Me.NcButton61.Location = New System.Drawing.Point(196, 102)
        Me.NcButton61.Size = New System.Drawing.Size(90, 26)
        Me.NcButton61.TabIndex = 7
        Me.NcButton61.Name = "NcButton61"
        '
        'NcButton62
        '
        Me.NcButton62.Location = New System.Drawing.Point(8, 134)
        Me.NcButton62.Size = New System.Drawing.Size(90, 26)
        Me.NcButton62.TabIndex = 8
        Me.NcButton62.Name = "NcButton62"
        '
        'NcComboBox18
        '
        Me.NcComboBox18.Location = New System.Drawing.Point(196, 134)
        Me.NcComboBox18.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox18.TabIndex = 9
        Me.NcComboBox18.Name = "NcComboBox18"
        '
        'NcButton63
        '
        Me.NcButton63.Location = New System.Drawing.Point(8, 674)
        Me.NcButton63.Size = New System.Drawing.Size(90, 26)
        Me.NcButton63.TabIndex = 12
        Me.NcButton63.Name = "NcButton63"
        '
        'NcButton64
        '
        Me.NcButton64.Location = New System.Drawing.Point(8, 8)
        Me.NcButton64.Size = New System.Drawing.Size(90, 26)
        Me.NcButton64.TabIndex = 0
        Me.NcButton64.Name = "NcButton64"
        '
        'NcComboBox19
        '
        Me.NcComboBox19.Location = New System.Drawing.Point(196, 8)
        Me.NcComboBox19.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox19.TabIndex = 1
        Me.NcComboBox19.Name = "NcComboBox19"
        '
        'NcButton65
        '
        Me.NcButton65.Location = New System.Drawing.Point(8, 40)
        Me.NcButton65.Size = New System.Drawing.Size(90, 26)
        Me.NcButton65.TabIndex = 2
        Me.NcButton65.Name = "NcButton65"
        '
        'NcCheckBox66
        '
        Me.NcCheckBox66.Location = New System.Drawing.Point(196, 40)
        Me.NcCheckBox66.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox66.TabIndex = 3
        Me.NcCheckBox66.Name = "NcCheckBox66"
        '
        'NcCheckBox67
        '
        Me.NcCheckBox67.Location = New System.Drawing.Point(8, 72)
        Me.NcCheckBox67.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox67.TabIndex = 4
        Me.NcCheckBox67.Name = "NcCheckBox67"
        '
        'NcButton66
        '
        Me.NcButton66.Location = New System.Drawing.Point(196, 72)
        Me.NcButton66.Size = New System.Drawing.Size(90, 26)
        Me.NcButton66.TabIndex = 5
        Me.NcButton66.Name = "NcButton66"
        '
        'NcComboBox20
        '
        Me.NcComboBox20.Location = New System.Drawing.Point(8, 104)
        Me.NcComboBox20.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox20.TabIndex = 6
        Me.NcComboBox20.Name = "NcComboBox20"
        '
        'NcButton67
        '
        Me.NcButton67.Location = New System.Drawing.Point(196, 104)
        Me.NcButton67.Size = New System.Drawing.Size(90, 26)
        Me.NcButton67.TabIndex = 7
        Me.NcButton67.Name = "NcButton67"
        '
        'NcButton68
        '
        Me.NcButton68.Location = New System.Drawing.Point(8, 136)
        Me.NcButton68.Size = New System.Drawing.Size(90, 26)
        Me.NcButton68.TabIndex = 8
        Me.NcButton68.Name = "NcButton68"
        '
        'NcComboBox21
        '
        Me.NcComboBox21.Location = New System.Drawing.Point(196, 136)
        Me.NcComboBox21.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox21.TabIndex = 9
        Me.NcComboBox21.Name = "NcComboBox21"
        '
        'NcButton69
        '
        Me.NcButton69.Location = New System.Drawing.Point(8, 168)
        Me.NcButton69.Size = New System.Drawing.Size(90, 26)
        Me.NcButton69.TabIndex = 10
        Me.NcButton69.Name = "NcButton69"
        '
        'NcCheckBox68
        '
        Me.NcCheckBox68.Location = New System.Drawing.Point(196, 168)
        Me.NcCheckBox68.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox68.TabIndex = 11
        Me.NcCheckBox68.Name = "NcCheckBox68"
        '
        'NcCheckBox69
        '
        Me.NcCheckBox69.Location = New System.Drawing.Point(8, 200)
        Me.NcCheckBox69.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox69.TabIndex = 12
        Me.NcCheckBox69.Name = "NcCheckBox69"
        '
        'NcPanel33
        '
        Me.NcPanel33.Controls.Add(Me.HeadingUnderline8)
        Me.NcPanel33.Controls.Add(Me.NcLabel118)
        Me.NcPanel33.Controls.Add(Me.NcLabel119)
        Me.NcPanel33.Controls.Add(Me.NcLabel120)
        Me.NcPanel33.Controls.Add(Me.NcLabel121)
        Me.NcPanel33.Controls.Add(Me.SpinBoxNc1)
        Me.NcPanel33.Controls.Add(Me.SpinBoxNc2)
        Me.NcPanel33.Controls.Add(Me.SpinBoxNc3)
        Me.NcPanel33.Controls.Add(Me.SpinBoxNc4)
        Me.NcPanel33.Location = New System.Drawing.Point(8, 228)
        Me.NcPanel33.Size = New System.Drawing.Size(376, 136)
        Me.NcPanel33.TabIndex = 13
        Me.NcPanel33.Name = "NcPanel33"
        '
        'HeadingUnderline8
        '
        Me.HeadingUnderline8.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline8.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline8.TabIndex = 0
        Me.HeadingUnderline8.Name = "HeadingUnderline8"
        '
        'NcLabel118
        '
        Me.NcLabel118.Location = New System.Drawing.Point(8, 20)
        Me.NcLabel118.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel118.TabIndex = 1
        Me.NcLabel118.Name = "NcLabel118"
        '
        'NcLabel119
        '
        Me.NcLabel119.Location = New System.Drawing.Point(196, 20)
        Me.NcLabel119.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel119.TabIndex = 2
        Me.NcLabel119.Name = "NcLabel119"
        '
        'NcLabel120
        '
        Me.NcLabel120.Location = New System.Drawing.Point(8, 46)
        Me.NcLabel120.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel120.TabIndex = 3
        Me.NcLabel120.Name = "NcLabel120"
        '
        'NcLabel121
        '
        Me.NcLabel121.Location = New System.Drawing.Point(196, 46)
        Me.NcLabel121.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel121.TabIndex = 4
        Me.NcLabel121.Name = "NcLabel121"
        '
        'SpinBoxNc1
        '
        Me.SpinBoxNc1.Location = New System.Drawing.Point(8, 72)
        Me.SpinBoxNc1.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc1.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc1.TabIndex = 5
        Me.SpinBoxNc1.Name = "SpinBoxNc1"
        '
        'SpinBoxNc2
        '
        Me.SpinBoxNc2.Location = New System.Drawing.Point(196, 72)
        Me.SpinBoxNc2.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc2.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc2.TabIndex = 6
        Me.SpinBoxNc2.Name = "SpinBoxNc2"
        '
        'SpinBoxNc3
        '
        Me.SpinBoxNc3.Location = New System.Drawing.Point(8, 100)
        Me.SpinBoxNc3.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc3.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc3.TabIndex = 7
        Me.SpinBoxNc3.Name = "SpinBoxNc3"
        '
        'SpinBoxNc4
        '
        Me.SpinBoxNc4.Location = New System.Drawing.Point(196, 100)
        Me.SpinBoxNc4.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc4.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc4.TabIndex = 8
        Me.SpinBoxNc4.Name = "SpinBoxNc4"
        '
        'OrangeButton12
        '
        Me.OrangeButton12.Location = New System.Drawing.Point(944, 4)
        Me.OrangeButton12.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton12.Name = "OrangeButton12"
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.NcButton64)
        Me.TabPage12.Controls.Add(Me.NcComboBox19)
        Me.TabPage12.Controls.Add(Me.NcButton65)
        Me.TabPage12.Controls.Add(Me.NcCheckBox66)
        Me.TabPage12.Controls.Add(Me.NcCheckBox67)
        Me.TabPage12.Controls.Add(Me.NcButton66)
        Me.TabPage12.Controls.Add(Me.NcComboBox20)
        Me.TabPage12.Controls.Add(Me.NcButton67)
        Me.TabPage12.Controls.Add(Me.NcButton68)
        Me.TabPage12.Controls.Add(Me.NcComboBox21)
        Me.TabPage12.Controls.Add(Me.NcButton69)
        Me.TabPage12.Controls.Add(Me.NcCheckBox68)
        Me.TabPage12.Controls.Add(Me.NcCheckBox69)
        Me.TabPage12.Controls.Add(Me.NcPanel33)
        Me.TabPage12.Controls.Add(Me.LabelTopPanel12)
        Me.TabPage12.Controls.Add(Me.NcPanel35)
        Me.TabPage12.Controls.Add(Me.NcPanel36)
        Me.TabPage12.Controls.Add(Me.NcPanel39)
        Me.TabPage12.AutoScroll = True
        Me.TabPage12.BackColor = System.Drawing.Color.White
        Me.TabPage12.UseVisualStyleBackColor = False
        Me.TabPage12.Name = "TabPage12"
        '
        'LabelTopPanel12
        '
        Me.LabelTopPanel12.Controls.Add(Me.BlueBorderPanel3)
        Me.LabelTopPanel12.Location = New System.Drawing.Point(8, 370)
        Me.LabelTopPanel12.Size = New System.Drawing.Size(376, 80)
        Me.LabelTopPanel12.TabIndex = 14
        Me.LabelTopPanel12.Name = "LabelTopPanel12"
        '
        'BlueBorderPanel3
        '
        Me.BlueBorderPanel3.Controls.Add(Me.NcPanel34)
        Me.BlueBorderPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BlueBorderPanel3.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorderPanel3.TabIndex = 0
        Me.BlueBorderPanel3.Name = "BlueBorderPanel3"
        '
        'NcPanel34
        '
        Me.NcPanel34.Controls.Add(Me.HeadingUnderline9)
        Me.NcPanel34.Controls.Add(Me.NcLabel122)
        Me.NcPanel34.Controls.Add(Me.NcLabel123)
        Me.NcPanel34.Controls.Add(Me.NcLabel124)
        Me.NcPanel34.Controls.Add(Me.NcLabel125)
        Me.NcPanel34.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel34.TabIndex = 0
        Me.NcPanel34.Name = "NcPanel34"
        '
        'HeadingUnderline9
        '
        Me.HeadingUnderline9.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline9.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline9.TabIndex = 0
        Me.HeadingUnderline9.Name = "HeadingUnderline9"
        '
        'NcLabel122
        '
        Me.NcLabel122.Location = New System.Drawing.Point(8, 20)
        Me.NcLabel122.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel122.TabIndex = 1
        Me.NcLabel122.Name = "NcLabel122"
        '
        'NcLabel123
        '
        Me.NcLabel123.Location = New System.Drawing.Point(196, 20)
        Me.NcLabel123.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel123.TabIndex = 2
        Me.NcLabel123.Name = "NcLabel123"
        '
        'NcLabel124
        '
        Me.NcLabel124.Location = New System.Drawing.Point(8, 46)
        Me.NcLabel124.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel124.TabIndex = 3
        Me.NcLabel124.Name = "NcLabel124"
        '
        'NcLabel125
        '
        Me.NcLabel125.Location = New System.Drawing.Point(196, 46)
        Me.NcLabel125.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel125.TabIndex = 4
        Me.NcLabel125.Name = "NcLabel125"
        '
        'NcPanel35
        '
        Me.NcPanel35.Controls.Add(Me.HeadingUnderline10)
        Me.NcPanel35.Controls.Add(Me.NcLabel126)
        Me.NcPanel35.Location = New System.Drawing.Point(8, 456)
        Me.NcPanel35.Size = New System.Drawing.Size(376, 54)
        Me.NcPanel35.TabIndex = 15
        Me.NcPanel35.Name = "NcPanel35"
        '
        'HeadingUnderline10
        '
        Me.HeadingUnderline10.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline10.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline10.TabIndex = 0
        Me.HeadingUnderline10.Name = "HeadingUnderline10"
        '
        'NcLabel126
        '
        Me.NcLabel126.Location = New System.Drawing.Point(8, 20)
        Me.NcLabel126.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel126.TabIndex = 1
        Me.NcLabel126.Name = "NcLabel126"
        '
        'NcPanel36
        '
        Me.NcPanel36.Controls.Add(Me.NcPanel37)
        Me.NcPanel36.Location = New System.Drawing.Point(8, 516)
        Me.NcPanel36.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel36.TabIndex = 16
        Me.NcPanel36.Name = "NcPanel36"
        '
        'NcPanel37
        '
        Me.NcPanel37.Controls.Add(Me.NcPanel38)
        Me.NcPanel37.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel37.TabIndex = 0
        Me.NcPanel37.Name = "NcPanel37"
        '
        'NcPanel38
        '
        Me.NcPanel38.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel38.TabIndex = 0
        Me.NcPanel38.Name = "NcPanel38"
        '
        'NcPanel39
        '
        Me.NcPanel39.Location = New System.Drawing.Point(8, 562)
        Me.NcPanel39.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel39.TabIndex = 17
        Me.NcPanel39.Name = "NcPanel39"
        '
        'NcPanel40
        '
        Me.NcPanel40.Controls.Add(Me.NcPanel41)
        Me.NcPanel40.Location = New System.Drawing.Point(8, 8)
        Me.NcPanel40.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel40.TabIndex = 0
        Me.NcPanel40.Name = "NcPanel40"
        '
        'NcPanel41
        '
        Me.NcPanel41.Controls.Add(Me.NcPanel43)
        Me.NcPanel41.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel41.TabIndex = 0
        Me.NcPanel41.Name = "NcPanel41"
        '
        'NcPanel43
        '
        Me.NcPanel43.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel43.TabIndex = 0
        Me.NcPanel43.Name = "NcPanel43"
        '
        'NcPanel44
        '
        Me.NcPanel44.Controls.Add(Me.NcPanel45)
        Me.NcPanel44.Location = New System.Drawing.Point(8, 54)
        Me.NcPanel44.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel44.TabIndex = 1
        Me.NcPanel44.Name = "NcPanel44"
        '
        'NcPanel45
        '
        Me.NcPanel45.Controls.Add(Me.NcPanel46)
        Me.NcPanel45.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel45.TabIndex = 0
        Me.NcPanel45.Name = "NcPanel45"
        '
        'NcPanel46
        '
        Me.NcPanel46.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel46.TabIndex = 0
        Me.NcPanel46.Name = "NcPanel46"
        '
        'NcPanel47
        '
        Me.NcPanel47.Controls.Add(Me.NcPanel48)
        Me.NcPanel47.Location = New System.Drawing.Point(8, 100)
        Me.NcPanel47.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel47.TabIndex = 2
        Me.NcPanel47.Name = "NcPanel47"
        '
        'NcPanel48
        '
        Me.NcPanel48.Controls.Add(Me.NcPanel49)
        Me.NcPanel48.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel48.TabIndex = 0
        Me.NcPanel48.Name = "NcPanel48"
        '
        'NcPanel49
        '
        Me.NcPanel49.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel49.TabIndex = 0
        Me.NcPanel49.Name = "NcPanel49"
        '
        'NcPanel50
        '
        Me.NcPanel50.Controls.Add(Me.NcPanel51)
        Me.NcPanel50.Location = New System.Drawing.Point(8, 146)
        Me.NcPanel50.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel50.TabIndex = 3
        Me.NcPanel50.Name = "NcPanel50"
        '
        'NcPanel51
        '
        Me.NcPanel51.Controls.Add(Me.NcPanel52)
        Me.NcPanel51.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel51.TabIndex = 0
        Me.NcPanel51.Name = "NcPanel51"
        '
        'NcPanel52
        '
        Me.NcPanel52.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel52.TabIndex = 0
        Me.NcPanel52.Name = "NcPanel52"
        '
        'NcPanel53
        '
        Me.NcPanel53.Controls.Add(Me.NcPanel54)
        Me.NcPanel53.Location = New System.Drawing.Point(8, 192)
        Me.NcPanel53.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel53.TabIndex = 4
        Me.NcPanel53.Name = "NcPanel53"
        '
        'NcPanel54
        '
        Me.NcPanel54.Controls.Add(Me.NcPanel55)
        Me.NcPanel54.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel54.TabIndex = 0
        Me.NcPanel54.Name = "NcPanel54"
        '
        'NcPanel55
        '
        Me.NcPanel55.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel55.TabIndex = 0
        Me.NcPanel55.Name = "NcPanel55"
        '
        'NcPanel56
        '
        Me.NcPanel56.Controls.Add(Me.NcPanel57)
        Me.NcPanel56.Location = New System.Drawing.Point(8, 238)
        Me.NcPanel56.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel56.TabIndex = 5
        Me.NcPanel56.Name = "NcPanel56"
        '
        'NcPanel57
        '
        Me.NcPanel57.Controls.Add(Me.NcPanel58)
        Me.NcPanel57.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel57.TabIndex = 0
        Me.NcPanel57.Name = "NcPanel57"
        '
        'NcPanel58
        '
        Me.NcPanel58.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel58.TabIndex = 0
        Me.NcPanel58.Name = "NcPanel58"
        '
        'NcPanel59
        '
        Me.NcPanel59.Controls.Add(Me.NcPanel60)
        Me.NcPanel59.Location = New System.Drawing.Point(8, 284)
        Me.NcPanel59.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel59.TabIndex = 6
        Me.NcPanel59.Name = "NcPanel59"
        '
        'NcPanel60
        '
        Me.NcPanel60.Controls.Add(Me.NcPanel61)
        Me.NcPanel60.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel60.TabIndex = 0
        Me.NcPanel60.Name = "NcPanel60"
        '
        'NcPanel61
        '
        Me.NcPanel61.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel61.TabIndex = 0
        Me.NcPanel61.Name = "NcPanel61"
        '
        'NcPanel62
        '
        Me.NcPanel62.Controls.Add(Me.OrangeButton14)
        Me.NcPanel62.Controls.Add(Me.OrangeButton15)
        Me.NcPanel62.Location = New System.Drawing.Point(8, 330)
        Me.NcPanel62.Size = New System.Drawing.Size(376, 46)
        Me.NcPanel62.TabIndex = 7
        Me.NcPanel62.Name = "NcPanel62"
        '
        'OrangeButton13
        '
        Me.OrangeButton13.Location = New System.Drawing.Point(1038, 4)
        Me.OrangeButton13.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton13.Name = "OrangeButton13"
        '
        'OrangeButton14
        '
        Me.OrangeButton14.Location = New System.Drawing.Point(8, 6)
        Me.OrangeButton14.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton14.TabIndex = 0
        Me.OrangeButton14.Name = "OrangeButton14"
        '
        'OrangeButton15
        '
        Me.OrangeButton15.Location = New System.Drawing.Point(196, 6)
        Me.OrangeButton15.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton15.TabIndex = 1
        Me.OrangeButton15.Name = "OrangeButton15"
        '
        'TabPage13
        '
        Me.TabPage13.Controls.Add(Me.NcPanel40)
        Me.TabPage13.Controls.Add(Me.NcPanel44)
        Me.TabPage13.Controls.Add(Me.NcPanel47)
        Me.TabPage13.Controls.Add(Me.NcPanel50)
        Me.TabPage13.Controls.Add(Me.NcPanel53)
        Me.TabPage13.Controls.Add(Me.NcPanel56)
        Me.TabPage13.Controls.Add(Me.NcPanel59)
        Me.TabPage13.Controls.Add(Me.NcPanel62)
        Me.TabPage13.Controls.Add(Me.LabelTopPanel13)
        Me.TabPage13.Controls.Add(Me.NcPanel63)
        Me.TabPage13.Controls.Add(Me.NcPanel64)
        Me.TabPage13.Controls.Add(Me.NcPanel65)
        Me.TabPage13.Controls.Add(Me.NcPanel66)
        Me.TabPage13.Controls.Add(Me.NcPanel67)
        Me.TabPage13.Controls.Add(Me.NcPanel68)
        Me.TabPage13.AutoScroll = True
        Me.TabPage13.BackColor = System.Drawing.Color.White
        Me.TabPage13.UseVisualStyleBackColor = False
        Me.TabPage13.Name = "TabPage13"
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.HeadingUnderline16)
        Me.TabPage14.Controls.Add(Me.NcPanel69)
        Me.TabPage14.Controls.Add(Me.NcPanel70)
        Me.TabPage14.Controls.Add(Me.LabelTopPanel16)
        Me.TabPage14.Controls.Add(Me.NcPanel71)
        Me.TabPage14.Controls.Add(Me.HeadingUnderline22)
        Me.TabPage14.Controls.Add(Me.NcCheckBox70)
        Me.TabPage14.Controls.Add(Me.NcPanel72)
        Me.TabPage14.Controls.Add(Me.NcLabel134)
        Me.TabPage14.Controls.Add(Me.NcPanel74)
        Me.TabPage14.Controls.Add(Me.NcPanel75)
        Me.TabPage14.AutoScroll = True
        Me.TabPage14.BackColor = System.Drawing.Color.White
        Me.TabPage14.UseVisualStyleBackColor = False
        Me.TabPage14.Name = "TabPage14"
        '
        'TabPage15
        '
        Me.TabPage15.Controls.Add(Me.HeadingUnderline24)
        Me.TabPage15.Controls.Add(Me.NcPanel76)
        Me.TabPage15.Controls.Add(Me.NcRadioButton11)
        Me.TabPage15.Controls.Add(Me.NcRadioButton12)
        Me.TabPage15.Controls.Add(Me.NcRadioButton13)
        Me.TabPage15.Controls.Add(Me.NcRadioButton14)
        Me.TabPage15.Controls.Add(Me.NcRadioButton15)
        Me.TabPage15.Controls.Add(Me.NcRadioButton16)
        Me.TabPage15.Controls.Add(Me.NcRadioButton17)
        Me.TabPage15.Controls.Add(Me.NcRadioButton18)
        Me.TabPage15.Controls.Add(Me.NcRadioButton19)
        Me.TabPage15.Controls.Add(Me.NcRadioButton20)
        Me.TabPage15.Controls.Add(Me.NcRadioButton21)
        Me.TabPage15.Controls.Add(Me.NcPanel78)
        Me.TabPage15.Controls.Add(Me.NcPanel79)
        Me.TabPage15.Controls.Add(Me.NcPanel82)
        Me.TabPage15.Controls.Add(Me.NcPanel85)
        Me.TabPage15.Controls.Add(Me.NcPanel86)
        Me.TabPage15.AutoScroll = True
        Me.TabPage15.BackColor = System.Drawing.Color.White
        Me.TabPage15.UseVisualStyleBackColor = False
        Me.TabPage15.Name = "TabPage15"
        '
        'LabelTopPanel13
        '
        Me.LabelTopPanel13.Controls.Add(Me.LabelTopPanel14)
        Me.LabelTopPanel13.Location = New System.Drawing.Point(8, 382)
        Me.LabelTopPanel13.Size = New System.Drawing.Size(376, 40)
        Me.LabelTopPanel13.TabIndex = 8
        Me.LabelTopPanel13.Name = "LabelTopPanel13"
        '
        'LabelTopPanel14
        '
        Me.LabelTopPanel14.Controls.Add(Me.LabelTopPanel15)
        Me.LabelTopPanel14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelTopPanel14.TabIndex = 0
        Me.LabelTopPanel14.Name = "LabelTopPanel14"
        '
        'LabelTopPanel15
        '
        Me.LabelTopPanel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelTopPanel15.TabIndex = 0
        Me.LabelTopPanel15.Name = "LabelTopPanel15"
        '
        'NcPanel63
        '
        Me.NcPanel63.Controls.Add(Me.HeadingUnderline11)
        Me.NcPanel63.Location = New System.Drawing.Point(8, 428)
        Me.NcPanel63.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel63.TabIndex = 9
        Me.NcPanel63.Name = "NcPanel63"
        '
        'HeadingUnderline11
        '
        Me.HeadingUnderline11.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline11.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline11.TabIndex = 0
        Me.HeadingUnderline11.Name = "HeadingUnderline11"
        '
        'NcPanel64
        '
        Me.NcPanel64.Controls.Add(Me.HeadingUnderline12)
        Me.NcPanel64.Location = New System.Drawing.Point(8, 474)
        Me.NcPanel64.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel64.TabIndex = 10
        Me.NcPanel64.Name = "NcPanel64"
        '
        'HeadingUnderline12
        '
        Me.HeadingUnderline12.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline12.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline12.TabIndex = 0
        Me.HeadingUnderline12.Name = "HeadingUnderline12"
        '
        'NcPanel65
        '
        Me.NcPanel65.Controls.Add(Me.HeadingUnderline13)
        Me.NcPanel65.Location = New System.Drawing.Point(8, 520)
        Me.NcPanel65.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel65.TabIndex = 11
        Me.NcPanel65.Name = "NcPanel65"
        '
        'HeadingUnderline13
        '
        Me.HeadingUnderline13.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline13.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline13.TabIndex = 0
        Me.HeadingUnderline13.Name = "HeadingUnderline13"
        '
        'NcPanel66
        '
        Me.NcPanel66.Controls.Add(Me.HeadingUnderline14)
        Me.NcPanel66.Location = New System.Drawing.Point(8, 566)
        Me.NcPanel66.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel66.TabIndex = 12
        Me.NcPanel66.Name = "NcPanel66"
        '
        'HeadingUnderline14
        '
        Me.HeadingUnderline14.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline14.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline14.TabIndex = 0
        Me.HeadingUnderline14.Name = "HeadingUnderline14"
        '
        'NcPanel67
        '
        Me.NcPanel67.Controls.Add(Me.HeadingUnderline15)
        Me.NcPanel67.Location = New System.Drawing.Point(8, 612)
        Me.NcPanel67.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel67.TabIndex = 13
        Me.NcPanel67.Name = "NcPanel67"
        '
        'HeadingUnderline15
        '
        Me.HeadingUnderline15.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline15.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline15.TabIndex = 0
        Me.HeadingUnderline15.Name = "HeadingUnderline15"
        '
        'NcPanel68
        '
        Me.NcPanel68.Location = New System.Drawing.Point(8, 658)
        Me.NcPanel68.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel68.TabIndex = 14
        Me.NcPanel68.Name = "NcPanel68"
        '
        'HeadingUnderline16
        '
        Me.HeadingUnderline16.Location = New System.Drawing.Point(8, 8)
        Me.HeadingUnderline16.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline16.TabIndex = 0
        Me.HeadingUnderline16.Name = "HeadingUnderline16"
        '
        'NcPanel69
        '
        Me.NcPanel69.Controls.Add(Me.HeadingUnderline17)
        Me.NcPanel69.Location = New System.Drawing.Point(8, 22)
        Me.NcPanel69.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel69.TabIndex = 1
        Me.NcPanel69.Name = "NcPanel69"
        '
        'HeadingUnderline17
        '
        Me.HeadingUnderline17.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline17.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline17.TabIndex = 0
        Me.HeadingUnderline17.Name = "HeadingUnderline17"
        '
        'NcPanel70
        '
        Me.NcPanel70.Controls.Add(Me.HeadingUnderline18)
        Me.NcPanel70.Controls.Add(Me.OrangeButton16)
        Me.NcPanel70.Location = New System.Drawing.Point(8, 68)
        Me.NcPanel70.Size = New System.Drawing.Size(376, 60)
        Me.NcPanel70.TabIndex = 2
        Me.NcPanel70.Name = "NcPanel70"
        '
        'HeadingUnderline18
        '
        Me.HeadingUnderline18.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline18.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline18.TabIndex = 0
        Me.HeadingUnderline18.Name = "HeadingUnderline18"
        '
        'OrangeButton16
        '
        Me.OrangeButton16.Location = New System.Drawing.Point(8, 20)
        Me.OrangeButton16.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton16.TabIndex = 1
        Me.OrangeButton16.Name = "OrangeButton16"
        '
        'TabPage16
        '
        Me.TabPage16.Controls.Add(Me.NcTextBox2)
        Me.TabPage16.Controls.Add(Me.NcLabel137)
        Me.TabPage16.Controls.Add(Me.NcTextBox3)
        Me.TabPage16.Controls.Add(Me.NcLabel138)
        Me.TabPage16.Controls.Add(Me.NcTextBox4)
        Me.TabPage16.Controls.Add(Me.SplitButton117)
        Me.TabPage16.Controls.Add(Me.NcButton71)
        Me.TabPage16.Controls.Add(Me.NcLabel139)
        Me.TabPage16.Controls.Add(Me.NcLabel140)
        Me.TabPage16.Controls.Add(Me.NcLabel141)
        Me.TabPage16.Controls.Add(Me.NcLabel142)
        Me.TabPage16.Controls.Add(Me.NcLabel143)
        Me.TabPage16.Controls.Add(Me.NcLabel144)
        Me.TabPage16.Controls.Add(Me.NcLabel145)
        Me.TabPage16.Controls.Add(Me.NcButton72)
        Me.TabPage16.Controls.Add(Me.NcPanel88)
        Me.TabPage16.Controls.Add(Me.NcPanel89)
        Me.TabPage16.Controls.Add(Me.NcTextBox10)
        Me.TabPage16.AutoScroll = True
        Me.TabPage16.BackColor = System.Drawing.Color.White
        Me.TabPage16.UseVisualStyleBackColor = False
        Me.TabPage16.Name = "TabPage16"
        '
        'LabelTopPanel16
        '
        Me.LabelTopPanel16.Controls.Add(Me.NcLabel127)
        Me.LabelTopPanel16.Location = New System.Drawing.Point(8, 134)
        Me.LabelTopPanel16.Size = New System.Drawing.Size(376, 58)
        Me.LabelTopPanel16.TabIndex = 3
        Me.LabelTopPanel16.Name = "LabelTopPanel16"
        '
        'NcLabel127
        '
        Me.NcLabel127.Location = New System.Drawing.Point(8, 24)
        Me.NcLabel127.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel127.TabIndex = 0
        Me.NcLabel127.Name = "NcLabel127"
        '
        'NcPanel71
        '
        Me.NcPanel71.Controls.Add(Me.HeadingUnderline19)
        Me.NcPanel71.Controls.Add(Me.NcLabel128)
        Me.NcPanel71.Controls.Add(Me.NcLabel129)
        Me.NcPanel71.Controls.Add(Me.HeadingUnderline20)
        Me.NcPanel71.Controls.Add(Me.SpinBoxNc5)
        Me.NcPanel71.Controls.Add(Me.SpinBoxNc6)
        Me.NcPanel71.Controls.Add(Me.NcLabel130)
        Me.NcPanel71.Controls.Add(Me.HeadingUnderline21)
        Me.NcPanel71.Controls.Add(Me.NcLabel131)
        Me.NcPanel71.Controls.Add(Me.NcLabel132)
        Me.NcPanel71.Location = New System.Drawing.Point(8, 198)
        Me.NcPanel71.Size = New System.Drawing.Size(376, 162)
        Me.NcPanel71.TabIndex = 4
        Me.NcPanel71.Name = "NcPanel71"
        '
        'HeadingUnderline19
        '
        Me.HeadingUnderline19.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline19.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline19.TabIndex = 0
        Me.HeadingUnderline19.Name = "HeadingUnderline19"
        '
        'NcLabel128
        '
        Me.NcLabel128.Location = New System.Drawing.Point(8, 20)
        Me.NcLabel128.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel128.TabIndex = 1
        Me.NcLabel128.Name = "NcLabel128"
        '
        'NcLabel129
        '
        Me.NcLabel129.Location = New System.Drawing.Point(196, 20)
        Me.NcLabel129.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel129.TabIndex = 2
        Me.NcLabel129.Name = "NcLabel129"
        '
        'HeadingUnderline20
        '
        Me.HeadingUnderline20.Location = New System.Drawing.Point(8, 46)
        Me.HeadingUnderline20.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline20.TabIndex = 3
        Me.HeadingUnderline20.Name = "HeadingUnderline20"
        '
        'SpinBoxNc5
        '
        Me.SpinBoxNc5.Location = New System.Drawing.Point(8, 60)
        Me.SpinBoxNc5.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc5.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc5.TabIndex = 4
        Me.SpinBoxNc5.Name = "SpinBoxNc5"
        '
        'SpinBoxNc6
        '
        Me.SpinBoxNc6.Location = New System.Drawing.Point(196, 60)
        Me.SpinBoxNc6.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc6.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc6.TabIndex = 5
        Me.SpinBoxNc6.Name = "SpinBoxNc6"
        '
        'NcLabel130
        '
        Me.NcLabel130.Location = New System.Drawing.Point(8, 88)
        Me.NcLabel130.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel130.TabIndex = 6
        Me.NcLabel130.Name = "NcLabel130"
        '
        'HeadingUnderline21
        '
        Me.HeadingUnderline21.Location = New System.Drawing.Point(8, 114)
        Me.HeadingUnderline21.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline21.TabIndex = 7
        Me.HeadingUnderline21.Name = "HeadingUnderline21"
        '
        'NcLabel131
        '
        Me.NcLabel131.Location = New System.Drawing.Point(8, 128)
        Me.NcLabel131.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel131.TabIndex = 8
        Me.NcLabel131.Name = "NcLabel131"
        '
        'NcLabel132
        '
        Me.NcLabel132.Location = New System.Drawing.Point(196, 128)
        Me.NcLabel132.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel132.TabIndex = 9
        Me.NcLabel132.Name = "NcLabel132"
        '
        'HeadingUnderline22
        '
        Me.HeadingUnderline22.Location = New System.Drawing.Point(8, 366)
        Me.HeadingUnderline22.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline22.TabIndex = 5
        Me.HeadingUnderline22.Name = "HeadingUnderline22"
        '
        'NcCheckBox70
        '
        Me.NcCheckBox70.Location = New System.Drawing.Point(8, 380)
        Me.NcCheckBox70.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox70.TabIndex = 6
        Me.NcCheckBox70.Name = "NcCheckBox70"
        '
        'NcPanel72
        '
        Me.NcPanel72.Controls.Add(Me.SplitButton115)
        Me.NcPanel72.Controls.Add(Me.SpinBoxNc7)
        Me.NcPanel72.Controls.Add(Me.NcLabel133)
        Me.NcPanel72.Controls.Add(Me.SplitButton116)
        Me.NcPanel72.Controls.Add(Me.NcCheckBox71)
        Me.NcPanel72.Controls.Add(Me.SpinBoxNc8)
        Me.NcPanel72.Controls.Add(Me.SpinBoxNc9)
        Me.NcPanel72.Controls.Add(Me.SpinBoxNc10)
        Me.NcPanel72.Controls.Add(Me.SpinBoxNc11)
        Me.NcPanel72.Controls.Add(Me.SpinBoxNc12)
        Me.NcPanel72.Location = New System.Drawing.Point(8, 408)
        Me.NcPanel72.Size = New System.Drawing.Size(376, 162)
        Me.NcPanel72.TabIndex = 7
        Me.NcPanel72.Name = "NcPanel72"
        '
        'SplitButton115
        '
        Me.SplitButton115.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton115.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton115.TabIndex = 0
        Me.SplitButton115.Name = "SplitButton115"
        '
        'SpinBoxNc7
        '
        Me.SpinBoxNc7.Location = New System.Drawing.Point(196, 6)
        Me.SpinBoxNc7.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc7.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc7.TabIndex = 1
        Me.SpinBoxNc7.Name = "SpinBoxNc7"
        '
        'NcLabel133
        '
        Me.NcLabel133.Location = New System.Drawing.Point(8, 38)
        Me.NcLabel133.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel133.TabIndex = 2
        Me.NcLabel133.Name = "NcLabel133"
        '
        'SplitButton116
        '
        Me.SplitButton116.Location = New System.Drawing.Point(196, 38)
        Me.SplitButton116.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton116.TabIndex = 3
        Me.SplitButton116.Name = "SplitButton116"
        '
        'NcCheckBox71
        '
        Me.NcCheckBox71.Location = New System.Drawing.Point(8, 70)
        Me.NcCheckBox71.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox71.TabIndex = 4
        Me.NcCheckBox71.Name = "NcCheckBox71"
        '
        'ContextMenu1
        '
        Me.ContextMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem3, Me.MenuItem4, Me.MenuItem5, Me.MenuItem6, Me.MenuItem7, Me.MenuItem8, Me.MenuItem9, Me.MenuItem10, Me.MenuItem11})
        Me.ContextMenu1.Name = "ContextMenu1"
        '
        'MenuItem1
        '
        Me.MenuItem1.Name = "MenuItem1"
        '
        'MenuItem2
        '
        Me.MenuItem2.Name = "MenuItem2"
        '
        'MenuItem3
        '
        Me.MenuItem3.Name = "MenuItem3"
        '
        'MenuItem4
        '
        Me.MenuItem4.Name = "MenuItem4"
        '
        'MenuItem5
        '
        Me.MenuItem5.Name = "MenuItem5"
        '
        'MenuItem6
        '
        Me.MenuItem6.Name = "MenuItem6"
        '
        'MenuItem7
        '
        Me.MenuItem7.Name = "MenuItem7"
        '
        'MenuItem8
        '
        Me.MenuItem8.Name = "MenuItem8"
        '
        'MenuItem9
        '
        Me.MenuItem9.Name = "MenuItem9"
        '
        'MenuItem10
        '
        Me.MenuItem10.Name = "MenuItem10"
        '
        'MenuItem11
        '
        Me.MenuItem11.Name = "MenuItem11"
        '
        'SpinBoxNc8
        '
        Me.SpinBoxNc8.Location = New System.Drawing.Point(196, 70)
        Me.SpinBoxNc8.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc8.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc8.TabIndex = 5
        Me.SpinBoxNc8.Name = "SpinBoxNc8"
        '
        'SpinBoxNc9
        '
        Me.SpinBoxNc9.Location = New System.Drawing.Point(8, 98)
        Me.SpinBoxNc9.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc9.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc9.TabIndex = 6
        Me.SpinBoxNc9.Name = "SpinBoxNc9"
        '
        'SpinBoxNc10
        '
        Me.SpinBoxNc10.Location = New System.Drawing.Point(196, 98)
        Me.SpinBoxNc10.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc10.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc10.TabIndex = 7
        Me.SpinBoxNc10.Name = "SpinBoxNc10"
        '
        'SpinBoxNc11
        '
        Me.SpinBoxNc11.Location = New System.Drawing.Point(8, 126)
        Me.SpinBoxNc11.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc11.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc11.TabIndex = 8
        Me.SpinBoxNc11.Name = "SpinBoxNc11"
        '
        'ContextMenu2
        '
        Me.ContextMenu2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem12, Me.MenuItem13, Me.MenuItem14, Me.MenuItem15, Me.MenuItem16, Me.MenuItem17, Me.MenuItem18, Me.MenuItem19, Me.MenuItem20, Me.MenuItem21, Me.MenuItem22})
        Me.ContextMenu2.Name = "ContextMenu2"
        '
        'MenuItem12
        '
        Me.MenuItem12.Name = "MenuItem12"
        '
        'MenuItem13
        '
        Me.MenuItem13.Name = "MenuItem13"
        '
        'MenuItem14
        '
        Me.MenuItem14.Name = "MenuItem14"
        '
        'MenuItem15
        '
        Me.MenuItem15.Name = "MenuItem15"
        '
        'MenuItem16
        '
        Me.MenuItem16.Name = "MenuItem16"
        '
        'MenuItem17
        '
        Me.MenuItem17.Name = "MenuItem17"
        '
        'MenuItem18
        '
        Me.MenuItem18.Name = "MenuItem18"
        '
        'MenuItem19
        '
        Me.MenuItem19.Name = "MenuItem19"
        '
        'MenuItem20
        '
        Me.MenuItem20.Name = "MenuItem20"
        '
        'MenuItem21
        '
        Me.MenuItem21.Name = "MenuItem21"
        '
        'MenuItem22
        '
        Me.MenuItem22.Name = "MenuItem22"
        '
        'SpinBoxNc12
        '
        Me.SpinBoxNc12.Location = New System.Drawing.Point(196, 126)
        Me.SpinBoxNc12.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc12.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc12.TabIndex = 9
        Me.SpinBoxNc12.Name = "SpinBoxNc12"
        '
        'NcLabel134
        '
        Me.NcLabel134.Location = New System.Drawing.Point(8, 576)
        Me.NcLabel134.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel134.TabIndex = 8
        Me.NcLabel134.Name = "NcLabel134"
        '
        'NcPanel74
        '
        Me.NcPanel74.Controls.Add(Me.SpinBoxNc13)
        Me.NcPanel74.Controls.Add(Me.HeadingUnderline23)
        Me.NcPanel74.Controls.Add(Me.NcLabel135)
        Me.NcPanel74.Location = New System.Drawing.Point(8, 602)
        Me.NcPanel74.Size = New System.Drawing.Size(376, 82)
        Me.NcPanel74.TabIndex = 9
        Me.NcPanel74.Name = "NcPanel74"
        '
        'SpinBoxNc13
        '
        Me.SpinBoxNc13.Location = New System.Drawing.Point(8, 6)
        Me.SpinBoxNc13.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc13.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc13.TabIndex = 0
        Me.SpinBoxNc13.Name = "SpinBoxNc13"
        '
        'HeadingUnderline23
        '
        Me.HeadingUnderline23.Location = New System.Drawing.Point(8, 34)
        Me.HeadingUnderline23.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline23.TabIndex = 1
        Me.HeadingUnderline23.Name = "HeadingUnderline23"
        '
        'NcLabel135
        '
        Me.NcLabel135.Location = New System.Drawing.Point(8, 48)
        Me.NcLabel135.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel135.TabIndex = 2
        Me.NcLabel135.Name = "NcLabel135"
        '
        'NcPanel75
        '
        Me.NcPanel75.Location = New System.Drawing.Point(8, 690)
        Me.NcPanel75.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel75.TabIndex = 10
        Me.NcPanel75.Name = "NcPanel75"
        '
        'HeadingUnderline24
        '
        Me.HeadingUnderline24.Location = New System.Drawing.Point(8, 8)
        Me.HeadingUnderline24.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline24.TabIndex = 0
        Me.HeadingUnderline24.Name = "HeadingUnderline24"
        '
        'NcTabControl1
        '
        Me.NcTabControl1.Controls.Add(Me.TabPage18)
        Me.NcTabControl1.Controls.Add(Me.TabPage19)
        Me.NcTabControl1.Location = New System.Drawing.Point(8, 556)
        Me.NcTabControl1.Size = New System.Drawing.Size(364, 220)
        Me.NcTabControl1.TabIndex = 11
        Me.NcTabControl1.Name = "NcTabControl1"
        '
        'TabPage18
        '
        Me.TabPage18.Controls.Add(Me.NcButton76)
        Me.TabPage18.Controls.Add(Me.NcButton77)
        Me.TabPage18.Controls.Add(Me.NcPanel90)
        Me.TabPage18.Controls.Add(Me.NcPanel91)
        Me.TabPage18.Controls.Add(Me.NcPanel93)
        Me.TabPage18.Controls.Add(Me.NcPanel94)
        Me.TabPage18.Controls.Add(Me.NcPanel95)
        Me.TabPage18.Controls.Add(Me.SpinBoxNc20)
        Me.TabPage18.Controls.Add(Me.NcCheckBox77)
        Me.TabPage18.Controls.Add(Me.NcCheckBox78)
        Me.TabPage18.AutoScroll = True
        Me.TabPage18.BackColor = System.Drawing.Color.White
        Me.TabPage18.UseVisualStyleBackColor = False
        Me.TabPage18.Name = "TabPage18"
        '
        'NcPanel76
        '
        Me.NcPanel76.Controls.Add(Me.NcPanel77)
        Me.NcPanel76.Location = New System.Drawing.Point(8, 22)
        Me.NcPanel76.Size = New System.Drawing.Size(376, 154)
        Me.NcPanel76.TabIndex = 1
        Me.NcPanel76.Name = "NcPanel76"
        '
        'NcPanel77
        '
        Me.NcPanel77.Controls.Add(Me.NcRadioButton1)
        Me.NcPanel77.Controls.Add(Me.NcRadioButton2)
        Me.NcPanel77.Controls.Add(Me.NcRadioButton3)
        Me.NcPanel77.Controls.Add(Me.NcRadioButton4)
        Me.NcPanel77.Controls.Add(Me.NcRadioButton5)
        Me.NcPanel77.Controls.Add(Me.NcRadioButton6)
        Me.NcPanel77.Controls.Add(Me.NcRadioButton7)
        Me.NcPanel77.Controls.Add(Me.NcRadioButton8)
        Me.NcPanel77.Controls.Add(Me.NcRadioButton9)
        Me.NcPanel77.Controls.Add(Me.NcRadioButton10)
        Me.NcPanel77.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel77.TabIndex = 0
        Me.NcPanel77.Name = "NcPanel77"
        '
        'TabPage19
        '
        Me.TabPage19.Controls.Add(Me.SpinBoxNc21)
        Me.TabPage19.Controls.Add(Me.NcLabel162)
        Me.TabPage19.Controls.Add(Me.SpinBoxNc22)
        Me.TabPage19.Controls.Add(Me.NcPanel96)
        Me.TabPage19.Controls.Add(Me.NcPanel97)
        Me.TabPage19.Controls.Add(Me.NcPanel100)
        Me.TabPage19.Controls.Add(Me.NcPanel103)
        Me.TabPage19.Controls.Add(Me.NcPanel107)
        Me.TabPage19.Controls.Add(Me.NcPanel109)
        Me.TabPage19.Controls.Add(Me.NcPanel110)
        Me.TabPage19.Controls.Add(Me.NcPanel113)
        Me.TabPage19.Controls.Add(Me.NcPanel115)
        Me.TabPage19.AutoScroll = True
        Me.TabPage19.BackColor = System.Drawing.Color.White
        Me.TabPage19.UseVisualStyleBackColor = False
        Me.TabPage19.Name = "TabPage19"
        '
        'NcRadioButton1
        '
        Me.NcRadioButton1.Location = New System.Drawing.Point(8, 6)
        Me.NcRadioButton1.Size = New System.Drawing.Size(180, 22)
        Me.NcRadioButton1.TabIndex = 0
        Me.NcRadioButton1.Name = "NcRadioButton1"
        '
        'NcRadioButton2
        '
        Me.NcRadioButton2.Location = New System.Drawing.Point(196, 6)
        Me.NcRadioButton2.Size = New System.Drawing.Size(180, 22)
        Me.NcRadioButton2.TabIndex = 1
        Me.NcRadioButton2.Name = "NcRadioButton2"
        '
        'NcRadioButton3
        '
        Me.NcRadioButton3.Location = New System.Drawing.Point(8, 34)
        Me.NcRadioButton3.Size = New System.Drawing.Size(180, 22)
        Me.NcRadioButton3.TabIndex = 2
        Me.NcRadioButton3.Name = "NcRadioButton3"
        '
        'NcRadioButton4
        '
        Me.NcRadioButton4.Location = New System.Drawing.Point(196, 34)
        Me.NcRadioButton4.Size = New System.Drawing.Size(180, 22)
        Me.NcRadioButton4.TabIndex = 3
        Me.NcRadioButton4.Name = "NcRadioButton4"
        '
        'NcRadioButton5
        '
        Me.NcRadioButton5.Location = New System.Drawing.Point(8, 62)
        Me.NcRadioButton5.Size = New System.Drawing.Size(180, 22)
        Me.NcRadioButton5.TabIndex = 4
        Me.NcRadioButton5.Name = "NcRadioButton5"
        '
        'NcRadioButton6
        '
        Me.NcRadioButton6.Location = New System.Drawing.Point(196, 62)
        Me.NcRadioButton6.Size = New System.Drawing.Size(180, 22)
        Me.NcRadioButton6.TabIndex = 5
        Me.NcRadioButton6.Name = "NcRadioButton6"
        '
        'NcRadioButton7
        '
        Me.NcRadioButton7.Location = New System.Drawing.Point(8, 90)
        Me.NcRadioButton7.Size = New System.Drawing.Size(180, 22)
        Me.NcRadioButton7.TabIndex = 6
        Me.NcRadioButton7.Name = "NcRadioButton7"
        '
        'NcRadioButton8
        '
        Me.NcRadioButton8.Location = New System.Drawing.Point(196, 90)
        Me.NcRadioButton8.Size = New System.Drawing.Size(180, 22)
        Me.NcRadioButton8.TabIndex = 7
        Me.NcRadioButton8.Name = "NcRadioButton8"
        '
        'NcRadioButton9
        '
        Me.NcRadioButton9.Location = New System.Drawing.Point(8, 118)
        Me.NcRadioButton9.Size = New System.Drawing.Size(180, 22)
        Me.NcRadioButton9.TabIndex = 8
        Me.NcRadioButton9.Name = "NcRadioButton9"
        '
        'NcRadioButton10
        '
        Me.NcRadioButton10.Location = New System.Drawing.Point(196, 118)
        Me.NcRadioButton10.Size = New System.Drawing.Size(180, 22)
        Me.NcRadioButton10.TabIndex = 9
        Me.NcRadioButton10.Name = "NcRadioButton10"
        '
        'NcRadioButton11
        '
        Me.NcRadioButton11.Location = New System.Drawing.Point(8, 182)
        Me.NcRadioButton11.Size = New System.Drawing.Size(180, 22)
        Me.NcRadioButton11.TabIndex = 2
        Me.NcRadioButton11.Name = "NcRadioButton11"
        '
        'NcRadioButton12
        '
        Me.NcRadioButton12.Location = New System.Drawing.Point(196, 182)
        Me.NcRadioButton12.Size = New System.Drawing.Size(180, 22)
        Me.NcRadioButton12.TabIndex = 3
        Me.NcRadioButton12.Name = "NcRadioButton12"
        '
        'NcRadioButton13
        '
        Me.NcRadioButton13.Location = New System.Drawing.Point(8, 210)
        Me.NcRadioButton13.Size = New System.Drawing.Size(180, 22)
        Me.NcRadioButton13.TabIndex = 4
        Me.NcRadioButton13.Name = "NcRadioButton13"
        '
        'NcRadioButton14
        '
        Me.NcRadioButton14.Location = New System.Drawing.Point(196, 210)
        Me.NcRadioButton14.Size = New System.Drawing.Size(180, 22)
        Me.NcRadioButton14.TabIndex = 5
        Me.NcRadioButton14.Name = "NcRadioButton14"
        '
        'NcRadioButton15
        '
        Me.NcRadioButton15.Location = New System.Drawing.Point(8, 238)
        Me.NcRadioButton15.Size = New System.Drawing.Size(180, 22)
        Me.NcRadioButton15.TabIndex = 6
        Me.NcRadioButton15.Name = "NcRadioButton15"
        '
        'NcRadioButton16
        '
        Me.NcRadioButton16.Location = New System.Drawing.Point(196, 238)
        Me.NcRadioButton16.Size = New System.Drawing.Size(180, 22)
        Me.NcRadioButton16.TabIndex = 7
        Me.NcRadioButton16.Name = "NcRadioButton16"
        '
        'NcRadioButton17
        '
        Me.NcRadioButton17.Location = New System.Drawing.Point(8, 266)
        Me.NcRadioButton17.Size = New System.Drawing.Size(180, 22)
        Me.NcRadioButton17.TabIndex = 8
        Me.NcRadioButton17.Name = "NcRadioButton17"
        '
        'NcRadioButton18
        '
        Me.NcRadioButton18.Location = New System.Drawing.Point(196, 266)
        Me.NcRadioButton18.Size = New System.Drawing.Size(180, 22)
        Me.NcRadioButton18.TabIndex = 9
        Me.NcRadioButton18.Name = "NcRadioButton18"
        '
        'NcRadioButton19
        '
        Me.NcRadioButton19.Location = New System.Drawing.Point(8, 294)
        Me.NcRadioButton19.Size = New System.Drawing.Size(180, 22)
        Me.NcRadioButton19.TabIndex = 10
        Me.NcRadioButton19.Name = "NcRadioButton19"
        '
        'NcRadioButton20
        '
        Me.NcRadioButton20.Location = New System.Drawing.Point(196, 294)
        Me.NcRadioButton20.Size = New System.Drawing.Size(180, 22)
        Me.NcRadioButton20.TabIndex = 11
        Me.NcRadioButton20.Name = "NcRadioButton20"
        '
        'NcRadioButton21
        '
        Me.NcRadioButton21.Location = New System.Drawing.Point(8, 322)
        Me.NcRadioButton21.Size = New System.Drawing.Size(180, 22)
        Me.NcRadioButton21.TabIndex = 12
        Me.NcRadioButton21.Name = "NcRadioButton21"
        '
        'NcPanel78
        '
        Me.NcPanel78.Controls.Add(Me.SpinBoxNc14)
        Me.NcPanel78.Controls.Add(Me.NcButton70)
        Me.NcPanel78.Location = New System.Drawing.Point(8, 350)
        Me.NcPanel78.Size = New System.Drawing.Size(376, 46)
        Me.NcPanel78.TabIndex = 13
        Me.NcPanel78.Name = "NcPanel78"
        '
        'SpinBoxNc14
        '
        Me.SpinBoxNc14.Location = New System.Drawing.Point(8, 6)
        Me.SpinBoxNc14.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc14.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc14.TabIndex = 0
        Me.SpinBoxNc14.Name = "SpinBoxNc14"
        '
        'NcButton70
        '
        Me.NcButton70.Location = New System.Drawing.Point(196, 6)
        Me.NcButton70.Size = New System.Drawing.Size(90, 26)
        Me.NcButton70.TabIndex = 1
        Me.NcButton70.Name = "NcButton70"
        '
        'NcPanel79
        '
        Me.NcPanel79.Controls.Add(Me.NcPanel80)
        Me.NcPanel79.Location = New System.Drawing.Point(8, 402)
        Me.NcPanel79.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel79.TabIndex = 14
        Me.NcPanel79.Name = "NcPanel79"
        '
        'NcTabControl2
        '
        Me.NcTabControl2.Controls.Add(Me.TabPage20)
        Me.NcTabControl2.Controls.Add(Me.TabPage21)
        Me.NcTabControl2.Controls.Add(Me.TabPage22)
        Me.NcTabControl2.Controls.Add(Me.TabPage23)
        Me.NcTabControl2.Controls.Add(Me.TabPage25)
        Me.NcTabControl2.Controls.Add(Me.TabPage26)
        Me.NcTabControl2.Controls.Add(Me.TabPage27)
        Me.NcTabControl2.Location = New System.Drawing.Point(8, 584)
        Me.NcTabControl2.Size = New System.Drawing.Size(364, 220)
        Me.NcTabControl2.TabIndex = 24
        Me.NcTabControl2.Name = "NcTabControl2"
        '
        'TabPage20
        '
        Me.TabPage20.Controls.Add(Me.NcCheckBox79)
        Me.TabPage20.Controls.Add(Me.NcCheckBox80)
        Me.TabPage20.Controls.Add(Me.NcCheckBox81)
        Me.TabPage20.Controls.Add(Me.NcCheckBox82)
        Me.TabPage20.Controls.Add(Me.HeadingUnderline34)
        Me.TabPage20.Controls.Add(Me.NcPanel116)
        Me.TabPage20.Controls.Add(Me.NcPanel118)
        Me.TabPage20.Controls.Add(Me.NcPanel121)
        Me.TabPage20.Controls.Add(Me.NcPanel122)
        Me.TabPage20.Controls.Add(Me.SpinBoxNc28)
        Me.TabPage20.Controls.Add(Me.NcLabel172)
        Me.TabPage20.Controls.Add(Me.NcPanel123)
        Me.TabPage20.AutoScroll = True
        Me.TabPage20.BackColor = System.Drawing.Color.White
        Me.TabPage20.UseVisualStyleBackColor = False
        Me.TabPage20.Name = "TabPage20"
        '
        'NcPanel80
        '
        Me.NcPanel80.Controls.Add(Me.NcPanel81)
        Me.NcPanel80.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel80.TabIndex = 0
        Me.NcPanel80.Name = "NcPanel80"
        '
        'TabPage21
        '
        Me.TabPage21.Controls.Add(Me.NcPanel124)
        Me.TabPage21.Controls.Add(Me.NcPanel125)
        Me.TabPage21.Controls.Add(Me.NcComboBox31)
        Me.TabPage21.Controls.Add(Me.NcLabel178)
        Me.TabPage21.Controls.Add(Me.NcComboBox32)
        Me.TabPage21.Controls.Add(Me.NcLabel179)
        Me.TabPage21.Controls.Add(Me.NcComboBox33)
        Me.TabPage21.Controls.Add(Me.NcLabel180)
        Me.TabPage21.Controls.Add(Me.NcCheckBox86)
        Me.TabPage21.Controls.Add(Me.NcPanel126)
        Me.TabPage21.Controls.Add(Me.NcPanel127)
        Me.TabPage21.AutoScroll = True
        Me.TabPage21.BackColor = System.Drawing.Color.White
        Me.TabPage21.UseVisualStyleBackColor = False
        Me.TabPage21.Name = "TabPage21"
        '
        'TabPage22
        '
        Me.TabPage22.Controls.Add(Me.NcLabel184)
        Me.TabPage22.Controls.Add(Me.NcLabel185)
        Me.TabPage22.Controls.Add(Me.SpinBoxNc38)
        Me.TabPage22.Controls.Add(Me.NcLabel186)
        Me.TabPage22.Controls.Add(Me.SpinBoxNc39)
        Me.TabPage22.Controls.Add(Me.NcComboBox36)
        Me.TabPage22.Controls.Add(Me.NcLabel187)
        Me.TabPage22.Controls.Add(Me.NcComboBox37)
        Me.TabPage22.Controls.Add(Me.NcTextBox13)
        Me.TabPage22.Controls.Add(Me.NcLabel188)
        Me.TabPage22.Controls.Add(Me.NcComboBox38)
        Me.TabPage22.Controls.Add(Me.NcLabel189)
        Me.TabPage22.Controls.Add(Me.NcLabel190)
        Me.TabPage22.Controls.Add(Me.NcComboBox39)
        Me.TabPage22.Controls.Add(Me.NcCheckBox91)
        Me.TabPage22.Controls.Add(Me.NcLabel191)
        Me.TabPage22.Controls.Add(Me.NcPanel130)
        Me.TabPage22.Controls.Add(Me.NcPanel131)
        Me.TabPage22.Controls.Add(Me.NcPanel132)
        Me.TabPage22.Controls.Add(Me.NcPanel133)
        Me.TabPage22.Controls.Add(Me.NcPanel134)
        Me.TabPage22.Controls.Add(Me.NcPanel135)
        Me.TabPage22.AutoScroll = True
        Me.TabPage22.BackColor = System.Drawing.Color.White
        Me.TabPage22.UseVisualStyleBackColor = False
        Me.TabPage22.Name = "TabPage22"
        '
        'NcPanel81
        '
        Me.NcPanel81.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel81.TabIndex = 0
        Me.NcPanel81.Name = "NcPanel81"
        '
        'NcPanel82
        '
        Me.NcPanel82.Controls.Add(Me.NcPanel83)
        Me.NcPanel82.Location = New System.Drawing.Point(8, 448)
        Me.NcPanel82.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel82.TabIndex = 15
        Me.NcPanel82.Name = "NcPanel82"
        '
        'TabPage23
        '
        Me.TabPage23.Controls.Add(Me.NcLabel193)
        Me.TabPage23.Controls.Add(Me.CheckedList1)
        Me.TabPage23.Controls.Add(Me.CheckedList2)
        Me.TabPage23.Controls.Add(Me.CheckedList3)
        Me.TabPage23.Controls.Add(Me.CheckedList4)
        Me.TabPage23.Controls.Add(Me.NcPanel136)
        Me.TabPage23.Controls.Add(Me.NcPanel137)
        Me.TabPage23.Controls.Add(Me.NcPanel139)
        Me.TabPage23.Controls.Add(Me.NcPanel140)
        Me.TabPage23.Controls.Add(Me.NcPanel141)
        Me.TabPage23.Controls.Add(Me.NcPanel142)
        Me.TabPage23.Controls.Add(Me.NcPanel146)
        Me.TabPage23.AutoScroll = True
        Me.TabPage23.BackColor = System.Drawing.Color.White
        Me.TabPage23.UseVisualStyleBackColor = False
        Me.TabPage23.Name = "TabPage23"
        '
        'NcPanel83
        '
        Me.NcPanel83.Controls.Add(Me.NcPanel84)
        Me.NcPanel83.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel83.TabIndex = 0
        Me.NcPanel83.Name = "NcPanel83"
        '
        'NcPanel84
        '
        Me.NcPanel84.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel84.TabIndex = 0
        Me.NcPanel84.Name = "NcPanel84"
        '
        'NcPanel85
        '
        Me.NcPanel85.Controls.Add(Me.HeadingUnderline25)
        Me.NcPanel85.Location = New System.Drawing.Point(8, 494)
        Me.NcPanel85.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel85.TabIndex = 16
        Me.NcPanel85.Name = "NcPanel85"
        '
        'HeadingUnderline25
        '
        Me.HeadingUnderline25.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline25.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline25.TabIndex = 0
        Me.HeadingUnderline25.Name = "HeadingUnderline25"
        '
        'NcPanel86
        '
        Me.NcPanel86.Controls.Add(Me.NcTextBox1)
        Me.NcPanel86.Controls.Add(Me.NcLabel136)
        Me.NcPanel86.Location = New System.Drawing.Point(8, 540)
        Me.NcPanel86.Size = New System.Drawing.Size(376, 42)
        Me.NcPanel86.TabIndex = 17
        Me.NcPanel86.Name = "NcPanel86"
        '
        'NcTextBox1
        '
        Me.NcTextBox1.Location = New System.Drawing.Point(8, 6)
        Me.NcTextBox1.Size = New System.Drawing.Size(180, 22)
        Me.NcTextBox1.TabIndex = 0
        Me.NcTextBox1.Name = "NcTextBox1"
        '
        'NcLabel136
        '
        Me.NcLabel136.Location = New System.Drawing.Point(196, 6)
        Me.NcLabel136.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel136.TabIndex = 1
        Me.NcLabel136.Name = "NcLabel136"
        '
        'NcTextBox2
        '
        Me.NcTextBox2.Location = New System.Drawing.Point(8, 8)
        Me.NcTextBox2.Size = New System.Drawing.Size(180, 22)
        Me.NcTextBox2.TabIndex = 0
        Me.NcTextBox2.Name = "NcTextBox2"
        '
        'NcLabel137
        '
        Me.NcLabel137.Location = New System.Drawing.Point(196, 8)
        Me.NcLabel137.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel137.TabIndex = 1
        Me.NcLabel137.Name = "NcLabel137"
        '
        'NcTextBox3
        '
        Me.NcTextBox3.Location = New System.Drawing.Point(8, 36)
        Me.NcTextBox3.Size = New System.Drawing.Size(180, 22)
        Me.NcTextBox3.TabIndex = 2
        Me.NcTextBox3.Name = "NcTextBox3"
        '
        'NcLabel138
        '
        Me.NcLabel138.Location = New System.Drawing.Point(196, 36)
        Me.NcLabel138.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel138.TabIndex = 3
        Me.NcLabel138.Name = "NcLabel138"
        '
        'NcTextBox4
        '
        Me.NcTextBox4.Location = New System.Drawing.Point(8, 64)
        Me.NcTextBox4.Size = New System.Drawing.Size(180, 22)
        Me.NcTextBox4.TabIndex = 4
        Me.NcTextBox4.Name = "NcTextBox4"
        '
        'SplitButton117
        '
        Me.SplitButton117.Location = New System.Drawing.Point(196, 64)
        Me.SplitButton117.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton117.TabIndex = 5
        Me.SplitButton117.Name = "SplitButton117"
        '
        'NcButton71
        '
        Me.NcButton71.Location = New System.Drawing.Point(8, 96)
        Me.NcButton71.Size = New System.Drawing.Size(90, 26)
        Me.NcButton71.TabIndex = 6
        Me.NcButton71.Name = "NcButton71"
        '
        'NcLabel139
        '
        Me.NcLabel139.Location = New System.Drawing.Point(196, 96)
        Me.NcLabel139.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel139.TabIndex = 7
        Me.NcLabel139.Name = "NcLabel139"
        '
        'NcLabel140
        '
        Me.NcLabel140.Location = New System.Drawing.Point(8, 128)
        Me.NcLabel140.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel140.TabIndex = 8
        Me.NcLabel140.Name = "NcLabel140"
        '
        'NcLabel141
        '
        Me.NcLabel141.Location = New System.Drawing.Point(196, 128)
        Me.NcLabel141.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel141.TabIndex = 9
        Me.NcLabel141.Name = "NcLabel141"
        '
        'NcLabel142
        '
        Me.NcLabel142.Location = New System.Drawing.Point(8, 154)
        Me.NcLabel142.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel142.TabIndex = 10
        Me.NcLabel142.Name = "NcLabel142"
        '
        'NcLabel143
        '
        Me.NcLabel143.Location = New System.Drawing.Point(196, 154)
        Me.NcLabel143.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel143.TabIndex = 11
        Me.NcLabel143.Name = "NcLabel143"
        '
        'NcLabel144
        '
        Me.NcLabel144.Location = New System.Drawing.Point(8, 180)
        Me.NcLabel144.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel144.TabIndex = 12
        Me.NcLabel144.Name = "NcLabel144"
        '
        'NcLabel145
        '
        Me.NcLabel145.Location = New System.Drawing.Point(196, 180)
        Me.NcLabel145.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel145.TabIndex = 13
        Me.NcLabel145.Name = "NcLabel145"
        '
        'NcButton72
        '
        Me.NcButton72.Location = New System.Drawing.Point(8, 206)
        Me.NcButton72.Size = New System.Drawing.Size(90, 26)
        Me.NcButton72.TabIndex = 14
        Me.NcButton72.Name = "NcButton72"
        '
        'NcPanel88
        '
        Me.NcPanel88.Controls.Add(Me.NcButton73)
        Me.NcPanel88.Controls.Add(Me.NcTextBox5)
        Me.NcPanel88.Controls.Add(Me.NcTextBox6)
        Me.NcPanel88.Controls.Add(Me.NcTextBox7)
        Me.NcPanel88.Controls.Add(Me.SpinBoxNc15)
        Me.NcPanel88.Controls.Add(Me.NcLabel146)
        Me.NcPanel88.Controls.Add(Me.SpinBoxNc16)
        Me.NcPanel88.Controls.Add(Me.SpinBoxNc17)
        Me.NcPanel88.Controls.Add(Me.NcLabel147)
        Me.NcPanel88.Controls.Add(Me.NcButton74)
        Me.NcPanel88.Location = New System.Drawing.Point(8, 238)
        Me.NcPanel88.Size = New System.Drawing.Size(376, 162)
        Me.NcPanel88.TabIndex = 15
        Me.NcPanel88.Name = "NcPanel88"
        '
        'NcButton73
        '
        Me.NcButton73.Location = New System.Drawing.Point(8, 6)
        Me.NcButton73.Size = New System.Drawing.Size(90, 26)
        Me.NcButton73.TabIndex = 0
        Me.NcButton73.Name = "NcButton73"
        '
        'NcTextBox5
        '
        Me.NcTextBox5.Location = New System.Drawing.Point(196, 6)
        Me.NcTextBox5.Size = New System.Drawing.Size(180, 22)
        Me.NcTextBox5.TabIndex = 1
        Me.NcTextBox5.Name = "NcTextBox5"
        '
        'NcTextBox6
        '
        Me.NcTextBox6.Location = New System.Drawing.Point(8, 38)
        Me.NcTextBox6.Size = New System.Drawing.Size(180, 22)
        Me.NcTextBox6.TabIndex = 2
        Me.NcTextBox6.Name = "NcTextBox6"
        '
        'NcTextBox7
        '
        Me.NcTextBox7.Location = New System.Drawing.Point(196, 38)
        Me.NcTextBox7.Size = New System.Drawing.Size(180, 22)
        Me.NcTextBox7.TabIndex = 3
        Me.NcTextBox7.Name = "NcTextBox7"
        '
        'SpinBoxNc15
        '
        Me.SpinBoxNc15.Location = New System.Drawing.Point(8, 66)
        Me.SpinBoxNc15.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc15.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc15.TabIndex = 4
        Me.SpinBoxNc15.Name = "SpinBoxNc15"
        '
        'NcLabel146
        '
        Me.NcLabel146.Location = New System.Drawing.Point(196, 66)
        Me.NcLabel146.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel146.TabIndex = 5
        Me.NcLabel146.Name = "NcLabel146"
        '
        'SpinBoxNc16
        '
        Me.SpinBoxNc16.Location = New System.Drawing.Point(8, 94)
        Me.SpinBoxNc16.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc16.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc16.TabIndex = 6
        Me.SpinBoxNc16.Name = "SpinBoxNc16"
        '
        'SpinBoxNc17
        '
        Me.SpinBoxNc17.Location = New System.Drawing.Point(196, 94)
        Me.SpinBoxNc17.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc17.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc17.TabIndex = 7
        Me.SpinBoxNc17.Name = "SpinBoxNc17"
        '
        'NcLabel147
        '
        Me.NcLabel147.Location = New System.Drawing.Point(8, 122)
        Me.NcLabel147.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel147.TabIndex = 8
        Me.NcLabel147.Name = "NcLabel147"
        '
        'NcButton74
        '
        Me.NcButton74.Location = New System.Drawing.Point(196, 122)
        Me.NcButton74.Size = New System.Drawing.Size(90, 26)
        Me.NcButton74.TabIndex = 9
        Me.NcButton74.Name = "NcButton74"
        '
        'NcPanel89
        '
        Me.NcPanel89.Controls.Add(Me.NcLabel148)
        Me.NcPanel89.Controls.Add(Me.NcLabel149)
        Me.NcPanel89.Controls.Add(Me.NcTextBox8)
        Me.NcPanel89.Controls.Add(Me.NcLabel150)
        Me.NcPanel89.Controls.Add(Me.NcTextBox9)
        Me.NcPanel89.Controls.Add(Me.NcLabel151)
        Me.NcPanel89.Controls.Add(Me.NcLabel152)
        Me.NcPanel89.Controls.Add(Me.NcLabel153)
        Me.NcPanel89.Controls.Add(Me.NcLabel154)
        Me.NcPanel89.Controls.Add(Me.NcButton75)
        Me.NcPanel89.Location = New System.Drawing.Point(8, 406)
        Me.NcPanel89.Size = New System.Drawing.Size(376, 154)
        Me.NcPanel89.TabIndex = 16
        Me.NcPanel89.Name = "NcPanel89"
        '
        'NcLabel148
        '
        Me.NcLabel148.Location = New System.Drawing.Point(8, 6)
        Me.NcLabel148.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel148.TabIndex = 0
        Me.NcLabel148.Name = "NcLabel148"
        '
        'NcLabel149
        '
        Me.NcLabel149.Location = New System.Drawing.Point(196, 6)
        Me.NcLabel149.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel149.TabIndex = 1
        Me.NcLabel149.Name = "NcLabel149"
        '
        'NcTextBox8
        '
        Me.NcTextBox8.Location = New System.Drawing.Point(8, 32)
        Me.NcTextBox8.Size = New System.Drawing.Size(180, 22)
        Me.NcTextBox8.TabIndex = 2
        Me.NcTextBox8.Name = "NcTextBox8"
        '
        'NcLabel150
        '
        Me.NcLabel150.Location = New System.Drawing.Point(196, 32)
        Me.NcLabel150.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel150.TabIndex = 3
        Me.NcLabel150.Name = "NcLabel150"
        '
        'NcTextBox9
        '
        Me.NcTextBox9.Location = New System.Drawing.Point(8, 60)
        Me.NcTextBox9.Size = New System.Drawing.Size(180, 22)
        Me.NcTextBox9.TabIndex = 4
        Me.NcTextBox9.Name = "NcTextBox9"
        '
        'NcLabel151
        '
        Me.NcLabel151.Location = New System.Drawing.Point(196, 60)
        Me.NcLabel151.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel151.TabIndex = 5
        Me.NcLabel151.Name = "NcLabel151"
        '
        'NcLabel152
        '
        Me.NcLabel152.Location = New System.Drawing.Point(8, 88)
        Me.NcLabel152.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel152.TabIndex = 6
        Me.NcLabel152.Name = "NcLabel152"
        '
        'NcLabel153
        '
        Me.NcLabel153.Location = New System.Drawing.Point(196, 88)
        Me.NcLabel153.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel153.TabIndex = 7
        Me.NcLabel153.Name = "NcLabel153"
        '
        'NcLabel154
        '
        Me.NcLabel154.Location = New System.Drawing.Point(8, 114)
        Me.NcLabel154.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel154.TabIndex = 8
        Me.NcLabel154.Name = "NcLabel154"
        '
        'NcButton75
        '
        Me.NcButton75.Location = New System.Drawing.Point(196, 114)
        Me.NcButton75.Size = New System.Drawing.Size(90, 26)
        Me.NcButton75.TabIndex = 9
        Me.NcButton75.Name = "NcButton75"
        '
        'NcTextBox10
        '
        Me.NcTextBox10.Location = New System.Drawing.Point(8, 566)
        Me.NcTextBox10.Size = New System.Drawing.Size(180, 22)
        Me.NcTextBox10.TabIndex = 17
        Me.NcTextBox10.Name = "NcTextBox10"
        '
        'NcButton76
        '
        Me.NcButton76.Location = New System.Drawing.Point(8, 8)
        Me.NcButton76.Size = New System.Drawing.Size(90, 26)
        Me.NcButton76.TabIndex = 0
        Me.NcButton76.Name = "NcButton76"
        '
        'NcButton77
        '
        Me.NcButton77.Location = New System.Drawing.Point(196, 8)
        Me.NcButton77.Size = New System.Drawing.Size(90, 26)
        Me.NcButton77.TabIndex = 1
        Me.NcButton77.Name = "NcButton77"
        '
        'TabPage25
        '
        Me.TabPage25.Controls.Add(Me.NcPanel148)
        Me.TabPage25.Controls.Add(Me.NcPanel150)
        Me.TabPage25.Controls.Add(Me.NcPanel151)
        Me.TabPage25.Controls.Add(Me.NcPanel153)
        Me.TabPage25.Controls.Add(Me.NcPanel154)
        Me.TabPage25.Controls.Add(Me.NcPanel155)
        Me.TabPage25.Controls.Add(Me.NcPanel158)
        Me.TabPage25.Controls.Add(Me.NcPanel161)
        Me.TabPage25.Controls.Add(Me.NcPanel162)
        Me.TabPage25.AutoScroll = True
        Me.TabPage25.BackColor = System.Drawing.Color.White
        Me.TabPage25.UseVisualStyleBackColor = False
        Me.TabPage25.Name = "TabPage25"
        '
        'NcPanel90
        '
        Me.NcPanel90.Controls.Add(Me.HeadingUnderline27)
        Me.NcPanel90.Controls.Add(Me.NcButton78)
        Me.NcPanel90.Controls.Add(Me.NcCheckBox72)
        Me.NcPanel90.Controls.Add(Me.NcCheckBox73)
        Me.NcPanel90.Controls.Add(Me.NcCheckBox74)
        Me.NcPanel90.Location = New System.Drawing.Point(8, 40)
        Me.NcPanel90.Size = New System.Drawing.Size(376, 88)
        Me.NcPanel90.TabIndex = 2
        Me.NcPanel90.Name = "NcPanel90"
        '
        'HeadingUnderline27
        '
        Me.HeadingUnderline27.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline27.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline27.TabIndex = 0
        Me.HeadingUnderline27.Name = "HeadingUnderline27"
        '
        'NcButton78
        '
        Me.NcButton78.Location = New System.Drawing.Point(8, 20)
        Me.NcButton78.Size = New System.Drawing.Size(90, 26)
        Me.NcButton78.TabIndex = 1
        Me.NcButton78.Name = "NcButton78"
        '
        'NcCheckBox72
        '
        Me.NcCheckBox72.Location = New System.Drawing.Point(196, 20)
        Me.NcCheckBox72.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox72.TabIndex = 2
        Me.NcCheckBox72.Name = "NcCheckBox72"
        '
        'NcCheckBox73
        '
        Me.NcCheckBox73.Location = New System.Drawing.Point(8, 52)
        Me.NcCheckBox73.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox73.TabIndex = 3
        Me.NcCheckBox73.Name = "NcCheckBox73"
        '
        'NcCheckBox74
        '
        Me.NcCheckBox74.Location = New System.Drawing.Point(196, 52)
        Me.NcCheckBox74.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox74.TabIndex = 4
        Me.NcCheckBox74.Name = "NcCheckBox74"
        '
        'NcPanel91
        '
        Me.NcPanel91.Controls.Add(Me.NcLabel155)
        Me.NcPanel91.Controls.Add(Me.NcLabel156)
        Me.NcPanel91.Controls.Add(Me.SpinBoxNc18)
        Me.NcPanel91.Controls.Add(Me.HeadingUnderline28)
        Me.NcPanel91.Controls.Add(Me.NcLabel157)
        Me.NcPanel91.Controls.Add(Me.NcComboBox22)
        Me.NcPanel91.Controls.Add(Me.NcLabel158)
        Me.NcPanel91.Controls.Add(Me.NcComboBox23)
        Me.NcPanel91.Location = New System.Drawing.Point(8, 134)
        Me.NcPanel91.Size = New System.Drawing.Size(376, 138)
        Me.NcPanel91.TabIndex = 3
        Me.NcPanel91.Name = "NcPanel91"
        '
        'NcLabel155
        '
        Me.NcLabel155.Location = New System.Drawing.Point(8, 6)
        Me.NcLabel155.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel155.TabIndex = 0
        Me.NcLabel155.Name = "NcLabel155"
        '
        'NcLabel156
        '
        Me.NcLabel156.Location = New System.Drawing.Point(196, 6)
        Me.NcLabel156.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel156.TabIndex = 1
        Me.NcLabel156.Name = "NcLabel156"
        '
        'SpinBoxNc18
        '
        Me.SpinBoxNc18.Location = New System.Drawing.Point(8, 32)
        Me.SpinBoxNc18.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc18.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc18.TabIndex = 2
        Me.SpinBoxNc18.Name = "SpinBoxNc18"
        '
        'HeadingUnderline28
        '
        Me.HeadingUnderline28.Location = New System.Drawing.Point(8, 60)
        Me.HeadingUnderline28.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline28.TabIndex = 3
        Me.HeadingUnderline28.Name = "HeadingUnderline28"
        '
        'NcLabel157
        '
        Me.NcLabel157.Location = New System.Drawing.Point(8, 74)
        Me.NcLabel157.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel157.TabIndex = 4
        Me.NcLabel157.Name = "NcLabel157"
        '
        'NcComboBox22
        '
        Me.NcComboBox22.Location = New System.Drawing.Point(196, 74)
        Me.NcComboBox22.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox22.TabIndex = 5
        Me.NcComboBox22.Name = "NcComboBox22"
        '
        'NcLabel158
        '
        Me.NcLabel158.Location = New System.Drawing.Point(8, 102)
        Me.NcLabel158.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel158.TabIndex = 6
        Me.NcLabel158.Name = "NcLabel158"
        '
        'NcComboBox23
        '
        Me.NcComboBox23.Location = New System.Drawing.Point(196, 102)
        Me.NcComboBox23.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox23.TabIndex = 7
        Me.NcComboBox23.Name = "NcComboBox23"
        '
        'NcPanel93
        '
        Me.NcPanel93.Controls.Add(Me.NcCheckBox75)
        Me.NcPanel93.Controls.Add(Me.NcCheckBox76)
        Me.NcPanel93.Controls.Add(Me.HeadingUnderline29)
        Me.NcPanel93.Location = New System.Drawing.Point(8, 278)
        Me.NcPanel93.Size = New System.Drawing.Size(376, 56)
        Me.NcPanel93.TabIndex = 4
        Me.NcPanel93.Name = "NcPanel93"
        '
        'NcCheckBox75
        '
        Me.NcCheckBox75.Location = New System.Drawing.Point(8, 6)
        Me.NcCheckBox75.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox75.TabIndex = 0
        Me.NcCheckBox75.Name = "NcCheckBox75"
        '
        'NcCheckBox76
        '
        Me.NcCheckBox76.Location = New System.Drawing.Point(196, 6)
        Me.NcCheckBox76.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox76.TabIndex = 1
        Me.NcCheckBox76.Name = "NcCheckBox76"
        '
        'HeadingUnderline29
        '
        Me.HeadingUnderline29.Location = New System.Drawing.Point(8, 34)
        Me.HeadingUnderline29.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline29.TabIndex = 2
        Me.HeadingUnderline29.Name = "HeadingUnderline29"
        '
        'NcPanel94
        '
        Me.NcPanel94.Controls.Add(Me.NcLabel159)
        Me.NcPanel94.Controls.Add(Me.HeadingUnderline30)
        Me.NcPanel94.Location = New System.Drawing.Point(8, 340)
        Me.NcPanel94.Size = New System.Drawing.Size(376, 54)
        Me.NcPanel94.TabIndex = 5
        Me.NcPanel94.Name = "NcPanel94"
        '
        'NcLabel159
        '
        Me.NcLabel159.Location = New System.Drawing.Point(8, 6)
        Me.NcLabel159.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel159.TabIndex = 0
        Me.NcLabel159.Name = "NcLabel159"
        '
        'HeadingUnderline30
        '
        Me.HeadingUnderline30.Location = New System.Drawing.Point(8, 32)
        Me.HeadingUnderline30.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline30.TabIndex = 1
        Me.HeadingUnderline30.Name = "HeadingUnderline30"
        '
        'NcPanel95
        '
        Me.NcPanel95.Controls.Add(Me.NcLabel160)
        Me.NcPanel95.Controls.Add(Me.NcComboBox24)
        Me.NcPanel95.Controls.Add(Me.NcLabel161)
        Me.NcPanel95.Controls.Add(Me.NcComboBox25)
        Me.NcPanel95.Controls.Add(Me.NcButton79)
        Me.NcPanel95.Controls.Add(Me.NcButton80)
        Me.NcPanel95.Controls.Add(Me.HeadingUnderline31)
        Me.NcPanel95.Controls.Add(Me.SpinBoxNc19)
        Me.NcPanel95.Controls.Add(Me.NcButton81)
        Me.NcPanel95.Controls.Add(Me.NcButton82)
        Me.NcPanel95.Location = New System.Drawing.Point(8, 400)
        Me.NcPanel95.Size = New System.Drawing.Size(376, 180)
        Me.NcPanel95.TabIndex = 6
        Me.NcPanel95.Name = "NcPanel95"
        '
        'NcLabel160
        '
        Me.NcLabel160.Location = New System.Drawing.Point(8, 6)
        Me.NcLabel160.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel160.TabIndex = 0
        Me.NcLabel160.Name = "NcLabel160"
        '
        'NcComboBox24
        '
        Me.NcComboBox24.Location = New System.Drawing.Point(196, 6)
        Me.NcComboBox24.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox24.TabIndex = 1
        Me.NcComboBox24.Name = "NcComboBox24"
        '
        'NcLabel161
        '
        Me.NcLabel161.Location = New System.Drawing.Point(8, 34)
        Me.NcLabel161.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel161.TabIndex = 2
        Me.NcLabel161.Name = "NcLabel161"
        '
        'NcComboBox25
        '
        Me.NcComboBox25.Location = New System.Drawing.Point(196, 34)
        Me.NcComboBox25.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox25.TabIndex = 3
        Me.NcComboBox25.Name = "NcComboBox25"
        '
        'NcButton79
        '
        Me.NcButton79.Location = New System.Drawing.Point(8, 62)
        Me.NcButton79.Size = New System.Drawing.Size(90, 26)
        Me.NcButton79.TabIndex = 4
        Me.NcButton79.Name = "NcButton79"
        '
        'NcButton80
        '
        Me.NcButton80.Location = New System.Drawing.Point(196, 62)
        Me.NcButton80.Size = New System.Drawing.Size(90, 26)
        Me.NcButton80.TabIndex = 5
        Me.NcButton80.Name = "NcButton80"
        '
        'HeadingUnderline31
        '
        Me.HeadingUnderline31.Location = New System.Drawing.Point(8, 94)
        Me.HeadingUnderline31.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline31.TabIndex = 6
        Me.HeadingUnderline31.Name = "HeadingUnderline31"
        '
        'SpinBoxNc19
        '
        Me.SpinBoxNc19.Location = New System.Drawing.Point(8, 108)
        Me.SpinBoxNc19.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc19.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc19.TabIndex = 7
        Me.SpinBoxNc19.Name = "SpinBoxNc19"
        '
        'NcButton81
        '
        Me.NcButton81.Location = New System.Drawing.Point(196, 108)
        Me.NcButton81.Size = New System.Drawing.Size(90, 26)
        Me.NcButton81.TabIndex = 8
        Me.NcButton81.Name = "NcButton81"
        '
        'NcButton82
        '
        Me.NcButton82.Location = New System.Drawing.Point(8, 140)
        Me.NcButton82.Size = New System.Drawing.Size(90, 26)
        Me.NcButton82.TabIndex = 9
        Me.NcButton82.Name = "NcButton82"
        '
        'SpinBoxNc20
        '
        Me.SpinBoxNc20.Location = New System.Drawing.Point(8, 586)
        Me.SpinBoxNc20.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc20.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc20.TabIndex = 7
        Me.SpinBoxNc20.Name = "SpinBoxNc20"
        '
        'NcCheckBox77
        '
        Me.NcCheckBox77.Location = New System.Drawing.Point(196, 586)
        Me.NcCheckBox77.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox77.TabIndex = 8
        Me.NcCheckBox77.Name = "NcCheckBox77"
        '
        'NcCheckBox78
        '
        Me.NcCheckBox78.Location = New System.Drawing.Point(8, 614)
        Me.NcCheckBox78.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox78.TabIndex = 9
        Me.NcCheckBox78.Name = "NcCheckBox78"
        '
        'SpinBoxNc21
        '
        Me.SpinBoxNc21.Location = New System.Drawing.Point(8, 8)
        Me.SpinBoxNc21.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc21.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc21.TabIndex = 0
        Me.SpinBoxNc21.Name = "SpinBoxNc21"
        '
        'NcLabel162
        '
        Me.NcLabel162.Location = New System.Drawing.Point(196, 8)
        Me.NcLabel162.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel162.TabIndex = 1
        Me.NcLabel162.Name = "NcLabel162"
        '
        'SpinBoxNc22
        '
        Me.SpinBoxNc22.Location = New System.Drawing.Point(8, 36)
        Me.SpinBoxNc22.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc22.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc22.TabIndex = 2
        Me.SpinBoxNc22.Name = "SpinBoxNc22"
        '
        'NcPanel96
        '
        Me.NcPanel96.Controls.Add(Me.NcComboBox26)
        Me.NcPanel96.Controls.Add(Me.NcLabel163)
        Me.NcPanel96.Location = New System.Drawing.Point(8, 64)
        Me.NcPanel96.Size = New System.Drawing.Size(376, 42)
        Me.NcPanel96.TabIndex = 3
        Me.NcPanel96.Name = "NcPanel96"
        '
        'NcComboBox26
        '
        Me.NcComboBox26.Location = New System.Drawing.Point(8, 6)
        Me.NcComboBox26.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox26.TabIndex = 0
        Me.NcComboBox26.Name = "NcComboBox26"
        '
        'NcLabel163
        '
        Me.NcLabel163.Location = New System.Drawing.Point(196, 6)
        Me.NcLabel163.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel163.TabIndex = 1
        Me.NcLabel163.Name = "NcLabel163"
        '
        'TabPage26
        '
        Me.TabPage26.Controls.Add(Me.NcButton120)
        Me.TabPage26.Controls.Add(Me.NcButton121)
        Me.TabPage26.Controls.Add(Me.NcListBox1)
        Me.TabPage26.Controls.Add(Me.NcLabel197)
        Me.TabPage26.Controls.Add(Me.NcLabel198)
        Me.TabPage26.Controls.Add(Me.NcButton122)
        Me.TabPage26.Controls.Add(Me.NcButton123)
        Me.TabPage26.Controls.Add(Me.NcListBox2)
        Me.TabPage26.Controls.Add(Me.NcLabel199)
        Me.TabPage26.Controls.Add(Me.SplitButton119)
        Me.TabPage26.Controls.Add(Me.SpinBoxNc45)
        Me.TabPage26.Controls.Add(Me.SpinBoxNc46)
        Me.TabPage26.Controls.Add(Me.SpinBoxNc47)
        Me.TabPage26.Controls.Add(Me.SpinBoxNc48)
        Me.TabPage26.Controls.Add(Me.NcCheckBox107)
        Me.TabPage26.Controls.Add(Me.NcPanel164)
        Me.TabPage26.Controls.Add(Me.NcPanel165)
        Me.TabPage26.Controls.Add(Me.NcPanel166)
        Me.TabPage26.Controls.Add(Me.NcPanel167)
        Me.TabPage26.AutoScroll = True
        Me.TabPage26.BackColor = System.Drawing.Color.White
        Me.TabPage26.UseVisualStyleBackColor = False
        Me.TabPage26.Name = "TabPage26"
        '
        'NcPanel97
        '
        Me.NcPanel97.Controls.Add(Me.NcPanel98)
        Me.NcPanel97.Location = New System.Drawing.Point(8, 112)
        Me.NcPanel97.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel97.TabIndex = 4
        Me.NcPanel97.Name = "NcPanel97"
        '
        'TabPage27
        '
        Me.TabPage27.Controls.Add(Me.NcLabel217)
        Me.TabPage27.Controls.Add(Me.NcLabel218)
        Me.TabPage27.Controls.Add(Me.NcLabel219)
        Me.TabPage27.Controls.Add(Me.NcButton124)
        Me.TabPage27.Controls.Add(Me.NcButton125)
        Me.TabPage27.Controls.Add(Me.NcLabel220)
        Me.TabPage27.Controls.Add(Me.NcButton126)
        Me.TabPage27.Controls.Add(Me.NcButton127)
        Me.TabPage27.Controls.Add(Me.NcPanel168)
        Me.TabPage27.Controls.Add(Me.NcPanel169)
        Me.TabPage27.Controls.Add(Me.NcPanel170)
        Me.TabPage27.Controls.Add(Me.NcPanel171)
        Me.TabPage27.Controls.Add(Me.NcPanel172)
        Me.TabPage27.AutoScroll = True
        Me.TabPage27.BackColor = System.Drawing.Color.White
        Me.TabPage27.UseVisualStyleBackColor = False
        Me.TabPage27.Name = "TabPage27"
        '
        'NcPanel98
        '
        Me.NcPanel98.Controls.Add(Me.NcPanel99)
        Me.NcPanel98.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel98.TabIndex = 0
        Me.NcPanel98.Name = "NcPanel98"
        '
        'NcPanel99
        '
        Me.NcPanel99.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel99.TabIndex = 0
        Me.NcPanel99.Name = "NcPanel99"
        '
        'NcPanel100
        '
        Me.NcPanel100.Controls.Add(Me.NcPanel101)
        Me.NcPanel100.Location = New System.Drawing.Point(8, 158)
        Me.NcPanel100.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel100.TabIndex = 5
        Me.NcPanel100.Name = "NcPanel100"
        '
        'NcPanel101
        '
        Me.NcPanel101.Controls.Add(Me.NcPanel102)
        Me.NcPanel101.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel101.TabIndex = 0
        Me.NcPanel101.Name = "NcPanel101"
        '
        'NcPanel102
        '
        Me.NcPanel102.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel102.TabIndex = 0
        Me.NcPanel102.Name = "NcPanel102"
        '
        'NcPanel103
        '
        Me.NcPanel103.Controls.Add(Me.NcPanel105)
        Me.NcPanel103.Location = New System.Drawing.Point(8, 204)
        Me.NcPanel103.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel103.TabIndex = 6
        Me.NcPanel103.Name = "NcPanel103"
        '
        'NcPanel105
        '
        Me.NcPanel105.Controls.Add(Me.NcPanel106)
        Me.NcPanel105.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel105.TabIndex = 0
        Me.NcPanel105.Name = "NcPanel105"
        '
        'NcPanel106
        '
        Me.NcPanel106.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel106.TabIndex = 0
        Me.NcPanel106.Name = "NcPanel106"
        '
        'NcPanel107
        '
        Me.NcPanel107.Controls.Add(Me.NcPanel108)
        Me.NcPanel107.Location = New System.Drawing.Point(8, 250)
        Me.NcPanel107.Size = New System.Drawing.Size(376, 88)
        Me.NcPanel107.TabIndex = 7
        Me.NcPanel107.Name = "NcPanel107"
        '
        'NcPanel108
        '
        Me.NcPanel108.Controls.Add(Me.NcLabel164)
        Me.NcPanel108.Controls.Add(Me.NcComboBox27)
        Me.NcPanel108.Controls.Add(Me.NcButton83)
        Me.NcPanel108.Controls.Add(Me.NcButton84)
        Me.NcPanel108.Controls.Add(Me.HeadingUnderline32)
        Me.NcPanel108.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel108.TabIndex = 0
        Me.NcPanel108.Name = "NcPanel108"
        '
        'NcLabel164
        '
        Me.NcLabel164.Location = New System.Drawing.Point(8, 6)
        Me.NcLabel164.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel164.TabIndex = 0
        Me.NcLabel164.Name = "NcLabel164"
        '
        'NcComboBox27
        '
        Me.NcComboBox27.Location = New System.Drawing.Point(196, 6)
        Me.NcComboBox27.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox27.TabIndex = 1
        Me.NcComboBox27.Name = "NcComboBox27"
        '
        'NcButton83
        '
        Me.NcButton83.Location = New System.Drawing.Point(8, 34)
        Me.NcButton83.Size = New System.Drawing.Size(90, 26)
        Me.NcButton83.TabIndex = 2
        Me.NcButton83.Name = "NcButton83"
        '
        'NcButton84
        '
        Me.NcButton84.Location = New System.Drawing.Point(196, 34)
        Me.NcButton84.Size = New System.Drawing.Size(90, 26)
        Me.NcButton84.TabIndex = 3
        Me.NcButton84.Name = "NcButton84"
        '
        'HeadingUnderline32
        '
        Me.HeadingUnderline32.Location = New System.Drawing.Point(8, 66)
        Me.HeadingUnderline32.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline32.TabIndex = 4
        Me.HeadingUnderline32.Name = "HeadingUnderline32"
        '
        'NcPanel109
        '
        Me.NcPanel109.Controls.Add(Me.NcLabel165)
        Me.NcPanel109.Controls.Add(Me.NcComboBox28)
        Me.NcPanel109.Controls.Add(Me.NcButton85)
        Me.NcPanel109.Controls.Add(Me.NcButton86)
        Me.NcPanel109.Controls.Add(Me.HeadingUnderline33)
        Me.NcPanel109.Location = New System.Drawing.Point(8, 344)
        Me.NcPanel109.Size = New System.Drawing.Size(376, 88)
        Me.NcPanel109.TabIndex = 8
        Me.NcPanel109.Name = "NcPanel109"
        '
        'NcLabel165
        '
        Me.NcLabel165.Location = New System.Drawing.Point(8, 6)
        Me.NcLabel165.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel165.TabIndex = 0
        Me.NcLabel165.Name = "NcLabel165"
        '
        'NcComboBox28
        '
        Me.NcComboBox28.Location = New System.Drawing.Point(196, 6)
        Me.NcComboBox28.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox28.TabIndex = 1
        Me.NcComboBox28.Name = "NcComboBox28"
        '
        'NcButton85
        '
        Me.NcButton85.Location = New System.Drawing.Point(8, 34)
        Me.NcButton85.Size = New System.Drawing.Size(90, 26)
        Me.NcButton85.TabIndex = 2
        Me.NcButton85.Name = "NcButton85"
        '
        'NcButton86
        '
        Me.NcButton86.Location = New System.Drawing.Point(196, 34)
        Me.NcButton86.Size = New System.Drawing.Size(90, 26)
        Me.NcButton86.TabIndex = 3
        Me.NcButton86.Name = "NcButton86"
        '
        'HeadingUnderline33
        '
        Me.HeadingUnderline33.Location = New System.Drawing.Point(8, 66)
        Me.HeadingUnderline33.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline33.TabIndex = 4
        Me.HeadingUnderline33.Name = "HeadingUnderline33"
        '
        'NcPanel110
        '
        Me.NcPanel110.Controls.Add(Me.NcPanel111)
        Me.NcPanel110.Location = New System.Drawing.Point(8, 438)
        Me.NcPanel110.Size = New System.Drawing.Size(376, 42)
        Me.NcPanel110.TabIndex = 9
        Me.NcPanel110.Name = "NcPanel110"
        '
        'NcPanel111
        '
        Me.NcPanel111.Controls.Add(Me.NcPanel112)
        Me.NcPanel111.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel111.TabIndex = 0
        Me.NcPanel111.Name = "NcPanel111"
        '
        'NcPanel112
        '
        Me.NcPanel112.Controls.Add(Me.SpinBoxNc23)
        Me.NcPanel112.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel112.TabIndex = 0
        Me.NcPanel112.Name = "NcPanel112"
        '
        'SpinBoxNc23
        '
        Me.SpinBoxNc23.Location = New System.Drawing.Point(8, 6)
        Me.SpinBoxNc23.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc23.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc23.TabIndex = 0
        Me.SpinBoxNc23.Name = "SpinBoxNc23"
        '
        'NcPanel113
        '
        Me.NcPanel113.Controls.Add(Me.SpinBoxNc24)
        Me.NcPanel113.Controls.Add(Me.NcButton87)
        Me.NcPanel113.Location = New System.Drawing.Point(8, 486)
        Me.NcPanel113.Size = New System.Drawing.Size(376, 46)
        Me.NcPanel113.TabIndex = 10
        Me.NcPanel113.Name = "NcPanel113"
        '
        'SpinBoxNc24
        '
        Me.SpinBoxNc24.Location = New System.Drawing.Point(8, 6)
        Me.SpinBoxNc24.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc24.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc24.TabIndex = 0
        Me.SpinBoxNc24.Name = "SpinBoxNc24"
        '
        'NcButton87
        '
        Me.NcButton87.Location = New System.Drawing.Point(196, 6)
        Me.NcButton87.Size = New System.Drawing.Size(90, 26)
        Me.NcButton87.TabIndex = 1
        Me.NcButton87.Name = "NcButton87"
        '
        'NcPanel115
        '
        Me.NcPanel115.Controls.Add(Me.NcButton88)
        Me.NcPanel115.Controls.Add(Me.NcLabel166)
        Me.NcPanel115.Location = New System.Drawing.Point(8, 538)
        Me.NcPanel115.Size = New System.Drawing.Size(376, 46)
        Me.NcPanel115.TabIndex = 11
        Me.NcPanel115.Name = "NcPanel115"
        '
        'NcButton88
        '
        Me.NcButton88.Location = New System.Drawing.Point(8, 6)
        Me.NcButton88.Size = New System.Drawing.Size(90, 26)
        Me.NcButton88.TabIndex = 0
        Me.NcButton88.Name = "NcButton88"
        '
        'NcLabel166
        '
        Me.NcLabel166.Location = New System.Drawing.Point(196, 6)
        Me.NcLabel166.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel166.TabIndex = 1
        Me.NcLabel166.Name = "NcLabel166"
        '
        'NcCheckBox79
        '
        Me.NcCheckBox79.Location = New System.Drawing.Point(8, 8)
        Me.NcCheckBox79.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox79.TabIndex = 0
        Me.NcCheckBox79.Name = "NcCheckBox79"
        '
        'NcCheckBox80
        '
        Me.NcCheckBox80.Location = New System.Drawing.Point(196, 8)
        Me.NcCheckBox80.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox80.TabIndex = 1
        Me.NcCheckBox80.Name = "NcCheckBox80"
        '
        'NcCheckBox81
        '
        Me.NcCheckBox81.Location = New System.Drawing.Point(8, 36)
        Me.NcCheckBox81.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox81.TabIndex = 2
        Me.NcCheckBox81.Name = "NcCheckBox81"
        '
        'NcCheckBox82
        '
        Me.NcCheckBox82.Location = New System.Drawing.Point(196, 36)
        Me.NcCheckBox82.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox82.TabIndex = 3
        Me.NcCheckBox82.Name = "NcCheckBox82"
        '
        'HeadingUnderline34
        '
        Me.HeadingUnderline34.Location = New System.Drawing.Point(8, 64)
        Me.HeadingUnderline34.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline34.TabIndex = 4
        Me.HeadingUnderline34.Name = "HeadingUnderline34"
        '
        'NcPanel116
        '
        Me.NcPanel116.Controls.Add(Me.NcPanel117)
        Me.NcPanel116.Location = New System.Drawing.Point(8, 78)
        Me.NcPanel116.Size = New System.Drawing.Size(376, 98)
        Me.NcPanel116.TabIndex = 5
        Me.NcPanel116.Name = "NcPanel116"
        '
        'NcPanel117
        '
        Me.NcPanel117.Controls.Add(Me.SpinBoxNc25)
        Me.NcPanel117.Controls.Add(Me.NcLabel167)
        Me.NcPanel117.Controls.Add(Me.SpinBoxNc26)
        Me.NcPanel117.Controls.Add(Me.NcLabel168)
        Me.NcPanel117.Controls.Add(Me.NcLabel169)
        Me.NcPanel117.Controls.Add(Me.NcComboBox29)
        Me.NcPanel117.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel117.TabIndex = 0
        Me.NcPanel117.Name = "NcPanel117"
        '
        'SpinBoxNc25
        '
        Me.SpinBoxNc25.Location = New System.Drawing.Point(8, 6)
        Me.SpinBoxNc25.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc25.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc25.TabIndex = 0
        Me.SpinBoxNc25.Name = "SpinBoxNc25"
        '
        'NcLabel167
        '
        Me.NcLabel167.Location = New System.Drawing.Point(196, 6)
        Me.NcLabel167.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel167.TabIndex = 1
        Me.NcLabel167.Name = "NcLabel167"
        '
        'SpinBoxNc26
        '
        Me.SpinBoxNc26.Location = New System.Drawing.Point(8, 34)
        Me.SpinBoxNc26.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc26.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc26.TabIndex = 2
        Me.SpinBoxNc26.Name = "SpinBoxNc26"
        '
        'NcLabel168
        '
        Me.NcLabel168.Location = New System.Drawing.Point(196, 34)
        Me.NcLabel168.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel168.TabIndex = 3
        Me.NcLabel168.Name = "NcLabel168"
        '
        'NcLabel169
        '
        Me.NcLabel169.Location = New System.Drawing.Point(8, 62)
        Me.NcLabel169.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel169.TabIndex = 4
        Me.NcLabel169.Name = "NcLabel169"
        '
        'NcComboBox29
        '
        Me.NcComboBox29.Location = New System.Drawing.Point(196, 62)
        Me.NcComboBox29.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox29.TabIndex = 5
        Me.NcComboBox29.Name = "NcComboBox29"
        '
        'NcPanel118
        '
        Me.NcPanel118.Controls.Add(Me.NcPanel119)
        Me.NcPanel118.Location = New System.Drawing.Point(8, 182)
        Me.NcPanel118.Size = New System.Drawing.Size(376, 46)
        Me.NcPanel118.TabIndex = 6
        Me.NcPanel118.Name = "NcPanel118"
        '
        'NcPanel119
        '
        Me.NcPanel119.Controls.Add(Me.NcPanel120)
        Me.NcPanel119.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel119.TabIndex = 0
        Me.NcPanel119.Name = "NcPanel119"
        '
        'NcPanel120
        '
        Me.NcPanel120.Controls.Add(Me.NcButton89)
        Me.NcPanel120.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel120.TabIndex = 0
        Me.NcPanel120.Name = "NcPanel120"
        '
        'NcButton89
        '
        Me.NcButton89.Location = New System.Drawing.Point(8, 6)
        Me.NcButton89.Size = New System.Drawing.Size(90, 26)
        Me.NcButton89.TabIndex = 0
        Me.NcButton89.Name = "NcButton89"
        '
        'NcPanel121
        '
        Me.NcPanel121.Controls.Add(Me.NcButton90)
        Me.NcPanel121.Controls.Add(Me.NcLabel170)
        Me.NcPanel121.Controls.Add(Me.NcCheckBox83)
        Me.NcPanel121.Controls.Add(Me.NcCheckBox84)
        Me.NcPanel121.Controls.Add(Me.HeadingUnderline36)
        Me.NcPanel121.Location = New System.Drawing.Point(8, 234)
        Me.NcPanel121.Size = New System.Drawing.Size(376, 88)
        Me.NcPanel121.TabIndex = 7
        Me.NcPanel121.Name = "NcPanel121"
        '
        'NcButton90
        '
        Me.NcButton90.Location = New System.Drawing.Point(8, 6)
        Me.NcButton90.Size = New System.Drawing.Size(90, 26)
        Me.NcButton90.TabIndex = 0
        Me.NcButton90.Name = "NcButton90"
        '
        'NcLabel170
        '
        Me.NcLabel170.Location = New System.Drawing.Point(196, 6)
        Me.NcLabel170.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel170.TabIndex = 1
        Me.NcLabel170.Name = "NcLabel170"
        '
        'NcCheckBox83
        '
        Me.NcCheckBox83.Location = New System.Drawing.Point(8, 38)
        Me.NcCheckBox83.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox83.TabIndex = 2
        Me.NcCheckBox83.Name = "NcCheckBox83"
        '
        'NcCheckBox84
        '
        Me.NcCheckBox84.Location = New System.Drawing.Point(196, 38)
        Me.NcCheckBox84.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox84.TabIndex = 3
        Me.NcCheckBox84.Name = "NcCheckBox84"
        '
        'HeadingUnderline36
        '
        Me.HeadingUnderline36.Location = New System.Drawing.Point(8, 66)
        Me.HeadingUnderline36.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline36.TabIndex = 4
        Me.HeadingUnderline36.Name = "HeadingUnderline36"
        '
        'NcPanel122
        '
        Me.NcPanel122.Controls.Add(Me.HeadingUnderline37)
        Me.NcPanel122.Controls.Add(Me.NcTextBox11)
        Me.NcPanel122.Controls.Add(Me.NcTextBox12)
        Me.NcPanel122.Controls.Add(Me.NcCheckBox85)
        Me.NcPanel122.Controls.Add(Me.NcRadioButton22)
        Me.NcPanel122.Controls.Add(Me.NcRadioButton23)
        Me.NcPanel122.Controls.Add(Me.NcRadioButton24)
        Me.NcPanel122.Controls.Add(Me.NcRadioButton25)
        Me.NcPanel122.Controls.Add(Me.SpinBoxNc27)
        Me.NcPanel122.Controls.Add(Me.NcLabel171)
        Me.NcPanel122.Location = New System.Drawing.Point(8, 328)
        Me.NcPanel122.Size = New System.Drawing.Size(376, 166)
        Me.NcPanel122.TabIndex = 8
        Me.NcPanel122.Name = "NcPanel122"
        '
        'HeadingUnderline37
        '
        Me.HeadingUnderline37.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline37.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline37.TabIndex = 0
        Me.HeadingUnderline37.Name = "HeadingUnderline37"
        '
        'NcTextBox11
        '
        Me.NcTextBox11.Location = New System.Drawing.Point(8, 20)
        Me.NcTextBox11.Size = New System.Drawing.Size(180, 22)
        Me.NcTextBox11.TabIndex = 1
        Me.NcTextBox11.Name = "NcTextBox11"
        '
        'NcTextBox12
        '
        Me.NcTextBox12.Location = New System.Drawing.Point(196, 20)
        Me.NcTextBox12.Size = New System.Drawing.Size(180, 22)
        Me.NcTextBox12.TabIndex = 2
        Me.NcTextBox12.Name = "NcTextBox12"
        '
        'NcCheckBox85
        '
        Me.NcCheckBox85.Location = New System.Drawing.Point(8, 48)
        Me.NcCheckBox85.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox85.TabIndex = 3
        Me.NcCheckBox85.Name = "NcCheckBox85"
        '
        'NcRadioButton22
        '
        Me.NcRadioButton22.Location = New System.Drawing.Point(196, 48)
        Me.NcRadioButton22.Size = New System.Drawing.Size(180, 22)
        Me.NcRadioButton22.TabIndex = 4
        Me.NcRadioButton22.Name = "NcRadioButton22"
        '
        'NcRadioButton23
        '
        Me.NcRadioButton23.Location = New System.Drawing.Point(8, 76)
        Me.NcRadioButton23.Size = New System.Drawing.Size(180, 22)
        Me.NcRadioButton23.TabIndex = 5
        Me.NcRadioButton23.Name = "NcRadioButton23"
        '
        'NcRadioButton24
        '
        Me.NcRadioButton24.Location = New System.Drawing.Point(196, 76)
        Me.NcRadioButton24.Size = New System.Drawing.Size(180, 22)
        Me.NcRadioButton24.TabIndex = 6
        Me.NcRadioButton24.Name = "NcRadioButton24"
        '
        'NcRadioButton25
        '
        Me.NcRadioButton25.Location = New System.Drawing.Point(8, 104)
        Me.NcRadioButton25.Size = New System.Drawing.Size(180, 22)
        Me.NcRadioButton25.TabIndex = 7
        Me.NcRadioButton25.Name = "NcRadioButton25"
        '
        'SpinBoxNc27
        '
        Me.SpinBoxNc27.Location = New System.Drawing.Point(196, 104)
        Me.SpinBoxNc27.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc27.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc27.TabIndex = 8
        Me.SpinBoxNc27.Name = "SpinBoxNc27"
        '
        'NcLabel171
        '
        Me.NcLabel171.Location = New System.Drawing.Point(8, 132)
        Me.NcLabel171.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel171.TabIndex = 9
        Me.NcLabel171.Name = "NcLabel171"
        '
        'SpinBoxNc28
        '
        Me.SpinBoxNc28.Location = New System.Drawing.Point(8, 500)
        Me.SpinBoxNc28.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc28.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc28.TabIndex = 9
        Me.SpinBoxNc28.Name = "SpinBoxNc28"
        '
        'NcLabel172
        '
        Me.NcLabel172.Location = New System.Drawing.Point(196, 500)
        Me.NcLabel172.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel172.TabIndex = 10
        Me.NcLabel172.Name = "NcLabel172"
        '
        'NcPanel123
        '
        Me.NcPanel123.Controls.Add(Me.HeadingUnderline38)
        Me.NcPanel123.Location = New System.Drawing.Point(8, 528)
        Me.NcPanel123.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel123.TabIndex = 11
        Me.NcPanel123.Name = "NcPanel123"
        '
        'HeadingUnderline38
        '
        Me.HeadingUnderline38.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline38.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline38.TabIndex = 0
        Me.HeadingUnderline38.Name = "HeadingUnderline38"
        '
        'NcPanel124
        '
        Me.NcPanel124.Controls.Add(Me.HeadingUnderline39)
        Me.NcPanel124.Controls.Add(Me.NcLabel173)
        Me.NcPanel124.Controls.Add(Me.SpinBoxNc29)
        Me.NcPanel124.Controls.Add(Me.NcLabel174)
        Me.NcPanel124.Controls.Add(Me.NcLabel175)
        Me.NcPanel124.Controls.Add(Me.SpinBoxNc30)
        Me.NcPanel124.Location = New System.Drawing.Point(8, 8)
        Me.NcPanel124.Size = New System.Drawing.Size(376, 110)
        Me.NcPanel124.TabIndex = 0
        Me.NcPanel124.Name = "NcPanel124"
        '
        'HeadingUnderline39
        '
        Me.HeadingUnderline39.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline39.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline39.TabIndex = 0
        Me.HeadingUnderline39.Name = "HeadingUnderline39"
        '
        'NcLabel173
        '
        Me.NcLabel173.Location = New System.Drawing.Point(8, 20)
        Me.NcLabel173.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel173.TabIndex = 1
        Me.NcLabel173.Name = "NcLabel173"
        '
        'SpinBoxNc29
        '
        Me.SpinBoxNc29.Location = New System.Drawing.Point(196, 20)
        Me.SpinBoxNc29.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc29.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc29.TabIndex = 2
        Me.SpinBoxNc29.Name = "SpinBoxNc29"
        '
        'NcLabel174
        '
        Me.NcLabel174.Location = New System.Drawing.Point(8, 48)
        Me.NcLabel174.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel174.TabIndex = 3
        Me.NcLabel174.Name = "NcLabel174"
        '
        'NcLabel175
        '
        Me.NcLabel175.Location = New System.Drawing.Point(196, 48)
        Me.NcLabel175.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel175.TabIndex = 4
        Me.NcLabel175.Name = "NcLabel175"
        '
        'SpinBoxNc30
        '
        Me.SpinBoxNc30.Location = New System.Drawing.Point(8, 74)
        Me.SpinBoxNc30.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc30.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc30.TabIndex = 5
        Me.SpinBoxNc30.Name = "SpinBoxNc30"
        '
        'NcPanel125
        '
        Me.NcPanel125.Controls.Add(Me.HeadingUnderline40)
        Me.NcPanel125.Controls.Add(Me.SpinBoxNc31)
        Me.NcPanel125.Controls.Add(Me.NcLabel176)
        Me.NcPanel125.Controls.Add(Me.NcComboBox30)
        Me.NcPanel125.Controls.Add(Me.NcLabel177)
        Me.NcPanel125.Controls.Add(Me.SpinBoxNc32)
        Me.NcPanel125.Controls.Add(Me.SpinBoxNc33)
        Me.NcPanel125.Controls.Add(Me.SpinBoxNc34)
        Me.NcPanel125.Controls.Add(Me.SpinBoxNc35)
        Me.NcPanel125.Controls.Add(Me.SpinBoxNc36)
        Me.NcPanel125.Location = New System.Drawing.Point(8, 124)
        Me.NcPanel125.Size = New System.Drawing.Size(376, 168)
        Me.NcPanel125.TabIndex = 1
        Me.NcPanel125.Name = "NcPanel125"
        '
        'HeadingUnderline40
        '
        Me.HeadingUnderline40.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline40.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline40.TabIndex = 0
        Me.HeadingUnderline40.Name = "HeadingUnderline40"
        '
        'SpinBoxNc31
        '
        Me.SpinBoxNc31.Location = New System.Drawing.Point(8, 20)
        Me.SpinBoxNc31.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc31.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc31.TabIndex = 1
        Me.SpinBoxNc31.Name = "SpinBoxNc31"
        '
        'NcLabel176
        '
        Me.NcLabel176.Location = New System.Drawing.Point(196, 20)
        Me.NcLabel176.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel176.TabIndex = 2
        Me.NcLabel176.Name = "NcLabel176"
        '
        'NcComboBox30
        '
        Me.NcComboBox30.Location = New System.Drawing.Point(8, 48)
        Me.NcComboBox30.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox30.TabIndex = 3
        Me.NcComboBox30.Name = "NcComboBox30"
        '
        'NcLabel177
        '
        Me.NcLabel177.Location = New System.Drawing.Point(196, 48)
        Me.NcLabel177.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel177.TabIndex = 4
        Me.NcLabel177.Name = "NcLabel177"
        '
        'SpinBoxNc32
        '
        Me.SpinBoxNc32.Location = New System.Drawing.Point(8, 76)
        Me.SpinBoxNc32.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc32.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc32.TabIndex = 5
        Me.SpinBoxNc32.Name = "SpinBoxNc32"
        '
        'SpinBoxNc33
        '
        Me.SpinBoxNc33.Location = New System.Drawing.Point(196, 76)
        Me.SpinBoxNc33.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc33.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc33.TabIndex = 6
        Me.SpinBoxNc33.Name = "SpinBoxNc33"
        '
        'SpinBoxNc34
        '
        Me.SpinBoxNc34.Location = New System.Drawing.Point(8, 104)
        Me.SpinBoxNc34.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc34.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc34.TabIndex = 7
        Me.SpinBoxNc34.Name = "SpinBoxNc34"
        '
        'SpinBoxNc35
        '
        Me.SpinBoxNc35.Location = New System.Drawing.Point(196, 104)
        Me.SpinBoxNc35.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc35.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc35.TabIndex = 8
        Me.SpinBoxNc35.Name = "SpinBoxNc35"
        '
        'SpinBoxNc36
        '
        Me.SpinBoxNc36.Location = New System.Drawing.Point(8, 132)
        Me.SpinBoxNc36.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc36.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc36.TabIndex = 9
        Me.SpinBoxNc36.Name = "SpinBoxNc36"
        '
        'NcComboBox31
        '
        Me.NcComboBox31.Location = New System.Drawing.Point(8, 298)
        Me.NcComboBox31.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox31.TabIndex = 2
        Me.NcComboBox31.Name = "NcComboBox31"
        '
        'NcLabel178
        '
        Me.NcLabel178.Location = New System.Drawing.Point(196, 298)
        Me.NcLabel178.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel178.TabIndex = 3
        Me.NcLabel178.Name = "NcLabel178"
        '
        'NcComboBox32
        '
        Me.NcComboBox32.Location = New System.Drawing.Point(8, 326)
        Me.NcComboBox32.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox32.TabIndex = 4
        Me.NcComboBox32.Name = "NcComboBox32"
        '
        'NcLabel179
        '
        Me.NcLabel179.Location = New System.Drawing.Point(196, 326)
        Me.NcLabel179.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel179.TabIndex = 5
        Me.NcLabel179.Name = "NcLabel179"
        '
        'NcComboBox33
        '
        Me.NcComboBox33.Location = New System.Drawing.Point(8, 354)
        Me.NcComboBox33.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox33.TabIndex = 6
        Me.NcComboBox33.Name = "NcComboBox33"
        '
        'NcLabel180
        '
        Me.NcLabel180.Location = New System.Drawing.Point(196, 354)
        Me.NcLabel180.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel180.TabIndex = 7
        Me.NcLabel180.Name = "NcLabel180"
        '
        'NcCheckBox86
        '
        Me.NcCheckBox86.Location = New System.Drawing.Point(8, 382)
        Me.NcCheckBox86.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox86.TabIndex = 8
        Me.NcCheckBox86.Name = "NcCheckBox86"
        '
        'NcPanel126
        '
        Me.NcPanel126.Controls.Add(Me.NcCheckBox87)
        Me.NcPanel126.Controls.Add(Me.NcCheckBox88)
        Me.NcPanel126.Controls.Add(Me.NcCheckBox89)
        Me.NcPanel126.Location = New System.Drawing.Point(8, 410)
        Me.NcPanel126.Size = New System.Drawing.Size(376, 70)
        Me.NcPanel126.TabIndex = 9
        Me.NcPanel126.Name = "NcPanel126"
        '
        'NcCheckBox87
        '
        Me.NcCheckBox87.Location = New System.Drawing.Point(8, 6)
        Me.NcCheckBox87.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox87.TabIndex = 0
        Me.NcCheckBox87.Name = "NcCheckBox87"
        '
        'NcCheckBox88
        '
        Me.NcCheckBox88.Location = New System.Drawing.Point(196, 6)
        Me.NcCheckBox88.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox88.TabIndex = 1
        Me.NcCheckBox88.Name = "NcCheckBox88"
        '
        'NcCheckBox89
        '
        Me.NcCheckBox89.Location = New System.Drawing.Point(8, 34)
        Me.NcCheckBox89.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox89.TabIndex = 2
        Me.NcCheckBox89.Name = "NcCheckBox89"
        '
        'NcPanel127
        '
        Me.NcPanel127.Controls.Add(Me.NcPanel128)
        Me.NcPanel127.Location = New System.Drawing.Point(8, 486)
        Me.NcPanel127.Size = New System.Drawing.Size(376, 124)
        Me.NcPanel127.TabIndex = 10
        Me.NcPanel127.Name = "NcPanel127"
        '
        'NcPanel128
        '
        Me.NcPanel128.Controls.Add(Me.SpinBoxNc37)
        Me.NcPanel128.Controls.Add(Me.NcLabel181)
        Me.NcPanel128.Controls.Add(Me.NcCheckBox90)
        Me.NcPanel128.Controls.Add(Me.NcComboBox34)
        Me.NcPanel128.Controls.Add(Me.NcLabel182)
        Me.NcPanel128.Controls.Add(Me.NcComboBox35)
        Me.NcPanel128.Controls.Add(Me.NcLabel183)
        Me.NcPanel128.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel128.TabIndex = 0
        Me.NcPanel128.Name = "NcPanel128"
        '
        'SpinBoxNc37
        '
        Me.SpinBoxNc37.Location = New System.Drawing.Point(8, 6)
        Me.SpinBoxNc37.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc37.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc37.TabIndex = 0
        Me.SpinBoxNc37.Name = "SpinBoxNc37"
        '
        'NcLabel181
        '
        Me.NcLabel181.Location = New System.Drawing.Point(196, 6)
        Me.NcLabel181.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel181.TabIndex = 1
        Me.NcLabel181.Name = "NcLabel181"
        '
        'NcCheckBox90
        '
        Me.NcCheckBox90.Location = New System.Drawing.Point(8, 34)
        Me.NcCheckBox90.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox90.TabIndex = 2
        Me.NcCheckBox90.Name = "NcCheckBox90"
        '
        'NcComboBox34
        '
        Me.NcComboBox34.Location = New System.Drawing.Point(196, 34)
        Me.NcComboBox34.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox34.TabIndex = 3
        Me.NcComboBox34.Name = "NcComboBox34"
        '
        'NcLabel182
        '
        Me.NcLabel182.Location = New System.Drawing.Point(8, 62)
        Me.NcLabel182.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel182.TabIndex = 4
        Me.NcLabel182.Name = "NcLabel182"
        '
        'NcComboBox35
        '
        Me.NcComboBox35.Location = New System.Drawing.Point(196, 62)
        Me.NcComboBox35.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox35.TabIndex = 5
        Me.NcComboBox35.Name = "NcComboBox35"
        '
        'NcLabel183
        '
        Me.NcLabel183.Location = New System.Drawing.Point(8, 90)
        Me.NcLabel183.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel183.TabIndex = 6
        Me.NcLabel183.Name = "NcLabel183"
        '
        'NcLabel184
        '
        Me.NcLabel184.Location = New System.Drawing.Point(8, 8)
        Me.NcLabel184.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel184.TabIndex = 0
        Me.NcLabel184.Name = "NcLabel184"
        '
        'NcLabel185
        '
        Me.NcLabel185.Location = New System.Drawing.Point(196, 8)
        Me.NcLabel185.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel185.TabIndex = 1
        Me.NcLabel185.Name = "NcLabel185"
        '
        'SpinBoxNc38
        '
        Me.SpinBoxNc38.Location = New System.Drawing.Point(8, 34)
        Me.SpinBoxNc38.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc38.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc38.TabIndex = 2
        Me.SpinBoxNc38.Name = "SpinBoxNc38"
        '
        'NcLabel186
        '
        Me.NcLabel186.Location = New System.Drawing.Point(196, 34)
        Me.NcLabel186.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel186.TabIndex = 3
        Me.NcLabel186.Name = "NcLabel186"
        '
        'SpinBoxNc39
        '
        Me.SpinBoxNc39.Location = New System.Drawing.Point(8, 62)
        Me.SpinBoxNc39.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc39.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc39.TabIndex = 4
        Me.SpinBoxNc39.Name = "SpinBoxNc39"
        '
        'NcComboBox36
        '
        Me.NcComboBox36.Location = New System.Drawing.Point(196, 62)
        Me.NcComboBox36.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox36.TabIndex = 5
        Me.NcComboBox36.Name = "NcComboBox36"
        '
        'NcLabel187
        '
        Me.NcLabel187.Location = New System.Drawing.Point(8, 90)
        Me.NcLabel187.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel187.TabIndex = 6
        Me.NcLabel187.Name = "NcLabel187"
        '
        'NcComboBox37
        '
        Me.NcComboBox37.Location = New System.Drawing.Point(196, 90)
        Me.NcComboBox37.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox37.TabIndex = 7
        Me.NcComboBox37.Name = "NcComboBox37"
        '
        'NcTextBox13
        '
        Me.NcTextBox13.Location = New System.Drawing.Point(8, 118)
        Me.NcTextBox13.Size = New System.Drawing.Size(180, 22)
        Me.NcTextBox13.TabIndex = 8
        Me.NcTextBox13.Name = "NcTextBox13"
        '
        'NcLabel188
        '
        Me.NcLabel188.Location = New System.Drawing.Point(196, 118)
        Me.NcLabel188.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel188.TabIndex = 9
        Me.NcLabel188.Name = "NcLabel188"
        '
        'NcComboBox38
        '
        Me.NcComboBox38.Location = New System.Drawing.Point(8, 146)
        Me.NcComboBox38.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox38.TabIndex = 10
        Me.NcComboBox38.Name = "NcComboBox38"
        '
        'NcLabel189
        '
        Me.NcLabel189.Location = New System.Drawing.Point(196, 146)
        Me.NcLabel189.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel189.TabIndex = 11
        Me.NcLabel189.Name = "NcLabel189"
        '
        'NcLabel190
        '
        Me.NcLabel190.Location = New System.Drawing.Point(8, 174)
        Me.NcLabel190.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel190.TabIndex = 12
        Me.NcLabel190.Name = "NcLabel190"
        '
        'NcComboBox39
        '
        Me.NcComboBox39.Location = New System.Drawing.Point(196, 174)
        Me.NcComboBox39.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox39.TabIndex = 13
        Me.NcComboBox39.Name = "NcComboBox39"
        '
        'NcCheckBox91
        '
        Me.NcCheckBox91.Location = New System.Drawing.Point(8, 202)
        Me.NcCheckBox91.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox91.TabIndex = 14
        Me.NcCheckBox91.Name = "NcCheckBox91"
        '
        'NcLabel191
        '
        Me.NcLabel191.Location = New System.Drawing.Point(196, 202)
        Me.NcLabel191.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel191.TabIndex = 15
        Me.NcLabel191.Name = "NcLabel191"
        '
        'NcPanel130
        '
        Me.NcPanel130.Controls.Add(Me.NcCheckBox92)
        Me.NcPanel130.Location = New System.Drawing.Point(8, 230)
        Me.NcPanel130.Size = New System.Drawing.Size(376, 42)
        Me.NcPanel130.TabIndex = 16
        Me.NcPanel130.Name = "NcPanel130"
        '
        'NcCheckBox92
        '
        Me.NcCheckBox92.Location = New System.Drawing.Point(8, 6)
        Me.NcCheckBox92.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox92.TabIndex = 0
        Me.NcCheckBox92.Name = "NcCheckBox92"
        '
        'NcPanel131
        '
        Me.NcPanel131.Controls.Add(Me.NcButton91)
        Me.NcPanel131.Controls.Add(Me.NcComboBox40)
        Me.NcPanel131.Controls.Add(Me.NcButton92)
        Me.NcPanel131.Controls.Add(Me.NcCheckBox93)
        Me.NcPanel131.Controls.Add(Me.NcCheckBox94)
        Me.NcPanel131.Location = New System.Drawing.Point(8, 278)
        Me.NcPanel131.Size = New System.Drawing.Size(376, 106)
        Me.NcPanel131.TabIndex = 17
        Me.NcPanel131.Name = "NcPanel131"
        '
        'NcButton91
        '
        Me.NcButton91.Location = New System.Drawing.Point(8, 6)
        Me.NcButton91.Size = New System.Drawing.Size(90, 26)
        Me.NcButton91.TabIndex = 0
        Me.NcButton91.Name = "NcButton91"
        '
        'NcComboBox40
        '
        Me.NcComboBox40.Location = New System.Drawing.Point(196, 6)
        Me.NcComboBox40.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox40.TabIndex = 1
        Me.NcComboBox40.Name = "NcComboBox40"
        '
        'NcButton92
        '
        Me.NcButton92.Location = New System.Drawing.Point(8, 38)
        Me.NcButton92.Size = New System.Drawing.Size(90, 26)
        Me.NcButton92.TabIndex = 2
        Me.NcButton92.Name = "NcButton92"
        '
        'NcCheckBox93
        '
        Me.NcCheckBox93.Location = New System.Drawing.Point(196, 38)
        Me.NcCheckBox93.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox93.TabIndex = 3
        Me.NcCheckBox93.Name = "NcCheckBox93"
        '
        'NcCheckBox94
        '
        Me.NcCheckBox94.Location = New System.Drawing.Point(8, 70)
        Me.NcCheckBox94.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox94.TabIndex = 4
        Me.NcCheckBox94.Name = "NcCheckBox94"
        '
        'NcPanel132
        '
        Me.NcPanel132.Controls.Add(Me.SpinBoxNc40)
        Me.NcPanel132.Controls.Add(Me.NcCheckBox95)
        Me.NcPanel132.Location = New System.Drawing.Point(8, 390)
        Me.NcPanel132.Size = New System.Drawing.Size(376, 42)
        Me.NcPanel132.TabIndex = 18
        Me.NcPanel132.Name = "NcPanel132"
        '
        'SpinBoxNc40
        '
        Me.SpinBoxNc40.Location = New System.Drawing.Point(8, 6)
        Me.SpinBoxNc40.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc40.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc40.TabIndex = 0
        Me.SpinBoxNc40.Name = "SpinBoxNc40"
        '
        'NcCheckBox95
        '
        Me.NcCheckBox95.Location = New System.Drawing.Point(196, 6)
        Me.NcCheckBox95.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox95.TabIndex = 1
        Me.NcCheckBox95.Name = "NcCheckBox95"
        '
        'NcPanel133
        '
        Me.NcPanel133.Controls.Add(Me.SpinBoxNc41)
        Me.NcPanel133.Controls.Add(Me.NcCheckBox96)
        Me.NcPanel133.Location = New System.Drawing.Point(8, 438)
        Me.NcPanel133.Size = New System.Drawing.Size(376, 42)
        Me.NcPanel133.TabIndex = 19
        Me.NcPanel133.Name = "NcPanel133"
        '
        'SpinBoxNc41
        '
        Me.SpinBoxNc41.Location = New System.Drawing.Point(8, 6)
        Me.SpinBoxNc41.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc41.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc41.TabIndex = 0
        Me.SpinBoxNc41.Name = "SpinBoxNc41"
        '
        'NcCheckBox96
        '
        Me.NcCheckBox96.Location = New System.Drawing.Point(196, 6)
        Me.NcCheckBox96.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox96.TabIndex = 1
        Me.NcCheckBox96.Name = "NcCheckBox96"
        '
        'NcPanel134
        '
        Me.NcPanel134.Controls.Add(Me.SpinBoxNc42)
        Me.NcPanel134.Controls.Add(Me.NcCheckBox97)
        Me.NcPanel134.Location = New System.Drawing.Point(8, 486)
        Me.NcPanel134.Size = New System.Drawing.Size(376, 42)
        Me.NcPanel134.TabIndex = 20
        Me.NcPanel134.Name = "NcPanel134"
        '
        'SpinBoxNc42
        '
        Me.SpinBoxNc42.Location = New System.Drawing.Point(8, 6)
        Me.SpinBoxNc42.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc42.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc42.TabIndex = 0
        Me.SpinBoxNc42.Name = "SpinBoxNc42"
        '
        'NcCheckBox97
        '
        Me.NcCheckBox97.Location = New System.Drawing.Point(196, 6)
        Me.NcCheckBox97.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox97.TabIndex = 1
        Me.NcCheckBox97.Name = "NcCheckBox97"
        '
        'NcPanel135
        '
        Me.NcPanel135.Controls.Add(Me.SpinBoxNc43)
        Me.NcPanel135.Controls.Add(Me.NcCheckBox98)
        Me.NcPanel135.Controls.Add(Me.NcLabel192)
        Me.NcPanel135.Controls.Add(Me.SpinBoxNc44)
        Me.NcPanel135.Location = New System.Drawing.Point(8, 534)
        Me.NcPanel135.Size = New System.Drawing.Size(376, 70)
        Me.NcPanel135.TabIndex = 21
        Me.NcPanel135.Name = "NcPanel135"
        '
        'SpinBoxNc43
        '
        Me.SpinBoxNc43.Location = New System.Drawing.Point(8, 6)
        Me.SpinBoxNc43.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc43.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc43.TabIndex = 0
        Me.SpinBoxNc43.Name = "SpinBoxNc43"
        '
        'NcCheckBox98
        '
        Me.NcCheckBox98.Location = New System.Drawing.Point(196, 6)
        Me.NcCheckBox98.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox98.TabIndex = 1
        Me.NcCheckBox98.Name = "NcCheckBox98"
        '
        'NcLabel192
        '
        Me.NcLabel192.Location = New System.Drawing.Point(8, 34)
        Me.NcLabel192.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel192.TabIndex = 2
        Me.NcLabel192.Name = "NcLabel192"
        '
        'SpinBoxNc44
        '
        Me.SpinBoxNc44.Location = New System.Drawing.Point(196, 34)
        Me.SpinBoxNc44.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc44.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc44.TabIndex = 3
        Me.SpinBoxNc44.Name = "SpinBoxNc44"
        '
        'NcLabel193
        '
        Me.NcLabel193.Location = New System.Drawing.Point(8, 8)
        Me.NcLabel193.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel193.TabIndex = 0
        Me.NcLabel193.Name = "NcLabel193"
        '
        'CheckedList1
        '
        Me.CheckedList1.Location = New System.Drawing.Point(8, 34)
        Me.CheckedList1.Size = New System.Drawing.Size(364, 80)
        Me.CheckedList1.TabIndex = 1
        Me.CheckedList1.Name = "CheckedList1"
        '
        'CheckedList2
        '
        Me.CheckedList2.Location = New System.Drawing.Point(8, 120)
        Me.CheckedList2.Size = New System.Drawing.Size(364, 80)
        Me.CheckedList2.TabIndex = 2
        Me.CheckedList2.Name = "CheckedList2"
        '
        'CheckedList3
        '
        Me.CheckedList3.Location = New System.Drawing.Point(8, 206)
        Me.CheckedList3.Size = New System.Drawing.Size(364, 80)
        Me.CheckedList3.TabIndex = 3
        Me.CheckedList3.Name = "CheckedList3"
        '
        'CheckedList4
        '
        Me.CheckedList4.Location = New System.Drawing.Point(8, 292)
        Me.CheckedList4.Size = New System.Drawing.Size(364, 80)
        Me.CheckedList4.TabIndex = 4
        Me.CheckedList4.Name = "CheckedList4"
        '
        'NcPanel136
        '
        Me.NcPanel136.Controls.Add(Me.NcLabel194)
        Me.NcPanel136.Controls.Add(Me.CheckedList5)
        Me.NcPanel136.Controls.Add(Me.CheckedList6)
        Me.NcPanel136.Controls.Add(Me.CheckedList7)
        Me.NcPanel136.Location = New System.Drawing.Point(8, 378)
        Me.NcPanel136.Size = New System.Drawing.Size(376, 298)
        Me.NcPanel136.TabIndex = 5
        Me.NcPanel136.Name = "NcPanel136"
        '
        'NcLabel194
        '
        Me.NcLabel194.Location = New System.Drawing.Point(8, 6)
        Me.NcLabel194.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel194.TabIndex = 0
        Me.NcLabel194.Name = "NcLabel194"
        '
        'CheckedList5
        '
        Me.CheckedList5.Location = New System.Drawing.Point(8, 32)
        Me.CheckedList5.Size = New System.Drawing.Size(364, 80)
        Me.CheckedList5.TabIndex = 1
        Me.CheckedList5.Name = "CheckedList5"
        '
        'CheckedList6
        '
        Me.CheckedList6.Location = New System.Drawing.Point(8, 118)
        Me.CheckedList6.Size = New System.Drawing.Size(364, 80)
        Me.CheckedList6.TabIndex = 2
        Me.CheckedList6.Name = "CheckedList6"
        '
        'CheckedList7
        '
        Me.CheckedList7.Location = New System.Drawing.Point(8, 204)
        Me.CheckedList7.Size = New System.Drawing.Size(364, 80)
        Me.CheckedList7.TabIndex = 3
        Me.CheckedList7.Name = "CheckedList7"
        '
        'NcPanel137
        '
        Me.NcPanel137.Controls.Add(Me.NcPanel138)
        Me.NcPanel137.Location = New System.Drawing.Point(8, 682)
        Me.NcPanel137.Size = New System.Drawing.Size(376, 74)
        Me.NcPanel137.TabIndex = 6
        Me.NcPanel137.Name = "NcPanel137"
        '
        'NcPanel138
        '
        Me.NcPanel138.Controls.Add(Me.NcTextBox14)
        Me.NcPanel138.Controls.Add(Me.NcCheckBox99)
        Me.NcPanel138.Controls.Add(Me.NcButton93)
        Me.NcPanel138.Controls.Add(Me.NcButton94)
        Me.NcPanel138.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel138.TabIndex = 0
        Me.NcPanel138.Name = "NcPanel138"
        '
        'NcTextBox14
        '
        Me.NcTextBox14.Location = New System.Drawing.Point(8, 6)
        Me.NcTextBox14.Size = New System.Drawing.Size(180, 22)
        Me.NcTextBox14.TabIndex = 0
        Me.NcTextBox14.Name = "NcTextBox14"
        '
        'NcCheckBox99
        '
        Me.NcCheckBox99.Location = New System.Drawing.Point(196, 6)
        Me.NcCheckBox99.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox99.TabIndex = 1
        Me.NcCheckBox99.Name = "NcCheckBox99"
        '
        'NcButton93
        '
        Me.NcButton93.Location = New System.Drawing.Point(8, 34)
        Me.NcButton93.Size = New System.Drawing.Size(90, 26)
        Me.NcButton93.TabIndex = 2
        Me.NcButton93.Name = "NcButton93"
        '
        'NcButton94
        '
        Me.NcButton94.Location = New System.Drawing.Point(196, 34)
        Me.NcButton94.Size = New System.Drawing.Size(90, 26)
        Me.NcButton94.TabIndex = 3
        Me.NcButton94.Name = "NcButton94"
        '
        'NcPanel139
        '
        Me.NcPanel139.Controls.Add(Me.NcButton95)
        Me.NcPanel139.Controls.Add(Me.NcButton96)
        Me.NcPanel139.Controls.Add(Me.NcTextBox15)
        Me.NcPanel139.Controls.Add(Me.NcCheckBox100)
        Me.NcPanel139.Location = New System.Drawing.Point(8, 762)
        Me.NcPanel139.Size = New System.Drawing.Size(376, 74)
        Me.NcPanel139.TabIndex = 7
        Me.NcPanel139.Name = "NcPanel139"
        '
        'NcButton95
        '
        Me.NcButton95.Location = New System.Drawing.Point(8, 6)
        Me.NcButton95.Size = New System.Drawing.Size(90, 26)
        Me.NcButton95.TabIndex = 0
        Me.NcButton95.Name = "NcButton95"
        '
        'NcButton96
        '
        Me.NcButton96.Location = New System.Drawing.Point(196, 6)
        Me.NcButton96.Size = New System.Drawing.Size(90, 26)
        Me.NcButton96.TabIndex = 1
        Me.NcButton96.Name = "NcButton96"
        '
        'NcTextBox15
        '
        Me.NcTextBox15.Location = New System.Drawing.Point(8, 38)
        Me.NcTextBox15.Size = New System.Drawing.Size(180, 22)
        Me.NcTextBox15.TabIndex = 2
        Me.NcTextBox15.Name = "NcTextBox15"
        '
        'NcCheckBox100
        '
        Me.NcCheckBox100.Location = New System.Drawing.Point(196, 38)
        Me.NcCheckBox100.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox100.TabIndex = 3
        Me.NcCheckBox100.Name = "NcCheckBox100"
        '
        'NcPanel140
        '
        Me.NcPanel140.Controls.Add(Me.NcButton97)
        Me.NcPanel140.Controls.Add(Me.NcButton98)
        Me.NcPanel140.Controls.Add(Me.NcTextBox16)
        Me.NcPanel140.Controls.Add(Me.NcCheckBox101)
        Me.NcPanel140.Location = New System.Drawing.Point(8, 842)
        Me.NcPanel140.Size = New System.Drawing.Size(376, 74)
        Me.NcPanel140.TabIndex = 8
        Me.NcPanel140.Name = "NcPanel140"
        '
        'NcButton97
        '
        Me.NcButton97.Location = New System.Drawing.Point(8, 6)
        Me.NcButton97.Size = New System.Drawing.Size(90, 26)
        Me.NcButton97.TabIndex = 0
        Me.NcButton97.Name = "NcButton97"
        '
        'NcButton98
        '
        Me.NcButton98.Location = New System.Drawing.Point(196, 6)
        Me.NcButton98.Size = New System.Drawing.Size(90, 26)
        Me.NcButton98.TabIndex = 1
        Me.NcButton98.Name = "NcButton98"
        '
        'NcTextBox16
        '
        Me.NcTextBox16.Location = New System.Drawing.Point(8, 38)
        Me.NcTextBox16.Size = New System.Drawing.Size(180, 22)
        Me.NcTextBox16.TabIndex = 2
        Me.NcTextBox16.Name = "NcTextBox16"
        '
        'NcCheckBox101
        '
        Me.NcCheckBox101.Location = New System.Drawing.Point(196, 38)
        Me.NcCheckBox101.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox101.TabIndex = 3
        Me.NcCheckBox101.Name = "NcCheckBox101"
        '
        'NcPanel141
        '
        Me.NcPanel141.Controls.Add(Me.NcButton99)
        Me.NcPanel141.Controls.Add(Me.NcButton100)
        Me.NcPanel141.Controls.Add(Me.NcTextBox17)
        Me.NcPanel141.Controls.Add(Me.NcCheckBox102)
        Me.NcPanel141.Controls.Add(Me.NcButton101)
        Me.NcPanel141.Controls.Add(Me.NcButton102)
        Me.NcPanel141.Location = New System.Drawing.Point(8, 922)
        Me.NcPanel141.Size = New System.Drawing.Size(376, 106)
        Me.NcPanel141.TabIndex = 9
        Me.NcPanel141.Name = "NcPanel141"
        '
        'NcButton99
        '
        Me.NcButton99.Location = New System.Drawing.Point(8, 6)
        Me.NcButton99.Size = New System.Drawing.Size(90, 26)
        Me.NcButton99.TabIndex = 0
        Me.NcButton99.Name = "NcButton99"
        '
        'NcButton100
        '
        Me.NcButton100.Location = New System.Drawing.Point(196, 6)
        Me.NcButton100.Size = New System.Drawing.Size(90, 26)
        Me.NcButton100.TabIndex = 1
        Me.NcButton100.Name = "NcButton100"
        '
        'NcTextBox17
        '
        Me.NcTextBox17.Location = New System.Drawing.Point(8, 38)
        Me.NcTextBox17.Size = New System.Drawing.Size(180, 22)
        Me.NcTextBox17.TabIndex = 2
        Me.NcTextBox17.Name = "NcTextBox17"
        '
        'NcCheckBox102
        '
        Me.NcCheckBox102.Location = New System.Drawing.Point(196, 38)
        Me.NcCheckBox102.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox102.TabIndex = 3
        Me.NcCheckBox102.Name = "NcCheckBox102"
        '
        'NcButton101
        '
        Me.NcButton101.Location = New System.Drawing.Point(8, 66)
        Me.NcButton101.Size = New System.Drawing.Size(90, 26)
        Me.NcButton101.TabIndex = 4
        Me.NcButton101.Name = "NcButton101"
        '
        'NcButton102
        '
        Me.NcButton102.Location = New System.Drawing.Point(196, 66)
        Me.NcButton102.Size = New System.Drawing.Size(90, 26)
        Me.NcButton102.TabIndex = 5
        Me.NcButton102.Name = "NcButton102"
        '
        'NcPanel142
        '
        Me.NcPanel142.Controls.Add(Me.NcPanel143)
        Me.NcPanel142.Location = New System.Drawing.Point(8, 1034)
        Me.NcPanel142.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel142.TabIndex = 10
        Me.NcPanel142.Name = "NcPanel142"
        '
        'NcPanel143
        '
        Me.NcPanel143.Controls.Add(Me.NcPanel145)
        Me.NcPanel143.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel143.TabIndex = 0
        Me.NcPanel143.Name = "NcPanel143"
        '
        'NcPanel145
        '
        Me.NcPanel145.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel145.TabIndex = 0
        Me.NcPanel145.Name = "NcPanel145"
        '
        'NcPanel146
        '
        Me.NcPanel146.Controls.Add(Me.NcPanel147)
        Me.NcPanel146.Location = New System.Drawing.Point(8, 1080)
        Me.NcPanel146.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel146.TabIndex = 11
        Me.NcPanel146.Name = "NcPanel146"
        '
        'NcPanel147
        '
        Me.NcPanel147.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel147.TabIndex = 0
        Me.NcPanel147.Name = "NcPanel147"
        '
        'NcPanel148
        '
        Me.NcPanel148.Controls.Add(Me.NcPanel149)
        Me.NcPanel148.Location = New System.Drawing.Point(8, 8)
        Me.NcPanel148.Size = New System.Drawing.Size(376, 104)
        Me.NcPanel148.TabIndex = 0
        Me.NcPanel148.Name = "NcPanel148"
        '
        'NcPanel149
        '
        Me.NcPanel149.Controls.Add(Me.NcButton103)
        Me.NcPanel149.Controls.Add(Me.NcButton104)
        Me.NcPanel149.Controls.Add(Me.NcButton105)
        Me.NcPanel149.Controls.Add(Me.NcButton106)
        Me.NcPanel149.Controls.Add(Me.NcLabel195)
        Me.NcPanel149.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel149.TabIndex = 0
        Me.NcPanel149.Name = "NcPanel149"
        '
        'NcButton103
        '
        Me.NcButton103.Location = New System.Drawing.Point(8, 6)
        Me.NcButton103.Size = New System.Drawing.Size(90, 26)
        Me.NcButton103.TabIndex = 0
        Me.NcButton103.Name = "NcButton103"
        '
        'NcButton104
        '
        Me.NcButton104.Location = New System.Drawing.Point(196, 6)
        Me.NcButton104.Size = New System.Drawing.Size(90, 26)
        Me.NcButton104.TabIndex = 1
        Me.NcButton104.Name = "NcButton104"
        '
        'NcButton105
        '
        Me.NcButton105.Location = New System.Drawing.Point(8, 38)
        Me.NcButton105.Size = New System.Drawing.Size(90, 26)
        Me.NcButton105.TabIndex = 2
        Me.NcButton105.Name = "NcButton105"
        '
        'NcButton106
        '
        Me.NcButton106.Location = New System.Drawing.Point(196, 38)
        Me.NcButton106.Size = New System.Drawing.Size(90, 26)
        Me.NcButton106.TabIndex = 3
        Me.NcButton106.Name = "NcButton106"
        '
        'NcLabel195
        '
        Me.NcLabel195.Location = New System.Drawing.Point(8, 70)
        Me.NcLabel195.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel195.TabIndex = 4
        Me.NcLabel195.Name = "NcLabel195"
        '
        'NcPanel150
        '
        Me.NcPanel150.Controls.Add(Me.NcButton107)
        Me.NcPanel150.Location = New System.Drawing.Point(8, 118)
        Me.NcPanel150.Size = New System.Drawing.Size(376, 46)
        Me.NcPanel150.TabIndex = 1
        Me.NcPanel150.Name = "NcPanel150"
        '
        'NcButton107
        '
        Me.NcButton107.Location = New System.Drawing.Point(8, 6)
        Me.NcButton107.Size = New System.Drawing.Size(90, 26)
        Me.NcButton107.TabIndex = 0
        Me.NcButton107.Name = "NcButton107"
        '
        'NcPanel151
        '
        Me.NcPanel151.Controls.Add(Me.NcButton108)
        Me.NcPanel151.Controls.Add(Me.NcButton109)
        Me.NcPanel151.Location = New System.Drawing.Point(8, 170)
        Me.NcPanel151.Size = New System.Drawing.Size(376, 46)
        Me.NcPanel151.TabIndex = 2
        Me.NcPanel151.Name = "NcPanel151"
        '
        'NcButton108
        '
        Me.NcButton108.Location = New System.Drawing.Point(8, 6)
        Me.NcButton108.Size = New System.Drawing.Size(90, 26)
        Me.NcButton108.TabIndex = 0
        Me.NcButton108.Name = "NcButton108"
        '
        'NcButton109
        '
        Me.NcButton109.Location = New System.Drawing.Point(196, 6)
        Me.NcButton109.Size = New System.Drawing.Size(90, 26)
        Me.NcButton109.TabIndex = 1
        Me.NcButton109.Name = "NcButton109"
        '
        'NcPanel153
        '
        Me.NcPanel153.Controls.Add(Me.NcButton110)
        Me.NcPanel153.Controls.Add(Me.NcLabel196)
        Me.NcPanel153.Controls.Add(Me.NcButton111)
        Me.NcPanel153.Controls.Add(Me.NcButton112)
        Me.NcPanel153.Controls.Add(Me.NcButton113)
        Me.NcPanel153.Controls.Add(Me.NcButton114)
        Me.NcPanel153.Controls.Add(Me.NcButton115)
        Me.NcPanel153.Location = New System.Drawing.Point(8, 222)
        Me.NcPanel153.Size = New System.Drawing.Size(376, 142)
        Me.NcPanel153.TabIndex = 3
        Me.NcPanel153.Name = "NcPanel153"
        '
        'NcButton110
        '
        Me.NcButton110.Location = New System.Drawing.Point(8, 6)
        Me.NcButton110.Size = New System.Drawing.Size(90, 26)
        Me.NcButton110.TabIndex = 0
        Me.NcButton110.Name = "NcButton110"
        '
        'NcLabel196
        '
        Me.NcLabel196.Location = New System.Drawing.Point(196, 6)
        Me.NcLabel196.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel196.TabIndex = 1
        Me.NcLabel196.Name = "NcLabel196"
        '
        'NcButton111
        '
        Me.NcButton111.Location = New System.Drawing.Point(8, 38)
        Me.NcButton111.Size = New System.Drawing.Size(90, 26)
        Me.NcButton111.TabIndex = 2
        Me.NcButton111.Name = "NcButton111"
        '
        'NcButton112
        '
        Me.NcButton112.Location = New System.Drawing.Point(196, 38)
        Me.NcButton112.Size = New System.Drawing.Size(90, 26)
        Me.NcButton112.TabIndex = 3
        Me.NcButton112.Name = "NcButton112"
        '
        'NcButton113
        '
        Me.NcButton113.Location = New System.Drawing.Point(8, 70)
        Me.NcButton113.Size = New System.Drawing.Size(90, 26)
        Me.NcButton113.TabIndex = 4
        Me.NcButton113.Name = "NcButton113"
        '
        'NcButton114
        '
        Me.NcButton114.Location = New System.Drawing.Point(196, 70)
        Me.NcButton114.Size = New System.Drawing.Size(90, 26)
        Me.NcButton114.TabIndex = 5
        Me.NcButton114.Name = "NcButton114"
        '
        'NcButton115
        '
        Me.NcButton115.Location = New System.Drawing.Point(8, 102)
        Me.NcButton115.Size = New System.Drawing.Size(90, 26)
        Me.NcButton115.TabIndex = 6
        Me.NcButton115.Name = "NcButton115"
        '
        'NcPanel154
        '
        Me.NcPanel154.Controls.Add(Me.HeadingUnderline41)
        Me.NcPanel154.Controls.Add(Me.NcButton116)
        Me.NcPanel154.Controls.Add(Me.NcCheckBox103)
        Me.NcPanel154.Controls.Add(Me.NcCheckBox104)
        Me.NcPanel154.Controls.Add(Me.NcButton117)
        Me.NcPanel154.Location = New System.Drawing.Point(8, 370)
        Me.NcPanel154.Size = New System.Drawing.Size(376, 92)
        Me.NcPanel154.TabIndex = 4
        Me.NcPanel154.Name = "NcPanel154"
        '
        'HeadingUnderline41
        '
        Me.HeadingUnderline41.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline41.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline41.TabIndex = 0
        Me.HeadingUnderline41.Name = "HeadingUnderline41"
        '
        'NcButton116
        '
        Me.NcButton116.Location = New System.Drawing.Point(8, 20)
        Me.NcButton116.Size = New System.Drawing.Size(90, 26)
        Me.NcButton116.TabIndex = 1
        Me.NcButton116.Name = "NcButton116"
        '
        'NcCheckBox103
        '
        Me.NcCheckBox103.Location = New System.Drawing.Point(196, 20)
        Me.NcCheckBox103.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox103.TabIndex = 2
        Me.NcCheckBox103.Name = "NcCheckBox103"
        '
        'NcCheckBox104
        '
        Me.NcCheckBox104.Location = New System.Drawing.Point(8, 52)
        Me.NcCheckBox104.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox104.TabIndex = 3
        Me.NcCheckBox104.Name = "NcCheckBox104"
        '
        'NcButton117
        '
        Me.NcButton117.Location = New System.Drawing.Point(196, 52)
        Me.NcButton117.Size = New System.Drawing.Size(90, 26)
        Me.NcButton117.TabIndex = 4
        Me.NcButton117.Name = "NcButton117"
        '
        'NcPanel155
        '
        Me.NcPanel155.Controls.Add(Me.NcPanel156)
        Me.NcPanel155.Location = New System.Drawing.Point(8, 468)
        Me.NcPanel155.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel155.TabIndex = 5
        Me.NcPanel155.Name = "NcPanel155"
        '
        'NcPanel156
        '
        Me.NcPanel156.Controls.Add(Me.NcPanel157)
        Me.NcPanel156.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel156.TabIndex = 0
        Me.NcPanel156.Name = "NcPanel156"
        '
        'NcPanel157
        '
        Me.NcPanel157.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel157.TabIndex = 0
        Me.NcPanel157.Name = "NcPanel157"
        '
        'NcPanel158
        '
        Me.NcPanel158.Controls.Add(Me.NcPanel159)
        Me.NcPanel158.Location = New System.Drawing.Point(8, 514)
        Me.NcPanel158.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel158.TabIndex = 6
        Me.NcPanel158.Name = "NcPanel158"
        '
        'NcPanel159
        '
        Me.NcPanel159.Controls.Add(Me.NcPanel160)
        Me.NcPanel159.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel159.TabIndex = 0
        Me.NcPanel159.Name = "NcPanel159"
        '
        'NcPanel160
        '
        Me.NcPanel160.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel160.TabIndex = 0
        Me.NcPanel160.Name = "NcPanel160"
        '
        'NcPanel161
        '
        Me.NcPanel161.Controls.Add(Me.NcButton118)
        Me.NcPanel161.Location = New System.Drawing.Point(8, 560)
        Me.NcPanel161.Size = New System.Drawing.Size(376, 46)
        Me.NcPanel161.TabIndex = 7
        Me.NcPanel161.Name = "NcPanel161"
        '
        'NcButton118
        '
        Me.NcButton118.Location = New System.Drawing.Point(8, 6)
        Me.NcButton118.Size = New System.Drawing.Size(90, 26)
        Me.NcButton118.TabIndex = 0
        Me.NcButton118.Name = "NcButton118"
        '
        'NcPanel162
        '
        Me.NcPanel162.Controls.Add(Me.NcButton119)
        Me.NcPanel162.Controls.Add(Me.NcCheckBox105)
        Me.NcPanel162.Controls.Add(Me.NcCheckBox106)
        Me.NcPanel162.Location = New System.Drawing.Point(8, 612)
        Me.NcPanel162.Size = New System.Drawing.Size(376, 74)
        Me.NcPanel162.TabIndex = 8
        Me.NcPanel162.Name = "NcPanel162"
        '
        'NcButton119
        '
        Me.NcButton119.Location = New System.Drawing.Point(8, 6)
        Me.NcButton119.Size = New System.Drawing.Size(90, 26)
        Me.NcButton119.TabIndex = 0
        Me.NcButton119.Name = "NcButton119"
        '
        'NcCheckBox105
        '
        Me.NcCheckBox105.Location = New System.Drawing.Point(196, 6)
        Me.NcCheckBox105.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox105.TabIndex = 1
        Me.NcCheckBox105.Name = "NcCheckBox105"
        '
        'NcCheckBox106
        '
        Me.NcCheckBox106.Location = New System.Drawing.Point(8, 38)
        Me.NcCheckBox106.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox106.TabIndex = 2
        Me.NcCheckBox106.Name = "NcCheckBox106"
        '
        'NcButton120
        '
        Me.NcButton120.Location = New System.Drawing.Point(8, 8)
        Me.NcButton120.Size = New System.Drawing.Size(90, 26)
        Me.NcButton120.TabIndex = 0
        Me.NcButton120.Name = "NcButton120"
        '
        'NcButton121
        '
        Me.NcButton121.Location = New System.Drawing.Point(196, 8)
        Me.NcButton121.Size = New System.Drawing.Size(90, 26)
        Me.NcButton121.TabIndex = 1
        Me.NcButton121.Name = "NcButton121"
        '
        'NcListBox1
        '
        Me.NcListBox1.Location = New System.Drawing.Point(8, 40)
        Me.NcListBox1.Size = New System.Drawing.Size(364, 80)
        Me.NcListBox1.TabIndex = 2
        Me.NcListBox1.Name = "NcListBox1"
        '
        'NcLabel197
        '
        Me.NcLabel197.Location = New System.Drawing.Point(8, 126)
        Me.NcLabel197.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel197.TabIndex = 3
        Me.NcLabel197.Name = "NcLabel197"
        '
        'NcLabel198
        '
        Me.NcLabel198.Location = New System.Drawing.Point(196, 126)
        Me.NcLabel198.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel198.TabIndex = 4
        Me.NcLabel198.Name = "NcLabel198"
        '
        'NcButton122
        '
        Me.NcButton122.Location = New System.Drawing.Point(8, 152)
        Me.NcButton122.Size = New System.Drawing.Size(90, 26)
        Me.NcButton122.TabIndex = 5
        Me.NcButton122.Name = "NcButton122"
        '
        'NcButton123
        '
        Me.NcButton123.Location = New System.Drawing.Point(196, 152)
        Me.NcButton123.Size = New System.Drawing.Size(90, 26)
        Me.NcButton123.TabIndex = 6
        Me.NcButton123.Name = "NcButton123"
        '
        'NcListBox2
        '
        Me.NcListBox2.Location = New System.Drawing.Point(8, 184)
        Me.NcListBox2.Size = New System.Drawing.Size(364, 80)
        Me.NcListBox2.TabIndex = 7
        Me.NcListBox2.Name = "NcListBox2"
        '
        'NcLabel199
        '
        Me.NcLabel199.Location = New System.Drawing.Point(8, 270)
        Me.NcLabel199.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel199.TabIndex = 8
        Me.NcLabel199.Name = "NcLabel199"
        '
        'SplitButton119
        '
        Me.SplitButton119.Location = New System.Drawing.Point(196, 270)
        Me.SplitButton119.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton119.TabIndex = 9
        Me.SplitButton119.Name = "SplitButton119"
        '
        'SpinBoxNc45
        '
        Me.SpinBoxNc45.Location = New System.Drawing.Point(8, 302)
        Me.SpinBoxNc45.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc45.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc45.TabIndex = 10
        Me.SpinBoxNc45.Name = "SpinBoxNc45"
        '
        'SpinBoxNc46
        '
        Me.SpinBoxNc46.Location = New System.Drawing.Point(196, 302)
        Me.SpinBoxNc46.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc46.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc46.TabIndex = 11
        Me.SpinBoxNc46.Name = "SpinBoxNc46"
        '
        'SpinBoxNc47
        '
        Me.SpinBoxNc47.Location = New System.Drawing.Point(8, 330)
        Me.SpinBoxNc47.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc47.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc47.TabIndex = 12
        Me.SpinBoxNc47.Name = "SpinBoxNc47"
        '
        'SpinBoxNc48
        '
        Me.SpinBoxNc48.Location = New System.Drawing.Point(196, 330)
        Me.SpinBoxNc48.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc48.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc48.TabIndex = 13
        Me.SpinBoxNc48.Name = "SpinBoxNc48"
        '
        'NcCheckBox107
        '
        Me.NcCheckBox107.Location = New System.Drawing.Point(8, 358)
        Me.NcCheckBox107.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox107.TabIndex = 14
        Me.NcCheckBox107.Name = "NcCheckBox107"
        '
        'PlotTimer
        '
        '
        'NcPanel164
        '
        Me.NcPanel164.Controls.Add(Me.HeadingUnderline43)
        Me.NcPanel164.Location = New System.Drawing.Point(8, 386)
        Me.NcPanel164.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel164.TabIndex = 15
        Me.NcPanel164.Name = "NcPanel164"
        '
        'HeadingUnderline43
        '
        Me.HeadingUnderline43.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline43.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline43.TabIndex = 0
        Me.HeadingUnderline43.Name = "HeadingUnderline43"
        '
        'NcPanel165
        '
        Me.NcPanel165.Controls.Add(Me.NcLabel200)
        Me.NcPanel165.Controls.Add(Me.NcLabel201)
        Me.NcPanel165.Controls.Add(Me.NcLabel202)
        Me.NcPanel165.Controls.Add(Me.NcLabel203)
        Me.NcPanel165.Controls.Add(Me.NcLabel204)
        Me.NcPanel165.Location = New System.Drawing.Point(8, 432)
        Me.NcPanel165.Size = New System.Drawing.Size(376, 92)
        Me.NcPanel165.TabIndex = 16
        Me.NcPanel165.Name = "NcPanel165"
        '
        'NcLabel200
        '
        Me.NcLabel200.Location = New System.Drawing.Point(8, 6)
        Me.NcLabel200.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel200.TabIndex = 0
        Me.NcLabel200.Name = "NcLabel200"
        '
        'NcLabel201
        '
        Me.NcLabel201.Location = New System.Drawing.Point(196, 6)
        Me.NcLabel201.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel201.TabIndex = 1
        Me.NcLabel201.Name = "NcLabel201"
        '
        'NcLabel202
        '
        Me.NcLabel202.Location = New System.Drawing.Point(8, 32)
        Me.NcLabel202.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel202.TabIndex = 2
        Me.NcLabel202.Name = "NcLabel202"
        '
        'NcLabel203
        '
        Me.NcLabel203.Location = New System.Drawing.Point(196, 32)
        Me.NcLabel203.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel203.TabIndex = 3
        Me.NcLabel203.Name = "NcLabel203"
        '
        'NcLabel204
        '
        Me.NcLabel204.Location = New System.Drawing.Point(8, 58)
        Me.NcLabel204.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel204.TabIndex = 4
        Me.NcLabel204.Name = "NcLabel204"
        '
        'NcPanel166
        '
        Me.NcPanel166.Controls.Add(Me.NcLabel205)
        Me.NcPanel166.Controls.Add(Me.NcLabel206)
        Me.NcPanel166.Controls.Add(Me.NcLabel207)
        Me.NcPanel166.Controls.Add(Me.NcLabel208)
        Me.NcPanel166.Controls.Add(Me.NcLabel209)
        Me.NcPanel166.Controls.Add(Me.NcLabel210)
        Me.NcPanel166.Controls.Add(Me.NcLabel211)
        Me.NcPanel166.Controls.Add(Me.NcLabel212)
        Me.NcPanel166.Controls.Add(Me.NcLabel213)
        Me.NcPanel166.Location = New System.Drawing.Point(8, 530)
        Me.NcPanel166.Size = New System.Drawing.Size(376, 144)
        Me.NcPanel166.TabIndex = 17
        Me.NcPanel166.Name = "NcPanel166"
        '
        'NcLabel205
        '
        Me.NcLabel205.Location = New System.Drawing.Point(8, 6)
        Me.NcLabel205.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel205.TabIndex = 0
        Me.NcLabel205.Name = "NcLabel205"
        '
        'NcLabel206
        '
        Me.NcLabel206.Location = New System.Drawing.Point(196, 6)
        Me.NcLabel206.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel206.TabIndex = 1
        Me.NcLabel206.Name = "NcLabel206"
        '
        'NcLabel207
        '
        Me.NcLabel207.Location = New System.Drawing.Point(8, 32)
        Me.NcLabel207.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel207.TabIndex = 2
        Me.NcLabel207.Name = "NcLabel207"
        '
        'NcLabel208
        '
        Me.NcLabel208.Location = New System.Drawing.Point(196, 32)
        Me.NcLabel208.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel208.TabIndex = 3
        Me.NcLabel208.Name = "NcLabel208"
        '
        'NcLabel209
        '
        Me.NcLabel209.Location = New System.Drawing.Point(8, 58)
        Me.NcLabel209.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel209.TabIndex = 4
        Me.NcLabel209.Name = "NcLabel209"
        '
        'NcLabel210
        '
        Me.NcLabel210.Location = New System.Drawing.Point(196, 58)
        Me.NcLabel210.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel210.TabIndex = 5
        Me.NcLabel210.Name = "NcLabel210"
        '
        'NcLabel211
        '
        Me.NcLabel211.Location = New System.Drawing.Point(8, 84)
        Me.NcLabel211.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel211.TabIndex = 6
        Me.NcLabel211.Name = "NcLabel211"
        '
        'NcLabel212
        '
        Me.NcLabel212.Location = New System.Drawing.Point(196, 84)
        Me.NcLabel212.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel212.TabIndex = 7
        Me.NcLabel212.Name = "NcLabel212"
        '
        'NcLabel213
        '
        Me.NcLabel213.Location = New System.Drawing.Point(8, 110)
        Me.NcLabel213.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel213.TabIndex = 8
        Me.NcLabel213.Name = "NcLabel213"
        '
        'NcTabControl3
        '
        Me.NcTabControl3.Controls.Add(Me.TabPage28)
        Me.NcTabControl3.Controls.Add(Me.TabPage29)
        Me.NcTabControl3.Controls.Add(Me.TabPage30)
        Me.NcTabControl3.Location = New System.Drawing.Point(8, 588)
        Me.NcTabControl3.Size = New System.Drawing.Size(364, 220)
        Me.NcTabControl3.TabIndex = 38
        Me.NcTabControl3.Name = "NcTabControl3"
        '
        'TabPage28
        '
        Me.TabPage28.Controls.Add(Me.NcPanel174)
        Me.TabPage28.Controls.Add(Me.NcPanel175)
        Me.TabPage28.Controls.Add(Me.NcPanel176)
        Me.TabPage28.Controls.Add(Me.NcPanel177)
        Me.TabPage28.Controls.Add(Me.NcPanel178)
        Me.TabPage28.Controls.Add(Me.NcComboBox49)
        Me.TabPage28.Controls.Add(Me.NcComboBox50)
        Me.TabPage28.Controls.Add(Me.NcComboBox51)
        Me.TabPage28.Controls.Add(Me.NcComboBox52)
        Me.TabPage28.Controls.Add(Me.NcComboBox53)
        Me.TabPage28.Controls.Add(Me.NcComboBox54)
        Me.TabPage28.Controls.Add(Me.NcComboBox55)
        Me.TabPage28.Controls.Add(Me.NcComboBox56)
        Me.TabPage28.AutoScroll = True
        Me.TabPage28.BackColor = System.Drawing.Color.White
        Me.TabPage28.UseVisualStyleBackColor = False
        Me.TabPage28.Name = "TabPage28"
        '
        'NcPanel167
        '
        Me.NcPanel167.Controls.Add(Me.HeadingUnderline44)
        Me.NcPanel167.Controls.Add(Me.NcLabel214)
        Me.NcPanel167.Controls.Add(Me.NcLabel215)
        Me.NcPanel167.Controls.Add(Me.NcLabel216)
        Me.NcPanel167.Location = New System.Drawing.Point(8, 680)
        Me.NcPanel167.Size = New System.Drawing.Size(376, 80)
        Me.NcPanel167.TabIndex = 18
        Me.NcPanel167.Name = "NcPanel167"
        '
        'HeadingUnderline44
        '
        Me.HeadingUnderline44.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline44.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline44.TabIndex = 0
        Me.HeadingUnderline44.Name = "HeadingUnderline44"
        '
        'TabPage29
        '
        Me.TabPage29.Controls.Add(Me.NcComboBox57)
        Me.TabPage29.Controls.Add(Me.NcComboBox58)
        Me.TabPage29.Controls.Add(Me.NcComboBox59)
        Me.TabPage29.Controls.Add(Me.NcComboBox60)
        Me.TabPage29.Controls.Add(Me.NcComboBox61)
        Me.TabPage29.Controls.Add(Me.NcComboBox62)
        Me.TabPage29.Controls.Add(Me.NcButton141)
        Me.TabPage29.Controls.Add(Me.NcLabel239)
        Me.TabPage29.Controls.Add(Me.NcLabel240)
        Me.TabPage29.Controls.Add(Me.NcLabel241)
        Me.TabPage29.Controls.Add(Me.NcLabel242)
        Me.TabPage29.Controls.Add(Me.NcLabel243)
        Me.TabPage29.Controls.Add(Me.HeadingUnderline53)
        Me.TabPage29.Controls.Add(Me.NcCheckBox108)
        Me.TabPage29.Controls.Add(Me.NcCheckBox109)
        Me.TabPage29.Controls.Add(Me.NcLabel244)
        Me.TabPage29.Controls.Add(Me.SpinBoxNc49)
        Me.TabPage29.Controls.Add(Me.NcLabel245)
        Me.TabPage29.Controls.Add(Me.NcComboBox63)
        Me.TabPage29.Controls.Add(Me.NcLabel246)
        Me.TabPage29.Controls.Add(Me.NcComboBox64)
        Me.TabPage29.Controls.Add(Me.NcLabel247)
        Me.TabPage29.Controls.Add(Me.NcComboBox65)
        Me.TabPage29.Controls.Add(Me.NcLabel248)
        Me.TabPage29.Controls.Add(Me.NcComboBox66)
        Me.TabPage29.Controls.Add(Me.NcPanel179)
        Me.TabPage29.Controls.Add(Me.NcPanel180)
        Me.TabPage29.Controls.Add(Me.NcPanel181)
        Me.TabPage29.Controls.Add(Me.NcPanel182)
        Me.TabPage29.Controls.Add(Me.NcPanel183)
        Me.TabPage29.AutoScroll = True
        Me.TabPage29.BackColor = System.Drawing.Color.White
        Me.TabPage29.UseVisualStyleBackColor = False
        Me.TabPage29.Name = "TabPage29"
        '
        'NcLabel214
        '
        Me.NcLabel214.Location = New System.Drawing.Point(8, 20)
        Me.NcLabel214.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel214.TabIndex = 1
        Me.NcLabel214.Name = "NcLabel214"
        '
        'NcLabel215
        '
        Me.NcLabel215.Location = New System.Drawing.Point(196, 20)
        Me.NcLabel215.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel215.TabIndex = 2
        Me.NcLabel215.Name = "NcLabel215"
        '
        'NcLabel216
        '
        Me.NcLabel216.Location = New System.Drawing.Point(8, 46)
        Me.NcLabel216.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel216.TabIndex = 3
        Me.NcLabel216.Name = "NcLabel216"
        '
        'NcLabel217
        '
        Me.NcLabel217.Location = New System.Drawing.Point(8, 8)
        Me.NcLabel217.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel217.TabIndex = 0
        Me.NcLabel217.Name = "NcLabel217"
        '
        'NcLabel218
        '
        Me.NcLabel218.Location = New System.Drawing.Point(196, 8)
        Me.NcLabel218.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel218.TabIndex = 1
        Me.NcLabel218.Name = "NcLabel218"
        '
        'TabPage30
        '
        Me.TabPage30.Controls.Add(Me.NcCheckBox112)
        Me.TabPage30.Controls.Add(Me.NcPanel184)
        Me.TabPage30.Controls.Add(Me.SplitContainer3)
        Me.TabPage30.Controls.Add(Me.BlueBorderPanel4)
        Me.TabPage30.Controls.Add(Me.CurvedPanel1)
        Me.TabPage30.Controls.Add(Me.NcPanel187)
        Me.TabPage30.Controls.Add(Me.NcPanel188)
        Me.TabPage30.Controls.Add(Me.NcPanel189)
        Me.TabPage30.Controls.Add(Me.NcPanel190)
        Me.TabPage30.Controls.Add(Me.FormBackPanel2)
        Me.TabPage30.Controls.Add(Me.MainSplitContainer)
        Me.TabPage30.Controls.Add(Me.ChartSplitContainer)
        Me.TabPage30.Controls.Add(Me.ChartBorderPanel)
        Me.TabPage30.Controls.Add(Me.PlotPanel)
        Me.TabPage30.AutoScroll = True
        Me.TabPage30.BackColor = System.Drawing.Color.White
        Me.TabPage30.UseVisualStyleBackColor = False
        Me.TabPage30.Name = "TabPage30"
        '
        'NcLabel219
        '
        Me.NcLabel219.Location = New System.Drawing.Point(8, 34)
        Me.NcLabel219.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel219.TabIndex = 2
        Me.NcLabel219.Name = "NcLabel219"
        '
        'NcButton124
        '
        Me.NcButton124.Location = New System.Drawing.Point(196, 34)
        Me.NcButton124.Size = New System.Drawing.Size(90, 26)
        Me.NcButton124.TabIndex = 3
        Me.NcButton124.Name = "NcButton124"
        '
        'NcButton125
        '
        Me.NcButton125.Location = New System.Drawing.Point(8, 66)
        Me.NcButton125.Size = New System.Drawing.Size(90, 26)
        Me.NcButton125.TabIndex = 4
        Me.NcButton125.Name = "NcButton125"
        '
        'NcLabel220
        '
        Me.NcLabel220.Location = New System.Drawing.Point(196, 66)
        Me.NcLabel220.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel220.TabIndex = 5
        Me.NcLabel220.Name = "NcLabel220"
        '
        'NcButton126
        '
        Me.NcButton126.Location = New System.Drawing.Point(8, 98)
        Me.NcButton126.Size = New System.Drawing.Size(90, 26)
        Me.NcButton126.TabIndex = 6
        Me.NcButton126.Name = "NcButton126"
        '
        'NcButton127
        '
        Me.NcButton127.Location = New System.Drawing.Point(196, 98)
        Me.NcButton127.Size = New System.Drawing.Size(90, 26)
        Me.NcButton127.TabIndex = 7
        Me.NcButton127.Name = "NcButton127"
        '
        'NcPanel168
        '
        Me.NcPanel168.Controls.Add(Me.HeadingUnderline45)
        Me.NcPanel168.Controls.Add(Me.NcLabel221)
        Me.NcPanel168.Controls.Add(Me.NcLabel222)
        Me.NcPanel168.Controls.Add(Me.NcLabel223)
        Me.NcPanel168.Location = New System.Drawing.Point(8, 130)
        Me.NcPanel168.Size = New System.Drawing.Size(376, 80)
        Me.NcPanel168.TabIndex = 8
        Me.NcPanel168.Name = "NcPanel168"
        '
        'HeadingUnderline45
        '
        Me.HeadingUnderline45.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline45.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline45.TabIndex = 0
        Me.HeadingUnderline45.Name = "HeadingUnderline45"
        '
        'NcLabel221
        '
        Me.NcLabel221.Location = New System.Drawing.Point(8, 20)
        Me.NcLabel221.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel221.TabIndex = 1
        Me.NcLabel221.Name = "NcLabel221"
        '
        'NcLabel222
        '
        Me.NcLabel222.Location = New System.Drawing.Point(196, 20)
        Me.NcLabel222.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel222.TabIndex = 2
        Me.NcLabel222.Name = "NcLabel222"
        '
        'NcLabel223
        '
        Me.NcLabel223.Location = New System.Drawing.Point(8, 46)
        Me.NcLabel223.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel223.TabIndex = 3
        Me.NcLabel223.Name = "NcLabel223"
        '
        'NcPanel169
        '
        Me.NcPanel169.Controls.Add(Me.HeadingUnderline46)
        Me.NcPanel169.Controls.Add(Me.NcLabel224)
        Me.NcPanel169.Controls.Add(Me.NcLabel225)
        Me.NcPanel169.Controls.Add(Me.NcButton128)
        Me.NcPanel169.Controls.Add(Me.NcComboBox41)
        Me.NcPanel169.Location = New System.Drawing.Point(8, 216)
        Me.NcPanel169.Size = New System.Drawing.Size(376, 86)
        Me.NcPanel169.TabIndex = 9
        Me.NcPanel169.Name = "NcPanel169"
        '
        'HeadingUnderline46
        '
        Me.HeadingUnderline46.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline46.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline46.TabIndex = 0
        Me.HeadingUnderline46.Name = "HeadingUnderline46"
        '
        'NcLabel224
        '
        Me.NcLabel224.Location = New System.Drawing.Point(8, 20)
        Me.NcLabel224.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel224.TabIndex = 1
        Me.NcLabel224.Name = "NcLabel224"
        '
        'NcLabel225
        '
        Me.NcLabel225.Location = New System.Drawing.Point(196, 20)
        Me.NcLabel225.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel225.TabIndex = 2
        Me.NcLabel225.Name = "NcLabel225"
        '
        'NcButton128
        '
        Me.NcButton128.Location = New System.Drawing.Point(8, 46)
        Me.NcButton128.Size = New System.Drawing.Size(90, 26)
        Me.NcButton128.TabIndex = 3
        Me.NcButton128.Name = "NcButton128"
        '
        'NcComboBox41
        '
        Me.NcComboBox41.Location = New System.Drawing.Point(196, 46)
        Me.NcComboBox41.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox41.TabIndex = 4
        Me.NcComboBox41.Name = "NcComboBox41"
        '
        'NcPanel170
        '
        Me.NcPanel170.Controls.Add(Me.NcLabel226)
        Me.NcPanel170.Controls.Add(Me.NcComboBox42)
        Me.NcPanel170.Controls.Add(Me.NcComboBox43)
        Me.NcPanel170.Controls.Add(Me.NcLabel227)
        Me.NcPanel170.Controls.Add(Me.NcLabel228)
        Me.NcPanel170.Location = New System.Drawing.Point(8, 308)
        Me.NcPanel170.Size = New System.Drawing.Size(376, 96)
        Me.NcPanel170.TabIndex = 10
        Me.NcPanel170.Name = "NcPanel170"
        '
        'NcLabel226
        '
        Me.NcLabel226.Location = New System.Drawing.Point(8, 6)
        Me.NcLabel226.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel226.TabIndex = 0
        Me.NcLabel226.Name = "NcLabel226"
        '
        'NcComboBox42
        '
        Me.NcComboBox42.Location = New System.Drawing.Point(196, 6)
        Me.NcComboBox42.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox42.TabIndex = 1
        Me.NcComboBox42.Name = "NcComboBox42"
        '
        'NcComboBox43
        '
        Me.NcComboBox43.Location = New System.Drawing.Point(8, 34)
        Me.NcComboBox43.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox43.TabIndex = 2
        Me.NcComboBox43.Name = "NcComboBox43"
        '
        'NcLabel227
        '
        Me.NcLabel227.Location = New System.Drawing.Point(196, 34)
        Me.NcLabel227.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel227.TabIndex = 3
        Me.NcLabel227.Name = "NcLabel227"
        '
        'NcLabel228
        '
        Me.NcLabel228.Location = New System.Drawing.Point(8, 62)
        Me.NcLabel228.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel228.TabIndex = 4
        Me.NcLabel228.Name = "NcLabel228"
        '
        'NcPanel171
        '
        Me.NcPanel171.Controls.Add(Me.HeadingUnderline47)
        Me.NcPanel171.Location = New System.Drawing.Point(8, 410)
        Me.NcPanel171.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel171.TabIndex = 11
        Me.NcPanel171.Name = "NcPanel171"
        '
        'HeadingUnderline47
        '
        Me.HeadingUnderline47.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline47.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline47.TabIndex = 0
        Me.HeadingUnderline47.Name = "HeadingUnderline47"
        '
        'NcPanel172
        '
        Me.NcPanel172.Controls.Add(Me.HeadingUnderline48)
        Me.NcPanel172.Controls.Add(Me.NcLabel229)
        Me.NcPanel172.Controls.Add(Me.NcComboBox44)
        Me.NcPanel172.Controls.Add(Me.NcLabel230)
        Me.NcPanel172.Controls.Add(Me.NcComboBox45)
        Me.NcPanel172.Controls.Add(Me.NcComboBox46)
        Me.NcPanel172.Controls.Add(Me.NcLabel231)
        Me.NcPanel172.Controls.Add(Me.NcLabel232)
        Me.NcPanel172.Controls.Add(Me.NcLabel233)
        Me.NcPanel172.Controls.Add(Me.NcLabel234)
        Me.NcPanel172.Location = New System.Drawing.Point(8, 456)
        Me.NcPanel172.Size = New System.Drawing.Size(376, 164)
        Me.NcPanel172.TabIndex = 12
        Me.NcPanel172.Name = "NcPanel172"
        '
        'HeadingUnderline48
        '
        Me.HeadingUnderline48.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline48.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline48.TabIndex = 0
        Me.HeadingUnderline48.Name = "HeadingUnderline48"
        '
        'NcLabel229
        '
        Me.NcLabel229.Location = New System.Drawing.Point(8, 20)
        Me.NcLabel229.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel229.TabIndex = 1
        Me.NcLabel229.Name = "NcLabel229"
        '
        'NcComboBox44
        '
        Me.NcComboBox44.Location = New System.Drawing.Point(196, 20)
        Me.NcComboBox44.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox44.TabIndex = 2
        Me.NcComboBox44.Name = "NcComboBox44"
        '
        'NcLabel230
        '
        Me.NcLabel230.Location = New System.Drawing.Point(8, 48)
        Me.NcLabel230.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel230.TabIndex = 3
        Me.NcLabel230.Name = "NcLabel230"
        '
        'NcComboBox45
        '
        Me.NcComboBox45.Location = New System.Drawing.Point(196, 48)
        Me.NcComboBox45.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox45.TabIndex = 4
        Me.NcComboBox45.Name = "NcComboBox45"
        '
        'NcComboBox46
        '
        Me.NcComboBox46.Location = New System.Drawing.Point(8, 76)
        Me.NcComboBox46.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox46.TabIndex = 5
        Me.NcComboBox46.Name = "NcComboBox46"
        '
        'NcLabel231
        '
        Me.NcLabel231.Location = New System.Drawing.Point(196, 76)
        Me.NcLabel231.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel231.TabIndex = 6
        Me.NcLabel231.Name = "NcLabel231"
        '
        'NcLabel232
        '
        Me.NcLabel232.Location = New System.Drawing.Point(8, 104)
        Me.NcLabel232.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel232.TabIndex = 7
        Me.NcLabel232.Name = "NcLabel232"
        '
        'NcLabel233
        '
        Me.NcLabel233.Location = New System.Drawing.Point(196, 104)
        Me.NcLabel233.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel233.TabIndex = 8
        Me.NcLabel233.Name = "NcLabel233"
        '
        'NcLabel234
        '
        Me.NcLabel234.Location = New System.Drawing.Point(8, 130)
        Me.NcLabel234.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel234.TabIndex = 9
        Me.NcLabel234.Name = "NcLabel234"
        '
        'NcPanel174
        '
        Me.NcPanel174.Controls.Add(Me.NcButton129)
        Me.NcPanel174.Controls.Add(Me.HeadingUnderline49)
        Me.NcPanel174.Controls.Add(Me.NcLabel235)
        Me.NcPanel174.Controls.Add(Me.HeadingLine2)
        Me.NcPanel174.Location = New System.Drawing.Point(8, 8)
        Me.NcPanel174.Size = New System.Drawing.Size(376, 100)
        Me.NcPanel174.TabIndex = 0
        Me.NcPanel174.Name = "NcPanel174"
        '
        'NcButton129
        '
        Me.NcButton129.Location = New System.Drawing.Point(8, 6)
        Me.NcButton129.Size = New System.Drawing.Size(90, 26)
        Me.NcButton129.TabIndex = 0
        Me.NcButton129.Name = "NcButton129"
        '
        'HeadingUnderline49
        '
        Me.HeadingUnderline49.Location = New System.Drawing.Point(8, 38)
        Me.HeadingUnderline49.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline49.TabIndex = 1
        Me.HeadingUnderline49.Name = "HeadingUnderline49"
        '
        'NcLabel235
        '
        Me.NcLabel235.Location = New System.Drawing.Point(8, 52)
        Me.NcLabel235.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel235.TabIndex = 2
        Me.NcLabel235.Name = "NcLabel235"
        '
        'HeadingLine2
        '
        Me.HeadingLine2.Location = New System.Drawing.Point(8, 78)
        Me.HeadingLine2.Size = New System.Drawing.Size(364, 8)
        Me.HeadingLine2.TabIndex = 3
        Me.HeadingLine2.Name = "HeadingLine2"
        '
        'NcPanel175
        '
        Me.NcPanel175.Controls.Add(Me.HeadingUnderline50)
        Me.NcPanel175.Location = New System.Drawing.Point(8, 114)
        Me.NcPanel175.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel175.TabIndex = 1
        Me.NcPanel175.Name = "NcPanel175"
        '
        'HeadingUnderline50
        '
        Me.HeadingUnderline50.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline50.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline50.TabIndex = 0
        Me.HeadingUnderline50.Name = "HeadingUnderline50"
        '
        'NcPanel176
        '
        Me.NcPanel176.Controls.Add(Me.HeadingUnderline51)
        Me.NcPanel176.Location = New System.Drawing.Point(8, 160)
        Me.NcPanel176.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel176.TabIndex = 2
        Me.NcPanel176.Name = "NcPanel176"
        '
        'HeadingUnderline51
        '
        Me.HeadingUnderline51.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline51.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline51.TabIndex = 0
        Me.HeadingUnderline51.Name = "HeadingUnderline51"
        '
        'NcPanel177
        '
        Me.NcPanel177.Controls.Add(Me.NcButton130)
        Me.NcPanel177.Controls.Add(Me.NcButton131)
        Me.NcPanel177.Controls.Add(Me.NcLabel236)
        Me.NcPanel177.Controls.Add(Me.NcButton132)
        Me.NcPanel177.Controls.Add(Me.NcButton133)
        Me.NcPanel177.Controls.Add(Me.NcListBox3)
        Me.NcPanel177.Controls.Add(Me.NcButton134)
        Me.NcPanel177.Controls.Add(Me.NcButton135)
        Me.NcPanel177.Controls.Add(Me.NcButton136)
        Me.NcPanel177.Location = New System.Drawing.Point(8, 206)
        Me.NcPanel177.Size = New System.Drawing.Size(376, 260)
        Me.NcPanel177.TabIndex = 3
        Me.NcPanel177.Name = "NcPanel177"
        '
        'NcButton130
        '
        Me.NcButton130.Location = New System.Drawing.Point(8, 6)
        Me.NcButton130.Size = New System.Drawing.Size(90, 26)
        Me.NcButton130.TabIndex = 0
        Me.NcButton130.Name = "NcButton130"
        '
        'NcButton131
        '
        Me.NcButton131.Location = New System.Drawing.Point(196, 6)
        Me.NcButton131.Size = New System.Drawing.Size(90, 26)
        Me.NcButton131.TabIndex = 1
        Me.NcButton131.Name = "NcButton131"
        '
        'NcLabel236
        '
        Me.NcLabel236.Location = New System.Drawing.Point(8, 38)
        Me.NcLabel236.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel236.TabIndex = 2
        Me.NcLabel236.Name = "NcLabel236"
        '
        'NcButton132
        '
        Me.NcButton132.Location = New System.Drawing.Point(196, 38)
        Me.NcButton132.Size = New System.Drawing.Size(90, 26)
        Me.NcButton132.TabIndex = 3
        Me.NcButton132.Name = "NcButton132"
        '
        'NcButton133
        '
        Me.NcButton133.Location = New System.Drawing.Point(8, 70)
        Me.NcButton133.Size = New System.Drawing.Size(90, 26)
        Me.NcButton133.TabIndex = 4
        Me.NcButton133.Name = "NcButton133"
        '
        'NcListBox3
        '
        Me.NcListBox3.Location = New System.Drawing.Point(8, 102)
        Me.NcListBox3.Size = New System.Drawing.Size(364, 80)
        Me.NcListBox3.TabIndex = 5
        Me.NcListBox3.Name = "NcListBox3"
        '
        'NcButton134
        '
        Me.NcButton134.Location = New System.Drawing.Point(8, 188)
        Me.NcButton134.Size = New System.Drawing.Size(90, 26)
        Me.NcButton134.TabIndex = 6
        Me.NcButton134.Name = "NcButton134"
        '
        'NcButton135
        '
        Me.NcButton135.Location = New System.Drawing.Point(196, 188)
        Me.NcButton135.Size = New System.Drawing.Size(90, 26)
        Me.NcButton135.TabIndex = 7
        Me.NcButton135.Name = "NcButton135"
        '
        'NcButton136
        '
        Me.NcButton136.Location = New System.Drawing.Point(8, 220)
        Me.NcButton136.Size = New System.Drawing.Size(90, 26)
        Me.NcButton136.TabIndex = 8
        Me.NcButton136.Name = "NcButton136"
        '
        'NcPanel178
        '
        Me.NcPanel178.Controls.Add(Me.NcButton137)
        Me.NcPanel178.Controls.Add(Me.NcButton138)
        Me.NcPanel178.Controls.Add(Me.NcListBox4)
        Me.NcPanel178.Controls.Add(Me.NcLabel237)
        Me.NcPanel178.Controls.Add(Me.HeadingLine3)
        Me.NcPanel178.Controls.Add(Me.NcButton139)
        Me.NcPanel178.Controls.Add(Me.NcButton140)
        Me.NcPanel178.Controls.Add(Me.NcLabel238)
        Me.NcPanel178.Controls.Add(Me.NcComboBox47)
        Me.NcPanel178.Controls.Add(Me.NcComboBox48)
        Me.NcPanel178.Location = New System.Drawing.Point(8, 472)
        Me.NcPanel178.Size = New System.Drawing.Size(376, 260)
        Me.NcPanel178.TabIndex = 4
        Me.NcPanel178.Name = "NcPanel178"
        '
        'NcButton137
        '
        Me.NcButton137.Location = New System.Drawing.Point(8, 6)
        Me.NcButton137.Size = New System.Drawing.Size(90, 26)
        Me.NcButton137.TabIndex = 0
        Me.NcButton137.Name = "NcButton137"
        '
        'NcButton138
        '
        Me.NcButton138.Location = New System.Drawing.Point(196, 6)
        Me.NcButton138.Size = New System.Drawing.Size(90, 26)
        Me.NcButton138.TabIndex = 1
        Me.NcButton138.Name = "NcButton138"
        '
        'NcListBox4
        '
        Me.NcListBox4.Location = New System.Drawing.Point(8, 38)
        Me.NcListBox4.Size = New System.Drawing.Size(364, 80)
        Me.NcListBox4.TabIndex = 2
        Me.NcListBox4.Name = "NcListBox4"
        '
        'NcLabel237
        '
        Me.NcLabel237.Location = New System.Drawing.Point(8, 124)
        Me.NcLabel237.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel237.TabIndex = 3
        Me.NcLabel237.Name = "NcLabel237"
        '
        'HeadingLine3
        '
        Me.HeadingLine3.Location = New System.Drawing.Point(8, 150)
        Me.HeadingLine3.Size = New System.Drawing.Size(364, 8)
        Me.HeadingLine3.TabIndex = 4
        Me.HeadingLine3.Name = "HeadingLine3"
        '
        'NcButton139
        '
        Me.NcButton139.Location = New System.Drawing.Point(8, 164)
        Me.NcButton139.Size = New System.Drawing.Size(90, 26)
        Me.NcButton139.TabIndex = 5
        Me.NcButton139.Name = "NcButton139"
        '
        'NcButton140
        '
        Me.NcButton140.Location = New System.Drawing.Point(196, 164)
        Me.NcButton140.Size = New System.Drawing.Size(90, 26)
        Me.NcButton140.TabIndex = 6
        Me.NcButton140.Name = "NcButton140"
        '
        'NcLabel238
        '
        Me.NcLabel238.Location = New System.Drawing.Point(8, 196)
        Me.NcLabel238.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel238.TabIndex = 7
        Me.NcLabel238.Name = "NcLabel238"
        '
        'NcComboBox47
        '
        Me.NcComboBox47.Location = New System.Drawing.Point(196, 196)
        Me.NcComboBox47.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox47.TabIndex = 8
        Me.NcComboBox47.Name = "NcComboBox47"
        '
        'NcComboBox48
        '
        Me.NcComboBox48.Location = New System.Drawing.Point(8, 224)
        Me.NcComboBox48.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox48.TabIndex = 9
        Me.NcComboBox48.Name = "NcComboBox48"
        '
        'NcComboBox49
        '
        Me.NcComboBox49.Location = New System.Drawing.Point(8, 738)
        Me.NcComboBox49.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox49.TabIndex = 5
        Me.NcComboBox49.Name = "NcComboBox49"
        '
        'NcComboBox50
        '
        Me.NcComboBox50.Location = New System.Drawing.Point(196, 738)
        Me.NcComboBox50.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox50.TabIndex = 6
        Me.NcComboBox50.Name = "NcComboBox50"
        '
        'NcComboBox51
        '
        Me.NcComboBox51.Location = New System.Drawing.Point(8, 766)
        Me.NcComboBox51.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox51.TabIndex = 7
        Me.NcComboBox51.Name = "NcComboBox51"
        '
        'NcComboBox52
        '
        Me.NcComboBox52.Location = New System.Drawing.Point(196, 766)
        Me.NcComboBox52.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox52.TabIndex = 8
        Me.NcComboBox52.Name = "NcComboBox52"
        '
        'NcComboBox53
        '
        Me.NcComboBox53.Location = New System.Drawing.Point(8, 794)
        Me.NcComboBox53.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox53.TabIndex = 9
        Me.NcComboBox53.Name = "NcComboBox53"
        '
        'NcComboBox54
        '
        Me.NcComboBox54.Location = New System.Drawing.Point(196, 794)
        Me.NcComboBox54.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox54.TabIndex = 10
        Me.NcComboBox54.Name = "NcComboBox54"
        '
        'NcComboBox55
        '
        Me.NcComboBox55.Location = New System.Drawing.Point(8, 822)
        Me.NcComboBox55.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox55.TabIndex = 11
        Me.NcComboBox55.Name = "NcComboBox55"
        '
        'NcComboBox56
        '
        Me.NcComboBox56.Location = New System.Drawing.Point(196, 822)
        Me.NcComboBox56.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox56.TabIndex = 12
        Me.NcComboBox56.Name = "NcComboBox56"
        '
        'NcComboBox57
        '
        Me.NcComboBox57.Location = New System.Drawing.Point(8, 8)
        Me.NcComboBox57.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox57.TabIndex = 0
        Me.NcComboBox57.Name = "NcComboBox57"
        '
        'NcComboBox58
        '
        Me.NcComboBox58.Location = New System.Drawing.Point(196, 8)
        Me.NcComboBox58.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox58.TabIndex = 1
        Me.NcComboBox58.Name = "NcComboBox58"
        '
        'NcComboBox59
        '
        Me.NcComboBox59.Location = New System.Drawing.Point(8, 36)
        Me.NcComboBox59.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox59.TabIndex = 2
        Me.NcComboBox59.Name = "NcComboBox59"
        '
        'NcComboBox60
        '
        Me.NcComboBox60.Location = New System.Drawing.Point(196, 36)
        Me.NcComboBox60.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox60.TabIndex = 3
        Me.NcComboBox60.Name = "NcComboBox60"
        '
        'NcComboBox61
        '
        Me.NcComboBox61.Location = New System.Drawing.Point(8, 64)
        Me.NcComboBox61.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox61.TabIndex = 4
        Me.NcComboBox61.Name = "NcComboBox61"
        '
        'NcComboBox62
        '
        Me.NcComboBox62.Location = New System.Drawing.Point(196, 64)
        Me.NcComboBox62.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox62.TabIndex = 5
        Me.NcComboBox62.Name = "NcComboBox62"
        '
        'NcButton141
        '
        Me.NcButton141.Location = New System.Drawing.Point(8, 92)
        Me.NcButton141.Size = New System.Drawing.Size(90, 26)
        Me.NcButton141.TabIndex = 6
        Me.NcButton141.Name = "NcButton141"
        '
        'NcLabel239
        '
        Me.NcLabel239.Location = New System.Drawing.Point(196, 92)
        Me.NcLabel239.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel239.TabIndex = 7
        Me.NcLabel239.Name = "NcLabel239"
        '
        'NcLabel240
        '
        Me.NcLabel240.Location = New System.Drawing.Point(8, 124)
        Me.NcLabel240.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel240.TabIndex = 8
        Me.NcLabel240.Name = "NcLabel240"
        '
        'NcLabel241
        '
        Me.NcLabel241.Location = New System.Drawing.Point(196, 124)
        Me.NcLabel241.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel241.TabIndex = 9
        Me.NcLabel241.Name = "NcLabel241"
        '
        'NcLabel242
        '
        Me.NcLabel242.Location = New System.Drawing.Point(8, 150)
        Me.NcLabel242.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel242.TabIndex = 10
        Me.NcLabel242.Name = "NcLabel242"
        '
        'NcLabel243
        '
        Me.NcLabel243.Location = New System.Drawing.Point(196, 150)
        Me.NcLabel243.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel243.TabIndex = 11
        Me.NcLabel243.Name = "NcLabel243"
        '
        'HeadingUnderline53
        '
        Me.HeadingUnderline53.Location = New System.Drawing.Point(8, 176)
        Me.HeadingUnderline53.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline53.TabIndex = 12
        Me.HeadingUnderline53.Name = "HeadingUnderline53"
        '
        'NcCheckBox108
        '
        Me.NcCheckBox108.Location = New System.Drawing.Point(8, 190)
        Me.NcCheckBox108.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox108.TabIndex = 13
        Me.NcCheckBox108.Name = "NcCheckBox108"
        '
        'NcCheckBox109
        '
        Me.NcCheckBox109.Location = New System.Drawing.Point(196, 190)
        Me.NcCheckBox109.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox109.TabIndex = 14
        Me.NcCheckBox109.Name = "NcCheckBox109"
        '
        'NcLabel244
        '
        Me.NcLabel244.Location = New System.Drawing.Point(8, 218)
        Me.NcLabel244.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel244.TabIndex = 15
        Me.NcLabel244.Name = "NcLabel244"
        '
        'SpinBoxNc49
        '
        Me.SpinBoxNc49.Location = New System.Drawing.Point(196, 218)
        Me.SpinBoxNc49.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc49.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc49.TabIndex = 16
        Me.SpinBoxNc49.Name = "SpinBoxNc49"
        '
        'NcLabel245
        '
        Me.NcLabel245.Location = New System.Drawing.Point(8, 246)
        Me.NcLabel245.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel245.TabIndex = 17
        Me.NcLabel245.Name = "NcLabel245"
        '
        'NcComboBox63
        '
        Me.NcComboBox63.Location = New System.Drawing.Point(196, 246)
        Me.NcComboBox63.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox63.TabIndex = 18
        Me.NcComboBox63.Name = "NcComboBox63"
        '
        'NcLabel246
        '
        Me.NcLabel246.Location = New System.Drawing.Point(8, 274)
        Me.NcLabel246.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel246.TabIndex = 19
        Me.NcLabel246.Name = "NcLabel246"
        '
        'NcComboBox64
        '
        Me.NcComboBox64.Location = New System.Drawing.Point(196, 274)
        Me.NcComboBox64.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox64.TabIndex = 20
        Me.NcComboBox64.Name = "NcComboBox64"
        '
        'NcLabel247
        '
        Me.NcLabel247.Location = New System.Drawing.Point(8, 302)
        Me.NcLabel247.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel247.TabIndex = 21
        Me.NcLabel247.Name = "NcLabel247"
        '
        'NcComboBox65
        '
        Me.NcComboBox65.Location = New System.Drawing.Point(196, 302)
        Me.NcComboBox65.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox65.TabIndex = 22
        Me.NcComboBox65.Name = "NcComboBox65"
        '
        'NcLabel248
        '
        Me.NcLabel248.Location = New System.Drawing.Point(8, 330)
        Me.NcLabel248.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel248.TabIndex = 23
        Me.NcLabel248.Name = "NcLabel248"
        '
        'NcComboBox66
        '
        Me.NcComboBox66.Location = New System.Drawing.Point(196, 330)
        Me.NcComboBox66.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox66.TabIndex = 24
        Me.NcComboBox66.Name = "NcComboBox66"
        '
        'NcPanel179
        '
        Me.NcPanel179.Controls.Add(Me.HeadingUnderline54)
        Me.NcPanel179.Controls.Add(Me.NcButton142)
        Me.NcPanel179.Location = New System.Drawing.Point(8, 358)
        Me.NcPanel179.Size = New System.Drawing.Size(376, 60)
        Me.NcPanel179.TabIndex = 25
        Me.NcPanel179.Name = "NcPanel179"
        '
        'HeadingUnderline54
        '
        Me.HeadingUnderline54.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline54.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline54.TabIndex = 0
        Me.HeadingUnderline54.Name = "HeadingUnderline54"
        '
        'NcButton142
        '
        Me.NcButton142.Location = New System.Drawing.Point(8, 20)
        Me.NcButton142.Size = New System.Drawing.Size(90, 26)
        Me.NcButton142.TabIndex = 1
        Me.NcButton142.Name = "NcButton142"
        '
        'NcPanel180
        '
        Me.NcPanel180.Controls.Add(Me.HeadingUnderline55)
        Me.NcPanel180.Controls.Add(Me.NcCheckBox110)
        Me.NcPanel180.Location = New System.Drawing.Point(8, 424)
        Me.NcPanel180.Size = New System.Drawing.Size(376, 56)
        Me.NcPanel180.TabIndex = 26
        Me.NcPanel180.Name = "NcPanel180"
        '
        'HeadingUnderline55
        '
        Me.HeadingUnderline55.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline55.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline55.TabIndex = 0
        Me.HeadingUnderline55.Name = "HeadingUnderline55"
        '
        'NcCheckBox110
        '
        Me.NcCheckBox110.Location = New System.Drawing.Point(8, 20)
        Me.NcCheckBox110.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox110.TabIndex = 1
        Me.NcCheckBox110.Name = "NcCheckBox110"
        '
        'NcPanel181
        '
        Me.NcPanel181.Controls.Add(Me.SplitButton120)
        Me.NcPanel181.Location = New System.Drawing.Point(8, 486)
        Me.NcPanel181.Size = New System.Drawing.Size(376, 46)
        Me.NcPanel181.TabIndex = 27
        Me.NcPanel181.Name = "NcPanel181"
        '
        'SplitButton120
        '
        Me.SplitButton120.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton120.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton120.TabIndex = 0
        Me.SplitButton120.Name = "SplitButton120"
        '
        'NcPanel182
        '
        Me.NcPanel182.Controls.Add(Me.HeadingUnderline56)
        Me.NcPanel182.Controls.Add(Me.NcCheckBox111)
        Me.NcPanel182.Location = New System.Drawing.Point(8, 538)
        Me.NcPanel182.Size = New System.Drawing.Size(376, 56)
        Me.NcPanel182.TabIndex = 28
        Me.NcPanel182.Name = "NcPanel182"
        '
        'HeadingUnderline56
        '
        Me.HeadingUnderline56.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline56.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline56.TabIndex = 0
        Me.HeadingUnderline56.Name = "HeadingUnderline56"
        '
        'NcCheckBox111
        '
        Me.NcCheckBox111.Location = New System.Drawing.Point(8, 20)
        Me.NcCheckBox111.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox111.TabIndex = 1
        Me.NcCheckBox111.Name = "NcCheckBox111"
        '
        'NcPanel183
        '
        Me.NcPanel183.Controls.Add(Me.NcLabel249)
        Me.NcPanel183.Location = New System.Drawing.Point(8, 600)
        Me.NcPanel183.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel183.TabIndex = 29
        Me.NcPanel183.Name = "NcPanel183"
        '
        'NcLabel249
        '
        Me.NcLabel249.Location = New System.Drawing.Point(8, 6)
        Me.NcLabel249.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel249.TabIndex = 0
        Me.NcLabel249.Name = "NcLabel249"
        '
        'NcCheckBox112
        '
        Me.NcCheckBox112.Location = New System.Drawing.Point(8, 8)
        Me.NcCheckBox112.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox112.TabIndex = 0
        Me.NcCheckBox112.Name = "NcCheckBox112"
        '
        'NcPanel184
        '
        Me.NcPanel184.Location = New System.Drawing.Point(8, 36)
        Me.NcPanel184.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel184.TabIndex = 1
        Me.NcPanel184.Name = "NcPanel184"
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Panel1.AutoScroll = True
        Me.SplitContainer3.Panel2.AutoScroll = True
        Me.SplitContainer3.Location = New System.Drawing.Point(8, 82)
        Me.SplitContainer3.Size = New System.Drawing.Size(364, 150)
        Me.SplitContainer3.SplitterWidth = 5
        Me.SplitContainer3.TabIndex = 2
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'BlueBorderPanel4
        '
        Me.BlueBorderPanel4.Controls.Add(Me.NcPanel185)
        Me.BlueBorderPanel4.Location = New System.Drawing.Point(8, 238)
        Me.BlueBorderPanel4.Size = New System.Drawing.Size(376, 46)
        Me.BlueBorderPanel4.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorderPanel4.TabIndex = 3
        Me.BlueBorderPanel4.Name = "BlueBorderPanel4"
        '
        'NcPanel185
        '
        Me.NcPanel185.Controls.Add(Me.NcPanel186)
        Me.NcPanel185.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel185.TabIndex = 0
        Me.NcPanel185.Name = "NcPanel185"
        '
        'PictureBoxNc1
        '
        Me.PictureBoxNc1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBoxNc1.BackColor = System.Drawing.Color.White
        Me.PictureBoxNc1.Name = "PictureBoxNc1"
        '
        'NcPanel186
        '
        Me.NcPanel186.Controls.Add(Me.NcCheckBox113)
        Me.NcPanel186.Controls.Add(Me.OrangeButton17)
        Me.NcPanel186.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel186.TabIndex = 0
        Me.NcPanel186.Name = "NcPanel186"
        '
        'NcCheckBox113
        '
        Me.NcCheckBox113.Location = New System.Drawing.Point(8, 6)
        Me.NcCheckBox113.Size = New System.Drawing.Size(180, 22)
        Me.NcCheckBox113.TabIndex = 0
        Me.NcCheckBox113.Name = "NcCheckBox113"
        '
        'OrangeButton17
        '
        Me.OrangeButton17.Location = New System.Drawing.Point(196, 6)
        Me.OrangeButton17.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton17.TabIndex = 1
        Me.OrangeButton17.Name = "OrangeButton17"
        '
        'CurvedPanel1
        '
        Me.CurvedPanel1.Controls.Add(Me.NcButton143)
        Me.CurvedPanel1.Location = New System.Drawing.Point(8, 290)
        Me.CurvedPanel1.Size = New System.Drawing.Size(376, 46)
        Me.CurvedPanel1.TabIndex = 4
        Me.CurvedPanel1.Name = "CurvedPanel1"
        '
        'NcButton143
        '
        Me.NcButton143.Location = New System.Drawing.Point(8, 6)
        Me.NcButton143.Size = New System.Drawing.Size(90, 26)
        Me.NcButton143.TabIndex = 0
        Me.NcButton143.Name = "NcButton143"
        '
        'NcPanel187
        '
        Me.NcPanel187.Controls.Add(Me.LayoutTable1)
        Me.NcPanel187.Location = New System.Drawing.Point(8, 342)
        Me.NcPanel187.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel187.TabIndex = 5
        Me.NcPanel187.Name = "NcPanel187"
        '
        'LayoutTable1
        '
        Me.LayoutTable1.Controls.Add(Me.BlueBorderPanel5)
        Me.LayoutTable1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutTable1.ColumnCount = 2
        Me.LayoutTable1.TabIndex = 0
        Me.LayoutTable1.Name = "LayoutTable1"
        '
        'BlueBorderPanel5
        '
        Me.BlueBorderPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BlueBorderPanel5.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorderPanel5.TabIndex = 0
        Me.BlueBorderPanel5.Name = "BlueBorderPanel5"
        '
        'NcPanel188
        '
        Me.NcPanel188.Controls.Add(Me.NcButton144)
        Me.NcPanel188.Controls.Add(Me.NcLabel250)
        Me.NcPanel188.Controls.Add(Me.NcComboBox67)
        Me.NcPanel188.Location = New System.Drawing.Point(8, 388)
        Me.NcPanel188.Size = New System.Drawing.Size(376, 74)
        Me.NcPanel188.TabIndex = 6
        Me.NcPanel188.Name = "NcPanel188"
        '
        'Worker1
        '
        '
        'NcButton144
        '
        Me.NcButton144.Location = New System.Drawing.Point(8, 6)
        Me.NcButton144.Size = New System.Drawing.Size(90, 26)
        Me.NcButton144.TabIndex = 0
        Me.NcButton144.Name = "NcButton144"
        '
        'NcLabel250
        '
        Me.NcLabel250.Location = New System.Drawing.Point(196, 6)
        Me.NcLabel250.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel250.TabIndex = 1
        Me.NcLabel250.Name = "NcLabel250"
        '
        'NcComboBox67
        '
        Me.NcComboBox67.Location = New System.Drawing.Point(8, 38)
        Me.NcComboBox67.Size = New System.Drawing.Size(180, 22)
        Me.NcComboBox67.TabIndex = 2
        Me.NcComboBox67.Name = "NcComboBox67"
        '
        'NcPanel189
        '
        Me.NcPanel189.Controls.Add(Me.NotesTextBox)
        Me.NcPanel189.Location = New System.Drawing.Point(8, 468)
        Me.NcPanel189.Size = New System.Drawing.Size(376, 100)
        Me.NcPanel189.TabIndex = 7
        Me.NcPanel189.Name = "NcPanel189"
        '
        'NotesTextBox
        '
        Me.NotesTextBox.Location = New System.Drawing.Point(8, 6)
        Me.NotesTextBox.Size = New System.Drawing.Size(364, 80)
        Me.NotesTextBox.TabIndex = 0
        Me.NotesTextBox.Name = "NotesTextBox"
        '
        'NcPanel190
        '
        Me.NcPanel190.Controls.Add(Me.NcPanel191)
        Me.NcPanel190.Location = New System.Drawing.Point(8, 574)
        Me.NcPanel190.Size = New System.Drawing.Size(376, 196)
        Me.NcPanel190.TabIndex = 8
        Me.NcPanel190.Name = "NcPanel190"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.Top
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem23, Me.MenuHelp, Me.Menu_Help})
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'MenuItem23
        '
        Me.MenuItem23.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem24, Me.MenuSeparator1, Me.MenuItem25, Me.MenuItem26, Me.MenuSeparator2, Me.MenuItem27})
        Me.MenuItem23.Name = "MenuItem23"
        '
        'MenuItem24
        '
        Me.MenuItem24.Name = "MenuItem24"
        '
        'MenuSeparator1
        '
        Me.MenuSeparator1.Name = "MenuSeparator1"
        '
        'MenuItem25
        '
        Me.MenuItem25.Name = "MenuItem25"
        '
        'MenuItem26
        '
        Me.MenuItem26.Name = "MenuItem26"
        '
        'MenuSeparator2
        '
        Me.MenuSeparator2.Name = "MenuSeparator2"
        '
        'MenuItem27
        '
        Me.MenuItem27.Name = "MenuItem27"
        '
        'MenuHelp
        '
        Me.MenuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem28, Me.MenuItem29, Me.LoadMenuItem})
        Me.MenuHelp.Name = "MenuHelp"
        '
        'MenuItem28
        '
        Me.MenuItem28.Name = "MenuItem28"
        '
        'NcPanel191
        '
        Me.NcPanel191.Controls.Add(Me.OrangeButton18)
        Me.NcPanel191.Controls.Add(Me.HeadingLine4)
        Me.NcPanel191.Controls.Add(Me.ShapeContainer1)
        Me.NcPanel191.Controls.Add(Me.HeadingUnderline57)
        Me.NcPanel191.Controls.Add(Me.HeadingLine5)
        Me.NcPanel191.Controls.Add(Me.HeadingLine6)
        Me.NcPanel191.Controls.Add(Me.HeadingLine7)
        Me.NcPanel191.Controls.Add(Me.HeadingLine8)
        Me.NcPanel191.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel191.TabIndex = 0
        Me.NcPanel191.Name = "NcPanel191"
        '
        'MenuItem29
        '
        Me.MenuItem29.Name = "MenuItem29"
        '
        'OrangeButton18
        '
        Me.OrangeButton18.Location = New System.Drawing.Point(8, 6)
        Me.OrangeButton18.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton18.TabIndex = 0
        Me.OrangeButton18.Name = "OrangeButton18"
        '
        'HeadingLine4
        '
        Me.HeadingLine4.Location = New System.Drawing.Point(8, 38)
        Me.HeadingLine4.Size = New System.Drawing.Size(364, 8)
        Me.HeadingLine4.TabIndex = 1
        Me.HeadingLine4.Name = "HeadingLine4"
        '
        'RectangleShape1
        '
        Me.RectangleShape1.Location = New System.Drawing.Point(4, 4)
        Me.RectangleShape1.Size = New System.Drawing.Size(300, 40)
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(8, 52)
        Me.ShapeContainer1.Size = New System.Drawing.Size(364, 60)
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape1})
        Me.ShapeContainer1.TabIndex = 2
        Me.ShapeContainer1.Name = "ShapeContainer1"
        '
        'HeadingUnderline57
        '
        Me.HeadingUnderline57.Location = New System.Drawing.Point(8, 118)
        Me.HeadingUnderline57.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline57.TabIndex = 3
        Me.HeadingUnderline57.Name = "HeadingUnderline57"
        '
        'HeadingLine5
        '
        Me.HeadingLine5.Location = New System.Drawing.Point(8, 132)
        Me.HeadingLine5.Size = New System.Drawing.Size(364, 8)
        Me.HeadingLine5.TabIndex = 4
        Me.HeadingLine5.Name = "HeadingLine5"
        '
        'HeadingLine6
        '
        Me.HeadingLine6.Location = New System.Drawing.Point(8, 146)
        Me.HeadingLine6.Size = New System.Drawing.Size(364, 8)
        Me.HeadingLine6.TabIndex = 5
        Me.HeadingLine6.Name = "HeadingLine6"
        '
        'HeadingLine7
        '
        Me.HeadingLine7.Location = New System.Drawing.Point(8, 160)
        Me.HeadingLine7.Size = New System.Drawing.Size(364, 8)
        Me.HeadingLine7.TabIndex = 6
        Me.HeadingLine7.Name = "HeadingLine7"
        '
        'HeadingLine8
        '
        Me.HeadingLine8.Location = New System.Drawing.Point(8, 174)
        Me.HeadingLine8.Size = New System.Drawing.Size(364, 8)
        Me.HeadingLine8.TabIndex = 7
        Me.HeadingLine8.Name = "HeadingLine8"
        '
        'FormBackPanel2
        '
        Me.FormBackPanel2.Location = New System.Drawing.Point(8, 776)
        Me.FormBackPanel2.Size = New System.Drawing.Size(376, 40)
        Me.FormBackPanel2.TabIndex = 9
        Me.FormBackPanel2.Name = "FormBackPanel2"
        '
        'MainSplitContainer
        '
        Me.MainSplitContainer.Panel1.AutoScroll = True
        Me.MainSplitContainer.Panel2.AutoScroll = True
        Me.MainSplitContainer.Location = New System.Drawing.Point(8, 822)
        Me.MainSplitContainer.Size = New System.Drawing.Size(364, 150)
        Me.MainSplitContainer.SplitterWidth = 5
        Me.MainSplitContainer.TabIndex = 10
        Me.MainSplitContainer.Name = "MainSplitContainer"
        '
        'ChartSplitContainer
        '
        Me.ChartSplitContainer.Panel1.AutoScroll = True
        Me.ChartSplitContainer.Panel2.AutoScroll = True
        Me.ChartSplitContainer.Location = New System.Drawing.Point(8, 978)
        Me.ChartSplitContainer.Size = New System.Drawing.Size(364, 150)
        Me.ChartSplitContainer.SplitterWidth = 5
        Me.ChartSplitContainer.TabIndex = 11
        Me.ChartSplitContainer.Name = "ChartSplitContainer"
        '
        'ChartBorderPanel
        '
        Me.ChartBorderPanel.Controls.Add(Me.OptionsPanel)
        Me.ChartBorderPanel.Location = New System.Drawing.Point(8, 1134)
        Me.ChartBorderPanel.Size = New System.Drawing.Size(376, 40)
        Me.ChartBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.ChartBorderPanel.TabIndex = 12
        Me.ChartBorderPanel.Name = "ChartBorderPanel"
        '
        'OptionsPanel
        '
        Me.OptionsPanel.Controls.Add(Me.PlotBorderPanel)
        Me.OptionsPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OptionsPanel.TabIndex = 0
        Me.OptionsPanel.Name = "OptionsPanel"
        '
        'PlotBorderPanel
        '
        Me.PlotBorderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PlotBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.PlotBorderPanel.TabIndex = 0
        Me.PlotBorderPanel.Name = "PlotBorderPanel"
        '
        'PlotPanel
        '
        Me.PlotPanel.Controls.Add(Me.PlotButton)
        Me.PlotPanel.Controls.Add(Me.ResetButton)
        Me.PlotPanel.Location = New System.Drawing.Point(8, 1180)
        Me.PlotPanel.Size = New System.Drawing.Size(376, 46)
        Me.PlotPanel.TabIndex = 13
        Me.PlotPanel.Name = "PlotPanel"
        '
        'PlotButton
        '
        Me.PlotButton.Location = New System.Drawing.Point(8, 6)
        Me.PlotButton.Size = New System.Drawing.Size(90, 26)
        Me.PlotButton.TabIndex = 0
        Me.PlotButton.Name = "PlotButton"
        '
        'ResetButton
        '
        Me.ResetButton.Location = New System.Drawing.Point(196, 6)
        Me.ResetButton.Size = New System.Drawing.Size(90, 26)
        Me.ResetButton.TabIndex = 1
        Me.ResetButton.Name = "ResetButton"
        '
        'PointButton
        '
        Me.PointButton.Location = New System.Drawing.Point(8, 8)
        Me.PointButton.Size = New System.Drawing.Size(90, 26)
        Me.PointButton.TabIndex = 0
        Me.PointButton.Name = "PointButton"
        '
        'LineButton
        '
        Me.LineButton.Location = New System.Drawing.Point(196, 8)
        Me.LineButton.Size = New System.Drawing.Size(90, 26)
        Me.LineButton.TabIndex = 1
        Me.LineButton.Name = "LineButton"
        '
        'BarButton
        '
        Me.BarButton.Location = New System.Drawing.Point(8, 40)
        Me.BarButton.Size = New System.Drawing.Size(90, 26)
        Me.BarButton.TabIndex = 2
        Me.BarButton.Name = "BarButton"
        '
        'ColorButton
        '
        Me.ColorButton.Location = New System.Drawing.Point(196, 40)
        Me.ColorButton.Size = New System.Drawing.Size(90, 26)
        Me.ColorButton.TabIndex = 3
        Me.ColorButton.Name = "ColorButton"
        '
        'FontButton
        '
        Me.FontButton.Location = New System.Drawing.Point(8, 72)
        Me.FontButton.Size = New System.Drawing.Size(90, 26)
        Me.FontButton.TabIndex = 4
        Me.FontButton.Name = "FontButton"
        '
        'TitleButton
        '
        Me.TitleButton.Location = New System.Drawing.Point(196, 72)
        Me.TitleButton.Size = New System.Drawing.Size(90, 26)
        Me.TitleButton.TabIndex = 5
        Me.TitleButton.Name = "TitleButton"
        '
        'LegendButton
        '
        Me.LegendButton.Location = New System.Drawing.Point(8, 104)
        Me.LegendButton.Size = New System.Drawing.Size(90, 26)
        Me.LegendButton.TabIndex = 6
        Me.LegendButton.Name = "LegendButton"
        '
        'GridButton
        '
        Me.GridButton.Location = New System.Drawing.Point(196, 104)
        Me.GridButton.Size = New System.Drawing.Size(90, 26)
        Me.GridButton.TabIndex = 7
        Me.GridButton.Name = "GridButton"
        '
        'ExportButton
        '
        Me.ExportButton.Location = New System.Drawing.Point(8, 136)
        Me.ExportButton.Size = New System.Drawing.Size(90, 26)
        Me.ExportButton.TabIndex = 8
        Me.ExportButton.Name = "ExportButton"
        '
        'ImportButton
        '
        Me.ImportButton.Location = New System.Drawing.Point(196, 136)
        Me.ImportButton.Size = New System.Drawing.Size(90, 26)
        Me.ImportButton.TabIndex = 9
        Me.ImportButton.Name = "ImportButton"
        '
        'OptionsTabs
        '
        Me.OptionsTabs.Controls.Add(Me.DataTab)
        Me.OptionsTabs.Controls.Add(Me.StyleTab)
        Me.OptionsTabs.Controls.Add(Me.AxesTab)
        Me.OptionsTabs.Controls.Add(Me.LabelsTab)
        Me.OptionsTabs.Controls.Add(Me.SeriesTab)
        Me.OptionsTabs.Controls.Add(Me.GridTab)
        Me.OptionsTabs.Controls.Add(Me.LegendTab)
        Me.OptionsTabs.Controls.Add(Me.OutputTab)
        Me.OptionsTabs.Controls.Add(Me.HelpTab)
        Me.OptionsTabs.Controls.Add(Me.PlotTab)
        Me.OptionsTabs.Controls.Add(Me.OptionsTab)
        Me.OptionsTabs.Controls.Add(Me.PageTab1)
        Me.OptionsTabs.Controls.Add(Me.PageTab2)
        Me.OptionsTabs.Controls.Add(Me.PageTab3)
        Me.OptionsTabs.Controls.Add(Me.PageTab4)
        Me.OptionsTabs.Controls.Add(Me.PageTab5)
        Me.OptionsTabs.Location = New System.Drawing.Point(8, 606)
        Me.OptionsTabs.Size = New System.Drawing.Size(364, 220)
        Me.OptionsTabs.TabIndex = 12
        Me.OptionsTabs.Name = "OptionsTabs"
        '
        'DataTab
        '
        Me.DataTab.Controls.Add(Me.PointButton)
        Me.DataTab.Controls.Add(Me.LineButton)
        Me.DataTab.Controls.Add(Me.BarButton)
        Me.DataTab.Controls.Add(Me.ColorButton)
        Me.DataTab.Controls.Add(Me.FontButton)
        Me.DataTab.Controls.Add(Me.TitleButton)
        Me.DataTab.Controls.Add(Me.LegendButton)
        Me.DataTab.Controls.Add(Me.GridButton)
        Me.DataTab.Controls.Add(Me.ExportButton)
        Me.DataTab.Controls.Add(Me.ImportButton)
        Me.DataTab.Controls.Add(Me.DataHeaderPanel)
        Me.DataTab.Controls.Add(Me.LabelsHeaderPanel)
        Me.DataTab.Controls.Add(Me.LegendHeaderPanel)
        Me.DataTab.Controls.Add(Me.ContentPanel)
        Me.DataTab.Controls.Add(Me.ShowAxisCheck)
        Me.DataTab.Controls.Add(Me.ShowTitleCheck)
        Me.DataTab.Controls.Add(Me.ShowErrorBarsCheck)
        Me.DataTab.Controls.Add(Me.ShowRegressionCheck)
        Me.DataTab.Controls.Add(Me.SubtitleLabel)
        Me.DataTab.Controls.Add(Me.Label2)
        Me.DataTab.AutoScroll = True
        Me.DataTab.BackColor = System.Drawing.Color.White
        Me.DataTab.UseVisualStyleBackColor = False
        Me.DataTab.Name = "DataTab"
        '
        'DataHeaderPanel
        '
        Me.DataHeaderPanel.Controls.Add(Me.StyleHeaderPanel)
        Me.DataHeaderPanel.Location = New System.Drawing.Point(8, 168)
        Me.DataHeaderPanel.Size = New System.Drawing.Size(376, 40)
        Me.DataHeaderPanel.TabIndex = 10
        Me.DataHeaderPanel.Name = "DataHeaderPanel"
        '
        'StyleTab
        '
        Me.StyleTab.Controls.Add(Me.HeadingDivider)
        Me.StyleTab.Controls.Add(Me.TitleUnderline)
        Me.StyleTab.Controls.Add(Me.SubtitleUnderline)
        Me.StyleTab.Controls.Add(Me.XAxisCaption)
        Me.StyleTab.Controls.Add(Me.YAxisCaption)
        Me.StyleTab.Controls.Add(Me.XColumnCombo)
        Me.StyleTab.Controls.Add(Me.YColumnCombo)
        Me.StyleTab.Controls.Add(Me.SeriesLabel)
        Me.StyleTab.Controls.Add(Me.SeriesPanel)
        Me.StyleTab.Controls.Add(Me.SeriesListPanel)
        Me.StyleTab.Controls.Add(Me.Panel13)
        Me.StyleTab.Controls.Add(Me.Button72)
        Me.StyleTab.Controls.Add(Me.CheckBox52)
        Me.StyleTab.Controls.Add(Me.Button8)
        Me.StyleTab.Controls.Add(Me.CheckBox62)
        Me.StyleTab.Controls.Add(Me.CheckBox72)
        Me.StyleTab.Controls.Add(Me.Label12)
        Me.StyleTab.AutoScroll = True
        Me.StyleTab.BackColor = System.Drawing.Color.White
        Me.StyleTab.UseVisualStyleBackColor = False
        Me.StyleTab.Name = "StyleTab"
        '
        'StyleHeaderPanel
        '
        Me.StyleHeaderPanel.Controls.Add(Me.AxesHeaderPanel)
        Me.StyleHeaderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StyleHeaderPanel.TabIndex = 0
        Me.StyleHeaderPanel.Name = "StyleHeaderPanel"
        '
        'AxesTab
        '
        Me.AxesTab.Controls.Add(Me.Label22)
        Me.AxesTab.Controls.Add(Me.Label32)
        Me.AxesTab.Controls.Add(Me.Label42)
        Me.AxesTab.Controls.Add(Me.Label52)
        Me.AxesTab.Controls.Add(Me.Label62)
        Me.AxesTab.Controls.Add(Me.Label7)
        Me.AxesTab.Controls.Add(Me.Label8)
        Me.AxesTab.Controls.Add(Me.Label9)
        Me.AxesTab.Controls.Add(Me.Label10)
        Me.AxesTab.Controls.Add(Me.Label11)
        Me.AxesTab.Controls.Add(Me.Label122)
        Me.AxesTab.Controls.Add(Me.Label13)
        Me.AxesTab.Controls.Add(Me.Label14)
        Me.AxesTab.Controls.Add(Me.Label15)
        Me.AxesTab.Controls.Add(Me.Label16)
        Me.AxesTab.Controls.Add(Me.Label17)
        Me.AxesTab.Controls.Add(Me.Label18)
        Me.AxesTab.Controls.Add(Me.Label19)
        Me.AxesTab.Controls.Add(Me.Label20)
        Me.AxesTab.Controls.Add(Me.Label21)
        Me.AxesTab.Controls.Add(Me.Label222)
        Me.AxesTab.Controls.Add(Me.SplitButton118)
        Me.AxesTab.Controls.Add(Me.SplitButton210)
        Me.AxesTab.Controls.Add(Me.SplitButton310)
        Me.AxesTab.Controls.Add(Me.SplitButton45)
        Me.AxesTab.Controls.Add(Me.SplitButton510)
        Me.AxesTab.Controls.Add(Me.SplitButton610)
        Me.AxesTab.Controls.Add(Me.SplitButton711)
        Me.AxesTab.Controls.Add(Me.SplitButton810)
        Me.AxesTab.Controls.Add(Me.Label23)
        Me.AxesTab.Controls.Add(Me.Label24)
        Me.AxesTab.Controls.Add(Me.Label25)
        Me.AxesTab.Controls.Add(Me.Label26)
        Me.AxesTab.Controls.Add(Me.Label27)
        Me.AxesTab.Controls.Add(Me.Label28)
        Me.AxesTab.Controls.Add(Me.Label29)
        Me.AxesTab.Controls.Add(Me.Label30)
        Me.AxesTab.Controls.Add(Me.SplitButton94)
        Me.AxesTab.AutoScroll = True
        Me.AxesTab.BackColor = System.Drawing.Color.White
        Me.AxesTab.UseVisualStyleBackColor = False
        Me.AxesTab.Name = "AxesTab"
        '
        'AxesHeaderPanel
        '
        Me.AxesHeaderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AxesHeaderPanel.TabIndex = 0
        Me.AxesHeaderPanel.Name = "AxesHeaderPanel"
        '
        'LabelsTab
        '
        Me.LabelsTab.Controls.Add(Me.SplitButton104)
        Me.LabelsTab.Controls.Add(Me.SplitButton1110)
        Me.LabelsTab.Controls.Add(Me.SplitButton123)
        Me.LabelsTab.Controls.Add(Me.SplitButton133)
        Me.LabelsTab.Controls.Add(Me.SplitButton143)
        Me.LabelsTab.Controls.Add(Me.SplitButton153)
        Me.LabelsTab.Controls.Add(Me.SplitButton163)
        Me.LabelsTab.Controls.Add(Me.Label31)
        Me.LabelsTab.Controls.Add(Me.Label322)
        Me.LabelsTab.Controls.Add(Me.Label33)
        Me.LabelsTab.Controls.Add(Me.Label34)
        Me.LabelsTab.Controls.Add(Me.Label35)
        Me.LabelsTab.Controls.Add(Me.Label36)
        Me.LabelsTab.Controls.Add(Me.Label37)
        Me.LabelsTab.Controls.Add(Me.Label38)
        Me.LabelsTab.Controls.Add(Me.SplitButton173)
        Me.LabelsTab.Controls.Add(Me.SplitButton183)
        Me.LabelsTab.Controls.Add(Me.SplitButton193)
        Me.LabelsTab.Controls.Add(Me.SplitButton203)
        Me.LabelsTab.Controls.Add(Me.SplitButton213)
        Me.LabelsTab.Controls.Add(Me.SplitButton223)
        Me.LabelsTab.Controls.Add(Me.SplitButton232)
        Me.LabelsTab.Controls.Add(Me.SplitButton242)
        Me.LabelsTab.Controls.Add(Me.Label39)
        Me.LabelsTab.Controls.Add(Me.Label40)
        Me.LabelsTab.Controls.Add(Me.Button1)
        Me.LabelsTab.Controls.Add(Me.Button2)
        Me.LabelsTab.Controls.Add(Me.CheckBox1)
        Me.LabelsTab.Controls.Add(Me.CheckBox2)
        Me.LabelsTab.Controls.Add(Me.Button3)
        Me.LabelsTab.Controls.Add(Me.Button4)
        Me.LabelsTab.Controls.Add(Me.ComboBox1)
        Me.LabelsTab.Controls.Add(Me.CheckBox3)
        Me.LabelsTab.Controls.Add(Me.ComboBox2)
        Me.LabelsTab.Controls.Add(Me.ComboBox3)
        Me.LabelsTab.Controls.Add(Me.CheckBox4)
        Me.LabelsTab.Controls.Add(Me.CheckBox5)
        Me.LabelsTab.Controls.Add(Me.ComboBox4)
        Me.LabelsTab.AutoScroll = True
        Me.LabelsTab.BackColor = System.Drawing.Color.White
        Me.LabelsTab.UseVisualStyleBackColor = False
        Me.LabelsTab.Name = "LabelsTab"
        '
        'LabelsHeaderPanel
        '
        Me.LabelsHeaderPanel.Controls.Add(Me.SeriesHeaderPanel)
        Me.LabelsHeaderPanel.Location = New System.Drawing.Point(8, 214)
        Me.LabelsHeaderPanel.Size = New System.Drawing.Size(376, 40)
        Me.LabelsHeaderPanel.TabIndex = 11
        Me.LabelsHeaderPanel.Name = "LabelsHeaderPanel"
        '
        'SeriesTab
        '
        Me.SeriesTab.Controls.Add(Me.Button5)
        Me.SeriesTab.Controls.Add(Me.CheckBox6)
        Me.SeriesTab.Controls.Add(Me.CheckBox7)
        Me.SeriesTab.Controls.Add(Me.CheckBox8)
        Me.SeriesTab.Controls.Add(Me.CheckBox9)
        Me.SeriesTab.Controls.Add(Me.CheckBox10)
        Me.SeriesTab.Controls.Add(Me.CheckBox11)
        Me.SeriesTab.Controls.Add(Me.CheckBox12)
        Me.SeriesTab.Controls.Add(Me.CheckBox13)
        Me.SeriesTab.Controls.Add(Me.CheckBox14)
        Me.SeriesTab.Controls.Add(Me.CheckBox15)
        Me.SeriesTab.Controls.Add(Me.CheckBox16)
        Me.SeriesTab.Controls.Add(Me.CheckBox17)
        Me.SeriesTab.Controls.Add(Me.CheckBox18)
        Me.SeriesTab.Controls.Add(Me.CheckBox19)
        Me.SeriesTab.Controls.Add(Me.CheckBox20)
        Me.SeriesTab.Controls.Add(Me.CheckBox21)
        Me.SeriesTab.Controls.Add(Me.CheckBox22)
        Me.SeriesTab.Controls.Add(Me.CheckBox23)
        Me.SeriesTab.Controls.Add(Me.CheckBox24)
        Me.SeriesTab.Controls.Add(Me.CheckBox25)
        Me.SeriesTab.Controls.Add(Me.CheckBox26)
        Me.SeriesTab.Controls.Add(Me.SplitButton710)
        Me.SeriesTab.Controls.Add(Me.Label1)
        Me.SeriesTab.Controls.Add(Me.Label215)
        Me.SeriesTab.Controls.Add(Me.Label3)
        Me.SeriesTab.Controls.Add(Me.Label4)
        Me.SeriesTab.Controls.Add(Me.Label5)
        Me.SeriesTab.Controls.Add(Me.SplitButton122)
        Me.SeriesTab.Controls.Add(Me.Label6)
        Me.SeriesTab.Controls.Add(Me.SplitButton132)
        Me.SeriesTab.Controls.Add(Me.SplitButton142)
        Me.SeriesTab.Controls.Add(Me.SplitButton152)
        Me.SeriesTab.Controls.Add(Me.SplitButton162)
        Me.SeriesTab.Controls.Add(Me.SplitButton172)
        Me.SeriesTab.Controls.Add(Me.SplitButton182)
        Me.SeriesTab.Controls.Add(Me.SplitButton192)
        Me.SeriesTab.Controls.Add(Me.SplitButton202)
        Me.SeriesTab.AutoScroll = True
        Me.SeriesTab.BackColor = System.Drawing.Color.White
        Me.SeriesTab.UseVisualStyleBackColor = False
        Me.SeriesTab.Name = "SeriesTab"
        '
        'SeriesHeaderPanel
        '
        Me.SeriesHeaderPanel.Controls.Add(Me.GridHeaderPanel)
        Me.SeriesHeaderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SeriesHeaderPanel.TabIndex = 0
        Me.SeriesHeaderPanel.Name = "SeriesHeaderPanel"
        '
        'GridTab
        '
        Me.GridTab.Controls.Add(Me.SplitButton212)
        Me.GridTab.Controls.Add(Me.SplitButton222)
        Me.GridTab.Controls.Add(Me.Panel1)
        Me.GridTab.Controls.Add(Me.Panel4)
        Me.GridTab.Controls.Add(Me.Panel7)
        Me.GridTab.Controls.Add(Me.Panel10)
        Me.GridTab.Controls.Add(Me.Panel12)
        Me.GridTab.Controls.Add(Me.LabelText06)
        Me.GridTab.Controls.Add(Me.SplitButtonAction01)
        Me.GridTab.Controls.Add(Me.SplitButtonAction02)
        Me.GridTab.Controls.Add(Me.SplitButtonAction03)
        Me.GridTab.Controls.Add(Me.SplitButtonAction04)
        Me.GridTab.Controls.Add(Me.SplitButtonAction05)
        Me.GridTab.Controls.Add(Me.SplitButtonAction06)
        Me.GridTab.Controls.Add(Me.SplitButtonAction07)
        Me.GridTab.Controls.Add(Me.SplitButtonAction08)
        Me.GridTab.Controls.Add(Me.LabelText07)
        Me.GridTab.Controls.Add(Me.LabelText08)
        Me.GridTab.Controls.Add(Me.LabelText09)
        Me.GridTab.AutoScroll = True
        Me.GridTab.BackColor = System.Drawing.Color.White
        Me.GridTab.UseVisualStyleBackColor = False
        Me.GridTab.Name = "GridTab"
        '
        'GridHeaderPanel
        '
        Me.GridHeaderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridHeaderPanel.TabIndex = 0
        Me.GridHeaderPanel.Name = "GridHeaderPanel"
        '
        'LegendTab
        '
        Me.LegendTab.Controls.Add(Me.LabelText10)
        Me.LegendTab.Controls.Add(Me.LabelText11)
        Me.LegendTab.Controls.Add(Me.LabelText12)
        Me.LegendTab.Controls.Add(Me.LabelText13)
        Me.LegendTab.Controls.Add(Me.LabelText14)
        Me.LegendTab.Controls.Add(Me.SplitButtonAction09)
        Me.LegendTab.Controls.Add(Me.SplitButtonAction10)
        Me.LegendTab.Controls.Add(Me.SplitButtonAction11)
        Me.LegendTab.Controls.Add(Me.SplitButtonAction12)
        Me.LegendTab.Controls.Add(Me.SplitButtonAction13)
        Me.LegendTab.Controls.Add(Me.SplitButtonAction14)
        Me.LegendTab.Controls.Add(Me.SplitButtonAction15)
        Me.LegendTab.Controls.Add(Me.SplitButtonAction16)
        Me.LegendTab.Controls.Add(Me.LabelText15)
        Me.LegendTab.Controls.Add(Me.LabelText16)
        Me.LegendTab.Controls.Add(Me.LabelText17)
        Me.LegendTab.Controls.Add(Me.LabelText18)
        Me.LegendTab.Controls.Add(Me.LabelText19)
        Me.LegendTab.Controls.Add(Me.LabelText20)
        Me.LegendTab.Controls.Add(Me.LabelText21)
        Me.LegendTab.Controls.Add(Me.LabelText22)
        Me.LegendTab.Controls.Add(Me.SplitButtonAction17)
        Me.LegendTab.Controls.Add(Me.SplitButtonAction18)
        Me.LegendTab.Controls.Add(Me.SplitButtonAction19)
        Me.LegendTab.Controls.Add(Me.SplitButtonAction20)
        Me.LegendTab.Controls.Add(Me.SplitButtonAction21)
        Me.LegendTab.Controls.Add(Me.SplitButtonAction22)
        Me.LegendTab.Controls.Add(Me.SplitButtonAction23)
        Me.LegendTab.Controls.Add(Me.SplitButtonAction24)
        Me.LegendTab.Controls.Add(Me.LabelText23)
        Me.LegendTab.Controls.Add(Me.LabelText24)
        Me.LegendTab.Controls.Add(Me.LabelText25)
        Me.LegendTab.Controls.Add(Me.LabelText26)
        Me.LegendTab.Controls.Add(Me.LabelText27)
        Me.LegendTab.Controls.Add(Me.LabelText28)
        Me.LegendTab.Controls.Add(Me.LabelText29)
        Me.LegendTab.Controls.Add(Me.LabelText30)
        Me.LegendTab.Controls.Add(Me.SplitButtonAction25)
        Me.LegendTab.AutoScroll = True
        Me.LegendTab.BackColor = System.Drawing.Color.White
        Me.LegendTab.UseVisualStyleBackColor = False
        Me.LegendTab.Name = "LegendTab"
        '
        'LegendHeaderPanel
        '
        Me.LegendHeaderPanel.Controls.Add(Me.OutputHeaderPanel)
        Me.LegendHeaderPanel.Location = New System.Drawing.Point(8, 260)
        Me.LegendHeaderPanel.Size = New System.Drawing.Size(376, 40)
        Me.LegendHeaderPanel.TabIndex = 12
        Me.LegendHeaderPanel.Name = "LegendHeaderPanel"
        '
        'OutputTab
        '
        Me.OutputTab.Controls.Add(Me.SplitButtonAction26)
        Me.OutputTab.Controls.Add(Me.SplitButtonAction27)
        Me.OutputTab.Controls.Add(Me.SplitButtonAction28)
        Me.OutputTab.Controls.Add(Me.SplitButtonAction29)
        Me.OutputTab.Controls.Add(Me.SplitButtonAction30)
        Me.OutputTab.Controls.Add(Me.SplitButtonAction31)
        Me.OutputTab.Controls.Add(Me.SplitButtonAction32)
        Me.OutputTab.Controls.Add(Me.LabelText31)
        Me.OutputTab.Controls.Add(Me.LabelText32)
        Me.OutputTab.Controls.Add(Me.LabelText33)
        Me.OutputTab.Controls.Add(Me.LabelText34)
        Me.OutputTab.Controls.Add(Me.LabelText35)
        Me.OutputTab.Controls.Add(Me.LabelText36)
        Me.OutputTab.Controls.Add(Me.LabelText37)
        Me.OutputTab.Controls.Add(Me.LabelText38)
        Me.OutputTab.Controls.Add(Me.SplitButtonAction33)
        Me.OutputTab.Controls.Add(Me.SplitButtonAction34)
        Me.OutputTab.Controls.Add(Me.SplitButtonAction35)
        Me.OutputTab.Controls.Add(Me.SplitButtonAction36)
        Me.OutputTab.Controls.Add(Me.SplitButtonAction37)
        Me.OutputTab.Controls.Add(Me.SplitButtonAction38)
        Me.OutputTab.Controls.Add(Me.SplitButtonAction39)
        Me.OutputTab.Controls.Add(Me.SplitButtonAction40)
        Me.OutputTab.Controls.Add(Me.LabelText39)
        Me.OutputTab.Controls.Add(Me.LabelText40)
        Me.OutputTab.Controls.Add(Me.LabelText41)
        Me.OutputTab.Controls.Add(Me.OptionsPanel6)
        Me.OutputTab.Controls.Add(Me.ZoomLabel)
        Me.OutputTab.AutoScroll = True
        Me.OutputTab.BackColor = System.Drawing.Color.White
        Me.OutputTab.UseVisualStyleBackColor = False
        Me.OutputTab.Name = "OutputTab"
        '
        'OutputHeaderPanel
        '
        Me.OutputHeaderPanel.Controls.Add(Me.HelpHeaderPanel)
        Me.OutputHeaderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OutputHeaderPanel.TabIndex = 0
        Me.OutputHeaderPanel.Name = "OutputHeaderPanel"
        '
        'HelpTab
        '
        Me.HelpTab.Controls.Add(Me.MarkerLabel)
        Me.HelpTab.Controls.Add(Me.SizeLabel)
        Me.HelpTab.Controls.Add(Me.XMinSplit)
        Me.HelpTab.Controls.Add(Me.XMaxSplit)
        Me.HelpTab.Controls.Add(Me.YMinSplit)
        Me.HelpTab.Controls.Add(Me.YMaxSplit)
        Me.HelpTab.Controls.Add(Me.ColorSplit)
        Me.HelpTab.Controls.Add(Me.ShapeSplit)
        Me.HelpTab.Controls.Add(Me.FontSplit)
        Me.HelpTab.Controls.Add(Me.LineSplit)
        Me.HelpTab.Controls.Add(Me.LegendLabel)
        Me.HelpTab.Controls.Add(Me.GroupLabel)
        Me.HelpTab.Controls.Add(Me.FilterLabel)
        Me.HelpTab.Controls.Add(Me.StatusLabel)
        Me.HelpTab.Controls.Add(Me.PointSizeSplit)
        Me.HelpTab.Controls.Add(Me.PointColorSplit)
        Me.HelpTab.Controls.Add(Me.AxisScaleSplit)
        Me.HelpTab.Controls.Add(Me.GridSplit)
        Me.HelpTab.Controls.Add(Me.RangeLabel)
        Me.HelpTab.Controls.Add(Me.MinLabel)
        Me.HelpTab.Controls.Add(Me.MaxLabel)
        Me.HelpTab.Controls.Add(Me.CountLabel)
        Me.HelpTab.Controls.Add(Me.SaveSplit)
        Me.HelpTab.Controls.Add(Me.ExportSplit)
        Me.HelpTab.Controls.Add(Me.PrintSplit)
        Me.HelpTab.Controls.Add(Me.ResetSplit)
        Me.HelpTab.Controls.Add(Me.RunButton)
        Me.HelpTab.Controls.Add(Me.HeaderPanel2)
        Me.HelpTab.AutoScroll = True
        Me.HelpTab.BackColor = System.Drawing.Color.White
        Me.HelpTab.UseVisualStyleBackColor = False
        Me.HelpTab.Name = "HelpTab"
        '
        'HelpHeaderPanel
        '
        Me.HelpHeaderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HelpHeaderPanel.TabIndex = 0
        Me.HelpHeaderPanel.Name = "HelpHeaderPanel"
        '
        'ContentPanel
        '
        Me.ContentPanel.Controls.Add(Me.SidePanel)
        Me.ContentPanel.Location = New System.Drawing.Point(8, 306)
        Me.ContentPanel.Size = New System.Drawing.Size(376, 150)
        Me.ContentPanel.TabIndex = 13
        Me.ContentPanel.Name = "ContentPanel"
        '
        'SidePanel
        '
        Me.SidePanel.Controls.Add(Me.FooterPanel)
        Me.SidePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SidePanel.TabIndex = 0
        Me.SidePanel.Name = "SidePanel"
        '
        'HintToolTip
        '
        '
        'FooterPanel
        '
        Me.FooterPanel.Controls.Add(Me.TitleLabel)
        Me.FooterPanel.Controls.Add(Me.XAxisLabel)
        Me.FooterPanel.Controls.Add(Me.YAxisLabel)
        Me.FooterPanel.Controls.Add(Me.ScaleLabel)
        Me.FooterPanel.Controls.Add(Me.ShowGridCheck)
        Me.FooterPanel.Controls.Add(Me.ShowLegendCheck)
        Me.FooterPanel.Controls.Add(Me.ShowLabelsCheck)
        Me.FooterPanel.Controls.Add(Me.LogScaleCheck)
        Me.FooterPanel.Controls.Add(Me.ShowTrendCheck)
        Me.FooterPanel.Controls.Add(Me.ShowMarkersCheck)
        Me.FooterPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FooterPanel.TabIndex = 0
        Me.FooterPanel.Name = "FooterPanel"
        '
        'TitleLabel
        '
        Me.TitleLabel.Location = New System.Drawing.Point(8, 6)
        Me.TitleLabel.Size = New System.Drawing.Size(180, 20)
        Me.TitleLabel.TabIndex = 0
        Me.TitleLabel.Name = "TitleLabel"
        '
        'XAxisLabel
        '
        Me.XAxisLabel.Location = New System.Drawing.Point(196, 6)
        Me.XAxisLabel.Size = New System.Drawing.Size(180, 20)
        Me.XAxisLabel.TabIndex = 1
        Me.XAxisLabel.Name = "XAxisLabel"
        '
        'YAxisLabel
        '
        Me.YAxisLabel.Location = New System.Drawing.Point(8, 32)
        Me.YAxisLabel.Size = New System.Drawing.Size(180, 20)
        Me.YAxisLabel.TabIndex = 2
        Me.YAxisLabel.Name = "YAxisLabel"
        '
        'ScaleLabel
        '
        Me.ScaleLabel.Location = New System.Drawing.Point(196, 32)
        Me.ScaleLabel.Size = New System.Drawing.Size(180, 20)
        Me.ScaleLabel.TabIndex = 3
        Me.ScaleLabel.Name = "ScaleLabel"
        '
        'ShowGridCheck
        '
        Me.ShowGridCheck.Location = New System.Drawing.Point(8, 58)
        Me.ShowGridCheck.Size = New System.Drawing.Size(180, 22)
        Me.ShowGridCheck.TabIndex = 4
        Me.ShowGridCheck.Name = "ShowGridCheck"
        '
        'ShowLegendCheck
        '
        Me.ShowLegendCheck.Location = New System.Drawing.Point(196, 58)
        Me.ShowLegendCheck.Size = New System.Drawing.Size(180, 22)
        Me.ShowLegendCheck.TabIndex = 5
        Me.ShowLegendCheck.Name = "ShowLegendCheck"
        '
        'ShowLabelsCheck
        '
        Me.ShowLabelsCheck.Location = New System.Drawing.Point(8, 86)
        Me.ShowLabelsCheck.Size = New System.Drawing.Size(180, 22)
        Me.ShowLabelsCheck.TabIndex = 6
        Me.ShowLabelsCheck.Name = "ShowLabelsCheck"
        '
        'LogScaleCheck
        '
        Me.LogScaleCheck.Location = New System.Drawing.Point(196, 86)
        Me.LogScaleCheck.Size = New System.Drawing.Size(180, 22)
        Me.LogScaleCheck.TabIndex = 7
        Me.LogScaleCheck.Name = "LogScaleCheck"
        '
        'ShowTrendCheck
        '
        Me.ShowTrendCheck.Location = New System.Drawing.Point(8, 114)
        Me.ShowTrendCheck.Size = New System.Drawing.Size(180, 22)
        Me.ShowTrendCheck.TabIndex = 8
        Me.ShowTrendCheck.Name = "ShowTrendCheck"
        '
        'ShowMarkersCheck
        '
        Me.ShowMarkersCheck.Location = New System.Drawing.Point(196, 114)
        Me.ShowMarkersCheck.Size = New System.Drawing.Size(180, 22)
        Me.ShowMarkersCheck.TabIndex = 9
        Me.ShowMarkersCheck.Name = "ShowMarkersCheck"
        '
        'ShowAxisCheck
        '
        Me.ShowAxisCheck.Location = New System.Drawing.Point(8, 462)
        Me.ShowAxisCheck.Size = New System.Drawing.Size(180, 22)
        Me.ShowAxisCheck.TabIndex = 14
        Me.ShowAxisCheck.Name = "ShowAxisCheck"
        '
        'ShowTitleCheck
        '
        Me.ShowTitleCheck.Location = New System.Drawing.Point(196, 462)
        Me.ShowTitleCheck.Size = New System.Drawing.Size(180, 22)
        Me.ShowTitleCheck.TabIndex = 15
        Me.ShowTitleCheck.Name = "ShowTitleCheck"
        '
        'ShowErrorBarsCheck
        '
        Me.ShowErrorBarsCheck.Location = New System.Drawing.Point(8, 490)
        Me.ShowErrorBarsCheck.Size = New System.Drawing.Size(180, 22)
        Me.ShowErrorBarsCheck.TabIndex = 16
        Me.ShowErrorBarsCheck.Name = "ShowErrorBarsCheck"
        '
        'ShowRegressionCheck
        '
        Me.ShowRegressionCheck.Location = New System.Drawing.Point(196, 490)
        Me.ShowRegressionCheck.Size = New System.Drawing.Size(180, 22)
        Me.ShowRegressionCheck.TabIndex = 17
        Me.ShowRegressionCheck.Name = "ShowRegressionCheck"
        '
        'HeaderPanel
        '
        Me.HeaderPanel.Controls.Add(Me.OrangeButton2)
        Me.HeaderPanel.Controls.Add(Me.OrangeButton3)
        Me.HeaderPanel.Controls.Add(Me.OrangeButton4)
        Me.HeaderPanel.Controls.Add(Me.OrangeButton5)
        Me.HeaderPanel.Controls.Add(Me.OrangeButton6)
        Me.HeaderPanel.Controls.Add(Me.OrangeButton7)
        Me.HeaderPanel.Controls.Add(Me.OrangeButton8)
        Me.HeaderPanel.Controls.Add(Me.OrangeButton9)
        Me.HeaderPanel.Controls.Add(Me.OrangeButton10)
        Me.HeaderPanel.Controls.Add(Me.OrangeButton11)
        Me.HeaderPanel.Controls.Add(Me.OrangeButton12)
        Me.HeaderPanel.Controls.Add(Me.OrangeButton13)
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderPanel.Size = New System.Drawing.Size(1190, 34)
        Me.HeaderPanel.Name = "HeaderPanel"
        '
        'SubtitleLabel
        '
        Me.SubtitleLabel.Location = New System.Drawing.Point(8, 518)
        Me.SubtitleLabel.Size = New System.Drawing.Size(180, 20)
        Me.SubtitleLabel.TabIndex = 18
        Me.SubtitleLabel.Name = "SubtitleLabel"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(196, 518)
        Me.Label2.Size = New System.Drawing.Size(180, 20)
        Me.Label2.TabIndex = 19
        Me.Label2.Name = "Label2"
        '
        'HeadingDivider
        '
        Me.HeadingDivider.Location = New System.Drawing.Point(8, 8)
        Me.HeadingDivider.Size = New System.Drawing.Size(364, 8)
        Me.HeadingDivider.TabIndex = 0
        Me.HeadingDivider.Name = "HeadingDivider"
        '
        'TitleUnderline
        '
        Me.TitleUnderline.Location = New System.Drawing.Point(8, 22)
        Me.TitleUnderline.Size = New System.Drawing.Size(364, 8)
        Me.TitleUnderline.TabIndex = 1
        Me.TitleUnderline.Name = "TitleUnderline"
        '
        'SubtitleUnderline
        '
        Me.SubtitleUnderline.Location = New System.Drawing.Point(8, 36)
        Me.SubtitleUnderline.Size = New System.Drawing.Size(364, 8)
        Me.SubtitleUnderline.TabIndex = 2
        Me.SubtitleUnderline.Name = "SubtitleUnderline"
        '
        'XAxisCaption
        '
        Me.XAxisCaption.Location = New System.Drawing.Point(8, 50)
        Me.XAxisCaption.Size = New System.Drawing.Size(180, 20)
        Me.XAxisCaption.TabIndex = 3
        Me.XAxisCaption.Name = "XAxisCaption"
        '
        'YAxisCaption
        '
        Me.YAxisCaption.Location = New System.Drawing.Point(196, 50)
        Me.YAxisCaption.Size = New System.Drawing.Size(180, 20)
        Me.YAxisCaption.TabIndex = 4
        Me.YAxisCaption.Name = "YAxisCaption"
        '
        'XColumnCombo
        '
        Me.XColumnCombo.Location = New System.Drawing.Point(8, 76)
        Me.XColumnCombo.Size = New System.Drawing.Size(180, 22)
        Me.XColumnCombo.TabIndex = 5
        Me.XColumnCombo.Name = "XColumnCombo"
        '
        'YColumnCombo
        '
        Me.YColumnCombo.Location = New System.Drawing.Point(196, 76)
        Me.YColumnCombo.Size = New System.Drawing.Size(180, 22)
        Me.YColumnCombo.TabIndex = 6
        Me.YColumnCombo.Name = "YColumnCombo"
        '
        'SeriesLabel
        '
        Me.SeriesLabel.Location = New System.Drawing.Point(8, 104)
        Me.SeriesLabel.Size = New System.Drawing.Size(180, 20)
        Me.SeriesLabel.TabIndex = 7
        Me.SeriesLabel.Name = "SeriesLabel"
        '
        'SeriesPanel
        '
        Me.SeriesPanel.Controls.Add(Me.UseColorCheck)
        Me.SeriesPanel.Controls.Add(Me.UseSymbolCheck)
        Me.SeriesPanel.Controls.Add(Me.ColorCombo)
        Me.SeriesPanel.Controls.Add(Me.AddSeriesButton)
        Me.SeriesPanel.Location = New System.Drawing.Point(8, 130)
        Me.SeriesPanel.Size = New System.Drawing.Size(376, 74)
        Me.SeriesPanel.TabIndex = 8
        Me.SeriesPanel.Name = "SeriesPanel"
        '
        'UseColorCheck
        '
        Me.UseColorCheck.Location = New System.Drawing.Point(8, 6)
        Me.UseColorCheck.Size = New System.Drawing.Size(180, 22)
        Me.UseColorCheck.TabIndex = 0
        Me.UseColorCheck.Name = "UseColorCheck"
        '
        'UseSymbolCheck
        '
        Me.UseSymbolCheck.Location = New System.Drawing.Point(196, 6)
        Me.UseSymbolCheck.Size = New System.Drawing.Size(180, 22)
        Me.UseSymbolCheck.TabIndex = 1
        Me.UseSymbolCheck.Name = "UseSymbolCheck"
        '
        'ColorCombo
        '
        Me.ColorCombo.Location = New System.Drawing.Point(8, 34)
        Me.ColorCombo.Size = New System.Drawing.Size(180, 22)
        Me.ColorCombo.TabIndex = 2
        Me.ColorCombo.Name = "ColorCombo"
        '
        'AddSeriesButton
        '
        Me.AddSeriesButton.Location = New System.Drawing.Point(196, 34)
        Me.AddSeriesButton.Size = New System.Drawing.Size(90, 26)
        Me.AddSeriesButton.TabIndex = 3
        Me.AddSeriesButton.Name = "AddSeriesButton"
        '
        'SeriesListPanel
        '
        Me.SeriesListPanel.Controls.Add(Me.ShowLineCheck)
        Me.SeriesListPanel.Controls.Add(Me.ShowPointsCheck)
        Me.SeriesListPanel.Controls.Add(Me.SymbolCombo)
        Me.SeriesListPanel.Controls.Add(Me.RemoveSeriesButton)
        Me.SeriesListPanel.Controls.Add(Me.SizeCombo)
        Me.SeriesListPanel.Controls.Add(Me.CheckBox110)
        Me.SeriesListPanel.Controls.Add(Me.CheckBox210)
        Me.SeriesListPanel.Location = New System.Drawing.Point(8, 210)
        Me.SeriesListPanel.Size = New System.Drawing.Size(376, 130)
        Me.SeriesListPanel.TabIndex = 9
        Me.SeriesListPanel.Name = "SeriesListPanel"
        '
        'ShowLineCheck
        '
        Me.ShowLineCheck.Location = New System.Drawing.Point(8, 6)
        Me.ShowLineCheck.Size = New System.Drawing.Size(180, 22)
        Me.ShowLineCheck.TabIndex = 0
        Me.ShowLineCheck.Name = "ShowLineCheck"
        '
        'ShowPointsCheck
        '
        Me.ShowPointsCheck.Location = New System.Drawing.Point(196, 6)
        Me.ShowPointsCheck.Size = New System.Drawing.Size(180, 22)
        Me.ShowPointsCheck.TabIndex = 1
        Me.ShowPointsCheck.Name = "ShowPointsCheck"
        '
        'SymbolCombo
        '
        Me.SymbolCombo.Location = New System.Drawing.Point(8, 34)
        Me.SymbolCombo.Size = New System.Drawing.Size(180, 22)
        Me.SymbolCombo.TabIndex = 2
        Me.SymbolCombo.Name = "SymbolCombo"
        '
        'RemoveSeriesButton
        '
        Me.RemoveSeriesButton.Location = New System.Drawing.Point(196, 34)
        Me.RemoveSeriesButton.Size = New System.Drawing.Size(90, 26)
        Me.RemoveSeriesButton.TabIndex = 3
        Me.RemoveSeriesButton.Name = "RemoveSeriesButton"
        '
        'SizeCombo
        '
        Me.SizeCombo.Location = New System.Drawing.Point(8, 66)
        Me.SizeCombo.Size = New System.Drawing.Size(180, 22)
        Me.SizeCombo.TabIndex = 4
        Me.SizeCombo.Name = "SizeCombo"
        '
        'CheckBox110
        '
        Me.CheckBox110.Location = New System.Drawing.Point(196, 66)
        Me.CheckBox110.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox110.TabIndex = 5
        Me.CheckBox110.Name = "CheckBox110"
        '
        'CheckBox210
        '
        Me.CheckBox210.Location = New System.Drawing.Point(8, 94)
        Me.CheckBox210.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox210.TabIndex = 6
        Me.CheckBox210.Name = "CheckBox210"
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.CheckBox32)
        Me.Panel13.Controls.Add(Me.CheckBox42)
        Me.Panel13.Controls.Add(Me.Button12)
        Me.Panel13.Controls.Add(Me.Button22)
        Me.Panel13.Controls.Add(Me.Button32)
        Me.Panel13.Controls.Add(Me.Button42)
        Me.Panel13.Controls.Add(Me.ComboBox12)
        Me.Panel13.Controls.Add(Me.Button52)
        Me.Panel13.Controls.Add(Me.ComboBox22)
        Me.Panel13.Controls.Add(Me.Button62)
        Me.Panel13.Location = New System.Drawing.Point(8, 346)
        Me.Panel13.Size = New System.Drawing.Size(376, 170)
        Me.Panel13.TabIndex = 10
        Me.Panel13.Name = "Panel13"
        '
        'CheckBox32
        '
        Me.CheckBox32.Location = New System.Drawing.Point(8, 6)
        Me.CheckBox32.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox32.TabIndex = 0
        Me.CheckBox32.Name = "CheckBox32"
        '
        'CheckBox42
        '
        Me.CheckBox42.Location = New System.Drawing.Point(196, 6)
        Me.CheckBox42.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox42.TabIndex = 1
        Me.CheckBox42.Name = "CheckBox42"
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(8, 34)
        Me.Button12.Size = New System.Drawing.Size(90, 26)
        Me.Button12.TabIndex = 2
        Me.Button12.Name = "Button12"
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(196, 34)
        Me.Button22.Size = New System.Drawing.Size(90, 26)
        Me.Button22.TabIndex = 3
        Me.Button22.Name = "Button22"
        '
        'Button32
        '
        Me.Button32.Location = New System.Drawing.Point(8, 66)
        Me.Button32.Size = New System.Drawing.Size(90, 26)
        Me.Button32.TabIndex = 4
        Me.Button32.Name = "Button32"
        '
        'Button42
        '
        Me.Button42.Location = New System.Drawing.Point(196, 66)
        Me.Button42.Size = New System.Drawing.Size(90, 26)
        Me.Button42.TabIndex = 5
        Me.Button42.Name = "Button42"
        '
        'ComboBox12
        '
        Me.ComboBox12.Location = New System.Drawing.Point(8, 98)
        Me.ComboBox12.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox12.TabIndex = 6
        Me.ComboBox12.Name = "ComboBox12"
        '
        'Button52
        '
        Me.Button52.Location = New System.Drawing.Point(196, 98)
        Me.Button52.Size = New System.Drawing.Size(90, 26)
        Me.Button52.TabIndex = 7
        Me.Button52.Name = "Button52"
        '
        'ComboBox22
        '
        Me.ComboBox22.Location = New System.Drawing.Point(8, 130)
        Me.ComboBox22.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox22.TabIndex = 8
        Me.ComboBox22.Name = "ComboBox22"
        '
        'Button62
        '
        Me.Button62.Location = New System.Drawing.Point(196, 130)
        Me.Button62.Size = New System.Drawing.Size(90, 26)
        Me.Button62.TabIndex = 9
        Me.Button62.Name = "Button62"
        '
        'Button72
        '
        Me.Button72.Location = New System.Drawing.Point(8, 522)
        Me.Button72.Size = New System.Drawing.Size(90, 26)
        Me.Button72.TabIndex = 11
        Me.Button72.Name = "Button72"
        '
        'CheckBox52
        '
        Me.CheckBox52.Location = New System.Drawing.Point(196, 522)
        Me.CheckBox52.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox52.TabIndex = 12
        Me.CheckBox52.Name = "CheckBox52"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(8, 554)
        Me.Button8.Size = New System.Drawing.Size(90, 26)
        Me.Button8.TabIndex = 13
        Me.Button8.Name = "Button8"
        '
        'CheckBox62
        '
        Me.CheckBox62.Location = New System.Drawing.Point(196, 554)
        Me.CheckBox62.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox62.TabIndex = 14
        Me.CheckBox62.Name = "CheckBox62"
        '
        'CheckBox72
        '
        Me.CheckBox72.Location = New System.Drawing.Point(8, 586)
        Me.CheckBox72.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox72.TabIndex = 15
        Me.CheckBox72.Name = "CheckBox72"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(196, 586)
        Me.Label12.Size = New System.Drawing.Size(180, 20)
        Me.Label12.TabIndex = 16
        Me.Label12.Name = "Label12"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(8, 8)
        Me.Label22.Size = New System.Drawing.Size(180, 20)
        Me.Label22.TabIndex = 0
        Me.Label22.Name = "Label22"
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(196, 8)
        Me.Label32.Size = New System.Drawing.Size(180, 20)
        Me.Label32.TabIndex = 1
        Me.Label32.Name = "Label32"
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(8, 34)
        Me.Label42.Size = New System.Drawing.Size(180, 20)
        Me.Label42.TabIndex = 2
        Me.Label42.Name = "Label42"
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(196, 34)
        Me.Label52.Size = New System.Drawing.Size(180, 20)
        Me.Label52.TabIndex = 3
        Me.Label52.Name = "Label52"
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(8, 60)
        Me.Label62.Size = New System.Drawing.Size(180, 20)
        Me.Label62.TabIndex = 4
        Me.Label62.Name = "Label62"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(196, 60)
        Me.Label7.Size = New System.Drawing.Size(180, 20)
        Me.Label7.TabIndex = 5
        Me.Label7.Name = "Label7"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 86)
        Me.Label8.Size = New System.Drawing.Size(180, 20)
        Me.Label8.TabIndex = 6
        Me.Label8.Name = "Label8"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(196, 86)
        Me.Label9.Size = New System.Drawing.Size(180, 20)
        Me.Label9.TabIndex = 7
        Me.Label9.Name = "Label9"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 112)
        Me.Label10.Size = New System.Drawing.Size(180, 20)
        Me.Label10.TabIndex = 8
        Me.Label10.Name = "Label10"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(196, 112)
        Me.Label11.Size = New System.Drawing.Size(180, 20)
        Me.Label11.TabIndex = 9
        Me.Label11.Name = "Label11"
        '
        'Label122
        '
        Me.Label122.Location = New System.Drawing.Point(8, 138)
        Me.Label122.Size = New System.Drawing.Size(180, 20)
        Me.Label122.TabIndex = 10
        Me.Label122.Name = "Label122"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(196, 138)
        Me.Label13.Size = New System.Drawing.Size(180, 20)
        Me.Label13.TabIndex = 11
        Me.Label13.Name = "Label13"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(8, 164)
        Me.Label14.Size = New System.Drawing.Size(180, 20)
        Me.Label14.TabIndex = 12
        Me.Label14.Name = "Label14"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(196, 164)
        Me.Label15.Size = New System.Drawing.Size(180, 20)
        Me.Label15.TabIndex = 13
        Me.Label15.Name = "Label15"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(8, 190)
        Me.Label16.Size = New System.Drawing.Size(180, 20)
        Me.Label16.TabIndex = 14
        Me.Label16.Name = "Label16"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(196, 190)
        Me.Label17.Size = New System.Drawing.Size(180, 20)
        Me.Label17.TabIndex = 15
        Me.Label17.Name = "Label17"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(8, 216)
        Me.Label18.Size = New System.Drawing.Size(180, 20)
        Me.Label18.TabIndex = 16
        Me.Label18.Name = "Label18"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(196, 216)
        Me.Label19.Size = New System.Drawing.Size(180, 20)
        Me.Label19.TabIndex = 17
        Me.Label19.Name = "Label19"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(8, 242)
        Me.Label20.Size = New System.Drawing.Size(180, 20)
        Me.Label20.TabIndex = 18
        Me.Label20.Name = "Label20"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(196, 242)
        Me.Label21.Size = New System.Drawing.Size(180, 20)
        Me.Label21.TabIndex = 19
        Me.Label21.Name = "Label21"
        '
        'Label222
        '
        Me.Label222.Location = New System.Drawing.Point(8, 268)
        Me.Label222.Size = New System.Drawing.Size(180, 20)
        Me.Label222.TabIndex = 20
        Me.Label222.Name = "Label222"
        '
        'SplitButton118
        '
        Me.SplitButton118.Location = New System.Drawing.Point(196, 268)
        Me.SplitButton118.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton118.TabIndex = 21
        Me.SplitButton118.Name = "SplitButton118"
        '
        'SplitButton210
        '
        Me.SplitButton210.Location = New System.Drawing.Point(8, 300)
        Me.SplitButton210.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton210.TabIndex = 22
        Me.SplitButton210.Name = "SplitButton210"
        '
        'SplitButton310
        '
        Me.SplitButton310.Location = New System.Drawing.Point(196, 300)
        Me.SplitButton310.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton310.TabIndex = 23
        Me.SplitButton310.Name = "SplitButton310"
        '
        'SplitButton45
        '
        Me.SplitButton45.Location = New System.Drawing.Point(8, 332)
        Me.SplitButton45.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton45.TabIndex = 24
        Me.SplitButton45.Name = "SplitButton45"
        '
        'SplitButton510
        '
        Me.SplitButton510.Location = New System.Drawing.Point(196, 332)
        Me.SplitButton510.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton510.TabIndex = 25
        Me.SplitButton510.Name = "SplitButton510"
        '
        'SplitButton610
        '
        Me.SplitButton610.Location = New System.Drawing.Point(8, 364)
        Me.SplitButton610.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton610.TabIndex = 26
        Me.SplitButton610.Name = "SplitButton610"
        '
        'SplitButton711
        '
        Me.SplitButton711.Location = New System.Drawing.Point(196, 364)
        Me.SplitButton711.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton711.TabIndex = 27
        Me.SplitButton711.Name = "SplitButton711"
        '
        'SplitButton810
        '
        Me.SplitButton810.Location = New System.Drawing.Point(8, 396)
        Me.SplitButton810.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton810.TabIndex = 28
        Me.SplitButton810.Name = "SplitButton810"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(196, 396)
        Me.Label23.Size = New System.Drawing.Size(180, 20)
        Me.Label23.TabIndex = 29
        Me.Label23.Name = "Label23"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(8, 428)
        Me.Label24.Size = New System.Drawing.Size(180, 20)
        Me.Label24.TabIndex = 30
        Me.Label24.Name = "Label24"
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(196, 428)
        Me.Label25.Size = New System.Drawing.Size(180, 20)
        Me.Label25.TabIndex = 31
        Me.Label25.Name = "Label25"
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(8, 454)
        Me.Label26.Size = New System.Drawing.Size(180, 20)
        Me.Label26.TabIndex = 32
        Me.Label26.Name = "Label26"
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(196, 454)
        Me.Label27.Size = New System.Drawing.Size(180, 20)
        Me.Label27.TabIndex = 33
        Me.Label27.Name = "Label27"
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(8, 480)
        Me.Label28.Size = New System.Drawing.Size(180, 20)
        Me.Label28.TabIndex = 34
        Me.Label28.Name = "Label28"
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(196, 480)
        Me.Label29.Size = New System.Drawing.Size(180, 20)
        Me.Label29.TabIndex = 35
        Me.Label29.Name = "Label29"
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(8, 506)
        Me.Label30.Size = New System.Drawing.Size(180, 20)
        Me.Label30.TabIndex = 36
        Me.Label30.Name = "Label30"
        '
        'SplitButton94
        '
        Me.SplitButton94.Location = New System.Drawing.Point(196, 506)
        Me.SplitButton94.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton94.TabIndex = 37
        Me.SplitButton94.Name = "SplitButton94"
        '
        'SplitButton104
        '
        Me.SplitButton104.Location = New System.Drawing.Point(8, 8)
        Me.SplitButton104.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton104.TabIndex = 0
        Me.SplitButton104.Name = "SplitButton104"
        '
        'SplitButton1110
        '
        Me.SplitButton1110.Location = New System.Drawing.Point(196, 8)
        Me.SplitButton1110.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton1110.TabIndex = 1
        Me.SplitButton1110.Name = "SplitButton1110"
        '
        'SplitButton123
        '
        Me.SplitButton123.Location = New System.Drawing.Point(8, 40)
        Me.SplitButton123.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton123.TabIndex = 2
        Me.SplitButton123.Name = "SplitButton123"
        '
        'SplitButton133
        '
        Me.SplitButton133.Location = New System.Drawing.Point(196, 40)
        Me.SplitButton133.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton133.TabIndex = 3
        Me.SplitButton133.Name = "SplitButton133"
        '
        'SplitButton143
        '
        Me.SplitButton143.Location = New System.Drawing.Point(8, 72)
        Me.SplitButton143.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton143.TabIndex = 4
        Me.SplitButton143.Name = "SplitButton143"
        '
        'SplitButton153
        '
        Me.SplitButton153.Location = New System.Drawing.Point(196, 72)
        Me.SplitButton153.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton153.TabIndex = 5
        Me.SplitButton153.Name = "SplitButton153"
        '
        'SplitButton163
        '
        Me.SplitButton163.Location = New System.Drawing.Point(8, 104)
        Me.SplitButton163.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton163.TabIndex = 6
        Me.SplitButton163.Name = "SplitButton163"
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(196, 104)
        Me.Label31.Size = New System.Drawing.Size(180, 20)
        Me.Label31.TabIndex = 7
        Me.Label31.Name = "Label31"
        '
        'Label322
        '
        Me.Label322.Location = New System.Drawing.Point(8, 136)
        Me.Label322.Size = New System.Drawing.Size(180, 20)
        Me.Label322.TabIndex = 8
        Me.Label322.Name = "Label322"
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(196, 136)
        Me.Label33.Size = New System.Drawing.Size(180, 20)
        Me.Label33.TabIndex = 9
        Me.Label33.Name = "Label33"
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(8, 162)
        Me.Label34.Size = New System.Drawing.Size(180, 20)
        Me.Label34.TabIndex = 10
        Me.Label34.Name = "Label34"
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(196, 162)
        Me.Label35.Size = New System.Drawing.Size(180, 20)
        Me.Label35.TabIndex = 11
        Me.Label35.Name = "Label35"
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(8, 188)
        Me.Label36.Size = New System.Drawing.Size(180, 20)
        Me.Label36.TabIndex = 12
        Me.Label36.Name = "Label36"
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(196, 188)
        Me.Label37.Size = New System.Drawing.Size(180, 20)
        Me.Label37.TabIndex = 13
        Me.Label37.Name = "Label37"
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(8, 214)
        Me.Label38.Size = New System.Drawing.Size(180, 20)
        Me.Label38.TabIndex = 14
        Me.Label38.Name = "Label38"
        '
        'SplitButton173
        '
        Me.SplitButton173.Location = New System.Drawing.Point(196, 214)
        Me.SplitButton173.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton173.TabIndex = 15
        Me.SplitButton173.Name = "SplitButton173"
        '
        'SplitButton183
        '
        Me.SplitButton183.Location = New System.Drawing.Point(8, 246)
        Me.SplitButton183.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton183.TabIndex = 16
        Me.SplitButton183.Name = "SplitButton183"
        '
        'SplitButton193
        '
        Me.SplitButton193.Location = New System.Drawing.Point(196, 246)
        Me.SplitButton193.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton193.TabIndex = 17
        Me.SplitButton193.Name = "SplitButton193"
        '
        'SplitButton203
        '
        Me.SplitButton203.Location = New System.Drawing.Point(8, 278)
        Me.SplitButton203.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton203.TabIndex = 18
        Me.SplitButton203.Name = "SplitButton203"
        '
        'SplitButton213
        '
        Me.SplitButton213.Location = New System.Drawing.Point(196, 278)
        Me.SplitButton213.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton213.TabIndex = 19
        Me.SplitButton213.Name = "SplitButton213"
        '
        'SplitButton223
        '
        Me.SplitButton223.Location = New System.Drawing.Point(8, 310)
        Me.SplitButton223.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton223.TabIndex = 20
        Me.SplitButton223.Name = "SplitButton223"
        '
        'SplitButton232
        '
        Me.SplitButton232.Location = New System.Drawing.Point(196, 310)
        Me.SplitButton232.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton232.TabIndex = 21
        Me.SplitButton232.Name = "SplitButton232"
        '
        'SplitButton242
        '
        Me.SplitButton242.Location = New System.Drawing.Point(8, 342)
        Me.SplitButton242.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton242.TabIndex = 22
        Me.SplitButton242.Name = "SplitButton242"
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(196, 342)
        Me.Label39.Size = New System.Drawing.Size(180, 20)
        Me.Label39.TabIndex = 23
        Me.Label39.Name = "Label39"
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(8, 374)
        Me.Label40.Size = New System.Drawing.Size(180, 20)
        Me.Label40.TabIndex = 24
        Me.Label40.Name = "Label40"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(196, 374)
        Me.Button1.Size = New System.Drawing.Size(90, 26)
        Me.Button1.TabIndex = 25
        Me.Button1.Name = "Button1"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(8, 406)
        Me.Button2.Size = New System.Drawing.Size(90, 26)
        Me.Button2.TabIndex = 26
        Me.Button2.Name = "Button2"
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(196, 406)
        Me.CheckBox1.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox1.TabIndex = 27
        Me.CheckBox1.Name = "CheckBox1"
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(8, 438)
        Me.CheckBox2.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox2.TabIndex = 28
        Me.CheckBox2.Name = "CheckBox2"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(196, 438)
        Me.Button3.Size = New System.Drawing.Size(90, 26)
        Me.Button3.TabIndex = 29
        Me.Button3.Name = "Button3"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(8, 470)
        Me.Button4.Size = New System.Drawing.Size(90, 26)
        Me.Button4.TabIndex = 30
        Me.Button4.Name = "Button4"
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(196, 470)
        Me.ComboBox1.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox1.TabIndex = 31
        Me.ComboBox1.Name = "ComboBox1"
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(8, 502)
        Me.CheckBox3.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox3.TabIndex = 32
        Me.CheckBox3.Name = "CheckBox3"
        '
        'ComboBox2
        '
        Me.ComboBox2.Location = New System.Drawing.Point(196, 502)
        Me.ComboBox2.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox2.TabIndex = 33
        Me.ComboBox2.Name = "ComboBox2"
        '
        'ComboBox3
        '
        Me.ComboBox3.Location = New System.Drawing.Point(8, 530)
        Me.ComboBox3.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox3.TabIndex = 34
        Me.ComboBox3.Name = "ComboBox3"
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(196, 530)
        Me.CheckBox4.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox4.TabIndex = 35
        Me.CheckBox4.Name = "CheckBox4"
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(8, 558)
        Me.CheckBox5.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox5.TabIndex = 36
        Me.CheckBox5.Name = "CheckBox5"
        '
        'ComboBox4
        '
        Me.ComboBox4.Location = New System.Drawing.Point(196, 558)
        Me.ComboBox4.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox4.TabIndex = 37
        Me.ComboBox4.Name = "ComboBox4"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(8, 8)
        Me.Button5.Size = New System.Drawing.Size(90, 26)
        Me.Button5.TabIndex = 0
        Me.Button5.Name = "Button5"
        '
        'CheckBox6
        '
        Me.CheckBox6.Location = New System.Drawing.Point(196, 8)
        Me.CheckBox6.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox6.TabIndex = 1
        Me.CheckBox6.Name = "CheckBox6"
        '
        'CheckBox7
        '
        Me.CheckBox7.Location = New System.Drawing.Point(8, 40)
        Me.CheckBox7.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox7.TabIndex = 2
        Me.CheckBox7.Name = "CheckBox7"
        '
        'CheckBox8
        '
        Me.CheckBox8.Location = New System.Drawing.Point(196, 40)
        Me.CheckBox8.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox8.TabIndex = 3
        Me.CheckBox8.Name = "CheckBox8"
        '
        'CheckBox9
        '
        Me.CheckBox9.Location = New System.Drawing.Point(8, 68)
        Me.CheckBox9.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox9.TabIndex = 4
        Me.CheckBox9.Name = "CheckBox9"
        '
        'CheckBox10
        '
        Me.CheckBox10.Location = New System.Drawing.Point(196, 68)
        Me.CheckBox10.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox10.TabIndex = 5
        Me.CheckBox10.Name = "CheckBox10"
        '
        'CheckBox11
        '
        Me.CheckBox11.Location = New System.Drawing.Point(8, 96)
        Me.CheckBox11.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox11.TabIndex = 6
        Me.CheckBox11.Name = "CheckBox11"
        '
        'CheckBox12
        '
        Me.CheckBox12.Location = New System.Drawing.Point(196, 96)
        Me.CheckBox12.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox12.TabIndex = 7
        Me.CheckBox12.Name = "CheckBox12"
        '
        'CheckBox13
        '
        Me.CheckBox13.Location = New System.Drawing.Point(8, 124)
        Me.CheckBox13.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox13.TabIndex = 8
        Me.CheckBox13.Name = "CheckBox13"
        '
        'CheckBox14
        '
        Me.CheckBox14.Location = New System.Drawing.Point(196, 124)
        Me.CheckBox14.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox14.TabIndex = 9
        Me.CheckBox14.Name = "CheckBox14"
        '
        'CheckBox15
        '
        Me.CheckBox15.Location = New System.Drawing.Point(8, 152)
        Me.CheckBox15.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox15.TabIndex = 10
        Me.CheckBox15.Name = "CheckBox15"
        '
        'CheckBox16
        '
        Me.CheckBox16.Location = New System.Drawing.Point(196, 152)
        Me.CheckBox16.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox16.TabIndex = 11
        Me.CheckBox16.Name = "CheckBox16"
        '
        'CheckBox17
        '
        Me.CheckBox17.Location = New System.Drawing.Point(8, 180)
        Me.CheckBox17.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox17.TabIndex = 12
        Me.CheckBox17.Name = "CheckBox17"
        '
        'CheckBox18
        '
        Me.CheckBox18.Location = New System.Drawing.Point(196, 180)
        Me.CheckBox18.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox18.TabIndex = 13
        Me.CheckBox18.Name = "CheckBox18"
        '
        'CheckBox19
        '
        Me.CheckBox19.Location = New System.Drawing.Point(8, 208)
        Me.CheckBox19.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox19.TabIndex = 14
        Me.CheckBox19.Name = "CheckBox19"
        '
        'CheckBox20
        '
        Me.CheckBox20.Location = New System.Drawing.Point(196, 208)
        Me.CheckBox20.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox20.TabIndex = 15
        Me.CheckBox20.Name = "CheckBox20"
        '
        'CheckBox21
        '
        Me.CheckBox21.Location = New System.Drawing.Point(8, 236)
        Me.CheckBox21.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox21.TabIndex = 16
        Me.CheckBox21.Name = "CheckBox21"
        '
        'CheckBox22
        '
        Me.CheckBox22.Location = New System.Drawing.Point(196, 236)
        Me.CheckBox22.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox22.TabIndex = 17
        Me.CheckBox22.Name = "CheckBox22"
        '
        'CheckBox23
        '
        Me.CheckBox23.Location = New System.Drawing.Point(8, 264)
        Me.CheckBox23.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox23.TabIndex = 18
        Me.CheckBox23.Name = "CheckBox23"
        '
        'CheckBox24
        '
        Me.CheckBox24.Location = New System.Drawing.Point(196, 264)
        Me.CheckBox24.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox24.TabIndex = 19
        Me.CheckBox24.Name = "CheckBox24"
        '
        'CheckBox25
        '
        Me.CheckBox25.Location = New System.Drawing.Point(8, 292)
        Me.CheckBox25.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox25.TabIndex = 20
        Me.CheckBox25.Name = "CheckBox25"
        '
        'CheckBox26
        '
        Me.CheckBox26.Location = New System.Drawing.Point(196, 292)
        Me.CheckBox26.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox26.TabIndex = 21
        Me.CheckBox26.Name = "CheckBox26"
        '
        'SplitButton710
        '
        Me.SplitButton710.Location = New System.Drawing.Point(8, 320)
        Me.SplitButton710.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton710.TabIndex = 22
        Me.SplitButton710.Name = "SplitButton710"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(196, 320)
        Me.Label1.Size = New System.Drawing.Size(180, 20)
        Me.Label1.TabIndex = 23
        Me.Label1.Name = "Label1"
        '
        'Label215
        '
        Me.Label215.Location = New System.Drawing.Point(8, 352)
        Me.Label215.Size = New System.Drawing.Size(180, 20)
        Me.Label215.TabIndex = 24
        Me.Label215.Name = "Label215"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(196, 352)
        Me.Label3.Size = New System.Drawing.Size(180, 20)
        Me.Label3.TabIndex = 25
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 378)
        Me.Label4.Size = New System.Drawing.Size(180, 20)
        Me.Label4.TabIndex = 26
        Me.Label4.Name = "Label4"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(196, 378)
        Me.Label5.Size = New System.Drawing.Size(180, 20)
        Me.Label5.TabIndex = 27
        Me.Label5.Name = "Label5"
        '
        'SplitButton122
        '
        Me.SplitButton122.Location = New System.Drawing.Point(8, 404)
        Me.SplitButton122.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton122.TabIndex = 28
        Me.SplitButton122.Name = "SplitButton122"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(196, 404)
        Me.Label6.Size = New System.Drawing.Size(180, 20)
        Me.Label6.TabIndex = 29
        Me.Label6.Name = "Label6"
        '
        'SplitButton132
        '
        Me.SplitButton132.Location = New System.Drawing.Point(8, 436)
        Me.SplitButton132.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton132.TabIndex = 30
        Me.SplitButton132.Name = "SplitButton132"
        '
        'SplitButton142
        '
        Me.SplitButton142.Location = New System.Drawing.Point(196, 436)
        Me.SplitButton142.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton142.TabIndex = 31
        Me.SplitButton142.Name = "SplitButton142"
        '
        'SplitButton152
        '
        Me.SplitButton152.Location = New System.Drawing.Point(8, 468)
        Me.SplitButton152.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton152.TabIndex = 32
        Me.SplitButton152.Name = "SplitButton152"
        '
        'SplitButton162
        '
        Me.SplitButton162.Location = New System.Drawing.Point(196, 468)
        Me.SplitButton162.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton162.TabIndex = 33
        Me.SplitButton162.Name = "SplitButton162"
        '
        'SplitButton172
        '
        Me.SplitButton172.Location = New System.Drawing.Point(8, 500)
        Me.SplitButton172.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton172.TabIndex = 34
        Me.SplitButton172.Name = "SplitButton172"
        '
        'SplitButton182
        '
        Me.SplitButton182.Location = New System.Drawing.Point(196, 500)
        Me.SplitButton182.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton182.TabIndex = 35
        Me.SplitButton182.Name = "SplitButton182"
        '
        'SplitButton192
        '
        Me.SplitButton192.Location = New System.Drawing.Point(8, 532)
        Me.SplitButton192.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton192.TabIndex = 36
        Me.SplitButton192.Name = "SplitButton192"
        '
        'SplitButton202
        '
        Me.SplitButton202.Location = New System.Drawing.Point(196, 532)
        Me.SplitButton202.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton202.TabIndex = 37
        Me.SplitButton202.Name = "SplitButton202"
        '
        'SplitButton212
        '
        Me.SplitButton212.Location = New System.Drawing.Point(8, 8)
        Me.SplitButton212.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton212.TabIndex = 0
        Me.SplitButton212.Name = "SplitButton212"
        '
        'SplitButton222
        '
        Me.SplitButton222.Location = New System.Drawing.Point(196, 8)
        Me.SplitButton222.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton222.TabIndex = 1
        Me.SplitButton222.Name = "SplitButton222"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Location = New System.Drawing.Point(8, 40)
        Me.Panel1.Size = New System.Drawing.Size(376, 40)
        Me.Panel1.TabIndex = 2
        Me.Panel1.Name = "Panel1"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.TabIndex = 0
        Me.Panel2.Name = "Panel2"
        '
        'Panel3
        '
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.TabIndex = 0
        Me.Panel3.Name = "Panel3"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Location = New System.Drawing.Point(8, 86)
        Me.Panel4.Size = New System.Drawing.Size(376, 40)
        Me.Panel4.TabIndex = 3
        Me.Panel4.Name = "Panel4"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Panel6)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.TabIndex = 0
        Me.Panel5.Name = "Panel5"
        '
        'Panel6
        '
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.TabIndex = 0
        Me.Panel6.Name = "Panel6"
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Panel8)
        Me.Panel7.Location = New System.Drawing.Point(8, 132)
        Me.Panel7.Size = New System.Drawing.Size(376, 40)
        Me.Panel7.TabIndex = 4
        Me.Panel7.Name = "Panel7"
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.Panel9)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.TabIndex = 0
        Me.Panel8.Name = "Panel8"
        '
        'Panel9
        '
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.TabIndex = 0
        Me.Panel9.Name = "Panel9"
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.Panel11)
        Me.Panel10.Location = New System.Drawing.Point(8, 178)
        Me.Panel10.Size = New System.Drawing.Size(376, 42)
        Me.Panel10.TabIndex = 5
        Me.Panel10.Name = "Panel10"
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.CheckBox27)
        Me.Panel11.Controls.Add(Me.CheckBox28)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel11.TabIndex = 0
        Me.Panel11.Name = "Panel11"
        '
        'CheckBox27
        '
        Me.CheckBox27.Location = New System.Drawing.Point(8, 6)
        Me.CheckBox27.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox27.TabIndex = 0
        Me.CheckBox27.Name = "CheckBox27"
        '
        'CheckBox28
        '
        Me.CheckBox28.Location = New System.Drawing.Point(196, 6)
        Me.CheckBox28.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox28.TabIndex = 1
        Me.CheckBox28.Name = "CheckBox28"
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.Button6)
        Me.Panel12.Controls.Add(Me.ComboBox5)
        Me.Panel12.Controls.Add(Me.Button7)
        Me.Panel12.Controls.Add(Me.ComboBox6)
        Me.Panel12.Controls.Add(Me.CheckBox29)
        Me.Panel12.Controls.Add(Me.LabelText01)
        Me.Panel12.Controls.Add(Me.LabelText02)
        Me.Panel12.Controls.Add(Me.LabelText03)
        Me.Panel12.Controls.Add(Me.LabelText04)
        Me.Panel12.Controls.Add(Me.LabelText05)
        Me.Panel12.Location = New System.Drawing.Point(8, 226)
        Me.Panel12.Size = New System.Drawing.Size(376, 158)
        Me.Panel12.TabIndex = 6
        Me.Panel12.Name = "Panel12"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(8, 6)
        Me.Button6.Size = New System.Drawing.Size(90, 26)
        Me.Button6.TabIndex = 0
        Me.Button6.Name = "Button6"
        '
        'ComboBox5
        '
        Me.ComboBox5.Location = New System.Drawing.Point(196, 6)
        Me.ComboBox5.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox5.TabIndex = 1
        Me.ComboBox5.Name = "ComboBox5"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(8, 38)
        Me.Button7.Size = New System.Drawing.Size(90, 26)
        Me.Button7.TabIndex = 2
        Me.Button7.Name = "Button7"
        '
        'ComboBox6
        '
        Me.ComboBox6.Location = New System.Drawing.Point(196, 38)
        Me.ComboBox6.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox6.TabIndex = 3
        Me.ComboBox6.Name = "ComboBox6"
        '
        'CheckBox29
        '
        Me.CheckBox29.Location = New System.Drawing.Point(8, 70)
        Me.CheckBox29.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox29.TabIndex = 4
        Me.CheckBox29.Name = "CheckBox29"
        '
        'LabelText01
        '
        Me.LabelText01.Location = New System.Drawing.Point(196, 70)
        Me.LabelText01.Size = New System.Drawing.Size(180, 20)
        Me.LabelText01.TabIndex = 5
        Me.LabelText01.Name = "LabelText01"
        '
        'LabelText02
        '
        Me.LabelText02.Location = New System.Drawing.Point(8, 98)
        Me.LabelText02.Size = New System.Drawing.Size(180, 20)
        Me.LabelText02.TabIndex = 6
        Me.LabelText02.Name = "LabelText02"
        '
        'LabelText03
        '
        Me.LabelText03.Location = New System.Drawing.Point(196, 98)
        Me.LabelText03.Size = New System.Drawing.Size(180, 20)
        Me.LabelText03.TabIndex = 7
        Me.LabelText03.Name = "LabelText03"
        '
        'LabelText04
        '
        Me.LabelText04.Location = New System.Drawing.Point(8, 124)
        Me.LabelText04.Size = New System.Drawing.Size(180, 20)
        Me.LabelText04.TabIndex = 8
        Me.LabelText04.Name = "LabelText04"
        '
        'LabelText05
        '
        Me.LabelText05.Location = New System.Drawing.Point(196, 124)
        Me.LabelText05.Size = New System.Drawing.Size(180, 20)
        Me.LabelText05.TabIndex = 9
        Me.LabelText05.Name = "LabelText05"
        '
        'LabelText06
        '
        Me.LabelText06.Location = New System.Drawing.Point(8, 390)
        Me.LabelText06.Size = New System.Drawing.Size(180, 20)
        Me.LabelText06.TabIndex = 7
        Me.LabelText06.Name = "LabelText06"
        '
        'SplitButtonAction01
        '
        Me.SplitButtonAction01.Location = New System.Drawing.Point(196, 390)
        Me.SplitButtonAction01.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction01.TabIndex = 8
        Me.SplitButtonAction01.Name = "SplitButtonAction01"
        '
        'SplitButtonAction02
        '
        Me.SplitButtonAction02.Location = New System.Drawing.Point(8, 422)
        Me.SplitButtonAction02.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction02.TabIndex = 9
        Me.SplitButtonAction02.Name = "SplitButtonAction02"
        '
        'SplitButtonAction03
        '
        Me.SplitButtonAction03.Location = New System.Drawing.Point(196, 422)
        Me.SplitButtonAction03.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction03.TabIndex = 10
        Me.SplitButtonAction03.Name = "SplitButtonAction03"
        '
        'SplitButtonAction04
        '
        Me.SplitButtonAction04.Location = New System.Drawing.Point(8, 454)
        Me.SplitButtonAction04.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction04.TabIndex = 11
        Me.SplitButtonAction04.Name = "SplitButtonAction04"
        '
        'SplitButtonAction05
        '
        Me.SplitButtonAction05.Location = New System.Drawing.Point(196, 454)
        Me.SplitButtonAction05.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction05.TabIndex = 12
        Me.SplitButtonAction05.Name = "SplitButtonAction05"
        '
        'SplitButtonAction06
        '
        Me.SplitButtonAction06.Location = New System.Drawing.Point(8, 486)
        Me.SplitButtonAction06.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction06.TabIndex = 13
        Me.SplitButtonAction06.Name = "SplitButtonAction06"
        '
        'SplitButtonAction07
        '
        Me.SplitButtonAction07.Location = New System.Drawing.Point(196, 486)
        Me.SplitButtonAction07.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction07.TabIndex = 14
        Me.SplitButtonAction07.Name = "SplitButtonAction07"
        '
        'SplitButtonAction08
        '
        Me.SplitButtonAction08.Location = New System.Drawing.Point(8, 518)
        Me.SplitButtonAction08.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction08.TabIndex = 15
        Me.SplitButtonAction08.Name = "SplitButtonAction08"
        '
        'LabelText07
        '
        Me.LabelText07.Location = New System.Drawing.Point(196, 518)
        Me.LabelText07.Size = New System.Drawing.Size(180, 20)
        Me.LabelText07.TabIndex = 16
        Me.LabelText07.Name = "LabelText07"
        '
        'LabelText08
        '
        Me.LabelText08.Location = New System.Drawing.Point(8, 550)
        Me.LabelText08.Size = New System.Drawing.Size(180, 20)
        Me.LabelText08.TabIndex = 17
        Me.LabelText08.Name = "LabelText08"
        '
        'LabelText09
        '
        Me.LabelText09.Location = New System.Drawing.Point(196, 550)
        Me.LabelText09.Size = New System.Drawing.Size(180, 20)
        Me.LabelText09.TabIndex = 18
        Me.LabelText09.Name = "LabelText09"
        '
        'LabelText10
        '
        Me.LabelText10.Location = New System.Drawing.Point(8, 8)
        Me.LabelText10.Size = New System.Drawing.Size(180, 20)
        Me.LabelText10.TabIndex = 0
        Me.LabelText10.Name = "LabelText10"
        '
        'LabelText11
        '
        Me.LabelText11.Location = New System.Drawing.Point(196, 8)
        Me.LabelText11.Size = New System.Drawing.Size(180, 20)
        Me.LabelText11.TabIndex = 1
        Me.LabelText11.Name = "LabelText11"
        '
        'LabelText12
        '
        Me.LabelText12.Location = New System.Drawing.Point(8, 34)
        Me.LabelText12.Size = New System.Drawing.Size(180, 20)
        Me.LabelText12.TabIndex = 2
        Me.LabelText12.Name = "LabelText12"
        '
        'LabelText13
        '
        Me.LabelText13.Location = New System.Drawing.Point(196, 34)
        Me.LabelText13.Size = New System.Drawing.Size(180, 20)
        Me.LabelText13.TabIndex = 3
        Me.LabelText13.Name = "LabelText13"
        '
        'LabelText14
        '
        Me.LabelText14.Location = New System.Drawing.Point(8, 60)
        Me.LabelText14.Size = New System.Drawing.Size(180, 20)
        Me.LabelText14.TabIndex = 4
        Me.LabelText14.Name = "LabelText14"
        '
        'SplitButtonAction09
        '
        Me.SplitButtonAction09.Location = New System.Drawing.Point(196, 60)
        Me.SplitButtonAction09.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction09.TabIndex = 5
        Me.SplitButtonAction09.Name = "SplitButtonAction09"
        '
        'SplitButtonAction10
        '
        Me.SplitButtonAction10.Location = New System.Drawing.Point(8, 92)
        Me.SplitButtonAction10.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction10.TabIndex = 6
        Me.SplitButtonAction10.Name = "SplitButtonAction10"
        '
        'SplitButtonAction11
        '
        Me.SplitButtonAction11.Location = New System.Drawing.Point(196, 92)
        Me.SplitButtonAction11.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction11.TabIndex = 7
        Me.SplitButtonAction11.Name = "SplitButtonAction11"
        '
        'SplitButtonAction12
        '
        Me.SplitButtonAction12.Location = New System.Drawing.Point(8, 124)
        Me.SplitButtonAction12.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction12.TabIndex = 8
        Me.SplitButtonAction12.Name = "SplitButtonAction12"
        '
        'SplitButtonAction13
        '
        Me.SplitButtonAction13.Location = New System.Drawing.Point(196, 124)
        Me.SplitButtonAction13.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction13.TabIndex = 9
        Me.SplitButtonAction13.Name = "SplitButtonAction13"
        '
        'SplitButtonAction14
        '
        Me.SplitButtonAction14.Location = New System.Drawing.Point(8, 156)
        Me.SplitButtonAction14.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction14.TabIndex = 10
        Me.SplitButtonAction14.Name = "SplitButtonAction14"
        '
        'SplitButtonAction15
        '
        Me.SplitButtonAction15.Location = New System.Drawing.Point(196, 156)
        Me.SplitButtonAction15.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction15.TabIndex = 11
        Me.SplitButtonAction15.Name = "SplitButtonAction15"
        '
        'SplitButtonAction16
        '
        Me.SplitButtonAction16.Location = New System.Drawing.Point(8, 188)
        Me.SplitButtonAction16.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction16.TabIndex = 12
        Me.SplitButtonAction16.Name = "SplitButtonAction16"
        '
        'LabelText15
        '
        Me.LabelText15.Location = New System.Drawing.Point(196, 188)
        Me.LabelText15.Size = New System.Drawing.Size(180, 20)
        Me.LabelText15.TabIndex = 13
        Me.LabelText15.Name = "LabelText15"
        '
        'LabelText16
        '
        Me.LabelText16.Location = New System.Drawing.Point(8, 220)
        Me.LabelText16.Size = New System.Drawing.Size(180, 20)
        Me.LabelText16.TabIndex = 14
        Me.LabelText16.Name = "LabelText16"
        '
        'LabelText17
        '
        Me.LabelText17.Location = New System.Drawing.Point(196, 220)
        Me.LabelText17.Size = New System.Drawing.Size(180, 20)
        Me.LabelText17.TabIndex = 15
        Me.LabelText17.Name = "LabelText17"
        '
        'LabelText18
        '
        Me.LabelText18.Location = New System.Drawing.Point(8, 246)
        Me.LabelText18.Size = New System.Drawing.Size(180, 20)
        Me.LabelText18.TabIndex = 16
        Me.LabelText18.Name = "LabelText18"
        '
        'LabelText19
        '
        Me.LabelText19.Location = New System.Drawing.Point(196, 246)
        Me.LabelText19.Size = New System.Drawing.Size(180, 20)
        Me.LabelText19.TabIndex = 17
        Me.LabelText19.Name = "LabelText19"
        '
        'LabelText20
        '
        Me.LabelText20.Location = New System.Drawing.Point(8, 272)
        Me.LabelText20.Size = New System.Drawing.Size(180, 20)
        Me.LabelText20.TabIndex = 18
        Me.LabelText20.Name = "LabelText20"
        '
        'LabelText21
        '
        Me.LabelText21.Location = New System.Drawing.Point(196, 272)
        Me.LabelText21.Size = New System.Drawing.Size(180, 20)
        Me.LabelText21.TabIndex = 19
        Me.LabelText21.Name = "LabelText21"
        '
        'LabelText22
        '
        Me.LabelText22.Location = New System.Drawing.Point(8, 298)
        Me.LabelText22.Size = New System.Drawing.Size(180, 20)
        Me.LabelText22.TabIndex = 20
        Me.LabelText22.Name = "LabelText22"
        '
        'SplitButtonAction17
        '
        Me.SplitButtonAction17.Location = New System.Drawing.Point(196, 298)
        Me.SplitButtonAction17.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction17.TabIndex = 21
        Me.SplitButtonAction17.Name = "SplitButtonAction17"
        '
        'SplitButtonAction18
        '
        Me.SplitButtonAction18.Location = New System.Drawing.Point(8, 330)
        Me.SplitButtonAction18.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction18.TabIndex = 22
        Me.SplitButtonAction18.Name = "SplitButtonAction18"
        '
        'SplitButtonAction19
        '
        Me.SplitButtonAction19.Location = New System.Drawing.Point(196, 330)
        Me.SplitButtonAction19.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction19.TabIndex = 23
        Me.SplitButtonAction19.Name = "SplitButtonAction19"
        '
        'SplitButtonAction20
        '
        Me.SplitButtonAction20.Location = New System.Drawing.Point(8, 362)
        Me.SplitButtonAction20.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction20.TabIndex = 24
        Me.SplitButtonAction20.Name = "SplitButtonAction20"
        '
        'SplitButtonAction21
        '
        Me.SplitButtonAction21.Location = New System.Drawing.Point(196, 362)
        Me.SplitButtonAction21.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction21.TabIndex = 25
        Me.SplitButtonAction21.Name = "SplitButtonAction21"
        '
        'SplitButtonAction22
        '
        Me.SplitButtonAction22.Location = New System.Drawing.Point(8, 394)
        Me.SplitButtonAction22.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction22.TabIndex = 26
        Me.SplitButtonAction22.Name = "SplitButtonAction22"
        '
        'SplitButtonAction23
        '
        Me.SplitButtonAction23.Location = New System.Drawing.Point(196, 394)
        Me.SplitButtonAction23.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction23.TabIndex = 27
        Me.SplitButtonAction23.Name = "SplitButtonAction23"
        '
        'SplitButtonAction24
        '
        Me.SplitButtonAction24.Location = New System.Drawing.Point(8, 426)
        Me.SplitButtonAction24.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction24.TabIndex = 28
        Me.SplitButtonAction24.Name = "SplitButtonAction24"
        '
        'LabelText23
        '
        Me.LabelText23.Location = New System.Drawing.Point(196, 426)
        Me.LabelText23.Size = New System.Drawing.Size(180, 20)
        Me.LabelText23.TabIndex = 29
        Me.LabelText23.Name = "LabelText23"
        '
        'LabelText24
        '
        Me.LabelText24.Location = New System.Drawing.Point(8, 458)
        Me.LabelText24.Size = New System.Drawing.Size(180, 20)
        Me.LabelText24.TabIndex = 30
        Me.LabelText24.Name = "LabelText24"
        '
        'LabelText25
        '
        Me.LabelText25.Location = New System.Drawing.Point(196, 458)
        Me.LabelText25.Size = New System.Drawing.Size(180, 20)
        Me.LabelText25.TabIndex = 31
        Me.LabelText25.Name = "LabelText25"
        '
        'LabelText26
        '
        Me.LabelText26.Location = New System.Drawing.Point(8, 484)
        Me.LabelText26.Size = New System.Drawing.Size(180, 20)
        Me.LabelText26.TabIndex = 32
        Me.LabelText26.Name = "LabelText26"
        '
        'LabelText27
        '
        Me.LabelText27.Location = New System.Drawing.Point(196, 484)
        Me.LabelText27.Size = New System.Drawing.Size(180, 20)
        Me.LabelText27.TabIndex = 33
        Me.LabelText27.Name = "LabelText27"
        '
        'LabelText28
        '
        Me.LabelText28.Location = New System.Drawing.Point(8, 510)
        Me.LabelText28.Size = New System.Drawing.Size(180, 20)
        Me.LabelText28.TabIndex = 34
        Me.LabelText28.Name = "LabelText28"
        '
        'LabelText29
        '
        Me.LabelText29.Location = New System.Drawing.Point(196, 510)
        Me.LabelText29.Size = New System.Drawing.Size(180, 20)
        Me.LabelText29.TabIndex = 35
        Me.LabelText29.Name = "LabelText29"
        '
        'LabelText30
        '
        Me.LabelText30.Location = New System.Drawing.Point(8, 536)
        Me.LabelText30.Size = New System.Drawing.Size(180, 20)
        Me.LabelText30.TabIndex = 36
        Me.LabelText30.Name = "LabelText30"
        '
        'SplitButtonAction25
        '
        Me.SplitButtonAction25.Location = New System.Drawing.Point(196, 536)
        Me.SplitButtonAction25.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction25.TabIndex = 37
        Me.SplitButtonAction25.Name = "SplitButtonAction25"
        '
        'SplitButtonAction26
        '
        Me.SplitButtonAction26.Location = New System.Drawing.Point(8, 8)
        Me.SplitButtonAction26.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction26.TabIndex = 0
        Me.SplitButtonAction26.Name = "SplitButtonAction26"
        '
        'SplitButtonAction27
        '
        Me.SplitButtonAction27.Location = New System.Drawing.Point(196, 8)
        Me.SplitButtonAction27.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction27.TabIndex = 1
        Me.SplitButtonAction27.Name = "SplitButtonAction27"
        '
        'SplitButtonAction28
        '
        Me.SplitButtonAction28.Location = New System.Drawing.Point(8, 40)
        Me.SplitButtonAction28.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction28.TabIndex = 2
        Me.SplitButtonAction28.Name = "SplitButtonAction28"
        '
        'SplitButtonAction29
        '
        Me.SplitButtonAction29.Location = New System.Drawing.Point(196, 40)
        Me.SplitButtonAction29.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction29.TabIndex = 3
        Me.SplitButtonAction29.Name = "SplitButtonAction29"
        '
        'SplitButtonAction30
        '
        Me.SplitButtonAction30.Location = New System.Drawing.Point(8, 72)
        Me.SplitButtonAction30.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction30.TabIndex = 4
        Me.SplitButtonAction30.Name = "SplitButtonAction30"
        '
        'SplitButtonAction31
        '
        Me.SplitButtonAction31.Location = New System.Drawing.Point(196, 72)
        Me.SplitButtonAction31.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction31.TabIndex = 5
        Me.SplitButtonAction31.Name = "SplitButtonAction31"
        '
        'SplitButtonAction32
        '
        Me.SplitButtonAction32.Location = New System.Drawing.Point(8, 104)
        Me.SplitButtonAction32.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction32.TabIndex = 6
        Me.SplitButtonAction32.Name = "SplitButtonAction32"
        '
        'LabelText31
        '
        Me.LabelText31.Location = New System.Drawing.Point(196, 104)
        Me.LabelText31.Size = New System.Drawing.Size(180, 20)
        Me.LabelText31.TabIndex = 7
        Me.LabelText31.Name = "LabelText31"
        '
        'LabelText32
        '
        Me.LabelText32.Location = New System.Drawing.Point(8, 136)
        Me.LabelText32.Size = New System.Drawing.Size(180, 20)
        Me.LabelText32.TabIndex = 8
        Me.LabelText32.Name = "LabelText32"
        '
        'LabelText33
        '
        Me.LabelText33.Location = New System.Drawing.Point(196, 136)
        Me.LabelText33.Size = New System.Drawing.Size(180, 20)
        Me.LabelText33.TabIndex = 9
        Me.LabelText33.Name = "LabelText33"
        '
        'LabelText34
        '
        Me.LabelText34.Location = New System.Drawing.Point(8, 162)
        Me.LabelText34.Size = New System.Drawing.Size(180, 20)
        Me.LabelText34.TabIndex = 10
        Me.LabelText34.Name = "LabelText34"
        '
        'LabelText35
        '
        Me.LabelText35.Location = New System.Drawing.Point(196, 162)
        Me.LabelText35.Size = New System.Drawing.Size(180, 20)
        Me.LabelText35.TabIndex = 11
        Me.LabelText35.Name = "LabelText35"
        '
        'LabelText36
        '
        Me.LabelText36.Location = New System.Drawing.Point(8, 188)
        Me.LabelText36.Size = New System.Drawing.Size(180, 20)
        Me.LabelText36.TabIndex = 12
        Me.LabelText36.Name = "LabelText36"
        '
        'LabelText37
        '
        Me.LabelText37.Location = New System.Drawing.Point(196, 188)
        Me.LabelText37.Size = New System.Drawing.Size(180, 20)
        Me.LabelText37.TabIndex = 13
        Me.LabelText37.Name = "LabelText37"
        '
        'LabelText38
        '
        Me.LabelText38.Location = New System.Drawing.Point(8, 214)
        Me.LabelText38.Size = New System.Drawing.Size(180, 20)
        Me.LabelText38.TabIndex = 14
        Me.LabelText38.Name = "LabelText38"
        '
        'SplitButtonAction33
        '
        Me.SplitButtonAction33.Location = New System.Drawing.Point(196, 214)
        Me.SplitButtonAction33.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction33.TabIndex = 15
        Me.SplitButtonAction33.Name = "SplitButtonAction33"
        '
        'SplitButtonAction34
        '
        Me.SplitButtonAction34.Location = New System.Drawing.Point(8, 246)
        Me.SplitButtonAction34.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction34.TabIndex = 16
        Me.SplitButtonAction34.Name = "SplitButtonAction34"
        '
        'SplitButtonAction35
        '
        Me.SplitButtonAction35.Location = New System.Drawing.Point(196, 246)
        Me.SplitButtonAction35.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction35.TabIndex = 17
        Me.SplitButtonAction35.Name = "SplitButtonAction35"
        '
        'SplitButtonAction36
        '
        Me.SplitButtonAction36.Location = New System.Drawing.Point(8, 278)
        Me.SplitButtonAction36.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction36.TabIndex = 18
        Me.SplitButtonAction36.Name = "SplitButtonAction36"
        '
        'SplitButtonAction37
        '
        Me.SplitButtonAction37.Location = New System.Drawing.Point(196, 278)
        Me.SplitButtonAction37.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction37.TabIndex = 19
        Me.SplitButtonAction37.Name = "SplitButtonAction37"
        '
        'SplitButtonAction38
        '
        Me.SplitButtonAction38.Location = New System.Drawing.Point(8, 310)
        Me.SplitButtonAction38.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction38.TabIndex = 20
        Me.SplitButtonAction38.Name = "SplitButtonAction38"
        '
        'SplitButtonAction39
        '
        Me.SplitButtonAction39.Location = New System.Drawing.Point(196, 310)
        Me.SplitButtonAction39.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction39.TabIndex = 21
        Me.SplitButtonAction39.Name = "SplitButtonAction39"
        '
        'SplitButtonAction40
        '
        Me.SplitButtonAction40.Location = New System.Drawing.Point(8, 342)
        Me.SplitButtonAction40.Size = New System.Drawing.Size(90, 26)
        Me.SplitButtonAction40.TabIndex = 22
        Me.SplitButtonAction40.Name = "SplitButtonAction40"
        '
        'LabelText39
        '
        Me.LabelText39.Location = New System.Drawing.Point(196, 342)
        Me.LabelText39.Size = New System.Drawing.Size(180, 20)
        Me.LabelText39.TabIndex = 23
        Me.LabelText39.Name = "LabelText39"
        '
        'LabelText40
        '
        Me.LabelText40.Location = New System.Drawing.Point(8, 374)
        Me.LabelText40.Size = New System.Drawing.Size(180, 20)
        Me.LabelText40.TabIndex = 24
        Me.LabelText40.Name = "LabelText40"
        '
        'LabelText41
        '
        Me.LabelText41.Location = New System.Drawing.Point(196, 374)
        Me.LabelText41.Size = New System.Drawing.Size(180, 20)
        Me.LabelText41.TabIndex = 25
        Me.LabelText41.Name = "LabelText41"
        '
        'LoadMenuItem
        '
        Me.LoadMenuItem.Name = "LoadMenuItem"
        '
        'Menu_Help
        '
        Me.Menu_Help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OnlineHelpMenuItem, Me.SaveMenuItem2})
        Me.Menu_Help.Name = "Menu_Help"
        '
        'OnlineHelpMenuItem
        '
        Me.OnlineHelpMenuItem.Name = "OnlineHelpMenuItem"
        '
        'OptionsPanel6
        '
        Me.OptionsPanel6.Controls.Add(Me.OnlineHelpButton)
        Me.OptionsPanel6.Controls.Add(Me.TitleHeadingLine)
        Me.OptionsPanel6.Controls.Add(Me.ShapeHost)
        Me.OptionsPanel6.Controls.Add(Me.TitleUnderline3)
        Me.OptionsPanel6.Controls.Add(Me.SectionHeadingOne)
        Me.OptionsPanel6.Controls.Add(Me.SectionHeadingTwo)
        Me.OptionsPanel6.Controls.Add(Me.SectionHeadingThree)
        Me.OptionsPanel6.Controls.Add(Me.SectionHeadingFour)
        Me.OptionsPanel6.Controls.Add(Me.XAxisLabel2)
        Me.OptionsPanel6.Controls.Add(Me.YAxisLabel2)
        Me.OptionsPanel6.Location = New System.Drawing.Point(8, 400)
        Me.OptionsPanel6.Size = New System.Drawing.Size(376, 222)
        Me.OptionsPanel6.TabIndex = 26
        Me.OptionsPanel6.Name = "OptionsPanel6"
        '
        'SaveMenuItem2
        '
        Me.SaveMenuItem2.Name = "SaveMenuItem2"
        '
        'OnlineHelpButton
        '
        Me.OnlineHelpButton.Location = New System.Drawing.Point(8, 6)
        Me.OnlineHelpButton.Size = New System.Drawing.Size(90, 26)
        Me.OnlineHelpButton.TabIndex = 0
        Me.OnlineHelpButton.Name = "OnlineHelpButton"
        '
        'TitleHeadingLine
        '
        Me.TitleHeadingLine.Location = New System.Drawing.Point(8, 38)
        Me.TitleHeadingLine.Size = New System.Drawing.Size(364, 8)
        Me.TitleHeadingLine.TabIndex = 1
        Me.TitleHeadingLine.Name = "TitleHeadingLine"
        '
        'FrameRectangle
        '
        Me.FrameRectangle.Location = New System.Drawing.Point(4, 4)
        Me.FrameRectangle.Size = New System.Drawing.Size(300, 40)
        '
        'ShapeHost
        '
        Me.ShapeHost.Location = New System.Drawing.Point(8, 52)
        Me.ShapeHost.Size = New System.Drawing.Size(364, 60)
        Me.ShapeHost.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.FrameRectangle})
        Me.ShapeHost.TabIndex = 2
        Me.ShapeHost.Name = "ShapeHost"
        '
        'TitleUnderline3
        '
        Me.TitleUnderline3.Location = New System.Drawing.Point(8, 118)
        Me.TitleUnderline3.Size = New System.Drawing.Size(364, 8)
        Me.TitleUnderline3.TabIndex = 3
        Me.TitleUnderline3.Name = "TitleUnderline3"
        '
        'SectionHeadingOne
        '
        Me.SectionHeadingOne.Location = New System.Drawing.Point(8, 132)
        Me.SectionHeadingOne.Size = New System.Drawing.Size(364, 8)
        Me.SectionHeadingOne.TabIndex = 4
        Me.SectionHeadingOne.Name = "SectionHeadingOne"
        '
        'SectionHeadingTwo
        '
        Me.SectionHeadingTwo.Location = New System.Drawing.Point(8, 146)
        Me.SectionHeadingTwo.Size = New System.Drawing.Size(364, 8)
        Me.SectionHeadingTwo.TabIndex = 5
        Me.SectionHeadingTwo.Name = "SectionHeadingTwo"
        '
        'SectionHeadingThree
        '
        Me.SectionHeadingThree.Location = New System.Drawing.Point(8, 160)
        Me.SectionHeadingThree.Size = New System.Drawing.Size(364, 8)
        Me.SectionHeadingThree.TabIndex = 6
        Me.SectionHeadingThree.Name = "SectionHeadingThree"
        '
        'SectionHeadingFour
        '
        Me.SectionHeadingFour.Location = New System.Drawing.Point(8, 174)
        Me.SectionHeadingFour.Size = New System.Drawing.Size(364, 8)
        Me.SectionHeadingFour.TabIndex = 7
        Me.SectionHeadingFour.Name = "SectionHeadingFour"
        '
        'XAxisLabel2
        '
        Me.XAxisLabel2.Location = New System.Drawing.Point(8, 188)
        Me.XAxisLabel2.Size = New System.Drawing.Size(180, 20)
        Me.XAxisLabel2.TabIndex = 8
        Me.XAxisLabel2.Name = "XAxisLabel2"
        '
        'YAxisLabel2
        '
        Me.YAxisLabel2.Location = New System.Drawing.Point(196, 188)
        Me.YAxisLabel2.Size = New System.Drawing.Size(180, 20)
        Me.YAxisLabel2.TabIndex = 9
        Me.YAxisLabel2.Name = "YAxisLabel2"
        '
        'ZoomLabel
        '
        Me.ZoomLabel.Location = New System.Drawing.Point(8, 628)
        Me.ZoomLabel.Size = New System.Drawing.Size(180, 20)
        Me.ZoomLabel.TabIndex = 27
        Me.ZoomLabel.Name = "ZoomLabel"
        '
        'MarkerLabel
        '
        Me.MarkerLabel.Location = New System.Drawing.Point(8, 8)
        Me.MarkerLabel.Size = New System.Drawing.Size(180, 20)
        Me.MarkerLabel.TabIndex = 0
        Me.MarkerLabel.Name = "MarkerLabel"
        '
        'SizeLabel
        '
        Me.SizeLabel.Location = New System.Drawing.Point(196, 8)
        Me.SizeLabel.Size = New System.Drawing.Size(180, 20)
        Me.SizeLabel.TabIndex = 1
        Me.SizeLabel.Name = "SizeLabel"
        '
        'XMinSplit
        '
        Me.XMinSplit.Location = New System.Drawing.Point(8, 34)
        Me.XMinSplit.Size = New System.Drawing.Size(90, 26)
        Me.XMinSplit.TabIndex = 2
        Me.XMinSplit.Name = "XMinSplit"
        '
        'XMaxSplit
        '
        Me.XMaxSplit.Location = New System.Drawing.Point(196, 34)
        Me.XMaxSplit.Size = New System.Drawing.Size(90, 26)
        Me.XMaxSplit.TabIndex = 3
        Me.XMaxSplit.Name = "XMaxSplit"
        '
        'YMinSplit
        '
        Me.YMinSplit.Location = New System.Drawing.Point(8, 66)
        Me.YMinSplit.Size = New System.Drawing.Size(90, 26)
        Me.YMinSplit.TabIndex = 4
        Me.YMinSplit.Name = "YMinSplit"
        '
        'YMaxSplit
        '
        Me.YMaxSplit.Location = New System.Drawing.Point(196, 66)
        Me.YMaxSplit.Size = New System.Drawing.Size(90, 26)
        Me.YMaxSplit.TabIndex = 5
        Me.YMaxSplit.Name = "YMaxSplit"
        '
        'ColorSplit
        '
        Me.ColorSplit.Location = New System.Drawing.Point(8, 98)
        Me.ColorSplit.Size = New System.Drawing.Size(90, 26)
        Me.ColorSplit.TabIndex = 6
        Me.ColorSplit.Name = "ColorSplit"
        '
        'ShapeSplit
        '
        Me.ShapeSplit.Location = New System.Drawing.Point(196, 98)
        Me.ShapeSplit.Size = New System.Drawing.Size(90, 26)
        Me.ShapeSplit.TabIndex = 7
        Me.ShapeSplit.Name = "ShapeSplit"
        '
        'FontSplit
        '
        Me.FontSplit.Location = New System.Drawing.Point(8, 130)
        Me.FontSplit.Size = New System.Drawing.Size(90, 26)
        Me.FontSplit.TabIndex = 8
        Me.FontSplit.Name = "FontSplit"
        '
        'LineSplit
        '
        Me.LineSplit.Location = New System.Drawing.Point(196, 130)
        Me.LineSplit.Size = New System.Drawing.Size(90, 26)
        Me.LineSplit.TabIndex = 9
        Me.LineSplit.Name = "LineSplit"
        '
        'LegendLabel
        '
        Me.LegendLabel.Location = New System.Drawing.Point(8, 162)
        Me.LegendLabel.Size = New System.Drawing.Size(180, 20)
        Me.LegendLabel.TabIndex = 10
        Me.LegendLabel.Name = "LegendLabel"
        '
        'GroupLabel
        '
        Me.GroupLabel.Location = New System.Drawing.Point(196, 162)
        Me.GroupLabel.Size = New System.Drawing.Size(180, 20)
        Me.GroupLabel.TabIndex = 11
        Me.GroupLabel.Name = "GroupLabel"
        '
        'FilterLabel
        '
        Me.FilterLabel.Location = New System.Drawing.Point(8, 188)
        Me.FilterLabel.Size = New System.Drawing.Size(180, 20)
        Me.FilterLabel.TabIndex = 12
        Me.FilterLabel.Name = "FilterLabel"
        '
        'StatusLabel
        '
        Me.StatusLabel.Location = New System.Drawing.Point(196, 188)
        Me.StatusLabel.Size = New System.Drawing.Size(180, 20)
        Me.StatusLabel.TabIndex = 13
        Me.StatusLabel.Name = "StatusLabel"
        '
        'PointSizeSplit
        '
        Me.PointSizeSplit.Location = New System.Drawing.Point(8, 214)
        Me.PointSizeSplit.Size = New System.Drawing.Size(90, 26)
        Me.PointSizeSplit.TabIndex = 14
        Me.PointSizeSplit.Name = "PointSizeSplit"
        '
        'PointColorSplit
        '
        Me.PointColorSplit.Location = New System.Drawing.Point(196, 214)
        Me.PointColorSplit.Size = New System.Drawing.Size(90, 26)
        Me.PointColorSplit.TabIndex = 15
        Me.PointColorSplit.Name = "PointColorSplit"
        '
        'AxisScaleSplit
        '
        Me.AxisScaleSplit.Location = New System.Drawing.Point(8, 246)
        Me.AxisScaleSplit.Size = New System.Drawing.Size(90, 26)
        Me.AxisScaleSplit.TabIndex = 16
        Me.AxisScaleSplit.Name = "AxisScaleSplit"
        '
        'GridSplit
        '
        Me.GridSplit.Location = New System.Drawing.Point(196, 246)
        Me.GridSplit.Size = New System.Drawing.Size(90, 26)
        Me.GridSplit.TabIndex = 17
        Me.GridSplit.Name = "GridSplit"
        '
        'RangeLabel
        '
        Me.RangeLabel.Location = New System.Drawing.Point(8, 278)
        Me.RangeLabel.Size = New System.Drawing.Size(180, 20)
        Me.RangeLabel.TabIndex = 18
        Me.RangeLabel.Name = "RangeLabel"
        '
        'MinLabel
        '
        Me.MinLabel.Location = New System.Drawing.Point(196, 278)
        Me.MinLabel.Size = New System.Drawing.Size(180, 20)
        Me.MinLabel.TabIndex = 19
        Me.MinLabel.Name = "MinLabel"
        '
        'MaxLabel
        '
        Me.MaxLabel.Location = New System.Drawing.Point(8, 304)
        Me.MaxLabel.Size = New System.Drawing.Size(180, 20)
        Me.MaxLabel.TabIndex = 20
        Me.MaxLabel.Name = "MaxLabel"
        '
        'CountLabel
        '
        Me.CountLabel.Location = New System.Drawing.Point(196, 304)
        Me.CountLabel.Size = New System.Drawing.Size(180, 20)
        Me.CountLabel.TabIndex = 21
        Me.CountLabel.Name = "CountLabel"
        '
        'SaveSplit
        '
        Me.SaveSplit.Location = New System.Drawing.Point(8, 330)
        Me.SaveSplit.Size = New System.Drawing.Size(90, 26)
        Me.SaveSplit.TabIndex = 22
        Me.SaveSplit.Name = "SaveSplit"
        '
        'ExportSplit
        '
        Me.ExportSplit.Location = New System.Drawing.Point(196, 330)
        Me.ExportSplit.Size = New System.Drawing.Size(90, 26)
        Me.ExportSplit.TabIndex = 23
        Me.ExportSplit.Name = "ExportSplit"
        '
        'PrintSplit
        '
        Me.PrintSplit.Location = New System.Drawing.Point(8, 362)
        Me.PrintSplit.Size = New System.Drawing.Size(90, 26)
        Me.PrintSplit.TabIndex = 24
        Me.PrintSplit.Name = "PrintSplit"
        '
        'ResetSplit
        '
        Me.ResetSplit.Location = New System.Drawing.Point(196, 362)
        Me.ResetSplit.Size = New System.Drawing.Size(90, 26)
        Me.ResetSplit.TabIndex = 25
        Me.ResetSplit.Name = "ResetSplit"
        '
        'PlotTab
        '
        Me.PlotTab.Controls.Add(Me.ShowOutliersCheck)
        Me.PlotTab.Controls.Add(Me.ShowConfidenceCheck)
        Me.PlotTab.Controls.Add(Me.ShowMarginalCheck)
        Me.PlotTab.Controls.Add(Me.ShowDiagonalCheck)
        Me.PlotTab.Controls.Add(Me.ShowFrameCheck)
        Me.PlotTab.Controls.Add(Me.AutoScaleCheck)
        Me.PlotTab.Controls.Add(Me.OptionsPanel2)
        Me.PlotTab.Controls.Add(Me.ZoomInButton)
        Me.PlotTab.Controls.Add(Me.ZoomOutButton)
        Me.PlotTab.Controls.Add(Me.ResetZoomButton)
        Me.PlotTab.Controls.Add(Me.PanLeftButton)
        Me.PlotTab.Controls.Add(Me.PanRightButton)
        Me.PlotTab.Controls.Add(Me.PanUpButton)
        Me.PlotTab.Controls.Add(Me.PanDownButton)
        Me.PlotTab.Controls.Add(Me.SelectAllButton)
        Me.PlotTab.Controls.Add(Me.ClearSelectionButton)
        Me.PlotTab.Controls.Add(Me.InvertSelectionButton)
        Me.PlotTab.Controls.Add(Me.ExportPngButton)
        Me.PlotTab.Controls.Add(Me.ExportSvgButton)
        Me.PlotTab.Controls.Add(Me.ExportCsvButton)
        Me.PlotTab.Controls.Add(Me.CopyImageButton)
        Me.PlotTab.Controls.Add(Me.PrintButton)
        Me.PlotTab.Controls.Add(Me.RefreshButton)
        Me.PlotTab.Controls.Add(Me.ApplyButton)
        Me.PlotTab.Controls.Add(Me.CancelButton)
        Me.PlotTab.Controls.Add(Me.CloseButton)
        Me.PlotTab.Controls.Add(Me.HeadingRule)
        Me.PlotTab.Controls.Add(Me.ActionButton01)
        Me.PlotTab.AutoScroll = True
        Me.PlotTab.BackColor = System.Drawing.Color.White
        Me.PlotTab.UseVisualStyleBackColor = False
        Me.PlotTab.Name = "PlotTab"
        '
        'RunButton
        '
        Me.RunButton.Location = New System.Drawing.Point(8, 394)
        Me.RunButton.Size = New System.Drawing.Size(90, 26)
        Me.RunButton.TabIndex = 26
        Me.RunButton.Name = "RunButton"
        '
        'HeaderPanel2
        '
        Me.HeaderPanel2.Controls.Add(Me.FooterPanel2)
        Me.HeaderPanel2.Location = New System.Drawing.Point(8, 426)
        Me.HeaderPanel2.Size = New System.Drawing.Size(376, 172)
        Me.HeaderPanel2.TabIndex = 27
        Me.HeaderPanel2.Name = "HeaderPanel2"
        '
        'OptionsTab
        '
        Me.OptionsTab.Controls.Add(Me.ActionButton02)
        Me.OptionsTab.Controls.Add(Me.PlotPanel01)
        Me.OptionsTab.Controls.Add(Me.PlotPanel04)
        Me.OptionsTab.Controls.Add(Me.PlotPanel05)
        Me.OptionsTab.Controls.Add(Me.ActionButton10)
        Me.OptionsTab.Controls.Add(Me.ActionButton11)
        Me.OptionsTab.Controls.Add(Me.PlotPanel06)
        Me.OptionsTab.Controls.Add(Me.PlotPanel07)
        Me.OptionsTab.Controls.Add(Me.PlotPanel08)
        Me.OptionsTab.Controls.Add(Me.PlotPanel09)
        Me.OptionsTab.AutoScroll = True
        Me.OptionsTab.BackColor = System.Drawing.Color.White
        Me.OptionsTab.UseVisualStyleBackColor = False
        Me.OptionsTab.Name = "OptionsTab"
        '
        'FooterPanel2
        '
        Me.FooterPanel2.Controls.Add(Me.ShowGridCheck2)
        Me.FooterPanel2.Controls.Add(Me.ShowLegendCheck2)
        Me.FooterPanel2.Controls.Add(Me.ShowTrendCheck2)
        Me.FooterPanel2.Controls.Add(Me.ShowLabelsCheck2)
        Me.FooterPanel2.Controls.Add(Me.ShowMeanCheck)
        Me.FooterPanel2.Controls.Add(Me.ShowRegressionCheck2)
        Me.FooterPanel2.Controls.Add(Me.ShowResidualsCheck)
        Me.FooterPanel2.Controls.Add(Me.LogXCheck)
        Me.FooterPanel2.Controls.Add(Me.LogYCheck)
        Me.FooterPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FooterPanel2.TabIndex = 0
        Me.FooterPanel2.Name = "FooterPanel2"
        '
        'ShowGridCheck2
        '
        Me.ShowGridCheck2.Location = New System.Drawing.Point(8, 24)
        Me.ShowGridCheck2.Size = New System.Drawing.Size(180, 22)
        Me.ShowGridCheck2.TabIndex = 0
        Me.ShowGridCheck2.Name = "ShowGridCheck2"
        '
        'ShowLegendCheck2
        '
        Me.ShowLegendCheck2.Location = New System.Drawing.Point(196, 24)
        Me.ShowLegendCheck2.Size = New System.Drawing.Size(180, 22)
        Me.ShowLegendCheck2.TabIndex = 1
        Me.ShowLegendCheck2.Name = "ShowLegendCheck2"
        '
        'ShowTrendCheck2
        '
        Me.ShowTrendCheck2.Location = New System.Drawing.Point(8, 52)
        Me.ShowTrendCheck2.Size = New System.Drawing.Size(180, 22)
        Me.ShowTrendCheck2.TabIndex = 2
        Me.ShowTrendCheck2.Name = "ShowTrendCheck2"
        '
        'ShowLabelsCheck2
        '
        Me.ShowLabelsCheck2.Location = New System.Drawing.Point(196, 52)
        Me.ShowLabelsCheck2.Size = New System.Drawing.Size(180, 22)
        Me.ShowLabelsCheck2.TabIndex = 3
        Me.ShowLabelsCheck2.Name = "ShowLabelsCheck2"
        '
        'ShowMeanCheck
        '
        Me.ShowMeanCheck.Location = New System.Drawing.Point(8, 80)
        Me.ShowMeanCheck.Size = New System.Drawing.Size(180, 22)
        Me.ShowMeanCheck.TabIndex = 4
        Me.ShowMeanCheck.Name = "ShowMeanCheck"
        '
        'ShowRegressionCheck2
        '
        Me.ShowRegressionCheck2.Location = New System.Drawing.Point(196, 80)
        Me.ShowRegressionCheck2.Size = New System.Drawing.Size(180, 22)
        Me.ShowRegressionCheck2.TabIndex = 5
        Me.ShowRegressionCheck2.Name = "ShowRegressionCheck2"
        '
        'ShowResidualsCheck
        '
        Me.ShowResidualsCheck.Location = New System.Drawing.Point(8, 108)
        Me.ShowResidualsCheck.Size = New System.Drawing.Size(180, 22)
        Me.ShowResidualsCheck.TabIndex = 6
        Me.ShowResidualsCheck.Name = "ShowResidualsCheck"
        '
        'LogXCheck
        '
        Me.LogXCheck.Location = New System.Drawing.Point(196, 108)
        Me.LogXCheck.Size = New System.Drawing.Size(180, 22)
        Me.LogXCheck.TabIndex = 7
        Me.LogXCheck.Name = "LogXCheck"
        '
        'LogYCheck
        '
        Me.LogYCheck.Location = New System.Drawing.Point(8, 136)
        Me.LogYCheck.Size = New System.Drawing.Size(180, 22)
        Me.LogYCheck.TabIndex = 8
        Me.LogYCheck.Name = "LogYCheck"
        '
        'ShowOutliersCheck
        '
        Me.ShowOutliersCheck.Location = New System.Drawing.Point(8, 8)
        Me.ShowOutliersCheck.Size = New System.Drawing.Size(180, 22)
        Me.ShowOutliersCheck.TabIndex = 0
        Me.ShowOutliersCheck.Name = "ShowOutliersCheck"
        '
        'ShowConfidenceCheck
        '
        Me.ShowConfidenceCheck.Location = New System.Drawing.Point(196, 8)
        Me.ShowConfidenceCheck.Size = New System.Drawing.Size(180, 22)
        Me.ShowConfidenceCheck.TabIndex = 1
        Me.ShowConfidenceCheck.Name = "ShowConfidenceCheck"
        '
        'ShowMarginalCheck
        '
        Me.ShowMarginalCheck.Location = New System.Drawing.Point(8, 36)
        Me.ShowMarginalCheck.Size = New System.Drawing.Size(180, 22)
        Me.ShowMarginalCheck.TabIndex = 2
        Me.ShowMarginalCheck.Name = "ShowMarginalCheck"
        '
        'ShowDiagonalCheck
        '
        Me.ShowDiagonalCheck.Location = New System.Drawing.Point(196, 36)
        Me.ShowDiagonalCheck.Size = New System.Drawing.Size(180, 22)
        Me.ShowDiagonalCheck.TabIndex = 3
        Me.ShowDiagonalCheck.Name = "ShowDiagonalCheck"
        '
        'ShowFrameCheck
        '
        Me.ShowFrameCheck.Location = New System.Drawing.Point(8, 64)
        Me.ShowFrameCheck.Size = New System.Drawing.Size(180, 22)
        Me.ShowFrameCheck.TabIndex = 4
        Me.ShowFrameCheck.Name = "ShowFrameCheck"
        '
        'AutoScaleCheck
        '
        Me.AutoScaleCheck.Location = New System.Drawing.Point(196, 64)
        Me.AutoScaleCheck.Size = New System.Drawing.Size(180, 22)
        Me.AutoScaleCheck.TabIndex = 5
        Me.AutoScaleCheck.Name = "AutoScaleCheck"
        '
        'OptionsPanel2
        '
        Me.OptionsPanel2.Controls.Add(Me.ColorPresetSplit)
        Me.OptionsPanel2.Controls.Add(Me.MarkerPresetSplit)
        Me.OptionsPanel2.Controls.Add(Me.FontPresetSplit)
        Me.OptionsPanel2.Controls.Add(Me.LinePresetSplit)
        Me.OptionsPanel2.Controls.Add(Me.AxisPresetSplit)
        Me.OptionsPanel2.Controls.Add(Me.GridPresetSplit)
        Me.OptionsPanel2.Controls.Add(Me.ZoomPresetSplit)
        Me.OptionsPanel2.Controls.Add(Me.SizePresetSplit)
        Me.OptionsPanel2.Controls.Add(Me.ShapePresetSplit)
        Me.OptionsPanel2.Controls.Add(Me.ThemePresetSplit)
        Me.OptionsPanel2.Location = New System.Drawing.Point(8, 92)
        Me.OptionsPanel2.Size = New System.Drawing.Size(376, 174)
        Me.OptionsPanel2.TabIndex = 6
        Me.OptionsPanel2.Name = "OptionsPanel2"
        '
        'ColorPresetSplit
        '
        Me.ColorPresetSplit.Location = New System.Drawing.Point(8, 6)
        Me.ColorPresetSplit.Size = New System.Drawing.Size(90, 26)
        Me.ColorPresetSplit.TabIndex = 0
        Me.ColorPresetSplit.Name = "ColorPresetSplit"
        '
        'MarkerPresetSplit
        '
        Me.MarkerPresetSplit.Location = New System.Drawing.Point(196, 6)
        Me.MarkerPresetSplit.Size = New System.Drawing.Size(90, 26)
        Me.MarkerPresetSplit.TabIndex = 1
        Me.MarkerPresetSplit.Name = "MarkerPresetSplit"
        '
        'FontPresetSplit
        '
        Me.FontPresetSplit.Location = New System.Drawing.Point(8, 38)
        Me.FontPresetSplit.Size = New System.Drawing.Size(90, 26)
        Me.FontPresetSplit.TabIndex = 2
        Me.FontPresetSplit.Name = "FontPresetSplit"
        '
        'LinePresetSplit
        '
        Me.LinePresetSplit.Location = New System.Drawing.Point(196, 38)
        Me.LinePresetSplit.Size = New System.Drawing.Size(90, 26)
        Me.LinePresetSplit.TabIndex = 3
        Me.LinePresetSplit.Name = "LinePresetSplit"
        '
        'AxisPresetSplit
        '
        Me.AxisPresetSplit.Location = New System.Drawing.Point(8, 70)
        Me.AxisPresetSplit.Size = New System.Drawing.Size(90, 26)
        Me.AxisPresetSplit.TabIndex = 4
        Me.AxisPresetSplit.Name = "AxisPresetSplit"
        '
        'GridPresetSplit
        '
        Me.GridPresetSplit.Location = New System.Drawing.Point(196, 70)
        Me.GridPresetSplit.Size = New System.Drawing.Size(90, 26)
        Me.GridPresetSplit.TabIndex = 5
        Me.GridPresetSplit.Name = "GridPresetSplit"
        '
        'ZoomPresetSplit
        '
        Me.ZoomPresetSplit.Location = New System.Drawing.Point(8, 102)
        Me.ZoomPresetSplit.Size = New System.Drawing.Size(90, 26)
        Me.ZoomPresetSplit.TabIndex = 6
        Me.ZoomPresetSplit.Name = "ZoomPresetSplit"
        '
        'SizePresetSplit
        '
        Me.SizePresetSplit.Location = New System.Drawing.Point(196, 102)
        Me.SizePresetSplit.Size = New System.Drawing.Size(90, 26)
        Me.SizePresetSplit.TabIndex = 7
        Me.SizePresetSplit.Name = "SizePresetSplit"
        '
        'ShapePresetSplit
        '
        Me.ShapePresetSplit.Location = New System.Drawing.Point(8, 134)
        Me.ShapePresetSplit.Size = New System.Drawing.Size(90, 26)
        Me.ShapePresetSplit.TabIndex = 8
        Me.ShapePresetSplit.Name = "ShapePresetSplit"
        '
        'ThemePresetSplit
        '
        Me.ThemePresetSplit.Location = New System.Drawing.Point(196, 134)
        Me.ThemePresetSplit.Size = New System.Drawing.Size(90, 26)
        Me.ThemePresetSplit.TabIndex = 9
        Me.ThemePresetSplit.Name = "ThemePresetSplit"
        '
        'ZoomInButton
        '
        Me.ZoomInButton.Location = New System.Drawing.Point(8, 272)
        Me.ZoomInButton.Size = New System.Drawing.Size(90, 26)
        Me.ZoomInButton.TabIndex = 7
        Me.ZoomInButton.Name = "ZoomInButton"
        '
        'ZoomOutButton
        '
        Me.ZoomOutButton.Location = New System.Drawing.Point(196, 272)
        Me.ZoomOutButton.Size = New System.Drawing.Size(90, 26)
        Me.ZoomOutButton.TabIndex = 8
        Me.ZoomOutButton.Name = "ZoomOutButton"
        '
        'ResetZoomButton
        '
        Me.ResetZoomButton.Location = New System.Drawing.Point(8, 304)
        Me.ResetZoomButton.Size = New System.Drawing.Size(90, 26)
        Me.ResetZoomButton.TabIndex = 9
        Me.ResetZoomButton.Name = "ResetZoomButton"
        '
        'PanLeftButton
        '
        Me.PanLeftButton.Location = New System.Drawing.Point(196, 304)
        Me.PanLeftButton.Size = New System.Drawing.Size(90, 26)
        Me.PanLeftButton.TabIndex = 10
        Me.PanLeftButton.Name = "PanLeftButton"
        '
        'PanRightButton
        '
        Me.PanRightButton.Location = New System.Drawing.Point(8, 336)
        Me.PanRightButton.Size = New System.Drawing.Size(90, 26)
        Me.PanRightButton.TabIndex = 11
        Me.PanRightButton.Name = "PanRightButton"
        '
        'PanUpButton
        '
        Me.PanUpButton.Location = New System.Drawing.Point(196, 336)
        Me.PanUpButton.Size = New System.Drawing.Size(90, 26)
        Me.PanUpButton.TabIndex = 12
        Me.PanUpButton.Name = "PanUpButton"
        '
        'PanDownButton
        '
        Me.PanDownButton.Location = New System.Drawing.Point(8, 368)
        Me.PanDownButton.Size = New System.Drawing.Size(90, 26)
        Me.PanDownButton.TabIndex = 13
        Me.PanDownButton.Name = "PanDownButton"
        '
        'SelectAllButton
        '
        Me.SelectAllButton.Location = New System.Drawing.Point(196, 368)
        Me.SelectAllButton.Size = New System.Drawing.Size(90, 26)
        Me.SelectAllButton.TabIndex = 14
        Me.SelectAllButton.Name = "SelectAllButton"
        '
        'ClearSelectionButton
        '
        Me.ClearSelectionButton.Location = New System.Drawing.Point(8, 400)
        Me.ClearSelectionButton.Size = New System.Drawing.Size(90, 26)
        Me.ClearSelectionButton.TabIndex = 15
        Me.ClearSelectionButton.Name = "ClearSelectionButton"
        '
        'InvertSelectionButton
        '
        Me.InvertSelectionButton.Location = New System.Drawing.Point(196, 400)
        Me.InvertSelectionButton.Size = New System.Drawing.Size(90, 26)
        Me.InvertSelectionButton.TabIndex = 16
        Me.InvertSelectionButton.Name = "InvertSelectionButton"
        '
        'ExportPngButton
        '
        Me.ExportPngButton.Location = New System.Drawing.Point(8, 432)
        Me.ExportPngButton.Size = New System.Drawing.Size(90, 26)
        Me.ExportPngButton.TabIndex = 17
        Me.ExportPngButton.Name = "ExportPngButton"
        '
        'ExportSvgButton
        '
        Me.ExportSvgButton.Location = New System.Drawing.Point(196, 432)
        Me.ExportSvgButton.Size = New System.Drawing.Size(90, 26)
        Me.ExportSvgButton.TabIndex = 18
        Me.ExportSvgButton.Name = "ExportSvgButton"
        '
        'ExportCsvButton
        '
        Me.ExportCsvButton.Location = New System.Drawing.Point(8, 464)
        Me.ExportCsvButton.Size = New System.Drawing.Size(90, 26)
        Me.ExportCsvButton.TabIndex = 19
        Me.ExportCsvButton.Name = "ExportCsvButton"
        '
        'CopyImageButton
        '
        Me.CopyImageButton.Location = New System.Drawing.Point(196, 464)
        Me.CopyImageButton.Size = New System.Drawing.Size(90, 26)
        Me.CopyImageButton.TabIndex = 20
        Me.CopyImageButton.Name = "CopyImageButton"
        '
        'PrintButton
        '
        Me.PrintButton.Location = New System.Drawing.Point(8, 496)
        Me.PrintButton.Size = New System.Drawing.Size(90, 26)
        Me.PrintButton.TabIndex = 21
        Me.PrintButton.Name = "PrintButton"
        '
        'RefreshButton
        '
        Me.RefreshButton.Location = New System.Drawing.Point(196, 496)
        Me.RefreshButton.Size = New System.Drawing.Size(90, 26)
        Me.RefreshButton.TabIndex = 22
        Me.RefreshButton.Name = "RefreshButton"
        '
        'ApplyButton
        '
        Me.ApplyButton.Location = New System.Drawing.Point(8, 528)
        Me.ApplyButton.Size = New System.Drawing.Size(90, 26)
        Me.ApplyButton.TabIndex = 23
        Me.ApplyButton.Name = "ApplyButton"
        '
        'CancelButton
        '
        Me.CancelButton.Location = New System.Drawing.Point(196, 528)
        Me.CancelButton.Size = New System.Drawing.Size(90, 26)
        Me.CancelButton.TabIndex = 24
        Me.CancelButton.Name = "CancelButton"
        '
        'CloseButton
        '
        Me.CloseButton.Location = New System.Drawing.Point(8, 560)
        Me.CloseButton.Size = New System.Drawing.Size(90, 26)
        Me.CloseButton.TabIndex = 25
        Me.CloseButton.Name = "CloseButton"
        '
        'HeadingRule
        '
        Me.HeadingRule.Location = New System.Drawing.Point(8, 592)
        Me.HeadingRule.Size = New System.Drawing.Size(364, 8)
        Me.HeadingRule.TabIndex = 26
        Me.HeadingRule.Name = "HeadingRule"
        '
        'ActionButton01
        '
        Me.ActionButton01.Location = New System.Drawing.Point(8, 606)
        Me.ActionButton01.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton01.TabIndex = 27
        Me.ActionButton01.Name = "ActionButton01"
        '
        'ActionButton02
        '
        Me.ActionButton02.Location = New System.Drawing.Point(8, 8)
        Me.ActionButton02.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton02.TabIndex = 0
        Me.ActionButton02.Name = "ActionButton02"
        '
        'PlotPanel01
        '
        Me.PlotPanel01.Controls.Add(Me.PlotPanel02)
        Me.PlotPanel01.Location = New System.Drawing.Point(8, 40)
        Me.PlotPanel01.Size = New System.Drawing.Size(376, 54)
        Me.PlotPanel01.TabIndex = 1
        Me.PlotPanel01.Name = "PlotPanel01"
        '
        'PlotPanel02
        '
        Me.PlotPanel02.Controls.Add(Me.PlotPanel03)
        Me.PlotPanel02.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PlotPanel02.TabIndex = 0
        Me.PlotPanel02.Name = "PlotPanel02"
        '
        'PlotPanel03
        '
        Me.PlotPanel03.Controls.Add(Me.CaptionLabel01)
        Me.PlotPanel03.Controls.Add(Me.CaptionLabel02)
        Me.PlotPanel03.Controls.Add(Me.Heading01)
        Me.PlotPanel03.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PlotPanel03.TabIndex = 0
        Me.PlotPanel03.Name = "PlotPanel03"
        '
        'CaptionLabel01
        '
        Me.CaptionLabel01.Location = New System.Drawing.Point(8, 6)
        Me.CaptionLabel01.Size = New System.Drawing.Size(180, 20)
        Me.CaptionLabel01.TabIndex = 0
        Me.CaptionLabel01.Name = "CaptionLabel01"
        '
        'CaptionLabel02
        '
        Me.CaptionLabel02.Location = New System.Drawing.Point(196, 6)
        Me.CaptionLabel02.Size = New System.Drawing.Size(180, 20)
        Me.CaptionLabel02.TabIndex = 1
        Me.CaptionLabel02.Name = "CaptionLabel02"
        '
        'Heading01
        '
        Me.Heading01.Location = New System.Drawing.Point(8, 32)
        Me.Heading01.Size = New System.Drawing.Size(364, 8)
        Me.Heading01.TabIndex = 2
        Me.Heading01.Name = "Heading01"
        '
        'PlotPanel04
        '
        Me.PlotPanel04.Controls.Add(Me.Heading02)
        Me.PlotPanel04.Location = New System.Drawing.Point(8, 100)
        Me.PlotPanel04.Size = New System.Drawing.Size(376, 40)
        Me.PlotPanel04.TabIndex = 2
        Me.PlotPanel04.Name = "PlotPanel04"
        '
        'Heading02
        '
        Me.Heading02.Location = New System.Drawing.Point(8, 6)
        Me.Heading02.Size = New System.Drawing.Size(364, 8)
        Me.Heading02.TabIndex = 0
        Me.Heading02.Name = "Heading02"
        '
        'PlotPanel05
        '
        Me.PlotPanel05.Controls.Add(Me.Heading03)
        Me.PlotPanel05.Controls.Add(Me.CaptionLabel03)
        Me.PlotPanel05.Controls.Add(Me.CaptionLabel04)
        Me.PlotPanel05.Controls.Add(Me.ActionButton03)
        Me.PlotPanel05.Controls.Add(Me.ActionButton04)
        Me.PlotPanel05.Controls.Add(Me.ActionButton05)
        Me.PlotPanel05.Controls.Add(Me.ActionButton06)
        Me.PlotPanel05.Controls.Add(Me.ActionButton07)
        Me.PlotPanel05.Controls.Add(Me.ActionButton08)
        Me.PlotPanel05.Controls.Add(Me.ActionButton09)
        Me.PlotPanel05.Location = New System.Drawing.Point(8, 146)
        Me.PlotPanel05.Size = New System.Drawing.Size(376, 182)
        Me.PlotPanel05.TabIndex = 3
        Me.PlotPanel05.Name = "PlotPanel05"
        '
        'Heading03
        '
        Me.Heading03.Location = New System.Drawing.Point(8, 6)
        Me.Heading03.Size = New System.Drawing.Size(364, 8)
        Me.Heading03.TabIndex = 0
        Me.Heading03.Name = "Heading03"
        '
        'CaptionLabel03
        '
        Me.CaptionLabel03.Location = New System.Drawing.Point(8, 20)
        Me.CaptionLabel03.Size = New System.Drawing.Size(180, 20)
        Me.CaptionLabel03.TabIndex = 1
        Me.CaptionLabel03.Name = "CaptionLabel03"
        '
        'CaptionLabel04
        '
        Me.CaptionLabel04.Location = New System.Drawing.Point(196, 20)
        Me.CaptionLabel04.Size = New System.Drawing.Size(180, 20)
        Me.CaptionLabel04.TabIndex = 2
        Me.CaptionLabel04.Name = "CaptionLabel04"
        '
        'ActionButton03
        '
        Me.ActionButton03.Location = New System.Drawing.Point(8, 46)
        Me.ActionButton03.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton03.TabIndex = 3
        Me.ActionButton03.Name = "ActionButton03"
        '
        'ActionButton04
        '
        Me.ActionButton04.Location = New System.Drawing.Point(196, 46)
        Me.ActionButton04.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton04.TabIndex = 4
        Me.ActionButton04.Name = "ActionButton04"
        '
        'ActionButton05
        '
        Me.ActionButton05.Location = New System.Drawing.Point(8, 78)
        Me.ActionButton05.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton05.TabIndex = 5
        Me.ActionButton05.Name = "ActionButton05"
        '
        'ActionButton06
        '
        Me.ActionButton06.Location = New System.Drawing.Point(196, 78)
        Me.ActionButton06.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton06.TabIndex = 6
        Me.ActionButton06.Name = "ActionButton06"
        '
        'ActionButton07
        '
        Me.ActionButton07.Location = New System.Drawing.Point(8, 110)
        Me.ActionButton07.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton07.TabIndex = 7
        Me.ActionButton07.Name = "ActionButton07"
        '
        'ActionButton08
        '
        Me.ActionButton08.Location = New System.Drawing.Point(196, 110)
        Me.ActionButton08.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton08.TabIndex = 8
        Me.ActionButton08.Name = "ActionButton08"
        '
        'ActionButton09
        '
        Me.ActionButton09.Location = New System.Drawing.Point(8, 142)
        Me.ActionButton09.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton09.TabIndex = 9
        Me.ActionButton09.Name = "ActionButton09"
        '
        'ActionButton10
        '
        Me.ActionButton10.Location = New System.Drawing.Point(8, 334)
        Me.ActionButton10.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton10.TabIndex = 4
        Me.ActionButton10.Name = "ActionButton10"
        '
        'ActionButton11
        '
        Me.ActionButton11.Location = New System.Drawing.Point(196, 334)
        Me.ActionButton11.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton11.TabIndex = 5
        Me.ActionButton11.Name = "ActionButton11"
        '
        'PlotPanel06
        '
        Me.PlotPanel06.Controls.Add(Me.CaptionLabel05)
        Me.PlotPanel06.Controls.Add(Me.CaptionLabel06)
        Me.PlotPanel06.Controls.Add(Me.CaptionLabel07)
        Me.PlotPanel06.Controls.Add(Me.Heading04)
        Me.PlotPanel06.Location = New System.Drawing.Point(8, 366)
        Me.PlotPanel06.Size = New System.Drawing.Size(376, 80)
        Me.PlotPanel06.TabIndex = 6
        Me.PlotPanel06.Name = "PlotPanel06"
        '
        'CaptionLabel05
        '
        Me.CaptionLabel05.Location = New System.Drawing.Point(8, 6)
        Me.CaptionLabel05.Size = New System.Drawing.Size(180, 20)
        Me.CaptionLabel05.TabIndex = 0
        Me.CaptionLabel05.Name = "CaptionLabel05"
        '
        'CaptionLabel06
        '
        Me.CaptionLabel06.Location = New System.Drawing.Point(196, 6)
        Me.CaptionLabel06.Size = New System.Drawing.Size(180, 20)
        Me.CaptionLabel06.TabIndex = 1
        Me.CaptionLabel06.Name = "CaptionLabel06"
        '
        'CaptionLabel07
        '
        Me.CaptionLabel07.Location = New System.Drawing.Point(8, 32)
        Me.CaptionLabel07.Size = New System.Drawing.Size(180, 20)
        Me.CaptionLabel07.TabIndex = 2
        Me.CaptionLabel07.Name = "CaptionLabel07"
        '
        'Heading04
        '
        Me.Heading04.Location = New System.Drawing.Point(8, 58)
        Me.Heading04.Size = New System.Drawing.Size(364, 8)
        Me.Heading04.TabIndex = 3
        Me.Heading04.Name = "Heading04"
        '
        'PlotPanel07
        '
        Me.PlotPanel07.Controls.Add(Me.ActionButton12)
        Me.PlotPanel07.Controls.Add(Me.ComboBox01)
        Me.PlotPanel07.Controls.Add(Me.ActionButton13)
        Me.PlotPanel07.Location = New System.Drawing.Point(8, 452)
        Me.PlotPanel07.Size = New System.Drawing.Size(376, 78)
        Me.PlotPanel07.TabIndex = 7
        Me.PlotPanel07.Name = "PlotPanel07"
        '
        'ActionButton12
        '
        Me.ActionButton12.Location = New System.Drawing.Point(8, 6)
        Me.ActionButton12.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton12.TabIndex = 0
        Me.ActionButton12.Name = "ActionButton12"
        '
        'ComboBox01
        '
        Me.ComboBox01.Location = New System.Drawing.Point(196, 6)
        Me.ComboBox01.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox01.TabIndex = 1
        Me.ComboBox01.Name = "ComboBox01"
        '
        'ActionButton13
        '
        Me.ActionButton13.Location = New System.Drawing.Point(8, 38)
        Me.ActionButton13.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton13.TabIndex = 2
        Me.ActionButton13.Name = "ActionButton13"
        '
        'PlotPanel08
        '
        Me.PlotPanel08.Controls.Add(Me.ActionButton14)
        Me.PlotPanel08.Controls.Add(Me.ComboBox02)
        Me.PlotPanel08.Controls.Add(Me.ActionButton15)
        Me.PlotPanel08.Location = New System.Drawing.Point(8, 536)
        Me.PlotPanel08.Size = New System.Drawing.Size(376, 78)
        Me.PlotPanel08.TabIndex = 8
        Me.PlotPanel08.Name = "PlotPanel08"
        '
        'ActionButton14
        '
        Me.ActionButton14.Location = New System.Drawing.Point(8, 6)
        Me.ActionButton14.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton14.TabIndex = 0
        Me.ActionButton14.Name = "ActionButton14"
        '
        'ComboBox02
        '
        Me.ComboBox02.Location = New System.Drawing.Point(196, 6)
        Me.ComboBox02.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox02.TabIndex = 1
        Me.ComboBox02.Name = "ComboBox02"
        '
        'ActionButton15
        '
        Me.ActionButton15.Location = New System.Drawing.Point(8, 38)
        Me.ActionButton15.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton15.TabIndex = 2
        Me.ActionButton15.Name = "ActionButton15"
        '
        'PlotPanel09
        '
        Me.PlotPanel09.Controls.Add(Me.SplitButton01)
        Me.PlotPanel09.Controls.Add(Me.SplitButton02)
        Me.PlotPanel09.Location = New System.Drawing.Point(8, 620)
        Me.PlotPanel09.Size = New System.Drawing.Size(376, 46)
        Me.PlotPanel09.TabIndex = 9
        Me.PlotPanel09.Name = "PlotPanel09"
        '
        'SplitButton01
        '
        Me.SplitButton01.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton01.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton01.TabIndex = 0
        Me.SplitButton01.Name = "SplitButton01"
        '
        'SplitButton02
        '
        Me.SplitButton02.Location = New System.Drawing.Point(196, 6)
        Me.SplitButton02.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton02.TabIndex = 1
        Me.SplitButton02.Name = "SplitButton02"
        '
        'PlotPanel10
        '
        Me.PlotPanel10.Controls.Add(Me.ActionButton16)
        Me.PlotPanel10.Controls.Add(Me.ComboBox03)
        Me.PlotPanel10.Controls.Add(Me.ActionButton17)
        Me.PlotPanel10.Location = New System.Drawing.Point(8, 8)
        Me.PlotPanel10.Size = New System.Drawing.Size(376, 78)
        Me.PlotPanel10.TabIndex = 0
        Me.PlotPanel10.Name = "PlotPanel10"
        '
        'ActionButton16
        '
        Me.ActionButton16.Location = New System.Drawing.Point(8, 6)
        Me.ActionButton16.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton16.TabIndex = 0
        Me.ActionButton16.Name = "ActionButton16"
        '
        'ComboBox03
        '
        Me.ComboBox03.Location = New System.Drawing.Point(196, 6)
        Me.ComboBox03.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox03.TabIndex = 1
        Me.ComboBox03.Name = "ComboBox03"
        '
        'ActionButton17
        '
        Me.ActionButton17.Location = New System.Drawing.Point(8, 38)
        Me.ActionButton17.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton17.TabIndex = 2
        Me.ActionButton17.Name = "ActionButton17"
        '
        'PlotPanel11
        '
        Me.PlotPanel11.Controls.Add(Me.ActionButton18)
        Me.PlotPanel11.Controls.Add(Me.CaptionLabel08)
        Me.PlotPanel11.Controls.Add(Me.ComboBox04)
        Me.PlotPanel11.Controls.Add(Me.ActionButton19)
        Me.PlotPanel11.Controls.Add(Me.ActionButton20)
        Me.PlotPanel11.Controls.Add(Me.ActionButton21)
        Me.PlotPanel11.Controls.Add(Me.ActionButton22)
        Me.PlotPanel11.Controls.Add(Me.ActionButton23)
        Me.PlotPanel11.Controls.Add(Me.ActionButton24)
        Me.PlotPanel11.Controls.Add(Me.ComboBox05)
        Me.PlotPanel11.Location = New System.Drawing.Point(8, 92)
        Me.PlotPanel11.Size = New System.Drawing.Size(376, 174)
        Me.PlotPanel11.TabIndex = 1
        Me.PlotPanel11.Name = "PlotPanel11"
        '
        'ActionButton18
        '
        Me.ActionButton18.Location = New System.Drawing.Point(8, 6)
        Me.ActionButton18.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton18.TabIndex = 0
        Me.ActionButton18.Name = "ActionButton18"
        '
        'CaptionLabel08
        '
        Me.CaptionLabel08.Location = New System.Drawing.Point(196, 6)
        Me.CaptionLabel08.Size = New System.Drawing.Size(180, 20)
        Me.CaptionLabel08.TabIndex = 1
        Me.CaptionLabel08.Name = "CaptionLabel08"
        '
        'ComboBox04
        '
        Me.ComboBox04.Location = New System.Drawing.Point(8, 38)
        Me.ComboBox04.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox04.TabIndex = 2
        Me.ComboBox04.Name = "ComboBox04"
        '
        'ActionButton19
        '
        Me.ActionButton19.Location = New System.Drawing.Point(196, 38)
        Me.ActionButton19.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton19.TabIndex = 3
        Me.ActionButton19.Name = "ActionButton19"
        '
        'ActionButton20
        '
        Me.ActionButton20.Location = New System.Drawing.Point(8, 70)
        Me.ActionButton20.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton20.TabIndex = 4
        Me.ActionButton20.Name = "ActionButton20"
        '
        'ActionButton21
        '
        Me.ActionButton21.Location = New System.Drawing.Point(196, 70)
        Me.ActionButton21.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton21.TabIndex = 5
        Me.ActionButton21.Name = "ActionButton21"
        '
        'ActionButton22
        '
        Me.ActionButton22.Location = New System.Drawing.Point(8, 102)
        Me.ActionButton22.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton22.TabIndex = 6
        Me.ActionButton22.Name = "ActionButton22"
        '
        'ActionButton23
        '
        Me.ActionButton23.Location = New System.Drawing.Point(196, 102)
        Me.ActionButton23.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton23.TabIndex = 7
        Me.ActionButton23.Name = "ActionButton23"
        '
        'ActionButton24
        '
        Me.ActionButton24.Location = New System.Drawing.Point(8, 134)
        Me.ActionButton24.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton24.TabIndex = 8
        Me.ActionButton24.Name = "ActionButton24"
        '
        'ComboBox05
        '
        Me.ComboBox05.Location = New System.Drawing.Point(196, 134)
        Me.ComboBox05.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox05.TabIndex = 9
        Me.ComboBox05.Name = "ComboBox05"
        '
        'ActionButton25
        '
        Me.ActionButton25.Location = New System.Drawing.Point(8, 272)
        Me.ActionButton25.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton25.TabIndex = 2
        Me.ActionButton25.Name = "ActionButton25"
        '
        'ActionButton26
        '
        Me.ActionButton26.Location = New System.Drawing.Point(196, 272)
        Me.ActionButton26.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton26.TabIndex = 3
        Me.ActionButton26.Name = "ActionButton26"
        '
        'ComboBox06
        '
        Me.ComboBox06.Location = New System.Drawing.Point(8, 304)
        Me.ComboBox06.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox06.TabIndex = 4
        Me.ComboBox06.Name = "ComboBox06"
        '
        'ActionButton27
        '
        Me.ActionButton27.Location = New System.Drawing.Point(196, 304)
        Me.ActionButton27.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton27.TabIndex = 5
        Me.ActionButton27.Name = "ActionButton27"
        '
        'CheckBox01
        '
        Me.CheckBox01.Location = New System.Drawing.Point(8, 336)
        Me.CheckBox01.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox01.TabIndex = 6
        Me.CheckBox01.Name = "CheckBox01"
        '
        'CheckBox02
        '
        Me.CheckBox02.Location = New System.Drawing.Point(196, 336)
        Me.CheckBox02.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox02.TabIndex = 7
        Me.CheckBox02.Name = "CheckBox02"
        '
        'ActionButton28
        '
        Me.ActionButton28.Location = New System.Drawing.Point(8, 364)
        Me.ActionButton28.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton28.TabIndex = 8
        Me.ActionButton28.Name = "ActionButton28"
        '
        'ComboBox07
        '
        Me.ComboBox07.Location = New System.Drawing.Point(196, 364)
        Me.ComboBox07.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox07.TabIndex = 9
        Me.ComboBox07.Name = "ComboBox07"
        '
        'ActionButton29
        '
        Me.ActionButton29.Location = New System.Drawing.Point(8, 396)
        Me.ActionButton29.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton29.TabIndex = 10
        Me.ActionButton29.Name = "ActionButton29"
        '
        'ActionButton30
        '
        Me.ActionButton30.Location = New System.Drawing.Point(196, 396)
        Me.ActionButton30.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton30.TabIndex = 11
        Me.ActionButton30.Name = "ActionButton30"
        '
        'ComboBox08
        '
        Me.ComboBox08.Location = New System.Drawing.Point(8, 428)
        Me.ComboBox08.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox08.TabIndex = 12
        Me.ComboBox08.Name = "ComboBox08"
        '
        'ActionButton31
        '
        Me.ActionButton31.Location = New System.Drawing.Point(196, 428)
        Me.ActionButton31.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton31.TabIndex = 13
        Me.ActionButton31.Name = "ActionButton31"
        '
        'CheckBox03
        '
        Me.CheckBox03.Location = New System.Drawing.Point(8, 460)
        Me.CheckBox03.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox03.TabIndex = 14
        Me.CheckBox03.Name = "CheckBox03"
        '
        'CheckBox04
        '
        Me.CheckBox04.Location = New System.Drawing.Point(196, 460)
        Me.CheckBox04.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox04.TabIndex = 15
        Me.CheckBox04.Name = "CheckBox04"
        '
        'PlotPanel12
        '
        Me.PlotPanel12.Controls.Add(Me.Heading05)
        Me.PlotPanel12.Controls.Add(Me.CaptionLabel09)
        Me.PlotPanel12.Controls.Add(Me.CaptionLabel10)
        Me.PlotPanel12.Controls.Add(Me.CaptionLabel11)
        Me.PlotPanel12.Controls.Add(Me.CaptionLabel12)
        Me.PlotPanel12.Controls.Add(Me.SpinBox01)
        Me.PlotPanel12.Controls.Add(Me.SpinBox02)
        Me.PlotPanel12.Controls.Add(Me.SpinBox03)
        Me.PlotPanel12.Location = New System.Drawing.Point(8, 488)
        Me.PlotPanel12.Size = New System.Drawing.Size(376, 136)
        Me.PlotPanel12.TabIndex = 16
        Me.PlotPanel12.Name = "PlotPanel12"
        '
        'Heading05
        '
        Me.Heading05.Location = New System.Drawing.Point(8, 6)
        Me.Heading05.Size = New System.Drawing.Size(364, 8)
        Me.Heading05.TabIndex = 0
        Me.Heading05.Name = "Heading05"
        '
        'CaptionLabel09
        '
        Me.CaptionLabel09.Location = New System.Drawing.Point(8, 20)
        Me.CaptionLabel09.Size = New System.Drawing.Size(180, 20)
        Me.CaptionLabel09.TabIndex = 1
        Me.CaptionLabel09.Name = "CaptionLabel09"
        '
        'CaptionLabel10
        '
        Me.CaptionLabel10.Location = New System.Drawing.Point(196, 20)
        Me.CaptionLabel10.Size = New System.Drawing.Size(180, 20)
        Me.CaptionLabel10.TabIndex = 2
        Me.CaptionLabel10.Name = "CaptionLabel10"
        '
        'CaptionLabel11
        '
        Me.CaptionLabel11.Location = New System.Drawing.Point(8, 46)
        Me.CaptionLabel11.Size = New System.Drawing.Size(180, 20)
        Me.CaptionLabel11.TabIndex = 3
        Me.CaptionLabel11.Name = "CaptionLabel11"
        '
        'CaptionLabel12
        '
        Me.CaptionLabel12.Location = New System.Drawing.Point(196, 46)
        Me.CaptionLabel12.Size = New System.Drawing.Size(180, 20)
        Me.CaptionLabel12.TabIndex = 4
        Me.CaptionLabel12.Name = "CaptionLabel12"
        '
        'SpinBox01
        '
        Me.SpinBox01.Location = New System.Drawing.Point(8, 72)
        Me.SpinBox01.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox01.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox01.TabIndex = 5
        Me.SpinBox01.Name = "SpinBox01"
        '
        'SpinBox02
        '
        Me.SpinBox02.Location = New System.Drawing.Point(196, 72)
        Me.SpinBox02.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox02.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox02.TabIndex = 6
        Me.SpinBox02.Name = "SpinBox02"
        '
        'SpinBox03
        '
        Me.SpinBox03.Location = New System.Drawing.Point(8, 100)
        Me.SpinBox03.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox03.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox03.TabIndex = 7
        Me.SpinBox03.Name = "SpinBox03"
        '
        'SpinBox04
        '
        Me.SpinBox04.Location = New System.Drawing.Point(8, 8)
        Me.SpinBox04.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox04.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox04.TabIndex = 0
        Me.SpinBox04.Name = "SpinBox04"
        '
        'OrangeButton1
        '
        Me.OrangeButton1.Location = New System.Drawing.Point(196, 8)
        Me.OrangeButton1.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton1.TabIndex = 1
        Me.OrangeButton1.Name = "OrangeButton1"
        '
        'PageTab1
        '
        Me.PageTab1.Controls.Add(Me.PlotPanel10)
        Me.PageTab1.Controls.Add(Me.PlotPanel11)
        Me.PageTab1.Controls.Add(Me.ActionButton25)
        Me.PageTab1.Controls.Add(Me.ActionButton26)
        Me.PageTab1.Controls.Add(Me.ComboBox06)
        Me.PageTab1.Controls.Add(Me.ActionButton27)
        Me.PageTab1.Controls.Add(Me.CheckBox01)
        Me.PageTab1.Controls.Add(Me.CheckBox02)
        Me.PageTab1.Controls.Add(Me.ActionButton28)
        Me.PageTab1.Controls.Add(Me.ComboBox07)
        Me.PageTab1.Controls.Add(Me.ActionButton29)
        Me.PageTab1.Controls.Add(Me.ActionButton30)
        Me.PageTab1.Controls.Add(Me.ComboBox08)
        Me.PageTab1.Controls.Add(Me.ActionButton31)
        Me.PageTab1.Controls.Add(Me.CheckBox03)
        Me.PageTab1.Controls.Add(Me.CheckBox04)
        Me.PageTab1.Controls.Add(Me.PlotPanel12)
        Me.PageTab1.AutoScroll = True
        Me.PageTab1.BackColor = System.Drawing.Color.White
        Me.PageTab1.UseVisualStyleBackColor = False
        Me.PageTab1.Name = "PageTab1"
        '
        'TopLabelPanel1
        '
        Me.TopLabelPanel1.Controls.Add(Me.BlueBorderPanel)
        Me.TopLabelPanel1.Location = New System.Drawing.Point(8, 40)
        Me.TopLabelPanel1.Size = New System.Drawing.Size(376, 80)
        Me.TopLabelPanel1.TabIndex = 2
        Me.TopLabelPanel1.Name = "TopLabelPanel1"
        '
        'BlueBorderPanel
        '
        Me.BlueBorderPanel.Controls.Add(Me.NcPanel1)
        Me.BlueBorderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BlueBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorderPanel.TabIndex = 0
        Me.BlueBorderPanel.Name = "BlueBorderPanel"
        '
        'NcPanel1
        '
        Me.NcPanel1.Controls.Add(Me.UnderlinedHeading1)
        Me.NcPanel1.Controls.Add(Me.NcLabel19)
        Me.NcPanel1.Controls.Add(Me.NcLabel22)
        Me.NcPanel1.Controls.Add(Me.NcLabel35)
        Me.NcPanel1.Controls.Add(Me.NcLabel44)
        Me.NcPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel1.TabIndex = 0
        Me.NcPanel1.Name = "NcPanel1"
        '
        'UnderlinedHeading1
        '
        Me.UnderlinedHeading1.Location = New System.Drawing.Point(8, 6)
        Me.UnderlinedHeading1.Size = New System.Drawing.Size(364, 8)
        Me.UnderlinedHeading1.TabIndex = 0
        Me.UnderlinedHeading1.Name = "UnderlinedHeading1"
        '
        'NcLabel19
        '
        Me.NcLabel19.Location = New System.Drawing.Point(8, 20)
        Me.NcLabel19.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel19.TabIndex = 1
        Me.NcLabel19.Name = "NcLabel19"
        '
        'NcLabel22
        '
        Me.NcLabel22.Location = New System.Drawing.Point(196, 20)
        Me.NcLabel22.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel22.TabIndex = 2
        Me.NcLabel22.Name = "NcLabel22"
        '
        'NcLabel35
        '
        Me.NcLabel35.Location = New System.Drawing.Point(8, 46)
        Me.NcLabel35.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel35.TabIndex = 3
        Me.NcLabel35.Name = "NcLabel35"
        '
        'NcLabel44
        '
        Me.NcLabel44.Location = New System.Drawing.Point(196, 46)
        Me.NcLabel44.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel44.TabIndex = 4
        Me.NcLabel44.Name = "NcLabel44"
        '
        'NcPanel22
        '
        Me.NcPanel22.Controls.Add(Me.UnderlinedHeading2)
        Me.NcPanel22.Controls.Add(Me.NcLabel52)
        Me.NcPanel22.Location = New System.Drawing.Point(8, 126)
        Me.NcPanel22.Size = New System.Drawing.Size(376, 54)
        Me.NcPanel22.TabIndex = 3
        Me.NcPanel22.Name = "NcPanel22"
        '
        'UnderlinedHeading2
        '
        Me.UnderlinedHeading2.Location = New System.Drawing.Point(8, 6)
        Me.UnderlinedHeading2.Size = New System.Drawing.Size(364, 8)
        Me.UnderlinedHeading2.TabIndex = 0
        Me.UnderlinedHeading2.Name = "UnderlinedHeading2"
        '
        'NcLabel52
        '
        Me.NcLabel52.Location = New System.Drawing.Point(8, 20)
        Me.NcLabel52.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel52.TabIndex = 1
        Me.NcLabel52.Name = "NcLabel52"
        '
        'NcPanel310
        '
        Me.NcPanel310.Controls.Add(Me.NcPanel42)
        Me.NcPanel310.Location = New System.Drawing.Point(8, 186)
        Me.NcPanel310.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel310.TabIndex = 4
        Me.NcPanel310.Name = "NcPanel310"
        '
        'NcPanel42
        '
        Me.NcPanel42.Controls.Add(Me.NcPanel510)
        Me.NcPanel42.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel42.TabIndex = 0
        Me.NcPanel42.Name = "NcPanel42"
        '
        'NcPanel510
        '
        Me.NcPanel510.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel510.TabIndex = 0
        Me.NcPanel510.Name = "NcPanel510"
        '
        'NcPanel610
        '
        Me.NcPanel610.Controls.Add(Me.NcPanel73)
        Me.NcPanel610.Location = New System.Drawing.Point(8, 232)
        Me.NcPanel610.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel610.TabIndex = 5
        Me.NcPanel610.Name = "NcPanel610"
        '
        'NcPanel73
        '
        Me.NcPanel73.Controls.Add(Me.NcPanel87)
        Me.NcPanel73.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel73.TabIndex = 0
        Me.NcPanel73.Name = "NcPanel73"
        '
        'NcPanel87
        '
        Me.NcPanel87.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel87.TabIndex = 0
        Me.NcPanel87.Name = "NcPanel87"
        '
        'NcPanel92
        '
        Me.NcPanel92.Controls.Add(Me.NcPanel104)
        Me.NcPanel92.Location = New System.Drawing.Point(8, 278)
        Me.NcPanel92.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel92.TabIndex = 6
        Me.NcPanel92.Name = "NcPanel92"
        '
        'NcPanel104
        '
        Me.NcPanel104.Controls.Add(Me.NcPanel114)
        Me.NcPanel104.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel104.TabIndex = 0
        Me.NcPanel104.Name = "NcPanel104"
        '
        'NcPanel114
        '
        Me.NcPanel114.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel114.TabIndex = 0
        Me.NcPanel114.Name = "NcPanel114"
        '
        'NcPanel129
        '
        Me.NcPanel129.Controls.Add(Me.NcPanel1310)
        Me.NcPanel129.Location = New System.Drawing.Point(8, 324)
        Me.NcPanel129.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel129.TabIndex = 7
        Me.NcPanel129.Name = "NcPanel129"
        '
        'NcPanel1310
        '
        Me.NcPanel1310.Controls.Add(Me.NcPanel144)
        Me.NcPanel1310.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel1310.TabIndex = 0
        Me.NcPanel1310.Name = "NcPanel1310"
        '
        'NcPanel144
        '
        Me.NcPanel144.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel144.TabIndex = 0
        Me.NcPanel144.Name = "NcPanel144"
        '
        'NcPanel152
        '
        Me.NcPanel152.Controls.Add(Me.NcPanel163)
        Me.NcPanel152.Location = New System.Drawing.Point(8, 370)
        Me.NcPanel152.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel152.TabIndex = 8
        Me.NcPanel152.Name = "NcPanel152"
        '
        'NcPanel163
        '
        Me.NcPanel163.Controls.Add(Me.NcPanel173)
        Me.NcPanel163.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel163.TabIndex = 0
        Me.NcPanel163.Name = "NcPanel163"
        '
        'NcPanel173
        '
        Me.NcPanel173.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel173.TabIndex = 0
        Me.NcPanel173.Name = "NcPanel173"
        '
        'NcPanel1810
        '
        Me.NcPanel1810.Controls.Add(Me.NcPanel192)
        Me.NcPanel1810.Location = New System.Drawing.Point(8, 416)
        Me.NcPanel1810.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel1810.TabIndex = 9
        Me.NcPanel1810.Name = "NcPanel1810"
        '
        'NcPanel192
        '
        Me.NcPanel192.Controls.Add(Me.NcPanel202)
        Me.NcPanel192.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel192.TabIndex = 0
        Me.NcPanel192.Name = "NcPanel192"
        '
        'NcPanel202
        '
        Me.NcPanel202.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel202.TabIndex = 0
        Me.NcPanel202.Name = "NcPanel202"
        '
        'NcPanel212
        '
        Me.NcPanel212.Controls.Add(Me.NcPanel222)
        Me.NcPanel212.Location = New System.Drawing.Point(8, 462)
        Me.NcPanel212.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel212.TabIndex = 10
        Me.NcPanel212.Name = "NcPanel212"
        '
        'NcPanel222
        '
        Me.NcPanel222.Controls.Add(Me.NcPanel232)
        Me.NcPanel222.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel222.TabIndex = 0
        Me.NcPanel222.Name = "NcPanel222"
        '
        'NcPanel232
        '
        Me.NcPanel232.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel232.TabIndex = 0
        Me.NcPanel232.Name = "NcPanel232"
        '
        'NcPanel242
        '
        Me.NcPanel242.Controls.Add(Me.NcPanel252)
        Me.NcPanel242.Location = New System.Drawing.Point(8, 508)
        Me.NcPanel242.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel242.TabIndex = 11
        Me.NcPanel242.Name = "NcPanel242"
        '
        'NcPanel252
        '
        Me.NcPanel252.Controls.Add(Me.NcPanel262)
        Me.NcPanel252.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel252.TabIndex = 0
        Me.NcPanel252.Name = "NcPanel252"
        '
        'NcPanel262
        '
        Me.NcPanel262.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel262.TabIndex = 0
        Me.NcPanel262.Name = "NcPanel262"
        '
        'NcPanel272
        '
        Me.NcPanel272.Location = New System.Drawing.Point(8, 554)
        Me.NcPanel272.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel272.TabIndex = 12
        Me.NcPanel272.Name = "NcPanel272"
        '
        'NcPanel282
        '
        Me.NcPanel282.Controls.Add(Me.NcPanel292)
        Me.NcPanel282.Location = New System.Drawing.Point(8, 8)
        Me.NcPanel282.Size = New System.Drawing.Size(376, 78)
        Me.NcPanel282.TabIndex = 0
        Me.NcPanel282.Name = "NcPanel282"
        '
        'NcPanel292
        '
        Me.NcPanel292.Controls.Add(Me.OrangeButton22)
        Me.NcPanel292.Controls.Add(Me.OrangeButton32)
        Me.NcPanel292.Controls.Add(Me.OrangeButton42)
        Me.NcPanel292.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NcPanel292.TabIndex = 0
        Me.NcPanel292.Name = "NcPanel292"
        '
        'OrangeButton22
        '
        Me.OrangeButton22.Location = New System.Drawing.Point(8, 6)
        Me.OrangeButton22.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton22.TabIndex = 0
        Me.OrangeButton22.Name = "OrangeButton22"
        '
        'OrangeButton32
        '
        Me.OrangeButton32.Location = New System.Drawing.Point(196, 6)
        Me.OrangeButton32.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton32.TabIndex = 1
        Me.OrangeButton32.Name = "OrangeButton32"
        '
        'OrangeButton42
        '
        Me.OrangeButton42.Location = New System.Drawing.Point(8, 38)
        Me.OrangeButton42.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton42.TabIndex = 2
        Me.OrangeButton42.Name = "OrangeButton42"
        '
        'PageTab2
        '
        Me.PageTab2.Controls.Add(Me.SpinBox04)
        Me.PageTab2.Controls.Add(Me.OrangeButton1)
        Me.PageTab2.Controls.Add(Me.TopLabelPanel1)
        Me.PageTab2.Controls.Add(Me.NcPanel22)
        Me.PageTab2.Controls.Add(Me.NcPanel310)
        Me.PageTab2.Controls.Add(Me.NcPanel610)
        Me.PageTab2.Controls.Add(Me.NcPanel92)
        Me.PageTab2.Controls.Add(Me.NcPanel129)
        Me.PageTab2.Controls.Add(Me.NcPanel152)
        Me.PageTab2.Controls.Add(Me.NcPanel1810)
        Me.PageTab2.Controls.Add(Me.NcPanel212)
        Me.PageTab2.Controls.Add(Me.NcPanel242)
        Me.PageTab2.Controls.Add(Me.NcPanel272)
        Me.PageTab2.AutoScroll = True
        Me.PageTab2.BackColor = System.Drawing.Color.White
        Me.PageTab2.UseVisualStyleBackColor = False
        Me.PageTab2.Name = "PageTab2"
        '
        'PageTab3
        '
        Me.PageTab3.Controls.Add(Me.NcPanel282)
        Me.PageTab3.Controls.Add(Me.TopLabelPanel2)
        Me.PageTab3.Controls.Add(Me.NcPanel302)
        Me.PageTab3.Controls.Add(Me.NcPanel312)
        Me.PageTab3.Controls.Add(Me.NcPanel322)
        Me.PageTab3.Controls.Add(Me.NcPanel332)
        Me.PageTab3.Controls.Add(Me.NcPanel342)
        Me.PageTab3.Controls.Add(Me.NcPanel352)
        Me.PageTab3.Controls.Add(Me.NcPanel362)
        Me.PageTab3.Controls.Add(Me.NcPanel372)
        Me.PageTab3.Controls.Add(Me.TopLabelPanel5)
        Me.PageTab3.Controls.Add(Me.NcPanel382)
        Me.PageTab3.AutoScroll = True
        Me.PageTab3.BackColor = System.Drawing.Color.White
        Me.PageTab3.UseVisualStyleBackColor = False
        Me.PageTab3.Name = "PageTab3"
        '
        'PageTab4
        '
        Me.PageTab4.Controls.Add(Me.UnderlinedHeading14)
        Me.PageTab4.Controls.Add(Me.GridCheckBox)
        Me.PageTab4.Controls.Add(Me.GridPanel)
        Me.PageTab4.Controls.Add(Me.TrendLinePanel)
        Me.PageTab4.Controls.Add(Me.TickPanel)
        Me.PageTab4.Controls.Add(Me.AxisPanel)
        Me.PageTab4.Controls.Add(Me.PointsPanel)
        Me.PageTab4.Controls.Add(Me.ColorRedRadio)
        Me.PageTab4.Controls.Add(Me.ColorBlueRadio)
        Me.PageTab4.Controls.Add(Me.ColorGreenRadio)
        Me.PageTab4.Controls.Add(Me.ColorBlackRadio)
        Me.PageTab4.Controls.Add(Me.SizeSmallRadio)
        Me.PageTab4.AutoScroll = True
        Me.PageTab4.BackColor = System.Drawing.Color.White
        Me.PageTab4.UseVisualStyleBackColor = False
        Me.PageTab4.Name = "PageTab4"
        '
        'TopLabelPanel2
        '
        Me.TopLabelPanel2.Controls.Add(Me.TopLabelPanel3)
        Me.TopLabelPanel2.Location = New System.Drawing.Point(8, 92)
        Me.TopLabelPanel2.Size = New System.Drawing.Size(376, 40)
        Me.TopLabelPanel2.TabIndex = 1
        Me.TopLabelPanel2.Name = "TopLabelPanel2"
        '
        'TopLabelPanel3
        '
        Me.TopLabelPanel3.Controls.Add(Me.TopLabelPanel4)
        Me.TopLabelPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TopLabelPanel3.TabIndex = 0
        Me.TopLabelPanel3.Name = "TopLabelPanel3"
        '
        'TopLabelPanel4
        '
        Me.TopLabelPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TopLabelPanel4.TabIndex = 0
        Me.TopLabelPanel4.Name = "TopLabelPanel4"
        '
        'NcPanel302
        '
        Me.NcPanel302.Controls.Add(Me.UnderlinedHeading3)
        Me.NcPanel302.Location = New System.Drawing.Point(8, 138)
        Me.NcPanel302.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel302.TabIndex = 2
        Me.NcPanel302.Name = "NcPanel302"
        '
        'UnderlinedHeading3
        '
        Me.UnderlinedHeading3.Location = New System.Drawing.Point(8, 6)
        Me.UnderlinedHeading3.Size = New System.Drawing.Size(364, 8)
        Me.UnderlinedHeading3.TabIndex = 0
        Me.UnderlinedHeading3.Name = "UnderlinedHeading3"
        '
        'NcPanel312
        '
        Me.NcPanel312.Controls.Add(Me.UnderlinedHeading4)
        Me.NcPanel312.Location = New System.Drawing.Point(8, 184)
        Me.NcPanel312.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel312.TabIndex = 3
        Me.NcPanel312.Name = "NcPanel312"
        '
        'UnderlinedHeading4
        '
        Me.UnderlinedHeading4.Location = New System.Drawing.Point(8, 6)
        Me.UnderlinedHeading4.Size = New System.Drawing.Size(364, 8)
        Me.UnderlinedHeading4.TabIndex = 0
        Me.UnderlinedHeading4.Name = "UnderlinedHeading4"
        '
        'NcPanel322
        '
        Me.NcPanel322.Controls.Add(Me.UnderlinedHeading5)
        Me.NcPanel322.Location = New System.Drawing.Point(8, 230)
        Me.NcPanel322.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel322.TabIndex = 4
        Me.NcPanel322.Name = "NcPanel322"
        '
        'UnderlinedHeading5
        '
        Me.UnderlinedHeading5.Location = New System.Drawing.Point(8, 6)
        Me.UnderlinedHeading5.Size = New System.Drawing.Size(364, 8)
        Me.UnderlinedHeading5.TabIndex = 0
        Me.UnderlinedHeading5.Name = "UnderlinedHeading5"
        '
        'NcPanel332
        '
        Me.NcPanel332.Controls.Add(Me.UnderlinedHeading6)
        Me.NcPanel332.Location = New System.Drawing.Point(8, 276)
        Me.NcPanel332.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel332.TabIndex = 5
        Me.NcPanel332.Name = "NcPanel332"
        '
        'UnderlinedHeading6
        '
        Me.UnderlinedHeading6.Location = New System.Drawing.Point(8, 6)
        Me.UnderlinedHeading6.Size = New System.Drawing.Size(364, 8)
        Me.UnderlinedHeading6.TabIndex = 0
        Me.UnderlinedHeading6.Name = "UnderlinedHeading6"
        '
        'NcPanel342
        '
        Me.NcPanel342.Controls.Add(Me.UnderlinedHeading7)
        Me.NcPanel342.Location = New System.Drawing.Point(8, 322)
        Me.NcPanel342.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel342.TabIndex = 6
        Me.NcPanel342.Name = "NcPanel342"
        '
        'UnderlinedHeading7
        '
        Me.UnderlinedHeading7.Location = New System.Drawing.Point(8, 6)
        Me.UnderlinedHeading7.Size = New System.Drawing.Size(364, 8)
        Me.UnderlinedHeading7.TabIndex = 0
        Me.UnderlinedHeading7.Name = "UnderlinedHeading7"
        '
        'NcPanel352
        '
        Me.NcPanel352.Controls.Add(Me.UnderlinedHeading8)
        Me.NcPanel352.Location = New System.Drawing.Point(8, 368)
        Me.NcPanel352.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel352.TabIndex = 7
        Me.NcPanel352.Name = "NcPanel352"
        '
        'UnderlinedHeading8
        '
        Me.UnderlinedHeading8.Location = New System.Drawing.Point(8, 6)
        Me.UnderlinedHeading8.Size = New System.Drawing.Size(364, 8)
        Me.UnderlinedHeading8.TabIndex = 0
        Me.UnderlinedHeading8.Name = "UnderlinedHeading8"
        '
        'NcPanel362
        '
        Me.NcPanel362.Controls.Add(Me.UnderlinedHeading9)
        Me.NcPanel362.Location = New System.Drawing.Point(8, 414)
        Me.NcPanel362.Size = New System.Drawing.Size(376, 40)
        Me.NcPanel362.TabIndex = 8
        Me.NcPanel362.Name = "NcPanel362"
        '
        'UnderlinedHeading9
        '
        Me.UnderlinedHeading9.Location = New System.Drawing.Point(8, 6)
        Me.UnderlinedHeading9.Size = New System.Drawing.Size(364, 8)
        Me.UnderlinedHeading9.TabIndex = 0
        Me.UnderlinedHeading9.Name = "UnderlinedHeading9"
        '
        'NcPanel372
        '
        Me.NcPanel372.Controls.Add(Me.UnderlinedHeading10)
        Me.NcPanel372.Controls.Add(Me.OrangeButton52)
        Me.NcPanel372.Location = New System.Drawing.Point(8, 460)
        Me.NcPanel372.Size = New System.Drawing.Size(376, 60)
        Me.NcPanel372.TabIndex = 9
        Me.NcPanel372.Name = "NcPanel372"
        '
        'UnderlinedHeading10
        '
        Me.UnderlinedHeading10.Location = New System.Drawing.Point(8, 6)
        Me.UnderlinedHeading10.Size = New System.Drawing.Size(364, 8)
        Me.UnderlinedHeading10.TabIndex = 0
        Me.UnderlinedHeading10.Name = "UnderlinedHeading10"
        '
        'OrangeButton52
        '
        Me.OrangeButton52.Location = New System.Drawing.Point(8, 20)
        Me.OrangeButton52.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton52.TabIndex = 1
        Me.OrangeButton52.Name = "OrangeButton52"
        '
        'PageTab5
        '
        Me.PageTab5.Controls.Add(Me.SizeMediumRadio)
        Me.PageTab5.Controls.Add(Me.SizeLargeRadio)
        Me.PageTab5.Controls.Add(Me.AxisLinearRadio)
        Me.PageTab5.Controls.Add(Me.AxisLogRadio)
        Me.PageTab5.Controls.Add(Me.GridOnRadio)
        Me.PageTab5.Controls.Add(Me.GridOffRadio)
        Me.PageTab5.Controls.Add(Me.OptionsPanel3)
        Me.PageTab5.Controls.Add(Me.PreviewPanel)
        Me.PageTab5.Controls.Add(Me.AxisXPanel)
        Me.PageTab5.Controls.Add(Me.LegendPanel)
        Me.PageTab5.Controls.Add(Me.GridPanel2)
        Me.PageTab5.Controls.Add(Me.XMaxLabel)
        Me.PageTab5.Controls.Add(Me.YMinLabel)
        Me.PageTab5.Controls.Add(Me.YMaxLabel)
        Me.PageTab5.Controls.Add(Me.XStepLabel)
        Me.PageTab5.Controls.Add(Me.YStepLabel)
        Me.PageTab5.Controls.Add(Me.DataSourceLabel)
        Me.PageTab5.Controls.Add(Me.DataSourcePanel)
        Me.PageTab5.Controls.Add(Me.RangePanel)
        Me.PageTab5.AutoScroll = True
        Me.PageTab5.BackColor = System.Drawing.Color.White
        Me.PageTab5.UseVisualStyleBackColor = False
        Me.PageTab5.Name = "PageTab5"
        '
        'TopLabelPanel5
        '
        Me.TopLabelPanel5.Controls.Add(Me.NcLabel610)
        Me.TopLabelPanel5.Location = New System.Drawing.Point(8, 526)
        Me.TopLabelPanel5.Size = New System.Drawing.Size(376, 58)
        Me.TopLabelPanel5.TabIndex = 10
        Me.TopLabelPanel5.Name = "TopLabelPanel5"
        '
        'NcLabel610
        '
        Me.NcLabel610.Location = New System.Drawing.Point(8, 24)
        Me.NcLabel610.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel610.TabIndex = 0
        Me.NcLabel610.Name = "NcLabel610"
        '
        'NcPanel382
        '
        Me.NcPanel382.Controls.Add(Me.UnderlinedHeading11)
        Me.NcPanel382.Controls.Add(Me.NcLabel78)
        Me.NcPanel382.Controls.Add(Me.NcLabel84)
        Me.NcPanel382.Controls.Add(Me.UnderlinedHeading12)
        Me.NcPanel382.Controls.Add(Me.NcSpinBox1)
        Me.NcPanel382.Controls.Add(Me.NcSpinBox2)
        Me.NcPanel382.Controls.Add(Me.NcLabel910)
        Me.NcPanel382.Controls.Add(Me.UnderlinedHeading13)
        Me.NcPanel382.Controls.Add(Me.NcLabel103)
        Me.NcPanel382.Controls.Add(Me.NcLabel1110)
        Me.NcPanel382.Location = New System.Drawing.Point(8, 590)
        Me.NcPanel382.Size = New System.Drawing.Size(376, 162)
        Me.NcPanel382.TabIndex = 11
        Me.NcPanel382.Name = "NcPanel382"
        '
        'UnderlinedHeading11
        '
        Me.UnderlinedHeading11.Location = New System.Drawing.Point(8, 6)
        Me.UnderlinedHeading11.Size = New System.Drawing.Size(364, 8)
        Me.UnderlinedHeading11.TabIndex = 0
        Me.UnderlinedHeading11.Name = "UnderlinedHeading11"
        '
        'NcLabel78
        '
        Me.NcLabel78.Location = New System.Drawing.Point(8, 20)
        Me.NcLabel78.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel78.TabIndex = 1
        Me.NcLabel78.Name = "NcLabel78"
        '
        'NcLabel84
        '
        Me.NcLabel84.Location = New System.Drawing.Point(196, 20)
        Me.NcLabel84.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel84.TabIndex = 2
        Me.NcLabel84.Name = "NcLabel84"
        '
        'UnderlinedHeading12
        '
        Me.UnderlinedHeading12.Location = New System.Drawing.Point(8, 46)
        Me.UnderlinedHeading12.Size = New System.Drawing.Size(364, 8)
        Me.UnderlinedHeading12.TabIndex = 3
        Me.UnderlinedHeading12.Name = "UnderlinedHeading12"
        '
        'NcSpinBox1
        '
        Me.NcSpinBox1.Location = New System.Drawing.Point(8, 60)
        Me.NcSpinBox1.Size = New System.Drawing.Size(80, 22)
        Me.NcSpinBox1.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NcSpinBox1.TabIndex = 4
        Me.NcSpinBox1.Name = "NcSpinBox1"
        '
        'NcSpinBox2
        '
        Me.NcSpinBox2.Location = New System.Drawing.Point(196, 60)
        Me.NcSpinBox2.Size = New System.Drawing.Size(80, 22)
        Me.NcSpinBox2.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NcSpinBox2.TabIndex = 5
        Me.NcSpinBox2.Name = "NcSpinBox2"
        '
        'NcLabel910
        '
        Me.NcLabel910.Location = New System.Drawing.Point(8, 88)
        Me.NcLabel910.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel910.TabIndex = 6
        Me.NcLabel910.Name = "NcLabel910"
        '
        'UnderlinedHeading13
        '
        Me.UnderlinedHeading13.Location = New System.Drawing.Point(8, 114)
        Me.UnderlinedHeading13.Size = New System.Drawing.Size(364, 8)
        Me.UnderlinedHeading13.TabIndex = 7
        Me.UnderlinedHeading13.Name = "UnderlinedHeading13"
        '
        'NcLabel103
        '
        Me.NcLabel103.Location = New System.Drawing.Point(8, 128)
        Me.NcLabel103.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel103.TabIndex = 8
        Me.NcLabel103.Name = "NcLabel103"
        '
        'NcLabel1110
        '
        Me.NcLabel1110.Location = New System.Drawing.Point(196, 128)
        Me.NcLabel1110.Size = New System.Drawing.Size(180, 20)
        Me.NcLabel1110.TabIndex = 9
        Me.NcLabel1110.Name = "NcLabel1110"
        '
        'UnderlinedHeading14
        '
        Me.UnderlinedHeading14.Location = New System.Drawing.Point(8, 8)
        Me.UnderlinedHeading14.Size = New System.Drawing.Size(364, 8)
        Me.UnderlinedHeading14.TabIndex = 0
        Me.UnderlinedHeading14.Name = "UnderlinedHeading14"
        '
        'GridCheckBox
        '
        Me.GridCheckBox.Location = New System.Drawing.Point(8, 22)
        Me.GridCheckBox.Size = New System.Drawing.Size(180, 22)
        Me.GridCheckBox.TabIndex = 1
        Me.GridCheckBox.Name = "GridCheckBox"
        '
        'GridPanel
        '
        Me.GridPanel.Controls.Add(Me.ColorSplitButton)
        Me.GridPanel.Controls.Add(Me.MarkerSizeSpinBox)
        Me.GridPanel.Controls.Add(Me.MarkerSizeLabel)
        Me.GridPanel.Controls.Add(Me.MarkerSplitButton)
        Me.GridPanel.Controls.Add(Me.TrendLineCheckBox)
        Me.GridPanel.Location = New System.Drawing.Point(8, 50)
        Me.GridPanel.Size = New System.Drawing.Size(376, 106)
        Me.GridPanel.TabIndex = 2
        Me.GridPanel.Name = "GridPanel"
        '
        'ColorSplitButton
        '
        Me.ColorSplitButton.Location = New System.Drawing.Point(8, 6)
        Me.ColorSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.ColorSplitButton.TabIndex = 0
        Me.ColorSplitButton.Name = "ColorSplitButton"
        '
        'MarkerSizeSpinBox
        '
        Me.MarkerSizeSpinBox.Location = New System.Drawing.Point(196, 6)
        Me.MarkerSizeSpinBox.Size = New System.Drawing.Size(80, 22)
        Me.MarkerSizeSpinBox.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.MarkerSizeSpinBox.TabIndex = 1
        Me.MarkerSizeSpinBox.Name = "MarkerSizeSpinBox"
        '
        'MarkerSizeLabel
        '
        Me.MarkerSizeLabel.Location = New System.Drawing.Point(8, 38)
        Me.MarkerSizeLabel.Size = New System.Drawing.Size(180, 20)
        Me.MarkerSizeLabel.TabIndex = 2
        Me.MarkerSizeLabel.Name = "MarkerSizeLabel"
        '
        'MarkerSplitButton
        '
        Me.MarkerSplitButton.Location = New System.Drawing.Point(196, 38)
        Me.MarkerSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.MarkerSplitButton.TabIndex = 3
        Me.MarkerSplitButton.Name = "MarkerSplitButton"
        '
        'TrendLineCheckBox
        '
        Me.TrendLineCheckBox.Location = New System.Drawing.Point(8, 70)
        Me.TrendLineCheckBox.Size = New System.Drawing.Size(180, 22)
        Me.TrendLineCheckBox.TabIndex = 4
        Me.TrendLineCheckBox.Name = "TrendLineCheckBox"
        '
        'TrendLinePanel
        '
        Me.TrendLinePanel.Controls.Add(Me.XMinSpinBox)
        Me.TrendLinePanel.Controls.Add(Me.XMaxSpinBox)
        Me.TrendLinePanel.Controls.Add(Me.YMinSpinBox)
        Me.TrendLinePanel.Controls.Add(Me.YMaxSpinBox)
        Me.TrendLinePanel.Controls.Add(Me.TickCountSpinBox)
        Me.TrendLinePanel.Controls.Add(Me.TickCountLabel)
        Me.TrendLinePanel.Location = New System.Drawing.Point(8, 162)
        Me.TrendLinePanel.Size = New System.Drawing.Size(376, 98)
        Me.TrendLinePanel.TabIndex = 3
        Me.TrendLinePanel.Name = "TrendLinePanel"
        '
        'PointContextMenu
        '
        Me.PointContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PointMenuItemFirst, Me.PointMenuItemSecond, Me.PointMenuItemThird, Me.PointMenuItemFourth, Me.PointMenuItemFifth, Me.PointMenuItemSixth, Me.PointMenuItemSeventh, Me.PointMenuItemEighth, Me.PointMenuItemNinth, Me.PointMenuItemTenth, Me.PointMenuItemEleventh})
        Me.PointContextMenu.Name = "PointContextMenu"
        '
        'PointMenuItemFirst
        '
        Me.PointMenuItemFirst.Name = "PointMenuItemFirst"
        '
        'PointMenuItemSecond
        '
        Me.PointMenuItemSecond.Name = "PointMenuItemSecond"
        '
        'PointMenuItemThird
        '
        Me.PointMenuItemThird.Name = "PointMenuItemThird"
        '
        'PointMenuItemFourth
        '
        Me.PointMenuItemFourth.Name = "PointMenuItemFourth"
        '
        'PointMenuItemFifth
        '
        Me.PointMenuItemFifth.Name = "PointMenuItemFifth"
        '
        'PointMenuItemSixth
        '
        Me.PointMenuItemSixth.Name = "PointMenuItemSixth"
        '
        'PointMenuItemSeventh
        '
        Me.PointMenuItemSeventh.Name = "PointMenuItemSeventh"
        '
        'PointMenuItemEighth
        '
        Me.PointMenuItemEighth.Name = "PointMenuItemEighth"
        '
        'PointMenuItemNinth
        '
        Me.PointMenuItemNinth.Name = "PointMenuItemNinth"
        '
        'PointMenuItemTenth
        '
        Me.PointMenuItemTenth.Name = "PointMenuItemTenth"
        '
        'PointMenuItemEleventh
        '
        Me.PointMenuItemEleventh.Name = "PointMenuItemEleventh"
        '
        'XMinSpinBox
        '
        Me.XMinSpinBox.Location = New System.Drawing.Point(8, 6)
        Me.XMinSpinBox.Size = New System.Drawing.Size(80, 22)
        Me.XMinSpinBox.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.XMinSpinBox.TabIndex = 0
        Me.XMinSpinBox.Name = "XMinSpinBox"
        '
        'XMaxSpinBox
        '
        Me.XMaxSpinBox.Location = New System.Drawing.Point(196, 6)
        Me.XMaxSpinBox.Size = New System.Drawing.Size(80, 22)
        Me.XMaxSpinBox.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.XMaxSpinBox.TabIndex = 1
        Me.XMaxSpinBox.Name = "XMaxSpinBox"
        '
        'YMinSpinBox
        '
        Me.YMinSpinBox.Location = New System.Drawing.Point(8, 34)
        Me.YMinSpinBox.Size = New System.Drawing.Size(80, 22)
        Me.YMinSpinBox.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.YMinSpinBox.TabIndex = 2
        Me.YMinSpinBox.Name = "YMinSpinBox"
        '
        'YMaxSpinBox
        '
        Me.YMaxSpinBox.Location = New System.Drawing.Point(196, 34)
        Me.YMaxSpinBox.Size = New System.Drawing.Size(80, 22)
        Me.YMaxSpinBox.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.YMaxSpinBox.TabIndex = 3
        Me.YMaxSpinBox.Name = "YMaxSpinBox"
        '
        'AxisContextMenu
        '
        Me.AxisContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AxisMenuItemFirst, Me.AxisMenuItemSecond, Me.AxisMenuItemThird, Me.AxisMenuItemFourth, Me.AxisMenuItemFifth, Me.AxisMenuItemSixth, Me.AxisMenuItemSeventh, Me.AxisMenuItemEighth, Me.AxisMenuItemNinth, Me.AxisMenuItemTenth, Me.AxisMenuItemEleventh})
        Me.AxisContextMenu.Name = "AxisContextMenu"
        '
        'AxisMenuItemFirst
        '
        Me.AxisMenuItemFirst.Name = "AxisMenuItemFirst"
        '
        'AxisMenuItemSecond
        '
        Me.AxisMenuItemSecond.Name = "AxisMenuItemSecond"
        '
        'AxisMenuItemThird
        '
        Me.AxisMenuItemThird.Name = "AxisMenuItemThird"
        '
        'AxisMenuItemFourth
        '
        Me.AxisMenuItemFourth.Name = "AxisMenuItemFourth"
        '
        'AxisMenuItemFifth
        '
        Me.AxisMenuItemFifth.Name = "AxisMenuItemFifth"
        '
        'AxisMenuItemSixth
        '
        Me.AxisMenuItemSixth.Name = "AxisMenuItemSixth"
        '
        'AxisMenuItemSeventh
        '
        Me.AxisMenuItemSeventh.Name = "AxisMenuItemSeventh"
        '
        'AxisMenuItemEighth
        '
        Me.AxisMenuItemEighth.Name = "AxisMenuItemEighth"
        '
        'AxisMenuItemNinth
        '
        Me.AxisMenuItemNinth.Name = "AxisMenuItemNinth"
        '
        'AxisMenuItemTenth
        '
        Me.AxisMenuItemTenth.Name = "AxisMenuItemTenth"
        '
        'AxisMenuItemEleventh
        '
        Me.AxisMenuItemEleventh.Name = "AxisMenuItemEleventh"
        '
        'TickCountSpinBox
        '
        Me.TickCountSpinBox.Location = New System.Drawing.Point(8, 62)
        Me.TickCountSpinBox.Size = New System.Drawing.Size(80, 22)
        Me.TickCountSpinBox.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.TickCountSpinBox.TabIndex = 4
        Me.TickCountSpinBox.Name = "TickCountSpinBox"
        '
        'TickCountLabel
        '
        Me.TickCountLabel.Location = New System.Drawing.Point(196, 62)
        Me.TickCountLabel.Size = New System.Drawing.Size(180, 20)
        Me.TickCountLabel.TabIndex = 5
        Me.TickCountLabel.Name = "TickCountLabel"
        '
        'TickPanel
        '
        Me.TickPanel.Controls.Add(Me.TickSpacingSpinBox)
        Me.TickPanel.Controls.Add(Me.TickHeadingUnderline)
        Me.TickPanel.Controls.Add(Me.AxisLabel)
        Me.TickPanel.Location = New System.Drawing.Point(8, 266)
        Me.TickPanel.Size = New System.Drawing.Size(376, 82)
        Me.TickPanel.TabIndex = 4
        Me.TickPanel.Name = "TickPanel"
        '
        'TickSpacingSpinBox
        '
        Me.TickSpacingSpinBox.Location = New System.Drawing.Point(8, 6)
        Me.TickSpacingSpinBox.Size = New System.Drawing.Size(80, 22)
        Me.TickSpacingSpinBox.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.TickSpacingSpinBox.TabIndex = 0
        Me.TickSpacingSpinBox.Name = "TickSpacingSpinBox"
        '
        'TickHeadingUnderline
        '
        Me.TickHeadingUnderline.Location = New System.Drawing.Point(8, 34)
        Me.TickHeadingUnderline.Size = New System.Drawing.Size(364, 8)
        Me.TickHeadingUnderline.TabIndex = 1
        Me.TickHeadingUnderline.Name = "TickHeadingUnderline"
        '
        'AxisLabel
        '
        Me.AxisLabel.Location = New System.Drawing.Point(8, 48)
        Me.AxisLabel.Size = New System.Drawing.Size(180, 20)
        Me.AxisLabel.TabIndex = 2
        Me.AxisLabel.Name = "AxisLabel"
        '
        'AxisPanel
        '
        Me.AxisPanel.Controls.Add(Me.AxisHeadingUnderline)
        Me.AxisPanel.Location = New System.Drawing.Point(8, 354)
        Me.AxisPanel.Size = New System.Drawing.Size(376, 40)
        Me.AxisPanel.TabIndex = 5
        Me.AxisPanel.Name = "AxisPanel"
        '
        'AxisHeadingUnderline
        '
        Me.AxisHeadingUnderline.Location = New System.Drawing.Point(8, 6)
        Me.AxisHeadingUnderline.Size = New System.Drawing.Size(364, 8)
        Me.AxisHeadingUnderline.TabIndex = 0
        Me.AxisHeadingUnderline.Name = "AxisHeadingUnderline"
        '
        'OptionsTabControl
        '
        Me.OptionsTabControl.Controls.Add(Me.PointsTabPage)
        Me.OptionsTabControl.Controls.Add(Me.AxisTabPage)
        Me.OptionsTabControl.Controls.Add(Me.GridTabPage)
        Me.OptionsTabControl.Location = New System.Drawing.Point(8, 540)
        Me.OptionsTabControl.Size = New System.Drawing.Size(364, 220)
        Me.OptionsTabControl.TabIndex = 38
        Me.OptionsTabControl.Name = "OptionsTabControl"
        '
        'PointsTabPage
        '
        Me.PointsTabPage.Controls.Add(Me.XMinTextBox)
        Me.PointsTabPage.Controls.Add(Me.XMaxTextBox)
        Me.PointsTabPage.Controls.Add(Me.YMinTextBox)
        Me.PointsTabPage.Controls.Add(Me.XStepSpinBox)
        Me.PointsTabPage.Controls.Add(Me.XStepSpinLabel)
        Me.PointsTabPage.Controls.Add(Me.YStepSpinBox)
        Me.PointsTabPage.Controls.Add(Me.DecimalsSpinBox)
        Me.PointsTabPage.Controls.Add(Me.DecimalsLabel)
        Me.PointsTabPage.Controls.Add(Me.ColorButton2)
        Me.PointsTabPage.Controls.Add(Me.ColorPanel)
        Me.PointsTabPage.Controls.Add(Me.SaveLabel)
        Me.PointsTabPage.Controls.Add(Me.PlotButton2)
        Me.PointsTabPage.Controls.Add(Me.FileNameTextBox)
        Me.PointsTabPage.Controls.Add(Me.CancelButton2)
        Me.PointsTabPage.Controls.Add(Me.OkButton)
        Me.PointsTabPage.Controls.Add(Me.SummaryPanel)
        Me.PointsTabPage.Controls.Add(Me.ContentPanel1)
        Me.PointsTabPage.AutoScroll = True
        Me.PointsTabPage.BackColor = System.Drawing.Color.White
        Me.PointsTabPage.UseVisualStyleBackColor = False
        Me.PointsTabPage.Name = "PointsTabPage"
        '
        'AxisTabPage
        '
        Me.AxisTabPage.Controls.Add(Me.TextLabel4)
        Me.AxisTabPage.Controls.Add(Me.ChoiceCombo2)
        Me.AxisTabPage.Controls.Add(Me.ContentPanel2)
        Me.AxisTabPage.Controls.Add(Me.ContentPanel4)
        Me.AxisTabPage.Controls.Add(Me.ContentPanel5)
        Me.AxisTabPage.Controls.Add(Me.NumberSpin3)
        Me.AxisTabPage.Controls.Add(Me.OptionCheckBox6)
        Me.AxisTabPage.Controls.Add(Me.OptionCheckBox7)
        Me.AxisTabPage.Controls.Add(Me.NumberSpin4)
        Me.AxisTabPage.Controls.Add(Me.TextLabel8)
        Me.AxisTabPage.Controls.Add(Me.NumberSpin5)
        Me.AxisTabPage.Controls.Add(Me.ContentPanel6)
        Me.AxisTabPage.Controls.Add(Me.ContentPanel7)
        Me.AxisTabPage.Controls.Add(Me.ContentPanel10)
        Me.AxisTabPage.Controls.Add(Me.ContentPanel13)
        Me.AxisTabPage.AutoScroll = True
        Me.AxisTabPage.BackColor = System.Drawing.Color.White
        Me.AxisTabPage.UseVisualStyleBackColor = False
        Me.AxisTabPage.Name = "AxisTabPage"
        '
        'PointsPanel
        '
        Me.PointsPanel.Controls.Add(Me.AxisOptionsPanel)
        Me.PointsPanel.Location = New System.Drawing.Point(8, 400)
        Me.PointsPanel.Size = New System.Drawing.Size(376, 154)
        Me.PointsPanel.TabIndex = 6
        Me.PointsPanel.Name = "PointsPanel"
        '
        'AxisOptionsPanel
        '
        Me.AxisOptionsPanel.Controls.Add(Me.GroupRadioFirst)
        Me.AxisOptionsPanel.Controls.Add(Me.GroupRadioSecond)
        Me.AxisOptionsPanel.Controls.Add(Me.GroupRadioThird)
        Me.AxisOptionsPanel.Controls.Add(Me.GroupRadioFourth)
        Me.AxisOptionsPanel.Controls.Add(Me.GroupRadioFifth)
        Me.AxisOptionsPanel.Controls.Add(Me.GroupRadioSixth)
        Me.AxisOptionsPanel.Controls.Add(Me.ShapeCircleRadio)
        Me.AxisOptionsPanel.Controls.Add(Me.ShapeSquareRadio)
        Me.AxisOptionsPanel.Controls.Add(Me.ShapeTriangleRadio)
        Me.AxisOptionsPanel.Controls.Add(Me.ShapeDiamondRadio)
        Me.AxisOptionsPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AxisOptionsPanel.TabIndex = 0
        Me.AxisOptionsPanel.Name = "AxisOptionsPanel"
        '
        'GridTabPage
        '
        Me.GridTabPage.Controls.Add(Me.ContentPanel15)
        Me.GridTabPage.Controls.Add(Me.ContentPanel18)
        Me.GridTabPage.Controls.Add(Me.ContentPanel19)
        Me.GridTabPage.Controls.Add(Me.ContentPanel20)
        Me.GridTabPage.Controls.Add(Me.ContentPanel23)
        Me.GridTabPage.Controls.Add(Me.ContentPanel24)
        Me.GridTabPage.Controls.Add(Me.ContentPanel25)
        Me.GridTabPage.Controls.Add(Me.SeriesPanel2)
        Me.GridTabPage.AutoScroll = True
        Me.GridTabPage.BackColor = System.Drawing.Color.White
        Me.GridTabPage.UseVisualStyleBackColor = False
        Me.GridTabPage.Name = "GridTabPage"
        '
        'GroupRadioFirst
        '
        Me.GroupRadioFirst.Location = New System.Drawing.Point(8, 6)
        Me.GroupRadioFirst.Size = New System.Drawing.Size(180, 22)
        Me.GroupRadioFirst.TabIndex = 0
        Me.GroupRadioFirst.Name = "GroupRadioFirst"
        '
        'GroupRadioSecond
        '
        Me.GroupRadioSecond.Location = New System.Drawing.Point(196, 6)
        Me.GroupRadioSecond.Size = New System.Drawing.Size(180, 22)
        Me.GroupRadioSecond.TabIndex = 1
        Me.GroupRadioSecond.Name = "GroupRadioSecond"
        '
        'GroupRadioThird
        '
        Me.GroupRadioThird.Location = New System.Drawing.Point(8, 34)
        Me.GroupRadioThird.Size = New System.Drawing.Size(180, 22)
        Me.GroupRadioThird.TabIndex = 2
        Me.GroupRadioThird.Name = "GroupRadioThird"
        '
        'GroupRadioFourth
        '
        Me.GroupRadioFourth.Location = New System.Drawing.Point(196, 34)
        Me.GroupRadioFourth.Size = New System.Drawing.Size(180, 22)
        Me.GroupRadioFourth.TabIndex = 3
        Me.GroupRadioFourth.Name = "GroupRadioFourth"
        '
        'GroupRadioFifth
        '
        Me.GroupRadioFifth.Location = New System.Drawing.Point(8, 62)
        Me.GroupRadioFifth.Size = New System.Drawing.Size(180, 22)
        Me.GroupRadioFifth.TabIndex = 4
        Me.GroupRadioFifth.Name = "GroupRadioFifth"
        '
        'GroupRadioSixth
        '
        Me.GroupRadioSixth.Location = New System.Drawing.Point(196, 62)
        Me.GroupRadioSixth.Size = New System.Drawing.Size(180, 22)
        Me.GroupRadioSixth.TabIndex = 5
        Me.GroupRadioSixth.Name = "GroupRadioSixth"
        '
        'ShapeCircleRadio
        '
        Me.ShapeCircleRadio.Location = New System.Drawing.Point(8, 90)
        Me.ShapeCircleRadio.Size = New System.Drawing.Size(180, 22)
        Me.ShapeCircleRadio.TabIndex = 6
        Me.ShapeCircleRadio.Name = "ShapeCircleRadio"
        '
        'ShapeSquareRadio
        '
        Me.ShapeSquareRadio.Location = New System.Drawing.Point(196, 90)
        Me.ShapeSquareRadio.Size = New System.Drawing.Size(180, 22)
        Me.ShapeSquareRadio.TabIndex = 7
        Me.ShapeSquareRadio.Name = "ShapeSquareRadio"
        '
        'ShapeTriangleRadio
        '
        Me.ShapeTriangleRadio.Location = New System.Drawing.Point(8, 118)
        Me.ShapeTriangleRadio.Size = New System.Drawing.Size(180, 22)
        Me.ShapeTriangleRadio.TabIndex = 8
        Me.ShapeTriangleRadio.Name = "ShapeTriangleRadio"
        '
        'ShapeDiamondRadio
        '
        Me.ShapeDiamondRadio.Location = New System.Drawing.Point(196, 118)
        Me.ShapeDiamondRadio.Size = New System.Drawing.Size(180, 22)
        Me.ShapeDiamondRadio.TabIndex = 9
        Me.ShapeDiamondRadio.Name = "ShapeDiamondRadio"
        '
        'ColorRedRadio
        '
        Me.ColorRedRadio.Location = New System.Drawing.Point(8, 560)
        Me.ColorRedRadio.Size = New System.Drawing.Size(180, 22)
        Me.ColorRedRadio.TabIndex = 7
        Me.ColorRedRadio.Name = "ColorRedRadio"
        '
        'ColorBlueRadio
        '
        Me.ColorBlueRadio.Location = New System.Drawing.Point(196, 560)
        Me.ColorBlueRadio.Size = New System.Drawing.Size(180, 22)
        Me.ColorBlueRadio.TabIndex = 8
        Me.ColorBlueRadio.Name = "ColorBlueRadio"
        '
        'ColorGreenRadio
        '
        Me.ColorGreenRadio.Location = New System.Drawing.Point(8, 588)
        Me.ColorGreenRadio.Size = New System.Drawing.Size(180, 22)
        Me.ColorGreenRadio.TabIndex = 9
        Me.ColorGreenRadio.Name = "ColorGreenRadio"
        '
        'ColorBlackRadio
        '
        Me.ColorBlackRadio.Location = New System.Drawing.Point(196, 588)
        Me.ColorBlackRadio.Size = New System.Drawing.Size(180, 22)
        Me.ColorBlackRadio.TabIndex = 10
        Me.ColorBlackRadio.Name = "ColorBlackRadio"
        '
        'SizeSmallRadio
        '
        Me.SizeSmallRadio.Location = New System.Drawing.Point(8, 616)
        Me.SizeSmallRadio.Size = New System.Drawing.Size(180, 22)
        Me.SizeSmallRadio.TabIndex = 11
        Me.SizeSmallRadio.Name = "SizeSmallRadio"
        '
        'SizeMediumRadio
        '
        Me.SizeMediumRadio.Location = New System.Drawing.Point(8, 8)
        Me.SizeMediumRadio.Size = New System.Drawing.Size(180, 22)
        Me.SizeMediumRadio.TabIndex = 0
        Me.SizeMediumRadio.Name = "SizeMediumRadio"
        '
        'SizeLargeRadio
        '
        Me.SizeLargeRadio.Location = New System.Drawing.Point(196, 8)
        Me.SizeLargeRadio.Size = New System.Drawing.Size(180, 22)
        Me.SizeLargeRadio.TabIndex = 1
        Me.SizeLargeRadio.Name = "SizeLargeRadio"
        '
        'AxisLinearRadio
        '
        Me.AxisLinearRadio.Location = New System.Drawing.Point(8, 36)
        Me.AxisLinearRadio.Size = New System.Drawing.Size(180, 22)
        Me.AxisLinearRadio.TabIndex = 2
        Me.AxisLinearRadio.Name = "AxisLinearRadio"
        '
        'AxisLogRadio
        '
        Me.AxisLogRadio.Location = New System.Drawing.Point(196, 36)
        Me.AxisLogRadio.Size = New System.Drawing.Size(180, 22)
        Me.AxisLogRadio.TabIndex = 3
        Me.AxisLogRadio.Name = "AxisLogRadio"
        '
        'GridOnRadio
        '
        Me.GridOnRadio.Location = New System.Drawing.Point(8, 64)
        Me.GridOnRadio.Size = New System.Drawing.Size(180, 22)
        Me.GridOnRadio.TabIndex = 4
        Me.GridOnRadio.Name = "GridOnRadio"
        '
        'GridOffRadio
        '
        Me.GridOffRadio.Location = New System.Drawing.Point(196, 64)
        Me.GridOffRadio.Size = New System.Drawing.Size(180, 22)
        Me.GridOffRadio.TabIndex = 5
        Me.GridOffRadio.Name = "GridOffRadio"
        '
        'OptionsPanel3
        '
        Me.OptionsPanel3.Controls.Add(Me.MarkerSizeSpinBox2)
        Me.OptionsPanel3.Controls.Add(Me.ResetButton2)
        Me.OptionsPanel3.Location = New System.Drawing.Point(8, 92)
        Me.OptionsPanel3.Size = New System.Drawing.Size(376, 46)
        Me.OptionsPanel3.TabIndex = 6
        Me.OptionsPanel3.Name = "OptionsPanel3"
        '
        'MarkerSizeSpinBox2
        '
        Me.MarkerSizeSpinBox2.Location = New System.Drawing.Point(8, 6)
        Me.MarkerSizeSpinBox2.Size = New System.Drawing.Size(80, 22)
        Me.MarkerSizeSpinBox2.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.MarkerSizeSpinBox2.TabIndex = 0
        Me.MarkerSizeSpinBox2.Name = "MarkerSizeSpinBox2"
        '
        'ResetButton2
        '
        Me.ResetButton2.Location = New System.Drawing.Point(196, 6)
        Me.ResetButton2.Size = New System.Drawing.Size(90, 26)
        Me.ResetButton2.TabIndex = 1
        Me.ResetButton2.Name = "ResetButton2"
        '
        'PreviewPanel
        '
        Me.PreviewPanel.Controls.Add(Me.DataPanel)
        Me.PreviewPanel.Location = New System.Drawing.Point(8, 144)
        Me.PreviewPanel.Size = New System.Drawing.Size(376, 40)
        Me.PreviewPanel.TabIndex = 7
        Me.PreviewPanel.Name = "PreviewPanel"
        '
        'MainTabControl2
        '
        Me.MainTabControl2.Controls.Add(Me.DataTab2)
        Me.MainTabControl2.Controls.Add(Me.StyleTab2)
        Me.MainTabControl2.Controls.Add(Me.AxesTab2)
        Me.MainTabControl2.Controls.Add(Me.RangeTab)
        Me.MainTabControl2.Controls.Add(Me.LabelsTab2)
        Me.MainTabControl2.Controls.Add(Me.SummaryTab)
        Me.MainTabControl2.Controls.Add(Me.SettingsTab1)
        Me.MainTabControl2.Controls.Add(Me.SettingsTab2)
        Me.MainTabControl2.Location = New System.Drawing.Point(8, 574)
        Me.MainTabControl2.Size = New System.Drawing.Size(364, 220)
        Me.MainTabControl2.TabIndex = 38
        Me.MainTabControl2.Name = "MainTabControl2"
        '
        'DataTab2
        '
        Me.DataTab2.Controls.Add(Me.XScaleCombo)
        Me.DataTab2.Controls.Add(Me.AxisHeading)
        Me.DataTab2.Controls.Add(Me.YAxisPanel)
        Me.DataTab2.Controls.Add(Me.ButtonPanel)
        Me.DataTab2.Controls.Add(Me.GridPanel3)
        Me.DataTab2.Controls.Add(Me.PointOpacitySpin)
        Me.DataTab2.Controls.Add(Me.PointOpacityLabel)
        Me.DataTab2.Controls.Add(Me.RegressionPanel)
        Me.DataTab2.Controls.Add(Me.ConfidencePanel)
        Me.DataTab2.Controls.Add(Me.JitterPanel)
        Me.DataTab2.AutoScroll = True
        Me.DataTab2.BackColor = System.Drawing.Color.White
        Me.DataTab2.UseVisualStyleBackColor = False
        Me.DataTab2.Name = "DataTab2"
        '
        'DataPanel
        '
        Me.DataPanel.Controls.Add(Me.AxesPanel)
        Me.DataPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataPanel.TabIndex = 0
        Me.DataPanel.Name = "DataPanel"
        '
        'StyleTab2
        '
        Me.StyleTab2.Controls.Add(Me.JitterModeCombo)
        Me.StyleTab2.Controls.Add(Me.JitterModeLabel)
        Me.StyleTab2.Controls.Add(Me.XTickCountSpin)
        Me.StyleTab2.Controls.Add(Me.YTickCountSpin)
        Me.StyleTab2.Controls.Add(Me.FontSizeSpin)
        Me.StyleTab2.Controls.Add(Me.MarginLeftSpin)
        Me.StyleTab2.Controls.Add(Me.MarginTopSpin)
        Me.StyleTab2.Controls.Add(Me.FontFamilyCombo)
        Me.StyleTab2.Controls.Add(Me.FontFamilyLabel)
        Me.StyleTab2.Controls.Add(Me.ColorPaletteCombo)
        Me.StyleTab2.Controls.Add(Me.ColorPaletteLabel)
        Me.StyleTab2.Controls.Add(Me.LineStyleCombo)
        Me.StyleTab2.Controls.Add(Me.LineStyleLabel)
        Me.StyleTab2.Controls.Add(Me.ShowAxesCheck)
        Me.StyleTab2.Controls.Add(Me.OptionsPanel4)
        Me.StyleTab2.Controls.Add(Me.ExportPanel)
        Me.StyleTab2.Controls.Add(Me.MarginLabel)
        Me.StyleTab2.Controls.Add(Me.ScaleSpin)
        Me.StyleTab2.Controls.Add(Me.ScaleUnitCombo)
        Me.StyleTab2.Controls.Add(Me.ScaleUnitLabel)
        Me.StyleTab2.Controls.Add(Me.FooterPanel3)
        Me.StyleTab2.AutoScroll = True
        Me.StyleTab2.BackColor = System.Drawing.Color.White
        Me.StyleTab2.UseVisualStyleBackColor = False
        Me.StyleTab2.Name = "StyleTab2"
        '
        'AxesTab2
        '
        Me.AxesTab2.Controls.Add(Me.ComboBox23)
        Me.AxesTab2.Controls.Add(Me.Label210)
        Me.AxesTab2.Controls.Add(Me.Label310)
        Me.AxesTab2.Controls.Add(Me.ComboBox32)
        Me.AxesTab2.Controls.Add(Me.CheckBox111)
        Me.AxesTab2.Controls.Add(Me.Label43)
        Me.AxesTab2.Controls.Add(Me.Panel14)
        Me.AxesTab2.Controls.Add(Me.Panel22)
        Me.AxesTab2.Controls.Add(Me.Panel32)
        Me.AxesTab2.Controls.Add(Me.Panel42)
        Me.AxesTab2.Controls.Add(Me.Panel52)
        Me.AxesTab2.Controls.Add(Me.Panel62)
        Me.AxesTab2.Controls.Add(Me.Panel72)
        Me.AxesTab2.AutoScroll = True
        Me.AxesTab2.BackColor = System.Drawing.Color.White
        Me.AxesTab2.UseVisualStyleBackColor = False
        Me.AxesTab2.Name = "AxesTab2"
        '
        'AxesPanel
        '
        Me.AxesPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AxesPanel.TabIndex = 0
        Me.AxesPanel.Name = "AxesPanel"
        '
        'AxisXPanel
        '
        Me.AxisXPanel.Controls.Add(Me.LabelsPanel)
        Me.AxisXPanel.Location = New System.Drawing.Point(8, 190)
        Me.AxisXPanel.Size = New System.Drawing.Size(376, 40)
        Me.AxisXPanel.TabIndex = 8
        Me.AxisXPanel.Name = "AxisXPanel"
        '
        'RangeTab
        '
        Me.RangeTab.Controls.Add(Me.Panel82)
        Me.RangeTab.Controls.Add(Me.Panel102)
        Me.RangeTab.Controls.Add(Me.Panel112)
        Me.RangeTab.Controls.Add(Me.Panel122)
        Me.RangeTab.Controls.Add(Me.Panel132)
        Me.RangeTab.Controls.Add(Me.Panel16)
        Me.RangeTab.Controls.Add(Me.Panel19)
        Me.RangeTab.Controls.Add(Me.Panel21)
        Me.RangeTab.AutoScroll = True
        Me.RangeTab.BackColor = System.Drawing.Color.White
        Me.RangeTab.UseVisualStyleBackColor = False
        Me.RangeTab.Name = "RangeTab"
        '
        'LabelsTab2
        '
        Me.LabelsTab2.Controls.Add(Me.Panel222)
        Me.LabelsTab2.Controls.Add(Me.Panel110)
        Me.LabelsTab2.Controls.Add(Me.Panel23)
        Me.LabelsTab2.Controls.Add(Me.Panel33)
        Me.LabelsTab2.Controls.Add(Me.Panel43)
        Me.LabelsTab2.Controls.Add(Me.Panel73)
        Me.LabelsTab2.Controls.Add(Me.Panel103)
        Me.LabelsTab2.Controls.Add(Me.Panel113)
        Me.LabelsTab2.Controls.Add(Me.Panel123)
        Me.LabelsTab2.AutoScroll = True
        Me.LabelsTab2.BackColor = System.Drawing.Color.White
        Me.LabelsTab2.UseVisualStyleBackColor = False
        Me.LabelsTab2.Name = "LabelsTab2"
        '
        'LabelsPanel
        '
        Me.LabelsPanel.Controls.Add(Me.TitlesPanel)
        Me.LabelsPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelsPanel.TabIndex = 0
        Me.LabelsPanel.Name = "LabelsPanel"
        '
        'TitlesPanel
        '
        Me.TitlesPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TitlesPanel.TabIndex = 0
        Me.TitlesPanel.Name = "TitlesPanel"
        '
        'LegendPanel
        '
        Me.LegendPanel.Controls.Add(Me.LegendHeading)
        Me.LegendPanel.Location = New System.Drawing.Point(8, 236)
        Me.LegendPanel.Size = New System.Drawing.Size(376, 40)
        Me.LegendPanel.TabIndex = 9
        Me.LegendPanel.Name = "LegendPanel"
        '
        'LegendHeading
        '
        Me.LegendHeading.Location = New System.Drawing.Point(8, 6)
        Me.LegendHeading.Size = New System.Drawing.Size(364, 8)
        Me.LegendHeading.TabIndex = 0
        Me.LegendHeading.Name = "LegendHeading"
        '
        'GridPanel2
        '
        Me.GridPanel2.Controls.Add(Me.TitleTextBox)
        Me.GridPanel2.Controls.Add(Me.TitleLabel2)
        Me.GridPanel2.Controls.Add(Me.XTitleTextBox)
        Me.GridPanel2.Controls.Add(Me.XTitleLabel)
        Me.GridPanel2.Controls.Add(Me.YTitleTextBox)
        Me.GridPanel2.Controls.Add(Me.YTitleLabel)
        Me.GridPanel2.Controls.Add(Me.SubtitleTextBox)
        Me.GridPanel2.Controls.Add(Me.ExportSplitButton)
        Me.GridPanel2.Controls.Add(Me.ExportButton2)
        Me.GridPanel2.Controls.Add(Me.XMinLabel)
        Me.GridPanel2.Location = New System.Drawing.Point(8, 282)
        Me.GridPanel2.Size = New System.Drawing.Size(376, 162)
        Me.GridPanel2.TabIndex = 10
        Me.GridPanel2.Name = "GridPanel2"
        '
        'TitleTextBox
        '
        Me.TitleTextBox.Location = New System.Drawing.Point(8, 6)
        Me.TitleTextBox.Size = New System.Drawing.Size(180, 22)
        Me.TitleTextBox.TabIndex = 0
        Me.TitleTextBox.Name = "TitleTextBox"
        '
        'TitleLabel2
        '
        Me.TitleLabel2.Location = New System.Drawing.Point(196, 6)
        Me.TitleLabel2.Size = New System.Drawing.Size(180, 20)
        Me.TitleLabel2.TabIndex = 1
        Me.TitleLabel2.Name = "TitleLabel2"
        '
        'XTitleTextBox
        '
        Me.XTitleTextBox.Location = New System.Drawing.Point(8, 34)
        Me.XTitleTextBox.Size = New System.Drawing.Size(180, 22)
        Me.XTitleTextBox.TabIndex = 2
        Me.XTitleTextBox.Name = "XTitleTextBox"
        '
        'XTitleLabel
        '
        Me.XTitleLabel.Location = New System.Drawing.Point(196, 34)
        Me.XTitleLabel.Size = New System.Drawing.Size(180, 20)
        Me.XTitleLabel.TabIndex = 3
        Me.XTitleLabel.Name = "XTitleLabel"
        '
        'YTitleTextBox
        '
        Me.YTitleTextBox.Location = New System.Drawing.Point(8, 62)
        Me.YTitleTextBox.Size = New System.Drawing.Size(180, 22)
        Me.YTitleTextBox.TabIndex = 4
        Me.YTitleTextBox.Name = "YTitleTextBox"
        '
        'YTitleLabel
        '
        Me.YTitleLabel.Location = New System.Drawing.Point(196, 62)
        Me.YTitleLabel.Size = New System.Drawing.Size(180, 20)
        Me.YTitleLabel.TabIndex = 5
        Me.YTitleLabel.Name = "YTitleLabel"
        '
        'SubtitleTextBox
        '
        Me.SubtitleTextBox.Location = New System.Drawing.Point(8, 90)
        Me.SubtitleTextBox.Size = New System.Drawing.Size(180, 22)
        Me.SubtitleTextBox.TabIndex = 6
        Me.SubtitleTextBox.Name = "SubtitleTextBox"
        '
        'ExportSplitButton
        '
        Me.ExportSplitButton.Location = New System.Drawing.Point(196, 90)
        Me.ExportSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.ExportSplitButton.TabIndex = 7
        Me.ExportSplitButton.Name = "ExportSplitButton"
        '
        'ExportButton2
        '
        Me.ExportButton2.Location = New System.Drawing.Point(8, 122)
        Me.ExportButton2.Size = New System.Drawing.Size(90, 26)
        Me.ExportButton2.TabIndex = 8
        Me.ExportButton2.Name = "ExportButton2"
        '
        'XMinLabel
        '
        Me.XMinLabel.Location = New System.Drawing.Point(196, 122)
        Me.XMinLabel.Size = New System.Drawing.Size(180, 20)
        Me.XMinLabel.TabIndex = 9
        Me.XMinLabel.Name = "XMinLabel"
        '
        'XMaxLabel
        '
        Me.XMaxLabel.Location = New System.Drawing.Point(8, 450)
        Me.XMaxLabel.Size = New System.Drawing.Size(180, 20)
        Me.XMaxLabel.TabIndex = 11
        Me.XMaxLabel.Name = "XMaxLabel"
        '
        'YMinLabel
        '
        Me.YMinLabel.Location = New System.Drawing.Point(196, 450)
        Me.YMinLabel.Size = New System.Drawing.Size(180, 20)
        Me.YMinLabel.TabIndex = 12
        Me.YMinLabel.Name = "YMinLabel"
        '
        'YMaxLabel
        '
        Me.YMaxLabel.Location = New System.Drawing.Point(8, 476)
        Me.YMaxLabel.Size = New System.Drawing.Size(180, 20)
        Me.YMaxLabel.TabIndex = 13
        Me.YMaxLabel.Name = "YMaxLabel"
        '
        'XStepLabel
        '
        Me.XStepLabel.Location = New System.Drawing.Point(196, 476)
        Me.XStepLabel.Size = New System.Drawing.Size(180, 20)
        Me.XStepLabel.TabIndex = 14
        Me.XStepLabel.Name = "XStepLabel"
        '
        'YStepLabel
        '
        Me.YStepLabel.Location = New System.Drawing.Point(8, 502)
        Me.YStepLabel.Size = New System.Drawing.Size(180, 20)
        Me.YStepLabel.TabIndex = 15
        Me.YStepLabel.Name = "YStepLabel"
        '
        'DataSourceLabel
        '
        Me.DataSourceLabel.Location = New System.Drawing.Point(196, 502)
        Me.DataSourceLabel.Size = New System.Drawing.Size(180, 20)
        Me.DataSourceLabel.TabIndex = 16
        Me.DataSourceLabel.Name = "DataSourceLabel"
        '
        'DataSourcePanel
        '
        Me.DataSourcePanel.Controls.Add(Me.BrowseButton)
        Me.DataSourcePanel.Location = New System.Drawing.Point(8, 528)
        Me.DataSourcePanel.Size = New System.Drawing.Size(376, 46)
        Me.DataSourcePanel.TabIndex = 17
        Me.DataSourcePanel.Name = "DataSourcePanel"
        '
        'BrowseButton
        '
        Me.BrowseButton.Location = New System.Drawing.Point(8, 6)
        Me.BrowseButton.Size = New System.Drawing.Size(90, 26)
        Me.BrowseButton.TabIndex = 0
        Me.BrowseButton.Name = "BrowseButton"
        '
        'RangePanel
        '
        Me.RangePanel.Controls.Add(Me.ApplyRangeButton)
        Me.RangePanel.Location = New System.Drawing.Point(8, 580)
        Me.RangePanel.Size = New System.Drawing.Size(376, 46)
        Me.RangePanel.TabIndex = 18
        Me.RangePanel.Name = "RangePanel"
        '
        'ApplyRangeButton
        '
        Me.ApplyRangeButton.Location = New System.Drawing.Point(8, 6)
        Me.ApplyRangeButton.Size = New System.Drawing.Size(90, 26)
        Me.ApplyRangeButton.TabIndex = 0
        Me.ApplyRangeButton.Name = "ApplyRangeButton"
        '
        'XMinTextBox
        '
        Me.XMinTextBox.Location = New System.Drawing.Point(8, 8)
        Me.XMinTextBox.Size = New System.Drawing.Size(180, 22)
        Me.XMinTextBox.TabIndex = 0
        Me.XMinTextBox.Name = "XMinTextBox"
        '
        'XMaxTextBox
        '
        Me.XMaxTextBox.Location = New System.Drawing.Point(196, 8)
        Me.XMaxTextBox.Size = New System.Drawing.Size(180, 22)
        Me.XMaxTextBox.TabIndex = 1
        Me.XMaxTextBox.Name = "XMaxTextBox"
        '
        'YMinTextBox
        '
        Me.YMinTextBox.Location = New System.Drawing.Point(8, 36)
        Me.YMinTextBox.Size = New System.Drawing.Size(180, 22)
        Me.YMinTextBox.TabIndex = 2
        Me.YMinTextBox.Name = "YMinTextBox"
        '
        'XStepSpinBox
        '
        Me.XStepSpinBox.Location = New System.Drawing.Point(196, 36)
        Me.XStepSpinBox.Size = New System.Drawing.Size(80, 22)
        Me.XStepSpinBox.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.XStepSpinBox.TabIndex = 3
        Me.XStepSpinBox.Name = "XStepSpinBox"
        '
        'XStepSpinLabel
        '
        Me.XStepSpinLabel.Location = New System.Drawing.Point(8, 64)
        Me.XStepSpinLabel.Size = New System.Drawing.Size(180, 20)
        Me.XStepSpinLabel.TabIndex = 4
        Me.XStepSpinLabel.Name = "XStepSpinLabel"
        '
        'YStepSpinBox
        '
        Me.YStepSpinBox.Location = New System.Drawing.Point(196, 64)
        Me.YStepSpinBox.Size = New System.Drawing.Size(80, 22)
        Me.YStepSpinBox.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.YStepSpinBox.TabIndex = 5
        Me.YStepSpinBox.Name = "YStepSpinBox"
        '
        'DecimalsSpinBox
        '
        Me.DecimalsSpinBox.Location = New System.Drawing.Point(8, 92)
        Me.DecimalsSpinBox.Size = New System.Drawing.Size(80, 22)
        Me.DecimalsSpinBox.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.DecimalsSpinBox.TabIndex = 6
        Me.DecimalsSpinBox.Name = "DecimalsSpinBox"
        '
        'DecimalsLabel
        '
        Me.DecimalsLabel.Location = New System.Drawing.Point(196, 92)
        Me.DecimalsLabel.Size = New System.Drawing.Size(180, 20)
        Me.DecimalsLabel.TabIndex = 7
        Me.DecimalsLabel.Name = "DecimalsLabel"
        '
        'ColorButton2
        '
        Me.ColorButton2.Location = New System.Drawing.Point(8, 120)
        Me.ColorButton2.Size = New System.Drawing.Size(90, 26)
        Me.ColorButton2.TabIndex = 8
        Me.ColorButton2.Name = "ColorButton2"
        '
        'ColorPanel
        '
        Me.ColorPanel.Controls.Add(Me.ColorLabel)
        Me.ColorPanel.Controls.Add(Me.SizeLabel2)
        Me.ColorPanel.Controls.Add(Me.SizeTextBox)
        Me.ColorPanel.Controls.Add(Me.SeriesLabel2)
        Me.ColorPanel.Controls.Add(Me.SeriesTextBox)
        Me.ColorPanel.Controls.Add(Me.CommentLabel)
        Me.ColorPanel.Controls.Add(Me.NotesLabel)
        Me.ColorPanel.Controls.Add(Me.FooterLabel)
        Me.ColorPanel.Controls.Add(Me.SaveSplitButton)
        Me.ColorPanel.Controls.Add(Me.SaveHeading)
        Me.ColorPanel.Location = New System.Drawing.Point(8, 152)
        Me.ColorPanel.Size = New System.Drawing.Size(376, 168)
        Me.ColorPanel.TabIndex = 9
        Me.ColorPanel.Name = "ColorPanel"
        '
        'ColorLabel
        '
        Me.ColorLabel.Location = New System.Drawing.Point(8, 6)
        Me.ColorLabel.Size = New System.Drawing.Size(180, 20)
        Me.ColorLabel.TabIndex = 0
        Me.ColorLabel.Name = "ColorLabel"
        '
        'SizeLabel2
        '
        Me.SizeLabel2.Location = New System.Drawing.Point(196, 6)
        Me.SizeLabel2.Size = New System.Drawing.Size(180, 20)
        Me.SizeLabel2.TabIndex = 1
        Me.SizeLabel2.Name = "SizeLabel2"
        '
        'SizeTextBox
        '
        Me.SizeTextBox.Location = New System.Drawing.Point(8, 32)
        Me.SizeTextBox.Size = New System.Drawing.Size(180, 22)
        Me.SizeTextBox.TabIndex = 2
        Me.SizeTextBox.Name = "SizeTextBox"
        '
        'SeriesLabel2
        '
        Me.SeriesLabel2.Location = New System.Drawing.Point(196, 32)
        Me.SeriesLabel2.Size = New System.Drawing.Size(180, 20)
        Me.SeriesLabel2.TabIndex = 3
        Me.SeriesLabel2.Name = "SeriesLabel2"
        '
        'SeriesTextBox
        '
        Me.SeriesTextBox.Location = New System.Drawing.Point(8, 60)
        Me.SeriesTextBox.Size = New System.Drawing.Size(180, 22)
        Me.SeriesTextBox.TabIndex = 4
        Me.SeriesTextBox.Name = "SeriesTextBox"
        '
        'CommentLabel
        '
        Me.CommentLabel.Location = New System.Drawing.Point(196, 60)
        Me.CommentLabel.Size = New System.Drawing.Size(180, 20)
        Me.CommentLabel.TabIndex = 5
        Me.CommentLabel.Name = "CommentLabel"
        '
        'NotesLabel
        '
        Me.NotesLabel.Location = New System.Drawing.Point(8, 88)
        Me.NotesLabel.Size = New System.Drawing.Size(180, 20)
        Me.NotesLabel.TabIndex = 6
        Me.NotesLabel.Name = "NotesLabel"
        '
        'FooterLabel
        '
        Me.FooterLabel.Location = New System.Drawing.Point(196, 88)
        Me.FooterLabel.Size = New System.Drawing.Size(180, 20)
        Me.FooterLabel.TabIndex = 7
        Me.FooterLabel.Name = "FooterLabel"
        '
        'SaveSplitButton
        '
        Me.SaveSplitButton.Location = New System.Drawing.Point(8, 114)
        Me.SaveSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.SaveSplitButton.TabIndex = 8
        Me.SaveSplitButton.Name = "SaveSplitButton"
        '
        'SaveHeading
        '
        Me.SaveHeading.Location = New System.Drawing.Point(8, 146)
        Me.SaveHeading.Size = New System.Drawing.Size(364, 8)
        Me.SaveHeading.TabIndex = 9
        Me.SaveHeading.Name = "SaveHeading"
        '
        'SaveLabel
        '
        Me.SaveLabel.Location = New System.Drawing.Point(8, 326)
        Me.SaveLabel.Size = New System.Drawing.Size(180, 20)
        Me.SaveLabel.TabIndex = 10
        Me.SaveLabel.Name = "SaveLabel"
        '
        'PlotButton2
        '
        Me.PlotButton2.Location = New System.Drawing.Point(196, 326)
        Me.PlotButton2.Size = New System.Drawing.Size(90, 26)
        Me.PlotButton2.TabIndex = 11
        Me.PlotButton2.Name = "PlotButton2"
        '
        'FileNameTextBox
        '
        Me.FileNameTextBox.Location = New System.Drawing.Point(8, 358)
        Me.FileNameTextBox.Size = New System.Drawing.Size(180, 22)
        Me.FileNameTextBox.TabIndex = 12
        Me.FileNameTextBox.Name = "FileNameTextBox"
        '
        'CancelButton2
        '
        Me.CancelButton2.Location = New System.Drawing.Point(196, 358)
        Me.CancelButton2.Size = New System.Drawing.Size(90, 26)
        Me.CancelButton2.TabIndex = 13
        Me.CancelButton2.Name = "CancelButton2"
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(8, 390)
        Me.OkButton.Size = New System.Drawing.Size(90, 26)
        Me.OkButton.TabIndex = 14
        Me.OkButton.Name = "OkButton"
        '
        'SummaryTab
        '
        Me.SummaryTab.Controls.Add(Me.Button152)
        Me.SummaryTab.Controls.Add(Me.ListBox2)
        Me.SummaryTab.Controls.Add(Me.Label44)
        Me.SummaryTab.Controls.Add(Me.SplitButton121)
        Me.SummaryTab.Controls.Add(Me.SpinBox12)
        Me.SummaryTab.Controls.Add(Me.SpinBox22)
        Me.SummaryTab.Controls.Add(Me.SpinBox32)
        Me.SummaryTab.Controls.Add(Me.SpinBox42)
        Me.SummaryTab.Controls.Add(Me.CheckBox54)
        Me.SummaryTab.Controls.Add(Me.Panel133)
        Me.SummaryTab.Controls.Add(Me.Panel143)
        Me.SummaryTab.Controls.Add(Me.Panel152)
        Me.SummaryTab.Controls.Add(Me.Panel162)
        Me.SummaryTab.AutoScroll = True
        Me.SummaryTab.BackColor = System.Drawing.Color.White
        Me.SummaryTab.UseVisualStyleBackColor = False
        Me.SummaryTab.Name = "SummaryTab"
        '
        'SummaryPanel
        '
        Me.SummaryPanel.Controls.Add(Me.Heading1)
        Me.SummaryPanel.Controls.Add(Me.ActionButton1)
        Me.SummaryPanel.Controls.Add(Me.OptionCheckBox1)
        Me.SummaryPanel.Controls.Add(Me.OptionCheckBox2)
        Me.SummaryPanel.Controls.Add(Me.OptionCheckBox3)
        Me.SummaryPanel.Location = New System.Drawing.Point(8, 422)
        Me.SummaryPanel.Size = New System.Drawing.Size(376, 88)
        Me.SummaryPanel.TabIndex = 15
        Me.SummaryPanel.Name = "SummaryPanel"
        '
        'Heading1
        '
        Me.Heading1.Location = New System.Drawing.Point(8, 6)
        Me.Heading1.Size = New System.Drawing.Size(364, 8)
        Me.Heading1.TabIndex = 0
        Me.Heading1.Name = "Heading1"
        '
        'ActionButton1
        '
        Me.ActionButton1.Location = New System.Drawing.Point(8, 20)
        Me.ActionButton1.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton1.TabIndex = 1
        Me.ActionButton1.Name = "ActionButton1"
        '
        'OptionCheckBox1
        '
        Me.OptionCheckBox1.Location = New System.Drawing.Point(196, 20)
        Me.OptionCheckBox1.Size = New System.Drawing.Size(180, 22)
        Me.OptionCheckBox1.TabIndex = 2
        Me.OptionCheckBox1.Name = "OptionCheckBox1"
        '
        'OptionCheckBox2
        '
        Me.OptionCheckBox2.Location = New System.Drawing.Point(8, 52)
        Me.OptionCheckBox2.Size = New System.Drawing.Size(180, 22)
        Me.OptionCheckBox2.TabIndex = 3
        Me.OptionCheckBox2.Name = "OptionCheckBox2"
        '
        'OptionCheckBox3
        '
        Me.OptionCheckBox3.Location = New System.Drawing.Point(196, 52)
        Me.OptionCheckBox3.Size = New System.Drawing.Size(180, 22)
        Me.OptionCheckBox3.TabIndex = 4
        Me.OptionCheckBox3.Name = "OptionCheckBox3"
        '
        'ContentPanel1
        '
        Me.ContentPanel1.Controls.Add(Me.TextLabel1)
        Me.ContentPanel1.Controls.Add(Me.TextLabel2)
        Me.ContentPanel1.Controls.Add(Me.NumberSpin1)
        Me.ContentPanel1.Controls.Add(Me.Heading2)
        Me.ContentPanel1.Controls.Add(Me.TextLabel3)
        Me.ContentPanel1.Controls.Add(Me.ChoiceCombo1)
        Me.ContentPanel1.Location = New System.Drawing.Point(8, 516)
        Me.ContentPanel1.Size = New System.Drawing.Size(376, 110)
        Me.ContentPanel1.TabIndex = 16
        Me.ContentPanel1.Name = "ContentPanel1"
        '
        'TextLabel1
        '
        Me.TextLabel1.Location = New System.Drawing.Point(8, 6)
        Me.TextLabel1.Size = New System.Drawing.Size(180, 20)
        Me.TextLabel1.TabIndex = 0
        Me.TextLabel1.Name = "TextLabel1"
        '
        'TextLabel2
        '
        Me.TextLabel2.Location = New System.Drawing.Point(196, 6)
        Me.TextLabel2.Size = New System.Drawing.Size(180, 20)
        Me.TextLabel2.TabIndex = 1
        Me.TextLabel2.Name = "TextLabel2"
        '
        'NumberSpin1
        '
        Me.NumberSpin1.Location = New System.Drawing.Point(8, 32)
        Me.NumberSpin1.Size = New System.Drawing.Size(80, 22)
        Me.NumberSpin1.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumberSpin1.TabIndex = 2
        Me.NumberSpin1.Name = "NumberSpin1"
        '
        'Heading2
        '
        Me.Heading2.Location = New System.Drawing.Point(8, 60)
        Me.Heading2.Size = New System.Drawing.Size(364, 8)
        Me.Heading2.TabIndex = 3
        Me.Heading2.Name = "Heading2"
        '
        'TextLabel3
        '
        Me.TextLabel3.Location = New System.Drawing.Point(8, 74)
        Me.TextLabel3.Size = New System.Drawing.Size(180, 20)
        Me.TextLabel3.TabIndex = 4
        Me.TextLabel3.Name = "TextLabel3"
        '
        'ChoiceCombo1
        '
        Me.ChoiceCombo1.Location = New System.Drawing.Point(196, 74)
        Me.ChoiceCombo1.Size = New System.Drawing.Size(180, 22)
        Me.ChoiceCombo1.TabIndex = 5
        Me.ChoiceCombo1.Name = "ChoiceCombo1"
        '
        'TextLabel4
        '
        Me.TextLabel4.Location = New System.Drawing.Point(8, 8)
        Me.TextLabel4.Size = New System.Drawing.Size(180, 20)
        Me.TextLabel4.TabIndex = 0
        Me.TextLabel4.Name = "TextLabel4"
        '
        'ChoiceCombo2
        '
        Me.ChoiceCombo2.Location = New System.Drawing.Point(196, 8)
        Me.ChoiceCombo2.Size = New System.Drawing.Size(180, 22)
        Me.ChoiceCombo2.TabIndex = 1
        Me.ChoiceCombo2.Name = "ChoiceCombo2"
        '
        'ContentPanel2
        '
        Me.ContentPanel2.Controls.Add(Me.ContentPanel3)
        Me.ContentPanel2.Location = New System.Drawing.Point(8, 36)
        Me.ContentPanel2.Size = New System.Drawing.Size(376, 56)
        Me.ContentPanel2.TabIndex = 2
        Me.ContentPanel2.Name = "ContentPanel2"
        '
        'ContentPanel3
        '
        Me.ContentPanel3.Controls.Add(Me.OptionCheckBox4)
        Me.ContentPanel3.Controls.Add(Me.OptionCheckBox5)
        Me.ContentPanel3.Controls.Add(Me.Heading3)
        Me.ContentPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentPanel3.TabIndex = 0
        Me.ContentPanel3.Name = "ContentPanel3"
        '
        'OptionCheckBox4
        '
        Me.OptionCheckBox4.Location = New System.Drawing.Point(8, 6)
        Me.OptionCheckBox4.Size = New System.Drawing.Size(180, 22)
        Me.OptionCheckBox4.TabIndex = 0
        Me.OptionCheckBox4.Name = "OptionCheckBox4"
        '
        'OptionCheckBox5
        '
        Me.OptionCheckBox5.Location = New System.Drawing.Point(196, 6)
        Me.OptionCheckBox5.Size = New System.Drawing.Size(180, 22)
        Me.OptionCheckBox5.TabIndex = 1
        Me.OptionCheckBox5.Name = "OptionCheckBox5"
        '
        'Heading3
        '
        Me.Heading3.Location = New System.Drawing.Point(8, 34)
        Me.Heading3.Size = New System.Drawing.Size(364, 8)
        Me.Heading3.TabIndex = 2
        Me.Heading3.Name = "Heading3"
        '
        'ContentPanel4
        '
        Me.ContentPanel4.Controls.Add(Me.TextLabel5)
        Me.ContentPanel4.Controls.Add(Me.Heading4)
        Me.ContentPanel4.Location = New System.Drawing.Point(8, 98)
        Me.ContentPanel4.Size = New System.Drawing.Size(376, 54)
        Me.ContentPanel4.TabIndex = 3
        Me.ContentPanel4.Name = "ContentPanel4"
        '
        'TextLabel5
        '
        Me.TextLabel5.Location = New System.Drawing.Point(8, 6)
        Me.TextLabel5.Size = New System.Drawing.Size(180, 20)
        Me.TextLabel5.TabIndex = 0
        Me.TextLabel5.Name = "TextLabel5"
        '
        'Heading4
        '
        Me.Heading4.Location = New System.Drawing.Point(8, 32)
        Me.Heading4.Size = New System.Drawing.Size(364, 8)
        Me.Heading4.TabIndex = 1
        Me.Heading4.Name = "Heading4"
        '
        'ContentPanel5
        '
        Me.ContentPanel5.Controls.Add(Me.TextLabel6)
        Me.ContentPanel5.Controls.Add(Me.ChoiceCombo3)
        Me.ContentPanel5.Controls.Add(Me.TextLabel7)
        Me.ContentPanel5.Controls.Add(Me.ChoiceCombo4)
        Me.ContentPanel5.Controls.Add(Me.ActionButton2)
        Me.ContentPanel5.Controls.Add(Me.ActionButton3)
        Me.ContentPanel5.Controls.Add(Me.Heading5)
        Me.ContentPanel5.Controls.Add(Me.NumberSpin2)
        Me.ContentPanel5.Controls.Add(Me.ActionButton4)
        Me.ContentPanel5.Controls.Add(Me.ActionButton5)
        Me.ContentPanel5.Location = New System.Drawing.Point(8, 158)
        Me.ContentPanel5.Size = New System.Drawing.Size(376, 180)
        Me.ContentPanel5.TabIndex = 4
        Me.ContentPanel5.Name = "ContentPanel5"
        '
        'TextLabel6
        '
        Me.TextLabel6.Location = New System.Drawing.Point(8, 6)
        Me.TextLabel6.Size = New System.Drawing.Size(180, 20)
        Me.TextLabel6.TabIndex = 0
        Me.TextLabel6.Name = "TextLabel6"
        '
        'ChoiceCombo3
        '
        Me.ChoiceCombo3.Location = New System.Drawing.Point(196, 6)
        Me.ChoiceCombo3.Size = New System.Drawing.Size(180, 22)
        Me.ChoiceCombo3.TabIndex = 1
        Me.ChoiceCombo3.Name = "ChoiceCombo3"
        '
        'TextLabel7
        '
        Me.TextLabel7.Location = New System.Drawing.Point(8, 34)
        Me.TextLabel7.Size = New System.Drawing.Size(180, 20)
        Me.TextLabel7.TabIndex = 2
        Me.TextLabel7.Name = "TextLabel7"
        '
        'ChoiceCombo4
        '
        Me.ChoiceCombo4.Location = New System.Drawing.Point(196, 34)
        Me.ChoiceCombo4.Size = New System.Drawing.Size(180, 22)
        Me.ChoiceCombo4.TabIndex = 3
        Me.ChoiceCombo4.Name = "ChoiceCombo4"
        '
        'ActionButton2
        '
        Me.ActionButton2.Location = New System.Drawing.Point(8, 62)
        Me.ActionButton2.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton2.TabIndex = 4
        Me.ActionButton2.Name = "ActionButton2"
        '
        'ActionButton3
        '
        Me.ActionButton3.Location = New System.Drawing.Point(196, 62)
        Me.ActionButton3.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton3.TabIndex = 5
        Me.ActionButton3.Name = "ActionButton3"
        '
        'Heading5
        '
        Me.Heading5.Location = New System.Drawing.Point(8, 94)
        Me.Heading5.Size = New System.Drawing.Size(364, 8)
        Me.Heading5.TabIndex = 6
        Me.Heading5.Name = "Heading5"
        '
        'NumberSpin2
        '
        Me.NumberSpin2.Location = New System.Drawing.Point(8, 108)
        Me.NumberSpin2.Size = New System.Drawing.Size(80, 22)
        Me.NumberSpin2.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumberSpin2.TabIndex = 7
        Me.NumberSpin2.Name = "NumberSpin2"
        '
        'ActionButton4
        '
        Me.ActionButton4.Location = New System.Drawing.Point(196, 108)
        Me.ActionButton4.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton4.TabIndex = 8
        Me.ActionButton4.Name = "ActionButton4"
        '
        'ActionButton5
        '
        Me.ActionButton5.Location = New System.Drawing.Point(8, 140)
        Me.ActionButton5.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton5.TabIndex = 9
        Me.ActionButton5.Name = "ActionButton5"
        '
        'NumberSpin3
        '
        Me.NumberSpin3.Location = New System.Drawing.Point(8, 344)
        Me.NumberSpin3.Size = New System.Drawing.Size(80, 22)
        Me.NumberSpin3.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumberSpin3.TabIndex = 5
        Me.NumberSpin3.Name = "NumberSpin3"
        '
        'OptionCheckBox6
        '
        Me.OptionCheckBox6.Location = New System.Drawing.Point(196, 344)
        Me.OptionCheckBox6.Size = New System.Drawing.Size(180, 22)
        Me.OptionCheckBox6.TabIndex = 6
        Me.OptionCheckBox6.Name = "OptionCheckBox6"
        '
        'OptionCheckBox7
        '
        Me.OptionCheckBox7.Location = New System.Drawing.Point(8, 372)
        Me.OptionCheckBox7.Size = New System.Drawing.Size(180, 22)
        Me.OptionCheckBox7.TabIndex = 7
        Me.OptionCheckBox7.Name = "OptionCheckBox7"
        '
        'NumberSpin4
        '
        Me.NumberSpin4.Location = New System.Drawing.Point(196, 372)
        Me.NumberSpin4.Size = New System.Drawing.Size(80, 22)
        Me.NumberSpin4.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumberSpin4.TabIndex = 8
        Me.NumberSpin4.Name = "NumberSpin4"
        '
        'TextLabel8
        '
        Me.TextLabel8.Location = New System.Drawing.Point(8, 400)
        Me.TextLabel8.Size = New System.Drawing.Size(180, 20)
        Me.TextLabel8.TabIndex = 9
        Me.TextLabel8.Name = "TextLabel8"
        '
        'NumberSpin5
        '
        Me.NumberSpin5.Location = New System.Drawing.Point(196, 400)
        Me.NumberSpin5.Size = New System.Drawing.Size(80, 22)
        Me.NumberSpin5.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumberSpin5.TabIndex = 10
        Me.NumberSpin5.Name = "NumberSpin5"
        '
        'ContentPanel6
        '
        Me.ContentPanel6.Controls.Add(Me.ChoiceCombo5)
        Me.ContentPanel6.Controls.Add(Me.TextLabel9)
        Me.ContentPanel6.Location = New System.Drawing.Point(8, 428)
        Me.ContentPanel6.Size = New System.Drawing.Size(376, 42)
        Me.ContentPanel6.TabIndex = 11
        Me.ContentPanel6.Name = "ContentPanel6"
        '
        'ChoiceCombo5
        '
        Me.ChoiceCombo5.Location = New System.Drawing.Point(8, 6)
        Me.ChoiceCombo5.Size = New System.Drawing.Size(180, 22)
        Me.ChoiceCombo5.TabIndex = 0
        Me.ChoiceCombo5.Name = "ChoiceCombo5"
        '
        'TextLabel9
        '
        Me.TextLabel9.Location = New System.Drawing.Point(196, 6)
        Me.TextLabel9.Size = New System.Drawing.Size(180, 20)
        Me.TextLabel9.TabIndex = 1
        Me.TextLabel9.Name = "TextLabel9"
        '
        'SettingsTab1
        '
        Me.SettingsTab1.Controls.Add(Me.Button182)
        Me.SettingsTab1.Controls.Add(Me.Button192)
        Me.SettingsTab1.Controls.Add(Me.Panel172)
        Me.SettingsTab1.Controls.Add(Me.PanelNc1)
        Me.SettingsTab1.Controls.Add(Me.PanelNc2)
        Me.SettingsTab1.Controls.Add(Me.PanelNc3)
        Me.SettingsTab1.Controls.Add(Me.PanelNc4)
        Me.SettingsTab1.Controls.Add(Me.PanelNc5)
        Me.SettingsTab1.Controls.Add(Me.PanelNc6)
        Me.SettingsTab1.AutoScroll = True
        Me.SettingsTab1.BackColor = System.Drawing.Color.White
        Me.SettingsTab1.UseVisualStyleBackColor = False
        Me.SettingsTab1.Name = "SettingsTab1"
        '
        'ContentPanel7
        '
        Me.ContentPanel7.Controls.Add(Me.ContentPanel8)
        Me.ContentPanel7.Location = New System.Drawing.Point(8, 476)
        Me.ContentPanel7.Size = New System.Drawing.Size(376, 40)
        Me.ContentPanel7.TabIndex = 12
        Me.ContentPanel7.Name = "ContentPanel7"
        '
        'SettingsTab2
        '
        Me.SettingsTab2.Controls.Add(Me.PanelNc7)
        Me.SettingsTab2.Controls.Add(Me.PanelNc8)
        Me.SettingsTab2.Controls.Add(Me.PanelNc9)
        Me.SettingsTab2.Controls.Add(Me.PanelNc10)
        Me.SettingsTab2.Controls.Add(Me.ComboBoxNc9)
        Me.SettingsTab2.Controls.Add(Me.ComboBoxNc10)
        Me.SettingsTab2.Controls.Add(Me.ComboBoxNc11)
        Me.SettingsTab2.Controls.Add(Me.ComboBoxNc12)
        Me.SettingsTab2.Controls.Add(Me.ComboBoxNc13)
        Me.SettingsTab2.Controls.Add(Me.ComboBoxNc14)
        Me.SettingsTab2.Controls.Add(Me.ComboBoxNc15)
        Me.SettingsTab2.Controls.Add(Me.ComboBoxNc16)
        Me.SettingsTab2.Controls.Add(Me.ComboBoxNc17)
        Me.SettingsTab2.Controls.Add(Me.ComboBoxNc18)
        Me.SettingsTab2.Controls.Add(Me.ComboBoxNc19)
        Me.SettingsTab2.Controls.Add(Me.ComboBoxNc20)
        Me.SettingsTab2.AutoScroll = True
        Me.SettingsTab2.BackColor = System.Drawing.Color.White
        Me.SettingsTab2.UseVisualStyleBackColor = False
        Me.SettingsTab2.Name = "SettingsTab2"
        '
        'ContentPanel8
        '
        Me.ContentPanel8.Controls.Add(Me.ContentPanel9)
        Me.ContentPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentPanel8.TabIndex = 0
        Me.ContentPanel8.Name = "ContentPanel8"
        '
        'ContentPanel9
        '
        Me.ContentPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentPanel9.TabIndex = 0
        Me.ContentPanel9.Name = "ContentPanel9"
        '
        'ContentPanel10
        '
        Me.ContentPanel10.Controls.Add(Me.ContentPanel11)
        Me.ContentPanel10.Location = New System.Drawing.Point(8, 522)
        Me.ContentPanel10.Size = New System.Drawing.Size(376, 40)
        Me.ContentPanel10.TabIndex = 13
        Me.ContentPanel10.Name = "ContentPanel10"
        '
        'ContentPanel11
        '
        Me.ContentPanel11.Controls.Add(Me.ContentPanel12)
        Me.ContentPanel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentPanel11.TabIndex = 0
        Me.ContentPanel11.Name = "ContentPanel11"
        '
        'ContentPanel12
        '
        Me.ContentPanel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentPanel12.TabIndex = 0
        Me.ContentPanel12.Name = "ContentPanel12"
        '
        'ContentPanel13
        '
        Me.ContentPanel13.Controls.Add(Me.ContentPanel14)
        Me.ContentPanel13.Location = New System.Drawing.Point(8, 568)
        Me.ContentPanel13.Size = New System.Drawing.Size(376, 40)
        Me.ContentPanel13.TabIndex = 14
        Me.ContentPanel13.Name = "ContentPanel13"
        '
        'ContentPanel14
        '
        Me.ContentPanel14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentPanel14.TabIndex = 0
        Me.ContentPanel14.Name = "ContentPanel14"
        '
        'ContentPanel15
        '
        Me.ContentPanel15.Controls.Add(Me.ContentPanel16)
        Me.ContentPanel15.Location = New System.Drawing.Point(8, 8)
        Me.ContentPanel15.Size = New System.Drawing.Size(376, 40)
        Me.ContentPanel15.TabIndex = 0
        Me.ContentPanel15.Name = "ContentPanel15"
        '
        'ContentPanel16
        '
        Me.ContentPanel16.Controls.Add(Me.ContentPanel17)
        Me.ContentPanel16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentPanel16.TabIndex = 0
        Me.ContentPanel16.Name = "ContentPanel16"
        '
        'ContentPanel17
        '
        Me.ContentPanel17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentPanel17.TabIndex = 0
        Me.ContentPanel17.Name = "ContentPanel17"
        '
        'ContentPanel18
        '
        Me.ContentPanel18.Controls.Add(Me.TextLabel10)
        Me.ContentPanel18.Controls.Add(Me.ChoiceCombo6)
        Me.ContentPanel18.Controls.Add(Me.ActionButton6)
        Me.ContentPanel18.Controls.Add(Me.ActionButton7)
        Me.ContentPanel18.Controls.Add(Me.Heading6)
        Me.ContentPanel18.Location = New System.Drawing.Point(8, 54)
        Me.ContentPanel18.Size = New System.Drawing.Size(376, 88)
        Me.ContentPanel18.TabIndex = 1
        Me.ContentPanel18.Name = "ContentPanel18"
        '
        'TextLabel10
        '
        Me.TextLabel10.Location = New System.Drawing.Point(8, 6)
        Me.TextLabel10.Size = New System.Drawing.Size(180, 20)
        Me.TextLabel10.TabIndex = 0
        Me.TextLabel10.Name = "TextLabel10"
        '
        'ChoiceCombo6
        '
        Me.ChoiceCombo6.Location = New System.Drawing.Point(196, 6)
        Me.ChoiceCombo6.Size = New System.Drawing.Size(180, 22)
        Me.ChoiceCombo6.TabIndex = 1
        Me.ChoiceCombo6.Name = "ChoiceCombo6"
        '
        'ActionButton6
        '
        Me.ActionButton6.Location = New System.Drawing.Point(8, 34)
        Me.ActionButton6.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton6.TabIndex = 2
        Me.ActionButton6.Name = "ActionButton6"
        '
        'ActionButton7
        '
        Me.ActionButton7.Location = New System.Drawing.Point(196, 34)
        Me.ActionButton7.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton7.TabIndex = 3
        Me.ActionButton7.Name = "ActionButton7"
        '
        'Heading6
        '
        Me.Heading6.Location = New System.Drawing.Point(8, 66)
        Me.Heading6.Size = New System.Drawing.Size(364, 8)
        Me.Heading6.TabIndex = 4
        Me.Heading6.Name = "Heading6"
        '
        'ContentPanel19
        '
        Me.ContentPanel19.Controls.Add(Me.TextLabel11)
        Me.ContentPanel19.Controls.Add(Me.ChoiceCombo7)
        Me.ContentPanel19.Controls.Add(Me.ActionButton8)
        Me.ContentPanel19.Controls.Add(Me.ActionButton9)
        Me.ContentPanel19.Controls.Add(Me.Heading7)
        Me.ContentPanel19.Location = New System.Drawing.Point(8, 148)
        Me.ContentPanel19.Size = New System.Drawing.Size(376, 88)
        Me.ContentPanel19.TabIndex = 2
        Me.ContentPanel19.Name = "ContentPanel19"
        '
        'TextLabel11
        '
        Me.TextLabel11.Location = New System.Drawing.Point(8, 6)
        Me.TextLabel11.Size = New System.Drawing.Size(180, 20)
        Me.TextLabel11.TabIndex = 0
        Me.TextLabel11.Name = "TextLabel11"
        '
        'ChoiceCombo7
        '
        Me.ChoiceCombo7.Location = New System.Drawing.Point(196, 6)
        Me.ChoiceCombo7.Size = New System.Drawing.Size(180, 22)
        Me.ChoiceCombo7.TabIndex = 1
        Me.ChoiceCombo7.Name = "ChoiceCombo7"
        '
        'ActionButton8
        '
        Me.ActionButton8.Location = New System.Drawing.Point(8, 34)
        Me.ActionButton8.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton8.TabIndex = 2
        Me.ActionButton8.Name = "ActionButton8"
        '
        'ActionButton9
        '
        Me.ActionButton9.Location = New System.Drawing.Point(196, 34)
        Me.ActionButton9.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton9.TabIndex = 3
        Me.ActionButton9.Name = "ActionButton9"
        '
        'Heading7
        '
        Me.Heading7.Location = New System.Drawing.Point(8, 66)
        Me.Heading7.Size = New System.Drawing.Size(364, 8)
        Me.Heading7.TabIndex = 4
        Me.Heading7.Name = "Heading7"
        '
        'ContentPanel20
        '
        Me.ContentPanel20.Controls.Add(Me.ContentPanel21)
        Me.ContentPanel20.Location = New System.Drawing.Point(8, 242)
        Me.ContentPanel20.Size = New System.Drawing.Size(376, 42)
        Me.ContentPanel20.TabIndex = 3
        Me.ContentPanel20.Name = "ContentPanel20"
        '
        'ContentPanel21
        '
        Me.ContentPanel21.Controls.Add(Me.ContentPanel22)
        Me.ContentPanel21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentPanel21.TabIndex = 0
        Me.ContentPanel21.Name = "ContentPanel21"
        '
        'ContentPanel22
        '
        Me.ContentPanel22.Controls.Add(Me.NumberSpin6)
        Me.ContentPanel22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentPanel22.TabIndex = 0
        Me.ContentPanel22.Name = "ContentPanel22"
        '
        'NumberSpin6
        '
        Me.NumberSpin6.Location = New System.Drawing.Point(8, 6)
        Me.NumberSpin6.Size = New System.Drawing.Size(80, 22)
        Me.NumberSpin6.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumberSpin6.TabIndex = 0
        Me.NumberSpin6.Name = "NumberSpin6"
        '
        'ContentPanel23
        '
        Me.ContentPanel23.Controls.Add(Me.NumberSpin7)
        Me.ContentPanel23.Location = New System.Drawing.Point(8, 290)
        Me.ContentPanel23.Size = New System.Drawing.Size(376, 42)
        Me.ContentPanel23.TabIndex = 4
        Me.ContentPanel23.Name = "ContentPanel23"
        '
        'NumberSpin7
        '
        Me.NumberSpin7.Location = New System.Drawing.Point(8, 6)
        Me.NumberSpin7.Size = New System.Drawing.Size(80, 22)
        Me.NumberSpin7.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumberSpin7.TabIndex = 0
        Me.NumberSpin7.Name = "NumberSpin7"
        '
        'ContentPanel24
        '
        Me.ContentPanel24.Controls.Add(Me.ActionButton102)
        Me.ContentPanel24.Location = New System.Drawing.Point(8, 338)
        Me.ContentPanel24.Size = New System.Drawing.Size(376, 46)
        Me.ContentPanel24.TabIndex = 5
        Me.ContentPanel24.Name = "ContentPanel24"
        '
        'ActionButton102
        '
        Me.ActionButton102.Location = New System.Drawing.Point(8, 6)
        Me.ActionButton102.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton102.TabIndex = 0
        Me.ActionButton102.Name = "ActionButton102"
        '
        'ContentPanel25
        '
        Me.ContentPanel25.Controls.Add(Me.ActionButton112)
        Me.ContentPanel25.Controls.Add(Me.TextLabel12)
        Me.ContentPanel25.Controls.Add(Me.OptionCheckBox8)
        Me.ContentPanel25.Controls.Add(Me.OptionCheckBox9)
        Me.ContentPanel25.Controls.Add(Me.OptionCheckBox10)
        Me.ContentPanel25.Controls.Add(Me.OptionCheckBox11)
        Me.ContentPanel25.Controls.Add(Me.SeriesHeading)
        Me.ContentPanel25.Location = New System.Drawing.Point(8, 390)
        Me.ContentPanel25.Size = New System.Drawing.Size(376, 116)
        Me.ContentPanel25.TabIndex = 6
        Me.ContentPanel25.Name = "ContentPanel25"
        '
        'ActionButton112
        '
        Me.ActionButton112.Location = New System.Drawing.Point(8, 6)
        Me.ActionButton112.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton112.TabIndex = 0
        Me.ActionButton112.Name = "ActionButton112"
        '
        'TextLabel12
        '
        Me.TextLabel12.Location = New System.Drawing.Point(196, 6)
        Me.TextLabel12.Size = New System.Drawing.Size(180, 20)
        Me.TextLabel12.TabIndex = 1
        Me.TextLabel12.Name = "TextLabel12"
        '
        'OptionCheckBox8
        '
        Me.OptionCheckBox8.Location = New System.Drawing.Point(8, 38)
        Me.OptionCheckBox8.Size = New System.Drawing.Size(180, 22)
        Me.OptionCheckBox8.TabIndex = 2
        Me.OptionCheckBox8.Name = "OptionCheckBox8"
        '
        'OptionCheckBox9
        '
        Me.OptionCheckBox9.Location = New System.Drawing.Point(196, 38)
        Me.OptionCheckBox9.Size = New System.Drawing.Size(180, 22)
        Me.OptionCheckBox9.TabIndex = 3
        Me.OptionCheckBox9.Name = "OptionCheckBox9"
        '
        'OptionCheckBox10
        '
        Me.OptionCheckBox10.Location = New System.Drawing.Point(8, 66)
        Me.OptionCheckBox10.Size = New System.Drawing.Size(180, 22)
        Me.OptionCheckBox10.TabIndex = 4
        Me.OptionCheckBox10.Name = "OptionCheckBox10"
        '
        'OptionCheckBox11
        '
        Me.OptionCheckBox11.Location = New System.Drawing.Point(196, 66)
        Me.OptionCheckBox11.Size = New System.Drawing.Size(180, 22)
        Me.OptionCheckBox11.TabIndex = 5
        Me.OptionCheckBox11.Name = "OptionCheckBox11"
        '
        'SeriesHeading
        '
        Me.SeriesHeading.Location = New System.Drawing.Point(8, 94)
        Me.SeriesHeading.Size = New System.Drawing.Size(364, 8)
        Me.SeriesHeading.TabIndex = 6
        Me.SeriesHeading.Name = "SeriesHeading"
        '
        'SeriesPanel2
        '
        Me.SeriesPanel2.Controls.Add(Me.AxisPanel2)
        Me.SeriesPanel2.Location = New System.Drawing.Point(8, 512)
        Me.SeriesPanel2.Size = New System.Drawing.Size(376, 96)
        Me.SeriesPanel2.TabIndex = 7
        Me.SeriesPanel2.Name = "SeriesPanel2"
        '
        'AxisPanel2
        '
        Me.AxisPanel2.Controls.Add(Me.XMinSpin)
        Me.AxisPanel2.Controls.Add(Me.XMinLabel2)
        Me.AxisPanel2.Controls.Add(Me.XMaxSpin)
        Me.AxisPanel2.Controls.Add(Me.XMaxLabel2)
        Me.AxisPanel2.Controls.Add(Me.XScaleLabel)
        Me.AxisPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AxisPanel2.TabIndex = 0
        Me.AxisPanel2.Name = "AxisPanel2"
        '
        'XMinSpin
        '
        Me.XMinSpin.Location = New System.Drawing.Point(8, 6)
        Me.XMinSpin.Size = New System.Drawing.Size(80, 22)
        Me.XMinSpin.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.XMinSpin.TabIndex = 0
        Me.XMinSpin.Name = "XMinSpin"
        '
        'XMinLabel2
        '
        Me.XMinLabel2.Location = New System.Drawing.Point(196, 6)
        Me.XMinLabel2.Size = New System.Drawing.Size(180, 20)
        Me.XMinLabel2.TabIndex = 1
        Me.XMinLabel2.Name = "XMinLabel2"
        '
        'XMaxSpin
        '
        Me.XMaxSpin.Location = New System.Drawing.Point(8, 34)
        Me.XMaxSpin.Size = New System.Drawing.Size(80, 22)
        Me.XMaxSpin.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.XMaxSpin.TabIndex = 2
        Me.XMaxSpin.Name = "XMaxSpin"
        '
        'XMaxLabel2
        '
        Me.XMaxLabel2.Location = New System.Drawing.Point(196, 34)
        Me.XMaxLabel2.Size = New System.Drawing.Size(180, 20)
        Me.XMaxLabel2.TabIndex = 3
        Me.XMaxLabel2.Name = "XMaxLabel2"
        '
        'XScaleLabel
        '
        Me.XScaleLabel.Location = New System.Drawing.Point(8, 62)
        Me.XScaleLabel.Size = New System.Drawing.Size(180, 20)
        Me.XScaleLabel.TabIndex = 4
        Me.XScaleLabel.Name = "XScaleLabel"
        '
        'XScaleCombo
        '
        Me.XScaleCombo.Location = New System.Drawing.Point(8, 8)
        Me.XScaleCombo.Size = New System.Drawing.Size(180, 22)
        Me.XScaleCombo.TabIndex = 0
        Me.XScaleCombo.Name = "XScaleCombo"
        '
        'AxisHeading
        '
        Me.AxisHeading.Location = New System.Drawing.Point(8, 36)
        Me.AxisHeading.Size = New System.Drawing.Size(364, 8)
        Me.AxisHeading.TabIndex = 1
        Me.AxisHeading.Name = "AxisHeading"
        '
        'YAxisPanel
        '
        Me.YAxisPanel.Controls.Add(Me.MarkerPanel)
        Me.YAxisPanel.Location = New System.Drawing.Point(8, 50)
        Me.YAxisPanel.Size = New System.Drawing.Size(376, 46)
        Me.YAxisPanel.TabIndex = 2
        Me.YAxisPanel.Name = "YAxisPanel"
        '
        'MarkerPanel
        '
        Me.MarkerPanel.Controls.Add(Me.LegendPanel2)
        Me.MarkerPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MarkerPanel.TabIndex = 0
        Me.MarkerPanel.Name = "MarkerPanel"
        '
        'LegendPanel2
        '
        Me.LegendPanel2.Controls.Add(Me.ApplyButton2)
        Me.LegendPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LegendPanel2.TabIndex = 0
        Me.LegendPanel2.Name = "LegendPanel2"
        '
        'ApplyButton2
        '
        Me.ApplyButton2.Location = New System.Drawing.Point(8, 6)
        Me.ApplyButton2.Size = New System.Drawing.Size(90, 26)
        Me.ApplyButton2.TabIndex = 0
        Me.ApplyButton2.Name = "ApplyButton2"
        '
        'ButtonPanel
        '
        Me.ButtonPanel.Controls.Add(Me.CloseButton2)
        Me.ButtonPanel.Controls.Add(Me.StatusLabel2)
        Me.ButtonPanel.Controls.Add(Me.ShowGridCheck3)
        Me.ButtonPanel.Controls.Add(Me.ShowLegendCheck3)
        Me.ButtonPanel.Controls.Add(Me.GridHeading)
        Me.ButtonPanel.Location = New System.Drawing.Point(8, 102)
        Me.ButtonPanel.Size = New System.Drawing.Size(376, 88)
        Me.ButtonPanel.TabIndex = 3
        Me.ButtonPanel.Name = "ButtonPanel"
        '
        'CloseButton2
        '
        Me.CloseButton2.Location = New System.Drawing.Point(8, 6)
        Me.CloseButton2.Size = New System.Drawing.Size(90, 26)
        Me.CloseButton2.TabIndex = 0
        Me.CloseButton2.Name = "CloseButton2"
        '
        'StatusLabel2
        '
        Me.StatusLabel2.Location = New System.Drawing.Point(196, 6)
        Me.StatusLabel2.Size = New System.Drawing.Size(180, 20)
        Me.StatusLabel2.TabIndex = 1
        Me.StatusLabel2.Name = "StatusLabel2"
        '
        'ShowGridCheck3
        '
        Me.ShowGridCheck3.Location = New System.Drawing.Point(8, 38)
        Me.ShowGridCheck3.Size = New System.Drawing.Size(180, 22)
        Me.ShowGridCheck3.TabIndex = 2
        Me.ShowGridCheck3.Name = "ShowGridCheck3"
        '
        'ShowLegendCheck3
        '
        Me.ShowLegendCheck3.Location = New System.Drawing.Point(196, 38)
        Me.ShowLegendCheck3.Size = New System.Drawing.Size(180, 22)
        Me.ShowLegendCheck3.TabIndex = 3
        Me.ShowLegendCheck3.Name = "ShowLegendCheck3"
        '
        'GridHeading
        '
        Me.GridHeading.Location = New System.Drawing.Point(8, 66)
        Me.GridHeading.Size = New System.Drawing.Size(364, 8)
        Me.GridHeading.TabIndex = 4
        Me.GridHeading.Name = "GridHeading"
        '
        'GridPanel3
        '
        Me.GridPanel3.Controls.Add(Me.LabelHeading)
        Me.GridPanel3.Controls.Add(Me.TitleText)
        Me.GridPanel3.Controls.Add(Me.SubtitleText)
        Me.GridPanel3.Controls.Add(Me.ShowTitleCheck2)
        Me.GridPanel3.Controls.Add(Me.MarkerCircleOption)
        Me.GridPanel3.Controls.Add(Me.MarkerSquareOption)
        Me.GridPanel3.Controls.Add(Me.MarkerTriangleOption)
        Me.GridPanel3.Controls.Add(Me.MarkerNoneOption)
        Me.GridPanel3.Controls.Add(Me.MarkerSizeSpin)
        Me.GridPanel3.Controls.Add(Me.MarkerSizeLabel2)
        Me.GridPanel3.Location = New System.Drawing.Point(8, 196)
        Me.GridPanel3.Size = New System.Drawing.Size(376, 166)
        Me.GridPanel3.TabIndex = 4
        Me.GridPanel3.Name = "GridPanel3"
        '
        'LabelHeading
        '
        Me.LabelHeading.Location = New System.Drawing.Point(8, 6)
        Me.LabelHeading.Size = New System.Drawing.Size(364, 8)
        Me.LabelHeading.TabIndex = 0
        Me.LabelHeading.Name = "LabelHeading"
        '
        'TitleText
        '
        Me.TitleText.Location = New System.Drawing.Point(8, 20)
        Me.TitleText.Size = New System.Drawing.Size(180, 22)
        Me.TitleText.TabIndex = 1
        Me.TitleText.Name = "TitleText"
        '
        'SubtitleText
        '
        Me.SubtitleText.Location = New System.Drawing.Point(196, 20)
        Me.SubtitleText.Size = New System.Drawing.Size(180, 22)
        Me.SubtitleText.TabIndex = 2
        Me.SubtitleText.Name = "SubtitleText"
        '
        'ShowTitleCheck2
        '
        Me.ShowTitleCheck2.Location = New System.Drawing.Point(8, 48)
        Me.ShowTitleCheck2.Size = New System.Drawing.Size(180, 22)
        Me.ShowTitleCheck2.TabIndex = 3
        Me.ShowTitleCheck2.Name = "ShowTitleCheck2"
        '
        'MarkerCircleOption
        '
        Me.MarkerCircleOption.Location = New System.Drawing.Point(196, 48)
        Me.MarkerCircleOption.Size = New System.Drawing.Size(180, 22)
        Me.MarkerCircleOption.TabIndex = 4
        Me.MarkerCircleOption.Name = "MarkerCircleOption"
        '
        'MarkerSquareOption
        '
        Me.MarkerSquareOption.Location = New System.Drawing.Point(8, 76)
        Me.MarkerSquareOption.Size = New System.Drawing.Size(180, 22)
        Me.MarkerSquareOption.TabIndex = 5
        Me.MarkerSquareOption.Name = "MarkerSquareOption"
        '
        'MarkerTriangleOption
        '
        Me.MarkerTriangleOption.Location = New System.Drawing.Point(196, 76)
        Me.MarkerTriangleOption.Size = New System.Drawing.Size(180, 22)
        Me.MarkerTriangleOption.TabIndex = 6
        Me.MarkerTriangleOption.Name = "MarkerTriangleOption"
        '
        'MarkerNoneOption
        '
        Me.MarkerNoneOption.Location = New System.Drawing.Point(8, 104)
        Me.MarkerNoneOption.Size = New System.Drawing.Size(180, 22)
        Me.MarkerNoneOption.TabIndex = 7
        Me.MarkerNoneOption.Name = "MarkerNoneOption"
        '
        'MarkerSizeSpin
        '
        Me.MarkerSizeSpin.Location = New System.Drawing.Point(196, 104)
        Me.MarkerSizeSpin.Size = New System.Drawing.Size(80, 22)
        Me.MarkerSizeSpin.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.MarkerSizeSpin.TabIndex = 8
        Me.MarkerSizeSpin.Name = "MarkerSizeSpin"
        '
        'MarkerSizeLabel2
        '
        Me.MarkerSizeLabel2.Location = New System.Drawing.Point(8, 132)
        Me.MarkerSizeLabel2.Size = New System.Drawing.Size(180, 20)
        Me.MarkerSizeLabel2.TabIndex = 9
        Me.MarkerSizeLabel2.Name = "MarkerSizeLabel2"
        '
        'PointOpacitySpin
        '
        Me.PointOpacitySpin.Location = New System.Drawing.Point(8, 368)
        Me.PointOpacitySpin.Size = New System.Drawing.Size(80, 22)
        Me.PointOpacitySpin.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.PointOpacitySpin.TabIndex = 5
        Me.PointOpacitySpin.Name = "PointOpacitySpin"
        '
        'PointOpacityLabel
        '
        Me.PointOpacityLabel.Location = New System.Drawing.Point(196, 368)
        Me.PointOpacityLabel.Size = New System.Drawing.Size(180, 20)
        Me.PointOpacityLabel.TabIndex = 6
        Me.PointOpacityLabel.Name = "PointOpacityLabel"
        '
        'RegressionPanel
        '
        Me.RegressionPanel.Controls.Add(Me.RegressionHeading)
        Me.RegressionPanel.Location = New System.Drawing.Point(8, 396)
        Me.RegressionPanel.Size = New System.Drawing.Size(376, 40)
        Me.RegressionPanel.TabIndex = 7
        Me.RegressionPanel.Name = "RegressionPanel"
        '
        'RegressionHeading
        '
        Me.RegressionHeading.Location = New System.Drawing.Point(8, 6)
        Me.RegressionHeading.Size = New System.Drawing.Size(364, 8)
        Me.RegressionHeading.TabIndex = 0
        Me.RegressionHeading.Name = "RegressionHeading"
        '
        'ConfidencePanel
        '
        Me.ConfidencePanel.Controls.Add(Me.ConfidenceHeading)
        Me.ConfidencePanel.Controls.Add(Me.ConfidenceLevelLabel)
        Me.ConfidencePanel.Controls.Add(Me.ConfidenceLevelSpin)
        Me.ConfidencePanel.Controls.Add(Me.LineWidthLabel)
        Me.ConfidencePanel.Controls.Add(Me.LineColorLabel)
        Me.ConfidencePanel.Controls.Add(Me.LineWidthSpin)
        Me.ConfidencePanel.Location = New System.Drawing.Point(8, 442)
        Me.ConfidencePanel.Size = New System.Drawing.Size(376, 110)
        Me.ConfidencePanel.TabIndex = 8
        Me.ConfidencePanel.Name = "ConfidencePanel"
        '
        'ConfidenceHeading
        '
        Me.ConfidenceHeading.Location = New System.Drawing.Point(8, 6)
        Me.ConfidenceHeading.Size = New System.Drawing.Size(364, 8)
        Me.ConfidenceHeading.TabIndex = 0
        Me.ConfidenceHeading.Name = "ConfidenceHeading"
        '
        'ConfidenceLevelLabel
        '
        Me.ConfidenceLevelLabel.Location = New System.Drawing.Point(8, 20)
        Me.ConfidenceLevelLabel.Size = New System.Drawing.Size(180, 20)
        Me.ConfidenceLevelLabel.TabIndex = 1
        Me.ConfidenceLevelLabel.Name = "ConfidenceLevelLabel"
        '
        'ConfidenceLevelSpin
        '
        Me.ConfidenceLevelSpin.Location = New System.Drawing.Point(196, 20)
        Me.ConfidenceLevelSpin.Size = New System.Drawing.Size(80, 22)
        Me.ConfidenceLevelSpin.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.ConfidenceLevelSpin.TabIndex = 2
        Me.ConfidenceLevelSpin.Name = "ConfidenceLevelSpin"
        '
        'LineWidthLabel
        '
        Me.LineWidthLabel.Location = New System.Drawing.Point(8, 48)
        Me.LineWidthLabel.Size = New System.Drawing.Size(180, 20)
        Me.LineWidthLabel.TabIndex = 3
        Me.LineWidthLabel.Name = "LineWidthLabel"
        '
        'LineColorLabel
        '
        Me.LineColorLabel.Location = New System.Drawing.Point(196, 48)
        Me.LineColorLabel.Size = New System.Drawing.Size(180, 20)
        Me.LineColorLabel.TabIndex = 4
        Me.LineColorLabel.Name = "LineColorLabel"
        '
        'LineWidthSpin
        '
        Me.LineWidthSpin.Location = New System.Drawing.Point(8, 74)
        Me.LineWidthSpin.Size = New System.Drawing.Size(80, 22)
        Me.LineWidthSpin.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.LineWidthSpin.TabIndex = 5
        Me.LineWidthSpin.Name = "LineWidthSpin"
        '
        'JitterPanel
        '
        Me.JitterPanel.Controls.Add(Me.JitterHeading)
        Me.JitterPanel.Controls.Add(Me.JitterAmountSpin)
        Me.JitterPanel.Controls.Add(Me.JitterAmountLabel)
        Me.JitterPanel.Location = New System.Drawing.Point(8, 558)
        Me.JitterPanel.Size = New System.Drawing.Size(376, 56)
        Me.JitterPanel.TabIndex = 9
        Me.JitterPanel.Name = "JitterPanel"
        '
        'JitterHeading
        '
        Me.JitterHeading.Location = New System.Drawing.Point(8, 6)
        Me.JitterHeading.Size = New System.Drawing.Size(364, 8)
        Me.JitterHeading.TabIndex = 0
        Me.JitterHeading.Name = "JitterHeading"
        '
        'JitterAmountSpin
        '
        Me.JitterAmountSpin.Location = New System.Drawing.Point(8, 20)
        Me.JitterAmountSpin.Size = New System.Drawing.Size(80, 22)
        Me.JitterAmountSpin.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.JitterAmountSpin.TabIndex = 1
        Me.JitterAmountSpin.Name = "JitterAmountSpin"
        '
        'JitterAmountLabel
        '
        Me.JitterAmountLabel.Location = New System.Drawing.Point(196, 20)
        Me.JitterAmountLabel.Size = New System.Drawing.Size(180, 20)
        Me.JitterAmountLabel.TabIndex = 2
        Me.JitterAmountLabel.Name = "JitterAmountLabel"
        '
        'JitterModeCombo
        '
        Me.JitterModeCombo.Location = New System.Drawing.Point(8, 8)
        Me.JitterModeCombo.Size = New System.Drawing.Size(180, 22)
        Me.JitterModeCombo.TabIndex = 0
        Me.JitterModeCombo.Name = "JitterModeCombo"
        '
        'JitterModeLabel
        '
        Me.JitterModeLabel.Location = New System.Drawing.Point(196, 8)
        Me.JitterModeLabel.Size = New System.Drawing.Size(180, 20)
        Me.JitterModeLabel.TabIndex = 1
        Me.JitterModeLabel.Name = "JitterModeLabel"
        '
        'XTickCountSpin
        '
        Me.XTickCountSpin.Location = New System.Drawing.Point(8, 36)
        Me.XTickCountSpin.Size = New System.Drawing.Size(80, 22)
        Me.XTickCountSpin.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.XTickCountSpin.TabIndex = 2
        Me.XTickCountSpin.Name = "XTickCountSpin"
        '
        'YTickCountSpin
        '
        Me.YTickCountSpin.Location = New System.Drawing.Point(196, 36)
        Me.YTickCountSpin.Size = New System.Drawing.Size(80, 22)
        Me.YTickCountSpin.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.YTickCountSpin.TabIndex = 3
        Me.YTickCountSpin.Name = "YTickCountSpin"
        '
        'FontSizeSpin
        '
        Me.FontSizeSpin.Location = New System.Drawing.Point(8, 64)
        Me.FontSizeSpin.Size = New System.Drawing.Size(80, 22)
        Me.FontSizeSpin.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.FontSizeSpin.TabIndex = 4
        Me.FontSizeSpin.Name = "FontSizeSpin"
        '
        'MarginLeftSpin
        '
        Me.MarginLeftSpin.Location = New System.Drawing.Point(196, 64)
        Me.MarginLeftSpin.Size = New System.Drawing.Size(80, 22)
        Me.MarginLeftSpin.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.MarginLeftSpin.TabIndex = 5
        Me.MarginLeftSpin.Name = "MarginLeftSpin"
        '
        'MarginTopSpin
        '
        Me.MarginTopSpin.Location = New System.Drawing.Point(8, 92)
        Me.MarginTopSpin.Size = New System.Drawing.Size(80, 22)
        Me.MarginTopSpin.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.MarginTopSpin.TabIndex = 6
        Me.MarginTopSpin.Name = "MarginTopSpin"
        '
        'FontFamilyCombo
        '
        Me.FontFamilyCombo.Location = New System.Drawing.Point(196, 92)
        Me.FontFamilyCombo.Size = New System.Drawing.Size(180, 22)
        Me.FontFamilyCombo.TabIndex = 7
        Me.FontFamilyCombo.Name = "FontFamilyCombo"
        '
        'FontFamilyLabel
        '
        Me.FontFamilyLabel.Location = New System.Drawing.Point(8, 120)
        Me.FontFamilyLabel.Size = New System.Drawing.Size(180, 20)
        Me.FontFamilyLabel.TabIndex = 8
        Me.FontFamilyLabel.Name = "FontFamilyLabel"
        '
        'ColorPaletteCombo
        '
        Me.ColorPaletteCombo.Location = New System.Drawing.Point(196, 120)
        Me.ColorPaletteCombo.Size = New System.Drawing.Size(180, 22)
        Me.ColorPaletteCombo.TabIndex = 9
        Me.ColorPaletteCombo.Name = "ColorPaletteCombo"
        '
        'ColorPaletteLabel
        '
        Me.ColorPaletteLabel.Location = New System.Drawing.Point(8, 148)
        Me.ColorPaletteLabel.Size = New System.Drawing.Size(180, 20)
        Me.ColorPaletteLabel.TabIndex = 10
        Me.ColorPaletteLabel.Name = "ColorPaletteLabel"
        '
        'LineStyleCombo
        '
        Me.LineStyleCombo.Location = New System.Drawing.Point(196, 148)
        Me.LineStyleCombo.Size = New System.Drawing.Size(180, 22)
        Me.LineStyleCombo.TabIndex = 11
        Me.LineStyleCombo.Name = "LineStyleCombo"
        '
        'LineStyleLabel
        '
        Me.LineStyleLabel.Location = New System.Drawing.Point(8, 176)
        Me.LineStyleLabel.Size = New System.Drawing.Size(180, 20)
        Me.LineStyleLabel.TabIndex = 12
        Me.LineStyleLabel.Name = "LineStyleLabel"
        '
        'ShowAxesCheck
        '
        Me.ShowAxesCheck.Location = New System.Drawing.Point(196, 176)
        Me.ShowAxesCheck.Size = New System.Drawing.Size(180, 22)
        Me.ShowAxesCheck.TabIndex = 13
        Me.ShowAxesCheck.Name = "ShowAxesCheck"
        '
        'OptionsPanel4
        '
        Me.OptionsPanel4.Controls.Add(Me.ShowDiagonalCheck2)
        Me.OptionsPanel4.Controls.Add(Me.LogScaleXCheck)
        Me.OptionsPanel4.Controls.Add(Me.LogScaleYCheck)
        Me.OptionsPanel4.Location = New System.Drawing.Point(8, 204)
        Me.OptionsPanel4.Size = New System.Drawing.Size(376, 70)
        Me.OptionsPanel4.TabIndex = 14
        Me.OptionsPanel4.Name = "OptionsPanel4"
        '
        'ShowDiagonalCheck2
        '
        Me.ShowDiagonalCheck2.Location = New System.Drawing.Point(8, 6)
        Me.ShowDiagonalCheck2.Size = New System.Drawing.Size(180, 22)
        Me.ShowDiagonalCheck2.TabIndex = 0
        Me.ShowDiagonalCheck2.Name = "ShowDiagonalCheck2"
        '
        'LogScaleXCheck
        '
        Me.LogScaleXCheck.Location = New System.Drawing.Point(196, 6)
        Me.LogScaleXCheck.Size = New System.Drawing.Size(180, 22)
        Me.LogScaleXCheck.TabIndex = 1
        Me.LogScaleXCheck.Name = "LogScaleXCheck"
        '
        'LogScaleYCheck
        '
        Me.LogScaleYCheck.Location = New System.Drawing.Point(8, 34)
        Me.LogScaleYCheck.Size = New System.Drawing.Size(180, 22)
        Me.LogScaleYCheck.TabIndex = 2
        Me.LogScaleYCheck.Name = "LogScaleYCheck"
        '
        'ExportPanel
        '
        Me.ExportPanel.Controls.Add(Me.PreviewPanel2)
        Me.ExportPanel.Location = New System.Drawing.Point(8, 280)
        Me.ExportPanel.Size = New System.Drawing.Size(376, 152)
        Me.ExportPanel.TabIndex = 15
        Me.ExportPanel.Name = "ExportPanel"
        '
        'PreviewPanel2
        '
        Me.PreviewPanel2.Controls.Add(Me.ExportDpiSpin)
        Me.PreviewPanel2.Controls.Add(Me.ExportDpiLabel)
        Me.PreviewPanel2.Controls.Add(Me.TransparentBackgroundCheck)
        Me.PreviewPanel2.Controls.Add(Me.ExportFormatCombo)
        Me.PreviewPanel2.Controls.Add(Me.ExportFormatLabel)
        Me.PreviewPanel2.Controls.Add(Me.PaperSizeCombo)
        Me.PreviewPanel2.Controls.Add(Me.PaperSizeLabel)
        Me.PreviewPanel2.Controls.Add(Me.OrientationLabel)
        Me.PreviewPanel2.Controls.Add(Me.MarginUnitLabel)
        Me.PreviewPanel2.Controls.Add(Me.MarginSpin)
        Me.PreviewPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PreviewPanel2.TabIndex = 0
        Me.PreviewPanel2.Name = "PreviewPanel2"
        '
        'ExportDpiSpin
        '
        Me.ExportDpiSpin.Location = New System.Drawing.Point(8, 6)
        Me.ExportDpiSpin.Size = New System.Drawing.Size(80, 22)
        Me.ExportDpiSpin.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.ExportDpiSpin.TabIndex = 0
        Me.ExportDpiSpin.Name = "ExportDpiSpin"
        '
        'ExportDpiLabel
        '
        Me.ExportDpiLabel.Location = New System.Drawing.Point(196, 6)
        Me.ExportDpiLabel.Size = New System.Drawing.Size(180, 20)
        Me.ExportDpiLabel.TabIndex = 1
        Me.ExportDpiLabel.Name = "ExportDpiLabel"
        '
        'TransparentBackgroundCheck
        '
        Me.TransparentBackgroundCheck.Location = New System.Drawing.Point(8, 34)
        Me.TransparentBackgroundCheck.Size = New System.Drawing.Size(180, 22)
        Me.TransparentBackgroundCheck.TabIndex = 2
        Me.TransparentBackgroundCheck.Name = "TransparentBackgroundCheck"
        '
        'ExportFormatCombo
        '
        Me.ExportFormatCombo.Location = New System.Drawing.Point(196, 34)
        Me.ExportFormatCombo.Size = New System.Drawing.Size(180, 22)
        Me.ExportFormatCombo.TabIndex = 3
        Me.ExportFormatCombo.Name = "ExportFormatCombo"
        '
        'ExportFormatLabel
        '
        Me.ExportFormatLabel.Location = New System.Drawing.Point(8, 62)
        Me.ExportFormatLabel.Size = New System.Drawing.Size(180, 20)
        Me.ExportFormatLabel.TabIndex = 4
        Me.ExportFormatLabel.Name = "ExportFormatLabel"
        '
        'PaperSizeCombo
        '
        Me.PaperSizeCombo.Location = New System.Drawing.Point(196, 62)
        Me.PaperSizeCombo.Size = New System.Drawing.Size(180, 22)
        Me.PaperSizeCombo.TabIndex = 5
        Me.PaperSizeCombo.Name = "PaperSizeCombo"
        '
        'PaperSizeLabel
        '
        Me.PaperSizeLabel.Location = New System.Drawing.Point(8, 90)
        Me.PaperSizeLabel.Size = New System.Drawing.Size(180, 20)
        Me.PaperSizeLabel.TabIndex = 6
        Me.PaperSizeLabel.Name = "PaperSizeLabel"
        '
        'OrientationLabel
        '
        Me.OrientationLabel.Location = New System.Drawing.Point(196, 90)
        Me.OrientationLabel.Size = New System.Drawing.Size(180, 20)
        Me.OrientationLabel.TabIndex = 7
        Me.OrientationLabel.Name = "OrientationLabel"
        '
        'MarginUnitLabel
        '
        Me.MarginUnitLabel.Location = New System.Drawing.Point(8, 116)
        Me.MarginUnitLabel.Size = New System.Drawing.Size(180, 20)
        Me.MarginUnitLabel.TabIndex = 8
        Me.MarginUnitLabel.Name = "MarginUnitLabel"
        '
        'MarginSpin
        '
        Me.MarginSpin.Location = New System.Drawing.Point(196, 116)
        Me.MarginSpin.Size = New System.Drawing.Size(80, 22)
        Me.MarginSpin.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.MarginSpin.TabIndex = 9
        Me.MarginSpin.Name = "MarginSpin"
        '
        'MarginLabel
        '
        Me.MarginLabel.Location = New System.Drawing.Point(8, 438)
        Me.MarginLabel.Size = New System.Drawing.Size(180, 20)
        Me.MarginLabel.TabIndex = 16
        Me.MarginLabel.Name = "MarginLabel"
        '
        'ScaleSpin
        '
        Me.ScaleSpin.Location = New System.Drawing.Point(196, 438)
        Me.ScaleSpin.Size = New System.Drawing.Size(80, 22)
        Me.ScaleSpin.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.ScaleSpin.TabIndex = 17
        Me.ScaleSpin.Name = "ScaleSpin"
        '
        'ScaleUnitCombo
        '
        Me.ScaleUnitCombo.Location = New System.Drawing.Point(8, 466)
        Me.ScaleUnitCombo.Size = New System.Drawing.Size(180, 22)
        Me.ScaleUnitCombo.TabIndex = 18
        Me.ScaleUnitCombo.Name = "ScaleUnitCombo"
        '
        'ScaleUnitLabel
        '
        Me.ScaleUnitLabel.Location = New System.Drawing.Point(196, 466)
        Me.ScaleUnitLabel.Size = New System.Drawing.Size(180, 20)
        Me.ScaleUnitLabel.TabIndex = 19
        Me.ScaleUnitLabel.Name = "ScaleUnitLabel"
        '
        'FooterPanel3
        '
        Me.FooterPanel3.Controls.Add(Me.ComboBox13)
        Me.FooterPanel3.Controls.Add(Me.TextBox1)
        Me.FooterPanel3.Controls.Add(Me.Label110)
        Me.FooterPanel3.Location = New System.Drawing.Point(8, 494)
        Me.FooterPanel3.Size = New System.Drawing.Size(376, 68)
        Me.FooterPanel3.TabIndex = 20
        Me.FooterPanel3.Name = "FooterPanel3"
        '
        'ComboBox13
        '
        Me.ComboBox13.Location = New System.Drawing.Point(8, 6)
        Me.ComboBox13.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox13.TabIndex = 0
        Me.ComboBox13.Name = "ComboBox13"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(196, 6)
        Me.TextBox1.Size = New System.Drawing.Size(180, 22)
        Me.TextBox1.TabIndex = 1
        Me.TextBox1.Name = "TextBox1"
        '
        'Label110
        '
        Me.Label110.Location = New System.Drawing.Point(8, 34)
        Me.Label110.Size = New System.Drawing.Size(180, 20)
        Me.Label110.TabIndex = 2
        Me.Label110.Name = "Label110"
        '
        'ComboBox23
        '
        Me.ComboBox23.Location = New System.Drawing.Point(8, 8)
        Me.ComboBox23.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox23.TabIndex = 0
        Me.ComboBox23.Name = "ComboBox23"
        '
        'Label210
        '
        Me.Label210.Location = New System.Drawing.Point(196, 8)
        Me.Label210.Size = New System.Drawing.Size(180, 20)
        Me.Label210.TabIndex = 1
        Me.Label210.Name = "Label210"
        '
        'Label310
        '
        Me.Label310.Location = New System.Drawing.Point(8, 36)
        Me.Label310.Size = New System.Drawing.Size(180, 20)
        Me.Label310.TabIndex = 2
        Me.Label310.Name = "Label310"
        '
        'ComboBox32
        '
        Me.ComboBox32.Location = New System.Drawing.Point(196, 36)
        Me.ComboBox32.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox32.TabIndex = 3
        Me.ComboBox32.Name = "ComboBox32"
        '
        'CheckBox111
        '
        Me.CheckBox111.Location = New System.Drawing.Point(8, 64)
        Me.CheckBox111.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox111.TabIndex = 4
        Me.CheckBox111.Name = "CheckBox111"
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(196, 64)
        Me.Label43.Size = New System.Drawing.Size(180, 20)
        Me.Label43.TabIndex = 5
        Me.Label43.Name = "Label43"
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.CheckBox211)
        Me.Panel14.Location = New System.Drawing.Point(8, 92)
        Me.Panel14.Size = New System.Drawing.Size(376, 42)
        Me.Panel14.TabIndex = 6
        Me.Panel14.Name = "Panel14"
        '
        'CheckBox211
        '
        Me.CheckBox211.Location = New System.Drawing.Point(8, 6)
        Me.CheckBox211.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox211.TabIndex = 0
        Me.CheckBox211.Name = "CheckBox211"
        '
        'Panel22
        '
        Me.Panel22.Controls.Add(Me.Button13)
        Me.Panel22.Controls.Add(Me.ComboBox42)
        Me.Panel22.Controls.Add(Me.Button23)
        Me.Panel22.Controls.Add(Me.CheckBox33)
        Me.Panel22.Controls.Add(Me.CheckBox43)
        Me.Panel22.Location = New System.Drawing.Point(8, 140)
        Me.Panel22.Size = New System.Drawing.Size(376, 106)
        Me.Panel22.TabIndex = 7
        Me.Panel22.Name = "Panel22"
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(8, 6)
        Me.Button13.Size = New System.Drawing.Size(90, 26)
        Me.Button13.TabIndex = 0
        Me.Button13.Name = "Button13"
        '
        'ComboBox42
        '
        Me.ComboBox42.Location = New System.Drawing.Point(196, 6)
        Me.ComboBox42.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox42.TabIndex = 1
        Me.ComboBox42.Name = "ComboBox42"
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
        'CheckBox43
        '
        Me.CheckBox43.Location = New System.Drawing.Point(8, 70)
        Me.CheckBox43.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox43.TabIndex = 4
        Me.CheckBox43.Name = "CheckBox43"
        '
        'Panel32
        '
        Me.Panel32.Controls.Add(Me.SpinBox1)
        Me.Panel32.Controls.Add(Me.CheckBox53)
        Me.Panel32.Location = New System.Drawing.Point(8, 252)
        Me.Panel32.Size = New System.Drawing.Size(376, 42)
        Me.Panel32.TabIndex = 8
        Me.Panel32.Name = "Panel32"
        '
        'SpinBox1
        '
        Me.SpinBox1.Location = New System.Drawing.Point(8, 6)
        Me.SpinBox1.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox1.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox1.TabIndex = 0
        Me.SpinBox1.Name = "SpinBox1"
        '
        'CheckBox53
        '
        Me.CheckBox53.Location = New System.Drawing.Point(196, 6)
        Me.CheckBox53.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox53.TabIndex = 1
        Me.CheckBox53.Name = "CheckBox53"
        '
        'Panel42
        '
        Me.Panel42.Controls.Add(Me.SpinBox2)
        Me.Panel42.Controls.Add(Me.CheckBox63)
        Me.Panel42.Location = New System.Drawing.Point(8, 300)
        Me.Panel42.Size = New System.Drawing.Size(376, 42)
        Me.Panel42.TabIndex = 9
        Me.Panel42.Name = "Panel42"
        '
        'SpinBox2
        '
        Me.SpinBox2.Location = New System.Drawing.Point(8, 6)
        Me.SpinBox2.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox2.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox2.TabIndex = 0
        Me.SpinBox2.Name = "SpinBox2"
        '
        'CheckBox63
        '
        Me.CheckBox63.Location = New System.Drawing.Point(196, 6)
        Me.CheckBox63.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox63.TabIndex = 1
        Me.CheckBox63.Name = "CheckBox63"
        '
        'Panel52
        '
        Me.Panel52.Controls.Add(Me.SpinBox3)
        Me.Panel52.Controls.Add(Me.CheckBox73)
        Me.Panel52.Location = New System.Drawing.Point(8, 348)
        Me.Panel52.Size = New System.Drawing.Size(376, 42)
        Me.Panel52.TabIndex = 10
        Me.Panel52.Name = "Panel52"
        '
        'SpinBox3
        '
        Me.SpinBox3.Location = New System.Drawing.Point(8, 6)
        Me.SpinBox3.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox3.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox3.TabIndex = 0
        Me.SpinBox3.Name = "SpinBox3"
        '
        'CheckBox73
        '
        Me.CheckBox73.Location = New System.Drawing.Point(196, 6)
        Me.CheckBox73.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox73.TabIndex = 1
        Me.CheckBox73.Name = "CheckBox73"
        '
        'Panel62
        '
        Me.Panel62.Controls.Add(Me.SpinBox4)
        Me.Panel62.Controls.Add(Me.CheckBox82)
        Me.Panel62.Controls.Add(Me.Label53)
        Me.Panel62.Controls.Add(Me.SpinBox5)
        Me.Panel62.Controls.Add(Me.Label63)
        Me.Panel62.Controls.Add(Me.CheckedListBox1)
        Me.Panel62.Controls.Add(Me.CheckedListBox2)
        Me.Panel62.Controls.Add(Me.CheckedListBox3)
        Me.Panel62.Controls.Add(Me.CheckedListBox4)
        Me.Panel62.Location = New System.Drawing.Point(8, 396)
        Me.Panel62.Size = New System.Drawing.Size(376, 440)
        Me.Panel62.TabIndex = 11
        Me.Panel62.Name = "Panel62"
        '
        'SpinBox4
        '
        Me.SpinBox4.Location = New System.Drawing.Point(8, 6)
        Me.SpinBox4.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox4.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox4.TabIndex = 0
        Me.SpinBox4.Name = "SpinBox4"
        '
        'CheckBox82
        '
        Me.CheckBox82.Location = New System.Drawing.Point(196, 6)
        Me.CheckBox82.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox82.TabIndex = 1
        Me.CheckBox82.Name = "CheckBox82"
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(8, 34)
        Me.Label53.Size = New System.Drawing.Size(180, 20)
        Me.Label53.TabIndex = 2
        Me.Label53.Name = "Label53"
        '
        'SpinBox5
        '
        Me.SpinBox5.Location = New System.Drawing.Point(196, 34)
        Me.SpinBox5.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox5.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox5.TabIndex = 3
        Me.SpinBox5.Name = "SpinBox5"
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(8, 62)
        Me.Label63.Size = New System.Drawing.Size(180, 20)
        Me.Label63.TabIndex = 4
        Me.Label63.Name = "Label63"
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.Location = New System.Drawing.Point(8, 88)
        Me.CheckedListBox1.Size = New System.Drawing.Size(364, 80)
        Me.CheckedListBox1.TabIndex = 5
        Me.CheckedListBox1.Name = "CheckedListBox1"
        '
        'CheckedListBox2
        '
        Me.CheckedListBox2.Location = New System.Drawing.Point(8, 174)
        Me.CheckedListBox2.Size = New System.Drawing.Size(364, 80)
        Me.CheckedListBox2.TabIndex = 6
        Me.CheckedListBox2.Name = "CheckedListBox2"
        '
        'CheckedListBox3
        '
        Me.CheckedListBox3.Location = New System.Drawing.Point(8, 260)
        Me.CheckedListBox3.Size = New System.Drawing.Size(364, 80)
        Me.CheckedListBox3.TabIndex = 7
        Me.CheckedListBox3.Name = "CheckedListBox3"
        '
        'CheckedListBox4
        '
        Me.CheckedListBox4.Location = New System.Drawing.Point(8, 346)
        Me.CheckedListBox4.Size = New System.Drawing.Size(364, 80)
        Me.CheckedListBox4.TabIndex = 8
        Me.CheckedListBox4.Name = "CheckedListBox4"
        '
        'Panel72
        '
        Me.Panel72.Controls.Add(Me.Label72)
        Me.Panel72.Controls.Add(Me.CheckedListBox5)
        Me.Panel72.Controls.Add(Me.CheckedListBox6)
        Me.Panel72.Controls.Add(Me.CheckedListBox7)
        Me.Panel72.Location = New System.Drawing.Point(8, 842)
        Me.Panel72.Size = New System.Drawing.Size(376, 298)
        Me.Panel72.TabIndex = 12
        Me.Panel72.Name = "Panel72"
        '
        'Label72
        '
        Me.Label72.Location = New System.Drawing.Point(8, 6)
        Me.Label72.Size = New System.Drawing.Size(180, 20)
        Me.Label72.TabIndex = 0
        Me.Label72.Name = "Label72"
        '
        'CheckedListBox5
        '
        Me.CheckedListBox5.Location = New System.Drawing.Point(8, 32)
        Me.CheckedListBox5.Size = New System.Drawing.Size(364, 80)
        Me.CheckedListBox5.TabIndex = 1
        Me.CheckedListBox5.Name = "CheckedListBox5"
        '
        'CheckedListBox6
        '
        Me.CheckedListBox6.Location = New System.Drawing.Point(8, 118)
        Me.CheckedListBox6.Size = New System.Drawing.Size(364, 80)
        Me.CheckedListBox6.TabIndex = 2
        Me.CheckedListBox6.Name = "CheckedListBox6"
        '
        'CheckedListBox7
        '
        Me.CheckedListBox7.Location = New System.Drawing.Point(8, 204)
        Me.CheckedListBox7.Size = New System.Drawing.Size(364, 80)
        Me.CheckedListBox7.TabIndex = 3
        Me.CheckedListBox7.Name = "CheckedListBox7"
        '
        'Panel82
        '
        Me.Panel82.Controls.Add(Me.Panel92)
        Me.Panel82.Location = New System.Drawing.Point(8, 8)
        Me.Panel82.Size = New System.Drawing.Size(376, 74)
        Me.Panel82.TabIndex = 0
        Me.Panel82.Name = "Panel82"
        '
        'Panel92
        '
        Me.Panel92.Controls.Add(Me.TextBox2)
        Me.Panel92.Controls.Add(Me.CheckBox92)
        Me.Panel92.Controls.Add(Me.Button33)
        Me.Panel92.Controls.Add(Me.Button43)
        Me.Panel92.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel92.TabIndex = 0
        Me.Panel92.Name = "Panel92"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(8, 6)
        Me.TextBox2.Size = New System.Drawing.Size(180, 22)
        Me.TextBox2.TabIndex = 0
        Me.TextBox2.Name = "TextBox2"
        '
        'CheckBox92
        '
        Me.CheckBox92.Location = New System.Drawing.Point(196, 6)
        Me.CheckBox92.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox92.TabIndex = 1
        Me.CheckBox92.Name = "CheckBox92"
        '
        'Button33
        '
        Me.Button33.Location = New System.Drawing.Point(8, 34)
        Me.Button33.Size = New System.Drawing.Size(90, 26)
        Me.Button33.TabIndex = 2
        Me.Button33.Name = "Button33"
        '
        'Button43
        '
        Me.Button43.Location = New System.Drawing.Point(196, 34)
        Me.Button43.Size = New System.Drawing.Size(90, 26)
        Me.Button43.TabIndex = 3
        Me.Button43.Name = "Button43"
        '
        'Panel102
        '
        Me.Panel102.Controls.Add(Me.Button53)
        Me.Panel102.Controls.Add(Me.Button63)
        Me.Panel102.Controls.Add(Me.TextBox3)
        Me.Panel102.Controls.Add(Me.CheckBox102)
        Me.Panel102.Location = New System.Drawing.Point(8, 88)
        Me.Panel102.Size = New System.Drawing.Size(376, 74)
        Me.Panel102.TabIndex = 1
        Me.Panel102.Name = "Panel102"
        '
        'Button53
        '
        Me.Button53.Location = New System.Drawing.Point(8, 6)
        Me.Button53.Size = New System.Drawing.Size(90, 26)
        Me.Button53.TabIndex = 0
        Me.Button53.Name = "Button53"
        '
        'Button63
        '
        Me.Button63.Location = New System.Drawing.Point(196, 6)
        Me.Button63.Size = New System.Drawing.Size(90, 26)
        Me.Button63.TabIndex = 1
        Me.Button63.Name = "Button63"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(8, 38)
        Me.TextBox3.Size = New System.Drawing.Size(180, 22)
        Me.TextBox3.TabIndex = 2
        Me.TextBox3.Name = "TextBox3"
        '
        'CheckBox102
        '
        Me.CheckBox102.Location = New System.Drawing.Point(196, 38)
        Me.CheckBox102.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox102.TabIndex = 3
        Me.CheckBox102.Name = "CheckBox102"
        '
        'Panel112
        '
        Me.Panel112.Controls.Add(Me.Button73)
        Me.Panel112.Controls.Add(Me.Button82)
        Me.Panel112.Controls.Add(Me.TextBox4)
        Me.Panel112.Controls.Add(Me.CheckBox112)
        Me.Panel112.Location = New System.Drawing.Point(8, 168)
        Me.Panel112.Size = New System.Drawing.Size(376, 74)
        Me.Panel112.TabIndex = 2
        Me.Panel112.Name = "Panel112"
        '
        'Button73
        '
        Me.Button73.Location = New System.Drawing.Point(8, 6)
        Me.Button73.Size = New System.Drawing.Size(90, 26)
        Me.Button73.TabIndex = 0
        Me.Button73.Name = "Button73"
        '
        'Button82
        '
        Me.Button82.Location = New System.Drawing.Point(196, 6)
        Me.Button82.Size = New System.Drawing.Size(90, 26)
        Me.Button82.TabIndex = 1
        Me.Button82.Name = "Button82"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(8, 38)
        Me.TextBox4.Size = New System.Drawing.Size(180, 22)
        Me.TextBox4.TabIndex = 2
        Me.TextBox4.Name = "TextBox4"
        '
        'CheckBox112
        '
        Me.CheckBox112.Location = New System.Drawing.Point(196, 38)
        Me.CheckBox112.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox112.TabIndex = 3
        Me.CheckBox112.Name = "CheckBox112"
        '
        'Panel122
        '
        Me.Panel122.Controls.Add(Me.Button9)
        Me.Panel122.Controls.Add(Me.Button10)
        Me.Panel122.Controls.Add(Me.TextBox5)
        Me.Panel122.Controls.Add(Me.CheckBox122)
        Me.Panel122.Controls.Add(Me.Button11)
        Me.Panel122.Controls.Add(Me.Button122)
        Me.Panel122.Location = New System.Drawing.Point(8, 248)
        Me.Panel122.Size = New System.Drawing.Size(376, 106)
        Me.Panel122.TabIndex = 3
        Me.Panel122.Name = "Panel122"
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(8, 6)
        Me.Button9.Size = New System.Drawing.Size(90, 26)
        Me.Button9.TabIndex = 0
        Me.Button9.Name = "Button9"
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(196, 6)
        Me.Button10.Size = New System.Drawing.Size(90, 26)
        Me.Button10.TabIndex = 1
        Me.Button10.Name = "Button10"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(8, 38)
        Me.TextBox5.Size = New System.Drawing.Size(180, 22)
        Me.TextBox5.TabIndex = 2
        Me.TextBox5.Name = "TextBox5"
        '
        'CheckBox122
        '
        Me.CheckBox122.Location = New System.Drawing.Point(196, 38)
        Me.CheckBox122.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox122.TabIndex = 3
        Me.CheckBox122.Name = "CheckBox122"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(8, 66)
        Me.Button11.Size = New System.Drawing.Size(90, 26)
        Me.Button11.TabIndex = 4
        Me.Button11.Name = "Button11"
        '
        'Button122
        '
        Me.Button122.Location = New System.Drawing.Point(196, 66)
        Me.Button122.Size = New System.Drawing.Size(90, 26)
        Me.Button122.TabIndex = 5
        Me.Button122.Name = "Button122"
        '
        'Panel132
        '
        Me.Panel132.Controls.Add(Me.Panel142)
        Me.Panel132.Location = New System.Drawing.Point(8, 360)
        Me.Panel132.Size = New System.Drawing.Size(376, 40)
        Me.Panel132.TabIndex = 4
        Me.Panel132.Name = "Panel132"
        '
        'Panel142
        '
        Me.Panel142.Controls.Add(Me.Panel15)
        Me.Panel142.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel142.TabIndex = 0
        Me.Panel142.Name = "Panel142"
        '
        'Panel15
        '
        Me.Panel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel15.TabIndex = 0
        Me.Panel15.Name = "Panel15"
        '
        'Panel16
        '
        Me.Panel16.Controls.Add(Me.Panel17)
        Me.Panel16.Location = New System.Drawing.Point(8, 406)
        Me.Panel16.Size = New System.Drawing.Size(376, 40)
        Me.Panel16.TabIndex = 5
        Me.Panel16.Name = "Panel16"
        '
        'Panel17
        '
        Me.Panel17.Controls.Add(Me.Panel18)
        Me.Panel17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel17.TabIndex = 0
        Me.Panel17.Name = "Panel17"
        '
        'Panel18
        '
        Me.Panel18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel18.TabIndex = 0
        Me.Panel18.Name = "Panel18"
        '
        'Panel19
        '
        Me.Panel19.Controls.Add(Me.Panel20)
        Me.Panel19.Location = New System.Drawing.Point(8, 452)
        Me.Panel19.Size = New System.Drawing.Size(376, 104)
        Me.Panel19.TabIndex = 6
        Me.Panel19.Name = "Panel19"
        '
        'Panel20
        '
        Me.Panel20.Controls.Add(Me.Button132)
        Me.Panel20.Controls.Add(Me.Button14)
        Me.Panel20.Controls.Add(Me.Button15)
        Me.Panel20.Controls.Add(Me.Button16)
        Me.Panel20.Controls.Add(Me.Label82)
        Me.Panel20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel20.TabIndex = 0
        Me.Panel20.Name = "Panel20"
        '
        'Button132
        '
        Me.Button132.Location = New System.Drawing.Point(8, 6)
        Me.Button132.Size = New System.Drawing.Size(90, 26)
        Me.Button132.TabIndex = 0
        Me.Button132.Name = "Button132"
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(196, 6)
        Me.Button14.Size = New System.Drawing.Size(90, 26)
        Me.Button14.TabIndex = 1
        Me.Button14.Name = "Button14"
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(8, 38)
        Me.Button15.Size = New System.Drawing.Size(90, 26)
        Me.Button15.TabIndex = 2
        Me.Button15.Name = "Button15"
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(196, 38)
        Me.Button16.Size = New System.Drawing.Size(90, 26)
        Me.Button16.TabIndex = 3
        Me.Button16.Name = "Button16"
        '
        'Label82
        '
        Me.Label82.Location = New System.Drawing.Point(8, 70)
        Me.Label82.Size = New System.Drawing.Size(180, 20)
        Me.Label82.TabIndex = 4
        Me.Label82.Name = "Label82"
        '
        'Panel21
        '
        Me.Panel21.Controls.Add(Me.Button17)
        Me.Panel21.Location = New System.Drawing.Point(8, 562)
        Me.Panel21.Size = New System.Drawing.Size(376, 46)
        Me.Panel21.TabIndex = 7
        Me.Panel21.Name = "Panel21"
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(8, 6)
        Me.Button17.Size = New System.Drawing.Size(90, 26)
        Me.Button17.TabIndex = 0
        Me.Button17.Name = "Button17"
        '
        'Panel222
        '
        Me.Panel222.Controls.Add(Me.Button18)
        Me.Panel222.Location = New System.Drawing.Point(8, 8)
        Me.Panel222.Size = New System.Drawing.Size(376, 46)
        Me.Panel222.TabIndex = 0
        Me.Panel222.Name = "Panel222"
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(8, 6)
        Me.Button18.Size = New System.Drawing.Size(90, 26)
        Me.Button18.TabIndex = 0
        Me.Button18.Name = "Button18"
        '
        'Panel110
        '
        Me.Panel110.Controls.Add(Me.Button19)
        Me.Panel110.Location = New System.Drawing.Point(8, 60)
        Me.Panel110.Size = New System.Drawing.Size(376, 46)
        Me.Panel110.TabIndex = 1
        Me.Panel110.Name = "Panel110"
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(8, 6)
        Me.Button19.Size = New System.Drawing.Size(90, 26)
        Me.Button19.TabIndex = 0
        Me.Button19.Name = "Button19"
        '
        'Panel23
        '
        Me.Panel23.Controls.Add(Me.Button24)
        Me.Panel23.Controls.Add(Me.Label111)
        Me.Panel23.Controls.Add(Me.Button34)
        Me.Panel23.Controls.Add(Me.Button44)
        Me.Panel23.Controls.Add(Me.Button54)
        Me.Panel23.Controls.Add(Me.Button64)
        Me.Panel23.Controls.Add(Me.Button74)
        Me.Panel23.Location = New System.Drawing.Point(8, 112)
        Me.Panel23.Size = New System.Drawing.Size(376, 142)
        Me.Panel23.TabIndex = 2
        Me.Panel23.Name = "Panel23"
        '
        'Button24
        '
        Me.Button24.Location = New System.Drawing.Point(8, 6)
        Me.Button24.Size = New System.Drawing.Size(90, 26)
        Me.Button24.TabIndex = 0
        Me.Button24.Name = "Button24"
        '
        'Label111
        '
        Me.Label111.Location = New System.Drawing.Point(196, 6)
        Me.Label111.Size = New System.Drawing.Size(180, 20)
        Me.Label111.TabIndex = 1
        Me.Label111.Name = "Label111"
        '
        'Button34
        '
        Me.Button34.Location = New System.Drawing.Point(8, 38)
        Me.Button34.Size = New System.Drawing.Size(90, 26)
        Me.Button34.TabIndex = 2
        Me.Button34.Name = "Button34"
        '
        'Button44
        '
        Me.Button44.Location = New System.Drawing.Point(196, 38)
        Me.Button44.Size = New System.Drawing.Size(90, 26)
        Me.Button44.TabIndex = 3
        Me.Button44.Name = "Button44"
        '
        'Button54
        '
        Me.Button54.Location = New System.Drawing.Point(8, 70)
        Me.Button54.Size = New System.Drawing.Size(90, 26)
        Me.Button54.TabIndex = 4
        Me.Button54.Name = "Button54"
        '
        'Button64
        '
        Me.Button64.Location = New System.Drawing.Point(196, 70)
        Me.Button64.Size = New System.Drawing.Size(90, 26)
        Me.Button64.TabIndex = 5
        Me.Button64.Name = "Button64"
        '
        'Button74
        '
        Me.Button74.Location = New System.Drawing.Point(8, 102)
        Me.Button74.Size = New System.Drawing.Size(90, 26)
        Me.Button74.TabIndex = 6
        Me.Button74.Name = "Button74"
        '
        'Panel33
        '
        Me.Panel33.Controls.Add(Me.Heading12)
        Me.Panel33.Controls.Add(Me.Button83)
        Me.Panel33.Controls.Add(Me.CheckBox113)
        Me.Panel33.Controls.Add(Me.CheckBox212)
        Me.Panel33.Controls.Add(Me.Button92)
        Me.Panel33.Location = New System.Drawing.Point(8, 260)
        Me.Panel33.Size = New System.Drawing.Size(376, 92)
        Me.Panel33.TabIndex = 3
        Me.Panel33.Name = "Panel33"
        '
        'Heading12
        '
        Me.Heading12.Location = New System.Drawing.Point(8, 6)
        Me.Heading12.Size = New System.Drawing.Size(364, 8)
        Me.Heading12.TabIndex = 0
        Me.Heading12.Name = "Heading12"
        '
        'Button83
        '
        Me.Button83.Location = New System.Drawing.Point(8, 20)
        Me.Button83.Size = New System.Drawing.Size(90, 26)
        Me.Button83.TabIndex = 1
        Me.Button83.Name = "Button83"
        '
        'CheckBox113
        '
        Me.CheckBox113.Location = New System.Drawing.Point(196, 20)
        Me.CheckBox113.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox113.TabIndex = 2
        Me.CheckBox113.Name = "CheckBox113"
        '
        'CheckBox212
        '
        Me.CheckBox212.Location = New System.Drawing.Point(8, 52)
        Me.CheckBox212.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox212.TabIndex = 3
        Me.CheckBox212.Name = "CheckBox212"
        '
        'Button92
        '
        Me.Button92.Location = New System.Drawing.Point(196, 52)
        Me.Button92.Size = New System.Drawing.Size(90, 26)
        Me.Button92.TabIndex = 4
        Me.Button92.Name = "Button92"
        '
        'Panel43
        '
        Me.Panel43.Controls.Add(Me.Panel53)
        Me.Panel43.Location = New System.Drawing.Point(8, 358)
        Me.Panel43.Size = New System.Drawing.Size(376, 40)
        Me.Panel43.TabIndex = 4
        Me.Panel43.Name = "Panel43"
        '
        'Panel53
        '
        Me.Panel53.Controls.Add(Me.Panel63)
        Me.Panel53.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel53.TabIndex = 0
        Me.Panel53.Name = "Panel53"
        '
        'Panel63
        '
        Me.Panel63.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel63.TabIndex = 0
        Me.Panel63.Name = "Panel63"
        '
        'Panel73
        '
        Me.Panel73.Controls.Add(Me.Panel83)
        Me.Panel73.Location = New System.Drawing.Point(8, 404)
        Me.Panel73.Size = New System.Drawing.Size(376, 40)
        Me.Panel73.TabIndex = 5
        Me.Panel73.Name = "Panel73"
        '
        'Panel83
        '
        Me.Panel83.Controls.Add(Me.Panel93)
        Me.Panel83.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel83.TabIndex = 0
        Me.Panel83.Name = "Panel83"
        '
        'Panel93
        '
        Me.Panel93.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel93.TabIndex = 0
        Me.Panel93.Name = "Panel93"
        '
        'Panel103
        '
        Me.Panel103.Controls.Add(Me.Button102)
        Me.Panel103.Location = New System.Drawing.Point(8, 450)
        Me.Panel103.Size = New System.Drawing.Size(376, 46)
        Me.Panel103.TabIndex = 6
        Me.Panel103.Name = "Panel103"
        '
        'Button102
        '
        Me.Button102.Location = New System.Drawing.Point(8, 6)
        Me.Button102.Size = New System.Drawing.Size(90, 26)
        Me.Button102.TabIndex = 0
        Me.Button102.Name = "Button102"
        '
        'Panel113
        '
        Me.Panel113.Controls.Add(Me.Button112)
        Me.Panel113.Controls.Add(Me.CheckBox34)
        Me.Panel113.Controls.Add(Me.CheckBox44)
        Me.Panel113.Location = New System.Drawing.Point(8, 502)
        Me.Panel113.Size = New System.Drawing.Size(376, 74)
        Me.Panel113.TabIndex = 7
        Me.Panel113.Name = "Panel113"
        '
        'Button112
        '
        Me.Button112.Location = New System.Drawing.Point(8, 6)
        Me.Button112.Size = New System.Drawing.Size(90, 26)
        Me.Button112.TabIndex = 0
        Me.Button112.Name = "Button112"
        '
        'CheckBox34
        '
        Me.CheckBox34.Location = New System.Drawing.Point(196, 6)
        Me.CheckBox34.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox34.TabIndex = 1
        Me.CheckBox34.Name = "CheckBox34"
        '
        'CheckBox44
        '
        Me.CheckBox44.Location = New System.Drawing.Point(8, 38)
        Me.CheckBox44.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox44.TabIndex = 2
        Me.CheckBox44.Name = "CheckBox44"
        '
        'Panel123
        '
        Me.Panel123.Controls.Add(Me.Heading22)
        Me.Panel123.Controls.Add(Me.Button123)
        Me.Panel123.Controls.Add(Me.Button133)
        Me.Panel123.Controls.Add(Me.ListBox1)
        Me.Panel123.Controls.Add(Me.Label211)
        Me.Panel123.Controls.Add(Me.Label311)
        Me.Panel123.Controls.Add(Me.Button142)
        Me.Panel123.Location = New System.Drawing.Point(8, 582)
        Me.Panel123.Size = New System.Drawing.Size(376, 204)
        Me.Panel123.TabIndex = 8
        Me.Panel123.Name = "Panel123"
        '
        'Heading22
        '
        Me.Heading22.Location = New System.Drawing.Point(8, 6)
        Me.Heading22.Size = New System.Drawing.Size(364, 8)
        Me.Heading22.TabIndex = 0
        Me.Heading22.Name = "Heading22"
        '
        'Button123
        '
        Me.Button123.Location = New System.Drawing.Point(8, 20)
        Me.Button123.Size = New System.Drawing.Size(90, 26)
        Me.Button123.TabIndex = 1
        Me.Button123.Name = "Button123"
        '
        'Button133
        '
        Me.Button133.Location = New System.Drawing.Point(196, 20)
        Me.Button133.Size = New System.Drawing.Size(90, 26)
        Me.Button133.TabIndex = 2
        Me.Button133.Name = "Button133"
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(8, 52)
        Me.ListBox1.Size = New System.Drawing.Size(364, 80)
        Me.ListBox1.TabIndex = 3
        Me.ListBox1.Name = "ListBox1"
        '
        'Label211
        '
        Me.Label211.Location = New System.Drawing.Point(8, 138)
        Me.Label211.Size = New System.Drawing.Size(180, 20)
        Me.Label211.TabIndex = 4
        Me.Label211.Name = "Label211"
        '
        'Label311
        '
        Me.Label311.Location = New System.Drawing.Point(196, 138)
        Me.Label311.Size = New System.Drawing.Size(180, 20)
        Me.Label311.TabIndex = 5
        Me.Label311.Name = "Label311"
        '
        'Button142
        '
        Me.Button142.Location = New System.Drawing.Point(8, 164)
        Me.Button142.Size = New System.Drawing.Size(90, 26)
        Me.Button142.TabIndex = 6
        Me.Button142.Name = "Button142"
        '
        'Button152
        '
        Me.Button152.Location = New System.Drawing.Point(8, 8)
        Me.Button152.Size = New System.Drawing.Size(90, 26)
        Me.Button152.TabIndex = 0
        Me.Button152.Name = "Button152"
        '
        'ListBox2
        '
        Me.ListBox2.Location = New System.Drawing.Point(8, 40)
        Me.ListBox2.Size = New System.Drawing.Size(364, 80)
        Me.ListBox2.TabIndex = 1
        Me.ListBox2.Name = "ListBox2"
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(8, 126)
        Me.Label44.Size = New System.Drawing.Size(180, 20)
        Me.Label44.TabIndex = 2
        Me.Label44.Name = "Label44"
        '
        'SplitButton121
        '
        Me.SplitButton121.Location = New System.Drawing.Point(196, 126)
        Me.SplitButton121.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton121.TabIndex = 3
        Me.SplitButton121.Name = "SplitButton121"
        '
        'SpinBox12
        '
        Me.SpinBox12.Location = New System.Drawing.Point(8, 158)
        Me.SpinBox12.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox12.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox12.TabIndex = 4
        Me.SpinBox12.Name = "SpinBox12"
        '
        'SpinBox22
        '
        Me.SpinBox22.Location = New System.Drawing.Point(196, 158)
        Me.SpinBox22.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox22.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox22.TabIndex = 5
        Me.SpinBox22.Name = "SpinBox22"
        '
        'SpinBox32
        '
        Me.SpinBox32.Location = New System.Drawing.Point(8, 186)
        Me.SpinBox32.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox32.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox32.TabIndex = 6
        Me.SpinBox32.Name = "SpinBox32"
        '
        'SpinBox42
        '
        Me.SpinBox42.Location = New System.Drawing.Point(196, 186)
        Me.SpinBox42.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox42.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox42.TabIndex = 7
        Me.SpinBox42.Name = "SpinBox42"
        '
        'CheckBox54
        '
        Me.CheckBox54.Location = New System.Drawing.Point(8, 214)
        Me.CheckBox54.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox54.TabIndex = 8
        Me.CheckBox54.Name = "CheckBox54"
        '
        'RefreshTimer
        '
        '
        'Panel133
        '
        Me.Panel133.Controls.Add(Me.Heading32)
        Me.Panel133.Location = New System.Drawing.Point(8, 242)
        Me.Panel133.Size = New System.Drawing.Size(376, 40)
        Me.Panel133.TabIndex = 9
        Me.Panel133.Name = "Panel133"
        '
        'Heading32
        '
        Me.Heading32.Location = New System.Drawing.Point(8, 6)
        Me.Heading32.Size = New System.Drawing.Size(364, 8)
        Me.Heading32.TabIndex = 0
        Me.Heading32.Name = "Heading32"
        '
        'Panel143
        '
        Me.Panel143.Controls.Add(Me.Label54)
        Me.Panel143.Controls.Add(Me.Label64)
        Me.Panel143.Controls.Add(Me.Label73)
        Me.Panel143.Controls.Add(Me.Label83)
        Me.Panel143.Controls.Add(Me.Label92)
        Me.Panel143.Location = New System.Drawing.Point(8, 288)
        Me.Panel143.Size = New System.Drawing.Size(376, 92)
        Me.Panel143.TabIndex = 10
        Me.Panel143.Name = "Panel143"
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(8, 6)
        Me.Label54.Size = New System.Drawing.Size(180, 20)
        Me.Label54.TabIndex = 0
        Me.Label54.Name = "Label54"
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(196, 6)
        Me.Label64.Size = New System.Drawing.Size(180, 20)
        Me.Label64.TabIndex = 1
        Me.Label64.Name = "Label64"
        '
        'Label73
        '
        Me.Label73.Location = New System.Drawing.Point(8, 32)
        Me.Label73.Size = New System.Drawing.Size(180, 20)
        Me.Label73.TabIndex = 2
        Me.Label73.Name = "Label73"
        '
        'Label83
        '
        Me.Label83.Location = New System.Drawing.Point(196, 32)
        Me.Label83.Size = New System.Drawing.Size(180, 20)
        Me.Label83.TabIndex = 3
        Me.Label83.Name = "Label83"
        '
        'Label92
        '
        Me.Label92.Location = New System.Drawing.Point(8, 58)
        Me.Label92.Size = New System.Drawing.Size(180, 20)
        Me.Label92.TabIndex = 4
        Me.Label92.Name = "Label92"
        '
        'Panel152
        '
        Me.Panel152.Controls.Add(Me.Label102)
        Me.Panel152.Controls.Add(Me.Label112)
        Me.Panel152.Controls.Add(Me.Label123)
        Me.Panel152.Controls.Add(Me.Label132)
        Me.Panel152.Controls.Add(Me.Label142)
        Me.Panel152.Controls.Add(Me.Label152)
        Me.Panel152.Controls.Add(Me.Label162)
        Me.Panel152.Controls.Add(Me.Label172)
        Me.Panel152.Controls.Add(Me.Label182)
        Me.Panel152.Location = New System.Drawing.Point(8, 386)
        Me.Panel152.Size = New System.Drawing.Size(376, 144)
        Me.Panel152.TabIndex = 11
        Me.Panel152.Name = "Panel152"
        '
        'Label102
        '
        Me.Label102.Location = New System.Drawing.Point(8, 6)
        Me.Label102.Size = New System.Drawing.Size(180, 20)
        Me.Label102.TabIndex = 0
        Me.Label102.Name = "Label102"
        '
        'Label112
        '
        Me.Label112.Location = New System.Drawing.Point(196, 6)
        Me.Label112.Size = New System.Drawing.Size(180, 20)
        Me.Label112.TabIndex = 1
        Me.Label112.Name = "Label112"
        '
        'Label123
        '
        Me.Label123.Location = New System.Drawing.Point(8, 32)
        Me.Label123.Size = New System.Drawing.Size(180, 20)
        Me.Label123.TabIndex = 2
        Me.Label123.Name = "Label123"
        '
        'Label132
        '
        Me.Label132.Location = New System.Drawing.Point(196, 32)
        Me.Label132.Size = New System.Drawing.Size(180, 20)
        Me.Label132.TabIndex = 3
        Me.Label132.Name = "Label132"
        '
        'Label142
        '
        Me.Label142.Location = New System.Drawing.Point(8, 58)
        Me.Label142.Size = New System.Drawing.Size(180, 20)
        Me.Label142.TabIndex = 4
        Me.Label142.Name = "Label142"
        '
        'Label152
        '
        Me.Label152.Location = New System.Drawing.Point(196, 58)
        Me.Label152.Size = New System.Drawing.Size(180, 20)
        Me.Label152.TabIndex = 5
        Me.Label152.Name = "Label152"
        '
        'Label162
        '
        Me.Label162.Location = New System.Drawing.Point(8, 84)
        Me.Label162.Size = New System.Drawing.Size(180, 20)
        Me.Label162.TabIndex = 6
        Me.Label162.Name = "Label162"
        '
        'Label172
        '
        Me.Label172.Location = New System.Drawing.Point(196, 84)
        Me.Label172.Size = New System.Drawing.Size(180, 20)
        Me.Label172.TabIndex = 7
        Me.Label172.Name = "Label172"
        '
        'Label182
        '
        Me.Label182.Location = New System.Drawing.Point(8, 110)
        Me.Label182.Size = New System.Drawing.Size(180, 20)
        Me.Label182.TabIndex = 8
        Me.Label182.Name = "Label182"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage17)
        Me.TabControl1.Controls.Add(Me.TabPage24)
        Me.TabControl1.Controls.Add(Me.TabPage32)
        Me.TabControl1.Location = New System.Drawing.Point(8, 574)
        Me.TabControl1.Size = New System.Drawing.Size(364, 220)
        Me.TabControl1.TabIndex = 38
        Me.TabControl1.Name = "TabControl1"
        '
        'TabPage17
        '
        Me.TabPage17.Controls.Add(Me.ComboBoxNc21)
        Me.TabPage17.Controls.Add(Me.ComboBoxNc22)
        Me.TabPage17.Controls.Add(Me.ButtonNc14)
        Me.TabPage17.Controls.Add(Me.LabelNc19)
        Me.TabPage17.Controls.Add(Me.LabelNc20)
        Me.TabPage17.Controls.Add(Me.LabelNc21)
        Me.TabPage17.Controls.Add(Me.LabelNc22)
        Me.TabPage17.Controls.Add(Me.TitleLabel3)
        Me.TabPage17.Controls.Add(Me.TitleUnderline2)
        Me.TabPage17.Controls.Add(Me.ShowLegendCheckBox)
        Me.TabPage17.Controls.Add(Me.ShowTrendCheckBox)
        Me.TabPage17.Controls.Add(Me.XAxisLabel3)
        Me.TabPage17.Controls.Add(Me.XAxisSpinBox)
        Me.TabPage17.Controls.Add(Me.YAxisLabel3)
        Me.TabPage17.Controls.Add(Me.YAxisComboBox)
        Me.TabPage17.Controls.Add(Me.XColumnLabel)
        Me.TabPage17.Controls.Add(Me.XColumnComboBox)
        Me.TabPage17.Controls.Add(Me.YColumnLabel)
        Me.TabPage17.Controls.Add(Me.YColumnComboBox)
        Me.TabPage17.Controls.Add(Me.GroupLabel2)
        Me.TabPage17.Controls.Add(Me.GroupComboBox)
        Me.TabPage17.Controls.Add(Me.OptionsPanel5)
        Me.TabPage17.Controls.Add(Me.ControlsPanel)
        Me.TabPage17.Controls.Add(Me.MarkerPanel2)
        Me.TabPage17.Controls.Add(Me.ExportPanel2)
        Me.TabPage17.Controls.Add(Me.FooterPanel4)
        Me.TabPage17.Controls.Add(Me.ScalePanel)
        Me.TabPage17.Controls.Add(Me.MainSplitContainer2)
        Me.TabPage17.Controls.Add(Me.PlotBorderPanel2)
        Me.TabPage17.AutoScroll = True
        Me.TabPage17.BackColor = System.Drawing.Color.White
        Me.TabPage17.UseVisualStyleBackColor = False
        Me.TabPage17.Name = "TabPage17"
        '
        'Panel162
        '
        Me.Panel162.Controls.Add(Me.Heading42)
        Me.Panel162.Controls.Add(Me.Label192)
        Me.Panel162.Controls.Add(Me.Label202)
        Me.Panel162.Controls.Add(Me.Label212)
        Me.Panel162.Controls.Add(Me.Label223)
        Me.Panel162.Controls.Add(Me.Label232)
        Me.Panel162.Controls.Add(Me.Label242)
        Me.Panel162.Controls.Add(Me.Button162)
        Me.Panel162.Controls.Add(Me.Button172)
        Me.Panel162.Controls.Add(Me.Label252)
        Me.Panel162.Location = New System.Drawing.Point(8, 536)
        Me.Panel162.Size = New System.Drawing.Size(376, 164)
        Me.Panel162.TabIndex = 12
        Me.Panel162.Name = "Panel162"
        '
        'Heading42
        '
        Me.Heading42.Location = New System.Drawing.Point(8, 6)
        Me.Heading42.Size = New System.Drawing.Size(364, 8)
        Me.Heading42.TabIndex = 0
        Me.Heading42.Name = "Heading42"
        '
        'TabPage24
        '
        Me.TabPage24.Controls.Add(Me.PlotPanel2)
        Me.TabPage24.Controls.Add(Me.CurvedPanel)
        Me.TabPage24.Controls.Add(Me.CanvasPanel)
        Me.TabPage24.Controls.Add(Me.InputPanel)
        Me.TabPage24.Controls.Add(Me.ThemePanel)
        Me.TabPage24.Controls.Add(Me.NotesPanel)
        Me.TabPage24.AutoScroll = True
        Me.TabPage24.BackColor = System.Drawing.Color.White
        Me.TabPage24.UseVisualStyleBackColor = False
        Me.TabPage24.Name = "TabPage24"
        '
        'Label192
        '
        Me.Label192.Location = New System.Drawing.Point(8, 20)
        Me.Label192.Size = New System.Drawing.Size(180, 20)
        Me.Label192.TabIndex = 1
        Me.Label192.Name = "Label192"
        '
        'Label202
        '
        Me.Label202.Location = New System.Drawing.Point(196, 20)
        Me.Label202.Size = New System.Drawing.Size(180, 20)
        Me.Label202.TabIndex = 2
        Me.Label202.Name = "Label202"
        '
        'Label212
        '
        Me.Label212.Location = New System.Drawing.Point(8, 46)
        Me.Label212.Size = New System.Drawing.Size(180, 20)
        Me.Label212.TabIndex = 3
        Me.Label212.Name = "Label212"
        '
        'Label223
        '
        Me.Label223.Location = New System.Drawing.Point(196, 46)
        Me.Label223.Size = New System.Drawing.Size(180, 20)
        Me.Label223.TabIndex = 4
        Me.Label223.Name = "Label223"
        '
        'Label232
        '
        Me.Label232.Location = New System.Drawing.Point(8, 72)
        Me.Label232.Size = New System.Drawing.Size(180, 20)
        Me.Label232.TabIndex = 5
        Me.Label232.Name = "Label232"
        '
        'TabPage32
        '
        Me.TabPage32.AutoScroll = True
        Me.TabPage32.BackColor = System.Drawing.Color.White
        Me.TabPage32.UseVisualStyleBackColor = False
        Me.TabPage32.Name = "TabPage32"
        '
        'Label242
        '
        Me.Label242.Location = New System.Drawing.Point(196, 72)
        Me.Label242.Size = New System.Drawing.Size(180, 20)
        Me.Label242.TabIndex = 6
        Me.Label242.Name = "Label242"
        '
        'Button162
        '
        Me.Button162.Location = New System.Drawing.Point(8, 98)
        Me.Button162.Size = New System.Drawing.Size(90, 26)
        Me.Button162.TabIndex = 7
        Me.Button162.Name = "Button162"
        '
        'Button172
        '
        Me.Button172.Location = New System.Drawing.Point(196, 98)
        Me.Button172.Size = New System.Drawing.Size(90, 26)
        Me.Button172.TabIndex = 8
        Me.Button172.Name = "Button172"
        '
        'Label252
        '
        Me.Label252.Location = New System.Drawing.Point(8, 130)
        Me.Label252.Size = New System.Drawing.Size(180, 20)
        Me.Label252.TabIndex = 9
        Me.Label252.Name = "Label252"
        '
        'Button182
        '
        Me.Button182.Location = New System.Drawing.Point(8, 8)
        Me.Button182.Size = New System.Drawing.Size(90, 26)
        Me.Button182.TabIndex = 0
        Me.Button182.Name = "Button182"
        '
        'Button192
        '
        Me.Button192.Location = New System.Drawing.Point(196, 8)
        Me.Button192.Size = New System.Drawing.Size(90, 26)
        Me.Button192.TabIndex = 1
        Me.Button192.Name = "Button192"
        '
        'Panel172
        '
        Me.Panel172.Controls.Add(Me.HeadingUnderline1)
        Me.Panel172.Controls.Add(Me.LabelNc1)
        Me.Panel172.Controls.Add(Me.LabelNc2)
        Me.Panel172.Controls.Add(Me.LabelNc3)
        Me.Panel172.Location = New System.Drawing.Point(8, 40)
        Me.Panel172.Size = New System.Drawing.Size(376, 80)
        Me.Panel172.TabIndex = 2
        Me.Panel172.Name = "Panel172"
        '
        'HeadingUnderline1
        '
        Me.HeadingUnderline1.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline1.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline1.TabIndex = 0
        Me.HeadingUnderline1.Name = "HeadingUnderline1"
        '
        'LabelNc1
        '
        Me.LabelNc1.Location = New System.Drawing.Point(8, 20)
        Me.LabelNc1.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc1.TabIndex = 1
        Me.LabelNc1.Name = "LabelNc1"
        '
        'LabelNc2
        '
        Me.LabelNc2.Location = New System.Drawing.Point(196, 20)
        Me.LabelNc2.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc2.TabIndex = 2
        Me.LabelNc2.Name = "LabelNc2"
        '
        'LabelNc3
        '
        Me.LabelNc3.Location = New System.Drawing.Point(8, 46)
        Me.LabelNc3.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc3.TabIndex = 3
        Me.LabelNc3.Name = "LabelNc3"
        '
        'PanelNc1
        '
        Me.PanelNc1.Controls.Add(Me.HeadingUnderline26)
        Me.PanelNc1.Controls.Add(Me.LabelNc4)
        Me.PanelNc1.Controls.Add(Me.LabelNc5)
        Me.PanelNc1.Controls.Add(Me.ButtonNc1)
        Me.PanelNc1.Controls.Add(Me.ComboBoxNc1)
        Me.PanelNc1.Location = New System.Drawing.Point(8, 126)
        Me.PanelNc1.Size = New System.Drawing.Size(376, 86)
        Me.PanelNc1.TabIndex = 3
        Me.PanelNc1.Name = "PanelNc1"
        '
        'HeadingUnderline26
        '
        Me.HeadingUnderline26.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline26.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline26.TabIndex = 0
        Me.HeadingUnderline26.Name = "HeadingUnderline26"
        '
        'LabelNc4
        '
        Me.LabelNc4.Location = New System.Drawing.Point(8, 20)
        Me.LabelNc4.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc4.TabIndex = 1
        Me.LabelNc4.Name = "LabelNc4"
        '
        'LabelNc5
        '
        Me.LabelNc5.Location = New System.Drawing.Point(196, 20)
        Me.LabelNc5.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc5.TabIndex = 2
        Me.LabelNc5.Name = "LabelNc5"
        '
        'ButtonNc1
        '
        Me.ButtonNc1.Location = New System.Drawing.Point(8, 46)
        Me.ButtonNc1.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc1.TabIndex = 3
        Me.ButtonNc1.Name = "ButtonNc1"
        '
        'ComboBoxNc1
        '
        Me.ComboBoxNc1.Location = New System.Drawing.Point(196, 46)
        Me.ComboBoxNc1.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc1.TabIndex = 4
        Me.ComboBoxNc1.Name = "ComboBoxNc1"
        '
        'PanelNc2
        '
        Me.PanelNc2.Controls.Add(Me.LabelNc6)
        Me.PanelNc2.Controls.Add(Me.ComboBoxNc2)
        Me.PanelNc2.Controls.Add(Me.ComboBoxNc3)
        Me.PanelNc2.Controls.Add(Me.LabelNc7)
        Me.PanelNc2.Controls.Add(Me.LabelNc8)
        Me.PanelNc2.Location = New System.Drawing.Point(8, 218)
        Me.PanelNc2.Size = New System.Drawing.Size(376, 96)
        Me.PanelNc2.TabIndex = 4
        Me.PanelNc2.Name = "PanelNc2"
        '
        'LabelNc6
        '
        Me.LabelNc6.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc6.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc6.TabIndex = 0
        Me.LabelNc6.Name = "LabelNc6"
        '
        'ComboBoxNc2
        '
        Me.ComboBoxNc2.Location = New System.Drawing.Point(196, 6)
        Me.ComboBoxNc2.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc2.TabIndex = 1
        Me.ComboBoxNc2.Name = "ComboBoxNc2"
        '
        'ComboBoxNc3
        '
        Me.ComboBoxNc3.Location = New System.Drawing.Point(8, 34)
        Me.ComboBoxNc3.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc3.TabIndex = 2
        Me.ComboBoxNc3.Name = "ComboBoxNc3"
        '
        'LabelNc7
        '
        Me.LabelNc7.Location = New System.Drawing.Point(196, 34)
        Me.LabelNc7.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc7.TabIndex = 3
        Me.LabelNc7.Name = "LabelNc7"
        '
        'LabelNc8
        '
        Me.LabelNc8.Location = New System.Drawing.Point(8, 62)
        Me.LabelNc8.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc8.TabIndex = 4
        Me.LabelNc8.Name = "LabelNc8"
        '
        'PanelNc3
        '
        Me.PanelNc3.Controls.Add(Me.HeadingUnderline35)
        Me.PanelNc3.Location = New System.Drawing.Point(8, 320)
        Me.PanelNc3.Size = New System.Drawing.Size(376, 40)
        Me.PanelNc3.TabIndex = 5
        Me.PanelNc3.Name = "PanelNc3"
        '
        'HeadingUnderline35
        '
        Me.HeadingUnderline35.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline35.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline35.TabIndex = 0
        Me.HeadingUnderline35.Name = "HeadingUnderline35"
        '
        'PanelNc4
        '
        Me.PanelNc4.Controls.Add(Me.HeadingUnderline42)
        Me.PanelNc4.Controls.Add(Me.LabelNc9)
        Me.PanelNc4.Controls.Add(Me.ComboBoxNc4)
        Me.PanelNc4.Location = New System.Drawing.Point(8, 366)
        Me.PanelNc4.Size = New System.Drawing.Size(376, 56)
        Me.PanelNc4.TabIndex = 6
        Me.PanelNc4.Name = "PanelNc4"
        '
        'HeadingUnderline42
        '
        Me.HeadingUnderline42.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline42.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline42.TabIndex = 0
        Me.HeadingUnderline42.Name = "HeadingUnderline42"
        '
        'LabelNc9
        '
        Me.LabelNc9.Location = New System.Drawing.Point(8, 20)
        Me.LabelNc9.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc9.TabIndex = 1
        Me.LabelNc9.Name = "LabelNc9"
        '
        'ComboBoxNc4
        '
        Me.ComboBoxNc4.Location = New System.Drawing.Point(196, 20)
        Me.ComboBoxNc4.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc4.TabIndex = 2
        Me.ComboBoxNc4.Name = "ComboBoxNc4"
        '
        'PanelNc5
        '
        Me.PanelNc5.Controls.Add(Me.LabelNc10)
        Me.PanelNc5.Controls.Add(Me.ComboBoxNc5)
        Me.PanelNc5.Controls.Add(Me.ComboBoxNc6)
        Me.PanelNc5.Controls.Add(Me.LabelNc11)
        Me.PanelNc5.Controls.Add(Me.LabelNc12)
        Me.PanelNc5.Controls.Add(Me.LabelNc13)
        Me.PanelNc5.Controls.Add(Me.LabelNc14)
        Me.PanelNc5.Location = New System.Drawing.Point(8, 428)
        Me.PanelNc5.Size = New System.Drawing.Size(376, 122)
        Me.PanelNc5.TabIndex = 7
        Me.PanelNc5.Name = "PanelNc5"
        '
        'LabelNc10
        '
        Me.LabelNc10.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc10.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc10.TabIndex = 0
        Me.LabelNc10.Name = "LabelNc10"
        '
        'ComboBoxNc5
        '
        Me.ComboBoxNc5.Location = New System.Drawing.Point(196, 6)
        Me.ComboBoxNc5.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc5.TabIndex = 1
        Me.ComboBoxNc5.Name = "ComboBoxNc5"
        '
        'ComboBoxNc6
        '
        Me.ComboBoxNc6.Location = New System.Drawing.Point(8, 34)
        Me.ComboBoxNc6.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc6.TabIndex = 2
        Me.ComboBoxNc6.Name = "ComboBoxNc6"
        '
        'LabelNc11
        '
        Me.LabelNc11.Location = New System.Drawing.Point(196, 34)
        Me.LabelNc11.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc11.TabIndex = 3
        Me.LabelNc11.Name = "LabelNc11"
        '
        'LabelNc12
        '
        Me.LabelNc12.Location = New System.Drawing.Point(8, 62)
        Me.LabelNc12.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc12.TabIndex = 4
        Me.LabelNc12.Name = "LabelNc12"
        '
        'LabelNc13
        '
        Me.LabelNc13.Location = New System.Drawing.Point(196, 62)
        Me.LabelNc13.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc13.TabIndex = 5
        Me.LabelNc13.Name = "LabelNc13"
        '
        'LabelNc14
        '
        Me.LabelNc14.Location = New System.Drawing.Point(8, 88)
        Me.LabelNc14.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc14.TabIndex = 6
        Me.LabelNc14.Name = "LabelNc14"
        '
        'PanelNc6
        '
        Me.PanelNc6.Controls.Add(Me.ButtonNc2)
        Me.PanelNc6.Controls.Add(Me.HeadingUnderline52)
        Me.PanelNc6.Controls.Add(Me.LabelNc15)
        Me.PanelNc6.Controls.Add(Me.HeadingLine12)
        Me.PanelNc6.Location = New System.Drawing.Point(8, 556)
        Me.PanelNc6.Size = New System.Drawing.Size(376, 100)
        Me.PanelNc6.TabIndex = 8
        Me.PanelNc6.Name = "PanelNc6"
        '
        'ButtonNc2
        '
        Me.ButtonNc2.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc2.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc2.TabIndex = 0
        Me.ButtonNc2.Name = "ButtonNc2"
        '
        'HeadingUnderline52
        '
        Me.HeadingUnderline52.Location = New System.Drawing.Point(8, 38)
        Me.HeadingUnderline52.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline52.TabIndex = 1
        Me.HeadingUnderline52.Name = "HeadingUnderline52"
        '
        'LabelNc15
        '
        Me.LabelNc15.Location = New System.Drawing.Point(8, 52)
        Me.LabelNc15.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc15.TabIndex = 2
        Me.LabelNc15.Name = "LabelNc15"
        '
        'HeadingLine12
        '
        Me.HeadingLine12.Location = New System.Drawing.Point(8, 78)
        Me.HeadingLine12.Size = New System.Drawing.Size(364, 8)
        Me.HeadingLine12.TabIndex = 3
        Me.HeadingLine12.Name = "HeadingLine12"
        '
        'PanelNc7
        '
        Me.PanelNc7.Controls.Add(Me.HeadingUnderline62)
        Me.PanelNc7.Location = New System.Drawing.Point(8, 8)
        Me.PanelNc7.Size = New System.Drawing.Size(376, 40)
        Me.PanelNc7.TabIndex = 0
        Me.PanelNc7.Name = "PanelNc7"
        '
        'HeadingUnderline62
        '
        Me.HeadingUnderline62.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline62.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline62.TabIndex = 0
        Me.HeadingUnderline62.Name = "HeadingUnderline62"
        '
        'PanelNc8
        '
        Me.PanelNc8.Controls.Add(Me.HeadingUnderline72)
        Me.PanelNc8.Location = New System.Drawing.Point(8, 54)
        Me.PanelNc8.Size = New System.Drawing.Size(376, 40)
        Me.PanelNc8.TabIndex = 1
        Me.PanelNc8.Name = "PanelNc8"
        '
        'HeadingUnderline72
        '
        Me.HeadingUnderline72.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline72.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline72.TabIndex = 0
        Me.HeadingUnderline72.Name = "HeadingUnderline72"
        '
        'PanelNc9
        '
        Me.PanelNc9.Controls.Add(Me.HeadingUnderline82)
        Me.PanelNc9.Controls.Add(Me.ButtonNc3)
        Me.PanelNc9.Controls.Add(Me.ButtonNc4)
        Me.PanelNc9.Controls.Add(Me.LabelNc16)
        Me.PanelNc9.Controls.Add(Me.ButtonNc5)
        Me.PanelNc9.Controls.Add(Me.ButtonNc6)
        Me.PanelNc9.Controls.Add(Me.ListBoxNc1)
        Me.PanelNc9.Controls.Add(Me.ButtonNc7)
        Me.PanelNc9.Controls.Add(Me.ButtonNc8)
        Me.PanelNc9.Controls.Add(Me.ButtonNc9)
        Me.PanelNc9.Location = New System.Drawing.Point(8, 100)
        Me.PanelNc9.Size = New System.Drawing.Size(376, 274)
        Me.PanelNc9.TabIndex = 2
        Me.PanelNc9.Name = "PanelNc9"
        '
        'HeadingUnderline82
        '
        Me.HeadingUnderline82.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline82.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline82.TabIndex = 0
        Me.HeadingUnderline82.Name = "HeadingUnderline82"
        '
        'ButtonNc3
        '
        Me.ButtonNc3.Location = New System.Drawing.Point(8, 20)
        Me.ButtonNc3.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc3.TabIndex = 1
        Me.ButtonNc3.Name = "ButtonNc3"
        '
        'ButtonNc4
        '
        Me.ButtonNc4.Location = New System.Drawing.Point(196, 20)
        Me.ButtonNc4.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc4.TabIndex = 2
        Me.ButtonNc4.Name = "ButtonNc4"
        '
        'LabelNc16
        '
        Me.LabelNc16.Location = New System.Drawing.Point(8, 52)
        Me.LabelNc16.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc16.TabIndex = 3
        Me.LabelNc16.Name = "LabelNc16"
        '
        'ButtonNc5
        '
        Me.ButtonNc5.Location = New System.Drawing.Point(196, 52)
        Me.ButtonNc5.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc5.TabIndex = 4
        Me.ButtonNc5.Name = "ButtonNc5"
        '
        'ButtonNc6
        '
        Me.ButtonNc6.Location = New System.Drawing.Point(8, 84)
        Me.ButtonNc6.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc6.TabIndex = 5
        Me.ButtonNc6.Name = "ButtonNc6"
        '
        'ListBoxNc1
        '
        Me.ListBoxNc1.Location = New System.Drawing.Point(8, 116)
        Me.ListBoxNc1.Size = New System.Drawing.Size(364, 80)
        Me.ListBoxNc1.TabIndex = 6
        Me.ListBoxNc1.Name = "ListBoxNc1"
        '
        'ButtonNc7
        '
        Me.ButtonNc7.Location = New System.Drawing.Point(8, 202)
        Me.ButtonNc7.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc7.TabIndex = 7
        Me.ButtonNc7.Name = "ButtonNc7"
        '
        'ButtonNc8
        '
        Me.ButtonNc8.Location = New System.Drawing.Point(196, 202)
        Me.ButtonNc8.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc8.TabIndex = 8
        Me.ButtonNc8.Name = "ButtonNc8"
        '
        'ButtonNc9
        '
        Me.ButtonNc9.Location = New System.Drawing.Point(8, 234)
        Me.ButtonNc9.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc9.TabIndex = 9
        Me.ButtonNc9.Name = "ButtonNc9"
        '
        'PanelNc10
        '
        Me.PanelNc10.Controls.Add(Me.ButtonNc10)
        Me.PanelNc10.Controls.Add(Me.ButtonNc11)
        Me.PanelNc10.Controls.Add(Me.ListBoxNc2)
        Me.PanelNc10.Controls.Add(Me.LabelNc17)
        Me.PanelNc10.Controls.Add(Me.HeadingLine22)
        Me.PanelNc10.Controls.Add(Me.ButtonNc12)
        Me.PanelNc10.Controls.Add(Me.ButtonNc13)
        Me.PanelNc10.Controls.Add(Me.LabelNc18)
        Me.PanelNc10.Controls.Add(Me.ComboBoxNc7)
        Me.PanelNc10.Controls.Add(Me.ComboBoxNc8)
        Me.PanelNc10.Location = New System.Drawing.Point(8, 380)
        Me.PanelNc10.Size = New System.Drawing.Size(376, 260)
        Me.PanelNc10.TabIndex = 3
        Me.PanelNc10.Name = "PanelNc10"
        '
        'ButtonNc10
        '
        Me.ButtonNc10.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc10.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc10.TabIndex = 0
        Me.ButtonNc10.Name = "ButtonNc10"
        '
        'ButtonNc11
        '
        Me.ButtonNc11.Location = New System.Drawing.Point(196, 6)
        Me.ButtonNc11.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc11.TabIndex = 1
        Me.ButtonNc11.Name = "ButtonNc11"
        '
        'ListBoxNc2
        '
        Me.ListBoxNc2.Location = New System.Drawing.Point(8, 38)
        Me.ListBoxNc2.Size = New System.Drawing.Size(364, 80)
        Me.ListBoxNc2.TabIndex = 2
        Me.ListBoxNc2.Name = "ListBoxNc2"
        '
        'LabelNc17
        '
        Me.LabelNc17.Location = New System.Drawing.Point(8, 124)
        Me.LabelNc17.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc17.TabIndex = 3
        Me.LabelNc17.Name = "LabelNc17"
        '
        'HeadingLine22
        '
        Me.HeadingLine22.Location = New System.Drawing.Point(8, 150)
        Me.HeadingLine22.Size = New System.Drawing.Size(364, 8)
        Me.HeadingLine22.TabIndex = 4
        Me.HeadingLine22.Name = "HeadingLine22"
        '
        'ButtonNc12
        '
        Me.ButtonNc12.Location = New System.Drawing.Point(8, 164)
        Me.ButtonNc12.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc12.TabIndex = 5
        Me.ButtonNc12.Name = "ButtonNc12"
        '
        'ButtonNc13
        '
        Me.ButtonNc13.Location = New System.Drawing.Point(196, 164)
        Me.ButtonNc13.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc13.TabIndex = 6
        Me.ButtonNc13.Name = "ButtonNc13"
        '
        'LabelNc18
        '
        Me.LabelNc18.Location = New System.Drawing.Point(8, 196)
        Me.LabelNc18.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc18.TabIndex = 7
        Me.LabelNc18.Name = "LabelNc18"
        '
        'ComboBoxNc7
        '
        Me.ComboBoxNc7.Location = New System.Drawing.Point(196, 196)
        Me.ComboBoxNc7.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc7.TabIndex = 8
        Me.ComboBoxNc7.Name = "ComboBoxNc7"
        '
        'ComboBoxNc8
        '
        Me.ComboBoxNc8.Location = New System.Drawing.Point(8, 224)
        Me.ComboBoxNc8.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc8.TabIndex = 9
        Me.ComboBoxNc8.Name = "ComboBoxNc8"
        '
        'ComboBoxNc9
        '
        Me.ComboBoxNc9.Location = New System.Drawing.Point(8, 646)
        Me.ComboBoxNc9.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc9.TabIndex = 4
        Me.ComboBoxNc9.Name = "ComboBoxNc9"
        '
        'ComboBoxNc10
        '
        Me.ComboBoxNc10.Location = New System.Drawing.Point(196, 646)
        Me.ComboBoxNc10.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc10.TabIndex = 5
        Me.ComboBoxNc10.Name = "ComboBoxNc10"
        '
        'ComboBoxNc11
        '
        Me.ComboBoxNc11.Location = New System.Drawing.Point(8, 674)
        Me.ComboBoxNc11.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc11.TabIndex = 6
        Me.ComboBoxNc11.Name = "ComboBoxNc11"
        '
        'ComboBoxNc12
        '
        Me.ComboBoxNc12.Location = New System.Drawing.Point(196, 674)
        Me.ComboBoxNc12.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc12.TabIndex = 7
        Me.ComboBoxNc12.Name = "ComboBoxNc12"
        '
        'ComboBoxNc13
        '
        Me.ComboBoxNc13.Location = New System.Drawing.Point(8, 702)
        Me.ComboBoxNc13.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc13.TabIndex = 8
        Me.ComboBoxNc13.Name = "ComboBoxNc13"
        '
        'ComboBoxNc14
        '
        Me.ComboBoxNc14.Location = New System.Drawing.Point(196, 702)
        Me.ComboBoxNc14.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc14.TabIndex = 9
        Me.ComboBoxNc14.Name = "ComboBoxNc14"
        '
        'ComboBoxNc15
        '
        Me.ComboBoxNc15.Location = New System.Drawing.Point(8, 730)
        Me.ComboBoxNc15.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc15.TabIndex = 10
        Me.ComboBoxNc15.Name = "ComboBoxNc15"
        '
        'ComboBoxNc16
        '
        Me.ComboBoxNc16.Location = New System.Drawing.Point(196, 730)
        Me.ComboBoxNc16.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc16.TabIndex = 11
        Me.ComboBoxNc16.Name = "ComboBoxNc16"
        '
        'ComboBoxNc17
        '
        Me.ComboBoxNc17.Location = New System.Drawing.Point(8, 758)
        Me.ComboBoxNc17.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc17.TabIndex = 12
        Me.ComboBoxNc17.Name = "ComboBoxNc17"
        '
        'ComboBoxNc18
        '
        Me.ComboBoxNc18.Location = New System.Drawing.Point(196, 758)
        Me.ComboBoxNc18.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc18.TabIndex = 13
        Me.ComboBoxNc18.Name = "ComboBoxNc18"
        '
        'ComboBoxNc19
        '
        Me.ComboBoxNc19.Location = New System.Drawing.Point(8, 786)
        Me.ComboBoxNc19.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc19.TabIndex = 14
        Me.ComboBoxNc19.Name = "ComboBoxNc19"
        '
        'ComboBoxNc20
        '
        Me.ComboBoxNc20.Location = New System.Drawing.Point(196, 786)
        Me.ComboBoxNc20.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc20.TabIndex = 15
        Me.ComboBoxNc20.Name = "ComboBoxNc20"
        '
        'ComboBoxNc21
        '
        Me.ComboBoxNc21.Location = New System.Drawing.Point(8, 8)
        Me.ComboBoxNc21.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc21.TabIndex = 0
        Me.ComboBoxNc21.Name = "ComboBoxNc21"
        '
        'ComboBoxNc22
        '
        Me.ComboBoxNc22.Location = New System.Drawing.Point(196, 8)
        Me.ComboBoxNc22.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc22.TabIndex = 1
        Me.ComboBoxNc22.Name = "ComboBoxNc22"
        '
        'ButtonNc14
        '
        Me.ButtonNc14.Location = New System.Drawing.Point(8, 36)
        Me.ButtonNc14.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc14.TabIndex = 2
        Me.ButtonNc14.Name = "ButtonNc14"
        '
        'LabelNc19
        '
        Me.LabelNc19.Location = New System.Drawing.Point(196, 36)
        Me.LabelNc19.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc19.TabIndex = 3
        Me.LabelNc19.Name = "LabelNc19"
        '
        'LabelNc20
        '
        Me.LabelNc20.Location = New System.Drawing.Point(8, 68)
        Me.LabelNc20.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc20.TabIndex = 4
        Me.LabelNc20.Name = "LabelNc20"
        '
        'LabelNc21
        '
        Me.LabelNc21.Location = New System.Drawing.Point(196, 68)
        Me.LabelNc21.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc21.TabIndex = 5
        Me.LabelNc21.Name = "LabelNc21"
        '
        'LabelNc22
        '
        Me.LabelNc22.Location = New System.Drawing.Point(8, 94)
        Me.LabelNc22.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc22.TabIndex = 6
        Me.LabelNc22.Name = "LabelNc22"
        '
        'TitleLabel3
        '
        Me.TitleLabel3.Location = New System.Drawing.Point(196, 94)
        Me.TitleLabel3.Size = New System.Drawing.Size(180, 20)
        Me.TitleLabel3.TabIndex = 7
        Me.TitleLabel3.Name = "TitleLabel3"
        '
        'TitleUnderline2
        '
        Me.TitleUnderline2.Location = New System.Drawing.Point(8, 120)
        Me.TitleUnderline2.Size = New System.Drawing.Size(364, 8)
        Me.TitleUnderline2.TabIndex = 8
        Me.TitleUnderline2.Name = "TitleUnderline2"
        '
        'ShowLegendCheckBox
        '
        Me.ShowLegendCheckBox.Location = New System.Drawing.Point(8, 134)
        Me.ShowLegendCheckBox.Size = New System.Drawing.Size(180, 22)
        Me.ShowLegendCheckBox.TabIndex = 9
        Me.ShowLegendCheckBox.Name = "ShowLegendCheckBox"
        '
        'ShowTrendCheckBox
        '
        Me.ShowTrendCheckBox.Location = New System.Drawing.Point(196, 134)
        Me.ShowTrendCheckBox.Size = New System.Drawing.Size(180, 22)
        Me.ShowTrendCheckBox.TabIndex = 10
        Me.ShowTrendCheckBox.Name = "ShowTrendCheckBox"
        '
        'XAxisLabel3
        '
        Me.XAxisLabel3.Location = New System.Drawing.Point(8, 162)
        Me.XAxisLabel3.Size = New System.Drawing.Size(180, 20)
        Me.XAxisLabel3.TabIndex = 11
        Me.XAxisLabel3.Name = "XAxisLabel3"
        '
        'XAxisSpinBox
        '
        Me.XAxisSpinBox.Location = New System.Drawing.Point(196, 162)
        Me.XAxisSpinBox.Size = New System.Drawing.Size(80, 22)
        Me.XAxisSpinBox.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.XAxisSpinBox.TabIndex = 12
        Me.XAxisSpinBox.Name = "XAxisSpinBox"
        '
        'YAxisLabel3
        '
        Me.YAxisLabel3.Location = New System.Drawing.Point(8, 190)
        Me.YAxisLabel3.Size = New System.Drawing.Size(180, 20)
        Me.YAxisLabel3.TabIndex = 13
        Me.YAxisLabel3.Name = "YAxisLabel3"
        '
        'YAxisComboBox
        '
        Me.YAxisComboBox.Location = New System.Drawing.Point(196, 190)
        Me.YAxisComboBox.Size = New System.Drawing.Size(180, 22)
        Me.YAxisComboBox.TabIndex = 14
        Me.YAxisComboBox.Name = "YAxisComboBox"
        '
        'XColumnLabel
        '
        Me.XColumnLabel.Location = New System.Drawing.Point(8, 218)
        Me.XColumnLabel.Size = New System.Drawing.Size(180, 20)
        Me.XColumnLabel.TabIndex = 15
        Me.XColumnLabel.Name = "XColumnLabel"
        '
        'XColumnComboBox
        '
        Me.XColumnComboBox.Location = New System.Drawing.Point(196, 218)
        Me.XColumnComboBox.Size = New System.Drawing.Size(180, 22)
        Me.XColumnComboBox.TabIndex = 16
        Me.XColumnComboBox.Name = "XColumnComboBox"
        '
        'YColumnLabel
        '
        Me.YColumnLabel.Location = New System.Drawing.Point(8, 246)
        Me.YColumnLabel.Size = New System.Drawing.Size(180, 20)
        Me.YColumnLabel.TabIndex = 17
        Me.YColumnLabel.Name = "YColumnLabel"
        '
        'YColumnComboBox
        '
        Me.YColumnComboBox.Location = New System.Drawing.Point(196, 246)
        Me.YColumnComboBox.Size = New System.Drawing.Size(180, 22)
        Me.YColumnComboBox.TabIndex = 18
        Me.YColumnComboBox.Name = "YColumnComboBox"
        '
        'GroupLabel2
        '
        Me.GroupLabel2.Location = New System.Drawing.Point(8, 274)
        Me.GroupLabel2.Size = New System.Drawing.Size(180, 20)
        Me.GroupLabel2.TabIndex = 19
        Me.GroupLabel2.Name = "GroupLabel2"
        '
        'GroupComboBox
        '
        Me.GroupComboBox.Location = New System.Drawing.Point(196, 274)
        Me.GroupComboBox.Size = New System.Drawing.Size(180, 22)
        Me.GroupComboBox.TabIndex = 20
        Me.GroupComboBox.Name = "GroupComboBox"
        '
        'OptionsPanel5
        '
        Me.OptionsPanel5.Controls.Add(Me.OptionsUnderline)
        Me.OptionsPanel5.Controls.Add(Me.ResetButton3)
        Me.OptionsPanel5.Location = New System.Drawing.Point(8, 302)
        Me.OptionsPanel5.Size = New System.Drawing.Size(376, 60)
        Me.OptionsPanel5.TabIndex = 21
        Me.OptionsPanel5.Name = "OptionsPanel5"
        '
        'OptionsUnderline
        '
        Me.OptionsUnderline.Location = New System.Drawing.Point(8, 6)
        Me.OptionsUnderline.Size = New System.Drawing.Size(364, 8)
        Me.OptionsUnderline.TabIndex = 0
        Me.OptionsUnderline.Name = "OptionsUnderline"
        '
        'ResetButton3
        '
        Me.ResetButton3.Location = New System.Drawing.Point(8, 20)
        Me.ResetButton3.Size = New System.Drawing.Size(90, 26)
        Me.ResetButton3.TabIndex = 1
        Me.ResetButton3.Name = "ResetButton3"
        '
        'ControlsPanel
        '
        Me.ControlsPanel.Controls.Add(Me.SeparatorUnderline)
        Me.ControlsPanel.Controls.Add(Me.ShowMarkersCheckBox)
        Me.ControlsPanel.Location = New System.Drawing.Point(8, 368)
        Me.ControlsPanel.Size = New System.Drawing.Size(376, 56)
        Me.ControlsPanel.TabIndex = 22
        Me.ControlsPanel.Name = "ControlsPanel"
        '
        'SeparatorUnderline
        '
        Me.SeparatorUnderline.Location = New System.Drawing.Point(8, 6)
        Me.SeparatorUnderline.Size = New System.Drawing.Size(364, 8)
        Me.SeparatorUnderline.TabIndex = 0
        Me.SeparatorUnderline.Name = "SeparatorUnderline"
        '
        'ShowMarkersCheckBox
        '
        Me.ShowMarkersCheckBox.Location = New System.Drawing.Point(8, 20)
        Me.ShowMarkersCheckBox.Size = New System.Drawing.Size(180, 22)
        Me.ShowMarkersCheckBox.TabIndex = 1
        Me.ShowMarkersCheckBox.Name = "ShowMarkersCheckBox"
        '
        'MarkerPanel2
        '
        Me.MarkerPanel2.Controls.Add(Me.ExportSplitButton2)
        Me.MarkerPanel2.Location = New System.Drawing.Point(8, 430)
        Me.MarkerPanel2.Size = New System.Drawing.Size(376, 46)
        Me.MarkerPanel2.TabIndex = 23
        Me.MarkerPanel2.Name = "MarkerPanel2"
        '
        'ExportSplitButton2
        '
        Me.ExportSplitButton2.Location = New System.Drawing.Point(8, 6)
        Me.ExportSplitButton2.Size = New System.Drawing.Size(90, 26)
        Me.ExportSplitButton2.TabIndex = 0
        Me.ExportSplitButton2.Name = "ExportSplitButton2"
        '
        'ExportPanel2
        '
        Me.ExportPanel2.Controls.Add(Me.ExportUnderline)
        Me.ExportPanel2.Controls.Add(Me.ExportCheckBox)
        Me.ExportPanel2.Location = New System.Drawing.Point(8, 482)
        Me.ExportPanel2.Size = New System.Drawing.Size(376, 56)
        Me.ExportPanel2.TabIndex = 24
        Me.ExportPanel2.Name = "ExportPanel2"
        '
        'ExportUnderline
        '
        Me.ExportUnderline.Location = New System.Drawing.Point(8, 6)
        Me.ExportUnderline.Size = New System.Drawing.Size(364, 8)
        Me.ExportUnderline.TabIndex = 0
        Me.ExportUnderline.Name = "ExportUnderline"
        '
        'ExportCheckBox
        '
        Me.ExportCheckBox.Location = New System.Drawing.Point(8, 20)
        Me.ExportCheckBox.Size = New System.Drawing.Size(180, 22)
        Me.ExportCheckBox.TabIndex = 1
        Me.ExportCheckBox.Name = "ExportCheckBox"
        '
        'FooterPanel4
        '
        Me.FooterPanel4.Controls.Add(Me.FooterLabel2)
        Me.FooterPanel4.Controls.Add(Me.AutoScaleCheckBox)
        Me.FooterPanel4.Location = New System.Drawing.Point(8, 544)
        Me.FooterPanel4.Size = New System.Drawing.Size(376, 42)
        Me.FooterPanel4.TabIndex = 25
        Me.FooterPanel4.Name = "FooterPanel4"
        '
        'FooterLabel2
        '
        Me.FooterLabel2.Location = New System.Drawing.Point(8, 6)
        Me.FooterLabel2.Size = New System.Drawing.Size(180, 20)
        Me.FooterLabel2.TabIndex = 0
        Me.FooterLabel2.Name = "FooterLabel2"
        '
        'AutoScaleCheckBox
        '
        Me.AutoScaleCheckBox.Location = New System.Drawing.Point(196, 6)
        Me.AutoScaleCheckBox.Size = New System.Drawing.Size(180, 22)
        Me.AutoScaleCheckBox.TabIndex = 1
        Me.AutoScaleCheckBox.Name = "AutoScaleCheckBox"
        '
        'ScalePanel
        '
        Me.ScalePanel.Location = New System.Drawing.Point(8, 592)
        Me.ScalePanel.Size = New System.Drawing.Size(376, 40)
        Me.ScalePanel.TabIndex = 26
        Me.ScalePanel.Name = "ScalePanel"
        '
        'MainSplitContainer2
        '
        Me.MainSplitContainer2.Panel1.AutoScroll = True
        Me.MainSplitContainer2.Panel2.AutoScroll = True
        Me.MainSplitContainer2.Location = New System.Drawing.Point(8, 638)
        Me.MainSplitContainer2.Size = New System.Drawing.Size(364, 150)
        Me.MainSplitContainer2.SplitterWidth = 5
        Me.MainSplitContainer2.TabIndex = 27
        Me.MainSplitContainer2.Name = "MainSplitContainer2"
        '
        'PlotBorderPanel2
        '
        Me.PlotBorderPanel2.Location = New System.Drawing.Point(8, 794)
        Me.PlotBorderPanel2.Size = New System.Drawing.Size(376, 40)
        Me.PlotBorderPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.PlotBorderPanel2.TabIndex = 28
        Me.PlotBorderPanel2.Name = "PlotBorderPanel2"
        '
        'PlotPanel2
        '
        Me.PlotPanel2.Controls.Add(Me.LegendPanel3)
        Me.PlotPanel2.Location = New System.Drawing.Point(8, 8)
        Me.PlotPanel2.Size = New System.Drawing.Size(376, 46)
        Me.PlotPanel2.TabIndex = 0
        Me.PlotPanel2.Name = "PlotPanel2"
        '
        'PlotPictureBox
        '
        Me.PlotPictureBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PlotPictureBox.BackColor = System.Drawing.Color.White
        Me.PlotPictureBox.Name = "PlotPictureBox"
        '
        'LegendPanel3
        '
        Me.LegendPanel3.Controls.Add(Me.LegendCheckBox)
        Me.LegendPanel3.Controls.Add(Me.ApplyButton3)
        Me.LegendPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LegendPanel3.TabIndex = 0
        Me.LegendPanel3.Name = "LegendPanel3"
        '
        'LegendCheckBox
        '
        Me.LegendCheckBox.Location = New System.Drawing.Point(8, 6)
        Me.LegendCheckBox.Size = New System.Drawing.Size(180, 22)
        Me.LegendCheckBox.TabIndex = 0
        Me.LegendCheckBox.Name = "LegendCheckBox"
        '
        'ApplyButton3
        '
        Me.ApplyButton3.Location = New System.Drawing.Point(196, 6)
        Me.ApplyButton3.Size = New System.Drawing.Size(90, 26)
        Me.ApplyButton3.TabIndex = 1
        Me.ApplyButton3.Name = "ApplyButton3"
        '
        'CurvedPanel
        '
        Me.CurvedPanel.Controls.Add(Me.HelpButton)
        Me.CurvedPanel.Location = New System.Drawing.Point(8, 60)
        Me.CurvedPanel.Size = New System.Drawing.Size(376, 46)
        Me.CurvedPanel.TabIndex = 1
        Me.CurvedPanel.Name = "CurvedPanel"
        '
        'HelpButton
        '
        Me.HelpButton.Location = New System.Drawing.Point(8, 6)
        Me.HelpButton.Size = New System.Drawing.Size(90, 26)
        Me.HelpButton.TabIndex = 0
        Me.HelpButton.Name = "HelpButton"
        '
        'CanvasPanel
        '
        Me.CanvasPanel.Controls.Add(Me.LayoutPanel)
        Me.CanvasPanel.Location = New System.Drawing.Point(8, 112)
        Me.CanvasPanel.Size = New System.Drawing.Size(376, 40)
        Me.CanvasPanel.TabIndex = 2
        Me.CanvasPanel.Name = "CanvasPanel"
        '
        'LayoutPanel
        '
        Me.LayoutPanel.Controls.Add(Me.InputBorderPanel)
        Me.LayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutPanel.ColumnCount = 2
        Me.LayoutPanel.TabIndex = 0
        Me.LayoutPanel.Name = "LayoutPanel"
        '
        'InputBorderPanel
        '
        Me.InputBorderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InputBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.InputBorderPanel.TabIndex = 0
        Me.InputBorderPanel.Name = "InputBorderPanel"
        '
        'InputPanel
        '
        Me.InputPanel.Controls.Add(Me.CloseButton3)
        Me.InputPanel.Controls.Add(Me.StatusLabel3)
        Me.InputPanel.Controls.Add(Me.ThemeComboBox)
        Me.InputPanel.Location = New System.Drawing.Point(8, 158)
        Me.InputPanel.Size = New System.Drawing.Size(376, 74)
        Me.InputPanel.TabIndex = 3
        Me.InputPanel.Name = "InputPanel"
        '
        'RenderWorker
        '
        '
        'CloseButton3
        '
        Me.CloseButton3.Location = New System.Drawing.Point(8, 6)
        Me.CloseButton3.Size = New System.Drawing.Size(90, 26)
        Me.CloseButton3.TabIndex = 0
        Me.CloseButton3.Name = "CloseButton3"
        '
        'StatusLabel3
        '
        Me.StatusLabel3.Location = New System.Drawing.Point(196, 6)
        Me.StatusLabel3.Size = New System.Drawing.Size(180, 20)
        Me.StatusLabel3.TabIndex = 1
        Me.StatusLabel3.Name = "StatusLabel3"
        '
        'ThemeComboBox
        '
        Me.ThemeComboBox.Location = New System.Drawing.Point(8, 38)
        Me.ThemeComboBox.Size = New System.Drawing.Size(180, 22)
        Me.ThemeComboBox.TabIndex = 2
        Me.ThemeComboBox.Name = "ThemeComboBox"
        '
        'ThemePanel
        '
        Me.ThemePanel.Controls.Add(Me.RichTextBox_Notes)
        Me.ThemePanel.Location = New System.Drawing.Point(8, 238)
        Me.ThemePanel.Size = New System.Drawing.Size(376, 100)
        Me.ThemePanel.TabIndex = 4
        Me.ThemePanel.Name = "ThemePanel"
        '
        'RichTextBox_Notes
        '
        Me.RichTextBox_Notes.Location = New System.Drawing.Point(8, 6)
        Me.RichTextBox_Notes.Size = New System.Drawing.Size(364, 80)
        Me.RichTextBox_Notes.TabIndex = 0
        Me.RichTextBox_Notes.Name = "RichTextBox_Notes"
        '
        'NotesPanel
        '
        Me.NotesPanel.Controls.Add(Me.MainMenu)
        Me.NotesPanel.Controls.Add(Me.LoadButton)
        Me.NotesPanel.Controls.Add(Me.ItemListBox)
        Me.NotesPanel.Controls.Add(Me.sfTitle)
        Me.NotesPanel.Controls.Add(Me.ButtonOrange10)
        Me.NotesPanel.Location = New System.Drawing.Point(8, 344)
        Me.NotesPanel.Size = New System.Drawing.Size(376, 194)
        Me.NotesPanel.TabIndex = 5
        Me.NotesPanel.Name = "NotesPanel"
        '
        'MainMenu
        '
        Me.MainMenu.Location = New System.Drawing.Point(8, 6)
        Me.MainMenu.Size = New System.Drawing.Size(364, 24)
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenuItem})
        Me.MainMenu.TabIndex = 0
        Me.MainMenu.Name = "MainMenu"
        '
        'FileMenuItem
        '
        Me.FileMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenMenuItem, Me.FileSeparator, Me.SaveMenuItem, Me.ExitMenuItem, Me.ExitSeparator, Me.ResetMenuItem, Me.LoadFileMenuItem, Me.PercentItem2, Me.PercentItem3, Me.PercentItem4, Me.PercentItem1, Me.PercentItem6, Me.PercentItem7, Me.PercentItem8, Me.PercentItem5, Me.PercentItem10, Me.PercentItem11, Me.PercentItem9, Me.SizeItem2, Me.SizeItem3, Me.SizeItem4, Me.SizeItem1, Me.SizeItem6, Me.SizeItem7, Me.SizeItem8, Me.SizeItem5, Me.SizeItem10, Me.SizeItem11, Me.SizeItem9})
        Me.FileMenuItem.Name = "FileMenuItem"
        '
        'OpenMenuItem
        '
        Me.OpenMenuItem.Name = "OpenMenuItem"
        '
        'FileSeparator
        '
        Me.FileSeparator.Name = "FileSeparator"
        '
        'SaveMenuItem
        '
        Me.SaveMenuItem.Name = "SaveMenuItem"
        '
        'ExitMenuItem
        '
        Me.ExitMenuItem.Name = "ExitMenuItem"
        '
        'ExitSeparator
        '
        Me.ExitSeparator.Name = "ExitSeparator"
        '
        'ResetMenuItem
        '
        Me.ResetMenuItem.Name = "ResetMenuItem"
        '
        'LoadFileMenuItem
        '
        Me.LoadFileMenuItem.Name = "LoadFileMenuItem"
        '
        'LoadButton
        '
        Me.LoadButton.Location = New System.Drawing.Point(8, 36)
        Me.LoadButton.Size = New System.Drawing.Size(90, 26)
        Me.LoadButton.TabIndex = 1
        Me.LoadButton.Name = "LoadButton"
        '
        'PercentItem2
        '
        Me.PercentItem2.Name = "PercentItem2"
        '
        'PercentItem3
        '
        Me.PercentItem3.Name = "PercentItem3"
        '
        'PercentItem4
        '
        Me.PercentItem4.Name = "PercentItem4"
        '
        'PercentItem1
        '
        Me.PercentItem1.Name = "PercentItem1"
        '
        'PercentItem6
        '
        Me.PercentItem6.Name = "PercentItem6"
        '
        'PercentItem7
        '
        Me.PercentItem7.Name = "PercentItem7"
        '
        'PercentItem8
        '
        Me.PercentItem8.Name = "PercentItem8"
        '
        'PercentItem5
        '
        Me.PercentItem5.Name = "PercentItem5"
        '
        'PercentItem10
        '
        Me.PercentItem10.Name = "PercentItem10"
        '
        'PercentItem11
        '
        Me.PercentItem11.Name = "PercentItem11"
        '
        'PercentItem9
        '
        Me.PercentItem9.Name = "PercentItem9"
        '
        'SizeItem2
        '
        Me.SizeItem2.Name = "SizeItem2"
        '
        'SizeItem3
        '
        Me.SizeItem3.Name = "SizeItem3"
        '
        'SizeItem4
        '
        Me.SizeItem4.Name = "SizeItem4"
        '
        'SizeItem1
        '
        Me.SizeItem1.Name = "SizeItem1"
        '
        'SizeItem6
        '
        Me.SizeItem6.Name = "SizeItem6"
        '
        'SizeItem7
        '
        Me.SizeItem7.Name = "SizeItem7"
        '
        'SizeItem8
        '
        Me.SizeItem8.Name = "SizeItem8"
        '
        'SizeItem5
        '
        Me.SizeItem5.Name = "SizeItem5"
        '
        'SizeItem10
        '
        Me.SizeItem10.Name = "SizeItem10"
        '
        'SizeItem11
        '
        Me.SizeItem11.Name = "SizeItem11"
        '
        'SizeItem9
        '
        Me.SizeItem9.Name = "SizeItem9"
        '
        'ItemListBox
        '
        Me.ItemListBox.Location = New System.Drawing.Point(8, 68)
        Me.ItemListBox.Size = New System.Drawing.Size(364, 80)
        Me.ItemListBox.TabIndex = 2
        Me.ItemListBox.Name = "ItemListBox"
        '
        'sfTitle
        '
        Me.sfTitle.Location = New System.Drawing.Point(8, 154)
        Me.sfTitle.Size = New System.Drawing.Size(180, 22)
        Me.sfTitle.TabIndex = 3
        Me.sfTitle.Name = "sfTitle"
        '
        'ButtonOrange10
        '
        Me.ButtonOrange10.Location = New System.Drawing.Point(196, 154)
        Me.ButtonOrange10.Size = New System.Drawing.Size(90, 26)
        Me.ButtonOrange10.TabIndex = 4
        Me.ButtonOrange10.Name = "ButtonOrange10"
        '
        'ScatterPlotFrm1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1200, 800)
        Me.Controls.Add(Me.FormBackPanel)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "ScatterPlotFrm1"
        Me.MainMenu.ResumeLayout(False)
        Me.NotesPanel.ResumeLayout(False)
        Me.ThemePanel.ResumeLayout(False)
        Me.InputPanel.ResumeLayout(False)
        Me.LayoutPanel.ResumeLayout(False)
        Me.CanvasPanel.ResumeLayout(False)
        Me.CurvedPanel.ResumeLayout(False)
        Me.LegendPanel3.ResumeLayout(False)
        CType(Me.PlotPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PlotPanel2.ResumeLayout(False)
        Me.MainSplitContainer2.Panel1.ResumeLayout(False)
        Me.MainSplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.MainSplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FooterPanel4.ResumeLayout(False)
        Me.ExportPanel2.ResumeLayout(False)
        Me.MarkerPanel2.ResumeLayout(False)
        Me.ControlsPanel.ResumeLayout(False)
        Me.OptionsPanel5.ResumeLayout(False)
        CType(Me.XAxisSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc10.ResumeLayout(False)
        Me.PanelNc9.ResumeLayout(False)
        Me.PanelNc8.ResumeLayout(False)
        Me.PanelNc7.ResumeLayout(False)
        Me.PanelNc6.ResumeLayout(False)
        Me.PanelNc5.ResumeLayout(False)
        Me.PanelNc4.ResumeLayout(False)
        Me.PanelNc3.ResumeLayout(False)
        Me.PanelNc2.ResumeLayout(False)
        Me.PanelNc1.ResumeLayout(False)
        Me.Panel172.ResumeLayout(False)
        Me.TabPage24.ResumeLayout(False)
        Me.Panel162.ResumeLayout(False)
        Me.TabPage17.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.Panel152.ResumeLayout(False)
        Me.Panel143.ResumeLayout(False)
        Me.Panel133.ResumeLayout(False)
        CType(Me.SpinBox42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel123.ResumeLayout(False)
        Me.Panel113.ResumeLayout(False)
        Me.Panel103.ResumeLayout(False)
        Me.Panel83.ResumeLayout(False)
        Me.Panel73.ResumeLayout(False)
        Me.Panel53.ResumeLayout(False)
        Me.Panel43.ResumeLayout(False)
        Me.Panel33.ResumeLayout(False)
        Me.Panel23.ResumeLayout(False)
        Me.Panel110.ResumeLayout(False)
        Me.Panel222.ResumeLayout(False)
        Me.Panel21.ResumeLayout(False)
        Me.Panel20.ResumeLayout(False)
        Me.Panel19.ResumeLayout(False)
        Me.Panel17.ResumeLayout(False)
        Me.Panel16.ResumeLayout(False)
        Me.Panel142.ResumeLayout(False)
        Me.Panel132.ResumeLayout(False)
        Me.Panel122.ResumeLayout(False)
        Me.Panel112.ResumeLayout(False)
        Me.Panel102.ResumeLayout(False)
        Me.Panel92.ResumeLayout(False)
        Me.Panel82.ResumeLayout(False)
        Me.Panel72.ResumeLayout(False)
        CType(Me.SpinBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel62.ResumeLayout(False)
        CType(Me.SpinBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel52.ResumeLayout(False)
        CType(Me.SpinBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel42.ResumeLayout(False)
        CType(Me.SpinBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel32.ResumeLayout(False)
        Me.Panel22.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.FooterPanel3.ResumeLayout(False)
        CType(Me.ScaleSpin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MarginSpin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ExportDpiSpin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PreviewPanel2.ResumeLayout(False)
        Me.ExportPanel.ResumeLayout(False)
        Me.OptionsPanel4.ResumeLayout(False)
        CType(Me.MarginTopSpin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MarginLeftSpin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FontSizeSpin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.YTickCountSpin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XTickCountSpin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.JitterAmountSpin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JitterPanel.ResumeLayout(False)
        CType(Me.LineWidthSpin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ConfidenceLevelSpin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ConfidencePanel.ResumeLayout(False)
        Me.RegressionPanel.ResumeLayout(False)
        CType(Me.PointOpacitySpin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MarkerSizeSpin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GridPanel3.ResumeLayout(False)
        Me.ButtonPanel.ResumeLayout(False)
        Me.LegendPanel2.ResumeLayout(False)
        Me.MarkerPanel.ResumeLayout(False)
        Me.YAxisPanel.ResumeLayout(False)
        CType(Me.XMaxSpin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XMinSpin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AxisPanel2.ResumeLayout(False)
        Me.SeriesPanel2.ResumeLayout(False)
        Me.ContentPanel25.ResumeLayout(False)
        Me.ContentPanel24.ResumeLayout(False)
        CType(Me.NumberSpin7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContentPanel23.ResumeLayout(False)
        CType(Me.NumberSpin6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContentPanel22.ResumeLayout(False)
        Me.ContentPanel21.ResumeLayout(False)
        Me.ContentPanel20.ResumeLayout(False)
        Me.ContentPanel19.ResumeLayout(False)
        Me.ContentPanel18.ResumeLayout(False)
        Me.ContentPanel16.ResumeLayout(False)
        Me.ContentPanel15.ResumeLayout(False)
        Me.ContentPanel13.ResumeLayout(False)
        Me.ContentPanel11.ResumeLayout(False)
        Me.ContentPanel10.ResumeLayout(False)
        Me.ContentPanel8.ResumeLayout(False)
        Me.SettingsTab2.ResumeLayout(False)
        Me.ContentPanel7.ResumeLayout(False)
        Me.SettingsTab1.ResumeLayout(False)
        Me.ContentPanel6.ResumeLayout(False)
        CType(Me.NumberSpin5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberSpin4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberSpin3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberSpin2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContentPanel5.ResumeLayout(False)
        Me.ContentPanel4.ResumeLayout(False)
        Me.ContentPanel3.ResumeLayout(False)
        Me.ContentPanel2.ResumeLayout(False)
        CType(Me.NumberSpin1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContentPanel1.ResumeLayout(False)
        Me.SummaryPanel.ResumeLayout(False)
        Me.SummaryTab.ResumeLayout(False)
        Me.ColorPanel.ResumeLayout(False)
        CType(Me.DecimalsSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.YStepSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XStepSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RangePanel.ResumeLayout(False)
        Me.DataSourcePanel.ResumeLayout(False)
        Me.GridPanel2.ResumeLayout(False)
        Me.LegendPanel.ResumeLayout(False)
        Me.LabelsPanel.ResumeLayout(False)
        Me.LabelsTab2.ResumeLayout(False)
        Me.RangeTab.ResumeLayout(False)
        Me.AxisXPanel.ResumeLayout(False)
        Me.AxesTab2.ResumeLayout(False)
        Me.StyleTab2.ResumeLayout(False)
        Me.DataPanel.ResumeLayout(False)
        Me.DataTab2.ResumeLayout(False)
        Me.MainTabControl2.ResumeLayout(False)
        Me.PreviewPanel.ResumeLayout(False)
        CType(Me.MarkerSizeSpinBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OptionsPanel3.ResumeLayout(False)
        Me.GridTabPage.ResumeLayout(False)
        Me.AxisOptionsPanel.ResumeLayout(False)
        Me.PointsPanel.ResumeLayout(False)
        Me.AxisTabPage.ResumeLayout(False)
        Me.PointsTabPage.ResumeLayout(False)
        Me.OptionsTabControl.ResumeLayout(False)
        Me.AxisPanel.ResumeLayout(False)
        CType(Me.TickSpacingSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TickPanel.ResumeLayout(False)
        CType(Me.TickCountSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AxisContextMenu.ResumeLayout(False)
        CType(Me.YMaxSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.YMinSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XMaxSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XMinSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PointContextMenu.ResumeLayout(False)
        Me.TrendLinePanel.ResumeLayout(False)
        CType(Me.MarkerSizeSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GridPanel.ResumeLayout(False)
        CType(Me.NcSpinBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NcSpinBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NcPanel382.ResumeLayout(False)
        Me.TopLabelPanel5.ResumeLayout(False)
        Me.PageTab5.ResumeLayout(False)
        Me.NcPanel372.ResumeLayout(False)
        Me.NcPanel362.ResumeLayout(False)
        Me.NcPanel352.ResumeLayout(False)
        Me.NcPanel342.ResumeLayout(False)
        Me.NcPanel332.ResumeLayout(False)
        Me.NcPanel322.ResumeLayout(False)
        Me.NcPanel312.ResumeLayout(False)
        Me.NcPanel302.ResumeLayout(False)
        Me.TopLabelPanel3.ResumeLayout(False)
        Me.TopLabelPanel2.ResumeLayout(False)
        Me.PageTab4.ResumeLayout(False)
        Me.PageTab3.ResumeLayout(False)
        Me.PageTab2.ResumeLayout(False)
        Me.NcPanel292.ResumeLayout(False)
        Me.NcPanel282.ResumeLayout(False)
        Me.NcPanel252.ResumeLayout(False)
        Me.NcPanel242.ResumeLayout(False)
        Me.NcPanel222.ResumeLayout(False)
        Me.NcPanel212.ResumeLayout(False)
        Me.NcPanel192.ResumeLayout(False)
        Me.NcPanel1810.ResumeLayout(False)
        Me.NcPanel163.ResumeLayout(False)
        Me.NcPanel152.ResumeLayout(False)
        Me.NcPanel1310.ResumeLayout(False)
        Me.NcPanel129.ResumeLayout(False)
        Me.NcPanel104.ResumeLayout(False)
        Me.NcPanel92.ResumeLayout(False)
        Me.NcPanel73.ResumeLayout(False)
        Me.NcPanel610.ResumeLayout(False)
        Me.NcPanel42.ResumeLayout(False)
        Me.NcPanel310.ResumeLayout(False)
        Me.NcPanel22.ResumeLayout(False)
        Me.NcPanel1.ResumeLayout(False)
        Me.BlueBorderPanel.ResumeLayout(False)
        Me.TopLabelPanel1.ResumeLayout(False)
        Me.PageTab1.ResumeLayout(False)
        CType(Me.SpinBox04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PlotPanel12.ResumeLayout(False)
        Me.PlotPanel11.ResumeLayout(False)
        Me.PlotPanel10.ResumeLayout(False)
        Me.PlotPanel09.ResumeLayout(False)
        Me.PlotPanel08.ResumeLayout(False)
        Me.PlotPanel07.ResumeLayout(False)
        Me.PlotPanel06.ResumeLayout(False)
        Me.PlotPanel05.ResumeLayout(False)
        Me.PlotPanel04.ResumeLayout(False)
        Me.PlotPanel03.ResumeLayout(False)
        Me.PlotPanel02.ResumeLayout(False)
        Me.PlotPanel01.ResumeLayout(False)
        Me.OptionsPanel2.ResumeLayout(False)
        Me.FooterPanel2.ResumeLayout(False)
        Me.OptionsTab.ResumeLayout(False)
        Me.HeaderPanel2.ResumeLayout(False)
        Me.PlotTab.ResumeLayout(False)
        Me.OptionsPanel6.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.SeriesListPanel.ResumeLayout(False)
        Me.SeriesPanel.ResumeLayout(False)
        Me.HeaderPanel.ResumeLayout(False)
        Me.FooterPanel.ResumeLayout(False)
        Me.SidePanel.ResumeLayout(False)
        Me.ContentPanel.ResumeLayout(False)
        Me.HelpTab.ResumeLayout(False)
        Me.OutputHeaderPanel.ResumeLayout(False)
        Me.OutputTab.ResumeLayout(False)
        Me.LegendHeaderPanel.ResumeLayout(False)
        Me.LegendTab.ResumeLayout(False)
        Me.GridTab.ResumeLayout(False)
        Me.SeriesHeaderPanel.ResumeLayout(False)
        Me.SeriesTab.ResumeLayout(False)
        Me.LabelsHeaderPanel.ResumeLayout(False)
        Me.LabelsTab.ResumeLayout(False)
        Me.AxesTab.ResumeLayout(False)
        Me.StyleHeaderPanel.ResumeLayout(False)
        Me.StyleTab.ResumeLayout(False)
        Me.DataHeaderPanel.ResumeLayout(False)
        Me.DataTab.ResumeLayout(False)
        Me.OptionsTabs.ResumeLayout(False)
        Me.PlotPanel.ResumeLayout(False)
        Me.OptionsPanel.ResumeLayout(False)
        Me.ChartBorderPanel.ResumeLayout(False)
        Me.ChartSplitContainer.Panel1.ResumeLayout(False)
        Me.ChartSplitContainer.Panel2.ResumeLayout(False)
        CType(Me.ChartSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplitContainer.Panel1.ResumeLayout(False)
        Me.MainSplitContainer.Panel2.ResumeLayout(False)
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NcPanel191.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.NcPanel190.ResumeLayout(False)
        Me.NcPanel189.ResumeLayout(False)
        Me.NcPanel188.ResumeLayout(False)
        Me.LayoutTable1.ResumeLayout(False)
        Me.NcPanel187.ResumeLayout(False)
        Me.CurvedPanel1.ResumeLayout(False)
        Me.NcPanel186.ResumeLayout(False)
        CType(Me.PictureBoxNc1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NcPanel185.ResumeLayout(False)
        Me.BlueBorderPanel4.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NcPanel183.ResumeLayout(False)
        Me.NcPanel182.ResumeLayout(False)
        Me.NcPanel181.ResumeLayout(False)
        Me.NcPanel180.ResumeLayout(False)
        Me.NcPanel179.ResumeLayout(False)
        CType(Me.SpinBoxNc49, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NcPanel178.ResumeLayout(False)
        Me.NcPanel177.ResumeLayout(False)
        Me.NcPanel176.ResumeLayout(False)
        Me.NcPanel175.ResumeLayout(False)
        Me.NcPanel174.ResumeLayout(False)
        Me.NcPanel172.ResumeLayout(False)
        Me.NcPanel171.ResumeLayout(False)
        Me.NcPanel170.ResumeLayout(False)
        Me.NcPanel169.ResumeLayout(False)
        Me.NcPanel168.ResumeLayout(False)
        Me.TabPage30.ResumeLayout(False)
        Me.TabPage29.ResumeLayout(False)
        Me.NcPanel167.ResumeLayout(False)
        Me.TabPage28.ResumeLayout(False)
        Me.NcTabControl3.ResumeLayout(False)
        Me.NcPanel166.ResumeLayout(False)
        Me.NcPanel165.ResumeLayout(False)
        Me.NcPanel164.ResumeLayout(False)
        CType(Me.SpinBoxNc48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc45, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NcPanel162.ResumeLayout(False)
        Me.NcPanel161.ResumeLayout(False)
        Me.NcPanel159.ResumeLayout(False)
        Me.NcPanel158.ResumeLayout(False)
        Me.NcPanel156.ResumeLayout(False)
        Me.NcPanel155.ResumeLayout(False)
        Me.NcPanel154.ResumeLayout(False)
        Me.NcPanel153.ResumeLayout(False)
        Me.NcPanel151.ResumeLayout(False)
        Me.NcPanel150.ResumeLayout(False)
        Me.NcPanel149.ResumeLayout(False)
        Me.NcPanel148.ResumeLayout(False)
        Me.NcPanel146.ResumeLayout(False)
        Me.NcPanel143.ResumeLayout(False)
        Me.NcPanel142.ResumeLayout(False)
        Me.NcPanel141.ResumeLayout(False)
        Me.NcPanel140.ResumeLayout(False)
        Me.NcPanel139.ResumeLayout(False)
        Me.NcPanel138.ResumeLayout(False)
        Me.NcPanel137.ResumeLayout(False)
        Me.NcPanel136.ResumeLayout(False)
        CType(Me.SpinBoxNc44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc43, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NcPanel135.ResumeLayout(False)
        CType(Me.SpinBoxNc42, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NcPanel134.ResumeLayout(False)
        CType(Me.SpinBoxNc41, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NcPanel133.ResumeLayout(False)
        CType(Me.SpinBoxNc40, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NcPanel132.ResumeLayout(False)
        Me.NcPanel131.ResumeLayout(False)
        Me.NcPanel130.ResumeLayout(False)
        CType(Me.SpinBoxNc39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc37, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NcPanel128.ResumeLayout(False)
        Me.NcPanel127.ResumeLayout(False)
        Me.NcPanel126.ResumeLayout(False)
        CType(Me.SpinBoxNc36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc31, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NcPanel125.ResumeLayout(False)
        CType(Me.SpinBoxNc30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc29, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NcPanel124.ResumeLayout(False)
        Me.NcPanel123.ResumeLayout(False)
        CType(Me.SpinBoxNc28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc27, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NcPanel122.ResumeLayout(False)
        Me.NcPanel121.ResumeLayout(False)
        Me.NcPanel120.ResumeLayout(False)
        Me.NcPanel119.ResumeLayout(False)
        Me.NcPanel118.ResumeLayout(False)
        CType(Me.SpinBoxNc26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc25, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NcPanel117.ResumeLayout(False)
        Me.NcPanel116.ResumeLayout(False)
        Me.NcPanel115.ResumeLayout(False)
        CType(Me.SpinBoxNc24, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NcPanel113.ResumeLayout(False)
        CType(Me.SpinBoxNc23, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NcPanel112.ResumeLayout(False)
        Me.NcPanel111.ResumeLayout(False)
        Me.NcPanel110.ResumeLayout(False)
        Me.NcPanel109.ResumeLayout(False)
        Me.NcPanel108.ResumeLayout(False)
        Me.NcPanel107.ResumeLayout(False)
        Me.NcPanel105.ResumeLayout(False)
        Me.NcPanel103.ResumeLayout(False)
        Me.NcPanel101.ResumeLayout(False)
        Me.NcPanel100.ResumeLayout(False)
        Me.NcPanel98.ResumeLayout(False)
        Me.TabPage27.ResumeLayout(False)
        Me.NcPanel97.ResumeLayout(False)
        Me.TabPage26.ResumeLayout(False)
        Me.NcPanel96.ResumeLayout(False)
        CType(Me.SpinBoxNc22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc19, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NcPanel95.ResumeLayout(False)
        Me.NcPanel94.ResumeLayout(False)
        Me.NcPanel93.ResumeLayout(False)
        CType(Me.SpinBoxNc18, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NcPanel91.ResumeLayout(False)
        Me.NcPanel90.ResumeLayout(False)
        Me.TabPage25.ResumeLayout(False)
        Me.NcPanel89.ResumeLayout(False)
        CType(Me.SpinBoxNc17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NcPanel88.ResumeLayout(False)
        Me.NcPanel86.ResumeLayout(False)
        Me.NcPanel85.ResumeLayout(False)
        Me.NcPanel83.ResumeLayout(False)
        Me.TabPage23.ResumeLayout(False)
        Me.NcPanel82.ResumeLayout(False)
        Me.TabPage22.ResumeLayout(False)
        Me.TabPage21.ResumeLayout(False)
        Me.NcPanel80.ResumeLayout(False)
        Me.TabPage20.ResumeLayout(False)
        Me.NcTabControl2.ResumeLayout(False)
        Me.NcPanel79.ResumeLayout(False)
        CType(Me.SpinBoxNc14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NcPanel78.ResumeLayout(False)
        Me.TabPage19.ResumeLayout(False)
        Me.NcPanel77.ResumeLayout(False)
        Me.NcPanel76.ResumeLayout(False)
        Me.TabPage18.ResumeLayout(False)
        Me.NcTabControl1.ResumeLayout(False)
        CType(Me.SpinBoxNc13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NcPanel74.ResumeLayout(False)
        CType(Me.SpinBoxNc12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenu2.ResumeLayout(False)
        CType(Me.SpinBoxNc11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenu1.ResumeLayout(False)
        CType(Me.SpinBoxNc7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NcPanel72.ResumeLayout(False)
        CType(Me.SpinBoxNc6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NcPanel71.ResumeLayout(False)
        Me.LabelTopPanel16.ResumeLayout(False)
        Me.TabPage16.ResumeLayout(False)
        Me.NcPanel70.ResumeLayout(False)
        Me.NcPanel69.ResumeLayout(False)
        Me.NcPanel67.ResumeLayout(False)
        Me.NcPanel66.ResumeLayout(False)
        Me.NcPanel65.ResumeLayout(False)
        Me.NcPanel64.ResumeLayout(False)
        Me.NcPanel63.ResumeLayout(False)
        Me.LabelTopPanel14.ResumeLayout(False)
        Me.LabelTopPanel13.ResumeLayout(False)
        Me.TabPage15.ResumeLayout(False)
        Me.TabPage14.ResumeLayout(False)
        Me.TabPage13.ResumeLayout(False)
        Me.NcPanel62.ResumeLayout(False)
        Me.NcPanel60.ResumeLayout(False)
        Me.NcPanel59.ResumeLayout(False)
        Me.NcPanel57.ResumeLayout(False)
        Me.NcPanel56.ResumeLayout(False)
        Me.NcPanel54.ResumeLayout(False)
        Me.NcPanel53.ResumeLayout(False)
        Me.NcPanel51.ResumeLayout(False)
        Me.NcPanel50.ResumeLayout(False)
        Me.NcPanel48.ResumeLayout(False)
        Me.NcPanel47.ResumeLayout(False)
        Me.NcPanel45.ResumeLayout(False)
        Me.NcPanel44.ResumeLayout(False)
        Me.NcPanel41.ResumeLayout(False)
        Me.NcPanel40.ResumeLayout(False)
        Me.NcPanel37.ResumeLayout(False)
        Me.NcPanel36.ResumeLayout(False)
        Me.NcPanel35.ResumeLayout(False)
        Me.NcPanel34.ResumeLayout(False)
        Me.BlueBorderPanel3.ResumeLayout(False)
        Me.LabelTopPanel12.ResumeLayout(False)
        Me.TabPage12.ResumeLayout(False)
        CType(Me.SpinBoxNc4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NcPanel33.ResumeLayout(False)
        Me.NcPanel32.ResumeLayout(False)
        Me.NcPanel31.ResumeLayout(False)
        Me.NcPanel30.ResumeLayout(False)
        Me.NcPanel29.ResumeLayout(False)
        Me.NcPanel28.ResumeLayout(False)
        Me.NcPanel27.ResumeLayout(False)
        Me.NcPanel26.ResumeLayout(False)
        Me.NcPanel25.ResumeLayout(False)
        Me.NcPanel24.ResumeLayout(False)
        Me.NcPanel23.ResumeLayout(False)
        Me.NcPanel21.ResumeLayout(False)
        Me.LabelTopPanel11.ResumeLayout(False)
        Me.TabPage11.ResumeLayout(False)
        Me.LabelTopPanel10.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        Me.NcPanel20.ResumeLayout(False)
        Me.NcPanel19.ResumeLayout(False)
        Me.NcPanel18.ResumeLayout(False)
        Me.NcPanel17.ResumeLayout(False)
        Me.NcPanel15.ResumeLayout(False)
        Me.NcPanel14.ResumeLayout(False)
        Me.NcPanel12.ResumeLayout(False)
        Me.NcPanel11.ResumeLayout(False)
        Me.NcPanel9.ResumeLayout(False)
        Me.NcPanel8.ResumeLayout(False)
        Me.NcPanel7.ResumeLayout(False)
        Me.NcPanel6.ResumeLayout(False)
        Me.BlueTopPanel.ResumeLayout(False)
        Me.NcPanel5.ResumeLayout(False)
        Me.NcPanel4.ResumeLayout(False)
        Me.NcPanel3.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.LabelTopPanel8.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.LabelTopPanel7.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.LabelTopPanel5.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.LabelTopPanel4.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.LabelTopPanel2.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.LabelTopPanel1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.MainTabControl.ResumeLayout(False)
        Me.NcPanel2.ResumeLayout(False)
        Me.PanelLeft.ResumeLayout(False)
        Me.BlueBorderPanel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FormBackPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
