' Reports results held in an option set's Status. ApplyStatus passes the option set to ema when it
' is busy and then to emc. LoadLocation copies the location from the shared GlobalState.ajvy
' status. ShowResult closes a form and shows a message box, with the text cleaned by
' SanitizeMessage through two replacements.
Partial Module UpdateHelper
    Private stateValue As Integer

    Private stateFlag As Boolean

#Region "Classes"
    ''' <summary>
    ''' Any exception is discarded, so callers never see a failure here. An exception from ema also
    ''' skips emc.
    ''' </summary>
    Private Sub ApplyStatus(ByVal refresh As Boolean, ByRef options As ReportModels.OptionSet)
        Try
            If options.Status.IsBusy Then
                ema(ConstantTable2.ConstantHashValue(1), options)
            End If
            emc(refresh, options)
        Catch
        End Try
    End Sub

#End Region

#Region "Métodos"
    Friend Sub LoadLocation(ByRef location As String)
        ' This reads the shared global status, not a passed-in one. Location changes only when
        ' Code falls in the inclusive range; otherwise the caller's value stays as it was.
        Select Case GlobalState.ajvy.Status.Code
            Case ConstantTable2.ConstantHashValue(12) To ConstantTable2.ConstantHashValue(12) + ConstantTable2.ConstantHashValue(2)
                location = GlobalState.ajvy.Status.Location
        End Select
    End Sub

    Friend Sub ShowResult(ByRef options As ReportModels.OptionSet)
        With options.Status
            ' The first arm is empty, so codes in that range do nothing. Codes outside both ranges
            ' also do nothing.
            Select Case .Code
                Case 0 To ConstantTable2.ConstantHashValue(1)
                Case ConstantTable2.ConstantHashValue(2) To ConstantTable2.ConstantHashValue(2) + ConstantTable2.ConstantHashValue(12)
                    ' A failure while closing the form is swallowed, so the message box still
                    ' shows.
                    Try
                        If FormRegistry.AppState.atvv.Visible Then
                            FormRegistry.AppState.atvv.Close()
                        End If
                    Catch
                    End Try
                    ' Only a Code equal to the range's lower bound gets the first icon; every
                    ' other code in the range gets the second.
                    MessageBoxHelper.ShowMessageWithIcon(SanitizeMessage(.Message), StringTable.GetString(99107), CType(ConstantTable2.ConstantHashValue(0), MessageBoxButtons), If(.Code = ConstantTable2.ConstantHashValue(2), CType(ConstantTable2.ConstantHashValue(92), MessageBoxIcon), CType(ConstantTable2.ConstantHashValue(26), MessageBoxIcon)))
            End Select
        End With
    End Sub

    Friend Function SanitizeMessage(ByVal message As String) As String
        ' The replacements run in order, so text inserted by the first is also scanned by the
        ' second.
        message = Replace(message, StringTable.GetString(105819), StringTable.GetString(105823), ConstantTable2.ConstantHashValue(1), -1, CType(ConstantTable2.ConstantHashValue(0), CompareMethod))
        message = Replace(message, StringTable.GetString(105891), GlobalState.DefaultCaption, ConstantTable2.ConstantHashValue(1), -1, CType(ConstantTable2.ConstantHashValue(0), CompareMethod))
        Return message
    End Function
#End Region

    Public Structure StatusInfo
        Public Code As Integer
        Public Title As String
        Public IsBusy As Boolean
        Public Detail As String
        Public Message As String
        Public Caption As String
        Public Link As String
        Public Location As String
        Public IsLocked As Boolean
    End Structure
End Module
