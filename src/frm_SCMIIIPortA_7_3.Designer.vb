Namespace Power_Config_Advanced
Partial Class frm_SCMIIIPortA_7_3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Tab_Control_Select = New System.Windows.Forms.TabControl()
        TabEnvironmentData = New System.Windows.Forms.TabPage()
        Label189 = New System.Windows.Forms.Label()
        Label188 = New System.Windows.Forms.Label()
        Label184 = New System.Windows.Forms.Label()
        Label49 = New System.Windows.Forms.Label()
        Label186 = New System.Windows.Forms.Label()
        Label187 = New System.Windows.Forms.Label()
        lbl_StatusTripLine4 = New System.Windows.Forms.Label()
        lbl_StatusTripLine3 = New System.Windows.Forms.Label()
        lbl_StatusTripLine2 = New System.Windows.Forms.Label()
        lbl_StatusTripLine1 = New System.Windows.Forms.Label()
        lbl_ModuleDigitalPowerPos12_0V = New System.Windows.Forms.Label()
        Label185 = New System.Windows.Forms.Label()
        lbl_CommandOut = New System.Windows.Forms.Label()
        tbo_HighspeedADCNameCh34 = New System.Windows.Forms.TextBox()
        tbo_HighspeedADCNameCh12 = New System.Windows.Forms.TextBox()
        tbo_Comparator_Name_CH6 = New System.Windows.Forms.TextBox()
        tbo_Comparator_Name_CH4 = New System.Windows.Forms.TextBox()
        tbo_Comparator_Name_CH2 = New System.Windows.Forms.TextBox()
        tbo_Comparator_Name_CH7 = New System.Windows.Forms.TextBox()
        tbo_Comparator_Name_CH5 = New System.Windows.Forms.TextBox()
        tbo_Comparator_Name_CH3 = New System.Windows.Forms.TextBox()
        tbo_Comparator_Name_CH1 = New System.Windows.Forms.TextBox()
        lbl_HsADC2Value2 = New System.Windows.Forms.Label()
        lbl_HsADC2Value1 = New System.Windows.Forms.Label()
        lbl_HsADC1Value1 = New System.Windows.Forms.Label()
        lbl_HsADC1Value2 = New System.Windows.Forms.Label()
        Label177 = New System.Windows.Forms.Label()
        tbo_ModuleName = New System.Windows.Forms.TextBox()
        chk_EnvironmentLiveView = New System.Windows.Forms.CheckBox()
        Label52 = New System.Windows.Forms.Label()
        Label51 = New System.Windows.Forms.Label()
        Label50 = New System.Windows.Forms.Label()
        Label48 = New System.Windows.Forms.Label()
        Label47 = New System.Windows.Forms.Label()
        Label46 = New System.Windows.Forms.Label()
        Label45 = New System.Windows.Forms.Label()
        lbl_Parameter = New System.Windows.Forms.Label()
        lbl_ModuleReady = New System.Windows.Forms.Label()
        lbl_Warnings = New System.Windows.Forms.Label()
        lbl_USISlaveHighspeedActive_6 = New System.Windows.Forms.Label()
        lbl_USISlaveHighspeedActive_5 = New System.Windows.Forms.Label()
        lbl_USISlaveHighspeedActive_2 = New System.Windows.Forms.Label()
        lbl_USISlaveHighspeedActive_1 = New System.Windows.Forms.Label()
        lbl_USIMasterHighspeedActive_6 = New System.Windows.Forms.Label()
        lbl_USIMasterHighspeedActive_5 = New System.Windows.Forms.Label()
        lbl_USIMasterHighspeedActive_4 = New System.Windows.Forms.Label()
        lbl_USIMasterHighspeedActive_3 = New System.Windows.Forms.Label()
        lbl_USIMasterHighspeedActive_2 = New System.Windows.Forms.Label()
        lbl_USIMasterHighspeedActive_1 = New System.Windows.Forms.Label()
        lbl_Errors = New System.Windows.Forms.Label()
        lbl_ControllerEnable = New System.Windows.Forms.Label()
        lbl_CheckSumm = New System.Windows.Forms.Label()
        lbl_NoInterlock = New System.Windows.Forms.Label()
        lbl_PowerSupplyStatus = New System.Windows.Forms.Label()
        lbl_ComparatorModuleNegThresholdValue6 = New System.Windows.Forms.Label()
        lbl_ComparatorModuleDirectValue6 = New System.Windows.Forms.Label()
        lbl_ComparatorModuleFilterValue6 = New System.Windows.Forms.Label()
        lbl_ComparatorModulePosThresholdValue6 = New System.Windows.Forms.Label()
        chk_AddConfigurationToParameters = New System.Windows.Forms.CheckBox()
        Label7 = New System.Windows.Forms.Label()
        Label8 = New System.Windows.Forms.Label()
        Label9 = New System.Windows.Forms.Label()
        Label10 = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        lbl_ComparatorModuleNegThresholdValue4 = New System.Windows.Forms.Label()
        lbl_ComparatorModuleDirectValue4 = New System.Windows.Forms.Label()
        lbl_ComparatorModuleFilterValue4 = New System.Windows.Forms.Label()
        lbl_ComparatorModulePosThresholdValue4 = New System.Windows.Forms.Label()
        lbl_ComparatorModuleNegThresholdValue3 = New System.Windows.Forms.Label()
        lbl_ComparatorModuleDirectValue3 = New System.Windows.Forms.Label()
        lbl_ComparatorModuleFilterValue3 = New System.Windows.Forms.Label()
        lbl_ComparatorModulePosThresholdValue3 = New System.Windows.Forms.Label()
        lbl_ComparatorModuleNegThresholdValue2 = New System.Windows.Forms.Label()
        lbl_ComparatorModuleDirectValue2 = New System.Windows.Forms.Label()
        lbl_ComparatorModuleFilterValue2 = New System.Windows.Forms.Label()
        lbl_ComparatorModulePosThresholdValue2 = New System.Windows.Forms.Label()
        lbl_ComparatorModuleNegThresholdValue1 = New System.Windows.Forms.Label()
        lbl_ComparatorModuleDirectValue1 = New System.Windows.Forms.Label()
        lbl_ComparatorModuleFilterValue1 = New System.Windows.Forms.Label()
        lbl_ComparatorModulePosThresholdValue1 = New System.Windows.Forms.Label()
        lbl_ComparatorModuleNegThresholdValue7 = New System.Windows.Forms.Label()
        lbl_ComparatorModuleNegThresholdValue5 = New System.Windows.Forms.Label()
        lbl_ComparatorModuleDirectValue7 = New System.Windows.Forms.Label()
        lbl_ComparatorModuleDirectValue5 = New System.Windows.Forms.Label()
        lbl_ComparatorModuleFilterValue7 = New System.Windows.Forms.Label()
        lbl_ComparatorModulePosThresholdValue7 = New System.Windows.Forms.Label()
        lbl_ComparatorModuleFilterValue5 = New System.Windows.Forms.Label()
        lbl_ComparatorModulePosThresholdValue5 = New System.Windows.Forms.Label()
        lbl_EnvironmentTemperatureValue = New System.Windows.Forms.Label()
        lbl_RegulatorTemperatureValue = New System.Windows.Forms.Label()
        lbl_FPGATemperatureValue = New System.Windows.Forms.Label()
        lbl_ModuleDigitalPowerPos1_2V = New System.Windows.Forms.Label()
        lbl_ModuleDigitalPowerPos2_5V = New System.Windows.Forms.Label()
        lbl_ModuleAnalogPowerPos12_0V = New System.Windows.Forms.Label()
        lbl_ModuleDigitalPowerPos3_3V = New System.Windows.Forms.Label()
        lbl_ModuleAnalogPowerNeg12_0V = New System.Windows.Forms.Label()
        lbl_ModuleDigitalPowerPos5_0V = New System.Windows.Forms.Label()
        lbl_ModuleAnalogPowerPos2_75V = New System.Windows.Forms.Label()
        Label22 = New System.Windows.Forms.Label()
        Label23 = New System.Windows.Forms.Label()
        Label24 = New System.Windows.Forms.Label()
        Label25 = New System.Windows.Forms.Label()
        Label27 = New System.Windows.Forms.Label()
        Label28 = New System.Windows.Forms.Label()
        Label29 = New System.Windows.Forms.Label()
        Label6 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        PictureBox1 = New System.Windows.Forms.PictureBox()
        TabInterlockConfiguration = New System.Windows.Forms.TabPage()
        btn_WriteInterlockMasksConfigurationIntoModuleRAM = New System.Windows.Forms.Button()
        lbl_DigitalFilterValue = New System.Windows.Forms.Label()
        cbo_DigFilterDelay = New System.Windows.Forms.ComboBox()
        InterlocklistControl = New ACU_Controls.InterlocklistControlVII_7_1()
        btn_ResetInterlockSettingsToDdefaultValues = New System.Windows.Forms.Button()
        TabControllerConfiguration = New System.Windows.Forms.TabPage()
        MuxControlController1SetValue = New ACU_Controls.MuxControl()
        MuxControlController1ActualValue = New ACU_Controls.MuxControl()
        MuxControlController2SetValue = New ACU_Controls.MuxControl()
        MuxControlController2ActualValue = New ACU_Controls.MuxControl()
        MuxControlController1Adder2Mux2 = New ACU_Controls.MuxControl()
        MuxControlController1Adder2Mux1 = New ACU_Controls.MuxControl()
        MuxControlController1Adder1Mux2 = New ACU_Controls.MuxControl()
        MuxControlController1Adder1Mux1 = New ACU_Controls.MuxControl()
        MuxControlController2Adder2Mux2 = New ACU_Controls.MuxControl()
        MuxControlController2Adder2Mux1 = New ACU_Controls.MuxControl()
        MuxControlController2Adder1Mux2 = New ACU_Controls.MuxControl()
        MuxControlController2Adder1Mux1 = New ACU_Controls.MuxControl()
        mux_ADCValAsSetVal_C1 = New ACU_Controls.MuxControl()
        mux_ADCValAsActVal_C1 = New ACU_Controls.MuxControl()
        mux_ADCValAsSetVal_C2 = New ACU_Controls.MuxControl()
        mux_ADCValAsActVal_C2 = New ACU_Controls.MuxControl()
        lbl_ADCValAsActValue_C1 = New System.Windows.Forms.Label()
        lbl_ADCValAsSetValue_C1 = New System.Windows.Forms.Label()
        lbl_ADCValAsActValue_C2 = New System.Windows.Forms.Label()
        lbl_ADCValAsSetValue_C2 = New System.Windows.Forms.Label()
        Label205 = New System.Windows.Forms.Label()
        Label204 = New System.Windows.Forms.Label()
        Label203 = New System.Windows.Forms.Label()
        Label202 = New System.Windows.Forms.Label()
        Label133 = New System.Windows.Forms.Label()
        Label201 = New System.Windows.Forms.Label()
        Label132 = New System.Windows.Forms.Label()
        Label12 = New System.Windows.Forms.Label()
        Label200 = New System.Windows.Forms.Label()
        Label199 = New System.Windows.Forms.Label()
        Label13 = New System.Windows.Forms.Label()
        Label11 = New System.Windows.Forms.Label()
        Label197 = New System.Windows.Forms.Label()
        Label151 = New System.Windows.Forms.Label()
        Label190 = New System.Windows.Forms.Label()
        chk_ControllerLiveView = New System.Windows.Forms.CheckBox()
        btn_Controller_2_Adder_Out = New System.Windows.Forms.Button()
        btn_Controller_1_Adder_Out = New System.Windows.Forms.Button()
        Label119 = New System.Windows.Forms.Label()
        Label120 = New System.Windows.Forms.Label()
        Label121 = New System.Windows.Forms.Label()
        Label122 = New System.Windows.Forms.Label()
        Label124 = New System.Windows.Forms.Label()
        Label125 = New System.Windows.Forms.Label()
        Label126 = New System.Windows.Forms.Label()
        Label127 = New System.Windows.Forms.Label()
        Label128 = New System.Windows.Forms.Label()
        Label129 = New System.Windows.Forms.Label()
        Label130 = New System.Windows.Forms.Label()
        Label131 = New System.Windows.Forms.Label()
        Label134 = New System.Windows.Forms.Label()
        Label135 = New System.Windows.Forms.Label()
        Label136 = New System.Windows.Forms.Label()
        Label146 = New System.Windows.Forms.Label()
        Label147 = New System.Windows.Forms.Label()
        Label148 = New System.Windows.Forms.Label()
        Label149 = New System.Windows.Forms.Label()
        Label150 = New System.Windows.Forms.Label()
        Label18 = New System.Windows.Forms.Label()
        Label21 = New System.Windows.Forms.Label()
        Label26 = New System.Windows.Forms.Label()
        Label30 = New System.Windows.Forms.Label()
        Label31 = New System.Windows.Forms.Label()
        Label36 = New System.Windows.Forms.Label()
        Label118 = New System.Windows.Forms.Label()
        Label117 = New System.Windows.Forms.Label()
        Label116 = New System.Windows.Forms.Label()
        Label115 = New System.Windows.Forms.Label()
        Label114 = New System.Windows.Forms.Label()
        Label113 = New System.Windows.Forms.Label()
        Label112 = New System.Windows.Forms.Label()
        Label110 = New System.Windows.Forms.Label()
        lbl_BlockingTimeForReclosing = New System.Windows.Forms.Label()
        lbl_BlockingTimeBeforeControllerEnables = New System.Windows.Forms.Label()
        lbl_ChargingTimeForTheCapacitorBank = New System.Windows.Forms.Label()
        Label44 = New System.Windows.Forms.Label()
        chk_SourceThreePhaseSync = New System.Windows.Forms.CheckBox()
        tbo_BlockingTimeForReclosing = New System.Windows.Forms.TextBox()
        tbo_BlockingTimeBeforeControllerEnables = New System.Windows.Forms.TextBox()
        tbo_ChargingTimeForTheCapacitorBank = New System.Windows.Forms.TextBox()
        tbo_WaitTime2Value = New System.Windows.Forms.TextBox()
        btn_WriteParametersIntoRAM = New System.Windows.Forms.Button()
        btn_ControllerConfiguration_SendSetValueD = New System.Windows.Forms.Button()
        tbo_SetValueD = New System.Windows.Forms.TextBox()
        btn_ControllerConfiguration_SendSetValueC = New System.Windows.Forms.Button()
        tbo_SetValueC = New System.Windows.Forms.TextBox()
        btn_ControllerConfiguration_SendSetValueB = New System.Windows.Forms.Button()
        btn_ControllerConfiguration_SendSetValueA = New System.Windows.Forms.Button()
        tbo_SetValueA = New System.Windows.Forms.TextBox()
        tbo_SetValueB = New System.Windows.Forms.TextBox()
        Label43 = New System.Windows.Forms.Label()
        Label42 = New System.Windows.Forms.Label()
        Label41 = New System.Windows.Forms.Label()
        Label40 = New System.Windows.Forms.Label()
        Label39 = New System.Windows.Forms.Label()
        Label20 = New System.Windows.Forms.Label()
        Label19 = New System.Windows.Forms.Label()
        Label17 = New System.Windows.Forms.Label()
        Label14 = New System.Windows.Forms.Label()
        Label38 = New System.Windows.Forms.Label()
        Label35 = New System.Windows.Forms.Label()
        Label37 = New System.Windows.Forms.Label()
        Label32 = New System.Windows.Forms.Label()
        Label33 = New System.Windows.Forms.Label()
        Label34 = New System.Windows.Forms.Label()
        Label15 = New System.Windows.Forms.Label()
        Label16 = New System.Windows.Forms.Label()
        Label63 = New System.Windows.Forms.Label()
        chk_ExtBoardD14Mode = New System.Windows.Forms.CheckBox()
        StaticConverterControl1 = New ACU_Controls.StaticConverterControl()
        Adder2Controller2Control = New ACU_Controls.MinMaxControl()
        Adder1Controller2Control = New ACU_Controls.MinMaxControl()
        Adder2Controller1Control = New ACU_Controls.MinMaxControl()
        Adder1Controller1Control = New ACU_Controls.MinMaxControl()
        DifferenceMultiplierController2 = New ACU_Controls.DifferenceMultiplierControl()
        PiController2Control = New ACU_Controls.PIControllerControl_7_1()
        TimingVoltageControl = New ACU_Controls.ValueControl()
        DifferenceMultiplierController1 = New ACU_Controls.DifferenceMultiplierControl()
        PiController1Control = New ACU_Controls.PIControllerControl_7_1()
        TabHighspeedConfiguartion = New System.Windows.Forms.TabPage()
        HighspeedInputMuxControl1 = New ACU_Controls.MuxControl()
        HighspeedOutputMuxControl1 = New ACU_Controls.MuxControl()
        HighSpeedReturnChannelPreMuxOut1 = New ACU_Controls.MuxControl()
        HighSpeedReturnChannelPreMuxOut2 = New ACU_Controls.MuxControl()
        HighspeedInputMuxControl2 = New ACU_Controls.MuxControl()
        HighspeedOutputMuxControl2 = New ACU_Controls.MuxControl()
        HighspeedInputMuxControl3 = New ACU_Controls.MuxControl()
        HighspeedOutputMuxControl3 = New ACU_Controls.MuxControl()
        HighspeedInputMuxControl4 = New ACU_Controls.MuxControl()
        HighspeedOutputMuxControl4 = New ACU_Controls.MuxControl()
        BtB_SlaveToMasterMuxControl1 = New ACU_Controls.MuxControl()
        BtB_ADCSlaveToMasterMuxControl1 = New ACU_Controls.MuxControl()
        BtB_ADCSlaveToMasterMuxControl2 = New ACU_Controls.MuxControl()
        BtB_SlaveToMasterMuxControl2 = New ACU_Controls.MuxControl()
        BtB_SlaveToMasterMuxControl3 = New ACU_Controls.MuxControl()
        BtB_SlaveToMasterMuxControl4 = New ACU_Controls.MuxControl()
        BtB_MasterToSlaveMuxControl1 = New ACU_Controls.MuxControl()
        BtB_ADCMasterToSlaveMuxControl1 = New ACU_Controls.MuxControl()
        BtB_ADCMasterToSlaveMuxControl2 = New ACU_Controls.MuxControl()
        BtB_MasterToSlaveMuxControl2 = New ACU_Controls.MuxControl()
        BtB_MasterToSlaveMuxControl3 = New ACU_Controls.MuxControl()
        BtB_MasterToSlaveMuxControl4 = New ACU_Controls.MuxControl()
        btn_WrHS_Param = New System.Windows.Forms.Button()
        lbl_HS_DataConnectionSetting = New System.Windows.Forms.Label()
        Label196 = New System.Windows.Forms.Label()
        Label195 = New System.Windows.Forms.Label()
        btn_DefineHS_DummyModuleUSI2 = New System.Windows.Forms.Button()
        Label144 = New System.Windows.Forms.Label()
        Label145 = New System.Windows.Forms.Label()
        Label172 = New System.Windows.Forms.Label()
        Label173 = New System.Windows.Forms.Label()
        Label58 = New System.Windows.Forms.Label()
        Label143 = New System.Windows.Forms.Label()
        Label111 = New System.Windows.Forms.Label()
        Label108 = New System.Windows.Forms.Label()
        Label109 = New System.Windows.Forms.Label()
        Label191 = New System.Windows.Forms.Label()
        Label192 = New System.Windows.Forms.Label()
        Label219 = New System.Windows.Forms.Label()
        lbl_USIHighSpeedConfiguration_BoradToBoardConnection = New System.Windows.Forms.Label()
        Label107 = New System.Windows.Forms.Label()
        Label106 = New System.Windows.Forms.Label()
        Label104 = New System.Windows.Forms.Label()
        Label103 = New System.Windows.Forms.Label()
        Label102 = New System.Windows.Forms.Label()
        Label85 = New System.Windows.Forms.Label()
        lbl_ReceivedHighSpeedData = New System.Windows.Forms.Label()
        lbl_USIHighSpeedConfiguration_ClassicUSIConnection = New System.Windows.Forms.Label()
        btn_StartUSIRescan = New System.Windows.Forms.Button()
        Label152 = New System.Windows.Forms.Label()
        Label153 = New System.Windows.Forms.Label()
        Label154 = New System.Windows.Forms.Label()
        Label155 = New System.Windows.Forms.Label()
        Label156 = New System.Windows.Forms.Label()
        Label157 = New System.Windows.Forms.Label()
        Label158 = New System.Windows.Forms.Label()
        Label159 = New System.Windows.Forms.Label()
        Label160 = New System.Windows.Forms.Label()
        Label161 = New System.Windows.Forms.Label()
        Label162 = New System.Windows.Forms.Label()
        Label163 = New System.Windows.Forms.Label()
        btn_SendingHS_B2B_Master2Slave_USI6 = New System.Windows.Forms.Button()
        btn_SendingHS_B2B_Master2Slave_USI5 = New System.Windows.Forms.Button()
        Label164 = New System.Windows.Forms.Label()
        Label165 = New System.Windows.Forms.Label()
        Label166 = New System.Windows.Forms.Label()
        Label167 = New System.Windows.Forms.Label()
        Label168 = New System.Windows.Forms.Label()
        Label169 = New System.Windows.Forms.Label()
        Label170 = New System.Windows.Forms.Label()
        Label171 = New System.Windows.Forms.Label()
        Label176 = New System.Windows.Forms.Label()
        btn_SendingHS_USI1 = New System.Windows.Forms.Button()
        Label105 = New System.Windows.Forms.Label()
        Label92 = New System.Windows.Forms.Label()
        Label93 = New System.Windows.Forms.Label()
        Label94 = New System.Windows.Forms.Label()
        Label95 = New System.Windows.Forms.Label()
        Label96 = New System.Windows.Forms.Label()
        Label97 = New System.Windows.Forms.Label()
        Label98 = New System.Windows.Forms.Label()
        Label99 = New System.Windows.Forms.Label()
        Label91 = New System.Windows.Forms.Label()
        Label90 = New System.Windows.Forms.Label()
        Label89 = New System.Windows.Forms.Label()
        Label83 = New System.Windows.Forms.Label()
        Label71 = New System.Windows.Forms.Label()
        Label82 = New System.Windows.Forms.Label()
        Label59 = New System.Windows.Forms.Label()
        Label88 = New System.Windows.Forms.Label()
        Label87 = New System.Windows.Forms.Label()
        Label86 = New System.Windows.Forms.Label()
        Label81 = New System.Windows.Forms.Label()
        Label70 = New System.Windows.Forms.Label()
        Label80 = New System.Windows.Forms.Label()
        Label60 = New System.Windows.Forms.Label()
        btn_SendingHS_B2B_Slave2Master_USI6 = New System.Windows.Forms.Button()
        btn_SendingHS_USI2 = New System.Windows.Forms.Button()
        btn_SendingHS_B2B_Slave2Master_USI5 = New System.Windows.Forms.Button()
        Label79 = New System.Windows.Forms.Label()
        Label69 = New System.Windows.Forms.Label()
        Label78 = New System.Windows.Forms.Label()
        Label61 = New System.Windows.Forms.Label()
        Label77 = New System.Windows.Forms.Label()
        Label68 = New System.Windows.Forms.Label()
        Label76 = New System.Windows.Forms.Label()
        Label75 = New System.Windows.Forms.Label()
        Label62 = New System.Windows.Forms.Label()
        Label67 = New System.Windows.Forms.Label()
        Label74 = New System.Windows.Forms.Label()
        Label84 = New System.Windows.Forms.Label()
        Label73 = New System.Windows.Forms.Label()
        Label66 = New System.Windows.Forms.Label()
        Label72 = New System.Windows.Forms.Label()
        Label64 = New System.Windows.Forms.Label()
        Label65 = New System.Windows.Forms.Label()
        Label101 = New System.Windows.Forms.Label()
        Label100 = New System.Windows.Forms.Label()
        Label142 = New System.Windows.Forms.Label()
        Label141 = New System.Windows.Forms.Label()
        Label140 = New System.Windows.Forms.Label()
        Label57 = New System.Windows.Forms.Label()
        Label138 = New System.Windows.Forms.Label()
        Label139 = New System.Windows.Forms.Label()
        Label137 = New System.Windows.Forms.Label()
        Label56 = New System.Windows.Forms.Label()
        TabModuleConfiguration = New System.Windows.Forms.TabPage()
        mux_SignCompInput1 = New ACU_Controls.MuxControl()
        mux_SignCompInput2 = New ACU_Controls.MuxControl()
        MuxControlDAC4 = New ACU_Controls.MuxControl()
        MuxControlDAC1 = New ACU_Controls.MuxControl()
        MuxControlDAC2 = New ACU_Controls.MuxControl()
        MuxControlDAC3 = New ACU_Controls.MuxControl()
        Label123 = New System.Windows.Forms.Label()
        Label53 = New System.Windows.Forms.Label()
        lbl_DACOffset = New System.Windows.Forms.Label()
        tbo_DACGain_4 = New System.Windows.Forms.TextBox()
        tbo_DACGain_3 = New System.Windows.Forms.TextBox()
        tbo_DACGain_1 = New System.Windows.Forms.TextBox()
        tbo_DACGain_2 = New System.Windows.Forms.TextBox()
        Label54 = New System.Windows.Forms.Label()
        Label55 = New System.Windows.Forms.Label()
        Label178 = New System.Windows.Forms.Label()
        Label179 = New System.Windows.Forms.Label()
        tbo_DACOffset_4 = New System.Windows.Forms.TextBox()
        tbo_DACOffset_3 = New System.Windows.Forms.TextBox()
        tbo_DACOffset_1 = New System.Windows.Forms.TextBox()
        tbo_DACOffset_2 = New System.Windows.Forms.TextBox()
        btn_WriteModuleCfgTabParamIntoRAM = New System.Windows.Forms.Button()
        compCtrl_SignalsCompatator = New ACU_Controls.ComparatorControl()
        Label198 = New System.Windows.Forms.Label()
        lbl_SignComp_input2 = New System.Windows.Forms.Label()
        lbl_SignComp_input1 = New System.Windows.Forms.Label()
        lbl_SignalsComparator = New System.Windows.Forms.Label()
        Label174 = New System.Windows.Forms.Label()
        Label175 = New System.Windows.Forms.Label()
        Label193 = New System.Windows.Forms.Label()
        Label194 = New System.Windows.Forms.Label()
        btn_PrepareForReset = New System.Windows.Forms.Button()
        DeltaMult_SignComp = New ACU_Controls.DifferenceMultiplierControl()
        Timer100ms = New System.Windows.Forms.Timer(components)
        Tab_Control_Select.SuspendLayout()
        TabEnvironmentData.SuspendLayout()
        CType(PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        TabInterlockConfiguration.SuspendLayout()
        TabControllerConfiguration.SuspendLayout()
        TabHighspeedConfiguartion.SuspendLayout()
        TabModuleConfiguration.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tab_Control_Select
        '
        Tab_Control_Select.Controls.Add(TabEnvironmentData)
        Tab_Control_Select.Controls.Add(TabInterlockConfiguration)
        Tab_Control_Select.Controls.Add(TabControllerConfiguration)
        Tab_Control_Select.Controls.Add(TabHighspeedConfiguartion)
        Tab_Control_Select.Controls.Add(TabModuleConfiguration)
        Tab_Control_Select.Location = New System.Drawing.Point(12, 12)
        Tab_Control_Select.Name = "Tab_Control_Select"
        Tab_Control_Select.SelectedIndex = 0
        Tab_Control_Select.Size = New System.Drawing.Size(1260, 613)
        Tab_Control_Select.TabIndex = 115
        '
        'TabEnvironmentData
        '
        TabEnvironmentData.AutoScroll = True
        TabEnvironmentData.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        TabEnvironmentData.Controls.Add(Label189)
        TabEnvironmentData.Controls.Add(Label188)
        TabEnvironmentData.Controls.Add(Label184)
        TabEnvironmentData.Controls.Add(Label49)
        TabEnvironmentData.Controls.Add(Label186)
        TabEnvironmentData.Controls.Add(Label187)
        TabEnvironmentData.Controls.Add(lbl_StatusTripLine4)
        TabEnvironmentData.Controls.Add(lbl_StatusTripLine3)
        TabEnvironmentData.Controls.Add(lbl_StatusTripLine2)
        TabEnvironmentData.Controls.Add(lbl_StatusTripLine1)
        TabEnvironmentData.Controls.Add(lbl_ModuleDigitalPowerPos12_0V)
        TabEnvironmentData.Controls.Add(Label185)
        TabEnvironmentData.Controls.Add(lbl_CommandOut)
        TabEnvironmentData.Controls.Add(tbo_HighspeedADCNameCh34)
        TabEnvironmentData.Controls.Add(tbo_HighspeedADCNameCh12)
        TabEnvironmentData.Controls.Add(tbo_Comparator_Name_CH6)
        TabEnvironmentData.Controls.Add(tbo_Comparator_Name_CH4)
        TabEnvironmentData.Controls.Add(tbo_Comparator_Name_CH2)
        TabEnvironmentData.Controls.Add(tbo_Comparator_Name_CH7)
        TabEnvironmentData.Controls.Add(tbo_Comparator_Name_CH5)
        TabEnvironmentData.Controls.Add(tbo_Comparator_Name_CH3)
        TabEnvironmentData.Controls.Add(tbo_Comparator_Name_CH1)
        TabEnvironmentData.Controls.Add(lbl_HsADC2Value2)
        TabEnvironmentData.Controls.Add(lbl_HsADC2Value1)
        TabEnvironmentData.Controls.Add(lbl_HsADC1Value1)
        TabEnvironmentData.Controls.Add(lbl_HsADC1Value2)
        TabEnvironmentData.Controls.Add(Label177)
        TabEnvironmentData.Controls.Add(tbo_ModuleName)
        TabEnvironmentData.Controls.Add(chk_EnvironmentLiveView)
        TabEnvironmentData.Controls.Add(Label52)
        TabEnvironmentData.Controls.Add(Label51)
        TabEnvironmentData.Controls.Add(Label50)
        TabEnvironmentData.Controls.Add(Label48)
        TabEnvironmentData.Controls.Add(Label47)
        TabEnvironmentData.Controls.Add(Label46)
        TabEnvironmentData.Controls.Add(Label45)
        TabEnvironmentData.Controls.Add(lbl_Parameter)
        TabEnvironmentData.Controls.Add(lbl_ModuleReady)
        TabEnvironmentData.Controls.Add(lbl_Warnings)
        TabEnvironmentData.Controls.Add(lbl_USISlaveHighspeedActive_6)
        TabEnvironmentData.Controls.Add(lbl_USISlaveHighspeedActive_5)
        TabEnvironmentData.Controls.Add(lbl_USISlaveHighspeedActive_2)
        TabEnvironmentData.Controls.Add(lbl_USISlaveHighspeedActive_1)
        TabEnvironmentData.Controls.Add(lbl_USIMasterHighspeedActive_6)
        TabEnvironmentData.Controls.Add(lbl_USIMasterHighspeedActive_5)
        TabEnvironmentData.Controls.Add(lbl_USIMasterHighspeedActive_4)
        TabEnvironmentData.Controls.Add(lbl_USIMasterHighspeedActive_3)
        TabEnvironmentData.Controls.Add(lbl_USIMasterHighspeedActive_2)
        TabEnvironmentData.Controls.Add(lbl_USIMasterHighspeedActive_1)
        TabEnvironmentData.Controls.Add(lbl_Errors)
        TabEnvironmentData.Controls.Add(lbl_ControllerEnable)
        TabEnvironmentData.Controls.Add(lbl_CheckSumm)
        TabEnvironmentData.Controls.Add(lbl_NoInterlock)
        TabEnvironmentData.Controls.Add(lbl_PowerSupplyStatus)
        TabEnvironmentData.Controls.Add(lbl_ComparatorModuleNegThresholdValue6)
        TabEnvironmentData.Controls.Add(lbl_ComparatorModuleDirectValue6)
        TabEnvironmentData.Controls.Add(lbl_ComparatorModuleFilterValue6)
        TabEnvironmentData.Controls.Add(lbl_ComparatorModulePosThresholdValue6)
        TabEnvironmentData.Controls.Add(chk_AddConfigurationToParameters)
        TabEnvironmentData.Controls.Add(Label7)
        TabEnvironmentData.Controls.Add(Label8)
        TabEnvironmentData.Controls.Add(Label9)
        TabEnvironmentData.Controls.Add(Label10)
        TabEnvironmentData.Controls.Add(Label5)
        TabEnvironmentData.Controls.Add(Label4)
        TabEnvironmentData.Controls.Add(Label2)
        TabEnvironmentData.Controls.Add(Label1)
        TabEnvironmentData.Controls.Add(lbl_ComparatorModuleNegThresholdValue4)
        TabEnvironmentData.Controls.Add(lbl_ComparatorModuleDirectValue4)
        TabEnvironmentData.Controls.Add(lbl_ComparatorModuleFilterValue4)
        TabEnvironmentData.Controls.Add(lbl_ComparatorModulePosThresholdValue4)
        TabEnvironmentData.Controls.Add(lbl_ComparatorModuleNegThresholdValue3)
        TabEnvironmentData.Controls.Add(lbl_ComparatorModuleDirectValue3)
        TabEnvironmentData.Controls.Add(lbl_ComparatorModuleFilterValue3)
        TabEnvironmentData.Controls.Add(lbl_ComparatorModulePosThresholdValue3)
        TabEnvironmentData.Controls.Add(lbl_ComparatorModuleNegThresholdValue2)
        TabEnvironmentData.Controls.Add(lbl_ComparatorModuleDirectValue2)
        TabEnvironmentData.Controls.Add(lbl_ComparatorModuleFilterValue2)
        TabEnvironmentData.Controls.Add(lbl_ComparatorModulePosThresholdValue2)
        TabEnvironmentData.Controls.Add(lbl_ComparatorModuleNegThresholdValue1)
        TabEnvironmentData.Controls.Add(lbl_ComparatorModuleDirectValue1)
        TabEnvironmentData.Controls.Add(lbl_ComparatorModuleFilterValue1)
        TabEnvironmentData.Controls.Add(lbl_ComparatorModulePosThresholdValue1)
        TabEnvironmentData.Controls.Add(lbl_ComparatorModuleNegThresholdValue7)
        TabEnvironmentData.Controls.Add(lbl_ComparatorModuleNegThresholdValue5)
        TabEnvironmentData.Controls.Add(lbl_ComparatorModuleDirectValue7)
        TabEnvironmentData.Controls.Add(lbl_ComparatorModuleDirectValue5)
        TabEnvironmentData.Controls.Add(lbl_ComparatorModuleFilterValue7)
        TabEnvironmentData.Controls.Add(lbl_ComparatorModulePosThresholdValue7)
        TabEnvironmentData.Controls.Add(lbl_ComparatorModuleFilterValue5)
        TabEnvironmentData.Controls.Add(lbl_ComparatorModulePosThresholdValue5)
        TabEnvironmentData.Controls.Add(lbl_EnvironmentTemperatureValue)
        TabEnvironmentData.Controls.Add(lbl_RegulatorTemperatureValue)
        TabEnvironmentData.Controls.Add(lbl_FPGATemperatureValue)
        TabEnvironmentData.Controls.Add(lbl_ModuleDigitalPowerPos1_2V)
        TabEnvironmentData.Controls.Add(lbl_ModuleDigitalPowerPos2_5V)
        TabEnvironmentData.Controls.Add(lbl_ModuleAnalogPowerPos12_0V)
        TabEnvironmentData.Controls.Add(lbl_ModuleDigitalPowerPos3_3V)
        TabEnvironmentData.Controls.Add(lbl_ModuleAnalogPowerNeg12_0V)
        TabEnvironmentData.Controls.Add(lbl_ModuleDigitalPowerPos5_0V)
        TabEnvironmentData.Controls.Add(lbl_ModuleAnalogPowerPos2_75V)
        TabEnvironmentData.Controls.Add(Label22)
        TabEnvironmentData.Controls.Add(Label23)
        TabEnvironmentData.Controls.Add(Label24)
        TabEnvironmentData.Controls.Add(Label25)
        TabEnvironmentData.Controls.Add(Label27)
        TabEnvironmentData.Controls.Add(Label28)
        TabEnvironmentData.Controls.Add(Label29)
        TabEnvironmentData.Controls.Add(Label6)
        TabEnvironmentData.Controls.Add(Label3)
        TabEnvironmentData.Controls.Add(PictureBox1)
        TabEnvironmentData.Location = New System.Drawing.Point(4, 22)
        TabEnvironmentData.Name = "TabEnvironmentData"
        TabEnvironmentData.Padding = New System.Windows.Forms.Padding(3)
        TabEnvironmentData.Size = New System.Drawing.Size(1252, 587)
        TabEnvironmentData.TabIndex = 0
        TabEnvironmentData.Text = "Environment Data"
        '
        'Label189
        '
        Label189.Location = New System.Drawing.Point(773, 324)
        Label189.Name = "Label189"
        Label189.Size = New System.Drawing.Size(96, 13)
        Label189.TabIndex = 268
        Label189.Text = "HS CH3+4 / X36"
        Label189.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label188
        '
        Label188.Location = New System.Drawing.Point(767, 24)
        Label188.Name = "Label188"
        Label188.Size = New System.Drawing.Size(96, 13)
        Label188.TabIndex = 267
        Label188.Text = "HS CH1+2 / X13"
        Label188.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label184
        '
        Label184.Location = New System.Drawing.Point(711, 103)
        Label184.Name = "Label184"
        Label184.Size = New System.Drawing.Size(72, 13)
        Label184.TabIndex = 266
        Label184.Text = "HS 1 value 2"
        '
        'Label49
        '
        Label49.Location = New System.Drawing.Point(711, 82)
        Label49.Name = "Label49"
        Label49.Size = New System.Drawing.Size(72, 13)
        Label49.TabIndex = 265
        Label49.Text = "HS 1 value 1"
        '
        'Label186
        '
        Label186.Location = New System.Drawing.Point(711, 254)
        Label186.Name = "Label186"
        Label186.Size = New System.Drawing.Size(72, 13)
        Label186.TabIndex = 264
        Label186.Text = "HS 2 value 2"
        '
        'Label187
        '
        Label187.Location = New System.Drawing.Point(711, 233)
        Label187.Name = "Label187"
        Label187.Size = New System.Drawing.Size(72, 13)
        Label187.TabIndex = 263
        Label187.Text = "HS 2 value 1"
        '
        'lbl_StatusTripLine4
        '
        lbl_StatusTripLine4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        lbl_StatusTripLine4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        lbl_StatusTripLine4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_StatusTripLine4.Location = New System.Drawing.Point(294, 214)
        lbl_StatusTripLine4.Name = "lbl_StatusTripLine4"
        lbl_StatusTripLine4.Size = New System.Drawing.Size(102, 18)
        lbl_StatusTripLine4.TabIndex = 262
        lbl_StatusTripLine4.Text = "TripLine 4"
        lbl_StatusTripLine4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_StatusTripLine3
        '
        lbl_StatusTripLine3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        lbl_StatusTripLine3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        lbl_StatusTripLine3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_StatusTripLine3.Location = New System.Drawing.Point(294, 192)
        lbl_StatusTripLine3.Name = "lbl_StatusTripLine3"
        lbl_StatusTripLine3.Size = New System.Drawing.Size(102, 18)
        lbl_StatusTripLine3.TabIndex = 260
        lbl_StatusTripLine3.Text = "TripLine 3"
        lbl_StatusTripLine3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_StatusTripLine2
        '
        lbl_StatusTripLine2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        lbl_StatusTripLine2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        lbl_StatusTripLine2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_StatusTripLine2.Location = New System.Drawing.Point(294, 170)
        lbl_StatusTripLine2.Name = "lbl_StatusTripLine2"
        lbl_StatusTripLine2.Size = New System.Drawing.Size(102, 18)
        lbl_StatusTripLine2.TabIndex = 259
        lbl_StatusTripLine2.Text = "TripLine 2"
        lbl_StatusTripLine2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_StatusTripLine1
        '
        lbl_StatusTripLine1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        lbl_StatusTripLine1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        lbl_StatusTripLine1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_StatusTripLine1.Location = New System.Drawing.Point(294, 148)
        lbl_StatusTripLine1.Name = "lbl_StatusTripLine1"
        lbl_StatusTripLine1.Size = New System.Drawing.Size(102, 18)
        lbl_StatusTripLine1.TabIndex = 261
        lbl_StatusTripLine1.Text = "TripLine 1"
        lbl_StatusTripLine1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos12_0V
        '
        lbl_ModuleDigitalPowerPos12_0V.BackColor = System.Drawing.Color.White
        lbl_ModuleDigitalPowerPos12_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        lbl_ModuleDigitalPowerPos12_0V.Location = New System.Drawing.Point(274, 398)
        lbl_ModuleDigitalPowerPos12_0V.Name = "lbl_ModuleDigitalPowerPos12_0V"
        lbl_ModuleDigitalPowerPos12_0V.Size = New System.Drawing.Size(58, 20)
        lbl_ModuleDigitalPowerPos12_0V.TabIndex = 249
        lbl_ModuleDigitalPowerPos12_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label185
        '
        Label185.AutoSize = True
        Label185.Location = New System.Drawing.Point(233, 402)
        Label185.Name = "Label185"
        Label185.Size = New System.Drawing.Size(41, 13)
        Label185.TabIndex = 250
        Label185.Text = "+12,0V"
        '
        'lbl_CommandOut
        '
        lbl_CommandOut.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        lbl_CommandOut.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        lbl_CommandOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_CommandOut.Location = New System.Drawing.Point(911, 386)
        lbl_CommandOut.Name = "lbl_CommandOut"
        lbl_CommandOut.Size = New System.Drawing.Size(215, 18)
        lbl_CommandOut.TabIndex = 248
        lbl_CommandOut.Text = "- - -"
        lbl_CommandOut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbo_HighspeedADCNameCh34
        '
        tbo_HighspeedADCNameCh34.BackColor = System.Drawing.Color.Gainsboro
        tbo_HighspeedADCNameCh34.Location = New System.Drawing.Point(788, 52)
        tbo_HighspeedADCNameCh34.Name = "tbo_HighspeedADCNameCh34"
        tbo_HighspeedADCNameCh34.Size = New System.Drawing.Size(50, 20)
        tbo_HighspeedADCNameCh34.TabIndex = 247
        '
        'tbo_HighspeedADCNameCh12
        '
        tbo_HighspeedADCNameCh12.BackColor = System.Drawing.Color.Gainsboro
        tbo_HighspeedADCNameCh12.Location = New System.Drawing.Point(795, 287)
        tbo_HighspeedADCNameCh12.Name = "tbo_HighspeedADCNameCh12"
        tbo_HighspeedADCNameCh12.Size = New System.Drawing.Size(50, 20)
        tbo_HighspeedADCNameCh12.TabIndex = 246
        '
        'tbo_Comparator_Name_CH6
        '
        tbo_Comparator_Name_CH6.BackColor = System.Drawing.Color.Gainsboro
        tbo_Comparator_Name_CH6.Location = New System.Drawing.Point(1004, 290)
        tbo_Comparator_Name_CH6.Name = "tbo_Comparator_Name_CH6"
        tbo_Comparator_Name_CH6.Size = New System.Drawing.Size(50, 20)
        tbo_Comparator_Name_CH6.TabIndex = 244
        '
        'tbo_Comparator_Name_CH4
        '
        tbo_Comparator_Name_CH4.BackColor = System.Drawing.Color.Gainsboro
        tbo_Comparator_Name_CH4.Location = New System.Drawing.Point(938, 290)
        tbo_Comparator_Name_CH4.Name = "tbo_Comparator_Name_CH4"
        tbo_Comparator_Name_CH4.Size = New System.Drawing.Size(50, 20)
        tbo_Comparator_Name_CH4.TabIndex = 243
        '
        'tbo_Comparator_Name_CH2
        '
        tbo_Comparator_Name_CH2.BackColor = System.Drawing.Color.Gainsboro
        tbo_Comparator_Name_CH2.Location = New System.Drawing.Point(871, 290)
        tbo_Comparator_Name_CH2.Name = "tbo_Comparator_Name_CH2"
        tbo_Comparator_Name_CH2.Size = New System.Drawing.Size(50, 20)
        tbo_Comparator_Name_CH2.TabIndex = 242
        '
        'tbo_Comparator_Name_CH7
        '
        tbo_Comparator_Name_CH7.BackColor = System.Drawing.Color.Gainsboro
        tbo_Comparator_Name_CH7.Location = New System.Drawing.Point(1060, 47)
        tbo_Comparator_Name_CH7.Name = "tbo_Comparator_Name_CH7"
        tbo_Comparator_Name_CH7.Size = New System.Drawing.Size(50, 20)
        tbo_Comparator_Name_CH7.TabIndex = 241
        '
        'tbo_Comparator_Name_CH5
        '
        tbo_Comparator_Name_CH5.BackColor = System.Drawing.Color.Gainsboro
        tbo_Comparator_Name_CH5.Location = New System.Drawing.Point(1004, 47)
        tbo_Comparator_Name_CH5.Name = "tbo_Comparator_Name_CH5"
        tbo_Comparator_Name_CH5.Size = New System.Drawing.Size(50, 20)
        tbo_Comparator_Name_CH5.TabIndex = 240
        '
        'tbo_Comparator_Name_CH3
        '
        tbo_Comparator_Name_CH3.BackColor = System.Drawing.Color.Gainsboro
        tbo_Comparator_Name_CH3.Location = New System.Drawing.Point(937, 47)
        tbo_Comparator_Name_CH3.Name = "tbo_Comparator_Name_CH3"
        tbo_Comparator_Name_CH3.Size = New System.Drawing.Size(50, 20)
        tbo_Comparator_Name_CH3.TabIndex = 239
        '
        'tbo_Comparator_Name_CH1
        '
        tbo_Comparator_Name_CH1.BackColor = System.Drawing.Color.Gainsboro
        tbo_Comparator_Name_CH1.Location = New System.Drawing.Point(870, 47)
        tbo_Comparator_Name_CH1.Name = "tbo_Comparator_Name_CH1"
        tbo_Comparator_Name_CH1.Size = New System.Drawing.Size(50, 20)
        tbo_Comparator_Name_CH1.TabIndex = 238
        '
        'lbl_HsADC2Value2
        '
        lbl_HsADC2Value2.BackColor = System.Drawing.Color.Salmon
        lbl_HsADC2Value2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        lbl_HsADC2Value2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        lbl_HsADC2Value2.Location = New System.Drawing.Point(789, 102)
        lbl_HsADC2Value2.Name = "lbl_HsADC2Value2"
        lbl_HsADC2Value2.Size = New System.Drawing.Size(50, 16)
        lbl_HsADC2Value2.TabIndex = 237
        lbl_HsADC2Value2.Text = " - - - "
        lbl_HsADC2Value2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_HsADC2Value1
        '
        lbl_HsADC2Value1.BackColor = System.Drawing.Color.Salmon
        lbl_HsADC2Value1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        lbl_HsADC2Value1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        lbl_HsADC2Value1.Location = New System.Drawing.Point(789, 82)
        lbl_HsADC2Value1.Name = "lbl_HsADC2Value1"
        lbl_HsADC2Value1.Size = New System.Drawing.Size(50, 16)
        lbl_HsADC2Value1.TabIndex = 236
        lbl_HsADC2Value1.Text = " - - - "
        lbl_HsADC2Value1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_HsADC1Value1
        '
        lbl_HsADC1Value1.BackColor = System.Drawing.Color.Salmon
        lbl_HsADC1Value1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        lbl_HsADC1Value1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        lbl_HsADC1Value1.Location = New System.Drawing.Point(789, 235)
        lbl_HsADC1Value1.Name = "lbl_HsADC1Value1"
        lbl_HsADC1Value1.Size = New System.Drawing.Size(50, 16)
        lbl_HsADC1Value1.TabIndex = 235
        lbl_HsADC1Value1.Text = " - - - "
        lbl_HsADC1Value1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_HsADC1Value2
        '
        lbl_HsADC1Value2.BackColor = System.Drawing.Color.Salmon
        lbl_HsADC1Value2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        lbl_HsADC1Value2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        lbl_HsADC1Value2.Location = New System.Drawing.Point(789, 255)
        lbl_HsADC1Value2.Name = "lbl_HsADC1Value2"
        lbl_HsADC1Value2.Size = New System.Drawing.Size(50, 16)
        lbl_HsADC1Value2.TabIndex = 234
        lbl_HsADC1Value2.Text = " - - - "
        lbl_HsADC1Value2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label177
        '
        Label177.AutoSize = True
        Label177.Location = New System.Drawing.Point(415, 532)
        Label177.Name = "Label177"
        Label177.Size = New System.Drawing.Size(71, 13)
        Label177.TabIndex = 233
        Label177.Text = "Module name"
        '
        'tbo_ModuleName
        '
        tbo_ModuleName.BackColor = System.Drawing.Color.Gainsboro
        tbo_ModuleName.Location = New System.Drawing.Point(418, 548)
        tbo_ModuleName.Name = "tbo_ModuleName"
        tbo_ModuleName.Size = New System.Drawing.Size(168, 20)
        tbo_ModuleName.TabIndex = 232
        '
        'chk_EnvironmentLiveView
        '
        chk_EnvironmentLiveView.Appearance = System.Windows.Forms.Appearance.Button
        chk_EnvironmentLiveView.Location = New System.Drawing.Point(18, 524)
        chk_EnvironmentLiveView.Name = "chk_EnvironmentLiveView"
        chk_EnvironmentLiveView.Size = New System.Drawing.Size(131, 44)
        chk_EnvironmentLiveView.TabIndex = 231
        chk_EnvironmentLiveView.Text = "Live View"
        chk_EnvironmentLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        chk_EnvironmentLiveView.UseVisualStyleBackColor = True
        '
        'Label52
        '
        Label52.Location = New System.Drawing.Point(866, 324)
        Label52.Name = "Label52"
        Label52.Size = New System.Drawing.Size(58, 13)
        Label52.TabIndex = 230
        Label52.Text = "Ch.2/X41"
        Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label51
        '
        Label51.Location = New System.Drawing.Point(933, 324)
        Label51.Name = "Label51"
        Label51.Size = New System.Drawing.Size(58, 13)
        Label51.TabIndex = 230
        Label51.Text = "Ch.4/X42"
        Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label50
        '
        Label50.Location = New System.Drawing.Point(997, 324)
        Label50.Name = "Label50"
        Label50.Size = New System.Drawing.Size(61, 13)
        Label50.TabIndex = 230
        Label50.Text = "Ch.6/X43"
        Label50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label48
        '
        Label48.Location = New System.Drawing.Point(1057, 24)
        Label48.Name = "Label48"
        Label48.Size = New System.Drawing.Size(50, 13)
        Label48.TabIndex = 230
        Label48.Text = "Ch.7"
        Label48.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label47
        '
        Label47.Location = New System.Drawing.Point(1002, 24)
        Label47.Name = "Label47"
        Label47.Size = New System.Drawing.Size(50, 13)
        Label47.TabIndex = 230
        Label47.Text = "Ch.5/X9"
        Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label46
        '
        Label46.Location = New System.Drawing.Point(937, 24)
        Label46.Name = "Label46"
        Label46.Size = New System.Drawing.Size(50, 13)
        Label46.TabIndex = 230
        Label46.Text = "Ch.3/X8"
        Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Label45.Location = New System.Drawing.Point(869, 24)
        Label45.Name = "Label45"
        Label45.Size = New System.Drawing.Size(50, 13)
        Label45.TabIndex = 230
        Label45.Text = "Ch.1/X7"
        Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Parameter
        '
        lbl_Parameter.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        lbl_Parameter.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        lbl_Parameter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_Parameter.Location = New System.Drawing.Point(911, 531)
        lbl_Parameter.Name = "lbl_Parameter"
        lbl_Parameter.Size = New System.Drawing.Size(215, 18)
        lbl_Parameter.TabIndex = 229
        lbl_Parameter.Text = "Parameter loaded"
        lbl_Parameter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleReady
        '
        lbl_ModuleReady.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        lbl_ModuleReady.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        lbl_ModuleReady.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_ModuleReady.Location = New System.Drawing.Point(911, 500)
        lbl_ModuleReady.Name = "lbl_ModuleReady"
        lbl_ModuleReady.Size = New System.Drawing.Size(215, 18)
        lbl_ModuleReady.TabIndex = 228
        lbl_ModuleReady.Text = "Module Ready"
        lbl_ModuleReady.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Warnings
        '
        lbl_Warnings.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        lbl_Warnings.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        lbl_Warnings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_Warnings.Location = New System.Drawing.Point(1019, 561)
        lbl_Warnings.Name = "lbl_Warnings"
        lbl_Warnings.Size = New System.Drawing.Size(107, 18)
        lbl_Warnings.TabIndex = 227
        lbl_Warnings.Text = "No Warnings"
        lbl_Warnings.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_USISlaveHighspeedActive_6
        '
        lbl_USISlaveHighspeedActive_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        lbl_USISlaveHighspeedActive_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        lbl_USISlaveHighspeedActive_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_USISlaveHighspeedActive_6.Location = New System.Drawing.Point(653, 490)
        lbl_USISlaveHighspeedActive_6.Name = "lbl_USISlaveHighspeedActive_6"
        lbl_USISlaveHighspeedActive_6.Size = New System.Drawing.Size(102, 18)
        lbl_USISlaveHighspeedActive_6.TabIndex = 226
        lbl_USISlaveHighspeedActive_6.Text = "Slave 6"
        lbl_USISlaveHighspeedActive_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_USISlaveHighspeedActive_5
        '
        lbl_USISlaveHighspeedActive_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        lbl_USISlaveHighspeedActive_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        lbl_USISlaveHighspeedActive_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_USISlaveHighspeedActive_5.Location = New System.Drawing.Point(653, 464)
        lbl_USISlaveHighspeedActive_5.Name = "lbl_USISlaveHighspeedActive_5"
        lbl_USISlaveHighspeedActive_5.Size = New System.Drawing.Size(102, 18)
        lbl_USISlaveHighspeedActive_5.TabIndex = 226
        lbl_USISlaveHighspeedActive_5.Text = "Slave 5"
        lbl_USISlaveHighspeedActive_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_USISlaveHighspeedActive_2
        '
        lbl_USISlaveHighspeedActive_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        lbl_USISlaveHighspeedActive_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        lbl_USISlaveHighspeedActive_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_USISlaveHighspeedActive_2.Location = New System.Drawing.Point(653, 386)
        lbl_USISlaveHighspeedActive_2.Name = "lbl_USISlaveHighspeedActive_2"
        lbl_USISlaveHighspeedActive_2.Size = New System.Drawing.Size(102, 18)
        lbl_USISlaveHighspeedActive_2.TabIndex = 226
        lbl_USISlaveHighspeedActive_2.Text = "Slave 2"
        lbl_USISlaveHighspeedActive_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_USISlaveHighspeedActive_1
        '
        lbl_USISlaveHighspeedActive_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        lbl_USISlaveHighspeedActive_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        lbl_USISlaveHighspeedActive_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_USISlaveHighspeedActive_1.Location = New System.Drawing.Point(653, 360)
        lbl_USISlaveHighspeedActive_1.Name = "lbl_USISlaveHighspeedActive_1"
        lbl_USISlaveHighspeedActive_1.Size = New System.Drawing.Size(102, 18)
        lbl_USISlaveHighspeedActive_1.TabIndex = 226
        lbl_USISlaveHighspeedActive_1.Text = "Slave 1"
        lbl_USISlaveHighspeedActive_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_USIMasterHighspeedActive_6
        '
        lbl_USIMasterHighspeedActive_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        lbl_USIMasterHighspeedActive_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        lbl_USIMasterHighspeedActive_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_USIMasterHighspeedActive_6.Location = New System.Drawing.Point(767, 490)
        lbl_USIMasterHighspeedActive_6.Name = "lbl_USIMasterHighspeedActive_6"
        lbl_USIMasterHighspeedActive_6.Size = New System.Drawing.Size(102, 18)
        lbl_USIMasterHighspeedActive_6.TabIndex = 226
        lbl_USIMasterHighspeedActive_6.Text = "Master 6"
        lbl_USIMasterHighspeedActive_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_USIMasterHighspeedActive_5
        '
        lbl_USIMasterHighspeedActive_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        lbl_USIMasterHighspeedActive_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        lbl_USIMasterHighspeedActive_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_USIMasterHighspeedActive_5.Location = New System.Drawing.Point(767, 464)
        lbl_USIMasterHighspeedActive_5.Name = "lbl_USIMasterHighspeedActive_5"
        lbl_USIMasterHighspeedActive_5.Size = New System.Drawing.Size(102, 18)
        lbl_USIMasterHighspeedActive_5.TabIndex = 226
        lbl_USIMasterHighspeedActive_5.Text = "Master 5"
        lbl_USIMasterHighspeedActive_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_USIMasterHighspeedActive_4
        '
        lbl_USIMasterHighspeedActive_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        lbl_USIMasterHighspeedActive_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        lbl_USIMasterHighspeedActive_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_USIMasterHighspeedActive_4.Location = New System.Drawing.Point(767, 438)
        lbl_USIMasterHighspeedActive_4.Name = "lbl_USIMasterHighspeedActive_4"
        lbl_USIMasterHighspeedActive_4.Size = New System.Drawing.Size(102, 18)
        lbl_USIMasterHighspeedActive_4.TabIndex = 226
        lbl_USIMasterHighspeedActive_4.Text = "Master 4"
        lbl_USIMasterHighspeedActive_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_USIMasterHighspeedActive_3
        '
        lbl_USIMasterHighspeedActive_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        lbl_USIMasterHighspeedActive_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        lbl_USIMasterHighspeedActive_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_USIMasterHighspeedActive_3.Location = New System.Drawing.Point(767, 412)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
End Namespace
