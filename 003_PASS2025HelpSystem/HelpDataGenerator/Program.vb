Imports PASS2025_Help_System

''' <summary>
''' Writes the sample help data set: two chapters (PDF\100.pdf with 3 pages, PDF\200.pdf with 2 pages), an outline
''' of one group with two subgroups (one of them with a sub-subgroup), and five keyword index entries.
''' The index files are written by the viewer's own SaveHelpIndex, so they follow the layout LoadHelpIndex reads.
''' </summary>
Module Program

    Private Structure SamplePage
        Public Bookmark As String
        Public Keyword As String
        Public Topic As String
    End Structure

    Function Main(Args As String()) As Integer
        ' The output folder is the first argument if one is given, else HelpData one level above
        ' the current directory; a relative path resolves against the current directory, which is
        ' the full path printed at the end.
        Dim OutPath As String = If(Args.Length > 0, Args(0), Path.Combine("..", "HelpData"))
        ' Each inner array is one chapter, in the same order as ChapterKeys and ChapterTitles, so
        ' position c - 1 in all three arrays describes chapter c.
        Dim Chapters()() As SamplePage = {
            New SamplePage() {
                Page("Introduction", "Introduction", "Introduction"),
                Page("ChiSquare", "Chi-Square Test", "Chi-Square Test"),
                Page("Save_Slices", "Saving Slices", "Saving Slices")},
            New SamplePage() {
                Page("PLOTS-INTRO", "Plots", "Plots Introduction"),
                Page("Mortality Menu", "Mortality Menu", "Mortality Menu")}}
        ' Each key is both the chapter's BookMarkNum, which names its PDF file and links index
        ' entries to it, and, through CInt, its ProcNum, which the outline ProcLists refer to, so
        ' the keys must be numeric.
        Dim ChapterKeys() As String = {"100", "200"}
        Dim ChapterTitles() As String = {"Getting Started", "Plots"}
        Dim HelpIndex As New HelpIndexType
        Dim Entries As New List(Of IndexEntryType)
        Dim c, p As Integer

        With HelpIndex
            .TopicType = 1
            .NumOutlineGroups = 1
            .GroupOutline.NumGroups = 1
            ' The index arrays are 1-based, so ReDim X(n) makes n + 1 slots and slot 0 stays
            ' unused.
            ReDim .GroupOutline.Group(1)
            With .GroupOutline.Group(1)
                .Name = "Help Topics"
                .AllProcList = "100,200"
                .NumSubGroups = 2
                ReDim .SubGroup(2)
                .SubGroup(1).Name = "Basics"
                .SubGroup(1).ProcList = "100"
                .SubGroup(1).NumSubSubGroups = 0
                ' A subgroup with no sub-subgroups still gets an array, holding only the unused
                ' slot 0.
                ReDim .SubGroup(1).SubSubGroup(0)
                .SubGroup(2).Name = "Graphics"
                .SubGroup(2).ProcList = "200"
                .SubGroup(2).NumSubSubGroups = 1
                ReDim .SubGroup(2).SubSubGroup(1)
                .SubGroup(2).SubSubGroup(1).Name = "Plot Types"
                .SubGroup(2).SubSubGroup(1).ProcList = "200"
            End With
            .NumChapters = Chapters.Length
            ReDim .ChapterIndex(.NumChapters)
            ' The index-wide topic list has one entry per chapter, holding the chapter title.
            .NumTopics = Chapters.Length
            ReDim .Topics(.NumTopics)
            For c = 1 To Chapters.Length
                .Topics(c) = ChapterTitles(c - 1)
                With .ChapterIndex(c)
                    .Title = ChapterTitles(c - 1)
                    .ProcNum = CInt(ChapterKeys(c - 1))
                    ' An empty PDF folder makes the viewer look in its default PDF folder, and an
                    ' empty PASSLongTitle makes it show Title instead.
                    .PDF = ""
                    .PASSLongTitle = ""
                    .BookMarkNum = ChapterKeys(c - 1)
                    .NumTopics = Chapters(c - 1).Length
                    ReDim .Topics(.NumTopics)
                    ReDim .ID(.NumTopics)
                    For p = 1 To .NumTopics
                        .Topics(p) = Chapters(c - 1)(p - 1).Topic
                        ' A topic's ID is its 1-based page in the chapter PDF, so the n-th sample
                        ' page of a chapter is page n of the file WritePDF writes for it.
                        .ID(p) = p
                        Dim Entry As New IndexEntryType
                        Entry.Bookmark = Chapters(c - 1)(p - 1).Bookmark
                        Entry.Keyword = Chapters(c - 1)(p - 1).Keyword
                        ' Chapter holds the chapter key rather than its position; the viewer turns
                        ' it back into a position by matching BookMarkNum.
                        Entry.Chapter = ChapterKeys(c - 1)
                        Entry.Page = p
                        Entry.TopicGroup = c
                        Entry.Topic = Chapters(c - 1)(p - 1).Topic
                        Entries.Add(Entry)
                    Next p
                End With
            Next c
            ' The keyword index is kept sorted by keyword, ignoring case: the five sample keywords
            ' end up as Chi-Square Test, Introduction, Mortality Menu, Plots, Saving Slices.
            Entries.Sort(Function(a, b) String.Compare(a.Keyword, b.Keyword, StringComparison.OrdinalIgnoreCase))
            .NumEntries = Entries.Count
            ReDim .Index(.NumEntries)
            For p = 1 To Entries.Count
                .Index(p) = Entries(p - 1)
            Next p
        End With
        ' SaveHelpIndex creates the HelpIndex folder itself, while the PDF folder is created just
        ' below.
        SaveHelpIndex(Path.Combine(OutPath, "HelpIndex"), HelpIndex)

        Directory.CreateDirectory(Path.Combine(OutPath, "PDF"))
        For c = 1 To Chapters.Length
            WritePDF(Path.Combine(OutPath, "PDF", ChapterKeys(c - 1) & ".pdf"), ChapterKeys(c - 1), ChapterTitles(c - 1), Chapters(c - 1))
        Next c
        Console.WriteLine("Help data written to " & Path.GetFullPath(OutPath))
        Return 0
    End Function

    ''' <summary>
    ''' Assigning to Page sets the function's implicit return value, so the filled structure is
    ''' returned without a Return statement.
    ''' </summary>
    Private Function Page(Bookmark As String, Keyword As String, Topic As String) As SamplePage
        Page.Bookmark = Bookmark
        Page.Keyword = Keyword
        Page.Topic = Topic
    End Function

    Private Sub WritePDF(FileName As String, ChapterKey As String, ChapterTitle As String, Pages() As SamplePage)
        'A plain PDF 1.4: Letter pages, the standard Helvetica fonts, one content stream per page
        Dim Objects As New List(Of String)
        Dim NumPages As Integer = Pages.Length
        Dim Kids As New StringBuilder
        Dim i As Integer

        ' An object's number is its position in Objects plus one: 1 catalog, 2 page tree, 3
        ' Helvetica (F1), 4 Helvetica-Bold (F2), then page i is object 5 + 2i and its content
        ' stream 6 + 2i; with 3 pages the kids are 5, 7, 9 and the streams 6, 8, 10.
        Objects.Add("<< /Type /Catalog /Pages 2 0 R >>")
        For i = 0 To NumPages - 1
            Kids.Append((5 + 2 * i) & " 0 R ")
        Next i
        Objects.Add("<< /Type /Pages /Kids [" & Kids.ToString().TrimEnd() & "] /Count " & NumPages & " >>")
        Objects.Add("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica >>")
        Objects.Add("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica-Bold >>")
        For i = 0 To NumPages - 1
            ' Coordinates are points from the bottom-left of the 612 x 792 page: a shaded band
            ' across the top 60 points, a rule under the topic, body lines from y 560 with
            ' 20-point leading (each T* moves down one line) and the page number near the bottom.
            Dim Content As String =
                "0.82 0.88 0.97 rg 0 732 612 60 re f" & vbLf &
                "0.2 0.3 0.6 rg 72 600 468 3 re f" & vbLf &
                "0 g BT /F2 16 Tf 40 756 Td (" & PdfText(ChapterTitle) & ") Tj ET" & vbLf &
                "BT /F2 30 Tf 72 620 Td (" & PdfText(Pages(i).Topic) & ") Tj ET" & vbLf &
                "BT /F1 14 Tf 72 560 Td 20 TL (Bookmark: " & PdfText(Pages(i).Bookmark) & ") Tj T* " &
                "(Chapter " & ChapterKey & ", page " & (i + 1) & " of " & NumPages & ") Tj T* T* " &
                "(This page belongs to the sample help data shipped with the help viewer.) Tj T* " &
                "(Keyword: " & PdfText(Pages(i).Keyword) & ") Tj ET" & vbLf &
                "BT /F1 11 Tf 290 40 Td (Page " & (i + 1) & ") Tj ET" & vbLf
            Objects.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 612 792] /Resources << /Font << /F1 3 0 R /F2 4 0 R >> >> /Contents " & (6 + 2 * i) & " 0 R >>")
            ' The stream is written in ASCII, one byte per character, so the character count of
            ' Content is its length in bytes; the trailing vbLf of Content separates it from
            ' endstream.
            Objects.Add("<< /Length " & Content.Length & " >>" & vbLf & "stream" & vbLf & Content & "endstream")
        Next i

        Dim Pdf As New StringBuilder("%PDF-1.4" & vbLf)
        Dim Offsets As New List(Of Integer)
        For i = 0 To Objects.Count - 1
            ' The offset is taken before the object is appended, so it is the byte position of its
            ' "n 0 obj" line, which the xref table must point to.
            Offsets.Add(Pdf.Length)
            Pdf.Append((i + 1) & " 0 obj" & vbLf & Objects(i) & vbLf & "endobj" & vbLf)
        Next i
        Dim XrefStart As Integer = Pdf.Length
        ' The xref table starts with the free entry for object 0, hence a count and /Size of
        ' Objects.Count + 1; each entry, including its trailing space and vbLf, is exactly 20
        ' bytes.
        Pdf.Append("xref" & vbLf & "0 " & (Objects.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
        For Each Offset As Integer In Offsets
            Pdf.Append(Offset.ToString("0000000000") & " 00000 n " & vbLf)
        Next
        ' startxref gives the byte offset of the "xref" keyword, recorded before the table was
        ' appended.
        Pdf.Append("trailer" & vbLf & "<< /Size " & (Objects.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & XrefStart & vbLf & "%%EOF" & vbLf)
        File.WriteAllText(FileName, Pdf.ToString(), Encoding.ASCII)
    End Sub

    Private Function PdfText(S As String) As String
        ' Backslashes are escaped first so the backslashes added before parentheses are not
        ' doubled again: "a(b)" becomes "a\(b\)".
        Return S.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)")
    End Function

End Module
