' Holds cell, page and panel records and the routines that read and write the shared panel state
' in GlobalState.AppSettings. A cell's Kind says where its value lives. AssignCellValue sets the
' Kind from a parsed line, and GetDisplayString and GetNumericValue read the value back, resolving
' Kinds 3 and 4 through ComboLists by name. Report output is split by SuppressOutput:
' ProcessInputText appends a header line only when it is zero, and BuildOutputLine fills
' OutputLines(LineIndex) only when it is nonzero. HandleSelectedIndex switches the current section
' and opens its panel form.
Option Strict Off
Option Explicit On
Imports System.Math

Partial Module PanelDataHelper

	''' <summary>
	''' Kind picks the field that carries the value: 1 is numeric in Number with the raw string kept
	''' in Text, 2 is text in Text, and 3 and 4 keep a list name in Display that is looked up in
	''' ComboLists when read.
	''' </summary>
	Public Structure CellValue
		Dim Kind As Integer
		Dim Display As String
		Dim Number As Double
		Dim Text As String 'Double or String to hold value
	End Structure

	Public Structure PageInfo
		Dim Number As Integer
		Dim Lines() As String
		Dim Caption As String
		Dim Count As Integer
		''' <summary>
		''' Sized by AllocatePageSlots; for ComboLists entries only Cells(1) is read by the value
		''' getters.
		''' </summary>
		Dim Cells() As CellValue
		Dim Section As Integer 'section number
	End Structure

	Public Structure PanelState
		Dim Status As Integer
		Dim InputText As String
		Dim Title As String
		Dim LastValue As String
		Dim Description As String
		Dim Depth As Integer
		Dim Pages() As PageInfo
		Dim PageCount As Integer
		Dim PageIndex As Integer
		Dim Left As Integer
		Dim Top As Integer
		Dim Right As Integer
		Dim Bottom As Integer
		Dim FileName As String
		Dim CurrentSection As Integer
		Dim ReportTitle As String
		Dim SubTitle As String
		Dim Offset As Integer
		Dim Limit As Integer
		Dim Sections() As PageInfo
		Dim SectionCount As Integer
		Dim Anchor As Integer
		Dim RowIndex As Integer
		Dim ColumnIndex As Integer
		Dim LineIndex As Integer
		Dim LineCount As Integer
		Dim FirstLine As Integer
		Dim LastLine As Integer
		Dim Labels() As String
		Dim LabelCount As Integer
		Dim ScreenTitle As String
		Dim Revision As Integer
		Dim ComboLists() As PageInfo
		Dim HeaderPrefix As String
		''' <summary>
		''' Zero lets ProcessInputText write and blocks BuildOutputLine; any nonzero value does the
		''' reverse, so the two never both write for the same setting.
		''' </summary>
		Dim SuppressOutput As Integer
		Dim OutputLines() As String
		Dim OutputCount As Integer
		Dim SlotValues() As Integer
		Dim SlotIndexes() As Integer
		Dim TypeText As String
		Dim ExportStamp As String
		Dim ExportLabel As String
	End Structure


	Public Sub InitializePageCaches()
		' New Integer(3) {} gives four zeroed elements, indexes 0 to 3; calling this again
		' discards whatever the slots held.
		GlobalState.AppSettings.SlotValues = New Integer(3) {}
		GlobalState.AppSettings.SlotIndexes = New Integer(3) {}
	End Sub

	''' <summary>
	''' ReDim without Preserve gives each page from StartSection to EndSection inclusive a fresh
	''' Cells array of ConstantHashValue(76) elements (0 to n-1), dropping any existing cells; if
	''' StartSection is greater than EndSection nothing changes.
	''' </summary>
	Public Sub AllocatePageSlots(ByRef StartSection As Integer, ByRef EndSection As Integer, ByRef DocIn() As PageInfo)

		Dim DocLoop As Integer

		For DocLoop = StartSection To EndSection
			ReDim DocIn(DocLoop).Cells(ConstantTable2.ConstantHashValue(76) - 1)
		Next DocLoop

	End Sub

	Public Sub ProcessInputText()

		Dim PrintHeader As String

		If GlobalState.AppSettings.SuppressOutput = 0 Then
			' Trimming first means input made only of blanks writes no line at all.
			PrintHeader = Trim(GlobalState.AppSettings.InputText)
			If Len(PrintHeader) > 0 Then
				PrintHeader = GlobalState.AppSettings.HeaderPrefix & StringTable.GetString(2359326) & PrintHeader & StringTable.GetString(2359408)
				' The line is added only when GetFileLength returns nonzero.
				If FileAndDialogHelper.GetFileLength(PrintHeader) <> 0 Then
					AddReportLine(PrintHeader)
				End If
			End If
		End If

	End Sub

	Public Sub ReservedHook()
	End Sub

	''' <summary>
	''' Zero or negative targets are ignored; the ConstantHashValue(356) code only pumps spreadsheet
	''' events and leaves CurrentSection as it was.
	''' </summary>
	Public Sub HandleSelectedIndex(ByRef TargetSection As Integer)

		'If the section number exists the set the report section
		'otherwise do nothing since the section does not exist

		If TargetSection > 0 Then
			If TargetSection = ConstantTable2.ConstantHashValue(356) Then
				SpreadsheetNative.ProcessEvents()
				Exit Sub
			End If
			' CurrentSection is set before OpenPanelForm runs, so anything that call reads from it
			' already sees the new section.
			GlobalState.AppSettings.CurrentSection = TargetSection
			GlobalState.ajvz.stq.stl(7)
			FormNavigator.OpenPanelForm(TargetSection)
			' ProcIdNum is written only after the form has been opened.
			GlobalState.akac(TargetSection).ProcIdNum = TargetSection
		End If

	End Sub

	''' <summary>
	''' Writes header lines into OutputLines(LineIndex) only when ActiveProcedureFilter.swj is false and output is
	''' suppressed. Select Case takes the first matching range, and codes matching no case write
	''' nothing.
	''' </summary>
	Public Sub BuildOutputLine(ByRef LineCode As Integer)

		Dim CRHeader As String
		Dim ReportText As String

		If Not GlobalState.ActiveProcedureFilter.swj Then
			If GlobalState.AppSettings.SuppressOutput <> 0 Then

				' CRHeader is wrapped around each inserted name or stamp in the lines built below.
				CRHeader = StringTable.GetString(2419317)

				Select Case LineCode
					Case ConstantTable2.ConstantHashValue(3457)
						FileTitle()
						GlobalState.AppSettings.OutputLines(GlobalState.AppSettings.LineIndex) = StringTable.GetString(2419364) & GlobalState.AppSettings.LastValue
					' Negative codes index Procedures by their absolute value, so LineCode -3 reads
					' Procedures(3).
					Case ConstantTable2.ConstantHashValue(3444) To -1
						FileTitle()
						GlobalState.AppSettings.OutputLines(GlobalState.AppSettings.LineIndex) = StringTable.GetString(2419357) & CRHeader & GlobalState.Procedures(Abs(LineCode)).atbp & CRHeader
					' Positive codes build a date and time stamp, run four replacements that all
					' use the same replacement string, then append the code itself. The stamp and
					' label are stored in ExportStamp and ExportLabel, which the later range cases
					' read back, so those cases show whatever the most recent positive code
					' stored.
					Case 1 To ConstantTable2.ConstantHashValue(3280)
						FileTitle()
						ReportText = StringTable.GetString(2419613) & DateString & StringTable.GetString(2419600) & TimeString
						TextFormatter.ReplaceInPlace(ReportText, StringTable.GetString(2419594), StringTable.GetString(2419596))
						TextFormatter.ReplaceInPlace(ReportText, StringTable.GetString(2419709), StringTable.GetString(2419596))
						TextFormatter.ReplaceInPlace(ReportText, StringTable.GetString(2419705), StringTable.GetString(2419596))
						TextFormatter.ReplaceInPlace(ReportText, StringTable.GetString(2419707), StringTable.GetString(2419596))
						ReportText = ReportText & StringTable.GetString(2419590) & CStr(LineCode)
						GlobalState.AppSettings.ExportStamp = ReportText
						GlobalState.AppSettings.ExportLabel = StringTable.GetString(2419527)
						' Runs after ExportStamp and ExportLabel are set, and before the line for
						' this code is written.
						GlobalState.akac(LineCode).MacroSaveSettingsFile()
						GlobalState.AppSettings.OutputLines(GlobalState.AppSettings.LineIndex) = StringTable.GetString(2419688) & CRHeader & GlobalState.Procedures(LineCode).atbp & CRHeader & StringTable.GetString(2419600) & CRHeader & ReportText & CRHeader
						FileTitle()
						' FileTitle is called again and the same LineIndex slot is written a
						' second time.
						GlobalState.AppSettings.OutputLines(GlobalState.AppSettings.LineIndex) = StringTable.GetString(2419711) & CRHeader & GlobalState.Procedures(LineCode).atbp & CRHeader
					Case ConstantTable2.ConstantHashValue(4607) To ConstantTable2.ConstantHashValue(4608)
						FileTitle()
						' The code is shifted by ConstantHashValue(4609) and made positive to
						' index Procedures.
						GlobalState.AppSettings.OutputLines(GlobalState.AppSettings.LineIndex) = StringTable.GetString(2419674) & CRHeader & GlobalState.Procedures(Abs(LineCode - ConstantTable2.ConstantHashValue(4609))).atbp & CRHeader
					Case ConstantTable2.ConstantHashValue(4610) To ConstantTable2.ConstantHashValue(4611)
						FileTitle()
						' Like the range above, subtracting the case's shift and taking Abs turns
						' the code into a Procedures index, so a code n below the shift reads
						' Procedures(n).
						ReportText = CRHeader & GlobalState.Procedures(Abs(LineCode - ConstantTable2.ConstantHashValue(4612))).atbp & CRHeader
						ReportText = ReportText & CRHeader & GlobalState.AppSettings.ExportStamp & CRHeader
						ReportText = ReportText & StringTable.GetString(2419600) & CRHeader & GlobalState.AppSettings.ExportLabel & CRHeader
						GlobalState.AppSettings.OutputLines(GlobalState.AppSettings.LineIndex) = StringTable.GetString(2419670) & CRHeader & GlobalState.Procedures(Abs(LineCode - ConstantTable2.ConstantHashValue(4612))).atbp & StringTable.GetString(2419600) & ReportText
					Case ConstantTable2.ConstantHashValue(4613) To ConstantTable2.ConstantHashValue(4614)
						FileTitle()
						ReportText = CRHeader & GlobalState.AppSettings.ExportStamp & CRHeader
						GlobalState.AppSettings.OutputLines(GlobalState.AppSettings.LineIndex) = StringTable.GetString(2419688) & CRHeader & GlobalState.Procedures(Abs(LineCode - ConstantTable2.ConstantHashValue(4615))).atbp & CRHeader & StringTable.GetString(2419600) & ReportText
					Case ConstantTable2.ConstantHashValue(4616)
						FileTitle()
						GlobalState.AppSettings.OutputLines(GlobalState.AppSettings.LineIndex) = StringTable.GetString(2417715)
					Case ConstantTable2.ConstantHashValue(2110)
						FileTitle()
						ReportText = CRHeader & GlobalState.AppSettings.SubTitle & CRHeader
						GlobalState.AppSettings.OutputLines(GlobalState.AppSettings.LineIndex) = StringTable.GetString(2417711) & ReportText
					Case ConstantTable2.ConstantHashValue(2112)
						FileTitle()
						ReportText = CRHeader & GlobalState.AppSettings.ScreenTitle & CRHeader
						GlobalState.AppSettings.OutputLines(GlobalState.AppSettings.LineIndex) = StringTable.GetString(2417693) & ReportText
					Case ConstantTable2.ConstantHashValue(2117)
						FileTitle()
						ReportText = CRHeader & GlobalState.AppSettings.ReportTitle & CRHeader
						GlobalState.AppSettings.OutputLines(GlobalState.AppSettings.LineIndex) = StringTable.GetString(2417677) & ReportText
					Case ConstantTable2.ConstantHashValue(2119)
						FileTitle()
						GlobalState.AppSettings.OutputLines(GlobalState.AppSettings.LineIndex) = StringTable.GetString(2417783)
				End Select

				' Reached for every code that passes both checks, including codes that match no
				' case, so pending UI messages are processed either way.
				Application.DoEvents()
			End If
		End If

	End Sub

	''' <summary>
	''' Kinds 1 and 2 return Text, so a Kind 1 cell shows its raw string rather than a reformatted
	''' Number. Kind 3 shows the trimmed Number of the named list's first cell and Kind 4 its Text;
	''' a name that does not resolve to a positive index gives "". All occurrences of a fixed string
	''' are then removed.
	''' </summary>
	Public Function GetDisplayString(ByRef Cell As CellValue) As String

		Dim DisplayString As String
		Dim ListIndex As Integer

		Select Case Cell.Kind
			Case 1, 2
				DisplayString = Cell.Text
			Case 3
				DisplayString = ""
				ListIndex = GetListIndex(Cell.Display)
				If ListIndex > 0 Then
					DisplayString = Trim(CStr(GlobalState.AppSettings.ComboLists(ListIndex).Cells(1).Number))
				End If
			Case 4
				DisplayString = ""
				ListIndex = GetListIndex(Cell.Display)
				If ListIndex > 0 Then
					DisplayString = GlobalState.AppSettings.ComboLists(ListIndex).Cells(1).Text
				End If
		End Select

		TextFormatter.RemoveAll(DisplayString, StringTable.GetString(2417983))
		GetDisplayString = DisplayString

	End Function

	''' <summary>
	''' Kind 4 and any other unlisted Kind fall through and return 0, the Double default. Cell is
	''' ByRef, so the Kind 2 strip below also changes the caller's Text.
	''' </summary>
	Public Function GetNumericValue(ByRef Cell As CellValue) As Double

		Dim NumericValue As Double
		Dim ListIndex As Integer

		Select Case Cell.Kind
			Case 1
				NumericValue = Cell.Number
			Case 2
				TextFormatter.RemoveAll(Cell.Text, StringTable.GetString(2417984))
				' Only text IsNumeric accepts is converted, for example "12.5" gives 12.5;
				' anything else, and any Kind 3 name that does not resolve, returns
				' ConstantKeyValue(5).
				If IsNumeric(Cell.Text) Then
					NumericValue = CDbl(Cell.Text)
				Else
					NumericValue = ConstantTable2.ConstantKeyValue(5)
				End If
			Case 3
				NumericValue = ConstantTable2.ConstantKeyValue(5)
				ListIndex = GetListIndex(Cell.Display)
				If ListIndex > 0 Then
					NumericValue = GlobalState.AppSettings.ComboLists(ListIndex).Cells(1).Number
				End If
		End Select

		GetNumericValue = NumericValue

	End Function

	''' <summary>
	''' GetLineValue splits ArrayString into a type index, a string and a double; the index picks
	''' the Kind (9 gives 3, 8 gives 4, 6, 11 and 12 give 2, 10 gives 1), and any other index raises
	''' an error naming FieldName. A KeyType other than 0 or 1 leaves RecField unchanged even though
	''' the line was parsed.
	''' </summary>
	Public Sub AssignCellValue(ByRef KeyType As Integer, ByRef ArrayString As String, ByRef RecField As CellValue, ByRef FieldName As String)

		Dim GotLookupIndex As Integer
		Dim GotLookupString As String
		Dim GotLookupDouble As Double

		GetLineValue(ArrayString, GotLookupIndex, GotLookupString, GotLookupDouble)

		Select Case KeyType

			Case 0
				Select Case GotLookupIndex
					Case 9
						RecField.Kind = 3
						' KeyType 0 stores list names in upper case and resets Number to the
						' ConstantKeyValue(5) fallback.
						RecField.Display = UCase(GotLookupString)
						RecField.Number = ConstantTable2.ConstantKeyValue(5)
						RecField.Text = ""
					Case 8
						RecField.Kind = 4
						RecField.Display = UCase(GotLookupString)
						RecField.Text = ""
					Case 6, 11, 12
						RecField.Kind = 2
						RecField.Display = GotLookupString
						' Display keeps the unstripped string while Text receives the stripped
						' one.
						TextFormatter.RemoveAll(GotLookupString, StringTable.GetString(2418067))
						RecField.Text = GotLookupString
					Case 10
						RecField.Kind = 1
						RecField.Display = GotLookupString
						RecField.Text = GotLookupString
						RecField.Number = GotLookupDouble
					Case Else
						' The description is set before raising so the error text ends with the
						' field name.
						Err.Description = StringTable.GetString(2418062) & FieldName
						Err.Raise(ConstantTable2.ConstantHashValue(766))
						Exit Sub
				End Select

			Case 1
				Select Case GotLookupIndex
					Case 8
						' Unlike KeyType 0, list names keep their case here and Number is not
						' reset for Kinds 3 and 4, so an earlier Number stays in the record.
						RecField.Kind = 4
						RecField.Display = GotLookupString
						RecField.Text = ""
					Case 9
						RecField.Kind = 3
						RecField.Display = GotLookupString
						RecField.Text = ""
					Case 6, 11, 12
						RecField.Kind = 2
						RecField.Display = GotLookupString
						RecField.Text = GotLookupString
					Case 10
						RecField.Kind = 1
						RecField.Display = GotLookupString
						RecField.Text = GotLookupString
						RecField.Number = GotLookupDouble
					Case Else
						Err.Description = StringTable.GetString(2418062) & FieldName
						Err.Raise(ConstantTable2.ConstantHashValue(766))
						Exit Sub
				End Select
		End Select

	End Sub

End Module
