<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class LineFormatFrm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control below is declared WithEvents, so any Handles clause binds through the field
    ''' name. Renaming or removing one of these fields breaks the handlers that name it, and
    ''' assigning another control to the field moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents _panelFormBack As GALVITRO2.PanelFormBack
    Friend WithEvents _blueBorderPanel01 As GALVITRO2.PanelBlueBorder
    Friend WithEvents _buttonPanel As Panel
    Friend WithEvents _buttonA As Button
    Friend WithEvents _buttonB As Button
    Friend WithEvents _splitButton01 As GALVITRO2.SplitButton
    Friend WithEvents _label01 As Label
    Friend WithEvents _splitButton02 As GALVITRO2.SplitButton
    Friend WithEvents _splitButton03 As GALVITRO2.SplitButton
    Friend WithEvents _label02 As Label
    Friend WithEvents _splitButton04 As GALVITRO2.SplitButton
    Friend WithEvents _label03 As Label
    Friend WithEvents _splitButton05 As GALVITRO2.SplitButton
    Friend WithEvents _label04 As Label
    Friend WithEvents _label05 As Label
    Friend WithEvents _label06 As Label
    Friend WithEvents _label07 As Label
    Friend WithEvents _splitButton06 As GALVITRO2.SplitButton
    Friend WithEvents _splitButton07 As GALVITRO2.SplitButton
    Friend WithEvents _splitButton08 As GALVITRO2.SplitButton
    Friend WithEvents _splitButton09 As GALVITRO2.SplitButton
    Friend WithEvents _splitButton10 As GALVITRO2.SplitButton
    Friend WithEvents _splitButton11 As GALVITRO2.SplitButton
    Friend WithEvents _splitButton12 As GALVITRO2.SplitButton
    Friend WithEvents _splitButton13 As GALVITRO2.SplitButton
    Friend WithEvents _label08 As Label
    Friend WithEvents _splitButton14 As GALVITRO2.SplitButton
    Friend WithEvents _label09 As Label
    Friend WithEvents _splitButton15 As GALVITRO2.SplitButton
    Friend WithEvents _label10 As Label
    Friend WithEvents _splitButton16 As GALVITRO2.SplitButton
    Friend WithEvents _label11 As Label
    Friend WithEvents _label12 As Label
    Friend WithEvents _label13 As Label
    Friend WithEvents _label14 As Label
    Friend WithEvents _label15 As Label
    Friend WithEvents _splitButton17 As GALVITRO2.SplitButton
    Friend WithEvents _label16 As Label
    Friend WithEvents _splitButton18 As GALVITRO2.SplitButton
    Friend WithEvents _label17 As Label
    Friend WithEvents _splitButton19 As GALVITRO2.SplitButton
    Friend WithEvents _splitButton20 As GALVITRO2.SplitButton
    Friend WithEvents _label18 As Label
    Friend WithEvents _splitButton21 As GALVITRO2.SplitButton
    Friend WithEvents _splitButton22 As GALVITRO2.SplitButton
    Friend WithEvents _splitButton23 As GALVITRO2.SplitButton
    Friend WithEvents _splitButton24 As GALVITRO2.SplitButton
    Friend WithEvents _splitButton25 As GALVITRO2.SplitButton
    Friend WithEvents _splitButton26 As GALVITRO2.SplitButton
    Friend WithEvents _splitButton27 As GALVITRO2.SplitButton
    Friend WithEvents _splitButton28 As GALVITRO2.SplitButton
    Friend WithEvents _splitButton29 As GALVITRO2.SplitButton
    Friend WithEvents _splitButton30 As GALVITRO2.SplitButton
    Friend WithEvents _splitButton31 As GALVITRO2.SplitButton
    Friend WithEvents _label19 As Label
    Friend WithEvents _splitButton32 As GALVITRO2.SplitButton
    Friend WithEvents _splitButton33 As GALVITRO2.SplitButton
    Friend WithEvents _label20 As Label
    Friend WithEvents _label21 As Label
    Friend WithEvents _label22 As Label
    Friend WithEvents _label23 As Label
    Friend WithEvents _label24 As Label
    Friend WithEvents _label25 As Label
    Friend WithEvents _label26 As Label
    Friend WithEvents _label27 As Label
    Friend WithEvents _splitButton34 As GALVITRO2.SplitButton
    Friend WithEvents _label28 As Label
    Friend WithEvents _splitButton35 As GALVITRO2.SplitButton
    Friend WithEvents _splitButton36 As GALVITRO2.SplitButton
    Friend WithEvents _label29 As Label
    Friend WithEvents _label30 As Label
    Friend WithEvents _splitButton37 As GALVITRO2.SplitButton
    Friend WithEvents _label31 As Label
    Friend WithEvents _label32 As Label
    Friend WithEvents _label33 As Label
    Friend WithEvents _label34 As Label
    Friend WithEvents _label35 As Label
    Friend WithEvents _label36 As Label
    Friend WithEvents _label37 As Label
    Friend WithEvents _label38 As Label
    ''' <summary>
    ''' The _formLabel and _formSplitButton fields share one number series across both control
    ''' types, for example 07 for a label and then 08 for a split button. The number gives a place
    ''' in that series, not a count of each type.
    ''' </summary>
    Friend WithEvents _formLabel01 As Label
    Friend WithEvents _formLabel02 As Label
    Friend WithEvents _formLabel03 As Label
    Friend WithEvents _formLabel04 As Label
    Friend WithEvents _formLabel05 As Label
    Friend WithEvents _formLabel06 As Label
    Friend WithEvents _formLabel07 As Label
    Friend WithEvents _formSplitButton08 As GALVITRO2.SplitButton
    Friend WithEvents _formSplitButton09 As GALVITRO2.SplitButton
    Friend WithEvents _formSplitButton10 As GALVITRO2.SplitButton
    Friend WithEvents _formSplitButton11 As GALVITRO2.SplitButton
    Friend WithEvents _formSplitButton12 As GALVITRO2.SplitButton
    Friend WithEvents _formSplitButton13 As GALVITRO2.SplitButton
    Friend WithEvents _formSplitButton14 As GALVITRO2.SplitButton
    Friend WithEvents _formSplitButton15 As GALVITRO2.SplitButton
    Friend WithEvents _formSplitButton16 As GALVITRO2.SplitButton
    Friend WithEvents _formSplitButton17 As GALVITRO2.SplitButton
    Friend WithEvents _formSplitButton18 As GALVITRO2.SplitButton
    Friend WithEvents _formSplitButton19 As GALVITRO2.SplitButton
    Friend WithEvents _formSplitButton20 As GALVITRO2.SplitButton
    Friend WithEvents _formSplitButton21 As GALVITRO2.SplitButton
    Friend WithEvents _formSplitButton22 As GALVITRO2.SplitButton
    Friend WithEvents _formSplitButton23 As GALVITRO2.SplitButton
    Friend WithEvents _formLabel24 As Label
    Friend WithEvents _formLabel25 As Label
    Friend WithEvents _formLabel26 As Label
    Friend WithEvents _formLabel27 As Label
    Friend WithEvents _formLabel28 As Label
    Friend WithEvents _formLabel29 As Label
    Friend WithEvents _formLabel30 As Label
    Friend WithEvents _formLabel31 As Label
    Friend WithEvents _formSplitButton32 As GALVITRO2.SplitButton
    Friend WithEvents _formLabel33 As Label
    Friend WithEvents _formSplitButton34 As GALVITRO2.SplitButton
    Friend WithEvents _formLabel35 As Label
    Friend WithEvents _formSplitButton36 As GALVITRO2.SplitButton
    Friend WithEvents _formLabel37 As Label
    Friend WithEvents _formSplitButton38 As GALVITRO2.SplitButton
    Friend WithEvents _formLabel39 As Label
    Friend WithEvents _formLabel40 As Label
    Friend WithEvents _formLabel41 As Label
    Friend WithEvents _formLabel42 As Label
    Friend WithEvents _formLabel43 As Label
    Friend WithEvents _formSplitButton44 As GALVITRO2.SplitButton
    Friend WithEvents _formSplitButton45 As GALVITRO2.SplitButton
    Friend WithEvents _formSplitButton46 As GALVITRO2.SplitButton
    Friend WithEvents _formSplitButton47 As GALVITRO2.SplitButton
    Friend WithEvents _formSplitButton48 As GALVITRO2.SplitButton
    Friend WithEvents _formSplitButton49 As GALVITRO2.SplitButton
    Friend WithEvents _formSplitButton50 As GALVITRO2.SplitButton
    Friend WithEvents _formSplitButton51 As GALVITRO2.SplitButton
    Friend WithEvents _formSplitButton52 As GALVITRO2.SplitButton
    Friend WithEvents _formSplitButton53 As GALVITRO2.SplitButton
    Friend WithEvents _formSplitButton54 As GALVITRO2.SplitButton
    Friend WithEvents _formSplitButton55 As GALVITRO2.SplitButton
    Friend WithEvents _formLabel56 As Label
    Friend WithEvents _formLabel57 As Label
    Friend WithEvents _formLabel58 As Label
    Friend WithEvents _formLabel59 As Label
    Friend WithEvents _formLabel60 As Label
    Friend WithEvents _formLabel61 As Label
    Friend WithEvents _formLabel62 As Label
    Friend WithEvents _formLabel63 As Label
    Friend WithEvents _formLabel64 As Label
    Friend WithEvents _formLabel65 As Label
    Friend WithEvents _formLabel66 As Label
    Friend WithEvents _formLabel67 As Label
    Friend WithEvents _formLabel68 As Label
    Friend WithEvents _formLabel69 As Label
    Friend WithEvents _formLabel70 As Label
    Friend WithEvents _formLabel71 As Label
    Friend WithEvents _formSplitButton72 As GALVITRO2.SplitButton
    Friend WithEvents _formSplitButton73 As GALVITRO2.SplitButton
    Friend WithEvents _formSplitButton74 As GALVITRO2.SplitButton
    Friend WithEvents _formSplitButton75 As GALVITRO2.SplitButton
    Friend WithEvents _formSplitButton76 As GALVITRO2.SplitButton
    Friend WithEvents _formSplitButton77 As GALVITRO2.SplitButton
    Friend WithEvents _formSplitButton78 As GALVITRO2.SplitButton
    Friend WithEvents _formSplitButton79 As GALVITRO2.SplitButton
    Friend WithEvents _formSplitButton80 As GALVITRO2.SplitButton
    Friend WithEvents _formSplitButton81 As GALVITRO2.SplitButton
    Friend WithEvents _formSplitButton82 As GALVITRO2.SplitButton
    Friend WithEvents _formSplitButton83 As GALVITRO2.SplitButton
    Friend WithEvents _formSplitButton84 As GALVITRO2.SplitButton
    Friend WithEvents _lineFormatButton2 As GALVITRO2.SplitButton
    Friend WithEvents _lineFormatButton3 As GALVITRO2.SplitButton
    Friend WithEvents _lineFormatButton4 As GALVITRO2.SplitButton
    Friend WithEvents _formatLabel1 As Label
    Friend WithEvents _formatLabel2 As Label
    Friend WithEvents _formatLabel3 As Label
    Friend WithEvents _formatLabel4 As Label
    Friend WithEvents _formatLabel5 As Label
    Friend WithEvents _formatLabel6 As Label
    Friend WithEvents _formatLabel7 As Label
    Friend WithEvents _formatLabel8 As Label
    Friend WithEvents _formatLabel9 As Label
    Friend WithEvents _formatLabel10 As Label
    Friend WithEvents _formatLabel11 As Label
    Friend WithEvents _formatLabel12 As Label
    Friend WithEvents _formatLabel13 As Label
    Friend WithEvents _formatLabel14 As Label
    Friend WithEvents _formatLabel15 As Label
    Friend WithEvents _formatLabel16 As Label
    Friend WithEvents _formatButton5 As GALVITRO2.SplitButton
    Friend WithEvents _formatButton6 As GALVITRO2.SplitButton
    Friend WithEvents _formatButton7 As GALVITRO2.SplitButton
    Friend WithEvents _formatButton8 As GALVITRO2.SplitButton
    Friend WithEvents _formatButton9 As GALVITRO2.SplitButton
    Friend WithEvents _formatButton10 As GALVITRO2.SplitButton
    Friend WithEvents _formatButton11 As GALVITRO2.SplitButton
    Friend WithEvents _formatButton12 As GALVITRO2.SplitButton
    Friend WithEvents _formatButton13 As GALVITRO2.SplitButton
    Friend WithEvents _formatButton14 As GALVITRO2.SplitButton
    Friend WithEvents _formatButton15 As GALVITRO2.SplitButton
    Friend WithEvents _formatButton16 As GALVITRO2.SplitButton
    Friend WithEvents _formatButton17 As GALVITRO2.SplitButton
    Friend WithEvents _formatButton18 As GALVITRO2.SplitButton
    Friend WithEvents _formatButton19 As GALVITRO2.SplitButton
    Friend WithEvents _formatButton20 As GALVITRO2.SplitButton
    Friend WithEvents _formatLabel17 As Label
    Friend WithEvents _formatLabel18 As Label
    Friend WithEvents _formatLabel19 As Label
    Friend WithEvents _formatLabel20 As Label
    Friend WithEvents _formatLabel21 As Label
    Friend WithEvents _formatLabel22 As Label
    Friend WithEvents _formatLabel23 As Label
    Friend WithEvents _formatLabel24 As Label
    Friend WithEvents _animationTimer As Timer
    Friend WithEvents _headingUnderline01 As GALVITRO2.HeadingUnderline
    Friend WithEvents _mainTabControl As GALVITRO2.TabControlNC
    Friend WithEvents _tabPage01 As TabPage
    Friend WithEvents _tabPage02 As TabPage
    Friend WithEvents _panel1 As GALVITRO2.PanelNC
    Friend WithEvents _panel2 As GALVITRO2.PanelNC
    Friend WithEvents _tabPage03 As TabPage
    Friend WithEvents _panel3 As GALVITRO2.PanelNC
    Friend WithEvents _tabPage04 As TabPage
    Friend WithEvents _panel4 As GALVITRO2.PanelNC
    Friend WithEvents _tabPage05 As TabPage
    Friend WithEvents _panel5 As GALVITRO2.PanelNC
    Friend WithEvents _panel6 As GALVITRO2.PanelNC
    Friend WithEvents _panel7 As GALVITRO2.PanelNC
    Friend WithEvents _panel8 As GALVITRO2.PanelNC
    Friend WithEvents _headingUnderline02 As GALVITRO2.HeadingUnderline
    Friend WithEvents _panel9 As GALVITRO2.PanelNC
    Friend WithEvents _dropDownButton1 As GALVITRO2.DropDownButton
    Friend WithEvents _panel10 As GALVITRO2.PanelNC
    Friend WithEvents _spinBox1 As GALVITRO2.SpinBoxNC
    Friend WithEvents _labelNC1 As GALVITRO2.LabelNC
    Friend WithEvents _spinBox2 As GALVITRO2.SpinBoxNC
    Friend WithEvents _labelNC2 As GALVITRO2.LabelNC
    Friend WithEvents _formatLabel25 As Label
    Friend WithEvents _formatLabel27 As Label
    Friend WithEvents _formatLabel28 As Label
    Friend WithEvents _splitContainer1 As SplitContainer
    Friend WithEvents _blueBorderPanel02 As GALVITRO2.PanelBlueBorder
    Friend WithEvents _panel11 As GALVITRO2.PanelNC
    Friend WithEvents _notesBox As RichTextBox

    ''' <summary>
    ''' Friend makes these fields reachable from any code in the same assembly, not only from this
    ''' form. Changing what one of them holds or means can therefore affect callers outside this
    ''' class.
    ''' </summary>
    Friend _modified As Boolean
    Friend _lineGroups As ChartModel.LineGroupsStructure
    Friend _lineAddEnds As ChartModel.LineAddEndsType
    Friend _lineGroups2 As ChartModel.LineGroupsStructure
    Friend _symbolGroups As ChartModel.SymbolGroupsStructure
    ''' <summary>
    ''' A String field starts as Nothing, not as an empty string. Calling a member such as Length on
    ''' it before it is assigned throws.
    ''' </summary>
    Friend Form1_Language As String
    ''' <summary>
    ''' Integer fields start at 0, so before assignment _itemIndex reads the same as a real first
    ''' index and the two cannot be told apart.
    ''' </summary>
    Friend _itemIndex As Integer
    ''' <summary>
    ''' IsLoaded starts False because Boolean fields default to False.
    ''' </summary>
    Friend IsLoaded As Boolean
    ''' <summary>
    ''' _currentIndex also starts at 0 and carries the same ambiguity if it is read before anything
    ''' sets it.
    ''' </summary>
    Private _currentIndex As Integer
    Private PreviousTabIndex As Boolean
    Private _tempValue1 As Integer
    Private _tempValue2 As Integer
    Private _tempValue3 As Integer
    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until some code creates it, and indexing it
    ''' or looping over it with For Each before then throws NullReferenceException.
    ''' </summary>
    Private _splitButtons() As GALVITRO2.SplitButton
End Class
