<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class SurfacePlot3DFrm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each Friend WithEvents field is backed by a property. Assigning a new control to it detaches
    ''' every Handles method from the old instance and attaches them to the new one, and assigning
    ''' Nothing detaches them. Being Friend, any code in the assembly can replace or reconfigure
    ''' these controls directly.
    ''' </summary>
    Friend WithEvents FormBackPanel2 As GALVITRO2.PanelFormBack
    ''' <summary>
    ''' Setting SplitterDistance outside the range from Panel1MinSize to the width less
    ''' Panel2MinSize throws. When the container is resized, the min sizes and the distance have to
    ''' stay within that range.
    ''' </summary>
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' Children of a SplitContainer belong in its Panel1 or Panel2; calling Add on the container's
    ''' own Controls collection throws NotSupportedException. This container keeps its own
    ''' SplitterDistance and min sizes, measured against its own width or height, so the range rule
    ''' applies to it apart from SplitContainer1.
    ''' </summary>
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents BlueBorderPanel1 As GALVITRO2.PanelBlueBorder
    Friend WithEvents PanelNc1 As GALVITRO2.PanelNC
    Friend WithEvents BlueBorderPanel2 As GALVITRO2.PanelBlueBorder
    Friend WithEvents PanelNc2 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc1 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc2 As GALVITRO2.ButtonNC
    Friend WithEvents OrangeButton1 As GALVITRO2.ButtonOrange
    Friend WithEvents OrangeButton2 As GALVITRO2.ButtonOrange
    Friend WithEvents OrangeButton3 As GALVITRO2.ButtonOrange
    Friend WithEvents OrangeButton4 As GALVITRO2.ButtonOrange
    Friend WithEvents OrangeButton5 As GALVITRO2.ButtonOrange
    Friend WithEvents OrangeButton6 As GALVITRO2.ButtonOrange
    Friend WithEvents OrangeButton7 As GALVITRO2.ButtonOrange
    Friend WithEvents OrangeButton8 As GALVITRO2.ButtonOrange
    ''' <summary>
    ''' This field has the same name as its type. Inside this class an unqualified TabControl means
    ''' the field, so the type must stay written as System.Windows.Forms.TabControl. The same
    ''' applies to ToolTip, CheckedListBox, BackgroundWorker, MenuStrip, RectangleShape and
    ''' ShapeContainer below.
    ''' </summary>
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    ''' <summary>
    ''' A tab leaves the strip only when its page is removed from the TabControl's TabPages; setting
    ''' the page's Visible to False or calling Hide leaves the header in place. Insert at the old
    ''' index puts it back in the same position, while Add always puts it last.
    ''' </summary>
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents LabelTopPanel1 As GALVITRO2.PanelLabelTop
    ''' <summary>
    ''' Control.Visible reads False for any control on a tab page that is not selected, even when
    ''' its own Visible was set True, because the getter also checks every parent. Code that tests
    ''' Visible on controls here gets False on every page but the current one.
    ''' </summary>
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents LabelTopPanel2 As GALVITRO2.PanelLabelTop
    ''' <summary>
    ''' Child controls on a page that has never been shown may have no window handle yet, since
    ''' handles are created only for visible children. Calling Invoke or BeginInvoke on such a
    ''' control throws InvalidOperationException until its IsHandleCreated is True.
    ''' </summary>
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents LabelTopPanel3 As GALVITRO2.PanelLabelTop
    ''' <summary>
    ''' TabPage.Enabled is hidden from the designer's property grid. Setting it False disables the
    ''' controls on the page, yet the user can still click its tab. To block the switch itself, the
    ''' TabControl's Selecting event has to set e.Cancel to True.
    ''' </summary>
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents LabelTopPanel4 As GALVITRO2.PanelLabelTop
    ''' <summary>
    ''' TabPage.Text is the caption in the header. Key-based lookups on TabPages, such as
    ''' ContainsKey, IndexOfKey, RemoveByKey and the string indexer, match the page's Name instead.
    ''' Changing the caption leaves those lookups working, and changing the Name breaks them.
    ''' </summary>
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents LabelTopPanel5 As GALVITRO2.PanelLabelTop
    ''' <summary>
    ''' Tabs appear in the order of TabPages, and SelectedIndex counts from 0 in that order.
    ''' Removing or inserting a page ahead of another shifts the indices behind it: removing the
    ''' page at index 1 moves the page that was at index 4 to index 3, so a stored index then names
    ''' a different page.
    ''' </summary>
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents LabelTopPanel6 As GALVITRO2.PanelLabelTop
    ''' <summary>
    ''' Once the TabControl has a handle, setting SelectedTab or SelectedIndex from code raises the
    ''' same Deselecting, Selecting and SelectedIndexChanged events as a click. Handlers on those
    ''' events therefore also run during switches made by code, for instance while the form is being
    ''' set up.
    ''' </summary>
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents LabelTopPanel7 As GALVITRO2.PanelLabelTop
    ''' <summary>
    ''' One ToolTip instance serves every control on the form, with a separate text attached to each
    ''' control through SetToolTip. Setting a control's text to Nothing or "" removes its tip.
    ''' </summary>
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents BlueTopPanel As GALVITRO2.PanelBlueTop
    Friend WithEvents LabelNc1 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc2 As GALVITRO2.LabelNC
    Friend WithEvents HeadingLine1 As GALVITRO2.HeadingLine
    Friend WithEvents HeadingUnderline12 As GALVITRO2.HeadingUnderline
    Friend WithEvents HeadingUnderline22 As GALVITRO2.HeadingUnderline
    Friend WithEvents LabelNc3 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc4 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNc1 As GALVITRO2.ComboBoxNC
    Friend WithEvents ComboBoxNc2 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc5 As GALVITRO2.LabelNC
    Friend WithEvents PanelNc3 As GALVITRO2.PanelNC
    Friend WithEvents CheckBoxNc1 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc2 As GALVITRO2.CheckBoxNC
    Friend WithEvents ComboBoxNc3 As GALVITRO2.ComboBoxNC
    Friend WithEvents ButtonNc3 As GALVITRO2.ButtonNC
    Friend WithEvents PanelNc4 As GALVITRO2.PanelNC
    Friend WithEvents CheckBoxNc3 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc4 As GALVITRO2.CheckBoxNC
    Friend WithEvents ComboBoxNc4 As GALVITRO2.ComboBoxNC
    Friend WithEvents ButtonNc4 As GALVITRO2.ButtonNC
    Friend WithEvents ComboBoxNc5 As GALVITRO2.ComboBoxNC
    Friend WithEvents ButtonNc5 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc6 As GALVITRO2.ButtonNC
    Friend WithEvents CheckBoxNc5 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc6 As GALVITRO2.CheckBoxNC
    Friend WithEvents ButtonNc7 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc8 As GALVITRO2.ButtonNC
    Friend WithEvents ComboBoxNc6 As GALVITRO2.ComboBoxNC
    Friend WithEvents CheckBoxNc7 As GALVITRO2.CheckBoxNC
    Friend WithEvents ComboBoxNc7 As GALVITRO2.ComboBoxNC
    Friend WithEvents ComboBoxNc8 As GALVITRO2.ComboBoxNC
    Friend WithEvents CheckBoxNc8 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc9 As GALVITRO2.CheckBoxNC
    Friend WithEvents ComboBoxNc9 As GALVITRO2.ComboBoxNC
    Friend WithEvents ButtonNc9 As GALVITRO2.ButtonNC
    Friend WithEvents CheckBoxNc10 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc11 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc12 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc13 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc14 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc15 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc16 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc17 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc18 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc19 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc20 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc21 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc5 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc10 As GALVITRO2.ButtonNC
    Friend WithEvents ComboBoxNc10 As GALVITRO2.ComboBoxNC
    Friend WithEvents ButtonNc11 As GALVITRO2.ButtonNC
    Friend WithEvents ComboBoxNc11 As GALVITRO2.ComboBoxNC
    Friend WithEvents CheckBoxNc22 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc23 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc24 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc6 As GALVITRO2.PanelNC
    Friend WithEvents CheckBoxNc25 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc26 As GALVITRO2.CheckBoxNC
    Friend WithEvents ButtonNc12 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc13 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc14 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc15 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc16 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc17 As GALVITRO2.ButtonNC
    ''' <summary>
    ''' Declaration order among these fields has no effect on layout. Where TabPage8's tab appears
    ''' is decided only by its place in the owning TabControl's TabPages, and where any control sits
    ''' is decided by its parent, bounds and z-order.
    ''' </summary>
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents OrangeButton9 As GALVITRO2.ButtonOrange
    Friend WithEvents LabelTopPanel8 As GALVITRO2.PanelLabelTop
    ''' <summary>
    ''' Removing a page from TabPages does not dispose it or the controls on it. When the form is
    ''' disposed it reaches only what is still in its Controls tree, so a page left out of that tree
    ''' is not disposed along with the form.
    ''' </summary>
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents LabelTopPanel9 As GALVITRO2.PanelLabelTop
    Friend WithEvents CheckBoxNc27 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc28 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc29 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc30 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc31 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc32 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc33 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc34 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc35 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc36 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc37 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc38 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc39 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc40 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc41 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc7 As GALVITRO2.PanelNC
    ''' <summary>
    ''' Names such as SplitButton110 and SplitButton1102, LabelNc102 and LabelNc1022, or
    ''' HeadingUnderline12 and HeadingUnderline122 are separate controls. A slipped digit in a
    ''' Handles clause or a reference binds to a different control without any error.
    ''' </summary>
    Friend WithEvents SplitButton110 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton210 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton310 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton44 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton5 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton6 As GALVITRO2.SplitButton
    Friend WithEvents PanelNc8 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc9 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc10 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc6 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc7 As GALVITRO2.LabelNC
    Friend WithEvents HeadingUnderline32 As GALVITRO2.HeadingUnderline
    Friend WithEvents PanelNc11 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline42 As GALVITRO2.HeadingUnderline
    Friend WithEvents ButtonNc18 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc19 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc20 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc21 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc22 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc23 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc24 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc25 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc26 As GALVITRO2.ButtonNC
    Friend WithEvents PanelNc12 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc27 As GALVITRO2.ButtonNC
    Friend WithEvents ComboBoxNc12 As GALVITRO2.ComboBoxNC
    Friend WithEvents ButtonNc28 As GALVITRO2.ButtonNC
    Friend WithEvents PanelNc13 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc29 As GALVITRO2.ButtonNC
    Friend WithEvents ComboBoxNc13 As GALVITRO2.ComboBoxNC
    Friend WithEvents ButtonNc30 As GALVITRO2.ButtonNC
    Friend WithEvents PanelNc14 As GALVITRO2.PanelNC
    Friend WithEvents SplitButton7 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton8 As GALVITRO2.SplitButton
    Friend WithEvents PanelNc15 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc31 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc32 As GALVITRO2.ButtonNC
    Friend WithEvents PanelNc16 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc33 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc34 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc35 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc36 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc37 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc38 As GALVITRO2.ButtonNC
    Friend WithEvents OrangeButton10 As GALVITRO2.ButtonOrange
    Friend WithEvents BlueBorderPanel3 As GALVITRO2.PanelBlueBorder
    Friend WithEvents PanelNc17 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline52 As GALVITRO2.HeadingUnderline
    Friend WithEvents LabelNc8 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc9 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc102 As GALVITRO2.LabelNC
    Friend WithEvents PanelNc18 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline6 As GALVITRO2.HeadingUnderline
    Friend WithEvents LabelNc112 As GALVITRO2.LabelNC
    Friend WithEvents PanelNc19 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc20 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc21 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc22 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc23 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc24 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc25 As GALVITRO2.PanelNC
    ''' <summary>
    ''' A TabPage's ToolTipText appears over its header only when the owning TabControl's
    ''' ShowToolTips is True. It is set on the page itself and is separate from the shared ToolTip
    ''' field.
    ''' </summary>
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' With AutoScroll off, a control placed beyond the page's client area is clipped and no scroll
    ''' bar appears. With AutoScroll on, the page adds scroll bars that reach its farthest child.
    ''' </summary>
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents LabelTopPanel10 As GALVITRO2.PanelLabelTop
    Friend WithEvents LabelTopPanel11 As GALVITRO2.PanelLabelTop
    Friend WithEvents PanelNc26 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline7 As GALVITRO2.HeadingUnderline
    Friend WithEvents PanelNc27 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline8 As GALVITRO2.HeadingUnderline
    Friend WithEvents PanelNc28 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline9 As GALVITRO2.HeadingUnderline
    Friend WithEvents PanelNc29 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline10 As GALVITRO2.HeadingUnderline
    Friend WithEvents PanelNc30 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline11 As GALVITRO2.HeadingUnderline
    Friend WithEvents PanelNc31 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline122 As GALVITRO2.HeadingUnderline
    Friend WithEvents PanelNc32 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline13 As GALVITRO2.HeadingUnderline
    Friend WithEvents OrangeButton11 As GALVITRO2.ButtonOrange
    Friend WithEvents PanelNc33 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline14 As GALVITRO2.HeadingUnderline
    Friend WithEvents HeadingUnderline15 As GALVITRO2.HeadingUnderline
    Friend WithEvents HeadingUnderline16 As GALVITRO2.HeadingUnderline
    Friend WithEvents CheckBoxNc42 As GALVITRO2.CheckBoxNC
    Friend WithEvents SplitButton9 As GALVITRO2.SplitButton
    Friend WithEvents SpinBoxNc1 As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNc122 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton102 As GALVITRO2.SplitButton
    Friend WithEvents CheckBoxNc43 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc34 As GALVITRO2.PanelNC
    ''' <summary>
    ''' A ContextMenuStrip opens on right-click over any control whose ContextMenuStrip property
    ''' refers to it, so one strip can serve several controls, and SourceControl then reports which
    ''' one opened it. Setting e.Cancel in the Opening event keeps it from appearing, and Opening is
    ''' where items can be enabled or hidden for the current target.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' A ToolStripItem has exactly one owner. Adding MenuItem1 to another strip's Items or to
    ''' another item's DropDownItems silently takes it out of the collection that held it, so
    ''' showing the same command in two menus needs two item objects.
    ''' </summary>
    Friend WithEvents MenuItem1 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' With CheckOnClick True, a click flips Checked before Click is raised, so a Click handler
    ''' reads the new state. CheckedChanged fires too, and it also fires when code sets Checked,
    ''' which any handler on that event has to allow for.
    ''' </summary>
    Friend WithEvents MenuItem2 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A disabled item raises no Click. An item with Visible False is skipped by keyboard
    ''' navigation yet still holds an index in its parent's Items, so index-based lookups count it.
    ''' </summary>
    Friend WithEvents MenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' An ampersand in an item's Text marks the next letter as its access key and is not displayed,
    ''' so a literal ampersand has to be written as &amp;&amp;. While the menu is open, pressing V
    ''' activates an item whose Text is "Sa&amp;ve".
    ''' </summary>
    Friend WithEvents MenuItem5 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Setting Enabled to False on an item that has DropDownItems also stops its submenu from
    ''' opening, so none of the commands under it can be reached.
    ''' </summary>
    Friend WithEvents MenuItem6 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' An item's Click handler runs on the UI thread, so a long task started there freezes the menu
    ''' and the form until it returns. Work handed to the BackgroundWorker field runs off that
    ''' thread instead.
    ''' </summary>
    Friend WithEvents MenuItem7 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ShortcutKeys has to combine a modifier with a key or name a function key. Assigning an
    ''' unsupported value, such as a plain letter with no modifier, throws
    ''' InvalidEnumArgumentException.
    ''' </summary>
    Friend WithEvents MenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Its Closing event reports in e.CloseReason why the strip is closing, for example ItemClicked
    ''' or AppClicked, and setting e.Cancel keeps it open. With AutoClose True, the default, the
    ''' strip closes when an item is clicked or when focus moves elsewhere.
    ''' </summary>
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' Items placed in MenuItem12's DropDownItems form a submenu that opens when the pointer rests
    ''' on it. DropDownItems is a collection apart from the strip's own Items, so a search of Items
    ''' alone does not reach submenu entries.
    ''' </summary>
    Friend WithEvents MenuItem12 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' One Sub can handle Click for several items by naming each one in its Handles clause. The
    ''' sender argument then identifies the clicked item, and the item's Tag property can carry any
    ''' object the handler needs, such as a value to act on.
    ''' </summary>
    Friend WithEvents MenuItem13 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' An item's Image shows in the strip's image margin. On a ContextMenuStrip with
    ''' ShowImageMargin False every item's Image is hidden, and ShowCheckMargin governs whether a
    ''' separate margin is kept for check marks.
    ''' </summary>
    Friend WithEvents MenuItem14 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Setting Checked on one item leaves its siblings unchanged. ToolStripMenuItem has no radio
    ''' grouping, so keeping just one item of a set checked falls to the handler, which has to clear
    ''' the others itself.
    ''' </summary>
    Friend WithEvents MenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem21 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem22 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelNc35 As GALVITRO2.PanelNC
    Friend WithEvents SpinBoxNc2 As GALVITRO2.SpinBoxNC
    Friend WithEvents HeadingUnderline17 As GALVITRO2.HeadingUnderline
    Friend WithEvents LabelNc132 As GALVITRO2.LabelNC
    Friend WithEvents PanelNc36 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline18 As GALVITRO2.HeadingUnderline
    Friend WithEvents TabControlNc As GALVITRO2.TabControlNC
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage13 As System.Windows.Forms.TabPage
    Friend WithEvents PanelNc37 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc38 As GALVITRO2.PanelNC
    Friend WithEvents RadioButtonNc1 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc2 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc3 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc4 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc5 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc6 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc7 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc8 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc9 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc10 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc11 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc12 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc13 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc14 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc15 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc16 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc17 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc18 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc19 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc20 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc21 As GALVITRO2.RadioButtonNC
    Friend WithEvents PanelNc39 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc39 As GALVITRO2.ButtonNC
    Friend WithEvents PanelNc40 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline19 As GALVITRO2.HeadingUnderline
    Friend WithEvents TextBoxNc1 As GALVITRO2.TextBoxNC
    ''' <summary>
    ''' TabControl raises Deselecting and Selecting before a switch and SelectedIndexChanged after
    ''' it. Setting e.Cancel in Deselecting or Selecting keeps the current page, so a check that
    ''' must pass before leaving a page has to run in one of those two events, not in
    ''' SelectedIndexChanged.
    ''' </summary>
    Friend WithEvents TabPage14 As System.Windows.Forms.TabPage
    Friend WithEvents PanelNc41 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline20 As GALVITRO2.HeadingUnderline
    Friend WithEvents CheckBoxNc44 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc45 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc42 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc142 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc152 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNc3 As GALVITRO2.SpinBoxNC
    Friend WithEvents HeadingUnderline21 As GALVITRO2.HeadingUnderline
    Friend WithEvents PanelNc43 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc44 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline222 As GALVITRO2.HeadingUnderline
    Friend WithEvents ComboBoxNc14 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc162 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNc15 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc172 As GALVITRO2.LabelNC
    Friend WithEvents PanelNc45 As GALVITRO2.PanelNC
    Friend WithEvents ComboBoxNc16 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc182 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc192 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNc17 As GALVITRO2.ComboBoxNC
    Friend WithEvents PanelNc46 As GALVITRO2.PanelNC
    Friend WithEvents CheckBoxNc46 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc47 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc40 As GALVITRO2.ButtonNC
    Friend WithEvents ComboBoxNc18 As GALVITRO2.ComboBoxNC
    Friend WithEvents ButtonNc41 As GALVITRO2.ButtonNC
    Friend WithEvents CheckBoxNc47 As GALVITRO2.CheckBoxNC
    ''' <summary>
    ''' ItemCheck is raised before an item's state changes. Inside that handler, CheckedItems and
    ''' CheckedIndices still show the old state, and the new state is only in
    ''' ItemCheckEventArgs.NewValue.
    ''' </summary>
    Friend WithEvents CheckedListBox As System.Windows.Forms.CheckedListBox
    Friend WithEvents ButtonNc42 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc43 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc44 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc45 As GALVITRO2.ButtonNC
    Friend WithEvents LabelNc202 As GALVITRO2.LabelNC
    Friend WithEvents ButtonNc46 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc47 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc48 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc49 As GALVITRO2.ButtonNC
    Friend WithEvents LabelNc212 As GALVITRO2.LabelNC
    Friend WithEvents CheckBoxNc48 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc48 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline23 As GALVITRO2.HeadingUnderline
    Friend WithEvents LabelNc222 As GALVITRO2.LabelNC
    Friend WithEvents ButtonNc50 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc51 As GALVITRO2.ButtonNC
    Friend WithEvents PanelNc49 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline24 As GALVITRO2.HeadingUnderline
    Friend WithEvents LabelNc232 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc242 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc252 As GALVITRO2.LabelNC
    Friend WithEvents PanelNc50 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline25 As GALVITRO2.HeadingUnderline
    Friend WithEvents ButtonNc52 As GALVITRO2.ButtonNC
    Friend WithEvents ComboBoxNc19 As GALVITRO2.ComboBoxNC
    Friend WithEvents PanelNc51 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc262 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNc20 As GALVITRO2.ComboBoxNC
    Friend WithEvents ComboBoxNc21 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc272 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc282 As GALVITRO2.LabelNC
    Friend WithEvents PanelNc52 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline26 As GALVITRO2.HeadingUnderline
    Friend WithEvents PanelNc53 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline27 As GALVITRO2.HeadingUnderline
    Friend WithEvents LabelNc292 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNc22 As GALVITRO2.ComboBoxNC
    Friend WithEvents PanelNc54 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc302 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNc23 As GALVITRO2.ComboBoxNC
    Friend WithEvents ComboBoxNc24 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc312 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc322 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc332 As GALVITRO2.LabelNC
    Friend WithEvents PanelNc55 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc53 As GALVITRO2.ButtonNC
    Friend WithEvents HeadingUnderline28 As GALVITRO2.HeadingUnderline
    Friend WithEvents ButtonNc54 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc55 As GALVITRO2.ButtonNC
    Friend WithEvents ComboBoxNc25 As GALVITRO2.ComboBoxNC
    Friend WithEvents ComboBoxNc26 As GALVITRO2.ComboBoxNC
    Friend WithEvents ComboBoxNc27 As GALVITRO2.ComboBoxNC
    Friend WithEvents ComboBoxNc28 As GALVITRO2.ComboBoxNC
    Friend WithEvents ComboBoxNc29 As GALVITRO2.ComboBoxNC
    Friend WithEvents ComboBoxNc30 As GALVITRO2.ComboBoxNC
    Friend WithEvents ComboBoxNc31 As GALVITRO2.ComboBoxNC
    Friend WithEvents ComboBoxNc32 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc342 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNc4 As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNc352 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNc33 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc362 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNc34 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc372 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNc35 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc382 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNc36 As GALVITRO2.ComboBoxNC
    Friend WithEvents PanelNc56 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline29 As GALVITRO2.HeadingUnderline
    ''' <summary>
    ''' Setting Panel1Collapsed or Panel2Collapsed hides that panel and gives the other panel the
    ''' whole area. The splitter distance is kept and comes back when the panel is shown again.
    ''' </summary>
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents BlueBorderPanel4 As GALVITRO2.PanelBlueBorder
    Friend WithEvents PanelNc57 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc58 As GALVITRO2.PanelNC
    Friend WithEvents CheckBoxNc49 As GALVITRO2.CheckBoxNC
    Friend WithEvents CurvedPanel As GALVITRO2.PanelCurvedNC
    Friend WithEvents ButtonNc56 As GALVITRO2.ButtonNC
    Friend WithEvents PanelNc59 As GALVITRO2.PanelNC
    Friend WithEvents BlueBorderPanel5 As GALVITRO2.PanelBlueBorder
    Friend WithEvents PanelNc60 As GALVITRO2.PanelNC
    ''' <summary>
    ''' DoWork runs on a thread-pool thread, so it must not read or write any control on this form.
    ''' Results come back through ReportProgress or e.Result. ProgressChanged and RunWorkerCompleted
    ''' are raised on the UI thread when RunWorkerAsync is called from it. Calling RunWorkerAsync
    ''' again while IsBusy is True throws InvalidOperationException.
    ''' </summary>
    Friend WithEvents BackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents ButtonNc57 As GALVITRO2.ButtonNC
    Friend WithEvents LabelNc392 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNc37 As GALVITRO2.ComboBoxNC
    Friend WithEvents PanelNc61 As GALVITRO2.PanelNC
    ''' <summary>
    ''' Text returns and accepts plain text and drops all formatting. Rtf has to be used wherever
    ''' the notes must keep their fonts, colours or styles.
    ''' </summary>
    Friend WithEvents NotesRichTextBox As System.Windows.Forms.RichTextBox
    Friend WithEvents PanelNc62 As GALVITRO2.PanelNC
    ''' <summary>
    ''' A MenuStrip docks at the top by default. It acts as the form's main menu, including MDI menu
    ''' merging, only when the form's MainMenuStrip points at it; being in the form's Controls is
    ''' enough to show it but does not make it the main menu.
    ''' </summary>
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    ''' <summary>
    ''' The top-level entries of this strip live in its Items, and each entry's commands sit in that
    ''' entry's own DropDownItems. Walking MenuStrip.Items therefore reaches only the headings.
    ''' </summary>
    Friend WithEvents MenuItem23 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ShortcutKeyDisplayString only changes the text shown beside an item and binds no key.
    ''' ShortcutKeys binds the key and, when the display string is empty, also supplies the text
    ''' shown.
    ''' </summary>
    Friend WithEvents MenuItem24 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A separator holds an index in its parent's item collection like any other item. Code that
    ''' walks the items by index or casts each one to ToolStripMenuItem has to skip it: DirectCast
    ''' on a separator throws InvalidCastException, while TryCast returns Nothing.
    ''' </summary>
    Friend WithEvents Separator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem26 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem27 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelNc63 As GALVITRO2.PanelNC
    Friend WithEvents MenuItem28 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrangeButton12 As GALVITRO2.ButtonOrange
    Friend WithEvents PanelNc64 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline30 As GALVITRO2.HeadingUnderline
    Friend WithEvents HeadingLine2 As GALVITRO2.HeadingLine
    Friend WithEvents HeadingLine3 As GALVITRO2.HeadingLine
    Friend WithEvents HeadingLine4 As GALVITRO2.HeadingLine
    Friend WithEvents HeadingLine5 As GALVITRO2.HeadingLine
    Friend WithEvents PanelNc65 As GALVITRO2.PanelNC
    ''' <summary>
    ''' Its name breaks the MenuItem numbering, so a lookup that builds names such as "MenuItem"
    ''' &amp; n never finds it. Controls.Find does not reach menu items at all, because ToolStrip
    ''' items are not controls.
    ''' </summary>
    Friend WithEvents MenuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem29 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChartControl As Nevron.Chart.WinForm.NChartControl
    Friend WithEvents LabelNc402 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc412 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNc5 As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNc422 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc43 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNc6 As GALVITRO2.SpinBoxNC
    Friend WithEvents SpinBoxNc7 As GALVITRO2.SpinBoxNC
    Friend WithEvents SpinBoxNc8 As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNc44 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc45 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc46 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc47 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc48 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc49 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNc9 As GALVITRO2.SpinBoxNC
    Friend WithEvents SpinBoxNc10 As GALVITRO2.SpinBoxNC
    Friend WithEvents SpinBoxNc11 As GALVITRO2.SpinBoxNC
    Friend WithEvents SpinBoxNc12 As GALVITRO2.SpinBoxNC
    Friend WithEvents SpinBoxNc13 As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNc50 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNc14 As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNc51 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc52 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc53 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNc38 As GALVITRO2.ComboBoxNC
    Friend WithEvents ButtonNc58 As GALVITRO2.ButtonNC
    Friend WithEvents PanelNc66 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc67 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc54 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton113 As GALVITRO2.SplitButton
    Friend WithEvents SpinBoxNc15 As GALVITRO2.SpinBoxNC
    Friend WithEvents CheckBoxNc50 As GALVITRO2.CheckBoxNC
    Friend WithEvents HeadingUnderline31 As GALVITRO2.HeadingUnderline
    Friend WithEvents PanelNc68 As GALVITRO2.PanelNC
    Friend WithEvents SplitButton123 As GALVITRO2.SplitButton
    Friend WithEvents PanelNc69 As GALVITRO2.PanelNC
    Friend WithEvents SpinBoxNc16 As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNc55 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton133 As GALVITRO2.SplitButton
    Friend WithEvents CheckBoxNc51 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc52 As GALVITRO2.CheckBoxNC
    Friend WithEvents HeadingUnderline322 As GALVITRO2.HeadingUnderline
    Friend WithEvents PanelNc70 As GALVITRO2.PanelNC
    Friend WithEvents SpinBoxNc17 As GALVITRO2.SpinBoxNC
    Friend WithEvents SpinBoxNc18 As GALVITRO2.SpinBoxNC
    Friend WithEvents HeadingUnderline33 As GALVITRO2.HeadingUnderline
    Friend WithEvents LabelNc56 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc57 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc58 As GALVITRO2.LabelNC
    Friend WithEvents PanelNc71 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc59 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc60 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc61 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc62 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNc19 As GALVITRO2.SpinBoxNC
    Friend WithEvents SpinBoxNc20 As GALVITRO2.SpinBoxNC
    Friend WithEvents SpinBoxNc21 As GALVITRO2.SpinBoxNC
    Friend WithEvents SpinBoxNc22 As GALVITRO2.SpinBoxNC
    Friend WithEvents HeadingUnderline34 As GALVITRO2.HeadingUnderline
    Friend WithEvents ComboBoxNc39 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc63 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNc40 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc64 As GALVITRO2.LabelNC
    Friend WithEvents ButtonNc59 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc60 As GALVITRO2.ButtonNC
    Friend WithEvents LabelNc65 As GALVITRO2.LabelNC
    Friend WithEvents CheckBoxNc53 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc54 As GALVITRO2.CheckBoxNC
    Friend WithEvents ButtonNc61 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc62 As GALVITRO2.ButtonNC
    Friend WithEvents LabelNc66 As GALVITRO2.LabelNC
    Friend WithEvents CheckBoxNc55 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc56 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc72 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc63 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc64 As GALVITRO2.ButtonNC
    Friend WithEvents HeadingUnderline35 As GALVITRO2.HeadingUnderline
    Friend WithEvents CheckBoxNc57 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc73 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc65 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc66 As GALVITRO2.ButtonNC
    Friend WithEvents PanelNc74 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc67 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc68 As GALVITRO2.ButtonNC
    Friend WithEvents CheckBoxNc58 As GALVITRO2.CheckBoxNC
    Friend WithEvents HeadingUnderline36 As GALVITRO2.HeadingUnderline
    Friend WithEvents CheckBoxNc59 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc75 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline37 As GALVITRO2.HeadingUnderline
    Friend WithEvents CheckBoxNc60 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc76 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc67 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton142 As GALVITRO2.SplitButton
    Friend WithEvents ComboBoxNc41 As GALVITRO2.ComboBoxNC
    Friend WithEvents PanelNc77 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline38 As GALVITRO2.HeadingUnderline
    Friend WithEvents PanelNc78 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc69 As GALVITRO2.ButtonNC
    Friend WithEvents ComboBoxNc42 As GALVITRO2.ComboBoxNC
    Friend WithEvents ButtonNc70 As GALVITRO2.ButtonNC
    Friend WithEvents CheckBoxNc61 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc79 As GALVITRO2.PanelNC
    Friend WithEvents ComboBoxNc43 As GALVITRO2.ComboBoxNC
    Friend WithEvents PanelNc80 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc68 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNc44 As GALVITRO2.ComboBoxNC
    Friend WithEvents ComboBoxNc45 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc69 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc70 As GALVITRO2.LabelNC
    Friend WithEvents HeadingUnderline39 As GALVITRO2.HeadingUnderline
    Friend WithEvents PanelNc81 As GALVITRO2.PanelNC
    Friend WithEvents ComboBoxNc46 As GALVITRO2.ComboBoxNC
    Friend WithEvents ComboBoxNc47 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc71 As GALVITRO2.LabelNC
    Friend WithEvents HeadingUnderline40 As GALVITRO2.HeadingUnderline
    Friend WithEvents LabelNc72 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc73 As GALVITRO2.LabelNC
    Friend WithEvents PanelNc82 As GALVITRO2.PanelNC
    Friend WithEvents SplitButton152 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton163 As GALVITRO2.SplitButton
    Friend WithEvents HeadingUnderline41 As GALVITRO2.HeadingUnderline
    Friend WithEvents CheckBoxNc62 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc63 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc83 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc84 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc74 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNc23 As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNc75 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton172 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc76 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton182 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc77 As GALVITRO2.LabelNC
    Friend WithEvents PanelNc85 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc78 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNc24 As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNc79 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton192 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc80 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton202 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc81 As GALVITRO2.LabelNC
    Friend WithEvents HeadingUnderline422 As GALVITRO2.HeadingUnderline
    Friend WithEvents CheckBoxNc64 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc65 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc86 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc87 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc82 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNc25 As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNc83 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton213 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc84 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton223 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc85 As GALVITRO2.LabelNC
    Friend WithEvents PanelNc88 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc86 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNc26 As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNc87 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton233 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc88 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton242 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc89 As GALVITRO2.LabelNC
    Friend WithEvents HeadingUnderline43 As GALVITRO2.HeadingUnderline
    Friend WithEvents CheckBoxNc66 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc67 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc89 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc90 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc90 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNc27 As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNc91 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton252 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc92 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton262 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc93 As GALVITRO2.LabelNC
    Friend WithEvents PanelNc91 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc94 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNc28 As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNc95 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton272 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc96 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton282 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc97 As GALVITRO2.LabelNC
    Friend WithEvents CheckBoxNc68 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc69 As GALVITRO2.CheckBoxNC
    Friend WithEvents HeadingUnderline44 As GALVITRO2.HeadingUnderline
    Friend WithEvents SpinBoxNc29 As GALVITRO2.SpinBoxNC
    Friend WithEvents SpinBoxNc30 As GALVITRO2.SpinBoxNC
    Friend WithEvents SpinBoxNc31 As GALVITRO2.SpinBoxNC
    Friend WithEvents SpinBoxNc32 As GALVITRO2.SpinBoxNC
    Friend WithEvents SpinBoxNc33 As GALVITRO2.SpinBoxNC
    Friend WithEvents SpinBoxNc34 As GALVITRO2.SpinBoxNC
    Friend WithEvents PanelNc92 As GALVITRO2.PanelNC
    Friend WithEvents SplitButton293 As GALVITRO2.SplitButton
    Friend WithEvents HeadingUnderline45 As GALVITRO2.HeadingUnderline
    Friend WithEvents LabelNc98 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNc48 As GALVITRO2.ComboBoxNC
    Friend WithEvents CheckBoxNc70 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc71 As GALVITRO2.CheckBoxNC
    Friend WithEvents SplitButton302 As GALVITRO2.SplitButton
    Friend WithEvents CheckBoxNc72 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc73 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc93 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc99 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNc35 As GALVITRO2.SpinBoxNC
    Friend WithEvents PanelNc94 As GALVITRO2.PanelNC
    Friend WithEvents SplitButton314 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc100 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNc36 As GALVITRO2.SpinBoxNC
    Friend WithEvents PanelNc95 As GALVITRO2.PanelNC
    Friend WithEvents SplitButton323 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc101 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNc37 As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNc1022 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNc49 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc103 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNc50 As GALVITRO2.ComboBoxNC
    Friend WithEvents ComboBoxNc51 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc104 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNc52 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc105 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNc53 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc106 As GALVITRO2.LabelNC
    Friend WithEvents PanelNc96 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc107 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc108 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc109 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc110 As GALVITRO2.LabelNC
    Friend WithEvents HeadingUnderline46 As GALVITRO2.HeadingUnderline
    Friend WithEvents SpinBoxNc38 As GALVITRO2.SpinBoxNC
    Friend WithEvents SpinBoxNc39 As GALVITRO2.SpinBoxNC
    Friend WithEvents SpinBoxNc40 As GALVITRO2.SpinBoxNC
    Friend WithEvents SpinBoxNc41 As GALVITRO2.SpinBoxNC
    Friend WithEvents CheckBoxNc74 As GALVITRO2.CheckBoxNC
    Friend WithEvents LabelNc111 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNc42 As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNc1122 As GALVITRO2.LabelNC
    Friend WithEvents ButtonNc71 As GALVITRO2.ButtonNC
    Friend WithEvents OrangeButton13 As GALVITRO2.ButtonOrange
    ''' <summary>
    ''' SelectedTab returns the page object itself, so SelectedTab Is TabPage15 tests directly
    ''' whether this page is showing. That test does not depend on the page's position in TabPages.
    ''' </summary>
    Friend WithEvents TabPage15 As System.Windows.Forms.TabPage
    Friend WithEvents LabelTopPanel12 As GALVITRO2.PanelLabelTop
    Friend WithEvents PanelNc97 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc72 As GALVITRO2.ButtonNC
    Friend WithEvents HeadingUnderline47 As GALVITRO2.HeadingUnderline
    Friend WithEvents ButtonNc73 As GALVITRO2.ButtonNC
    Friend WithEvents PanelNc98 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline48 As GALVITRO2.HeadingUnderline
    Friend WithEvents SpinBoxNc43 As GALVITRO2.SpinBoxNC
    Friend WithEvents SpinBoxNc44 As GALVITRO2.SpinBoxNC
    Friend WithEvents SpinBoxNc45 As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNc113 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc114 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc115 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc116 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc117 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc118 As GALVITRO2.LabelNC
    Friend WithEvents PanelNc99 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline49 As GALVITRO2.HeadingUnderline
    Friend WithEvents RadioButtonNc22 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc23 As GALVITRO2.RadioButtonNC
    Friend WithEvents LabelNc119 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc120 As GALVITRO2.LabelNC
    Friend WithEvents ButtonNc74 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc75 As GALVITRO2.ButtonNC
    Friend WithEvents ComboBoxNc54 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc121 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc1222 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNc55 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc123 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNc56 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc124 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNc57 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc125 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNc58 As GALVITRO2.ComboBoxNC
    Friend WithEvents OrangeButton14 As GALVITRO2.ButtonOrange
    Friend WithEvents TabPage16 As System.Windows.Forms.TabPage
    Friend WithEvents LabelTopPanel13 As GALVITRO2.PanelLabelTop
    Friend WithEvents PanelNc100 As GALVITRO2.PanelNC
    Friend WithEvents SplitButton332 As GALVITRO2.SplitButton
    Friend WithEvents CheckBoxNc75 As GALVITRO2.CheckBoxNC
    Friend WithEvents ComboBoxNc59 As GALVITRO2.ComboBoxNC
    Friend WithEvents CheckBoxNc76 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc101 As GALVITRO2.PanelNC
    Friend WithEvents SplitButton342 As GALVITRO2.SplitButton
    Friend WithEvents CheckBoxNc77 As GALVITRO2.CheckBoxNC
    Friend WithEvents ComboBoxNc60 As GALVITRO2.ComboBoxNC
    Friend WithEvents SpinBoxNc46 As GALVITRO2.SpinBoxNC
    Friend WithEvents CheckBoxNc78 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc102 As GALVITRO2.PanelNC
    Friend WithEvents CheckBoxNc79 As GALVITRO2.CheckBoxNC
    Friend WithEvents SplitButton352 As GALVITRO2.SplitButton
    Friend WithEvents SpinBoxNc47 As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNc126 As GALVITRO2.LabelNC
    Friend WithEvents CheckBoxNc80 As GALVITRO2.CheckBoxNC
    Friend WithEvents LabelNc127 As GALVITRO2.LabelNC
    Friend WithEvents RadioButtonNc24 As GALVITRO2.RadioButtonNC
    Friend WithEvents HeadingUnderline50 As GALVITRO2.HeadingUnderline
    Friend WithEvents RadioButtonNc25 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc26 As GALVITRO2.RadioButtonNC
    Friend WithEvents PanelNc103 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline51 As GALVITRO2.HeadingUnderline
    Friend WithEvents CheckBoxNc81 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc104 As GALVITRO2.PanelNC
    Friend WithEvents ComboBoxNc61 As GALVITRO2.ComboBoxNC
    Friend WithEvents PanelNc105 As GALVITRO2.PanelNC
    Friend WithEvents SplitButton362 As GALVITRO2.SplitButton
    Friend WithEvents SpinBoxNc48 As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNc128 As GALVITRO2.LabelNC
    Friend WithEvents CheckBoxNc82 As GALVITRO2.CheckBoxNC
    Friend WithEvents ComboBoxNc62 As GALVITRO2.ComboBoxNC
    Friend WithEvents ButtonNc76 As GALVITRO2.ButtonNC
    Friend WithEvents TabControlNc2 As GALVITRO2.TabControlNC
    ''' <summary>
    ''' Dispose on a page removes it from its TabControl and disposes the controls on it. A later
    ''' use of this field then finds a disposed object, and most operations on it throw
    ''' ObjectDisposedException.
    ''' </summary>
    Friend WithEvents TabPage17 As System.Windows.Forms.TabPage
    Friend WithEvents PanelNc106 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc129 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton372 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc130 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton382 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc131 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc1322 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton392 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc133 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc134 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc135 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton40 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton413 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc136 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc137 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton422 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc138 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton433 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton442 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton45 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton462 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton47 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc139 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton48 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc140 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton492 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc141 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton502 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc1422 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton513 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton52 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc143 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc144 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc145 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton53 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton542 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc146 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton55 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton562 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc147 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc148 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc149 As GALVITRO2.LabelNC
    ''' <summary>
    ''' Controls.Clear on a page removes its controls without disposing them, so each removed
    ''' control keeps its handle and resources. Calling Dispose on a control instead removes it from
    ''' its parent and releases it.
    ''' </summary>
    Friend WithEvents TabPage18 As System.Windows.Forms.TabPage
    Friend WithEvents PanelNc107 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc150 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc151 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc1522 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc153 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc154 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc155 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc156 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc157 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc158 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton572 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc159 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc160 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc161 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton582 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton592 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc1622 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton602 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc163 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton612 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc164 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton622 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton632 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc165 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton642 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton65 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton662 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc166 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton67 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton682 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton693 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc167 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton70 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc168 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc169 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton712 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton72 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton732 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton742 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton75 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton762 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc170 As GALVITRO2.LabelNC
    ''' <summary>
    ''' Wrapping bulk changes to a page's controls in SuspendLayout and ResumeLayout runs one layout
    ''' pass at the end instead of one per change. The calls are counted, so a SuspendLayout without
    ''' its matching ResumeLayout leaves the page no longer laying out.
    ''' </summary>
    Friend WithEvents TabPage19 As System.Windows.Forms.TabPage
    Friend WithEvents PanelNc108 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc171 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc1722 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc173 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc174 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton772 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc175 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc176 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc177 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton78 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc178 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc179 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton79 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton80 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton81 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc180 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc181 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton82 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton83 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc1822 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton84 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc183 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton85 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc184 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc185 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc186 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton86 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton87 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc187 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc188 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton88 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton89 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton90 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton91 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc189 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton92 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc190 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton93 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc191 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton94 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton95 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton96 As GALVITRO2.SplitButton
    ''' <summary>
    ''' A control added to a page at run time is placed by its Location, Size, Dock and Anchor
    ''' against the page's client area. Added without setting them, it sits at 0, 0 with its default
    ''' size.
    ''' </summary>
    Friend WithEvents TabPage20 As System.Windows.Forms.TabPage
    Friend WithEvents PanelNc109 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc1922 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton97 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc193 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc194 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton98 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton99 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton100 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc195 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc196 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton101 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton1022 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc197 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc198 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc199 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc200 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton103 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc201 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc2022 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc203 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton104 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc204 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc205 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc206 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc207 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton105 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc208 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc209 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton106 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc210 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton107 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc211 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton108 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc2122 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton109 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton1102 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton111 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton1122 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton1132 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton114 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton115 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton116 As GALVITRO2.SplitButton
    ''' <summary>
    ''' Padding on a page insets docked children from its edges. Anchoring keeps a control's
    ''' distance to its anchored edges fixed when the page is resized.
    ''' </summary>
    Friend WithEvents TabPage21 As System.Windows.Forms.TabPage
    Friend WithEvents PanelNc110 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc213 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton117 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton118 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton119 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton120 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc214 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton121 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc215 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton1222 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton1232 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton124 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc216 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton125 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc217 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton126 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton127 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton128 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton129 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton130 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc218 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc219 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton131 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc220 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc221 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton1322 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc2222 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc223 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton1332 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton134 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton135 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton136 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc224 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc225 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc226 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc227 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc228 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc229 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc230 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc231 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc2322 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc233 As GALVITRO2.LabelNC
    Friend WithEvents PanelNc111 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline522 As GALVITRO2.HeadingUnderline
    Friend WithEvents PanelNc112 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline53 As GALVITRO2.HeadingUnderline
    Friend WithEvents RadioButtonNc27 As GALVITRO2.RadioButtonNC
    Friend WithEvents LabelNc234 As GALVITRO2.LabelNC
    Friend WithEvents RadioButtonNc28 As GALVITRO2.RadioButtonNC
    ''' <summary>
    ''' A RectangleShape is not a control. It is drawn only while it sits in a ShapeContainer's
    ''' Shapes collection, and it is the ShapeContainer that goes into a parent's Controls.
    ''' </summary>
    Friend WithEvents RectangleShape As Microsoft.VisualBasic.PowerPacks.RectangleShape
    ''' <summary>
    ''' ShapeContainer is a Control, so it sits in a parent's Controls and is disposed with that
    ''' parent. A shape's Location and Size are measured in this container's client coordinates, not
    ''' the form's.
    ''' </summary>
    Friend WithEvents ShapeContainer As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    ''' <summary>
    ''' OrangeButton15 is the only control field here without WithEvents, so no Handles clause can
    ''' name it. Its events have to be wired with AddHandler and unwired with RemoveHandler.
    ''' Assigning a new instance to the field does not carry those handlers over.
    ''' </summary>
    Private OrangeButton15 As GALVITRO2.ButtonOrange
    ''' <summary>
    ''' Starts at 0. While integer overflow checks are on, which is the VB default, incrementing
    ''' past 2,147,483,647 raises OverflowException instead of wrapping. Nothing in the type stops a
    ''' decrement from going below zero.
    ''' </summary>
    Private _mouseHandlerCount As Integer
    ''' <summary>
    ''' These arrays start as Nothing, not as empty arrays. Reading Length, indexing, or using For
    ''' Each on them before they are assigned throws NullReferenceException.
    ''' </summary>
    Private _itemNames() As String
    ''' <summary>
    ''' VB sizes an array by its upper bound, not its length: ReDim _buttonTexts(3) makes 4 elements
    ''' with indices 0 to 3, so Length is one more than the bound given. ReDim without Preserve
    ''' discards the old contents.
    ''' </summary>
    Private _buttonTexts() As String
    ''' <summary>
    ''' Starts at 0, which is also the index of a first element, so the untouched value and a real
    ''' index of 0 look the same. Used to index an array, it throws IndexOutOfRangeException once it
    ''' equals or passes that array's Length.
    ''' </summary>
    Private _maxTextIndex As Integer
    ''' <summary>
    ''' Integer \ and Mod by this count throw DivideByZeroException while it is 0, whereas /
    ''' converts to Double and returns Infinity or NaN. For a count of 4, index 9 gives 9 \ 4 = 2
    ''' and 9 Mod 4 = 1.
    ''' </summary>
    Private _columnCount As Integer
    ''' <summary>
    ''' An enum field starts at the value 0, even if the enum has no member with that value.
    ''' </summary>
    Private _formType As Enums._FormType
    ''' <summary>
    ''' These Friend integers start at 0 and any code in the assembly can set them. A value of 0 is
    ''' their state until something assigns them, so a loop over these counts or a division by them
    ''' has to allow for 0.
    ''' </summary>
    Friend _xDivisions As Integer
    ''' <summary>
    ''' An Integer field takes a Double only after rounding, and VB rounds halves to the nearest
    ''' even number: CInt(2.5) is 2 and CInt(3.5) is 4. Under Option Strict Off the same rounding
    ''' happens on a plain assignment.
    ''' </summary>
    Friend _yDivisions As Integer
    ''' <summary>
    ''' Integer / Integer yields a Double in VB, while \ truncates toward zero: 10 / 4 is 2.5, 10 \
    ''' 4 is 2, and -7 \ 2 is -3. Storing a / quotient of these counts back into an Integer goes
    ''' through the half-to-even rounding.
    ''' </summary>
    Friend _zDivisions As Integer
    ''' <summary>
    ''' Nothing in the declaration bounds it, so negative values are accepted as readily as positive
    ''' ones.
    ''' </summary>
    Friend _gridDensity As Integer
    ''' <summary>
    ''' The declaration has no New, so the field holds the type's default: Nothing if
    ''' ChartModel.AxisParmsType is a class, or an instance with every member zeroed if it is a
    ''' Structure. In the class case, reading a member before an object is assigned throws
    ''' NullReferenceException.
    ''' </summary>
    Friend _xAxisParms As ChartModel.AxisParmsType
    ''' <summary>
    ''' If the type is a Structure, assigning _yAxisParms to a variable or to _xAxisParms copies
    ''' every member, so later changes to one leave the other as it was. If it is a class, both
    ''' names refer to one shared object, and a change made through either shows in both.
    ''' </summary>
    Friend _yAxisParms As ChartModel.AxisParmsType
    ''' <summary>
    ''' For a Structure type, a member can be assigned in place on this field, because a field is a
    ''' variable. The same assignment through a property or a function result is rejected by the
    ''' compiler, since that expression yields only a copy.
    ''' </summary>
    Friend _symbolSettings As ChartModel.SymbolStructure
    ''' <summary>
    ''' For a Structure type, = between two values compiles only if the type defines that operator.
    ''' Equals works without one but can fall back to comparing every field by reflection, which is
    ''' slow.
    ''' </summary>
    Friend _textLineSettings As ChartModel.TextLineStructure
    ''' <summary>
    ''' For a class type, Is Nothing tests whether an object is assigned. For a Structure type that
    ''' test does not compile, since a Structure variable always holds a value.
    ''' </summary>
    Friend _tickmarkSettings As ChartModel.TickmarkStructure
    ''' <summary>
    ''' Starts at 0. When an index is kept in range with Mod, 7 Mod 5 is 2 for five entries, but a
    ''' negative index stays negative, since -3 Mod 5 is -3 in VB.
    ''' </summary>
    Friend _colorIndex As Integer
    Friend _fillSettings As ChartModel.FillStructure
    Friend _gradientSettings As ChartModel.GradientStructure
    Friend _lineGroupSettings As ChartModel.LineGroupsStructure
    ''' <summary>
    ''' If ChartModel.LineAddEndsType is an Enum, CType can place any value of its underlying type
    ''' here, including one that no member names. A Select Case over its members then matches
    ''' nothing unless it has a Case Else.
    ''' </summary>
    Friend _lineEndsType As ChartModel.LineAddEndsType
    ''' <summary>
    ''' If this type is an Enum, [Enum].IsDefined tells whether the value held here names a member,
    ''' and ToString on an unnamed value returns the number as text.
    ''' </summary>
    Friend _barType As ChartModel.BarType
    ''' <summary>
    ''' Multiplying this count by another Integer can overflow: 50,000 * 50,000 is 2,500,000,000,
    ''' past Integer.MaxValue, and throws OverflowException with checks on. Converting one side with
    ''' CLng first keeps the product exact.
    ''' </summary>
    Friend _barCount As Integer
    ''' <summary>
    ''' CInt(True) is -1 in VB, not 1, so adding flags like this one as numbers gives negative
    ''' totals: CInt(True) + CInt(True) is -2. Convert.ToInt32(True) returns 1, so the two
    ''' conversions disagree.
    ''' </summary>
    Friend _isBarEnabled As Boolean
    ''' <summary>
    ''' Starts at the enum value 0, the same as _formType.
    ''' </summary>
    Friend _scatterInType As ScatterPlot3DConverter.ScatterPlot3DInType
    ''' <summary>
    ''' These are twelve separate counters rather than an array, so code cannot loop over them by
    ''' index. Any place that reads or resets them has to name all twelve, and each one starts at 0.
    ''' </summary>
    Private _pointCount1 As Integer
    ''' <summary>
    ''' Incrementing with += reads and writes in two steps, so if the BackgroundWorker's DoWork and
    ''' the UI thread both update a counter, increments can be lost. Interlocked.Increment does the
    ''' read and write as one step.
    ''' </summary>
    Private _pointCount2 As Integer
    Private _pointCount3 As Integer
    Private _pointCount4 As Integer
    Private _pointCount5 As Integer
    Private _pointCount6 As Integer
    Private _pointCount7 As Integer
    Private _pointCount8 As Integer
    Private _pointCount9 As Integer
    Private _pointCount10 As Integer
    Private _pointCount11 As Integer
    ''' <summary>
    ''' Summing these counters into an Integer can overflow even when each is modest: twelve values
    ''' of 200,000,000 total 2,400,000,000, past Integer.MaxValue, which throws OverflowException
    ''' with checks on. A Long total holds that sum.
    ''' </summary>
    Private _pointCount12 As Integer
    ''' <summary>
    ''' Private, while _isBarEnabled above is Friend, so code elsewhere in the assembly can read and
    ''' set the bar flag directly but has to go through this class for the scatter flag.
    ''' </summary>
    Private _isScatterEnabled As Boolean
    ''' <summary>
    ''' Friend and not WithEvents, so any code in the assembly can replace it, and no Handles clause
    ''' can bind to events of what it holds. If its type is a Structure, another class can still
    ''' assign a member in place through the form's ScatterPlot field, because a field access is a
    ''' variable.
    ''' </summary>
    Friend ScatterPlot As ScatterPlot3DConverter.ScatterPlot3DType
    ''' <summary>
    ''' Starts at 0, and For i = 0 To _seriesCount - 1 then runs no times, because the end value -1
    ''' is below the start; For i = 1 To _seriesCount runs none either. A For loop reads its end
    ''' value once, so changing this field inside the loop does not change how many times it runs.
    ''' </summary>
    Private _seriesCount As Integer
    ''' <summary>
    ''' Starts False, like every Boolean field here, until something assigns it.
    ''' </summary>
    Private _initializing As Boolean
    ''' <summary>
    ''' Nothing until assigned, like the other arrays, so its Length cannot be read before that.
    ''' </summary>
    Private _splitButtons() As GALVITRO2.SplitButton
    ''' <summary>
    ''' Separate from _isGridVisible further down. The two are independent Booleans, and nothing in
    ''' these declarations keeps them in step.
    ''' </summary>
    Private _isGridEnabled As Boolean
    ''' <summary>
    ''' These five grid indices are separate Integers, each starting at 0, so code cannot loop over
    ''' them, and any reset has to name all five.
    ''' </summary>
    Private _gridIndex1 As Integer
    Private _gridIndex2 As Integer
    ''' <summary>
    ''' Only this grid index is Friend; the other four are Private. So it is the only one that code
    ''' elsewhere in the assembly can read or change.
    ''' </summary>
    Friend _gridIndex3 As Integer
    Private _gridIndex4 As Integer
    Private _gridIndex5 As Integer
    ''' <summary>
    ''' These strings start as Nothing. The VB = operator treats Nothing and "" as equal, but
    ''' calling a member such as Length or Trim on a Nothing string throws. String.IsNullOrEmpty
    ''' covers both cases.
    ''' </summary>
    Private _titleText As String
    ''' <summary>
    ''' With the default Option Compare Binary, = compares strings case-sensitively, so "Grid" =
    ''' "grid" is False. String.Equals(a, b, StringComparison.OrdinalIgnoreCase) ignores case and
    ''' accepts Nothing for either argument.
    ''' </summary>
    Private _defaultText As String
    ''' <summary>
    ''' The &amp; operator treats a Nothing string as "", so "Help: " &amp; _helpText gives "Help: "
    ''' instead of throwing. String.Format also writes nothing for a Nothing argument.
    ''' </summary>
    Private _helpText As String
    ''' <summary>
    ''' Most System.IO.File methods throw ArgumentNullException when given Nothing and
    ''' ArgumentException when given "", while File.Exists returns False for both. A file name held
    ''' here therefore has to be checked before it reaches those calls.
    ''' </summary>
    Private _fileNameText As String
    ''' <summary>
    ''' These visibility flags start False until something assigns them.
    ''' </summary>
    Private _isTitleVisible As Boolean
    ''' <summary>
    ''' Assigning a field raises no event, so setting this flag changes nothing on screen by itself.
    ''' A control that reflects it changes only when code reads the flag and applies it.
    ''' </summary>
    Private _isLegendVisible As Boolean
    Private _isGridVisible As Boolean

End Class
