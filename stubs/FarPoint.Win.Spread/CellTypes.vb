' Small working replacement of the FarPoint Spread grid library for this project, written from the
' program's usage. This file holds the cell types: a cell type turns a value into the text painted
' in the cell (PaintCell) and, as an editor, fills the cell editor from a value (SetEditorValue)
' and reads the value back from it (GetEditorValue). The program overrides those members.
' No member here may be called Format or Replace: the program's subclasses call the Visual Basic
' functions of those names without qualification.

Imports System.Globalization

Namespace FarPoint.Win.Spread.CellType

    ''' <summary>The text box that edits a cell.</summary>
    Public Class GeneralEditor
        Inherits DataGridViewTextBoxEditingControl
    End Class

    ''' <summary>Common part of the cell types.</summary>
    Public MustInherit Class BaseCellType
        Private _editor As GeneralEditor
        Private _editorText As String = ""

        ''' <summary>The text a value shows in a cell.</summary>
        Friend Overridable Function GetDisplayText(value As Object) As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
            Return Convert.ToString(value, CultureInfo.CurrentCulture)
        End Function

        ''' <summary>Prepares the editor for this type (for example its maximum length).</summary>
        Friend Overridable Sub PrepareEditor(editor As GeneralEditor)
            editor.MaxLength = 32767
        End Sub

        Friend Sub AttachEditor(editor As GeneralEditor)
            _editor = editor
            PrepareEditor(editor)
        End Sub

        Friend Sub DetachEditor()
            If _editor IsNot Nothing Then _editorText = _editor.Text
            _editor = Nothing
        End Sub

        ''' <summary>The text now in the editor.</summary>
        Friend ReadOnly Property EditorText As String
            Get
                Return If(_editor Is Nothing, _editorText, _editor.Text)
            End Get
        End Property

        ''' <summary>Puts a value into the editor as text.</summary>
        Public Overridable Sub SetEditorValue(value As Object)
            Dim text = GetDisplayText(value)
            _editorText = text
            If _editor IsNot Nothing Then
                _editor.Text = text
                _editor.SelectAll()
            End If
        End Sub

        ''' <summary>The value the editor's text stands for; Nothing for an empty editor.</summary>
        Public Overridable Function GetEditorValue() As Object
            Dim text = EditorText
            If String.IsNullOrEmpty(text) Then Return Nothing
            Return text
        End Function

        ''' <summary>Paints a cell: background, then the value's text aligned as appearance says.</summary>
        Public Overridable Sub PaintCell(g As Graphics, r As Rectangle, appearance As Appearance, value As Object,
                                         isSelected As Boolean, isLocked As Boolean, zoomFactor As Single)
            If r.Width <= 0 OrElse r.Height <= 0 Then Return
            Dim back = If(appearance.BackColor.IsEmpty, SystemColors.Window, appearance.BackColor)
            Using b As New SolidBrush(back)
                g.FillRectangle(b, r)
            End Using
            Dim text = GetDisplayText(value)
            If text.Length = 0 Then Return
            Dim flags = TextFormatFlags.SingleLine Or TextFormatFlags.NoPrefix Or TextFormatFlags.EndEllipsis
            Dim horizontal = appearance.HorizontalAlignment
            If horizontal = CellHorizontalAlignment.General Then
                horizontal = If(IsNumber(value), CellHorizontalAlignment.Right, CellHorizontalAlignment.Left)
            End If
            Select Case horizontal
                Case CellHorizontalAlignment.Center : flags = flags Or TextFormatFlags.HorizontalCenter
                Case CellHorizontalAlignment.Right : flags = flags Or TextFormatFlags.Right
                Case Else : flags = flags Or TextFormatFlags.Left
            End Select
            Select Case appearance.VerticalAlignment
                Case CellVerticalAlignment.Top : flags = flags Or TextFormatFlags.Top
                Case CellVerticalAlignment.Bottom : flags = flags Or TextFormatFlags.Bottom
                Case Else : flags = flags Or TextFormatFlags.VerticalCenter
            End Select
            Dim font = If(appearance.Font, Control.DefaultFont)
            Dim fore = If(appearance.ForeColor.IsEmpty, SystemColors.WindowText, appearance.ForeColor)
            Dim textBounds = Rectangle.Inflate(r, -2, 0)
            TextRenderer.DrawText(g, text, font, textBounds, fore, flags)
        End Sub

        Friend Shared Function IsNumber(value As Object) As Boolean
            If value Is Nothing Then Return False
            Select Case Type.GetTypeCode(value.GetType())
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32,
                     TypeCode.UInt32, TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double,
                     TypeCode.Decimal
                    Return True
                Case Else
                    Return False
            End Select
        End Function
    End Class

    ''' <summary>
    ''' Shows numbers through FormatString and NumberFormat, everything else as text. As an editor
    ''' it turns number text back into a Double.
    ''' </summary>
    Public Class GeneralCellType
        Inherits BaseCellType

        Private ReadOnly _formatString As String

        Public Sub New()
            Me.New("General")
        End Sub

        ''' <summary>formatString is a .NET number format; "General" shows up to 15 digits.</summary>
        Public Sub New(formatString As String)
            _formatString = formatString
        End Sub

        ''' <summary>Decimal and group separators; Nothing uses the current culture.</summary>
        Public Property NumberFormat As NumberFormatInfo

        Public Overridable ReadOnly Property FormatString As String
            Get
                Return _formatString
            End Get
        End Property

        Private ReadOnly Property Numbers As NumberFormatInfo
            Get
                Return If(NumberFormat, CultureInfo.CurrentCulture.NumberFormat)
            End Get
        End Property

        Friend Overrides Function GetDisplayText(value As Object) As String
            If IsNumber(value) Then
                Dim pattern = FormatString
                If String.IsNullOrEmpty(pattern) OrElse String.Equals(pattern, "General", StringComparison.OrdinalIgnoreCase) Then
                    pattern = "G15"
                End If
                Try
                    Return DirectCast(value, IFormattable).ToString(pattern, Numbers)
                Catch ex As FormatException
                    Return DirectCast(value, IFormattable).ToString("G15", Numbers)
                End Try
            End If
            If TypeOf value Is Date Then Return DirectCast(value, Date).ToString(CultureInfo.CurrentCulture)
            Return MyBase.GetDisplayText(value)
        End Function

        Public Overrides Function GetEditorValue() As Object
            Dim text = EditorText
            If String.IsNullOrEmpty(text) Then Return Nothing
            Dim number As Double
            If Double.TryParse(text.Trim(), NumberStyles.Float Or NumberStyles.AllowThousands, Numbers, number) Then Return number
            Return text
        End Function
    End Class

    ''' <summary>Shows and edits values as plain text of at most MaxLength characters.</summary>
    Public Class TextCellType
        Inherits BaseCellType

        Public Property MaxLength As Integer = 255

        Friend Overrides Sub PrepareEditor(editor As GeneralEditor)
            editor.MaxLength = If(MaxLength > 0, MaxLength, 32767)
        End Sub
    End Class

End Namespace
