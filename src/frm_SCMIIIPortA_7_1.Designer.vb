Namespace Power_Config_Advanced
Partial Class frm_SCMIIIPortA_7_1
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Tab_Control_Select = New System.Windows.Forms.TabControl
        Me.TabEnvironmentData = New System.Windows.Forms.TabPage
        Me.Label189 = New System.Windows.Forms.Label
        Me.Label188 = New System.Windows.Forms.Label
        Me.Label184 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label186 = New System.Windows.Forms.Label
        Me.Label187 = New System.Windows.Forms.Label
        Me.lbl_StatusTripLine4 = New System.Windows.Forms.Label
        Me.lbl_StatusTripLine3 = New System.Windows.Forms.Label
        Me.lbl_StatusTripLine2 = New System.Windows.Forms.Label
        Me.lbl_StatusTripLine1 = New System.Windows.Forms.Label
        Me.lbl_ModuleDigitalPowerPos12_0V = New System.Windows.Forms.Label
        Me.Label185 = New System.Windows.Forms.Label
        Me.lbl_CommandOut = New System.Windows.Forms.Label
        Me.tbo_HighspeedADCNameCh34 = New System.Windows.Forms.TextBox
        Me.tbo_HighspeedADCNameCh12 = New System.Windows.Forms.TextBox
        Me.tbo_Comparator_Name_CH6 = New System.Windows.Forms.TextBox
        Me.tbo_Comparator_Name_CH4 = New System.Windows.Forms.TextBox
        Me.tbo_Comparator_Name_CH2 = New System.Windows.Forms.TextBox
        Me.tbo_Comparator_Name_CH7 = New System.Windows.Forms.TextBox
        Me.tbo_Comparator_Name_CH5 = New System.Windows.Forms.TextBox
        Me.tbo_Comparator_Name_CH3 = New System.Windows.Forms.TextBox
        Me.tbo_Comparator_Name_CH1 = New System.Windows.Forms.TextBox
        Me.lbl_HsADC2Value2 = New System.Windows.Forms.Label
        Me.lbl_HsADC2Value1 = New System.Windows.Forms.Label
        Me.lbl_HsADC1Value1 = New System.Windows.Forms.Label
        Me.lbl_HsADC1Value2 = New System.Windows.Forms.Label
        Me.Label177 = New System.Windows.Forms.Label
        Me.tbo_ModuleName = New System.Windows.Forms.TextBox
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
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TabInterlockConfiguration = New System.Windows.Forms.TabPage
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM = New System.Windows.Forms.Button
        Me.btn_InterlockReset = New System.Windows.Forms.Button
        Me.InterlocklistControl = New ACU_Controls.InterlocklistControlVII
        Me.TabControllerConfiguration = New System.Windows.Forms.TabPage
        Me.Label190 = New System.Windows.Forms.Label
        Me.chk_ControllerLiveView = New System.Windows.Forms.CheckBox
        Me.btn_Controller_2_Adder_Out = New System.Windows.Forms.Button
        Me.btn_Controller_1_Adder_Out = New System.Windows.Forms.Button
        Me.Label119 = New System.Windows.Forms.Label
        Me.Label120 = New System.Windows.Forms.Label
        Me.Label121 = New System.Windows.Forms.Label
        Me.Label122 = New System.Windows.Forms.Label
        Me.Label124 = New System.Windows.Forms.Label
        Me.Label125 = New System.Windows.Forms.Label
        Me.Label126 = New System.Windows.Forms.Label
        Me.Label127 = New System.Windows.Forms.Label
        Me.Label128 = New System.Windows.Forms.Label
        Me.Label129 = New System.Windows.Forms.Label
        Me.Label130 = New System.Windows.Forms.Label
        Me.Label131 = New System.Windows.Forms.Label
        Me.Label132 = New System.Windows.Forms.Label
        Me.Label133 = New System.Windows.Forms.Label
        Me.Label134 = New System.Windows.Forms.Label
        Me.Label135 = New System.Windows.Forms.Label
        Me.Label136 = New System.Windows.Forms.Label
        Me.Label146 = New System.Windows.Forms.Label
        Me.Label147 = New System.Windows.Forms.Label
        Me.Label148 = New System.Windows.Forms.Label
        Me.Label149 = New System.Windows.Forms.Label
        Me.Label150 = New System.Windows.Forms.Label
        Me.Label151 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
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
        Me.Label44 = New System.Windows.Forms.Label
        Me.chk_SourceThreePhaseSync = New System.Windows.Forms.CheckBox
        Me.tbo_BlockingTimeForReclosing = New System.Windows.Forms.TextBox
        Me.tbo_BlockingTimeBeforeControllerEnables = New System.Windows.Forms.TextBox
        Me.tbo_ChargingTimeForTheCapacitorBank = New System.Windows.Forms.TextBox
        Me.tbo_WaitTime2Value = New System.Windows.Forms.TextBox
        Me.btn_WriteParametersIntoRAM = New System.Windows.Forms.Button
        Me.btn_ControllerConfiguration_SendSetValueD = New System.Windows.Forms.Button
        Me.tbo_SetValueD = New System.Windows.Forms.TextBox
        Me.btn_ControllerConfiguration_SendSetValueC = New System.Windows.Forms.Button
        Me.tbo_SetValueC = New System.Windows.Forms.TextBox
        Me.btn_ControllerConfiguration_SendSetValueB = New System.Windows.Forms.Button
        Me.btn_ControllerConfiguration_SendSetValueA = New System.Windows.Forms.Button
        Me.tbo_SetValueA = New System.Windows.Forms.TextBox
        Me.tbo_SetValueB = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.MuxControlController2Adder1Mux1 = New ACU_Controls.MuxControl
        Me.MuxControlController2Adder1Mux2 = New ACU_Controls.MuxControl
        Me.MuxControlController2Adder2Mux1 = New ACU_Controls.MuxControl
        Me.MuxControlController2Adder2Mux2 = New ACU_Controls.MuxControl
        Me.MuxControlController1Adder1Mux1 = New ACU_Controls.MuxControl
        Me.MuxControlController1Adder1Mux2 = New ACU_Controls.MuxControl
        Me.MuxControlController1Adder2Mux1 = New ACU_Controls.MuxControl
        Me.MuxControlController1Adder2Mux2 = New ACU_Controls.MuxControl
        Me.MuxControlController2ActualValue = New ACU_Controls.MuxControl
        Me.MuxControlController2SetValue = New ACU_Controls.MuxControl
        Me.MuxControlController1ActualValue = New ACU_Controls.MuxControl
        Me.MuxControlController1SetValue = New ACU_Controls.MuxControl
        Me.chk_ExtBoardD14Mode = New System.Windows.Forms.CheckBox
        Me.StaticConverterControl1 = New ACU_Controls.StaticConverterControl
        Me.Adder2Controller2Control = New ACU_Controls.MinMaxControl
        Me.Adder1Controller2Control = New ACU_Controls.MinMaxControl
        Me.Adder2Controller1Control = New ACU_Controls.MinMaxControl
        Me.Adder1Controller1Control = New ACU_Controls.MinMaxControl
        Me.DifferenceMultiplierController2 = New ACU_Controls.DifferenceMultiplierControl
        Me.PiController2Control = New ACU_Controls.PIControllerControl_7_1
        Me.TimingVoltageControl = New ACU_Controls.ValueControl
        Me.DifferenceMultiplierController1 = New ACU_Controls.DifferenceMultiplierControl
        Me.PiController1Control = New ACU_Controls.PIControllerControl_7_1
        Me.TabHighspeedConfiguartion = New System.Windows.Forms.TabPage
        Me.btn_WrHS_Param = New System.Windows.Forms.Button
        Me.lbl_HS_DataConnectionSetting = New System.Windows.Forms.Label
        Me.Label196 = New System.Windows.Forms.Label
        Me.Label195 = New System.Windows.Forms.Label
        Me.btn_DefineHS_DummyModuleUSI2 = New System.Windows.Forms.Button
        Me.Label144 = New System.Windows.Forms.Label
        Me.Label145 = New System.Windows.Forms.Label
        Me.Label172 = New System.Windows.Forms.Label
        Me.Label173 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label143 = New System.Windows.Forms.Label
        Me.Label111 = New System.Windows.Forms.Label
        Me.Label108 = New System.Windows.Forms.Label
        Me.Label109 = New System.Windows.Forms.Label
        Me.Label191 = New System.Windows.Forms.Label
        Me.Label192 = New System.Windows.Forms.Label
        Me.Label219 = New System.Windows.Forms.Label
        Me.lbl_USIHighSpeedConfiguration_BoradToBoardConnection = New System.Windows.Forms.Label
        Me.Label107 = New System.Windows.Forms.Label
        Me.Label106 = New System.Windows.Forms.Label
        Me.Label104 = New System.Windows.Forms.Label
        Me.Label103 = New System.Windows.Forms.Label
        Me.Label102 = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.lbl_ReceivedHighSpeedData = New System.Windows.Forms.Label
        Me.lbl_USIHighSpeedConfiguration_ClassicUSIConnection = New System.Windows.Forms.Label
        Me.btn_StartUSIRescan = New System.Windows.Forms.Button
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
        Me.Label176 = New System.Windows.Forms.Label
        Me.btn_SendingHS_USI1 = New System.Windows.Forms.Button
        Me.Label105 = New System.Windows.Forms.Label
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
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.btn_SendingHS_B2B_Slave2Master_USI6 = New System.Windows.Forms.Button
        Me.btn_SendingHS_USI2 = New System.Windows.Forms.Button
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
        Me.BtB_MasterToSlaveMuxControl4 = New ACU_Controls.MuxControl
        Me.BtB_MasterToSlaveMuxControl3 = New ACU_Controls.MuxControl
        Me.BtB_MasterToSlaveMuxControl2 = New ACU_Controls.MuxControl
        Me.BtB_ADCMasterToSlaveMuxControl2 = New ACU_Controls.MuxControl
        Me.BtB_ADCMasterToSlaveMuxControl1 = New ACU_Controls.MuxControl
        Me.BtB_MasterToSlaveMuxControl1 = New ACU_Controls.MuxControl
        Me.BtB_SlaveToMasterMuxControl4 = New ACU_Controls.MuxControl
        Me.BtB_SlaveToMasterMuxControl3 = New ACU_Controls.MuxControl
        Me.BtB_SlaveToMasterMuxControl2 = New ACU_Controls.MuxControl
        Me.BtB_ADCSlaveToMasterMuxControl2 = New ACU_Controls.MuxControl
        Me.BtB_ADCSlaveToMasterMuxControl1 = New ACU_Controls.MuxControl
        Me.BtB_SlaveToMasterMuxControl1 = New ACU_Controls.MuxControl
        Me.HighspeedOutputMuxControl4 = New ACU_Controls.MuxControl
        Me.HighspeedInputMuxControl4 = New ACU_Controls.MuxControl
        Me.HighspeedOutputMuxControl3 = New ACU_Controls.MuxControl
        Me.HighspeedInputMuxControl3 = New ACU_Controls.MuxControl
        Me.HighspeedOutputMuxControl2 = New ACU_Controls.MuxControl
        Me.HighspeedInputMuxControl2 = New ACU_Controls.MuxControl
        Me.HighSpeedReturnChannelPreMuxOut2 = New ACU_Controls.MuxControl
        Me.HighSpeedReturnChannelPreMuxOut1 = New ACU_Controls.MuxControl
        Me.HighspeedOutputMuxControl1 = New ACU_Controls.MuxControl
        Me.HighspeedInputMuxControl1 = New ACU_Controls.MuxControl
        Me.TabModuleConfiguration = New System.Windows.Forms.TabPage
        Me.Label123 = New System.Windows.Forms.Label
        Me.MuxControlDAC3 = New ACU_Controls.MuxControl
        Me.MuxControlDAC2 = New ACU_Controls.MuxControl
        Me.MuxControlDAC1 = New ACU_Controls.MuxControl
        Me.MuxControlDAC4 = New ACU_Controls.MuxControl
        Me.Label53 = New System.Windows.Forms.Label
        Me.lbl_DACOffset = New System.Windows.Forms.Label
        Me.tbo_DACGain_4 = New System.Windows.Forms.TextBox
        Me.tbo_DACGain_3 = New System.Windows.Forms.TextBox
        Me.tbo_DACGain_1 = New System.Windows.Forms.TextBox
        Me.tbo_DACGain_2 = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label178 = New System.Windows.Forms.Label
        Me.Label179 = New System.Windows.Forms.Label
        Me.tbo_DACOffset_4 = New System.Windows.Forms.TextBox
        Me.tbo_DACOffset_3 = New System.Windows.Forms.TextBox
        Me.tbo_DACOffset_1 = New System.Windows.Forms.TextBox
        Me.tbo_DACOffset_2 = New System.Windows.Forms.TextBox
        Me.btn_WriteModuleCfgTabParamIntoRAM = New System.Windows.Forms.Button
        Me.compCtrl_SignalsCompatator = New ACU_Controls.ComparatorControl
        Me.Label198 = New System.Windows.Forms.Label
        Me.lbl_SignComp_input2 = New System.Windows.Forms.Label
        Me.lbl_SignComp_input1 = New System.Windows.Forms.Label
        Me.lbl_SignalsComparator = New System.Windows.Forms.Label
        Me.Label174 = New System.Windows.Forms.Label
        Me.Label175 = New System.Windows.Forms.Label
        Me.Label193 = New System.Windows.Forms.Label
        Me.Label194 = New System.Windows.Forms.Label
        Me.mux_SignCompInput2 = New ACU_Controls.MuxControl
        Me.mux_SignCompInput1 = New ACU_Controls.MuxControl
        Me.btn_PrepareForReset = New System.Windows.Forms.Button
        Me.DeltaMult_SignComp = New ACU_Controls.DifferenceMultiplierControl
        Me.Timer100ms = New System.Windows.Forms.Timer(Me.components)
        Me.Tab_Control_Select.SuspendLayout()
        Me.TabEnvironmentData.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabInterlockConfiguration.SuspendLayout()
        Me.TabControllerConfiguration.SuspendLayout()
        Me.TabHighspeedConfiguartion.SuspendLayout()
        Me.TabModuleConfiguration.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tab_Control_Select
        '
        Me.Tab_Control_Select.Controls.Add(Me.TabEnvironmentData)
        Me.Tab_Control_Select.Controls.Add(Me.TabInterlockConfiguration)
        Me.Tab_Control_Select.Controls.Add(Me.TabControllerConfiguration)
        Me.Tab_Control_Select.Controls.Add(Me.TabHighspeedConfiguartion)
        Me.Tab_Control_Select.Controls.Add(Me.TabModuleConfiguration)
        Me.Tab_Control_Select.Location = New System.Drawing.Point(12, 12)
        Me.Tab_Control_Select.Name = "Tab_Control_Select"
        Me.Tab_Control_Select.SelectedIndex = 0
        Me.Tab_Control_Select.Size = New System.Drawing.Size(1260, 613)
        Me.Tab_Control_Select.TabIndex = 115
        '
        'TabEnvironmentData
        '
        Me.TabEnvironmentData.AutoScroll = True
        Me.TabEnvironmentData.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabEnvironmentData.Controls.Add(Me.Label189)
        Me.TabEnvironmentData.Controls.Add(Me.Label188)
        Me.TabEnvironmentData.Controls.Add(Me.Label184)
        Me.TabEnvironmentData.Controls.Add(Me.Label49)
        Me.TabEnvironmentData.Controls.Add(Me.Label186)
        Me.TabEnvironmentData.Controls.Add(Me.Label187)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_StatusTripLine4)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_StatusTripLine3)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_StatusTripLine2)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_StatusTripLine1)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleDigitalPowerPos12_0V)
        Me.TabEnvironmentData.Controls.Add(Me.Label185)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_CommandOut)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_HighspeedADCNameCh34)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_HighspeedADCNameCh12)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_Comparator_Name_CH6)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_Comparator_Name_CH4)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_Comparator_Name_CH2)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_Comparator_Name_CH7)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_Comparator_Name_CH5)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_Comparator_Name_CH3)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_Comparator_Name_CH1)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_HsADC2Value2)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_HsADC2Value1)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_HsADC1Value1)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_HsADC1Value2)
        Me.TabEnvironmentData.Controls.Add(Me.Label177)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_ModuleName)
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
        Me.TabEnvironmentData.Controls.Add(Me.Label6)
        Me.TabEnvironmentData.Controls.Add(Me.Label3)
        Me.TabEnvironmentData.Controls.Add(Me.PictureBox1)
        Me.TabEnvironmentData.Location = New System.Drawing.Point(4, 22)
        Me.TabEnvironmentData.Name = "TabEnvironmentData"
        Me.TabEnvironmentData.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEnvironmentData.Size = New System.Drawing.Size(1252, 587)
        Me.TabEnvironmentData.TabIndex = 0
        Me.TabEnvironmentData.Text = "Environment Data"
        '
        'Label189
        '
        Me.Label189.Location = New System.Drawing.Point(773, 324)
        Me.Label189.Name = "Label189"
        Me.Label189.Size = New System.Drawing.Size(96, 13)
        Me.Label189.TabIndex = 268
        Me.Label189.Text = "HS CH3+4 / X36"
        Me.Label189.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label188
        '
        Me.Label188.Location = New System.Drawing.Point(767, 24)
        Me.Label188.Name = "Label188"
        Me.Label188.Size = New System.Drawing.Size(96, 13)
        Me.Label188.TabIndex = 267
        Me.Label188.Text = "HS CH1+2 / X13"
        Me.Label188.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label184
        '
        Me.Label184.Location = New System.Drawing.Point(711, 103)
        Me.Label184.Name = "Label184"
        Me.Label184.Size = New System.Drawing.Size(72, 13)
        Me.Label184.TabIndex = 266
        Me.Label184.Text = "HS 1 value 2"
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(711, 82)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(72, 13)
        Me.Label49.TabIndex = 265
        Me.Label49.Text = "HS 1 value 1"
        '
        'Label186
        '
        Me.Label186.Location = New System.Drawing.Point(711, 254)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(72, 13)
        Me.Label186.TabIndex = 264
        Me.Label186.Text = "HS 2 value 2"
        '
        'Label187
        '
        Me.Label187.Location = New System.Drawing.Point(711, 233)
        Me.Label187.Name = "Label187"
        Me.Label187.Size = New System.Drawing.Size(72, 13)
        Me.Label187.TabIndex = 263
        Me.Label187.Text = "HS 2 value 1"
        '
        'lbl_StatusTripLine4
        '
        Me.lbl_StatusTripLine4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_StatusTripLine4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_StatusTripLine4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_StatusTripLine4.Location = New System.Drawing.Point(294, 214)
        Me.lbl_StatusTripLine4.Name = "lbl_StatusTripLine4"
        Me.lbl_StatusTripLine4.Size = New System.Drawing.Size(102, 18)
        Me.lbl_StatusTripLine4.TabIndex = 262
        Me.lbl_StatusTripLine4.Text = "TripLine 4"
        Me.lbl_StatusTripLine4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_StatusTripLine3
        '
        Me.lbl_StatusTripLine3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_StatusTripLine3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_StatusTripLine3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_StatusTripLine3.Location = New System.Drawing.Point(294, 192)
        Me.lbl_StatusTripLine3.Name = "lbl_StatusTripLine3"
        Me.lbl_StatusTripLine3.Size = New System.Drawing.Size(102, 18)
        Me.lbl_StatusTripLine3.TabIndex = 260
        Me.lbl_StatusTripLine3.Text = "TripLine 3"
        Me.lbl_StatusTripLine3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_StatusTripLine2
        '
        Me.lbl_StatusTripLine2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_StatusTripLine2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_StatusTripLine2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_StatusTripLine2.Location = New System.Drawing.Point(294, 170)
        Me.lbl_StatusTripLine2.Name = "lbl_StatusTripLine2"
        Me.lbl_StatusTripLine2.Size = New System.Drawing.Size(102, 18)
        Me.lbl_StatusTripLine2.TabIndex = 259
        Me.lbl_StatusTripLine2.Text = "TripLine 2"
        Me.lbl_StatusTripLine2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_StatusTripLine1
        '
        Me.lbl_StatusTripLine1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_StatusTripLine1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_StatusTripLine1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_StatusTripLine1.Location = New System.Drawing.Point(294, 148)
        Me.lbl_StatusTripLine1.Name = "lbl_StatusTripLine1"
        Me.lbl_StatusTripLine1.Size = New System.Drawing.Size(102, 18)
        Me.lbl_StatusTripLine1.TabIndex = 261
        Me.lbl_StatusTripLine1.Text = "TripLine 1"
        Me.lbl_StatusTripLine1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos12_0V
        '
        Me.lbl_ModuleDigitalPowerPos12_0V.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleDigitalPowerPos12_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos12_0V.Location = New System.Drawing.Point(274, 398)
        Me.lbl_ModuleDigitalPowerPos12_0V.Name = "lbl_ModuleDigitalPowerPos12_0V"
        Me.lbl_ModuleDigitalPowerPos12_0V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos12_0V.TabIndex = 249
        Me.lbl_ModuleDigitalPowerPos12_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label185
        '
        Me.Label185.AutoSize = True
        Me.Label185.Location = New System.Drawing.Point(233, 402)
        Me.Label185.Name = "Label185"
        Me.Label185.Size = New System.Drawing.Size(41, 13)
        Me.Label185.TabIndex = 250
        Me.Label185.Text = "+12,0V"
        '
        'lbl_CommandOut
        '
        Me.lbl_CommandOut.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_CommandOut.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_CommandOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CommandOut.Location = New System.Drawing.Point(911, 386)
        Me.lbl_CommandOut.Name = "lbl_CommandOut"
        Me.lbl_CommandOut.Size = New System.Drawing.Size(215, 18)
        Me.lbl_CommandOut.TabIndex = 248
        Me.lbl_CommandOut.Text = "- - -"
        Me.lbl_CommandOut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbo_HighspeedADCNameCh34
        '
        Me.tbo_HighspeedADCNameCh34.BackColor = System.Drawing.Color.Gainsboro
        Me.tbo_HighspeedADCNameCh34.Location = New System.Drawing.Point(788, 52)
        Me.tbo_HighspeedADCNameCh34.Name = "tbo_HighspeedADCNameCh34"
        Me.tbo_HighspeedADCNameCh34.Size = New System.Drawing.Size(50, 20)
        Me.tbo_HighspeedADCNameCh34.TabIndex = 247
        '
        'tbo_HighspeedADCNameCh12
        '
        Me.tbo_HighspeedADCNameCh12.BackColor = System.Drawing.Color.Gainsboro
        Me.tbo_HighspeedADCNameCh12.Location = New System.Drawing.Point(795, 287)
        Me.tbo_HighspeedADCNameCh12.Name = "tbo_HighspeedADCNameCh12"
        Me.tbo_HighspeedADCNameCh12.Size = New System.Drawing.Size(50, 20)
        Me.tbo_HighspeedADCNameCh12.TabIndex = 246
        '
        'tbo_Comparator_Name_CH6
        '
        Me.tbo_Comparator_Name_CH6.BackColor = System.Drawing.Color.Gainsboro
        Me.tbo_Comparator_Name_CH6.Location = New System.Drawing.Point(1004, 290)
        Me.tbo_Comparator_Name_CH6.Name = "tbo_Comparator_Name_CH6"
        Me.tbo_Comparator_Name_CH6.Size = New System.Drawing.Size(50, 20)
        Me.tbo_Comparator_Name_CH6.TabIndex = 244
        '
        'tbo_Comparator_Name_CH4
        '
        Me.tbo_Comparator_Name_CH4.BackColor = System.Drawing.Color.Gainsboro
        Me.tbo_Comparator_Name_CH4.Location = New System.Drawing.Point(938, 290)
        Me.tbo_Comparator_Name_CH4.Name = "tbo_Comparator_Name_CH4"
        Me.tbo_Comparator_Name_CH4.Size = New System.Drawing.Size(50, 20)
        Me.tbo_Comparator_Name_CH4.TabIndex = 243
        '
        'tbo_Comparator_Name_CH2
        '
        Me.tbo_Comparator_Name_CH2.BackColor = System.Drawing.Color.Gainsboro
        Me.tbo_Comparator_Name_CH2.Location = New System.Drawing.Point(871, 290)
        Me.tbo_Comparator_Name_CH2.Name = "tbo_Comparator_Name_CH2"
        Me.tbo_Comparator_Name_CH2.Size = New System.Drawing.Size(50, 20)
        Me.tbo_Comparator_Name_CH2.TabIndex = 242
        '
        'tbo_Comparator_Name_CH7
        '
        Me.tbo_Comparator_Name_CH7.BackColor = System.Drawing.Color.Gainsboro
        Me.tbo_Comparator_Name_CH7.Location = New System.Drawing.Point(1060, 47)
        Me.tbo_Comparator_Name_CH7.Name = "tbo_Comparator_Name_CH7"
        Me.tbo_Comparator_Name_CH7.Size = New System.Drawing.Size(50, 20)
        Me.tbo_Comparator_Name_CH7.TabIndex = 241
        '
        'tbo_Comparator_Name_CH5
        '
        Me.tbo_Comparator_Name_CH5.BackColor = System.Drawing.Color.Gainsboro
        Me.tbo_Comparator_Name_CH5.Location = New System.Drawing.Point(1004, 47)
        Me.tbo_Comparator_Name_CH5.Name = "tbo_Comparator_Name_CH5"
        Me.tbo_Comparator_Name_CH5.Size = New System.Drawing.Size(50, 20)
        Me.tbo_Comparator_Name_CH5.TabIndex = 240
        '
        'tbo_Comparator_Name_CH3
        '
        Me.tbo_Comparator_Name_CH3.BackColor = System.Drawing.Color.Gainsboro
        Me.tbo_Comparator_Name_CH3.Location = New System.Drawing.Point(937, 47)
        Me.tbo_Comparator_Name_CH3.Name = "tbo_Comparator_Name_CH3"
        Me.tbo_Comparator_Name_CH3.Size = New System.Drawing.Size(50, 20)
        Me.tbo_Comparator_Name_CH3.TabIndex = 239
        '
        'tbo_Comparator_Name_CH1
        '
        Me.tbo_Comparator_Name_CH1.BackColor = System.Drawing.Color.Gainsboro
        Me.tbo_Comparator_Name_CH1.Location = New System.Drawing.Point(870, 47)
        Me.tbo_Comparator_Name_CH1.Name = "tbo_Comparator_Name_CH1"
        Me.tbo_Comparator_Name_CH1.Size = New System.Drawing.Size(50, 20)
        Me.tbo_Comparator_Name_CH1.TabIndex = 238
        '
        'lbl_HsADC2Value2
        '
        Me.lbl_HsADC2Value2.BackColor = System.Drawing.Color.Salmon
        Me.lbl_HsADC2Value2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_HsADC2Value2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_HsADC2Value2.Location = New System.Drawing.Point(789, 102)
        Me.lbl_HsADC2Value2.Name = "lbl_HsADC2Value2"
        Me.lbl_HsADC2Value2.Size = New System.Drawing.Size(50, 16)
        Me.lbl_HsADC2Value2.TabIndex = 237
        Me.lbl_HsADC2Value2.Text = " - - - "
        Me.lbl_HsADC2Value2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_HsADC2Value1
        '
        Me.lbl_HsADC2Value1.BackColor = System.Drawing.Color.Salmon
        Me.lbl_HsADC2Value1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_HsADC2Value1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_HsADC2Value1.Location = New System.Drawing.Point(789, 82)
        Me.lbl_HsADC2Value1.Name = "lbl_HsADC2Value1"
        Me.lbl_HsADC2Value1.Size = New System.Drawing.Size(50, 16)
        Me.lbl_HsADC2Value1.TabIndex = 236
        Me.lbl_HsADC2Value1.Text = " - - - "
        Me.lbl_HsADC2Value1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_HsADC1Value1
        '
        Me.lbl_HsADC1Value1.BackColor = System.Drawing.Color.Salmon
        Me.lbl_HsADC1Value1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_HsADC1Value1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_HsADC1Value1.Location = New System.Drawing.Point(789, 235)
        Me.lbl_HsADC1Value1.Name = "lbl_HsADC1Value1"
        Me.lbl_HsADC1Value1.Size = New System.Drawing.Size(50, 16)
        Me.lbl_HsADC1Value1.TabIndex = 235
        Me.lbl_HsADC1Value1.Text = " - - - "
        Me.lbl_HsADC1Value1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_HsADC1Value2
        '
        Me.lbl_HsADC1Value2.BackColor = System.Drawing.Color.Salmon
        Me.lbl_HsADC1Value2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_HsADC1Value2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_HsADC1Value2.Location = New System.Drawing.Point(789, 255)
        Me.lbl_HsADC1Value2.Name = "lbl_HsADC1Value2"
        Me.lbl_HsADC1Value2.Size = New System.Drawing.Size(50, 16)
        Me.lbl_HsADC1Value2.TabIndex = 234
        Me.lbl_HsADC1Value2.Text = " - - - "
        Me.lbl_HsADC1Value2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label177
        '
        Me.Label177.AutoSize = True
        Me.Label177.Location = New System.Drawing.Point(415, 532)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(71, 13)
        Me.Label177.TabIndex = 233
        Me.Label177.Text = "Module name"
        '
        'tbo_ModuleName
        '
        Me.tbo_ModuleName.BackColor = System.Drawing.Color.Gainsboro
        Me.tbo_ModuleName.Location = New System.Drawing.Point(418, 548)
        Me.tbo_ModuleName.Name = "tbo_ModuleName"
        Me.tbo_ModuleName.Size = New System.Drawing.Size(168, 20)
        Me.tbo_ModuleName.TabIndex = 232
        '
        'chk_EnvironmentLiveView
        '
        Me.chk_EnvironmentLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_EnvironmentLiveView.Location = New System.Drawing.Point(18, 524)
        Me.chk_EnvironmentLiveView.Name = "chk_EnvironmentLiveView"
        Me.chk_EnvironmentLiveView.Size = New System.Drawing.Size(131, 44)
        Me.chk_EnvironmentLiveView.TabIndex = 231
        Me.chk_EnvironmentLiveView.Text = "Live View"
        Me.chk_EnvironmentLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_EnvironmentLiveView.UseVisualStyleBackColor = True
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(866, 324)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(58, 13)
        Me.Label52.TabIndex = 230
        Me.Label52.Text = "Ch.2/X41"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(933, 324)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(58, 13)
        Me.Label51.TabIndex = 230
        Me.Label51.Text = "Ch.4/X42"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(997, 324)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(61, 13)
        Me.Label50.TabIndex = 230
        Me.Label50.Text = "Ch.6/X43"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(1057, 24)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(50, 13)
        Me.Label48.TabIndex = 230
        Me.Label48.Text = "Ch.7"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(1002, 24)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(50, 13)
        Me.Label47.TabIndex = 230
        Me.Label47.Text = "Ch.5/X9"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(937, 24)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(50, 13)
        Me.Label46.TabIndex = 230
        Me.Label46.Text = "Ch.3/X8"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(869, 24)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(50, 13)
        Me.Label45.TabIndex = 230
        Me.Label45.Text = "Ch.1/X7"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Parameter
        '
        Me.lbl_Parameter.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_Parameter.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Parameter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Parameter.Location = New System.Drawing.Point(911, 531)
        Me.lbl_Parameter.Name = "lbl_Parameter"
        Me.lbl_Parameter.Size = New System.Drawing.Size(215, 18)
        Me.lbl_Parameter.TabIndex = 229
        Me.lbl_Parameter.Text = "Parameter loaded"
        Me.lbl_Parameter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleReady
        '
        Me.lbl_ModuleReady.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_ModuleReady.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleReady.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ModuleReady.Location = New System.Drawing.Point(911, 500)
        Me.lbl_ModuleReady.Name = "lbl_ModuleReady"
        Me.lbl_ModuleReady.Size = New System.Drawing.Size(215, 18)
        Me.lbl_ModuleReady.TabIndex = 228
        Me.lbl_ModuleReady.Text = "Module Ready"
        Me.lbl_ModuleReady.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Warnings
        '
        Me.lbl_Warnings.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_Warnings.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Warnings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Warnings.Location = New System.Drawing.Point(1019, 561)
        Me.lbl_Warnings.Name = "lbl_Warnings"
        Me.lbl_Warnings.Size = New System.Drawing.Size(107, 18)
        Me.lbl_Warnings.TabIndex = 227
        Me.lbl_Warnings.Text = "No Warnings"
        Me.lbl_Warnings.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_USISlaveHighspeedActive_6
        '
        Me.lbl_USISlaveHighspeedActive_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_USISlaveHighspeedActive_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_USISlaveHighspeedActive_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USISlaveHighspeedActive_6.Location = New System.Drawing.Point(653, 490)
        Me.lbl_USISlaveHighspeedActive_6.Name = "lbl_USISlaveHighspeedActive_6"
        Me.lbl_USISlaveHighspeedActive_6.Size = New System.Drawing.Size(102, 18)
        Me.lbl_USISlaveHighspeedActive_6.TabIndex = 226
        Me.lbl_USISlaveHighspeedActive_6.Text = "Slave 6"
        Me.lbl_USISlaveHighspeedActive_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_USISlaveHighspeedActive_5
        '
        Me.lbl_USISlaveHighspeedActive_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_USISlaveHighspeedActive_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_USISlaveHighspeedActive_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USISlaveHighspeedActive_5.Location = New System.Drawing.Point(653, 464)
        Me.lbl_USISlaveHighspeedActive_5.Name = "lbl_USISlaveHighspeedActive_5"
        Me.lbl_USISlaveHighspeedActive_5.Size = New System.Drawing.Size(102, 18)
        Me.lbl_USISlaveHighspeedActive_5.TabIndex = 226
        Me.lbl_USISlaveHighspeedActive_5.Text = "Slave 5"
        Me.lbl_USISlaveHighspeedActive_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_USISlaveHighspeedActive_2
        '
        Me.lbl_USISlaveHighspeedActive_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_USISlaveHighspeedActive_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_USISlaveHighspeedActive_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USISlaveHighspeedActive_2.Location = New System.Drawing.Point(653, 386)
        Me.lbl_USISlaveHighspeedActive_2.Name = "lbl_USISlaveHighspeedActive_2"
        Me.lbl_USISlaveHighspeedActive_2.Size = New System.Drawing.Size(102, 18)
        Me.lbl_USISlaveHighspeedActive_2.TabIndex = 226
        Me.lbl_USISlaveHighspeedActive_2.Text = "Slave 2"
        Me.lbl_USISlaveHighspeedActive_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_USISlaveHighspeedActive_1
        '
        Me.lbl_USISlaveHighspeedActive_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_USISlaveHighspeedActive_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_USISlaveHighspeedActive_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USISlaveHighspeedActive_1.Location = New System.Drawing.Point(653, 360)
        Me.lbl_USISlaveHighspeedActive_1.Name = "lbl_USISlaveHighspeedActive_1"
        Me.lbl_USISlaveHighspeedActive_1.Size = New System.Drawing.Size(102, 18)
        Me.lbl_USISlaveHighspeedActive_1.TabIndex = 226
        Me.lbl_USISlaveHighspeedActive_1.Text = "Slave 1"
        Me.lbl_USISlaveHighspeedActive_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_USIMasterHighspeedActive_6
        '
        Me.lbl_USIMasterHighspeedActive_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_USIMasterHighspeedActive_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_USIMasterHighspeedActive_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USIMasterHighspeedActive_6.Location = New System.Drawing.Point(767, 490)
        Me.lbl_USIMasterHighspeedActive_6.Name = "lbl_USIMasterHighspeedActive_6"
        Me.lbl_USIMasterHighspeedActive_6.Size = New System.Drawing.Size(102, 18)
        Me.lbl_USIMasterHighspeedActive_6.TabIndex = 226
        Me.lbl_USIMasterHighspeedActive_6.Text = "Master 6"
        Me.lbl_USIMasterHighspeedActive_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_USIMasterHighspeedActive_5
        '
        Me.lbl_USIMasterHighspeedActive_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_USIMasterHighspeedActive_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_USIMasterHighspeedActive_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USIMasterHighspeedActive_5.Location = New System.Drawing.Point(767, 464)
        Me.lbl_USIMasterHighspeedActive_5.Name = "lbl_USIMasterHighspeedActive_5"
        Me.lbl_USIMasterHighspeedActive_5.Size = New System.Drawing.Size(102, 18)
        Me.lbl_USIMasterHighspeedActive_5.TabIndex = 226
        Me.lbl_USIMasterHighspeedActive_5.Text = "Master 5"
        Me.lbl_USIMasterHighspeedActive_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_USIMasterHighspeedActive_4
        '
        Me.lbl_USIMasterHighspeedActive_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_USIMasterHighspeedActive_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_USIMasterHighspeedActive_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USIMasterHighspeedActive_4.Location = New System.Drawing.Point(767, 438)
        Me.lbl_USIMasterHighspeedActive_4.Name = "lbl_USIMasterHighspeedActive_4"
        Me.lbl_USIMasterHighspeedActive_4.Size = New System.Drawing.Size(102, 18)
        Me.lbl_USIMasterHighspeedActive_4.TabIndex = 226
        Me.lbl_USIMasterHighspeedActive_4.Text = "Master 4"
        Me.lbl_USIMasterHighspeedActive_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_USIMasterHighspeedActive_3
        '
        Me.lbl_USIMasterHighspeedActive_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_USIMasterHighspeedActive_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_USIMasterHighspeedActive_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USIMasterHighspeedActive_3.Location = New System.Drawing.Point(767, 412)
        Me.lbl_USIMasterHighspeedActive_3.Name = "lbl_USIMasterHighspeedActive_3"
        Me.lbl_USIMasterHighspeedActive_3.Size = New System.Drawing.Size(102, 18)
        Me.lbl_USIMasterHighspeedActive_3.TabIndex = 226
        Me.lbl_USIMasterHighspeedActive_3.Text = "Master 3"
        Me.lbl_USIMasterHighspeedActive_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_USIMasterHighspeedActive_2
        '
        Me.lbl_USIMasterHighspeedActive_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_USIMasterHighspeedActive_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_USIMasterHighspeedActive_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USIMasterHighspeedActive_2.Location = New System.Drawing.Point(767, 386)
        Me.lbl_USIMasterHighspeedActive_2.Name = "lbl_USIMasterHighspeedActive_2"
        Me.lbl_USIMasterHighspeedActive_2.Size = New System.Drawing.Size(102, 18)
        Me.lbl_USIMasterHighspeedActive_2.TabIndex = 226
        Me.lbl_USIMasterHighspeedActive_2.Text = "Master 2"
        Me.lbl_USIMasterHighspeedActive_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter

        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub

End Class
End Namespace
