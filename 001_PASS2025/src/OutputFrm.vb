' Declares the controls and state of a Windows Forms window derived from Form: menu items and
' separators, five context menu strips, a tree view, a split container, a TX Text Control ruler
' bar, a track bar, a timer, a tooltip, a status strip, a picture box, and buttons, panels,
' labels, a combo box and a check box of GALVITRO2 types. Each single-object field is WithEvents,
' so Handles-clause handlers follow whatever instance the field holds. The other fields hold
' flags, counters, scale factors, timing values, tree nodes and string arrays, starting at their
' type defaults. The DesignerGenerated attribute lets the Visual Basic compiler call the
' component-initializing method from a synthesized default constructor.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class OutputFrm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Friend WithEvents makes each item reachable from any code in the assembly. Assigning a new
    ''' instance to one of these fields moves every Handles-bound handler from the old object to the
    ''' new one, and assigning Nothing detaches them all.
    ''' </summary>
    Friend WithEvents _menuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _aboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem17 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ToolStripSeparator derives from ToolStripItem, not ToolStripMenuItem. A loop that casts
    ''' every entry of a menu's DropDownItems to ToolStripMenuItem throws InvalidCastException when
    ''' it reaches a separator, so it must test the item's type first.
    ''' </summary>
    Friend WithEvents _separator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _menuItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _separator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _menuItem20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem21 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _fontMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _lineNumbersMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem26 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem27 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _separator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _docsMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ContextMenuStrip is a stand-alone drop-down that owns its own items. It appears only when
    ''' shown explicitly or when assigned to a control's ContextMenuStrip property, and its items
    ''' are separate from those of the form's other menus.
    ''' </summary>
    Friend WithEvents _contextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _menuItem30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem31 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem32 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _panel1 As GALVITRO2.PanelNC
    Friend WithEvents _button1 As GALVITRO2.ButtonOrange
    Friend WithEvents _button2 As GALVITRO2.ButtonOrange
    Friend WithEvents _button3 As GALVITRO2.ButtonOrange
    Friend WithEvents _button4 As GALVITRO2.ButtonOrange
    Friend WithEvents _button5 As GALVITRO2.ButtonOrange
    Friend WithEvents _button6 As GALVITRO2.ButtonOrange
    Friend WithEvents _button7 As GALVITRO2.ButtonOrange
    ''' <summary>
    ''' Controls placed in a SplitContainer belong to its Panel1 or Panel2 rather than to the form.
    ''' They are therefore found in those panels' Controls collections, not in the form's.
    ''' </summary>
    Friend WithEvents _splitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents _treeView1 As System.Windows.Forms.TreeView
    Friend WithEvents _rulerBar1 As TXTextControl.RulerBar
    Friend WithEvents _button8 As GALVITRO2.ButtonOrange
    ''' <summary>
    ''' TrackBar.Value must stay between Minimum and Maximum. Setting it outside that range throws
    ''' ArgumentOutOfRangeException, so any computed value has to be clamped before it is assigned.
    ''' </summary>
    Friend WithEvents _trackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents _panel2 As GALVITRO2.PanelNC
    Friend WithEvents _buttonNC1 As GALVITRO2.ButtonNC
    Friend WithEvents _buttonNC2 As GALVITRO2.ButtonNC
    Friend WithEvents _panel3 As GALVITRO2.PanelNC
    Friend WithEvents _button9 As GALVITRO2.ButtonOrange
    Friend WithEvents _label1 As GALVITRO2.LabelNC
    Friend WithEvents _button10 As GALVITRO2.ButtonOrange
    Friend WithEvents _button11 As GALVITRO2.ButtonOrange
    Friend WithEvents _button12 As GALVITRO2.ButtonOrange
    ''' <summary>
    ''' One ToolTip component serves many controls. Each control's tip text is set through
    ''' SetToolTip on this instance, not through a property of the control.
    ''' </summary>
    Friend WithEvents _toolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents _button13 As GALVITRO2.ButtonOrange
    Friend WithEvents _comboBox1 As GALVITRO2.ComboBoxNC
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread every Interval milliseconds while Enabled
    ''' is True. Its handlers can therefore touch these controls directly, but a slow handler holds
    ''' up the form's message processing.
    ''' </summary>
    Friend WithEvents _timer1 As System.Windows.Forms.Timer
    Friend WithEvents _label2 As GALVITRO2.LabelNC
    Friend WithEvents _menuItem34 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem35 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _separator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _menuItem36 As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents _button14 As GALVITRO2.ButtonOrange
    Friend WithEvents _contextMenu2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _copyMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem39 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem41 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _button15 As GALVITRO2.ButtonOrange
    Friend WithEvents _checkBox1 As GALVITRO2.CheckBoxNC
    Friend WithEvents _helpMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _button16 As GALVITRO2.ButtonOrange
    Friend WithEvents _menuItem43 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _panel7 As GALVITRO2.PanelNC
    Friend WithEvents _panel8 As GALVITRO2.PanelNC
    Friend WithEvents _panel9 As GALVITRO2.PanelNC
    Friend WithEvents _panel10 As GALVITRO2.PanelNC
    Friend WithEvents _panel11 As GALVITRO2.PanelNC
    Friend WithEvents _panel12 As GALVITRO2.PanelNC
    Friend WithEvents _pictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents _panel13 As GALVITRO2.PanelNC
    Friend WithEvents _panel14 As GALVITRO2.PanelNC
    Friend WithEvents _panel15 As GALVITRO2.PanelNC
    Friend WithEvents _panel16 As GALVITRO2.PanelNC
    Friend WithEvents _panel17 As GALVITRO2.PanelNC
    Friend WithEvents _separator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _menuItem44 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem45 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem46 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _panel18 As GALVITRO2.PanelNC
    Friend WithEvents _menuItem47 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _panel19 As GALVITRO2.PanelNC
    Friend WithEvents _button17 As GALVITRO2.ButtonOrange
    Friend WithEvents _button18 As GALVITRO2.ButtonOrange
    Friend WithEvents _label3 As GALVITRO2.LabelNC
    Friend WithEvents _label4 As GALVITRO2.LabelNC
    Friend WithEvents _label5 As GALVITRO2.LabelNC
    Friend WithEvents _statusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents _panel20 As GALVITRO2.PanelNC
    Friend WithEvents _panel21 As GALVITRO2.PanelNC
    Friend WithEvents _panel22 As GALVITRO2.PanelNC
    Friend WithEvents _panel23 As GALVITRO2.PanelNC
    Friend WithEvents _label6 As GALVITRO2.LabelNC
    Friend WithEvents _separator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _separator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _menuItem48 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _separator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _outputMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _outputSaved2MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _outputSaved3MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _outputSaved4MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _separator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _windowRecentMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _separator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _windowLast3MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _windowLast4MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _windowLast6MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem49 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _separator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _separator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _menuItem50 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem51 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem52 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem53 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _separator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _label7 As GALVITRO2.LabelNC
    Friend WithEvents _button19 As GALVITRO2.ButtonOrange
    Friend WithEvents _menuItem54 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _separator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _menuItem55 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem56 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _separator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _menuItem57 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _separator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _separator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _panel24 As GALVITRO2.PanelNC
    Friend WithEvents _separator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _separator25 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _menuItem58 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem59 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem60 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _separator26 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _separator27 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _separator28 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _menuItem61 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _separator29 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _menuItem62 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem63 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem64 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _separator30 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _menuItem65 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem66 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _separator31 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _menuItem67 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem68 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem69 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem70 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _panel25 As GALVITRO2.PanelNC
    Friend WithEvents _panel26 As GALVITRO2.PanelNC
    Friend WithEvents _button20 As GALVITRO2.ButtonOrange
    Friend WithEvents _button21 As GALVITRO2.ButtonOrange
    Friend WithEvents _button22 As GALVITRO2.ButtonOrange
    Friend WithEvents _menuItem71 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem72 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _separator32 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _menuItem73 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem74 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _separator33 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _menuItem75 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _button23 As GALVITRO2.ButtonOrange
    Friend WithEvents _menuItem76 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _separator34 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _menuItem77 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _separator35 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _menuItem78 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _button24 As GALVITRO2.ButtonOrange
    Friend WithEvents _button25 As GALVITRO2.ButtonOrange
    Friend WithEvents _panel27 As GALVITRO2.PanelNC
    Friend WithEvents _panel28 As GALVITRO2.PanelNC
    Friend WithEvents _panel29 As GALVITRO2.PanelNC
    Friend WithEvents _separator36 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _probCalculatorMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _separator37 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _sdEstimatorMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _separator38 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _orPropMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _chiSquareMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _separator39 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _survivalConversionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _separator40 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _randomizationListsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _simulatorMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _separator41 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _menuItem79 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _macrosHomeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _separator42 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _menuToolsInstallValidation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuToolsProcValidation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _helpInstallValidationMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _helpProcValidationMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem80 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem81 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem82 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem83 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem84 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _appZoomMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem86 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Starts at 0, so used as an index it addresses the first element. Indexing an empty array
    ''' with it throws IndexOutOfRangeException.
    ''' </summary>
    Private _currentIndex As Integer
    ''' <summary>
    ''' Declared without bounds, MnuWindow is Nothing until an array is assigned or ReDim is used,
    ''' so reading MnuWindow(0) before then throws NullReferenceException. Its elements are not
    ''' WithEvents, so handlers for them must be attached with AddHandler.
    ''' </summary>
    Public MnuWindow() As ToolStripMenuItem
    ''' <summary>
    ''' These three context menus are WithEvents as well, so replacing any one of them rewires its
    ''' Handles-bound handlers to the new instance.
    ''' </summary>
    Friend WithEvents _recentListMenu As ContextMenuStrip
    Friend WithEvents _favoritesListMenu As ContextMenuStrip
    Friend WithEvents _currentsListMenu As ContextMenuStrip

    Private _isMouseDown As Boolean
    ''' <summary>
    ''' Point is a structure, so _dragStartPoint is never Nothing and starts at (0, 0). Reading it
    ''' into a local variable takes a copy, so changing X or Y on that copy leaves the field
    ''' unchanged.
    ''' </summary>
    Private _dragStartPoint As Point
    ''' <summary>
    ''' Boolean fields start False, so the form begins with none of these flags raised. Each one has
    ''' to be set and cleared explicitly.
    ''' </summary>
    Private _isInitializing As Boolean
    Private _isLoaded As Boolean
    Private _isDirty As Boolean
    Private _isPrinting As Boolean
    ''' <summary>
    ''' Unlike the Private flags around them, these Friend fields can be read and set by any class
    ''' in the assembly, so code outside the form can change them.
    ''' </summary>
    Friend _isEmbedded As Boolean
    ''' <summary>
    ''' Nothing until assigned. Any member called through it before then throws
    ''' NullReferenceException.
    ''' </summary>
    Friend _fileHandler As OutputFileHandler
    Friend _selectedPage As Integer
    Public ProcNotRunning As Boolean
    ''' <summary>
    ''' Private and Nothing until assigned, so only the form's own code can supply the instance it
    ''' holds.
    ''' </summary>
    Private _embedderUtilities As EmbedderUtilities_PN

    ''' <summary>
    ''' Nothing until an array is assigned. The elements are TreeNode references, so changes made
    ''' through them show up in whatever tree holds those nodes.
    ''' </summary>
    Public nodegroup() As TreeNode
    Public PreviousNode As TreeNode
    Public TargetChangedFlag As Boolean
    ''' <summary>
    ''' Both arrays start as Nothing rather than empty, so a Length check or an element comparison
    ''' must handle Nothing first. Assigning one array to the other copies the reference, after
    ''' which a change through either name is seen through both.
    ''' </summary>
    Public PreviousTargets() As String
    Public CurrentTargets() As String
    ''' <summary>
    ''' Color is a structure, so this field starts as Color.Empty, whose IsEmpty is True. That lets
    ''' code tell an unset value apart from a real color.
    ''' </summary>
    Public NodeBackColor As Color
    Public TimeFlag As Boolean
    ''' <summary>
    ''' Nothing until a Stopwatch is created, so calling Start, Stop or reading Elapsed before then
    ''' throws NullReferenceException.
    ''' </summary>
    Public StopWatch As Stopwatch
    ''' <summary>
    ''' Long is the same type as Stopwatch.ElapsedMilliseconds, so a reading can be stored here
    ''' without any narrowing conversion.
    ''' </summary>
    Public NumMilliSecs As Long
    Public LastTime As Long
    Public PageFormatChanged As Boolean

    ''' <summary>
    ''' Both start at 0.0. Double division by zero does not throw: 100 / 0.0 gives Infinity and 0 /
    ''' 0.0 gives NaN, so any value divided by one of these before it is set comes out non-finite.
    ''' </summary>
    Public HeightDivide As Double
    Public WidthDivide As Double
    Private _isZoomed As Boolean
    Public ViewMode As _PageView
    Public PageFit As _PageFit
    ''' <summary>
    ''' System.Int32 is the same type as Integer. Both _pageIndex and _pageCount start at 0.
    ''' </summary>
    Private _pageIndex As System.Int32
    Private _currentFileName As String
    Private _pageCount As System.Int32
    ''' <summary>
    ''' _horizontalScaling is an Int32, while _scaleX and _scaleY are Double. CInt rounds a half to
    ''' the nearest even integer, so 2.5 becomes 2 and 3.5 becomes 4, and a Double outside the Int32
    ''' range throws OverflowException when converted.
    ''' </summary>
    Private _horizontalScaling As System.Int32
    Private _scaleX As System.Double
    Private _scaleY As System.Double
    ''' <summary>
    ''' Starts False, so the form begins unlocked until code sets this flag.
    ''' </summary>
    Private _isFormatLocked As System.Boolean
End Class
