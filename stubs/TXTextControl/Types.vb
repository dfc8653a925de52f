' Small working replacement of the TX Text Control library for this project (PASS 2025).
' Written from the callers' usage: the enums, settings, targets, header/footer and page-number field types.

Namespace TXTextControl

    ''' <summary>File formats for TextControl.Save/Load. PlainText reads and writes plain text; every other
    ''' value (including values cast from numbers this replacement does not know) uses RTF with the
    ''' images, header and page-number field embedded as standard RTF groups.</summary>
    Public Enum StreamType
        PlainText = 1
        HTMLFormat = 4
        RichTextFormat = 8
        InternalFormat = 16
        InternalUnicodeFormat = 32
    End Enum

    ''' <summary>How an image is kept when the document is saved.</summary>
    Public Enum ImageSaveMode
        SaveAsData = 0
        SaveAsFileReference = 1
        KeepSourceFormat = 2
    End Enum

    ''' <summary>Tab alignment; the report code casts ruler style codes to it.</summary>
    Public Enum TabType
        LeftTab = 1
        RightTab = 2
        CenterTab = 3
        DecimalTab = 4
    End Enum

    Public Enum HeaderFooterType
        Header = 1
        Footer = 2
    End Enum

    Public Enum NumberFormat
        Arabic = 0
        Letters = 1
        CapitalLetters = 2
        RomanNumbers = 3
        CapitalRomanNumbers = 4
    End Enum

    ''' <summary>PageView (0) shows and counts pages; Normal is a continuous view.</summary>
    Public Enum ViewMode
        PageView = 0
        Normal = 1
    End Enum

    Public Class SaveSettings
        ''' <summary>Folder where images with an ExportFileName are written as separate files on Save.</summary>
        Public Property ImageSavePath As String = ""
        Public Property ImageSaveMode As ImageSaveMode = ImageSaveMode.SaveAsData
    End Class

    Public Class ImageEventArgs
        Inherits EventArgs
        Public Sub New(ByVal img As Image)
            _image = img
        End Sub
        Private ReadOnly _image As Image
        Public ReadOnly Property Image As Image
            Get
                Return _image
            End Get
        End Property
    End Class

    ''' <summary>A caret position. New InputPosition(n) names a text position; the one read from
    ''' TextControl.InputPosition also carries its 1-based line and its location (twips, document coordinates).</summary>
    Public Class InputPosition
        Public Sub New(ByVal textPosition As Integer)
            Me.TextPosition = textPosition
        End Sub
        Friend Sub New(ByVal textPosition As Integer, ByVal line As Integer, ByVal location As Point)
            Me.TextPosition = textPosition
            _line = line
            _location = location
        End Sub
        Private _line As Integer
        Private _location As Point
        Public Property TextPosition As Integer
        Public ReadOnly Property Line As Integer
            Get
                Return _line
            End Get
        End Property
        Public ReadOnly Property Location As Point
            Get
                Return _location
            End Get
        End Property
    End Class

    ''' <summary>A named bookmark; its position is the input position when it was added and follows edits.</summary>
    Public Class DocumentTarget
        Public Sub New(ByVal targetName As String)
            Me.TargetName = targetName
        End Sub
        Public Property TargetName As String
        Public Property ID As Integer
        ''' <summary>Text position of the target (set when added to a TextControl).</summary>
        Public Property Start As Integer
    End Class

    Public Class DocumentTargetCollection
        Implements IEnumerable(Of DocumentTarget)
        Private ReadOnly _owner As TextControl
        Friend ReadOnly List As New List(Of DocumentTarget)
        Friend Sub New(ByVal owner As TextControl)
            _owner = owner
        End Sub
        ''' <summary>Adds the target at the current input position.</summary>
        Public Function Add(ByVal target As DocumentTarget) As Boolean
            If target Is Nothing Then Return False
            target.Start = _owner.InputPosition.TextPosition
            List.Add(target)
            Return True
        End Function
        Public Function Remove(ByVal target As DocumentTarget) As Boolean
            Return List.Remove(target)
        End Function
        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property
        Public Function GetItem(ByVal targetName As String) As DocumentTarget
            Return List.FirstOrDefault(Function(t) t.TargetName = targetName)
        End Function
        Public Function GetEnumerator() As IEnumerator(Of DocumentTarget) Implements IEnumerable(Of DocumentTarget).GetEnumerator
            Return List.GetEnumerator()
        End Function
        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.GetEnumerator()
        End Function
    End Class

    Public Class PageNumberField
        Public Property NumberFormat As NumberFormat = NumberFormat.Arabic
        Public Property StartNumber As Integer = 1
        ''' <summary>Character offset of the field inside its header or footer text.</summary>
        Friend Position As Integer

        ''' <summary>The field's text on the given 1-based page.</summary>
        Friend Function Format(ByVal page As Integer) As String
            Dim n As Integer = StartNumber + page - 1
            Select Case NumberFormat
                Case NumberFormat.Letters, NumberFormat.CapitalLetters
                    Dim s As String = ""
                    Dim k As Integer = Math.Max(n, 1)
                    While k > 0
                        k -= 1
                        s = ChrW(AscW("a"c) + (k Mod 26)) & s
                        k \= 26
                    End While
                    Return If(NumberFormat = NumberFormat.CapitalLetters, s.ToUpperInvariant(), s)
                Case NumberFormat.RomanNumbers, NumberFormat.CapitalRomanNumbers
                    Dim vals() As Integer = {1000, 900, 500, 400, 100, 90, 50, 40, 10, 9, 5, 4, 1}
                    Dim syms() As String = {"m", "cm", "d", "cd", "c", "xc", "l", "xl", "x", "ix", "v", "iv", "i"}
                    Dim s As String = ""
                    Dim k As Integer = Math.Max(n, 1)
                    For i As Integer = 0 To vals.Length - 1
                        While k >= vals(i)
                            s &= syms(i)
                            k -= vals(i)
                        End While
                    Next
                    Return If(NumberFormat = NumberFormat.CapitalRomanNumbers, s.ToUpperInvariant(), s)
                Case Else
                    Return n.ToString(Globalization.CultureInfo.InvariantCulture)
            End Select
        End Function
    End Class

    Public Class PageNumberFieldCollection
        Implements IEnumerable(Of PageNumberField)
        Private ReadOnly _owner As HeaderFooter
        Friend ReadOnly List As New List(Of PageNumberField)
        Friend Sub New(ByVal owner As HeaderFooter)
            _owner = owner
        End Sub
        ''' <summary>Adds the field at the header's input position (the end of its text).</summary>
        Public Function Add(ByVal field As PageNumberField) As Boolean
            If field Is Nothing Then Return False
            field.Position = _owner.Text.Length
            List.Add(field)
            _owner.Changed()
            Return True
        End Function
        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator(Of PageNumberField) Implements IEnumerable(Of PageNumberField).GetEnumerator
            Return List.GetEnumerator()
        End Function
        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.GetEnumerator()
        End Function
    End Class

    ''' <summary>A header or footer: plain text plus page-number fields, drawn on every printed page.</summary>
    Public Class HeaderFooter
        Private ReadOnly _owner As TextControl
        Friend Text As String = ""
        Private ReadOnly _fields As PageNumberFieldCollection
        Private ReadOnly _selection As HeaderSelection
        Friend Sub New(ByVal owner As TextControl, ByVal type As HeaderFooterType)
            _owner = owner
            Me.Type = type
            _fields = New PageNumberFieldCollection(Me)
            _selection = New HeaderSelection(Me)
        End Sub
        Public ReadOnly Property Type As HeaderFooterType
        Public ReadOnly Property PageNumberFields As PageNumberFieldCollection
            Get
                Return _fields
            End Get
        End Property
        Public ReadOnly Property Selection As HeaderSelection
            Get
                Return _selection
            End Get
        End Property
        Friend Sub Changed()
            If _owner IsNot Nothing Then _owner.InvalidateLayout()
        End Sub
        ''' <summary>The text shown on a given page, with the page-number fields filled in.</summary>
        Friend Function TextForPage(ByVal page As Integer) As String
            Dim s As String = Text
            For Each f In _fields.List.OrderByDescending(Function(x) x.Position)
                Dim p As Integer = Math.Min(f.Position, s.Length)
                s = s.Insert(p, f.Format(page))
            Next
            Return s
        End Function
    End Class

    ''' <summary>The selection of a header or footer: text written to it is inserted at its end.</summary>
    Public Class HeaderSelection
        Private ReadOnly _hf As HeaderFooter
        Friend Sub New(ByVal hf As HeaderFooter)
            _hf = hf
        End Sub
        Public Property Text As String
            Get
                Return _hf.Text
            End Get
            Set(ByVal value As String)
                _hf.Text &= If(value, "")
                _hf.Changed()
            End Set
        End Property
    End Class

    Public Class HeadersAndFootersCollection
        Implements IEnumerable(Of HeaderFooter)
        Private ReadOnly _owner As TextControl
        Friend ReadOnly List As New List(Of HeaderFooter)
        Friend Sub New(ByVal owner As TextControl)
            _owner = owner
        End Sub
        ''' <summary>Adds a header or footer; returns False when one of that type is already there.</summary>
        Public Function Add(ByVal type As HeaderFooterType) As Boolean
            If GetItem(type) IsNot Nothing Then Return False
            List.Add(New HeaderFooter(_owner, type))
            _owner.InvalidateLayout()
            Return True
        End Function
        Public Function GetItem(ByVal type As HeaderFooterType) As HeaderFooter
            Return List.FirstOrDefault(Function(h) h.Type = type)
        End Function
        Public Function Remove(ByVal type As HeaderFooterType) As Boolean
            Dim h = GetItem(type)
            If h Is Nothing Then Return False
            List.Remove(h)
            _owner.InvalidateLayout()
            Return True
        End Function
        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator(Of HeaderFooter) Implements IEnumerable(Of HeaderFooter).GetEnumerator
            Return List.GetEnumerator()
        End Function
        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.GetEnumerator()
        End Function
    End Class

End Namespace

Namespace TXTextControl.DocumentServer
    ' Imported by the program but nothing from it is used.
    Friend Module DocumentServerPlaceholder
    End Module
End Namespace
