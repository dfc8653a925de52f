' Small working replacement of the TX Text Control library for this project (PASS 2025).
' The file format: the RichTextBox's RTF, with each image placeholder replaced by a standard
' {\pict\pngblip|jpegblip|emfblip ...} group and the header/footer written as standard
' {\header ...}/{\footer ...} groups whose page number is a PAGE field. Word and WordPad read it;
' Load takes those groups out again, so images survive even where the RichTextBox drops pictures (Mono).

Imports System.Text
Imports System.Text.RegularExpressions

Namespace TXTextControl

    Friend Class RtfFile
        Friend Shared ReadOnly FileEncoding As Encoding = Encoding.GetEncoding(28591)

        Friend Class Parsed
            Public Body As String
            Public Images As New List(Of Image)
            Public Headers As New List(Of HeaderFooter)
            Public TextLength As Integer = -1
            Public ParaRecords As New List(Of PrintLayout.ParaRecord)
            Public Targets As New List(Of DocumentTarget)
        End Class

        ' The placeholder as RTF writers emit it: \'a4 (ANSI) or \u164 with its fallback character.
        Private Shared ReadOnly PlaceholderRx As New Regex("\\'a4|\\u164 ?(\\'[0-9a-f]{2}|\?)?", RegexOptions.IgnoreCase)

        Friend Shared Function Compose(ByVal tc As TextControl) As String
            Dim rtf As String = tc.Box.Rtf
            ' Map the k-th placeholder character of the text to its image.
            Dim t As String = tc.Box.Text
            Dim slotImages As New List(Of Image)
            For i As Integer = 0 To t.Length - 1
                Dim pos As Integer = i
                If t(i) = TextControl.ImageChar Then slotImages.Add(tc.Images.List.FirstOrDefault(Function(m) m.Position = pos))
            Next
            Dim k As Integer = 0
            rtf = PlaceholderRx.Replace(rtf, Function(m)
                                                 Dim img As Image = If(k < slotImages.Count, slotImages(k), Nothing)
                                                 k += 1
                                                 Return If(img Is Nothing, m.Value, PictGroup(img))
                                             End Function)
            Dim hdr As New StringBuilder()
            ' An ignorable group with the text length, so Load can drop a surplus final paragraph break.
            hdr.Append("{\*\txtextlength ").Append(t.Length).Append("}")
            ' The paragraph formats set through ParagraphFormat (some RichTextBoxes do not keep indents, tabs or shading).
            If tc.ParaRecords.Count > 0 Then
                hdr.Append("{\*\txparas ")
                For Each r In tc.ParaRecords
                    hdr.Append(r.Position).Append(" ").Append(r.LeftIndent).Append(" ").Append(r.HangingIndent).Append(" ").Append(r.Back.ToArgb()).Append(" ")
                    hdr.Append(String.Join(",", If(r.Tabs, New Integer() {}))).Append(";")
                Next
                hdr.Append("}")
            End If
            ' The document targets (bookmarks): position, id and name (Base64 of UTF-8), so any name survives.
            If tc.DocumentTargets.Count > 0 Then
                hdr.Append("{\*\txtargets ")
                For Each dt In tc.DocumentTargets.List
                    hdr.Append(dt.Start).Append(" ").Append(dt.ID).Append(" ").Append(Convert.ToBase64String(Encoding.UTF8.GetBytes(If(dt.TargetName, "")))).Append(";")
                Next
                hdr.Append("}")
            End If
            For Each h In tc.HeadersAndFooters.List
                hdr.Append(HeaderGroup(h))
            Next
            If True Then
                Dim at As Integer = rtf.IndexOf("\pard", StringComparison.Ordinal)
                If at < 0 Then at = rtf.LastIndexOf("}"c)
                rtf = rtf.Insert(Math.Max(0, at), hdr.ToString())
            End If
            Return rtf
        End Function

        Private Shared Function PictGroup(ByVal img As Image) As String
            Dim sb As New StringBuilder()
            Dim nat = img.NaturalTwips
            sb.Append("{\pict\").Append(img.Blip)
            sb.Append("\picw").Append(img.Picture.Width).Append("\pich").Append(img.Picture.Height)
            sb.Append("\picwgoal").Append(nat.Width).Append("\pichgoal").Append(nat.Height)
            sb.Append("\picscalex").Append(img.HorizontalScaling).Append("\picscaley").Append(img.VerticalScaling)
            sb.Append(vbCrLf)
            Dim hexDigits As String = "0123456789abcdef"
            For i As Integer = 0 To img.Data.Length - 1
                sb.Append(hexDigits(img.Data(i) >> 4)).Append(hexDigits(img.Data(i) And 15))
                If i Mod 64 = 63 Then sb.Append(vbCrLf)
            Next
            sb.Append("}")
            Return sb.ToString()
        End Function

        Private Shared Function HeaderGroup(ByVal h As HeaderFooter) As String
            Dim sb As New StringBuilder()
            sb.Append(If(h.Type = HeaderFooterType.Footer, "{\footer\pard\plain ", "{\header\pard\plain "))
            Dim fields = h.PageNumberFields.List.OrderBy(Function(f) f.Position).ToList()
            Dim fi As Integer = 0
            For i As Integer = 0 To h.Text.Length
                While fi < fields.Count AndAlso fields(fi).Position <= i
                    Dim f = fields(fi)
                    sb.Append("{\field{\*\fldinst PAGE \\* ").Append(FormatSwitch(f.NumberFormat)).Append(" \\txstart ").Append(f.StartNumber)
                    sb.Append("}{\fldrslt ").Append(f.Format(1)).Append("}}")
                    fi += 1
                End While
                If i < h.Text.Length Then sb.Append(Escape(h.Text(i)))
            Next
            sb.Append("\par}")
            Return sb.ToString()
        End Function

        Private Shared Function FormatSwitch(ByVal nf As NumberFormat) As String
            Select Case nf
                Case NumberFormat.Letters : Return "alphabetic"
                Case NumberFormat.CapitalLetters : Return "ALPHABETIC"
                Case NumberFormat.RomanNumbers : Return "roman"
                Case NumberFormat.CapitalRomanNumbers : Return "ROMAN"
                Case Else : Return "Arabic"
            End Select
        End Function

        Friend Shared Function Escape(ByVal c As Char) As String
            Select Case c
                Case "\"c, "{"c, "}"c : Return "\" & c
                Case vbTab(0) : Return "\tab "
                Case vbLf(0) : Return "\par "
                Case Else
                    Dim code As Integer = AscW(c)
                    If code < 128 Then Return CStr(c)
                    If code < 256 Then Return "\'" & code.ToString("x2")
                    Return "\u" & CShort(If(code > 32767, code - 65536, code)).ToString() & "?"
            End Select
        End Function

        ''' <summary>Index just after the group that opens at index `open` ("{").</summary>
        Friend Shared Function GroupEnd(ByVal s As String, ByVal open As Integer) As Integer
            Dim depth As Integer = 0
            Dim i As Integer = open
            While i < s.Length
                Dim c As Char = s(i)
                If c = "\"c Then
                    i += 2
                    Continue While
                End If
                If c = "{"c Then depth += 1
                If c = "}"c Then
                    depth -= 1
                    If depth = 0 Then Return i + 1
                End If
                i += 1
            End While
            Return s.Length
        End Function

        Friend Shared Function Parse(ByVal rtf As String, ByVal owner As TextControl) As Parsed
            Dim result As New Parsed()
            Dim sb As New StringBuilder()
            Dim i As Integer = 0
            Dim rx As New Regex("\{\\(\*\\shppict|nonshppict|pict|header[lrf]?|footer[lrf]?)(?![a-z])")
            While i < rtf.Length
                Dim m = rx.Match(rtf, i)
                If Not m.Success Then
                    sb.Append(rtf, i, rtf.Length - i)
                    Exit While
                End If
                sb.Append(rtf, i, m.Index - i)
                Dim e As Integer = GroupEnd(rtf, m.Index)
                Dim group As String = rtf.Substring(m.Index, e - m.Index)
                Dim kind As String = m.Groups(1).Value
                If kind = "pict" OrElse kind = "*\shppict" Then
                    Dim p As Integer = group.IndexOf("{\pict", StringComparison.Ordinal)
                    Dim img As Image = If(p >= 0, ReadPict(group.Substring(p, GroupEnd(group, p) - p)), Nothing)
                    result.Images.Add(img)
                    sb.Append("\'a4")
                ElseIf kind.StartsWith("header") OrElse kind.StartsWith("footer") Then
                    ' Only the first two header or footer groups are kept, and the l, r and f
                    ' variants are all read as a plain Header or Footer. First-page and left/right
                    ' headers therefore merge into the main ones, whereas TX Text Control keeps
                    ' first-page headers and footers as types of their own.
                    If result.Headers.Count < 2 Then result.Headers.Add(ReadHeader(group, owner, If(kind.StartsWith("footer"), HeaderFooterType.Footer, HeaderFooterType.Header)))
                End If
                ' \nonshppict groups (a second copy of the picture) are dropped.
                i = e
            End While
            Dim lm = Regex.Match(rtf, "\{\\\*\\txtextlength (\d+)\}")
            If lm.Success Then result.TextLength = CInt(lm.Groups(1).Value)
            Dim pm = Regex.Match(rtf, "\{\\\*\\txparas ([^}]*)\}")
            If pm.Success Then
                For Each item In pm.Groups(1).Value.Split(";"c)
                    Dim f = item.Trim().Split(" "c)
                    If f.Length < 4 Then Continue For
                    Dim tabs = If(f.Length > 4 AndAlso f(4).Length > 0, f(4).Split(","c).Select(Function(x) CInt(x)).ToArray(), New Integer() {})
                    result.ParaRecords.Add(New PrintLayout.ParaRecord With {.Position = CInt(f(0)), .LeftIndent = CInt(f(1)), .HangingIndent = CInt(f(2)), .Back = Color.FromArgb(CInt(f(3))), .Tabs = tabs})
                Next
            End If
            Dim tm = Regex.Match(rtf, "\{\\\*\\txtargets ([^}]*)\}")
            If tm.Success Then
                For Each item In tm.Groups(1).Value.Split(";"c)
                    Dim f = item.Trim().Split(" "c)
                    If f.Length < 3 Then Continue For
                    result.Targets.Add(New DocumentTarget(Encoding.UTF8.GetString(Convert.FromBase64String(f(2)))) With {.Start = CInt(f(0)), .ID = CInt(f(1))})
                Next
            End If
            result.Body = Regex.Replace(sb.ToString(), "\{\\\*\\tx(textlength|paras|targets) [^}]*\}", "")
            Return result
        End Function

        Private Shared Function ReadPict(ByVal group As String) As Image
            Try
                Dim words = Regex.Matches(group, "\\([a-z]+)(-?\d+)?")
                Dim blip As String = "", sx As Integer = 100, sy As Integer = 100
                Dim gw As Integer = 0, gh As Integer = 0
                For Each w As Match In words
                    Dim v As Integer = If(w.Groups(2).Success, CInt(w.Groups(2).Value), 0)
                    Select Case w.Groups(1).Value
                        Case "pngblip", "jpegblip", "emfblip", "wmetafile", "dibitmap", "wbitmap" : blip = w.Groups(1).Value
                        Case "picscalex" : sx = v
                        Case "picscaley" : sy = v
                        Case "picwgoal" : gw = v
                        Case "pichgoal" : gh = v
                    End Select
                Next
                ' Only PNG, JPEG and EMF pictures become images again. A WMF or bitmap \pict group
                ' in loaded RTF gives Nothing here, although Parse still puts its placeholder into
                ' Body. TX Text Control itself loads such pictures.
                If blip <> "pngblip" AndAlso blip <> "jpegblip" AndAlso blip <> "emfblip" Then Return Nothing
                ' The data: the hex digits after the last control word.
                Dim body As String = Regex.Replace(group.Substring(1, group.Length - 2), "\\[a-z]+-?\d* ?|\{[^{}]*\}", "")
                Dim hexOnly As New StringBuilder()
                For Each c As Char In body
                    If Uri.IsHexDigit(c) Then hexOnly.Append(c)
                Next
                Dim n As Integer = hexOnly.Length \ 2
                Dim data(n - 1) As Byte
                For k As Integer = 0 To n - 1
                    data(k) = Convert.ToByte(hexOnly.ToString(k * 2, 2), 16)
                Next
                Dim img As New Image()
                img.SetData(data)
                If gw > 0 AndAlso gh > 0 Then img.NaturalTwips = New Size(gw, gh)
                img.HorizontalScaling = sx
                img.VerticalScaling = sy
                Return img
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>Reads the text of a header group; PAGE fields become page-number fields.</summary>
        Private Shared Function ReadHeader(ByVal group As String, ByVal owner As TextControl, ByVal type As HeaderFooterType) As HeaderFooter
            Dim h As New HeaderFooter(owner, type)
            Dim text As New StringBuilder()
            Dim i As Integer = 1
            While i < group.Length - 1
                Dim c As Char = group(i)
                If c = "{"c Then
                    Dim e As Integer = GroupEnd(group, i)
                    Dim inner As String = group.Substring(i, e - i)
                    If inner.StartsWith("{\field", StringComparison.Ordinal) AndAlso inner.Contains("PAGE") Then
                        Dim f As New PageNumberField()
                        Dim ms = Regex.Match(inner, "\\\\txstart (-?\d+)")
                        If ms.Success Then f.StartNumber = CInt(ms.Groups(1).Value)
                        If inner.Contains("\\* roman") Then f.NumberFormat = NumberFormat.RomanNumbers
                        If inner.Contains("\\* ROMAN") Then f.NumberFormat = NumberFormat.CapitalRomanNumbers
                        If inner.Contains("\\* alphabetic") Then f.NumberFormat = NumberFormat.Letters
                        If inner.Contains("\\* ALPHABETIC") Then f.NumberFormat = NumberFormat.CapitalLetters
                        f.Position = text.Length
                        h.PageNumberFields.List.Add(f)
                        i = e
                    ElseIf inner.StartsWith("{\*", StringComparison.Ordinal) OrElse inner.StartsWith("{\field", StringComparison.Ordinal) Then
                        i = e
                    Else
                        i += 1
                    End If
                    Continue While
                End If
                If c = "}"c Then
                    i += 1
                    Continue While
                End If
                If c = "\"c Then
                    Dim m = Regex.Match(group.Substring(i), "^\\([a-z]+)(-?\d+)? ?|^\\'([0-9a-fA-F]{2})|^\\(.)")
                    If m.Groups(1).Success Then
                        ' Only \tab and \line become text, with \line read as a space; \par and
                        ' every other control word are dropped. A header of several paragraphs
                        ' therefore loads as one line, whereas a TX Text Control header keeps its
                        ' paragraphs.
                        Select Case m.Groups(1).Value
                            Case "tab" : text.Append(vbTab)
                            Case "line" : text.Append(" ")
                        End Select
                    ElseIf m.Groups(3).Success Then
                        text.Append(ChrW(Convert.ToInt32(m.Groups(3).Value, 16)))
                    ElseIf m.Groups(4).Success Then
                        text.Append(m.Groups(4).Value)
                    End If
                    i += Math.Max(1, m.Length)
                    Continue While
                End If
                If c <> vbCr(0) AndAlso c <> vbLf(0) Then text.Append(c)
                i += 1
            End While
            h.Text = text.ToString()
            Return h
        End Function
    End Class

End Namespace
