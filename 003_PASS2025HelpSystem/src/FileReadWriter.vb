Imports System.IO
Imports System.Reflection
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary
Imports Microsoft.VisualBasic.FileIO
Class FileReadWriter
    Friend FileIsOpen As Boolean
    Private Type As FileOpenMode
    Private BinaryFileStream As FileStream
    Private BinaryReader As BinaryReader
    Private BinaryWriter As BinaryWriter
    Private TextReader As StreamReader
    Private TextWriter As StreamWriter
    Private BinaryFormatter As BinaryFormatter
    Friend Sub OpenWithPath(Type As FileOpenMode, FileName As String)
        'Use to open a file for input or output
        FileOpen(Type, FileName)
    End Sub
    Friend Sub FileOpen(Type1 As FileOpenMode, FileName As String)
        'Use to open a file for input or output
        Type = Type1
        Select Case Type
            Case FileOpenMode.Binary_Input
                'Opens Binary for Reads
                BinaryFileStream = New FileStream(FileName, FileMode.Open, FileAccess.Read)
                BinaryReader = New BinaryReader(BinaryFileStream)
            Case FileOpenMode.Binary_Output
                'Opens Binary for Write
                BinaryFileStream = New FileStream(FileName, FileMode.Create, FileAccess.Write)
                BinaryWriter = New BinaryWriter(BinaryFileStream)
            Case FileOpenMode.Text_Input
                'Opens Text for Read
                TextReader = New StreamReader(FileName)
            Case FileOpenMode.Text_Output
                'Opens Text for Write
                TextWriter = New StreamWriter(FileName)
            Case FileOpenMode.Object_Input
                'Opens object File for Read
                BinaryFileStream = New FileStream(FileName, FileMode.Open, FileAccess.Read)
                BinaryFormatter = New BinaryFormatter With {.Binder = New ObjectFileBinder}
            Case FileOpenMode.Object_Output
                'Opens Object File for Write
                BinaryFileStream = New FileStream(FileName, FileMode.Create, FileAccess.Write)
                BinaryFormatter = New BinaryFormatter
        End Select
        FileIsOpen = True

    End Sub
    Friend Sub FileClose()
        'Use to close a file
        If FileIsOpen Then
            Select Case Type
                Case FileOpenMode.Binary_Input
                    BinaryReader.Close()
                    BinaryFileStream.Close()
                Case FileOpenMode.Binary_Output
                    BinaryWriter.Close()
                    BinaryFileStream.Close()
                Case FileOpenMode.Text_Input
                    TextReader.Close()
                Case FileOpenMode.Text_Output
                    TextWriter.Close()
                Case FileOpenMode.Object_Input
                    BinaryFileStream.Close()
                    BinaryFormatter = Nothing
                Case FileOpenMode.Object_Output
                    BinaryFileStream.Close()
                    BinaryFormatter = Nothing
            End Select
            FileIsOpen = False
        End If
    End Sub
    Friend Function EndofTextFile() As Boolean
        'Use to determine if you are at the end of an input file
        Return TextReader.EndOfStream
    End Function
    Friend Sub ReadLine(ByRef Value As String)
        'Use to read a line from a text file
        Value = TextReader.ReadLine()
    End Sub
    Friend Function GetLine() As String
        'Use to get the next value from the text file
        GetLine = TextReader.ReadLine()

    End Function
    Friend Sub WriteLine(Value As String)
        'Use to write a line to a text file
        TextWriter.WriteLine(Value)
    End Sub
    Friend Function EndofBinaryFile() As Boolean
        'Use to determine you are at the end of a binary file
        If BinaryFileStream.Position < BinaryFileStream.Length Then Return False Else Return True
    End Function
    Friend Function GetPosition() As Long
        'Returns the current position of the file pointer. NOTE: this assumes the file is open!
        GetPosition = BinaryFileStream.Position
    End Function
    Friend Function Seek() As Long
        'Returns the current position of the file pointer. NOTE: this assumes the file is open!

        Seek = BinaryFileStream.Position
    End Function
    Friend Sub SetPosition(Position As Long)
        'This moves the position of the file pointer to the passed position. NOTE: this assumes the file is open!
        BinaryFileStream.Position = Position
    End Sub
    Friend Sub Seek(NewPosition As Long, Origin As System.IO.SeekOrigin)
        'This moves the position of the file pointer to the passed position. 
        'NOTE: this assumes the file is open!
        BinaryFileStream.Seek(NewPosition, Origin)
    End Sub
    Friend Sub FileGet(ByRef Value As Double)
        'Reads the next value in a binary file (assumes that you are already at the correct location and that the
        'file has been opned as a Binary_Input type
        Value = BinaryReader.ReadDouble()
    End Sub
    Friend Sub FileGet(ByRef Value As Double, Position As Long)
        'Reads the next value in a binary file for the location indicated by parm Position (assumes the file is already
        'open using the Binary_Input type
        BinaryFileStream.Position = Position
        Value = BinaryReader.ReadDouble()
    End Sub
    Friend Function GetDouble() As Double
        'Returns the a value from the current postion in the open file
        Return BinaryReader.ReadDouble()
    End Function
    Friend Function GetDouble(Position As Long) As Double
        'Sets the file pointer to the value of Position before reading the value. Returns the
        'value that is read.
        BinaryFileStream.Position = Position
        Return BinaryReader.ReadDouble()
    End Function

    Friend Sub FileGet(ByRef Value As Single)
        'Reads the next value in a binary file (assumes that you are already at the correct location and that the
        'file has been opned as a Binary_Input type
        Value = BinaryReader.ReadSingle()
    End Sub
    Friend Sub FileGet(ByRef Value As Single, Position As Long)
        'Reads the next value in a binary file for the location indicated by parm Position (assumes the file is already
        'open using the Binary_Input type
        BinaryFileStream.Position = Position
        Value = BinaryReader.ReadSingle()
    End Sub
    Friend Function GetSingle() As Single
        'Returns the a value from the current postion in the open file
        Return BinaryReader.ReadSingle()
    End Function
    Friend Function GetSingle(Position As Long) As Single
        'Sets the file pointer to the value of Position before reading the value. Returns the
        'value that is read.
        BinaryFileStream.Position = Position
        Return BinaryReader.ReadSingle()
    End Function
    Friend Sub FileGet(ByRef Value As Integer)
        'Reads the next value in a binary file (assumes that you are already at the correct location and that the
        'file has been opned as a Binary_Input type
        Value = BinaryReader.ReadInt32()
    End Sub
    Friend Sub FileGet(ByRef Value As Integer, Position As Long)
        'Reads the next value in a binary file for the location indicated by parm Position (assumes the file is already
        'open using the Binary_Input type
        BinaryFileStream.Position = Position
        Value = BinaryReader.ReadInt32()
    End Sub
    Friend Function GetInteger() As Integer
        'Returns the a value from the current postion in the open file
        Return BinaryReader.ReadInt32()
    End Function
    Friend Function GetInteger(Position As Long) As Integer
        'Sets the file pointer to the value of Position before reading the value. Returns the
        'value that is read.
        BinaryFileStream.Position = Position
        Return BinaryReader.ReadInt32()
    End Function
    Friend Sub FileGet(ByRef Value As Short)
        'Reads the next value in a binary file (assumes that you are already at the correct location and that the
        'file has been opned as a Binary_Input type
        Value = BinaryReader.ReadInt16()
    End Sub
    Friend Sub FileGet(ByRef Value As Short, Position As Long)
        'Reads the next value in a binary file for the location indicated by parm Position (assumes the file is already
        'open using the Binary_Input type
        BinaryFileStream.Position = Position
        Value = BinaryReader.ReadInt16()
    End Sub
    Friend Function GetShort() As Short
        'Returns the a value from the current postion in the open file
        Return BinaryReader.ReadInt16()
    End Function
    Friend Function GetShort(Position As Long) As Short
        'Sets the file pointer to the value of Position before reading the value. Returns the
        'value that is read.
        BinaryFileStream.Position = Position
        Return BinaryReader.ReadInt16()
    End Function
    Friend Sub FileGet(ByRef Value As Long)
        'Reads the next value in a binary file (assumes that you are already at the correct location and that the
        'file has been opned as a Binary_Input type
        Value = BinaryReader.ReadInt64()
    End Sub
    Friend Sub FileGet(ByRef Value As Long, Position As Long)
        'Reads the next value in a binary file for the location indicated by parm Position (assumes the file is already
        'open using the Binary_Input type
        BinaryFileStream.Position = Position
        Value = BinaryReader.ReadInt64()
    End Sub
    Friend Function GetLong() As Long
        'Returns the a value from the current postion in the open file
        Return BinaryReader.ReadInt64()
    End Function
    Friend Function GetLong(Position As Long) As Long
        'Sets the file pointer to the value of Position before reading the value. Returns the
        'value that is read.
        BinaryFileStream.Position = Position
        Return BinaryReader.ReadInt64()
    End Function
    Friend Sub FileGet(ByRef Value As Boolean)
        'Reads the next value in a binary file (assumes that you are already at the correct location and that the
        'file has been opned as a Binary_Input type
        Value = BinaryReader.ReadBoolean()
    End Sub
    Friend Sub FileGet(ByRef Value As Boolean, Position As Long)
        'Reads the next value in a binary file for the location indicated by parm Position (assumes the file is already
        'open using the Binary_Input type
        BinaryFileStream.Position = Position
        Value = BinaryReader.ReadBoolean()
    End Sub
    Friend Function GetBoolean() As Boolean
        'Returns the a value from the current postion in the open file
        Return BinaryReader.ReadBoolean()
    End Function
    Friend Function GetBoolean(Position As Long) As Boolean
        'Sets the file pointer to the value of Position before reading the value. Returns the
        'value that is read.
        BinaryFileStream.Position = Position
        Return BinaryReader.ReadBoolean()
    End Function
    Friend Sub FileGet(ByRef Value As String)
        'Reads the next value in a binary file (assumes that you are already at the correct location and that the
        'file has been opned as a Binary_Input type
        'NOTE: we assume the fixed lengths string (or the the default string length of 1 if Len(Value)=0
        Dim myLen As Integer
        myLen = Len(Value)
        If myLen = 0 Then myLen = 1
        Value = New String(BinaryReader.ReadChars(myLen))

    End Sub
    Friend Sub FileGet(ByRef Value As String, Length As Integer)
        'Reads the next value in a binary file (assumes that you are already at the correct location and that the
        'file has been opned as a Binary_Input type
        'NOTE: this assumes the a string with an exact length was written using Filput with the same length
        Value = New String(BinaryReader.ReadChars(Length))
    End Sub
    Friend Sub FileGet(ByRef Value As String, Length As Integer, Position As Long)
        'Reads the next value in a binary file for the location indicated by parm Position (assumes the file is already
        'open using the Binary_Input type
        'NOTE: this assumes the a string with an exact length was written using Filput with the same length
        BinaryFileStream.Position = Position
        Value = New String(BinaryReader.ReadChars(Length))
    End Sub
    Friend Function GetString() As String
        'Returns the a value from the current postion in the open file
        'NOTE: this assumes the string that was written included its length
        Return BinaryReader.ReadString()
    End Function
    Friend Function GetString(Length As Integer) As String
        'Returns the a value from the current postion in the open file
        'NOTE: this assumes the a string with an exact length was written using Filput with the same length
        Return New String(BinaryReader.ReadChars(Length))
    End Function
    Friend Function GetString(Length As Integer, Position As Long) As String
        'Gets the next value from the current position in the file. The file pointer is first set to 
        'Position parm before reading the value. Returns the value that is read.
        'NOTE: this assumes the a string with an exact length was written using Filput with the same length
        BinaryFileStream.Position = Position
        Return New String(BinaryReader.ReadChars(Length))
    End Function
    Friend Sub FileGet(ByRef Value As Byte)
        'Reads the next value in a binary file (assumes that you are already at the correct location and that the
        'file has been opned as a Binary_Input type
        Value = BinaryReader.ReadByte()
    End Sub
    Friend Sub FileGet(ByRef Value As Byte, Position As Long)
        'Reads the next value in a binary file for the location indicated by parm Position (assumes the file is already
        'open using the Binary_Input type
        BinaryFileStream.Position = Position
        Value = BinaryReader.ReadByte()
    End Sub
    Friend Function GetByte() As Byte
        'Returns the a value from the current postion in the open file
        Return BinaryReader.ReadByte()
    End Function
    Friend Function GetByte(Position As Long) As Byte
        'Gets the next value at Position parm in the file. The ending file pointer position is
        'set to the byte after the byte that is read.
        BinaryFileStream.Position = Position
        Return BinaryReader.ReadByte()
    End Function
    Friend Sub FilePut(Value As Double)
        'Writes the passed double value to the file.
        BinaryWriter.Write(Value)
    End Sub
    Friend Sub FilePut(Value As Single)
        'Writes the passed float value to the file.
        BinaryWriter.Write(Value)
    End Sub
    Friend Sub FilePut(Value As Integer)
        'Writes the passed integer value to the file.
        BinaryWriter.Write(Value)
    End Sub
    Friend Sub FilePut(Value As Short)
        'Writes the passed short value to the file.
        BinaryWriter.Write(Value)
    End Sub
    Friend Sub FilePut(Value As Boolean)
        'Writes the passed Boolean value to the file.
        BinaryWriter.Write(Value)
    End Sub
    Friend Sub FilePut(Value As String)
        'Writes the passed String value to the file.
        'NOTE: we write the length of the string and the value to the file if the length is zero
        BinaryWriter.Write(Value)
    End Sub
    Friend Sub FilePut(Value As Byte)
        'Writes the passed byte value to the file.
        BinaryWriter.Write(Value)
    End Sub
    Friend Sub FilePut(Value As Long)
        'Writes the passed Long Integer value to the file.
        BinaryWriter.Write(Value)
    End Sub
    Friend Sub FileGetObject(ByRef Struct As Object)
        'Reads a structure that has been turned into a public object from the file. The object must be 
        'set up with a type for each variable in the structure. Only the types ObjectFileBinder admits
        'are read; a file naming any other type throws and is closed.
        Try
            Struct = BinaryFormatter.Deserialize(BinaryFileStream)
        Catch ex As Exception
            FileClose()
            Throw
        End Try
    End Sub
    Friend Sub FilePutObject(ByRef Struct As Object)
        'Writes a structure that has been truned into a public object to the file. The object must be 
        'set up with a type for each variable in the structure
        Try
            BinaryFormatter.Serialize(BinaryFileStream, Struct)
        Catch ex As Exception
            GloErrMsg = "The structure being saved must be serializable."
            GloErrMsgTitle = "Error"
            DisplayError()
            FileClose()
            Err.Raise(Err.Number)
        End Try
    End Sub
    Private Class ObjectFileBinder
        Inherits SerializationBinder
        'An object file holds the help viewer's own serializable structures (such as Brush0Type) and
        'the values in them: primitives, strings, the System.Drawing structures Brush0Type holds,
        'and arrays of these. Any other type the file names is refused before it is loaded or made.
        Private Shared ReadOnly FrameworkTypes() As Type = {GetType(Boolean), GetType(Byte), GetType(SByte), GetType(Char), GetType(Short), GetType(UShort), GetType(Integer), GetType(UInteger), GetType(Long), GetType(ULong), GetType(Single), GetType(Double), GetType(Decimal), GetType(Date), GetType(String), GetType(Color), GetType(PointF), GetType(RectangleF)}
        Public Overrides Function BindToType(assemblyName As String, typeName As String) As Type
            Dim ElementName As String = typeName.TrimEnd("["c, "]"c, ","c)
            Dim Admitted As Type = Array.Find(FrameworkTypes, Function(T) T.FullName = ElementName)
            If Admitted Is Nothing Then Admitted = GetType(FileReadWriter).Assembly.GetType(ElementName)
            If Admitted Is Nothing OrElse Not Admitted.IsSerializable OrElse New AssemblyName(assemblyName).Name <> Admitted.Assembly.GetName().Name Then
                Throw New SerializationException("The object file holds a type it may not hold: " & typeName)
            End If
            Return Admitted.Assembly.GetType(typeName, True)
        End Function
    End Class
End Class
