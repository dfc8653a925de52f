' Manages a popup toolbar form. The constructor wires the confirm, help and reset buttons.
' SetFormSize derives the form size from its panels, and CreateParams passes the base window
' parameters through WindowShadowHelper before the handle is created. CreateZorderOfOptionsButtons
' attaches the split-button event handlers while FirstTime is False, then styles that button with
' a colour built from an integer. The enable checkbox drives the detail label, which in turn
' drives the split add button.
Imports System.Drawing.Printing
Imports TxtCtrl = TXTextControl
Public Class ToolbarPopupFrm

    Private FirstTime As Boolean
    Private OwnerForm As Form
    Private LayoutMode As Integer
    Private ButtonColor As Color

    Private Declare Function GetActiveWindow Lib "user32" () As IntPtr

    Public Sub New()
        InitializeComponent()
        AddHandler ConfirmButton.Click, AddressOf ConfirmButton_Click
        AddHandler HelpButton.Click, AddressOf HelpButton_Click
        AddHandler ResetButton.Click, AddressOf ResetButton_Click
    End Sub

    ''' <summary>
    ''' Set size of form based on the panels attached to it.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetFormSize()
        ' Height is the header plus the top and bottom padding of both the back panel and the
        ' top-border panel.
        Dim YHeight As Integer = HeaderPanel.Height + FormBackPanel.Padding.Top _
                               + FormBackPanel.Padding.Bottom _
                               + TopBorderPanel.Padding.Top _
                               + TopBorderPanel.Padding.Bottom
        Dim XWidth As Integer
        ' Only LayoutMode 0 sets XWidth and adds the bottom border height; any other mode leaves
        ' the width at 0.
        Select Case LayoutMode
            Case 0
                XWidth = LayoutMetrics.ScaleDimension(NumericConstants.ConstantHashValue(560), NumericConstants.ConstantHashValue(0))
                YHeight += BottomBorderPanel.Height
        End Select
        Me.Size = New Size(XWidth, YHeight)
    End Sub

    Private Sub CreateZorderOfOptionsButtons(ByRef splButtonSave As GALVITRO2.SplitButton, ByRef MnuButtons As Integer, ByRef zOrderOfButtons As Color)
        ' Each call made while FirstTime is False adds another set of handlers, so every such call
        ' makes the events run the handler once more.
        If Not FirstTime Then
            AddHandler splButtonSave.ButtonClicked, AddressOf splButtonSave_ButtonClicked
            AddHandler splButtonSave.GetWindowReady, AddressOf splButtonSave_GetWindowReady
            AddHandler splButtonSave.CustomButtonClicked, AddressOf splButtonSave_CustomButtonClicked
            AddHandler splButtonSave.DropDownClosed, AddressOf splButtonSave_DropDownClosed
        End If
        ' FromArgb reads the integer as packed ARGB, so &HFF0000FF gives opaque blue; the colour
        ' returns to the caller through ByRef.
        zOrderOfButtons = Color.FromArgb(MnuButtons)
        StyleApplier.ApplyButtonStyle(-1, splButtonSave, zOrderOfButtons)
    End Sub

    Private Sub CloseButton_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
        Close()
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As Windows.Forms.CreateParams
        Get
            Dim CP As System.Windows.Forms.CreateParams = MyBase.CreateParams
            WindowShadowHelper.sTopWS_EX_TopMost(CP)
            Return CP
        End Get
    End Property

#Region "Hide/Unhide Buttons"

    Private Sub EnableCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles EnableCheckBox.CheckedChanged
        EnableDisableAtInterval()
    End Sub

    Private Sub EnableDisableAtInterval()
        DetailLabel.Enabled = EnableCheckBox.Checked
        ' The button copies the label's state, so the label must be set first for both to follow
        ' the checkbox.
        SplitAddButton.Enabled = DetailLabel.Enabled
    End Sub

#End Region

End Class
