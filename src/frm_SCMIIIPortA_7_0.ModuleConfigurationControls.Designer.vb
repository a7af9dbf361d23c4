Namespace Power_Config_Advanced
Partial Class frm_SCMIIIPortA_7_0
    Inherits System.Windows.Forms.Form

    Friend WithEvents tbo_HighspeedADCNameCh34 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_HighspeedADCNameCh12 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Comparator_Name_CH6 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Comparator_Name_CH4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Comparator_Name_CH2 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Comparator_Name_CH7 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Comparator_Name_CH5 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Comparator_Name_CH3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Comparator_Name_CH1 As System.Windows.Forms.TextBox
    Private WithEvents lbl_HsADC2Value2 As System.Windows.Forms.Label
    Private WithEvents lbl_HsADC2Value1 As System.Windows.Forms.Label
    Private WithEvents lbl_HsADC1Value1 As System.Windows.Forms.Label
    Private WithEvents lbl_HsADC1Value2 As System.Windows.Forms.Label
    Friend WithEvents lbl_CommandOut As System.Windows.Forms.Label
    Friend WithEvents chk_ControllerLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents TabModuleConfiguration As System.Windows.Forms.TabPage
    Friend WithEvents btn_PrepareForReset As System.Windows.Forms.Button
    Friend WithEvents lbl_ModuleDigitalPowerPos12_0V As System.Windows.Forms.Label
    Friend WithEvents Label185 As System.Windows.Forms.Label
    Friend WithEvents chk_SwitchOutputPort As System.Windows.Forms.CheckBox
    Friend WithEvents InterlocklistControl As ACU_Controls.InterlocklistControlVII
    Friend WithEvents lbl_StatusTripLine4 As System.Windows.Forms.Label
    Friend WithEvents lbl_StatusTripLine3 As System.Windows.Forms.Label
    Friend WithEvents lbl_StatusTripLine2 As System.Windows.Forms.Label
    Friend WithEvents lbl_StatusTripLine1 As System.Windows.Forms.Label
    Friend WithEvents Label184 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label186 As System.Windows.Forms.Label
    Friend WithEvents Label187 As System.Windows.Forms.Label
    Friend WithEvents btn_InterlockReset As System.Windows.Forms.Button
    Friend WithEvents Label188 As System.Windows.Forms.Label
    Friend WithEvents Label189 As System.Windows.Forms.Label
    Friend WithEvents chk_ExtBoardD14Mode As System.Windows.Forms.CheckBox
    Friend WithEvents Label190 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label219 As System.Windows.Forms.Label
    Friend WithEvents lbl_USIHighSpeedConfiguration_BoradToBoardConnection As System.Windows.Forms.Label
    Friend WithEvents Label144 As System.Windows.Forms.Label
    Friend WithEvents Label145 As System.Windows.Forms.Label
    Friend WithEvents Label172 As System.Windows.Forms.Label
    Friend WithEvents Label173 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label143 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label191 As System.Windows.Forms.Label
    Friend WithEvents Label192 As System.Windows.Forms.Label
    Friend WithEvents Label174 As System.Windows.Forms.Label
    Friend WithEvents btn_WriteInterlockMasksConfigurationIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents btn_WrHS_Param As System.Windows.Forms.Button
    Friend WithEvents btn_WriteModuleCfgTabParamIntoRAM As System.Windows.Forms.Button
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents MuxControlDAC3 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC2 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC4 As ACU_Controls.MuxControl
    Friend WithEvents Label178 As System.Windows.Forms.Label
    Friend WithEvents lbl_DACOffset As System.Windows.Forms.Label
    Friend WithEvents tbo_DACGain_4 As System.Windows.Forms.TextBox
End Class
End Namespace
