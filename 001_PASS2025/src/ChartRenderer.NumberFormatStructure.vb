' Holds the display options for axis numbers and dates in one structure, and turns them into a
' single delimited text record and back. SaveFormat joins twenty fields with
' GlobalState.FormatFieldSeparator in a fixed order. LoadFormat splits a record with
' DelimitedTextParser and reads the same fields back in that same order, so the two methods must
' be changed together. Clone gives a separate copy of every field, including VarDataType, which
' the text record does not carry.
Partial Module ChartRenderer
    <Serializable()> Partial Public Structure NumberFormatStructure
        Implements ICloneable

        ''' <summary>
        ''' Number and date display options for axis labels. They are stored as one
        ''' FormatFieldSeparator-delimited record, so the record can sit as a single field inside
        ''' RefStructure.
        ''' </summary>
        Public Version As Integer
        Public NumFormatCategory As Integer
        Public DecimalsAuto As Boolean
        Public NumCustomDecimals As Integer
        Public UseThousandsSep As Boolean
        Public SpaceBeforePercent As Boolean
        Public LowerCaseE As Boolean
        Public SpaceBeforeE As Boolean
        Public NegParenth As Boolean

        Public CurrencySymbol As String
        Public CurrencySymAfter As Boolean
        Public CurrencySymAddSpace As Boolean
        Public SpecialNumFormatString As String
        Public CustomNumFormatString As String
        Public DateFormatCategory As Integer
        Public DateFormatString As String
        Public CustomDateFormatString As String
        Public NumDecimals As Integer
        Public OutNumberFormatString As String
        Public OutDateFormatString As String
        ''' <summary>
        ''' VarDataType is copied by Clone but is neither written by SaveFormat nor read by
        ''' LoadFormat, so a successful parse in LoadFormat leaves its earlier value in place.
        ''' </summary>
        Public VarDataType As Integer

        ''' <summary>
        ''' Copies each field into a new structure and returns it boxed as Object, so callers must
        ''' cast it back; the string fields share references with the source, which is harmless
        ''' because .NET strings are immutable.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim S As New NumberFormatStructure

            S.Version = Version
            S.NumFormatCategory = NumFormatCategory
            S.DecimalsAuto = DecimalsAuto
            S.NumCustomDecimals = NumCustomDecimals
            S.UseThousandsSep = UseThousandsSep
            S.SpaceBeforePercent = SpaceBeforePercent
            S.LowerCaseE = LowerCaseE
            S.SpaceBeforeE = SpaceBeforeE
            S.NegParenth = NegParenth
            S.CurrencySymbol = CurrencySymbol
            S.CurrencySymAfter = CurrencySymAfter
            S.CurrencySymAddSpace = CurrencySymAddSpace
            S.SpecialNumFormatString = SpecialNumFormatString
            S.CustomNumFormatString = CustomNumFormatString
            S.DateFormatCategory = DateFormatCategory
            S.DateFormatString = DateFormatString
            S.CustomDateFormatString = CustomDateFormatString
            S.NumDecimals = NumDecimals
            S.OutNumberFormatString = OutNumberFormatString
            S.OutDateFormatString = OutDateFormatString
            S.VarDataType = VarDataType

            Return S

        End Function

        ''' <summary>
        ''' Fills the fields from a record written by SaveFormat; a record with too few fields falls
        ''' back to SetDefaults instead of loading part of it.
        ''' </summary>
        Friend Sub LoadFormat(ByVal S As String)
            Dim N As Integer
            Dim V() As String = {vbTab}
            ' The format record needs the twenty fields SaveFormat writes. Otherwise SetDefaults(0)
            ' replaces all of it, never just the missing fields.
            If DelimitedTextParser.ParseString(S, GlobalState.FormatFieldSeparator, V) > 19 Then
                ' N is raised before each read, so Version comes from V(1) and
                ' OutDateFormatString, the twentieth field, from V(20); adding a field means
                ' shifting every read after it.
                N = 0
                N = N + 1
                Version = CInt(ShapeDataIo.ParseNumericOrDefault(V(N)))
                N = N + 1
                NumFormatCategory = CInt(ShapeDataIo.ParseNumericOrDefault(V(N)))
                N = N + 1
                ' Boolean.ToString in SaveFormat writes "True" or "False", which CBool turns back
                ' into the same value; text that CBool cannot convert raises InvalidCastException
                ' and stops the load partway, after the earlier fields have been assigned.
                DecimalsAuto = CBool(V(N))
                N = N + 1
                NumCustomDecimals = CInt(ShapeDataIo.ParseNumericOrDefault(V(N)))
                N = N + 1
                UseThousandsSep = CBool(V(N))
                N = N + 1
                SpaceBeforePercent = CBool(V(N))
                N = N + 1
                LowerCaseE = CBool(V(N))
                N = N + 1
                SpaceBeforeE = CBool(V(N))
                N = N + 1
                NegParenth = CBool(V(N))
                N = N + 1
                ' Text fields are assigned as they stand, with no conversion.
                CurrencySymbol = V(N)
                N = N + 1
                CurrencySymAfter = CBool(V(N))
                N = N + 1
                CurrencySymAddSpace = CBool(V(N))
                N = N + 1
                SpecialNumFormatString = V(N)
                N = N + 1
                CustomNumFormatString = V(N)
                N = N + 1
                DateFormatCategory = CInt(ShapeDataIo.ParseNumericOrDefault(V(N)))
                N = N + 1
                DateFormatString = V(N)
                N = N + 1
                CustomDateFormatString = V(N)
                N = N + 1
                NumDecimals = CInt(ShapeDataIo.ParseNumericOrDefault(V(N)))
                N = N + 1
                OutNumberFormatString = V(N)
                N = N + 1
                OutDateFormatString = V(N)
            Else
                SetDefaults(0)
            End If

        End Sub

        Friend Function SaveFormat() As String
            ' The separator must not appear inside CurrencySymbol or any format string, because
            ' the record would then split into extra fields and each later field would load from
            ' the wrong position.
            Dim A As String = GlobalState.FormatFieldSeparator

            ' The field order here must match the order LoadFormat reads. Because ToString is
            ' called on each string field, none of them may be Nothing when saving.
            Return Version.ToString & A & NumFormatCategory.ToString &
                A & DecimalsAuto.ToString &
                A & NumCustomDecimals.ToString &
                A & UseThousandsSep.ToString &
                A & SpaceBeforePercent.ToString &
                A & LowerCaseE.ToString &
                A & SpaceBeforeE.ToString &
                A & NegParenth.ToString &
                A & CurrencySymbol.ToString &
                A & CurrencySymAfter.ToString &
                A & CurrencySymAddSpace.ToString &
                A & SpecialNumFormatString.ToString &
                A & CustomNumFormatString.ToString &
                A & DateFormatCategory.ToString &
                A & DateFormatString.ToString &
                A & CustomDateFormatString.ToString &
                A & NumDecimals.ToString &
                A & OutNumberFormatString.ToString &
                A & OutDateFormatString.ToString
        End Function
    End Structure

End Module
