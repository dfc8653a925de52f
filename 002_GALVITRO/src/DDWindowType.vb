''' <summary>
''' One button of the drop-down window. Callers draw into Image before the window opens.
''' </summary>
Public Structure DDButtonType
    Public Image As Image
End Structure

''' <summary>
''' Everything the drop-down window is built from. The owning button's DDW properties read and
''' write these fields; Subs.NewButtons fills the defaults. B is used from index 1: the button at
''' SelectedIndex i shows B(i + 1).
''' </summary>
Public Structure DDWindowType
    Public B() As DDButtonType

    Public ButtonCount As Int32
    Public ButtonHeight As Int32
    Public ButtonWidth As Integer
    Public ButtonImageAlign As ContentAlignment
    Public ButtonTextAlign As ContentAlignment
    Public ButtonTextImageRelation As TextImageRelation
    Public ButtonTextString As String
    Public ButtonLayoutString As String
    Public ButtonTextFont As Font
    Public ButtonTextColor As Color
    Public ButtonUseCompatibleTextRendering As Boolean
    Public ButtonBackgroundImageLayout As ImageLayout
    Public ButtonRow1Autosize As Boolean

    Public CustomButtonShow As Boolean
    Public CustomButtonHeight As Int32
    Public CustomButtonText As String
    Public CustomButtonImage As Image
    Public CustomButtonImageAlign As ContentAlignment
    Public CustomButtonTextAlign As ContentAlignment
    Public CustomButtonTextImageRelation As TextImageRelation
    Public SeparatorHeight As Int32
    Public SeparatorColor As Color
    Public CustomButtonPadding As Padding

    Public LabelHeight As Int32
    Public LabelTextString As String
    Public LabelLayoutString As String
    Public LabelForeColor As Color
    Public LabelFont As Font
    Public LabelBackgroundImage As Image
    Public LabelBackgroundColor As Color
    Public LabelTextAlign As ContentAlignment
    Public LabelPadding As Padding

    Public ColumnCount As Int32
    Public BorderColor As Color
    Public BackColor As Color
    Public BorderWidth As Int32
    Public LayoutOrientation As ButtonLayoutOrientation
End Structure
