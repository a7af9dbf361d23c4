Namespace Power_Config_Advanced
Partial Class uc_MFURemoteControl
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents lbl_RemoteControl_SlopeLimiterEnable_C2 As System.Windows.Forms.Label
    Friend WithEvents lbl_SpecialFeatureDescription As System.Windows.Forms.Label
    Friend WithEvents lbl_SpecialFeatures As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValues As System.Windows.Forms.Label
    Friend WithEvents lbl_Miscellaneous As System.Windows.Forms.Label
    Friend WithEvents lbl_ActValueB_FSP021_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_ActValueA_FSP020_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_Controler_1_SetValue As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerStatusDivider As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerStatus As System.Windows.Forms.Label
    Friend WithEvents lbl_TriplineStatus As System.Windows.Forms.Label
    Friend WithEvents lbl_PSUCommandButtons As System.Windows.Forms.Label
    Friend WithEvents lbl_RemoteControl_SlopeLimiterEnable_C1 As System.Windows.Forms.Label
    Friend WithEvents lbl_RemoteControl_V5_OutputActive As System.Windows.Forms.Label
    Friend WithEvents lbl_RemoteControl_ControllerEnable As System.Windows.Forms.Label
    Friend WithEvents lbl_RemoteControl_Contr_2_V5_Active As System.Windows.Forms.Label
    Friend WithEvents lbl_RemoteControl_Contr_1_V5_Active As System.Windows.Forms.Label
    Friend WithEvents lbl_RemoteControl_PWM_DriveMuxOut As System.Windows.Forms.Label
    Friend WithEvents lbl_RemoteControl_Contr_2_PWM_Drive As System.Windows.Forms.Label
    Friend WithEvents lbl_RemoteControl_Contr_1_PWM_Drive As System.Windows.Forms.Label
    Friend WithEvents lbl_RemoteControl_DegaussingActive As System.Windows.Forms.Label
    Friend WithEvents lbl_RemoteControl_Contr_2_P2_PartActive As System.Windows.Forms.Label
    Friend WithEvents lbl_RemoteControl_Contr_1_P2_PartActive As System.Windows.Forms.Label
    Friend WithEvents lbl_RemoteControl_Contr_2_I_PartDisable As System.Windows.Forms.Label
    Friend WithEvents lbl_RemoteControl_Contr_1_I_PartDisable As System.Windows.Forms.Label
    Friend WithEvents lbl_RightMouseClickPossible As System.Windows.Forms.Label
    Friend WithEvents btn_PrepareModuleForReset As System.Windows.Forms.Button
    Friend WithEvents lbl_Controller_1_SetValue As System.Windows.Forms.Label
    Friend WithEvents lbl_RemoteControlCommandOut As System.Windows.Forms.Label
    Friend WithEvents lbl_RemoteControlUSITripline10 As System.Windows.Forms.Label
    Friend WithEvents lbl_RemoteControlUSITripline05 As System.Windows.Forms.Label
    Friend WithEvents lbl_RemoteControlUSITripline09 As System.Windows.Forms.Label
    Friend WithEvents lbl_RemoteControlUSITripline04 As System.Windows.Forms.Label
    Friend WithEvents lbl_RemoteControlUSITripline08 As System.Windows.Forms.Label
    Friend WithEvents lbl_RemoteControlUSITripline03 As System.Windows.Forms.Label
    Friend WithEvents lbl_RemoteControlUSITripline07 As System.Windows.Forms.Label
    Friend WithEvents lbl_RemoteControlUSITripline02 As System.Windows.Forms.Label
    Friend WithEvents lbl_RemoteControlUSITripline06 As System.Windows.Forms.Label
    Friend WithEvents lbl_RemoteControlUSITripline01 As System.Windows.Forms.Label
    Friend WithEvents lbl_RemoteControlParameters As System.Windows.Forms.Label
    Friend WithEvents lbl_RemoteControlModulesReady As System.Windows.Forms.Label
    Friend WithEvents lbl_RemoteControlWarnings As System.Windows.Forms.Label
    Friend WithEvents lbl_RemoteControlErrors As System.Windows.Forms.Label
    Friend WithEvents lbl_RemoteControlControllerEnable As System.Windows.Forms.Label
    Friend WithEvents lbl_RemoteControlCheckSum As System.Windows.Forms.Label
    Friend WithEvents lbl_RemoteControlNoInterlocks As System.Windows.Forms.Label
    Friend WithEvents tbo_SetValue_PhysicalQuantity_D As System.Windows.Forms.TextBox
    Friend WithEvents tbo_SetValue_PhysicalQuantity_C As System.Windows.Forms.TextBox
    Friend WithEvents tbo_SetValue_PhysicalQuantity_B As System.Windows.Forms.TextBox
    Friend WithEvents tbo_SetValue_PhysicalQuantity_A As System.Windows.Forms.TextBox
    Friend WithEvents lbl_RemoteControlRemoteLocalPSUStatus As System.Windows.Forms.Label
    Friend WithEvents lbl_RemoteControlDisplayPSUStatus As System.Windows.Forms.Label
    Friend WithEvents lbl_ActValueB_FSP021 As System.Windows.Forms.Label
    Friend WithEvents lbl_ActValueA_FSP020 As System.Windows.Forms.Label
    Friend WithEvents chk_PSURemoteControlViaPCAAndUSB As System.Windows.Forms.CheckBox
    Friend WithEvents btn_RemoteControlSetAndSendSetValueD As System.Windows.Forms.Button
    Friend WithEvents tbo_RemoteControlSetValue_D As System.Windows.Forms.TextBox
    Friend WithEvents btn_RemoteControlSetAndSendSetValueC As System.Windows.Forms.Button
End Class
End Namespace
