''' <summary>
''' One entry of the procedure catalogue (GlobalState.Procedures), indexed by
''' procedure id. atbp, DisplayName and atbs are the names used in reports, sorted lists and messages;
''' atbw is the text shown by ValueFiller; atbt and atbu are the two numbers that
''' WindowMessenger.SendCellText formats; atby is the layout flag ArgumentPacker copies to
''' GlobalState.akcu; AssuranceProcId and MultiArmProcId are the ids of the procedures PanelFrm1 opens from this one.
''' </summary>
Friend Structure ProcedureEntry
    Public Title As String
    Public atbp As String
    Public DisplayName As String
    Public atbs As String
    Public atbw As String
    Public atbt As Double
    Public atbu As Double
    Public atby As Integer
    Public AssuranceProcId As Integer
    Public MultiArmProcId As Integer
End Structure
