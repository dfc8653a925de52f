' Lists named colours, drawing each row as a colour swatch followed by the colour's name.
' AddKnownColors walks Color's properties by reflection and passes each name to AddItem, which
' keeps the ColorNames array in step with Items. The owner-draw handler looks up names in that
' array by row index, and SelectedColor turns the selected name back into a Color.
Imports System.ComponentModel

Public Class ListBoxColors
    Inherits ListBox
    Const DFString As String = "Tahoma, 8pt"
    Shared ReadOnly DF As Font = DefaultFonts.myBoxFont

    Private WidthOfColorBar As Integer
    Private LastColorIndex As Integer
    Private NumColors As Integer = 150
    ''' <summary>
    ''' The upper bound is NumColors, so the array starts with 151 slots, indexed 0 to 150.
    ''' </summary>
    Private ColorNames(NumColors) As String

    Public Sub New()
        MyBase.New()                                'Draws listbox
        '*** 8pt Tahoma to stay in keeping with other boxes
        MyBase.Font = DF
        LastColorIndex = 0
        ' Swatch width and row height are scaled through GlobalsValues; OwnerDrawFixed makes
        ' DrawItem paint every row at that fixed height.
        WidthOfColorBar = GlobalsValues.ScaleValueX(30)
        MyBase.ItemHeight = GlobalsValues.ScaleValueY(19)
        MyBase.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
    End Sub

    <DefaultValue(GetType(System.Drawing.Font), DFString)>
    Public Overrides Property Font() As Font
        Get
            Return MyBase.Font
        End Get
        Set(ByVal Value As Drawing.Font)
            If Value Is Nothing Then
                Value = DF
            End If
            MyBase.Font = Value
            Me.Refresh()
        End Set
    End Property

    Private Shared ReadOnly Property DefaultFont() As Font
        Get
            Return DF
        End Get
    End Property

    Public Function ShouldSerializeFont() As Boolean
        Return Not Font.Equals(DefaultFont)
    End Function

    Public Sub ResetFont()
        Font = DefaultFont
    End Sub

    Private Function GetColor(ByVal Name As String) As Color
        Return Color.FromName(Name)
    End Function

    Public ReadOnly Property SelectedColor() As Color
        Get
            Dim SelColor As Color
            Try
                ' When nothing is selected, SelectedItem is Nothing and ToString throws; the catch
                ' then leaves SelColor as the default empty Color.
                SelColor = GetColor(Me.SelectedItem.ToString)
            Catch ex As Exception
                'keeps empty default. Shouldn't happen here  
            End Try
            Return SelColor
        End Get
    End Property

    ''' <summary>
    ''' Changing the width does not repaint; the new width applies the next time rows are drawn.
    ''' </summary>
    Public Property ColorBarWidth() As Integer
        Get
            Return WidthOfColorBar
        End Get
        Set(ByVal Value As Integer)
            WidthOfColorBar = Value
        End Set
    End Property

    Public Sub AddKnownColors()
        Dim Color As Color = Nothing
        Dim ColorType As Type = GetType(Color)
        Dim Properties() As System.Reflection.PropertyInfo = ColorType.GetProperties()

        'FOR LOOP HANDLES A RANGE - MINIMAL ERROR CHECKING IF MICROSOFT CHANGES SOMETHING
        Dim ColorProperty As System.Reflection.PropertyInfo
        Dim ColorName As String
        Dim SystemColor As Drawing.Color

        For Each ColorProperty In Properties
            ' Only properties of type Color are read; these are shared, so the Nothing instance
            ' passed to GetValue is not used.
            If ColorProperty.PropertyType Is GetType(Color) Then 'found a color
                SystemColor = CType(ColorProperty.GetValue(Color, Nothing), Color)
                ColorName = SystemColor.Name
                If ColorName <> "Transparent" Then
                    AddItem(ColorName)
                End If
            End If
        Next ColorProperty
    End Sub

    ''' <summary>
    ''' Rows must be added here rather than through Items.Add, because DrawItem reads names from
    ''' ColorNames by row index.
    ''' </summary>
    Sub AddItem(ByVal Item As String)
        ColorNames(LastColorIndex) = Item
        MyBase.Items.Add(Item)
        LastColorIndex += 1
        ' The array grows by 10 once the index passes its upper bound: after the 151st item
        ' LastColorIndex is 151, which is greater than 150, so the array is resized to bound 160
        ' and existing names are kept.
        If LastColorIndex > NumColors Then
            NumColors += 10
            ReDim Preserve ColorNames(NumColors)
        End If
    End Sub

    Private Sub ColoredComboBox_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles MyBase.DrawItem
        Try
            ' Ignore if there are no items (design time).
            If e.Index = -1 Then Exit Sub

            Dim color_name As String = ColorNames(e.Index)
            Dim brush As New SolidBrush(GetColor(color_name))
            Dim r As Rectangle = e.Bounds

            Dim selBrush As Color = System.Drawing.SystemColors.Highlight
            ' sender is this list box, read late-bound for its colours and font.
            Using backBrush As New SolidBrush(sender.backcolor)
                e.Graphics.FillRectangle(backBrush, r) ' handles greys etc, is the backcolor, sender is this
            End Using

            Dim lbBrush As SolidBrush
            ' Selected rows get the highlight fill, a focus rectangle and highlight-coloured text;
            ' other rows are filled with the back colour and use the fore colour.
            If (e.State And DrawItemState.Selected) Then
                Using selFill As New SolidBrush(selBrush)
                    e.Graphics.FillRectangle(selFill, e.Bounds)
                End Using
                e.DrawFocusRectangle()
                lbBrush = New SolidBrush(System.Drawing.SystemColors.HighlightText)
            Else
                Using rowFill As New SolidBrush(sender.BackColor)
                    e.Graphics.FillRectangle(rowFill, e.Bounds)
                End Using
                lbBrush = New SolidBrush(sender.forecolor)
            End If

            ' The swatch is the row's bounds cut to ColorBarWidth, moved 1 pixel right and down,
            ' and 3 pixels shorter, so its black outline stays inside the row; for a 19-pixel row
            ' it is 16 pixels tall.
            r.Width = WidthOfColorBar
            r.Height -= 3
            r.X += 1
            r.Y += 1
            e.Graphics.FillRectangle(brush, r)
            e.Graphics.DrawRectangle(Pens.Black, r)
            ' The name starts ColorBarWidth plus a scaled 10 pixels from the left, level with the
            ' top of the swatch.
            e.Graphics.DrawString(color_name, sender.font, lbBrush, WidthOfColorBar + GlobalsValues.ScaleValueX(10), r.Y - 0)
            lbBrush.Dispose()
            brush.Dispose()

        Catch ex As Exception
            'something else
        End Try
    End Sub

End Class
