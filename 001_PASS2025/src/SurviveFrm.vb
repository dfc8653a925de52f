' Declares the controls and working state of a Windows Forms form built from control types in the
' imported GALVITRO2 namespace, and releases its component container when the form is disposed.
' Each control sits in a WithEvents field, so any method in this partial class whose Handles
' clause names that field is attached to the control's events whenever the field is assigned. The
' numeric, flag and array fields are shared by every member of the class, and only the completion
' flag can be reached from elsewhere in the assembly.
Imports GALVITRO2

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SurviveFrm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend scope lets other code in the same assembly reach these controls directly. Assigning a
    ''' new control to a WithEvents field detaches the Handles-bound methods from the old control
    ''' and attaches them to the new one.
    ''' </summary>
    Friend WithEvents PanelBlueBorder_Outside As GALVITRO2.PanelBlueBorder
    Friend WithEvents TabControlNC_Middle As GALVITRO2.TabControlNC
    Friend WithEvents panelTabBody As GALVITRO2.PanelNC
    Friend WithEvents PanelNC_NotesPanel As GALVITRO2.PanelNC
    Friend WithEvents ButtonOrange_SaveNote As GALVITRO2.ButtonOrange
    Friend WithEvents buttonOrangeCancel As GALVITRO2.ButtonOrange
    Friend WithEvents TabPage_zPowerByN1 As System.Windows.Forms.TabPage
    Friend WithEvents LabelNC_zSamples As GALVITRO2.LabelNC
    Friend WithEvents PanelHeadingUnderlineTop_zAllocation As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents RadioButtonNC_Equal11 As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNC_Fixed As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioButtonNC_DesiredPower As GALVITRO2.RadioButtonNC
    Friend WithEvents PanelNC_zAlpha_and_Test As GALVITRO2.PanelNC
    Friend WithEvents PanelHeadingUnderlineTop_zPrimary_Parameters As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents LabelNC_zAlpha As GALVITRO2.LabelNC
    Friend WithEvents labelSurveyQuestion2 As GALVITRO2.LabelNC
    Friend WithEvents TextBoxNC_zAlpha As GALVITRO2.TextBoxNC
    Friend WithEvents textBoxSurveyAnswer2 As GALVITRO2.TextBoxNC
    Friend WithEvents PanelBlueBorder_zNullDatazWithOrWithout As GALVITRO2.PanelBlueBorder
    Friend WithEvents PanelNC_zNullDatazWithOrWithout As GALVITRO2.PanelNC
    Friend WithEvents headingUnderlineSection3Top As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents labelSection3Title As GALVITRO2.LabelNC
    Friend WithEvents textBoxSection3Value As GALVITRO2.TextBoxNC
    Friend WithEvents labelSection3Field1 As GALVITRO2.LabelNC
    Friend WithEvents labelSection3Field2 As GALVITRO2.LabelNC
    Friend WithEvents panelBlueBorderSection4 As GALVITRO2.PanelBlueBorder
    Friend WithEvents panelSection4Content As GALVITRO2.PanelNC
    Friend WithEvents headingUnderlineSection4Top As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents labelSection4Title As GALVITRO2.LabelNC
    Friend WithEvents labelSection4Field1 As GALVITRO2.LabelNC
    Friend WithEvents labelSection4Field2 As GALVITRO2.LabelNC
    Friend WithEvents panelBlueBorderSection5 As GALVITRO2.PanelBlueBorder
    Friend WithEvents panelSection5Content As GALVITRO2.PanelNC
    Friend WithEvents headingUnderlineSection5Top As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents labelSection5Title As GALVITRO2.LabelNC
    Friend WithEvents labelSection5Subtitle As GALVITRO2.LabelNC
    Friend WithEvents panelBlueBorderSection6 As GALVITRO2.PanelBlueBorder
    Friend WithEvents panelSection6Content As GALVITRO2.PanelNC
    Friend WithEvents headingUnderlineSection6Top As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents labelSection6Title As GALVITRO2.LabelNC
    Friend WithEvents headingUnderlineSection6Bottom As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents headingUnderlineSection7Top As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents headingUnderlineSection7Bottom As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents headingUnderlineSection7Middle As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents headingUnderlineSection8Top As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents headingUnderlineSection8Bottom As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents headingUnderlineSection8Middle As GALVITRO2.PanelHeadingUnderlineTop

    ''' <summary>
    ''' Boolean fields start as False, so the form begins neither initialized nor initializing until
    ''' code sets them.
    ''' </summary>
    Private _isInitialized As Boolean
    Private mIsInitializing As Boolean
    ''' <summary>
    ''' These integer fields start at zero until assigned.
    ''' </summary>
    Private mListChanged As Integer
    Private mItemCurrent As Integer
    Private mItemParent As Integer
    ''' <summary>
    ''' The array is declared without bounds, so it stays Nothing until it is sized with ReDim or
    ''' assigned, and indexing it before then throws.
    ''' </summary>
    Private mTextBoxes() As TextBox 'to store textboxes in a control array
    ''' <summary>
    ''' Unlike the fields around it, this flag has Friend scope, so code outside the form but in the
    ''' same assembly can read or set it.
    ''' </summary>
    Friend _isComplete As Boolean
    ''' <summary>
    ''' Double fields start at 0.0, so dividing by one of them before it is assigned gives Infinity
    ''' or NaN instead of raising an exception.
    ''' </summary>
    Private _hazardRate As Double
    Private _controlRate As Double
    Private _experimentalRate As Double
    Private _rateDifference As Double
    Private _elapsedTime As Double
    Private _testType As Integer
    Private FirstAmount As Double
    Private SecondAmount As Double
    Private ThirdAmount As Double
    Private FourthAmount As Double
    Private SharedAmount As Double
    Private FifthAmount As Double
    Private SixthAmount As Double
    Private SeventhAmount As Double
    Private EighthAmount As Double
    Private HazardRatio As Double
    Private FailureRatio As Double
    Private _primaryA As Double
    Private _primaryB As Double
    Private _primaryC As Double
    Private _secondaryA As Double
    Private _secondaryB As Double
    Private _secondaryC As Double

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Form disposal still runs even if disposing the container
        ' throws.
        Try
            ' The component container is released only on the explicit Dispose path, where
            ' disposing is True, and not on the finalizer path.
            If disposing Then
                ' This check stops a container that is Nothing from raising a
                ' NullReferenceException.
                If Not (_components Is Nothing) Then
                    _components.Dispose()
                End If
            End If
        Finally
            ' Passing disposing on to the base Form lets it release its own window resources and
            ' child controls the same way.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
