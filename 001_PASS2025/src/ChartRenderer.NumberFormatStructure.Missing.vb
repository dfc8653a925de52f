Option Strict Off
Option Explicit On

Partial Module ChartRenderer

    Partial Public Structure NumberFormatStructure

        ''' <summary>
        ''' Builds OutNumberFormatString (for Format/FormatNumber) from the number options and
        ''' OutDateFormatString from the date options. NumDecimals must be settled first. Category
        ''' 0 and 1 plain number, 2 and 3 currency, 4 percent, 5 scientific, 6 the special format;
        ''' any other category the custom format.
        ''' </summary>
        Friend Sub ConstructNumberFormatString()
            Dim decimals As String = If(NumDecimals > 0, "." & New String("0"c, NumDecimals), "")
            Dim body As String = If(UseThousandsSep, "#,##0", "0") & decimals
            Dim symbol As String = If(CurrencySymbol, "")
            Select Case NumFormatCategory
                Case 0, 1
                Case 2, 3
                    If CurrencySymAfter Then
                        body = body & If(CurrencySymAddSpace, " ", "") & symbol
                    Else
                        body = symbol & If(CurrencySymAddSpace, " ", "") & body
                    End If
                Case 4
                    body = body & If(SpaceBeforePercent, " ", "") & "%"
                Case 5
                    body = "0" & decimals & If(SpaceBeforeE, " ", "") & If(LowerCaseE, "e+", "E+") & "00"
                Case 6
                    body = SpecialNumFormatString
                Case Else
                    body = CustomNumFormatString
            End Select
            ' A negative value in parentheses: the second section of the format.
            If NegParenth AndAlso NumFormatCategory <= 5 Then body = body & ";(" & body & ")"
            OutNumberFormatString = body
            OutDateFormatString = If(String.IsNullOrEmpty(DateFormatString), CustomDateFormatString, DateFormatString)
        End Sub

        ''' <summary>
        ''' The format a record without number options gets (LoadFormat): a plain number with
        ''' automatic decimals, no date format; the format strings are built again.
        ''' </summary>
        Friend Sub SetDefaults(ByVal category As Integer)
            Version = 0
            NumFormatCategory = category
            DecimalsAuto = True
            NumCustomDecimals = 0
            NumDecimals = 0
            UseThousandsSep = False
            SpaceBeforePercent = False
            LowerCaseE = False
            SpaceBeforeE = False
            NegParenth = False
            CurrencySymbol = ""
            CurrencySymAfter = False
            CurrencySymAddSpace = False
            SpecialNumFormatString = ""
            CustomNumFormatString = ""
            DateFormatCategory = 0
            DateFormatString = ""
            CustomDateFormatString = ""
            ConstructNumberFormatString()
        End Sub

    End Structure

End Module
