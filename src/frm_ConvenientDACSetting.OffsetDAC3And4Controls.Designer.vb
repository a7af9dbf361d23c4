Namespace Power_Config_Advanced
Partial Class frm_ConvenientDACSetting
    Inherits System.Windows.Forms.Form

    Friend WithEvents tbo_Decade_OffsetDAC2 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Sign_OffsetDAC2 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_UnitPosition_OffsetDAC2 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_FirstDecimalPlace_OffsetDAC2 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_SecondDecimalPlace_OffsetDAC2 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ThirdDecimalPlace_OffsetDAC2 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_FourthDecimalPlace_OffsetDAC2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Comma_Desc_OffsetDAC3 As System.Windows.Forms.Label
    Friend WithEvents btn_DecadeDown_OffsetDAC3 As System.Windows.Forms.Button
    Friend WithEvents btn_DecadeUp_OffsetDAC3 As System.Windows.Forms.Button
    Friend WithEvents btn_UnitPositionDown_OffsetDAC3 As System.Windows.Forms.Button
    Friend WithEvents btn_UnitPositionUp_OffsetDAC3 As System.Windows.Forms.Button
    Friend WithEvents btn_FirstDecimalPlaceDown_OffsetDAC3 As System.Windows.Forms.Button
    Friend WithEvents btn_FirstDecimalPlaceUp_OffsetDAC3 As System.Windows.Forms.Button
    Friend WithEvents btn_SecondDecimalPlaceDown_OffsetDAC3 As System.Windows.Forms.Button
    Friend WithEvents btn_SecondDecimalPlaceUp_OffsetDAC3 As System.Windows.Forms.Button
    Friend WithEvents btn_ThirdDecimalPlaceDown_OffsetDAC3 As System.Windows.Forms.Button
    Friend WithEvents btn_ThirdDecimalPlaceUp_OffsetDAC3 As System.Windows.Forms.Button
    Friend WithEvents btn_FourthDecimalPlaceDown_OffsetDAC3 As System.Windows.Forms.Button
    Friend WithEvents btn_FourthDecimalPlaceUp_OffsetDAC3 As System.Windows.Forms.Button
    Friend WithEvents tbo_Decade_OffsetDAC3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Sign_OffsetDAC3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_UnitPosition_OffsetDAC3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_FirstDecimalPlace_OffsetDAC3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_SecondDecimalPlace_OffsetDAC3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ThirdDecimalPlace_OffsetDAC3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_FourthDecimalPlace_OffsetDAC3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Comma_Desc_OffsetDAC4 As System.Windows.Forms.Label
    Friend WithEvents btn_DecadeDown_OffsetDAC4 As System.Windows.Forms.Button
    Friend WithEvents btn_DecadeUp_OffsetDAC4 As System.Windows.Forms.Button
    Friend WithEvents btn_UnitPositionDown_OffsetDAC4 As System.Windows.Forms.Button
    Friend WithEvents btn_UnitPositionUp_OffsetDAC4 As System.Windows.Forms.Button
    Friend WithEvents btn_FirstDecimalPlaceDown_OffsetDAC4 As System.Windows.Forms.Button
    Friend WithEvents btn_FirstDecimalPlaceUp_OffsetDAC4 As System.Windows.Forms.Button
    Friend WithEvents btn_SecondDecimalPlaceDown_OffsetDAC4 As System.Windows.Forms.Button
    Friend WithEvents btn_SecondDecimalPlaceUp_OffsetDAC4 As System.Windows.Forms.Button
End Class
End Namespace
