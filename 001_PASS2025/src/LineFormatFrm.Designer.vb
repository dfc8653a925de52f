Partial Class LineFormatFrm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FormLabel01 = New System.Windows.Forms.Label()
        Me.FormLabel02 = New System.Windows.Forms.Label()
        Me.FormLabel03 = New System.Windows.Forms.Label()
        Me.FormLabel04 = New System.Windows.Forms.Label()
        Me.FormLabel05 = New System.Windows.Forms.Label()
        Me.FormLabel06 = New System.Windows.Forms.Label()
        Me.FormLabel07 = New System.Windows.Forms.Label()
        Me.FormSplitButton08 = New GALVITRO2.SplitButton()
        Me.FormSplitButton09 = New GALVITRO2.SplitButton()
        Me.FormSplitButton10 = New GALVITRO2.SplitButton()
        Me.FormSplitButton11 = New GALVITRO2.SplitButton()
        Me.FormSplitButton12 = New GALVITRO2.SplitButton()
        Me.FormSplitButton13 = New GALVITRO2.SplitButton()
        Me.FormSplitButton14 = New GALVITRO2.SplitButton()
        Me.FormSplitButton15 = New GALVITRO2.SplitButton()
        Me.FormSplitButton16 = New GALVITRO2.SplitButton()
        Me.FormSplitButton17 = New GALVITRO2.SplitButton()
        Me.FormSplitButton18 = New GALVITRO2.SplitButton()
        Me.FormSplitButton19 = New GALVITRO2.SplitButton()
        Me.FormSplitButton20 = New GALVITRO2.SplitButton()
        Me.FormSplitButton21 = New GALVITRO2.SplitButton()
        Me.FormSplitButton22 = New GALVITRO2.SplitButton()
        Me.FormSplitButton23 = New GALVITRO2.SplitButton()
        Me.FormLabel24 = New System.Windows.Forms.Label()
        Me.FormLabel25 = New System.Windows.Forms.Label()
        Me.FormLabel26 = New System.Windows.Forms.Label()
        Me.FormLabel27 = New System.Windows.Forms.Label()
        Me.FormLabel28 = New System.Windows.Forms.Label()
        Me.FormLabel29 = New System.Windows.Forms.Label()
        Me.FormLabel30 = New System.Windows.Forms.Label()
        Me.FormLabel31 = New System.Windows.Forms.Label()
        Me.FormSplitButton32 = New GALVITRO2.SplitButton()
        Me.FormLabel33 = New System.Windows.Forms.Label()
        Me.FormSplitButton34 = New GALVITRO2.SplitButton()
        Me.FormLabel35 = New System.Windows.Forms.Label()
        Me.FormSplitButton36 = New GALVITRO2.SplitButton()
        Me.FormLabel37 = New System.Windows.Forms.Label()
        Me.FormSplitButton38 = New GALVITRO2.SplitButton()
        Me.FormLabel39 = New System.Windows.Forms.Label()
        Me.FormLabel40 = New System.Windows.Forms.Label()
        Me.FormLabel41 = New System.Windows.Forms.Label()
        Me.FormLabel42 = New System.Windows.Forms.Label()
        Me.FormLabel43 = New System.Windows.Forms.Label()
        Me.FormSplitButton44 = New GALVITRO2.SplitButton()
        Me.FormSplitButton45 = New GALVITRO2.SplitButton()
        Me.FormSplitButton46 = New GALVITRO2.SplitButton()
        Me.FormSplitButton47 = New GALVITRO2.SplitButton()
        Me.FormSplitButton48 = New GALVITRO2.SplitButton()
        Me.FormSplitButton49 = New GALVITRO2.SplitButton()
        Me.FormSplitButton50 = New GALVITRO2.SplitButton()
        Me.FormSplitButton51 = New GALVITRO2.SplitButton()
        Me.FormSplitButton52 = New GALVITRO2.SplitButton()
        Me.FormSplitButton53 = New GALVITRO2.SplitButton()
        Me.FormSplitButton54 = New GALVITRO2.SplitButton()
        Me.FormSplitButton55 = New GALVITRO2.SplitButton()
        Me.FormLabel56 = New System.Windows.Forms.Label()
        Me.FormLabel57 = New System.Windows.Forms.Label()
        Me.FormLabel58 = New System.Windows.Forms.Label()
        Me.FormLabel59 = New System.Windows.Forms.Label()
        Me.FormLabel60 = New System.Windows.Forms.Label()
        Me.FormLabel61 = New System.Windows.Forms.Label()
        Me.FormLabel62 = New System.Windows.Forms.Label()
        Me.FormLabel63 = New System.Windows.Forms.Label()
        Me.FormLabel64 = New System.Windows.Forms.Label()
        Me.FormLabel65 = New System.Windows.Forms.Label()
        Me.FormLabel66 = New System.Windows.Forms.Label()
        Me.FormLabel67 = New System.Windows.Forms.Label()
        Me.FormLabel68 = New System.Windows.Forms.Label()
        Me.FormLabel69 = New System.Windows.Forms.Label()
        Me.FormLabel70 = New System.Windows.Forms.Label()
        Me.FormLabel71 = New System.Windows.Forms.Label()
        Me.FormSplitButton72 = New GALVITRO2.SplitButton()
        Me.FormSplitButton73 = New GALVITRO2.SplitButton()
        Me.FormSplitButton74 = New GALVITRO2.SplitButton()
        Me.FormSplitButton75 = New GALVITRO2.SplitButton()
        Me.FormSplitButton76 = New GALVITRO2.SplitButton()
        Me.FormSplitButton77 = New GALVITRO2.SplitButton()
        Me.FormSplitButton78 = New GALVITRO2.SplitButton()
        Me.FormSplitButton79 = New GALVITRO2.SplitButton()
        Me.FormSplitButton80 = New GALVITRO2.SplitButton()
        Me.FormSplitButton81 = New GALVITRO2.SplitButton()
        Me.FormSplitButton82 = New GALVITRO2.SplitButton()
        Me.FormSplitButton83 = New GALVITRO2.SplitButton()
        Me.LineFormatButton1 = New GALVITRO2.SplitButton()
        Me.LineFormatButton2 = New GALVITRO2.SplitButton()
        Me.LineFormatButton3 = New GALVITRO2.SplitButton()
        Me.LineFormatButton4 = New GALVITRO2.SplitButton()
        Me.FormatLabel1 = New System.Windows.Forms.Label()
        Me.FormatLabel2 = New System.Windows.Forms.Label()
        Me.FormatLabel3 = New System.Windows.Forms.Label()
        Me.FormatLabel4 = New System.Windows.Forms.Label()
        Me.FormatLabel5 = New System.Windows.Forms.Label()
        Me.FormatLabel6 = New System.Windows.Forms.Label()
        Me.FormatLabel7 = New System.Windows.Forms.Label()
        Me.FormatLabel8 = New System.Windows.Forms.Label()
        Me.FormatLabel9 = New System.Windows.Forms.Label()
        Me.FormatLabel10 = New System.Windows.Forms.Label()
        Me.FormatLabel11 = New System.Windows.Forms.Label()
        Me.FormatLabel12 = New System.Windows.Forms.Label()
        Me.FormatLabel13 = New System.Windows.Forms.Label()
        Me.FormatLabel14 = New System.Windows.Forms.Label()
        Me.FormatLabel15 = New System.Windows.Forms.Label()
        Me.FormatLabel16 = New System.Windows.Forms.Label()
        Me.FormatButton5 = New GALVITRO2.SplitButton()
        Me.FormatButton6 = New GALVITRO2.SplitButton()
        Me.FormatButton7 = New GALVITRO2.SplitButton()
        Me.FormatButton8 = New GALVITRO2.SplitButton()
        Me.FormatButton9 = New GALVITRO2.SplitButton()
        Me.FormatButton10 = New GALVITRO2.SplitButton()
        Me.FormatButton11 = New GALVITRO2.SplitButton()
        Me.FormatButton12 = New GALVITRO2.SplitButton()
        Me.FormatButton13 = New GALVITRO2.SplitButton()
        Me.FormatButton14 = New GALVITRO2.SplitButton()
        Me.FormatButton15 = New GALVITRO2.SplitButton()
        Me.FormatButton16 = New GALVITRO2.SplitButton()
        Me.FormatButton17 = New GALVITRO2.SplitButton()
        Me.FormatButton18 = New GALVITRO2.SplitButton()
        Me.FormatButton19 = New GALVITRO2.SplitButton()
        Me.FormatButton20 = New GALVITRO2.SplitButton()
        Me.FormatLabel17 = New System.Windows.Forms.Label()
        Me.FormatLabel18 = New System.Windows.Forms.Label()
        Me.FormatLabel19 = New System.Windows.Forms.Label()
        Me.FormatLabel20 = New System.Windows.Forms.Label()
        Me.FormatLabel21 = New System.Windows.Forms.Label()
        Me.FormatLabel22 = New System.Windows.Forms.Label()
        Me.FormatLabel23 = New System.Windows.Forms.Label()
        Me.FormatLabel24 = New System.Windows.Forms.Label()
        Me.AnimationTimer = New System.Windows.Forms.Timer()
        Me.SectionUnderline1 = New GALVITRO2.HeadingUnderline()
        Me.MainTabControl = New GALVITRO2.TabControlNC()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New GALVITRO2.PanelNC()
        Me.Panel2 = New GALVITRO2.PanelNC()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Panel3 = New GALVITRO2.PanelNC()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Panel4 = New GALVITRO2.PanelNC()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Panel5 = New GALVITRO2.PanelNC()
        Me.Panel6 = New GALVITRO2.PanelNC()
        Me.Panel7 = New GALVITRO2.PanelNC()
        Me.Panel8 = New GALVITRO2.PanelNC()
        Me.SectionUnderline2 = New GALVITRO2.HeadingUnderline()
        Me.Panel9 = New GALVITRO2.PanelNC()
        Me.ViewDropDown = New GALVITRO2.DropDownButton()
        Me.Panel10 = New GALVITRO2.PanelNC()
        Me.SpinBox1 = New GALVITRO2.SpinBoxNC()
        Me.NoteLabel1 = New GALVITRO2.LabelNC()
        Me.SpinBox2 = New GALVITRO2.SpinBoxNC()
        Me.NoteLabel2 = New GALVITRO2.LabelNC()
        Me.FormatLabel25 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.FormatLabel27 = New System.Windows.Forms.Label()
        Me.FormatLabel28 = New System.Windows.Forms.Label()
        Me.MainSplitContainer = New System.Windows.Forms.SplitContainer()
        Me.BorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.FooterPanel = New GALVITRO2.PanelNC()
        Me.RichTextBox_Notes = New System.Windows.Forms.RichTextBox()
        Me.FormBackPanel = New GALVITRO2.PanelFormBack()
        Me.BlueBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.ContentPanel = New System.Windows.Forms.Panel()
        Me.PrimaryButton = New System.Windows.Forms.Button()
        Me.SecondaryButton = New System.Windows.Forms.Button()
        Me.SplitButton06 = New GALVITRO2.SplitButton()
        Me.Label07 = New System.Windows.Forms.Label()
        Me.SplitButton08 = New GALVITRO2.SplitButton()
        Me.SplitButton09 = New GALVITRO2.SplitButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.SplitButton11 = New GALVITRO2.SplitButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.SplitButton13 = New GALVITRO2.SplitButton()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.SplitButton18 = New GALVITRO2.SplitButton()
        Me.SplitButton19 = New GALVITRO2.SplitButton()
        Me.SplitButton20 = New GALVITRO2.SplitButton()
        Me.SplitButton21 = New GALVITRO2.SplitButton()
        Me.SplitButton22 = New GALVITRO2.SplitButton()
        Me.SplitButton23 = New GALVITRO2.SplitButton()
        Me.SplitButton24 = New GALVITRO2.SplitButton()
        Me.SplitButton25 = New GALVITRO2.SplitButton()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.SplitButton27 = New GALVITRO2.SplitButton()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.SplitButton29 = New GALVITRO2.SplitButton()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.SplitButton31 = New GALVITRO2.SplitButton()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.SplitButton37 = New GALVITRO2.SplitButton()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.SplitButton39 = New GALVITRO2.SplitButton()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.SplitButton41 = New GALVITRO2.SplitButton()
        Me.SplitButton42 = New GALVITRO2.SplitButton()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.SplitButton44 = New GALVITRO2.SplitButton()
        Me.SplitButton45 = New GALVITRO2.SplitButton()
        Me.SplitButton46 = New GALVITRO2.SplitButton()
        Me.SplitButton47 = New GALVITRO2.SplitButton()
        Me.SplitButton48 = New GALVITRO2.SplitButton()
        Me.SplitButton49 = New GALVITRO2.SplitButton()
        Me.SplitButton50 = New GALVITRO2.SplitButton()
        Me.SplitButton51 = New GALVITRO2.SplitButton()
        Me.SplitButton52 = New GALVITRO2.SplitButton()
        Me.SplitButton53 = New GALVITRO2.SplitButton()
        Me.SplitButton54 = New GALVITRO2.SplitButton()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.SplitButton56 = New GALVITRO2.SplitButton()
        Me.SplitButton57 = New GALVITRO2.SplitButton()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.SplitButton66 = New GALVITRO2.SplitButton()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.SplitButton68 = New GALVITRO2.SplitButton()
        Me.SplitButton69 = New GALVITRO2.SplitButton()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.SplitButton72 = New GALVITRO2.SplitButton()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.MainTabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        CType(Me.SpinBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitContainer.Panel1.SuspendLayout()
        Me.MainSplitContainer.Panel2.SuspendLayout()
        Me.MainSplitContainer.SuspendLayout()
        Me.BorderPanel.SuspendLayout()
        Me.FooterPanel.SuspendLayout()
        Me.FormBackPanel.SuspendLayout()
        Me.BlueBorderPanel.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.FooterPanel)
        Me.FormBackPanel.Controls.Add(Me.MainSplitContainer)
        Me.FormBackPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FormBackPanel.Name = "FormBackPanel"
        Me.FormBackPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.FormBackPanel.Size = New System.Drawing.Size(759, 900)
        Me.FormBackPanel.TabIndex = 0
        '
        'FooterPanel
        '
        Me.FooterPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FooterPanel.Name = "FooterPanel"
        Me.FooterPanel.Size = New System.Drawing.Size(739, 44)
        Me.FooterPanel.TabIndex = 0
        '
        'MainSplitContainer
        '
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel01)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel02)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel03)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel04)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel05)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel06)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel07)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton08)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton09)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton10)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton11)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton12)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton13)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton14)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton15)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton16)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton17)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton18)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton19)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton20)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton21)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton22)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton23)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel24)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel25)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel26)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel27)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel28)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel29)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel30)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel31)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton32)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel33)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton34)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel35)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton36)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel37)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton38)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel39)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel40)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel41)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel42)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel43)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton44)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton45)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton46)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton47)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton48)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton49)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton50)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton51)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton52)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton53)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton54)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton55)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel56)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel57)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel58)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel59)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel60)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel61)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel62)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel63)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel64)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel65)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel66)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel67)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel68)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel69)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel70)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormLabel71)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton72)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton73)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton74)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton75)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton76)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton77)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton78)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton79)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton80)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton81)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton82)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormSplitButton83)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton1)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton2)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton3)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton4)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatLabel1)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatLabel2)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatLabel3)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatLabel4)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatLabel5)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatLabel6)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatLabel7)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatLabel8)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatLabel9)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatLabel10)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatLabel11)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatLabel12)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatLabel13)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatLabel14)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatLabel15)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatLabel16)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatButton5)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatButton6)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatButton7)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatButton8)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatButton9)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatButton10)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatButton11)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatButton12)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatButton13)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatButton14)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatButton15)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatButton16)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatButton17)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatButton18)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatButton19)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatButton20)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatLabel17)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatLabel18)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatLabel19)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatLabel20)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatLabel21)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatLabel22)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatLabel23)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatLabel24)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SectionUnderline1)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.MainTabControl)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SectionUnderline2)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ViewDropDown)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SpinBox1)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.NoteLabel1)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SpinBox2)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.NoteLabel2)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatLabel25)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label2)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatLabel27)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatLabel28)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.RichTextBox_Notes)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.PrimaryButton)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SecondaryButton)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton06)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label07)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton08)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton09)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label10)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton11)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label12)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton13)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label14)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label15)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label16)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label17)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton18)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton19)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton20)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton21)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton22)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton23)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton24)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton25)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label26)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton27)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label28)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton29)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label30)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton31)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label32)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label33)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label34)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label35)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label36)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton37)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label38)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton39)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label40)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton41)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton42)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label43)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton44)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton45)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton46)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton47)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton48)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton49)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton50)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton51)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton52)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton53)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton54)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label55)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton56)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton57)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label58)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label59)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label60)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label61)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label62)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label63)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label64)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label65)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton66)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label67)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton68)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton69)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label70)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label71)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton72)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label73)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label74)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label75)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label76)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label77)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label78)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label79)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label80)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.Panel2)
        Me.MainSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainSplitContainer.Name = "MainSplitContainer"
        Me.MainSplitContainer.SplitterDistance = 554
        Me.MainSplitContainer.Size = New System.Drawing.Size(759, 900)
        Me.MainSplitContainer.TabIndex = 1
        '
        'FormLabel01
        '
        Me.FormLabel01.Location = New System.Drawing.Point(10, 70)
        Me.FormLabel01.Name = "FormLabel01"
        Me.FormLabel01.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel01.TabIndex = 0
        '
        'FormLabel02
        '
        Me.FormLabel02.Location = New System.Drawing.Point(126, 70)
        Me.FormLabel02.Name = "FormLabel02"
        Me.FormLabel02.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel02.TabIndex = 1
        '
        'FormLabel03
        '
        Me.FormLabel03.Location = New System.Drawing.Point(242, 70)
        Me.FormLabel03.Name = "FormLabel03"
        Me.FormLabel03.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel03.TabIndex = 2
        '
        'FormLabel04
        '
        Me.FormLabel04.Location = New System.Drawing.Point(358, 70)
        Me.FormLabel04.Name = "FormLabel04"
        Me.FormLabel04.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel04.TabIndex = 3
        '
        'FormLabel05
        '
        Me.FormLabel05.Location = New System.Drawing.Point(10, 96)
        Me.FormLabel05.Name = "FormLabel05"
        Me.FormLabel05.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel05.TabIndex = 4
        '
        'FormLabel06
        '
        Me.FormLabel06.Location = New System.Drawing.Point(126, 96)
        Me.FormLabel06.Name = "FormLabel06"
        Me.FormLabel06.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel06.TabIndex = 5
        '
        'FormLabel07
        '
        Me.FormLabel07.Location = New System.Drawing.Point(242, 96)
        Me.FormLabel07.Name = "FormLabel07"
        Me.FormLabel07.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel07.TabIndex = 6
        '
        'FormSplitButton08
        '
        Me.FormSplitButton08.AnimationSpeed = 0
        Me.FormSplitButton08.Location = New System.Drawing.Point(358, 304)
        Me.FormSplitButton08.Name = "FormSplitButton08"
        Me.FormSplitButton08.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton08.TabIndex = 7
        Me.FormSplitButton08.UseVisualStyleBackColor = True
        '
        'FormSplitButton09
        '
        Me.FormSplitButton09.AnimationSpeed = 0
        Me.FormSplitButton09.Location = New System.Drawing.Point(454, 304)
        Me.FormSplitButton09.Name = "FormSplitButton09"
        Me.FormSplitButton09.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton09.TabIndex = 8
        Me.FormSplitButton09.UseVisualStyleBackColor = True
        '
        'FormSplitButton10
        '
        Me.FormSplitButton10.AnimationSpeed = 0
        Me.FormSplitButton10.Location = New System.Drawing.Point(10, 336)
        Me.FormSplitButton10.Name = "FormSplitButton10"
        Me.FormSplitButton10.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton10.TabIndex = 9
        Me.FormSplitButton10.UseVisualStyleBackColor = True
        '
        'FormSplitButton11
        '
        Me.FormSplitButton11.AnimationSpeed = 0
        Me.FormSplitButton11.Location = New System.Drawing.Point(106, 336)
        Me.FormSplitButton11.Name = "FormSplitButton11"
        Me.FormSplitButton11.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton11.TabIndex = 10
        Me.FormSplitButton11.UseVisualStyleBackColor = True
        '
        'FormSplitButton12
        '
        Me.FormSplitButton12.AnimationSpeed = 0
        Me.FormSplitButton12.Location = New System.Drawing.Point(202, 336)
        Me.FormSplitButton12.Name = "FormSplitButton12"
        Me.FormSplitButton12.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton12.TabIndex = 11
        Me.FormSplitButton12.UseVisualStyleBackColor = True
        '
        'FormSplitButton13
        '
        Me.FormSplitButton13.AnimationSpeed = 0
        Me.FormSplitButton13.Location = New System.Drawing.Point(298, 336)
        Me.FormSplitButton13.Name = "FormSplitButton13"
        Me.FormSplitButton13.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton13.TabIndex = 12
        Me.FormSplitButton13.UseVisualStyleBackColor = True
        '
        'FormSplitButton14
        '
        Me.FormSplitButton14.AnimationSpeed = 0
        Me.FormSplitButton14.Location = New System.Drawing.Point(394, 336)
        Me.FormSplitButton14.Name = "FormSplitButton14"
        Me.FormSplitButton14.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton14.TabIndex = 13
        Me.FormSplitButton14.UseVisualStyleBackColor = True
        '
        'FormSplitButton15
        '
        Me.FormSplitButton15.AnimationSpeed = 0
        Me.FormSplitButton15.Location = New System.Drawing.Point(10, 368)
        Me.FormSplitButton15.Name = "FormSplitButton15"
        Me.FormSplitButton15.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton15.TabIndex = 14
        Me.FormSplitButton15.UseVisualStyleBackColor = True
        '
        'FormSplitButton16
        '
        Me.FormSplitButton16.AnimationSpeed = 0
        Me.FormSplitButton16.Location = New System.Drawing.Point(106, 368)
        Me.FormSplitButton16.Name = "FormSplitButton16"
        Me.FormSplitButton16.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton16.TabIndex = 15
        Me.FormSplitButton16.UseVisualStyleBackColor = True
        '
        'FormSplitButton17
        '
        Me.FormSplitButton17.AnimationSpeed = 0
        Me.FormSplitButton17.Location = New System.Drawing.Point(202, 368)
        Me.FormSplitButton17.Name = "FormSplitButton17"
        Me.FormSplitButton17.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton17.TabIndex = 16
        Me.FormSplitButton17.UseVisualStyleBackColor = True
        '
        'FormSplitButton18
        '
        Me.FormSplitButton18.AnimationSpeed = 0
        Me.FormSplitButton18.Location = New System.Drawing.Point(298, 368)
        Me.FormSplitButton18.Name = "FormSplitButton18"
        Me.FormSplitButton18.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton18.TabIndex = 17
        Me.FormSplitButton18.UseVisualStyleBackColor = True
        '
        'FormSplitButton19
        '
        Me.FormSplitButton19.AnimationSpeed = 0
        Me.FormSplitButton19.Location = New System.Drawing.Point(394, 368)
        Me.FormSplitButton19.Name = "FormSplitButton19"
        Me.FormSplitButton19.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton19.TabIndex = 18
        Me.FormSplitButton19.UseVisualStyleBackColor = True
        '
        'FormSplitButton20
        '
        Me.FormSplitButton20.AnimationSpeed = 0
        Me.FormSplitButton20.Location = New System.Drawing.Point(10, 400)
        Me.FormSplitButton20.Name = "FormSplitButton20"
        Me.FormSplitButton20.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton20.TabIndex = 19
        Me.FormSplitButton20.UseVisualStyleBackColor = True
        '
        'FormSplitButton21
        '
        Me.FormSplitButton21.AnimationSpeed = 0
        Me.FormSplitButton21.Location = New System.Drawing.Point(106, 400)
        Me.FormSplitButton21.Name = "FormSplitButton21"
        Me.FormSplitButton21.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton21.TabIndex = 20
        Me.FormSplitButton21.UseVisualStyleBackColor = True
        '
        'FormSplitButton22
        '
        Me.FormSplitButton22.AnimationSpeed = 0
        Me.FormSplitButton22.Location = New System.Drawing.Point(202, 400)
        Me.FormSplitButton22.Name = "FormSplitButton22"
        Me.FormSplitButton22.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton22.TabIndex = 21
        Me.FormSplitButton22.UseVisualStyleBackColor = True
        '
        'FormSplitButton23
        '
        Me.FormSplitButton23.AnimationSpeed = 0
        Me.FormSplitButton23.Location = New System.Drawing.Point(298, 400)
        Me.FormSplitButton23.Name = "FormSplitButton23"
        Me.FormSplitButton23.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton23.TabIndex = 22
        Me.FormSplitButton23.UseVisualStyleBackColor = True
        '
        'FormLabel24
        '
        Me.FormLabel24.Location = New System.Drawing.Point(358, 96)
        Me.FormLabel24.Name = "FormLabel24"
        Me.FormLabel24.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel24.TabIndex = 23
        '
        'FormLabel25
        '
        Me.FormLabel25.Location = New System.Drawing.Point(10, 122)
        Me.FormLabel25.Name = "FormLabel25"
        Me.FormLabel25.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel25.TabIndex = 24
        '
        'FormLabel26
        '
        Me.FormLabel26.Location = New System.Drawing.Point(126, 122)
        Me.FormLabel26.Name = "FormLabel26"
        Me.FormLabel26.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel26.TabIndex = 25
        '
        'FormLabel27
        '
        Me.FormLabel27.Location = New System.Drawing.Point(242, 122)
        Me.FormLabel27.Name = "FormLabel27"
        Me.FormLabel27.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel27.TabIndex = 26
        '
        'FormLabel28
        '
        Me.FormLabel28.Location = New System.Drawing.Point(358, 122)
        Me.FormLabel28.Name = "FormLabel28"
        Me.FormLabel28.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel28.TabIndex = 27
        '
        'FormLabel29
        '
        Me.FormLabel29.Location = New System.Drawing.Point(10, 148)
        Me.FormLabel29.Name = "FormLabel29"
        Me.FormLabel29.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel29.TabIndex = 28
        '
        'FormLabel30
        '
        Me.FormLabel30.Location = New System.Drawing.Point(126, 148)
        Me.FormLabel30.Name = "FormLabel30"
        Me.FormLabel30.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel30.TabIndex = 29
        '
        'FormLabel31
        '
        Me.FormLabel31.Location = New System.Drawing.Point(242, 148)
        Me.FormLabel31.Name = "FormLabel31"
        Me.FormLabel31.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel31.TabIndex = 30
        '
        'FormSplitButton32
        '
        Me.FormSplitButton32.AnimationSpeed = 0
        Me.FormSplitButton32.Location = New System.Drawing.Point(394, 400)
        Me.FormSplitButton32.Name = "FormSplitButton32"
        Me.FormSplitButton32.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton32.TabIndex = 31
        Me.FormSplitButton32.UseVisualStyleBackColor = True
        '
        'FormLabel33
        '
        Me.FormLabel33.Location = New System.Drawing.Point(358, 148)
        Me.FormLabel33.Name = "FormLabel33"
        Me.FormLabel33.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel33.TabIndex = 32
        '
        'FormSplitButton34
        '
        Me.FormSplitButton34.AnimationSpeed = 0
        Me.FormSplitButton34.Location = New System.Drawing.Point(10, 432)
        Me.FormSplitButton34.Name = "FormSplitButton34"
        Me.FormSplitButton34.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton34.TabIndex = 33
        Me.FormSplitButton34.UseVisualStyleBackColor = True
        '
        'FormLabel35
        '
        Me.FormLabel35.Location = New System.Drawing.Point(10, 174)
        Me.FormLabel35.Name = "FormLabel35"
        Me.FormLabel35.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel35.TabIndex = 34
        '
        'FormSplitButton36
        '
        Me.FormSplitButton36.AnimationSpeed = 0
        Me.FormSplitButton36.Location = New System.Drawing.Point(106, 432)
        Me.FormSplitButton36.Name = "FormSplitButton36"
        Me.FormSplitButton36.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton36.TabIndex = 35
        Me.FormSplitButton36.UseVisualStyleBackColor = True
        '
        'FormLabel37
        '
        Me.FormLabel37.Location = New System.Drawing.Point(126, 174)
        Me.FormLabel37.Name = "FormLabel37"
        Me.FormLabel37.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel37.TabIndex = 36
        '
        'FormSplitButton38
        '
        Me.FormSplitButton38.AnimationSpeed = 0
        Me.FormSplitButton38.Location = New System.Drawing.Point(202, 432)
        Me.FormSplitButton38.Name = "FormSplitButton38"
        Me.FormSplitButton38.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton38.TabIndex = 37
        Me.FormSplitButton38.UseVisualStyleBackColor = True
        '
        'FormLabel39
        '
        Me.FormLabel39.Location = New System.Drawing.Point(242, 174)
        Me.FormLabel39.Name = "FormLabel39"
        Me.FormLabel39.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel39.TabIndex = 38
        '
        'FormLabel40
        '
        Me.FormLabel40.Location = New System.Drawing.Point(358, 174)
        Me.FormLabel40.Name = "FormLabel40"
        Me.FormLabel40.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel40.TabIndex = 39
        '
        'FormLabel41
        '
        Me.FormLabel41.Location = New System.Drawing.Point(10, 200)
        Me.FormLabel41.Name = "FormLabel41"
        Me.FormLabel41.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel41.TabIndex = 40
        '
        'FormLabel42
        '
        Me.FormLabel42.Location = New System.Drawing.Point(126, 200)
        Me.FormLabel42.Name = "FormLabel42"
        Me.FormLabel42.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel42.TabIndex = 41
        '
        'FormLabel43
        '
        Me.FormLabel43.Location = New System.Drawing.Point(242, 200)
        Me.FormLabel43.Name = "FormLabel43"
        Me.FormLabel43.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel43.TabIndex = 42
        '
        'FormSplitButton44
        '
        Me.FormSplitButton44.AnimationSpeed = 0
        Me.FormSplitButton44.Location = New System.Drawing.Point(298, 432)
        Me.FormSplitButton44.Name = "FormSplitButton44"
        Me.FormSplitButton44.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton44.TabIndex = 43
        Me.FormSplitButton44.UseVisualStyleBackColor = True
        '
        'FormSplitButton45
        '
        Me.FormSplitButton45.AnimationSpeed = 0
        Me.FormSplitButton45.Location = New System.Drawing.Point(394, 432)
        Me.FormSplitButton45.Name = "FormSplitButton45"
        Me.FormSplitButton45.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton45.TabIndex = 44
        Me.FormSplitButton45.UseVisualStyleBackColor = True
        '
        'FormSplitButton46
        '
        Me.FormSplitButton46.AnimationSpeed = 0
        Me.FormSplitButton46.Location = New System.Drawing.Point(10, 464)
        Me.FormSplitButton46.Name = "FormSplitButton46"
        Me.FormSplitButton46.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton46.TabIndex = 45
        Me.FormSplitButton46.UseVisualStyleBackColor = True
        '
        'FormSplitButton47
        '
        Me.FormSplitButton47.AnimationSpeed = 0
        Me.FormSplitButton47.Location = New System.Drawing.Point(106, 464)
        Me.FormSplitButton47.Name = "FormSplitButton47"
        Me.FormSplitButton47.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton47.TabIndex = 46
        Me.FormSplitButton47.UseVisualStyleBackColor = True
        '
        'FormSplitButton48
        '
        Me.FormSplitButton48.AnimationSpeed = 0
        Me.FormSplitButton48.Location = New System.Drawing.Point(202, 464)
        Me.FormSplitButton48.Name = "FormSplitButton48"
        Me.FormSplitButton48.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton48.TabIndex = 47
        Me.FormSplitButton48.UseVisualStyleBackColor = True
        '
        'FormSplitButton49
        '
        Me.FormSplitButton49.AnimationSpeed = 0
        Me.FormSplitButton49.Location = New System.Drawing.Point(298, 464)
        Me.FormSplitButton49.Name = "FormSplitButton49"
        Me.FormSplitButton49.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton49.TabIndex = 48
        Me.FormSplitButton49.UseVisualStyleBackColor = True
        '
        'FormSplitButton50
        '
        Me.FormSplitButton50.AnimationSpeed = 0
        Me.FormSplitButton50.Location = New System.Drawing.Point(394, 464)
        Me.FormSplitButton50.Name = "FormSplitButton50"
        Me.FormSplitButton50.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton50.TabIndex = 49
        Me.FormSplitButton50.UseVisualStyleBackColor = True
        '
        'FormSplitButton51
        '
        Me.FormSplitButton51.AnimationSpeed = 0
        Me.FormSplitButton51.Location = New System.Drawing.Point(10, 496)
        Me.FormSplitButton51.Name = "FormSplitButton51"
        Me.FormSplitButton51.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton51.TabIndex = 50
        Me.FormSplitButton51.UseVisualStyleBackColor = True
        '
        'FormSplitButton52
        '
        Me.FormSplitButton52.AnimationSpeed = 0
        Me.FormSplitButton52.Location = New System.Drawing.Point(106, 496)
        Me.FormSplitButton52.Name = "FormSplitButton52"
        Me.FormSplitButton52.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton52.TabIndex = 51
        Me.FormSplitButton52.UseVisualStyleBackColor = True
        '
        'FormSplitButton53
        '
        Me.FormSplitButton53.AnimationSpeed = 0
        Me.FormSplitButton53.Location = New System.Drawing.Point(202, 496)
        Me.FormSplitButton53.Name = "FormSplitButton53"
        Me.FormSplitButton53.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton53.TabIndex = 52
        Me.FormSplitButton53.UseVisualStyleBackColor = True
        '
        'FormSplitButton54
        '
        Me.FormSplitButton54.AnimationSpeed = 0
        Me.FormSplitButton54.Location = New System.Drawing.Point(298, 496)
        Me.FormSplitButton54.Name = "FormSplitButton54"
        Me.FormSplitButton54.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton54.TabIndex = 53
        Me.FormSplitButton54.UseVisualStyleBackColor = True
        '
        'FormSplitButton55
        '
        Me.FormSplitButton55.AnimationSpeed = 0
        Me.FormSplitButton55.Location = New System.Drawing.Point(394, 496)
        Me.FormSplitButton55.Name = "FormSplitButton55"
        Me.FormSplitButton55.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton55.TabIndex = 54
        Me.FormSplitButton55.UseVisualStyleBackColor = True
        '
        'FormLabel56
        '
        Me.FormLabel56.Location = New System.Drawing.Point(358, 200)
        Me.FormLabel56.Name = "FormLabel56"
        Me.FormLabel56.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel56.TabIndex = 55
        '
        'FormLabel57
        '
        Me.FormLabel57.Location = New System.Drawing.Point(10, 226)
        Me.FormLabel57.Name = "FormLabel57"
        Me.FormLabel57.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel57.TabIndex = 56
        '
        'FormLabel58
        '
        Me.FormLabel58.Location = New System.Drawing.Point(126, 226)
        Me.FormLabel58.Name = "FormLabel58"
        Me.FormLabel58.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel58.TabIndex = 57
        '
        'FormLabel59
        '
        Me.FormLabel59.Location = New System.Drawing.Point(242, 226)
        Me.FormLabel59.Name = "FormLabel59"
        Me.FormLabel59.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel59.TabIndex = 58
        '
        'FormLabel60
        '
        Me.FormLabel60.Location = New System.Drawing.Point(358, 226)
        Me.FormLabel60.Name = "FormLabel60"
        Me.FormLabel60.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel60.TabIndex = 59
        '
        'FormLabel61
        '
        Me.FormLabel61.Location = New System.Drawing.Point(10, 252)
        Me.FormLabel61.Name = "FormLabel61"
        Me.FormLabel61.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel61.TabIndex = 60
        '
        'FormLabel62
        '
        Me.FormLabel62.Location = New System.Drawing.Point(126, 252)
        Me.FormLabel62.Name = "FormLabel62"
        Me.FormLabel62.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel62.TabIndex = 61
        '
        'FormLabel63
        '
        Me.FormLabel63.Location = New System.Drawing.Point(242, 252)
        Me.FormLabel63.Name = "FormLabel63"
        Me.FormLabel63.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel63.TabIndex = 62
        '
        'FormLabel64
        '
        Me.FormLabel64.Location = New System.Drawing.Point(358, 252)
        Me.FormLabel64.Name = "FormLabel64"
        Me.FormLabel64.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel64.TabIndex = 63
        '
        'FormLabel65
        '
        Me.FormLabel65.Location = New System.Drawing.Point(10, 278)
        Me.FormLabel65.Name = "FormLabel65"
        Me.FormLabel65.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel65.TabIndex = 64
        '
        'FormLabel66
        '
        Me.FormLabel66.Location = New System.Drawing.Point(126, 278)
        Me.FormLabel66.Name = "FormLabel66"
        Me.FormLabel66.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel66.TabIndex = 65
        '
        'FormLabel67
        '
        Me.FormLabel67.Location = New System.Drawing.Point(242, 278)
        Me.FormLabel67.Name = "FormLabel67"
        Me.FormLabel67.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel67.TabIndex = 66
        '
        'FormLabel68
        '
        Me.FormLabel68.Location = New System.Drawing.Point(358, 278)
        Me.FormLabel68.Name = "FormLabel68"
        Me.FormLabel68.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel68.TabIndex = 67
        '
        'FormLabel69
        '
        Me.FormLabel69.Location = New System.Drawing.Point(10, 304)
        Me.FormLabel69.Name = "FormLabel69"
        Me.FormLabel69.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel69.TabIndex = 68
        '
        'FormLabel70
        '
        Me.FormLabel70.Location = New System.Drawing.Point(126, 304)
        Me.FormLabel70.Name = "FormLabel70"
        Me.FormLabel70.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel70.TabIndex = 69
        '
        'FormLabel71
        '
        Me.FormLabel71.Location = New System.Drawing.Point(242, 304)
        Me.FormLabel71.Name = "FormLabel71"
        Me.FormLabel71.Size = New System.Drawing.Size(110, 20)
        Me.FormLabel71.TabIndex = 70
        '
        'FormSplitButton72
        '
        Me.FormSplitButton72.AnimationSpeed = 0
        Me.FormSplitButton72.Location = New System.Drawing.Point(10, 528)
        Me.FormSplitButton72.Name = "FormSplitButton72"
        Me.FormSplitButton72.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton72.TabIndex = 71
        Me.FormSplitButton72.UseVisualStyleBackColor = True
        '
        'FormSplitButton73
        '
        Me.FormSplitButton73.AnimationSpeed = 0
        Me.FormSplitButton73.Location = New System.Drawing.Point(106, 528)
        Me.FormSplitButton73.Name = "FormSplitButton73"
        Me.FormSplitButton73.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton73.TabIndex = 72
        Me.FormSplitButton73.UseVisualStyleBackColor = True
        '
        'FormSplitButton74
        '
        Me.FormSplitButton74.AnimationSpeed = 0
        Me.FormSplitButton74.Location = New System.Drawing.Point(202, 528)
        Me.FormSplitButton74.Name = "FormSplitButton74"
        Me.FormSplitButton74.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton74.TabIndex = 73
        Me.FormSplitButton74.UseVisualStyleBackColor = True
        '
        'FormSplitButton75
        '
        Me.FormSplitButton75.AnimationSpeed = 0
        Me.FormSplitButton75.Location = New System.Drawing.Point(298, 528)
        Me.FormSplitButton75.Name = "FormSplitButton75"
        Me.FormSplitButton75.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton75.TabIndex = 74
        Me.FormSplitButton75.UseVisualStyleBackColor = True
        '
        'FormSplitButton76
        '
        Me.FormSplitButton76.AnimationSpeed = 0
        Me.FormSplitButton76.Location = New System.Drawing.Point(394, 528)
        Me.FormSplitButton76.Name = "FormSplitButton76"
        Me.FormSplitButton76.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton76.TabIndex = 75
        Me.FormSplitButton76.UseVisualStyleBackColor = True
        '
        'FormSplitButton77
        '
        Me.FormSplitButton77.AnimationSpeed = 0
        Me.FormSplitButton77.Location = New System.Drawing.Point(10, 560)
        Me.FormSplitButton77.Name = "FormSplitButton77"
        Me.FormSplitButton77.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton77.TabIndex = 76
        Me.FormSplitButton77.UseVisualStyleBackColor = True
        '
        'FormSplitButton78
        '
        Me.FormSplitButton78.AnimationSpeed = 0
        Me.FormSplitButton78.Location = New System.Drawing.Point(106, 560)
        Me.FormSplitButton78.Name = "FormSplitButton78"
        Me.FormSplitButton78.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton78.TabIndex = 77
        Me.FormSplitButton78.UseVisualStyleBackColor = True
        '
        'FormSplitButton79
        '
        Me.FormSplitButton79.AnimationSpeed = 0
        Me.FormSplitButton79.Location = New System.Drawing.Point(202, 560)
        Me.FormSplitButton79.Name = "FormSplitButton79"
        Me.FormSplitButton79.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton79.TabIndex = 78
        Me.FormSplitButton79.UseVisualStyleBackColor = True
        '
        'FormSplitButton80
        '
        Me.FormSplitButton80.AnimationSpeed = 0
        Me.FormSplitButton80.Location = New System.Drawing.Point(298, 560)
        Me.FormSplitButton80.Name = "FormSplitButton80"
        Me.FormSplitButton80.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton80.TabIndex = 79
        Me.FormSplitButton80.UseVisualStyleBackColor = True
        '
        'FormSplitButton81
        '
        Me.FormSplitButton81.AnimationSpeed = 0
        Me.FormSplitButton81.Location = New System.Drawing.Point(394, 560)
        Me.FormSplitButton81.Name = "FormSplitButton81"
        Me.FormSplitButton81.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton81.TabIndex = 80
        Me.FormSplitButton81.UseVisualStyleBackColor = True
        '
        'FormSplitButton82
        '
        Me.FormSplitButton82.AnimationSpeed = 0
        Me.FormSplitButton82.Location = New System.Drawing.Point(10, 592)
        Me.FormSplitButton82.Name = "FormSplitButton82"
        Me.FormSplitButton82.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton82.TabIndex = 81
        Me.FormSplitButton82.UseVisualStyleBackColor = True
        '
        'FormSplitButton83
        '
        Me.FormSplitButton83.AnimationSpeed = 0
        Me.FormSplitButton83.Location = New System.Drawing.Point(106, 592)
        Me.FormSplitButton83.Name = "FormSplitButton83"
        Me.FormSplitButton83.Size = New System.Drawing.Size(90, 26)
        Me.FormSplitButton83.TabIndex = 82
        Me.FormSplitButton83.UseVisualStyleBackColor = True
        '
        'LineFormatButton1
        '
        Me.LineFormatButton1.AnimationSpeed = 0
        Me.LineFormatButton1.Location = New System.Drawing.Point(202, 592)
        Me.LineFormatButton1.Name = "LineFormatButton1"
        Me.LineFormatButton1.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton1.TabIndex = 83
        Me.LineFormatButton1.UseVisualStyleBackColor = True
        '
        'LineFormatButton2
        '
        Me.LineFormatButton2.AnimationSpeed = 0
        Me.LineFormatButton2.Location = New System.Drawing.Point(298, 592)
        Me.LineFormatButton2.Name = "LineFormatButton2"
        Me.LineFormatButton2.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton2.TabIndex = 84
        Me.LineFormatButton2.UseVisualStyleBackColor = True
        '
        'LineFormatButton3
        '
        Me.LineFormatButton3.AnimationSpeed = 0
        Me.LineFormatButton3.Location = New System.Drawing.Point(394, 592)
        Me.LineFormatButton3.Name = "LineFormatButton3"
        Me.LineFormatButton3.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton3.TabIndex = 85
        Me.LineFormatButton3.UseVisualStyleBackColor = True
        '
        'LineFormatButton4
        '
        Me.LineFormatButton4.AnimationSpeed = 0
        Me.LineFormatButton4.Location = New System.Drawing.Point(10, 624)
        Me.LineFormatButton4.Name = "LineFormatButton4"
        Me.LineFormatButton4.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton4.TabIndex = 86
        Me.LineFormatButton4.UseVisualStyleBackColor = True
        '
        'FormatLabel1
        '
        Me.FormatLabel1.Location = New System.Drawing.Point(10, 656)
        Me.FormatLabel1.Name = "FormatLabel1"
        Me.FormatLabel1.Size = New System.Drawing.Size(110, 20)
        Me.FormatLabel1.TabIndex = 87
        '
        'FormatLabel2
        '
        Me.FormatLabel2.Location = New System.Drawing.Point(126, 656)
        Me.FormatLabel2.Name = "FormatLabel2"
        Me.FormatLabel2.Size = New System.Drawing.Size(110, 20)
        Me.FormatLabel2.TabIndex = 88
        '
        'FormatLabel3
        '
        Me.FormatLabel3.Location = New System.Drawing.Point(242, 656)
        Me.FormatLabel3.Name = "FormatLabel3"
        Me.FormatLabel3.Size = New System.Drawing.Size(110, 20)
        Me.FormatLabel3.TabIndex = 89
        '
        'FormatLabel4
        '
        Me.FormatLabel4.Location = New System.Drawing.Point(358, 656)
        Me.FormatLabel4.Name = "FormatLabel4"
        Me.FormatLabel4.Size = New System.Drawing.Size(110, 20)
        Me.FormatLabel4.TabIndex = 90
        '
        'FormatLabel5
        '
        Me.FormatLabel5.Location = New System.Drawing.Point(10, 682)
        Me.FormatLabel5.Name = "FormatLabel5"
        Me.FormatLabel5.Size = New System.Drawing.Size(110, 20)
        Me.FormatLabel5.TabIndex = 91
        '
        'FormatLabel6
        '
        Me.FormatLabel6.Location = New System.Drawing.Point(126, 682)
        Me.FormatLabel6.Name = "FormatLabel6"
        Me.FormatLabel6.Size = New System.Drawing.Size(110, 20)
        Me.FormatLabel6.TabIndex = 92
        '
        'FormatLabel7
        '
        Me.FormatLabel7.Location = New System.Drawing.Point(242, 682)
        Me.FormatLabel7.Name = "FormatLabel7"
        Me.FormatLabel7.Size = New System.Drawing.Size(110, 20)
        Me.FormatLabel7.TabIndex = 93
        '
        'FormatLabel8
        '
        Me.FormatLabel8.Location = New System.Drawing.Point(358, 682)
        Me.FormatLabel8.Name = "FormatLabel8"
        Me.FormatLabel8.Size = New System.Drawing.Size(110, 20)
        Me.FormatLabel8.TabIndex = 94
        '
        'FormatLabel9
        '
        Me.FormatLabel9.Location = New System.Drawing.Point(10, 708)
        Me.FormatLabel9.Name = "FormatLabel9"
        Me.FormatLabel9.Size = New System.Drawing.Size(110, 20)
        Me.FormatLabel9.TabIndex = 95
        '
        'FormatLabel10
        '
        Me.FormatLabel10.Location = New System.Drawing.Point(126, 708)
        Me.FormatLabel10.Name = "FormatLabel10"
        Me.FormatLabel10.Size = New System.Drawing.Size(110, 20)
        Me.FormatLabel10.TabIndex = 96
        '
        'FormatLabel11
        '
        Me.FormatLabel11.Location = New System.Drawing.Point(242, 708)
        Me.FormatLabel11.Name = "FormatLabel11"
        Me.FormatLabel11.Size = New System.Drawing.Size(110, 20)
        Me.FormatLabel11.TabIndex = 97
        '
        'FormatLabel12
        '
        Me.FormatLabel12.Location = New System.Drawing.Point(358, 708)
        Me.FormatLabel12.Name = "FormatLabel12"
        Me.FormatLabel12.Size = New System.Drawing.Size(110, 20)
        Me.FormatLabel12.TabIndex = 98
        '
        'FormatLabel13
        '
        Me.FormatLabel13.Location = New System.Drawing.Point(10, 734)
        Me.FormatLabel13.Name = "FormatLabel13"
        Me.FormatLabel13.Size = New System.Drawing.Size(110, 20)
        Me.FormatLabel13.TabIndex = 99
        '
        'FormatLabel14
        '
        Me.FormatLabel14.Location = New System.Drawing.Point(126, 734)
        Me.FormatLabel14.Name = "FormatLabel14"
        Me.FormatLabel14.Size = New System.Drawing.Size(110, 20)
        Me.FormatLabel14.TabIndex = 100
        '
        'FormatLabel15
        '
        Me.FormatLabel15.Location = New System.Drawing.Point(242, 734)
        Me.FormatLabel15.Name = "FormatLabel15"
        Me.FormatLabel15.Size = New System.Drawing.Size(110, 20)
        Me.FormatLabel15.TabIndex = 101
        '
        'FormatLabel16
        '
        Me.FormatLabel16.Location = New System.Drawing.Point(358, 734)
        Me.FormatLabel16.Name = "FormatLabel16"
        Me.FormatLabel16.Size = New System.Drawing.Size(110, 20)
        Me.FormatLabel16.TabIndex = 102
        '
        'FormatButton5
        '
        Me.FormatButton5.AnimationSpeed = 0
        Me.FormatButton5.Location = New System.Drawing.Point(358, 812)
        Me.FormatButton5.Name = "FormatButton5"
        Me.FormatButton5.Size = New System.Drawing.Size(90, 26)
        Me.FormatButton5.TabIndex = 103
        Me.FormatButton5.UseVisualStyleBackColor = True
        '
        'FormatButton6
        '
        Me.FormatButton6.AnimationSpeed = 0
        Me.FormatButton6.Location = New System.Drawing.Point(454, 812)
        Me.FormatButton6.Name = "FormatButton6"
        Me.FormatButton6.Size = New System.Drawing.Size(90, 26)
        Me.FormatButton6.TabIndex = 104
        Me.FormatButton6.UseVisualStyleBackColor = True
        '
        'FormatButton7
        '
        Me.FormatButton7.AnimationSpeed = 0
        Me.FormatButton7.Location = New System.Drawing.Point(10, 844)
        Me.FormatButton7.Name = "FormatButton7"
        Me.FormatButton7.Size = New System.Drawing.Size(90, 26)
        Me.FormatButton7.TabIndex = 105
        Me.FormatButton7.UseVisualStyleBackColor = True
        '
        'FormatButton8
        '
        Me.FormatButton8.AnimationSpeed = 0
        Me.FormatButton8.Location = New System.Drawing.Point(106, 844)
        Me.FormatButton8.Name = "FormatButton8"
        Me.FormatButton8.Size = New System.Drawing.Size(90, 26)
        Me.FormatButton8.TabIndex = 106
        Me.FormatButton8.UseVisualStyleBackColor = True
        '
        'FormatButton9
        '
        Me.FormatButton9.AnimationSpeed = 0
        Me.FormatButton9.Location = New System.Drawing.Point(202, 844)
        Me.FormatButton9.Name = "FormatButton9"
        Me.FormatButton9.Size = New System.Drawing.Size(90, 26)
        Me.FormatButton9.TabIndex = 107
        Me.FormatButton9.UseVisualStyleBackColor = True
        '
        'FormatButton10
        '
        Me.FormatButton10.AnimationSpeed = 0
        Me.FormatButton10.Location = New System.Drawing.Point(298, 844)
        Me.FormatButton10.Name = "FormatButton10"
        Me.FormatButton10.Size = New System.Drawing.Size(90, 26)
        Me.FormatButton10.TabIndex = 108
        Me.FormatButton10.UseVisualStyleBackColor = True
        '
        'FormatButton11
        '
        Me.FormatButton11.AnimationSpeed = 0
        Me.FormatButton11.Location = New System.Drawing.Point(394, 844)
        Me.FormatButton11.Name = "FormatButton11"
        Me.FormatButton11.Size = New System.Drawing.Size(90, 26)
        Me.FormatButton11.TabIndex = 109
        Me.FormatButton11.UseVisualStyleBackColor = True
        '
        'FormatButton12
        '
        Me.FormatButton12.AnimationSpeed = 0
        Me.FormatButton12.Location = New System.Drawing.Point(10, 876)
        Me.FormatButton12.Name = "FormatButton12"
        Me.FormatButton12.Size = New System.Drawing.Size(90, 26)
        Me.FormatButton12.TabIndex = 110
        Me.FormatButton12.UseVisualStyleBackColor = True
        '
        'FormatButton13
        '
        Me.FormatButton13.AnimationSpeed = 0
        Me.FormatButton13.Location = New System.Drawing.Point(106, 876)
        Me.FormatButton13.Name = "FormatButton13"
        Me.FormatButton13.Size = New System.Drawing.Size(90, 26)
        Me.FormatButton13.TabIndex = 111
        Me.FormatButton13.UseVisualStyleBackColor = True
        '
        'FormatButton14
        '
        Me.FormatButton14.AnimationSpeed = 0
        Me.FormatButton14.Location = New System.Drawing.Point(202, 876)
        Me.FormatButton14.Name = "FormatButton14"
        Me.FormatButton14.Size = New System.Drawing.Size(90, 26)
        Me.FormatButton14.TabIndex = 112
        Me.FormatButton14.UseVisualStyleBackColor = True
        '
        'FormatButton15
        '
        Me.FormatButton15.AnimationSpeed = 0
        Me.FormatButton15.Location = New System.Drawing.Point(298, 876)
        Me.FormatButton15.Name = "FormatButton15"
        Me.FormatButton15.Size = New System.Drawing.Size(90, 26)
        Me.FormatButton15.TabIndex = 113
        Me.FormatButton15.UseVisualStyleBackColor = True
        '
        'FormatButton16
        '
        Me.FormatButton16.AnimationSpeed = 0
        Me.FormatButton16.Location = New System.Drawing.Point(394, 876)
        Me.FormatButton16.Name = "FormatButton16"
        Me.FormatButton16.Size = New System.Drawing.Size(90, 26)
        Me.FormatButton16.TabIndex = 114
        Me.FormatButton16.UseVisualStyleBackColor = True
        '
        'FormatButton17
        '
        Me.FormatButton17.AnimationSpeed = 0
        Me.FormatButton17.Location = New System.Drawing.Point(10, 908)
        Me.FormatButton17.Name = "FormatButton17"
        Me.FormatButton17.Size = New System.Drawing.Size(90, 26)
        Me.FormatButton17.TabIndex = 115
        Me.FormatButton17.UseVisualStyleBackColor = True
        '
        'FormatButton18
        '
        Me.FormatButton18.AnimationSpeed = 0
        Me.FormatButton18.Location = New System.Drawing.Point(106, 908)
        Me.FormatButton18.Name = "FormatButton18"
        Me.FormatButton18.Size = New System.Drawing.Size(90, 26)
        Me.FormatButton18.TabIndex = 116
        Me.FormatButton18.UseVisualStyleBackColor = True
        '
        'FormatButton19
        '
        Me.FormatButton19.AnimationSpeed = 0
        Me.FormatButton19.Location = New System.Drawing.Point(202, 908)
        Me.FormatButton19.Name = "FormatButton19"
        Me.FormatButton19.Size = New System.Drawing.Size(90, 26)
        Me.FormatButton19.TabIndex = 117
        Me.FormatButton19.UseVisualStyleBackColor = True
        '
        'FormatButton20
        '
        Me.FormatButton20.AnimationSpeed = 0
        Me.FormatButton20.Location = New System.Drawing.Point(298, 908)
        Me.FormatButton20.Name = "FormatButton20"
        Me.FormatButton20.Size = New System.Drawing.Size(90, 26)
        Me.FormatButton20.TabIndex = 118
        Me.FormatButton20.UseVisualStyleBackColor = True
        '
        'FormatLabel17
        '
        Me.FormatLabel17.Location = New System.Drawing.Point(10, 760)
        Me.FormatLabel17.Name = "FormatLabel17"
        Me.FormatLabel17.Size = New System.Drawing.Size(110, 20)
        Me.FormatLabel17.TabIndex = 119
        '
        'FormatLabel18
        '
        Me.FormatLabel18.Location = New System.Drawing.Point(126, 760)
        Me.FormatLabel18.Name = "FormatLabel18"
        Me.FormatLabel18.Size = New System.Drawing.Size(110, 20)
        Me.FormatLabel18.TabIndex = 120
        '
        'FormatLabel19
        '
        Me.FormatLabel19.Location = New System.Drawing.Point(242, 760)
        Me.FormatLabel19.Name = "FormatLabel19"
        Me.FormatLabel19.Size = New System.Drawing.Size(110, 20)
        Me.FormatLabel19.TabIndex = 121
        '
        'FormatLabel20
        '
        Me.FormatLabel20.Location = New System.Drawing.Point(358, 760)
        Me.FormatLabel20.Name = "FormatLabel20"
        Me.FormatLabel20.Size = New System.Drawing.Size(110, 20)
        Me.FormatLabel20.TabIndex = 122
        '
        'FormatLabel21
        '
        Me.FormatLabel21.Location = New System.Drawing.Point(10, 786)
        Me.FormatLabel21.Name = "FormatLabel21"
        Me.FormatLabel21.Size = New System.Drawing.Size(110, 20)
        Me.FormatLabel21.TabIndex = 123
        '
        'FormatLabel22
        '
        Me.FormatLabel22.Location = New System.Drawing.Point(126, 786)
        Me.FormatLabel22.Name = "FormatLabel22"
        Me.FormatLabel22.Size = New System.Drawing.Size(110, 20)
        Me.FormatLabel22.TabIndex = 124
        '
        'FormatLabel23
        '
        Me.FormatLabel23.Location = New System.Drawing.Point(242, 786)
        Me.FormatLabel23.Name = "FormatLabel23"
        Me.FormatLabel23.Size = New System.Drawing.Size(110, 20)
        Me.FormatLabel23.TabIndex = 125
        '
        'FormatLabel24
        '
        Me.FormatLabel24.Location = New System.Drawing.Point(358, 786)
        Me.FormatLabel24.Name = "FormatLabel24"
        Me.FormatLabel24.Size = New System.Drawing.Size(110, 20)
        Me.FormatLabel24.TabIndex = 126
        '
        'SectionUnderline1
        '
        Me.SectionUnderline1.Location = New System.Drawing.Point(10, 10)
        Me.SectionUnderline1.Name = "SectionUnderline1"
        Me.SectionUnderline1.Size = New System.Drawing.Size(540, 24)
        Me.SectionUnderline1.TabIndex = 127
        '
        'MainTabControl
        '
        Me.MainTabControl.Controls.Add(Me.TabPage1)
        Me.MainTabControl.Controls.Add(Me.TabPage2)
        Me.MainTabControl.Controls.Add(Me.TabPage3)
        Me.MainTabControl.Controls.Add(Me.TabPage4)
        Me.MainTabControl.Controls.Add(Me.TabPage5)
        Me.MainTabControl.SelectedIndex = 0
        Me.MainTabControl.Location = New System.Drawing.Point(10, 940)
        Me.MainTabControl.Name = "MainTabControl"
        Me.MainTabControl.Size = New System.Drawing.Size(208, 130)
        Me.MainTabControl.TabIndex = 128
        '
        'TabPage1
        '
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'SectionUnderline2
        '
        Me.SectionUnderline2.Location = New System.Drawing.Point(10, 40)
        Me.SectionUnderline2.Name = "SectionUnderline2"
        Me.SectionUnderline2.Size = New System.Drawing.Size(540, 24)
        Me.SectionUnderline2.TabIndex = 129
        '
        'ViewDropDown
        '
        Me.ViewDropDown.AnimationSpeed = 0
        Me.ViewDropDown.Location = New System.Drawing.Point(10, 1076)
        Me.ViewDropDown.Name = "ViewDropDown"
        Me.ViewDropDown.Size = New System.Drawing.Size(90, 26)
        Me.ViewDropDown.TabIndex = 130
        Me.ViewDropDown.UseVisualStyleBackColor = True
        '
        'SpinBox1
        '
        Me.SpinBox1.Location = New System.Drawing.Point(106, 1076)
        Me.SpinBox1.Name = "SpinBox1"
        Me.SpinBox1.Size = New System.Drawing.Size(70, 22)
        Me.SpinBox1.TabIndex = 131
        '
        'NoteLabel1
        '
        Me.NoteLabel1.Location = New System.Drawing.Point(10, 1108)
        Me.NoteLabel1.Name = "NoteLabel1"
        Me.NoteLabel1.Size = New System.Drawing.Size(110, 20)
        Me.NoteLabel1.TabIndex = 132
        '
        'SpinBox2
        '
        Me.SpinBox2.Location = New System.Drawing.Point(182, 1076)
        Me.SpinBox2.Name = "SpinBox2"
        Me.SpinBox2.Size = New System.Drawing.Size(70, 22)
        Me.SpinBox2.TabIndex = 133
        '
        'NoteLabel2
        '
        Me.NoteLabel2.Location = New System.Drawing.Point(126, 1108)
        Me.NoteLabel2.Name = "NoteLabel2"
        Me.NoteLabel2.Size = New System.Drawing.Size(110, 20)
        Me.NoteLabel2.TabIndex = 134
        '
        'FormatLabel25
        '
        Me.FormatLabel25.Location = New System.Drawing.Point(10, 812)
        Me.FormatLabel25.Name = "FormatLabel25"
        Me.FormatLabel25.Size = New System.Drawing.Size(110, 20)
        Me.FormatLabel25.TabIndex = 135
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 1134)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.TabIndex = 136
        '
        'FormatLabel27
        '
        Me.FormatLabel27.Location = New System.Drawing.Point(126, 812)
        Me.FormatLabel27.Name = "FormatLabel27"
        Me.FormatLabel27.Size = New System.Drawing.Size(110, 20)
        Me.FormatLabel27.TabIndex = 137
        '
        'FormatLabel28
        '
        Me.FormatLabel28.Location = New System.Drawing.Point(242, 812)
        Me.FormatLabel28.Name = "FormatLabel28"
        Me.FormatLabel28.Size = New System.Drawing.Size(110, 20)
        Me.FormatLabel28.TabIndex = 138
        '
        'RichTextBox_Notes
        '
        Me.RichTextBox_Notes.Location = New System.Drawing.Point(10, 1394)
        Me.RichTextBox_Notes.Name = "RichTextBox_Notes"
        Me.RichTextBox_Notes.Size = New System.Drawing.Size(300, 80)
        Me.RichTextBox_Notes.TabIndex = 139
        '
        'PrimaryButton
        '
        Me.PrimaryButton.Location = New System.Drawing.Point(316, 1394)
        Me.PrimaryButton.Name = "PrimaryButton"
        Me.PrimaryButton.Size = New System.Drawing.Size(90, 26)
        Me.PrimaryButton.TabIndex = 140
        Me.PrimaryButton.UseVisualStyleBackColor = True
        '
        'SecondaryButton
        '
        Me.SecondaryButton.Location = New System.Drawing.Point(412, 1394)
        Me.SecondaryButton.Name = "SecondaryButton"
        Me.SecondaryButton.Size = New System.Drawing.Size(90, 26)
        Me.SecondaryButton.TabIndex = 141
        Me.SecondaryButton.UseVisualStyleBackColor = True
        '
        'SplitButton06
        '
        Me.SplitButton06.AnimationSpeed = 0
        Me.SplitButton06.Location = New System.Drawing.Point(10, 1480)
        Me.SplitButton06.Name = "SplitButton06"
        Me.SplitButton06.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton06.TabIndex = 142
        Me.SplitButton06.UseVisualStyleBackColor = True
        '
        'Label07
        '
        Me.Label07.Location = New System.Drawing.Point(126, 1134)
        Me.Label07.Name = "Label07"
        Me.Label07.Size = New System.Drawing.Size(110, 20)
        Me.Label07.TabIndex = 143
        '
        'SplitButton08
        '
        Me.SplitButton08.AnimationSpeed = 0
        Me.SplitButton08.Location = New System.Drawing.Point(106, 1480)
        Me.SplitButton08.Name = "SplitButton08"
        Me.SplitButton08.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton08.TabIndex = 144
        Me.SplitButton08.UseVisualStyleBackColor = True
        '
        'SplitButton09
        '
        Me.SplitButton09.AnimationSpeed = 0
        Me.SplitButton09.Location = New System.Drawing.Point(202, 1480)
        Me.SplitButton09.Name = "SplitButton09"
        Me.SplitButton09.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton09.TabIndex = 145
        Me.SplitButton09.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(242, 1134)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(110, 20)
        Me.Label10.TabIndex = 146
        '
        'SplitButton11
        '
        Me.SplitButton11.AnimationSpeed = 0
        Me.SplitButton11.Location = New System.Drawing.Point(298, 1480)
        Me.SplitButton11.Name = "SplitButton11"
        Me.SplitButton11.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton11.TabIndex = 147
        Me.SplitButton11.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(358, 1134)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(110, 20)
        Me.Label12.TabIndex = 148
        '
        'SplitButton13
        '
        Me.SplitButton13.AnimationSpeed = 0
        Me.SplitButton13.Location = New System.Drawing.Point(394, 1480)
        Me.SplitButton13.Name = "SplitButton13"
        Me.SplitButton13.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton13.TabIndex = 149
        Me.SplitButton13.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(10, 1160)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(110, 20)
        Me.Label14.TabIndex = 150
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(126, 1160)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(110, 20)
        Me.Label15.TabIndex = 151
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(242, 1160)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(110, 20)
        Me.Label16.TabIndex = 152
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(358, 1160)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(110, 20)
        Me.Label17.TabIndex = 153
        '
        'SplitButton18
        '
        Me.SplitButton18.AnimationSpeed = 0
        Me.SplitButton18.Location = New System.Drawing.Point(10, 1512)
        Me.SplitButton18.Name = "SplitButton18"
        Me.SplitButton18.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton18.TabIndex = 154
        Me.SplitButton18.UseVisualStyleBackColor = True
        '
        'SplitButton19
        '
        Me.SplitButton19.AnimationSpeed = 0
        Me.SplitButton19.Location = New System.Drawing.Point(106, 1512)
        Me.SplitButton19.Name = "SplitButton19"
        Me.SplitButton19.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton19.TabIndex = 155
        Me.SplitButton19.UseVisualStyleBackColor = True
        '
        'SplitButton20
        '
        Me.SplitButton20.AnimationSpeed = 0
        Me.SplitButton20.Location = New System.Drawing.Point(202, 1512)
        Me.SplitButton20.Name = "SplitButton20"
        Me.SplitButton20.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton20.TabIndex = 156
        Me.SplitButton20.UseVisualStyleBackColor = True
        '
        'SplitButton21
        '
        Me.SplitButton21.AnimationSpeed = 0
        Me.SplitButton21.Location = New System.Drawing.Point(298, 1512)
        Me.SplitButton21.Name = "SplitButton21"
        Me.SplitButton21.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton21.TabIndex = 157
        Me.SplitButton21.UseVisualStyleBackColor = True
        '
        'SplitButton22
        '
        Me.SplitButton22.AnimationSpeed = 0
        Me.SplitButton22.Location = New System.Drawing.Point(394, 1512)
        Me.SplitButton22.Name = "SplitButton22"
        Me.SplitButton22.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton22.TabIndex = 158
        Me.SplitButton22.UseVisualStyleBackColor = True
        '
        'SplitButton23
        '
        Me.SplitButton23.AnimationSpeed = 0
        Me.SplitButton23.Location = New System.Drawing.Point(10, 1544)
        Me.SplitButton23.Name = "SplitButton23"
        Me.SplitButton23.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton23.TabIndex = 159
        Me.SplitButton23.UseVisualStyleBackColor = True
        '
        'SplitButton24
        '
        Me.SplitButton24.AnimationSpeed = 0
        Me.SplitButton24.Location = New System.Drawing.Point(106, 1544)
        Me.SplitButton24.Name = "SplitButton24"
        Me.SplitButton24.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton24.TabIndex = 160
        Me.SplitButton24.UseVisualStyleBackColor = True
        '
        'SplitButton25
        '
        Me.SplitButton25.AnimationSpeed = 0
        Me.SplitButton25.Location = New System.Drawing.Point(202, 1544)
        Me.SplitButton25.Name = "SplitButton25"
        Me.SplitButton25.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton25.TabIndex = 161
        Me.SplitButton25.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(10, 1186)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(110, 20)
        Me.Label26.TabIndex = 162
        '
        'SplitButton27
        '
        Me.SplitButton27.AnimationSpeed = 0
        Me.SplitButton27.Location = New System.Drawing.Point(298, 1544)
        Me.SplitButton27.Name = "SplitButton27"
        Me.SplitButton27.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton27.TabIndex = 163
        Me.SplitButton27.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(126, 1186)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(110, 20)
        Me.Label28.TabIndex = 164
        '
        'SplitButton29
        '
        Me.SplitButton29.AnimationSpeed = 0
        Me.SplitButton29.Location = New System.Drawing.Point(394, 1544)
        Me.SplitButton29.Name = "SplitButton29"
        Me.SplitButton29.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton29.TabIndex = 165
        Me.SplitButton29.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(242, 1186)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(110, 20)
        Me.Label30.TabIndex = 166
        '
        'SplitButton31
        '
        Me.SplitButton31.AnimationSpeed = 0
        Me.SplitButton31.Location = New System.Drawing.Point(10, 1576)
        Me.SplitButton31.Name = "SplitButton31"
        Me.SplitButton31.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton31.TabIndex = 167
        Me.SplitButton31.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(358, 1186)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(110, 20)
        Me.Label32.TabIndex = 168
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(10, 1212)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(110, 20)
        Me.Label33.TabIndex = 169
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(126, 1212)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(110, 20)
        Me.Label34.TabIndex = 170
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(242, 1212)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(110, 20)
        Me.Label35.TabIndex = 171
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(358, 1212)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(110, 20)
        Me.Label36.TabIndex = 172
        '
        'SplitButton37
        '
        Me.SplitButton37.AnimationSpeed = 0
        Me.SplitButton37.Location = New System.Drawing.Point(106, 1576)
        Me.SplitButton37.Name = "SplitButton37"
        Me.SplitButton37.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton37.TabIndex = 173
        Me.SplitButton37.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(10, 1238)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(110, 20)
        Me.Label38.TabIndex = 174
        '
        'SplitButton39
        '
        Me.SplitButton39.AnimationSpeed = 0
        Me.SplitButton39.Location = New System.Drawing.Point(202, 1576)
        Me.SplitButton39.Name = "SplitButton39"
        Me.SplitButton39.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton39.TabIndex = 175
        Me.SplitButton39.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(126, 1238)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(110, 20)
        Me.Label40.TabIndex = 176
        '
        'SplitButton41
        '
        Me.SplitButton41.AnimationSpeed = 0
        Me.SplitButton41.Location = New System.Drawing.Point(298, 1576)
        Me.SplitButton41.Name = "SplitButton41"
        Me.SplitButton41.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton41.TabIndex = 177
        Me.SplitButton41.UseVisualStyleBackColor = True
        '
        'SplitButton42
        '
        Me.SplitButton42.AnimationSpeed = 0
        Me.SplitButton42.Location = New System.Drawing.Point(394, 1576)
        Me.SplitButton42.Name = "SplitButton42"
        Me.SplitButton42.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton42.TabIndex = 178
        Me.SplitButton42.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(242, 1238)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(110, 20)
        Me.Label43.TabIndex = 179
        '
        'SplitButton44
        '
        Me.SplitButton44.AnimationSpeed = 0
        Me.SplitButton44.Location = New System.Drawing.Point(10, 1608)
        Me.SplitButton44.Name = "SplitButton44"
        Me.SplitButton44.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton44.TabIndex = 180
        Me.SplitButton44.UseVisualStyleBackColor = True
        '
        'SplitButton45
        '
        Me.SplitButton45.AnimationSpeed = 0
        Me.SplitButton45.Location = New System.Drawing.Point(106, 1608)
        Me.SplitButton45.Name = "SplitButton45"
        Me.SplitButton45.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton45.TabIndex = 181
        Me.SplitButton45.UseVisualStyleBackColor = True
        '
        'SplitButton46
        '
        Me.SplitButton46.AnimationSpeed = 0
        Me.SplitButton46.Location = New System.Drawing.Point(202, 1608)
        Me.SplitButton46.Name = "SplitButton46"
        Me.SplitButton46.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton46.TabIndex = 182
        Me.SplitButton46.UseVisualStyleBackColor = True
        '
        'SplitButton47
        '
        Me.SplitButton47.AnimationSpeed = 0
        Me.SplitButton47.Location = New System.Drawing.Point(298, 1608)
        Me.SplitButton47.Name = "SplitButton47"
        Me.SplitButton47.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton47.TabIndex = 183
        Me.SplitButton47.UseVisualStyleBackColor = True
        '
        'SplitButton48
        '
        Me.SplitButton48.AnimationSpeed = 0
        Me.SplitButton48.Location = New System.Drawing.Point(394, 1608)
        Me.SplitButton48.Name = "SplitButton48"
        Me.SplitButton48.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton48.TabIndex = 184
        Me.SplitButton48.UseVisualStyleBackColor = True
        '
        'SplitButton49
        '
        Me.SplitButton49.AnimationSpeed = 0
        Me.SplitButton49.Location = New System.Drawing.Point(10, 1640)
        Me.SplitButton49.Name = "SplitButton49"
        Me.SplitButton49.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton49.TabIndex = 185
        Me.SplitButton49.UseVisualStyleBackColor = True
        '
        'SplitButton50
        '
        Me.SplitButton50.AnimationSpeed = 0
        Me.SplitButton50.Location = New System.Drawing.Point(106, 1640)
        Me.SplitButton50.Name = "SplitButton50"
        Me.SplitButton50.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton50.TabIndex = 186
        Me.SplitButton50.UseVisualStyleBackColor = True
        '
        'SplitButton51
        '
        Me.SplitButton51.AnimationSpeed = 0
        Me.SplitButton51.Location = New System.Drawing.Point(202, 1640)
        Me.SplitButton51.Name = "SplitButton51"
        Me.SplitButton51.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton51.TabIndex = 187
        Me.SplitButton51.UseVisualStyleBackColor = True
        '
        'SplitButton52
        '
        Me.SplitButton52.AnimationSpeed = 0
        Me.SplitButton52.Location = New System.Drawing.Point(298, 1640)
        Me.SplitButton52.Name = "SplitButton52"
        Me.SplitButton52.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton52.TabIndex = 188
        Me.SplitButton52.UseVisualStyleBackColor = True
        '
        'SplitButton53
        '
        Me.SplitButton53.AnimationSpeed = 0
        Me.SplitButton53.Location = New System.Drawing.Point(394, 1640)
        Me.SplitButton53.Name = "SplitButton53"
        Me.SplitButton53.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton53.TabIndex = 189
        Me.SplitButton53.UseVisualStyleBackColor = True
        '
        'SplitButton54
        '
        Me.SplitButton54.AnimationSpeed = 0
        Me.SplitButton54.Location = New System.Drawing.Point(10, 1672)
        Me.SplitButton54.Name = "SplitButton54"
        Me.SplitButton54.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton54.TabIndex = 190
        Me.SplitButton54.UseVisualStyleBackColor = True
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(358, 1238)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(110, 20)
        Me.Label55.TabIndex = 191
        '
        'SplitButton56
        '
        Me.SplitButton56.AnimationSpeed = 0
        Me.SplitButton56.Location = New System.Drawing.Point(106, 1672)
        Me.SplitButton56.Name = "SplitButton56"
        Me.SplitButton56.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton56.TabIndex = 192
        Me.SplitButton56.UseVisualStyleBackColor = True
        '
        'SplitButton57
        '
        Me.SplitButton57.AnimationSpeed = 0
        Me.SplitButton57.Location = New System.Drawing.Point(202, 1672)
        Me.SplitButton57.Name = "SplitButton57"
        Me.SplitButton57.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton57.TabIndex = 193
        Me.SplitButton57.UseVisualStyleBackColor = True
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(10, 1264)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(110, 20)
        Me.Label58.TabIndex = 194
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(126, 1264)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(110, 20)
        Me.Label59.TabIndex = 195
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(242, 1264)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(110, 20)
        Me.Label60.TabIndex = 196
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(358, 1264)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(110, 20)
        Me.Label61.TabIndex = 197
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(10, 1290)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(110, 20)
        Me.Label62.TabIndex = 198
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(126, 1290)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(110, 20)
        Me.Label63.TabIndex = 199
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(242, 1290)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(110, 20)
        Me.Label64.TabIndex = 200
        '
        'Label65
        '
        Me.Label65.Location = New System.Drawing.Point(358, 1290)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(110, 20)
        Me.Label65.TabIndex = 201
        '
        'SplitButton66
        '
        Me.SplitButton66.AnimationSpeed = 0
        Me.SplitButton66.Location = New System.Drawing.Point(298, 1672)
        Me.SplitButton66.Name = "SplitButton66"
        Me.SplitButton66.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton66.TabIndex = 202
        Me.SplitButton66.UseVisualStyleBackColor = True
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(10, 1316)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(110, 20)
        Me.Label67.TabIndex = 203
        '
        'SplitButton68
        '
        Me.SplitButton68.AnimationSpeed = 0
        Me.SplitButton68.Location = New System.Drawing.Point(394, 1672)
        Me.SplitButton68.Name = "SplitButton68"
        Me.SplitButton68.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton68.TabIndex = 204
        Me.SplitButton68.UseVisualStyleBackColor = True
        '
        'SplitButton69
        '
        Me.SplitButton69.AnimationSpeed = 0
        Me.SplitButton69.Location = New System.Drawing.Point(10, 1704)
        Me.SplitButton69.Name = "SplitButton69"
        Me.SplitButton69.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton69.TabIndex = 205
        Me.SplitButton69.UseVisualStyleBackColor = True
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(126, 1316)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(110, 20)
        Me.Label70.TabIndex = 206
        '
        'Label71
        '
        Me.Label71.Location = New System.Drawing.Point(242, 1316)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(110, 20)
        Me.Label71.TabIndex = 207
        '
        'SplitButton72
        '
        Me.SplitButton72.AnimationSpeed = 0
        Me.SplitButton72.Location = New System.Drawing.Point(106, 1704)
        Me.SplitButton72.Name = "SplitButton72"
        Me.SplitButton72.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton72.TabIndex = 208
        Me.SplitButton72.UseVisualStyleBackColor = True
        '
        'Label73
        '
        Me.Label73.Location = New System.Drawing.Point(358, 1316)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(110, 20)
        Me.Label73.TabIndex = 209
        '
        'Label74
        '
        Me.Label74.Location = New System.Drawing.Point(10, 1342)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(110, 20)
        Me.Label74.TabIndex = 210
        '
        'Label75
        '
        Me.Label75.Location = New System.Drawing.Point(126, 1342)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(110, 20)
        Me.Label75.TabIndex = 211
        '
        'Label76
        '
        Me.Label76.Location = New System.Drawing.Point(242, 1342)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(110, 20)
        Me.Label76.TabIndex = 212
        '
        'Label77
        '
        Me.Label77.Location = New System.Drawing.Point(358, 1342)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(110, 20)
        Me.Label77.TabIndex = 213
        '
        'Label78
        '
        Me.Label78.Location = New System.Drawing.Point(10, 1368)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(110, 20)
        Me.Label78.TabIndex = 214
        '
        'Label79
        '
        Me.Label79.Location = New System.Drawing.Point(126, 1368)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(110, 20)
        Me.Label79.TabIndex = 215
        '
        'Label80
        '
        Me.Label80.Location = New System.Drawing.Point(242, 1368)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(110, 20)
        Me.Label80.TabIndex = 216
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Location = New System.Drawing.Point(10, 10)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(120, 432)
        Me.Panel2.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Controls.Add(Me.Panel7)
        Me.Panel1.Controls.Add(Me.Panel8)
        Me.Panel1.Controls.Add(Me.Panel9)
        Me.Panel1.Controls.Add(Me.Panel10)
        Me.Panel1.Controls.Add(Me.BorderPanel)
        Me.Panel1.Controls.Add(Me.ContentPanel)
        Me.Panel1.Location = New System.Drawing.Point(10, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(100, 406)
        Me.Panel1.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Location = New System.Drawing.Point(10, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(60, 30)
        Me.Panel3.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.Location = New System.Drawing.Point(10, 46)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(60, 30)
        Me.Panel4.TabIndex = 1
        '
        'Panel5
        '
        Me.Panel5.Location = New System.Drawing.Point(10, 82)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(60, 30)
        Me.Panel5.TabIndex = 2
        '
        'Panel6
        '
        Me.Panel6.Location = New System.Drawing.Point(10, 118)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(60, 30)
        Me.Panel6.TabIndex = 3
        '
        'Panel7
        '
        Me.Panel7.Location = New System.Drawing.Point(10, 154)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(60, 30)
        Me.Panel7.TabIndex = 4
        '
        'Panel8
        '
        Me.Panel8.Location = New System.Drawing.Point(10, 190)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(60, 30)
        Me.Panel8.TabIndex = 5
        '
        'Panel9
        '
        Me.Panel9.Location = New System.Drawing.Point(10, 226)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(60, 30)
        Me.Panel9.TabIndex = 6
        '
        'Panel10
        '
        Me.Panel10.Location = New System.Drawing.Point(10, 262)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(60, 30)
        Me.Panel10.TabIndex = 7
        '
        'BorderPanel
        '
        Me.BorderPanel.Controls.Add(Me.BlueBorderPanel)
        Me.BorderPanel.Location = New System.Drawing.Point(10, 298)
        Me.BorderPanel.Name = "BorderPanel"
        Me.BorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BorderPanel.Size = New System.Drawing.Size(80, 56)
        Me.BorderPanel.TabIndex = 8
        '
        'BlueBorderPanel
        '
        Me.BlueBorderPanel.Location = New System.Drawing.Point(10, 10)
        Me.BlueBorderPanel.Name = "BlueBorderPanel"
        Me.BlueBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorderPanel.Size = New System.Drawing.Size(60, 30)
        Me.BlueBorderPanel.TabIndex = 0
        '
        'ContentPanel
        '
        Me.ContentPanel.Location = New System.Drawing.Point(10, 360)
        Me.ContentPanel.Name = "ContentPanel"
        Me.ContentPanel.Size = New System.Drawing.Size(60, 30)
        Me.ContentPanel.TabIndex = 9
        '
        'LineFormatFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(759, 900)
        Me.Controls.Add(Me.FormBackPanel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LineFormatFrm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ContentPanel.ResumeLayout(False)
        Me.BlueBorderPanel.ResumeLayout(False)
        Me.FormBackPanel.ResumeLayout(False)
        Me.FooterPanel.ResumeLayout(False)
        Me.BorderPanel.ResumeLayout(False)
        Me.MainSplitContainer.Panel1.ResumeLayout(False)
        Me.MainSplitContainer.Panel2.ResumeLayout(False)
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplitContainer.ResumeLayout(False)
        CType(Me.SpinBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.MainTabControl.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents BlueBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents ContentPanel As System.Windows.Forms.Panel
    Friend WithEvents PrimaryButton As System.Windows.Forms.Button
    Friend WithEvents SecondaryButton As System.Windows.Forms.Button
    Friend WithEvents SplitButton06 As GALVITRO2.SplitButton
    Friend WithEvents Label07 As System.Windows.Forms.Label
    Friend WithEvents SplitButton08 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton09 As GALVITRO2.SplitButton
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents SplitButton11 As GALVITRO2.SplitButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents SplitButton13 As GALVITRO2.SplitButton
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents SplitButton18 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton19 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton20 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton21 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton22 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton23 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton24 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton25 As GALVITRO2.SplitButton
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents SplitButton27 As GALVITRO2.SplitButton
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents SplitButton29 As GALVITRO2.SplitButton
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents SplitButton31 As GALVITRO2.SplitButton
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents SplitButton37 As GALVITRO2.SplitButton
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents SplitButton39 As GALVITRO2.SplitButton
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents SplitButton41 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton42 As GALVITRO2.SplitButton
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents SplitButton44 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton45 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton46 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton47 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton48 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton49 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton50 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton51 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton52 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton53 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton54 As GALVITRO2.SplitButton
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents SplitButton56 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton57 As GALVITRO2.SplitButton
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents SplitButton66 As GALVITRO2.SplitButton
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents SplitButton68 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton69 As GALVITRO2.SplitButton
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents SplitButton72 As GALVITRO2.SplitButton
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label

End Class
