Partial Module FormNavigator

    ''' <summary>
    ''' Carries out the current option of field vnum: every child field listed under
    ''' ChildIndex(CurrentOption) takes the Enabled state stored with it. The caller refreshes the
    ''' panel afterwards. An option without a child list changes nothing.
    ''' </summary>
    Private Sub ApplyChildOption(ByVal vnum As Short, ByRef vobget() As PassStructures.PanelObjType, ByVal PFR As PanelFrm)
        Dim opt As Integer = vobget(vnum).CurrentOption
        If vobget(vnum).ChildIndex Is Nothing OrElse opt < 0 OrElse opt > vobget(vnum).ChildIndex.GetUpperBound(0) Then Exit Sub
        Dim children As PassStructures.ChildIndexType = vobget(vnum).ChildIndex(opt)
        If children.Item Is Nothing Then Exit Sub
        For s As Integer = 1 To Math.Min(children.NItem, children.Item.GetUpperBound(0))
            Dim target As Integer = children.Item(s).Index
            If target >= 0 AndAlso target <= vobget.GetUpperBound(0) Then vobget(target).Enabled = children.Item(s).Enabled
        Next
    End Sub

    ''' <summary>
    ''' The option a stored value selects: a number is the zero-based choice (as in key 0), so it
    ''' selects that number + 1; anything else selects option 1. The result stays within 1 .. NChild.
    ''' </summary>
    Private Sub SelectDefaultOption(ByRef obj As PassStructures.PanelObjType)
        Dim value As Object = If(obj.ValueArray Is Nothing, Nothing, obj.ValueArray(0))
        If value IsNot Nothing AndAlso IsNumeric(value) Then
            obj.CurrentOption = CInt(value) + 1
        Else
            obj.CurrentOption = 1
        End If
        If obj.CurrentOption < 1 Then obj.CurrentOption = 1
        If obj.NChild > 0 AndAlso obj.CurrentOption > obj.NChild Then obj.CurrentOption = obj.NChild
    End Sub

    ''' <summary>
    ''' The label style of a panel field: its caption (LblCaption) and the index of its colour in
    ''' GlobalState.ColorTable (LblColor). The field records hold no weight, so the label is
    ''' regular (BoldFlag 0; -1 would make it bold).
    ''' </summary>
    Public Sub GetLabelStyle(ByRef item As PassStructures.PanelObjType, ByRef style As PassStructures.NamedRange)
        style.Caption = If(item.LblCaption, "")
        style.ColorIndex = item.LblColor
        style.BoldFlag = 0
    End Sub

End Module
