Imports GALVITRO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LineEstimationFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If components IsNot Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents FormBackPanel As PanelFormBack
    Friend WithEvents BlueBorderPanel As PanelBlueBorder
    Friend WithEvents TitlePanel As PanelNC
    Friend WithEvents TitleLabel As Label
    Friend WithEvents ToolPanel As PanelNC
    Friend WithEvents ToolLabel As Label
    Friend WithEvents HeaderPanel As PanelNC
    Friend WithEvents HeaderLabel As Label
    Friend WithEvents SubtitleLabel As Label
    Friend WithEvents DetailPanel As PanelNC
    Friend WithEvents DetailLabel As Label
    Friend WithEvents UnitLabel As Label
    Friend WithEvents UnitPanel As PanelNC
    Friend WithEvents Label2 As Label
    Friend WithEvents RateLabel As Label
    Friend WithEvents RatePanel As PanelNC
    Friend WithEvents PrimaryCombo As ComboBoxNC
    Friend WithEvents PrimaryLabel As Label
    Friend WithEvents PrimaryPanel As PanelNC
    Friend WithEvents SecondaryLabel As Label
    Friend WithEvents SecondaryPanel As PanelNC
    Friend WithEvents SecondaryCombo As ComboBoxNC
    Friend WithEvents SecondaryUnitLabel As Label
    Friend WithEvents ThirdLabel As Label
    Friend WithEvents FourthLabel As Label
    Friend WithEvents FifthLabel As Label
    Friend WithEvents ButtonPanel As Panel
    Friend WithEvents CloseButton As Button
    Friend WithEvents ActionButton As Button
    Friend WithEvents ModeCombo As ComboBoxNC
    Friend WithEvents ModePanel As PanelNC
    Friend WithEvents UnitCombo As ComboBoxNC
    Friend WithEvents UnitCaptionLabel As Label
    Friend WithEvents FirstSpin As SpinBoxNC
    Friend WithEvents SecondSpin As SpinBoxNC
    Friend WithEvents ThirdSpin As SpinBoxNC
    Friend WithEvents FourthSpin As SpinBoxNC
    Friend WithEvents FifthSpin As SpinBoxNC
    Friend WithEvents SixthSpin As SpinBoxNC
    Friend WithEvents SeventhSpin As SpinBoxNC
    Friend WithEvents EighthSpin As SpinBoxNC
    Friend WithEvents NinthSpin As SpinBoxNC
    Friend WithEvents TenthSpin As SpinBoxNC
    Friend WithEvents EleventhSpin As SpinBoxNC
    Friend WithEvents SpinPanel As PanelNC
    Friend WithEvents TwelfthSpin As SpinBoxNC
    Friend WithEvents ThirteenthSpin As SpinBoxNC
    Friend WithEvents FourteenthSpin As SpinBoxNC
    Friend WithEvents SpinLabel1 As Label
    Friend WithEvents SpinLabel2 As Label
    Friend WithEvents SpinLabel3 As Label
    Friend WithEvents MainSplitter As SplitContainer
    Friend WithEvents BottomBorderPanel As PanelBlueBorder
    Friend WithEvents NotesPanel As PanelNC
    Friend WithEvents NotesHostPanel As PanelNC
    Friend WithEvents RichTextBox_Notes As RichTextBox
End Class
