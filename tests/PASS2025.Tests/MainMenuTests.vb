Imports System.Reflection
Imports PASS_2025

''' <summary>
''' The main window's Tools menu as its Load wires it: the chi-square item opens the chi-square
''' window under the id FormNavigator.OpenPanelForm counts it open, and closing the window frees it.
''' </summary>
Public Class MainMenuTests

    <Fact>
    Public Sub ToolsMenuOpensTheChiSquareWindow()
        ProgramUnderTest.StartBehindTheGate()
        Dim id As Integer = ConstantTable2.ConstantHashValue(38)
        Using main As New PASSFrm()
            ' Load as the first Show raises it (without the start-up sequence that Shown runs).
            ProgramUnderTest.LoadWindow(main)

            main.Menu_Tools_ChiSquare.PerformClick()

            Dim tool As ChiSquareFrm = FormRegistry.AppState.ChiSquareFrm
            Try
                Assert.True(tool.Visible)
                Assert.Equal(1, GlobalState.ProcedureStates(id).Opened)
                tool.Close()
                Assert.Equal(0, GlobalState.ProcedureStates(id).Opened)
            Finally
                tool.Dispose()
            End Try
        End Using
    End Sub

End Class
