''' <summary>
''' House colours and spacing shared by the panels and headings. The DefaultValue attributes of
''' the controls repeat these values and must stay equal to them.
''' </summary>
Public Class DefaultProperties
    Public Shared ReadOnly myLabelColor As Color = Color.FromArgb(0, 21, 110)
    Public Shared ReadOnly mySeparatorLineColor As Color = Color.FromArgb(164, 190, 244)
    Public Shared ReadOnly myFormBackColor As Color = Color.WhiteSmoke
    Public Shared ReadOnly myPanelBackColor As Color = Color.White
    Public Shared ReadOnly myFormPadding As Padding = New Padding(10)
    Public Shared ReadOnly myBigLabelLocation As Point = New Point(5, 5)
End Class
