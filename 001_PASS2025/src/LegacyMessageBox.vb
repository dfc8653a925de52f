''' <summary>
''' Shows a message in a Windows Forms box from Visual Basic MsgBox-style arguments: the title
''' becomes a caption, the style picks a button set and icon read from ConstantTable2, and
''' MessageBoxHelper displays the box. If any step throws, the same arguments go to the classic
''' MsgBox instead.
''' </summary>
Friend Module LegacyMessageBox

    ''' <summary>
    ''' A Nothing prompt makes prompt.ToString() throw, which sends the call to the MsgBox fallback.
    ''' </summary>
    Friend Function ShowVisualBasicMessage(ByVal prompt As Object, Optional ByVal style As MsgBoxStyle = MsgBoxStyle.OkOnly, Optional ByVal title As Object = Nothing) As DialogResult
        Dim result As DialogResult
        Dim caption As String
        Dim buttons As MessageBoxButtons
        Dim icon As MessageBoxIcon
        Try
            ' A Nothing title takes the program's default caption.
            If title Is Nothing Then
                caption = GlobalState.DefaultCaption
            Else
                caption = title.ToString()
            End If
            ' Only the four plain styles are matched. A style combined with other flags, or any
            ' other value, leaves buttons and icon at their zero enum defaults.
            Select Case style
                Case MsgBoxStyle.OkOnly
                    buttons = CType(ConstantTable2.ConstantHashValue(0), MessageBoxButtons)
                    icon = CType(ConstantTable2.ConstantHashValue(26), MessageBoxIcon)
                Case MsgBoxStyle.OkCancel
                    buttons = CType(ConstantTable2.ConstantHashValue(1), MessageBoxButtons)
                    icon = CType(ConstantTable2.ConstantHashValue(92), MessageBoxIcon)
                Case MsgBoxStyle.YesNo
                    buttons = CType(ConstantTable2.ConstantHashValue(7), MessageBoxButtons)
                    icon = CType(ConstantTable2.ConstantHashValue(112), MessageBoxIcon)
                Case MsgBoxStyle.YesNoCancel
                    buttons = CType(ConstantTable2.ConstantHashValue(12), MessageBoxButtons)
                    ' This shares index 112 with YesNo, so both styles show the same icon.
                    icon = CType(ConstantTable2.ConstantHashValue(112), MessageBoxIcon)
            End Select
            result = MessageBoxHelper.ShowMessageWithIcon(prompt.ToString(), caption, buttons, icon)
        Catch ex As Exception
            ' MsgBoxResult and DialogResult use the same numbers for OK, Cancel, Yes and No, so
            ' the cast keeps the answer.
            result = CType(MsgBox(prompt, style, title), DialogResult)
        End Try
        Return result
    End Function

End Module
