Namespace Power_Config_Advanced
Partial Class frm_NC_TestFacility_7_1
    Inherits System.Windows.Forms.Form

    Friend WithEvents lbl_ModuleDigitalPowerPos1_2V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos2_5V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos12_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos3_3V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerNeg12_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos5_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos2_75V As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_MiscRect As System.Windows.Forms.Label
    Friend WithEvents lbl_TempRect As System.Windows.Forms.Label
    Friend WithEvents tabctl_FunctionalityCollection As System.Windows.Forms.TabControl
    Friend WithEvents lbl_CrowbarFiringSig As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tbo_ElectricalInterlockDigitalFilterDelayValue As System.Windows.Forms.TextBox
    Friend WithEvents tbo_WaterFlowInterlockDigitalFilterDelayValue As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ExtensionModulesHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_DigitalFilterValueRect As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtensionModulesRect As System.Windows.Forms.Label
    Friend WithEvents MinMaxControlAdder As ACU_Controls.MinMaxControl
    Friend WithEvents lbl_GreekSumSignAdder1 As System.Windows.Forms.Label
    Friend WithEvents tabpg_USIHighSpeedConfiguration As System.Windows.Forms.TabPage
    Friend WithEvents lbl_HS_DataConnectionSetting As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents btn_DefineHS_DummyModuleUSI2 As System.Windows.Forms.Button
    Friend WithEvents lbl_USI2HighSpeedChCfg As System.Windows.Forms.Label
    Friend WithEvents lbl_USI2HighSpeedRcvdAddr1 As System.Windows.Forms.Label
    Friend WithEvents lbl_USI2_Addr1 As System.Windows.Forms.Label
    Friend WithEvents lbl_USI2HighSpeedRcvdAddr3 As System.Windows.Forms.Label
    Friend WithEvents lbl_USI2_Addr3 As System.Windows.Forms.Label
    Friend WithEvents lbl_GreekSumSignAdder3 As System.Windows.Forms.Label
    Friend WithEvents lbl_USI2HighSpeedRcvdAddr2 As System.Windows.Forms.Label
    Friend WithEvents lbl_USI2_Addr2 As System.Windows.Forms.Label
    Friend WithEvents lbl_GreekSumSignAdder2 As System.Windows.Forms.Label
    Friend WithEvents lbl_DeltaC1 As System.Windows.Forms.Label
    Friend WithEvents lbl_DeltaC2 As System.Windows.Forms.Label
    Friend WithEvents lbl_DeltaC3 As System.Windows.Forms.Label
    Friend WithEvents MuxControlUSIHighSpeedReturnChannel_USI1_Lower14Bits As ACU_Controls.MuxControl
    Friend WithEvents MuxControlUSIHighSpeedReturnChannel_USI1_Upper14Bits As ACU_Controls.MuxControl
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents lbl_HighSpeedReturnChannels As System.Windows.Forms.Label
    Friend WithEvents btn_HighSpeedTransferChannel_USI1 As System.Windows.Forms.Button
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents lbl_SendingHS_USI1_dw As System.Windows.Forms.Label
    Friend WithEvents lbl_SendingHS_USI1_up As System.Windows.Forms.Label
    Friend WithEvents btn_WriteUSIHighSpeedConfigurationIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents lbl_HighSpeedTransferChannel_Frame As System.Windows.Forms.Label
    Friend WithEvents lbl_AdderSumOutC3 As System.Windows.Forms.Label
    Friend WithEvents lbl_AdderSumOutC2 As System.Windows.Forms.Label
    Friend WithEvents lbl_AdderSumOutC1 As System.Windows.Forms.Label
    Friend WithEvents lbl_OutputAdderC1_1 As System.Windows.Forms.Label

End Class
End Namespace
