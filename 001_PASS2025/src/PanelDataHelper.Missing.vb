Option Strict Off
Option Explicit On

Partial Module PanelDataHelper

	Partial Public Structure PanelState
		' Macro recorder and player (MacroFrm, PanelFrm1): the macro folder and file, whether a
		' macro is running, its commands and the flag that tells MacroFrm what to do next.
		Dim MacroFolder As String
		Dim MacroFileName As String
		Dim MacroActive As Integer
		Dim MacroFlag As Integer
		Dim MacroCommands() As String
		Dim MacroCommandCount As Integer

		' Licence and panel protection states read by InformationFrm and PanelFrm.
		Dim TrialState As Integer
		Dim ProtectedMode As Integer

		' Slots the panel code reads under their original names; types from use.
		Dim aibe As Integer         ' current record index (0 = none); index into aibx
		Dim aibj As Integer         ' ruler refresh flag (1 forces the update)
		Dim aibx() As PageInfo      ' records whose values CellValidator reads through .P(2)
		Dim aice As Integer         ' number of values in aicg for a macro option update
		Dim aicf As Integer         ' panel field the macro option update writes (1 .. NumFields)
		Dim aicg() As Object        ' the values, 1-based, written to ValueArray(0 ..)
		Dim aicl As String          ' folder of the macro settings file
		Dim aics As String          ' name of the macro settings file
		Dim aicr As String          ' settings file LoadMacro reads
	End Structure

End Module
