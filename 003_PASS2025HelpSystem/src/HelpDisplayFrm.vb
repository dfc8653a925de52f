Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports Docnet.Core
Imports Docnet.Core.Converters
Imports Docnet.Core.Models
''' <summary>
''' Every way of navigating, whether the contents tree, keyword list, search results, Previous/Next
''' or a bookmark, ends in ShowPage with a 1-based chapter position and a 1-based page number.
''' </summary>
Public Class HelpDisplayFrm

    Friend HelpIndex As HelpIndexType
    Private CurrentChapter As Integer         'chapter shown (0 = none yet)
    Private CurrentPage As Integer            'page shown, 1-based
    Private CurrentPageCount As Integer
    ''' <summary>
    ''' Pixel width of the last rendered page, compared by pnlPage_Resize to decide whether a new
    ''' render is needed.
    ''' </summary>
    Private RenderedWidth As Integer
    ''' <summary>
    ''' Set only once the index and both lists are filled, so a failed load saves no window
    ''' placement and resizing before then renders nothing.
    ''' </summary>
    Private IsLoaded As Boolean

    Private Sub HelpDisplayFrm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ScaleWindow(Me)
            RestoreWindowPlacement()
            ' The index must be loaded before the contents tree, keyword list and bookmark lookup
            ' use it; a missing or unreadable index file ends the program through AcroError.
            HelpIndex = LoadHelpIndex(GloIndexPath)
            FillContents()
            FillIndexList()
            IsLoaded = True
            DisplayBookmark(GloMessage)
        Catch ex As Exception
            AcroError()
        End Try
    End Sub

    Private Sub HelpDisplayFrm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If IsLoaded Then
            GloSplitterDistance = splMain.SplitterDistance
            SaveWindowPlacement(Me)
            WriteIniString(IniFileType.Window, Name, "SplitterDistance", Trim(GloSplitterDistance))
        End If
    End Sub

    Public Shared Sub AcroError()
        'Reports that the help viewer could not start (index files or page display) and ends the program
        GloErrMsg = "The help system could not be started." & vbCrLf & Err.Description
        GloErrMsgTitle = "Help"
        DisplayError()
        End
    End Sub

    Private Sub RestoreWindowPlacement()
        'Placement saved by SaveWindowPlacement; the first time the window is centred on the primary screen
        Dim WinLeft, WinTop, WinWidth, WinHeight As Integer
        Dim Area As Rectangle = Screen.PrimaryScreen.WorkingArea

        ' Each value comes from the ini file; the default size is the current size limited to the
        ' working area, and the default position centres it, e.g. width 1000 in a 1920-wide area
        ' gives left (1920 - 1000) \ 2 = 460.
        WinWidth = Val(GetIniString(IniFileType.Window, Name, "Width", Trim(Math.Min(Width, Area.Width))))
        WinHeight = Val(GetIniString(IniFileType.Window, Name, "Height", Trim(Math.Min(Height, Area.Height))))
        WinLeft = Val(GetIniString(IniFileType.Window, Name, "Left", Trim(Area.Left + (Area.Width - WinWidth) \ 2)))
        WinTop = Val(GetIniString(IniFileType.Window, Name, "Top", Trim(Area.Top + (Area.Height - WinHeight) \ 2)))
        AdjustWindowPlacementForOffScreen(WinLeft, WinTop, WinWidth, WinHeight)
        GloWindowLocation = New Rectangle(WinLeft, WinTop, WinWidth, WinHeight)
        Bounds = GloWindowLocation
        ' Maximizing after setting Bounds keeps the restored bounds for when the window is
        ' un-maximized.
        GloIsMaximized = Val(GetIniString(IniFileType.Window, Name, "WindowState", "0")) = FormWindowState.Maximized
        If GloIsMaximized Then WindowState = FormWindowState.Maximized
        GloSplitterDistance = Val(GetIniString(IniFileType.Window, Name, "SplitterDistance", Trim(splMain.SplitterDistance)))
        ' A saved distance is used only if it lies strictly between the two panel minimums;
        ' otherwise the designer's distance stays.
        If GloSplitterDistance > splMain.Panel1MinSize And GloSplitterDistance < splMain.Width - splMain.Panel2MinSize Then
            splMain.SplitterDistance = GloSplitterDistance
        End If
    End Sub

    Public Sub DisplayBookmark(Bookmark As String)
        'Shows the topic of a bookmark sent by the main program; an unknown one is looked for with Search
        Dim Chapter, Page As Integer

        If FindBookmark(HelpIndex, Bookmark, Chapter, Page) Then
            ShowPage(Chapter, Page)
        Else
            lblTitle.Text = "Topic not found: " & Bookmark
            tabNav.SelectedTab = tabSearch
            ' Quotes are stripped so a quoted bookmark is searched for by its text alone.
            txtSearch.Text = Trim(Replace(Bookmark, DoubleQuote, ""))
            SearchIndex(txtSearch.Text)
        End If
    End Sub

    Friend Sub ShowPage(Chapter As Integer, Page As Integer)
        'Shows a page (1-based) of a chapter's PDF, fitted to the width of the page pane
        Dim FileName As String = ChapterPDFFile(HelpIndex, Chapter)
        ' Kept so the previous bitmap can be disposed once it has been replaced.
        Dim OldImage As Image = picPage.Image

        CurrentChapter = Chapter
        With HelpIndex.ChapterIndex(Chapter)
            If .PASSLongTitle <> "" Then lblTitle.Text = .PASSLongTitle Else lblTitle.Text = .Title
        End With
        Try
            CursorWait()
            ' The pane width minus a scrollbar and an 8-pixel margin, at least 200: a 900-pixel
            ' pane with a 17-pixel scrollbar renders at 875 pixels.
            RenderedWidth = Math.Max(200, pnlPage.ClientSize.Width - SystemInformation.VerticalScrollBarWidth - 8)
            ' RenderPage may clamp Page and sets CurrentPageCount, so the label and buttons
            ' reflect the page actually shown.
            picPage.Image = RenderPage(FileName, Page, CurrentPageCount, RenderedWidth)
            CurrentPage = Page
            lblPage.Text = "Page " & Page & " of " & CurrentPageCount
            pnlPage.AutoScrollPosition = New Point(0, 0)
        Catch ex As Exception
            ' A page count of 0 disables Next and stops pnlPage_Resize from trying to render
            ' again.
            picPage.Image = Nothing
            CurrentPageCount = 0
            lblPage.Text = ""
            lblTitle.Text = "Page cannot be shown: " & FileName & " (" & ex.Message & ")"
        Finally
            CursorDefault()
        End Try
        ' On failure the image is Nothing, so the old bitmap is disposed in that case too.
        If OldImage IsNot Nothing AndAlso OldImage IsNot picPage.Image Then OldImage.Dispose()
        btnPrevious.Enabled = CurrentPage > 1
        btnNext.Enabled = CurrentPage < CurrentPageCount
    End Sub

    Private Function RenderPage(FileName As String, ByRef Page As Integer, ByRef PageCount As Integer, PixelWidth As Integer) As Bitmap
        'Renders the page with pdfium (Docnet.Core) on white; Page is kept within 1 to the page count (at most GloNumPDF)
        Dim PageScale As Double

        ' The document is opened twice: first at scale 1 to read the page width in points, then at
        ' the scale that makes that width PixelWidth, e.g. a 612-point page at 875 pixels gives a
        ' scale of about 1.43 and an image about 1132 pixels high.
        Using Doc = DocLib.Instance.GetDocReader(FileName, New PageDimensions(1.0))
            PageCount = Math.Min(Doc.GetPageCount(), GloNumPDF)
            ' Page is forced into 1 to PageCount: 5 becomes 3 for a 3-page file, 0 becomes 1.
            Page = Math.Max(1, Math.Min(Page, PageCount))
            Using PageReader = Doc.GetPageReader(Page - 1)
                PageScale = PixelWidth / PageReader.GetPageWidth()
            End Using
        End Using
        Using Doc = DocLib.Instance.GetDocReader(FileName, New PageDimensions(PageScale))
            Using PageReader = Doc.GetPageReader(Page - 1)
                Dim PageWidth As Integer = PageReader.GetPageWidth()
                Dim PageHeight As Integer = PageReader.GetPageHeight()
                ' pdfium returns four bytes per pixel; transparent areas are blended onto white,
                ' and Format32bppRgb ignores the fourth byte.
                Dim Pixels() As Byte = PageReader.GetImage(New NaiveTransparencyRemover(255, 255, 255))
                Dim PageImage As New Bitmap(PageWidth, PageHeight, PixelFormat.Format32bppRgb)
                Dim Data As BitmapData = PageImage.LockBits(New Rectangle(0, 0, PageWidth, PageHeight), ImageLockMode.WriteOnly, PixelFormat.Format32bppRgb)
                ' The copy is limited to the smaller of the pixel buffer and the bitmap's rows, so
                ' neither is overrun.
                Marshal.Copy(Pixels, 0, Data.Scan0, Math.Min(Pixels.Length, Data.Stride * PageHeight))
                PageImage.UnlockBits(Data)
                Return PageImage
            End Using
        End Using
    End Function

    Private Sub pnlPage_Resize(sender As Object, e As EventArgs) Handles pnlPage.Resize
        ' A new render happens only when the available width differs from the rendered one by more
        ' than 16 pixels, e.g. 875 to 885 keeps the image, 875 to 900 renders again.
        If IsLoaded AndAlso CurrentPageCount > 0 AndAlso Math.Abs(pnlPage.ClientSize.Width - SystemInformation.VerticalScrollBarWidth - 8 - RenderedWidth) > 16 Then
            ShowPage(CurrentChapter, CurrentPage)
        End If
    End Sub

    Private Sub btnPrevious_Click(sender As Object, e As EventArgs) Handles btnPrevious.Click
        ' CurrentChapter > 0 stops paging before any page has been shown.
        If CurrentChapter > 0 And CurrentPage > 1 Then ShowPage(CurrentChapter, CurrentPage - 1)
    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        If CurrentChapter > 0 And CurrentPage < CurrentPageCount Then ShowPage(CurrentChapter, CurrentPage + 1)
    End Sub

    Private Sub btnOpenExternal_Click(sender As Object, e As EventArgs) Handles btnOpenExternal.Click
        'Opens the chapter's PDF in the system's PDF reader
        If CurrentChapter < 1 Then Exit Sub
        Try
            Process.Start(ChapterPDFFile(HelpIndex, CurrentChapter))
        Catch ex As Exception
            GloErrMsg = ex.Message
            GloErrMsgTitle = "Open PDF"
            DisplayError()
        End Try
    End Sub

    '____________________________Table of contents______________________________

    Private Sub FillContents()
        'Outline groups -> subgroups -> sub-subgroups -> chapters (by ProcNum in the ProcList) -> chapter topics
        Dim Placed(HelpIndex.NumChapters) As Boolean
        Dim i, j, k As Integer

        tvwContents.BeginUpdate()
        tvwContents.Nodes.Clear()
        For i = 1 To HelpIndex.GroupOutline.NumGroups
            With HelpIndex.GroupOutline.Group(i)
                Dim GroupNode As TreeNode = tvwContents.Nodes.Add(.Name)
                ' A group's AllProcList is used only when it has no subgroups; otherwise its
                ' chapters come from the subgroups.
                If .NumSubGroups = 0 Then AddChapterNodes(GroupNode.Nodes, .AllProcList, Placed)
                For j = 1 To .NumSubGroups
                    With .SubGroup(j)
                        Dim SubGroupNode As TreeNode = GroupNode.Nodes.Add(.Name)
                        If .NumSubSubGroups = 0 Then AddChapterNodes(SubGroupNode.Nodes, .ProcList, Placed)
                        For k = 1 To .NumSubSubGroups
                            ' A chapter named in several lists appears under each of them.
                            AddChapterNodes(SubGroupNode.Nodes.Add(.SubSubGroup(k).Name).Nodes, .SubSubGroup(k).ProcList, Placed)
                        Next k
                    End With
                Next j
            End With
        Next i
        'chapters that no outline group lists
        For i = 1 To HelpIndex.NumChapters
            If Not Placed(i) Then AddChapterNode(tvwContents.Nodes, i)
        Next i
        tvwContents.ExpandAll()
        tvwContents.EndUpdate()
    End Sub

    Private Sub AddChapterNodes(Nodes As TreeNodeCollection, ProcList As String, Placed() As Boolean)
        Dim Procs() As String = Nothing
        Dim NumProcs As Integer = Parse(ProcList, ",; ", Procs)
        Dim p, c As Integer

        For p = 1 To NumProcs
            For c = 1 To HelpIndex.NumChapters
                ' Val compares numerically, so "0100" matches ProcNum 100, and empty pieces of the
                ' list are skipped; every chapter sharing that ProcNum is added.
                If Procs(p) <> "" AndAlso Val(Procs(p)) = HelpIndex.ChapterIndex(c).ProcNum Then
                    AddChapterNode(Nodes, c)
                    Placed(c) = True
                End If
            Next c
        Next p
    End Sub

    Private Sub AddChapterNode(Nodes As TreeNodeCollection, Chapter As Integer)
        'Node tags hold the chapter (X) and the page (Y) to show
        Dim t As Integer
        With HelpIndex.ChapterIndex(Chapter)
            Dim ChapterNode As TreeNode = Nodes.Add(.Title)
            ' Selecting the chapter node itself opens page 1.
            ChapterNode.Tag = New Point(Chapter, 1)
            For t = 1 To .NumTopics
                ChapterNode.Nodes.Add(.Topics(t)).Tag = New Point(Chapter, .ID(t))
            Next t
        End With
    End Sub

    Private Sub tvwContents_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvwContents.AfterSelect
        ' Unknown is the action for selections made by code, which are ignored; group nodes carry
        ' no Point tag, so selecting one shows nothing.
        If e.Action <> TreeViewAction.Unknown AndAlso TypeOf e.Node.Tag Is Point Then
            Dim Target As Point = CType(e.Node.Tag, Point)
            ShowPage(Target.X, Target.Y)
        End If
    End Sub

    '____________________________Keyword index______________________________

    Private Sub FillIndexList()
        Dim i As Integer
        lstIndex.BeginUpdate()
        lstIndex.Items.Clear()
        For i = 1 To HelpIndex.NumEntries
            ' Each list item keeps the entry's position i in HelpIndex.Index, so the list and
            ' search results can both lead back to the entry.
            lstIndex.Items.Add(New IndexEntry(HelpIndex.Index(i).Keyword, i))
        Next i
        lstIndex.EndUpdate()
    End Sub

    Private Sub ShowIndexEntry(Entry As Object)
        If TypeOf Entry Is IndexEntry Then
            With HelpIndex.Index(CType(Entry, IndexEntry).Index)
                ' The entry's Chapter is a BookMarkNum, turned into a chapter position; an unknown
                ' key gives 0 and nothing is shown.
                Dim Chapter As Integer = FindChapter(HelpIndex, .Chapter)
                If Chapter > 0 Then ShowPage(Chapter, .Page)
            End With
        End If
    End Sub

    Private Sub txtIndexFind_TextChanged(sender As Object, e As EventArgs) Handles txtIndexFind.TextChanged
        'Moves the selection to the first keyword starting with the typed text
        Dim i As Integer = lstIndex.FindString(txtIndexFind.Text)
        If i >= 0 Then lstIndex.SelectedIndex = i
    End Sub

    Private Sub txtIndexFind_KeyDown(sender As Object, e As KeyEventArgs) Handles txtIndexFind.KeyDown
        ' Enter shows whichever item the typed text has already selected.
        If e.KeyCode = Keys.Enter Then ShowIndexEntry(lstIndex.SelectedItem)
    End Sub

    Private Sub lstIndex_Click(sender As Object, e As EventArgs) Handles lstIndex.Click
        ShowIndexEntry(lstIndex.SelectedItem)
    End Sub

    Private Sub lstIndex_KeyDown(sender As Object, e As KeyEventArgs) Handles lstIndex.KeyDown
        If e.KeyCode = Keys.Enter Then ShowIndexEntry(lstIndex.SelectedItem)
    End Sub

    '____________________________Search______________________________

    Private Sub SearchIndex(SearchText As String)
        'Lists the index entries whose keyword, topic or bookmark contains the text
        Dim i As Integer
        lstSearch.BeginUpdate()
        lstSearch.Items.Clear()
        ' Empty text leaves the list empty rather than listing every entry.
        If SearchText <> "" Then
            For i = 1 To HelpIndex.NumEntries
                With HelpIndex.Index(i)
                    ' Matching ignores case, and an entry is listed once even if more than one
                    ' field matches.
                    If InStr(.Keyword, SearchText, CompareMethod.Text) > 0 Or InStr(.Topic, SearchText, CompareMethod.Text) > 0 Or InStr(.Bookmark, SearchText, CompareMethod.Text) > 0 Then
                        lstSearch.Items.Add(New IndexEntry(.Keyword & " - " & .Topic, i))
                    End If
                End With
            Next i
        End If
        lstSearch.EndUpdate()
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        SearchIndex(Trim(txtSearch.Text))
    End Sub

    Private Sub txtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Enter Then SearchIndex(Trim(txtSearch.Text))
    End Sub

    Private Sub lstSearch_Click(sender As Object, e As EventArgs) Handles lstSearch.Click
        ShowIndexEntry(lstSearch.SelectedItem)
    End Sub

    Private Sub lstSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles lstSearch.KeyDown
        If e.KeyCode = Keys.Enter Then ShowIndexEntry(lstSearch.SelectedItem)
    End Sub

End Class
