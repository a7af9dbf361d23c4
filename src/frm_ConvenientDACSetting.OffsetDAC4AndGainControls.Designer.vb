Namespace Power_Config_Advanced
Partial Class frm_ConvenientDACSetting
    Inherits System.Windows.Forms.Form

    Friend WithEvents btn_ThirdDecimalPlaceDown_OffsetDAC4 As System.Windows.Forms.Button
    Friend WithEvents btn_ThirdDecimalPlaceUp_OffsetDAC4 As System.Windows.Forms.Button
    Friend WithEvents btn_FourthDecimalPlaceDown_OffsetDAC4 As System.Windows.Forms.Button
    Friend WithEvents btn_FourthDecimalPlaceUp_OffsetDAC4 As System.Windows.Forms.Button
    Friend WithEvents tbo_Decade_OffsetDAC4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Sign_OffsetDAC4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_UnitPosition_OffsetDAC4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_FirstDecimalPlace_OffsetDAC4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_SecondDecimalPlace_OffsetDAC4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ThirdDecimalPlace_OffsetDAC4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_FourthDecimalPlace_OffsetDAC4 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Comma_Desc_GainDAC1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comma_Desc_GainDAC2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comma_Desc_GainDAC3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comma_Desc_GainDAC4 As System.Windows.Forms.Label
    Friend WithEvents btn_UnitPositionDown_GainDAC1 As System.Windows.Forms.Button
    Friend WithEvents btn_UnitPositionUp_GainDAC1 As System.Windows.Forms.Button
    Friend WithEvents btn_UnitPositionDown_GainDAC2 As System.Windows.Forms.Button
    Friend WithEvents btn_FirstDecimalPlaceDown_GainDAC1 As System.Windows.Forms.Button
    Friend WithEvents btn_UnitPositionDown_GainDAC3 As System.Windows.Forms.Button
    Friend WithEvents btn_UnitPositionUp_GainDAC2 As System.Windows.Forms.Button
    Friend WithEvents btn_UnitPositionDown_GainDAC4 As System.Windows.Forms.Button
    Friend WithEvents btn_FirstDecimalPlaceUp_GainDAC1 As System.Windows.Forms.Button
    Friend WithEvents btn_UnitPositionUp_GainDAC3 As System.Windows.Forms.Button
    Friend WithEvents btn_FirstDecimalPlaceDown_GainDAC2 As System.Windows.Forms.Button
    Friend WithEvents btn_UnitPositionUp_GainDAC4 As System.Windows.Forms.Button
    Friend WithEvents btn_SecondDecimalPlaceDown_GainDAC1 As System.Windows.Forms.Button
    Friend WithEvents btn_FirstDecimalPlaceDown_GainDAC3 As System.Windows.Forms.Button
    Friend WithEvents btn_FirstDecimalPlaceUp_GainDAC2 As System.Windows.Forms.Button
    Friend WithEvents btn_FirstDecimalPlaceDown_GainDAC4 As System.Windows.Forms.Button
    Friend WithEvents btn_SecondDecimalPlaceUp_GainDAC1 As System.Windows.Forms.Button
    Friend WithEvents btn_FirstDecimalPlaceUp_GainDAC3 As System.Windows.Forms.Button
    Friend WithEvents btn_SecondDecimalPlaceDown_GainDAC2 As System.Windows.Forms.Button
    Friend WithEvents btn_FirstDecimalPlaceUp_GainDAC4 As System.Windows.Forms.Button
    Friend WithEvents btn_ThirdDecimalPlaceDown_GainDAC1 As System.Windows.Forms.Button
    Friend WithEvents btn_SecondDecimalPlaceDown_GainDAC3 As System.Windows.Forms.Button
    Friend WithEvents btn_SecondDecimalPlaceUp_GainDAC2 As System.Windows.Forms.Button
    Friend WithEvents btn_SecondDecimalPlaceDown_GainDAC4 As System.Windows.Forms.Button
End Class
End Namespace
