Namespace Power_Config_Advanced
Partial Class frm_ADC_24Bits_Class2_7_2
    Inherits System.Windows.Forms.Form

    Friend WithEvents lbl_Display_PI_Controller_PI_Part As System.Windows.Forms.Label
    Friend WithEvents lbl_Display_PI_Controller_I_Part As System.Windows.Forms.Label
    Friend WithEvents lbl_Display_PI_Controller_P_Part As System.Windows.Forms.Label
    Friend WithEvents lbl_DisplayDifferenceInV As System.Windows.Forms.Label
    Friend WithEvents lbl_DisplayDifferenceInC As System.Windows.Forms.Label
    Friend WithEvents lbl_Display_Set_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_Display_Actual_Value As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btn_ReadTempContrConfig As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents btn_SendTempContrConfig As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
End Class
End Namespace
