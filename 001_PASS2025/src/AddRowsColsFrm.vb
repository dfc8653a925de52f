' Dialog that reads a row count and a column count from two combo boxes and appends that many rows
' and columns after the end of the active sheet of the spreadsheet form held in sourcess. Clicking
' OK runs the append and then closes the dialog, while Cancel only closes it.
Option Strict On
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Partial Public Class AddRowsColsFrm
    Dim OK_Selected As Boolean
    Private sourcess As SpreadsheetFrm

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Call Me.AddRowsCols()
        Me.Close()
    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub

    Public Sub AddRowsCols()
        Dim RowsGiven As Object = RowsComboBox.Text()
        Dim Rows As Double = NumericHelpers.GetNumberNormalized(RowsGiven)
        RowsComboBox.Text = CStr(RowsGiven)
        ' CInt rounds to the nearest whole number, with halves going to even, so 3.6 gives 4 and
        ' 2.5 gives 2; a result of zero or below skips the insert.
        Dim NumberOfRows As Integer = CInt(Rows)

        Dim ColsGiven As Object = ColumnsComboBox.Text()

        Dim Cols As Double = NumericHelpers.GetNumberNormalized(ColsGiven)
        ColumnsComboBox.Text = CStr(ColsGiven)

        Dim NumberOfColumns As Integer = CInt(Cols)

        If NumberOfRows > 0 Then
            ' Starting at RowCount + 1 places the new rows after the current last row, so a 10-row
            ' sheet gets its new rows from row 11 on.
            SpreadsheetNative.InsertRows(sourcess.ActiveSheet.RowCount + 1, NumberOfRows, sourcess)
        End If

        If NumberOfColumns > 0 Then
            SpreadsheetNative.InsertColumns(sourcess.ActiveSheet.ColumnCount + 1, NumberOfColumns, sourcess)
        End If

    End Sub

    Private Sub AddRowsColsFrm_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim Message As String = ""
        ' On closing, sends an empty text with 0 through WindowMessenger.
        WindowMessenger.SendText(Message, 0)
    End Sub

End Class
