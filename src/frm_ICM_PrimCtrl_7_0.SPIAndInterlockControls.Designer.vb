Namespace Power_Config_Advanced
Partial Class frm_ICM_PrimCtrl_7_0
    Inherits System.Windows.Forms.Form

    Friend WithEvents lbl_ComparatorsRect As System.Windows.Forms.Label
    Friend WithEvents cbo_SelectConnectedModule_SPI_CH1 As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_SelectConnectedModule_SPI_CH2 As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_SelectConnectedModule_SPI_CH3 As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_SelectConnectedModule_SPI_CH4 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_ConnectionStatus_SPI_CH1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ConnectionStatus_SPI_CH2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ConnectionStatus_SPI_CH3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ConnectionStatus_SPI_CH4 As System.Windows.Forms.Label
    Friend WithEvents lbl_SelectConnectedModule_SPI_CH1 As System.Windows.Forms.Label
    Friend WithEvents cbo_ModuleVersion_SPI_CH1 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_ModuleVersion_SPI_CH1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleVersion_SPI_CH2 As System.Windows.Forms.Label
    Friend WithEvents cbo_ModuleVersion_SPI_CH2 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_SelectConnectedModule_SPI_CH2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleVersion_SPI_CH3 As System.Windows.Forms.Label
    Friend WithEvents cbo_ModuleVersion_SPI_CH3 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_SelectConnectedModule_SPI_CH3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleVersion_SPI_CH4 As System.Windows.Forms.Label
    Friend WithEvents cbo_ModuleVersion_SPI_CH4 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_SelectConnectedModule_SPI_CH4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ConnectionStatus_SPI_CH1Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_ConnectionStatus_SPI_CH2Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_ConnectionStatus_SPI_CH3Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_ConnectionStatus_SPI_CH4Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtensionModulesHeadline As System.Windows.Forms.Label
    Friend WithEvents tbo_WaterFlowInterlockDigitalFilterDelayValue As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ElectricalInterlockDigitalFilterDelayValue As System.Windows.Forms.TextBox
    Friend WithEvents lbl_WaterFlowInterlocksDigitalFilter As System.Windows.Forms.Label
    Friend WithEvents lbl_ElectricalInterlocksDigitalFilter As System.Windows.Forms.Label
    Friend WithEvents lbl_DigitalFilterValueHeadline As System.Windows.Forms.Label
    Friend WithEvents cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_ConditionalInterlockInfo As System.Windows.Forms.Label
    Friend WithEvents btn_WriteInterlockConfigurationIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents chk_OptoExtensionModuleConnected As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_DigitalFilterValueRect As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtensionModulesRect As System.Windows.Forms.Label
    Friend WithEvents WaterMeasurementControl02 As ACU_Controls.WaterMeasurementControl_7_0
    Friend WithEvents WaterMeasurementControl01 As ACU_Controls.WaterMeasurementControl_7_0
    Friend WithEvents lbl_GreekSumSignAdder1 As System.Windows.Forms.Label
    Friend WithEvents muxc_ActualValueC3 As ACU_Controls.MuxControl
    Friend WithEvents muxc_SetValueC3 As ACU_Controls.MuxControl
    Friend WithEvents muxc_ActualValueC2 As ACU_Controls.MuxControl
    Friend WithEvents muxc_SetValueC2 As ACU_Controls.MuxControl
    Friend WithEvents muxc_ActualValueC1 As ACU_Controls.MuxControl
    Friend WithEvents muxc_SetValueC1 As ACU_Controls.MuxControl
    Friend WithEvents lbl_InputC3 As System.Windows.Forms.Label
    Friend WithEvents lbl_DeltaC3 As System.Windows.Forms.Label
    Friend WithEvents lbl_DeltaC2 As System.Windows.Forms.Label
    Friend WithEvents lbl_DeltaC1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToFSP069_71_48_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToFSP089_71_48_2 As System.Windows.Forms.Label

End Class
End Namespace
