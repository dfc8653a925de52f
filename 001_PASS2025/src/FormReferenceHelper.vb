' Applies fl_PanelLocation to the main PASS form, to each panel form whose PANEL_INFO status is
' nonzero except for the listed panel numbers, and then to the document view, the output form and
' each OutputForms entry that is not Nothing, in that order.
Partial Module FormReferenceHelper

    Public Sub RefreshOpenForms()

        Dim k, iv As Integer

        fl_PanelLocation(My.Forms.PASSFrm)

        For k = 1 To GlobalState.numpan
            If GlobalState.PANEL_INFO(k).status <> 0 Then
                Select Case k
                    Case -1, 1, 71, 66, 67, 69, 91, 72, 73, 74, 84, 190, 191, 28, 297
                    Case Else
                        fl_PanelLocation(GlobalState.PANEL_FORM(k))
                End Select
            End If

        Next

        fl_PanelLocation(GlobalState.DocumentView)
        fl_PanelLocation(GlobalState.OutputForm)
        For iv = 1 To GlobalState.numoutput
            If GlobalState.OutputForms(iv) Is Nothing Then
            Else
                fl_PanelLocation(GlobalState.OutputForms(iv))
            End If
        Next iv

    End Sub
End Module
