' Defines two serializable structures: one for line settings (fill, style, transparency and text)
' and one for a dash pattern made of up to eight dash/space pairs plus an optional dash array.
' Both implement Clone by copying every field by hand and cloning nested structures and arrays, so
' a copy shares none of them. LineStructure also has two initializers that reset the line to a
' fixed baseline before applying arrows, pattern, width and fill.
Partial Module ChartRenderer

    <Serializable()> Partial Public Structure LineStructure
        Implements ICloneable

        Dim Version, FillType As Integer
        Dim Fill As FillStructure
        Dim StyleType As Integer
        Dim Style As LineStyleStructure
        Dim Transparency, TransparencyType, WidthType As Integer
        Dim Text As String

        ''' <summary>
        ''' Fill and Style are copied through their own Clone, because a plain structure copy would
        ''' leave any arrays or objects inside them shared with the original.
        ''' </summary>
        Public Function Clone() As Object Implements System.ICloneable.Clone
            Dim Line As New LineStructure
            Line.Version = Version
            Line.FillType = FillType
            Line.Fill = CType(Fill.Clone, FillStructure)
            Line.StyleType = StyleType
            Line.Style = CType(Style.Clone, LineStyleStructure)
            Line.Transparency = Transparency
            Line.TransparencyType = TransparencyType
            Line.WidthType = WidthType
            Line.Text = Text
            Return Line
        End Function

        ''' <summary>
        ''' Sets Version, Transparency and Text back to zero or empty and fills the line with the
        ''' given solid colour. FillType, StyleType, TransparencyType and WidthType are left
        ''' unchanged.
        ''' </summary>
        Friend Sub ReadLineStyle(ByVal beginArrow As Integer, ByVal endArrow As Integer, ByVal patternChoice As Integer, ByVal lineWidth As Integer, ByVal solidColor As System.Drawing.Color)
            Version = 0
            Transparency = 0
            Text = ""
            With Style
                .BeginArrow = beginArrow
                .EndArrow = endArrow
                .Pattern.PatternChoice = patternChoice
                ' Only the first dash and gap get a default length of 2. The other pattern fields
                ' keep their current values.
                .Pattern.Space1 = 2
                .Pattern.Dash1 = 2
                .Width = NumericHelpers.MaxIntValue(lineWidth, 1)
            End With
            Fill.SetSolidColor(solidColor)
        End Sub

        ''' <summary>
        ''' Works like ReadLineStyle but stores a clone of the given fill. Later changes to the
        ''' caller's FillStructure therefore do not reach this line.
        ''' </summary>
        Friend Sub SetLineDefaults(ByVal beginArrow As Integer, ByVal endArrow As Integer, ByVal patternChoice As Integer, ByVal lineWidth As Integer, ByVal fillSettings As FillStructure)
            Version = 0
            Transparency = 0
            Text = ""
            Fill = CType(fillSettings.Clone, FillStructure)
            With Style
                .BeginArrow = beginArrow
                .EndArrow = endArrow
                .Pattern.PatternChoice = patternChoice
                .Pattern.Space1 = 2
                .Pattern.Dash1 = 2
                .Width = NumericHelpers.MaxIntValue(lineWidth, 1)
            End With
        End Sub

    End Structure


    <Serializable()> Public Structure PatternStructure2
        Implements ICloneable

        Dim PatternChoice As Integer
        Dim LastNonZero As Integer
        Dim DashArray() As Single
        Dim Dash1, Space1, Dash2, Space2, Dash3, Space3, Dash4, Space4 As Integer
        Dim Dash5, Space5, Dash6, Space6, Dash7, Space7, Dash8, Space8 As Integer

        ''' <summary>
        ''' DashArray.Clone gives the copy its own array of Singles. A Nothing array stays Nothing,
        ''' because the guard avoids calling Clone on Nothing, which would throw.
        ''' </summary>
        Public Function Clone() As Object Implements System.ICloneable.Clone
            Dim P As New PatternStructure2
            P.PatternChoice = PatternChoice
            P.LastNonZero = LastNonZero
            If Not DashArray Is Nothing Then
                P.DashArray = CType(DashArray.Clone, Single())
            End If
            P.Dash1 = Dash1
            P.Dash2 = Dash2
            P.Dash3 = Dash3
            P.Dash4 = Dash4
            P.Dash5 = Dash5
            P.Dash6 = Dash6
            P.Dash7 = Dash7
            P.Dash8 = Dash8
            P.Space1 = Space1
            P.Space2 = Space2
            P.Space3 = Space3
            P.Space4 = Space4
            P.Space5 = Space5
            P.Space6 = Space6
            P.Space7 = Space7
            P.Space8 = Space8

            Return P
        End Function

    End Structure


End Module
