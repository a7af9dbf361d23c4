Namespace Power_Config_Advanced
Partial Class frm_ConvenientDACSetting
    Inherits System.Windows.Forms.Form

    Friend WithEvents lbl_Desc_DAC1 As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lbl_Desc_DAC2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Desc_DAC3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Desc_DAC4 As System.Windows.Forms.Label
    Friend WithEvents lbl_Desc_Offset As System.Windows.Forms.Label
    Friend WithEvents lbl_Gain As System.Windows.Forms.Label
    Friend WithEvents btn_DecadeDown_OffsetDAC1 As System.Windows.Forms.Button
    Friend WithEvents btn_DecadeUp_OffsetDAC1 As System.Windows.Forms.Button
    Friend WithEvents btn_UnitPositionDown_OffsetDAC1 As System.Windows.Forms.Button
    Friend WithEvents btn_UnitPositionUp_OffsetDAC1 As System.Windows.Forms.Button
    Friend WithEvents btn_FirstDecimalPlaceDown_OffsetDAC1 As System.Windows.Forms.Button
    Friend WithEvents btn_FirstDecimalPlaceUp_OffsetDAC1 As System.Windows.Forms.Button
    Friend WithEvents btn_SecondDecimalPlaceDown_OffsetDAC1 As System.Windows.Forms.Button
    Friend WithEvents btn_SecondDecimalPlaceUp_OffsetDAC1 As System.Windows.Forms.Button
    Friend WithEvents btn_ThirdDecimalPlaceDown_OffsetDAC1 As System.Windows.Forms.Button
    Friend WithEvents btn_ThirdDecimalPlaceUp_OffsetDAC1 As System.Windows.Forms.Button
    Friend WithEvents btn_FourthDecimalPlaceDown_OffsetDAC1 As System.Windows.Forms.Button
    Friend WithEvents btn_FourthDecimalPlaceUp_OffsetDAC1 As System.Windows.Forms.Button
    Friend WithEvents tbo_Decade_OffsetDAC1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_UnitPosition_OffsetDAC1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_FirstDecimalPlace_OffsetDAC1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_SecondDecimalPlace_OffsetDAC1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ThirdDecimalPlace_OffsetDAC1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_FourthDecimalPlace_OffsetDAC1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Comma_Desc_OffsetDAC1 As System.Windows.Forms.Label
    Friend WithEvents tbo_Sign_OffsetDAC1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Comma_Desc_OffsetDAC2 As System.Windows.Forms.Label
    Friend WithEvents btn_DecadeDown_OffsetDAC2 As System.Windows.Forms.Button
    Friend WithEvents btn_DecadeUp_OffsetDAC2 As System.Windows.Forms.Button
    Friend WithEvents btn_UnitPositionDown_OffsetDAC2 As System.Windows.Forms.Button
    Friend WithEvents btn_UnitPositionUp_OffsetDAC2 As System.Windows.Forms.Button
    Friend WithEvents btn_FirstDecimalPlaceDown_OffsetDAC2 As System.Windows.Forms.Button
    Friend WithEvents btn_FirstDecimalPlaceUp_OffsetDAC2 As System.Windows.Forms.Button
    Friend WithEvents btn_SecondDecimalPlaceDown_OffsetDAC2 As System.Windows.Forms.Button
    Friend WithEvents btn_SecondDecimalPlaceUp_OffsetDAC2 As System.Windows.Forms.Button
    Friend WithEvents btn_ThirdDecimalPlaceDown_OffsetDAC2 As System.Windows.Forms.Button
    Friend WithEvents btn_ThirdDecimalPlaceUp_OffsetDAC2 As System.Windows.Forms.Button
    Friend WithEvents btn_FourthDecimalPlaceDown_OffsetDAC2 As System.Windows.Forms.Button
    Friend WithEvents btn_FourthDecimalPlaceUp_OffsetDAC2 As System.Windows.Forms.Button

End Class
End Namespace
