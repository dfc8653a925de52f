Imports GALVITRO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class BorderHistoFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents FormBackPanel As PanelFormBack
    Friend WithEvents BlueBorderPanel As PanelBlueBorder
    Friend WithEvents TitlePanel As PanelNC
    Friend WithEvents LeftPanel As PanelNC
    Friend WithEvents RightPanel As PanelNC
    Friend WithEvents ShowGridCheck As CheckBoxNC
    Friend WithEvents TopHeadingUnderline As HeadingUnderline
    Friend WithEvents ContentPanel As PanelNC
    Friend WithEvents LeftSpinBox As SpinBoxNC
    Friend WithEvents FirstLabel As LabelNC
    Friend WithEvents RightSpinBox As SpinBoxNC
    Friend WithEvents SecondLabel As LabelNC
    Friend WithEvents BottomPanel As PanelNC
    Friend WithEvents FirstSplitButton As SplitButton
    Friend WithEvents ThirdLabel As LabelNC
    Friend WithEvents EnableAutoCheck As CheckBoxNC
    Friend WithEvents OptionsPanel As PanelNC
    Friend WithEvents SecondSplitButton As SplitButton
    Friend WithEvents FourthLabel As LabelNC
    Friend WithEvents ThirdSpinBox As SpinBoxNC
    Friend WithEvents ShowLabelsCheck As CheckBoxNC
    Friend WithEvents SettingsPanel As PanelNC
    Friend WithEvents ThirdSplitButton As SplitButton
    Friend WithEvents InvertCheck As CheckBoxNC
    Friend WithEvents FourthSpinBox As SpinBoxNC
    Friend WithEvents BottomHeadingUnderline As HeadingUnderline
    Friend WithEvents FifthLabel As LabelNC
    Friend WithEvents ButtonsPanel As PanelNC
    Friend WithEvents OkButton As ButtonNC
    Friend Shadows WithEvents CancelButton As ButtonNC
    Friend WithEvents NumBarsComboBox As ComboBoxNC
    Friend WithEvents ScalePanel As PanelNC
    Friend WithEvents FourthSplitButton As SplitButton
    Friend WithEvents SixthLabel As LabelNC
    Friend WithEvents FifthSpinBox As SpinBoxNC
    Friend WithEvents Label2 As LabelNC
    Friend WithEvents HeaderPanel As PanelNC
    Friend WithEvents FooterPanel As PanelNC
    Friend WithEvents SeventhLabel As LabelNC
    Friend WithEvents MiddleHeadingUnderline As HeadingUnderline
    Friend WithEvents FillComboBox As ComboBoxNC
    Friend WithEvents EighthLabel As LabelNC
    Friend WithEvents LineComboBox As ComboBoxNC
    Friend WithEvents SymbolComboBox As ComboBoxNC
    Friend WithEvents ShowFillCheck As CheckBoxNC
    Friend WithEvents NinthLabel As LabelNC
    Friend WithEvents ShowLineCheck As CheckBoxNC
    Friend WithEvents ShowSymbolCheck As CheckBoxNC
    Friend WithEvents MainSplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents FooterBorderPanel As PanelBlueBorder
    Friend WithEvents NotesPanel As PanelNC
    Friend WithEvents RichTextBox_Notes As System.Windows.Forms.RichTextBox
End Class
