' A Windows Forms button that paints its own face, with an arrow section on the right, and opens a
' popup window of buttons when pressed. The designer-facing "DDW" properties only read and write
' the DDWT field, and each open builds a new DropDownButtonWindow from DDWT. A left mouse press,
' the Down arrow, Space or the Apps key calls ShowDropDownWindow, which raises GetWindowReady,
' builds the window and shows it through a PopupWindowHelper. That helper's PopupClosed or
' PopupCancel event then raises ButtonClicked or CustomButtonClicked (closed path only), resets
' the draw state, drops the helper and raises DropDownClosed. The skipNextOpen flag is shared by
' the mouse, keyboard and popup handlers so that the click which dismisses the popup over this
' button does not reopen it straight away.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.ComponentModel
Imports System.Runtime.InteropServices

''' <summary>
''' Represents a Button-like control with a DropDown section that shows a DropDownButtonWindow
''' </summary>
<DefaultEvent("ButtonClicked")>
Public Class DropDownButton
    Inherits Button

    ''' <summary>
    ''' Recomputed on every paint as the area left of the split section, or the whole client area
    ''' when the arrow is hidden; text, image and focus rectangle are placed inside it.
    ''' </summary>
    Public BtnRect As Rectangle = Rectangle.Empty
    ''' <summary>
    ''' Copy of the split-section rectangle from the latest paint; stays Rectangle.Empty before the
    ''' first paint and whenever ArrowHide is True.
    ''' </summary>
    Public DDRect As Rectangle = Rectangle.Empty

    ''' <summary>
    ''' Replaced by a new window on each ShowDropDownWindow; both popup handlers read its
    ''' EscapePressed flag, so they rely on it having been assigned by an open.
    ''' </summary>
    Private WithEvents DDWindow As DropDownButtonWindow
    ''' <summary>
    ''' Holds every drop-down window setting that the DDW properties forward to. It is handed to the
    ''' DropDownButtonWindow constructor on each open; no setter here touches a window that is
    ''' already showing.
    ''' </summary>
    Public DDWT As DDWindowType

    ''' <summary>
    ''' Read by PopUp_Closed: any value other than -1 raises ButtonClicked, while -1 raises
    ''' CustomButtonClicked.
    ''' </summary>
    Public SelectedIndex As Int32
    Public SelectedImage As Image
    Public SelectedText As String

    ''' <summary>
    ''' When True, OnPaint draws no arrow or split line, leaves DDRect empty and gives the text and
    ''' image the whole client area.
    ''' </summary>
    Public ArrowHide As Boolean = False

    ''' <summary>
    ''' DropDownClosed is raised at the end of both the closed and the cancel path, after the draw
    ''' state has been reset.
    ''' </summary>
    Public Event DropDownClosed As CDropDownClosed
    ''' <summary>
    ''' Raised only from PopUp_Closed, when a window button was clicked, Escape was not pressed and
    ''' SelectedIndex is -1.
    ''' </summary>
    Public Event CustomButtonClicked As CustomBClicked
    Public Event ButtonClicked As BClicked
    ''' <summary>
    ''' Raised just before each DropDownButtonWindow is constructed, so handlers run before the
    ''' constructor receives DDWT.
    ''' </summary>
    Public Event GetWindowReady As GetWReady

    ''' <summary>
    ''' Used only as the DefaultValue attribute text for Font and ButtonTextFont, so the designer
    ''' compares against this description rather than against DF itself.
    ''' </summary>
    Private Const DFString As String = "Tahoma, 7.6pt"
    ''' <summary>
    ''' One font object shared by every instance: set in the constructor, used as the fallback when
    ''' Font is set to Nothing, and the value ShouldSerializeFont and ResetFont compare against.
    ''' </summary>
    Private Shared ReadOnly DF As Font = DefaultFonts.myFont
    ''' <summary>
    ''' Twice the system 3D border width, read once per process. GetPreferredSize adds it twice, so
    ''' with a border of 2 this is 4 and 8 pixels are added beside the split width.
    ''' </summary>
    Private Shared BorderSize As Integer = SystemInformation.Border3DSize.Width * 2
    ''' <summary>
    ''' Declared WithEvents so PopUp_Closed and PopUp_Cancel attach to each new helper; both
    ''' handlers set it back to Nothing, which detaches them from the finished helper.
    ''' </summary>
    Public WithEvents popupHelper As PopupWindowHelper = Nothing
    ''' <summary>
    ''' Starts at 0 in the field; the DefaultValue(40) attribute on AnimationSpeed only steers the
    ''' designer and does not assign it.
    ''' </summary>
    Private _AnimationSpeed As Integer
    ''' <summary>
    ''' The visual state OnPaint draws from; assign it through State so that a change triggers
    ''' Invalidate.
    ''' </summary>
    Private _state As System.Windows.Forms.VisualStyles.PushButtonState
    ''' <summary>
    ''' Width of the right-hand arrow section, fetched once per instance; OnPaint, GetPreferredSize
    ''' and CalculateButtonAutoSize all use the same value.
    ''' </summary>
    Private SplitSectionWidth As Integer = Subs.GetSplitSectionWidth()
    Private dropDownRectangle As Rectangle
    ''' <summary>
    ''' True after a mouse press opens the popup, and after a cancel while the cursor is over the
    ''' button. While True, ShowDropDownWindow returns at once and the next OnMouseDown only clears
    ''' it. Key down and up, mouse up and PopUp_Closed clear it.
    ''' </summary>
    Private skipNextOpen As Boolean
    ''' <summary>
    ''' Starts as Default. PaintTextandImage ORs NoPrefix or HidePrefix into it and nothing removes
    ''' them, so once added they apply to every later measure and draw.
    ''' </summary>
    Private _textFormatFlags As TextFormatFlags = TextFormatFlags.Default

    ''' <summary>
    ''' Create a new instance
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' Sets the shared font before any sizing code measures text with it.
        MyBase.Font = DF
        ' DDWT is passed to Subs.NewButtons before any DDW property setter reads or writes it.
        Subs.NewButtons(DDWT)
    End Sub

#Region "Drop Down Window Properties"


    ''' <summary>
    ''' This is the number of buttons on the window.
    ''' </summary>
    <DefaultValue(2)> _
    <Description("Specifies the number of buttons to be placed on the drop-down window.")> _
    <Category("DDW Buttons")> _
    Public Property ButtonCount() As Int32
        Get
            Return DDWT.ButtonCount
        End Get
        Set(ByVal value As Int32)
            ' Stores the count first. Only counts above 100 resize DDWT.B, to upper bound value
            ' (for example 150 gives indexes 0 to 150); counts up to 100 leave B as it was.
            DDWT.ButtonCount = value
            If value > 100 Then
                ReDim DDWT.B(DDWT.ButtonCount)
            End If
        End Set
    End Property

    ''' <summary>
    ''' This sets the button height.
    ''' </summary>
    <Description("The height of all buttons on the drop-down window.")> _
    <Category("DDW Buttons")> _
    <DefaultValue(26)> _
    Public Property ButtonHeight() As Int32
        Get
            Return DDWT.ButtonHeight
        End Get
        Set(ByVal value As Int32)
            ' Like every DDW property, this only stores into DDWT; the value reaches the popup
            ' when the next DropDownButtonWindow is constructed from DDWT.
            DDWT.ButtonHeight = value
        End Set
    End Property

    ''' <summary>
    ''' This sets the button width.
    ''' </summary>
    <Category("DDW Buttons")> _
    <DefaultValue(100)> _
    <Description("The width of all buttons on the drop-down window.")> _
    Public Property ButtonWidth() As Integer
        Get
            Return DDWT.ButtonWidth
        End Get
        Set(ByVal value As Integer)
            DDWT.ButtonWidth = value
        End Set
    End Property

    ''' <summary>
    ''' Determines the alignment of images on all buttons on the drop-down window.
    ''' </summary>
    <DefaultValue(GetType(ContentAlignment), "MiddleCenter")> _
     <Category("DDW Buttons")> _
    <Description("Determines the alignment of images on all buttons on the drop-down window.")> _
    Public Property ButtonImageAlignment() As ContentAlignment
        Get
            Return DDWT.ButtonImageAlign
        End Get
        Set(ByVal value As ContentAlignment)
            DDWT.ButtonImageAlign = value
        End Set
    End Property

    ''' <summary>
    ''' Determines the alignment of text on all buttons on the drop-down window.
    ''' </summary>
    <Category("DDW Buttons")> _
    <DefaultValue(GetType(ContentAlignment), "MiddleLeft")> _
    <Description("Determines the alignment of text on all buttons on the drop-down window.")> _
    Public Property ButtonTextAlign() As ContentAlignment
        Get
            Return DDWT.ButtonTextAlign
        End Get
        Set(ByVal value As ContentAlignment)
            DDWT.ButtonTextAlign = value
        End Set
    End Property

    ''' <summary>
    ''' Determines the relationship of text and images on all buttons on the drop-down window.
    ''' </summary>
    <DefaultValue(GetType(TextImageRelation), "ImageBeforeText")> _
    <Category("DDW Buttons")> _
    <Description("Determines the relationship of text and images on all buttons on the drop-down window.")> _
    Public Property ButtonTextImageRelation() As TextImageRelation
        Get
            Return DDWT.ButtonTextImageRelation
        End Get
        Set(ByVal value As TextImageRelation)
            DDWT.ButtonTextImageRelation = value
        End Set
    End Property

    ''' <summary>
    ''' This is a string of button texts with one semicolon separating each.
    ''' </summary>
    <DefaultValue("")> _
    <Category("DDW Buttons")> _
    <Description("A semicolon-separated string containing the text to be placed on the buttons (e.g. Hi;There;Stat Guy). This string will be parsed and the first item will be placed on the first button, the second item on the second button, and so forth.")> _
    Public Property ButtonTextString() As String
        Get
            Return DDWT.ButtonTextString
        End Get
        Set(ByVal value As String)
            ' Kept exactly as given; no splitting or checking of the semicolon list happens in
            ' this class.
            DDWT.ButtonTextString = value
        End Set
    End Property

    <Category("DDW Buttons")> _
    <DefaultValue("")> _
    <Description("A semicolon-separated string containing 0's and 1's. A zero indicates that a button should not be placed in the corresponding location. E.g. 1;0;1;1 would cause the second cell on the first row to be skipped assuming two rows and horizontal button orienation.")> _
    Public Property ButtonLayoutString() As String
        Get
            Return DDWT.ButtonLayoutString
        End Get
        Set(ByVal value As String)
            ' Stored verbatim, with no check that its entries match ButtonCount or ColumnCount.
            DDWT.ButtonLayoutString = value
        End Set
    End Property

    <Description("The font for all buttons on the drop-down window.")> _
    <Category("DDW Buttons")> _
    <DefaultValue(GetType(Font), DFString)> _
    Public Property ButtonTextFont() As Font
        Get
            Return DDWT.ButtonTextFont
        End Get
        Set(ByVal value As Font)
            DDWT.ButtonTextFont = value
        End Set
    End Property

    <Category("DDW Buttons")> _
     <DefaultValue(GetType(SystemColors), "ControlText")> _
     <Description("The text color for all buttons on the drop-down window.")> _
    Public Property ButtonTextColor() As Color
        Get
            Return DDWT.ButtonTextColor
        End Get
        Set(ByVal value As Color)
            DDWT.ButtonTextColor = value
        End Set
    End Property

    ''' <summary>
    ''' Determines whether the buttons on the drop-down window use compatible text rendering.
    ''' </summary>
    <DefaultValue(False)> _
    <Category("DDW Buttons")> _
    <Description("This helps fix text rendering problems when using padding in buttons.")> _
    Public Property ButtonUseCompatibleTextRendering() As Boolean
        Get
            Return DDWT.ButtonUseCompatibleTextRendering
        End Get
        Set(ByVal value As Boolean)
            DDWT.ButtonUseCompatibleTextRendering = value
        End Set
    End Property

    ''' <summary>
    ''' Determines the background Image Layout alignment.
    ''' </summary>
    <DefaultValue(GetType(ImageLayout), "Stretch")> _
    <Category("DDW Buttons")> _
    <Description("Determines the background image alignment.")> _
    Public Property ButtonBackgroundImageLayout() As ImageLayout
        Get
            Return DDWT.ButtonBackgroundImageLayout
        End Get
        Set(ByVal value As ImageLayout)
            DDWT.ButtonBackgroundImageLayout = value
        End Set
    End Property

    <Category("DDW Buttons")> _
    <DefaultValue(False)> _
    <Description("Allows for variable size buttons on row 1.")> _
    Public Property ButtonRow1Autosize() As Boolean
        Get
            Return DDWT.ButtonRow1Autosize
        End Get
        Set(ByVal value As Boolean)
            DDWT.ButtonRow1Autosize = value
        End Set
    End Property


    ''' <summary>
    ''' Show the custom button if true.
    ''' </summary>
    <Category("DDW Custom Button")> _
    <DefaultValue(False)> _
    <Description("Choose whether or not to show the custom button on the drop-down window. This button can be used to launch separate windows.")> _
    Public Property CustomButtonShow() As Boolean
        Get
            Return DDWT.CustomButtonShow
        End Get
        Set(ByVal value As Boolean)
            DDWT.CustomButtonShow = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the custom button height.
    ''' </summary>
    <Category("DDW Custom Button")> _
    <DefaultValue(26)> _
    <Description("The height of the custom button.")> _
    Public Property CustomButtonHeight() As Int32
        Get
            Return DDWT.CustomButtonHeight
        End Get
        Set(ByVal value As Int32)
            DDWT.CustomButtonHeight = value
        End Set
    End Property

    ''' <summary>
    ''' The text to be used for this custom button.
    ''' </summary>
    <DefaultValue("Customize")> _
    <Category("DDW Custom Button")> _
    <Description("The text on the custom button.")> _
    Public Property CustomButtonText() As String
        Get
            Return DDWT.CustomButtonText
        End Get
        Set(ByVal value As String)
            DDWT.CustomButtonText = value
        End Set
    End Property

    <DefaultValue(GetType(DialogResult), Nothing)> _
    <Description("The image displayed on the custom button.")> _
    <Category("DDW Custom Button")> _
    Public Property CustomButtonImage() As Image
        Get
            Return DDWT.CustomButtonImage
        End Get
        Set(ByVal value As Image)
            DDWT.CustomButtonImage = value
        End Set
    End Property

    ''' <summary>
    ''' Determines the alignment of the image on the custom button on the drop-down window.
    ''' </summary>
    <Description("Determines the alignment of the image on the custom button on the drop-down window.")> _
    <DefaultValue(GetType(ContentAlignment), "MiddleLeft")> _
    <Category("DDW Custom Button")> _
    Public Property CustomButtonImageAlignment() As ContentAlignment
        Get
            Return DDWT.CustomButtonImageAlign
        End Get
        Set(ByVal value As ContentAlignment)
            DDWT.CustomButtonImageAlign = value
        End Set
    End Property

    ''' <summary>
    ''' Determines the alignment of text on the custom button on the drop-down window.
    ''' </summary>
    <DefaultValue(GetType(ContentAlignment), "MiddleLeft")> _
    <Category("DDW Custom Button")> _
    <Description("Determines the alignment of text on all buttons on the drop-down window.")> _
    Public Property CustomButtonTextAlign() As ContentAlignment
        Get
            Return DDWT.CustomButtonTextAlign
        End Get
        Set(ByVal value As ContentAlignment)
            DDWT.CustomButtonTextAlign = value
        End Set
    End Property

    ''' <summary>
    ''' Determines the relationship of text and images on the custom button on the drop-down window.
    ''' </summary>
    <DefaultValue(GetType(TextImageRelation), "ImageBeforeText")> _
    <Description("Determines the relationship of text and images on the custom button on the drop-down window.")> _
    <Category("DDW Custom Button")> _
    Public Property CustomButtonTextImageRelation() As TextImageRelation
        Get
            Return DDWT.CustomButtonTextImageRelation
        End Get
        Set(ByVal value As TextImageRelation)
            DDWT.CustomButtonTextImageRelation = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the height of the separator between the custom button and the other buttons.
    ''' </summary>
    <DefaultValue(3)> _
    <Description("The height of the separator between the custom button and the other buttons on the drop-down window.")> _
    <Category("DDW Custom Button")> _
    Public Property SeparatorHeight() As Int32
        Get
            Return DDWT.SeparatorHeight
        End Get
        Set(ByVal value As Int32)
            DDWT.SeparatorHeight = value
        End Set
    End Property

    ''' <summary>
    ''' The color of the separator between the custom button and the other buttons.
    ''' </summary>
    <Description("The color of the separator between the custom button and the other buttons on the drop-down window.")> _
    <DefaultValue(GetType(Color), "240,244,246")> _
    <Category("DDW Custom Button")> _
    Public Property SeparatorColor() As Color
        Get
            Return DDWT.SeparatorColor
        End Get
        Set(ByVal value As Color)
            DDWT.SeparatorColor = value
        End Set
    End Property


    ''' <summary>
    ''' Gets/Sets the padding between the edge of the button and the text/image contents.
    ''' </summary>
    <Category("DDW Custom Button")> _
    <DefaultValue(GetType(Padding), "0,0,0,0")> _
    <Description("The padding of text for the custom button on the drop-down window.")> _
    Public Property CustomButtonPadding() As Padding
        Get
            Return DDWT.CustomButtonPadding
        End Get
        Set(ByVal value As Padding)
            DDWT.CustomButtonPadding = value
        End Set
    End Property

    <Category("DDW Labels")> _
    <DefaultValue(26)> _
    <Description("The height of the labels on the drop-down window.")> _
    Public Property LabelHeight() As Int32
        Get
            Return DDWT.LabelHeight
        End Get
        Set(ByVal value As Int32)
            DDWT.LabelHeight = value
        End Set
    End Property

    ''' <summary>
    ''' This is a string of label texts with one semicolon separating each.
    ''' </summary>
    <Description("A semicolon-separated string containing the text to be placed on the labels (e.g. Hi;There;Stat Guy). This string will be parsed and the first item will be placed on the first label, the second item on the second label, and so forth.")> _
    <DefaultValue("")> _
    <Category("DDW Labels")> _
    Public Property LabelTextString() As String
        Get
            Return DDWT.LabelTextString
        End Get
        Set(ByVal value As String)
            ' Stored verbatim; the label and layout strings are not checked against each other
            ' here.
            DDWT.LabelTextString = value
        End Set
    End Property

    <Description("A semicolon-separated string containing integers corresponding to the button-rows over which to place labels. E.g. 1;3;5 would put labels above button rows 1, 3, and 5.")> _
    <DefaultValue("")> _
    <Category("DDW Labels")> _
    Public Property LabelLayoutString() As String
        Get
            Return DDWT.LabelLayoutString
        End Get
        Set(ByVal value As String)
            ' Stored verbatim; nothing here checks that the row numbers exist.
            DDWT.LabelLayoutString = value
        End Set
    End Property

    <Description("The text color of all labels on the drop-down window.")> _
    <DefaultValue(GetType(Color), "0, 21, 110")> _
    <Category("DDW Labels")> _
    Public Property LabelForeColor() As Color
        Get
            Return DDWT.LabelForeColor
        End Get
        Set(ByVal value As Color)
            DDWT.LabelForeColor = value
        End Set
    End Property

    <Description("The font of all labels on the drop-down window.")> _
    <Category("DDW Labels")> _
    <DefaultValue(GetType(Font), "Tahoma, 7.6pt, style=Bold")> _
    Public Property LabelFont() As Font
        Get
            Return DDWT.LabelFont
        End Get
        Set(ByVal value As Font)
            DDWT.LabelFont = value
        End Set
    End Property

    <Description("The background image of all labels on the drop-down window.")> _
    <Category("DDW Labels")> _
    <DefaultValue(GetType(DialogResult), Nothing)> _
    Public Property LabelBackgroundImage() As Image
        Get
            Return DDWT.LabelBackgroundImage
        End Get
        Set(ByVal value As Image)
            DDWT.LabelBackgroundImage = value
        End Set
    End Property

    <Description("The background color of all labels on the drop-down window.")> _
    <Category("DDW Labels")> _
    <DefaultValue(GetType(Color), "233, 239, 252")> _
    Public Property LabelBackgroundColor() As Color
        Get
            Return DDWT.LabelBackgroundColor
        End Get
        Set(ByVal value As Color)
            DDWT.LabelBackgroundColor = value
        End Set
    End Property

    <DefaultValue(GetType(ContentAlignment), "MiddleLeft")> _
     <Description("The alignment of text for all labels on the drop-down window.")> _
     <Category("DDW Labels")> _
    Public Property LabelTextAlign() As ContentAlignment
        Get
            Return DDWT.LabelTextAlign
        End Get
        Set(ByVal value As ContentAlignment)
            DDWT.LabelTextAlign = value
        End Set
    End Property


    <DefaultValue(GetType(Padding), "5,5,5,5")> _
     <Description("The padding of text for all labels on the drop-down window.")> _
     <Category("DDW Labels")> _
    Public Property LabelPadding() As Padding
        Get
            Return DDWT.LabelPadding
        End Get
        Set(ByVal value As Padding)
            DDWT.LabelPadding = value
        End Set
    End Property

    ''' <summary>
    ''' The number of columns on the drop-down window.
    ''' </summary>
    <Category("DDW Properties")> _
    <DefaultValue(1)> _
    <Description("The number of columns on the drop-down window. This number and the number of buttons determines the number of rows.")> _
    Public Property ColumnCount() As Int32
        Get
            Return DDWT.ColumnCount
        End Get
        Set(ByVal value As Int32)
            DDWT.ColumnCount = value
        End Set
    End Property

    ''' <summary>
    ''' The border color outside the window.
    ''' </summary>
    <DefaultValue(GetType(Color), "127, 157, 185")> _
    <Category("DDW Properties")> _
    <Description("The color of the outside border on the drop-down window.")> _
    Public Property BorderColor() As Color
        Get
            Return DDWT.BorderColor
        End Get
        Set(ByVal value As Color)
            DDWT.BorderColor = value
        End Set
    End Property

    <DefaultValue(GetType(Color), "White")> _
    <Category("DDW Properties")> _
    <Description("The background color of the drop-down window.")> _
    Public Property BackgroundColor() As Color
        Get
            Return DDWT.BackColor
        End Get
        Set(ByVal value As Color)
            DDWT.BackColor = value
        End Set
    End Property

    ''' <summary>
    ''' The width of this outside border.
    ''' </summary>
    <DefaultValue(1)> _
    <Description("The width of the outside border on the drop-down window.")> _
    <Category("DDW Properties")> _
    Public Property BorderWidth() As Int32
        Get
            Return DDWT.BorderWidth
        End Get
        Set(ByVal value As Int32)
            DDWT.BorderWidth = value
        End Set
    End Property


    <Category("DDW Properties")> _
    <DefaultValue(GetType(ButtonLayoutOrientation), "Horizontal")> _
    <Description("This option specifies whether to add the buttons on the drop-down window horizontally or vertically. If vertical is chosen here, then ColumnCount is actually the number of fixed rows.")> _
    Public Property LayoutOrientation() As ButtonLayoutOrientation
        Get
            Return DDWT.LayoutOrientation
        End Get
        Set(ByVal value As ButtonLayoutOrientation)
            ' Stored only; ColumnCount keeps its value when the orientation changes.
            DDWT.LayoutOrientation = value
        End Set
    End Property
#End Region

#Region "Published"
#Region "Drop Down Button Properties"
    <Category("Appearance")>
    <Description("When True is selected, the drop-down arrow will not be shown on the button.")> _
    <DefaultValue(False)>
    Public Property DropDownArrowHide() As Boolean
        Get
            Return ArrowHide
        End Get
        Set(ByVal value As Boolean)
            ' Refresh repaints at once, so the split section appears or disappears and BtnRect and
            ' DDRect are recomputed immediately.
            ArrowHide = value
            Me.Refresh()
        End Set
    End Property

    <Category("Appearance")>
    <DefaultValue(40)> _
    <Description("The speed by which the dropdown is animated. Higher number is faster.")> _
    Public Property AnimationSpeed() As Integer
        Get
            Return _AnimationSpeed
        End Get
        Set(ByVal value As Integer)
            ' Passed through Math.Abs to the PopupWindowHelper on each open, so -40 behaves like
            ' 40.
            _AnimationSpeed = value
        End Set
    End Property

    <DefaultValue(GetType(Font), DFString)> _
    Public Overrides Property Font() As Font
        Get
            Return MyBase.Font
        End Get
        Set(ByVal value As Font)
            ' A Nothing assignment falls back to DF, so painting and measuring always receive a
            ' real font.
            If value Is Nothing Then value = DF
            MyBase.Font = value
            ' Text size and position depend on the font, so the button repaints straight away.
            Me.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Within this class the name resolves to this private property, so ShouldSerializeFont and
    ''' ResetFont use DF and not the Control default font.
    ''' </summary>
    Private Shared ReadOnly Property DefaultFont() As Font
        Get
            Return DF
        End Get
    End Property

    Public Function ShouldSerializeFont() As Boolean
        ' The designer writes Font only when it differs from DF; Font.Equals compares the font's
        ' values, not the object reference.
        Return Not [Font].Equals(DefaultFont)
    End Function

    Public Shadows Sub ResetFont()
        ' Goes through the Font setter, so resetting also repaints.
        Me.Font = DefaultFont
    End Sub


    ''' <summary>
    ''' This is called when the DDWindow and DDB have been closed.
    ''' </summary>
    Private Sub PopUp_Closed(ByVal sender As System.Object, ByVal e As PopupClosedEventArgs) Handles popupHelper.PopupClosed
        ' Click events fire only when the window closed because one of its buttons was clicked and
        ' not through Escape. The arguments passed on are the helper's PopupClosedEventArgs.
        If DDWindow.EscapePressed = False And DDWindow.ButtonWasClicked = True Then
            If SelectedIndex <> -1 Then
                RaiseEvent ButtonClicked(Me, e)
            Else
                RaiseEvent CustomButtonClicked(Me, e)
            End If
        End If

        'Following lines are a fix for button not getting a proper Draw State. Could occur when close is caused by a click from another form
        Subs.SetButtonDrawState(Me, State)

        ' Detaches the WithEvents handlers from this helper; the next open creates and attaches a
        ' fresh one.
        popupHelper = Nothing
        ' A normal close clears the flag, so the next press on the button opens the popup again.
        skipNextOpen = False

        ' Raised last, after any click event and the draw-state reset.
        RaiseEvent DropDownClosed(Me, New EventArgs)
    End Sub

    Private Sub PopUp_Cancel(ByVal sender As System.Object, ByVal e As PopupCancelEventArgs) Handles popupHelper.PopupCancel
        ' A cancel not caused by Escape means the user clicked elsewhere; if that click was on
        ' this button, the flag makes the following OnMouseDown only clear it instead of reopening
        ' the window.
        If DDWindow.EscapePressed = False Then
            ' Cursor.Position is in screen coordinates, so it is converted before testing against
            ' the client rectangle.
            Dim pt As Point = PointToClient(Cursor.Position)
            Dim rc As Rectangle = ClientRectangle

            If rc.Contains(pt) Then
                skipNextOpen = True
            End If
        Else
            ' Escape cancels leave no pending click, so the next press opens normally.
            skipNextOpen = False
        End If

        'Following lines are a fix for button not getting a proper Draw State. Could occur when close-cancel is caused by a click from another form
        Subs.SetButtonDrawState(Me, State)

        ' The cancel path raises no click events, only DropDownClosed after dropping the helper.
        popupHelper = Nothing
        RaiseEvent DropDownClosed(Me, New EventArgs)
    End Sub


    ''' <summary>
    ''' Show the drop-down window.
    ''' </summary>
    Private Sub ShowDropDownWindow()
        ' Set when the click that dismissed the popup landed on this button, so that click does
        ' not reopen it.
        If skipNextOpen Then
            Return
        End If

        ' Raised before the window exists, so handlers can still change the DDW properties that
        ' the constructor reads from DDWT.
        RaiseEvent GetWindowReady(Me, New EventArgs)
        ' Processes pending window messages, such as repaints from event handlers, before the
        ' window is built.
        Application.DoEvents()
        Me.DDWindow = New DropDownButtonWindow(DDWT, Me)
        ' The helper gets this button, the nearest parent Form (Nothing if the button is not on a
        ' form) and the speed as an absolute value; Integer.MinValue makes Math.Abs throw
        ' OverflowException.
        popupHelper = New PopupWindowHelper(Me, Me.ParentForm, DDWindow, Math.Abs(_AnimationSpeed))
        popupHelper.ShowPopup()
    End Sub

    ''' <summary>
    ''' Invalidates only when the value actually changes, so repeated assignments of the same state
    ''' cause no extra repaints.
    ''' </summary>
    Friend Property State() As System.Windows.Forms.VisualStyles.PushButtonState
        Get
            Return _state
        End Get
        Set(ByVal value As System.Windows.Forms.VisualStyles.PushButtonState)
            If Not _state.Equals(value) Then
                _state = value
                Invalidate()
            End If
        End Set
    End Property

    Private _Image2Use As Image
    <DefaultValue(GetType(Image), Nothing)> _
    Public Shadows Property Image() As Image
        Get
            Return _Image2Use
        End Get
        Set(ByVal value As Image)
            If value IsNot Nothing Then
                MyBase.Image = value
                ' The base keeps the caller's image and painting uses a clone, so later changes to
                ' the caller's Image object do not show on the button.
                Me._Image2Use = DirectCast(value.Clone(), Image)
            Else
                MyBase.Image = Nothing
                Me._Image2Use = Nothing
            End If
        End Set
    End Property


    ''' <summary>
    ''' Walks up the parent chain from Parent; returns Nothing while the button is not placed on a
    ''' form.
    ''' </summary>
    Public ReadOnly Property ParentForm() As Form
        Get
            Return GetParentForm(Parent)
        End Get
    End Property

    ''' <summary>
    ''' Recursion stops at the first Form found, or at Nothing when the chain ends without one.
    ''' </summary>
    Private Function GetParentForm(ByVal parentControl As Control) As Form
        Dim f As Form = TryCast(parentControl, Form)
        If f IsNot Nothing Then
            Return f
        End If
        If parentControl IsNot Nothing Then
            Return GetParentForm(parentControl.Parent)
        End If
        Return Nothing
    End Function

    Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
        ' Marking Down as an input key makes it reach OnKeyDown instead of being taken for focus
        ' navigation.
        If keyData.Equals(Keys.Down) Then
            Return True
        End If
        Return MyBase.IsInputKey(keyData)
    End Function

    Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
        ' Pressed and Disabled take priority over focus, so only other states switch to the
        ' focused Default look.
        If Not State.Equals(Windows.Forms.VisualStyles.PushButtonState.Pressed) AndAlso Not State.Equals(Windows.Forms.VisualStyles.PushButtonState.Disabled) Then
            State = Windows.Forms.VisualStyles.PushButtonState.Default
        End If
        MyBase.OnGotFocus(e)
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal kevent As KeyEventArgs)
        ' Keyboard input always clears the mouse guard, so a key can open the popup even after a
        ' click was swallowed.
        skipNextOpen = False
        ' Down and unmodified Space both open the popup and show the button pressed; the event is
        ' marked handled and the base handler still runs.
        If kevent.KeyCode.Equals(Keys.Down) Then
            ' Our drop down!
            ShowDropDownWindow()
            State = Windows.Forms.VisualStyles.PushButtonState.Pressed
            kevent.Handled = True
        ElseIf kevent.KeyCode.Equals(Keys.Space) AndAlso kevent.Modifiers = Keys.None Then
            ShowDropDownWindow()
            State = Windows.Forms.VisualStyles.PushButtonState.Pressed
            kevent.Handled = True
        End If
        MyBase.OnKeyDown(kevent)
    End Sub

    Protected Overrides Sub OnKeyUp(ByVal kevent As KeyEventArgs)
        skipNextOpen = False
        ' Releasing Space only restores the Normal look, and only when no mouse button is held;
        ' opening already happened on key down.
        If kevent.KeyCode.Equals(Keys.Space) Then
            If Control.MouseButtons = Windows.Forms.MouseButtons.None Then
                State = Windows.Forms.VisualStyles.PushButtonState.Normal
            End If
            kevent.Handled = True
        ElseIf kevent.KeyCode.Equals(Keys.Apps) Then
            If Control.MouseButtons = Windows.Forms.MouseButtons.None Then
                ShowDropDownWindow()
                State = Windows.Forms.VisualStyles.PushButtonState.Pressed
                kevent.Handled = True
            End If
        End If
        MyBase.OnKeyUp(kevent)
    End Sub

    Protected Overrides Sub OnEnabledChanged(ByVal e As EventArgs)
        ' Enabling always resets to Normal, discarding any Hot or Default look, and disabling
        ' always shows Disabled.
        State = (If(Enabled, Windows.Forms.VisualStyles.PushButtonState.Normal, Windows.Forms.VisualStyles.PushButtonState.Disabled))
        MyBase.OnEnabledChanged(e)
    End Sub

    Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
        ' Pressed and Disabled stay as they are; other states drop back to Normal when focus
        ' leaves.
        If Not State.Equals(Windows.Forms.VisualStyles.PushButtonState.Pressed) AndAlso Not State.Equals(Windows.Forms.VisualStyles.PushButtonState.Disabled) Then
            State = Windows.Forms.VisualStyles.PushButtonState.Normal
        End If
        MyBase.OnLostFocus(e)
    End Sub


    Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
        ' Hover highlights only when the button is neither pressed nor disabled.
        If Not State.Equals(Windows.Forms.VisualStyles.PushButtonState.Pressed) AndAlso Not State.Equals(Windows.Forms.VisualStyles.PushButtonState.Disabled) Then
            State = Windows.Forms.VisualStyles.PushButtonState.Hot
        End If
        MyBase.OnMouseEnter(e)
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        If Not State.Equals(Windows.Forms.VisualStyles.PushButtonState.Pressed) AndAlso Not State.Equals(Windows.Forms.VisualStyles.PushButtonState.Disabled) Then
            ' Leaving returns to the focused Default look when the button still has focus,
            ' otherwise to Normal.
            State = (If(Focused, Windows.Forms.VisualStyles.PushButtonState.Default, Windows.Forms.VisualStyles.PushButtonState.Normal))
        End If
        MyBase.OnMouseLeave(e)

    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        ' Multi-click presses are ignored completely, including the base handler.
        If e.Clicks > 1 Then
            ' This happens with "fast" down/up clicks - just treat them as normal single clicks
            Return
        End If
        ' A set flag means this press dismissed the popup; it is consumed here without reopening
        ' and without changing State.
        If Not skipNextOpen Then
            ' Left presses never reach the base Button handler; other buttons do.
            If e.Button = MouseButtons.Left Then
                If ClientRectangle.Contains(e.Location) Then
                    ShowDropDownWindow()
                    ' The flag is set after opening and cleared again by OnMouseUp.
                    skipNextOpen = True
                End If
                ' Pressed is set for every left press, even when the location test fails.
                State = Windows.Forms.VisualStyles.PushButtonState.Pressed
            Else
                MyBase.OnMouseDown(e)
            End If
        Else
            skipNextOpen = False

        End If

    End Sub


    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        If e.Clicks > 1 Then
            ' This happens with "fast" down/up clicks - just treat them as normal single click
            Return
        End If

        ' A left release outside the button resets the draw state, unless the flag marks a
        ' swallowed click; other mouse buttons go to the base handler.
        If e.Button = MouseButtons.Left Then
            If Not ClientRectangle.Contains(e.Location) Then
                If Not skipNextOpen Then
                    Subs.SetButtonDrawState(Me, State)
                End If
            End If
        Else
            MyBase.OnMouseUp(e)
        End If
        ' Cleared on every single-click release, so the guard lasts for at most one press.
        skipNextOpen = False
    End Sub

    ''' <summary>
    ''' Paints the button face for the current State (flat buttons: BackColor and the
    ''' FlatAppearance colours), the arrow in the split section at the right unless ArrowHide, the
    ''' image and text in the rest, and the focus rectangle.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal pevent As PaintEventArgs)
        Dim g As Graphics = pevent.Graphics
        Dim bounds As Rectangle = ClientRectangle

        ' Flat and Popup styles paint the face here; other styles use ButtonRenderer with the
        ' current state.
        If FlatStyle = FlatStyle.Flat OrElse FlatStyle = FlatStyle.Popup Then
            Dim face As Color = BackColor
            ' MouseDownBackColor applies only while pressed and MouseOverBackColor only while hot,
            ' each only when set; otherwise BackColor is used.
            If _state = Windows.Forms.VisualStyles.PushButtonState.Pressed AndAlso Not FlatAppearance.MouseDownBackColor.IsEmpty Then
                face = FlatAppearance.MouseDownBackColor
            ElseIf _state = Windows.Forms.VisualStyles.PushButtonState.Hot AndAlso Not FlatAppearance.MouseOverBackColor.IsEmpty Then
                face = FlatAppearance.MouseOverBackColor
            End If
            ' A fully transparent colour (alpha 0) skips the fill.
            If face.A > 0 Then
                Using b As New SolidBrush(face)
                    g.FillRectangle(b, bounds)
                End Using
            End If
            If FlatAppearance.BorderSize > 0 Then
                ' An unset border colour falls back to ForeColor. Inset alignment and the
                ' Width-1/Height-1 size keep the border inside the client area.
                Dim bc As Color = If(FlatAppearance.BorderColor.IsEmpty, ForeColor, FlatAppearance.BorderColor)
                Using p As New Pen(bc, FlatAppearance.BorderSize)
                    p.Alignment = Drawing2D.PenAlignment.Inset
                    g.DrawRectangle(p, 0, 0, bounds.Width - 1, bounds.Height - 1)
                End Using
            End If
        Else
            ButtonRenderer.DrawButton(g, bounds, _state)
        End If

        If ArrowHide Then
            dropDownRectangle = Rectangle.Empty
            BtnRect = bounds
        Else
            ' The split section takes SplitSectionWidth pixels at the right edge; with width 100
            ' and a split of 18, it covers x 82 to 100 and BtnRect is 82 wide.
            dropDownRectangle = New Rectangle(bounds.Right - SplitSectionWidth, 0, SplitSectionWidth, bounds.Height)
            BtnRect = New Rectangle(0, 0, bounds.Width - SplitSectionWidth, bounds.Height)
            ' The split line is shown while the button is hot or pressed.
            If _state = Windows.Forms.VisualStyles.PushButtonState.Hot OrElse _state = Windows.Forms.VisualStyles.PushButtonState.Pressed Then
                ' The divider stops 4 pixels short of the top and bottom edges.
                g.DrawLine(SystemPens.ButtonShadow, dropDownRectangle.Left, bounds.Top + 4, dropDownRectangle.Left, bounds.Bottom - 4)
            End If
            PaintArrow(g, dropDownRectangle)
        End If
        ' Published after both branches, so DDRect is empty whenever the arrow is hidden.
        DDRect = dropDownRectangle

        ' Text and image are laid out only inside BtnRect, never over the arrow section.
        PaintTextandImage(g, BtnRect)

        ' The focus rectangle sits 3 pixels inside BtnRect and is skipped while pressed or when
        ' focus cues are off.
        If _state <> Windows.Forms.VisualStyles.PushButtonState.Pressed AndAlso Focused AndAlso ShowFocusCues Then
            Dim focusRect As Rectangle = BtnRect
            focusRect.Inflate(-3, -3)
            ControlPaint.DrawFocusRectangle(g, focusRect)
        End If
    End Sub

    ''' <summary>
    ''' A small downward triangle centred in the split section, in ForeColor (grey when disabled).
    ''' </summary>
    Private Sub PaintArrow(ByVal g As Graphics, ByVal dropDownRect As Rectangle)
        ' Integer division centres the point; an 18 by 24 section starting at x 82 gives a middle
        ' of (91, 12).
        Dim middle As New Point(dropDownRect.Left + dropDownRect.Width \ 2, dropDownRect.Top + dropDownRect.Height \ 2)
        ' A triangle 7 pixels wide at the top and 4 pixels tall; for middle (91, 12) the points
        ' are (88, 11), (95, 11) and (91, 15).
        Dim arrow As Point() = {New Point(middle.X - 3, middle.Y - 1), New Point(middle.X + 4, middle.Y - 1), New Point(middle.X, middle.Y + 3)}
        Using b As New SolidBrush(If(Enabled, ForeColor, SystemColors.GrayText))
            g.FillPolygon(b, arrow)
        End Using
    End Sub

    Private Sub PaintTextandImage(ByVal g As Graphics, ByVal bounds As Rectangle)
        Dim text_rect As Rectangle
        Dim image_rect As Rectangle
        ' The layout may shrink the rectangle passed in, but bounds is this method's own ByVal
        ' copy, so BtnRect is unchanged.
        CalculateButtonTextAndImageLayout(bounds, text_rect, image_rect)

        If _Image2Use IsNot Nothing Then
            If Enabled Then
                ' The image is drawn at its own pixel size, offset by the control's Padding, and
                ' not scaled to image_rect.
                g.DrawImage(_Image2Use, image_rect.X + Padding.Left, image_rect.Y + Padding.Top, _Image2Use.Width, _Image2Use.Height)
            Else
                ControlPaint.DrawImageDisabled(g, _Image2Use, image_rect.X + Padding.Left, image_rect.Y + Padding.Top, BackColor)
            End If
        End If

        ' NoPrefix shows ampersands literally; HidePrefix keeps mnemonics working but hides the
        ' underline.
        If Not UseMnemonic Then
            _textFormatFlags = _textFormatFlags Or TextFormatFlags.NoPrefix
        ElseIf Not ShowKeyboardCues Then
            _textFormatFlags = _textFormatFlags Or TextFormatFlags.HidePrefix
        End If

        ' Empty text draws nothing; disabled text is drawn greyed against BackColor.
        If Not String.IsNullOrEmpty(Text) Then
            If Enabled Then
                TextRenderer.DrawText(g, Text, Font, text_rect, ForeColor, _textFormatFlags)
            Else
                ControlPaint.DrawStringDisabled(g, Text, Font, BackColor, text_rect, _textFormatFlags)
            End If
        End If
    End Sub

    Public Overrides Function GetPreferredSize(ByVal proposedSize As Size) As Size
        ' The base size is computed first but discarded when AutoSize is on.
        Dim retVal As Size = MyBase.GetPreferredSize(proposedSize)

        If Me.AutoSize Then
            Return CalculateButtonAutoSize()
        End If

        'We need to add the drop down arrow width to the size to keep the text from clipping.
        If Not String.IsNullOrEmpty(Me.Text) Then
            Dim textSize As Size = TextRenderer.MeasureText(Me.Text, Font)
            If textSize.Width + SplitSectionWidth > retVal.Width Then
                retVal += New Size(SplitSectionWidth + BorderSize * 2, 0)
            End If
        End If

        Return retVal
    End Function


    ''' <summary>
    ''' Builds the AutoSize result from the text and image sizes, the control's Padding and the
    ''' split section, ignoring the base size.
    ''' </summary>
    Private Function CalculateButtonAutoSize() As Size
        Dim preferredSize As New Size(0, 0)

        'We need to add the drop down arrow width to the size to keep the text from clipping.
        Dim textSize As Size = TextRenderer.MeasureText(Me.Text, Font)
        ' No image counts as 0 by 0, so the layout cases reduce to the text size alone.
        Dim imageSize As Size = If(_Image2Use Is Nothing, (New Size(0, 0)), _Image2Use.Size)


        ' Non-empty text gets 4 extra pixels in each direction.
        If Me.Text.Length <> 0 Then
            textSize.Height += 4
            textSize.Width += 4
        End If

        ' Overlay takes the larger of text and image in each direction; stacked relations add
        ' heights, side-by-side ones add widths. A TextImageRelation outside these cases leaves
        ' the size at 0 by 0 before the padding below is added.
        Select Case Me.TextImageRelation
            Case TextImageRelation.Overlay
                preferredSize.Height = Math.Max(If(Me.Text.Length = 0, 0, textSize.Height), imageSize.Height)
                preferredSize.Width = Math.Max(textSize.Width, imageSize.Width)
                Exit Select
            Case TextImageRelation.ImageAboveText, TextImageRelation.TextAboveImage
                preferredSize.Height = textSize.Height + imageSize.Height
                preferredSize.Width = Math.Max(textSize.Width, imageSize.Width)
                Exit Select

            Case TextImageRelation.ImageBeforeText, TextImageRelation.TextBeforeImage
                preferredSize.Height = Math.Max(textSize.Height, imageSize.Height)
                preferredSize.Width = textSize.Width + imageSize.Width
                Exit Select
        End Select

        ' Padding plus a fixed 6 pixels. For 50 by 13 text (54 by 17 padded), a 16 by 16 image,
        ' ImageBeforeText, zero Padding and a split of 18, this gives 17 + 6 = 23 high and 70 + 6
        ' + 18 = 94 wide.
        preferredSize.Height += Me.Padding.Vertical + 4 + 2
        preferredSize.Width += Me.Padding.Horizontal + 4 + 2
        preferredSize.Width += SplitSectionWidth

        Return preferredSize

    End Function


    ''' <summary>
    ''' content_rect is ByRef, so the Inflate calls below shrink the caller's rectangle as well.
    ''' </summary>
    Private Sub CalculateButtonTextAndImageLayout(ByRef content_rect As Rectangle, ByRef textRectangle As Rectangle, ByRef imageRectangle As Rectangle)
        ' The text is measured against the content size with the current format flags, so the
        ' accumulated prefix flags affect the result.
        Dim textSize As Size = TextRenderer.MeasureText(Text, Font, content_rect.Size, _textFormatFlags)
        Dim imageSize As Size = If(_Image2Use Is Nothing, (New Size(0, 0)), _Image2Use.Size)
        textRectangle = Rectangle.Empty
        imageRectangle = Rectangle.Empty
        Select Case TextImageRelation
            Case TextImageRelation.Overlay
                ' Overlay positions come from OverlayObjectRect, which uses no margin shrink and
                ' gives coordinates relative to the content rectangle's origin.
                textRectangle = OverlayObjectRect(content_rect, textSize, TextAlign)
                ' Without visual styles, pressed text shifts 1 pixel right and down.
                If _state = Windows.Forms.VisualStyles.PushButtonState.Pressed AndAlso Not Application.RenderWithVisualStyles Then
                    textRectangle.Offset(1, 1)
                End If


                If _Image2Use IsNot Nothing Then
                    imageRectangle = OverlayObjectRect(content_rect, imageSize, ImageAlign)
                End If
                Exit Select

            Case TextImageRelation.ImageAboveText
                ' Every non-overlay relation first removes a 4-pixel margin: an 82 by 24 area at
                ' (0, 0) becomes 74 by 16 at (4, 4).
                content_rect.Inflate(-4, -4)
                LayoutTextAboveOrBelowImage(content_rect, False, textSize, imageSize, textRectangle, imageRectangle)
                Exit Select

            Case TextImageRelation.TextAboveImage
                content_rect.Inflate(-4, -4)
                LayoutTextAboveOrBelowImage(content_rect, True, textSize, imageSize, textRectangle, imageRectangle)
                Exit Select

            Case TextImageRelation.ImageBeforeText
                content_rect.Inflate(-4, -4)
                LayoutTextBeforeOrAfterImage(content_rect, False, textSize, imageSize, textRectangle, imageRectangle)
                Exit Select

            Case TextImageRelation.TextBeforeImage
                content_rect.Inflate(-4, -4)
                LayoutTextBeforeOrAfterImage(content_rect, True, textSize, imageSize, textRectangle, imageRectangle)
                Exit Select
        End Select
    End Sub

    ''' <summary>
    ''' Returns a rectangle of the object's size whose position is relative to the container's
    ''' origin; container.X and container.Y are not added.
    ''' </summary>
    Private Shared Function OverlayObjectRect(ByRef container As Rectangle, ByRef sizeOfObject As Size, ByVal alignment As ContentAlignment) As Rectangle
        Dim xStartPoint As Integer
        Dim yStartPoint As Integer
        ' Edge alignments keep 4 pixels from the edge they touch.
        Dim textOffset As Int32 = 4

        Select Case alignment
            Case ContentAlignment.TopLeft
                xStartPoint = textOffset
                yStartPoint = textOffset
                Exit Select
            Case ContentAlignment.TopCenter
                xStartPoint = CInt(((container.Width - sizeOfObject.Width) / 2))
                yStartPoint = textOffset
                Exit Select
            Case ContentAlignment.TopRight
                xStartPoint = container.Width - sizeOfObject.Width - textOffset
                yStartPoint = textOffset
                Exit Select
            Case ContentAlignment.MiddleLeft
                xStartPoint = textOffset
                yStartPoint = CInt((container.Height - sizeOfObject.Height) / 2)
                Exit Select
            Case ContentAlignment.MiddleCenter
                ' CInt rounds halves to even: a 40 by 13 object in an 82 by 24 container gives x =
                ' 21 and y = CInt(5.5) = 6.
                xStartPoint = CInt((container.Width - sizeOfObject.Width) / 2)
                yStartPoint = CInt((container.Height - sizeOfObject.Height) / 2)
                Exit Select
            Case ContentAlignment.MiddleRight
                xStartPoint = container.Width - sizeOfObject.Width - textOffset
                yStartPoint = CInt((container.Height - sizeOfObject.Height) / 2)
                Exit Select
            Case ContentAlignment.BottomLeft
                xStartPoint = textOffset
                yStartPoint = container.Height - sizeOfObject.Height - textOffset
                Exit Select
            Case ContentAlignment.BottomCenter
                xStartPoint = CInt(((container.Width - sizeOfObject.Width) / 2))
                yStartPoint = container.Height - sizeOfObject.Height - textOffset
                Exit Select
            Case ContentAlignment.BottomRight
                xStartPoint = container.Width - sizeOfObject.Width - textOffset
                yStartPoint = container.Height - sizeOfObject.Height - textOffset
                Exit Select
            ' Any other value falls back to the top-left position.
            Case Else
                xStartPoint = textOffset
                yStartPoint = textOffset
                Exit Select
        End Select
        Return New Rectangle(xStartPoint, yStartPoint, sizeOfObject.Width, sizeOfObject.Height)
    End Function

    ''' <summary>
    ''' Places text and image side by side in totalArea and returns both rectangles through textRect
    ''' and imageRect; textFirst puts text on the left.
    ''' </summary>
    Private Sub LayoutTextBeforeOrAfterImage(ByVal totalArea As Rectangle, ByVal textFirst As Boolean, ByVal textSize As Size, ByVal imageSize As Size, ByRef textRect As Rectangle, ByRef imageRect As Rectangle)
        Dim sizeBetweenTextAndImage As Integer = 0
        Dim textImageGap As Integer
        Dim textBeforeImageRect As Rectangle
        Dim textAfterImageRect As Rectangle
        ' totalSize is summed while sizeBetweenTextAndImage is still 0, so the 2-pixel gap added
        ' below is not part of it.
        Dim totalSize As Integer = textSize.Width + sizeBetweenTextAndImage + imageSize.Width

        ' Image-first layouts get 2 pixels between image and text; text-first layouts get none.
        If Not textFirst Then
            sizeBetweenTextAndImage += 2
        End If

        ' Too-wide content shrinks only the text: an area 74 wide, a 16-pixel image and 70-pixel
        ' text (image first) give text width 74 − 2 − 16 = 56 and no free space.
        If Not totalSize <= totalArea.Width Then
            textSize.Width = totalArea.Width - sizeBetweenTextAndImage - imageSize.Width
            totalSize = totalArea.Width
        End If

        ' Free width left over, divided up by the alignment rules below.
        textImageGap = totalArea.Width - totalSize
        Dim textXOffset As Integer = 0


        Dim textHorizontalAlign As HorizontalAlignment = GetHorizontalAlignment(TextAlign)
        Dim imageHorizontalAlign As HorizontalAlignment = GetHorizontalAlignment(ImageAlign)
        ' A left-aligned image starts at the left edge, so it takes no offset.
        If imageHorizontalAlign = HorizontalAlignment.Left Then
            textXOffset = 0
        ElseIf imageHorizontalAlign = HorizontalAlignment.Right AndAlso textHorizontalAlign = HorizontalAlignment.Right Then
            textXOffset = textImageGap
        Else
            ' A centred image with left or centre text gets a third of the free space as offset,
            ' other mixes two thirds; with 30 free pixels that is 10 or 20.
            If imageHorizontalAlign = HorizontalAlignment.Center Then
                If textHorizontalAlign = HorizontalAlignment.Left OrElse textHorizontalAlign = HorizontalAlignment.Center Then
                    textXOffset += CInt((textImageGap / 3))
                Else
                    textXOffset += CInt((2 * (textImageGap / 3)))
                End If
            Else
                textXOffset += CInt((2 * (textImageGap / 3)))
            End If
        End If

        If textFirst Then
            ' Text starts at the offset and the image follows after the gap; each takes its
            ' vertical position from its own alignment via AlignInRectangle.
            textBeforeImageRect = New Rectangle(totalArea.Left + textXOffset, AlignInRectangle(totalArea, textSize, TextAlign).Top, textSize.Width, textSize.Height)
            textAfterImageRect = New Rectangle(textBeforeImageRect.Right + sizeBetweenTextAndImage, AlignInRectangle(totalArea, imageSize, ImageAlign).Top, imageSize.Width, imageSize.Height)
        Else
            textAfterImageRect = New Rectangle(totalArea.Left + textXOffset, AlignInRectangle(totalArea, imageSize, ImageAlign).Top, imageSize.Width, imageSize.Height)
            textBeforeImageRect = New Rectangle(textAfterImageRect.Right + sizeBetweenTextAndImage, AlignInRectangle(totalArea, textSize, TextAlign).Top, textSize.Width, textSize.Height)
        End If

        ' Despite the names, textBeforeImageRect always holds the text and textAfterImageRect
        ' always holds the image.
        textRect = textBeforeImageRect
        imageRect = textAfterImageRect
    End Sub

    ''' <summary>
    ''' Stacks text and image vertically in totalArea; textFirst puts the text on top.
    ''' </summary>
    Private Sub LayoutTextAboveOrBelowImage(ByVal totalArea As Rectangle, ByVal textFirst As Boolean, ByVal textSize As Size, ByVal imageSize As Size, ByRef textRect As Rectangle, ByRef imageRect As Rectangle)

        Dim sizeBetweenTextAndImage As Integer = 0
        ' totalHeight is summed before the 2-pixel gap below is added, so the gap is not part of
        ' it.
        Dim totalHeight As Integer = textSize.Height + sizeBetweenTextAndImage + imageSize.Height

        ' Text-above layouts get 2 pixels between text and image; image-above layouts get none.
        If textFirst Then
            sizeBetweenTextAndImage += 2
        End If

        ' Text wider than the area is narrowed to the area's width.
        If textSize.Width > totalArea.Width Then
            textSize.Width = totalArea.Width
        End If

        ' If text-above content is too tall, the image is dropped and only the text is placed;
        ' image-above overflow keeps both and relies on the bottom check further down.
        If totalHeight > totalArea.Height Then
            If textFirst Then
                imageSize = Size.Empty
                totalHeight = totalArea.Height
            End If
        End If

        Dim textImageGap As Int32 = totalArea.Height - totalHeight
        Dim textYOffset As Int32 = 0


        Dim textVerticalAlign As Windows.Forms.VisualStyles.VerticalAlignment = GetVerticalAlignment(TextAlign)
        Dim imageVerticalAlign As Windows.Forms.VisualStyles.VerticalAlignment = GetVerticalAlignment(ImageAlign)
        ' The same thirds rule as the horizontal layout, applied to vertical alignment: top image
        ' gives 0, both bottom give all free space.
        If imageVerticalAlign = Windows.Forms.VisualStyles.VerticalAlignment.Top Then
            textYOffset = 0
        ElseIf imageVerticalAlign = Windows.Forms.VisualStyles.VerticalAlignment.Bottom AndAlso textVerticalAlign = Windows.Forms.VisualStyles.VerticalAlignment.Bottom Then
            textYOffset = textImageGap
        Else
            If imageVerticalAlign = Windows.Forms.VisualStyles.VerticalAlignment.Center Then
                If textVerticalAlign = Windows.Forms.VisualStyles.VerticalAlignment.Top OrElse textVerticalAlign = Windows.Forms.VisualStyles.VerticalAlignment.Center Then
                    textYOffset += CInt((textImageGap / 3))
                Else
                    textYOffset += CInt((2 * (textImageGap / 3)))
                End If
            Else
                textYOffset += CInt((2 * (textImageGap / 3)))
            End If
        End If

        Dim textAboveImageRect As Rectangle
        Dim textBelowImageRect As Rectangle

        If textFirst Then
            ' Horizontal positions come from each item's own alignment via AlignInRectangle; the
            ' second item starts below the first plus the gap.
            textAboveImageRect = New Rectangle(AlignInRectangle(totalArea, textSize, Me.TextAlign).Left, totalArea.Top + textYOffset, textSize.Width, textSize.Height)
            textBelowImageRect = New Rectangle(AlignInRectangle(totalArea, imageSize, Me.ImageAlign).Left, textAboveImageRect.Bottom + sizeBetweenTextAndImage, imageSize.Width, imageSize.Height)

        Else
            textBelowImageRect = New Rectangle(AlignInRectangle(totalArea, imageSize, Me.ImageAlign).Left, totalArea.Top + textYOffset, imageSize.Width, imageSize.Height)
            textAboveImageRect = New Rectangle(AlignInRectangle(totalArea, textSize, Me.TextAlign).Left, textBelowImageRect.Bottom + sizeBetweenTextAndImage, textSize.Width, textSize.Height)

            ' Only the image-above case can push the text below the area, and moving it to the top
            ' lets it overlap the image.
            If textAboveImageRect.Bottom > totalArea.Bottom Then
                'Text is cut off so draw the rectangle at the top of the area
                textAboveImageRect.Y = totalArea.Top
            End If
        End If

        ' textAboveImageRect always holds the text and textBelowImageRect the image, whichever one
        ' ends up on top.
        textRect = textAboveImageRect
        imageRect = textBelowImageRect

    End Sub

    ''' <summary>
    ''' Reduces a ContentAlignment to its column; values outside the nine members count as Left.
    ''' </summary>
    Private Shared Function GetHorizontalAlignment(ByVal align As ContentAlignment) As HorizontalAlignment
        Select Case align
            Case ContentAlignment.BottomLeft, ContentAlignment.MiddleLeft, ContentAlignment.TopLeft
                Return HorizontalAlignment.Left
            Case ContentAlignment.BottomCenter, ContentAlignment.MiddleCenter, ContentAlignment.TopCenter
                Return HorizontalAlignment.Center
            Case ContentAlignment.BottomRight, ContentAlignment.MiddleRight, ContentAlignment.TopRight
                Return HorizontalAlignment.Right
            Case Else
                Return HorizontalAlignment.Left
        End Select
    End Function

    ''' <summary>
    ''' Reduces a ContentAlignment to its row; values outside the nine members count as Top.
    ''' </summary>
    Private Shared Function GetVerticalAlignment(ByVal align As ContentAlignment) As Windows.Forms.VisualStyles.VerticalAlignment
        Select Case align
            Case ContentAlignment.TopLeft, ContentAlignment.TopCenter, ContentAlignment.TopRight
                Return Windows.Forms.VisualStyles.VerticalAlignment.Top
            Case ContentAlignment.MiddleLeft, ContentAlignment.MiddleCenter, ContentAlignment.MiddleRight
                Return Windows.Forms.VisualStyles.VerticalAlignment.Center
            Case ContentAlignment.BottomLeft, ContentAlignment.BottomCenter, ContentAlignment.BottomRight
                Return Windows.Forms.VisualStyles.VerticalAlignment.Bottom
            Case Else
                Return Windows.Forms.VisualStyles.VerticalAlignment.Top
        End Select
    End Function

    ''' <summary>
    ''' Unlike OverlayObjectRect, this returns absolute coordinates by adding outer.X and outer.Y.
    ''' Centred content never starts left of outer.Left, but right-aligned content wider than outer
    ''' does; the size is clamped to outer.
    ''' </summary>
    Friend Shared Function AlignInRectangle(ByVal outer As Rectangle, ByVal inner As Size, ByVal align As ContentAlignment) As Rectangle
        Dim xStartPoint As Integer = 0
        Dim yStartPoint As Integer = 0

        If align = ContentAlignment.BottomLeft OrElse align = ContentAlignment.MiddleLeft OrElse align = ContentAlignment.TopLeft Then
            xStartPoint = outer.X
        ElseIf align = ContentAlignment.BottomCenter OrElse align = ContentAlignment.MiddleCenter OrElse align = ContentAlignment.TopCenter Then
            ' A 40-wide item in an area at x 4 that is 74 wide gives max(4 + 17, 4) = 21.
            xStartPoint = CInt(Math.Max(outer.X + ((outer.Width - inner.Width) / 2), outer.Left))
        ElseIf align = ContentAlignment.BottomRight OrElse align = ContentAlignment.MiddleRight OrElse align = ContentAlignment.TopRight Then
            xStartPoint = outer.Right - inner.Width
        End If

        If align = ContentAlignment.TopCenter OrElse align = ContentAlignment.TopLeft OrElse align = ContentAlignment.TopRight Then
            yStartPoint = outer.Y
        ElseIf align = ContentAlignment.MiddleCenter OrElse align = ContentAlignment.MiddleLeft OrElse align = ContentAlignment.MiddleRight Then
            ' A 13-high item in a 16-high area at y 4 gives CInt(5.5), which rounds to even: 6.
            yStartPoint = CInt((outer.Y + ((outer.Height - inner.Height) / 2)))
        ElseIf align = ContentAlignment.BottomCenter OrElse align = ContentAlignment.BottomRight OrElse align = ContentAlignment.BottomLeft Then
            yStartPoint = outer.Bottom - inner.Height
        End If

        ' Unrecognised alignments leave the start at (0, 0) rather than relative to outer.
        Return New Rectangle(xStartPoint, yStartPoint, Math.Min(inner.Width, outer.Width), Math.Min(inner.Height, outer.Height))
    End Function
#End Region
#End Region
End Class
