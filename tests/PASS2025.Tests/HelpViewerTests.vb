Imports System.IO
Imports PASS2025_Help_System

''' <summary>
''' The help viewer (003): the shipped index files read through LoadHelpIndex, the bookmark lookup the main
''' program's requests go through, the page display of HelpDisplayFrm (pdfium through Docnet.Core), and the
''' managed ini path behind GetIniString/WriteIniString/SaveWindowPlacement.
''' </summary>
Public Class HelpViewerTests

    ''' <summary>
    ''' The test output folder: the shipped HelpIndex and PDF folders are looked for under it, and
    ''' every test here builds its paths from it.
    ''' </summary>
    Private Shared ReadOnly OutputPath As String = AppDomain.CurrentDomain.BaseDirectory

    ''' <summary>
    ''' Sets the shared GloPDFPath on each call, before the index is read, so every caller sees the
    ''' output folder's PDFs whatever an earlier test left in that global.
    ''' </summary>
    Private Shared Function ShippedIndex() As HelpIndexType
        GloPDFPath = Path.Combine(OutputPath, "PDF")
        Return LoadHelpIndex(Path.Combine(OutputPath, "HelpIndex"))
    End Function

    <Fact>
    Public Sub ShippedIndexFilesLoadInDeclarationOrder()
        ' The index arrays are read from 1 upward, so Group(1), ChapterIndex(1) and Index(1) are
        ' the first items loaded, and the counts below are those of the shipped files.
        Dim HelpIndex As HelpIndexType = ShippedIndex()

        Assert.Equal(1, HelpIndex.NumOutlineGroups)
        Assert.Equal(2, HelpIndex.GroupOutline.Group(1).NumSubGroups)
        Assert.Equal("Graphics", HelpIndex.GroupOutline.Group(1).SubGroup(2).Name)
        Assert.Equal("200", HelpIndex.GroupOutline.Group(1).SubGroup(2).SubSubGroup(1).ProcList)
        ' Chapter 2 ties the other tables together: its ProcNum 200 and BookMarkNum "200" match
        ' the ProcList "200" of the Graphics subgroup checked above.
        Assert.Equal(2, HelpIndex.NumChapters)
        Assert.Equal("Plots", HelpIndex.ChapterIndex(2).Title)
        Assert.Equal(200, HelpIndex.ChapterIndex(2).ProcNum)
        Assert.Equal("200", HelpIndex.ChapterIndex(2).BookMarkNum)
        Assert.Equal(3, HelpIndex.ChapterIndex(1).NumTopics)
        Assert.Equal("Saving Slices", HelpIndex.ChapterIndex(1).Topics(3))
        Assert.Equal(3, HelpIndex.ChapterIndex(1).ID(3))
        Assert.Equal(2, HelpIndex.NumTopics)
        Assert.Equal("Plots", HelpIndex.Topics(2))
        Assert.Equal(5, HelpIndex.NumEntries)
        Assert.Equal("Chi-Square Test", HelpIndex.Index(1).Keyword)
        Assert.Equal("ChiSquare", HelpIndex.Index(1).Bookmark)
        Assert.Equal("100", HelpIndex.Index(1).Chapter)
        Assert.Equal(2, HelpIndex.Index(1).Page)
        Assert.Equal("Saving Slices", HelpIndex.Index(5).Topic)
    End Sub

    ''' <summary>
    ''' The cases show how lookup treats its input: surrounding quotes and surrounding spaces are
    ''' ignored, an empty bookmark gives chapter 1 page 1, and a chapter's number ("200") gives its
    ''' first page.
    ''' </summary>
    <Theory>
    <InlineData("ChiSquare", 1, 2)>
    <InlineData("plots-intro", 2, 1)>
    <InlineData("""Mortality Menu""", 2, 2)>
    <InlineData(" Save_Slices ", 1, 3)>
    <InlineData("", 1, 1)>
    <InlineData("200", 2, 1)>
    Public Sub KnownBookmarksGiveChapterAndPage(Bookmark As String, Chapter As Integer, Page As Integer)
        Dim HelpIndex As HelpIndexType = ShippedIndex()
        Dim FoundChapter, FoundPage As Integer

        ' FindBookmark returns whether it matched and fills chapter and page through its ByRef
        ' arguments; the chapter it gives must also name a PDF file that exists.
        Assert.True(FindBookmark(HelpIndex, Bookmark, FoundChapter, FoundPage))
        Assert.Equal(Chapter, FoundChapter)
        Assert.Equal(Page, FoundPage)
        Assert.True(File.Exists(ChapterPDFFile(HelpIndex, FoundChapter)))
    End Sub

    <Theory>
    <InlineData("NoSuchTopic")>
    <InlineData("HelpPages\SearchRecord.html")>
    Public Sub UnknownBookmarksAreNotFound(Bookmark As String)
        Dim HelpIndex As HelpIndexType = ShippedIndex()
        ' FoundChapter starts at -1, so the check below shows that a miss writes 0 rather than
        ' leaving the argument untouched.
        Dim FoundChapter As Integer = -1, FoundPage As Integer

        Assert.False(FindBookmark(HelpIndex, Bookmark, FoundChapter, FoundPage))
        Assert.Equal(0, FoundChapter)
    End Sub

    <Fact>
    Public Sub DisplayBookmarkRendersThatPage()
        ' These globals are set before Show, because Load reads the index and shows the first page
        ' as soon as the form appears.
        GloNumPDF = 1000
        GloIndexPath = Path.Combine(OutputPath, "HelpIndex")
        GloPDFPath = Path.Combine(OutputPath, "PDF")
        GloMessage = ""
        Using Frm As New HelpDisplayFrm
            Frm.Show()  'Load reads the index and shows the first page
            Assert.Equal(5, Frm.HelpIndex.NumEntries)
            ' Assert.True with a message, so a failure reports the title and page label that were
            ' actually shown.
            Assert.True("Page 1 of 3" = Frm.lblPage.Text, Frm.lblTitle.Text & " " & Frm.lblPage.Text)

            ' Without quotes the same topic still resolves to chapter 2 page 2; that chapter has
            ' two pages, hence "Page 2 of 2".
            Frm.DisplayBookmark("Mortality Menu")
            Assert.Equal("Page 2 of 2", Frm.lblPage.Text)
            Assert.NotNull(Frm.picPage.Image)
            'the page is drawn on white, with dark text in it
            Dim PageImage As Bitmap = CType(Frm.picPage.Image, Bitmap)
            Dim DarkPixels As Integer = 0
            ' Samples every second row and column, about a quarter of the pixels, and counts those
            ' with brightness under 0.2 as text.
            For y As Integer = 0 To PageImage.Height - 1 Step 2
                For x As Integer = 0 To PageImage.Width - 1 Step 2
                    If PageImage.GetPixel(x, y).GetBrightness() < 0.2 Then DarkPixels += 1
                Next
            Next
            Assert.True(DarkPixels > 200, "dark pixels: " & DarkPixels)
            ' One point near the right edge, halfway down, must be almost white, showing the page
            ' is drawn on a white background.
            Assert.True(PageImage.GetPixel(PageImage.Width - 2, PageImage.Height \ 2).GetBrightness() > 0.95)

            ' A failed lookup keeps the current page label and only changes the title, which must
            ' start with "Topic not found".
            Frm.DisplayBookmark("NoSuchTopic")
            Assert.Equal("Page 2 of 2", Frm.lblPage.Text)
            Assert.StartsWith("Topic not found", Frm.lblTitle.Text)
            Frm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub IniStringsRoundTripThroughManagedPath()
        ' The GUID in "N" format gives a folder name no other run shares; the Finally block
        ' removes it again.
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "HelpViewerTests_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        Try
            GloWindowIniFile = Path.Combine(Folder, "Windows.ini")
            GloOptionsIniFile = Path.Combine(Folder, "Options.ini")
            ' The file holds a comment line, a padded key, a blank line and a second section with
            ' the same key, so the lookups below show that sections are kept apart.
            File.WriteAllLines(GloOptionsIniFile, {"; options", "[Options]", " Zoom = 3 ", "", "[Other]", "Zoom=4"})

            ' Section and key match regardless of case, and the value is trimmed: "options"/"ZOOM"
            ' gives "3", not the "4" under [Other].
            Assert.Equal("3", GetIniString(IniFileType.Options, "options", "ZOOM", "1"))
            Assert.Equal("7", GetIniString(IniFileType.Options, "Options", "Missing", "7"))
            ' Windows.ini does not exist yet, so the default comes back instead of an error.
            Assert.Equal("7", GetIniString(IniFileType.Window, "HelpDisplayFrm", "Left", "7"))

            Using Frm As New Form
                Frm.Name = "HelpDisplayFrm"
                Frm.StartPosition = FormStartPosition.Manual
                Frm.Bounds = New Rectangle(40, 50, 600, 400)
                SaveWindowPlacement(Frm)
                Frm.Bounds = New Rectangle(45, 55, 700, 500)
                ' The second save replaces the first values rather than adding lines; the count of
                ' "Left=" lines below checks this.
                SaveWindowPlacement(Frm)
            End Using
            WriteIniString(IniFileType.Window, "HelpDisplayFrm", "SplitterDistance", "250")
            WriteIniString(IniFileType.Options, "Options", "Zoom", "2")

            Assert.Equal("45", GetIniString(IniFileType.Window, "HelpDisplayFrm", "Left", "0"))
            Assert.Equal("55", GetIniString(IniFileType.Window, "HelpDisplayFrm", "Top", "0"))
            Assert.Equal("700", GetIniString(IniFileType.Window, "HelpDisplayFrm", "Width", "0"))
            Assert.Equal("500", GetIniString(IniFileType.Window, "HelpDisplayFrm", "Height", "0"))
            Assert.Equal("250", GetIniString(IniFileType.Window, "HelpDisplayFrm", "SplitterDistance", "0"))
            Assert.Equal(1, File.ReadAllLines(GloWindowIniFile).Count(Function(l) l.StartsWith("Left=")))
            Assert.Equal("2", GetIniString(IniFileType.Options, "Options", "Zoom", "1"))
            ' Writing Zoom under [Options] leaves the same key under [Other] unchanged.
            Assert.Equal("4", GetIniString(IniFileType.Options, "Other", "Zoom", "1"))

            'a folder that does not exist: nothing is written and nothing is thrown, as with the Windows call
            GloWindowIniFile = Path.Combine(Folder, "Missing", "Windows.ini")
            ' The parent folder "Missing" is never created, so the write has nowhere to go.
            WriteIniString(IniFileType.Window, "HelpDisplayFrm", "Left", "1")
            Assert.False(File.Exists(GloWindowIniFile))
        Finally
            Directory.Delete(Folder, True)
        End Try
    End Sub

    ''' <summary>
    ''' An object file written by FilePutObject reads back through FileGetObject with the values it holds; a file that holds a type
    ''' an object file does not hold (here a System.Version) is refused and the file closed.
    ''' </summary>
    <Fact>
    Public Sub ObjectFilesReadTheirValuesAndRefuseOtherTypes()
        ' A GUID-named temporary file keeps runs apart; File.Delete in Finally does not throw if
        ' the file was never written.
        Dim FileName As String = Path.Combine(Path.GetTempPath(), "HelpViewerTests_" & Guid.NewGuid().ToString("N") & ".obj")
        Try
            ' The values a Brush0Type holds: colours, bounds, a centre, positions, a number and a text.
            Dim Written As Object() = {New Color() {Color.Red, Color.FromArgb(10, 20, 30, 40)}, New RectangleF(1, 2, 3, 4), New PointF(5, 6), New Single() {0.0F, 0.5F, 1.0F}, 2, "Nodes", FileOpenMode.Object_Input}
            ' The writer is opened in Object_Output mode before FilePutObject and closed before
            ' the reader opens the same file.
            Dim Writer As New FileReadWriter
            Writer.FileOpen(FileOpenMode.Object_Output, FileName)
            Writer.FilePutObject(CType(Written, Object))
            Writer.FileClose()

            Dim Reader As New FileReadWriter
            Dim Read As Object = Nothing
            Reader.FileOpen(FileOpenMode.Object_Input, FileName)
            Reader.FileGetObject(Read)
            Reader.FileClose()
            ' Assert.Equal compares the arrays element by element, nested colour and single arrays
            ' included, so every value must come back equal.
            Assert.Equal(Written, CType(Read, Object()))

            Writer = New FileReadWriter
            ' Reopening for output replaces the earlier contents of the same file.
            Writer.FileOpen(FileOpenMode.Object_Output, FileName)
            Writer.FilePutObject(CType(New Version(1, 2), Object))
            Writer.FileClose()
            Reader = New FileReadWriter
            Read = Nothing
            Reader.FileOpen(FileOpenMode.Object_Input, FileName)
            ' Reading the Version fails with a SerializationException; the next two checks show
            ' Read stays Nothing and the reader is closed afterwards.
            Assert.Throws(Of Runtime.Serialization.SerializationException)(Sub() Reader.FileGetObject(Read))
            Assert.Null(Read)
            Assert.False(Reader.FileIsOpen)
        Finally
            File.Delete(FileName)
        End Try
    End Sub

End Class
