' Takes a settings object chosen by a caller and stores it on one of the forms held in
' FormRegistry.AppState, then calls that form's GhostReset. Every public Sub follows the same
' path. If apply is False, nothing happens. Otherwise formId is compared against values from
' ConstantTable2.ConstantHashValue to pick the target form, the result of settings.Clone is stored
' on that form's matching property or field, and GhostReset is called last. A formId that matches
' no Case is ignored without any error. Most GSPlotForm branches also set ResetMode before storing
' the settings.
Option Strict Off
Option Explicit On
Module PlotStyleSetters

	''' <summary>
	''' Primary and secondary axis settings are stored together, so one GhostReset call covers both.
	''' GSPlotForm is the only target handled.
	''' </summary>
	Public Sub ApplyAxisParms(ByVal apply As Boolean, ByVal formId As Integer, ByVal settings As ChartModel.AxisParmsType, ByVal secondarySettings As ChartModel.AxisParmsType)
		If apply Then
			Select Case formId
				Case ConstantTable2.ConstantHashValue(1988)
					With FormRegistry.AppState.GSPlotForm
						' ResetMode is assigned before GhostReset is called at the end of this
						' With block.
						.ResetMode = ConstantTable2.ConstantHashValue(0)
						.AxisParams = settings.Clone
						.AxisParamsSecondary = secondarySettings.Clone
						.GhostReset()
					End With
			End Select
		End If
	End Sub
	''' <summary>
	''' Tickmark settings reach only GSPlotForm, and that branch uses the same ResetMode value as
	''' the axis branch.
	''' </summary>
	Public Sub ApplyTickmarks(ByVal apply As Boolean, ByVal formId As Integer, ByVal settings As ChartModel.TickmarkStructure)
		If apply Then
			Select Case formId
				Case ConstantTable2.ConstantHashValue(1988)
					With FormRegistry.AppState.GSPlotForm
						.ResetMode = ConstantTable2.ConstantHashValue(0)
						.TickmarkStyle = settings.Clone
						.GhostReset()
					End With
			End Select
		End If
	End Sub
	''' <summary>
	''' SymbolForm is the only target for shape settings. Its GhostReset takes an argument: this
	''' path passes ConstantHashValue(1), while the SymbolForm branch in ApplyFill passes
	''' ConstantHashValue(0).
	''' </summary>
	Public Sub ApplyShape(ByVal apply As Boolean, ByVal formId As Integer, ByVal settings As ChartRenderer.ShapeStructure2)
		If apply Then
			Select Case formId
				Case ConstantTable2.ConstantHashValue(2979)
					With FormRegistry.AppState.SymbolForm
						._shapeSettings = settings.Clone
						.GhostReset(ConstantTable2.ConstantHashValue(1))
					End With
			End Select
		End If
	End Sub
	''' <summary>
	''' Unlike most GSPlotForm branches in this module, this one does not assign ResetMode.
	''' GhostReset therefore runs with whatever ResetMode an earlier call left in place.
	''' </summary>
	Public Sub ApplySymbol(ByVal apply As Boolean, ByVal formId As Integer, ByVal settings As ChartModel.SymbolStructure)
		If apply Then
			Select Case formId
				Case ConstantTable2.ConstantHashValue(1988)
					With FormRegistry.AppState.GSPlotForm
						.SymbolStyle = settings.Clone
						.GhostReset()
					End With
			End Select
		End If
	End Sub
	''' <summary>
	''' Meta settings follow the common GSPlotForm pattern: ResetMode is set, the clone is stored,
	''' then GhostReset runs.
	''' </summary>
	Public Sub ApplyMetaType(ByVal apply As Boolean, ByVal formId As Integer, ByVal settings As ChartModel.MetaType)
		If apply Then
			Select Case formId
				Case ConstantTable2.ConstantHashValue(1988)
					With FormRegistry.AppState.GSPlotForm
						.ResetMode = ConstantTable2.ConstantHashValue(0)
						.MetaStyle = settings.Clone
						.GhostReset()
					End With
			End Select
		End If
	End Sub
	''' <summary>
	''' Line group settings can go to six forms. The four border forms share one base value plus
	''' offsets 0 to 3. For example, a formId equal to the base plus 2 reaches BorderDTraceForm, so
	''' changing an offset sends settings to a different form.
	''' </summary>
	Public Sub ApplyLineGroups(ByVal apply As Boolean, ByVal formId As Integer, ByVal settings As ChartModel.LineGroupsStructure)
		If apply Then
			Select Case formId
				Case ConstantTable2.ConstantHashValue(1636)
					With FormRegistry.AppState.BorderBoxForm
						._lineGroups = settings.Clone
						.GhostReset()
					End With
				Case ConstantTable2.ConstantHashValue(1636) + 1
					With FormRegistry.AppState.BorderDotForm
						._lineGroups = settings.Clone
						.GhostReset()
					End With
				Case ConstantTable2.ConstantHashValue(1636) + 2
					With FormRegistry.AppState.BorderDTraceForm
						._lineGroups = settings.Clone
						.GhostReset()
					End With
				Case ConstantTable2.ConstantHashValue(1636) + 3
					With FormRegistry.AppState.BorderHistoForm
						._lineGroups = settings.Clone
						.GhostReset()
					End With
				' LineFormatForm keeps this settings type in _lineGroups2 rather than _lineGroups.
				Case ConstantTable2.ConstantHashValue(3370)
					With FormRegistry.AppState.LineFormatForm
						._lineGroups2 = settings.Clone
						.GhostReset()
					End With
				Case ConstantTable2.ConstantHashValue(1988)
					With FormRegistry.AppState.GSPlotForm
						.ResetMode = ConstantTable2.ConstantHashValue(0)
						.LineGroups = settings.Clone
						.GhostReset()
					End With
			End Select
		End If
	End Sub
	Public Sub ApplyLineAddEnds(ByVal apply As Boolean, ByVal formId As Integer, ByVal settings As ChartModel.LineAddEndsType)
		If apply Then
			Select Case formId
				Case ConstantTable2.ConstantHashValue(1988)
					With FormRegistry.AppState.GSPlotForm
						' This is the only branch in the module that sets ResetMode to
						' ConstantHashValue(1) instead of ConstantHashValue(0) before GhostReset.
						.ResetMode = ConstantTable2.ConstantHashValue(1)
						.LineEndStyle = settings.Clone
						.GhostReset()
					End With
			End Select
		End If
	End Sub
	''' <summary>
	''' The four border-style setters that follow differ only in the property they fill on
	''' GSPlotForm. Each one sets ResetMode first.
	''' </summary>
	Public Sub ApplyBorderBoxPlot(ByVal apply As Boolean, ByVal formId As Integer, ByVal settings As ChartModel.BorderBoxPlotType)
		If apply Then
			Select Case formId
				Case ConstantTable2.ConstantHashValue(1988)
					With FormRegistry.AppState.GSPlotForm
						.ResetMode = ConstantTable2.ConstantHashValue(0)
						.BoxPlotBorder = settings.Clone
						.GhostReset()
					End With
			End Select
		End If
	End Sub
	Public Sub ApplyBorderDotPlot(ByVal apply As Boolean, ByVal formId As Integer, ByVal settings As ChartModel.BorderDotPlotType)
		If apply Then
			Select Case formId
				Case ConstantTable2.ConstantHashValue(1988)
					With FormRegistry.AppState.GSPlotForm
						.ResetMode = ConstantTable2.ConstantHashValue(0)
						.DotPlotBorder = settings.Clone
						.GhostReset()
					End With
			End Select
		End If
	End Sub
	Public Sub ApplyBorderDTrace(ByVal apply As Boolean, ByVal formId As Integer, ByVal settings As ChartModel.BorderDTraceType)
		If apply Then
			Select Case formId
				Case ConstantTable2.ConstantHashValue(1988)
					With FormRegistry.AppState.GSPlotForm
						.ResetMode = ConstantTable2.ConstantHashValue(0)
						.DTraceBorder = settings.Clone
						.GhostReset()
					End With
			End Select
		End If
	End Sub
	Public Sub ApplyBorderHisto(ByVal apply As Boolean, ByVal formId As Integer, ByVal settings As ChartModel.BorderHistoType)
		If apply Then
			Select Case formId
				Case ConstantTable2.ConstantHashValue(1988)
					With FormRegistry.AppState.GSPlotForm
						.ResetMode = ConstantTable2.ConstantHashValue(0)
						.HistogramBorder = settings.Clone
						.GhostReset()
					End With
			End Select
		End If
	End Sub
	''' <summary>
	''' This setter has the most targets, eight forms, and the member name changes from form to
	''' form: _fillSettings, _fill, TheFill or FillStyle. When adding a case, check which member the
	''' target form uses.
	''' </summary>
	Public Sub ApplyFill(ByVal apply As Boolean, ByVal formId As Integer, ByVal settings As ChartModel.FillStructure)
		If apply Then
			Select Case formId
				Case ConstantTable2.ConstantHashValue(1636)
					With FormRegistry.AppState.BorderBoxForm
						._fillSettings = settings.Clone
						.GhostReset()
					End With
				Case ConstantTable2.ConstantHashValue(1636) + 1
					With FormRegistry.AppState.BorderDotForm
						._fillSettings = settings.Clone
						.GhostReset()
					End With
				' The DTrace and histogram border forms store fill in _fill, while the box and dot
				' border forms use _fillSettings.
				Case ConstantTable2.ConstantHashValue(1636) + 2
					With FormRegistry.AppState.BorderDTraceForm
						._fill = settings.Clone
						.GhostReset()
					End With
				Case ConstantTable2.ConstantHashValue(1636) + 3
					With FormRegistry.AppState.BorderHistoForm
						._fill = settings.Clone
						.GhostReset()
					End With
				Case ConstantTable2.ConstantHashValue(3206)
					With FormRegistry.AppState.LineDefaultStyleForm
						._fillSettings = settings.Clone
						.GhostReset()
					End With
				Case ConstantTable2.ConstantHashValue(2979)
					With FormRegistry.AppState.SymbolForm
						._fillSettings = settings.Clone
						.GhostReset(ConstantTable2.ConstantHashValue(0))
					End With
				Case ConstantTable2.ConstantHashValue(1987)
					With FormRegistry.AppState.TickmarksForm
						.TheFill = settings.Clone
						.GhostReset()
					End With
				' As in ApplySymbol, this GSPlotForm branch leaves ResetMode unchanged.
				Case ConstantTable2.ConstantHashValue(1988)
					With FormRegistry.AppState.GSPlotForm
						.FillStyle = settings.Clone
						.GhostReset()
					End With
			End Select
		End If
	End Sub
	''' <summary>
	''' Text line settings go only to GSPlotForm, using the common
	''' ResetMode-then-store-then-GhostReset order.
	''' </summary>
	Public Sub ApplyTextLine(ByVal apply As Boolean, ByVal formId As Integer, ByVal settings As ChartModel.TextLineStructure)
		If apply Then
			Select Case formId
				Case ConstantTable2.ConstantHashValue(1988)
					With FormRegistry.AppState.GSPlotForm
						.ResetMode = ConstantTable2.ConstantHashValue(0)
						.TextLineStyle = settings.Clone
						.GhostReset()
					End With
			End Select
		End If
	End Sub
End Module
