Imports System.Math
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports VB = Microsoft.VisualBasic
Imports Nevron.GraphicsCore
Imports GALVITRO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ScatterPlotFrm1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private Components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each Friend WithEvents field is wrapped in a property. Assigning a new control to it moves
    ''' every Handles-clause handler from the old control to the new one, and setting it to Nothing
    ''' disconnects them. Handlers attach as soon as the field is assigned, so change events can
    ''' fire while the controls are still getting their initial property values. Changing a field's
    ''' declared type stops compilation of any Handles clause that names an event the new type does
    ''' not have.
    ''' </summary>
    Friend WithEvents FormBackPanel As PanelFormBack
    ''' <summary>
    ''' Assigning a SplitterDistance that would leave Panel1 smaller than Panel1MinSize or Panel2
    ''' smaller than Panel2MinSize throws InvalidOperationException. This can happen, for example,
    ''' while the container is narrower than both minimum sizes together.
    ''' </summary>
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' Panel1 and Panel2 are created by the SplitContainer itself and cannot be replaced by other
    ''' panels, so child controls go into SplitContainer2.Panel1.Controls or
    ''' SplitContainer2.Panel2.Controls. With Orientation set to Vertical, SplitterDistance counts
    ''' pixels from the left edge. With Orientation set to Horizontal, it counts them from the top,
    ''' so switching Orientation changes which dimension the same number measures. While FixedPanel
    ''' is None, resizing the container moves the splitter so that both panels keep their
    ''' proportion.
    ''' </summary>
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' This declaration fixes only the type of object the field can hold, not where the control
    ''' sits or which parent holds it. Assigning another object to the field does not take the old
    ''' control out of its parent's Controls collection and does not put the new one in. The old
    ''' control stays on screen, while the Handles-clause handlers move with the field to the new
    ''' object.
    ''' </summary>
    Friend WithEvents BlueBorderPanel1 As PanelBlueBorder
    Friend WithEvents PanelLeft As PanelNC
    Friend WithEvents BlueBorderPanel2 As PanelBlueBorder
    Friend WithEvents NcPanel2 As PanelNC
    ''' <summary>
    ''' One method can list several WithEvents fields in a single Handles clause, as long as each
    ''' field's type declares the named event. That method then serves all of them and gets the
    ''' raising control as sender. A test such as sender Is NcButton1 tells them apart, because
    ''' sender and the field refer to the same object. A handler that is named in Handles and also
    ''' attached with AddHandler runs twice for each event.
    ''' </summary>
    Friend WithEvents NcButton1 As ButtonNC
    Friend WithEvents NcButton2 As ButtonNC
    ''' <summary>
    ''' Handles may only name a WithEvents field declared in this class or in a base class. If one
    ''' of these fields is renamed by a plain text edit instead of a rename tool, every Handles
    ''' clause that still uses the old name stops compiling.
    ''' </summary>
    Friend WithEvents OrangeButton2 As ButtonOrange
    Friend WithEvents OrangeButton3 As ButtonOrange
    Friend WithEvents OrangeButton4 As ButtonOrange
    Friend WithEvents OrangeButton5 As ButtonOrange
    Friend WithEvents OrangeButton6 As ButtonOrange
    Friend WithEvents OrangeButton7 As ButtonOrange
    Friend WithEvents OrangeButton8 As ButtonOrange
    Friend WithEvents OrangeButton9 As ButtonOrange
    ''' <summary>
    ''' The numbers at the end of these names decide nothing about layout. Tab order follows each
    ''' control's TabIndex within its own parent. Z-order follows the control's position in its
    ''' parent's Controls collection, where index 0 is drawn on top. The order in which fields are
    ''' declared here affects neither.
    ''' </summary>
    Friend WithEvents OrangeButton10 As ButtonOrange
    ''' <summary>
    ''' Setting a TabPage's Visible to False does not hide its tab header. A page disappears only
    ''' when it is removed from TabPages, and SelectedIndex becomes -1 when no page remains.
    ''' </summary>
    Friend WithEvents MainTabControl As System.Windows.Forms.TabControl
    ''' <summary>
    ''' A TabPage shows its contents only while it is the selected page of the TabControl whose
    ''' TabPages collection holds it. The tabs appear left to right in collection order, so
    ''' SelectedIndex 0 means the first page in that collection, which need not be TabPage1. Child
    ''' controls on a page that has never been shown may not have their window handles yet, so
    ''' anything that needs a handle can act differently until the page is first selected.
    ''' </summary>
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents LabelTopPanel1 As PanelLabelTop
    ''' <summary>
    ''' Selecting a page in code, through SelectedTab or SelectedIndex, raises the same Deselecting,
    ''' Selecting, Deselected, Selected and SelectedIndexChanged events as a mouse click does. If a
    ''' Selecting handler sets e.Cancel to True, the previous page stays selected, whether the
    ''' change came from the user or from code.
    ''' </summary>
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents LabelTopPanel2 As PanelLabelTop
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents LabelTopPanel3 As PanelLabelTop
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents LabelTopPanel4 As PanelLabelTop
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents LabelTopPanel5 As PanelLabelTop
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents LabelTopPanel6 As PanelLabelTop
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents LabelTopPanel7 As PanelLabelTop
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents LabelTopPanel8 As PanelLabelTop
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents LabelTopPanel9 As PanelLabelTop
    ''' <summary>
    ''' When one control holds another in its Controls collection, disposing the outer control also
    ''' disposes the inner one. While the outer control is hidden, the inner one's Visible reads
    ''' False even if True was assigned to it. Reading Visible therefore tells whether the control
    ''' can actually be seen, not what value was last set.
    ''' </summary>
    Friend WithEvents NcPanel3 As PanelNC
    Friend WithEvents NcPanel4 As PanelNC
    ''' <summary>
    ''' A ToolTip is a component, not a control. It is not in any Controls collection and is not
    ''' disposed with the controls it describes.
    ''' </summary>
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents NcPanel5 As PanelNC
    Friend WithEvents NcLabel1 As LabelNC
    Friend WithEvents NcLabel2 As LabelNC
    Friend WithEvents NcLabel3 As LabelNC
    Friend WithEvents NcLabel4 As LabelNC
    ''' <summary>
    ''' A standard CheckBox raises CheckedChanged whenever Checked changes, including when code sets
    ''' it, and a handler cannot tell from the event alone whether a user clicked. Assigning the
    ''' value Checked already has raises nothing, so setting True on a box that is already checked
    ''' runs no handler.
    ''' </summary>
    Friend WithEvents NcCheckBox1 As CheckBoxNC
    Friend WithEvents NcCheckBox2 As CheckBoxNC
    Friend WithEvents NcCheckBox3 As CheckBoxNC
    Friend WithEvents NcCheckBox4 As CheckBoxNC
    Friend WithEvents NcCheckBox5 As CheckBoxNC
    Friend WithEvents NcCheckBox6 As CheckBoxNC
    Friend WithEvents NcCheckBox7 As CheckBoxNC
    Friend WithEvents NcCheckBox8 As CheckBoxNC
    Friend WithEvents NcCheckBox9 As CheckBoxNC
    Friend WithEvents NcCheckBox10 As CheckBoxNC
    ''' <summary>
    ''' When several docked controls share one parent, docking is laid out from the back of the
    ''' Controls collection to the front. The control at the highest index claims its edge first,
    ''' and the control at index 0 gets whatever space is left. Reordering controls in that
    ''' collection therefore changes how docked panels share the space.
    ''' </summary>
    Friend WithEvents BlueTopPanel As PanelBlueTop
    Friend WithEvents NcLabel5 As LabelNC
    Friend WithEvents NcLabel6 As LabelNC
    Friend WithEvents HeadingLine1 As HeadingLine
    Friend WithEvents HeadingUnderline2 As HeadingUnderline
    Friend WithEvents NcLabel7 As LabelNC
    Friend WithEvents NcLabel8 As LabelNC
    ''' <summary>
    ''' For a standard ComboBox, SelectedIndex is -1 when nothing is selected, and assigning -1
    ''' clears the selection. Valid indexes run from 0 to Items.Count - 1, and a larger value throws
    ''' ArgumentOutOfRangeException; with three items, 0 to 2 work and 3 throws. Setting
    ''' SelectedIndex in code raises SelectedIndexChanged just as a user's choice does.
    ''' </summary>
    Friend WithEvents NcComboBox1 As ComboBoxNC
    Friend WithEvents NcComboBox2 As ComboBoxNC
    Friend WithEvents NcLabel9 As LabelNC
    Friend WithEvents NcPanel6 As PanelNC
    Friend WithEvents NcCheckBox11 As CheckBoxNC
    Friend WithEvents NcCheckBox12 As CheckBoxNC
    Friend WithEvents NcComboBox3 As ComboBoxNC
    Friend WithEvents NcButton3 As ButtonNC
    Friend WithEvents NcPanel7 As PanelNC
    Friend WithEvents NcCheckBox13 As CheckBoxNC
    Friend WithEvents NcCheckBox14 As CheckBoxNC
    Friend WithEvents NcComboBox4 As ComboBoxNC
    Friend WithEvents NcButton4 As ButtonNC
    Friend WithEvents NcComboBox5 As ComboBoxNC
    Friend WithEvents NcButton5 As ButtonNC
    Friend WithEvents NcButton6 As ButtonNC
    Friend WithEvents NcCheckBox15 As CheckBoxNC
    Friend WithEvents NcCheckBox16 As CheckBoxNC
    Friend WithEvents NcButton7 As ButtonNC
    Friend WithEvents NcButton8 As ButtonNC
    Friend WithEvents NcComboBox6 As ComboBoxNC
    Friend WithEvents NcCheckBox17 As CheckBoxNC
    Friend WithEvents NcComboBox7 As ComboBoxNC
    Friend WithEvents NcComboBox8 As ComboBoxNC
    Friend WithEvents NcCheckBox18 As CheckBoxNC
    Friend WithEvents NcCheckBox19 As CheckBoxNC
    Friend WithEvents NcComboBox9 As ComboBoxNC
    Friend WithEvents NcButton9 As ButtonNC
    ''' <summary>
    ''' Once SplitButtonList has been filled with these fields, one loop can set properties on all
    ''' the buttons or attach handlers with AddHandler. A handler attached that way stays on that
    ''' object until RemoveHandler is called on the same object. Replacing the field or the array
    ''' entry does not move that subscription to the new button, unlike a Handles clause.
    ''' </summary>
    Friend WithEvents SplitButton1 As SplitButton
    Friend WithEvents SplitButton2 As SplitButton
    Friend WithEvents NcCheckBox20 As CheckBoxNC
    Friend WithEvents NcCheckBox21 As CheckBoxNC
    Friend WithEvents NcCheckBox22 As CheckBoxNC
    Friend WithEvents NcCheckBox23 As CheckBoxNC
    Friend WithEvents NcCheckBox24 As CheckBoxNC
    Friend WithEvents NcCheckBox25 As CheckBoxNC
    Friend WithEvents NcCheckBox26 As CheckBoxNC
    Friend WithEvents NcCheckBox27 As CheckBoxNC
    Friend WithEvents NcCheckBox28 As CheckBoxNC
    Friend WithEvents NcCheckBox29 As CheckBoxNC
    Friend WithEvents NcCheckBox30 As CheckBoxNC
    Friend WithEvents NcCheckBox31 As CheckBoxNC
    Friend WithEvents NcCheckBox32 As CheckBoxNC
    Friend WithEvents NcCheckBox33 As CheckBoxNC
    Friend WithEvents NcCheckBox34 As CheckBoxNC
    Friend WithEvents NcCheckBox35 As CheckBoxNC
    Friend WithEvents NcCheckBox36 As CheckBoxNC
    Friend WithEvents NcCheckBox37 As CheckBoxNC
    Friend WithEvents NcCheckBox38 As CheckBoxNC
    Friend WithEvents NcCheckBox39 As CheckBoxNC
    Friend WithEvents NcCheckBox40 As CheckBoxNC
    Friend WithEvents SplitButton3 As SplitButton
    Friend WithEvents SplitButton4 As SplitButton
    Friend WithEvents SplitButton5 As SplitButton
    Friend WithEvents SplitButton6 As SplitButton
    Friend WithEvents SplitButton7 As SplitButton
    ''' <summary>
    ''' A label placed beside an input is tied to it only by screen position. On a standard Label
    ''' with UseMnemonic True, an ampersand in Text marks an access key, and pressing that key moves
    ''' focus to the next control after the label in tab order. A literal ampersand must be written
    ''' as &amp;&amp;.
    ''' </summary>
    Friend WithEvents NcLabel10 As LabelNC
    Friend WithEvents SplitButton8 As SplitButton
    Friend WithEvents NcLabel11 As LabelNC
    Friend WithEvents SplitButton9 As SplitButton
    Friend WithEvents NcLabel12 As LabelNC
    Friend WithEvents SplitButton10 As SplitButton
    Friend WithEvents NcLabel13 As LabelNC
    Friend WithEvents SplitButton11 As SplitButton
    Friend WithEvents NcLabel14 As LabelNC
    Friend WithEvents SplitButton12 As SplitButton
    Friend WithEvents NcLabel15 As LabelNC
    Friend WithEvents SplitButton13 As SplitButton
    Friend WithEvents SplitButton14 As SplitButton
    Friend WithEvents SplitButton15 As SplitButton
    Friend WithEvents SplitButton16 As SplitButton
    Friend WithEvents SplitButton17 As SplitButton
    Friend WithEvents SplitButton18 As SplitButton
    Friend WithEvents SplitButton19 As SplitButton
    Friend WithEvents SplitButton20 As SplitButton
    Friend WithEvents SplitButton21 As SplitButton
    Friend WithEvents SplitButton22 As SplitButton
    Friend WithEvents NcPanel8 As PanelNC
    Friend WithEvents NcPanel9 As PanelNC
    Friend WithEvents NcPanel10 As PanelNC
    Friend WithEvents NcPanel11 As PanelNC
    Friend WithEvents NcPanel12 As PanelNC
    Friend WithEvents NcPanel13 As PanelNC
    Friend WithEvents NcPanel14 As PanelNC
    Friend WithEvents NcPanel15 As PanelNC
    Friend WithEvents NcPanel16 As PanelNC
    Friend WithEvents NcPanel17 As PanelNC
    Friend WithEvents NcPanel18 As PanelNC
    ''' <summary>
    ''' On a standard CheckBox with ThreeState True, CheckState can be Indeterminate, and Checked
    ''' then reads True. Code that tests only Checked treats Indeterminate the same as Checked, so
    ''' telling the three states apart means reading CheckState.
    ''' </summary>
    Friend WithEvents NcCheckBox41 As CheckBoxNC
    Friend WithEvents NcCheckBox42 As CheckBoxNC
    Friend WithEvents NcPanel19 As PanelNC
    Friend WithEvents NcButton10 As ButtonNC
    Friend WithEvents NcComboBox10 As ComboBoxNC
    Friend WithEvents NcButton11 As ButtonNC
    Friend WithEvents NcComboBox11 As ComboBoxNC
    Friend WithEvents NcCheckBox43 As CheckBoxNC
    Friend WithEvents NcCheckBox44 As CheckBoxNC
    Friend WithEvents NcCheckBox45 As CheckBoxNC
    Friend WithEvents NcPanel20 As PanelNC
    Friend WithEvents NcCheckBox46 As CheckBoxNC
    Friend WithEvents NcCheckBox47 As CheckBoxNC
    Friend WithEvents NcButton12 As ButtonNC
    Friend WithEvents NcButton13 As ButtonNC
    Friend WithEvents NcButton14 As ButtonNC
    Friend WithEvents NcButton15 As ButtonNC
    Friend WithEvents NcComboBox12 As ComboBoxNC
    Friend WithEvents NcButton16 As ButtonNC
    Friend WithEvents NcComboBox13 As ComboBoxNC
    Friend WithEvents NcButton17 As ButtonNC
    Friend WithEvents NcButton18 As ButtonNC
    Friend WithEvents NcCheckBox48 As CheckBoxNC
    Friend WithEvents NcButton19 As ButtonNC
    Friend WithEvents NcCheckBox49 As CheckBoxNC
    Friend WithEvents NcCheckBox50 As CheckBoxNC
    Friend WithEvents NcLabel16 As LabelNC
    Friend WithEvents NcLabel17 As LabelNC
    Friend WithEvents NcLabel18 As LabelNC
    Friend WithEvents NcLabel20 As LabelNC
    Friend WithEvents NcLabel21 As LabelNC
    Friend WithEvents NcLabel23 As LabelNC
    Friend WithEvents NcLabel24 As LabelNC
    Friend WithEvents NcLabel25 As LabelNC
    Friend WithEvents NcLabel26 As LabelNC
    Friend WithEvents NcLabel27 As LabelNC
    Friend WithEvents NcLabel28 As LabelNC
    Friend WithEvents NcLabel29 As LabelNC
    Friend WithEvents NcLabel30 As LabelNC
    Friend WithEvents NcLabel31 As LabelNC
    Friend WithEvents NcLabel32 As LabelNC
    Friend WithEvents NcLabel33 As LabelNC
    Friend WithEvents NcLabel34 As LabelNC
    Friend WithEvents NcLabel36 As LabelNC
    Friend WithEvents NcLabel37 As LabelNC
    Friend WithEvents SplitButton23 As SplitButton
    Friend WithEvents SplitButton24 As SplitButton
    Friend WithEvents SplitButton25 As SplitButton
    Friend WithEvents SplitButton26 As SplitButton
    Friend WithEvents SplitButton27 As SplitButton
    Friend WithEvents SplitButton28 As SplitButton
    Friend WithEvents SplitButton29 As SplitButton
    Friend WithEvents SplitButton30 As SplitButton
    Friend WithEvents NcLabel38 As LabelNC
    Friend WithEvents NcLabel39 As LabelNC
    Friend WithEvents NcLabel40 As LabelNC
    Friend WithEvents NcLabel41 As LabelNC
    Friend WithEvents NcLabel42 As LabelNC
    Friend WithEvents NcLabel43 As LabelNC
    Friend WithEvents NcLabel45 As LabelNC
    Friend WithEvents SplitButton31 As SplitButton
    Friend WithEvents SplitButton32 As SplitButton
    Friend WithEvents SplitButton33 As SplitButton
    Friend WithEvents SplitButton34 As SplitButton
    Friend WithEvents SplitButton35 As SplitButton
    Friend WithEvents SplitButton36 As SplitButton
    Friend WithEvents SplitButton37 As SplitButton
    Friend WithEvents SplitButton38 As SplitButton
    Friend WithEvents NcLabel46 As LabelNC
    Friend WithEvents NcLabel47 As LabelNC
    Friend WithEvents NcLabel48 As LabelNC
    Friend WithEvents NcLabel49 As LabelNC
    Friend WithEvents NcLabel50 As LabelNC
    Friend WithEvents NcLabel51 As LabelNC
    Friend WithEvents NcLabel53 As LabelNC
    Friend WithEvents SplitButton39 As SplitButton
    Friend WithEvents SplitButton40 As SplitButton
    Friend WithEvents SplitButton41 As SplitButton
    Friend WithEvents SplitButton42 As SplitButton
    Friend WithEvents SplitButton43 As SplitButton
    Friend WithEvents SplitButton44 As SplitButton
    Friend WithEvents SplitButton46 As SplitButton
    Friend WithEvents NcLabel54 As LabelNC
    Friend WithEvents NcLabel55 As LabelNC
    Friend WithEvents NcLabel56 As LabelNC
    Friend WithEvents NcLabel57 As LabelNC
    Friend WithEvents NcLabel58 As LabelNC
    Friend WithEvents NcLabel59 As LabelNC
    Friend WithEvents NcLabel60 As LabelNC
    Friend WithEvents NcLabel61 As LabelNC
    Friend WithEvents SplitButton47 As SplitButton
    Friend WithEvents SplitButton48 As SplitButton
    Friend WithEvents SplitButton49 As SplitButton
    Friend WithEvents SplitButton50 As SplitButton
    Friend WithEvents SplitButton51 As SplitButton
    Friend WithEvents SplitButton52 As SplitButton
    Friend WithEvents SplitButton53 As SplitButton
    Friend WithEvents SplitButton54 As SplitButton
    Friend WithEvents NcLabel62 As LabelNC
    Friend WithEvents NcLabel63 As LabelNC
    Friend WithEvents NcLabel64 As LabelNC
    Friend WithEvents NcLabel65 As LabelNC
    Friend WithEvents NcLabel66 As LabelNC
    Friend WithEvents NcLabel67 As LabelNC
    Friend WithEvents NcLabel68 As LabelNC
    Friend WithEvents NcLabel69 As LabelNC
    Friend WithEvents SplitButton55 As SplitButton
    Friend WithEvents SplitButton56 As SplitButton
    Friend WithEvents SplitButton57 As SplitButton
    Friend WithEvents SplitButton58 As SplitButton
    Friend WithEvents SplitButton59 As SplitButton
    Friend WithEvents SplitButton60 As SplitButton
    Friend WithEvents SplitButton61 As SplitButton
    Friend WithEvents SplitButton62 As SplitButton
    Friend WithEvents NcLabel70 As LabelNC
    Friend WithEvents NcLabel71 As LabelNC
    Friend WithEvents NcLabel72 As LabelNC
    Friend WithEvents NcLabel73 As LabelNC
    Friend WithEvents NcLabel74 As LabelNC
    Friend WithEvents NcLabel75 As LabelNC
    Friend WithEvents NcLabel76 As LabelNC
    Friend WithEvents NcLabel77 As LabelNC
    Friend WithEvents SplitButton63 As SplitButton
    Friend WithEvents SplitButton64 As SplitButton
    Friend WithEvents SplitButton65 As SplitButton
    Friend WithEvents SplitButton66 As SplitButton
    Friend WithEvents SplitButton67 As SplitButton
    Friend WithEvents SplitButton68 As SplitButton
    Friend WithEvents SplitButton69 As SplitButton
    Friend WithEvents SplitButton70 As SplitButton
    Friend WithEvents NcLabel79 As LabelNC
    Friend WithEvents NcLabel80 As LabelNC
    Friend WithEvents NcLabel81 As LabelNC
    Friend WithEvents NcLabel82 As LabelNC
    Friend WithEvents NcLabel83 As LabelNC
    Friend WithEvents NcLabel85 As LabelNC
    Friend WithEvents SplitButton71 As SplitButton
    Friend WithEvents SplitButton72 As SplitButton
    Friend WithEvents SplitButton73 As SplitButton
    Friend WithEvents SplitButton74 As SplitButton
    Friend WithEvents SplitButton75 As SplitButton
    Friend WithEvents SplitButton76 As SplitButton
    Friend WithEvents SplitButton77 As SplitButton
    Friend WithEvents SplitButton78 As SplitButton
    Friend WithEvents NcLabel86 As LabelNC
    Friend WithEvents NcLabel87 As LabelNC
    Friend WithEvents NcLabel88 As LabelNC
    Friend WithEvents NcLabel89 As LabelNC
    Friend WithEvents NcLabel90 As LabelNC
    Friend WithEvents NcLabel91 As LabelNC
    Friend WithEvents NcLabel92 As LabelNC
    Friend WithEvents NcLabel93 As LabelNC
    Friend WithEvents SplitButton79 As SplitButton
    Friend WithEvents SplitButton80 As SplitButton
    Friend WithEvents SplitButton81 As SplitButton
    Friend WithEvents SplitButton82 As SplitButton
    Friend WithEvents SplitButton83 As SplitButton
    Friend WithEvents SplitButton84 As SplitButton
    Friend WithEvents SplitButton85 As SplitButton
    Friend WithEvents SplitButton86 As SplitButton
    Friend WithEvents NcLabel94 As LabelNC
    Friend WithEvents NcLabel95 As LabelNC
    Friend WithEvents NcLabel96 As LabelNC
    Friend WithEvents NcLabel97 As LabelNC
    Friend WithEvents NcLabel98 As LabelNC
    Friend WithEvents NcLabel99 As LabelNC
    Friend WithEvents NcLabel100 As LabelNC
    Friend WithEvents NcLabel101 As LabelNC
    Friend WithEvents SplitButton87 As SplitButton
    Friend WithEvents SplitButton88 As SplitButton
    Friend WithEvents SplitButton89 As SplitButton
    Friend WithEvents SplitButton90 As SplitButton
    Friend WithEvents SplitButton91 As SplitButton
    Friend WithEvents SplitButton92 As SplitButton
    Friend WithEvents SplitButton93 As SplitButton
    Friend WithEvents NcLabel102 As LabelNC
    Friend WithEvents NcLabel104 As LabelNC
    Friend WithEvents NcLabel105 As LabelNC
    Friend WithEvents SplitButton95 As SplitButton
    Friend WithEvents SplitButton96 As SplitButton
    Friend WithEvents SplitButton97 As SplitButton
    Friend WithEvents SplitButton98 As SplitButton
    Friend WithEvents NcLabel106 As LabelNC
    Friend WithEvents NcLabel107 As LabelNC
    Friend WithEvents NcLabel108 As LabelNC
    Friend WithEvents NcLabel109 As LabelNC
    Friend WithEvents SplitButton99 As SplitButton
    Friend WithEvents SplitButton100 As SplitButton
    Friend WithEvents SplitButton101 As SplitButton
    Friend WithEvents SplitButton102 As SplitButton
    ''' <summary>
    ''' A TabPage removed from TabPages is not disposed and keeps its child controls, so
    ''' TabPages.Add or Insert can put it back later. While it is out of the collection it is no
    ''' longer in the form's Controls tree, so disposing the form does not reach it.
    ''' </summary>
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents OrangeButton11 As ButtonOrange
    Friend WithEvents LabelTopPanel10 As PanelLabelTop
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents LabelTopPanel11 As PanelLabelTop
    Friend WithEvents NcCheckBox51 As CheckBoxNC
    Friend WithEvents NcCheckBox52 As CheckBoxNC
    Friend WithEvents NcCheckBox53 As CheckBoxNC
    Friend WithEvents NcCheckBox54 As CheckBoxNC
    Friend WithEvents NcCheckBox55 As CheckBoxNC
    Friend WithEvents NcCheckBox56 As CheckBoxNC
    Friend WithEvents NcCheckBox57 As CheckBoxNC
    Friend WithEvents NcCheckBox58 As CheckBoxNC
    Friend WithEvents NcCheckBox59 As CheckBoxNC
    Friend WithEvents NcCheckBox60 As CheckBoxNC
    Friend WithEvents NcCheckBox61 As CheckBoxNC
    Friend WithEvents NcCheckBox62 As CheckBoxNC
    Friend WithEvents NcCheckBox63 As CheckBoxNC
    Friend WithEvents NcCheckBox64 As CheckBoxNC
    Friend WithEvents NcCheckBox65 As CheckBoxNC
    Friend WithEvents NcPanel21 As PanelNC
    Friend WithEvents SplitButton103 As SplitButton
    Friend WithEvents SplitButton105 As SplitButton
    Friend WithEvents SplitButton106 As SplitButton
    Friend WithEvents SplitButton107 As SplitButton
    Friend WithEvents SplitButton108 As SplitButton
    Friend WithEvents SplitButton109 As SplitButton
    Friend WithEvents SplitButton110 As SplitButton
    Friend WithEvents SplitButton111 As SplitButton
    Friend WithEvents SplitButton112 As SplitButton
    Friend WithEvents NcButton20 As ButtonNC
    Friend WithEvents NcButton21 As ButtonNC
    Friend WithEvents NcButton22 As ButtonNC
    Friend WithEvents NcButton23 As ButtonNC
    Friend WithEvents NcButton24 As ButtonNC
    Friend WithEvents NcButton25 As ButtonNC
    Friend WithEvents NcButton26 As ButtonNC
    Friend WithEvents NcButton27 As ButtonNC
    Friend WithEvents NcButton28 As ButtonNC
    Friend WithEvents NcButton29 As ButtonNC
    Friend WithEvents NcButton30 As ButtonNC
    Friend WithEvents NcButton31 As ButtonNC
    Friend WithEvents NcButton32 As ButtonNC
    Friend WithEvents NcButton33 As ButtonNC
    Friend WithEvents NcButton34 As ButtonNC
    Friend WithEvents NcButton35 As ButtonNC
    Friend WithEvents NcButton36 As ButtonNC
    Friend WithEvents NcButton37 As ButtonNC
    Friend WithEvents NcButton38 As ButtonNC
    Friend WithEvents HeadingUnderline3 As HeadingUnderline
    Friend WithEvents NcButton39 As ButtonNC
    Friend WithEvents NcButton40 As ButtonNC
    Friend WithEvents NcPanel23 As PanelNC
    Friend WithEvents NcPanel24 As PanelNC
    Friend WithEvents NcLabel110 As LabelNC
    Friend WithEvents NcLabel111 As LabelNC
    Friend WithEvents HeadingUnderline4 As HeadingUnderline
    Friend WithEvents NcPanel25 As PanelNC
    Friend WithEvents HeadingUnderline5 As HeadingUnderline
    Friend WithEvents NcPanel26 As PanelNC
    Friend WithEvents HeadingUnderline6 As HeadingUnderline
    Friend WithEvents NcLabel112 As LabelNC
    Friend WithEvents NcLabel113 As LabelNC
    Friend WithEvents NcButton41 As ButtonNC
    Friend WithEvents NcButton42 As ButtonNC
    Friend WithEvents NcButton43 As ButtonNC
    Friend WithEvents NcButton44 As ButtonNC
    Friend WithEvents NcButton45 As ButtonNC
    Friend WithEvents NcButton46 As ButtonNC
    Friend WithEvents NcButton47 As ButtonNC
    Friend WithEvents NcButton48 As ButtonNC
    Friend WithEvents NcButton49 As ButtonNC
    Friend WithEvents NcPanel27 As PanelNC
    Friend WithEvents NcLabel114 As LabelNC
    Friend WithEvents NcLabel115 As LabelNC
    Friend WithEvents NcLabel116 As LabelNC
    Friend WithEvents HeadingUnderline7 As HeadingUnderline
    Friend WithEvents NcPanel28 As PanelNC
    Friend WithEvents NcButton50 As ButtonNC
    Friend WithEvents NcComboBox14 As ComboBoxNC
    Friend WithEvents NcButton51 As ButtonNC
    Friend WithEvents NcPanel29 As PanelNC
    Friend WithEvents NcButton52 As ButtonNC
    Friend WithEvents NcComboBox15 As ComboBoxNC
    Friend WithEvents NcButton53 As ButtonNC
    Friend WithEvents NcPanel30 As PanelNC
    Friend WithEvents SplitButton113 As SplitButton
    Friend WithEvents SplitButton114 As SplitButton
    Friend WithEvents NcPanel31 As PanelNC
    Friend WithEvents NcButton54 As ButtonNC
    Friend WithEvents NcComboBox16 As ComboBoxNC
    Friend WithEvents NcButton55 As ButtonNC
    Friend WithEvents NcPanel32 As PanelNC
    Friend WithEvents NcButton56 As ButtonNC
    Friend WithEvents NcLabel117 As LabelNC
    Friend WithEvents NcComboBox17 As ComboBoxNC
    Friend WithEvents NcButton57 As ButtonNC
    Friend WithEvents NcButton58 As ButtonNC
    Friend WithEvents NcButton59 As ButtonNC
    Friend WithEvents NcButton60 As ButtonNC
    Friend WithEvents NcButton61 As ButtonNC
    Friend WithEvents NcButton62 As ButtonNC
    Friend WithEvents NcComboBox18 As ComboBoxNC
    Friend WithEvents NcButton63 As ButtonNC
    Friend WithEvents NcButton64 As ButtonNC
    Friend WithEvents NcComboBox19 As ComboBoxNC
    Friend WithEvents NcButton65 As ButtonNC
    Friend WithEvents NcCheckBox66 As CheckBoxNC
    Friend WithEvents NcCheckBox67 As CheckBoxNC
    Friend WithEvents NcButton66 As ButtonNC
    Friend WithEvents NcComboBox20 As ComboBoxNC
    Friend WithEvents NcButton67 As ButtonNC
    Friend WithEvents NcButton68 As ButtonNC
    Friend WithEvents NcComboBox21 As ComboBoxNC
    Friend WithEvents NcButton69 As ButtonNC
    Friend WithEvents NcCheckBox68 As CheckBoxNC
    Friend WithEvents NcCheckBox69 As CheckBoxNC
    Friend WithEvents NcPanel33 As PanelNC
    Friend WithEvents HeadingUnderline8 As HeadingUnderline
    Friend WithEvents NcLabel118 As LabelNC
    Friend WithEvents NcLabel119 As LabelNC
    Friend WithEvents NcLabel120 As LabelNC
    Friend WithEvents NcLabel121 As LabelNC
    ''' <summary>
    ''' A value moving from a numeric input into Integer fields such as PointCount has to be
    ''' converted. CInt rounds halves to the nearest even number: a Decimal 2.5 becomes 2 and 3.5
    ''' becomes 4. Math.Floor or Fix always drop the fraction instead: Fix(3.5) is 3 and Fix(-3.5)
    ''' is -3.
    ''' </summary>
    Friend WithEvents SpinBoxNc1 As SpinBoxNC
    Friend WithEvents SpinBoxNc2 As SpinBoxNC
    Friend WithEvents SpinBoxNc3 As SpinBoxNC
    Friend WithEvents SpinBoxNc4 As SpinBoxNC
    Friend WithEvents OrangeButton12 As ButtonOrange
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents LabelTopPanel12 As PanelLabelTop
    Friend WithEvents BlueBorderPanel3 As PanelBlueBorder
    Friend WithEvents NcPanel34 As PanelNC
    Friend WithEvents HeadingUnderline9 As HeadingUnderline
    Friend WithEvents NcLabel122 As LabelNC
    Friend WithEvents NcLabel123 As LabelNC
    Friend WithEvents NcLabel124 As LabelNC
    Friend WithEvents NcLabel125 As LabelNC
    Friend WithEvents NcPanel35 As PanelNC
    Friend WithEvents HeadingUnderline10 As HeadingUnderline
    Friend WithEvents NcLabel126 As LabelNC
    Friend WithEvents NcPanel36 As PanelNC
    Friend WithEvents NcPanel37 As PanelNC
    Friend WithEvents NcPanel38 As PanelNC
    Friend WithEvents NcPanel39 As PanelNC
    Friend WithEvents NcPanel40 As PanelNC
    Friend WithEvents NcPanel41 As PanelNC
    Friend WithEvents NcPanel43 As PanelNC
    Friend WithEvents NcPanel44 As PanelNC
    Friend WithEvents NcPanel45 As PanelNC
    Friend WithEvents NcPanel46 As PanelNC
    Friend WithEvents NcPanel47 As PanelNC
    Friend WithEvents NcPanel48 As PanelNC
    Friend WithEvents NcPanel49 As PanelNC
    Friend WithEvents NcPanel50 As PanelNC
    Friend WithEvents NcPanel51 As PanelNC
    Friend WithEvents NcPanel52 As PanelNC
    Friend WithEvents NcPanel53 As PanelNC
    Friend WithEvents NcPanel54 As PanelNC
    Friend WithEvents NcPanel55 As PanelNC
    Friend WithEvents NcPanel56 As PanelNC
    Friend WithEvents NcPanel57 As PanelNC
    Friend WithEvents NcPanel58 As PanelNC
    Friend WithEvents NcPanel59 As PanelNC
    Friend WithEvents NcPanel60 As PanelNC
    Friend WithEvents NcPanel61 As PanelNC
    Friend WithEvents NcPanel62 As PanelNC
    Friend WithEvents OrangeButton13 As ButtonOrange
    Friend WithEvents OrangeButton14 As ButtonOrange
    Friend WithEvents OrangeButton15 As ButtonOrange
    ''' <summary>
    ''' TabPages.Count counts only the pages that are currently in the collection. After one page is
    ''' removed from a control holding three, Count is 2, and the valid SelectedIndex values are 0
    ''' and 1.
    ''' </summary>
    Friend WithEvents TabPage13 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage14 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage15 As System.Windows.Forms.TabPage
    Friend WithEvents LabelTopPanel13 As PanelLabelTop
    Friend WithEvents LabelTopPanel14 As PanelLabelTop
    Friend WithEvents LabelTopPanel15 As PanelLabelTop
    Friend WithEvents NcPanel63 As PanelNC
    Friend WithEvents HeadingUnderline11 As HeadingUnderline
    Friend WithEvents NcPanel64 As PanelNC
    Friend WithEvents HeadingUnderline12 As HeadingUnderline
    Friend WithEvents NcPanel65 As PanelNC
    Friend WithEvents HeadingUnderline13 As HeadingUnderline
    Friend WithEvents NcPanel66 As PanelNC
    Friend WithEvents HeadingUnderline14 As HeadingUnderline
    Friend WithEvents NcPanel67 As PanelNC
    Friend WithEvents HeadingUnderline15 As HeadingUnderline
    Friend WithEvents NcPanel68 As PanelNC
    Friend WithEvents HeadingUnderline16 As HeadingUnderline
    Friend WithEvents NcPanel69 As PanelNC
    Friend WithEvents HeadingUnderline17 As HeadingUnderline
    Friend WithEvents NcPanel70 As PanelNC
    Friend WithEvents HeadingUnderline18 As HeadingUnderline
    Friend WithEvents OrangeButton16 As ButtonOrange
    Friend WithEvents TabPage16 As System.Windows.Forms.TabPage
    Friend WithEvents LabelTopPanel16 As PanelLabelTop
    Friend WithEvents NcLabel127 As LabelNC
    Friend WithEvents NcPanel71 As PanelNC
    Friend WithEvents HeadingUnderline19 As HeadingUnderline
    Friend WithEvents NcLabel128 As LabelNC
    Friend WithEvents NcLabel129 As LabelNC
    Friend WithEvents HeadingUnderline20 As HeadingUnderline
    Friend WithEvents SpinBoxNc5 As SpinBoxNC
    Friend WithEvents SpinBoxNc6 As SpinBoxNC
    Friend WithEvents NcLabel130 As LabelNC
    Friend WithEvents HeadingUnderline21 As HeadingUnderline
    Friend WithEvents NcLabel131 As LabelNC
    Friend WithEvents NcLabel132 As LabelNC
    Friend WithEvents HeadingUnderline22 As HeadingUnderline
    Friend WithEvents NcCheckBox70 As CheckBoxNC
    Friend WithEvents NcPanel72 As PanelNC
    Friend WithEvents SplitButton115 As SplitButton
    Friend WithEvents SpinBoxNc7 As SpinBoxNC
    Friend WithEvents NcLabel133 As LabelNC
    Friend WithEvents SplitButton116 As SplitButton
    Friend WithEvents NcCheckBox71 As CheckBoxNC
    ''' <summary>
    ''' A ContextMenuStrip shows only when it is assigned to a control's ContextMenuStrip property
    ''' or opened with Show. When one strip serves several controls, its SourceControl property
    ''' tells which control opened it. Like ToolTip, it is a component outside the Controls tree.
    ''' </summary>
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' A ToolStripMenuItem's Checked state does not change on click unless CheckOnClick is True;
    ''' otherwise the Click handler has to set it.
    ''' </summary>
    Friend WithEvents MenuItem1 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ToolStripMenuItem can have only one owner at a time. Adding it to another strip's Items or
    ''' to another item's DropDownItems takes it out of the collection it was in. The same item
    ''' object therefore cannot appear in both ContextMenu1 and ContextMenu2; each strip needs its
    ''' own item object.
    ''' </summary>
    Friend WithEvents MenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Checked only draws a check mark and does not uncheck any other item. If several items are
    ''' meant to act as one choice, the code that checks one of them has to clear the others itself.
    ''' </summary>
    Friend WithEvents MenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpinBoxNc8 As SpinBoxNC
    Friend WithEvents SpinBoxNc9 As SpinBoxNC
    Friend WithEvents SpinBoxNc10 As SpinBoxNC
    Friend WithEvents SpinBoxNc11 As SpinBoxNC
    ''' <summary>
    ''' ContextMenu2 is a separate strip from ContextMenu1, with its own items and events. Its
    ''' Opening event is raised each time before it appears, and setting e.Cancel to True there
    ''' keeps it closed. Enabled and Checked values that the Opening handler sets on the items are
    ''' what the user sees when the strip opens.
    ''' </summary>
    Friend WithEvents ContextMenu2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem21 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem22 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpinBoxNc12 As SpinBoxNC
    Friend WithEvents NcLabel134 As LabelNC
    Friend WithEvents NcPanel74 As PanelNC
    Friend WithEvents SpinBoxNc13 As SpinBoxNC
    Friend WithEvents HeadingUnderline23 As HeadingUnderline
    Friend WithEvents NcLabel135 As LabelNC
    Friend WithEvents NcPanel75 As PanelNC
    Friend WithEvents HeadingUnderline24 As HeadingUnderline
    ''' <summary>
    ''' The declarations of TabPage18 and TabPage19 right after this field do not place them in it.
    ''' A page appears in a tab control only after it is added to that control's TabPages. A control
    ''' has one parent at a time, so adding it to a second Controls collection removes it from the
    ''' first.
    ''' </summary>
    Friend WithEvents NcTabControl1 As TabControlNC
    Friend WithEvents TabPage18 As System.Windows.Forms.TabPage
    Friend WithEvents NcPanel76 As PanelNC
    Friend WithEvents NcPanel77 As PanelNC
    Friend WithEvents TabPage19 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Standard radio buttons with AutoCheck on clear each other only when they are siblings in the
    ''' same parent, so buttons on different panels form separate groups. Setting Checked to True in
    ''' code also clears the checked sibling. CheckedChanged is then raised twice in total: once on
    ''' the button turned off and once on the button turned on.
    ''' </summary>
    Friend WithEvents NcRadioButton1 As RadioButtonNC
    Friend WithEvents NcRadioButton2 As RadioButtonNC
    Friend WithEvents NcRadioButton3 As RadioButtonNC
    Friend WithEvents NcRadioButton4 As RadioButtonNC
    Friend WithEvents NcRadioButton5 As RadioButtonNC
    Friend WithEvents NcRadioButton6 As RadioButtonNC
    Friend WithEvents NcRadioButton7 As RadioButtonNC
    Friend WithEvents NcRadioButton8 As RadioButtonNC
    Friend WithEvents NcRadioButton9 As RadioButtonNC
    Friend WithEvents NcRadioButton10 As RadioButtonNC
    Friend WithEvents NcRadioButton11 As RadioButtonNC
    Friend WithEvents NcRadioButton12 As RadioButtonNC
    Friend WithEvents NcRadioButton13 As RadioButtonNC
    Friend WithEvents NcRadioButton14 As RadioButtonNC
    Friend WithEvents NcRadioButton15 As RadioButtonNC
    Friend WithEvents NcRadioButton16 As RadioButtonNC
    Friend WithEvents NcRadioButton17 As RadioButtonNC
    Friend WithEvents NcRadioButton18 As RadioButtonNC
    Friend WithEvents NcRadioButton19 As RadioButtonNC
    Friend WithEvents NcRadioButton20 As RadioButtonNC
    Friend WithEvents NcRadioButton21 As RadioButtonNC
    Friend WithEvents NcPanel78 As PanelNC
    Friend WithEvents SpinBoxNc14 As SpinBoxNC
    Friend WithEvents NcButton70 As ButtonNC
    Friend WithEvents NcPanel79 As PanelNC
    Friend WithEvents NcTabControl2 As TabControlNC
    Friend WithEvents TabPage20 As System.Windows.Forms.TabPage
    Friend WithEvents NcPanel80 As PanelNC
    Friend WithEvents TabPage21 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage22 As System.Windows.Forms.TabPage
    Friend WithEvents NcPanel81 As PanelNC
    Friend WithEvents NcPanel82 As PanelNC
    Friend WithEvents TabPage23 As System.Windows.Forms.TabPage
    Friend WithEvents NcPanel83 As PanelNC
    Friend WithEvents NcPanel84 As PanelNC
    Friend WithEvents NcPanel85 As PanelNC
    Friend WithEvents HeadingUnderline25 As HeadingUnderline
    Friend WithEvents NcPanel86 As PanelNC
    ''' <summary>
    ''' Text from an input box is a String and has to be parsed before it can feed Integer or Double
    ''' fields. CInt("abc") throws InvalidCastException, while Integer.TryParse returns False
    ''' instead. For example, Integer.TryParse("12", n) sets n to 12 and returns True.
    ''' Integer.TryParse("1.5", n) returns False and leaves n at 0, since the default style accepts
    ''' no decimal point.
    ''' </summary>
    Friend WithEvents NcTextBox1 As TextBoxNC
    Friend WithEvents NcLabel136 As LabelNC
    Friend WithEvents NcTextBox2 As TextBoxNC
    Friend WithEvents NcLabel137 As LabelNC
    Friend WithEvents NcTextBox3 As TextBoxNC
    Friend WithEvents NcLabel138 As LabelNC
    Friend WithEvents NcTextBox4 As TextBoxNC
    Friend WithEvents SplitButton117 As SplitButton
    Friend WithEvents NcButton71 As ButtonNC
    Friend WithEvents NcLabel139 As LabelNC
    Friend WithEvents NcLabel140 As LabelNC
    Friend WithEvents NcLabel141 As LabelNC
    Friend WithEvents NcLabel142 As LabelNC
    Friend WithEvents NcLabel143 As LabelNC
    Friend WithEvents NcLabel144 As LabelNC
    Friend WithEvents NcLabel145 As LabelNC
    Friend WithEvents NcButton72 As ButtonNC
    Friend WithEvents NcPanel88 As PanelNC
    Friend WithEvents NcButton73 As ButtonNC
    Friend WithEvents NcTextBox5 As TextBoxNC
    Friend WithEvents NcTextBox6 As TextBoxNC
    Friend WithEvents NcTextBox7 As TextBoxNC
    Friend WithEvents SpinBoxNc15 As SpinBoxNC
    Friend WithEvents NcLabel146 As LabelNC
    Friend WithEvents SpinBoxNc16 As SpinBoxNC
    Friend WithEvents SpinBoxNc17 As SpinBoxNC
    Friend WithEvents NcLabel147 As LabelNC
    Friend WithEvents NcButton74 As ButtonNC
    Friend WithEvents NcPanel89 As PanelNC
    Friend WithEvents NcLabel148 As LabelNC
    Friend WithEvents NcLabel149 As LabelNC
    Friend WithEvents NcTextBox8 As TextBoxNC
    Friend WithEvents NcLabel150 As LabelNC
    Friend WithEvents NcTextBox9 As TextBoxNC
    Friend WithEvents NcLabel151 As LabelNC
    Friend WithEvents NcLabel152 As LabelNC
    Friend WithEvents NcLabel153 As LabelNC
    Friend WithEvents NcLabel154 As LabelNC
    Friend WithEvents NcButton75 As ButtonNC
    Friend WithEvents NcTextBox10 As TextBoxNC
    Friend WithEvents NcButton76 As ButtonNC
    Friend WithEvents NcButton77 As ButtonNC
    Friend WithEvents TabPage25 As System.Windows.Forms.TabPage
    Friend WithEvents NcPanel90 As PanelNC
    Friend WithEvents HeadingUnderline27 As HeadingUnderline
    Friend WithEvents NcButton78 As ButtonNC
    Friend WithEvents NcCheckBox72 As CheckBoxNC
    Friend WithEvents NcCheckBox73 As CheckBoxNC
    Friend WithEvents NcCheckBox74 As CheckBoxNC
    Friend WithEvents NcPanel91 As PanelNC
    Friend WithEvents NcLabel155 As LabelNC
    Friend WithEvents NcLabel156 As LabelNC
    Friend WithEvents SpinBoxNc18 As SpinBoxNC
    Friend WithEvents HeadingUnderline28 As HeadingUnderline
    Friend WithEvents NcLabel157 As LabelNC
    Friend WithEvents NcComboBox22 As ComboBoxNC
    Friend WithEvents NcLabel158 As LabelNC
    Friend WithEvents NcComboBox23 As ComboBoxNC
    Friend WithEvents NcPanel93 As PanelNC
    Friend WithEvents NcCheckBox75 As CheckBoxNC
    Friend WithEvents NcCheckBox76 As CheckBoxNC
    Friend WithEvents HeadingUnderline29 As HeadingUnderline
    Friend WithEvents NcPanel94 As PanelNC
    Friend WithEvents NcLabel159 As LabelNC
    Friend WithEvents HeadingUnderline30 As HeadingUnderline
    Friend WithEvents NcPanel95 As PanelNC
    Friend WithEvents NcLabel160 As LabelNC
    Friend WithEvents NcComboBox24 As ComboBoxNC
    Friend WithEvents NcLabel161 As LabelNC
    Friend WithEvents NcComboBox25 As ComboBoxNC
    Friend WithEvents NcButton79 As ButtonNC
    Friend WithEvents NcButton80 As ButtonNC
    Friend WithEvents HeadingUnderline31 As HeadingUnderline
    Friend WithEvents SpinBoxNc19 As SpinBoxNC
    Friend WithEvents NcButton81 As ButtonNC
    Friend WithEvents NcButton82 As ButtonNC
    Friend WithEvents SpinBoxNc20 As SpinBoxNC
    Friend WithEvents NcCheckBox77 As CheckBoxNC
    Friend WithEvents NcCheckBox78 As CheckBoxNC
    Friend WithEvents SpinBoxNc21 As SpinBoxNC
    Friend WithEvents NcLabel162 As LabelNC
    Friend WithEvents SpinBoxNc22 As SpinBoxNC
    Friend WithEvents NcPanel96 As PanelNC
    Friend WithEvents NcComboBox26 As ComboBoxNC
    Friend WithEvents NcLabel163 As LabelNC
    Friend WithEvents TabPage26 As System.Windows.Forms.TabPage
    Friend WithEvents NcPanel97 As PanelNC
    Friend WithEvents TabPage27 As System.Windows.Forms.TabPage
    Friend WithEvents NcPanel98 As PanelNC
    Friend WithEvents NcPanel99 As PanelNC
    Friend WithEvents NcPanel100 As PanelNC
    Friend WithEvents NcPanel101 As PanelNC
    Friend WithEvents NcPanel102 As PanelNC
    Friend WithEvents NcPanel103 As PanelNC
    Friend WithEvents NcPanel105 As PanelNC
    Friend WithEvents NcPanel106 As PanelNC
    Friend WithEvents NcPanel107 As PanelNC
    Friend WithEvents NcPanel108 As PanelNC
    Friend WithEvents NcLabel164 As LabelNC
    Friend WithEvents NcComboBox27 As ComboBoxNC
    Friend WithEvents NcButton83 As ButtonNC
    Friend WithEvents NcButton84 As ButtonNC
    Friend WithEvents HeadingUnderline32 As HeadingUnderline
    Friend WithEvents NcPanel109 As PanelNC
    Friend WithEvents NcLabel165 As LabelNC
    Friend WithEvents NcComboBox28 As ComboBoxNC
    Friend WithEvents NcButton85 As ButtonNC
    Friend WithEvents NcButton86 As ButtonNC
    Friend WithEvents HeadingUnderline33 As HeadingUnderline
    Friend WithEvents NcPanel110 As PanelNC
    Friend WithEvents NcPanel111 As PanelNC
    Friend WithEvents NcPanel112 As PanelNC
    Friend WithEvents SpinBoxNc23 As SpinBoxNC
    Friend WithEvents NcPanel113 As PanelNC
    Friend WithEvents SpinBoxNc24 As SpinBoxNC
    Friend WithEvents NcButton87 As ButtonNC
    Friend WithEvents NcPanel115 As PanelNC
    Friend WithEvents NcButton88 As ButtonNC
    Friend WithEvents NcLabel166 As LabelNC
    Friend WithEvents NcCheckBox79 As CheckBoxNC
    Friend WithEvents NcCheckBox80 As CheckBoxNC
    Friend WithEvents NcCheckBox81 As CheckBoxNC
    Friend WithEvents NcCheckBox82 As CheckBoxNC
    Friend WithEvents HeadingUnderline34 As HeadingUnderline
    Friend WithEvents NcPanel116 As PanelNC
    Friend WithEvents NcPanel117 As PanelNC
    Friend WithEvents SpinBoxNc25 As SpinBoxNC
    Friend WithEvents NcLabel167 As LabelNC
    Friend WithEvents SpinBoxNc26 As SpinBoxNC
    Friend WithEvents NcLabel168 As LabelNC
    Friend WithEvents NcLabel169 As LabelNC
    Friend WithEvents NcComboBox29 As ComboBoxNC
    Friend WithEvents NcPanel118 As PanelNC
    Friend WithEvents NcPanel119 As PanelNC
    Friend WithEvents NcPanel120 As PanelNC
    Friend WithEvents NcButton89 As ButtonNC
    Friend WithEvents NcPanel121 As PanelNC
    Friend WithEvents NcButton90 As ButtonNC
    Friend WithEvents NcLabel170 As LabelNC
    Friend WithEvents NcCheckBox83 As CheckBoxNC
    Friend WithEvents NcCheckBox84 As CheckBoxNC
    Friend WithEvents HeadingUnderline36 As HeadingUnderline
    Friend WithEvents NcPanel122 As PanelNC
    Friend WithEvents HeadingUnderline37 As HeadingUnderline
    Friend WithEvents NcTextBox11 As TextBoxNC
    Friend WithEvents NcTextBox12 As TextBoxNC
    Friend WithEvents NcCheckBox85 As CheckBoxNC
    Friend WithEvents NcRadioButton22 As RadioButtonNC
    Friend WithEvents NcRadioButton23 As RadioButtonNC
    Friend WithEvents NcRadioButton24 As RadioButtonNC
    Friend WithEvents NcRadioButton25 As RadioButtonNC
    Friend WithEvents SpinBoxNc27 As SpinBoxNC
    Friend WithEvents NcLabel171 As LabelNC
    Friend WithEvents SpinBoxNc28 As SpinBoxNC
    Friend WithEvents NcLabel172 As LabelNC
    Friend WithEvents NcPanel123 As PanelNC
    Friend WithEvents HeadingUnderline38 As HeadingUnderline
    Friend WithEvents NcPanel124 As PanelNC
    Friend WithEvents HeadingUnderline39 As HeadingUnderline
    Friend WithEvents NcLabel173 As LabelNC
    Friend WithEvents SpinBoxNc29 As SpinBoxNC
    Friend WithEvents NcLabel174 As LabelNC
    Friend WithEvents NcLabel175 As LabelNC
    Friend WithEvents SpinBoxNc30 As SpinBoxNC
    Friend WithEvents NcPanel125 As PanelNC
    Friend WithEvents HeadingUnderline40 As HeadingUnderline
    Friend WithEvents SpinBoxNc31 As SpinBoxNC
    Friend WithEvents NcLabel176 As LabelNC
    ''' <summary>
    ''' With DropDownStyle set to DropDownList, a standard ComboBox accepts only its listed items.
    ''' With DropDown, the user can type free text. Text can then hold a string that matches no
    ''' item, and SelectedIndex stays at -1.
    ''' </summary>
    Friend WithEvents NcComboBox30 As ComboBoxNC
    Friend WithEvents NcLabel177 As LabelNC
    Friend WithEvents SpinBoxNc32 As SpinBoxNC
    Friend WithEvents SpinBoxNc33 As SpinBoxNC
    Friend WithEvents SpinBoxNc34 As SpinBoxNC
    Friend WithEvents SpinBoxNc35 As SpinBoxNC
    Friend WithEvents SpinBoxNc36 As SpinBoxNC
    Friend WithEvents NcComboBox31 As ComboBoxNC
    Friend WithEvents NcLabel178 As LabelNC
    Friend WithEvents NcComboBox32 As ComboBoxNC
    Friend WithEvents NcLabel179 As LabelNC
    Friend WithEvents NcComboBox33 As ComboBoxNC
    Friend WithEvents NcLabel180 As LabelNC
    Friend WithEvents NcCheckBox86 As CheckBoxNC
    Friend WithEvents NcPanel126 As PanelNC
    Friend WithEvents NcCheckBox87 As CheckBoxNC
    Friend WithEvents NcCheckBox88 As CheckBoxNC
    Friend WithEvents NcCheckBox89 As CheckBoxNC
    Friend WithEvents NcPanel127 As PanelNC
    Friend WithEvents NcPanel128 As PanelNC
    Friend WithEvents SpinBoxNc37 As SpinBoxNC
    Friend WithEvents NcLabel181 As LabelNC
    Friend WithEvents NcCheckBox90 As CheckBoxNC
    Friend WithEvents NcComboBox34 As ComboBoxNC
    Friend WithEvents NcLabel182 As LabelNC
    Friend WithEvents NcComboBox35 As ComboBoxNC
    Friend WithEvents NcLabel183 As LabelNC
    Friend WithEvents NcLabel184 As LabelNC
    Friend WithEvents NcLabel185 As LabelNC
    Friend WithEvents SpinBoxNc38 As SpinBoxNC
    Friend WithEvents NcLabel186 As LabelNC
    Friend WithEvents SpinBoxNc39 As SpinBoxNC
    Friend WithEvents NcComboBox36 As ComboBoxNC
    Friend WithEvents NcLabel187 As LabelNC
    Friend WithEvents NcComboBox37 As ComboBoxNC
    Friend WithEvents NcTextBox13 As TextBoxNC
    Friend WithEvents NcLabel188 As LabelNC
    Friend WithEvents NcComboBox38 As ComboBoxNC
    Friend WithEvents NcLabel189 As LabelNC
    Friend WithEvents NcLabel190 As LabelNC
    Friend WithEvents NcComboBox39 As ComboBoxNC
    Friend WithEvents NcCheckBox91 As CheckBoxNC
    Friend WithEvents NcLabel191 As LabelNC
    Friend WithEvents NcPanel130 As PanelNC
    Friend WithEvents NcCheckBox92 As CheckBoxNC
    Friend WithEvents NcPanel131 As PanelNC
    Friend WithEvents NcButton91 As ButtonNC
    Friend WithEvents NcComboBox40 As ComboBoxNC
    Friend WithEvents NcButton92 As ButtonNC
    Friend WithEvents NcCheckBox93 As CheckBoxNC
    Friend WithEvents NcCheckBox94 As CheckBoxNC
    Friend WithEvents NcPanel132 As PanelNC
    Friend WithEvents SpinBoxNc40 As SpinBoxNC
    Friend WithEvents NcCheckBox95 As CheckBoxNC
    Friend WithEvents NcPanel133 As PanelNC
    Friend WithEvents SpinBoxNc41 As SpinBoxNC
    Friend WithEvents NcCheckBox96 As CheckBoxNC
    Friend WithEvents NcPanel134 As PanelNC
    Friend WithEvents SpinBoxNc42 As SpinBoxNC
    Friend WithEvents NcCheckBox97 As CheckBoxNC
    Friend WithEvents NcPanel135 As PanelNC
    Friend WithEvents SpinBoxNc43 As SpinBoxNC
    Friend WithEvents NcCheckBox98 As CheckBoxNC
    Friend WithEvents NcLabel192 As LabelNC
    Friend WithEvents SpinBoxNc44 As SpinBoxNC
    Friend WithEvents NcLabel193 As LabelNC
    ''' <summary>
    ''' A CheckedListBox keeps the checked state (CheckedItems) apart from the selection
    ''' (SelectedItems). With the default CheckOnClick of False, the first click on an item only
    ''' selects it and a second click toggles the check. ItemCheck is raised before the state
    ''' changes, so inside that handler e.NewValue is the new state and GetItemChecked still returns
    ''' the old one.
    ''' </summary>
    Friend WithEvents CheckedList1 As System.Windows.Forms.CheckedListBox
    ''' <summary>
    ''' A CheckedListBox item can be any object, and the list shows its ToString. CheckedIndices and
    ''' CheckedItems list the checked entries in item order, not in the order they were checked;
    ''' checking item 3 and then item 1 gives CheckedIndices 1, 3. SetItemChecked and
    ''' SetItemCheckState raise ItemCheck just as a click does.
    ''' </summary>
    Friend WithEvents CheckedList2 As System.Windows.Forms.CheckedListBox
    Friend WithEvents CheckedList3 As System.Windows.Forms.CheckedListBox
    Friend WithEvents CheckedList4 As System.Windows.Forms.CheckedListBox
    Friend WithEvents NcPanel136 As PanelNC
    Friend WithEvents NcLabel194 As LabelNC
    ''' <summary>
    ''' Each check state belongs to the item it was set on. Removing an item removes its check with
    ''' it, and Items.Clear leaves nothing checked. CheckedItems.Count can therefore never be larger
    ''' than Items.Count.
    ''' </summary>
    Friend WithEvents CheckedList5 As System.Windows.Forms.CheckedListBox
    Friend WithEvents CheckedList6 As System.Windows.Forms.CheckedListBox
    Friend WithEvents CheckedList7 As System.Windows.Forms.CheckedListBox
    Friend WithEvents NcPanel137 As PanelNC
    Friend WithEvents NcPanel138 As PanelNC
    Friend WithEvents NcTextBox14 As TextBoxNC
    Friend WithEvents NcCheckBox99 As CheckBoxNC
    Friend WithEvents NcButton93 As ButtonNC
    Friend WithEvents NcButton94 As ButtonNC
    Friend WithEvents NcPanel139 As PanelNC
    Friend WithEvents NcButton95 As ButtonNC
    Friend WithEvents NcButton96 As ButtonNC
    Friend WithEvents NcTextBox15 As TextBoxNC
    Friend WithEvents NcCheckBox100 As CheckBoxNC
    Friend WithEvents NcPanel140 As PanelNC
    Friend WithEvents NcButton97 As ButtonNC
    Friend WithEvents NcButton98 As ButtonNC
    Friend WithEvents NcTextBox16 As TextBoxNC
    Friend WithEvents NcCheckBox101 As CheckBoxNC
    Friend WithEvents NcPanel141 As PanelNC
    Friend WithEvents NcButton99 As ButtonNC
    Friend WithEvents NcButton100 As ButtonNC
    Friend WithEvents NcTextBox17 As TextBoxNC
    Friend WithEvents NcCheckBox102 As CheckBoxNC
    Friend WithEvents NcButton101 As ButtonNC
    Friend WithEvents NcButton102 As ButtonNC
    Friend WithEvents NcPanel142 As PanelNC
    Friend WithEvents NcPanel143 As PanelNC
    Friend WithEvents NcPanel145 As PanelNC
    Friend WithEvents NcPanel146 As PanelNC
    Friend WithEvents NcPanel147 As PanelNC
    Friend WithEvents NcPanel148 As PanelNC
    Friend WithEvents NcPanel149 As PanelNC
    Friend WithEvents NcButton103 As ButtonNC
    Friend WithEvents NcButton104 As ButtonNC
    Friend WithEvents NcButton105 As ButtonNC
    Friend WithEvents NcButton106 As ButtonNC
    Friend WithEvents NcLabel195 As LabelNC
    Friend WithEvents NcPanel150 As PanelNC
    Friend WithEvents NcButton107 As ButtonNC
    Friend WithEvents NcPanel151 As PanelNC
    Friend WithEvents NcButton108 As ButtonNC
    Friend WithEvents NcButton109 As ButtonNC
    Friend WithEvents NcPanel153 As PanelNC
    Friend WithEvents NcButton110 As ButtonNC
    Friend WithEvents NcLabel196 As LabelNC
    Friend WithEvents NcButton111 As ButtonNC
    Friend WithEvents NcButton112 As ButtonNC
    Friend WithEvents NcButton113 As ButtonNC
    Friend WithEvents NcButton114 As ButtonNC
    Friend WithEvents NcButton115 As ButtonNC
    Friend WithEvents NcPanel154 As PanelNC
    Friend WithEvents HeadingUnderline41 As HeadingUnderline
    Friend WithEvents NcButton116 As ButtonNC
    Friend WithEvents NcCheckBox103 As CheckBoxNC
    Friend WithEvents NcCheckBox104 As CheckBoxNC
    Friend WithEvents NcButton117 As ButtonNC
    Friend WithEvents NcPanel155 As PanelNC
    Friend WithEvents NcPanel156 As PanelNC
    Friend WithEvents NcPanel157 As PanelNC
    Friend WithEvents NcPanel158 As PanelNC
    Friend WithEvents NcPanel159 As PanelNC
    Friend WithEvents NcPanel160 As PanelNC
    Friend WithEvents NcPanel161 As PanelNC
    Friend WithEvents NcButton118 As ButtonNC
    Friend WithEvents NcPanel162 As PanelNC
    Friend WithEvents NcButton119 As ButtonNC
    Friend WithEvents NcCheckBox105 As CheckBoxNC
    Friend WithEvents NcCheckBox106 As CheckBoxNC
    Friend WithEvents NcButton120 As ButtonNC
    Friend WithEvents NcButton121 As ButtonNC
    ''' <summary>
    ''' For a standard ListBox, SelectedIndex is -1 when nothing is selected. With SelectionMode set
    ''' to MultiSimple or MultiExtended, SelectedIndex returns only one of the selected positions,
    ''' and SelectedIndices holds all of them. Code that must see every selected row should read
    ''' SelectedIndices.
    ''' </summary>
    Friend WithEvents NcListBox1 As ListBoxNC
    Friend WithEvents NcLabel197 As LabelNC
    Friend WithEvents NcLabel198 As LabelNC
    Friend WithEvents NcButton122 As ButtonNC
    Friend WithEvents NcButton123 As ButtonNC
    Friend WithEvents NcListBox2 As ListBoxNC
    Friend WithEvents NcLabel199 As LabelNC
    Friend WithEvents SplitButton119 As SplitButton
    Friend WithEvents SpinBoxNc45 As SpinBoxNC
    Friend WithEvents SpinBoxNc46 As SpinBoxNC
    Friend WithEvents SpinBoxNc47 As SpinBoxNC
    Friend WithEvents SpinBoxNc48 As SpinBoxNC
    Friend WithEvents NcCheckBox107 As CheckBoxNC
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread through the message loop. Ticks are not
    ''' delivered while that thread is busy, and missed intervals are not queued up. Interval must
    ''' be at least 1; assigning 0 or a negative value throws ArgumentOutOfRangeException. The timer
    ''' keeps ticking until Stop is called or Enabled is set to False.
    ''' </summary>
    Friend WithEvents PlotTimer As System.Windows.Forms.Timer
    Friend WithEvents NcPanel164 As PanelNC
    Friend WithEvents HeadingUnderline43 As HeadingUnderline
    Friend WithEvents NcPanel165 As PanelNC
    Friend WithEvents NcLabel200 As LabelNC
    Friend WithEvents NcLabel201 As LabelNC
    Friend WithEvents NcLabel202 As LabelNC
    Friend WithEvents NcLabel203 As LabelNC
    Friend WithEvents NcLabel204 As LabelNC
    Friend WithEvents NcPanel166 As PanelNC
    Friend WithEvents NcLabel205 As LabelNC
    Friend WithEvents NcLabel206 As LabelNC
    Friend WithEvents NcLabel207 As LabelNC
    Friend WithEvents NcLabel208 As LabelNC
    Friend WithEvents NcLabel209 As LabelNC
    Friend WithEvents NcLabel210 As LabelNC
    Friend WithEvents NcLabel211 As LabelNC
    Friend WithEvents NcLabel212 As LabelNC
    Friend WithEvents NcLabel213 As LabelNC
    Friend WithEvents NcTabControl3 As TabControlNC
    Friend WithEvents TabPage28 As System.Windows.Forms.TabPage
    Friend WithEvents NcPanel167 As PanelNC
    Friend WithEvents HeadingUnderline44 As HeadingUnderline
    Friend WithEvents TabPage29 As System.Windows.Forms.TabPage
    Friend WithEvents NcLabel214 As LabelNC
    Friend WithEvents NcLabel215 As LabelNC
    Friend WithEvents NcLabel216 As LabelNC
    Friend WithEvents NcLabel217 As LabelNC
    Friend WithEvents NcLabel218 As LabelNC
    Friend WithEvents TabPage30 As System.Windows.Forms.TabPage
    Friend WithEvents NcLabel219 As LabelNC
    Friend WithEvents NcButton124 As ButtonNC
    Friend WithEvents NcButton125 As ButtonNC
    Friend WithEvents NcLabel220 As LabelNC
    Friend WithEvents NcButton126 As ButtonNC
    Friend WithEvents NcButton127 As ButtonNC
    Friend WithEvents NcPanel168 As PanelNC
    Friend WithEvents HeadingUnderline45 As HeadingUnderline
    Friend WithEvents NcLabel221 As LabelNC
    Friend WithEvents NcLabel222 As LabelNC
    Friend WithEvents NcLabel223 As LabelNC
    Friend WithEvents NcPanel169 As PanelNC
    Friend WithEvents HeadingUnderline46 As HeadingUnderline
    Friend WithEvents NcLabel224 As LabelNC
    Friend WithEvents NcLabel225 As LabelNC
    Friend WithEvents NcButton128 As ButtonNC
    Friend WithEvents NcComboBox41 As ComboBoxNC
    Friend WithEvents NcPanel170 As PanelNC
    Friend WithEvents NcLabel226 As LabelNC
    Friend WithEvents NcComboBox42 As ComboBoxNC
    Friend WithEvents NcComboBox43 As ComboBoxNC
    Friend WithEvents NcLabel227 As LabelNC
    Friend WithEvents NcLabel228 As LabelNC
    Friend WithEvents NcPanel171 As PanelNC
    Friend WithEvents HeadingUnderline47 As HeadingUnderline
    Friend WithEvents NcPanel172 As PanelNC
    Friend WithEvents HeadingUnderline48 As HeadingUnderline
    Friend WithEvents NcLabel229 As LabelNC
    Friend WithEvents NcComboBox44 As ComboBoxNC
    Friend WithEvents NcLabel230 As LabelNC
    Friend WithEvents NcComboBox45 As ComboBoxNC
    Friend WithEvents NcComboBox46 As ComboBoxNC
    Friend WithEvents NcLabel231 As LabelNC
    Friend WithEvents NcLabel232 As LabelNC
    Friend WithEvents NcLabel233 As LabelNC
    Friend WithEvents NcLabel234 As LabelNC
    Friend WithEvents NcPanel174 As PanelNC
    Friend WithEvents NcButton129 As ButtonNC
    Friend WithEvents HeadingUnderline49 As HeadingUnderline
    Friend WithEvents NcLabel235 As LabelNC
    Friend WithEvents HeadingLine2 As HeadingLine
    Friend WithEvents NcPanel175 As PanelNC
    Friend WithEvents HeadingUnderline50 As HeadingUnderline
    Friend WithEvents NcPanel176 As PanelNC
    Friend WithEvents HeadingUnderline51 As HeadingUnderline
    Friend WithEvents NcPanel177 As PanelNC
    Friend WithEvents NcButton130 As ButtonNC
    Friend WithEvents NcButton131 As ButtonNC
    Friend WithEvents NcLabel236 As LabelNC
    Friend WithEvents NcButton132 As ButtonNC
    Friend WithEvents NcButton133 As ButtonNC
    Friend WithEvents NcListBox3 As ListBoxNC
    Friend WithEvents NcButton134 As ButtonNC
    Friend WithEvents NcButton135 As ButtonNC
    Friend WithEvents NcButton136 As ButtonNC
    Friend WithEvents NcPanel178 As PanelNC
    Friend WithEvents NcButton137 As ButtonNC
    Friend WithEvents NcButton138 As ButtonNC
    Friend WithEvents NcListBox4 As ListBoxNC
    Friend WithEvents NcLabel237 As LabelNC
    Friend WithEvents HeadingLine3 As HeadingLine
    Friend WithEvents NcButton139 As ButtonNC
    Friend WithEvents NcButton140 As ButtonNC
    Friend WithEvents NcLabel238 As LabelNC
    ''' <summary>
    ''' NcComboBox47 through NcComboBox62 are sixteen fields of the same type. VB cannot loop over
    ''' fields by their numeric suffix, so code that treats them all alike must name each one,
    ''' gather them into an array, or look them up by Name, for example with Controls.Find(name,
    ''' True).
    ''' </summary>
    Friend WithEvents NcComboBox47 As ComboBoxNC
    Friend WithEvents NcComboBox48 As ComboBoxNC
    Friend WithEvents NcComboBox49 As ComboBoxNC
    Friend WithEvents NcComboBox50 As ComboBoxNC
    Friend WithEvents NcComboBox51 As ComboBoxNC
    Friend WithEvents NcComboBox52 As ComboBoxNC
    Friend WithEvents NcComboBox53 As ComboBoxNC
    Friend WithEvents NcComboBox54 As ComboBoxNC
    Friend WithEvents NcComboBox55 As ComboBoxNC
    Friend WithEvents NcComboBox56 As ComboBoxNC
    Friend WithEvents NcComboBox57 As ComboBoxNC
    Friend WithEvents NcComboBox58 As ComboBoxNC
    Friend WithEvents NcComboBox59 As ComboBoxNC
    Friend WithEvents NcComboBox60 As ComboBoxNC
    Friend WithEvents NcComboBox61 As ComboBoxNC
    Friend WithEvents NcComboBox62 As ComboBoxNC
    Friend WithEvents NcButton141 As ButtonNC
    Friend WithEvents NcLabel239 As LabelNC
    Friend WithEvents NcLabel240 As LabelNC
    Friend WithEvents NcLabel241 As LabelNC
    Friend WithEvents NcLabel242 As LabelNC
    Friend WithEvents NcLabel243 As LabelNC
    Friend WithEvents HeadingUnderline53 As HeadingUnderline
    Friend WithEvents NcCheckBox108 As CheckBoxNC
    Friend WithEvents NcCheckBox109 As CheckBoxNC
    Friend WithEvents NcLabel244 As LabelNC
    Friend WithEvents SpinBoxNc49 As SpinBoxNC
    Friend WithEvents NcLabel245 As LabelNC
    Friend WithEvents NcComboBox63 As ComboBoxNC
    Friend WithEvents NcLabel246 As LabelNC
    Friend WithEvents NcComboBox64 As ComboBoxNC
    Friend WithEvents NcLabel247 As LabelNC
    Friend WithEvents NcComboBox65 As ComboBoxNC
    Friend WithEvents NcLabel248 As LabelNC
    Friend WithEvents NcComboBox66 As ComboBoxNC
    Friend WithEvents NcPanel179 As PanelNC
    Friend WithEvents HeadingUnderline54 As HeadingUnderline
    Friend WithEvents NcButton142 As ButtonNC
    Friend WithEvents NcPanel180 As PanelNC
    Friend WithEvents HeadingUnderline55 As HeadingUnderline
    Friend WithEvents NcCheckBox110 As CheckBoxNC
    Friend WithEvents NcPanel181 As PanelNC
    Friend WithEvents SplitButton120 As SplitButton
    Friend WithEvents NcPanel182 As PanelNC
    Friend WithEvents HeadingUnderline56 As HeadingUnderline
    Friend WithEvents NcCheckBox111 As CheckBoxNC
    Friend WithEvents NcPanel183 As PanelNC
    Friend WithEvents NcLabel249 As LabelNC
    Friend WithEvents NcCheckBox112 As CheckBoxNC
    Friend WithEvents NcPanel184 As PanelNC
    ''' <summary>
    ''' With IsSplitterFixed True the user cannot drag the splitter, but code can still set
    ''' SplitterDistance. SplitterWidth, 4 pixels by default, comes out of the container's size
    ''' together with the two panels. A vertical container 400 pixels wide with SplitterDistance 150
    ''' and the default width leaves Panel2 246 pixels wide.
    ''' </summary>
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents BlueBorderPanel4 As PanelBlueBorder
    Friend WithEvents NcPanel185 As PanelNC
    Friend WithEvents PictureBoxNc1 As PictureBoxNC
    Friend WithEvents NcPanel186 As PanelNC
    Friend WithEvents NcCheckBox113 As CheckBoxNC
    Friend WithEvents OrangeButton17 As ButtonOrange
    Friend WithEvents CurvedPanel1 As PanelCurvedNC
    Friend WithEvents NcButton143 As ButtonNC
    Friend WithEvents NcPanel187 As PanelNC
    ''' <summary>
    ''' In a TableLayoutPanel, Absolute and AutoSize rows and columns are sized first, and Percent
    ''' ones share whatever space is left. In a 300-pixel-wide table with one 100-pixel Absolute
    ''' column and two 50% columns, each percent column gets 100 pixels. Controls.Add without a cell
    ''' puts the control in the next free cell, and with the default GrowStyle of AddRows, a full
    ''' table gains a new row.
    ''' </summary>
    Friend WithEvents LayoutTable1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BlueBorderPanel5 As PanelBlueBorder
    Friend WithEvents NcPanel188 As PanelNC
    ''' <summary>
    ''' Worker1 runs its DoWork handler on a thread-pool thread, so no control on this form may be
    ''' read or changed from there; only the ProgressChanged and RunWorkerCompleted handlers, which
    ''' are raised back on the thread that started the worker, may touch the UI. Calling
    ''' RunWorkerAsync while Worker1.IsBusy is True throws InvalidOperationException, as do
    ''' ReportProgress when WorkerReportsProgress is False and CancelAsync when
    ''' WorkerSupportsCancellation is False. An exception thrown in DoWork does not escape; it
    ''' arrives as e.Error in RunWorkerCompleted, and reading e.Result there then throws.
    ''' </summary>
    Friend WithEvents Worker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents NcButton144 As ButtonNC
    Friend WithEvents NcLabel250 As LabelNC
    Friend WithEvents NcComboBox67 As ComboBoxNC
    Friend WithEvents NcPanel189 As PanelNC
    ''' <summary>
    ''' Text returns plain text and drops all formatting; only Rtf keeps it. Assigning a string that
    ''' is not valid RTF to Rtf throws ArgumentException.
    ''' </summary>
    Friend WithEvents NotesTextBox As System.Windows.Forms.RichTextBox
    Friend WithEvents NcPanel190 As PanelNC
    ''' <summary>
    ''' A MenuStrip is drawn only once it is in a Controls collection. The form's MainMenuStrip
    ''' property, which is set separately from that collection, names which strip is the form's main
    ''' menu for keyboard access and MDI menu merging.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    ''' <summary>
    ''' Items in a submenu live in their parent item's DropDownItems; MenuStrip1.Items holds only
    ''' the top-level entries. ShortcutKeys on an item work only while the item can be reached from
    ''' a strip on the form. An item whose Enabled is False ignores both clicks and its shortcut.
    ''' </summary>
    Friend WithEvents MenuItem23 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem24 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ToolStripSeparator takes up an index in the Items or DropDownItems collection that holds
    ''' it. In a menu of item, separator, item, the second menu item is at index 2, not 1, so code
    ''' that finds items by position has to count the separators.
    ''' </summary>
    Friend WithEvents MenuSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem26 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem27 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem28 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NcPanel191 As PanelNC
    Friend WithEvents MenuItem29 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrangeButton18 As ButtonOrange
    Friend WithEvents HeadingLine4 As HeadingLine
    ''' <summary>
    ''' RectangleShape1 derives from Component, not Control. It never appears in a Controls
    ''' collection, and nothing draws it unless it is in ShapeContainer1's Shapes.
    ''' </summary>
    Friend WithEvents RectangleShape1 As Global.Microsoft.VisualBasic.PowerPacks.RectangleShape
    ''' <summary>
    ''' A Power Packs shape is drawn only while it belongs to a ShapeContainer's Shapes collection.
    ''' The ShapeContainer is the control that does the painting.
    ''' </summary>
    Friend WithEvents ShapeContainer1 As Global.Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents HeadingUnderline57 As HeadingUnderline
    Friend WithEvents HeadingLine5 As HeadingLine
    Friend WithEvents HeadingLine6 As HeadingLine
    Friend WithEvents HeadingLine7 As HeadingLine
    Friend WithEvents HeadingLine8 As HeadingLine

    ''' <summary>
    ''' This field is Private and has no WithEvents, so no Handles clause can name it. Its events
    ''' have to be wired with AddHandler and removed with RemoveHandler before the object is
    ''' replaced; otherwise the old object keeps calling the handlers.
    ''' </summary>
    Private OrangeButton19 As ButtonOrange
    ''' <summary>
    ''' The default 0 is also the index of a first item, so 0 alone cannot mean that nothing has
    ''' been picked.
    ''' </summary>
    Private SelectedIndex As Integer
    ''' <summary>
    ''' This array is Nothing until it is assigned or ReDim'd. Reading its Length or calling UBound
    ''' on it before then throws.
    ''' </summary>
    Private ItemLabels() As String
    ''' <summary>
    ''' SeriesLabels and ItemLabels are two independent arrays, and nothing in these declarations
    ''' ties the length of SeriesLabels to SeriesCount. Any code that indexes it by series number
    ''' has to keep the two in step itself.
    ''' </summary>
    Private SeriesLabels() As String
    ''' <summary>
    ''' These counts start at 0. With 0, a loop For i = 0 To PointCount - 1 runs no iterations.
    ''' Dividing by a zero count with / gives Infinity or NaN, because Integer / works in Double,
    ''' while \ throws DivideByZeroException; for example 5 / 0 is Infinity and 5 \ 0 throws.
    ''' </summary>
    Private PointCount As Integer
    ''' <summary>
    ''' VB checks Integer arithmetic for overflow by default, so a product of counts can throw
    ''' instead of wrapping around. 50,000 series times 50,000 points is 2,500,000,000, which is
    ''' more than Integer.MaxValue of 2,147,483,647 and throws OverflowException. Converting one
    ''' operand to Long first, as in CLng(SeriesCount) * PointCount, avoids the overflow.
    ''' </summary>
    Private SeriesCount As Integer
    ''' <summary>
    ''' A VB array declared with upper bound n has n + 1 entries, so UBound is always one less than
    ''' Length. An array sized with ReDim a(VariableCount - 1) has exactly VariableCount entries,
    ''' and For i = 0 To VariableCount - 1 visits each one once. With VariableCount 4, that gives
    ''' indices 0 to 3.
    ''' </summary>
    Private VariableCount As Integer
    ''' <summary>
    ''' The X and Y axis settings are two separate fields of the same type, so a change meant for
    ''' both axes has to be made to each.
    ''' </summary>
    Friend XAxisParms As ChartModel.AxisParmsType
    ''' <summary>
    ''' XAxisParms and YAxisParms are fields, not properties, so they can be passed ByRef directly,
    ''' and a called method then changes the field itself. When a property is passed ByRef, VB
    ''' copies the value in, and writes it back only after the call returns.
    ''' </summary>
    Friend YAxisParms As ChartModel.AxisParmsType
    ''' <summary>
    ''' These Friend fields can be read and replaced by any code in the assembly, not only by this
    ''' form.
    ''' </summary>
    Friend SymbolSettings As ChartModel.SymbolStructure
    Friend TextLineSettings As ChartModel.TextLineStructure
    Friend TickmarkSettings As ChartModel.TickmarkStructure
    Friend FillSettings As ChartModel.FillStructure
    Friend LineGroupSettings As ChartModel.LineGroupsStructure
    ''' <summary>
    ''' This field has the same simple name as its type. Inside this class, the bare name
    ''' LineAddEndsType in an expression means the field, and the type is reached as
    ''' ChartModel.LineAddEndsType. The same holds for BarType just below and for ScatterPlotType
    ''' further down.
    ''' </summary>
    Friend LineAddEndsType As ChartModel.LineAddEndsType
    Friend BarType As ChartModel.BarType
    ''' <summary>
    ''' For a zero-based array holding one entry per series, the valid values here run from 0 to
    ''' SeriesCount - 1. With three series, 0, 1 and 2 can be used as indexes, and 3 throws
    ''' IndexOutOfRangeException. Nothing in the declaration limits the field to that range.
    ''' </summary>
    Friend CurrentSeries As Integer
    ''' <summary>
    ''' With two Integers, / gives a Double, while \ drops the fraction: 7 / 2 is 3.5, 7 \ 2 is 3,
    ''' and -7 \ 2 is -3. Under Option Strict Off, storing 3.5 in this Integer field rounds it to 4.
    ''' The same spacing can therefore end up as 3 or 4 depending on which operator produced it.
    ''' </summary>
    Friend SpacingBetweenBoxes As Integer
    Friend GroupCount As Integer
    Friend ItemCount As Integer
    ''' <summary>
    ''' This starts at 0.0, not 1.0, until it is assigned. Multiplying by it before then gives 0.
    ''' Dividing by it gives Infinity, or NaN for 0.0 / 0.0, with no exception.
    ''' </summary>
    Friend ScaleFactor As Double
    ''' <summary>
    ''' An Integer field accepts any value from -2,147,483,648 to 2,147,483,647, and nothing in this
    ''' declaration limits it to the styles the chart code handles. A Select Case on an unexpected
    ''' number goes to Case Else, or to no branch at all if there is no Case Else.
    ''' </summary>
    Friend PlotStyle As Integer
    Friend BoxPlotBorder As ChartModel.BorderBoxPlotType
    Friend DotPlotBorder As ChartModel.BorderDotPlotType
    Friend DTraceBorder As ChartModel.BorderDTraceType
    Friend HistogramBorder As ChartModel.BorderHistoType
    Friend Meta As ChartModel.MetaType
    ''' <summary>
    ''' This field belongs to each form instance, not to the class, because it is not Shared. Every
    ''' new ScatterPlotFrm1 starts with its own IsDirty set to False, whatever another open copy of
    ''' the form holds.
    ''' </summary>
    Friend IsDirty As Boolean
    Friend ScatterPlot1Parm As ChartModel.ScatterPlotInType
    ''' <summary>
    ''' Like SelectedIndex, each of these Integer indexes starts at 0, so an index that was never
    ''' set looks the same as one pointing at the first entry.
    ''' </summary>
    Private FirstIndex As Integer
    ''' <summary>
    ''' Each index field is a plain Integer, so nothing stops it from going negative or past the end
    ''' of the list it points into. A value of -1 or Count is accepted when assigned and fails only
    ''' when it is used as an array subscript.
    ''' </summary>
    Private SecondIndex As Integer
    Private ThirdIndex As Integer
    Private FourthIndex As Integer
    Private FifthIndex As Integer
    ''' <summary>
    ''' Like the other unsized arrays here, this is Nothing until it is assigned. For Each over
    ''' Nothing throws rather than running zero times.
    ''' </summary>
    Private ColumnHeaders() As String
    Private SixthIndex As Integer
    Private SeventhIndex As Integer
    Private EighthIndex As Integer
    Private NinthIndex As Integer
    ''' <summary>
    ''' This starts False. WithEvents handlers can already run while the controls are being set up,
    ''' and at that point this field is still False.
    ''' </summary>
    Private IsLoaded As Boolean
    Private ScatterPlotType As ChartModel.ScatterPlotType
    Private TenthIndex As Integer
    ''' <summary>
    ''' This flag is separate from Worker1.IsBusy. Setting one never changes the other, and
    ''' RunWorkerAsync checks only the worker's own property.
    ''' </summary>
    Private IsBusy As Boolean
    ''' <summary>
    ''' After ReDim DataNames(n), every entry is Nothing until a string is stored in it. Instance
    ''' members such as Trim or Length throw NullReferenceException on such an entry, and
    ''' String.IsNullOrEmpty can test it without throwing.
    ''' </summary>
    Private DataNames() As String
    ''' <summary>
    ''' The array holds references to the same SplitButton objects the fields hold, since WithEvents
    ''' only allows reference types. If a field is later given a new control, the array keeps
    ''' pointing at the old one until it is filled again. ReDim without Preserve sets every entry
    ''' back to Nothing.
    ''' </summary>
    Private SplitButtonList() As SplitButton
    Private EleventhIndex As Integer
    ''' <summary>
    ''' ReDim fills these Integer maps with 0, which is itself a valid position. A slot that was
    ''' never filled therefore maps silently to index 0 instead of failing. ReDim ColumnMap(n)
    ''' creates n + 1 entries; for example ReDim ColumnMap(4) gives indices 0 to 4.
    ''' </summary>
    Private ColumnMap() As Integer
    Private RowMap() As Integer
    Private OrderMap() As Integer
    ''' <summary>
    ''' This flag is separate from the Checked property of every check box on the form. Setting one
    ''' never changes the other, so they can disagree until code copies one value into the other.
    ''' </summary>
    Private IsChecked As Boolean
    ''' <summary>
    ''' A control's Enabled property reads False whenever its parent is disabled, even if True was
    ''' assigned to the control itself. This field follows no such rule; it changes only when code
    ''' assigns it, and assigning it changes nothing on screen.
    ''' </summary>
    Private IsEnabled As Boolean
    ''' <summary>
    ''' This field is only a number and does no range check of its own. Assigning a negative value
    ''' to a SplitContainer's SplitterDistance throws ArgumentOutOfRangeException, so a value held
    ''' here has to be checked before it is used there.
    ''' </summary>
    Private _splitterPosition As Integer
    ''' <summary>
    ''' ThirteenthIndex through FifteenthIndex are plain fields, not properties. Assigning one
    ''' raises no event and updates nothing on screen, so any control that should show the new value
    ''' has to be changed by the code that assigns it.
    ''' </summary>
    Private ThirteenthIndex As Integer
    Private FourteenthIndex As Integer
    Private FifteenthIndex As Integer
    ''' <summary>
    ''' This is Nothing until it is assigned. Len(FileName) returns 0 for Nothing, while
    ''' FileName.Length and other instance members throw NullReferenceException.
    ''' </summary>
    Private FileName As String
End Class
