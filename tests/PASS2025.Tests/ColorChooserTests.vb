Imports System.Reflection
Imports PASS_2025

''' <summary>
''' The colour chooser as ButtonImages.PickColor opens it (ColorSlot6 and MyColor set, then shown):
''' its Load builds the swatches and shows MyColor; a click on a basic swatch (a handler
''' InitBasicColorBoxes attaches) picks its colour and OK accepts it; the next chooser shows it
''' first among the recent colours, and closing without accepting leaves Cancelled True.
''' </summary>
Public Class ColorChooserTests

    ''' <summary>Raises a control's event as a mouse action does, through its protected On* method.</summary>
    Private Shared Sub Raise(ByVal control As Control, ByVal onMethod As String)
        GetType(Control).GetMethod(onMethod, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, New Object() {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub BasicSwatchIsAcceptedAndClosingCancels()
        ProgramUnderTest.StartBehindTheGate()
        Dim start As Color = Color.FromArgb(200, 120, 40)
        Dim accepted As Color
        Using frm As New ColorChooserFrm()
            frm.ColorSlot6 = 0
            frm.MyColor = start
            frm.Show()
            Application.DoEvents()
            Assert.True(frm.Cancelled)
            Assert.Equal(start.ToArgb(), frm.FirstSwatch.BackColor.ToArgb())
            Dim swatch As PictureBox = frm.BasicColorsPB(ConstantTable2.ConstantHashValue(1))
            Dim shown As Color = swatch.BackColor
            Assert.Equal(frm.BasicColors(ConstantTable2.ConstantHashValue(1)), shown)
            Assert.Equal(255, CInt(shown.A))
            Raise(swatch, "OnClick")
            frm.OkButton.PerformClick()
            Assert.False(frm.Visible)
            Assert.False(frm.Cancelled)
            Assert.Equal(shown.ToArgb(), frm.MyColor.ToArgb())
            accepted = frm.MyColor
            ShapeDataIo.AddRecentColor(accepted)
        End Using
        Using frm As New ColorChooserFrm()
            frm.MyColor = start
            frm.Show()
            Application.DoEvents()
            Assert.Equal(accepted.ToArgb(), frm.RecentColorsPB(1).BackColor.ToArgb())
            frm.Close()
            Assert.True(frm.Cancelled)
            Assert.Equal(start, frm.MyColor)
        End Using
    End Sub

End Class
