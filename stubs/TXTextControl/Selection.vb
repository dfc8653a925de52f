' Small working replacement of the TX Text Control library for this project (PASS 2025).
' Selection, ParagraphFormat and the Lines collection of a TextControl, all working on its RichTextBox.

Namespace TXTextControl

    ''' <summary>The current selection. Formatting set while nothing is selected applies to the text
    ''' inserted next through Text (until the caret is moved through Start, InputPosition or Select).</summary>
    Public Class Selection
        Private ReadOnly _owner As TextControl
        Friend Sub New(ByVal owner As TextControl)
            _owner = owner
        End Sub

        Public Property Start As Integer
            Get
                Return _owner.Box.SelectionStart
            End Get
            Set(ByVal value As Integer)
                _owner.ClearPending()
                _owner.Box.SelectionStart = Math.Max(0, Math.Min(value, _owner.Box.TextLength))
            End Set
        End Property

        Public Property Length As Integer
            Get
                Return _owner.Box.SelectionLength
            End Get
            Set(ByVal value As Integer)
                _owner.Box.SelectionLength = Math.Max(0, Math.Min(value, _owner.Box.TextLength - _owner.Box.SelectionStart))
            End Set
        End Property

        ''' <summary>Reading gives the selected text; writing replaces the selection and leaves the caret after the new text.</summary>
        Public Property Text As String
            Get
                Return _owner.Box.SelectedText
            End Get
            Set(ByVal value As String)
                _owner.InsertText(value)
            End Set
        End Property

        Public Property Bold As Boolean
            Get
                If _owner.PendingBold.HasValue AndAlso Length = 0 Then Return _owner.PendingBold.Value
                Dim f = _owner.Box.SelectionFont
                Return f IsNot Nothing AndAlso f.Bold
            End Get
            Set(ByVal value As Boolean)
                _owner.PendingBold = value
                If Length > 0 Then _owner.ApplyCharFormat(Start, Length)
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                If _owner.PendingColor.HasValue AndAlso Length = 0 Then Return _owner.PendingColor.Value
                Return _owner.Box.SelectionColor
            End Get
            Set(ByVal value As Color)
                _owner.PendingColor = value
                If Length > 0 Then _owner.ApplyCharFormat(Start, Length)
            End Set
        End Property

        ''' <summary>Font size in twips (1/20 point).</summary>
        Public Property FontSize As Integer
            Get
                If _owner.PendingSize.HasValue AndAlso Length = 0 Then Return _owner.PendingSize.Value
                Dim f = If(_owner.Box.SelectionFont, _owner.Box.Font)
                Return CInt(f.SizeInPoints * 20)
            End Get
            Set(ByVal value As Integer)
                If value <= 0 Then Return
                _owner.PendingSize = value
                If Length > 0 Then _owner.ApplyCharFormat(Start, Length)
            End Set
        End Property

        Public ReadOnly Property ParagraphFormat As ParagraphFormat
            Get
                Return _owner.ParagraphFormat
            End Get
        End Property
    End Class

    ''' <summary>Paragraph attributes of the paragraphs the selection touches (twips). Indents and tabs go to the
    ''' RichTextBox paragraph format; the shading is the paragraph's character background and also applies
    ''' to text inserted next.</summary>
    Public Class ParagraphFormat
        Private ReadOnly _owner As TextControl
        Private _left, _hanging As Integer
        Private _back As Color = Color.Transparent
        Private _tabPositions As Integer() = New Integer() {}
        Private _tabTypes As TabType() = New TabType() {}
        Friend Sub New(ByVal owner As TextControl)
            _owner = owner
        End Sub

        Public Property LeftIndent As Integer
            Get
                Return _left
            End Get
            Set(ByVal value As Integer)
                _left = Math.Max(0, value)
                ApplyIndents()
            End Set
        End Property

        ''' <summary>Offset of the first line from the left indent (negative = first line further left).</summary>
        Public Property HangingIndent As Integer
            Get
                Return _hanging
            End Get
            Set(ByVal value As Integer)
                _hanging = value
                ApplyIndents()
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _back
            End Get
            Set(ByVal value As Color)
                _back = value
                Dim b = _owner.Box
                Dim p0 As Integer = _owner.ParagraphStart(b.SelectionStart)
                Dim p1 As Integer = _owner.ParagraphEnd(b.SelectionStart + b.SelectionLength)
                Dim c As Color = If(value.A = 0, b.BackColor, value)
                _owner.PendingBack = c
                If p1 > p0 Then _owner.ApplyBackColor(p0, p1 - p0, c)
                _owner.RecordParagraph(Me)
            End Set
        End Property

        Public Property TabPositions As Integer()
            Get
                Return CType(_tabPositions.Clone(), Integer())
            End Get
            Set(ByVal value As Integer())
                _tabPositions = If(value, New Integer() {})
                Dim px = _tabPositions.Where(Function(t) t > 0).Distinct().OrderBy(Function(t) t).Take(32).Select(Function(t) _owner.TwipsToPixels(t)).Where(Function(t) t > 0).Distinct().ToArray()
                _owner.RecordParagraph(Me)
                Try
                    _owner.Box.SelectionTabs = px
                Catch ex As NotImplementedException
                End Try
            End Set
        End Property

        Public Property TabTypes As TabType()
            Get
                Return CType(_tabTypes.Clone(), TabType())
            End Get
            Set(ByVal value As TabType())
                ' The types are only stored and returned by the getter; no tab alignment reaches
                ' the RichTextBox, unlike TX Text Control, where TabTypes sets the alignment of
                ' each tab stop.
                _tabTypes = If(value, New TabType() {})
            End Set
        End Property

        Private Sub ApplyIndents()
            Dim b = _owner.Box
            _owner.RecordParagraph(Me)
            Try
                b.SelectionIndent = _owner.TwipsToPixels(Math.Max(0, _left + _hanging))
                b.SelectionHangingIndent = _owner.TwipsToPixels(_left) - b.SelectionIndent
            Catch ex As NotImplementedException
            End Try
        End Sub
    End Class

    ''' <summary>One display line of the text.</summary>
    Public Class Line
        Friend Sub New(ByVal number As Integer, ByVal start As Integer, ByVal length As Integer, ByVal textBounds As Rectangle)
            Me.Number = number
            Me.Start = start
            Me.Length = length
            Me.TextBounds = textBounds
        End Sub
        Public ReadOnly Property Number As Integer
        Public ReadOnly Property Start As Integer
        ''' <summary>Characters in the line, including its line break.</summary>
        Public ReadOnly Property Length As Integer
        ''' <summary>Bounds of the line's text in twips, document coordinates.</summary>
        Public ReadOnly Property TextBounds As Rectangle
    End Class

    ''' <summary>The display lines, numbered from 1.</summary>
    Public Class LineCollection
        Implements IEnumerable(Of Line)
        Private ReadOnly _owner As TextControl
        Friend Sub New(ByVal owner As TextControl)
            _owner = owner
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _owner.Box.GetLineFromCharIndex(_owner.Box.TextLength) + 1
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal number As Integer) As Line
            Get
                Dim n As Integer = Count
                If number < 1 OrElse number > n Then Throw New ArgumentOutOfRangeException("number")
                Dim b = _owner.Box
                Dim s As Integer = If(number = 1, 0, b.GetFirstCharIndexFromLine(number - 1))
                If s < 0 Then s = b.TextLength
                Dim e As Integer = If(number = n, b.TextLength, b.GetFirstCharIndexFromLine(number))
                If e < s Then e = b.TextLength
                Return New Line(number, s, e - s, _owner.LineBounds(s, e))
            End Get
        End Property

        Public Function GetItem(ByVal textPosition As Integer) As Line
            Return Item(_owner.Box.GetLineFromCharIndex(Math.Max(0, Math.Min(textPosition, _owner.Box.TextLength))) + 1)
        End Function

        Public Function GetEnumerator() As IEnumerator(Of Line) Implements IEnumerable(Of Line).GetEnumerator
            Dim all As New List(Of Line)
            For i As Integer = 1 To Count
                all.Add(Item(i))
            Next
            Return all.GetEnumerator()
        End Function
        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

End Namespace
