' Holds shared default formats, value-record structures and custom cell types for FarPoint Spread
' grids. ValueType and GetValueSelectType are serializable records whose Clone methods copy every
' field, including a fresh copy of the Missing array and the Range bounds. The cell-type classes
' subclass Spread's general and text cell types to apply the module's number format or a rule
' style, convert between numbers and formatted text during editing, cap text length, or adjust
' backslashes before painting. The two focus renderers are single shared instances created when
' the module initialises.
Imports System.Globalization
Imports FarPoint.Win

Friend Module SpreadFormats
    Public DefaultNumberFormat As NumberFormatInfo
    Public DefaultDateTimeFormat As DateTimeFormatInfo
    Public DefaultFormatText As String

    <Serializable()>
    Public Structure ValueType : Implements ICloneable
        Public Value As Object
        Public InternalType As Integer
        Public DataType As Integer
        Public Row As Integer
        Public VarNo As Integer 'Column No
        Public IsMissing As Boolean
        Public NumMissing As Integer
        Public Missing() As Object
        Public Range As GetValueSelectType
        Public powertrans As Integer            '0 = ln(v), 1= a+bv+cv^2, 2=a+bv+cv^2+dv^3
        Public addconstant As Double            'constant to add if required
        '------Format Stuff------------
        Public formatflag As Integer            'mainly for output. 0=use autodetect for variable when 'numberformat' is log/auto/general, 
        Public Format_Str As String

        Public Function Clone() As Object Implements System.ICloneable.Clone
            ' Value is assigned directly, so a reference-type Value is shared between the copies,
            ' not duplicated.
            Dim c As New ValueType

            c.Value = Value
            c.InternalType = InternalType
            c.DataType = DataType
            c.Row = Row
            c.VarNo = VarNo
            c.IsMissing = IsMissing
            c.NumMissing = NumMissing
            ' Array.Clone makes a shallow copy: the new array is independent, but reference-type
            ' elements are still shared. A Nothing Missing stays Nothing in the copy.
            If Missing IsNot Nothing Then c.Missing = CType(Missing.Clone, Object())
            ' Range is itself a structure; its Clone returns a boxed copy that CType unboxes.
            c.Range = CType(Range.Clone, GetValueSelectType)

            c.addconstant = addconstant
            c.powertrans = powertrans
            c.formatflag = formatflag
            c.Format_Str = Format_Str

            Return c
        End Function
    End Structure

    <Serializable()>
    Public Structure GetValueSelectType : Implements ICloneable
        Public maxactive, minactive As Integer
        Public maximum, minimum As Double

        Public Function Clone() As Object Implements ICloneable.Clone
            Dim gvs As New GetValueSelectType
            gvs.maxactive = maxactive
            gvs.minactive = minactive
            gvs.maximum = maximum
            gvs.minimum = minimum
            Return gvs
        End Function
    End Structure

    Public Structure ConditionalRule
        Public RuleColor As Color, Value1 As Double, Operator1 As Spread.ComparisonOperator, Value2 As Double, Operator2 As Spread.ComparisonOperator, Text As String
    End Structure
    Public Structure RuleStyle
        Public BackColor As Color, FormatText As String, Precision As Integer, Rules() As ConditionalRule, ForeColor As Color
    End Structure
    Friend Class GeneralFormatCellType : Inherits Spread.CellType.GeneralCellType
        Friend CellStyle As RuleStyle
        Public Sub New(Optional formatText As String = "General")
            ' CellStyle is built from the format text when the cell type is constructed, not each
            ' time it is drawn.
            SpreadSheetHelpers.BuildFormatStyle(formatText, CellStyle)
            ' This reads DefaultNumberFormat as it stands at construction, so DefaultNumberFormat
            ' must already be set before any instance is created.
            NumberFormat = DefaultNumberFormat
        End Sub
        Public Overrides ReadOnly Property FormatString As String
            Get
                Return MyBase.FormatString
            End Get
        End Property
    End Class
    Friend Class NumericTextCellType : Inherits Spread.CellType.TextCellType
        Friend FormatText As String = StringTable.GetString(2247231)
        Public Sub New()
            ' The same 4550-character cap is used by all three text-based cell types in this
            ' module.
            MaxLength = 4550
        End Sub
        Public Overrides Sub SetEditorValue(value As Object)
            ' Numeric values are shown in the editor as text formatted with FormatText, while
            ' non-numeric values pass through unchanged.
            If IsNumeric(value) Then
                MyBase.SetEditorValue(Format(CType(value, Double), FormatText))
            Else : MyBase.SetEditorValue(value)
            End If
        End Sub
        Public Overrides Function GetEditorValue() As Object
            Dim v = MyBase.GetEditorValue
            ' This reverses SetEditorValue: any edited text that parses as a number goes back into
            ' the cell as a Double, so the cell keeps a number instead of the formatted string.
            If IsNumeric(v) Then Return CDbl(v) Else Return v
        End Function
    End Class
    Friend Class ReplaceTextCellType : Inherits Spread.CellType.TextCellType
        Private DecimalPlaces As Integer
        Public Sub New(Optional dp As Integer = 0)
            MaxLength = 4550
            DecimalPlaces = dp
        End Sub
        Public Overrides Sub PaintCell(ByVal g As System.Drawing.Graphics, ByVal rect As Rectangle, ByVal appearance As Spread.Appearance, ByVal value As Object, ByVal blnSelected As Boolean, ByVal blnFocus As Boolean, ByVal zoom As Single)
            'deals with differences between RTF control and normal ctl. only 1 backslash is needed in Spread;s RTF Ctl
            value = Replace(CStr(value), "\\", "\")
            MyBase.PaintCell(g, rect, appearance, value, blnSelected, blnFocus, zoom)
        End Sub
    End Class
    Friend Class LimitedTextCellType : Inherits Spread.CellType.TextCellType
        Public Sub New()
            MaxLength = 4550
        End Sub
    End Class

    ''' <summary>
    ''' These renderers are created once for the whole module, so every grid that uses them shares
    ''' the same instance.
    ''' </summary>
    Friend EnhancedFocusRenderer As New Spread.EnhancedFocusIndicatorRenderer
    ''' <summary>
    ''' Draws a light-gray focus outline with a width of 1.
    ''' </summary>
    Friend SolidFocusRenderer As New Spread.SolidFocusIndicatorRenderer(Color.LightGray, 1)

End Module
