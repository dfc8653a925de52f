Imports TXTextControl
Imports System.Drawing.Imaging

Partial Public Class OutputFrm
    Inherits System.Windows.Forms.Form

    ''' =============================================================================
    ''' Sub         : WriteNewEMFImage()
    ''' Description : write NewImage to the text control at location
    '''
    ''' Parameters  : NewImage, location, DisplayRatio
    ''' Return type : None
    ''' =============================================================================
    Public Sub WriteNewEMFImage(ByVal NewImage As String, ByVal location As Integer, ByVal DisplayRatio As Double)

        Dim image2 As New TXTextControl.Image

        'write the image out
        image2.SaveMode = ImageSaveMode.KeepSourceFormat
        image2.FileName = NewImage
        ' Scaling is multiplied, not set, so a ratio of 0.5 turns 100 into 50.
        image2.VerticalScaling *= DisplayRatio
        image2.HorizontalScaling *= DisplayRatio

        ' Here the image is added with filter 4 and the sub returns before any metafile is opened,
        ' so the size correction below never runs.
        If ArgumentPacker.OSFpath(NewImage) Then
            image2.FilterIndex = 4
            textControl1.Images.Add(image2, location)
            Exit Sub
        End If

        ' Kept open to the end; its width and height drive the final rescale.
        Dim sourceMeta As New Metafile(NewImage)
        image2.FilterIndex = 7
        textControl1.Images.Add(image2, location)

        If GlobalState.ProgramInfo.PassVersion = PassV.LabSPEC And GlobalState.TheChartvar = PassChartsEnum.Nevron Then
            'convert the emf to a png for output to Word and cannot delete the emf in system32 -  it is in use
            'some emfs would not convert directly because the height and width are not set
            Dim tmpNewImage As String = Strings.Left(NewImage, NewImage.Length - 4)
            ' Drops the last four characters, which assumes a four-character extension such as
            ' .emf, then appends one character.
            tmpNewImage &= Chr(6553623 >> 16)
            Dim it As New Metafile(NewImage)
            ' The bitmap takes the metafile's own width and height.
            Dim wid As Integer = it.Width
            Dim hei As Integer = it.Height

            Dim bm As Bitmap = New Bitmap(wid, hei)
            Dim gr As Graphics
            gr = Graphics.FromImage(bm)
            gr.DrawImage(it, 0, 0, wid, hei)
            gr.Dispose()
            it.Dispose()
            bm.Save(tmpNewImage, System.Drawing.Imaging.ImageFormat.Png)
            bm.Dispose()

            image2.FileName = tmpNewImage
            image2.FilterIndex = 4

            GC.Collect()
        End If

        'scale the image to the size of the source metafile
        image2.HorizontalScaling = CInt(image2.HorizontalScaling * (sourceMeta.Width / WindowHelpers.ToDeviceHorizontal(image2.Size.Width)))
        image2.VerticalScaling = CInt(image2.VerticalScaling * (sourceMeta.Height / WindowHelpers.ToDeviceVertical(image2.Size.Height)))
        sourceMeta.Dispose()

    End Sub


    ''' <summary>
    ''' Sub         : WriteHeader()
    ''' </summary>
    ''' <param name="HeaderText1">the header text</param>
    ''' <param name="bold"></param>
    ''' <param name="location"></param>
    Public Sub WriteHeader(ByVal HeaderText1 As String, ByVal bold As Boolean, ByVal location As Integer)

        'add a header
        textControl1.HeadersAndFooters.Add(HeaderFooterType.Header)

        'write the header text 
        Dim strText As String = HeaderText1 & vbTab
        textControl1.HeadersAndFooters.GetItem(HeaderFooterType.Header).Selection.Text = strText

    End Sub


    ''' <summary>
    ''' Sub         : WriteHeaderPage() 
    ''' </summary>
    Public Sub WriteHeaderPage()

        Dim field As PageNumberField

        'add a header
        textControl1.HeadersAndFooters.Add(HeaderFooterType.Header)

        'add a page number field to the header
        field = New PageNumberField()
        field.NumberFormat = NumberFormat.Arabic
        ' Page numbering starts at 1, in Arabic digits.
        field.StartNumber = 1

        'write the header text 
        Dim strText As String = ""
        textControl1.HeadersAndFooters.GetItem(HeaderFooterType.Header).Selection.Text = strText

        ' The field goes in after the header text is set.
        textControl1.HeadersAndFooters.GetItem(HeaderFooterType.Header).PageNumberFields.Add(field)

    End Sub


    Public Enum _PageView
        PageLayout = 0
        Continuous = 1
    End Enum

    Public Enum _PageFit
        Normal = 0
        FitToWidth = 1
        FitToWindow = 2
        ' The resize handler names the width fit FitWidth; it is the same mode as FitToWidth.
        FitWidth = FitToWidth
        ' Two pages side by side; PageFitClick sizes it by the width, as FitToWidth.
        FitTwoPages = 3
    End Enum

End Class
