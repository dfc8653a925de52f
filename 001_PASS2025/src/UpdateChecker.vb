' Fills a text template in place through the ByRef Template, replacing placeholder tokens looked
' up in StringTable with product, license, user and version details. Four fixed token-to-text
' substitutions follow. The replacements run in sequence on the same string, so a substituted
' value that contains a later token is replaced again.
Imports System.Math


Module UpdateChecker

    Private Sub FillTemplate(ByRef Template As String,
                             ByVal NameText As String,
                             ByVal InfoText As String,
                             ByVal BirthMonth As String,
                             ByVal BirthDay As String,
                             ByVal BirthYear As String)

        Template = Replace(Template, StringTable.GetString(1077175), GlobalState.ProductName)
        Template = Replace(Template, StringTable.GetString(1077144), GlobalState.License.Owner)
        ' The license issue date is stored as an OLE Automation date number and is shown in the
        ' current culture's short date format.
        Template = Replace(Template, StringTable.GetString(1077220), DateTime.FromOADate(GlobalState.License.IssueDate).ToShortDateString())
        Template = Replace(Template, StringTable.GetString(1077205), NameText)
        Template = Replace(Template, StringTable.GetString(1077235), InfoText)

        ' The birth date is built only when all three parts are numeric; otherwise its token gets
        ' a fixed StringTable text.
        If IsNumeric(BirthMonth) And IsNumeric(BirthDay) And IsNumeric(BirthYear) Then
            Dim BirthDate As Date = DateSerial(CInt(BirthYear), CInt(BirthMonth), CInt(BirthDay))
            Template = Replace(Template, StringTable.GetString(1077198), BirthDate.ToShortDateString())
        Else
            Template = Replace(Template, StringTable.GetString(1077198), StringTable.GetString(1077191))
        End If

        Template = Replace(Template, StringTable.GetString(1075255), GlobalState.VersionLabel)
        Template = Replace(Template, StringTable.GetString(1075881), StringTable.GetString(1080544))
        Template = Replace(Template, StringTable.GetString(1080608), StringTable.GetString(1080598))
        Template = Replace(Template, StringTable.GetString(1075781), StringTable.GetString(1075900))
        Template = Replace(Template, StringTable.GetString(1075789), StringTable.GetString(1075779))
    End Sub

End Module
