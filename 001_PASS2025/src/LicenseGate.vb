' Gates license-related work on shared state. CheckLicense reads the GlobalState objects and,
' depending on their activation flag and status, hands off either to ssg or to the native wrapper
' in NativeLicenseInterop. The nested structures hold license data with a one-step mode history
' (LicenseState), an online probe that sets a three-way Result (ActivationCheck), and fixed action
' and message strings (LicenseActions). ActivationCheck embeds a LicenseState, and CheckLicense
' reads IsActivated through GlobalState.ajvz.State.
Partial Module LicenseGate

    ''' <summary>
    ''' The delegate is created once and held in a module field, so it stays reachable as long as
    ''' the module does. Unmanaged code that keeps the callback pointer needs that.
    ''' </summary>
    Private NativeLogCallback As NativeLicenseInterop.NativeLicenseApi.PhdlCallback = New NativeLicenseInterop.NativeLicenseApi.PhdlCallback(AddressOf OnNativeLog)

#Region "Calls"

    ''' <summary>
    ''' Does nothing unless GlobalState.ajvy.ateb is set. When it is set, both checks run in order,
    ''' and any exception from either is caught and dropped, so callers never see a failure.
    ''' </summary>
    Friend Sub CheckLicense()
        If GlobalState.ajvy.ateb Then
            Try
                If GlobalState.ajvz.State.IsActivated Then
                    ssg(StringTable.GetString(1603272), GlobalState.ajvy)
                End If
                If GlobalState.ajvz.Status = ConstantTable2.ConstantHashValue(1) Then
                    ' The return code of ReadPicChecked is discarded, including the code it
                    ' returns on older Windows versions.
                    NativeLicenseInterop.NativeLicenseApi.ReadPicChecked()
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Matches the PhdlCallback signature, and the body ignores both the level and the pointer.
    ''' </summary>
    Private Sub OnNativeLog(ByVal level As Integer, ByVal value As IntPtr)
    End Sub

#End Region

#Region "Initialize"

#Region "Structure"

    Public Structure LicenseState
        Public Version As Integer
        Public Build As Integer
        Public IsActivated As Boolean
        Public IsTrial As Boolean
        Public DaysLeft As Integer
        Public UsageCount As Integer
        Public ExpiryDate As Date
        Public Balance As Double
        Public SlotsA() As Integer
        Public SlotsB() As Integer
        Public SlotsC() As Integer
        Public SlotsD() As Integer
        Public LastMode As Integer
        Public PreviousMode As Integer
        Public LicenseKey As String
        Public ProductName As String
        Public MachineId As String
        Public ServerMessage As String
        Public UserName As String
        Public CompanyName As String

        ''' <summary>
        ''' Only Version is assigned here, so every other field keeps its default value.
        ''' </summary>
        Friend Sub Initialize()
            Try
                Version = ConstantTable2.ConstantHashValue(1)
            Catch
            End Try
        End Sub

        ''' <summary>
        ''' Non-numeric input and numbers that match no listed _OutLineTop member both end in the
        ''' same mode, table entry 15. For example, "abc" fails IsNumeric and goes straight to that
        ''' mode.
        ''' </summary>
        Friend Sub ApplyMode(ByVal ToolLoad As String)
            Dim selecttools As PASS_2025.Enums._OutLineTop

            If IsNumeric(ToolLoad) Then
                selecttools = CType(CInt(ToolLoad), PASS_2025.Enums._OutLineTop)

                Select Case selecttools
                    Case PASS_2025.Enums._OutLineTop.Search
                        SetMode(ConstantTable2.ConstantHashValue(7))
                    Case PASS_2025.Enums._OutLineTop.Favorites
                        SetMode(ConstantTable2.ConstantHashValue(2))
                    Case PASS_2025.Enums._OutLineTop.Recent
                        SetMode(ConstantTable2.ConstantHashValue(1))  '"Recent"
                    Case PASS_2025.Enums._OutLineTop.AllProcs
                        SetMode(ConstantTable2.ConstantHashValue(12))  '"AllProcs"
                    Case Else
                        SetMode(ConstantTable2.ConstantHashValue(15))
                End Select
            Else
                SetMode(ConstantTable2.ConstantHashValue(15))
            End If

        End Sub

        ''' <summary>
        ''' The old LastMode is copied into PreviousMode before it is overwritten. This happens only
        ''' when the new mode lies in the band from entry 8 to entry 8 plus entry 2, inclusive at
        ''' both ends. Modes outside the band replace LastMode without saving any history.
        ''' </summary>
        Friend Sub SetMode(ByVal DayInput As Integer)
            Select Case DayInput
                Case ConstantTable2.ConstantHashValue(8) To ConstantTable2.ConstantHashValue(8) + ConstantTable2.ConstantHashValue(2)
                    PreviousMode = LastMode
            End Select
            LastMode = DayInput
        End Sub

        ''' <summary>
        ''' Reverts to PreviousMode only while LastMode is still inside the band. Only one level of
        ''' history exists.
        ''' </summary>
        Private Sub RestoreMode()
            Select Case LastMode
                Case ConstantTable2.ConstantHashValue(8) To ConstantTable2.ConstantHashValue(8) + ConstantTable2.ConstantHashValue(2)
                    LastMode = PreviousMode
            End Select
        End Sub

    End Structure

    Public Structure ActivationCheck
        Public Result As Integer
        Public State As LicenseState
        Public Flag As Boolean
        Public Status As Integer

        Friend Sub Check()
            Dim Web As Net.WebClient
            Dim s4 As String
            Dim p4 As Integer
            Dim page As String

            Try
                Web = New Net.WebClient

                page = Web.DownloadString("https://downloads.example/download/pass/version/")
                s4 = "<TITLE>VENDOR VERSION DOWNLOAD</TITLE>"
                ' InStr returns a 1-based position, or zero when the marker is absent. The page is
                ' upper-cased first so the all-capitals marker matches whatever the page's case.
                p4 = InStr(UCase(page), s4, CompareMethod.Binary)
                If p4 > ConstantTable2.ConstantHashValue(0) Then
                    Result = ConstantTable2.ConstantHashValue(2)
                Else
                    Result = ConstantTable2.ConstantHashValue(1)
                End If
            Catch ex As Exception
                ' Any download or network failure lands here and gives a third Result value,
                ' distinct from the found and not-found cases.
                Result = ConstantTable2.ConstantHashValue(12)
            End Try
        End Sub

    End Structure

    Public Structure LicenseActions
        Public Const Close As String = "Close"
        Public Const CloseNoRun As String = "CloseNoRun"
        Public Const RunWithoutLicenseMessage As String = "Running Procedure without Valid License"
        Public Const ActivatingMessage As String = "Activating License Key"
        Public Const DeactivatingMessage As String = "Deactivating License Key"

        Private Reserved As Integer
    End Structure

#End Region

#End Region

End Module
