Imports FarPoint.Win.Spread
Imports PASS_2025

''' <summary>
''' The grid replacement under the chi-square calculator (ChiSquareFrm). Values typed into
''' the cells of its sheets reach the sheet, the form's CellChanged handlers recompute the result
''' boxes, and the sheet gives the typed values back.
''' </summary>
Public Class SpreadsheetGridTests

    ''' <summary>Types text into a cell the way a user does: open the editor, type, leave the cell.</summary>
    Private Shared Sub TypeIntoCell(ByVal spread As FpSpread, ByVal row As Integer, ByVal column As Integer, ByVal text As String)
        ' The grid control the spread shows its sheet in (a Friend member of the replacement).
        Dim grid As DataGridView = DirectCast(GetType(FpSpread).GetProperty("Grid", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(spread, Nothing), DataGridView)
        grid.CurrentCell = grid(column, row)
        Assert.True(grid.BeginEdit(True))
        grid.EditingControl.Text = text
        Assert.True(grid.EndEdit())
        Application.DoEvents()
    End Sub

    Private Shared Function OpenForm() As ChiSquareFrm
        ProgramUnderTest.StartBehindTheGate()
        Dim frm As New ChiSquareFrm()
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    <Fact>
    Public Sub TypedTableIsReadBackAndRecalculated()
        Using frm As ChiSquareFrm = OpenForm()
            ' A 2 x 2 table: expected counts are 15 each, chi-square 4 * 25 / 15 = 20/3 on 1 df,
            ' w = sqrt((20/3) / 60) = 1/3, p = P(chi-square(1) > 20/3) = 0.00982.
            Dim cells As String(,) = {{"20", "10"}, {"10", "20"}}
            For r As Integer = 0 To 1
                For c As Integer = 0 To 1
                    TypeIntoCell(frm.ObservedSpread, r, c, cells(r, c))
                Next
            Next

            For r As Integer = 0 To 1
                For c As Integer = 0 To 1
                    Assert.Equal(cells(r, c), CStr(frm.ObservedSheet.GetValue(r, c)))
                Next
            Next
            Assert.Equal("60", frm.TotalBox.Text)
            Assert.Equal("2", frm.RowCountBox.Text)
            Assert.Equal("2", frm.ColumnCountBox.Text)
            Assert.Equal("1", frm.DegreesBox.Text)
            Assert.Equal(20.0 / 3.0, CDbl(frm.ChiSquareBox.Text), 3)
            ' Shown with six decimals, the number format NumberFormats(6) of the start tables.
            Assert.Equal(Format(20.0 / 3.0, "0.000000"), frm.ChiSquareBox.Text)
            Assert.Equal(1.0 / 3.0, CDbl(frm.EffectSizeBox.Text), 3)
            Assert.Equal(0.00982, CDbl(frm.PValueBox.Text), 4)
        End Using
    End Sub

    <Fact>
    Public Sub GoodnessOfFitListRecalculatesOnEachCell()
        Using frm As ChiSquareFrm = OpenForm()
            ' Observed 26, 14, 40 against expected proportions 1, 1, 2 (0.25, 0.25, 0.5 of 80):
            ' (26-20)^2/20 + (14-20)^2/20 + 0 = 3.6 on 3 - 1 - 0 = 2 df.
            Dim rows As String(,) = {{"26", "1"}, {"14", "1"}, {"40", "2"}}
            For r As Integer = 0 To 2
                TypeIntoCell(frm.ExpectedSpread, r, 0, rows(r, 0))
                TypeIntoCell(frm.ExpectedSpread, r, 1, rows(r, 1))
                Assert.Equal(CStr(r + 1), frm.SampleCountBox.Text)
            Next
            Assert.Equal("80", frm.GrandTotalBox.Text)
            Assert.Equal("2", frm.SampleTotalBox.Text)
            Assert.Equal(3.6, CDbl(frm.ExpectedChiSquareBox.Text), 3)
            Assert.Equal(Math.Exp(-1.8), CDbl(frm.ExpectedPValueBox.Text), 4)
            Assert.Equal("40", CStr(frm.ExpectedSheet.GetValue(2, 0)))

            ' A cell emptied by the user drops its row from the list: 26, 14 against 20, 20 is
            ' still 3.6, now on 2 - 1 - 0 = 1 df.
            TypeIntoCell(frm.ExpectedSpread, 2, 1, "")
            Assert.Equal("2", frm.SampleCountBox.Text)
            Assert.Equal("40", frm.GrandTotalBox.Text)
            Assert.Equal("1", frm.SampleTotalBox.Text)
            Assert.Equal(3.6, CDbl(frm.ExpectedChiSquareBox.Text), 3)
        End Using
    End Sub

End Class
