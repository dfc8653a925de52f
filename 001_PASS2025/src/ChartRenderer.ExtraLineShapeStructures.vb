' Declares two serializable chart structures, one for an extra labelled line and one for a text
' shape, each with a Clone that builds a fresh instance field by field to satisfy ICloneable.
Imports System.Math
Imports System.Windows.Forms.Cursor
Imports System.Windows.Forms.Control
Imports System.Drawing.Color
Imports System.Text
Imports Microsoft.Win32

Partial Module ChartRenderer


#Region " ExtraLineStructure2 "
    <Serializable()> Public Structure ExtraLineStructure2
        Implements ICloneable
        Dim Active As Integer
        Dim Label As String
        Dim Line As LineGroupsStructure
        Dim LineDirection As Integer
        Dim Value As Double

        ''' <summary>
        ''' Returns Object, so callers must cast the result back to ExtraLineStructure2.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim Copy As New ExtraLineStructure2
            With Copy
                .Active = Active
                .Label = Label
                ' Line is copied through its own Clone rather than by plain assignment, and the
                ' Object result must convert back to LineGroupsStructure or CType throws.
                .Line = CType(Line.Clone, LineGroupsStructure)
                .LineDirection = LineDirection
                .Value = Value
            End With
            Return Copy
        End Function
    End Structure
#End Region

#Region " ShapeStructure2 "
    <Serializable()> Public Structure ShapeStructure2
        Implements ICloneable
        Dim Alphabet As Integer
        Dim CharacterSet As Integer
        Dim CodePage As Integer
        Dim FontName As String
        Dim ShapeType As Integer
        Dim Text As String
        Dim Value As Integer
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim Copy As New ShapeStructure2
            With Copy
                .Alphabet = Alphabet
                ' The strings are copied as references, which is harmless because .NET strings are
                ' immutable; the integers are copied by value.
                .CharacterSet = CharacterSet : .CodePage = CodePage : .FontName = FontName : .ShapeType = ShapeType
                .Text = Text : .Value = Value
            End With
            Return Copy
        End Function
    End Structure
#End Region

End Module
