''' <summary>
''' Licence details shown in the About text (GlobalState.License). IssueDate is an OLE date.
''' </summary>
Friend Structure LicenseRecord
    Public Owner As String
    Public IssueDate As Double
End Structure
