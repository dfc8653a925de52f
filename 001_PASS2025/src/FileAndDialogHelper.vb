' Helpers for path strings, file deletion, folder browsing and a tagged binary value format.
' WriteVariant writes a one-byte VariantType tag and then the value through DataStreamWrapper.
' ReadVariant reads that tag and picks the matching reader, so the two must agree case by case for
' values to round-trip. GenerateUniqueFileName keeps a Static counter that is shared across all
' its calls.
Imports System.IO
Imports Microsoft.VisualBasic.FileIO

Partial Module FileAndDialogHelper

    Public Sub DeleteFileToRecycleBin(ByRef filespec As String)

        ' The recycle bin and the shell's dialogs are Windows' (shell32): elsewhere the file is
        ' deleted outright.
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            System.IO.File.Delete(filespec)
            Return
        End If
        ' Any failure, including the user backing out of the shell's confirmation dialog, is
        ' swallowed, so callers can't tell whether the file was removed.
        Try
            My.Computer.FileSystem.DeleteFile(filespec, UIOption.AllDialogs, RecycleOption.SendToRecycleBin)
        Catch ex As Exception
        End Try

    End Sub
    Public Function BrowseForFolder(ByRef spathname As String, ByVal sDescription As String, ByVal bShowNewFolderButton As Boolean) As DialogResult

        Dim fd As New FolderBrowserDialog
        Dim result As DialogResult

        fd.SelectedPath = spathname
        fd.Description = sDescription
        fd.ShowNewFolderButton = bShowNewFolderButton

        Try
            ' Queues an Alt+Down keystroke before ShowDialog; a SendKeys failure is ignored so the
            ' dialog still opens.
            SendKeys.Send("%{DOWN}")
        Catch ex As Exception
        End Try

        result = fd.ShowDialog()
        ' spathname changes only on OK, so after Cancel the caller keeps the path it passed in.
        If result = Windows.Forms.DialogResult.OK Then
            spathname = fd.SelectedPath 'need to return spathname
        End If
        fd.Dispose()
        fd = Nothing

        Return result

    End Function
    Public Sub SplitPath(ByVal pname As String, ByRef pdir As String, ByRef pfile As String)
        Dim j As Integer = 0

        ' After PathHelper.NormalizePath, GetDirectoryName gives everything before the last
        ' separator and GetFileName the rest, e.g. C:\a\b.txt gives C:\a and b.txt.
        PathHelper.NormalizePath(j, pname)
        pdir = Path.GetDirectoryName(pname)
        pfile = Path.GetFileName(pname)

    End Sub
    ''' <summary>
    ''' pfile is used as the name stem and pdir as the extension: with pfile "tmp" and pdir "dat"
    ''' the candidates are SYSDIR_TEMP\tmp1.dat, tmp2.dat and so on, until GetFileLength returns 0.
    ''' </summary>
    Public Function GenerateUniqueFileName(ByRef pfile As String, ByRef pdir As String) As String

        Dim kname As String
        Dim j As Integer

        ' Static, so numbering continues from the previous call instead of restarting at 1 and
        ' retrying names already handed out.
        Static i As Integer
        Do
            i += 1
            kname = SYSDIR_TEMP & "\" & pfile & Format(i) & "." & pdir
            j = GetFileLength(kname)
        Loop Until j = 0
        Dim xsysname As String
        xsysname = kname
        kname = ""
        Return xsysname

    End Function
    Public Sub DeleteFileIfExists(ByRef filespec As String)

        Try

            WindowHelpers.HighlightSelectionRed()

            ' Kill runs only for a nonzero length, and any exception from either call is
            ' swallowed.
            If GetFileLength(filespec) <> 0 Then
                Kill(filespec)
            End If

        Catch ex As Exception

        End Try

    End Sub
    Public Sub CreateFolder(ByRef cpath As String)

        System.IO.Directory.CreateDirectory(cpath)

    End Sub
    'If we have an very legthy pathname, Try to shorten it for display purposes
    Public Function ShortenPathForDisplay(ByVal psname As String, ByVal ilen As Integer)

        Dim saname(), rsname As String
        rsname = psname
        ' Shortens in stages and keeps the first form that fits, taking SplitText's count as the
        ' index of the last part; e.g. C:\aa\bb\cc\file.txt with ilen 15 gives 5 parts, then
        ' C:\aa\...\file.txt at 18 characters, then C:\...\file.txt at 15, which fits.
        If Len(rsname) > ilen Then
            Dim iflag As Integer = DelimitedTextParser.SplitText(psname, "\", saname)
            If iflag > 3 Then
                If Len(rsname) > ilen Then
                    rsname = saname(1) & "\" & saname(2) & "\..." & "\" & saname(iflag)
                End If
                If Len(rsname) > ilen Then
                    rsname = saname(1) & "\..." & "\" & saname(iflag)
                End If
                If Len(rsname) > ilen Then
                    rsname = "..." & "\" & saname(iflag)
                End If
            ElseIf iflag = 3 Then
                rsname = saname(1) & "\..." & "\" & saname(iflag)
                If Len(rsname) > ilen Then
                    rsname = "..." & "\" & saname(iflag)
                End If
            ElseIf iflag = 2 Then
                rsname = "..." & "\" & saname(iflag)
            End If
        End If
        ' A single-part name, or one still longer than ilen as ...\ plus its last part, is
        ' returned longer than ilen.
        Return rsname

    End Function
    ''' <summary>
    ''' var is left unchanged when the binary stream is at its end. Date comes back from an OLE
    ''' Automation double, and Currency or unrecognised tags are read as strings, matching what
    ''' WriteVariant's Else branch writes.
    ''' </summary>
    Public Sub ReadVariant(ByRef sprd As DataStreamWrapper, ByRef var As Object)

        If Not sprd.IsBinaryAtEnd() Then

            Select Case CType(sprd.ReadByte(), VariantType)
                Case VariantType.Empty

                    var = Nothing

                Case VariantType.Short
                    var = sprd.ReadInt16()

                Case VariantType.Integer
                    var = sprd.ReadInt32()

                Case VariantType.Long
                    var = sprd.ReadInt64

                Case VariantType.Single
                    var = sprd.ReadSingle

                Case VariantType.Double
                    var = sprd.ReadDouble

                Case VariantType.Currency
                    var = sprd.ReadString

                Case VariantType.Date
                    var = DateTime.FromOADate(sprd.ReadDouble)


                Case VariantType.String
                    var = sprd.ReadString

                Case Else
                    var = sprd.ReadString

            End Select

        End If

    End Sub
    ''' <summary>
    ''' Nothing is written as the Empty tag alone. Types without their own case, such as Boolean,
    ''' are written as their String conversion, so ReadVariant returns them as String rather than as
    ''' their original type.
    ''' </summary>
    Public Sub WriteVariant(ByRef sprd As DataStreamWrapper, ByRef var As Object)

        If var IsNot Nothing Then

            Dim vtype As VariantType = VarType(var)
            sprd.WriteByte(CByte(vtype))

            Select Case vtype
                Case VariantType.Double
                    sprd.WriteDouble(CType(var, Double))

                Case VariantType.Date
                    sprd.WriteDouble(CType(var, DateTime).ToOADate())

                Case VariantType.Integer
                    sprd.WriteInt32(CType(var, Integer))

                Case VariantType.Long
                    sprd.WriteInt64(CType(var, Long))

                Case VariantType.String
                    sprd.WriteString(CType(var, String))

                Case VariantType.Short
                    sprd.WriteInt16(CType(var, Short))

                Case VariantType.Single
                    sprd.WriteSingle(CType(var, Single))

                Case Else
                    sprd.WriteString(CType(var, String))
            End Select

        Else

            sprd.WriteByte(CType(VariantType.Empty, Byte))

        End If

    End Sub

End Module
