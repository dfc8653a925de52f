''' <summary>
''' Event signatures of DropDownButton and SplitButton. ButtonClicked and CustomButtonClicked pass
''' the PopupClosedEventArgs of the closed window; the other two pass an empty EventArgs.
''' </summary>
Public Delegate Sub CDropDownClosed(ByVal sender As Object, ByVal e As EventArgs)
Public Delegate Sub CustomBClicked(ByVal sender As Object, ByVal e As EventArgs)
Public Delegate Sub BClicked(ByVal sender As Object, ByVal e As EventArgs)
Public Delegate Sub GetWReady(ByVal sender As Object, ByVal e As EventArgs)

''' <summary>
''' Horizontal fills the drop-down window row by row, ColumnCount buttons per row. Vertical fills
''' it column by column, and ColumnCount is then the number of rows.
''' </summary>
Public Enum ButtonLayoutOrientation
    Horizontal = 0
    Vertical = 1
End Enum
