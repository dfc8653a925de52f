Partial Class ColorChooserFrm
    Inherits System.Windows.Forms.Form

    Friend WithEvents FirstSwatch As GALVITRO2.PictureBoxNC
    Friend WithEvents FirstLabel As GALVITRO2.LabelNC
    Friend WithEvents PreviewSwatch As GALVITRO2.PictureBoxNC
    Friend WithEvents Label2 As GALVITRO2.LabelNC
    Friend WithEvents ThirdLabel As GALVITRO2.LabelNC
    Friend WithEvents OkButton As GALVITRO2.ButtonNC
    Friend WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents FourthLabel As GALVITRO2.LabelNC
    Friend WithEvents PrimarySwatch As GALVITRO2.PictureBoxNC
    Friend WithEvents SecondarySwatch As GALVITRO2.PictureBoxNC
    Friend WithEvents RedSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents GreenSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents BlueSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents FifthLabel As GALVITRO2.LabelNC
    Friend WithEvents SixthLabel As GALVITRO2.LabelNC
    Friend WithEvents SeventhLabel As GALVITRO2.LabelNC
    Friend WithEvents FirstRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents SecondRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents PickButton As GALVITRO2.ButtonNC
    Friend WithEvents ColorPanel As GALVITRO2.PanelNC
    Friend WithEvents ResultSwatch As GALVITRO2.PictureBoxNC
End Class
