Namespace Power_Config_Advanced
Partial Class frm_ADIOMII_7_2
    Inherits System.Windows.Forms.Form

    Friend WithEvents lbl_Environment_Comparator As System.Windows.Forms.Label

    Friend WithEvents lbl_Environment_AnalogInputValues As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_DigitalSupplies As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_ModuleSerialNumber As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_Status As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_ModuleName As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_AnalogSupplies As System.Windows.Forms.Label
    Friend WithEvents tabctl_ADIOMII As System.Windows.Forms.TabControl

    Friend WithEvents lbl_SetValues As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValueD As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValueC As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValueB As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValueA As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValueC_V As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValueA_V As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValueB_V As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValueD_V As System.Windows.Forms.Label
    Friend WithEvents btn_WriteSetValueD As System.Windows.Forms.Button
    Friend WithEvents btn_WriteSetValueC As System.Windows.Forms.Button
    Friend WithEvents btn_WriteSetValueB As System.Windows.Forms.Button
    Friend WithEvents tbo_SetValueC As System.Windows.Forms.TextBox
    Friend WithEvents tbo_SetValueD As System.Windows.Forms.TextBox
    Friend WithEvents tbo_SetValueA As System.Windows.Forms.TextBox
    Friend WithEvents tbo_SetValueB As System.Windows.Forms.TextBox
    Friend WithEvents btn_WriteSetValueA As System.Windows.Forms.Button

    Friend WithEvents MuxControlDAC1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC3 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC2 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC4 As ACU_Controls.MuxControl
    Friend WithEvents btn_WriteDACConfigurationIntoModuleRAM As System.Windows.Forms.Button

    Friend WithEvents lbl_USIHighSpeedChCfg As System.Windows.Forms.Label
    Friend WithEvents Label196 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbl_ReceivedHighSpeedData As System.Windows.Forms.Label
    Friend WithEvents lbl_IncomingHS_B As System.Windows.Forms.Label
    Friend WithEvents lbl_IncomingHS_A As System.Windows.Forms.Label


    Friend WithEvents MuxControl_HighspeedInput_2 As ACU_Controls.MuxControl
    Friend WithEvents MuxControl_HighspeedInput_1 As ACU_Controls.MuxControl
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbl_IncomingHS_C As System.Windows.Forms.Label

    Friend WithEvents MuxControl_HighspeedInput_3 As ACU_Controls.MuxControl
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents btn_WriteConfigurationIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents tbo_BlockingTimeForReclosing As System.Windows.Forms.TextBox
    Friend WithEvents tbo_BlockingTimeBeforeControllerEnables As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ChargingTimeForTheCapacitorBank As System.Windows.Forms.TextBox
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents UserControl_intFunctionGenerator As Power_Config_Advanced.uc_intFunctionGenerator
    Friend WithEvents UserControl_ADCCalibration As Power_Config_Advanced.uc_ADCCalibration
    Friend WithEvents MuxControl_SetValueC1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControl_ActValueC1 As ACU_Controls.MuxControl
    Friend WithEvents lbl_ToDACandIntScope_1_1 As System.Windows.Forms.Label
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DifferenceMultiplierControl1 As ACU_Controls.DifferenceMultiplierControl
    Friend WithEvents PiControllerControl_7_1_C1 As ACU_Controls.PIControllerControl_7_1
End Class
End Namespace
