' Wraps a binary reader and writer and a text reader and writer, with each typed method forwarding
' to exactly one of them. Binary values carry no type markers, so data reads back correctly only
' when it is read in the same order and widths it was written in. Each method needs its matching
' field assigned, or it throws NullReferenceException.
Imports System.Runtime.Serialization.Formatters.Binary

Friend NotInheritable Class DataStreamWrapper

    Friend IsModified As Boolean
    Private streamMode As Integer
    Private fileStream As System.IO.FileStream
    Private binReader As System.IO.BinaryReader
    Private binWriter As System.IO.BinaryWriter
    Private textReader As System.IO.StreamReader
    Private textWriter As System.IO.StreamWriter
    Private formatter As BinaryFormatter

    ''' <summary>
    ''' Tests only the text reader, so it says nothing about the binary reader's position.
    ''' </summary>
    Friend Function IsAtEnd() As Boolean
        Return textReader.EndOfStream
    End Function
    ''' <summary>
    ''' Returns Nothing once the text stream is exhausted.
    ''' </summary>
    Friend Function ReadTextLine() As String


        Return textReader.ReadLine()
    End Function
    Friend Sub WriteTextLine(ByVal text As String)
        textWriter.WriteLine(text)

    End Sub

    Friend Function ReadDouble() As Double


        Return binReader.ReadDouble()

    End Function
    Friend Function ReadSingle() As Single
        Return binReader.ReadSingle()
    End Function
    Friend Function ReadInt32() As Integer
        Return binReader.ReadInt32()
    End Function
    Friend Function ReadInt16() As Short
        Return binReader.ReadInt16()
    End Function
    Friend Function ReadInt64() As Long
        Return binReader.ReadInt64()
    End Function
    ''' <summary>
    ''' Reads the length-prefixed form that BinaryWriter.Write(String) produces in WriteString.
    ''' </summary>
    Friend Function ReadString() As String
        Return binReader.ReadString()
    End Function
    Friend Function ReadByte() As Byte
        Return binReader.ReadByte()
    End Function

    Friend Sub WriteDouble(ByVal value As Double)

        binWriter.Write(value)

    End Sub
    Friend Sub WriteSingle(ByVal value As Single)
        binWriter.Write(value)
    End Sub
    Friend Sub WriteInt32(ByVal value As Integer)
        binWriter.Write(value)
    End Sub
    Friend Sub WriteInt16(ByVal value As Short)
        binWriter.Write(value)
    End Sub
    Friend Sub WriteString(ByVal value As String)
        binWriter.Write(value)
    End Sub
    Friend Sub WriteByte(ByVal value As Byte)
        binWriter.Write(value)
    End Sub
    Friend Sub WriteInt64(ByVal value As Long)
        binWriter.Write(value)
    End Sub
End Class
