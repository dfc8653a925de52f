Imports PASS_2025

''' <summary>
''' The chi-square tool as the Tools menu opens it (FormNavigator.OpenPanelForm under id
''' ConstantHashValue(38)): counts typed into the observed grid recompute the table tab through
''' the grid's CellChanged handler.
''' </summary>
Public Class ChiSquareToolTests

    <Fact>
    Public Sub ObservedTableShowsItsChiSquare()
        ProgramUnderTest.StartBehindTheGate()
        FormNavigator.OpenPanelForm(ConstantTable2.ConstantHashValue(38))
        Dim tool As ChiSquareFrm = FormRegistry.AppState.ChiSquareFrm
        Try
            Dim counts(,) As Double = {{20, 10}, {10, 20}}
            For r As Integer = 0 To 1
                For c As Integer = 0 To 1
                    tool.ObservedSheet.SetValue(r, c, counts(r, c))
                Next
            Next

            ' Independent: sum of (observed - expected)^2 / expected, expected = row * column / total.
            Dim total As Double = 60, expected As Double, chi As Double = 0
            For r As Integer = 0 To 1
                For c As Integer = 0 To 1
                    expected = (counts(r, 0) + counts(r, 1)) * (counts(0, c) + counts(1, c)) / total
                    chi += (counts(r, c) - expected) ^ 2 / expected
                Next
            Next

            Assert.Equal(chi, CDbl(tool.ChiSquareBox.Text), 5)
            Assert.Equal("1", tool.DegreesBox.Text)
            Assert.Equal(Math.Sqrt(chi / total), CDbl(tool.EffectSizeBox.Text), 5)
        Finally
            tool.Close()
            tool.Dispose()
        End Try
    End Sub

End Class
