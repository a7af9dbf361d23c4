Namespace Power_Config_Advanced
Partial Class frm_ConvenientDACSetting
    Inherits System.Windows.Forms.Form

    Friend WithEvents btn_ThirdDecimalPlaceUp_GainDAC1 As System.Windows.Forms.Button
    Friend WithEvents btn_SecondDecimalPlaceUp_GainDAC3 As System.Windows.Forms.Button
    Friend WithEvents btn_ThirdDecimalPlaceDown_GainDAC2 As System.Windows.Forms.Button
    Friend WithEvents btn_SecondDecimalPlaceUp_GainDAC4 As System.Windows.Forms.Button
    Friend WithEvents btn_FourthDecimalPlaceDown_GainDAC1 As System.Windows.Forms.Button
    Friend WithEvents btn_ThirdDecimalPlaceDown_GainDAC3 As System.Windows.Forms.Button
    Friend WithEvents btn_ThirdDecimalPlaceUp_GainDAC2 As System.Windows.Forms.Button
    Friend WithEvents btn_ThirdDecimalPlaceDown_GainDAC4 As System.Windows.Forms.Button
    Friend WithEvents btn_FourthDecimalPlaceUp_GainDAC1 As System.Windows.Forms.Button
    Friend WithEvents btn_ThirdDecimalPlaceUp_GainDAC3 As System.Windows.Forms.Button
    Friend WithEvents btn_FourthDecimalPlaceDown_GainDAC2 As System.Windows.Forms.Button
    Friend WithEvents btn_ThirdDecimalPlaceUp_GainDAC4 As System.Windows.Forms.Button
    Friend WithEvents btn_FourthDecimalPlaceDown_GainDAC3 As System.Windows.Forms.Button
    Friend WithEvents btn_FourthDecimalPlaceUp_GainDAC2 As System.Windows.Forms.Button
    Friend WithEvents btn_FourthDecimalPlaceDown_GainDAC4 As System.Windows.Forms.Button
    Friend WithEvents btn_FourthDecimalPlaceUp_GainDAC3 As System.Windows.Forms.Button
    Friend WithEvents btn_FourthDecimalPlaceUp_GainDAC4 As System.Windows.Forms.Button
    Friend WithEvents tbo_UnitPosition_GainDAC1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_FirstDecimalPlace_GainDAC1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_UnitPosition_GainDAC2 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_SecondDecimalPlace_GainDAC1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_UnitPosition_GainDAC3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_FirstDecimalPlace_GainDAC2 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_UnitPosition_GainDAC4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ThirdDecimalPlace_GainDAC1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_FirstDecimalPlace_GainDAC3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_SecondDecimalPlace_GainDAC2 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_FirstDecimalPlace_GainDAC4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_FourthDecimalPlace_GainDAC1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_SecondDecimalPlace_GainDAC3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ThirdDecimalPlace_GainDAC2 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_SecondDecimalPlace_GainDAC4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_FourthDecimalPlace_GainDAC2 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ThirdDecimalPlace_GainDAC3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_FourthDecimalPlace_GainDAC3 As System.Windows.Forms.TextBox
End Class
End Namespace
