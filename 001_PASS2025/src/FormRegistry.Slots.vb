Partial Module FormRegistry

    Partial Public NotInheritable Class FormSlots

        ' Windows that have no default instance of their own (two slots share one form class, or
        ' the slot holds a plain window) are kept here, made on first read and made again on the
        ' next read after they were closed and disposed, as the default instances are.
        Private _userGuideForm As ValidationLogFrm
        Private _validationForm As ValidationLogFrm
        Private _progressForm As Form
        Private _chartWindow As Form
        Private ReadOnly _licenseService As New LicenseService
        Private ReadOnly _updateService As New UpdateService

        Private Shared Function Slot(Of T As {Form, New})(ByRef window As T) As T
            If window Is Nothing OrElse window.IsDisposed Then window = New T
            Return window
        End Function

        ''' <summary>
        ''' The log window of the user's-guide examples run (ReportHelpers.ShowSecondaryDialog;
        ''' AppendLogEntry and ShowMessage type 0 write to it while LoggingEnabled is set).
        ''' </summary>
        Public ReadOnly Property UserGuideForm As ValidationLogFrm
            Get
                Return Slot(_userGuideForm)
            End Get
        End Property

        ''' <summary>
        ''' The log window of the validation run (ReportHelpers.ShowPrimaryDialog; ShowMessage
        ''' with any other type writes to it). Same window kind as UserGuideForm, its own instance.
        ''' </summary>
        Public ReadOnly Property ValidationForm As ValidationLogFrm
            Get
                Return Slot(_validationForm)
            End Get
        End Property

        ''' <summary>
        ''' The 3-D scatter/surface plot window: the settings window applies its 3-D layout and
        ''' rebuilds the chart, and the converters show it as the plot's edit dialog.
        ''' </summary>
        Public Property ScatterPlot3DForm As SurfacePlot3DFrm
            Get
                Return My.Forms.SurfacePlot3DFrm
            End Get
            Set(value As SurfacePlot3DFrm)
                My.Forms.SurfacePlot3DFrm = value
            End Set
        End Property

        Public Property ScatterPlot3D As SurfacePlot3DFrm
            Get
                Return ScatterPlot3DForm
            End Get
            Set(value As SurfacePlot3DFrm)
                ScatterPlot3DForm = value
            End Set
        End Property

        ''' <summary>The preview of a plot's metafile (ChartRenderer.ShowMetaDisplay).</summary>
        Public Property MetaDisplayFrm2 As MetaDisplayFrm2
            Get
                Return My.Forms.MetaDisplayFrm2
            End Get
            Set(value As MetaDisplayFrm2)
                My.Forms.MetaDisplayFrm2 = value
            End Set
        End Property

        ''' <summary>The symbol (marker) window: the shape window, the same one as ShapeForm.</summary>
        Public Property SymbolForm As ShapeFrm
            Get
                Return ShapeForm
            End Get
            Set(value As ShapeFrm)
                ShapeForm = value
            End Set
        End Property

        Public Property SymbolFrm2 As ShapeFrm
            Get
                Return ShapeForm
            End Get
            Set(value As ShapeFrm)
                ShapeForm = value
            End Set
        End Property

        ''' <summary>The colour chooser whose swatches (BoxA, PicBox) the save-colour window reads and sets.</summary>
        Public Property frmPass As ColorChooserFrm
            Get
                Return My.Forms.ColorChooserFrm
            End Get
            Set(value As ColorChooserFrm)
                My.Forms.ColorChooserFrm = value
            End Set
        End Property

        ''' <summary>The custom-colours window the colour chooser opens: the save-colour window.</summary>
        Public ReadOnly Property CustomColorsDialog As FillColor.SaveColorFrm
            Get
                Return My.Forms.SaveColorFrm
            End Get
        End Property

        ''' <summary>
        ''' The "more colours" window the colour chooser opens and disposes after use: no such
        ''' window is part of this code, so it is the system colour dialog, new for each use.
        ''' </summary>
        Public ReadOnly Property MoreColorsDialog As ColorDialog
            Get
                Return New ColorDialog With {.FullOpen = True}
            End Get
        End Property

        ''' <summary>
        ''' The progress window of a histogram run, which the histogram window closes when the
        ''' plot is shown. No such window is part of this code; the slot holds a plain window.
        ''' </summary>
        Public Property ProgressForm As Form
            Get
                Return Slot(_progressForm)
            End Get
            Set(value As Form)
                _progressForm = value
            End Set
        End Property

        ''' <summary>
        ''' The chart window the scatter-plot window closes in display mode 0. No such window is
        ''' part of this code; the slot holds a plain window.
        ''' </summary>
        Public Property TXChart As Form
            Get
                Return Slot(_chartWindow)
            End Get
            Set(value As Form)
                _chartWindow = value
            End Set
        End Property

        ''' <summary>The update check of the About window.</summary>
        Public ReadOnly Property LicenseService As LicenseService
            Get
                Return _licenseService
            End Get
        End Property

        ''' <summary>The update start of the About window.</summary>
        Public ReadOnly Property UpdateService As UpdateService
            Get
                Return _updateService
            End Get
        End Property

    End Class

    ''' <summary>
    ''' The update check the About window starts. This build has no update host to ask, so the
    ''' check ends as the failed check that UpdateHelper reports for the start-up check: the first
    ''' code of the reported range with the failure's status, kept in GlobalState.UpdateInfo and
    ''' in the licence record's Status, and shown through UpdateHelper.ShowResult.
    ''' </summary>
    Public NotInheritable Class LicenseService

        Public Sub CheckForUpdates()
            Dim info As UpdateHelper.StatusInfo = GlobalState.UpdateInfo
            info.IsBusy = False
            info.Code = ConstantTable2.ConstantHashValue(2)
            info.Message = Net.WebExceptionStatus.NameResolutionFailure.ToString()
            GlobalState.UpdateInfo = info
            GlobalState.ajvy.Status = info
            UpdateHelper.ShowResult(GlobalState.ajvy)
        End Sub

    End Class

    ''' <summary>
    ''' Starts the update the last check found: UpdateHelper.ApplyUpdate runs the installer the
    ''' update status points at, and starts nothing when there is none.
    ''' </summary>
    Public NotInheritable Class UpdateService

        Public Sub StartUpdate()
            UpdateHelper.ApplyUpdate(GlobalState.UpdateInfo)
        End Sub

    End Class

End Module
