Option Strict Off
Option Explicit On
Imports System.ComponentModel

''' <summary>
''' The routines of the histogram window: building and reading its model, filling example data,
''' drawing the picture on the window's worker, and taking the tick settings back from TicksHistoFrm.
''' </summary>
Partial Friend Module HistogramPlotter

    ''' <summary>The last position of the histogram window's data list (its 19 entries, 0 to 18).</summary>
    Private Const LastListEntry As Integer = 18

    ''' <summary>The number of bins the picture uses until TicksHistoFrm sets one.</summary>
    Private _binCount As Integer = 10

    ''' <summary>
    ''' Puts the histogram model into its starting state for the axis axisIndex: the data list, the
    ''' legend and the two border plots in their default order, one comment line, and as many
    ''' symbol groups as the data limits have groups (at least one); the comment line starts
    ''' empty. Titles and symbols that are already set are kept.
    ''' </summary>
    Public Sub BuildHistogram(ByVal axisIndex As Integer, ByRef histogram As HistogramType)
        With histogram
            .NumOrder = LastListEntry
            ReDim .Order(.NumOrder)
            For i As Integer = 0 To .NumOrder
                .Order(i) = i
            Next
            ReDim .BorderOrderHort(1)
            .BorderOrderHort(0) = 0
            .BorderOrderHort(1) = 1
            ReDim .Legend.EntryOrder(5)
            For i As Integer = 0 To 5
                .Legend.EntryOrder(i) = i
            Next
            If .Labs.Comments Is Nothing Then
                ReDim .Labs.Comments(1)
                .Labs.Comments(1).Text = ""
                .Labs.NumComments = 1
            End If
            Dim groups As Integer = Math.Max(.DataLimits.NumGroups, 1)
            If .Symbols.Group Is Nothing OrElse .Symbols.Group.GetUpperBound(0) < groups Then
                ReDim Preserve .Symbols.Group(groups)
            End If
            .Symbols.NumGroups = groups
            .Symbols.Grp = Math.Max(Math.Min(axisIndex, groups), 0)
        End With
    End Sub

    ''' <summary>
    ''' Reads a histogram model saved as text: the decoded file text holds the model as
    ''' "name=value" lines for NumOrder, Order, BorderOrderHort, NumComments and the data limits
    ''' (lists separated by commas). Lines it does not know are skipped; a missing line keeps the
    ''' current value.
    ''' </summary>
    Public Sub ReadHistogram(ByVal text As String, ByRef histogram As HistogramType)
        If String.IsNullOrEmpty(text) Then Exit Sub
        For Each rawLine As String In text.Split({vbCrLf, vbLf, vbCr}, StringSplitOptions.RemoveEmptyEntries)
            Dim pos As Integer = rawLine.IndexOf("="c)
            If pos <= 0 Then Continue For
            Dim key As String = rawLine.Substring(0, pos).Trim()
            Dim value As String = rawLine.Substring(pos + 1).Trim()
            With histogram
                Select Case key.ToLowerInvariant()
                    Case "numorder" : .NumOrder = ToInt(value)
                    Case "order" : .Order = ToIntList(value)
                    Case "borderorderhort" : .BorderOrderHort = ToIntList(value)
                    Case "numcomments" : .Labs.NumComments = ToInt(value)
                    Case "numgroups" : .DataLimits.NumGroups = ToInt(value)
                    Case "numpointspergroup" : .DataLimits.NumPointsPerGroup = ToInt(value)
                    Case "xmin" : .DataLimits.XMin = ToDbl(value)
                    Case "xmax" : .DataLimits.XMax = ToDbl(value)
                    Case "ymin" : .DataLimits.YMin = ToDbl(value)
                    Case "ymax" : .DataLimits.YMax = ToDbl(value)
                End Select
            End With
        Next
        ' Order must hold NumOrder + 1 entries for the data list.
        If histogram.Order Is Nothing OrElse histogram.Order.GetUpperBound(0) < histogram.NumOrder Then
            Dim old() As Integer = histogram.Order
            ReDim histogram.Order(histogram.NumOrder)
            For i As Integer = 0 To histogram.NumOrder
                histogram.Order(i) = If(old IsNot Nothing AndAlso i <= old.GetUpperBound(0), old(i), i)
            Next
        End If
    End Sub

    Private Function ToInt(ByVal s As String) As Integer
        Dim v As Integer
        Integer.TryParse(s, Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture, v)
        Return v
    End Function

    Private Function ToDbl(ByVal s As String) As Double
        Dim v As Double
        Double.TryParse(s, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, v)
        Return v
    End Function

    Private Function ToIntList(ByVal s As String) As Integer()
        Dim parts() As String = s.Split(","c)
        Dim result(parts.GetUpperBound(0)) As Integer
        For i As Integer = 0 To parts.GetUpperBound(0)
            result(i) = ToInt(parts(i).Trim())
        Next
        Return result
    End Function

    ''' <summary>
    ''' Fills the example data of the histogram window from its data limits, the same way the
    ''' scatter window does (PlotDrawingHelpers.BuildPlotData).
    ''' </summary>
    Public Sub FillScatterPlotData(ByRef limits As ChartModel.DataLimitsType, ByRef scatterPlot As ChartModel.ScatterPlotInType)
        PlotDrawingHelpers.BuildPlotData(limits, scatterPlot)
    End Sub

    ''' <summary>
    ''' Runs on the histogram window's worker: counts the Y values of the stored plot points into
    ''' equal bins over the data limits' Y range, one bar series per group, and writes the picture
    ''' to scatterPlot.SPL.MetaFileName. A cancelled worker stops before the file is written.
    ''' </summary>
    Public Sub HistWork(ByRef scatterPlot As ChartModel.ScatterPlotInType, ByVal histogram As HistogramType, ByRef worker As BackgroundWorker)
        Dim fileName As String = scatterPlot.SPL.MetaFileName
        If String.IsNullOrEmpty(fileName) Then Exit Sub
        Dim points() As ChartModel.PlotArrayType = PlotDrawingHelpers.CopyPlotPoints()
        Dim bins As Integer = Math.Max(_binCount, 1)
        Dim groups As Integer = Math.Max(histogram.DataLimits.NumGroups, 1)
        Dim low As Double = histogram.DataLimits.YMin
        Dim high As Double = histogram.DataLimits.YMax
        If high <= low Then high = low + 1
        Dim counts(groups, bins) As Integer
        Dim maxCount As Integer = 1
        For i As Integer = 1 To points.GetUpperBound(0)
            With points(i)
                If .YValue Is Nothing OrElse Not IsNumeric(.YValue) Then Continue For
                Dim y As Double = CDbl(.YValue)
                If y < low OrElse y > high Then Continue For
                Dim bin As Integer = Math.Min(CInt(Math.Floor((y - low) / (high - low) * bins)) + 1, bins)
                Dim grp As Integer = Math.Min(Math.Max(.Group, 1), groups)
                counts(grp, bin) += 1
                If counts(grp, bin) > maxCount Then maxCount = counts(grp, bin)
            End With
        Next
        If worker IsNot Nothing AndAlso worker.CancellationPending Then Exit Sub

        Const width As Integer = 640, height As Integer = 480, margin As Integer = 48
        Using picture As New Bitmap(width, height)
            Using g As Graphics = Graphics.FromImage(picture)
                g.Clear(Color.White)
                PlotDrawingHelpers.DrawTextBlock(histogram.Labs.TitleTop1, margin, 4, width - margin, margin - 4, g)
                Dim plotWidth As Single = width - 2 * margin
                Dim plotHeight As Single = height - 2 * margin
                Dim binWidth As Single = plotWidth / bins
                Dim barWidth As Single = binWidth / groups
                For grp As Integer = 1 To groups
                    Dim fillColor As Color = Color.SteelBlue
                    If histogram.Symbols.Group IsNot Nothing AndAlso grp <= histogram.Symbols.Group.GetUpperBound(0) Then
                        Dim c As Color = histogram.Symbols.Group(grp).Fill.SolidColor
                        If c.A <> 0 Then fillColor = Color.FromArgb(PlotDrawingHelpers.TransparencyToAlpha(histogram.Symbols.Group(grp).FillTransparency), c)
                    End If
                    Using brush As New SolidBrush(fillColor)
                        For bin As Integer = 1 To bins
                            Dim barHeight As Single = plotHeight * counts(grp, bin) / maxCount
                            Dim x As Single = margin + (bin - 1) * binWidth + (grp - 1) * barWidth
                            Dim y As Single = height - margin - barHeight
                            g.FillRectangle(brush, x, y, barWidth, barHeight)
                            g.DrawRectangle(Pens.Black, x, y, barWidth, barHeight)
                        Next
                    End Using
                Next
                g.DrawLine(Pens.Black, margin, height - margin, width - margin, height - margin)
                g.DrawLine(Pens.Black, margin, margin, margin, height - margin)
            End Using
            If worker IsNot Nothing AndAlso worker.CancellationPending Then Exit Sub
            FileAndDialogHelper.DeleteFileIfExists(fileName)
            picture.Save(fileName, Imaging.ImageFormat.Png)
        End Using
    End Sub

    ''' <summary>
    ''' Takes the edits of TicksHistoFrm back to the histogram window once that dialog is
    ''' initialized: the bin count for the next picture and the two axes with their major and minor
    ''' tick counts, step and decimals; then the window redraws.
    ''' </summary>
    Public Sub ApplyFrameSettings(ByVal apply As Boolean, ByVal binCount As Integer, ByVal majorTicks As Integer, ByVal tickStep As Integer, ByVal decimalDigits As Integer, ByVal minorTicks As Integer, ByVal xAxis As ChartModel.AxisParmsType, ByVal yAxis As ChartModel.AxisParmsType)
        If Not apply Then Exit Sub
        If binCount > 0 Then _binCount = binCount
        ' The counts and decimals are the ones the user typed (the "In" fields); tickStep is the
        ' major unit when it is positive.
        xAxis.Ref.MajorCountIn = majorTicks
        xAxis.Ref.MinorCountIn = minorTicks
        xAxis.Ref.DecimalsIn = decimalDigits
        If tickStep > 0 Then xAxis.Ref.MajorUnitIn = tickStep
        With My.Forms.HistogramFrm
            .BinCount = binCount
            .XAxisParms = WindowHelpers.DeepCopy(xAxis)
            .YAxisParms = WindowHelpers.DeepCopy(yAxis)
            .PicBox_Display()
        End With
    End Sub

End Module
