' Hosts a TX Text Control document and lets the user print it, preview it or save it as a PDF. The
' constructor sends five menu items to one shared click handler and three buttons to another. When
' the form is shown or the text control is resized, ZoomTOFit rescales the view from the control's
' size and the public HeightDivide and WidthDivide divisors. Closing the form runs CloseForm, and
' the form disposes itself once closed.
Imports TXTextControl

Public Class PrintingFrm

    Public Viewmode As Integer = 0
    Public HeightDivide, WidthDivide As Double
    Dim IsMaximized As Boolean

    Dim PDFOutputFileHandler As PrintOutputPDFFileHandler
    Dim PDFIsBusy As Boolean
    Friend FileName As String

    Public Sub New()
        InitializeComponent()
        AddHandler Me.Load, AddressOf PrintingFrm_Load
        AddHandler mnuPrint.Click, AddressOf MenuItem_Click
        AddHandler mnuPrintPreview.Click, AddressOf MenuItem_Click
        AddHandler mnuPDF.Click, AddressOf MenuItem_Click
        AddHandler mnuClose.Click, AddressOf MenuItem_Click
        AddHandler ExportMenuItem.Click, AddressOf MenuItem_Click
        AddHandler PrintButton.Click, AddressOf ButtonOrange_Click
        AddHandler PrintPreviewButton.Click, AddressOf ButtonOrange_Click
        AddHandler SaveButton.Click, AddressOf ButtonOrange_Click
    End Sub

    Private Sub PrintingFrm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ZoomTOFit()
    End Sub

    Private Sub PrintingFrm_Closed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub PrintingFrm_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        CloseForm(Me)
    End Sub

    Private Sub MaximizeForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles textControl1.Resize
        ZoomTOFit()
    End Sub

    Private Sub SetThePanelActive()
        Dim Btn As Panel

        Btn = MainPanel

        Me.MainPanel = Btn
        BringButtonToFront(Btn)

    End Sub

    ''' <summary>
    ''' Takes the smaller of the two scaled sizes so that the whole page fits. For example, a 900 by
    ''' 600 control with both divisors at 2 gives 450 and 300, so the zoom is 300. Nothing changes
    ''' unless IsMaximized is set and the window is not minimized.
    ''' </summary>
    Private Sub ZoomTOFit()
        Dim Heightchng As Integer
        Dim WidthChng As Integer
        Dim Zooming As Integer

        If IsMaximized = True AndAlso Me.WindowState <> FormWindowState.Minimized Then
            Heightchng = textControl1.Height / HeightDivide
            WidthChng = textControl1.Width / WidthDivide
            If WidthChng <= Heightchng Then
                Zooming = WidthChng
            Else
                Zooming = Heightchng
            End If
            ' Keeps the zoom factor between 4 and 735.
            If Zooming > 735 Then Zooming = 735
            If Zooming < 4 Then Zooming = 4
            textControl1.ZoomFactor = Zooming    ' Change it
        End If
    End Sub

    Private Sub DoPrint()

        textControl1.Print(True)
    End Sub


    Private Sub DoPrintPreview()

        textControl1.PrintPreview(False)
    End Sub

    Private Sub DoSavePDF()

        ' A new PDF handler is created only when no export is busy; otherwise the existing handler
        ' is reused.
        If PDFIsBusy = False Then
            PDFOutputFileHandler = New PrintOutputPDFFileHandler(Me)

        End If
        PDFOutputFileHandler.FileSaveAs()

    End Sub

End Class
