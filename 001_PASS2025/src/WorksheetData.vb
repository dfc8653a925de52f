Option Strict Off
Option Explicit On

''' <summary>
''' Facts about the data worksheet that code outside the worksheet window asks for.
''' </summary>
Friend Module WorksheetData

    ''' <summary>
    ''' The number of samples (non-empty rows) in the data worksheet, or 0 when no worksheet window
    ''' is open. Reading it does not create the worksheet window.
    ''' </summary>
    Public ReadOnly Property SampleCount As Integer
        Get
            For Each openForm As Form In Application.OpenForms
                Dim sheetForm As SpreadsheetFrm = TryCast(openForm, SpreadsheetFrm)
                If sheetForm IsNot Nothing AndAlso Not sheetForm.IsDisposed Then
                    Return SpreadsheetNative.GetNonEmptyRowCount(sheetForm)
                End If
            Next
            Return 0
        End Get
    End Property

End Module
