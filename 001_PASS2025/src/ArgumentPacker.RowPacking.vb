' Turns column indices or plain values into argument lists for two downstream calls.
' DispatchByIndices spreads an index array into the positional parameters of DispatchCall.
' DispatchCall counts the leading indices that are not -1, reads the matching strings from Content
' and passes each one, followed by a 0, to the AddColumnTitles method sized for that count. The
' Pack methods place their values from slot 1 of a new Object array, leave slot 0 as Nothing, and
' hand the array with tcn and mdn to AppendTableRow. The PackConverted methods first merge each
' Object with the Integer after it through FormatWithCode. No module state is read or written
' here, and every method passes the caller's hteIn straight on, so the calls need no set order.
Partial Module ArgumentPacker

	#Region "Help Text Methods"
	''' <summary>
	''' Content is read by index, not by parameter position, so varIDVAR = 4 makes Content(4) the
	''' first title string. Every index that is used must lie within Content's bounds, or the array
	''' access throws IndexOutOfRangeException before any AddColumnTitles method runs. varIDVAR is
	''' never compared with -1 and is read in every case, so it must always be a real index. hteIn
	''' goes to the chosen method as given, and nothing else is changed here.
	''' </summary>
	Public Sub DispatchCall(
		ByRef hteIn As PassStructures.HeType,
		ByVal Content() As String,
		ByVal varIDVAR As Integer, 
		Optional ByVal varSAMPLE_GROUP As Integer=-1, _
		Optional ByVal varANOVA2_MODEL As Integer=-1, _
		Optional ByVal varINTERACTION As Integer=-1, _
		Optional ByVal varTYPES_OF_SUMS_OF_SQUARES As Integer=-1, _
		Optional ByVal varCONTRAST_TEST As Integer=-1, _
		Optional ByVal varCONTRAST_VALUES As Integer=-1, _
		Optional ByVal varMEANS As Integer=-1, _
		Optional ByVal varDATA_COLUMN_POINTERS As Integer=-1, _
		Optional ByVal varOWNER_SPREADSHEET As Integer=-1, _
		Optional ByVal varCONTRAST_TYPE As Integer=-1, _
		Optional ByVal varPROBARRAY As Integer=-1, _
		Optional ByVal varVAR_NAMES As Integer=-1, _
		Optional ByVal varVALUE_NAMES As Integer=-1, _
		Optional ByVal varDEFAULT_VAR_NAMES As Integer=-1, _
		Optional ByVal varDEFAULT_VALUE_NAMES As Integer=-1, _
		Optional ByVal varDIFF_TYPE As Integer=-1, _
		Optional ByVal varCONFIDENCE_INTERVAL_TYPE As Integer=-1, _
		Optional ByVal varN_TARGET As Integer=-1, _
		Optional ByVal varTWO_GROUP_TEST As Integer=-1, _
		Optional ByVal varMULTIPLE_COMPARISON As Integer=-1, _
		Optional ByVal varTHREE_GROUP_TEST As Integer=-1 _
	)

		' i ends up as the number of values handed on, counting varIDVAR. Only the leading run of
		' given positions counts. Example: DispatchCall(hte, c, 4, 0, 7) leaves varINTERACTION at
		' -1, so i is 3 and AddColumnTitlesThree receives c(4), c(0) and c(7), each followed by 0.
		Dim i As Integer = 1
		' -1 is the same value that every Optional parameter defaults to, so an omitted argument
		' and an explicit -1 are treated alike. For that reason -1 cannot name a real Content
		' position. If the defaults were changed without changing this value, the chain would no
		' longer find where the given indices end.
		Dim unusedIndex As Integer = -1
		' Each branch sets i to the number of parameters that come before the one it tests,
		' counting varIDVAR. The first test sets 1 because only varIDVAR precedes varSAMPLE_GROUP.
		If varSAMPLE_GROUP = unusedIndex Then
			i = 1
		ElseIf varANOVA2_MODEL = unusedIndex Then
			i = 2
		ElseIf varINTERACTION = unusedIndex Then
			i = 3
		ElseIf varTYPES_OF_SUMS_OF_SQUARES = unusedIndex Then
			i = 4
		ElseIf varCONTRAST_TEST = unusedIndex Then
			i = 5
		ElseIf varCONTRAST_VALUES = unusedIndex Then
			i = 6
		ElseIf varMEANS = unusedIndex Then
			i = 7
		ElseIf varDATA_COLUMN_POINTERS = unusedIndex Then
			i = 8
		ElseIf varOWNER_SPREADSHEET = unusedIndex Then
			i = 9
		ElseIf varCONTRAST_TYPE = unusedIndex Then
			i = 10
		ElseIf varPROBARRAY = unusedIndex Then
			i = 11
		ElseIf varVAR_NAMES = unusedIndex Then
			i = 12
		ElseIf varVALUE_NAMES = unusedIndex Then
			i = 13
		ElseIf varDEFAULT_VAR_NAMES = unusedIndex Then
			i = 14
		ElseIf varDEFAULT_VALUE_NAMES = unusedIndex Then
			i = 15
		ElseIf varDIFF_TYPE = unusedIndex Then
			i = 16
		ElseIf varCONFIDENCE_INTERVAL_TYPE = unusedIndex Then
			i = 17
		ElseIf varN_TARGET = unusedIndex Then
			i = 18
		ElseIf varTWO_GROUP_TEST = unusedIndex Then
			i = 19
		ElseIf varMULTIPLE_COMPARISON = unusedIndex Then
			i = 20
		ElseIf varTHREE_GROUP_TEST = unusedIndex Then
			i = 21
		Else
			' Reached only when all twenty-one optional indices differ from -1. i is 21 here as
			' well as in the branch above, so varTHREE_GROUP_TEST takes part only in that last
			' test and is not read into any call below. Giving it or leaving it at -1 produces the
			' same call.
			i = 21
		End If

		' After the chain, i is always between 1 and 21, so exactly one case runs. Case N passes
		' the first N indexed strings in declaration order, each followed by the literal 0, and
		' then hteIn. That makes 2N + 1 arguments for its method.
		Select Case i
			' Example: DispatchCall(hte, c, 6) leaves every optional index at -1, so i is 1 and
			' the call becomes AddColumnTitlesOne(c(6), 0, hte).
			Case 1
				AddColumnTitlesOne(Content(varIDVAR), 0, hteIn)

			' Adding a parameter needs a new ElseIf test and a new case together. The case number
			' must equal the count the chain assigns, or the new index is never read.
			Case 2
				AddColumnTitlesTwo(Content(varIDVAR), 0, _
							Content(varSAMPLE_GROUP), 0, _
					hteIn )

			Case 3
				AddColumnTitlesThree(Content(varIDVAR), 0, _
							Content(varSAMPLE_GROUP), 0, _
							Content(varANOVA2_MODEL), 0, _
					hteIn )

			Case 4
				AddColumnTitlesFour(Content(varIDVAR), 0, _
							Content(varSAMPLE_GROUP), 0, _
							Content(varANOVA2_MODEL), 0, _
							Content(varINTERACTION), 0, _
					hteIn )

			' Five strings reach AddColumnTitlesFive, and Content(varTYPES_OF_SUMS_OF_SQUARES) is
			' the last one read. varCONTRAST_TEST was -1 to get here and is not read.
			Case 5
				AddColumnTitlesFive(Content(varIDVAR), 0, _
							Content(varSAMPLE_GROUP), 0, _
							Content(varANOVA2_MODEL), 0, _
							Content(varINTERACTION), 0, _
							Content(varTYPES_OF_SUMS_OF_SQUARES), 0, _
					hteIn )

			Case 6
				AddColumnTitlesSix(Content(varIDVAR), 0, _
							Content(varSAMPLE_GROUP), 0, _
							Content(varANOVA2_MODEL), 0, _
							Content(varINTERACTION), 0, _
							Content(varTYPES_OF_SUMS_OF_SQUARES), 0, _
							Content(varCONTRAST_TEST), 0, _
					hteIn )

			Case 7
				AddColumnTitlesSeven(Content(varIDVAR), 0, _
							Content(varSAMPLE_GROUP), 0, _
							Content(varANOVA2_MODEL), 0, _
							Content(varINTERACTION), 0, _
							Content(varTYPES_OF_SUMS_OF_SQUARES), 0, _
							Content(varCONTRAST_TEST), 0, _
							Content(varCONTRAST_VALUES), 0, _
					hteIn )

			Case 8
				AddColumnTitlesEight(Content(varIDVAR), 0, _
							Content(varSAMPLE_GROUP), 0, _
							Content(varANOVA2_MODEL), 0, _
							Content(varINTERACTION), 0, _
							Content(varTYPES_OF_SUMS_OF_SQUARES), 0, _
							Content(varCONTRAST_TEST), 0, _
							Content(varCONTRAST_VALUES), 0, _
							Content(varMEANS), 0, _
					hteIn )

			' Reached when varOWNER_SPREADSHEET is the first -1. The nine indices before it are
			' read, and the ones after it are not read even if given.
			Case 9
				AddColumnTitlesNine(Content(varIDVAR), 0, _
							Content(varSAMPLE_GROUP), 0, _
							Content(varANOVA2_MODEL), 0, _
							Content(varINTERACTION), 0, _
							Content(varTYPES_OF_SUMS_OF_SQUARES), 0, _
							Content(varCONTRAST_TEST), 0, _
							Content(varCONTRAST_VALUES), 0, _
							Content(varMEANS), 0, _
							Content(varDATA_COLUMN_POINTERS), 0, _
					hteIn )

			Case 10
				AddColumnTitlesTen(Content(varIDVAR), 0, _
							Content(varSAMPLE_GROUP), 0, _
							Content(varANOVA2_MODEL), 0, _
							Content(varINTERACTION), 0, _
							Content(varTYPES_OF_SUMS_OF_SQUARES), 0, _
							Content(varCONTRAST_TEST), 0, _
							Content(varCONTRAST_VALUES), 0, _
							Content(varMEANS), 0, _
							Content(varDATA_COLUMN_POINTERS), 0, _
							Content(varOWNER_SPREADSHEET), 0, _
					hteIn )

			Case 11
				AddColumnTitlesEleven(Content(varIDVAR), 0, _
							Content(varSAMPLE_GROUP), 0, _
							Content(varANOVA2_MODEL), 0, _
							Content(varINTERACTION), 0, _
							Content(varTYPES_OF_SUMS_OF_SQUARES), 0, _
							Content(varCONTRAST_TEST), 0, _
							Content(varCONTRAST_VALUES), 0, _
							Content(varMEANS), 0, _
							Content(varDATA_COLUMN_POINTERS), 0, _
							Content(varOWNER_SPREADSHEET), 0, _
							Content(varCONTRAST_TYPE), 0, _
					hteIn )

			Case 12
				AddColumnTitlesTwelve(Content(varIDVAR), 0, _
							Content(varSAMPLE_GROUP), 0, _
							Content(varANOVA2_MODEL), 0, _
							Content(varINTERACTION), 0, _
							Content(varTYPES_OF_SUMS_OF_SQUARES), 0, _
							Content(varCONTRAST_TEST), 0, _
							Content(varCONTRAST_VALUES), 0, _
							Content(varMEANS), 0, _
							Content(varDATA_COLUMN_POINTERS), 0, _
							Content(varOWNER_SPREADSHEET), 0, _
							Content(varCONTRAST_TYPE), 0, _
							Content(varPROBARRAY), 0, _
					hteIn )

			Case 13
				AddColumnTitlesThirteen(Content(varIDVAR), 0, _
							Content(varSAMPLE_GROUP), 0, _
							Content(varANOVA2_MODEL), 0, _
							Content(varINTERACTION), 0, _
							Content(varTYPES_OF_SUMS_OF_SQUARES), 0, _
							Content(varCONTRAST_TEST), 0, _
							Content(varCONTRAST_VALUES), 0, _
							Content(varMEANS), 0, _
							Content(varDATA_COLUMN_POINTERS), 0, _
							Content(varOWNER_SPREADSHEET), 0, _
							Content(varCONTRAST_TYPE), 0, _
							Content(varPROBARRAY), 0, _
							Content(varVAR_NAMES), 0, _
					hteIn )

			Case 14
				AddColumnTitlesFourteen(Content(varIDVAR), 0, _
							Content(varSAMPLE_GROUP), 0, _
							Content(varANOVA2_MODEL), 0, _
							Content(varINTERACTION), 0, _
							Content(varTYPES_OF_SUMS_OF_SQUARES), 0, _
							Content(varCONTRAST_TEST), 0, _
							Content(varCONTRAST_VALUES), 0, _
							Content(varMEANS), 0, _
							Content(varDATA_COLUMN_POINTERS), 0, _
							Content(varOWNER_SPREADSHEET), 0, _
							Content(varCONTRAST_TYPE), 0, _
							Content(varPROBARRAY), 0, _
							Content(varVAR_NAMES), 0, _
							Content(varVALUE_NAMES), 0, _
					hteIn )

			' Example: with every index through varDEFAULT_VAR_NAMES given and
			' varDEFAULT_VALUE_NAMES at -1, i is 15 and AddColumnTitlesFifteen receives thirty-one
			' arguments.
			Case 15
				AddColumnTitlesFifteen(Content(varIDVAR), 0, _
							Content(varSAMPLE_GROUP), 0, _
							Content(varANOVA2_MODEL), 0, _
							Content(varINTERACTION), 0, _
							Content(varTYPES_OF_SUMS_OF_SQUARES), 0, _
							Content(varCONTRAST_TEST), 0, _
							Content(varCONTRAST_VALUES), 0, _
							Content(varMEANS), 0, _
							Content(varDATA_COLUMN_POINTERS), 0, _
							Content(varOWNER_SPREADSHEET), 0, _
							Content(varCONTRAST_TYPE), 0, _
							Content(varPROBARRAY), 0, _
							Content(varVAR_NAMES), 0, _
							Content(varVALUE_NAMES), 0, _
							Content(varDEFAULT_VAR_NAMES), 0, _
					hteIn )

			Case 16
				AddColumnTitlesSixteen(Content(varIDVAR), 0, _
							Content(varSAMPLE_GROUP), 0, _
							Content(varANOVA2_MODEL), 0, _
							Content(varINTERACTION), 0, _
							Content(varTYPES_OF_SUMS_OF_SQUARES), 0, _
							Content(varCONTRAST_TEST), 0, _
							Content(varCONTRAST_VALUES), 0, _
							Content(varMEANS), 0, _
							Content(varDATA_COLUMN_POINTERS), 0, _
							Content(varOWNER_SPREADSHEET), 0, _
							Content(varCONTRAST_TYPE), 0, _
							Content(varPROBARRAY), 0, _
							Content(varVAR_NAMES), 0, _
							Content(varVALUE_NAMES), 0, _
							Content(varDEFAULT_VAR_NAMES), 0, _
							Content(varDEFAULT_VALUE_NAMES), 0, _
					hteIn )

			Case 17
				AddColumnTitlesSeventeen(Content(varIDVAR), 0, _
							Content(varSAMPLE_GROUP), 0, _
							Content(varANOVA2_MODEL), 0, _
							Content(varINTERACTION), 0, _
							Content(varTYPES_OF_SUMS_OF_SQUARES), 0, _
							Content(varCONTRAST_TEST), 0, _
							Content(varCONTRAST_VALUES), 0, _
							Content(varMEANS), 0, _
							Content(varDATA_COLUMN_POINTERS), 0, _
							Content(varOWNER_SPREADSHEET), 0, _
							Content(varCONTRAST_TYPE), 0, _
							Content(varPROBARRAY), 0, _
							Content(varVAR_NAMES), 0, _
							Content(varVALUE_NAMES), 0, _
							Content(varDEFAULT_VAR_NAMES), 0, _
							Content(varDEFAULT_VALUE_NAMES), 0, _
							Content(varDIFF_TYPE), 0, _
					hteIn )

			Case 18
				AddColumnTitlesEighteen(Content(varIDVAR), 0, _
							Content(varSAMPLE_GROUP), 0, _
							Content(varANOVA2_MODEL), 0, _
							Content(varINTERACTION), 0, _
							Content(varTYPES_OF_SUMS_OF_SQUARES), 0, _
							Content(varCONTRAST_TEST), 0, _
							Content(varCONTRAST_VALUES), 0, _
							Content(varMEANS), 0, _
							Content(varDATA_COLUMN_POINTERS), 0, _
							Content(varOWNER_SPREADSHEET), 0, _
							Content(varCONTRAST_TYPE), 0, _
							Content(varPROBARRAY), 0, _
							Content(varVAR_NAMES), 0, _
							Content(varVALUE_NAMES), 0, _
							Content(varDEFAULT_VAR_NAMES), 0, _
							Content(varDEFAULT_VALUE_NAMES), 0, _
							Content(varDIFF_TYPE), 0, _
							Content(varCONFIDENCE_INTERVAL_TYPE), 0, _
					hteIn )

			' Nineteen strings, ending with Content(varN_TARGET); varTWO_GROUP_TEST was -1 to get
			' here.
			Case 19
				AddColumnTitlesNineteen(Content(varIDVAR), 0, _
							Content(varSAMPLE_GROUP), 0, _
							Content(varANOVA2_MODEL), 0, _
							Content(varINTERACTION), 0, _
							Content(varTYPES_OF_SUMS_OF_SQUARES), 0, _
							Content(varCONTRAST_TEST), 0, _
							Content(varCONTRAST_VALUES), 0, _
							Content(varMEANS), 0, _
							Content(varDATA_COLUMN_POINTERS), 0, _
							Content(varOWNER_SPREADSHEET), 0, _
							Content(varCONTRAST_TYPE), 0, _
							Content(varPROBARRAY), 0, _
							Content(varVAR_NAMES), 0, _
							Content(varVALUE_NAMES), 0, _
							Content(varDEFAULT_VAR_NAMES), 0, _
							Content(varDEFAULT_VALUE_NAMES), 0, _
							Content(varDIFF_TYPE), 0, _
							Content(varCONFIDENCE_INTERVAL_TYPE), 0, _
							Content(varN_TARGET), 0, _
					hteIn )

			Case 20
				AddColumnTitlesTwenty(Content(varIDVAR), 0, _
							Content(varSAMPLE_GROUP), 0, _
							Content(varANOVA2_MODEL), 0, _
							Content(varINTERACTION), 0, _
							Content(varTYPES_OF_SUMS_OF_SQUARES), 0, _
							Content(varCONTRAST_TEST), 0, _
							Content(varCONTRAST_VALUES), 0, _
							Content(varMEANS), 0, _
							Content(varDATA_COLUMN_POINTERS), 0, _
							Content(varOWNER_SPREADSHEET), 0, _
							Content(varCONTRAST_TYPE), 0, _
							Content(varPROBARRAY), 0, _
							Content(varVAR_NAMES), 0, _
							Content(varVALUE_NAMES), 0, _
							Content(varDEFAULT_VAR_NAMES), 0, _
							Content(varDEFAULT_VALUE_NAMES), 0, _
							Content(varDIFF_TYPE), 0, _
							Content(varCONFIDENCE_INTERVAL_TYPE), 0, _
							Content(varN_TARGET), 0, _
							Content(varTWO_GROUP_TEST), 0, _
					hteIn )

			' The widest case passes twenty-one strings, ending with
			' Content(varMULTIPLE_COMPARISON), for forty-three arguments in all counting hteIn.
			Case 21
				AddColumnTitlesTwentyOne(Content(varIDVAR), 0, _
							Content(varSAMPLE_GROUP), 0, _
							Content(varANOVA2_MODEL), 0, _
							Content(varINTERACTION), 0, _
							Content(varTYPES_OF_SUMS_OF_SQUARES), 0, _
							Content(varCONTRAST_TEST), 0, _
							Content(varCONTRAST_VALUES), 0, _
							Content(varMEANS), 0, _
							Content(varDATA_COLUMN_POINTERS), 0, _
							Content(varOWNER_SPREADSHEET), 0, _
							Content(varCONTRAST_TYPE), 0, _
							Content(varPROBARRAY), 0, _
							Content(varVAR_NAMES), 0, _
							Content(varVALUE_NAMES), 0, _
							Content(varDEFAULT_VAR_NAMES), 0, _
							Content(varDEFAULT_VALUE_NAMES), 0, _
							Content(varDIFF_TYPE), 0, _
							Content(varCONFIDENCE_INTERVAL_TYPE), 0, _
							Content(varN_TARGET), 0, _
							Content(varTWO_GROUP_TEST), 0, _
							Content(varMULTIPLE_COMPARISON), 0, _
					hteIn )

		End Select

	End Sub

	''' <summary>
	''' The array is spread into DispatchCall's positional parameters without reordering, so element
	''' 0 becomes varIDVAR, element 1 becomes varSAMPLE_GROUP, and so on. Example: {3, 0, 8} gives
	''' DispatchCall(hte, c, 3, 0, 8); i is 3 there, and AddColumnTitlesThree receives c(3), c(0)
	''' and c(8) in that order. Nothing here sorts or checks the elements. A -1 inside the array
	''' ends the run in DispatchCall, so {4, -1, 2} uses only c(4).
	''' </summary>
	Public Sub DispatchByIndices(ByRef hteIn As PassStructures.HeType, ByVal Content() As String, ByVal varSelectedIndexesSorted() As Integer)
		' Count on the array gives its number of elements. An empty array, or one with more than
		' 21 elements, matches no case, so no call is made and hteIn is left as it came.
		' varTHREE_GROUP_TEST is never filled from here, because no case passes a twenty-second
		' index.
		Select Case varSelectedIndexesSorted.Count
			' With one element, every optional index stays at -1 and DispatchCall picks its first
			' case.
			Case 1 : DispatchCall(hteIn, Content, varSelectedIndexesSorted(0))

			' Two elements fill varIDVAR and varSAMPLE_GROUP, so DispatchCall stops at
			' varANOVA2_MODEL and gets i = 2.
			Case 2 : DispatchCall(hteIn, Content, varSelectedIndexesSorted(0), varSelectedIndexesSorted(1))

			Case 3 : DispatchCall(hteIn, Content, varSelectedIndexesSorted(0), varSelectedIndexesSorted(1), varSelectedIndexesSorted(2))

			Case 4 : DispatchCall(hteIn, Content, varSelectedIndexesSorted(0), varSelectedIndexesSorted(1), varSelectedIndexesSorted(2), varSelectedIndexesSorted(3))

			Case 5 : DispatchCall(hteIn, Content, varSelectedIndexesSorted(0), varSelectedIndexesSorted(1), varSelectedIndexesSorted(2), varSelectedIndexesSorted(3), varSelectedIndexesSorted(4))

			Case 6 : DispatchCall(hteIn, Content, varSelectedIndexesSorted(0), varSelectedIndexesSorted(1), varSelectedIndexesSorted(2), varSelectedIndexesSorted(3), varSelectedIndexesSorted(4), varSelectedIndexesSorted(5))

			Case 7 : DispatchCall(hteIn, Content, varSelectedIndexesSorted(0), varSelectedIndexesSorted(1), varSelectedIndexesSorted(2), varSelectedIndexesSorted(3), varSelectedIndexesSorted(4), varSelectedIndexesSorted(5), varSelectedIndexesSorted(6))

			Case 8 : DispatchCall(hteIn, Content, varSelectedIndexesSorted(0), varSelectedIndexesSorted(1), varSelectedIndexesSorted(2), varSelectedIndexesSorted(3), varSelectedIndexesSorted(4), varSelectedIndexesSorted(5), varSelectedIndexesSorted(6), varSelectedIndexesSorted(7))

			Case 9 : DispatchCall(hteIn, Content, varSelectedIndexesSorted(0), varSelectedIndexesSorted(1), varSelectedIndexesSorted(2), varSelectedIndexesSorted(3), varSelectedIndexesSorted(4), varSelectedIndexesSorted(5), varSelectedIndexesSorted(6), varSelectedIndexesSorted(7), varSelectedIndexesSorted(8))

			' Ten elements map to varIDVAR through varOWNER_SPREADSHEET. DispatchCall then finds
			' varCONTRAST_TYPE at -1 and calls AddColumnTitlesTen.
			Case 10 : DispatchCall(hteIn, Content, varSelectedIndexesSorted(0), varSelectedIndexesSorted(1), varSelectedIndexesSorted(2), varSelectedIndexesSorted(3), varSelectedIndexesSorted(4), varSelectedIndexesSorted(5), varSelectedIndexesSorted(6), varSelectedIndexesSorted(7), varSelectedIndexesSorted(8), varSelectedIndexesSorted(9))

			Case 11 : DispatchCall(hteIn, Content, varSelectedIndexesSorted(0), varSelectedIndexesSorted(1), varSelectedIndexesSorted(2), varSelectedIndexesSorted(3), varSelectedIndexesSorted(4), varSelectedIndexesSorted(5), varSelectedIndexesSorted(6), varSelectedIndexesSorted(7), varSelectedIndexesSorted(8), varSelectedIndexesSorted(9), varSelectedIndexesSorted(10))

			Case 12 : DispatchCall(hteIn, Content, varSelectedIndexesSorted(0), varSelectedIndexesSorted(1), varSelectedIndexesSorted(2), varSelectedIndexesSorted(3), varSelectedIndexesSorted(4), varSelectedIndexesSorted(5), varSelectedIndexesSorted(6), varSelectedIndexesSorted(7), varSelectedIndexesSorted(8), varSelectedIndexesSorted(9), varSelectedIndexesSorted(10), varSelectedIndexesSorted(11))

			Case 13 : DispatchCall(hteIn, Content, varSelectedIndexesSorted(0), varSelectedIndexesSorted(1), varSelectedIndexesSorted(2), varSelectedIndexesSorted(3), varSelectedIndexesSorted(4), varSelectedIndexesSorted(5), varSelectedIndexesSorted(6), varSelectedIndexesSorted(7), varSelectedIndexesSorted(8), varSelectedIndexesSorted(9), varSelectedIndexesSorted(10), varSelectedIndexesSorted(11), varSelectedIndexesSorted(12))

			Case 14 : DispatchCall(hteIn, Content, varSelectedIndexesSorted(0), varSelectedIndexesSorted(1), varSelectedIndexesSorted(2), varSelectedIndexesSorted(3), varSelectedIndexesSorted(4), varSelectedIndexesSorted(5), varSelectedIndexesSorted(6), varSelectedIndexesSorted(7), varSelectedIndexesSorted(8), varSelectedIndexesSorted(9), varSelectedIndexesSorted(10), varSelectedIndexesSorted(11), varSelectedIndexesSorted(12), varSelectedIndexesSorted(13))

			Case 15 : DispatchCall(hteIn, Content, varSelectedIndexesSorted(0), varSelectedIndexesSorted(1), varSelectedIndexesSorted(2), varSelectedIndexesSorted(3), varSelectedIndexesSorted(4), varSelectedIndexesSorted(5), varSelectedIndexesSorted(6), varSelectedIndexesSorted(7), varSelectedIndexesSorted(8), varSelectedIndexesSorted(9), varSelectedIndexesSorted(10), varSelectedIndexesSorted(11), varSelectedIndexesSorted(12), varSelectedIndexesSorted(13), varSelectedIndexesSorted(14))

			Case 16 : DispatchCall(hteIn, Content, varSelectedIndexesSorted(0), varSelectedIndexesSorted(1), varSelectedIndexesSorted(2), varSelectedIndexesSorted(3), varSelectedIndexesSorted(4), varSelectedIndexesSorted(5), varSelectedIndexesSorted(6), varSelectedIndexesSorted(7), varSelectedIndexesSorted(8), varSelectedIndexesSorted(9), varSelectedIndexesSorted(10), varSelectedIndexesSorted(11), varSelectedIndexesSorted(12), varSelectedIndexesSorted(13), varSelectedIndexesSorted(14), varSelectedIndexesSorted(15))

			Case 17 : DispatchCall(hteIn, Content, varSelectedIndexesSorted(0), varSelectedIndexesSorted(1), varSelectedIndexesSorted(2), varSelectedIndexesSorted(3), varSelectedIndexesSorted(4), varSelectedIndexesSorted(5), varSelectedIndexesSorted(6), varSelectedIndexesSorted(7), varSelectedIndexesSorted(8), varSelectedIndexesSorted(9), varSelectedIndexesSorted(10), varSelectedIndexesSorted(11), varSelectedIndexesSorted(12), varSelectedIndexesSorted(13), varSelectedIndexesSorted(14), varSelectedIndexesSorted(15), varSelectedIndexesSorted(16))

			Case 18 : DispatchCall(hteIn, Content, varSelectedIndexesSorted(0), varSelectedIndexesSorted(1), varSelectedIndexesSorted(2), varSelectedIndexesSorted(3), varSelectedIndexesSorted(4), varSelectedIndexesSorted(5), varSelectedIndexesSorted(6), varSelectedIndexesSorted(7), varSelectedIndexesSorted(8), varSelectedIndexesSorted(9), varSelectedIndexesSorted(10), varSelectedIndexesSorted(11), varSelectedIndexesSorted(12), varSelectedIndexesSorted(13), varSelectedIndexesSorted(14), varSelectedIndexesSorted(15), varSelectedIndexesSorted(16), varSelectedIndexesSorted(17))

			Case 19 : DispatchCall(hteIn, Content, varSelectedIndexesSorted(0), varSelectedIndexesSorted(1), varSelectedIndexesSorted(2), varSelectedIndexesSorted(3), varSelectedIndexesSorted(4), varSelectedIndexesSorted(5), varSelectedIndexesSorted(6), varSelectedIndexesSorted(7), varSelectedIndexesSorted(8), varSelectedIndexesSorted(9), varSelectedIndexesSorted(10), varSelectedIndexesSorted(11), varSelectedIndexesSorted(12), varSelectedIndexesSorted(13), varSelectedIndexesSorted(14), varSelectedIndexesSorted(15), varSelectedIndexesSorted(16), varSelectedIndexesSorted(17), varSelectedIndexesSorted(18))

			Case 20 : DispatchCall(hteIn, Content, varSelectedIndexesSorted(0), varSelectedIndexesSorted(1), varSelectedIndexesSorted(2), varSelectedIndexesSorted(3), varSelectedIndexesSorted(4), varSelectedIndexesSorted(5), varSelectedIndexesSorted(6), varSelectedIndexesSorted(7), varSelectedIndexesSorted(8), varSelectedIndexesSorted(9), varSelectedIndexesSorted(10), varSelectedIndexesSorted(11), varSelectedIndexesSorted(12), varSelectedIndexesSorted(13), varSelectedIndexesSorted(14), varSelectedIndexesSorted(15), varSelectedIndexesSorted(16), varSelectedIndexesSorted(17), varSelectedIndexesSorted(18), varSelectedIndexesSorted(19))

			' Twenty-one elements fill the parameters up to varMULTIPLE_COMPARISON.
			' varTHREE_GROUP_TEST stays at -1, and DispatchCall's last ElseIf sets i to 21.
			Case 21 : DispatchCall(hteIn, Content, varSelectedIndexesSorted(0), varSelectedIndexesSorted(1), varSelectedIndexesSorted(2), varSelectedIndexesSorted(3), varSelectedIndexesSorted(4), varSelectedIndexesSorted(5), varSelectedIndexesSorted(6), varSelectedIndexesSorted(7), varSelectedIndexesSorted(8), varSelectedIndexesSorted(9), varSelectedIndexesSorted(10), varSelectedIndexesSorted(11), varSelectedIndexesSorted(12), varSelectedIndexesSorted(13), varSelectedIndexesSorted(14), varSelectedIndexesSorted(15), varSelectedIndexesSorted(16), varSelectedIndexesSorted(17), varSelectedIndexesSorted(18), varSelectedIndexesSorted(19), varSelectedIndexesSorted(20))

		End Select
	End Sub

	''' <summary>
	''' Builds a one-based list holding colID alone and passes it to AppendTableRow. This overload takes no
	''' mdn argument, so AppendTableRow always gets 0 for it, the same as the other overloads' default.
	''' </summary>
	Public Sub PackOne(ByVal colID As Object, ByRef hteIn As PassStructures.HeType, Optional ByVal tcn As String="" )

		' Slot 0 is Nothing, so colID lands at obj(1) and the array has length 2. Every Pack and
		' PackConverted method below builds the same layout, with value k at obj(k), so the entry
		' count in each call to AppendTableRow is obj.Length - 1.
		Dim obj() As Object = { _
				Nothing _
				, colID _
			}
		AppendTableRow(obj, hteIn, tcn, 0)

	End Sub


	''' <summary>
	''' Two values: obj(1) is colID and obj(2) is colSAMPLE_GROUP, so the array length is 3. tcn and
	''' mdn are passed to AppendTableRow unchanged.
	''' </summary>
	Public Sub PackTwo(ByVal colID As Object, ByVal colSAMPLE_GROUP As Object, ByRef hteIn As PassStructures.HeType, Optional ByVal tcn As String="" , Optional ByVal mdn As Integer=0 )

		' colID and colSAMPLE_GROUP are stored as given, with no conversion or null check, so a
		' Nothing argument becomes a Nothing entry.
		Dim obj() As Object = { _
				Nothing _
				, colID _
				, colSAMPLE_GROUP _
			}
		AppendTableRow(obj, hteIn, tcn, mdn)

	End Sub


	''' <summary>
	''' Three values go in parameter order at obj(1) to obj(3), for length 4. The values come before
	''' hteIn and are not Optional, so every one must be supplied. Only tcn and mdn may be left out,
	''' and then their defaults reach AppendTableRow.
	''' </summary>
	Public Sub PackThree(ByVal colID As Object, ByVal colSAMPLE_GROUP As Object, ByVal colANOVA2_MODEL As Object, ByRef hteIn As PassStructures.HeType, Optional ByVal tcn As String="" , Optional ByVal mdn As Integer=0 )

		Dim obj() As Object = { _
				Nothing _
				, colID _
				, colSAMPLE_GROUP _
				, colANOVA2_MODEL _
			}
		' tcn and mdn go to AppendTableRow unchanged. obj is a local array made on this call, so
		' no later call can alter the array passed here.
		AppendTableRow(obj, hteIn, tcn, mdn)

	End Sub


	''' <summary>
	''' Four values, length 5. Example: PackFour(a, b, c, d, hte) builds {Nothing, a, b, c, d} and
	''' calls AppendTableRow with the default tcn and an mdn of 0.
	''' </summary>
	Public Sub PackFour(ByVal colID As Object, ByVal colSAMPLE_GROUP As Object, ByVal colANOVA2_MODEL As Object, ByVal colINTERACTION As Object, ByRef hteIn As PassStructures.HeType, Optional ByVal tcn As String="" , Optional ByVal mdn As Integer=0 )

		Dim obj() As Object = { _
				Nothing _
				, colID _
				, colSAMPLE_GROUP _
				, colANOVA2_MODEL _
				, colINTERACTION _
			}
		AppendTableRow(obj, hteIn, tcn, mdn)

	End Sub


	''' <summary>
	''' Five values, length 6; obj(5) is colTYPES_OF_SUMS_OF_SQUARES. The col parameter names follow
	''' the same sequence as DispatchCall's var parameter names.
	''' </summary>
	Public Sub PackFive(ByVal colID As Object, ByVal colSAMPLE_GROUP As Object, ByVal colANOVA2_MODEL As Object, ByVal colINTERACTION As Object, ByVal colTYPES_OF_SUMS_OF_SQUARES As Object, ByRef hteIn As PassStructures.HeType, Optional ByVal tcn As String="" , Optional ByVal mdn As Integer=0 )

		Dim obj() As Object = { _
				Nothing _
				, colID _
				, colSAMPLE_GROUP _
				, colANOVA2_MODEL _
				, colINTERACTION _
				, colTYPES_OF_SUMS_OF_SQUARES _
			}
		AppendTableRow(obj, hteIn, tcn, mdn)

	End Sub


	''' <summary>
	''' Six values, length 7; obj(6) is colCONTRAST_TEST. Each value is taken as an Object, so
	''' numbers and strings are both stored as they are, with no conversion.
	''' </summary>
	Public Sub PackSix(ByVal colID As Object, ByVal colSAMPLE_GROUP As Object, ByVal colANOVA2_MODEL As Object, ByVal colINTERACTION As Object, ByVal colTYPES_OF_SUMS_OF_SQUARES As Object, ByVal colCONTRAST_TEST As Object, ByRef hteIn As PassStructures.HeType, Optional ByVal tcn As String="" , Optional ByVal mdn As Integer=0 )

		Dim obj() As Object = { _
				Nothing _
				, colID _
				, colSAMPLE_GROUP _
				, colANOVA2_MODEL _
				, colINTERACTION _
				, colTYPES_OF_SUMS_OF_SQUARES _
				, colCONTRAST_TEST _
			}
		AppendTableRow(obj, hteIn, tcn, mdn)

	End Sub


	''' <summary>
	''' Seven values, length 8; obj(7) is colCONTRAST_VALUES.
	''' </summary>
	Public Sub PackSeven(ByVal colID As Object, ByVal colSAMPLE_GROUP As Object, ByVal colANOVA2_MODEL As Object, ByVal colINTERACTION As Object, ByVal colTYPES_OF_SUMS_OF_SQUARES As Object, ByVal colCONTRAST_TEST As Object, ByVal colCONTRAST_VALUES As Object, ByRef hteIn As PassStructures.HeType, Optional ByVal tcn As String="" , Optional ByVal mdn As Integer=0 )

		Dim obj() As Object = { _
				Nothing _
				, colID _
				, colSAMPLE_GROUP _
				, colANOVA2_MODEL _
				, colINTERACTION _
				, colTYPES_OF_SUMS_OF_SQUARES _
				, colCONTRAST_TEST _
				, colCONTRAST_VALUES _
			}
		AppendTableRow(obj, hteIn, tcn, mdn)

	End Sub


	''' <summary>
	''' Eight values, length 9; obj(8) is colMEANS. The array is built fresh on each call, so
	''' AppendTableRow never receives an array shared between calls.
	''' </summary>
	Public Sub PackEight(ByVal colID As Object, ByVal colSAMPLE_GROUP As Object, ByVal colANOVA2_MODEL As Object, ByVal colINTERACTION As Object, ByVal colTYPES_OF_SUMS_OF_SQUARES As Object, ByVal colCONTRAST_TEST As Object, ByVal colCONTRAST_VALUES As Object, ByVal colMEANS As Object, ByRef hteIn As PassStructures.HeType, Optional ByVal tcn As String="" , Optional ByVal mdn As Integer=0 )

		Dim obj() As Object = { _
				Nothing _
				, colID _
				, colSAMPLE_GROUP _
				, colANOVA2_MODEL _
				, colINTERACTION _
				, colTYPES_OF_SUMS_OF_SQUARES _
				, colCONTRAST_TEST _
				, colCONTRAST_VALUES _
				, colMEANS _
			}
		AppendTableRow(obj, hteIn, tcn, mdn)

	End Sub


	''' <summary>
	''' Nine values, length 10; obj(9) is colDATA_COLUMN_POINTERS.
	''' </summary>
	Public Sub PackNine(ByVal colID As Object, ByVal colSAMPLE_GROUP As Object, ByVal colANOVA2_MODEL As Object, ByVal colINTERACTION As Object, ByVal colTYPES_OF_SUMS_OF_SQUARES As Object, ByVal colCONTRAST_TEST As Object, ByVal colCONTRAST_VALUES As Object, ByVal colMEANS As Object, ByVal colDATA_COLUMN_POINTERS As Object, ByRef hteIn As PassStructures.HeType, Optional ByVal tcn As String="" , Optional ByVal mdn As Integer=0 )

		Dim obj() As Object = { _
				Nothing _
				, colID _
				, colSAMPLE_GROUP _
				, colANOVA2_MODEL _
				, colINTERACTION _
				, colTYPES_OF_SUMS_OF_SQUARES _
				, colCONTRAST_TEST _
				, colCONTRAST_VALUES _
				, colMEANS _
				, colDATA_COLUMN_POINTERS _
			}
		AppendTableRow(obj, hteIn, tcn, mdn)

	End Sub


	''' <summary>
	''' Ten values, length 11; obj(10) is colOWNER_SPREADSHEET.
	''' </summary>
	Public Sub PackTen(ByVal colID As Object, ByVal colSAMPLE_GROUP As Object, ByVal colANOVA2_MODEL As Object, ByVal colINTERACTION As Object, ByVal colTYPES_OF_SUMS_OF_SQUARES As Object, ByVal colCONTRAST_TEST As Object, ByVal colCONTRAST_VALUES As Object, ByVal colMEANS As Object, ByVal colDATA_COLUMN_POINTERS As Object, ByVal colOWNER_SPREADSHEET As Object, ByRef hteIn As PassStructures.HeType, Optional ByVal tcn As String="" , Optional ByVal mdn As Integer=0 )

		Dim obj() As Object = { _
				Nothing _
				, colID _
				, colSAMPLE_GROUP _
				, colANOVA2_MODEL _
				, colINTERACTION _
				, colTYPES_OF_SUMS_OF_SQUARES _
				, colCONTRAST_TEST _
				, colCONTRAST_VALUES _
				, colMEANS _
				, colDATA_COLUMN_POINTERS _
				, colOWNER_SPREADSHEET _
			}
		AppendTableRow(obj, hteIn, tcn, mdn)

	End Sub


	''' <summary>
	''' Eleven values, length 12; obj(11) is colCONTRAST_TYPE.
	''' </summary>
	Public Sub PackEleven(ByVal colID As Object, ByVal colSAMPLE_GROUP As Object, ByVal colANOVA2_MODEL As Object, ByVal colINTERACTION As Object, ByVal colTYPES_OF_SUMS_OF_SQUARES As Object, ByVal colCONTRAST_TEST As Object, ByVal colCONTRAST_VALUES As Object, ByVal colMEANS As Object, ByVal colDATA_COLUMN_POINTERS As Object, ByVal colOWNER_SPREADSHEET As Object, ByVal colCONTRAST_TYPE As Object, ByRef hteIn As PassStructures.HeType, Optional ByVal tcn As String="" , Optional ByVal mdn As Integer=0 )

		Dim obj() As Object = { _
				Nothing _
				, colID _
				, colSAMPLE_GROUP _
				, colANOVA2_MODEL _
				, colINTERACTION _
				, colTYPES_OF_SUMS_OF_SQUARES _
				, colCONTRAST_TEST _
				, colCONTRAST_VALUES _
				, colMEANS _
				, colDATA_COLUMN_POINTERS _
				, colOWNER_SPREADSHEET _
				, colCONTRAST_TYPE _
			}
		AppendTableRow(obj, hteIn, tcn, mdn)

	End Sub


	''' <summary>
	''' Twelve values, length 13; obj(12) is colPROBARRAY.
	''' </summary>
	Public Sub PackTwelve(ByVal colID As Object, ByVal colSAMPLE_GROUP As Object, ByVal colANOVA2_MODEL As Object, ByVal colINTERACTION As Object, ByVal colTYPES_OF_SUMS_OF_SQUARES As Object, ByVal colCONTRAST_TEST As Object, ByVal colCONTRAST_VALUES As Object, ByVal colMEANS As Object, ByVal colDATA_COLUMN_POINTERS As Object, ByVal colOWNER_SPREADSHEET As Object, ByVal colCONTRAST_TYPE As Object, ByVal colPROBARRAY As Object, ByRef hteIn As PassStructures.HeType, Optional ByVal tcn As String="" , Optional ByVal mdn As Integer=0 )

		Dim obj() As Object = { _
				Nothing _
				, colID _
				, colSAMPLE_GROUP _
				, colANOVA2_MODEL _
				, colINTERACTION _
				, colTYPES_OF_SUMS_OF_SQUARES _
				, colCONTRAST_TEST _
				, colCONTRAST_VALUES _
				, colMEANS _
				, colDATA_COLUMN_POINTERS _
				, colOWNER_SPREADSHEET _
				, colCONTRAST_TYPE _
				, colPROBARRAY _
			}
		AppendTableRow(obj, hteIn, tcn, mdn)

	End Sub


	''' <summary>
	''' Thirteen values, length 14; obj(13) is colVAR_NAMES.
	''' </summary>
	Public Sub PackThirteen(ByVal colID As Object, ByVal colSAMPLE_GROUP As Object, ByVal colANOVA2_MODEL As Object, ByVal colINTERACTION As Object, ByVal colTYPES_OF_SUMS_OF_SQUARES As Object, ByVal colCONTRAST_TEST As Object, ByVal colCONTRAST_VALUES As Object, ByVal colMEANS As Object, ByVal colDATA_COLUMN_POINTERS As Object, ByVal colOWNER_SPREADSHEET As Object, ByVal colCONTRAST_TYPE As Object, ByVal colPROBARRAY As Object, ByVal colVAR_NAMES As Object, ByRef hteIn As PassStructures.HeType, Optional ByVal tcn As String="" , Optional ByVal mdn As Integer=0 )

		Dim obj() As Object = { _
				Nothing _
				, colID _
				, colSAMPLE_GROUP _
				, colANOVA2_MODEL _
				, colINTERACTION _
				, colTYPES_OF_SUMS_OF_SQUARES _
				, colCONTRAST_TEST _
				, colCONTRAST_VALUES _
				, colMEANS _
				, colDATA_COLUMN_POINTERS _
				, colOWNER_SPREADSHEET _
				, colCONTRAST_TYPE _
				, colPROBARRAY _
				, colVAR_NAMES _
			}
		AppendTableRow(obj, hteIn, tcn, mdn)

	End Sub


	''' <summary>
	''' Fourteen values, length 15; obj(14) is colVALUE_NAMES.
	''' </summary>
	Public Sub PackFourteen(ByVal colID As Object, ByVal colSAMPLE_GROUP As Object, ByVal colANOVA2_MODEL As Object, ByVal colINTERACTION As Object, ByVal colTYPES_OF_SUMS_OF_SQUARES As Object, ByVal colCONTRAST_TEST As Object, ByVal colCONTRAST_VALUES As Object, ByVal colMEANS As Object, ByVal colDATA_COLUMN_POINTERS As Object, ByVal colOWNER_SPREADSHEET As Object, ByVal colCONTRAST_TYPE As Object, ByVal colPROBARRAY As Object, ByVal colVAR_NAMES As Object, ByVal colVALUE_NAMES As Object, ByRef hteIn As PassStructures.HeType, Optional ByVal tcn As String="" , Optional ByVal mdn As Integer=0 )

		Dim obj() As Object = { _
				Nothing _
				, colID _
				, colSAMPLE_GROUP _
				, colANOVA2_MODEL _
				, colINTERACTION _
				, colTYPES_OF_SUMS_OF_SQUARES _
				, colCONTRAST_TEST _
				, colCONTRAST_VALUES _
				, colMEANS _
				, colDATA_COLUMN_POINTERS _
				, colOWNER_SPREADSHEET _
				, colCONTRAST_TYPE _
				, colPROBARRAY _
				, colVAR_NAMES _
				, colVALUE_NAMES _
			}
		AppendTableRow(obj, hteIn, tcn, mdn)

	End Sub


	''' <summary>
	''' Fifteen values, length 16; obj(15) is colDEFAULT_VAR_NAMES.
	''' </summary>
	Public Sub PackFifteen(ByVal colID As Object, ByVal colSAMPLE_GROUP As Object, ByVal colANOVA2_MODEL As Object, ByVal colINTERACTION As Object, ByVal colTYPES_OF_SUMS_OF_SQUARES As Object, ByVal colCONTRAST_TEST As Object, ByVal colCONTRAST_VALUES As Object, ByVal colMEANS As Object, ByVal colDATA_COLUMN_POINTERS As Object, ByVal colOWNER_SPREADSHEET As Object, ByVal colCONTRAST_TYPE As Object, ByVal colPROBARRAY As Object, ByVal colVAR_NAMES As Object, ByVal colVALUE_NAMES As Object, ByVal colDEFAULT_VAR_NAMES As Object, ByRef hteIn As PassStructures.HeType, Optional ByVal tcn As String="" , Optional ByVal mdn As Integer=0 )

		Dim obj() As Object = { _
				Nothing _
				, colID _
				, colSAMPLE_GROUP _
				, colANOVA2_MODEL _
				, colINTERACTION _
				, colTYPES_OF_SUMS_OF_SQUARES _
				, colCONTRAST_TEST _
				, colCONTRAST_VALUES _
				, colMEANS _
				, colDATA_COLUMN_POINTERS _
				, colOWNER_SPREADSHEET _
				, colCONTRAST_TYPE _
				, colPROBARRAY _
				, colVAR_NAMES _
				, colVALUE_NAMES _
				, colDEFAULT_VAR_NAMES _
			}
		AppendTableRow(obj, hteIn, tcn, mdn)

	End Sub


	''' <summary>
	''' Sixteen values, length 17; obj(16) is colDEFAULT_VALUE_NAMES. As in every Pack method, the
	''' values must all be given, and only tcn and mdn are Optional.
	''' </summary>
	Public Sub PackSixteen(ByVal colID As Object, ByVal colSAMPLE_GROUP As Object, ByVal colANOVA2_MODEL As Object, ByVal colINTERACTION As Object, ByVal colTYPES_OF_SUMS_OF_SQUARES As Object, ByVal colCONTRAST_TEST As Object, ByVal colCONTRAST_VALUES As Object, ByVal colMEANS As Object, ByVal colDATA_COLUMN_POINTERS As Object, ByVal colOWNER_SPREADSHEET As Object, ByVal colCONTRAST_TYPE As Object, ByVal colPROBARRAY As Object, ByVal colVAR_NAMES As Object, ByVal colVALUE_NAMES As Object, ByVal colDEFAULT_VAR_NAMES As Object, ByVal colDEFAULT_VALUE_NAMES As Object, ByRef hteIn As PassStructures.HeType, Optional ByVal tcn As String="" , Optional ByVal mdn As Integer=0 )

		Dim obj() As Object = { _
				Nothing _
				, colID _
				, colSAMPLE_GROUP _
				, colANOVA2_MODEL _
				, colINTERACTION _
				, colTYPES_OF_SUMS_OF_SQUARES _
				, colCONTRAST_TEST _
				, colCONTRAST_VALUES _
				, colMEANS _
				, colDATA_COLUMN_POINTERS _
				, colOWNER_SPREADSHEET _
				, colCONTRAST_TYPE _
				, colPROBARRAY _
				, colVAR_NAMES _
				, colVALUE_NAMES _
				, colDEFAULT_VAR_NAMES _
				, colDEFAULT_VALUE_NAMES _
			}
		AppendTableRow(obj, hteIn, tcn, mdn)

	End Sub


	''' <summary>
	''' FormatWithCode combines colID with rwSAMPLE_GROUP into the single entry obj(1), so two arguments yield
	''' one list value. Like PackOne, this overload always passes 0 for mdn.
	''' </summary>
	Public Sub PackConvertedOne(ByVal colID As Object, ByVal rwSAMPLE_GROUP As Integer, ByRef hteIn As PassStructures.HeType, Optional ByVal tcn As String="" )

		' The pair is formed by position, not by name: the Integer right after colID goes with it.
		' The result is {Nothing, FormatWithCode(colID, rwSAMPLE_GROUP)}, with length 2.
		Dim obj() As Object = { _
				Nothing _
				, FormatWithCode(colID, rwSAMPLE_GROUP) _
			}
		AppendTableRow(obj, hteIn, tcn, 0)

	End Sub


	''' <summary>
	''' Arguments come in pairs, each Object followed by the Integer that goes with it. Each pair
	''' becomes one entry through FormatWithCode. The pairing is by position, so four arguments give an array
	''' of length 3: Nothing, then two FormatWithCode results.
	''' </summary>
	Public Sub PackConvertedTwo(ByVal colID As Object, ByVal rwSAMPLE_GROUP As Integer, ByVal colANOVA2_MODEL As Object, ByVal rwINTERACTION As Integer, ByRef hteIn As PassStructures.HeType, Optional ByVal tcn As String="" , Optional ByVal mdn As Integer=0 )

		' If FormatWithCode throws for either pair, the exception leaves this method before
		' AppendTableRow runs, so this call appends nothing.
		Dim obj() As Object = { _
				Nothing _
				, FormatWithCode(colID, rwSAMPLE_GROUP) _
				, FormatWithCode(colANOVA2_MODEL, rwINTERACTION) _
			}
		AppendTableRow(obj, hteIn, tcn, mdn)

	End Sub


	''' <summary>
	''' Six arguments make three pairs, for length 4. Example: PackConvertedThree(a, 1, b, 2, c, 3,
	''' hte) builds {Nothing, FormatWithCode(a, 1), FormatWithCode(b, 2), FormatWithCode(c, 3)}.
	''' </summary>
	Public Sub PackConvertedThree(ByVal colID As Object, ByVal rwSAMPLE_GROUP As Integer, ByVal colANOVA2_MODEL As Object, ByVal rwINTERACTION As Integer, ByVal colTYPES_OF_SUMS_OF_SQUARES As Object, ByVal rwCONTRAST_TEST As Integer, ByRef hteIn As PassStructures.HeType, Optional ByVal tcn As String="" , Optional ByVal mdn As Integer=0 )

		' The array initializer evaluates its elements left to right, so FormatWithCode runs for
		' the pairs in argument order.
		Dim obj() As Object = { _
				Nothing _
				, FormatWithCode(colID, rwSAMPLE_GROUP) _
				, FormatWithCode(colANOVA2_MODEL, rwINTERACTION) _
				, FormatWithCode(colTYPES_OF_SUMS_OF_SQUARES, rwCONTRAST_TEST) _
			}
		AppendTableRow(obj, hteIn, tcn, mdn)

	End Sub


	''' <summary>
	''' Eight arguments make four pairs, for length 5; obj(4) is FormatWithCode(colCONTRAST_VALUES,
	''' rwMEANS). Each Integer is taken by value and used only for its own pair.
	''' </summary>
	Public Sub PackConvertedFour(ByVal colID As Object, ByVal rwSAMPLE_GROUP As Integer, ByVal colANOVA2_MODEL As Object, ByVal rwINTERACTION As Integer, ByVal colTYPES_OF_SUMS_OF_SQUARES As Object, ByVal rwCONTRAST_TEST As Integer, ByVal colCONTRAST_VALUES As Object, ByVal rwMEANS As Integer, ByRef hteIn As PassStructures.HeType, Optional ByVal tcn As String="" , Optional ByVal mdn As Integer=0 )

		Dim obj() As Object = { _
				Nothing _
				, FormatWithCode(colID, rwSAMPLE_GROUP) _
				, FormatWithCode(colANOVA2_MODEL, rwINTERACTION) _
				, FormatWithCode(colTYPES_OF_SUMS_OF_SQUARES, rwCONTRAST_TEST) _
				, FormatWithCode(colCONTRAST_VALUES, rwMEANS) _
			}
		' tcn and mdn reach AppendTableRow unchanged, so leaving them out passes their defaults.
		AppendTableRow(obj, hteIn, tcn, mdn)

	End Sub


	#End Region


End Module
