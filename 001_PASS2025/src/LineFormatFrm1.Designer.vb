Partial Class LineFormatFrm1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LineFormatLabel01 = New System.Windows.Forms.Label()
        Me.LineFormatLabel02 = New System.Windows.Forms.Label()
        Me.LineFormatLabel03 = New System.Windows.Forms.Label()
        Me.LineFormatLabel04 = New System.Windows.Forms.Label()
        Me.LineFormatLabel05 = New System.Windows.Forms.Label()
        Me.LineFormatLabel06 = New System.Windows.Forms.Label()
        Me.LineFormatButton01 = New GALVITRO2.SplitButton()
        Me.LineFormatButton02 = New GALVITRO2.SplitButton()
        Me.LineFormatButton03 = New GALVITRO2.SplitButton()
        Me.LineFormatButton04 = New GALVITRO2.SplitButton()
        Me.LineFormatButton05 = New GALVITRO2.SplitButton()
        Me.LineFormatButton06 = New GALVITRO2.SplitButton()
        Me.LineFormatButton07 = New GALVITRO2.SplitButton()
        Me.LineFormatButton08 = New GALVITRO2.SplitButton()
        Me.LineFormatButton09 = New GALVITRO2.SplitButton()
        Me.LineFormatButton10 = New GALVITRO2.SplitButton()
        Me.LineFormatButton11 = New GALVITRO2.SplitButton()
        Me.LineFormatButton12 = New GALVITRO2.SplitButton()
        Me.LineFormatButton13 = New GALVITRO2.SplitButton()
        Me.LineFormatButton14 = New GALVITRO2.SplitButton()
        Me.LineFormatButton15 = New GALVITRO2.SplitButton()
        Me.LineFormatButton16 = New GALVITRO2.SplitButton()
        Me.LineFormatLabel07 = New System.Windows.Forms.Label()
        Me.LineFormatLabel08 = New System.Windows.Forms.Label()
        Me.LineFormatLabel09 = New System.Windows.Forms.Label()
        Me.LineFormatLabel10 = New System.Windows.Forms.Label()
        Me.LineFormatLabel11 = New System.Windows.Forms.Label()
        Me.LineFormatLabel12 = New System.Windows.Forms.Label()
        Me.LineFormatLabel13 = New System.Windows.Forms.Label()
        Me.LineFormatLabel14 = New System.Windows.Forms.Label()
        Me.LineFormatButton17 = New GALVITRO2.SplitButton()
        Me.LineFormatLabel15 = New System.Windows.Forms.Label()
        Me.LineFormatButton18 = New GALVITRO2.SplitButton()
        Me.LineFormatLabel16 = New System.Windows.Forms.Label()
        Me.LineFormatButton19 = New GALVITRO2.SplitButton()
        Me.LineFormatLabel17 = New System.Windows.Forms.Label()
        Me.LineFormatButton20 = New GALVITRO2.SplitButton()
        Me.LineFormatLabel18 = New System.Windows.Forms.Label()
        Me.LineFormatLabel19 = New System.Windows.Forms.Label()
        Me.LineFormatLabel20 = New System.Windows.Forms.Label()
        Me.LineFormatLabel21 = New System.Windows.Forms.Label()
        Me.LineFormatLabel22 = New System.Windows.Forms.Label()
        Me.LineFormatButton21 = New GALVITRO2.SplitButton()
        Me.LineFormatButton22 = New GALVITRO2.SplitButton()
        Me.LineFormatButton23 = New GALVITRO2.SplitButton()
        Me.LineFormatButton24 = New GALVITRO2.SplitButton()
        Me.LineFormatButton25 = New GALVITRO2.SplitButton()
        Me.LineFormatButton26 = New GALVITRO2.SplitButton()
        Me.LineFormatButton27 = New GALVITRO2.SplitButton()
        Me.LineFormatButton28 = New GALVITRO2.SplitButton()
        Me.LineFormatButton29 = New GALVITRO2.SplitButton()
        Me.LineFormatButton30 = New GALVITRO2.SplitButton()
        Me.LineFormatButton31 = New GALVITRO2.SplitButton()
        Me.LineFormatButton32 = New GALVITRO2.SplitButton()
        Me.LineFormatLabel23 = New System.Windows.Forms.Label()
        Me.LineFormatLabel24 = New System.Windows.Forms.Label()
        Me.LineFormatLabel25 = New System.Windows.Forms.Label()
        Me.LineFormatLabel26 = New System.Windows.Forms.Label()
        Me.LineFormatLabel27 = New System.Windows.Forms.Label()
        Me.LineFormatLabel28 = New System.Windows.Forms.Label()
        Me.LineFormatLabel29 = New System.Windows.Forms.Label()
        Me.LineFormatLabel30 = New System.Windows.Forms.Label()
        Me.LineFormatLabel31 = New System.Windows.Forms.Label()
        Me.LineFormatLabel32 = New System.Windows.Forms.Label()
        Me.LineFormatLabel33 = New System.Windows.Forms.Label()
        Me.LineFormatLabel34 = New System.Windows.Forms.Label()
        Me.LineFormatLabel35 = New System.Windows.Forms.Label()
        Me.LineFormatLabel36 = New System.Windows.Forms.Label()
        Me.LineFormatLabel37 = New System.Windows.Forms.Label()
        Me.LineFormatLabel38 = New System.Windows.Forms.Label()
        Me.LineFormatButton33 = New GALVITRO2.SplitButton()
        Me.LineFormatButton34 = New GALVITRO2.SplitButton()
        Me.LineFormatButton35 = New GALVITRO2.SplitButton()
        Me.LineFormatButton36 = New GALVITRO2.SplitButton()
        Me.LineFormatButton37 = New GALVITRO2.SplitButton()
        Me.LineFormatButton38 = New GALVITRO2.SplitButton()
        Me.LineFormatButton39 = New GALVITRO2.SplitButton()
        Me.LineFormatButton40 = New GALVITRO2.SplitButton()
        Me.LineFormatButton41 = New GALVITRO2.SplitButton()
        Me.LineFormatButton42 = New GALVITRO2.SplitButton()
        Me.LineFormatButton43 = New GALVITRO2.SplitButton()
        Me.LineFormatButton44 = New GALVITRO2.SplitButton()
        Me.SplitButton1 = New GALVITRO2.SplitButton()
        Me.SplitButton2 = New GALVITRO2.SplitButton()
        Me.SplitButton3 = New GALVITRO2.SplitButton()
        Me.SplitButton4 = New GALVITRO2.SplitButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.Label152 = New System.Windows.Forms.Label()
        Me.Label162 = New System.Windows.Forms.Label()
        Me.SplitButton5 = New GALVITRO2.SplitButton()
        Me.SplitButton6 = New GALVITRO2.SplitButton()
        Me.SplitButton7 = New GALVITRO2.SplitButton()
        Me.SplitButton8 = New GALVITRO2.SplitButton()
        Me.SplitButton9 = New GALVITRO2.SplitButton()
        Me.SplitButton102 = New GALVITRO2.SplitButton()
        Me.SplitButton11 = New GALVITRO2.SplitButton()
        Me.SplitButton122 = New GALVITRO2.SplitButton()
        Me.SplitButton13 = New GALVITRO2.SplitButton()
        Me.SplitButton14 = New GALVITRO2.SplitButton()
        Me.SplitButton15 = New GALVITRO2.SplitButton()
        Me.SplitButton16 = New GALVITRO2.SplitButton()
        Me.SplitButton172 = New GALVITRO2.SplitButton()
        Me.SplitButton182 = New GALVITRO2.SplitButton()
        Me.SplitButton192 = New GALVITRO2.SplitButton()
        Me.SplitButton202 = New GALVITRO2.SplitButton()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TickTimer = New System.Windows.Forms.Timer()
        Me.HeadingUnderline1 = New GALVITRO2.HeadingUnderline()
        Me.TabControl = New GALVITRO2.TabControlNC()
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
        Me.HeadingUnderline2 = New GALVITRO2.HeadingUnderline()
        Me.Panel9 = New GALVITRO2.PanelNC()
        Me.Panel10 = New GALVITRO2.PanelNC()
        Me.SpinBox1 = New GALVITRO2.SpinBoxNC()
        Me.LabelNc1 = New GALVITRO2.LabelNC()
        Me.SpinBox2 = New GALVITRO2.SpinBoxNC()
        Me.LabelNc2 = New GALVITRO2.LabelNC()
        Me.MainSplitContainer = New System.Windows.Forms.SplitContainer()
        Me.BlueBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.Panel11 = New GALVITRO2.PanelNC()
        Me.RichTextBox_Notes = New System.Windows.Forms.RichTextBox()
        Me.LabelNc3 = New GALVITRO2.LabelNC()
        Me.Panel12 = New GALVITRO2.PanelNC()
        Me.RadioButton1 = New GALVITRO2.RadioButtonNC()
        Me.RadioButton2 = New GALVITRO2.RadioButtonNC()
        Me.HeadingUnderline3 = New GALVITRO2.HeadingUnderline()
        Me.Button = New GALVITRO2.ButtonNC()
        Me.RadioButton3 = New GALVITRO2.RadioButtonNC()
        Me.PanelFormBack01 = New GALVITRO2.PanelFormBack()
        Me.PanelBlueBorder02 = New GALVITRO2.PanelBlueBorder()
        Me.Panel03 = New System.Windows.Forms.Panel()
        Me.Button04 = New System.Windows.Forms.Button()
        Me.Button05 = New System.Windows.Forms.Button()
        Me.SplitButton06 = New GALVITRO2.SplitButton()
        Me.SplitButton07 = New GALVITRO2.SplitButton()
        Me.SplitButton08 = New GALVITRO2.SplitButton()
        Me.Label09 = New System.Windows.Forms.Label()
        Me.SplitButton10 = New GALVITRO2.SplitButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.SplitButton12 = New GALVITRO2.SplitButton()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.SplitButton17 = New GALVITRO2.SplitButton()
        Me.SplitButton18 = New GALVITRO2.SplitButton()
        Me.SplitButton19 = New GALVITRO2.SplitButton()
        Me.SplitButton20 = New GALVITRO2.SplitButton()
        Me.SplitButton21 = New GALVITRO2.SplitButton()
        Me.SplitButton22 = New GALVITRO2.SplitButton()
        Me.SplitButton23 = New GALVITRO2.SplitButton()
        Me.SplitButton24 = New GALVITRO2.SplitButton()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.SplitButton26 = New GALVITRO2.SplitButton()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.SplitButton28 = New GALVITRO2.SplitButton()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.SplitButton30 = New GALVITRO2.SplitButton()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.SplitButton36 = New GALVITRO2.SplitButton()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.SplitButton38 = New GALVITRO2.SplitButton()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.SplitButton40 = New GALVITRO2.SplitButton()
        Me.SplitButton41 = New GALVITRO2.SplitButton()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.SplitButton43 = New GALVITRO2.SplitButton()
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
        Me.Label54 = New System.Windows.Forms.Label()
        Me.SplitButton55 = New GALVITRO2.SplitButton()
        Me.SplitButton56 = New GALVITRO2.SplitButton()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.SplitButton65 = New GALVITRO2.SplitButton()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.SplitButton67 = New GALVITRO2.SplitButton()
        Me.SplitButton68 = New GALVITRO2.SplitButton()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.SplitButton71 = New GALVITRO2.SplitButton()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.TabControl.SuspendLayout()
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
        Me.BlueBorderPanel.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.PanelFormBack01.SuspendLayout()
        Me.PanelBlueBorder02.SuspendLayout()
        Me.Panel03.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelFormBack01
        '
        Me.PanelFormBack01.Controls.Add(Me.MainSplitContainer)
        Me.PanelFormBack01.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelFormBack01.Name = "PanelFormBack01"
        Me.PanelFormBack01.Padding = New System.Windows.Forms.Padding(10)
        Me.PanelFormBack01.Size = New System.Drawing.Size(719, 900)
        Me.PanelFormBack01.TabIndex = 0
        '
        'MainSplitContainer
        '
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatLabel01)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatLabel02)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatLabel03)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatLabel04)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatLabel05)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatLabel06)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton01)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton02)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton03)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton04)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton05)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton06)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton07)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton08)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton09)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton10)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton11)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton12)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton13)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton14)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton15)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton16)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatLabel07)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatLabel08)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatLabel09)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatLabel10)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatLabel11)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatLabel12)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatLabel13)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatLabel14)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton17)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatLabel15)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton18)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatLabel16)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton19)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatLabel17)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton20)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatLabel18)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatLabel19)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatLabel20)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatLabel21)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatLabel22)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton21)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton22)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton23)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton24)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton25)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton26)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton27)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton28)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton29)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton30)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton31)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton32)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatLabel23)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatLabel24)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatLabel25)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatLabel26)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatLabel27)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatLabel28)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatLabel29)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatLabel30)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatLabel31)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatLabel32)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatLabel33)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatLabel34)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatLabel35)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatLabel36)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatLabel37)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatLabel38)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton33)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton34)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton35)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton36)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton37)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton38)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton39)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton40)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton41)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton42)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton43)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineFormatButton44)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton1)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton2)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton3)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton4)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label1)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label2)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label3)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label4)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label5)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label6)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label7)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label8)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label9)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label10)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label112)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label12)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label132)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label142)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label152)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label162)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton5)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton6)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton7)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton8)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton9)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton102)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton11)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton122)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton13)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton14)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton15)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton16)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton172)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton182)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton192)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton202)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label17)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label18)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label19)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label20)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label21)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label22)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label23)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label24)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.HeadingUnderline1)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.TabControl)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.HeadingUnderline2)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SpinBox1)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LabelNc1)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SpinBox2)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LabelNc2)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.RichTextBox_Notes)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LabelNc3)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.RadioButton1)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.RadioButton2)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.HeadingUnderline3)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Button)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.RadioButton3)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Button04)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Button05)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton06)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton07)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton08)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label09)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton10)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label11)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton12)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label13)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label14)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label15)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label16)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton17)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton18)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton19)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton20)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton21)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton22)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton23)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton24)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label25)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton26)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label27)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton28)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label29)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton30)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label31)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label32)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label33)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label34)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label35)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton36)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label37)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton38)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label39)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton40)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton41)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label42)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton43)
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
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label54)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton55)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton56)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label57)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label58)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label59)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label60)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label61)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label62)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label63)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label64)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton65)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label66)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton67)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton68)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label69)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label70)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SplitButton71)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label72)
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
        Me.MainSplitContainer.SplitterDistance = 534
        Me.MainSplitContainer.Size = New System.Drawing.Size(719, 900)
        Me.MainSplitContainer.TabIndex = 0
        '
        'LineFormatLabel01
        '
        Me.LineFormatLabel01.Location = New System.Drawing.Point(10, 100)
        Me.LineFormatLabel01.Name = "LineFormatLabel01"
        Me.LineFormatLabel01.Size = New System.Drawing.Size(110, 20)
        Me.LineFormatLabel01.TabIndex = 0
        '
        'LineFormatLabel02
        '
        Me.LineFormatLabel02.Location = New System.Drawing.Point(126, 100)
        Me.LineFormatLabel02.Name = "LineFormatLabel02"
        Me.LineFormatLabel02.Size = New System.Drawing.Size(110, 20)
        Me.LineFormatLabel02.TabIndex = 1
        '
        'LineFormatLabel03
        '
        Me.LineFormatLabel03.Location = New System.Drawing.Point(242, 100)
        Me.LineFormatLabel03.Name = "LineFormatLabel03"
        Me.LineFormatLabel03.Size = New System.Drawing.Size(110, 20)
        Me.LineFormatLabel03.TabIndex = 2
        '
        'LineFormatLabel04
        '
        Me.LineFormatLabel04.Location = New System.Drawing.Point(358, 100)
        Me.LineFormatLabel04.Name = "LineFormatLabel04"
        Me.LineFormatLabel04.Size = New System.Drawing.Size(110, 20)
        Me.LineFormatLabel04.TabIndex = 3
        '
        'LineFormatLabel05
        '
        Me.LineFormatLabel05.Location = New System.Drawing.Point(10, 126)
        Me.LineFormatLabel05.Name = "LineFormatLabel05"
        Me.LineFormatLabel05.Size = New System.Drawing.Size(110, 20)
        Me.LineFormatLabel05.TabIndex = 4
        '
        'LineFormatLabel06
        '
        Me.LineFormatLabel06.Location = New System.Drawing.Point(126, 126)
        Me.LineFormatLabel06.Name = "LineFormatLabel06"
        Me.LineFormatLabel06.Size = New System.Drawing.Size(110, 20)
        Me.LineFormatLabel06.TabIndex = 5
        '
        'LineFormatButton01
        '
        Me.LineFormatButton01.AnimationSpeed = 0
        Me.LineFormatButton01.Location = New System.Drawing.Point(242, 334)
        Me.LineFormatButton01.Name = "LineFormatButton01"
        Me.LineFormatButton01.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton01.TabIndex = 6
        Me.LineFormatButton01.UseVisualStyleBackColor = True
        '
        'LineFormatButton02
        '
        Me.LineFormatButton02.AnimationSpeed = 0
        Me.LineFormatButton02.Location = New System.Drawing.Point(338, 334)
        Me.LineFormatButton02.Name = "LineFormatButton02"
        Me.LineFormatButton02.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton02.TabIndex = 7
        Me.LineFormatButton02.UseVisualStyleBackColor = True
        '
        'LineFormatButton03
        '
        Me.LineFormatButton03.AnimationSpeed = 0
        Me.LineFormatButton03.Location = New System.Drawing.Point(434, 334)
        Me.LineFormatButton03.Name = "LineFormatButton03"
        Me.LineFormatButton03.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton03.TabIndex = 8
        Me.LineFormatButton03.UseVisualStyleBackColor = True
        '
        'LineFormatButton04
        '
        Me.LineFormatButton04.AnimationSpeed = 0
        Me.LineFormatButton04.Location = New System.Drawing.Point(10, 366)
        Me.LineFormatButton04.Name = "LineFormatButton04"
        Me.LineFormatButton04.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton04.TabIndex = 9
        Me.LineFormatButton04.UseVisualStyleBackColor = True
        '
        'LineFormatButton05
        '
        Me.LineFormatButton05.AnimationSpeed = 0
        Me.LineFormatButton05.Location = New System.Drawing.Point(106, 366)
        Me.LineFormatButton05.Name = "LineFormatButton05"
        Me.LineFormatButton05.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton05.TabIndex = 10
        Me.LineFormatButton05.UseVisualStyleBackColor = True
        '
        'LineFormatButton06
        '
        Me.LineFormatButton06.AnimationSpeed = 0
        Me.LineFormatButton06.Location = New System.Drawing.Point(202, 366)
        Me.LineFormatButton06.Name = "LineFormatButton06"
        Me.LineFormatButton06.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton06.TabIndex = 11
        Me.LineFormatButton06.UseVisualStyleBackColor = True
        '
        'LineFormatButton07
        '
        Me.LineFormatButton07.AnimationSpeed = 0
        Me.LineFormatButton07.Location = New System.Drawing.Point(298, 366)
        Me.LineFormatButton07.Name = "LineFormatButton07"
        Me.LineFormatButton07.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton07.TabIndex = 12
        Me.LineFormatButton07.UseVisualStyleBackColor = True
        '
        'LineFormatButton08
        '
        Me.LineFormatButton08.AnimationSpeed = 0
        Me.LineFormatButton08.Location = New System.Drawing.Point(394, 366)
        Me.LineFormatButton08.Name = "LineFormatButton08"
        Me.LineFormatButton08.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton08.TabIndex = 13
        Me.LineFormatButton08.UseVisualStyleBackColor = True
        '
        'LineFormatButton09
        '
        Me.LineFormatButton09.AnimationSpeed = 0
        Me.LineFormatButton09.Location = New System.Drawing.Point(10, 398)
        Me.LineFormatButton09.Name = "LineFormatButton09"
        Me.LineFormatButton09.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton09.TabIndex = 14
        Me.LineFormatButton09.UseVisualStyleBackColor = True
        '
        'LineFormatButton10
        '
        Me.LineFormatButton10.AnimationSpeed = 0
        Me.LineFormatButton10.Location = New System.Drawing.Point(106, 398)
        Me.LineFormatButton10.Name = "LineFormatButton10"
        Me.LineFormatButton10.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton10.TabIndex = 15
        Me.LineFormatButton10.UseVisualStyleBackColor = True
        '
        'LineFormatButton11
        '
        Me.LineFormatButton11.AnimationSpeed = 0
        Me.LineFormatButton11.Location = New System.Drawing.Point(202, 398)
        Me.LineFormatButton11.Name = "LineFormatButton11"
        Me.LineFormatButton11.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton11.TabIndex = 16
        Me.LineFormatButton11.UseVisualStyleBackColor = True
        '
        'LineFormatButton12
        '
        Me.LineFormatButton12.AnimationSpeed = 0
        Me.LineFormatButton12.Location = New System.Drawing.Point(298, 398)
        Me.LineFormatButton12.Name = "LineFormatButton12"
        Me.LineFormatButton12.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton12.TabIndex = 17
        Me.LineFormatButton12.UseVisualStyleBackColor = True
        '
        'LineFormatButton13
        '
        Me.LineFormatButton13.AnimationSpeed = 0
        Me.LineFormatButton13.Location = New System.Drawing.Point(394, 398)
        Me.LineFormatButton13.Name = "LineFormatButton13"
        Me.LineFormatButton13.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton13.TabIndex = 18
        Me.LineFormatButton13.UseVisualStyleBackColor = True
        '
        'LineFormatButton14
        '
        Me.LineFormatButton14.AnimationSpeed = 0
        Me.LineFormatButton14.Location = New System.Drawing.Point(10, 430)
        Me.LineFormatButton14.Name = "LineFormatButton14"
        Me.LineFormatButton14.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton14.TabIndex = 19
        Me.LineFormatButton14.UseVisualStyleBackColor = True
        '
        'LineFormatButton15
        '
        Me.LineFormatButton15.AnimationSpeed = 0
        Me.LineFormatButton15.Location = New System.Drawing.Point(106, 430)
        Me.LineFormatButton15.Name = "LineFormatButton15"
        Me.LineFormatButton15.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton15.TabIndex = 20
        Me.LineFormatButton15.UseVisualStyleBackColor = True
        '
        'LineFormatButton16
        '
        Me.LineFormatButton16.AnimationSpeed = 0
        Me.LineFormatButton16.Location = New System.Drawing.Point(202, 430)
        Me.LineFormatButton16.Name = "LineFormatButton16"
        Me.LineFormatButton16.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton16.TabIndex = 21
        Me.LineFormatButton16.UseVisualStyleBackColor = True
        '
        'LineFormatLabel07
        '
        Me.LineFormatLabel07.Location = New System.Drawing.Point(242, 126)
        Me.LineFormatLabel07.Name = "LineFormatLabel07"
        Me.LineFormatLabel07.Size = New System.Drawing.Size(110, 20)
        Me.LineFormatLabel07.TabIndex = 22
        '
        'LineFormatLabel08
        '
        Me.LineFormatLabel08.Location = New System.Drawing.Point(358, 126)
        Me.LineFormatLabel08.Name = "LineFormatLabel08"
        Me.LineFormatLabel08.Size = New System.Drawing.Size(110, 20)
        Me.LineFormatLabel08.TabIndex = 23
        '
        'LineFormatLabel09
        '
        Me.LineFormatLabel09.Location = New System.Drawing.Point(10, 152)
        Me.LineFormatLabel09.Name = "LineFormatLabel09"
        Me.LineFormatLabel09.Size = New System.Drawing.Size(110, 20)
        Me.LineFormatLabel09.TabIndex = 24
        '
        'LineFormatLabel10
        '
        Me.LineFormatLabel10.Location = New System.Drawing.Point(126, 152)
        Me.LineFormatLabel10.Name = "LineFormatLabel10"
        Me.LineFormatLabel10.Size = New System.Drawing.Size(110, 20)
        Me.LineFormatLabel10.TabIndex = 25
        '
        'LineFormatLabel11
        '
        Me.LineFormatLabel11.Location = New System.Drawing.Point(242, 152)
        Me.LineFormatLabel11.Name = "LineFormatLabel11"
        Me.LineFormatLabel11.Size = New System.Drawing.Size(110, 20)
        Me.LineFormatLabel11.TabIndex = 26
        '
        'LineFormatLabel12
        '
        Me.LineFormatLabel12.Location = New System.Drawing.Point(358, 152)
        Me.LineFormatLabel12.Name = "LineFormatLabel12"
        Me.LineFormatLabel12.Size = New System.Drawing.Size(110, 20)
        Me.LineFormatLabel12.TabIndex = 27
        '
        'LineFormatLabel13
        '
        Me.LineFormatLabel13.Location = New System.Drawing.Point(10, 178)
        Me.LineFormatLabel13.Name = "LineFormatLabel13"
        Me.LineFormatLabel13.Size = New System.Drawing.Size(110, 20)
        Me.LineFormatLabel13.TabIndex = 28
        '
        'LineFormatLabel14
        '
        Me.LineFormatLabel14.Location = New System.Drawing.Point(126, 178)
        Me.LineFormatLabel14.Name = "LineFormatLabel14"
        Me.LineFormatLabel14.Size = New System.Drawing.Size(110, 20)
        Me.LineFormatLabel14.TabIndex = 29
        '
        'LineFormatButton17
        '
        Me.LineFormatButton17.AnimationSpeed = 0
        Me.LineFormatButton17.Location = New System.Drawing.Point(298, 430)
        Me.LineFormatButton17.Name = "LineFormatButton17"
        Me.LineFormatButton17.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton17.TabIndex = 30
        Me.LineFormatButton17.UseVisualStyleBackColor = True
        '
        'LineFormatLabel15
        '
        Me.LineFormatLabel15.Location = New System.Drawing.Point(242, 178)
        Me.LineFormatLabel15.Name = "LineFormatLabel15"
        Me.LineFormatLabel15.Size = New System.Drawing.Size(110, 20)
        Me.LineFormatLabel15.TabIndex = 31
        '
        'LineFormatButton18
        '
        Me.LineFormatButton18.AnimationSpeed = 0
        Me.LineFormatButton18.Location = New System.Drawing.Point(394, 430)
        Me.LineFormatButton18.Name = "LineFormatButton18"
        Me.LineFormatButton18.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton18.TabIndex = 32
        Me.LineFormatButton18.UseVisualStyleBackColor = True
        '
        'LineFormatLabel16
        '
        Me.LineFormatLabel16.Location = New System.Drawing.Point(358, 178)
        Me.LineFormatLabel16.Name = "LineFormatLabel16"
        Me.LineFormatLabel16.Size = New System.Drawing.Size(110, 20)
        Me.LineFormatLabel16.TabIndex = 33
        '
        'LineFormatButton19
        '
        Me.LineFormatButton19.AnimationSpeed = 0
        Me.LineFormatButton19.Location = New System.Drawing.Point(10, 462)
        Me.LineFormatButton19.Name = "LineFormatButton19"
        Me.LineFormatButton19.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton19.TabIndex = 34
        Me.LineFormatButton19.UseVisualStyleBackColor = True
        '
        'LineFormatLabel17
        '
        Me.LineFormatLabel17.Location = New System.Drawing.Point(10, 204)
        Me.LineFormatLabel17.Name = "LineFormatLabel17"
        Me.LineFormatLabel17.Size = New System.Drawing.Size(110, 20)
        Me.LineFormatLabel17.TabIndex = 35
        '
        'LineFormatButton20
        '
        Me.LineFormatButton20.AnimationSpeed = 0
        Me.LineFormatButton20.Location = New System.Drawing.Point(106, 462)
        Me.LineFormatButton20.Name = "LineFormatButton20"
        Me.LineFormatButton20.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton20.TabIndex = 36
        Me.LineFormatButton20.UseVisualStyleBackColor = True
        '
        'LineFormatLabel18
        '
        Me.LineFormatLabel18.Location = New System.Drawing.Point(126, 204)
        Me.LineFormatLabel18.Name = "LineFormatLabel18"
        Me.LineFormatLabel18.Size = New System.Drawing.Size(110, 20)
        Me.LineFormatLabel18.TabIndex = 37
        '
        'LineFormatLabel19
        '
        Me.LineFormatLabel19.Location = New System.Drawing.Point(242, 204)
        Me.LineFormatLabel19.Name = "LineFormatLabel19"
        Me.LineFormatLabel19.Size = New System.Drawing.Size(110, 20)
        Me.LineFormatLabel19.TabIndex = 38
        '
        'LineFormatLabel20
        '
        Me.LineFormatLabel20.Location = New System.Drawing.Point(358, 204)
        Me.LineFormatLabel20.Name = "LineFormatLabel20"
        Me.LineFormatLabel20.Size = New System.Drawing.Size(110, 20)
        Me.LineFormatLabel20.TabIndex = 39
        '
        'LineFormatLabel21
        '
        Me.LineFormatLabel21.Location = New System.Drawing.Point(10, 230)
        Me.LineFormatLabel21.Name = "LineFormatLabel21"
        Me.LineFormatLabel21.Size = New System.Drawing.Size(110, 20)
        Me.LineFormatLabel21.TabIndex = 40
        '
        'LineFormatLabel22
        '
        Me.LineFormatLabel22.Location = New System.Drawing.Point(126, 230)
        Me.LineFormatLabel22.Name = "LineFormatLabel22"
        Me.LineFormatLabel22.Size = New System.Drawing.Size(110, 20)
        Me.LineFormatLabel22.TabIndex = 41
        '
        'LineFormatButton21
        '
        Me.LineFormatButton21.AnimationSpeed = 0
        Me.LineFormatButton21.Location = New System.Drawing.Point(202, 462)
        Me.LineFormatButton21.Name = "LineFormatButton21"
        Me.LineFormatButton21.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton21.TabIndex = 42
        Me.LineFormatButton21.UseVisualStyleBackColor = True
        '
        'LineFormatButton22
        '
        Me.LineFormatButton22.AnimationSpeed = 0
        Me.LineFormatButton22.Location = New System.Drawing.Point(298, 462)
        Me.LineFormatButton22.Name = "LineFormatButton22"
        Me.LineFormatButton22.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton22.TabIndex = 43
        Me.LineFormatButton22.UseVisualStyleBackColor = True
        '
        'LineFormatButton23
        '
        Me.LineFormatButton23.AnimationSpeed = 0
        Me.LineFormatButton23.Location = New System.Drawing.Point(394, 462)
        Me.LineFormatButton23.Name = "LineFormatButton23"
        Me.LineFormatButton23.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton23.TabIndex = 44
        Me.LineFormatButton23.UseVisualStyleBackColor = True
        '
        'LineFormatButton24
        '
        Me.LineFormatButton24.AnimationSpeed = 0
        Me.LineFormatButton24.Location = New System.Drawing.Point(10, 494)
        Me.LineFormatButton24.Name = "LineFormatButton24"
        Me.LineFormatButton24.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton24.TabIndex = 45
        Me.LineFormatButton24.UseVisualStyleBackColor = True
        '
        'LineFormatButton25
        '
        Me.LineFormatButton25.AnimationSpeed = 0
        Me.LineFormatButton25.Location = New System.Drawing.Point(106, 494)
        Me.LineFormatButton25.Name = "LineFormatButton25"
        Me.LineFormatButton25.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton25.TabIndex = 46
        Me.LineFormatButton25.UseVisualStyleBackColor = True
        '
        'LineFormatButton26
        '
        Me.LineFormatButton26.AnimationSpeed = 0
        Me.LineFormatButton26.Location = New System.Drawing.Point(202, 494)
        Me.LineFormatButton26.Name = "LineFormatButton26"
        Me.LineFormatButton26.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton26.TabIndex = 47
        Me.LineFormatButton26.UseVisualStyleBackColor = True
        '
        'LineFormatButton27
        '
        Me.LineFormatButton27.AnimationSpeed = 0
        Me.LineFormatButton27.Location = New System.Drawing.Point(298, 494)
        Me.LineFormatButton27.Name = "LineFormatButton27"
        Me.LineFormatButton27.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton27.TabIndex = 48
        Me.LineFormatButton27.UseVisualStyleBackColor = True
        '
        'LineFormatButton28
        '
        Me.LineFormatButton28.AnimationSpeed = 0
        Me.LineFormatButton28.Location = New System.Drawing.Point(394, 494)
        Me.LineFormatButton28.Name = "LineFormatButton28"
        Me.LineFormatButton28.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton28.TabIndex = 49
        Me.LineFormatButton28.UseVisualStyleBackColor = True
        '
        'LineFormatButton29
        '
        Me.LineFormatButton29.AnimationSpeed = 0
        Me.LineFormatButton29.Location = New System.Drawing.Point(10, 526)
        Me.LineFormatButton29.Name = "LineFormatButton29"
        Me.LineFormatButton29.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton29.TabIndex = 50
        Me.LineFormatButton29.UseVisualStyleBackColor = True
        '
        'LineFormatButton30
        '
        Me.LineFormatButton30.AnimationSpeed = 0
        Me.LineFormatButton30.Location = New System.Drawing.Point(106, 526)
        Me.LineFormatButton30.Name = "LineFormatButton30"
        Me.LineFormatButton30.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton30.TabIndex = 51
        Me.LineFormatButton30.UseVisualStyleBackColor = True
        '
        'LineFormatButton31
        '
        Me.LineFormatButton31.AnimationSpeed = 0
        Me.LineFormatButton31.Location = New System.Drawing.Point(202, 526)
        Me.LineFormatButton31.Name = "LineFormatButton31"
        Me.LineFormatButton31.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton31.TabIndex = 52
        Me.LineFormatButton31.UseVisualStyleBackColor = True
        '
        'LineFormatButton32
        '
        Me.LineFormatButton32.AnimationSpeed = 0
        Me.LineFormatButton32.Location = New System.Drawing.Point(298, 526)
        Me.LineFormatButton32.Name = "LineFormatButton32"
        Me.LineFormatButton32.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton32.TabIndex = 53
        Me.LineFormatButton32.UseVisualStyleBackColor = True
        '
        'LineFormatLabel23
        '
        Me.LineFormatLabel23.Location = New System.Drawing.Point(242, 230)
        Me.LineFormatLabel23.Name = "LineFormatLabel23"
        Me.LineFormatLabel23.Size = New System.Drawing.Size(110, 20)
        Me.LineFormatLabel23.TabIndex = 54
        '
        'LineFormatLabel24
        '
        Me.LineFormatLabel24.Location = New System.Drawing.Point(358, 230)
        Me.LineFormatLabel24.Name = "LineFormatLabel24"
        Me.LineFormatLabel24.Size = New System.Drawing.Size(110, 20)
        Me.LineFormatLabel24.TabIndex = 55
        '
        'LineFormatLabel25
        '
        Me.LineFormatLabel25.Location = New System.Drawing.Point(10, 256)
        Me.LineFormatLabel25.Name = "LineFormatLabel25"
        Me.LineFormatLabel25.Size = New System.Drawing.Size(110, 20)
        Me.LineFormatLabel25.TabIndex = 56
        '
        'LineFormatLabel26
        '
        Me.LineFormatLabel26.Location = New System.Drawing.Point(126, 256)
        Me.LineFormatLabel26.Name = "LineFormatLabel26"
        Me.LineFormatLabel26.Size = New System.Drawing.Size(110, 20)
        Me.LineFormatLabel26.TabIndex = 57
        '
        'LineFormatLabel27
        '
        Me.LineFormatLabel27.Location = New System.Drawing.Point(242, 256)
        Me.LineFormatLabel27.Name = "LineFormatLabel27"
        Me.LineFormatLabel27.Size = New System.Drawing.Size(110, 20)
        Me.LineFormatLabel27.TabIndex = 58
        '
        'LineFormatLabel28
        '
        Me.LineFormatLabel28.Location = New System.Drawing.Point(358, 256)
        Me.LineFormatLabel28.Name = "LineFormatLabel28"
        Me.LineFormatLabel28.Size = New System.Drawing.Size(110, 20)
        Me.LineFormatLabel28.TabIndex = 59
        '
        'LineFormatLabel29
        '
        Me.LineFormatLabel29.Location = New System.Drawing.Point(10, 282)
        Me.LineFormatLabel29.Name = "LineFormatLabel29"
        Me.LineFormatLabel29.Size = New System.Drawing.Size(110, 20)
        Me.LineFormatLabel29.TabIndex = 60
        '
        'LineFormatLabel30
        '
        Me.LineFormatLabel30.Location = New System.Drawing.Point(126, 282)
        Me.LineFormatLabel30.Name = "LineFormatLabel30"
        Me.LineFormatLabel30.Size = New System.Drawing.Size(110, 20)
        Me.LineFormatLabel30.TabIndex = 61
        '
        'LineFormatLabel31
        '
        Me.LineFormatLabel31.Location = New System.Drawing.Point(242, 282)
        Me.LineFormatLabel31.Name = "LineFormatLabel31"
        Me.LineFormatLabel31.Size = New System.Drawing.Size(110, 20)
        Me.LineFormatLabel31.TabIndex = 62
        '
        'LineFormatLabel32
        '
        Me.LineFormatLabel32.Location = New System.Drawing.Point(358, 282)
        Me.LineFormatLabel32.Name = "LineFormatLabel32"
        Me.LineFormatLabel32.Size = New System.Drawing.Size(110, 20)
        Me.LineFormatLabel32.TabIndex = 63
        '
        'LineFormatLabel33
        '
        Me.LineFormatLabel33.Location = New System.Drawing.Point(10, 308)
        Me.LineFormatLabel33.Name = "LineFormatLabel33"
        Me.LineFormatLabel33.Size = New System.Drawing.Size(110, 20)
        Me.LineFormatLabel33.TabIndex = 64
        '
        'LineFormatLabel34
        '
        Me.LineFormatLabel34.Location = New System.Drawing.Point(126, 308)
        Me.LineFormatLabel34.Name = "LineFormatLabel34"
        Me.LineFormatLabel34.Size = New System.Drawing.Size(110, 20)
        Me.LineFormatLabel34.TabIndex = 65
        '
        'LineFormatLabel35
        '
        Me.LineFormatLabel35.Location = New System.Drawing.Point(242, 308)
        Me.LineFormatLabel35.Name = "LineFormatLabel35"
        Me.LineFormatLabel35.Size = New System.Drawing.Size(110, 20)
        Me.LineFormatLabel35.TabIndex = 66
        '
        'LineFormatLabel36
        '
        Me.LineFormatLabel36.Location = New System.Drawing.Point(358, 308)
        Me.LineFormatLabel36.Name = "LineFormatLabel36"
        Me.LineFormatLabel36.Size = New System.Drawing.Size(110, 20)
        Me.LineFormatLabel36.TabIndex = 67
        '
        'LineFormatLabel37
        '
        Me.LineFormatLabel37.Location = New System.Drawing.Point(10, 334)
        Me.LineFormatLabel37.Name = "LineFormatLabel37"
        Me.LineFormatLabel37.Size = New System.Drawing.Size(110, 20)
        Me.LineFormatLabel37.TabIndex = 68
        '
        'LineFormatLabel38
        '
        Me.LineFormatLabel38.Location = New System.Drawing.Point(126, 334)
        Me.LineFormatLabel38.Name = "LineFormatLabel38"
        Me.LineFormatLabel38.Size = New System.Drawing.Size(110, 20)
        Me.LineFormatLabel38.TabIndex = 69
        '
        'LineFormatButton33
        '
        Me.LineFormatButton33.AnimationSpeed = 0
        Me.LineFormatButton33.Location = New System.Drawing.Point(394, 526)
        Me.LineFormatButton33.Name = "LineFormatButton33"
        Me.LineFormatButton33.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton33.TabIndex = 70
        Me.LineFormatButton33.UseVisualStyleBackColor = True
        '
        'LineFormatButton34
        '
        Me.LineFormatButton34.AnimationSpeed = 0
        Me.LineFormatButton34.Location = New System.Drawing.Point(10, 558)
        Me.LineFormatButton34.Name = "LineFormatButton34"
        Me.LineFormatButton34.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton34.TabIndex = 71
        Me.LineFormatButton34.UseVisualStyleBackColor = True
        '
        'LineFormatButton35
        '
        Me.LineFormatButton35.AnimationSpeed = 0
        Me.LineFormatButton35.Location = New System.Drawing.Point(106, 558)
        Me.LineFormatButton35.Name = "LineFormatButton35"
        Me.LineFormatButton35.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton35.TabIndex = 72
        Me.LineFormatButton35.UseVisualStyleBackColor = True
        '
        'LineFormatButton36
        '
        Me.LineFormatButton36.AnimationSpeed = 0
        Me.LineFormatButton36.Location = New System.Drawing.Point(202, 558)
        Me.LineFormatButton36.Name = "LineFormatButton36"
        Me.LineFormatButton36.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton36.TabIndex = 73
        Me.LineFormatButton36.UseVisualStyleBackColor = True
        '
        'LineFormatButton37
        '
        Me.LineFormatButton37.AnimationSpeed = 0
        Me.LineFormatButton37.Location = New System.Drawing.Point(298, 558)
        Me.LineFormatButton37.Name = "LineFormatButton37"
        Me.LineFormatButton37.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton37.TabIndex = 74
        Me.LineFormatButton37.UseVisualStyleBackColor = True
        '
        'LineFormatButton38
        '
        Me.LineFormatButton38.AnimationSpeed = 0
        Me.LineFormatButton38.Location = New System.Drawing.Point(394, 558)
        Me.LineFormatButton38.Name = "LineFormatButton38"
        Me.LineFormatButton38.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton38.TabIndex = 75
        Me.LineFormatButton38.UseVisualStyleBackColor = True
        '
        'LineFormatButton39
        '
        Me.LineFormatButton39.AnimationSpeed = 0
        Me.LineFormatButton39.Location = New System.Drawing.Point(10, 590)
        Me.LineFormatButton39.Name = "LineFormatButton39"
        Me.LineFormatButton39.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton39.TabIndex = 76
        Me.LineFormatButton39.UseVisualStyleBackColor = True
        '
        'LineFormatButton40
        '
        Me.LineFormatButton40.AnimationSpeed = 0
        Me.LineFormatButton40.Location = New System.Drawing.Point(106, 590)
        Me.LineFormatButton40.Name = "LineFormatButton40"
        Me.LineFormatButton40.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton40.TabIndex = 77
        Me.LineFormatButton40.UseVisualStyleBackColor = True
        '
        'LineFormatButton41
        '
        Me.LineFormatButton41.AnimationSpeed = 0
        Me.LineFormatButton41.Location = New System.Drawing.Point(202, 590)
        Me.LineFormatButton41.Name = "LineFormatButton41"
        Me.LineFormatButton41.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton41.TabIndex = 78
        Me.LineFormatButton41.UseVisualStyleBackColor = True
        '
        'LineFormatButton42
        '
        Me.LineFormatButton42.AnimationSpeed = 0
        Me.LineFormatButton42.Location = New System.Drawing.Point(298, 590)
        Me.LineFormatButton42.Name = "LineFormatButton42"
        Me.LineFormatButton42.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton42.TabIndex = 79
        Me.LineFormatButton42.UseVisualStyleBackColor = True
        '
        'LineFormatButton43
        '
        Me.LineFormatButton43.AnimationSpeed = 0
        Me.LineFormatButton43.Location = New System.Drawing.Point(394, 590)
        Me.LineFormatButton43.Name = "LineFormatButton43"
        Me.LineFormatButton43.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton43.TabIndex = 80
        Me.LineFormatButton43.UseVisualStyleBackColor = True
        '
        'LineFormatButton44
        '
        Me.LineFormatButton44.AnimationSpeed = 0
        Me.LineFormatButton44.Location = New System.Drawing.Point(10, 622)
        Me.LineFormatButton44.Name = "LineFormatButton44"
        Me.LineFormatButton44.Size = New System.Drawing.Size(90, 26)
        Me.LineFormatButton44.TabIndex = 81
        Me.LineFormatButton44.UseVisualStyleBackColor = True
        '
        'SplitButton1
        '
        Me.SplitButton1.AnimationSpeed = 0
        Me.SplitButton1.Location = New System.Drawing.Point(106, 622)
        Me.SplitButton1.Name = "SplitButton1"
        Me.SplitButton1.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton1.TabIndex = 82
        Me.SplitButton1.UseVisualStyleBackColor = True
        '
        'SplitButton2
        '
        Me.SplitButton2.AnimationSpeed = 0
        Me.SplitButton2.Location = New System.Drawing.Point(202, 622)
        Me.SplitButton2.Name = "SplitButton2"
        Me.SplitButton2.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton2.TabIndex = 83
        Me.SplitButton2.UseVisualStyleBackColor = True
        '
        'SplitButton3
        '
        Me.SplitButton3.AnimationSpeed = 0
        Me.SplitButton3.Location = New System.Drawing.Point(298, 622)
        Me.SplitButton3.Name = "SplitButton3"
        Me.SplitButton3.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton3.TabIndex = 84
        Me.SplitButton3.UseVisualStyleBackColor = True
        '
        'SplitButton4
        '
        Me.SplitButton4.AnimationSpeed = 0
        Me.SplitButton4.Location = New System.Drawing.Point(394, 622)
        Me.SplitButton4.Name = "SplitButton4"
        Me.SplitButton4.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton4.TabIndex = 85
        Me.SplitButton4.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 1006)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 20)
        Me.Label1.TabIndex = 86
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(126, 1006)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.TabIndex = 87
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(242, 1006)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 20)
        Me.Label3.TabIndex = 88
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(358, 1006)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 20)
        Me.Label4.TabIndex = 89
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(10, 1032)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 20)
        Me.Label5.TabIndex = 90
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(126, 1032)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 20)
        Me.Label6.TabIndex = 91
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(242, 1032)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 20)
        Me.Label7.TabIndex = 92
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(358, 1032)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 20)
        Me.Label8.TabIndex = 93
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(10, 1058)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(110, 20)
        Me.Label9.TabIndex = 94
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(126, 1058)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(110, 20)
        Me.Label10.TabIndex = 95
        '
        'Label112
        '
        Me.Label112.Location = New System.Drawing.Point(242, 1058)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(110, 20)
        Me.Label112.TabIndex = 96
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(358, 1058)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(110, 20)
        Me.Label12.TabIndex = 97
        '
        'Label132
        '
        Me.Label132.Location = New System.Drawing.Point(10, 1084)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(110, 20)
        Me.Label132.TabIndex = 98
        '
        'Label142
        '
        Me.Label142.Location = New System.Drawing.Point(126, 1084)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(110, 20)
        Me.Label142.TabIndex = 99
        '
        'Label152
        '
        Me.Label152.Location = New System.Drawing.Point(242, 1084)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(110, 20)
        Me.Label152.TabIndex = 100
        '
        'Label162
        '
        Me.Label162.Location = New System.Drawing.Point(358, 1084)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(110, 20)
        Me.Label162.TabIndex = 101
        '
        'SplitButton5
        '
        Me.SplitButton5.AnimationSpeed = 0
        Me.SplitButton5.Location = New System.Drawing.Point(10, 654)
        Me.SplitButton5.Name = "SplitButton5"
        Me.SplitButton5.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton5.TabIndex = 102
        Me.SplitButton5.UseVisualStyleBackColor = True
        '
        'SplitButton6
        '
        Me.SplitButton6.AnimationSpeed = 0
        Me.SplitButton6.Location = New System.Drawing.Point(106, 654)
        Me.SplitButton6.Name = "SplitButton6"
        Me.SplitButton6.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton6.TabIndex = 103
        Me.SplitButton6.UseVisualStyleBackColor = True
        '
        'SplitButton7
        '
        Me.SplitButton7.AnimationSpeed = 0
        Me.SplitButton7.Location = New System.Drawing.Point(202, 654)
        Me.SplitButton7.Name = "SplitButton7"
        Me.SplitButton7.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton7.TabIndex = 104
        Me.SplitButton7.UseVisualStyleBackColor = True
        '
        'SplitButton8
        '
        Me.SplitButton8.AnimationSpeed = 0
        Me.SplitButton8.Location = New System.Drawing.Point(298, 654)
        Me.SplitButton8.Name = "SplitButton8"
        Me.SplitButton8.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton8.TabIndex = 105
        Me.SplitButton8.UseVisualStyleBackColor = True
        '
        'SplitButton9
        '
        Me.SplitButton9.AnimationSpeed = 0
        Me.SplitButton9.Location = New System.Drawing.Point(394, 654)
        Me.SplitButton9.Name = "SplitButton9"
        Me.SplitButton9.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton9.TabIndex = 106
        Me.SplitButton9.UseVisualStyleBackColor = True
        '
        'SplitButton102
        '
        Me.SplitButton102.AnimationSpeed = 0
        Me.SplitButton102.Location = New System.Drawing.Point(10, 686)
        Me.SplitButton102.Name = "SplitButton102"
        Me.SplitButton102.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton102.TabIndex = 107
        Me.SplitButton102.UseVisualStyleBackColor = True
        '
        'SplitButton11
        '
        Me.SplitButton11.AnimationSpeed = 0
        Me.SplitButton11.Location = New System.Drawing.Point(106, 686)
        Me.SplitButton11.Name = "SplitButton11"
        Me.SplitButton11.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton11.TabIndex = 108
        Me.SplitButton11.UseVisualStyleBackColor = True
        '
        'SplitButton122
        '
        Me.SplitButton122.AnimationSpeed = 0
        Me.SplitButton122.Location = New System.Drawing.Point(202, 686)
        Me.SplitButton122.Name = "SplitButton122"
        Me.SplitButton122.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton122.TabIndex = 109
        Me.SplitButton122.UseVisualStyleBackColor = True
        '
        'SplitButton13
        '
        Me.SplitButton13.AnimationSpeed = 0
        Me.SplitButton13.Location = New System.Drawing.Point(298, 686)
        Me.SplitButton13.Name = "SplitButton13"
        Me.SplitButton13.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton13.TabIndex = 110
        Me.SplitButton13.UseVisualStyleBackColor = True
        '
        'SplitButton14
        '
        Me.SplitButton14.AnimationSpeed = 0
        Me.SplitButton14.Location = New System.Drawing.Point(394, 686)
        Me.SplitButton14.Name = "SplitButton14"
        Me.SplitButton14.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton14.TabIndex = 111
        Me.SplitButton14.UseVisualStyleBackColor = True
        '
        'SplitButton15
        '
        Me.SplitButton15.AnimationSpeed = 0
        Me.SplitButton15.Location = New System.Drawing.Point(10, 718)
        Me.SplitButton15.Name = "SplitButton15"
        Me.SplitButton15.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton15.TabIndex = 112
        Me.SplitButton15.UseVisualStyleBackColor = True
        '
        'SplitButton16
        '
        Me.SplitButton16.AnimationSpeed = 0
        Me.SplitButton16.Location = New System.Drawing.Point(106, 718)
        Me.SplitButton16.Name = "SplitButton16"
        Me.SplitButton16.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton16.TabIndex = 113
        Me.SplitButton16.UseVisualStyleBackColor = True
        '
        'SplitButton172
        '
        Me.SplitButton172.AnimationSpeed = 0
        Me.SplitButton172.Location = New System.Drawing.Point(202, 718)
        Me.SplitButton172.Name = "SplitButton172"
        Me.SplitButton172.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton172.TabIndex = 114
        Me.SplitButton172.UseVisualStyleBackColor = True
        '
        'SplitButton182
        '
        Me.SplitButton182.AnimationSpeed = 0
        Me.SplitButton182.Location = New System.Drawing.Point(298, 718)
        Me.SplitButton182.Name = "SplitButton182"
        Me.SplitButton182.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton182.TabIndex = 115
        Me.SplitButton182.UseVisualStyleBackColor = True
        '
        'SplitButton192
        '
        Me.SplitButton192.AnimationSpeed = 0
        Me.SplitButton192.Location = New System.Drawing.Point(394, 718)
        Me.SplitButton192.Name = "SplitButton192"
        Me.SplitButton192.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton192.TabIndex = 116
        Me.SplitButton192.UseVisualStyleBackColor = True
        '
        'SplitButton202
        '
        Me.SplitButton202.AnimationSpeed = 0
        Me.SplitButton202.Location = New System.Drawing.Point(10, 750)
        Me.SplitButton202.Name = "SplitButton202"
        Me.SplitButton202.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton202.TabIndex = 117
        Me.SplitButton202.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(10, 1110)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(110, 20)
        Me.Label17.TabIndex = 118
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(126, 1110)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(110, 20)
        Me.Label18.TabIndex = 119
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(242, 1110)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(110, 20)
        Me.Label19.TabIndex = 120
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(358, 1110)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(110, 20)
        Me.Label20.TabIndex = 121
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(10, 1136)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(110, 20)
        Me.Label21.TabIndex = 122
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(126, 1136)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(110, 20)
        Me.Label22.TabIndex = 123
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(242, 1136)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(110, 20)
        Me.Label23.TabIndex = 124
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(358, 1136)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(110, 20)
        Me.Label24.TabIndex = 125
        '
        'HeadingUnderline1
        '
        Me.HeadingUnderline1.Location = New System.Drawing.Point(10, 10)
        Me.HeadingUnderline1.Name = "HeadingUnderline1"
        Me.HeadingUnderline1.Size = New System.Drawing.Size(540, 24)
        Me.HeadingUnderline1.TabIndex = 126
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Controls.Add(Me.TabPage4)
        Me.TabControl.Controls.Add(Me.TabPage5)
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Location = New System.Drawing.Point(10, 1422)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.Size = New System.Drawing.Size(208, 130)
        Me.TabControl.TabIndex = 127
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
        'HeadingUnderline2
        '
        Me.HeadingUnderline2.Location = New System.Drawing.Point(10, 40)
        Me.HeadingUnderline2.Name = "HeadingUnderline2"
        Me.HeadingUnderline2.Size = New System.Drawing.Size(540, 24)
        Me.HeadingUnderline2.TabIndex = 128
        '
        'SpinBox1
        '
        Me.SpinBox1.Location = New System.Drawing.Point(10, 1558)
        Me.SpinBox1.Name = "SpinBox1"
        Me.SpinBox1.Size = New System.Drawing.Size(70, 22)
        Me.SpinBox1.TabIndex = 129
        '
        'LabelNc1
        '
        Me.LabelNc1.Location = New System.Drawing.Point(10, 1586)
        Me.LabelNc1.Name = "LabelNc1"
        Me.LabelNc1.Size = New System.Drawing.Size(110, 20)
        Me.LabelNc1.TabIndex = 130
        '
        'SpinBox2
        '
        Me.SpinBox2.Location = New System.Drawing.Point(86, 1558)
        Me.SpinBox2.Name = "SpinBox2"
        Me.SpinBox2.Size = New System.Drawing.Size(70, 22)
        Me.SpinBox2.TabIndex = 131
        '
        'LabelNc2
        '
        Me.LabelNc2.Location = New System.Drawing.Point(126, 1586)
        Me.LabelNc2.Name = "LabelNc2"
        Me.LabelNc2.Size = New System.Drawing.Size(110, 20)
        Me.LabelNc2.TabIndex = 132
        '
        'RichTextBox_Notes
        '
        Me.RichTextBox_Notes.Location = New System.Drawing.Point(10, 1612)
        Me.RichTextBox_Notes.Name = "RichTextBox_Notes"
        Me.RichTextBox_Notes.Size = New System.Drawing.Size(300, 80)
        Me.RichTextBox_Notes.TabIndex = 133
        '
        'LabelNc3
        '
        Me.LabelNc3.Location = New System.Drawing.Point(242, 1586)
        Me.LabelNc3.Name = "LabelNc3"
        Me.LabelNc3.Size = New System.Drawing.Size(110, 20)
        Me.LabelNc3.TabIndex = 134
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(316, 1612)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(150, 22)
        Me.RadioButton1.TabIndex = 135
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(10, 1698)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(150, 22)
        Me.RadioButton2.TabIndex = 136
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'HeadingUnderline3
        '
        Me.HeadingUnderline3.Location = New System.Drawing.Point(10, 70)
        Me.HeadingUnderline3.Name = "HeadingUnderline3"
        Me.HeadingUnderline3.Size = New System.Drawing.Size(540, 24)
        Me.HeadingUnderline3.TabIndex = 137
        '
        'Button
        '
        Me.Button.Location = New System.Drawing.Point(322, 1698)
        Me.Button.Name = "Button"
        Me.Button.Size = New System.Drawing.Size(90, 26)
        Me.Button.TabIndex = 138
        Me.Button.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(166, 1698)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(150, 22)
        Me.RadioButton3.TabIndex = 139
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'Button04
        '
        Me.Button04.Location = New System.Drawing.Point(418, 1698)
        Me.Button04.Name = "Button04"
        Me.Button04.Size = New System.Drawing.Size(90, 26)
        Me.Button04.TabIndex = 140
        Me.Button04.UseVisualStyleBackColor = True
        '
        'Button05
        '
        Me.Button05.Location = New System.Drawing.Point(10, 1730)
        Me.Button05.Name = "Button05"
        Me.Button05.Size = New System.Drawing.Size(90, 26)
        Me.Button05.TabIndex = 141
        Me.Button05.UseVisualStyleBackColor = True
        '
        'SplitButton06
        '
        Me.SplitButton06.AnimationSpeed = 0
        Me.SplitButton06.Location = New System.Drawing.Point(106, 750)
        Me.SplitButton06.Name = "SplitButton06"
        Me.SplitButton06.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton06.TabIndex = 142
        Me.SplitButton06.UseVisualStyleBackColor = True
        '
        'SplitButton07
        '
        Me.SplitButton07.AnimationSpeed = 0
        Me.SplitButton07.Location = New System.Drawing.Point(202, 750)
        Me.SplitButton07.Name = "SplitButton07"
        Me.SplitButton07.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton07.TabIndex = 143
        Me.SplitButton07.UseVisualStyleBackColor = True
        '
        'SplitButton08
        '
        Me.SplitButton08.AnimationSpeed = 0
        Me.SplitButton08.Location = New System.Drawing.Point(298, 750)
        Me.SplitButton08.Name = "SplitButton08"
        Me.SplitButton08.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton08.TabIndex = 144
        Me.SplitButton08.UseVisualStyleBackColor = True
        '
        'Label09
        '
        Me.Label09.Location = New System.Drawing.Point(10, 1162)
        Me.Label09.Name = "Label09"
        Me.Label09.Size = New System.Drawing.Size(110, 20)
        Me.Label09.TabIndex = 145
        '
        'SplitButton10
        '
        Me.SplitButton10.AnimationSpeed = 0
        Me.SplitButton10.Location = New System.Drawing.Point(394, 750)
        Me.SplitButton10.Name = "SplitButton10"
        Me.SplitButton10.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton10.TabIndex = 146
        Me.SplitButton10.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(126, 1162)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(110, 20)
        Me.Label11.TabIndex = 147
        '
        'SplitButton12
        '
        Me.SplitButton12.AnimationSpeed = 0
        Me.SplitButton12.Location = New System.Drawing.Point(10, 782)
        Me.SplitButton12.Name = "SplitButton12"
        Me.SplitButton12.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton12.TabIndex = 148
        Me.SplitButton12.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(242, 1162)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(110, 20)
        Me.Label13.TabIndex = 149
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(358, 1162)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(110, 20)
        Me.Label14.TabIndex = 150
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(10, 1188)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(110, 20)
        Me.Label15.TabIndex = 151
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(126, 1188)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(110, 20)
        Me.Label16.TabIndex = 152
        '
        'SplitButton17
        '
        Me.SplitButton17.AnimationSpeed = 0
        Me.SplitButton17.Location = New System.Drawing.Point(106, 782)
        Me.SplitButton17.Name = "SplitButton17"
        Me.SplitButton17.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton17.TabIndex = 153
        Me.SplitButton17.UseVisualStyleBackColor = True
        '
        'SplitButton18
        '
        Me.SplitButton18.AnimationSpeed = 0
        Me.SplitButton18.Location = New System.Drawing.Point(202, 782)
        Me.SplitButton18.Name = "SplitButton18"
        Me.SplitButton18.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton18.TabIndex = 154
        Me.SplitButton18.UseVisualStyleBackColor = True
        '
        'SplitButton19
        '
        Me.SplitButton19.AnimationSpeed = 0
        Me.SplitButton19.Location = New System.Drawing.Point(298, 782)
        Me.SplitButton19.Name = "SplitButton19"
        Me.SplitButton19.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton19.TabIndex = 155
        Me.SplitButton19.UseVisualStyleBackColor = True
        '
        'SplitButton20
        '
        Me.SplitButton20.AnimationSpeed = 0
        Me.SplitButton20.Location = New System.Drawing.Point(394, 782)
        Me.SplitButton20.Name = "SplitButton20"
        Me.SplitButton20.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton20.TabIndex = 156
        Me.SplitButton20.UseVisualStyleBackColor = True
        '
        'SplitButton21
        '
        Me.SplitButton21.AnimationSpeed = 0
        Me.SplitButton21.Location = New System.Drawing.Point(10, 814)
        Me.SplitButton21.Name = "SplitButton21"
        Me.SplitButton21.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton21.TabIndex = 157
        Me.SplitButton21.UseVisualStyleBackColor = True
        '
        'SplitButton22
        '
        Me.SplitButton22.AnimationSpeed = 0
        Me.SplitButton22.Location = New System.Drawing.Point(106, 814)
        Me.SplitButton22.Name = "SplitButton22"
        Me.SplitButton22.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton22.TabIndex = 158
        Me.SplitButton22.UseVisualStyleBackColor = True
        '
        'SplitButton23
        '
        Me.SplitButton23.AnimationSpeed = 0
        Me.SplitButton23.Location = New System.Drawing.Point(202, 814)
        Me.SplitButton23.Name = "SplitButton23"
        Me.SplitButton23.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton23.TabIndex = 159
        Me.SplitButton23.UseVisualStyleBackColor = True
        '
        'SplitButton24
        '
        Me.SplitButton24.AnimationSpeed = 0
        Me.SplitButton24.Location = New System.Drawing.Point(298, 814)
        Me.SplitButton24.Name = "SplitButton24"
        Me.SplitButton24.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton24.TabIndex = 160
        Me.SplitButton24.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(242, 1188)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(110, 20)
        Me.Label25.TabIndex = 161
        '
        'SplitButton26
        '
        Me.SplitButton26.AnimationSpeed = 0
        Me.SplitButton26.Location = New System.Drawing.Point(394, 814)
        Me.SplitButton26.Name = "SplitButton26"
        Me.SplitButton26.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton26.TabIndex = 162
        Me.SplitButton26.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(358, 1188)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(110, 20)
        Me.Label27.TabIndex = 163
        '
        'SplitButton28
        '
        Me.SplitButton28.AnimationSpeed = 0
        Me.SplitButton28.Location = New System.Drawing.Point(10, 846)
        Me.SplitButton28.Name = "SplitButton28"
        Me.SplitButton28.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton28.TabIndex = 164
        Me.SplitButton28.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(10, 1214)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(110, 20)
        Me.Label29.TabIndex = 165
        '
        'SplitButton30
        '
        Me.SplitButton30.AnimationSpeed = 0
        Me.SplitButton30.Location = New System.Drawing.Point(106, 846)
        Me.SplitButton30.Name = "SplitButton30"
        Me.SplitButton30.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton30.TabIndex = 166
        Me.SplitButton30.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(126, 1214)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(110, 20)
        Me.Label31.TabIndex = 167
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(242, 1214)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(110, 20)
        Me.Label32.TabIndex = 168
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(358, 1214)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(110, 20)
        Me.Label33.TabIndex = 169
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(10, 1240)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(110, 20)
        Me.Label34.TabIndex = 170
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(126, 1240)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(110, 20)
        Me.Label35.TabIndex = 171
        '
        'SplitButton36
        '
        Me.SplitButton36.AnimationSpeed = 0
        Me.SplitButton36.Location = New System.Drawing.Point(202, 846)
        Me.SplitButton36.Name = "SplitButton36"
        Me.SplitButton36.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton36.TabIndex = 172
        Me.SplitButton36.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(242, 1240)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(110, 20)
        Me.Label37.TabIndex = 173
        '
        'SplitButton38
        '
        Me.SplitButton38.AnimationSpeed = 0
        Me.SplitButton38.Location = New System.Drawing.Point(298, 846)
        Me.SplitButton38.Name = "SplitButton38"
        Me.SplitButton38.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton38.TabIndex = 174
        Me.SplitButton38.UseVisualStyleBackColor = True
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(358, 1240)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(110, 20)
        Me.Label39.TabIndex = 175
        '
        'SplitButton40
        '
        Me.SplitButton40.AnimationSpeed = 0
        Me.SplitButton40.Location = New System.Drawing.Point(394, 846)
        Me.SplitButton40.Name = "SplitButton40"
        Me.SplitButton40.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton40.TabIndex = 176
        Me.SplitButton40.UseVisualStyleBackColor = True
        '
        'SplitButton41
        '
        Me.SplitButton41.AnimationSpeed = 0
        Me.SplitButton41.Location = New System.Drawing.Point(10, 878)
        Me.SplitButton41.Name = "SplitButton41"
        Me.SplitButton41.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton41.TabIndex = 177
        Me.SplitButton41.UseVisualStyleBackColor = True
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(10, 1266)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(110, 20)
        Me.Label42.TabIndex = 178
        '
        'SplitButton43
        '
        Me.SplitButton43.AnimationSpeed = 0
        Me.SplitButton43.Location = New System.Drawing.Point(106, 878)
        Me.SplitButton43.Name = "SplitButton43"
        Me.SplitButton43.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton43.TabIndex = 179
        Me.SplitButton43.UseVisualStyleBackColor = True
        '
        'SplitButton44
        '
        Me.SplitButton44.AnimationSpeed = 0
        Me.SplitButton44.Location = New System.Drawing.Point(202, 878)
        Me.SplitButton44.Name = "SplitButton44"
        Me.SplitButton44.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton44.TabIndex = 180
        Me.SplitButton44.UseVisualStyleBackColor = True
        '
        'SplitButton45
        '
        Me.SplitButton45.AnimationSpeed = 0
        Me.SplitButton45.Location = New System.Drawing.Point(298, 878)
        Me.SplitButton45.Name = "SplitButton45"
        Me.SplitButton45.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton45.TabIndex = 181
        Me.SplitButton45.UseVisualStyleBackColor = True
        '
        'SplitButton46
        '
        Me.SplitButton46.AnimationSpeed = 0
        Me.SplitButton46.Location = New System.Drawing.Point(394, 878)
        Me.SplitButton46.Name = "SplitButton46"
        Me.SplitButton46.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton46.TabIndex = 182
        Me.SplitButton46.UseVisualStyleBackColor = True
        '
        'SplitButton47
        '
        Me.SplitButton47.AnimationSpeed = 0
        Me.SplitButton47.Location = New System.Drawing.Point(10, 910)
        Me.SplitButton47.Name = "SplitButton47"
        Me.SplitButton47.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton47.TabIndex = 183
        Me.SplitButton47.UseVisualStyleBackColor = True
        '
        'SplitButton48
        '
        Me.SplitButton48.AnimationSpeed = 0
        Me.SplitButton48.Location = New System.Drawing.Point(106, 910)
        Me.SplitButton48.Name = "SplitButton48"
        Me.SplitButton48.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton48.TabIndex = 184
        Me.SplitButton48.UseVisualStyleBackColor = True
        '
        'SplitButton49
        '
        Me.SplitButton49.AnimationSpeed = 0
        Me.SplitButton49.Location = New System.Drawing.Point(202, 910)
        Me.SplitButton49.Name = "SplitButton49"
        Me.SplitButton49.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton49.TabIndex = 185
        Me.SplitButton49.UseVisualStyleBackColor = True
        '
        'SplitButton50
        '
        Me.SplitButton50.AnimationSpeed = 0
        Me.SplitButton50.Location = New System.Drawing.Point(298, 910)
        Me.SplitButton50.Name = "SplitButton50"
        Me.SplitButton50.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton50.TabIndex = 186
        Me.SplitButton50.UseVisualStyleBackColor = True
        '
        'SplitButton51
        '
        Me.SplitButton51.AnimationSpeed = 0
        Me.SplitButton51.Location = New System.Drawing.Point(394, 910)
        Me.SplitButton51.Name = "SplitButton51"
        Me.SplitButton51.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton51.TabIndex = 187
        Me.SplitButton51.UseVisualStyleBackColor = True
        '
        'SplitButton52
        '
        Me.SplitButton52.AnimationSpeed = 0
        Me.SplitButton52.Location = New System.Drawing.Point(10, 942)
        Me.SplitButton52.Name = "SplitButton52"
        Me.SplitButton52.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton52.TabIndex = 188
        Me.SplitButton52.UseVisualStyleBackColor = True
        '
        'SplitButton53
        '
        Me.SplitButton53.AnimationSpeed = 0
        Me.SplitButton53.Location = New System.Drawing.Point(106, 942)
        Me.SplitButton53.Name = "SplitButton53"
        Me.SplitButton53.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton53.TabIndex = 189
        Me.SplitButton53.UseVisualStyleBackColor = True
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(126, 1266)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(110, 20)
        Me.Label54.TabIndex = 190
        '
        'SplitButton55
        '
        Me.SplitButton55.AnimationSpeed = 0
        Me.SplitButton55.Location = New System.Drawing.Point(202, 942)
        Me.SplitButton55.Name = "SplitButton55"
        Me.SplitButton55.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton55.TabIndex = 191
        Me.SplitButton55.UseVisualStyleBackColor = True
        '
        'SplitButton56
        '
        Me.SplitButton56.AnimationSpeed = 0
        Me.SplitButton56.Location = New System.Drawing.Point(298, 942)
        Me.SplitButton56.Name = "SplitButton56"
        Me.SplitButton56.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton56.TabIndex = 192
        Me.SplitButton56.UseVisualStyleBackColor = True
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(242, 1266)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(110, 20)
        Me.Label57.TabIndex = 193
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(358, 1266)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(110, 20)
        Me.Label58.TabIndex = 194
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(10, 1292)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(110, 20)
        Me.Label59.TabIndex = 195
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(126, 1292)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(110, 20)
        Me.Label60.TabIndex = 196
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(242, 1292)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(110, 20)
        Me.Label61.TabIndex = 197
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(358, 1292)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(110, 20)
        Me.Label62.TabIndex = 198
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(10, 1318)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(110, 20)
        Me.Label63.TabIndex = 199
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(126, 1318)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(110, 20)
        Me.Label64.TabIndex = 200
        '
        'SplitButton65
        '
        Me.SplitButton65.AnimationSpeed = 0
        Me.SplitButton65.Location = New System.Drawing.Point(394, 942)
        Me.SplitButton65.Name = "SplitButton65"
        Me.SplitButton65.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton65.TabIndex = 201
        Me.SplitButton65.UseVisualStyleBackColor = True
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(242, 1318)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(110, 20)
        Me.Label66.TabIndex = 202
        '
        'SplitButton67
        '
        Me.SplitButton67.AnimationSpeed = 0
        Me.SplitButton67.Location = New System.Drawing.Point(10, 974)
        Me.SplitButton67.Name = "SplitButton67"
        Me.SplitButton67.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton67.TabIndex = 203
        Me.SplitButton67.UseVisualStyleBackColor = True
        '
        'SplitButton68
        '
        Me.SplitButton68.AnimationSpeed = 0
        Me.SplitButton68.Location = New System.Drawing.Point(106, 974)
        Me.SplitButton68.Name = "SplitButton68"
        Me.SplitButton68.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton68.TabIndex = 204
        Me.SplitButton68.UseVisualStyleBackColor = True
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(358, 1318)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(110, 20)
        Me.Label69.TabIndex = 205
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(10, 1344)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(110, 20)
        Me.Label70.TabIndex = 206
        '
        'SplitButton71
        '
        Me.SplitButton71.AnimationSpeed = 0
        Me.SplitButton71.Location = New System.Drawing.Point(202, 974)
        Me.SplitButton71.Name = "SplitButton71"
        Me.SplitButton71.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton71.TabIndex = 207
        Me.SplitButton71.UseVisualStyleBackColor = True
        '
        'Label72
        '
        Me.Label72.Location = New System.Drawing.Point(126, 1344)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(110, 20)
        Me.Label72.TabIndex = 208
        '
        'Label73
        '
        Me.Label73.Location = New System.Drawing.Point(242, 1344)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(110, 20)
        Me.Label73.TabIndex = 209
        '
        'Label74
        '
        Me.Label74.Location = New System.Drawing.Point(358, 1344)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(110, 20)
        Me.Label74.TabIndex = 210
        '
        'Label75
        '
        Me.Label75.Location = New System.Drawing.Point(10, 1370)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(110, 20)
        Me.Label75.TabIndex = 211
        '
        'Label76
        '
        Me.Label76.Location = New System.Drawing.Point(126, 1370)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(110, 20)
        Me.Label76.TabIndex = 212
        '
        'Label77
        '
        Me.Label77.Location = New System.Drawing.Point(242, 1370)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(110, 20)
        Me.Label77.TabIndex = 213
        '
        'Label78
        '
        Me.Label78.Location = New System.Drawing.Point(358, 1370)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(110, 20)
        Me.Label78.TabIndex = 214
        '
        'Label79
        '
        Me.Label79.Location = New System.Drawing.Point(10, 1396)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(110, 20)
        Me.Label79.TabIndex = 215
        '
        'Label80
        '
        Me.Label80.Location = New System.Drawing.Point(126, 1396)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(110, 20)
        Me.Label80.TabIndex = 216
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Location = New System.Drawing.Point(10, 10)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(100, 514)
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
        Me.Panel1.Controls.Add(Me.BlueBorderPanel)
        Me.Panel1.Controls.Add(Me.Panel11)
        Me.Panel1.Controls.Add(Me.Panel12)
        Me.Panel1.Controls.Add(Me.PanelBlueBorder02)
        Me.Panel1.Controls.Add(Me.Panel03)
        Me.Panel1.Location = New System.Drawing.Point(10, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(80, 488)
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
        'BlueBorderPanel
        '
        Me.BlueBorderPanel.Location = New System.Drawing.Point(10, 406)
        Me.BlueBorderPanel.Name = "BlueBorderPanel"
        Me.BlueBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorderPanel.Size = New System.Drawing.Size(60, 30)
        Me.BlueBorderPanel.TabIndex = 8
        '
        'Panel11
        '
        Me.Panel11.Location = New System.Drawing.Point(10, 298)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(60, 30)
        Me.Panel11.TabIndex = 9
        '
        'Panel12
        '
        Me.Panel12.Location = New System.Drawing.Point(10, 334)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(60, 30)
        Me.Panel12.TabIndex = 10
        '
        'PanelBlueBorder02
        '
        Me.PanelBlueBorder02.Location = New System.Drawing.Point(10, 442)
        Me.PanelBlueBorder02.Name = "PanelBlueBorder02"
        Me.PanelBlueBorder02.Padding = New System.Windows.Forms.Padding(1)
        Me.PanelBlueBorder02.Size = New System.Drawing.Size(60, 30)
        Me.PanelBlueBorder02.TabIndex = 11
        '
        'Panel03
        '
        Me.Panel03.Location = New System.Drawing.Point(10, 370)
        Me.Panel03.Name = "Panel03"
        Me.Panel03.Size = New System.Drawing.Size(60, 30)
        Me.Panel03.TabIndex = 12
        '
        'LineFormatFrm1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(719, 900)
        Me.Controls.Add(Me.PanelFormBack01)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LineFormatFrm1"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel03.ResumeLayout(False)
        Me.PanelBlueBorder02.ResumeLayout(False)
        Me.PanelFormBack01.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.BlueBorderPanel.ResumeLayout(False)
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
        Me.TabControl.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents PanelFormBack01 As GALVITRO2.PanelFormBack
    Friend WithEvents PanelBlueBorder02 As GALVITRO2.PanelBlueBorder
    Friend WithEvents Panel03 As System.Windows.Forms.Panel
    Friend WithEvents Button04 As System.Windows.Forms.Button
    Friend WithEvents Button05 As System.Windows.Forms.Button
    Friend WithEvents SplitButton06 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton07 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton08 As GALVITRO2.SplitButton
    Friend WithEvents Label09 As System.Windows.Forms.Label
    Friend WithEvents SplitButton10 As GALVITRO2.SplitButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents SplitButton12 As GALVITRO2.SplitButton
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents SplitButton17 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton18 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton19 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton20 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton21 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton22 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton23 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton24 As GALVITRO2.SplitButton
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents SplitButton26 As GALVITRO2.SplitButton
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents SplitButton28 As GALVITRO2.SplitButton
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents SplitButton30 As GALVITRO2.SplitButton
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents SplitButton36 As GALVITRO2.SplitButton
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents SplitButton38 As GALVITRO2.SplitButton
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents SplitButton40 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton41 As GALVITRO2.SplitButton
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents SplitButton43 As GALVITRO2.SplitButton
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
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents SplitButton55 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton56 As GALVITRO2.SplitButton
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents SplitButton65 As GALVITRO2.SplitButton
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents SplitButton67 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton68 As GALVITRO2.SplitButton
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents SplitButton71 As GALVITRO2.SplitButton
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label

End Class
