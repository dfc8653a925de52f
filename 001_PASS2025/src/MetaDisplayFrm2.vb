''' <summary>
''' The preview of a plot's metafile (ChartRenderer.ShowMetaDisplay). MetaName is the file shown;
''' the window is shown once and afterwards only reset to the new file.
''' </summary>
Public Class MetaDisplayFrm2
    Inherits Form

    Public MetaName As String
    Private ReadOnly _picture As PictureBox

    Public Sub New()
        _picture = New PictureBox With {.Dock = DockStyle.Fill, .SizeMode = PictureBoxSizeMode.Zoom}
        Controls.Add(_picture)
        ClientSize = New Size(400, 300)
    End Sub

    ''' <summary>True once the window has been shown and not yet closed.</summary>
    Public ReadOnly Property IsLoaded As Boolean
        Get
            Return Visible
        End Get
    End Property

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        ResetDisplay()
    End Sub

    ''' <summary>Shows the file MetaName names; a missing file leaves the preview empty.</summary>
    Public Sub ResetDisplay()
        Dim old As Image = _picture.Image
        _picture.Image = Nothing
        If old IsNot Nothing Then old.Dispose()
        If String.IsNullOrEmpty(MetaName) OrElse Not IO.File.Exists(MetaName) Then Exit Sub
        ' The image is copied so the file is not held open.
        Using source As Image = Image.FromFile(MetaName)
            _picture.Image = New Bitmap(source)
        End Using
    End Sub

End Class
