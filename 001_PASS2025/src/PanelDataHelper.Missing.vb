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
		Dim MacroOptionCount As Integer         ' number of values in MacroOptionValues for a macro option update
		Dim MacroOptionField As Integer         ' panel field the macro option update writes (1 .. NumFields)
		Dim MacroOptionValues() As Object        ' the values, 1-based, written to ValueArray(0 ..)
		Dim MacroSaveFolder As String          ' folder of the macro settings file
		Dim MacroSaveName As String          ' name of the macro settings file
		Dim MacroLoadPath As String          ' settings file LoadMacro reads
	End Structure

	''' <summary>
	''' Moves to the next output line: LineIndex is raised and OutputLines grown to hold it, so the
	''' caller's assignment to OutputLines(LineIndex) lands on a new line. OutputCount follows.
	''' </summary>
	Private Sub FileTitle()
		With GlobalState.AppSettings
			.LineIndex += 1
			If .OutputLines Is Nothing Then
				ReDim .OutputLines(.LineIndex)
			ElseIf .OutputLines.GetUpperBound(0) < .LineIndex Then
				ReDim Preserve .OutputLines(.LineIndex)
			End If
			.OutputCount = .LineIndex
		End With
	End Sub

	''' <summary>
	''' The index (1-based) of the combo list whose Caption is key, compared without case; 0 when
	''' no list has that name.
	''' </summary>
	Private Function GetListIndex(ByVal key As String) As Integer
		Dim lists() As PageInfo = GlobalState.AppSettings.ComboLists
		If lists Is Nothing OrElse key Is Nothing Then Return 0
		For i As Integer = 1 To lists.GetUpperBound(0)
			If UCase(Trim(lists(i).Caption)) = UCase(Trim(key)) Then Return i
		Next
		Return 0
	End Function

	''' <summary>
	''' Classifies one value text for AssignCellValue: 10 = a number (value in Number), 6 = a text
	''' (in double quotes, or empty; the quotes are removed), 8 = the name of a text list (a name
	''' ending in "$"), 9 = the name of a number list (any other name).
	''' </summary>
	Private Sub GetLineValue(ByVal text As String, ByRef classCode As Integer, ByRef value As String, ByRef number As Double)
		value = Trim(If(text, ""))
		number = 0
		If value.Length = 0 Then
			classCode = 6
		ElseIf IsNumeric(value) Then
			classCode = 10
			number = CDbl(value)
		ElseIf value.StartsWith("""") Then
			classCode = 6
			value = value.Trim(""""c)
		ElseIf value.EndsWith("$") Then
			classCode = 8
		Else
			classCode = 9
		End If
	End Sub

	''' <summary>Writes one line at the end of the output document.</summary>
	Private Sub AddReportLine(ByVal text As String)
		If GlobalState.DocumentView Is Nothing Then Exit Sub
		Dim tc As TXTextControl.TextControl = GlobalState.DocumentView.textControl1
		tc.Selection.Start = tc.Text.Length
		tc.Selection.Length = 0
		tc.Selection.Text = text & vbCrLf
	End Sub

	''' <summary>
	''' Reads a macro file: its non-blank lines become MacroCommands(1 ..) and their number
	''' MacroCommandCount. A file that cannot be read leaves the macro empty.
	''' </summary>
	Public Sub OpenMacroFile(ByVal fileName As String)
		Dim commands As New List(Of String)
		commands.Add("")
		Try
			For Each line As String In System.IO.File.ReadAllLines(fileName)
				If Len(Trim(line)) > 0 Then commands.Add(line)
			Next
		Catch ex As Exception
			commands.RemoveRange(1, commands.Count - 1)
		End Try
		GlobalState.AppSettings.MacroCommands = commands.ToArray()
		GlobalState.AppSettings.MacroCommandCount = commands.Count - 1
	End Sub

End Module
