' Small working replacement of the TX Text Control library for this project (PASS 2025).
' Images: kept in the control's own list. Each image stands in the text as one placeholder character
' (TextControl.ImageChar); a PictureBox over the RichTextBox shows it on screen, the printer draws it,
' and Save writes it into the RTF as a standard \pict group.

Imports System.IO

Namespace TXTextControl

    Public Class Image
        Private _hScale As Integer = 100
        Private _vScale As Integer = 100
        Friend Owner As TextControl
        ''' <summary>Decoded picture (Nothing until loaded).</summary>
        Friend Picture As System.Drawing.Image
        ''' <summary>Encoded bytes and RTF blip keyword (pngblip, jpegblip, emfblip).</summary>
        Friend Data As Byte()
        Friend Blip As String = "pngblip"
        ''' <summary>Natural size in twips.</summary>
        Friend NaturalTwips As Size
        Friend Overlay As PictureBox
        ''' <summary>Text position of the placeholder (-1 when not in a document).</summary>
        Friend Position As Integer = -1

        Public Sub New()
        End Sub

        Public Property FileName As String = ""
        Public Property FilterIndex As Integer
        Public Property ExportFileName As String = ""
        Public Property ExportFilterIndex As Integer
        Public Property SaveMode As ImageSaveMode = ImageSaveMode.SaveAsData

        ''' <summary>Horizontal scaling in percent.</summary>
        Public Property HorizontalScaling As Integer
            Get
                Return _hScale
            End Get
            Set(ByVal value As Integer)
                _hScale = Math.Max(1, value)
                If Owner IsNot Nothing Then Owner.ImageChanged(Me)
            End Set
        End Property

        ''' <summary>Vertical scaling in percent.</summary>
        Public Property VerticalScaling As Integer
            Get
                Return _vScale
            End Get
            Set(ByVal value As Integer)
                _vScale = Math.Max(1, value)
                If Owner IsNot Nothing Then Owner.ImageChanged(Me)
            End Set
        End Property

        ''' <summary>Natural (unscaled) size of the picture in twips.</summary>
        Public ReadOnly Property Size As Size
            Get
                Return NaturalTwips
            End Get
        End Property

        ''' <summary>Displayed size in twips (natural size times the scaling).</summary>
        Friend ReadOnly Property ScaledTwips As Size
            Get
                Return New Size(Math.Max(1, CInt(NaturalTwips.Width * _hScale / 100.0)), Math.Max(1, CInt(NaturalTwips.Height * _vScale / 100.0)))
            End Get
        End Property

        ''' <summary>Reads FileName into Data/Picture.</summary>
        Friend Sub LoadFromFile()
            If String.IsNullOrEmpty(FileName) Then Throw New ArgumentException("Image.FileName is empty.")
            SetData(File.ReadAllBytes(FileName))
        End Sub

        ''' <summary>Takes encoded picture bytes (PNG, JPEG, GIF, BMP, EMF, WMF); keeps PNG/JPEG/EMF as they are
        ''' and converts other formats to PNG.</summary>
        Friend Sub SetData(ByVal bytes As Byte())
            Dim pic As System.Drawing.Image = System.Drawing.Image.FromStream(New MemoryStream(bytes))
            Dim fmt = pic.RawFormat.Guid
            If fmt = Imaging.ImageFormat.Png.Guid Then
                Blip = "pngblip" : Data = bytes
            ElseIf fmt = Imaging.ImageFormat.Jpeg.Guid Then
                Blip = "jpegblip" : Data = bytes
            ElseIf fmt = Imaging.ImageFormat.Emf.Guid Then
                Blip = "emfblip" : Data = bytes
            Else
                Dim ms As New MemoryStream()
                Using bmp As New Bitmap(pic)
                    bmp.Save(ms, Imaging.ImageFormat.Png)
                End Using
                Blip = "pngblip" : Data = ms.ToArray()
            End If
            Picture = pic
            Dim dx As Single = If(pic.HorizontalResolution > 0, pic.HorizontalResolution, 96.0F)
            Dim dy As Single = If(pic.VerticalResolution > 0, pic.VerticalResolution, 96.0F)
            NaturalTwips = New Size(Math.Max(1, CInt(pic.Width * 1440.0 / dx)), Math.Max(1, CInt(pic.Height * 1440.0 / dy)))
        End Sub

        ''' <summary>Writes the picture to a file; filter index 1 = BMP, 2 = GIF, 3 = JPEG, anything else PNG
        ''' (an EMF source is copied as it is when the name ends in .emf/.wmf).</summary>
        Friend Sub Export(ByVal path As String, ByVal filterIndex As Integer)
            If Data Is Nothing Then Return
            Dim ext As String = IO.Path.GetExtension(path).ToLowerInvariant()
            If Blip = "emfblip" AndAlso (ext = ".emf" OrElse ext = ".wmf") Then
                File.WriteAllBytes(path, Data)
                Return
            End If
            Dim fmt As Imaging.ImageFormat = Imaging.ImageFormat.Png
            Select Case filterIndex
                Case 1 : fmt = Imaging.ImageFormat.Bmp
                Case 2 : fmt = Imaging.ImageFormat.Gif
                Case 3 : fmt = Imaging.ImageFormat.Jpeg
            End Select
            Using bmp As Bitmap = ToBitmap()
                bmp.Save(path, fmt)
            End Using
        End Sub

        Friend Function ToBitmap() As Bitmap
            Dim bmp As New Bitmap(Math.Max(1, Picture.Width), Math.Max(1, Picture.Height))
            Using g = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                g.DrawImage(Picture, 0, 0, bmp.Width, bmp.Height)
            End Using
            Return bmp
        End Function
    End Class

    ''' <summary>The images of a TextControl, in text order.</summary>
    Public Class ImageCollection
        Implements IEnumerable(Of Image)
        Private ReadOnly _owner As TextControl
        Friend ReadOnly List As New List(Of Image)
        Friend Sub New(ByVal owner As TextControl)
            _owner = owner
        End Sub

        ''' <summary>Loads image.FileName and inserts the image at textPosition (-1 = at the input position).</summary>
        Public Function Add(ByVal image As Image, ByVal textPosition As Integer) As Boolean
            If image Is Nothing Then Return False
            If image.Data Is Nothing Then image.LoadFromFile()
            _owner.InsertImage(image, textPosition)
            Return True
        End Function

        Public Function Add(ByVal image As Image) As Boolean
            Return Add(image, -1)
        End Function

        ''' <summary>The selected image (the selection covers just its placeholder, or the caret stands on it), or Nothing.</summary>
        Public Function GetItem() As Image
            Return _owner.SelectedImage()
        End Function

        Public Function Remove(ByVal image As Image) As Boolean
            Return _owner.RemoveImage(image)
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of Image) Implements IEnumerable(Of Image).GetEnumerator
            Return List.ToList().GetEnumerator()
        End Function
        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

End Namespace
