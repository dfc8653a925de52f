''' <summary>
''' Registry of the program's single forms and of system access. AppState hands out one shared
''' instance per form class: the default instance that My.Forms keeps, so a slot read here and the
''' form's default instance used by name elsewhere are the same window. A slot is created on first
''' read, and created again on the next read after the form was closed and disposed.
''' </summary>
Module FormRegistry

    ''' <summary>
    ''' One FormSlots object serves the whole program. The slots in this file hold no fields and
    ''' read through My.Forms, so the only state in this object is the fields declared in
    ''' FormRegistry.Slots.vb.
    ''' </summary>
    Public ReadOnly AppState As New FormSlots

    ''' <summary>
    ''' Registry, file system and clock access (My.Computer).
    ''' </summary>
    Public ReadOnly Property SystemAccess As Microsoft.VisualBasic.Devices.Computer
        Get
            Return My.Computer
        End Get
    End Property

    ''' <summary>
    ''' FormSlots is spread over several files. Visual Basic lets one declaration omit Partial, and
    ''' this is that one. The other parts add slots such as MainWindow, SymbolForm and the update
    ''' services.
    ''' </summary>
    Public NotInheritable Class FormSlots

        ''' <summary>
        ''' Each setter hands the value to My.Forms, whose property accepts only Nothing or the form
        ''' it already holds. Nothing disposes the window, so the next read makes a new one; any
        ''' other form raises ArgumentException. MainWindow reads and writes this same slot.
        ''' </summary>
        Public Property MainForm As PASSFrm
            Get
                Return My.Forms.PASSFrm
            End Get
            Set(value As PASSFrm)
                My.Forms.PASSFrm = value
            End Set
        End Property

        Public Property GSPlotForm As GSPlotFrm
            Get
                Return My.Forms.GSPlotFrm
            End Get
            Set(value As GSPlotFrm)
                My.Forms.GSPlotFrm = value
            End Set
        End Property

        Public Property ScatterPlotForm As ScatterPlotFrm1
            Get
                Return My.Forms.ScatterPlotFrm1
            End Get
            Set(value As ScatterPlotFrm1)
                My.Forms.ScatterPlotFrm1 = value
            End Set
        End Property

        Public Property SpreadsheetForm As SpreadsheetFrm
            Get
                Return My.Forms.SpreadsheetFrm
            End Get
            Set(value As SpreadsheetFrm)
                My.Forms.SpreadsheetFrm = value
            End Set
        End Property

        ''' <summary>
        ''' SymbolForm and SymbolFrm2 also read and write this slot, so all three names reach one
        ''' ShapeFrm window. Setting any of them to Nothing disposes that window, and each name then
        ''' reads a fresh one.
        ''' </summary>
        Public Property ShapeForm As ShapeFrm
            Get
                Return My.Forms.ShapeFrm
            End Get
            Set(value As ShapeFrm)
                My.Forms.ShapeFrm = value
            End Set
        End Property

        ''' <summary>
        ''' The four border windows are separate form classes, so each keeps its own default
        ''' instance and they can be open together.
        ''' </summary>
        Public Property BorderBoxForm As BorderBoxFrm
            Get
                Return My.Forms.BorderBoxFrm
            End Get
            Set(value As BorderBoxFrm)
                My.Forms.BorderBoxFrm = value
            End Set
        End Property

        Public Property BorderDotForm As BorderDotFrm
            Get
                Return My.Forms.BorderDotFrm
            End Get
            Set(value As BorderDotFrm)
                My.Forms.BorderDotFrm = value
            End Set
        End Property

        Public Property BorderDTraceForm As BorderDTraceFrm
            Get
                Return My.Forms.BorderDTraceFrm
            End Get
            Set(value As BorderDTraceFrm)
                My.Forms.BorderDTraceFrm = value
            End Set
        End Property

        Public Property BorderHistoForm As BorderHistoFrm
            Get
                Return My.Forms.BorderHistoFrm
            End Get
            Set(value As BorderHistoFrm)
                My.Forms.BorderHistoFrm = value
            End Set
        End Property

        Public Property LineFormatForm As LineFormatFrm
            Get
                Return My.Forms.LineFormatFrm
            End Get
            Set(value As LineFormatFrm)
                My.Forms.LineFormatFrm = value
            End Set
        End Property

        Public Property LineDefaultStyleForm As LineDefaultStyleFrm
            Get
                Return My.Forms.LineDefaultStyleFrm
            End Get
            Set(value As LineDefaultStyleFrm)
                My.Forms.LineDefaultStyleFrm = value
            End Set
        End Property

        Public Property TickmarksForm As TickmarksFrm
            Get
                Return My.Forms.TickmarksFrm
            End Get
            Set(value As TickmarksFrm)
                My.Forms.TickmarksFrm = value
            End Set
        End Property

        ''' <summary>
        ''' The first read runs FillColorFrm2's constructor, which builds the controls through
        ''' InitializeControls and points avut at HeightSpinBox before the window is returned.
        ''' </summary>
        Public Property FillColorFrm2 As FillColorFrm2
            Get
                Return My.Forms.FillColorFrm2
            End Get
            Set(value As FillColorFrm2)
                My.Forms.FillColorFrm2 = value
            End Set
        End Property

        ''' <summary>
        ''' From here on, each slot is named like its form class. Inside FormSlots, a bare name such
        ''' as MacroFrm in an expression therefore means the slot property, not the class.
        ''' </summary>
        Public Property MacroFrm As MacroFrm
            Get
                Return My.Forms.MacroFrm
            End Get
            Set(value As MacroFrm)
                My.Forms.MacroFrm = value
            End Set
        End Property

        Public Property Means2SmFrm As Means2SmFrm
            Get
                Return My.Forms.Means2SmFrm
            End Get
            Set(value As Means2SmFrm)
                My.Forms.Means2SmFrm = value
            End Set
        End Property

        Public Property KappaFrm As KappaFrm
            Get
                Return My.Forms.KappaFrm
            End Get
            Set(value As KappaFrm)
                My.Forms.KappaFrm = value
            End Set
        End Property

        Public Property SigmaFrm As SigmaFrm
            Get
                Return My.Forms.SigmaFrm
            End Get
            Set(value As SigmaFrm)
                My.Forms.SigmaFrm = value
            End Set
        End Property

        Public Property ChiSquareFrm As ChiSquareFrm
            Get
                Return My.Forms.ChiSquareFrm
            End Get
            Set(value As ChiSquareFrm)
                My.Forms.ChiSquareFrm = value
            End Set
        End Property

        ''' <summary>
        ''' Windows without a default instance of their own do not use My.Forms. Their slots go
        ''' through the Slot helper in FormRegistry.Slots.vb, which makes a new window when the
        ''' field is empty or disposed.
        ''' </summary>
        Public Property SurviveFrm As SurviveFrm
            Get
                Return My.Forms.SurviveFrm
            End Get
            Set(value As SurviveFrm)
                My.Forms.SurviveFrm = value
            End Set
        End Property

    End Class

End Module
