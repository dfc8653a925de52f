<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class HistogramFrm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Controls are disposed through the form's control tree, but components that are not controls,
    ''' such as ToolTip1 and BackgroundWorker1, sit outside that tree. They are released only
    ''' through a container like this one or an explicit Dispose call.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Visual Basic backs each WithEvents field with a property. Assigning a new control to it
    ''' moves every Handles-clause handler from the old instance to the new one, and assigning
    ''' Nothing detaches them all.
    ''' </summary>
    Friend WithEvents PanelFormBack1 As GALVITRO2.PanelFormBack
    ''' <summary>
    ''' SplitterDistance on these containers must stay between Panel1MinSize and the container's
    ''' size less Panel2MinSize. A value outside that range is rejected with an exception, so any
    ''' computed distance has to be limited before it is assigned.
    ''' </summary>
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' Controls cannot be placed on a SplitContainer directly. It creates its two SplitterPanel
    ''' children itself, and anything it shows goes into Panel1 or Panel2. Its FixedPanel property
    ''' names a panel that keeps its size when the container is resized, so only the other panel
    ''' takes up the change. With FixedPanel left at None, both panels change size together.
    ''' SplitterDistance is measured from the left edge in vertical orientation and from the top
    ''' edge in horizontal orientation.
    ''' </summary>
    Friend WithEvents SplitContainer4 As System.Windows.Forms.SplitContainer
    Friend WithEvents PanelBlueBorder5 As GALVITRO2.PanelBlueBorder
    ''' <summary>
    ''' Assigning another object to one of these WithEvents fields, or assigning Nothing, does not
    ''' dispose the previous object or take it out of any Controls collection it is in. A control
    ''' replaced this way stays on screen and keeps running until it is removed and disposed
    ''' separately. Only the Handles-clause wiring follows the field.
    ''' </summary>
    Friend WithEvents Panel_Run As GALVITRO2.PanelNC
    Friend WithEvents Button_Run As GALVITRO2.ButtonOrange
    ''' <summary>
    ''' ButtonOrange8 through ButtonOrange22 are fifteen separate fields rather than elements of one
    ''' array. A single handler can still serve several of them by listing one event of each field
    ''' in its Handles clause, separated by commas. When the event follows the usual
    ''' sender-and-arguments pattern, the handler receives the raising object as sender, and a test
    ''' such as sender Is ButtonOrange8 tells them apart.
    ''' </summary>
    Friend WithEvents ButtonOrange8 As GALVITRO2.ButtonOrange
    Friend WithEvents ButtonOrange9 As GALVITRO2.ButtonOrange
    Friend WithEvents ButtonOrange10 As GALVITRO2.ButtonOrange
    Friend WithEvents ButtonOrange11 As GALVITRO2.ButtonOrange
    Friend WithEvents ButtonOrange12 As GALVITRO2.ButtonOrange
    Friend WithEvents ButtonOrange13 As GALVITRO2.ButtonOrange
    Friend WithEvents ButtonOrange14 As GALVITRO2.ButtonOrange
    Friend WithEvents ButtonOrange15 As GALVITRO2.ButtonOrange
    Friend WithEvents ButtonOrange16 As GALVITRO2.ButtonOrange
    Friend WithEvents ButtonOrange17 As GALVITRO2.ButtonOrange
    Friend WithEvents ButtonOrange18 As GALVITRO2.ButtonOrange
    Friend WithEvents ButtonOrange19 As GALVITRO2.ButtonOrange
    Friend WithEvents ButtonOrange20 As GALVITRO2.ButtonOrange
    Friend WithEvents ButtonOrange21 As GALVITRO2.ButtonOrange
    Friend WithEvents ButtonOrange22 As GALVITRO2.ButtonOrange
    Friend WithEvents PanelBlueBorder23 As GALVITRO2.PanelBlueBorder
    ''' <summary>
    ''' A TabPage in a TabControl cannot be hidden through its Visible property. To hide it, it has
    ''' to be removed from TabPages and inserted again at its index to bring it back, and the
    ''' removal shifts the index of every page after it.
    ''' </summary>
    Friend WithEvents TabControl24 As System.Windows.Forms.TabControl
    ''' <summary>
    ''' A TabControl sizes and places each of its pages to fill its display area, so values written
    ''' to a TabPage's Size or Location do not last past the next layout. The caption drawn on the
    ''' tab itself comes from the page's Text property.
    ''' </summary>
    Friend WithEvents TabPage25 As System.Windows.Forms.TabPage
    Friend WithEvents PanelLabelTop26 As GALVITRO2.PanelLabelTop
    Friend WithEvents PanelNc27 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc28 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc29 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc30 As GALVITRO2.ButtonNC
    Friend WithEvents ComboBoxNc31 As GALVITRO2.ComboBoxNC
    Friend WithEvents HeadingUnderline32 As GALVITRO2.HeadingUnderline
    Friend WithEvents CheckBoxNc33 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc34 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc35 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc36 As GALVITRO2.ButtonNC
    Friend WithEvents ComboBoxNc37 As GALVITRO2.ComboBoxNC
    Friend WithEvents ButtonNc38 As GALVITRO2.ButtonNC
    Friend WithEvents CheckBoxNc39 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc40 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc41 As GALVITRO2.ButtonNC
    Friend WithEvents ComboBoxNc42 As GALVITRO2.ComboBoxNC
    Friend WithEvents ButtonNc43 As GALVITRO2.ButtonNC
    Friend WithEvents CheckBoxNc44 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc45 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc46 As GALVITRO2.ButtonNC
    Friend WithEvents ComboBoxNc47 As GALVITRO2.ComboBoxNC
    Friend WithEvents ButtonNc48 As GALVITRO2.ButtonNC
    Friend WithEvents PanelNc49 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline50 As GALVITRO2.HeadingUnderline
    Friend WithEvents PanelNc51 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc52 As GALVITRO2.ButtonNC
    Friend WithEvents ComboBoxNc53 As GALVITRO2.ComboBoxNC
    Friend WithEvents ButtonNc54 As GALVITRO2.ButtonNC
    Friend WithEvents CheckBoxNc55 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc56 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc57 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc58 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc59 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc60 As GALVITRO2.ButtonNC
    Friend WithEvents ComboBoxNc61 As GALVITRO2.ComboBoxNC
    Friend WithEvents ButtonNc62 As GALVITRO2.ButtonNC
    Friend WithEvents PanelNc63 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc64 As GALVITRO2.ButtonNC
    Friend WithEvents ComboBoxNc65 As GALVITRO2.ComboBoxNC
    Friend WithEvents ButtonNc66 As GALVITRO2.ButtonNC
    Friend WithEvents PanelNc67 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc68 As GALVITRO2.ButtonNC
    Friend WithEvents ComboBoxNc69 As GALVITRO2.ComboBoxNC
    Friend WithEvents ButtonNc70 As GALVITRO2.ButtonNC
    ''' <summary>
    ''' Control.Visible reports False for any control whose parent is hidden, and a TabControl hides
    ''' every page except the selected one. A control on this page therefore reads Visible as False
    ''' whenever another tab is selected, even after it was set to True. That property cannot show
    ''' whether the control is meant to be visible, and it reads the set value again only once this
    ''' page is selected.
    ''' </summary>
    Friend WithEvents TabPage71 As System.Windows.Forms.TabPage
    Friend WithEvents PanelLabelTop72 As GALVITRO2.PanelLabelTop
    Friend WithEvents PanelNc73 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc74 As GALVITRO2.ButtonNC
    Friend WithEvents HeadingUnderline75 As GALVITRO2.HeadingUnderline
    Friend WithEvents CheckBoxNc76 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc77 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc78 As GALVITRO2.ButtonNC
    Friend WithEvents CheckBoxNc79 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc80 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc81 As GALVITRO2.ButtonNC
    Friend WithEvents PanelNc82 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline83 As GALVITRO2.HeadingUnderline
    Friend WithEvents ButtonNc84 As GALVITRO2.ButtonNC
    Friend WithEvents CheckBoxNc85 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc86 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc87 As GALVITRO2.PanelNC
    Friend WithEvents ComboBoxNc88 As GALVITRO2.ComboBoxNC
    Friend WithEvents ButtonNc89 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc90 As GALVITRO2.ButtonNC
    Friend WithEvents LabelNc91 As GALVITRO2.LabelNC
    Friend WithEvents PanelNc92 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc93 As GALVITRO2.ButtonNC
    Friend WithEvents CheckBoxNc94 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc95 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc96 As GALVITRO2.LabelNC
    Friend WithEvents ButtonNc97 As GALVITRO2.ButtonNC
    Friend WithEvents ComboBoxNc98 As GALVITRO2.ComboBoxNC
    Friend WithEvents ButtonNc99 As GALVITRO2.ButtonNC
    Friend WithEvents PanelNc100 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc101 As GALVITRO2.ButtonNC
    Friend WithEvents CheckBoxNc102 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc103 As GALVITRO2.PanelNC
    Friend WithEvents ComboBoxNc104 As GALVITRO2.ComboBoxNC
    Friend WithEvents ComboBoxNc105 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc106 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc107 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc108 As GALVITRO2.LabelNC
    Friend WithEvents HeadingUnderline109 As GALVITRO2.HeadingUnderline
    Friend WithEvents PanelNc110 As GALVITRO2.PanelNC
    Friend WithEvents SplitButton111 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc112 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNc113 As GALVITRO2.ComboBoxNC
    Friend WithEvents PanelNc114 As GALVITRO2.PanelNC
    Friend WithEvents ComboBoxNc115 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc116 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton117 As GALVITRO2.SplitButton
    Friend WithEvents CheckBoxNc118 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc119 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc120 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc121 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc122 As GALVITRO2.ButtonNC
    Friend WithEvents ComboBoxNc123 As GALVITRO2.ComboBoxNC
    Friend WithEvents ButtonNc124 As GALVITRO2.ButtonNC
    Friend WithEvents HeadingUnderline125 As GALVITRO2.HeadingUnderline
    Friend WithEvents PanelNc126 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc127 As GALVITRO2.ButtonNC
    Friend WithEvents ComboBoxNc128 As GALVITRO2.ComboBoxNC
    Friend WithEvents ButtonNc129 As GALVITRO2.ButtonNC
    Friend WithEvents CheckBoxNc130 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc131 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc132 As GALVITRO2.PanelNC
    Friend WithEvents ComboBoxNc133 As GALVITRO2.ComboBoxNC
    Friend WithEvents ButtonNc134 As GALVITRO2.ButtonNC
    Friend WithEvents ComboBoxNc135 As GALVITRO2.ComboBoxNC
    Friend WithEvents HeadingUnderline136 As GALVITRO2.HeadingUnderline
    Friend WithEvents LabelNc137 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc138 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc139 As GALVITRO2.LabelNC
    ''' <summary>
    ''' Setting Enabled to False on a TabPage disables every control on it, but the tab stays
    ''' clickable and the page can still be selected and shown. Keeping the user off a page goes
    ''' through the TabControl's Selecting event with e.Cancel set to True instead.
    ''' </summary>
    Friend WithEvents TabPage140 As System.Windows.Forms.TabPage
    Friend WithEvents PanelLabelTop141 As GALVITRO2.PanelLabelTop
    Friend WithEvents PanelNc142 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc143 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc144 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc145 As GALVITRO2.ButtonNC
    Friend WithEvents HeadingUnderline146 As GALVITRO2.HeadingUnderline
    Friend WithEvents CheckBoxNc147 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc148 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc149 As GALVITRO2.ButtonNC
    Friend WithEvents CheckBoxNc150 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc151 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc152 As GALVITRO2.ButtonNC
    Friend WithEvents PanelNc153 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc154 As GALVITRO2.ButtonNC
    Friend WithEvents LabelNc155 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNc156 As GALVITRO2.ComboBoxNC
    Friend WithEvents ButtonNc157 As GALVITRO2.ButtonNC
    Friend WithEvents CheckBoxNc158 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc159 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc160 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc161 As GALVITRO2.ButtonNC
    Friend WithEvents PanelNc162 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc163 As GALVITRO2.LabelNC
    Friend WithEvents ButtonNc164 As GALVITRO2.ButtonNC
    Friend WithEvents ComboBoxNc165 As GALVITRO2.ComboBoxNC
    Friend WithEvents ButtonNc166 As GALVITRO2.ButtonNC
    Friend WithEvents HeadingUnderline167 As GALVITRO2.HeadingUnderline
    Friend WithEvents CheckBoxNc168 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc169 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc170 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc171 As GALVITRO2.ButtonNC
    Friend WithEvents PanelNc172 As GALVITRO2.PanelNC
    Friend WithEvents ComboBoxNc173 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc174 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNc175 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc176 As GALVITRO2.LabelNC
    Friend WithEvents HeadingUnderline177 As GALVITRO2.HeadingUnderline
    Friend WithEvents LabelNc178 As GALVITRO2.LabelNC
    Friend WithEvents CheckBoxNc179 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc180 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc181 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton182 As GALVITRO2.SplitButton
    Friend WithEvents ComboBoxNc183 As GALVITRO2.ComboBoxNC
    Friend WithEvents PanelNc184 As GALVITRO2.PanelNC
    Friend WithEvents ComboBoxNc185 As GALVITRO2.ComboBoxNC
    Friend WithEvents SplitButton186 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc187 As GALVITRO2.LabelNC
    Friend WithEvents CheckBoxNc188 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc189 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc190 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc191 As GALVITRO2.ButtonNC
    Friend WithEvents ComboBoxNc192 As GALVITRO2.ComboBoxNC
    Friend WithEvents ButtonNc193 As GALVITRO2.ButtonNC
    Friend WithEvents HeadingUnderline194 As GALVITRO2.HeadingUnderline
    Friend WithEvents PanelNc195 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc196 As GALVITRO2.ButtonNC
    Friend WithEvents ComboBoxNc197 As GALVITRO2.ComboBoxNC
    Friend WithEvents ButtonNc198 As GALVITRO2.ButtonNC
    Friend WithEvents CheckBoxNc199 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc200 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc201 As GALVITRO2.PanelNC
    Friend WithEvents ComboBoxNc202 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc203 As GALVITRO2.LabelNC
    Friend WithEvents HeadingUnderline204 As GALVITRO2.HeadingUnderline
    Friend WithEvents PanelNc205 As GALVITRO2.PanelNC
    Friend WithEvents ComboBoxNc206 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc207 As GALVITRO2.LabelNC
    Friend WithEvents ButtonNc208 As GALVITRO2.ButtonNC
    Friend WithEvents HeadingUnderline209 As GALVITRO2.HeadingUnderline
    Friend WithEvents LabelNc210 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc211 As GALVITRO2.LabelNC
    ''' <summary>
    ''' A control has only one parent at a time. Adding this page to another TabControl's TabPages,
    ''' or to any other Controls collection, removes it from the collection it was in. The index of
    ''' each page that followed it there drops by one. The same holds for every control on the form:
    ''' adding it to a second container moves it rather than copying it.
    ''' </summary>
    Friend WithEvents TabPage212 As System.Windows.Forms.TabPage
    Friend WithEvents PanelLabelTop213 As GALVITRO2.PanelLabelTop
    Friend WithEvents PanelNc214 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc215 As GALVITRO2.PanelNC
    Friend WithEvents SplitButton216 As GALVITRO2.SplitButton
    Friend WithEvents ComboBoxNc217 As GALVITRO2.ComboBoxNC
    Friend WithEvents HeadingUnderline218 As GALVITRO2.HeadingUnderline
    Friend WithEvents CheckBoxNc219 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc220 As GALVITRO2.PanelNC
    Friend WithEvents SplitButton221 As GALVITRO2.SplitButton
    Friend WithEvents ComboBoxNc222 As GALVITRO2.ComboBoxNC
    Friend WithEvents CheckBoxNc223 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc224 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc225 As GALVITRO2.PanelNC
    Friend WithEvents SplitButton226 As GALVITRO2.SplitButton
    Friend WithEvents CheckBoxNc227 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc228 As GALVITRO2.PanelNC
    Friend WithEvents SplitButton229 As GALVITRO2.SplitButton
    Friend WithEvents PanelNc230 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline231 As GALVITRO2.HeadingUnderline
    Friend WithEvents CheckBoxNc232 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc233 As GALVITRO2.PanelNC
    Friend WithEvents SplitButton234 As GALVITRO2.SplitButton
    Friend WithEvents ComboBoxNc235 As GALVITRO2.ComboBoxNC
    Friend WithEvents PanelNc236 As GALVITRO2.PanelNC
    Friend WithEvents SplitButton237 As GALVITRO2.SplitButton
    Friend WithEvents PanelNc238 As GALVITRO2.PanelNC
    Friend WithEvents SplitButton239 As GALVITRO2.SplitButton
    Friend WithEvents ComboBoxNc240 As GALVITRO2.ComboBoxNC
    Friend WithEvents CheckBoxNc241 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc242 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc243 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc244 As GALVITRO2.PanelNC
    Friend WithEvents SplitButton245 As GALVITRO2.SplitButton
    ''' <summary>
    ''' A TabPage's ToolTipText appears over its tab only when the owning TabControl's ShowToolTips
    ''' property is True; with ShowToolTips False the text is stored but never shown. This is
    ''' separate from ToolTip1, whose per-control text set through SetToolTip appears over the
    ''' control itself.
    ''' </summary>
    Friend WithEvents TabPage246 As System.Windows.Forms.TabPage
    Friend WithEvents PanelLabelTop247 As GALVITRO2.PanelLabelTop
    Friend WithEvents ButtonNc248 As GALVITRO2.ButtonNC
    Friend WithEvents TabControlNc249 As GALVITRO2.TabControlNC
    ''' <summary>
    ''' A TabPage's ImageIndex or ImageKey picks an image from the owning TabControl's ImageList,
    ''' not from the page. While that TabControl has no ImageList assigned, the tab is drawn without
    ''' any image whatever index or key the page holds.
    ''' </summary>
    Friend WithEvents TabPage250 As System.Windows.Forms.TabPage
    Friend WithEvents PanelNc251 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc252 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton253 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc254 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton255 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc256 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc257 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton258 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc259 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc260 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc261 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton262 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc264 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc265 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton266 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc267 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton268 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton269 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton270 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton271 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc273 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton274 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc275 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton276 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc277 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton278 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc279 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton280 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton281 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc283 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc284 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton285 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton286 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc287 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton288 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton289 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc290 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc291 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc292 As GALVITRO2.LabelNC
    ''' <summary>
    ''' Controls.Clear on this page, like Controls.Remove, takes controls off the page without
    ''' disposing them. A removed control still exists, keeps its property values, and stays
    ''' referenced by its WithEvents field, so it lives on until it is disposed or added to a
    ''' container again.
    ''' </summary>
    Friend WithEvents TabPage293 As System.Windows.Forms.TabPage
    Friend WithEvents PanelNc294 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc295 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc296 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc297 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc298 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc299 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc300 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc301 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc302 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc303 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton304 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc305 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc306 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc307 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton308 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton309 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc310 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton311 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc312 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton313 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc314 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton315 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton316 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc317 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton318 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton319 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton320 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc321 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton322 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton323 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton324 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc325 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton326 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc327 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc328 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton329 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton330 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton331 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton332 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton333 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton334 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc335 As GALVITRO2.LabelNC
    ''' <summary>
    ''' Disposing a TabPage disposes every control inside it, while removing it from TabPages does
    ''' not dispose it at all. A page taken out of the collection keeps its children and can be
    ''' inserted again later. A disposed page cannot be shown again, and any field pointing at a
    ''' control that was on it then refers to a disposed object.
    ''' </summary>
    Friend WithEvents TabPage336 As System.Windows.Forms.TabPage
    Friend WithEvents PanelNc337 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc338 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc339 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc340 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc341 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton342 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc343 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc344 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc345 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton346 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc347 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc348 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton349 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton350 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton351 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc352 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc353 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton354 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton355 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc356 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton357 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc358 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton359 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc360 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc361 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc362 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton363 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton364 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc365 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc366 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton367 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton368 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton369 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton370 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc371 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton372 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc373 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton374 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc375 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton376 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton377 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton378 As GALVITRO2.SplitButton
    ''' <summary>
    ''' With AutoScroll True, a TabPage shows scroll bars when its children extend past its visible
    ''' area. AutoScrollPosition reads back as negative offsets but is set with positive ones: after
    ''' scrolling 120 pixels down it reads (0, -120), and restoring that position means assigning
    ''' New Point(0, 120). A child's Location is measured from the visible area, so it shifts as the
    ''' page scrolls.
    ''' </summary>
    Friend WithEvents TabPage379 As System.Windows.Forms.TabPage
    Friend WithEvents PanelNc380 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc381 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton382 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc383 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc384 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton385 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton386 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton387 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc388 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc389 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton390 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton391 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc392 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc393 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc394 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc395 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton396 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc397 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc398 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc399 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton400 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc401 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc402 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc403 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc404 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton405 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc406 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc407 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton408 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc409 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton410 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc411 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton412 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc413 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton414 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton415 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton416 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton417 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton418 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton419 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton420 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton421 As GALVITRO2.SplitButton
    ''' <summary>
    ''' TabPages.Contains returns False, and TabPages.IndexOf returns -1, for a page that is not in
    ''' the collection at that moment. This tells a page taken out to hide it apart from one that is
    ''' shown, because the page object and the field that refers to it keep existing after removal.
    ''' </summary>
    Friend WithEvents TabPage422 As System.Windows.Forms.TabPage
    Friend WithEvents PanelNc423 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc424 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton425 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton426 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton427 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton428 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc429 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton430 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc431 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton432 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton433 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton434 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc435 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton436 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc437 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton438 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton439 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton440 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton441 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton442 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc443 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc444 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton445 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc446 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc447 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton448 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc449 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc450 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton451 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton452 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton453 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton454 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc455 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc456 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc457 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc458 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc459 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc460 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc461 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc462 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc463 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc464 As GALVITRO2.LabelNC
    Friend WithEvents PanelNc465 As GALVITRO2.PanelNC
    Friend WithEvents HeadingLine466 As GALVITRO2.HeadingLine
    Friend WithEvents CheckBoxNc467 As GALVITRO2.CheckBoxNC
    ''' <summary>
    ''' When the selected page changes, whether by a click or by assigning SelectedTab or
    ''' SelectedIndex in code, the TabControl raises Deselecting and Selecting before the switch and
    ''' Deselected and Selected after it. Setting e.Cancel to True in Deselecting or Selecting keeps
    ''' the current page selected, and the switch for that attempt does not happen.
    ''' </summary>
    Friend WithEvents TabPage468 As System.Windows.Forms.TabPage
    Friend WithEvents PanelLabelTop469 As GALVITRO2.PanelLabelTop
    Friend WithEvents TabControlNc470 As GALVITRO2.TabControlNC
    ''' <summary>
    ''' A page's Padding insets the area in which docked children are laid out. With Padding 8 on
    ''' every side and a page 400 pixels wide, a child docked to fill gets a width of 400 - 8 - 8 =
    ''' 384, and one docked to the top starts 8 pixels below the page's top edge.
    ''' </summary>
    Friend WithEvents TabPage471 As System.Windows.Forms.TabPage
    Friend WithEvents PanelNc472 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc473 As GALVITRO2.PanelNC
    Friend WithEvents SplitButton474 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc475 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNc476 As GALVITRO2.SpinBoxNC
    Friend WithEvents HeadingUnderline477 As GALVITRO2.HeadingUnderline
    Friend WithEvents CheckBoxNc478 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc479 As GALVITRO2.PanelNC
    Friend WithEvents SplitButton480 As GALVITRO2.SplitButton
    Friend WithEvents CheckBoxNc481 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc482 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc483 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc484 As GALVITRO2.ButtonNC
    Friend WithEvents ComboBoxNc485 As GALVITRO2.ComboBoxNC
    Friend WithEvents ButtonNc486 As GALVITRO2.ButtonNC
    Friend WithEvents CheckBoxNc487 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc488 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc489 As GALVITRO2.ButtonNC
    Friend WithEvents ComboBoxNc490 As GALVITRO2.ComboBoxNC
    Friend WithEvents ButtonNc491 As GALVITRO2.ButtonNC
    Friend WithEvents CheckBoxNc492 As GALVITRO2.CheckBoxNC
    Friend WithEvents HeadingUnderline493 As GALVITRO2.HeadingUnderline
    Friend WithEvents PanelNc494 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc495 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNc496 As GALVITRO2.SpinBoxNC
    Friend WithEvents CheckBoxNc497 As GALVITRO2.CheckBoxNC
    Friend WithEvents LabelNc498 As GALVITRO2.LabelNC
    Friend WithEvents HeadingUnderline499 As GALVITRO2.HeadingUnderline
    Friend WithEvents PanelNc500 As GALVITRO2.PanelNC
    ''' <summary>
    ''' RadioButtonNc501 through RadioButtonNc525 are twenty-five separate fields rather than
    ''' elements of one array. Reading or setting their state as a set means naming each field in
    ''' turn, or walking the Controls collection of whatever contains them.
    ''' </summary>
    Friend WithEvents RadioButtonNc501 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc502 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc503 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc504 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc505 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc506 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc507 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc508 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc509 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc510 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc511 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc512 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc513 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc514 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc515 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc516 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc517 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc518 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc519 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc520 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc521 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc522 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc523 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc524 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc525 As GALVITRO2.RadioButtonNC
    Friend WithEvents SpinBoxNc526 As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNc527 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc528 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNc529 As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNc530 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc531 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNc532 As GALVITRO2.SpinBoxNC
    Friend WithEvents SpinBoxNc533 As GALVITRO2.SpinBoxNC
    Friend WithEvents SpinBoxNc534 As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNc535 As GALVITRO2.LabelNC
    ''' <summary>
    ''' When UseVisualStyleBackColor is True and visual styles are active, a TabPage paints the
    ''' themed tab background and does not use its BackColor for drawing. A BackColor assigned in
    ''' code therefore shows only once UseVisualStyleBackColor is False.
    ''' </summary>
    Friend WithEvents TabPage536 As System.Windows.Forms.TabPage
    Friend WithEvents PanelNc537 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc538 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc539 As GALVITRO2.ButtonNC
    Friend WithEvents ComboBoxNc540 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc541 As GALVITRO2.LabelNC
    Friend WithEvents ListBoxNc542 As GALVITRO2.ListBoxNC
    Friend WithEvents LabelNc543 As GALVITRO2.LabelNC
    Friend WithEvents HeadingUnderline544 As GALVITRO2.HeadingUnderline
    Friend WithEvents PanelNc545 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc546 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNc547 As GALVITRO2.SpinBoxNC
    Friend WithEvents ComboBoxNc548 As GALVITRO2.ComboBoxNC
    Friend WithEvents HeadingUnderline549 As GALVITRO2.HeadingUnderline
    Friend WithEvents LabelNc550 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc551 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc552 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNc553 As GALVITRO2.SpinBoxNC
    Friend WithEvents PanelNc554 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc555 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc556 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc557 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc558 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc559 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNc560 As GALVITRO2.SpinBoxNC
    Friend WithEvents SpinBoxNc561 As GALVITRO2.SpinBoxNC
    Friend WithEvents SpinBoxNc562 As GALVITRO2.SpinBoxNC
    Friend WithEvents SpinBoxNc563 As GALVITRO2.SpinBoxNC
    Friend WithEvents SpinBoxNc564 As GALVITRO2.SpinBoxNC
    Friend WithEvents SpinBoxNc565 As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNc566 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc567 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNc568 As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNc569 As GALVITRO2.LabelNC
    Friend WithEvents HeadingUnderline570 As GALVITRO2.HeadingUnderline
    Friend WithEvents PanelNc571 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc572 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNc573 As GALVITRO2.ComboBoxNC
    Friend WithEvents ComboBoxNc574 As GALVITRO2.ComboBoxNC
    Friend WithEvents HeadingUnderline575 As GALVITRO2.HeadingUnderline
    Friend WithEvents LabelNc576 As GALVITRO2.LabelNC
    ''' <summary>
    ''' The TabPages collection can also be indexed by a string key, as in TabPages(key), and it
    ''' offers ContainsKey and IndexOfKey. The key is the page's Name property, not this field's
    ''' identifier. Renaming the field leaves such lookups unchanged, while changing Name at run
    ''' time makes the old key stop matching.
    ''' </summary>
    Friend WithEvents TabPage577 As System.Windows.Forms.TabPage
    Friend WithEvents PanelNc578 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc579 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc580 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc581 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc582 As GALVITRO2.ButtonNC
    Friend WithEvents PanelNc583 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc584 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc585 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc586 As GALVITRO2.ButtonNC
    Friend WithEvents TextBoxNc587 As GALVITRO2.TextBoxNC
    Friend WithEvents CheckBoxNc588 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc589 As GALVITRO2.PanelNC
    Friend WithEvents SpinBoxNc590 As GALVITRO2.SpinBoxNC
    Friend WithEvents CheckBoxNc591 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc592 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc593 As GALVITRO2.PanelNC
    Friend WithEvents SpinBoxNc594 As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNc595 As GALVITRO2.LabelNC
    Friend WithEvents CheckBoxNc596 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc597 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc598 As GALVITRO2.ButtonNC
    Friend WithEvents PanelNc599 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc600 As GALVITRO2.ButtonNC
    Friend WithEvents PanelNc601 As GALVITRO2.PanelNC
    Friend WithEvents TextBoxNc602 As GALVITRO2.TextBoxNC
    Friend WithEvents CheckBoxNc603 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc604 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc605 As GALVITRO2.CheckBoxNC
    Friend WithEvents HeadingUnderline606 As GALVITRO2.HeadingUnderline
    ''' <summary>
    ''' The ItemCheck event of a CheckedListBox fires before the check state changes, so
    ''' CheckedItems inside that handler still reflects the old state and the new one is in
    ''' e.NewValue. With CheckOnClick left False, the first click only selects an item and a second
    ''' click checks it.
    ''' </summary>
    Friend WithEvents CheckedListBox607 As System.Windows.Forms.CheckedListBox
    Friend WithEvents PanelNc608 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc609 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNc610 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc611 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc612 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNc613 As GALVITRO2.SpinBoxNC
    Friend WithEvents ComboBoxNc614 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc615 As GALVITRO2.LabelNC
    Friend WithEvents HeadingUnderline616 As GALVITRO2.HeadingUnderline
    Friend WithEvents PanelNc617 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc618 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc619 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNc620 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc621 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNc622 As GALVITRO2.ComboBoxNC
    Friend WithEvents ButtonNc623 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc624 As GALVITRO2.ButtonNC
    Friend WithEvents CheckBoxNc625 As GALVITRO2.CheckBoxNC
    Friend WithEvents HeadingUnderline626 As GALVITRO2.HeadingUnderline
    Friend WithEvents TabPage627 As System.Windows.Forms.TabPage
    Friend WithEvents PanelNc628 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc629 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc630 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc631 As GALVITRO2.PanelNC
    Friend WithEvents ComboBoxNc632 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc633 As GALVITRO2.LabelNC
    Friend WithEvents TextBoxNc634 As GALVITRO2.TextBoxNC
    Friend WithEvents LabelNc635 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNc636 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc637 As GALVITRO2.LabelNC
    Friend WithEvents CheckBoxNc638 As GALVITRO2.CheckBoxNC
    ''' <summary>
    ''' A CheckedListBox accepts only SelectionMode None or One; setting MultiSimple or
    ''' MultiExtended throws ArgumentException. Selection and checking are therefore separate: at
    ''' most one item is selected through SelectedIndex, while any number can be checked. The
    ''' checked set is read from CheckedItems or CheckedIndices rather than from SelectedItems.
    ''' </summary>
    Friend WithEvents CheckedListBox639 As System.Windows.Forms.CheckedListBox
    Friend WithEvents PanelNc640 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc641 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc642 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc643 As GALVITRO2.ButtonNC
    Friend WithEvents TextBoxNc644 As GALVITRO2.TextBoxNC
    Friend WithEvents CheckBoxNc645 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc646 As GALVITRO2.PanelNC
    Friend WithEvents SpinBoxNc647 As GALVITRO2.SpinBoxNC
    Friend WithEvents CheckBoxNc648 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc649 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc650 As GALVITRO2.PanelNC
    Friend WithEvents SpinBoxNc651 As GALVITRO2.SpinBoxNC
    Friend WithEvents PanelNc652 As GALVITRO2.PanelNC
    Friend WithEvents SpinBoxNc653 As GALVITRO2.SpinBoxNC
    Friend WithEvents PanelNc654 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc655 As GALVITRO2.ButtonNC
    Friend WithEvents PanelNc656 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc657 As GALVITRO2.ButtonNC
    Friend WithEvents ComboBoxNc658 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc659 As GALVITRO2.LabelNC
    Friend WithEvents CheckBoxNc660 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc661 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc662 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc663 As GALVITRO2.CheckBoxNC
    Friend WithEvents HeadingUnderline664 As GALVITRO2.HeadingUnderline
    Friend WithEvents PanelNc665 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc666 As GALVITRO2.PanelNC
    Friend WithEvents SpinBoxNc667 As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNc668 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNc669 As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNc670 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc671 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNc672 As GALVITRO2.ComboBoxNC
    Friend WithEvents HeadingUnderline673 As GALVITRO2.HeadingUnderline
    Friend WithEvents PanelNc674 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc675 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNc676 As GALVITRO2.ComboBoxNC
    Friend WithEvents ButtonNc677 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc678 As GALVITRO2.ButtonNC
    Friend WithEvents HeadingUnderline679 As GALVITRO2.HeadingUnderline
    Friend WithEvents TabPage680 As System.Windows.Forms.TabPage
    Friend WithEvents PanelNc681 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc682 As GALVITRO2.PanelNC
    ''' <summary>
    ''' GetItemChecked returns True for an item whose state is Checked or Indeterminate, and only
    ''' GetItemCheckState tells those two apart. SetItemChecked(i, True) always sets Checked.
    ''' Reading an Indeterminate item with GetItemChecked and writing the result back with
    ''' SetItemChecked therefore turns it into Checked.
    ''' </summary>
    Friend WithEvents CheckedListBox683 As System.Windows.Forms.CheckedListBox
    Friend WithEvents PanelNc684 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc685 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc686 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc687 As GALVITRO2.ButtonNC
    Friend WithEvents TextBoxNc688 As GALVITRO2.TextBoxNC
    Friend WithEvents CheckBoxNc689 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc690 As GALVITRO2.PanelNC
    Friend WithEvents SpinBoxNc691 As GALVITRO2.SpinBoxNC
    Friend WithEvents CheckBoxNc692 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc693 As GALVITRO2.CheckBoxNC
    Friend WithEvents TextBoxNc694 As GALVITRO2.TextBoxNC
    Friend WithEvents PanelNc695 As GALVITRO2.PanelNC
    Friend WithEvents SpinBoxNc696 As GALVITRO2.SpinBoxNC
    Friend WithEvents PanelNc697 As GALVITRO2.PanelNC
    Friend WithEvents SpinBoxNc698 As GALVITRO2.SpinBoxNC
    Friend WithEvents PanelNc699 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc700 As GALVITRO2.ButtonNC
    Friend WithEvents PanelNc701 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc702 As GALVITRO2.ButtonNC
    Friend WithEvents LabelNc703 As GALVITRO2.LabelNC
    Friend WithEvents CheckBoxNc704 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc705 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc706 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc707 As GALVITRO2.CheckBoxNC
    Friend WithEvents HeadingUnderline708 As GALVITRO2.HeadingUnderline
    Friend WithEvents PanelNc709 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc710 As GALVITRO2.PanelNC
    Friend WithEvents SpinBoxNc711 As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNc712 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNc713 As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNc714 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc715 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNc716 As GALVITRO2.ComboBoxNC
    Friend WithEvents HeadingUnderline717 As GALVITRO2.HeadingUnderline
    Friend WithEvents PanelNc718 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc719 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNc720 As GALVITRO2.ComboBoxNC
    Friend WithEvents ButtonNc721 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc722 As GALVITRO2.ButtonNC
    Friend WithEvents HeadingUnderline723 As GALVITRO2.HeadingUnderline
    Friend WithEvents TabPage724 As System.Windows.Forms.TabPage
    Friend WithEvents PanelLabelTop725 As GALVITRO2.PanelLabelTop
    Friend WithEvents PanelNc726 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline727 As GALVITRO2.HeadingUnderline
    Friend WithEvents PanelNc728 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline729 As GALVITRO2.HeadingUnderline
    Friend WithEvents TabPage730 As System.Windows.Forms.TabPage
    Friend WithEvents PanelLabelTop731 As GALVITRO2.PanelLabelTop
    Friend WithEvents TabControlNc732 As GALVITRO2.TabControlNC
    Friend WithEvents TabPage733 As System.Windows.Forms.TabPage
    Friend WithEvents PanelNc734 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc735 As GALVITRO2.ButtonNC
    ''' <summary>
    ''' CheckedItems and CheckedIndices include items in the Indeterminate state as well as checked
    ''' ones. Check states travel with their items. Removing item 2 from a five-item list moves the
    ''' state of the old item 3 to index 2. Items.Clear discards every state, so adding the same
    ''' values again leaves them all unchecked.
    ''' </summary>
    Friend WithEvents CheckedListBox736 As System.Windows.Forms.CheckedListBox
    Friend WithEvents ButtonNc737 As GALVITRO2.ButtonNC
    Friend WithEvents HeadingUnderline738 As GALVITRO2.HeadingUnderline
    Friend WithEvents PanelNc739 As GALVITRO2.PanelNC
    Friend WithEvents TextBoxNc740 As GALVITRO2.TextBoxNC
    Friend WithEvents LabelNc741 As GALVITRO2.LabelNC
    Friend WithEvents TextBoxNc742 As GALVITRO2.TextBoxNC
    Friend WithEvents LabelNc743 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton744 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc745 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc746 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc747 As GALVITRO2.LabelNC
    Friend WithEvents TextBoxNc748 As GALVITRO2.TextBoxNC
    Friend WithEvents LabelNc749 As GALVITRO2.LabelNC
    Friend WithEvents TextBoxNc750 As GALVITRO2.TextBoxNC
    Friend WithEvents LabelNc751 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc752 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc753 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc754 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc755 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc756 As GALVITRO2.LabelNC
    Friend WithEvents TabPage757 As System.Windows.Forms.TabPage
    Friend WithEvents PanelNc758 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline759 As GALVITRO2.HeadingUnderline
    Friend WithEvents ButtonNc760 As GALVITRO2.ButtonNC
    ''' <summary>
    ''' SetItemChecked and SetItemCheckState raise ItemCheck before they return, just as a click
    ''' does. Code that changes checks from inside an ItemCheck handler therefore runs the handler
    ''' again for each change. A change to the very item being handled is overridden when the outer
    ''' handler returns, because the outer e.NewValue is applied after it.
    ''' </summary>
    Friend WithEvents CheckedListBox761 As System.Windows.Forms.CheckedListBox
    Friend WithEvents ButtonNc762 As GALVITRO2.ButtonNC
    Friend WithEvents PanelNc763 As GALVITRO2.PanelNC
    Friend WithEvents SpinBoxNc764 As GALVITRO2.SpinBoxNC
    Friend WithEvents TextBoxNc765 As GALVITRO2.TextBoxNC
    Friend WithEvents LabelNc766 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc767 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc768 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc769 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc770 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNc771 As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNc772 As GALVITRO2.LabelNC
    Friend WithEvents TextBoxNc773 As GALVITRO2.TextBoxNC
    Friend WithEvents LabelNc774 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNc775 As GALVITRO2.SpinBoxNC
    Friend WithEvents ButtonNc776 As GALVITRO2.ButtonNC
    Friend WithEvents TextBoxNc777 As GALVITRO2.TextBoxNC
    Friend WithEvents LabelNc778 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc779 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc780 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc781 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc782 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc783 As GALVITRO2.LabelNC
    Friend WithEvents TabPage784 As System.Windows.Forms.TabPage
    Friend WithEvents PanelLabelTop785 As GALVITRO2.PanelLabelTop
    Friend WithEvents TabPage786 As System.Windows.Forms.TabPage
    Friend WithEvents PanelLabelTop787 As GALVITRO2.PanelLabelTop
    Friend WithEvents PanelNc788 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc789 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc790 As GALVITRO2.ButtonNC
    Friend WithEvents PanelNc791 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc792 As GALVITRO2.ButtonNC
    Friend WithEvents LabelNc793 As GALVITRO2.LabelNC
    Friend WithEvents ButtonNc794 As GALVITRO2.ButtonNC
    Friend WithEvents CheckBoxNc795 As GALVITRO2.CheckBoxNC
    Friend WithEvents ButtonNc796 As GALVITRO2.ButtonNC
    Friend WithEvents ListBoxNc797 As GALVITRO2.ListBoxNC
    Friend WithEvents CheckBoxNc798 As GALVITRO2.CheckBoxNC
    Friend WithEvents HeadingUnderline799 As GALVITRO2.HeadingUnderline
    Friend WithEvents TabPage800 As System.Windows.Forms.TabPage
    Friend WithEvents PanelLabelTop801 As GALVITRO2.PanelLabelTop
    Friend WithEvents PanelNc802 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc803 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc804 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton805 As GALVITRO2.SplitButton
    Friend WithEvents SpinBoxNc806 As GALVITRO2.SpinBoxNC
    Friend WithEvents CheckBoxNc807 As GALVITRO2.CheckBoxNC
    Friend WithEvents HeadingUnderline808 As GALVITRO2.HeadingUnderline
    Friend WithEvents PanelNc809 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc810 As GALVITRO2.PanelNC
    Friend WithEvents SpinBoxNc811 As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNc812 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton813 As GALVITRO2.SplitButton
    Friend WithEvents CheckBoxNc814 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc815 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc816 As GALVITRO2.PanelNC
    Friend WithEvents SplitButton817 As GALVITRO2.SplitButton
    Friend WithEvents HeadingUnderline818 As GALVITRO2.HeadingUnderline
    Friend WithEvents PanelNc819 As GALVITRO2.PanelNC
    Friend WithEvents SpinBoxNc820 As GALVITRO2.SpinBoxNC
    Friend WithEvents SpinBoxNc821 As GALVITRO2.SpinBoxNC
    Friend WithEvents HeadingUnderline822 As GALVITRO2.HeadingUnderline
    Friend WithEvents LabelNc823 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc824 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc825 As GALVITRO2.LabelNC
    Friend WithEvents PanelNc826 As GALVITRO2.PanelNC
    Friend WithEvents SpinBoxNc827 As GALVITRO2.SpinBoxNC
    Friend WithEvents SpinBoxNc828 As GALVITRO2.SpinBoxNC
    Friend WithEvents SpinBoxNc829 As GALVITRO2.SpinBoxNC
    Friend WithEvents SpinBoxNc830 As GALVITRO2.SpinBoxNC
    Friend WithEvents HeadingUnderline831 As GALVITRO2.HeadingUnderline
    Friend WithEvents LabelNc832 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc833 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc834 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc835 As GALVITRO2.LabelNC
    Friend WithEvents TabPage836 As System.Windows.Forms.TabPage
    Friend WithEvents PanelLabelTop837 As GALVITRO2.PanelLabelTop
    Friend WithEvents PanelNc838 As GALVITRO2.PanelNC
    Friend WithEvents TabPage839 As System.Windows.Forms.TabPage
    Friend WithEvents PanelLabelTop840 As GALVITRO2.PanelLabelTop
    Friend WithEvents PanelNc841 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc842 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc843 As GALVITRO2.ButtonNC
    Friend WithEvents LabelNc844 As GALVITRO2.LabelNC
    Friend WithEvents HeadingLine845 As GALVITRO2.HeadingLine
    Friend WithEvents ButtonNc846 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc847 As GALVITRO2.ButtonNC
    Friend WithEvents ListBoxNc848 As GALVITRO2.ListBoxNC
    Friend WithEvents LabelNc849 As GALVITRO2.LabelNC
    Friend WithEvents TabPage850 As System.Windows.Forms.TabPage
    Friend WithEvents PanelLabelTop851 As GALVITRO2.PanelLabelTop
    Friend WithEvents PanelNc852 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline853 As GALVITRO2.HeadingUnderline
    Friend WithEvents ButtonNc854 As GALVITRO2.ButtonNC
    Friend WithEvents PanelNc855 As GALVITRO2.PanelNC
    Friend WithEvents CheckBoxNc856 As GALVITRO2.CheckBoxNC
    Friend WithEvents HeadingUnderline857 As GALVITRO2.HeadingUnderline
    Friend WithEvents CheckBoxNc858 As GALVITRO2.CheckBoxNC
    Friend WithEvents ComboBoxNc859 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc860 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNc861 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc862 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc863 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNc864 As GALVITRO2.ComboBoxNC
    Friend WithEvents ComboBoxNc865 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc866 As GALVITRO2.LabelNC
    Friend WithEvents PanelNc867 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc868 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNc869 As GALVITRO2.SpinBoxNC
    Friend WithEvents SpinBoxNc870 As GALVITRO2.SpinBoxNC
    Friend WithEvents HeadingUnderline871 As GALVITRO2.HeadingUnderline
    Friend WithEvents LabelNc872 As GALVITRO2.LabelNC
    Friend WithEvents TabPage873 As System.Windows.Forms.TabPage
    Friend WithEvents PanelLabelTop874 As GALVITRO2.PanelLabelTop
    Friend WithEvents TabPage875 As System.Windows.Forms.TabPage
    Friend WithEvents PanelLabelTop876 As GALVITRO2.PanelLabelTop
    ''' <summary>
    ''' Setting Panel1Collapsed or Panel2Collapsed to True hides that panel and gives the other one
    ''' the whole container, splitter space included. Setting it back to False restores the split.
    ''' Only one of the two panels can be collapsed at a time.
    ''' </summary>
    Friend WithEvents SplitContainer877 As System.Windows.Forms.SplitContainer
    Friend WithEvents PanelBlueBorder878 As GALVITRO2.PanelBlueBorder
    Friend WithEvents PanelNc879 As GALVITRO2.PanelNC
    Friend WithEvents PanelBlueBorder880 As GALVITRO2.PanelBlueBorder
    Friend WithEvents PanelNc881 As GALVITRO2.PanelNC
    Friend WithEvents PictureBoxNc882 As GALVITRO2.PictureBoxNC
    Friend WithEvents PanelNc883 As GALVITRO2.PanelNC
    Friend WithEvents CheckBoxNc884 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelBlueBorder885 As GALVITRO2.PanelBlueBorder
    Friend WithEvents PanelNc886 As GALVITRO2.PanelNC
    Friend WithEvents PanelCurvedNc887 As GALVITRO2.PanelCurvedNC
    ''' <summary>
    ''' Controls added with Controls.Add(control, column, row) keep that cell. Adding more controls
    ''' than there are cells grows the table as GrowStyle says, which is AddRows unless changed.
    ''' </summary>
    Friend WithEvents TableLayout888 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ButtonOrange889 As GALVITRO2.ButtonOrange
    Friend WithEvents ButtonNc890 As GALVITRO2.ButtonNC
    Friend WithEvents PanelNc891 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNc892 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc893 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc894 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc895 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc896 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNc897 As GALVITRO2.ButtonNC
    ''' <summary>
    ''' DoWork runs on a thread-pool thread and must not touch any control on this form.
    ''' ProgressChanged and RunWorkerCompleted are raised on the UI thread when RunWorkerAsync was
    ''' called from it. An exception thrown in DoWork is not rethrown but arrives in
    ''' RunWorkerCompleted as e.Error, and reading e.Result while e.Error is set throws. Calling
    ''' RunWorkerAsync while IsBusy is True throws InvalidOperationException.
    ''' </summary>
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' One ToolTip serves every control on the form, with its text stored per control through
    ''' SetToolTip.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' A ContextMenuStrip appears only once it is assigned to a control's ContextMenuStrip property
    ''' or opened with Show. Setting Cancel in its Opening event stops it from showing.
    ''' </summary>
    Friend WithEvents ContextMenuStrip899 As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' MenuItem900 through MenuItem910 are eleven separate fields. A ToolStripMenuItem's Visible
    ''' property reads False whenever the item is not on screen, for example while its drop-down is
    ''' closed, even though it was set to True. The Available property returns the value that was
    ''' set, so it is the one that shows whether the item is meant to appear.
    ''' </summary>
    Friend WithEvents MenuItem900 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem901 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem902 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem903 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem904 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem905 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem906 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem907 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem908 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem909 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem910 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' When one ContextMenuStrip is assigned to several controls, its SourceControl property names
    ''' the control on which it was opened, which lets one set of item handlers serve them all. A
    ''' ToolStripItem belongs to only one ToolStrip at a time, so adding an item of this menu to
    ''' another strip's Items moves it out of this menu.
    ''' </summary>
    Friend WithEvents ContextMenuStrip911 As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' MenuItem912 through MenuItem922 are eleven more separate fields. Setting Enabled to False on
    ''' one of them greys it out and stops its Click event, while the menu itself still opens.
    ''' Setting Available to False removes it from the layout, so the items below it close up the
    ''' gap.
    ''' </summary>
    Friend WithEvents MenuItem912 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem913 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem914 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem915 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem916 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem917 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem918 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem919 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem920 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem921 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem922 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComboBoxNc923 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNc924 As GALVITRO2.LabelNC
    Friend WithEvents CheckBoxNc925 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNc926 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc927 As GALVITRO2.PanelNC
    Friend WithEvents CheckBoxNc928 As GALVITRO2.CheckBoxNC
    Friend WithEvents SplitButton929 As GALVITRO2.SplitButton
    Friend WithEvents PanelNc930 As GALVITRO2.PanelNC
    Friend WithEvents CheckBoxNc931 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc932 As GALVITRO2.PanelNC
    Friend WithEvents SplitButton933 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc934 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNc935 As GALVITRO2.SpinBoxNC
    Friend WithEvents PanelNc936 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc937 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc938 As GALVITRO2.PanelNC
    Friend WithEvents SplitButton939 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc940 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNc941 As GALVITRO2.SpinBoxNC
    Friend WithEvents CheckBoxNc942 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc943 As GALVITRO2.PanelNC
    Friend WithEvents SplitButton944 As GALVITRO2.SplitButton
    Friend WithEvents CheckBoxNc945 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc946 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline947 As GALVITRO2.HeadingUnderline
    Friend WithEvents PanelNc948 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc949 As GALVITRO2.PanelNC
    Friend WithEvents SplitButton950 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc951 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNc952 As GALVITRO2.SpinBoxNC
    Friend WithEvents CheckBoxNc953 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc954 As GALVITRO2.PanelNC
    Friend WithEvents SplitButton955 As GALVITRO2.SplitButton
    Friend WithEvents CheckBoxNc956 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc957 As GALVITRO2.PanelNC
    Friend WithEvents PanelNc958 As GALVITRO2.PanelNC
    Friend WithEvents SplitButton959 As GALVITRO2.SplitButton
    Friend WithEvents LabelNc960 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNc961 As GALVITRO2.SpinBoxNC
    Friend WithEvents CheckBoxNc962 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc963 As GALVITRO2.PanelNC
    Friend WithEvents SplitButton964 As GALVITRO2.SplitButton
    Friend WithEvents CheckBoxNc965 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNc966 As GALVITRO2.PanelNC
    Friend WithEvents SplitButton967 As GALVITRO2.SplitButton
    Friend WithEvents CheckBoxNc968 As GALVITRO2.CheckBoxNC
    Friend WithEvents SpinBoxNc969 As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNc970 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNc971 As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNc972 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc973 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNc974 As GALVITRO2.SpinBoxNC
    Friend WithEvents HeadingUnderline975 As GALVITRO2.HeadingUnderline
    Friend WithEvents CheckBoxNc976 As GALVITRO2.CheckBoxNC
    Friend WithEvents LabelNc977 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNc978 As GALVITRO2.SpinBoxNC
    Friend WithEvents PanelNc979 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc980 As GALVITRO2.LabelNC
    Friend WithEvents LabelNc981 As GALVITRO2.LabelNC
    Friend WithEvents TextBoxNc982 As GALVITRO2.TextBoxNC
    Friend WithEvents TextBoxNc983 As GALVITRO2.TextBoxNC
    Friend WithEvents ComboBoxNc984 As GALVITRO2.ComboBoxNC
    Friend WithEvents SpinBoxNc985 As GALVITRO2.SpinBoxNC
    Friend WithEvents ComboBoxNc986 As GALVITRO2.ComboBoxNC
    Friend WithEvents RadioButtonNc987 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc988 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNc989 As GALVITRO2.RadioButtonNC
    Friend WithEvents PanelNc990 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline991 As GALVITRO2.HeadingUnderline
    Friend WithEvents PanelNc992 As GALVITRO2.PanelNC
    Friend WithEvents LabelNc993 As GALVITRO2.LabelNC
    Friend WithEvents TextBoxNc994 As GALVITRO2.TextBoxNC
    Friend WithEvents CheckBoxNc995 As GALVITRO2.CheckBoxNC
    Friend WithEvents ButtonNc996 As GALVITRO2.ButtonNC
    Friend WithEvents LabelNc997 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNc998 As GALVITRO2.ComboBoxNC
    Friend WithEvents PanelNc999 As GALVITRO2.PanelNC
    ''' <summary>
    ''' Form.MainMenuStrip designates which MenuStrip is the form's main menu, and MDI menu merging
    ''' works from that strip. A top-level item's DropDownOpening event fires just before its
    ''' drop-down shows. Items beneath it can be enabled, disabled or checked from the current state
    ''' at that moment rather than kept up to date at all times.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuItem1000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem1001 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ToolStripSeparator takes a slot in Items like any other item and shifts the index of
    ''' everything after it. In a drop-down of two items with a separator between them, the second
    ''' item is at index 2, not 1. Code that reaches menu items by index has to count separators
    ''' too; reaching them through their fields does not.
    ''' </summary>
    Friend WithEvents MenuSeparator1002 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem1003 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem1004 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator1005 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' With CheckOnClick True, clicking a ToolStripMenuItem flips its Checked property and raises
    ''' CheckedChanged; with it False, Checked changes only when code assigns it. Assigning Checked
    ''' in code also raises CheckedChanged, so a handler of that event runs for changes made in code
    ''' as well as for clicks.
    ''' </summary>
    Friend WithEvents MenuItem1006 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem1007 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem1008 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelNc1009 As GALVITRO2.PanelNC
    Friend WithEvents ButtonOrange1010 As GALVITRO2.ButtonOrange
    Friend WithEvents PanelNc1011 As GALVITRO2.PanelNC
    ''' <summary>
    ''' Assigning to Text replaces the content with plain text and drops all formatting, while Rtf
    ''' keeps formatting. Rtf accepts only a well-formed RTF string and throws ArgumentException
    ''' otherwise.
    ''' </summary>
    Friend WithEvents RichTextBox_Notes3 As System.Windows.Forms.RichTextBox
    ''' <summary>
    ''' A RectangleShape is drawn only as a member of a ShapeContainer, which is itself a control.
    ''' The shape disappears if the container leaves its parent, and controls above the container in
    ''' z-order cover the shape.
    ''' </summary>
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    ''' <summary>
    ''' A shape is not a control and never appears in any Controls collection. It lives in its
    ''' ShapeContainer's Shapes collection, its Parent property names that container, and its
    ''' Location is measured from the container's top-left corner rather than the form's. Moving the
    ''' container therefore moves the shape with it.
    ''' </summary>
    Friend WithEvents RectangleShape As Microsoft.VisualBasic.PowerPacks.RectangleShape

    ''' <summary>
    ''' This field is declared without WithEvents, so no Handles clause can name it. Handlers for
    ''' its events have to be attached with AddHandler and detached with RemoveHandler.
    ''' </summary>
    Private ButtonOrange1012 As GALVITRO2.ButtonOrange

    ''' <summary>
    ''' Fields declared with Dim at class level are Private but shared by every partial part of
    ''' HistogramFrm. Integer fields start at 0, Double fields at 0.0 and Boolean fields at False.
    ''' </summary>
    Dim ButtonCount As Integer
    ''' <summary>
    ''' Arrays declared without bounds are Nothing until they are sized or assigned, so reading
    ''' Length or indexing them before then throws NullReferenceException. ReDim x(n) creates n + 1
    ''' elements indexed 0 to n, so ReDim x(9) gives 10 elements. ReDim without Preserve discards
    ''' the old contents.
    ''' </summary>
    Dim ItemLabels() As String
    ''' <summary>
    ''' After ReDim, every element of a String array is Nothing until it is assigned. Len(Nothing)
    ''' returns 0, and concatenation with &amp; treats Nothing as empty. Calling a member such as
    ''' .Length or .Trim on such an element throws NullReferenceException.
    ''' </summary>
    Dim ButtonTexts() As String
    ''' <summary>
    ''' An array index must lie between 0 and the array's upper bound, and anything outside throws
    ''' IndexOutOfRangeException. For an array created with ReDim x(9), index 9 is the last valid
    ''' one and index 10 throws. A negative value throws as well when it is used as an index without
    ''' a check.
    ''' </summary>
    Dim ItemIndex As Integer
    ''' <summary>
    ''' Integer arithmetic in Visual Basic does not always stay Integer. ItemTotal / 2 yields a
    ''' Double, so 7 / 2 is 3.5, while 7 \ 2 is 3 and -7 \ 2 is -3, since \ truncates toward zero.
    ''' Integer \ 0 throws DivideByZeroException, but Integer / 0 converts to Double first and
    ''' returns Infinity, or NaN for 0 / 0.
    ''' </summary>
    Dim ItemTotal As Integer
    ''' <summary>
    ''' Mod in Visual Basic takes the sign of its left operand, so 7 Mod 3 is 1 but -7 Mod 3 is -1.
    ''' Wrapping a possibly negative value into the range 0 to n - 1 therefore takes ((x Mod n) + n)
    ''' Mod n. For x = -7 and n = 3 that gives ((-1) + 3) Mod 3 = 2.
    ''' </summary>
    Dim ItemOffset As Integer
    ''' <summary>
    ''' Friend fields can be read and written by any code in the same assembly, so their values can
    ''' change without passing through this form's own code.
    ''' </summary>
    Friend AxisIndex As Integer
    ''' <summary>
    ''' Whether this field starts empty depends on what kind of type ChartModel.AxisParmsType is. A
    ''' Structure field is never Nothing, and its members start at their defaults. A class field
    ''' starts as Nothing, and any member access through it throws NullReferenceException until an
    ''' instance is assigned.
    ''' </summary>
    Friend XAxisParms As ChartModel.AxisParmsType
    ''' <summary>
    ''' If AxisParmsType is a Structure, YAxisParms = XAxisParms copies every member, and later
    ''' changes to one field do not show in the other. If it is a class, the assignment makes both
    ''' fields refer to one object, and a change made through either is seen through both.
    ''' </summary>
    Friend YAxisParms As ChartModel.AxisParmsType
    ''' <summary>
    ''' For a Structure-typed field like this one, an assignment of the form SymbolSettings.Member =
    ''' value changes the field in place. The same assignment through a property or function that
    ''' returns a Structure is a compile error, because the result is a temporary copy. That copy
    ''' has to be taken into a variable, changed there and assigned back.
    ''' </summary>
    Friend SymbolSettings As ChartModel.SymbolStructure
    Friend TextLineSettings As ChartModel.TextLineStructure
    Friend TickmarkSettings As ChartModel.TickmarkStructure
    ''' <summary>
    ''' Passing a Structure field ByVal gives the callee a copy, so the changes it makes are lost
    ''' when it returns, while ByRef lets it change this field directly. A class-typed field passed
    ''' ByVal still lets the callee change the object's members, though not which object the field
    ''' refers to.
    ''' </summary>
    Friend FillSettings As ChartModel.FillStructure
    Friend LineGroupSettings As ChartModel.LineGroupsStructure
    Friend LineEndSettings As ChartModel.LineAddEndsType
    Friend BarSettings As ChartModel.BarType
    ''' <summary>
    ''' These counts start at 0, and an Integer holds at most 2,147,483,647. With Visual Basic's
    ''' default overflow checking, arithmetic past that throws OverflowException instead of
    ''' wrapping.
    ''' </summary>
    Friend BarCount As Integer
    ''' <summary>
    ''' BarCount, GroupCount, ClassCount and ValueCount are independent fields. Nothing in these
    ''' declarations ties them to each other or to the length of any array. Each holds only what was
    ''' last assigned to it, and none updates when another changes.
    ''' </summary>
    Friend GroupCount As Integer
    Friend ClassCount As Integer
    ''' <summary>
    ''' An array sized from a count takes the count minus one as its upper bound: ReDim x(ValueCount
    ''' - 1) gives exactly ValueCount elements, so a count of 4 gives indexes 0 to 3. With a count
    ''' of 0 this becomes ReDim x(-1), which is valid in Visual Basic and gives an empty array of
    ''' Length 0 rather than Nothing.
    ''' </summary>
    Friend ValueCount As Integer
    ''' <summary>
    ''' BinWidth starts at 0.0, and Double division by zero does not throw. A nonzero value divided
    ''' by 0.0 gives positive or negative Infinity, and 0.0 / 0.0 gives NaN, and CInt of either
    ''' throws OverflowException. CInt rounds halves to the even integer, so CInt(2.5) is 2 and
    ''' CInt(3.5) is 4, while Int gives 2 and 3.
    ''' </summary>
    Friend BinWidth As Double
    ''' <summary>
    ''' BinCount, BinWidth and the lengths of BinCounts and BinEdges are stored separately, and
    ''' assigning one changes none of the others. A loop bounded by BinCount over BinCounts stays in
    ''' range only while BinCounts has at least BinCount elements. With a count of 5 and an array
    ''' from ReDim BinCounts(3), index 4 throws IndexOutOfRangeException.
    ''' </summary>
    Friend BinCount As Integer
    Friend BoxPlotBorder As ChartModel.BorderBoxPlotType
    Friend DotPlotBorder As ChartModel.BorderDotPlotType
    Friend MetaSettings As ChartModel.MetaType
    ''' <summary>
    ''' Converting a Boolean to a number gives different results depending on the route. CInt(True)
    ''' is -1 in Visual Basic, while Convert.ToInt32(True) is 1, and both give 0 for False. Any
    ''' arithmetic or storage that turns this flag into a number therefore depends on which
    ''' conversion it uses.
    ''' </summary>
    Friend IsEnabledOption As Boolean
    Friend ScatterPlot As ChartModel.ScatterPlotInType

    ''' <summary>
    ''' An inclusive range from StartIndex to EndIndex has EndIndex - StartIndex + 1 elements, so 3
    ''' to 7 covers 5. With both still at their starting value of 0, the range covers one element,
    ''' index 0, not zero elements. Only an EndIndex below StartIndex gives an empty range.
    ''' </summary>
    Dim StartIndex As Integer
    Dim EndIndex As Integer
    ''' <summary>
    ''' Used as the Step of a For loop, a value of 0 never advances the counter, so the loop does
    ''' not end on its own. A positive Step with an end below the start runs zero times, as in For i
    ''' = 5 To 4. A negative Step counts down, as in For i = 4 To 1 Step -1.
    ''' </summary>
    Dim StepCount As Integer
    Dim SampleCount As Integer
    Dim RowCount As Integer
    ''' <summary>
    ''' String.Join throws ArgumentNullException when it is passed an array that is still Nothing,
    ''' but it treats Nothing elements inside an array as empty. Joining three elements whose middle
    ''' one is Nothing with a comma gives the first element, two commas, then the third.
    ''' </summary>
    Dim BorderLabels() As String
    ''' <summary>
    ''' SelectedRow and SelectedColumn start at 0, which is also the first valid index of a
    ''' zero-based collection. The starting value therefore cannot be told apart from a selection of
    ''' the first row or column.
    ''' </summary>
    Dim SelectedRow As Integer
    Dim SelectedColumn As Integer
    ''' <summary>
    ''' MinValue and MaxValue are Integer and both start at 0. A Double converted into them with
    ''' CInt is rounded half to even, so 2.5 becomes 2, and a value beyond the Integer range throws
    ''' OverflowException.
    ''' </summary>
    Dim MinValue As Integer
    ''' <summary>
    ''' MaxValue - MinValue stays an Integer and overflows when the two are far apart. For example,
    ''' 2,000,000,000 - (-2,000,000,000) is 4,000,000,000, which is beyond the Integer maximum and
    ''' throws OverflowException. Converting one operand with CLng first, as in CLng(MaxValue) -
    ''' MinValue, does the subtraction in Long instead.
    ''' </summary>
    Dim MaxValue As Integer
    Dim IsDirty As Boolean
    ''' <summary>
    ''' If Precision or Decimals is passed to Math.Round(Double, Integer) as the digit count, it
    ''' must lie between 0 and 15, or the call throws ArgumentOutOfRangeException.
    ''' </summary>
    Dim Precision As Integer
    ''' <summary>
    ''' The starting state of this field follows the same rule as the ChartModel fields: it is
    ''' Nothing if HistogramPlotter.HistogramType is a class, and it holds default-valued members if
    ''' that type is a Structure.
    ''' </summary>
    Dim Histogram As HistogramPlotter.HistogramType
    ''' <summary>
    ''' Math.Round rounds midpoints to the even digit by default. Math.Round(2.5) is 2, and
    ''' Math.Round(0.125, 2) is 0.12, because 0.125 is exactly representable and lies halfway.
    ''' Passing MidpointRounding.AwayFromZero gives 3 and 0.13 instead. A value such as 2.675 is not
    ''' exactly representable, so rounding it to 2 places gives 2.67 in either mode.
    ''' </summary>
    Dim Decimals As Integer
    Dim IsInitializing As Boolean
    ''' <summary>
    ''' Array.IndexOf(ColumnLabels, text) returns the first matching index or -1, and it compares
    ''' strings case-sensitively. It throws ArgumentNullException while the array is still Nothing.
    ''' A label that appears twice is only ever found at its first position.
    ''' </summary>
    Dim ColumnLabels() As String
    ''' <summary>
    ''' The array holds only references to the split buttons and does not own them. While those
    ''' controls sit in the form's control tree, disposing the form disposes them, and the array
    ''' entries then point at disposed objects.
    ''' </summary>
    Dim SplitButtons() As GALVITRO2.SplitButton
    ''' <summary>
    ''' Reading or writing an Integer field is a single step, but CompletedRuns += 1 is a read
    ''' followed by a write. If two threads increment the same field, for example the UI thread and
    ''' the DoWork thread of BackgroundWorker1, one increment can be lost.
    ''' System.Threading.Interlocked.Increment performs the whole increment as one step.
    ''' </summary>
    Dim CompletedRuns As Integer
    ''' <summary>
    ''' ReDim Preserve keeps existing values and fills new elements with 0. Growing a three-element
    ''' array with ReDim Preserve BinCounts(4) keeps the three counts and adds two zeros, while
    ''' shrinking it drops the elements past the new bound. While the array is still Nothing,
    ''' UBound(BinCounts) throws ArgumentNullException and BinCounts.Length throws
    ''' NullReferenceException.
    ''' </summary>
    Dim BinCounts() As Integer
    ''' <summary>
    ''' Elements here are Integers, so a fractional boundary cannot be stored exactly. With BinWidth
    ''' 2.5 and a start of 0, the boundaries 0, 2.5, 5, 7.5 and 10 converted with CInt become 0, 2,
    ''' 5, 8 and 10, because halves round to the even integer. Bins that were all 2.5 wide then come
    ''' out 2, 3, 3 and 2 wide.
    ''' </summary>
    Dim BinEdges() As Integer
    ''' <summary>
    ''' HasData and HasFit are separate flags, so all four combinations are possible, including
    ''' HasFit True while HasData is False. Nothing in these declarations rules that out, and each
    ''' flag keeps its last assigned value until code changes it.
    ''' </summary>
    Dim HasData As Boolean
    Dim HasFit As Boolean
    Dim LeftMargin As Integer
    ''' <summary>
    ''' Limiting a computed value to a range takes both bounds, as in Math.Max(low, Math.Min(value,
    ''' high)). With a high bound of 500, a low bound of 25 and a value of 640, the result is 500;
    ''' with a value of 10, it is 25. A high bound left at 0 pulls every value to the low bound.
    ''' </summary>
    Dim MaxSplitDistance As Integer
    Dim TopMargin As Integer
    ''' <summary>
    ''' Integer margins subtracted from a height can go negative. A client height of 40 with
    ''' TopMargin 20 and BottomMargin 30 leaves 40 - 20 - 30 = -10. Nothing in these declarations
    ''' keeps the margins within any size, so a result like that reaches whatever uses it unchanged.
    ''' </summary>
    Dim BottomMargin As Integer

End Class
