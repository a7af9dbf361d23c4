Namespace Power_Config_Advanced
Partial Class frm_PSMIIPortA_7_2
    Inherits System.Windows.Forms.Form

    'REM: Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'REM: Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'REM: Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Tab_Control_Select = New System.Windows.Forms.TabControl
        Me.TabEnvironmentData = New System.Windows.Forms.TabPage
        Me.Label193 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.tbo_HighspeedADCNameCh34 = New System.Windows.Forms.TextBox
        Me.tbo_HighspeedADCNameCh12 = New System.Windows.Forms.TextBox
        Me.tbo_Comparator_Name_CH6 = New System.Windows.Forms.TextBox
        Me.tbo_Comparator_Name_CH4 = New System.Windows.Forms.TextBox
        Me.tbo_Comparator_Name_CH2 = New System.Windows.Forms.TextBox
        Me.tbo_Comparator_Name_CH7 = New System.Windows.Forms.TextBox
        Me.tbo_Comparator_Name_CH5 = New System.Windows.Forms.TextBox
        Me.tbo_Comparator_Name_CH3 = New System.Windows.Forms.TextBox
        Me.tbo_Comparator_Name_CH1 = New System.Windows.Forms.TextBox
        Me.Label186 = New System.Windows.Forms.Label
        Me.Label187 = New System.Windows.Forms.Label
        Me.Label188 = New System.Windows.Forms.Label
        Me.Label189 = New System.Windows.Forms.Label
        Me.Label190 = New System.Windows.Forms.Label
        Me.Label191 = New System.Windows.Forms.Label
        Me.Label192 = New System.Windows.Forms.Label
        Me.lbl_ModuleDigitalPowerPos12_0V = New System.Windows.Forms.Label
        Me.Label181 = New System.Windows.Forms.Label
        Me.lbl_StatusTripLine4 = New System.Windows.Forms.Label
        Me.lbl_StatusTripLine3 = New System.Windows.Forms.Label
        Me.lbl_StatusTripLine2 = New System.Windows.Forms.Label
        Me.lbl_StatusTripLine1 = New System.Windows.Forms.Label
        Me.Label184 = New System.Windows.Forms.Label
        Me.Label185 = New System.Windows.Forms.Label
        Me.Label183 = New System.Windows.Forms.Label
        Me.Label182 = New System.Windows.Forms.Label
        Me.lbl_HsADC2Value1 = New System.Windows.Forms.Label
        Me.lbl_HsADC2Value2 = New System.Windows.Forms.Label
        Me.lbl_HsADC1Value2 = New System.Windows.Forms.Label
        Me.lbl_HsADC1Value1 = New System.Windows.Forms.Label
        Me.lbl_USISlaveHighspeedActive_6 = New System.Windows.Forms.Label
        Me.lbl_USISlaveHighspeedActive_5 = New System.Windows.Forms.Label
        Me.lbl_USISlaveHighspeedActive_2 = New System.Windows.Forms.Label
        Me.lbl_USISlaveHighspeedActive_1 = New System.Windows.Forms.Label
        Me.lbl_USIMasterHighspeedActive_6 = New System.Windows.Forms.Label
        Me.lbl_USIMasterHighspeedActive_5 = New System.Windows.Forms.Label
        Me.lbl_USIMasterHighspeedActive_4 = New System.Windows.Forms.Label
        Me.lbl_USIMasterHighspeedActive_3 = New System.Windows.Forms.Label
        Me.lbl_USIMasterHighspeedActive_2 = New System.Windows.Forms.Label
        Me.lbl_USIMasterHighspeedActive_1 = New System.Windows.Forms.Label
        Me.Label146 = New System.Windows.Forms.Label
        Me.tbo_ModuleName = New System.Windows.Forms.TextBox
        Me.lbl_CommandOut = New System.Windows.Forms.Label
        Me.chk_EnvironmentLiveView = New System.Windows.Forms.CheckBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.lbl_Parameter = New System.Windows.Forms.Label
        Me.lbl_ModuleReady = New System.Windows.Forms.Label
        Me.lbl_Warnings = New System.Windows.Forms.Label
        Me.lbl_Errors = New System.Windows.Forms.Label
        Me.lbl_ControllerEnable = New System.Windows.Forms.Label
        Me.lbl_CheckSumm = New System.Windows.Forms.Label
        Me.lbl_NoInterlock = New System.Windows.Forms.Label
        Me.lbl_PowerSupplyStatus = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleNegThresholdValue6 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleDirectValue6 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleFilterValue6 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModulePosThresholdValue6 = New System.Windows.Forms.Label
        Me.chk_AddConfigurationToParameters = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleNegThresholdValue4 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleDirectValue4 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleFilterValue4 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModulePosThresholdValue4 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleNegThresholdValue3 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleDirectValue3 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleFilterValue3 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModulePosThresholdValue3 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleNegThresholdValue2 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleDirectValue2 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleFilterValue2 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModulePosThresholdValue2 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleNegThresholdValue1 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleDirectValue1 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleFilterValue1 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModulePosThresholdValue1 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleNegThresholdValue7 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleNegThresholdValue5 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleDirectValue7 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleDirectValue5 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleFilterValue7 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModulePosThresholdValue7 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModuleFilterValue5 = New System.Windows.Forms.Label
        Me.lbl_ComparatorModulePosThresholdValue5 = New System.Windows.Forms.Label
        Me.lbl_EnvironmentTemperatureValue = New System.Windows.Forms.Label
        Me.lbl_RegulatorTemperatureValue = New System.Windows.Forms.Label
        Me.lbl_FPGATemperatureValue = New System.Windows.Forms.Label
        Me.lbl_ModuleDigitalPowerPos1_2V = New System.Windows.Forms.Label
        Me.lbl_ModuleDigitalPowerPos2_5V = New System.Windows.Forms.Label
        Me.lbl_ModuleAnalogPowerPos12_0V = New System.Windows.Forms.Label
        Me.lbl_ModuleDigitalPowerPos3_3V = New System.Windows.Forms.Label
        Me.lbl_ModuleAnalogPowerNeg12_0V = New System.Windows.Forms.Label
        Me.lbl_ModuleDigitalPowerPos5_0V = New System.Windows.Forms.Label
        Me.lbl_ModuleAnalogPowerPos2_75V = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TabInterlockConfiguration = New System.Windows.Forms.TabPage
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM = New System.Windows.Forms.Button
        Me.lbl_DigitalFilterValue = New System.Windows.Forms.Label
        Me.cbo_DigFilterDelay = New System.Windows.Forms.ComboBox
        Me.InterlocklistControl = New ACU_Controls.InterlocklistControlVII_7_1
        Me.TabPControllerConfiguration = New System.Windows.Forms.TabPage
        Me.MuxControlLimitController1 = New ACU_Controls.MuxControl
        Me.MuxControlAdder1 = New ACU_Controls.MuxControl
        Me.MuxControlAdder2 = New ACU_Controls.MuxControl
        Me.MuxControlAdder4 = New ACU_Controls.MuxControl
        Me.MuxControlAdder3 = New ACU_Controls.MuxControl
        Me.MuxControlPEActualValue2 = New ACU_Controls.MuxControl
        Me.MuxControlPESetValue1 = New ACU_Controls.MuxControl
        Me.MuxControlPilotControllerSetValue = New ACU_Controls.MuxControl
        Me.MuxControlActualValue1 = New ACU_Controls.MuxControl
        Me.MuxControlSetValue1 = New ACU_Controls.MuxControl
        Me.MuxControlPilotControllerD = New ACU_Controls.MuxControl
        Me.MuxControlPilotControllerC = New ACU_Controls.MuxControl
        Me.MuxControlPilotControllerB = New ACU_Controls.MuxControl
        Me.MuxControlPilotControllerA = New ACU_Controls.MuxControl
        Me.MuxControlController5SetValue = New ACU_Controls.MuxControl
        Me.MuxControlController5ActualValue = New ACU_Controls.MuxControl
        Me.MuxControlController5Adder2Mux1 = New ACU_Controls.MuxControl
        Me.MuxControlController5Adder1Mux1 = New ACU_Controls.MuxControl
        Me.MuxControlController5Adder2Mux2 = New ACU_Controls.MuxControl
        Me.MuxControlController5Adder1Mux2 = New ACU_Controls.MuxControl
        Me.muxc_STFPTF_FiringSignalsCfg = New ACU_Controls.MuxControl
        Me.lbl_FiringSignals = New System.Windows.Forms.Label
        Me.lbl_PTF_orizBarDwn = New System.Windows.Forms.Label
        Me.lbl_PTF_vertBar = New System.Windows.Forms.Label
        Me.lbl_STF_orizBar = New System.Windows.Forms.Label
        Me.lbl_STF_Cfg = New System.Windows.Forms.Label
        Me.lbl_PTF_Cfg = New System.Windows.Forms.Label
        Me.lbl_PTF_orizBarUp = New System.Windows.Forms.Label
        Me.lbl_PTF_Node = New System.Windows.Forms.Label
        Me.Label227 = New System.Windows.Forms.Label
        Me.Label226 = New System.Windows.Forms.Label
        Me.Label225 = New System.Windows.Forms.Label
        Me.Label224 = New System.Windows.Forms.Label
        Me.Label223 = New System.Windows.Forms.Label
        Me.Label222 = New System.Windows.Forms.Label
        Me.Label220 = New System.Windows.Forms.Label
        Me.Label221 = New System.Windows.Forms.Label
        Me.Label212 = New System.Windows.Forms.Label
        Me.btn_PWM2Parameter = New System.Windows.Forms.Button
        Me.Label218 = New System.Windows.Forms.Label
        Me.Label217 = New System.Windows.Forms.Label
        Me.Label216 = New System.Windows.Forms.Label
        Me.Label214 = New System.Windows.Forms.Label
        Me.Label215 = New System.Windows.Forms.Label
        Me.Label213 = New System.Windows.Forms.Label
        Me.Label207 = New System.Windows.Forms.Label
        Me.Label208 = New System.Windows.Forms.Label
        Me.Label209 = New System.Windows.Forms.Label
        Me.Label210 = New System.Windows.Forms.Label
        Me.btn_PSControllerOut = New System.Windows.Forms.Button
        Me.Label178 = New System.Windows.Forms.Label
        Me.Label179 = New System.Windows.Forms.Label
        Me.Label180 = New System.Windows.Forms.Label
        Me.Label194 = New System.Windows.Forms.Label
        Me.Label195 = New System.Windows.Forms.Label
        Me.Label196 = New System.Windows.Forms.Label
        Me.Label197 = New System.Windows.Forms.Label
        Me.Label198 = New System.Windows.Forms.Label
        Me.Label199 = New System.Windows.Forms.Label
        Me.Label200 = New System.Windows.Forms.Label
        Me.Label201 = New System.Windows.Forms.Label
        Me.Label202 = New System.Windows.Forms.Label
        Me.Label203 = New System.Windows.Forms.Label
        Me.Label204 = New System.Windows.Forms.Label
        Me.Label205 = New System.Windows.Forms.Label
        Me.Label206 = New System.Windows.Forms.Label
        Me.LimitControlNEGDIFLabel = New System.Windows.Forms.Label
        Me.LimitControlPOSDIFLabel = New System.Windows.Forms.Label
        Me.LimitControlPOSPartLabel = New System.Windows.Forms.Label
        Me.LimitControlNEGPartLabel = New System.Windows.Forms.Label
        Me.chk_ControllerLiveView = New System.Windows.Forms.CheckBox
        Me.Label136 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label130 = New System.Windows.Forms.Label
        Me.Label132 = New System.Windows.Forms.Label
        Me.Label135 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label134 = New System.Windows.Forms.Label
        Me.Label133 = New System.Windows.Forms.Label
        Me.Label131 = New System.Windows.Forms.Label
        Me.Label129 = New System.Windows.Forms.Label
        Me.Label128 = New System.Windows.Forms.Label
        Me.Label127 = New System.Windows.Forms.Label
        Me.Label126 = New System.Windows.Forms.Label
        Me.Label125 = New System.Windows.Forms.Label
        Me.Label124 = New System.Windows.Forms.Label
        Me.Label122 = New System.Windows.Forms.Label
        Me.Label121 = New System.Windows.Forms.Label
        Me.Label120 = New System.Windows.Forms.Label
        Me.Label119 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label118 = New System.Windows.Forms.Label
        Me.Label117 = New System.Windows.Forms.Label
        Me.Label116 = New System.Windows.Forms.Label
        Me.Label115 = New System.Windows.Forms.Label
        Me.Label114 = New System.Windows.Forms.Label
        Me.Label113 = New System.Windows.Forms.Label
        Me.Label112 = New System.Windows.Forms.Label
        Me.Label110 = New System.Windows.Forms.Label
        Me.lbl_BlockingTimeForReclosing = New System.Windows.Forms.Label
        Me.lbl_BlockingTimeBeforeControllerEnables = New System.Windows.Forms.Label
        Me.lbl_ChargingTimeForTheCapacitorBank = New System.Windows.Forms.Label
        Me.tbo_BlockingTimeForReclosing = New System.Windows.Forms.TextBox
        Me.tbo_BlockingTimeBeforeControllerEnables = New System.Windows.Forms.TextBox
        Me.tbo_ChargingTimeForTheCapacitorBank = New System.Windows.Forms.TextBox
        Me.tbo_WaitTime2Value = New System.Windows.Forms.TextBox
        Me.btn_WriteConfigurationIntoModuleRAM = New System.Windows.Forms.Button
        Me.btn_SendSetValueD = New System.Windows.Forms.Button
        Me.tbo_SetValueD = New System.Windows.Forms.TextBox
        Me.btn_SendSetValueC = New System.Windows.Forms.Button
        Me.tbo_SetValueC = New System.Windows.Forms.TextBox
        Me.btn_SendSetValueB = New System.Windows.Forms.Button
        Me.btn_SendSetValueA = New System.Windows.Forms.Button
        Me.tbo_SetValueA = New System.Windows.Forms.TextBox
        Me.tbo_SetValueB = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label211 = New System.Windows.Forms.Label
        Me.PwmControl_PF = New ACU_Controls.PWMControlVariableFrequenz
        Me.PilotControllerControl1 = New ACU_Controls.PilotControllerControl
        Me.Adder2Controller5Control = New ACU_Controls.MinMaxControl
        Me.Adder1Controller5Control = New ACU_Controls.MinMaxControl
        Me.AdderControl2 = New ACU_Controls.MinMaxControl
        Me.AdderControl1 = New ACU_Controls.MinMaxControl
        Me.PiControllerControl5 = New ACU_Controls.PIControllerControl
        Me.LimitControllerControl1 = New ACU_Controls.LimitControllerControl
        Me.DifferenceMultiplierController5 = New ACU_Controls.DifferenceMultiplierControl
        Me.PiControllerControl1 = New ACU_Controls.PIControllerControl
        Me.DifferenceMultiplierControl1 = New ACU_Controls.DifferenceMultiplierControl
        Me.DifferenceMultiplierControl3 = New ACU_Controls.DifferenceMultiplierControl
        Me.PiControllerControl3 = New ACU_Controls.PIControllerControl
        Me.TabHighspeedConfiguartion = New System.Windows.Forms.TabPage
        Me.HighspeedInputMuxControl1 = New ACU_Controls.MuxControl
        Me.HighspeedOutputMuxControl1 = New ACU_Controls.MuxControl
        Me.HighSpeedReturnChannelPreMuxOut1 = New ACU_Controls.MuxControl
        Me.HighSpeedReturnChannelPreMuxOut2 = New ACU_Controls.MuxControl
        Me.HighspeedInputMuxControl2 = New ACU_Controls.MuxControl
        Me.HighspeedOutputMuxControl2 = New ACU_Controls.MuxControl
        Me.HighspeedInputMuxControl3 = New ACU_Controls.MuxControl
        Me.HighspeedOutputMuxControl3 = New ACU_Controls.MuxControl
        Me.HighspeedInputMuxControl4 = New ACU_Controls.MuxControl
        Me.HighspeedOutputMuxControl4 = New ACU_Controls.MuxControl
        Me.BtB_SlaveToMasterMuxControl1 = New ACU_Controls.MuxControl
        Me.BtB_ADCSlaveToMasterMuxControl1 = New ACU_Controls.MuxControl
        Me.BtB_ADCSlaveToMasterMuxControl2 = New ACU_Controls.MuxControl
        Me.BtB_SlaveToMasterMuxControl2 = New ACU_Controls.MuxControl
        Me.BtB_SlaveToMasterMuxControl3 = New ACU_Controls.MuxControl
        Me.BtB_SlaveToMasterMuxControl4 = New ACU_Controls.MuxControl
        Me.BtB_MasterToSlaveMuxControl1 = New ACU_Controls.MuxControl
        Me.BtB_ADCMasterToSlaveMuxControl1 = New ACU_Controls.MuxControl
        Me.BtB_ADCMasterToSlaveMuxControl2 = New ACU_Controls.MuxControl
        Me.BtB_MasterToSlaveMuxControl2 = New ACU_Controls.MuxControl
        Me.BtB_MasterToSlaveMuxControl3 = New ACU_Controls.MuxControl
        Me.BtB_MasterToSlaveMuxControl4 = New ACU_Controls.MuxControl
        Me.btn_WrHS_Param = New System.Windows.Forms.Button
        Me.Label229 = New System.Windows.Forms.Label
        Me.lbl_HS_DataConnectionSetting = New System.Windows.Forms.Label
        Me.Label228 = New System.Windows.Forms.Label
        Me.btn_DefineHS_DummyModuleUSI3 = New System.Windows.Forms.Button
        Me.Label107 = New System.Windows.Forms.Label
        Me.Label106 = New System.Windows.Forms.Label
        Me.Label219 = New System.Windows.Forms.Label
        Me.Label111 = New System.Windows.Forms.Label
        Me.lbl_ReceivedHighSpeedData = New System.Windows.Forms.Label
        Me.Label152 = New System.Windows.Forms.Label
        Me.Label153 = New System.Windows.Forms.Label
        Me.Label154 = New System.Windows.Forms.Label
        Me.Label155 = New System.Windows.Forms.Label
        Me.Label156 = New System.Windows.Forms.Label
        Me.Label157 = New System.Windows.Forms.Label
        Me.Label158 = New System.Windows.Forms.Label
        Me.Label159 = New System.Windows.Forms.Label
        Me.Label160 = New System.Windows.Forms.Label
        Me.Label161 = New System.Windows.Forms.Label
        Me.Label162 = New System.Windows.Forms.Label
        Me.Label163 = New System.Windows.Forms.Label
        Me.btn_SendingHS_B2B_Master2Slave_USI6 = New System.Windows.Forms.Button
        Me.btn_SendingHS_B2B_Master2Slave_USI5 = New System.Windows.Forms.Button
        Me.Label164 = New System.Windows.Forms.Label
        Me.Label165 = New System.Windows.Forms.Label
        Me.Label166 = New System.Windows.Forms.Label
        Me.Label167 = New System.Windows.Forms.Label
        Me.Label168 = New System.Windows.Forms.Label
        Me.Label169 = New System.Windows.Forms.Label
        Me.Label170 = New System.Windows.Forms.Label
        Me.Label171 = New System.Windows.Forms.Label
        Me.Label172 = New System.Windows.Forms.Label
        Me.Label173 = New System.Windows.Forms.Label
        Me.Label174 = New System.Windows.Forms.Label
        Me.Label175 = New System.Windows.Forms.Label
        Me.Label109 = New System.Windows.Forms.Label
        Me.Label108 = New System.Windows.Forms.Label
        Me.lbl_USIHighSpeedConfiguration_BoradToBoardConnection = New System.Windows.Forms.Label
        Me.lbl_USIHighSpeedConfiguration_ClassicUSIConnection = New System.Windows.Forms.Label
        Me.Label176 = New System.Windows.Forms.Label
        Me.btn_SendingHS_USI1 = New System.Windows.Forms.Button
        Me.Label105 = New System.Windows.Forms.Label
        Me.Label104 = New System.Windows.Forms.Label
        Me.Label103 = New System.Windows.Forms.Label
        Me.Label102 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label94 = New System.Windows.Forms.Label
        Me.Label95 = New System.Windows.Forms.Label
        Me.Label96 = New System.Windows.Forms.Label
        Me.Label97 = New System.Windows.Forms.Label
        Me.Label98 = New System.Windows.Forms.Label
        Me.Label99 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.btn_SendingHS_B2B_Slave2Master_USI6 = New System.Windows.Forms.Button
        Me.btn_SendingHS_USI3 = New System.Windows.Forms.Button
        Me.btn_SendingHS_B2B_Slave2Master_USI5 = New System.Windows.Forms.Button
        Me.Label79 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label145 = New System.Windows.Forms.Label
        Me.Label144 = New System.Windows.Forms.Label
        Me.Label143 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label101 = New System.Windows.Forms.Label
        Me.Label100 = New System.Windows.Forms.Label
        Me.Label142 = New System.Windows.Forms.Label
        Me.Label141 = New System.Windows.Forms.Label
        Me.Label140 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label138 = New System.Windows.Forms.Label
        Me.Label139 = New System.Windows.Forms.Label
        Me.Label137 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.TABModuleConfiguration = New System.Windows.Forms.TabPage
        Me.MuxControlDAC4 = New ACU_Controls.MuxControl
        Me.MuxControlDAC1 = New ACU_Controls.MuxControl
        Me.MuxControlDAC2 = New ACU_Controls.MuxControl
        Me.MuxControlDAC3 = New ACU_Controls.MuxControl
        Me.Label123 = New System.Windows.Forms.Label
        Me.Label151 = New System.Windows.Forms.Label
        Me.lbl_DACOffset = New System.Windows.Forms.Label
        Me.tbo_DACGain_4 = New System.Windows.Forms.TextBox
        Me.tbo_DACGain_3 = New System.Windows.Forms.TextBox
        Me.tbo_DACGain_1 = New System.Windows.Forms.TextBox
        Me.tbo_DACGain_2 = New System.Windows.Forms.TextBox
        Me.Label147 = New System.Windows.Forms.Label
        Me.Label148 = New System.Windows.Forms.Label
        Me.Label149 = New System.Windows.Forms.Label
        Me.Label150 = New System.Windows.Forms.Label
        Me.tbo_DACOffset_4 = New System.Windows.Forms.TextBox
        Me.tbo_DACOffset_3 = New System.Windows.Forms.TextBox
        Me.tbo_DACOffset_1 = New System.Windows.Forms.TextBox
        Me.tbo_DACOffset_2 = New System.Windows.Forms.TextBox
        Me.btn_SetDACConfiguartion = New System.Windows.Forms.Button
        Me.btn_PrepareForReset = New System.Windows.Forms.Button
        Me.Timer100ms = New System.Windows.Forms.Timer(Me.components)
        Me.btn_ResetInterlockSettingsToDdefaultValues = New System.Windows.Forms.Button
        Me.Tab_Control_Select.SuspendLayout()
        Me.TabEnvironmentData.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabInterlockConfiguration.SuspendLayout()
        Me.TabPControllerConfiguration.SuspendLayout()
        Me.TabHighspeedConfiguartion.SuspendLayout()
        Me.TABModuleConfiguration.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tab_Control_Select
        '
        Me.Tab_Control_Select.Controls.Add(Me.TabEnvironmentData)
        Me.Tab_Control_Select.Controls.Add(Me.TabInterlockConfiguration)
        Me.Tab_Control_Select.Controls.Add(Me.TabPControllerConfiguration)
        Me.Tab_Control_Select.Controls.Add(Me.TabHighspeedConfiguartion)
        Me.Tab_Control_Select.Controls.Add(Me.TABModuleConfiguration)
        Me.Tab_Control_Select.Location = New System.Drawing.Point(12, 12)
        Me.Tab_Control_Select.Name = "Tab_Control_Select"
        Me.Tab_Control_Select.SelectedIndex = 0
        Me.Tab_Control_Select.Size = New System.Drawing.Size(1271, 613)
        Me.Tab_Control_Select.TabIndex = 115
        '
        'TabEnvironmentData
        '
        Me.TabEnvironmentData.AutoScroll = True
        Me.TabEnvironmentData.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabEnvironmentData.Controls.Add(Me.Label193)
        Me.TabEnvironmentData.Controls.Add(Me.Label49)
        Me.TabEnvironmentData.Controls.Add(Me.Label6)
        Me.TabEnvironmentData.Controls.Add(Me.Label3)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_HighspeedADCNameCh34)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_HighspeedADCNameCh12)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_Comparator_Name_CH6)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_Comparator_Name_CH4)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_Comparator_Name_CH2)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_Comparator_Name_CH7)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_Comparator_Name_CH5)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_Comparator_Name_CH3)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_Comparator_Name_CH1)
        Me.TabEnvironmentData.Controls.Add(Me.Label186)
        Me.TabEnvironmentData.Controls.Add(Me.Label187)
        Me.TabEnvironmentData.Controls.Add(Me.Label188)
        Me.TabEnvironmentData.Controls.Add(Me.Label189)
        Me.TabEnvironmentData.Controls.Add(Me.Label190)
        Me.TabEnvironmentData.Controls.Add(Me.Label191)
        Me.TabEnvironmentData.Controls.Add(Me.Label192)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos12_0V)
        Me.TabEnvironmentData.Controls.Add(Me.Label181)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_StatusTripLine4)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_StatusTripLine3)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_StatusTripLine2)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_StatusTripLine1)
        Me.TabEnvironmentData.Controls.Add(Me.Label184)
        Me.TabEnvironmentData.Controls.Add(Me.Label185)
        Me.TabEnvironmentData.Controls.Add(Me.Label183)
        Me.TabEnvironmentData.Controls.Add(Me.Label182)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_HsADC2Value1)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_HsADC2Value2)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_HsADC1Value2)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_HsADC1Value1)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_USISlaveHighspeedActive_6)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_USISlaveHighspeedActive_5)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_USISlaveHighspeedActive_2)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_USISlaveHighspeedActive_1)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_USIMasterHighspeedActive_6)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_USIMasterHighspeedActive_5)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_USIMasterHighspeedActive_4)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_USIMasterHighspeedActive_3)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_USIMasterHighspeedActive_2)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_USIMasterHighspeedActive_1)
        Me.TabEnvironmentData.Controls.Add(Me.Label146)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_ModuleName)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_CommandOut)
        Me.TabEnvironmentData.Controls.Add(Me.chk_EnvironmentLiveView)
        Me.TabEnvironmentData.Controls.Add(Me.Label52)
        Me.TabEnvironmentData.Controls.Add(Me.Label51)
        Me.TabEnvironmentData.Controls.Add(Me.Label50)
        Me.TabEnvironmentData.Controls.Add(Me.Label48)
        Me.TabEnvironmentData.Controls.Add(Me.Label47)
        Me.TabEnvironmentData.Controls.Add(Me.Label46)
        Me.TabEnvironmentData.Controls.Add(Me.Label45)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Parameter)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleReady)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Warnings)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Errors)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ControllerEnable)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_CheckSumm)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_NoInterlock)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_PowerSupplyStatus)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleNegThresholdValue6)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleDirectValue6)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleFilterValue6)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModulePosThresholdValue6)
        Me.TabEnvironmentData.Controls.Add(Me.chk_AddConfigurationToParameters)
        Me.TabEnvironmentData.Controls.Add(Me.Label7)
        Me.TabEnvironmentData.Controls.Add(Me.Label8)
        Me.TabEnvironmentData.Controls.Add(Me.Label9)
        Me.TabEnvironmentData.Controls.Add(Me.Label10)
        Me.TabEnvironmentData.Controls.Add(Me.Label5)
        Me.TabEnvironmentData.Controls.Add(Me.Label4)
        Me.TabEnvironmentData.Controls.Add(Me.Label2)
        Me.TabEnvironmentData.Controls.Add(Me.Label1)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleNegThresholdValue4)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleDirectValue4)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleFilterValue4)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModulePosThresholdValue4)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleNegThresholdValue3)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleDirectValue3)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleFilterValue3)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModulePosThresholdValue3)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleNegThresholdValue2)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleDirectValue2)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleFilterValue2)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModulePosThresholdValue2)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleNegThresholdValue1)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleDirectValue1)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleFilterValue1)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModulePosThresholdValue1)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleNegThresholdValue7)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleNegThresholdValue5)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleDirectValue7)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleDirectValue5)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleFilterValue7)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModulePosThresholdValue7)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModuleFilterValue5)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorModulePosThresholdValue5)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_EnvironmentTemperatureValue)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_RegulatorTemperatureValue)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_FPGATemperatureValue)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos1_2V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos2_5V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleAnalogPowerPos12_0V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos3_3V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleAnalogPowerNeg12_0V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos5_0V)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleAnalogPowerPos2_75V)
        Me.TabEnvironmentData.Controls.Add(Me.Label22)
        Me.TabEnvironmentData.Controls.Add(Me.Label23)
        Me.TabEnvironmentData.Controls.Add(Me.Label24)
        Me.TabEnvironmentData.Controls.Add(Me.Label25)
        Me.TabEnvironmentData.Controls.Add(Me.Label27)
        Me.TabEnvironmentData.Controls.Add(Me.Label28)
        Me.TabEnvironmentData.Controls.Add(Me.Label29)
        Me.TabEnvironmentData.Controls.Add(Me.PictureBox1)
        Me.TabEnvironmentData.Location = New System.Drawing.Point(4, 22)
        Me.TabEnvironmentData.Name = "TabEnvironmentData"
        Me.TabEnvironmentData.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEnvironmentData.Size = New System.Drawing.Size(1263, 587)
        Me.TabEnvironmentData.TabIndex = 0
        Me.TabEnvironmentData.Text = "Environment data"
        '
        'Label193
        '
        Me.Label193.Location = New System.Drawing.Point(773, 324)
        Me.Label193.Name = "Label193"
        Me.Label193.Size = New System.Drawing.Size(96, 13)
        Me.Label193.TabIndex = 280
        Me.Label193.Text = "HS CH3+4 / X36"
        Me.Label193.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(764, 24)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(96, 13)
        Me.Label49.TabIndex = 279
        Me.Label49.Text = "HS CH1+2 / X13"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(403, 349)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(173, 13)
        Me.Label6.TabIndex = 278
        Me.Label6.Text = "Supply Analog"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(53, 349)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(276, 13)
        Me.Label3.TabIndex = 277
        Me.Label3.Text = "Supply Digital"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbo_HighspeedADCNameCh34
        '
        Me.tbo_HighspeedADCNameCh34.BackColor = System.Drawing.Color.Gainsboro
        Me.tbo_HighspeedADCNameCh34.Location = New System.Drawing.Point(789, 52)
        Me.tbo_HighspeedADCNameCh34.Name = "tbo_HighspeedADCNameCh34"
        Me.tbo_HighspeedADCNameCh34.Size = New System.Drawing.Size(50, 20)
        Me.tbo_HighspeedADCNameCh34.TabIndex = 276
        '
        'tbo_HighspeedADCNameCh12
        '
        Me.tbo_HighspeedADCNameCh12.BackColor = System.Drawing.Color.Gainsboro
        Me.tbo_HighspeedADCNameCh12.Location = New System.Drawing.Point(796, 287)
        Me.tbo_HighspeedADCNameCh12.Name = "tbo_HighspeedADCNameCh12"
        Me.tbo_HighspeedADCNameCh12.Size = New System.Drawing.Size(50, 20)
        Me.tbo_HighspeedADCNameCh12.TabIndex = 275
        '
        'tbo_Comparator_Name_CH6
        '
        Me.tbo_Comparator_Name_CH6.BackColor = System.Drawing.Color.Gainsboro
        Me.tbo_Comparator_Name_CH6.Location = New System.Drawing.Point(1005, 290)
        Me.tbo_Comparator_Name_CH6.Name = "tbo_Comparator_Name_CH6"
        Me.tbo_Comparator_Name_CH6.Size = New System.Drawing.Size(50, 20)
        Me.tbo_Comparator_Name_CH6.TabIndex = 274
        '
        'tbo_Comparator_Name_CH4
        '
        Me.tbo_Comparator_Name_CH4.BackColor = System.Drawing.Color.Gainsboro
        Me.tbo_Comparator_Name_CH4.Location = New System.Drawing.Point(939, 290)
        Me.tbo_Comparator_Name_CH4.Name = "tbo_Comparator_Name_CH4"
        Me.tbo_Comparator_Name_CH4.Size = New System.Drawing.Size(50, 20)
        Me.tbo_Comparator_Name_CH4.TabIndex = 273
        '
        'tbo_Comparator_Name_CH2
        '
        Me.tbo_Comparator_Name_CH2.BackColor = System.Drawing.Color.Gainsboro
        Me.tbo_Comparator_Name_CH2.Location = New System.Drawing.Point(872, 290)
        Me.tbo_Comparator_Name_CH2.Name = "tbo_Comparator_Name_CH2"
        Me.tbo_Comparator_Name_CH2.Size = New System.Drawing.Size(50, 20)
        Me.tbo_Comparator_Name_CH2.TabIndex = 272
        '
        'tbo_Comparator_Name_CH7
        '
        Me.tbo_Comparator_Name_CH7.BackColor = System.Drawing.Color.Gainsboro
        Me.tbo_Comparator_Name_CH7.Location = New System.Drawing.Point(1061, 47)
        Me.tbo_Comparator_Name_CH7.Name = "tbo_Comparator_Name_CH7"
        Me.tbo_Comparator_Name_CH7.Size = New System.Drawing.Size(50, 20)
        Me.tbo_Comparator_Name_CH7.TabIndex = 271
        '
        'tbo_Comparator_Name_CH5
        '
        Me.tbo_Comparator_Name_CH5.BackColor = System.Drawing.Color.Gainsboro
        Me.tbo_Comparator_Name_CH5.Location = New System.Drawing.Point(1005, 47)
        Me.tbo_Comparator_Name_CH5.Name = "tbo_Comparator_Name_CH5"
        Me.tbo_Comparator_Name_CH5.Size = New System.Drawing.Size(50, 20)
        Me.tbo_Comparator_Name_CH5.TabIndex = 270
        '
        'tbo_Comparator_Name_CH3
        '
        Me.tbo_Comparator_Name_CH3.BackColor = System.Drawing.Color.Gainsboro
        Me.tbo_Comparator_Name_CH3.Location = New System.Drawing.Point(938, 47)
        Me.tbo_Comparator_Name_CH3.Name = "tbo_Comparator_Name_CH3"
        Me.tbo_Comparator_Name_CH3.Size = New System.Drawing.Size(50, 20)
        Me.tbo_Comparator_Name_CH3.TabIndex = 269
        '
        'tbo_Comparator_Name_CH1
        '
        Me.tbo_Comparator_Name_CH1.BackColor = System.Drawing.Color.Gainsboro
        Me.tbo_Comparator_Name_CH1.Location = New System.Drawing.Point(871, 47)
        Me.tbo_Comparator_Name_CH1.Name = "tbo_Comparator_Name_CH1"
        Me.tbo_Comparator_Name_CH1.Size = New System.Drawing.Size(50, 20)
        Me.tbo_Comparator_Name_CH1.TabIndex = 268
        '
        'Label186
        '
        Me.Label186.Location = New System.Drawing.Point(866, 324)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(58, 13)
        Me.Label186.TabIndex = 263
        Me.Label186.Text = "Ch.2/X41"
        Me.Label186.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label187
        '
        Me.Label187.Location = New System.Drawing.Point(930, 324)
        Me.Label187.Name = "Label187"
        Me.Label187.Size = New System.Drawing.Size(57, 13)
        Me.Label187.TabIndex = 262
        Me.Label187.Text = "Ch.4/X42"
        Me.Label187.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label188
        '
        Me.Label188.Location = New System.Drawing.Point(994, 324)
        Me.Label188.Name = "Label188"
        Me.Label188.Size = New System.Drawing.Size(57, 13)
        Me.Label188.TabIndex = 261
        Me.Label188.Text = "Ch.6/X43"
        Me.Label188.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label189
        '
        Me.Label189.Location = New System.Drawing.Point(1058, 24)
        Me.Label189.Name = "Label189"
        Me.Label189.Size = New System.Drawing.Size(50, 13)
        Me.Label189.TabIndex = 264
        Me.Label189.Text = "Ch.7"
        Me.Label189.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label190
        '
        Me.Label190.Location = New System.Drawing.Point(994, 24)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(50, 13)
        Me.Label190.TabIndex = 267
        Me.Label190.Text = "Ch.5/X9"
        Me.Label190.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label191
        '
        Me.Label191.Location = New System.Drawing.Point(930, 24)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(50, 13)
        Me.Label191.TabIndex = 266
        Me.Label191.Text = "Ch.3/X8"
        Me.Label191.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label192
        '
        Me.Label192.Location = New System.Drawing.Point(866, 24)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(50, 13)
        Me.Label192.TabIndex = 265
        Me.Label192.Text = "Ch.1/X7"
        Me.Label192.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos12_0V
        '
        Me.lbl_ModuleDigitalPowerPos12_0V.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleDigitalPowerPos12_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos12_0V.Location = New System.Drawing.Point(271, 398)
        Me.lbl_ModuleDigitalPowerPos12_0V.Name = "lbl_ModuleDigitalPowerPos12_0V"
        Me.lbl_ModuleDigitalPowerPos12_0V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos12_0V.TabIndex = 259
        Me.lbl_ModuleDigitalPowerPos12_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.Location = New System.Drawing.Point(230, 402)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(41, 13)
        Me.Label181.TabIndex = 260
        Me.Label181.Text = "+12,0V"
        '
        'lbl_StatusTripLine4
        '
        Me.lbl_StatusTripLine4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_StatusTripLine4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_StatusTripLine4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_StatusTripLine4.Location = New System.Drawing.Point(291, 213)
        Me.lbl_StatusTripLine4.Name = "lbl_StatusTripLine4"
        Me.lbl_StatusTripLine4.Size = New System.Drawing.Size(102, 18)
        Me.lbl_StatusTripLine4.TabIndex = 258
        Me.lbl_StatusTripLine4.Text = "TripLine 4"
        Me.lbl_StatusTripLine4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_StatusTripLine3
        '
        Me.lbl_StatusTripLine3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_StatusTripLine3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_StatusTripLine3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_StatusTripLine3.Location = New System.Drawing.Point(291, 191)
        Me.lbl_StatusTripLine3.Name = "lbl_StatusTripLine3"
        Me.lbl_StatusTripLine3.Size = New System.Drawing.Size(102, 18)
        Me.lbl_StatusTripLine3.TabIndex = 256
        Me.lbl_StatusTripLine3.Text = "TripLine 3"
        Me.lbl_StatusTripLine3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_StatusTripLine2
        '
        Me.lbl_StatusTripLine2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_StatusTripLine2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_StatusTripLine2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_StatusTripLine2.Location = New System.Drawing.Point(291, 169)
        Me.lbl_StatusTripLine2.Name = "lbl_StatusTripLine2"
        Me.lbl_StatusTripLine2.Size = New System.Drawing.Size(102, 18)
        Me.lbl_StatusTripLine2.TabIndex = 255
        Me.lbl_StatusTripLine2.Text = "TripLine 2"
        Me.lbl_StatusTripLine2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_StatusTripLine1
        '
        Me.lbl_StatusTripLine1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_StatusTripLine1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_StatusTripLine1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_StatusTripLine1.Location = New System.Drawing.Point(291, 147)
        Me.lbl_StatusTripLine1.Name = "lbl_StatusTripLine1"
        Me.lbl_StatusTripLine1.Size = New System.Drawing.Size(102, 18)
        Me.lbl_StatusTripLine1.TabIndex = 257
        Me.lbl_StatusTripLine1.Text = "TripLine 1"
        Me.lbl_StatusTripLine1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label184
        '
        Me.Label184.Location = New System.Drawing.Point(712, 104)
        Me.Label184.Name = "Label184"
        Me.Label184.Size = New System.Drawing.Size(72, 13)
        Me.Label184.TabIndex = 254
        Me.Label184.Text = "HS 1 value 2"
        '
        'Label185
        '
        Me.Label185.Location = New System.Drawing.Point(712, 83)
        Me.Label185.Name = "Label185"
        Me.Label185.Size = New System.Drawing.Size(72, 13)
        Me.Label185.TabIndex = 253
        Me.Label185.Text = "HS 1 value 1"
        '
        'Label183
        '
        Me.Label183.Location = New System.Drawing.Point(712, 255)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(72, 13)
        Me.Label183.TabIndex = 252
        Me.Label183.Text = "HS 2 value 2"
        '
        'Label182
        '
        Me.Label182.Location = New System.Drawing.Point(712, 234)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(72, 13)
        Me.Label182.TabIndex = 251
        Me.Label182.Text = "HS 2 value 1"
        '
        'lbl_HsADC2Value1
        '
        Me.lbl_HsADC2Value1.BackColor = System.Drawing.Color.Salmon
        Me.lbl_HsADC2Value1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_HsADC2Value1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_HsADC2Value1.Location = New System.Drawing.Point(790, 234)
        Me.lbl_HsADC2Value1.Name = "lbl_HsADC2Value1"
        Me.lbl_HsADC2Value1.Size = New System.Drawing.Size(50, 16)
        Me.lbl_HsADC2Value1.TabIndex = 250
        Me.lbl_HsADC2Value1.Text = " - - - "
        Me.lbl_HsADC2Value1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_HsADC2Value2
        '
        Me.lbl_HsADC2Value2.BackColor = System.Drawing.Color.Salmon
        Me.lbl_HsADC2Value2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_HsADC2Value2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_HsADC2Value2.Location = New System.Drawing.Point(790, 255)
        Me.lbl_HsADC2Value2.Name = "lbl_HsADC2Value2"
        Me.lbl_HsADC2Value2.Size = New System.Drawing.Size(50, 16)
        Me.lbl_HsADC2Value2.TabIndex = 249
        Me.lbl_HsADC2Value2.Text = " - - - "
        Me.lbl_HsADC2Value2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_HsADC1Value2
        '
        Me.lbl_HsADC1Value2.BackColor = System.Drawing.Color.Salmon
        Me.lbl_HsADC1Value2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_HsADC1Value2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_HsADC1Value2.Location = New System.Drawing.Point(790, 103)
        Me.lbl_HsADC1Value2.Name = "lbl_HsADC1Value2"
        Me.lbl_HsADC1Value2.Size = New System.Drawing.Size(50, 16)
        Me.lbl_HsADC1Value2.TabIndex = 248
        Me.lbl_HsADC1Value2.Text = " - - - "
        Me.lbl_HsADC1Value2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_HsADC1Value1
        '
        Me.lbl_HsADC1Value1.BackColor = System.Drawing.Color.Salmon
        Me.lbl_HsADC1Value1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_HsADC1Value1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_HsADC1Value1.Location = New System.Drawing.Point(790, 83)
        Me.lbl_HsADC1Value1.Name = "lbl_HsADC1Value1"
        Me.lbl_HsADC1Value1.Size = New System.Drawing.Size(50, 16)
        Me.lbl_HsADC1Value1.TabIndex = 247
        Me.lbl_HsADC1Value1.Text = " - - - "
        Me.lbl_HsADC1Value1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_USISlaveHighspeedActive_6
        '
        Me.lbl_USISlaveHighspeedActive_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_USISlaveHighspeedActive_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_USISlaveHighspeedActive_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USISlaveHighspeedActive_6.Location = New System.Drawing.Point(680, 491)
        Me.lbl_USISlaveHighspeedActive_6.Name = "lbl_USISlaveHighspeedActive_6"
        Me.lbl_USISlaveHighspeedActive_6.Size = New System.Drawing.Size(102, 18)
        Me.lbl_USISlaveHighspeedActive_6.TabIndex = 243
        Me.lbl_USISlaveHighspeedActive_6.Text = "Slave 6"
        Me.lbl_USISlaveHighspeedActive_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_USISlaveHighspeedActive_5
        '
        Me.lbl_USISlaveHighspeedActive_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_USISlaveHighspeedActive_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_USISlaveHighspeedActive_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USISlaveHighspeedActive_5.Location = New System.Drawing.Point(680, 465)
        Me.lbl_USISlaveHighspeedActive_5.Name = "lbl_USISlaveHighspeedActive_5"
        Me.lbl_USISlaveHighspeedActive_5.Size = New System.Drawing.Size(102, 18)
        Me.lbl_USISlaveHighspeedActive_5.TabIndex = 242
        Me.lbl_USISlaveHighspeedActive_5.Text = "Slave 5"
        Me.lbl_USISlaveHighspeedActive_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_USISlaveHighspeedActive_2
        '
        Me.lbl_USISlaveHighspeedActive_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_USISlaveHighspeedActive_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_USISlaveHighspeedActive_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USISlaveHighspeedActive_2.Location = New System.Drawing.Point(680, 387)
        Me.lbl_USISlaveHighspeedActive_2.Name = "lbl_USISlaveHighspeedActive_2"
        Me.lbl_USISlaveHighspeedActive_2.Size = New System.Drawing.Size(102, 18)
        Me.lbl_USISlaveHighspeedActive_2.TabIndex = 244
        Me.lbl_USISlaveHighspeedActive_2.Text = "Slave 2"
        Me.lbl_USISlaveHighspeedActive_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_USISlaveHighspeedActive_1
        '
        Me.lbl_USISlaveHighspeedActive_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_USISlaveHighspeedActive_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_USISlaveHighspeedActive_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USISlaveHighspeedActive_1.Location = New System.Drawing.Point(680, 361)
        Me.lbl_USISlaveHighspeedActive_1.Name = "lbl_USISlaveHighspeedActive_1"
        Me.lbl_USISlaveHighspeedActive_1.Size = New System.Drawing.Size(102, 18)
        Me.lbl_USISlaveHighspeedActive_1.TabIndex = 246
        Me.lbl_USISlaveHighspeedActive_1.Text = "Slave 1"
        Me.lbl_USISlaveHighspeedActive_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_USIMasterHighspeedActive_6
        '
        Me.lbl_USIMasterHighspeedActive_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_USIMasterHighspeedActive_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_USIMasterHighspeedActive_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USIMasterHighspeedActive_6.Location = New System.Drawing.Point(794, 491)
        Me.lbl_USIMasterHighspeedActive_6.Name = "lbl_USIMasterHighspeedActive_6"
        Me.lbl_USIMasterHighspeedActive_6.Size = New System.Drawing.Size(102, 18)
        Me.lbl_USIMasterHighspeedActive_6.TabIndex = 245
        Me.lbl_USIMasterHighspeedActive_6.Text = "Master 6"
        Me.lbl_USIMasterHighspeedActive_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_USIMasterHighspeedActive_5
        '
        Me.lbl_USIMasterHighspeedActive_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_USIMasterHighspeedActive_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_USIMasterHighspeedActive_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USIMasterHighspeedActive_5.Location = New System.Drawing.Point(794, 465)
        Me.lbl_USIMasterHighspeedActive_5.Name = "lbl_USIMasterHighspeedActive_5"
        Me.lbl_USIMasterHighspeedActive_5.Size = New System.Drawing.Size(102, 18)
        Me.lbl_USIMasterHighspeedActive_5.TabIndex = 238
        Me.lbl_USIMasterHighspeedActive_5.Text = "Master 5"
        Me.lbl_USIMasterHighspeedActive_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_USIMasterHighspeedActive_4
        '
        Me.lbl_USIMasterHighspeedActive_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_USIMasterHighspeedActive_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_USIMasterHighspeedActive_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USIMasterHighspeedActive_4.Location = New System.Drawing.Point(794, 439)
        Me.lbl_USIMasterHighspeedActive_4.Name = "lbl_USIMasterHighspeedActive_4"
        Me.lbl_USIMasterHighspeedActive_4.Size = New System.Drawing.Size(102, 18)
        Me.lbl_USIMasterHighspeedActive_4.TabIndex = 237
        Me.lbl_USIMasterHighspeedActive_4.Text = "Master 4"
        Me.lbl_USIMasterHighspeedActive_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_USIMasterHighspeedActive_3
        '
        Me.lbl_USIMasterHighspeedActive_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_USIMasterHighspeedActive_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_USIMasterHighspeedActive_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USIMasterHighspeedActive_3.Location = New System.Drawing.Point(794, 413)
        Me.lbl_USIMasterHighspeedActive_3.Name = "lbl_USIMasterHighspeedActive_3"
        Me.lbl_USIMasterHighspeedActive_3.Size = New System.Drawing.Size(102, 18)
        Me.lbl_USIMasterHighspeedActive_3.TabIndex = 239
        Me.lbl_USIMasterHighspeedActive_3.Text = "Master 3"
        Me.lbl_USIMasterHighspeedActive_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_USIMasterHighspeedActive_2
        '
        Me.lbl_USIMasterHighspeedActive_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_USIMasterHighspeedActive_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_USIMasterHighspeedActive_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USIMasterHighspeedActive_2.Location = New System.Drawing.Point(794, 387)
        Me.lbl_USIMasterHighspeedActive_2.Name = "lbl_USIMasterHighspeedActive_2"
        Me.lbl_USIMasterHighspeedActive_2.Size = New System.Drawing.Size(102, 18)
        Me.lbl_USIMasterHighspeedActive_2.TabIndex = 241
        Me.lbl_USIMasterHighspeedActive_2.Text = "Master 2"
        Me.lbl_USIMasterHighspeedActive_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_USIMasterHighspeedActive_1
        '
        Me.lbl_USIMasterHighspeedActive_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_USIMasterHighspeedActive_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub
End Class
End Namespace
