Option Strict Off
Option Explicit On

''' <summary>
''' Members of ShapeDataIo that its callers reach but no other piece holds: the gradient-to-fill
''' step the drop-down images use, the recent-colour list of the colour chooser and the writers
''' that match the Parse* readers of this module.
''' </summary>
Partial Module ShapeDataIo

    ''' <summary>
    ''' A catalogue gradient as the fill the drop-down images paint: a gradient brush (BrushType 2,
    ''' linear) with a copy of the gradient; the solid colour is its first stop.
    ''' </summary>
    Function ResolveEntry(ByVal gradient As ChartModel.GradientStructure) As ChartModel.FillStructure
        Dim fill As New ChartModel.FillStructure
        fill.Version = 0
        fill.BrushType = 2
        fill.GradientType = 0
        fill.Gradient = CType(gradient.Clone, ChartModel.GradientStructure)
        If gradient.Color IsNot Nothing AndAlso gradient.Color.Length > 0 Then fill.SolidColor = gradient.Color(0)
        Return fill
    End Function

    ''' <summary>An accepted colour joins the front of the colour chooser's recent colours.</summary>
    Sub AddRecentColor(ByVal color As Color)
        AddRecentColorArgb(color.ToArgb)
    End Sub

    ''' <summary>
    ''' Puts argb at slot 1 of GlobalState.VM.RecentColorValues (slots 1 to pmaxrecentc); the
    ''' others move down one, and a slot that already held the colour is taken out first. A new
    ''' colour adds a slot in use until every slot is.
    ''' </summary>
    Sub AddRecentColorArgb(ByVal argb As Integer)
        With GlobalState.VM
            If .RecentColorValues Is Nothing Then Exit Sub
            Dim found As Integer = 0
            For i As Integer = 1 To .pmaxrecentc
                If .RecentColorValues(i) = argb Then found = i : Exit For
            Next
            If found = 0 Then
                If .pmaxrecentc < .RecentColorValues.GetUpperBound(0) Then .pmaxrecentc += 1
                found = .pmaxrecentc
            End If
            For i As Integer = found To 2 Step -1
                .RecentColorValues(i) = .RecentColorValues(i - 1)
            Next
            .RecentColorValues(1) = argb
        End With
    End Sub

    ''' <summary>
    ''' Stores the user's colour slots (kind 2: GlobalState.Settings.SavedColors and SliceColors,
    ''' slots 1 to 20) in the settings; other kinds store nothing here.
    ''' </summary>
    Sub SaveSettings(ByVal kind As Integer)
        Select Case kind
            Case 2
                For i As Integer = 1 To GlobalState.Settings.SavedColors.GetUpperBound(0)
                    WriteSetting(NameOf(UserSettings.SavedColors), CStr(i), CStr(GlobalState.Settings.SavedColors(i)))
                    WriteSetting(NameOf(UserSettings.SliceColors), CStr(i), CStr(GlobalState.Settings.SliceColors(i)))
                Next
        End Select
    End Sub

    ''' <summary>The closing step of the colour dialogs: their settings of this kind are stored.</summary>
    Sub Close_Form(ByVal kind As Integer)
        SaveSettings(kind)
    End Sub

    Sub SaveGradient(ByRef section As String, ByRef key As String, ByRef value As ChartModel.GradientStructure)
        WriteSetting(section, key, ChartSerializer.SerializeGradient(value))
    End Sub

    Sub SaveSymbol(ByRef section As String, ByRef key As String, ByRef value As ChartModel.SymbolStructure)
        WriteSetting(section, key, ChartSerializer.FormatSymbol(value))
    End Sub

    Sub SaveLineFormat(ByRef section As String, ByRef key As String, ByRef value As ChartModel.LineFormatStructure)
        WriteSetting(section, key, ChartSerializer.SerializeLineGroup(value))
    End Sub

    Sub SaveFill(ByRef section As String, ByRef key As String, ByRef value As ChartModel.FillStructure)
        WriteSetting(section, key, ChartSerializer.SerializeFill(value))
    End Sub

    ''' <summary>One settings entry, kept in the program's application settings store.</summary>
    Private Sub WriteSetting(ByVal section As String, ByVal key As String, ByVal text As String)
        Interaction.SaveSetting(Application.ProductName, section, key, text)
    End Sub

End Module
