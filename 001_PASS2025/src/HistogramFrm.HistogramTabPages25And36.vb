Partial Public Class HistogramFrm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declaring these fields WithEvents lets any method of this class that names one in a Handles
    ''' clause be hooked up when the field is assigned. Assigning a different control to a field
    ''' detaches those handlers from the old control and attaches them to the new one. Renaming a
    ''' field breaks every Handles clause that names it.
    ''' </summary>
    Friend WithEvents HistogramCheckBox1 As GALVITRO2.CheckBoxNC
    ''' <summary>
    ''' Every field here is declared without New, so each holds Nothing until a control is assigned
    ''' to it. Reading a member through one before then throws NullReferenceException, and any
    ''' Handles clause naming it stays detached until that assignment.
    ''' </summary>
    Friend WithEvents HistogramPanel2 As GALVITRO2.PanelNC
    Friend WithEvents HistogramSplitButton3 As GALVITRO2.SplitButton
    Friend WithEvents HistogramHeadingUnderline4 As GALVITRO2.HeadingUnderline
    Friend WithEvents HistogramPanel5 As GALVITRO2.PanelNC
    Friend WithEvents HistogramSpinBox6 As GALVITRO2.SpinBoxNC
    Friend WithEvents HistogramSpinBox7 As GALVITRO2.SpinBoxNC
    Friend WithEvents HistogramHeadingUnderline8 As GALVITRO2.HeadingUnderline
    Friend WithEvents HistogramLabel9 As GALVITRO2.LabelNC
    Friend WithEvents HistogramLabel10 As GALVITRO2.LabelNC
    Friend WithEvents HistogramLabel11 As GALVITRO2.LabelNC
    Friend WithEvents HistogramPanel12 As GALVITRO2.PanelNC
    Friend WithEvents HistogramSpinBox13 As GALVITRO2.SpinBoxNC
    Friend WithEvents HistogramSpinBox14 As GALVITRO2.SpinBoxNC
    Friend WithEvents HistogramSpinBox15 As GALVITRO2.SpinBoxNC
    Friend WithEvents HistogramSpinBox16 As GALVITRO2.SpinBoxNC
    Friend WithEvents HistogramHeadingUnderline17 As GALVITRO2.HeadingUnderline
    Friend WithEvents HistogramLabel18 As GALVITRO2.LabelNC
    Friend WithEvents HistogramLabel19 As GALVITRO2.LabelNC
    Friend WithEvents HistogramLabel20 As GALVITRO2.LabelNC
    Friend WithEvents HistogramLabel21 As GALVITRO2.LabelNC
    ''' <summary>
    ''' Friend makes these controls reachable from any code in the same assembly but not from
    ''' outside it, so renaming or retyping one can affect callers beyond this form.
    ''' </summary>
    Friend WithEvents HistogramTabPage22 As System.Windows.Forms.TabPage
    Friend WithEvents HistogramPanelLabelTop23 As GALVITRO2.PanelLabelTop
    Friend WithEvents HistogramPanel24 As GALVITRO2.PanelNC
    ''' <summary>
    ''' A TabPage shows nothing by itself. It appears only once it is added to a TabControl's
    ''' TabPages collection, and its tab caption comes from its Text property.
    ''' </summary>
    Friend WithEvents HistogramTabPage25 As System.Windows.Forms.TabPage
    Friend WithEvents HistogramPanelLabelTop26 As GALVITRO2.PanelLabelTop
    Friend WithEvents HistogramPanel27 As GALVITRO2.PanelNC
    Friend WithEvents HistogramButton28 As GALVITRO2.ButtonNC
    Friend WithEvents HistogramButton29 As GALVITRO2.ButtonNC
    Friend WithEvents HistogramLabel30 As GALVITRO2.LabelNC
    Friend WithEvents HistogramHeadingLine31 As GALVITRO2.HeadingLine
    Friend WithEvents HistogramButton32 As GALVITRO2.ButtonNC
    Friend WithEvents HistogramButton33 As GALVITRO2.ButtonNC
    Friend WithEvents HistogramListBox34 As GALVITRO2.ListBoxNC
    Friend WithEvents HistogramLabel35 As GALVITRO2.LabelNC
    ''' <summary>
    ''' Assigning a new TabPage to this field changes only which object the field refers to.
    ''' Controls already placed on the old page stay in that page's Controls collection, and the old
    ''' page stays wherever it was added, so both references must be updated together.
    ''' </summary>
    Friend WithEvents HistogramTabPage36 As System.Windows.Forms.TabPage
    Friend WithEvents HistogramPanelLabelTop37 As GALVITRO2.PanelLabelTop
    Friend WithEvents HistogramPanel38 As GALVITRO2.PanelNC
    Friend WithEvents HistogramHeadingUnderline39 As GALVITRO2.HeadingUnderline
    Friend WithEvents HistogramButton40 As GALVITRO2.ButtonNC
    Friend WithEvents HistogramPanel41 As GALVITRO2.PanelNC
    Friend WithEvents HistogramCheckBox42 As GALVITRO2.CheckBoxNC
    Friend WithEvents HistogramHeadingUnderline43 As GALVITRO2.HeadingUnderline
    Friend WithEvents HistogramCheckBox44 As GALVITRO2.CheckBoxNC
    Friend WithEvents HistogramComboBox45 As GALVITRO2.ComboBoxNC
    Friend WithEvents HistogramLabel46 As GALVITRO2.LabelNC
    Friend WithEvents HistogramComboBox47 As GALVITRO2.ComboBoxNC
    Friend WithEvents HistogramLabel48 As GALVITRO2.LabelNC
    Friend WithEvents HistogramLabel49 As GALVITRO2.LabelNC
    Friend WithEvents HistogramComboBox50 As GALVITRO2.ComboBoxNC
    Friend WithEvents HistogramComboBox51 As GALVITRO2.ComboBoxNC
    Friend WithEvents HistogramLabel52 As GALVITRO2.LabelNC
    Friend WithEvents HistogramPanel53 As GALVITRO2.PanelNC
    Friend WithEvents HistogramLabel54 As GALVITRO2.LabelNC
    Friend WithEvents HistogramSpinBox55 As GALVITRO2.SpinBoxNC
    Friend WithEvents HistogramSpinBox56 As GALVITRO2.SpinBoxNC
    Friend WithEvents HistogramHeadingUnderline57 As GALVITRO2.HeadingUnderline
    Friend WithEvents HistogramLabel58 As GALVITRO2.LabelNC
    Friend WithEvents HistogramTabPage59 As System.Windows.Forms.TabPage
    Friend WithEvents HistogramPanelLabelTop60 As GALVITRO2.PanelLabelTop
    Friend WithEvents HistogramTabPage61 As System.Windows.Forms.TabPage
    Friend WithEvents HistogramPanelLabelTop62 As GALVITRO2.PanelLabelTop
    ''' <summary>
    ''' A SplitContainer holds its two sides in its own Panel1 and Panel2. A control meant for
    ''' either side belongs in one of those panels' Controls collections, not in the
    ''' SplitContainer's own Controls collection. The splitter position decides how much room each
    ''' side gets.
    ''' </summary>
    Friend WithEvents HistogramSplitContainer63 As System.Windows.Forms.SplitContainer
    Friend WithEvents HistogramPanelBlueBorder64 As GALVITRO2.PanelBlueBorder
    Friend WithEvents HistogramPanel65 As GALVITRO2.PanelNC
    Friend WithEvents HistogramPanelBlueBorder66 As GALVITRO2.PanelBlueBorder
    Friend WithEvents HistogramPanel67 As GALVITRO2.PanelNC
    Friend WithEvents HistogramPictureBox68 As GALVITRO2.PictureBoxNC
    Friend WithEvents HistogramPanel69 As GALVITRO2.PanelNC
    Friend WithEvents HistogramCheckBox70 As GALVITRO2.CheckBoxNC
    Friend WithEvents HistogramPanelBlueBorder71 As GALVITRO2.PanelBlueBorder
    Friend WithEvents HistogramPanel72 As GALVITRO2.PanelNC
    Friend WithEvents HistogramPanelCurved73 As GALVITRO2.PanelCurvedNC
    ''' <summary>
    ''' A TableLayoutPanel ignores a child's Location and places each child in a cell. The cell is
    ''' set through Controls.Add with a column and row, or through SetCellPosition. With zero
    ''' columns and rows set, children are placed by the GrowStyle, so changing the column or row
    ''' count can move the controls inside it.
    ''' </summary>
    Friend WithEvents HistogramTableLayoutPanel74 As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' The order of these declarations does not affect where controls appear or how focus moves
    ''' between them. Z-order follows each parent's Controls collection order, and the Tab key
    ''' follows TabIndex, so reordering these lines changes neither.
    ''' </summary>
    Friend WithEvents HistogramButtonOrange75 As GALVITRO2.ButtonOrange
End Class
