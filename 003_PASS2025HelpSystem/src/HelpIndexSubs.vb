Imports System.IO
Friend Module HelpIndexSubs
    'The two index files hold HelpIndexType field by field, in the order the structures declare them, with
    'FileReadWriter's binary primitives (Integer = Int32, String = length-prefixed UTF-8). Arrays are 1-based.
    '
    'HelpNumIndex.dat (chapter index)
    '  Integer TopicType
    '  Integer NumOutlineGroups (= GroupOutline.NumGroups)
    '    per group:         String Name, String AllProcList, Integer NumSubGroups
    '      per subgroup:    String Name, String ProcList, Integer NumSubSubGroups
    '        per sub-sub:   String Name, String ProcList
    '  Integer NumChapters
    '    per chapter:       String Title, Integer ProcNum, String PDF, String PASSLongTitle, String BookMarkNum,
    '                       Integer NumTopics, per topic: String Topics(t), Integer ID(t) (page in the chapter PDF)
    '  Integer NumTopics, per topic: String Topics(i)
    'HelpIndex.dat (keyword index, sorted by Keyword)
    '  Integer NumEntries
    '    per entry:         String Bookmark, String Keyword, String Chapter (a chapter's BookMarkNum),
    '                       Integer Page (1-based), Integer TopicGroup, String Topic
    'A chapter's PDF is <PDF folder>\<BookMarkNum>.pdf, the PDF folder being ChapterIndex().PDF if not "" else GloPDFPath.

    Friend Const ChapterIndexFileName As String = "HelpNumIndex.dat"
    Friend Const KeywordIndexFileName As String = "HelpIndex.dat"

    Friend Function LoadHelpIndex(IndexPath As String) As HelpIndexType
        Dim HelpIndex As New HelpIndexType
        Dim F As New FileReadWriter
        Dim i, j, k As Integer

        F.FileOpen(FileOpenMode.Binary_Input, Path.Combine(IndexPath, ChapterIndexFileName))
        Try
            With HelpIndex
                .TopicType = F.GetInteger()
                .NumOutlineGroups = F.GetInteger()
                .GroupOutline.NumGroups = .NumOutlineGroups
                ReDim .GroupOutline.Group(.NumOutlineGroups)
                For i = 1 To .NumOutlineGroups
                    With .GroupOutline.Group(i)
                        .Name = F.GetString()
                        .AllProcList = F.GetString()
                        .NumSubGroups = F.GetInteger()
                        ReDim .SubGroup(.NumSubGroups)
                        For j = 1 To .NumSubGroups
                            With .SubGroup(j)
                                .Name = F.GetString()
                                .ProcList = F.GetString()
                                .NumSubSubGroups = F.GetInteger()
                                ReDim .SubSubGroup(.NumSubSubGroups)
                                For k = 1 To .NumSubSubGroups
                                    .SubSubGroup(k).Name = F.GetString()
                                    .SubSubGroup(k).ProcList = F.GetString()
                                Next k
                            End With
                        Next j
                    End With
                Next i
                .NumChapters = F.GetInteger()
                ReDim .ChapterIndex(.NumChapters)
                For i = 1 To .NumChapters
                    With .ChapterIndex(i)
                        .Title = F.GetString()
                        .ProcNum = F.GetInteger()
                        .PDF = F.GetString()
                        .PASSLongTitle = F.GetString()
                        .BookMarkNum = F.GetString()
                        .NumTopics = F.GetInteger()
                        ReDim .Topics(.NumTopics)
                        ReDim .ID(.NumTopics)
                        For j = 1 To .NumTopics
                            .Topics(j) = F.GetString()
                            .ID(j) = F.GetInteger()
                        Next j
                    End With
                Next i
                .NumTopics = F.GetInteger()
                ReDim .Topics(.NumTopics)
                For i = 1 To .NumTopics
                    .Topics(i) = F.GetString()
                Next i
            End With
        Finally
            F.FileClose()
        End Try

        F.FileOpen(FileOpenMode.Binary_Input, Path.Combine(IndexPath, KeywordIndexFileName))
        Try
            With HelpIndex
                .NumEntries = F.GetInteger()
                ReDim .Index(.NumEntries)
                For i = 1 To .NumEntries
                    .Index(i).Bookmark = F.GetString()
                    .Index(i).Keyword = F.GetString()
                    .Index(i).Chapter = F.GetString()
                    .Index(i).Page = F.GetInteger()
                    .Index(i).TopicGroup = F.GetInteger()
                    .Index(i).Topic = F.GetString()
                Next i
            End With
        Finally
            F.FileClose()
        End Try
        Return HelpIndex
    End Function

    Friend Sub SaveHelpIndex(IndexPath As String, ByRef HelpIndex As HelpIndexType)
        'Writes the two index files in the layout LoadHelpIndex reads (used by the help data generator)
        Dim F As New FileReadWriter
        Dim i, j, k As Integer

        Directory.CreateDirectory(IndexPath)
        F.FileOpen(FileOpenMode.Binary_Output, Path.Combine(IndexPath, ChapterIndexFileName))
        Try
            With HelpIndex
                F.FilePut(.TopicType)
                F.FilePut(.NumOutlineGroups)
                For i = 1 To .NumOutlineGroups
                    With .GroupOutline.Group(i)
                        F.FilePut(If(.Name, ""))
                        F.FilePut(If(.AllProcList, ""))
                        F.FilePut(.NumSubGroups)
                        For j = 1 To .NumSubGroups
                            With .SubGroup(j)
                                F.FilePut(If(.Name, ""))
                                F.FilePut(If(.ProcList, ""))
                                F.FilePut(.NumSubSubGroups)
                                For k = 1 To .NumSubSubGroups
                                    F.FilePut(If(.SubSubGroup(k).Name, ""))
                                    F.FilePut(If(.SubSubGroup(k).ProcList, ""))
                                Next k
                            End With
                        Next j
                    End With
                Next i
                F.FilePut(.NumChapters)
                For i = 1 To .NumChapters
                    With .ChapterIndex(i)
                        F.FilePut(If(.Title, ""))
                        F.FilePut(.ProcNum)
                        F.FilePut(If(.PDF, ""))
                        F.FilePut(If(.PASSLongTitle, ""))
                        F.FilePut(If(.BookMarkNum, ""))
                        F.FilePut(.NumTopics)
                        For j = 1 To .NumTopics
                            F.FilePut(If(.Topics(j), ""))
                            F.FilePut(.ID(j))
                        Next j
                    End With
                Next i
                F.FilePut(.NumTopics)
                For i = 1 To .NumTopics
                    F.FilePut(If(.Topics(i), ""))
                Next i
            End With
        Finally
            F.FileClose()
        End Try

        F.FileOpen(FileOpenMode.Binary_Output, Path.Combine(IndexPath, KeywordIndexFileName))
        Try
            With HelpIndex
                F.FilePut(.NumEntries)
                For i = 1 To .NumEntries
                    F.FilePut(If(.Index(i).Bookmark, ""))
                    F.FilePut(If(.Index(i).Keyword, ""))
                    F.FilePut(If(.Index(i).Chapter, ""))
                    F.FilePut(.Index(i).Page)
                    F.FilePut(.Index(i).TopicGroup)
                    F.FilePut(If(.Index(i).Topic, ""))
                Next i
            End With
        Finally
            F.FileClose()
        End Try
    End Sub

    Friend Function FindChapter(ByRef HelpIndex As HelpIndexType, ChapterKey As String) As Integer
        'Returns the chapter whose BookMarkNum is ChapterKey (0 if none)
        Dim i As Integer
        For i = 1 To HelpIndex.NumChapters
            If StrComp(HelpIndex.ChapterIndex(i).BookMarkNum, ChapterKey, CompareMethod.Text) = 0 Then Return i
        Next i
        Return 0
    End Function

    Friend Function FindBookmark(ByRef HelpIndex As HelpIndexType, Bookmark As String, ByRef Chapter As Integer, ByRef Page As Integer) As Boolean
        'Looks up a bookmark sent by the main program: "" is the first page of the first chapter; otherwise an index
        'entry's Bookmark, then a chapter's BookMarkNum, Title or ProcNum (at page 1). Returns False if nothing matches.
        Dim i As Integer
        Bookmark = Trim(Bookmark)
        If Len(Bookmark) > 1 AndAlso Left(Bookmark, 1) = DoubleQuote AndAlso Right(Bookmark, 1) = DoubleQuote Then
            Bookmark = Trim(Mid(Bookmark, 2, Len(Bookmark) - 2))
        End If
        Chapter = 0
        Page = 1
        If HelpIndex.NumChapters < 1 Then Return False
        If Bookmark = "" Then
            Chapter = 1
            Return True
        End If
        For i = 1 To HelpIndex.NumEntries
            If StrComp(HelpIndex.Index(i).Bookmark, Bookmark, CompareMethod.Text) = 0 Then
                Chapter = FindChapter(HelpIndex, HelpIndex.Index(i).Chapter)
                Page = HelpIndex.Index(i).Page
                If Chapter > 0 Then Return True
            End If
        Next i
        Page = 1
        For i = 1 To HelpIndex.NumChapters
            With HelpIndex.ChapterIndex(i)
                If StrComp(.BookMarkNum, Bookmark, CompareMethod.Text) = 0 Or StrComp(.Title, Bookmark, CompareMethod.Text) = 0 Or (IsNumeric(Bookmark) AndAlso Val(Bookmark) = .ProcNum) Then
                    Chapter = i
                    Return True
                End If
            End With
        Next i
        Chapter = 0
        Return False
    End Function

    Friend Function ChapterPDFFile(ByRef HelpIndex As HelpIndexType, Chapter As Integer) As String
        'The chapter's PDF file: <BookMarkNum>.pdf in the chapter's own folder if it has one, else in GloPDFPath
        'pdfium opens the file itself, so the separators must be the system's own (GloPDFPath is built with "\")
        Dim Folder As String = GloPDFPath
        If HelpIndex.ChapterIndex(Chapter).PDF <> "" Then Folder = HelpIndex.ChapterIndex(Chapter).PDF
        Return Replace(Path.Combine(Folder, HelpIndex.ChapterIndex(Chapter).BookMarkNum & ".pdf"), "\", Path.DirectorySeparatorChar)
    End Function

End Module
