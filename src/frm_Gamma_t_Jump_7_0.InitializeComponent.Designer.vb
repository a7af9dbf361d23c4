' The layout of frm_Gamma_t_Jump_7_0, whose designer part is missing: the plainest one that creates the controls
' the form declares, names them and puts each where its code and its sibling versions read it from; text boxes
' start with the sibling versions' values, or 0 where a number is entered.
Namespace Power_Config_Advanced
Partial Class frm_Gamma_t_Jump_7_0
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TimerXXXms = New System.Windows.Forms.Timer(Me.components)
        Me.TabInterlockConfiguration = New System.Windows.Forms.TabPage()
        Me.lbl_Display_PI_Controller_PI_Part = New System.Windows.Forms.Label()
        Me.lbl_Display_PI_Controller_I_Part = New System.Windows.Forms.Label()
        Me.lbl_Display_PI_Controller_P_Part = New System.Windows.Forms.Label()
        Me.lbl_DisplayDifferenceInV = New System.Windows.Forms.Label()
        Me.lbl_DisplayDifferenceInC = New System.Windows.Forms.Label()
        Me.lbl_Display_Set_Value = New System.Windows.Forms.Label()
        Me.lbl_Display_Actual_Value = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btn_ReadTempContrConfig = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.btn_SendTempContrConfig = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TabEnvironmentData = New System.Windows.Forms.TabPage()
        Me.tc_TabControl = New System.Windows.Forms.TabControl()
        Me.chk_AddConfigurationToParameters = New System.Windows.Forms.CheckBox()
        Me.chk_EnvironmentLiveView = New System.Windows.Forms.CheckBox()
        Me.lbl_ModuleName = New System.Windows.Forms.Label()
        Me.tbo_ModuleName = New System.Windows.Forms.TextBox()
        Me.lbl_ModuleSerialNumber = New System.Windows.Forms.Label()
        Me.lbl_ModuleSerialNumberHeadline = New System.Windows.Forms.Label()
        Me.lbl_Environment_ModuleName = New System.Windows.Forms.Label()
        Me.lbl_Environment_ModuleSerialNumber = New System.Windows.Forms.Label()
        Me.lbl_Warnings = New System.Windows.Forms.Label()
        Me.lbl_Interlocks = New System.Windows.Forms.Label()
        Me.lbl_USIInHighspeed = New System.Windows.Forms.Label()
        Me.lbl_PowerStagePWMisInLimit = New System.Windows.Forms.Label()
        Me.lbl_WaterFlowMeasurementBelowWarningThreshold = New System.Windows.Forms.Label()
        Me.lbl_ModuleStatus = New System.Windows.Forms.Label()
        Me.lbl_ModuleWarnings = New System.Windows.Forms.Label()
        Me.lbl_ModuleWarnings_Rect = New System.Windows.Forms.Label()
        Me.lbl_ModuleStatus_Rect = New System.Windows.Forms.Label()
        Me.lbl_FSP069_ActualValue_SumOfCurrentViaAllPowerStageBranches = New System.Windows.Forms.Label()
        Me.lbl_FSP068_ActualValue_LVDCLinkVoltage = New System.Windows.Forms.Label()
        Me.lbl_FSP067_ActualValue_OutputVoltage = New System.Windows.Forms.Label()
        Me.lbl_FSP066_ActualValue_OutputCurrent = New System.Windows.Forms.Label()
        Me.chk_ActualValues_LiveView = New System.Windows.Forms.CheckBox()
        Me.lbl_ActualValues = New System.Windows.Forms.Label()
        Me.lbl_ActualValues_Rect = New System.Windows.Forms.Label()
        Me.lbl_FSP069_ActualValue_SumOfCurrentViaAllPowerStageBranches_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP068_ActualValue_LVDCLinkVoltage_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP067_ActualValue_OutputVoltage_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP066_ActualValue_OutputCurrent_Desc = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_FSP070_WaterFlowMeasurement = New System.Windows.Forms.Label()
        Me.chk_FSP070_WaterFlowMeasurement_LiveView = New System.Windows.Forms.CheckBox()
        Me.lbl_WaterFlowMeasurement_Desc = New System.Windows.Forms.Label()
        Me.lbl_WaterFlowMeasurement_Rect = New System.Windows.Forms.Label()
        Me.InterlocklistControlVII_7_1 = New ACU_Controls.InterlocklistControlVII_7_1()
        Me.TabPowerStages = New System.Windows.Forms.TabPage()
        Me.lbl_FSP060_CurrentPowerStage03 = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStage02 = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStage01 = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStage03_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStage02_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStage01_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStages_Headline = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStages_Rect = New System.Windows.Forms.Label()
        Me.chk_FSP060_CurrentPowerStages_LiveView = New System.Windows.Forms.CheckBox()
        Me.chk_FSP061_OffsetCorrectionPowerStages_LiveView = New System.Windows.Forms.CheckBox()
        Me.lbl_FSP061_OffsetCorrectionPowerStage03 = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStage02 = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStage01 = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStage03_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStage02_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStage01_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStages = New System.Windows.Forms.Label()
        Me.lbl_FSP063_ActualValue_HV_DCLinkVoltage = New System.Windows.Forms.Label()
        Me.lbl_FSP062_OffsetCorrectionGeneral_OutputVoltage = New System.Windows.Forms.Label()
        Me.lbl_FSP062_OffsetCorrectionGeneral_OutputCurrent = New System.Windows.Forms.Label()
        Me.chk_FSP063_ActualValue_HV_DCLinkVoltage_LiveView = New System.Windows.Forms.CheckBox()
        Me.chk_FSP062_OffsetCorrectionGeneral_LiveView = New System.Windows.Forms.CheckBox()
        Me.lbl_FSP062_OffsetCorrectionGeneral_OutputVoltage_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP063_VoltageDCLinkLowerHalf_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP062_OffsetCorrectionGeneral_OutputCurrent_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP063_ActualValue_HV_DCLinkVoltage_Headline = New System.Windows.Forms.Label()
        Me.lbl_FSP062_OffsetCorrectionGeneral_Headline = New System.Windows.Forms.Label()
        Me.lbl_FSP063_ActualValue_HV_DCLinkVoltage_Rect = New System.Windows.Forms.Label()
        Me.lbl_FSP062_OffsetCorrectionGeneral_Rect = New System.Windows.Forms.Label()
        Me.btn_WriteInterlockConfigurationIntoModuleRAM = New System.Windows.Forms.Button()
        Me.TabUSIHighSpeedConfiguration = New System.Windows.Forms.TabPage()
        Me.muxc_USIHighSpeedReturnChannel_LowerWord = New ACU_Controls.MuxControl()
        Me.muxc_USIHighSpeedReturnChannel_UpperWord = New ACU_Controls.MuxControl()
        Me.lbl_USIHighSpeedReturnChannel_Line = New System.Windows.Forms.Label()
        Me.lbl_HighSpeedTransferChannels = New System.Windows.Forms.Label()
        Me.lbl_USIHighSpeedReturnChannel_LowerWord = New System.Windows.Forms.Label()
        Me.btn_USIHighSpeedReturnChannel = New System.Windows.Forms.Button()
        Me.lbl_USIHighSpeedReturnChannel_UpperWord = New System.Windows.Forms.Label()
        Me.btn_WriteUSIHighSpeedConfigurationIntoModuleRAM = New System.Windows.Forms.Button()
        Me.lbl_HighSpeedTransferChannel_Frame = New System.Windows.Forms.Label()
        Me.lbl_HideButtons = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStages_Rect = New System.Windows.Forms.Label()
        Me.TabSetValues = New System.Windows.Forms.TabPage()
        Me.lbl_FSP072_SetValue_HVDCLinkVoltage_Desc = New System.Windows.Forms.Label()
        Me.lbl_SetValues_Headline = New System.Windows.Forms.Label()
        Me.btn_FSP073_SendPwmValueJump = New System.Windows.Forms.Button()
        Me.btn_FSP072_SendSetValue_HVDCLinkVoltage = New System.Windows.Forms.Button()
        Me.tbo_FSP072_SetValue_HVDCLinkVoltage = New System.Windows.Forms.TextBox()
        Me.tbo_FSP073_PwmValueJump = New System.Windows.Forms.TextBox()
        Me.lbl_FSP073_PwmValueJump_Unit = New System.Windows.Forms.Label()
        Me.lbl_FSP072_SetValue_HVDCLinkVoltage_Unit = New System.Windows.Forms.Label()
        Me.lbl_SetValues_Rect = New System.Windows.Forms.Label()
        Me.lbl_FSP073_PwmValueJump = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Me.TimerXXXms.Interval = 500
        Me.TabInterlockConfiguration.Name = "TabInterlockConfiguration"
        Me.TabInterlockConfiguration.Text = "TabInterlockConfiguration"
        Me.lbl_Display_PI_Controller_PI_Part.Name = "lbl_Display_PI_Controller_PI_Part"
        Me.lbl_Display_PI_Controller_PI_Part.Location = New System.Drawing.Point(8, 8)
        Me.lbl_Display_PI_Controller_I_Part.Name = "lbl_Display_PI_Controller_I_Part"
        Me.lbl_Display_PI_Controller_I_Part.Location = New System.Drawing.Point(158, 8)
        Me.lbl_Display_PI_Controller_P_Part.Name = "lbl_Display_PI_Controller_P_Part"
        Me.lbl_Display_PI_Controller_P_Part.Location = New System.Drawing.Point(308, 8)
        Me.lbl_DisplayDifferenceInV.Name = "lbl_DisplayDifferenceInV"
        Me.lbl_DisplayDifferenceInV.Location = New System.Drawing.Point(458, 8)
        Me.lbl_DisplayDifferenceInC.Name = "lbl_DisplayDifferenceInC"
        Me.lbl_DisplayDifferenceInC.Location = New System.Drawing.Point(608, 8)
        Me.lbl_Display_Set_Value.Name = "lbl_Display_Set_Value"
        Me.lbl_Display_Set_Value.Location = New System.Drawing.Point(758, 8)
        Me.lbl_Display_Actual_Value.Name = "lbl_Display_Actual_Value"
        Me.lbl_Display_Actual_Value.Location = New System.Drawing.Point(8, 34)
        Me.Label11.Name = "Label11"
        Me.Label11.Location = New System.Drawing.Point(158, 34)
        Me.btn_ReadTempContrConfig.Name = "btn_ReadTempContrConfig"
        Me.btn_ReadTempContrConfig.Text = "btn_ReadTempContrConfig"
        Me.btn_ReadTempContrConfig.Location = New System.Drawing.Point(308, 34)
        Me.btn_ReadTempContrConfig.Visible = False
        Me.Label32.Name = "Label32"
        Me.Label32.Location = New System.Drawing.Point(458, 34)
        Me.Label31.Name = "Label31"
        Me.Label31.Location = New System.Drawing.Point(608, 34)
        Me.Label33.Name = "Label33"
        Me.Label33.Location = New System.Drawing.Point(758, 34)
        Me.Label21.Name = "Label21"
        Me.Label21.Location = New System.Drawing.Point(8, 60)
        Me.btn_SendTempContrConfig.Name = "btn_SendTempContrConfig"
        Me.btn_SendTempContrConfig.Text = "btn_SendTempContrConfig"
        Me.btn_SendTempContrConfig.Location = New System.Drawing.Point(158, 60)
        Me.btn_SendTempContrConfig.Visible = False
        Me.Label19.Name = "Label19"
        Me.Label19.Location = New System.Drawing.Point(308, 60)
        Me.TabEnvironmentData.Name = "TabEnvironmentData"
        Me.TabEnvironmentData.Text = "TabEnvironmentData"
        Me.tc_TabControl.Name = "tc_TabControl"
        Me.tc_TabControl.Size = New System.Drawing.Size(1200, 690)
        Me.tc_TabControl.Location = New System.Drawing.Point(8, 276)
        Me.chk_AddConfigurationToParameters.Name = "chk_AddConfigurationToParameters"
        Me.chk_AddConfigurationToParameters.Text = "chk_AddConfigurationToParameters"
        Me.chk_AddConfigurationToParameters.Location = New System.Drawing.Point(8, 8)
        Me.chk_EnvironmentLiveView.Name = "chk_EnvironmentLiveView"
        Me.chk_EnvironmentLiveView.Text = "chk_EnvironmentLiveView"
        Me.chk_EnvironmentLiveView.Location = New System.Drawing.Point(158, 8)
        Me.lbl_ModuleName.Name = "lbl_ModuleName"
        Me.lbl_ModuleName.Location = New System.Drawing.Point(308, 8)
        Me.tbo_ModuleName.Name = "tbo_ModuleName"
        Me.tbo_ModuleName.Location = New System.Drawing.Point(458, 8)
        Me.lbl_ModuleSerialNumber.Name = "lbl_ModuleSerialNumber"
        Me.lbl_ModuleSerialNumber.Location = New System.Drawing.Point(608, 8)
        Me.lbl_ModuleSerialNumberHeadline.Name = "lbl_ModuleSerialNumberHeadline"
        Me.lbl_ModuleSerialNumberHeadline.Location = New System.Drawing.Point(758, 8)
        Me.lbl_Environment_ModuleName.Name = "lbl_Environment_ModuleName"
        Me.lbl_Environment_ModuleName.Location = New System.Drawing.Point(8, 34)
        Me.lbl_Environment_ModuleSerialNumber.Name = "lbl_Environment_ModuleSerialNumber"
        Me.lbl_Environment_ModuleSerialNumber.Location = New System.Drawing.Point(158, 34)
        Me.lbl_Warnings.Name = "lbl_Warnings"
        Me.lbl_Warnings.Location = New System.Drawing.Point(308, 34)
        Me.lbl_Interlocks.Name = "lbl_Interlocks"
        Me.lbl_Interlocks.Location = New System.Drawing.Point(458, 34)
        Me.lbl_USIInHighspeed.Name = "lbl_USIInHighspeed"
        Me.lbl_USIInHighspeed.Location = New System.Drawing.Point(608, 34)
        Me.lbl_PowerStagePWMisInLimit.Name = "lbl_PowerStagePWMisInLimit"
        Me.lbl_PowerStagePWMisInLimit.Location = New System.Drawing.Point(758, 34)
        Me.lbl_WaterFlowMeasurementBelowWarningThreshold.Name = "lbl_WaterFlowMeasurementBelowWarningThreshold"
        Me.lbl_WaterFlowMeasurementBelowWarningThreshold.Location = New System.Drawing.Point(8, 60)
        Me.lbl_ModuleStatus.Name = "lbl_ModuleStatus"
        Me.lbl_ModuleStatus.Location = New System.Drawing.Point(158, 60)
        Me.lbl_ModuleWarnings.Name = "lbl_ModuleWarnings"
        Me.lbl_ModuleWarnings.Location = New System.Drawing.Point(458, 60)
        Me.lbl_ModuleWarnings_Rect.Name = "lbl_ModuleWarnings_Rect"
        Me.lbl_ModuleWarnings_Rect.Location = New System.Drawing.Point(608, 60)
        Me.lbl_ModuleStatus_Rect.Name = "lbl_ModuleStatus_Rect"
        Me.lbl_ModuleStatus_Rect.Location = New System.Drawing.Point(758, 60)
        Me.lbl_FSP069_ActualValue_SumOfCurrentViaAllPowerStageBranches.Name = "lbl_FSP069_ActualValue_SumOfCurrentViaAllPowerStageBranches"
        Me.lbl_FSP069_ActualValue_SumOfCurrentViaAllPowerStageBranches.Location = New System.Drawing.Point(308, 60)
        Me.lbl_FSP068_ActualValue_LVDCLinkVoltage.Name = "lbl_FSP068_ActualValue_LVDCLinkVoltage"
        Me.lbl_FSP068_ActualValue_LVDCLinkVoltage.Location = New System.Drawing.Point(8, 86)
        Me.lbl_FSP067_ActualValue_OutputVoltage.Name = "lbl_FSP067_ActualValue_OutputVoltage"
        Me.lbl_FSP067_ActualValue_OutputVoltage.Location = New System.Drawing.Point(458, 60)
        Me.lbl_FSP066_ActualValue_OutputCurrent.Name = "lbl_FSP066_ActualValue_OutputCurrent"
        Me.lbl_FSP066_ActualValue_OutputCurrent.Location = New System.Drawing.Point(608, 60)
        Me.chk_ActualValues_LiveView.Name = "chk_ActualValues_LiveView"
        Me.chk_ActualValues_LiveView.Text = "chk_ActualValues_LiveView"
        Me.chk_ActualValues_LiveView.Location = New System.Drawing.Point(758, 60)
        Me.lbl_ActualValues.Name = "lbl_ActualValues"
        Me.lbl_ActualValues.Location = New System.Drawing.Point(158, 86)
        Me.lbl_ActualValues_Rect.Name = "lbl_ActualValues_Rect"
        Me.lbl_ActualValues_Rect.Location = New System.Drawing.Point(308, 86)
        Me.lbl_FSP069_ActualValue_SumOfCurrentViaAllPowerStageBranches_Desc.Name = "lbl_FSP069_ActualValue_SumOfCurrentViaAllPowerStageBranches_Desc"
        Me.lbl_FSP069_ActualValue_SumOfCurrentViaAllPowerStageBranches_Desc.Location = New System.Drawing.Point(458, 86)
        Me.lbl_FSP068_ActualValue_LVDCLinkVoltage_Desc.Name = "lbl_FSP068_ActualValue_LVDCLinkVoltage_Desc"
        Me.lbl_FSP068_ActualValue_LVDCLinkVoltage_Desc.Location = New System.Drawing.Point(608, 86)
        Me.lbl_FSP067_ActualValue_OutputVoltage_Desc.Name = "lbl_FSP067_ActualValue_OutputVoltage_Desc"
        Me.lbl_FSP067_ActualValue_OutputVoltage_Desc.Location = New System.Drawing.Point(758, 86)
        Me.lbl_FSP066_ActualValue_OutputCurrent_Desc.Name = "lbl_FSP066_ActualValue_OutputCurrent_Desc"
        Me.lbl_FSP066_ActualValue_OutputCurrent_Desc.Location = New System.Drawing.Point(8, 112)
        Me.Label1.Name = "Label1"
        Me.Label1.Location = New System.Drawing.Point(8, 86)
        Me.lbl_FSP070_WaterFlowMeasurement.Name = "lbl_FSP070_WaterFlowMeasurement"
        Me.lbl_FSP070_WaterFlowMeasurement.Location = New System.Drawing.Point(158, 86)
        Me.chk_FSP070_WaterFlowMeasurement_LiveView.Name = "chk_FSP070_WaterFlowMeasurement_LiveView"
        Me.chk_FSP070_WaterFlowMeasurement_LiveView.Text = "chk_FSP070_WaterFlowMeasurement_LiveView"
        Me.chk_FSP070_WaterFlowMeasurement_LiveView.Location = New System.Drawing.Point(308, 86)
        Me.lbl_WaterFlowMeasurement_Desc.Name = "lbl_WaterFlowMeasurement_Desc"
        Me.lbl_WaterFlowMeasurement_Desc.Location = New System.Drawing.Point(158, 112)
        Me.lbl_WaterFlowMeasurement_Rect.Name = "lbl_WaterFlowMeasurement_Rect"
        Me.lbl_WaterFlowMeasurement_Rect.Location = New System.Drawing.Point(308, 112)
        Me.InterlocklistControlVII_7_1.Name = "InterlocklistControlVII_7_1"
        Me.InterlocklistControlVII_7_1.Location = New System.Drawing.Point(8, 16)
        Me.TabPowerStages.Name = "TabPowerStages"
        Me.TabPowerStages.Text = "TabPowerStages"
        Me.lbl_FSP060_CurrentPowerStage03.Name = "lbl_FSP060_CurrentPowerStage03"
        Me.lbl_FSP060_CurrentPowerStage03.Location = New System.Drawing.Point(8, 8)
        Me.lbl_FSP060_CurrentPowerStage02.Name = "lbl_FSP060_CurrentPowerStage02"
        Me.lbl_FSP060_CurrentPowerStage02.Location = New System.Drawing.Point(158, 8)
        Me.lbl_FSP060_CurrentPowerStage01.Name = "lbl_FSP060_CurrentPowerStage01"
        Me.lbl_FSP060_CurrentPowerStage01.Location = New System.Drawing.Point(308, 8)
        Me.lbl_FSP060_CurrentPowerStage03_Desc.Name = "lbl_FSP060_CurrentPowerStage03_Desc"
        Me.lbl_FSP060_CurrentPowerStage03_Desc.Location = New System.Drawing.Point(458, 8)
        Me.lbl_FSP060_CurrentPowerStage02_Desc.Name = "lbl_FSP060_CurrentPowerStage02_Desc"
        Me.lbl_FSP060_CurrentPowerStage02_Desc.Location = New System.Drawing.Point(608, 8)
        Me.lbl_FSP060_CurrentPowerStage01_Desc.Name = "lbl_FSP060_CurrentPowerStage01_Desc"
        Me.lbl_FSP060_CurrentPowerStage01_Desc.Location = New System.Drawing.Point(758, 8)
        Me.lbl_FSP060_CurrentPowerStages_Headline.Name = "lbl_FSP060_CurrentPowerStages_Headline"
        Me.lbl_FSP060_CurrentPowerStages_Headline.Location = New System.Drawing.Point(8, 34)
        Me.lbl_FSP060_CurrentPowerStages_Rect.Name = "lbl_FSP060_CurrentPowerStages_Rect"
        Me.lbl_FSP060_CurrentPowerStages_Rect.Location = New System.Drawing.Point(158, 34)
        Me.chk_FSP060_CurrentPowerStages_LiveView.Name = "chk_FSP060_CurrentPowerStages_LiveView"
        Me.chk_FSP060_CurrentPowerStages_LiveView.Text = "chk_FSP060_CurrentPowerStages_LiveView"
        Me.chk_FSP060_CurrentPowerStages_LiveView.Location = New System.Drawing.Point(308, 34)
        Me.chk_FSP061_OffsetCorrectionPowerStages_LiveView.Name = "chk_FSP061_OffsetCorrectionPowerStages_LiveView"
        Me.chk_FSP061_OffsetCorrectionPowerStages_LiveView.Text = "chk_FSP061_OffsetCorrectionPowerStages_LiveView"
        Me.chk_FSP061_OffsetCorrectionPowerStages_LiveView.Location = New System.Drawing.Point(458, 34)
        Me.lbl_FSP061_OffsetCorrectionPowerStage03.Name = "lbl_FSP061_OffsetCorrectionPowerStage03"
        Me.lbl_FSP061_OffsetCorrectionPowerStage03.Location = New System.Drawing.Point(608, 34)
        Me.lbl_FSP061_OffsetCorrectionPowerStage02.Name = "lbl_FSP061_OffsetCorrectionPowerStage02"
        Me.lbl_FSP061_OffsetCorrectionPowerStage02.Location = New System.Drawing.Point(758, 34)
        Me.lbl_FSP061_OffsetCorrectionPowerStage01.Name = "lbl_FSP061_OffsetCorrectionPowerStage01"
        Me.lbl_FSP061_OffsetCorrectionPowerStage01.Location = New System.Drawing.Point(8, 60)
        Me.lbl_FSP061_OffsetCorrectionPowerStage03_Desc.Name = "lbl_FSP061_OffsetCorrectionPowerStage03_Desc"
        Me.lbl_FSP061_OffsetCorrectionPowerStage03_Desc.Location = New System.Drawing.Point(158, 60)
        Me.lbl_FSP061_OffsetCorrectionPowerStage02_Desc.Name = "lbl_FSP061_OffsetCorrectionPowerStage02_Desc"
        Me.lbl_FSP061_OffsetCorrectionPowerStage02_Desc.Location = New System.Drawing.Point(308, 60)
        Me.lbl_FSP061_OffsetCorrectionPowerStage01_Desc.Name = "lbl_FSP061_OffsetCorrectionPowerStage01_Desc"
        Me.lbl_FSP061_OffsetCorrectionPowerStage01_Desc.Location = New System.Drawing.Point(458, 60)
        Me.lbl_FSP061_OffsetCorrectionPowerStages.Name = "lbl_FSP061_OffsetCorrectionPowerStages"
        Me.lbl_FSP061_OffsetCorrectionPowerStages.Location = New System.Drawing.Point(608, 60)
        Me.lbl_FSP063_ActualValue_HV_DCLinkVoltage.Name = "lbl_FSP063_ActualValue_HV_DCLinkVoltage"
        Me.lbl_FSP063_ActualValue_HV_DCLinkVoltage.Location = New System.Drawing.Point(458, 112)
        Me.lbl_FSP062_OffsetCorrectionGeneral_OutputVoltage.Name = "lbl_FSP062_OffsetCorrectionGeneral_OutputVoltage"
        Me.lbl_FSP062_OffsetCorrectionGeneral_OutputVoltage.Location = New System.Drawing.Point(458, 86)
        Me.lbl_FSP062_OffsetCorrectionGeneral_OutputCurrent.Name = "lbl_FSP062_OffsetCorrectionGeneral_OutputCurrent"
        Me.lbl_FSP062_OffsetCorrectionGeneral_OutputCurrent.Location = New System.Drawing.Point(608, 86)
        Me.chk_FSP063_ActualValue_HV_DCLinkVoltage_LiveView.Name = "chk_FSP063_ActualValue_HV_DCLinkVoltage_LiveView"
        Me.chk_FSP063_ActualValue_HV_DCLinkVoltage_LiveView.Text = "chk_FSP063_ActualValue_HV_DCLinkVoltage_LiveView"
        Me.chk_FSP063_ActualValue_HV_DCLinkVoltage_LiveView.Location = New System.Drawing.Point(758, 86)
        Me.chk_FSP062_OffsetCorrectionGeneral_LiveView.Name = "chk_FSP062_OffsetCorrectionGeneral_LiveView"
        Me.chk_FSP062_OffsetCorrectionGeneral_LiveView.Text = "chk_FSP062_OffsetCorrectionGeneral_LiveView"
        Me.chk_FSP062_OffsetCorrectionGeneral_LiveView.Location = New System.Drawing.Point(8, 112)
        Me.lbl_FSP062_OffsetCorrectionGeneral_OutputVoltage_Desc.Name = "lbl_FSP062_OffsetCorrectionGeneral_OutputVoltage_Desc"
        Me.lbl_FSP062_OffsetCorrectionGeneral_OutputVoltage_Desc.Location = New System.Drawing.Point(608, 112)
        Me.lbl_FSP063_VoltageDCLinkLowerHalf_Desc.Name = "lbl_FSP063_VoltageDCLinkLowerHalf_Desc"
        Me.lbl_FSP063_VoltageDCLinkLowerHalf_Desc.Location = New System.Drawing.Point(758, 112)
        Me.lbl_FSP062_OffsetCorrectionGeneral_OutputCurrent_Desc.Name = "lbl_FSP062_OffsetCorrectionGeneral_OutputCurrent_Desc"
        Me.lbl_FSP062_OffsetCorrectionGeneral_OutputCurrent_Desc.Location = New System.Drawing.Point(8, 138)
        Me.lbl_FSP063_ActualValue_HV_DCLinkVoltage_Headline.Name = "lbl_FSP063_ActualValue_HV_DCLinkVoltage_Headline"
        Me.lbl_FSP063_ActualValue_HV_DCLinkVoltage_Headline.Location = New System.Drawing.Point(158, 138)
        Me.lbl_FSP062_OffsetCorrectionGeneral_Headline.Name = "lbl_FSP062_OffsetCorrectionGeneral_Headline"
        Me.lbl_FSP062_OffsetCorrectionGeneral_Headline.Location = New System.Drawing.Point(308, 138)
        Me.lbl_FSP063_ActualValue_HV_DCLinkVoltage_Rect.Name = "lbl_FSP063_ActualValue_HV_DCLinkVoltage_Rect"
        Me.lbl_FSP063_ActualValue_HV_DCLinkVoltage_Rect.Location = New System.Drawing.Point(458, 138)
        Me.lbl_FSP062_OffsetCorrectionGeneral_Rect.Name = "lbl_FSP062_OffsetCorrectionGeneral_Rect"
        Me.lbl_FSP062_OffsetCorrectionGeneral_Rect.Location = New System.Drawing.Point(608, 138)
        Me.btn_WriteInterlockConfigurationIntoModuleRAM.Name = "btn_WriteInterlockConfigurationIntoModuleRAM"
        Me.btn_WriteInterlockConfigurationIntoModuleRAM.Text = "btn_WriteInterlockConfigurationIntoModuleRAM"
        Me.btn_WriteInterlockConfigurationIntoModuleRAM.Location = New System.Drawing.Point(758, 138)
        Me.TabUSIHighSpeedConfiguration.Name = "TabUSIHighSpeedConfiguration"
        Me.TabUSIHighSpeedConfiguration.Text = "TabUSIHighSpeedConfiguration"
        Me.muxc_USIHighSpeedReturnChannel_LowerWord.Name = "muxc_USIHighSpeedReturnChannel_LowerWord"
        Me.muxc_USIHighSpeedReturnChannel_LowerWord.Location = New System.Drawing.Point(8, 164)
        Me.muxc_USIHighSpeedReturnChannel_UpperWord.Name = "muxc_USIHighSpeedReturnChannel_UpperWord"
        Me.muxc_USIHighSpeedReturnChannel_UpperWord.Location = New System.Drawing.Point(158, 164)
        Me.lbl_USIHighSpeedReturnChannel_Line.Name = "lbl_USIHighSpeedReturnChannel_Line"
        Me.lbl_USIHighSpeedReturnChannel_Line.Location = New System.Drawing.Point(308, 164)
        Me.lbl_HighSpeedTransferChannels.Name = "lbl_HighSpeedTransferChannels"
        Me.lbl_HighSpeedTransferChannels.Location = New System.Drawing.Point(458, 164)
        Me.lbl_USIHighSpeedReturnChannel_LowerWord.Name = "lbl_USIHighSpeedReturnChannel_LowerWord"
        Me.lbl_USIHighSpeedReturnChannel_LowerWord.Location = New System.Drawing.Point(608, 164)
        Me.btn_USIHighSpeedReturnChannel.Name = "btn_USIHighSpeedReturnChannel"
        Me.btn_USIHighSpeedReturnChannel.Text = "btn_USIHighSpeedReturnChannel"
        Me.btn_USIHighSpeedReturnChannel.Location = New System.Drawing.Point(758, 164)
        Me.lbl_USIHighSpeedReturnChannel_UpperWord.Name = "lbl_USIHighSpeedReturnChannel_UpperWord"
        Me.lbl_USIHighSpeedReturnChannel_UpperWord.Location = New System.Drawing.Point(8, 190)
        Me.btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.Name = "btn_WriteUSIHighSpeedConfigurationIntoModuleRAM"
        Me.btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.Text = "btn_WriteUSIHighSpeedConfigurationIntoModuleRAM"
        Me.btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.Location = New System.Drawing.Point(158, 190)
        Me.lbl_HighSpeedTransferChannel_Frame.Name = "lbl_HighSpeedTransferChannel_Frame"
        Me.lbl_HighSpeedTransferChannel_Frame.Location = New System.Drawing.Point(308, 190)
        Me.lbl_HideButtons.Name = "lbl_HideButtons"
        Me.lbl_HideButtons.Location = New System.Drawing.Point(458, 190)
        Me.lbl_FSP061_OffsetCorrectionPowerStages_Rect.Name = "lbl_FSP061_OffsetCorrectionPowerStages_Rect"
        Me.lbl_FSP061_OffsetCorrectionPowerStages_Rect.Location = New System.Drawing.Point(758, 60)
        Me.TabSetValues.Name = "TabSetValues"
        Me.TabSetValues.Text = "TabSetValues"
        Me.lbl_FSP072_SetValue_HVDCLinkVoltage_Desc.Name = "lbl_FSP072_SetValue_HVDCLinkVoltage_Desc"
        Me.lbl_FSP072_SetValue_HVDCLinkVoltage_Desc.Location = New System.Drawing.Point(608, 190)
        Me.lbl_SetValues_Headline.Name = "lbl_SetValues_Headline"
        Me.lbl_SetValues_Headline.Location = New System.Drawing.Point(758, 190)
        Me.btn_FSP073_SendPwmValueJump.Name = "btn_FSP073_SendPwmValueJump"
        Me.btn_FSP073_SendPwmValueJump.Text = "btn_FSP073_SendPwmValueJump"
        Me.btn_FSP073_SendPwmValueJump.Location = New System.Drawing.Point(8, 216)
        Me.btn_FSP072_SendSetValue_HVDCLinkVoltage.Name = "btn_FSP072_SendSetValue_HVDCLinkVoltage"
        Me.btn_FSP072_SendSetValue_HVDCLinkVoltage.Text = "btn_FSP072_SendSetValue_HVDCLinkVoltage"
        Me.btn_FSP072_SendSetValue_HVDCLinkVoltage.Location = New System.Drawing.Point(158, 216)
        Me.tbo_FSP072_SetValue_HVDCLinkVoltage.Name = "tbo_FSP072_SetValue_HVDCLinkVoltage"
        Me.tbo_FSP072_SetValue_HVDCLinkVoltage.Text = "0"
        Me.tbo_FSP072_SetValue_HVDCLinkVoltage.Location = New System.Drawing.Point(308, 216)
        Me.tbo_FSP073_PwmValueJump.Name = "tbo_FSP073_PwmValueJump"
        Me.tbo_FSP073_PwmValueJump.Text = "0"
        Me.tbo_FSP073_PwmValueJump.Location = New System.Drawing.Point(458, 216)
        Me.lbl_FSP073_PwmValueJump_Unit.Name = "lbl_FSP073_PwmValueJump_Unit"
        Me.lbl_FSP073_PwmValueJump_Unit.Location = New System.Drawing.Point(608, 216)
        Me.lbl_FSP072_SetValue_HVDCLinkVoltage_Unit.Name = "lbl_FSP072_SetValue_HVDCLinkVoltage_Unit"
        Me.lbl_FSP072_SetValue_HVDCLinkVoltage_Unit.Location = New System.Drawing.Point(758, 216)
        Me.lbl_SetValues_Rect.Name = "lbl_SetValues_Rect"
        Me.lbl_SetValues_Rect.Location = New System.Drawing.Point(8, 242)
        Me.lbl_FSP073_PwmValueJump.Name = "lbl_FSP073_PwmValueJump"
        Me.lbl_FSP073_PwmValueJump.Location = New System.Drawing.Point(158, 242)
        Me.tc_TabControl.Controls.Add(Me.TabInterlockConfiguration)
        Me.Controls.Add(Me.lbl_Display_PI_Controller_PI_Part)
        Me.Controls.Add(Me.lbl_Display_PI_Controller_I_Part)
        Me.Controls.Add(Me.lbl_Display_PI_Controller_P_Part)
        Me.Controls.Add(Me.lbl_DisplayDifferenceInV)
        Me.Controls.Add(Me.lbl_DisplayDifferenceInC)
        Me.Controls.Add(Me.lbl_Display_Set_Value)
        Me.Controls.Add(Me.lbl_Display_Actual_Value)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.btn_ReadTempContrConfig)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.btn_SendTempContrConfig)
        Me.Controls.Add(Me.Label19)
        Me.tc_TabControl.Controls.Add(Me.TabEnvironmentData)
        Me.Controls.Add(Me.tc_TabControl)
        Me.TabEnvironmentData.Controls.Add(Me.chk_AddConfigurationToParameters)
        Me.TabEnvironmentData.Controls.Add(Me.chk_EnvironmentLiveView)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleName)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_ModuleName)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleSerialNumber)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleSerialNumberHeadline)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_ModuleName)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_ModuleSerialNumber)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Warnings)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Interlocks)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_USIInHighspeed)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_PowerStagePWMisInLimit)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_WaterFlowMeasurementBelowWarningThreshold)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleStatus)
        Me.Controls.Add(Me.lbl_ModuleWarnings)
        Me.Controls.Add(Me.lbl_ModuleWarnings_Rect)
        Me.Controls.Add(Me.lbl_ModuleStatus_Rect)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_FSP069_ActualValue_SumOfCurrentViaAllPowerStageBranches)
        Me.Controls.Add(Me.lbl_FSP068_ActualValue_LVDCLinkVoltage)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_FSP067_ActualValue_OutputVoltage)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_FSP066_ActualValue_OutputCurrent)
        Me.TabEnvironmentData.Controls.Add(Me.chk_ActualValues_LiveView)
        Me.Controls.Add(Me.lbl_ActualValues)
        Me.Controls.Add(Me.lbl_ActualValues_Rect)
        Me.Controls.Add(Me.lbl_FSP069_ActualValue_SumOfCurrentViaAllPowerStageBranches_Desc)
        Me.Controls.Add(Me.lbl_FSP068_ActualValue_LVDCLinkVoltage_Desc)
        Me.Controls.Add(Me.lbl_FSP067_ActualValue_OutputVoltage_Desc)
        Me.Controls.Add(Me.lbl_FSP066_ActualValue_OutputCurrent_Desc)
        Me.TabEnvironmentData.Controls.Add(Me.Label1)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_FSP070_WaterFlowMeasurement)
        Me.TabEnvironmentData.Controls.Add(Me.chk_FSP070_WaterFlowMeasurement_LiveView)
        Me.Controls.Add(Me.lbl_WaterFlowMeasurement_Desc)
        Me.Controls.Add(Me.lbl_WaterFlowMeasurement_Rect)
        Me.TabInterlockConfiguration.Controls.Add(Me.InterlocklistControlVII_7_1)
        Me.tc_TabControl.Controls.Add(Me.TabPowerStages)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStage03)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStage02)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStage01)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStage03_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStage02_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStage01_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStages_Headline)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStages_Rect)
        Me.TabPowerStages.Controls.Add(Me.chk_FSP060_CurrentPowerStages_LiveView)
        Me.TabPowerStages.Controls.Add(Me.chk_FSP061_OffsetCorrectionPowerStages_LiveView)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStage03)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStage02)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStage01)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStage03_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStage02_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStage01_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStages)
        Me.Controls.Add(Me.lbl_FSP063_ActualValue_HV_DCLinkVoltage)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_FSP062_OffsetCorrectionGeneral_OutputVoltage)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_FSP062_OffsetCorrectionGeneral_OutputCurrent)
        Me.TabEnvironmentData.Controls.Add(Me.chk_FSP063_ActualValue_HV_DCLinkVoltage_LiveView)
        Me.TabEnvironmentData.Controls.Add(Me.chk_FSP062_OffsetCorrectionGeneral_LiveView)
        Me.Controls.Add(Me.lbl_FSP062_OffsetCorrectionGeneral_OutputVoltage_Desc)
        Me.Controls.Add(Me.lbl_FSP063_VoltageDCLinkLowerHalf_Desc)
        Me.Controls.Add(Me.lbl_FSP062_OffsetCorrectionGeneral_OutputCurrent_Desc)
        Me.Controls.Add(Me.lbl_FSP063_ActualValue_HV_DCLinkVoltage_Headline)
        Me.Controls.Add(Me.lbl_FSP062_OffsetCorrectionGeneral_Headline)
        Me.Controls.Add(Me.lbl_FSP063_ActualValue_HV_DCLinkVoltage_Rect)
        Me.Controls.Add(Me.lbl_FSP062_OffsetCorrectionGeneral_Rect)
        Me.Controls.Add(Me.btn_WriteInterlockConfigurationIntoModuleRAM)
        Me.tc_TabControl.Controls.Add(Me.TabUSIHighSpeedConfiguration)
        Me.Controls.Add(Me.muxc_USIHighSpeedReturnChannel_LowerWord)
        Me.Controls.Add(Me.muxc_USIHighSpeedReturnChannel_UpperWord)
        Me.Controls.Add(Me.lbl_USIHighSpeedReturnChannel_Line)
        Me.Controls.Add(Me.lbl_HighSpeedTransferChannels)
        Me.Controls.Add(Me.lbl_USIHighSpeedReturnChannel_LowerWord)
        Me.Controls.Add(Me.btn_USIHighSpeedReturnChannel)
        Me.Controls.Add(Me.lbl_USIHighSpeedReturnChannel_UpperWord)
        Me.Controls.Add(Me.btn_WriteUSIHighSpeedConfigurationIntoModuleRAM)
        Me.Controls.Add(Me.lbl_HighSpeedTransferChannel_Frame)
        Me.Controls.Add(Me.lbl_HideButtons)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStages_Rect)
        Me.tc_TabControl.Controls.Add(Me.TabSetValues)
        Me.Controls.Add(Me.lbl_FSP072_SetValue_HVDCLinkVoltage_Desc)
        Me.Controls.Add(Me.lbl_SetValues_Headline)
        Me.Controls.Add(Me.btn_FSP073_SendPwmValueJump)
        Me.Controls.Add(Me.btn_FSP072_SendSetValue_HVDCLinkVoltage)
        Me.Controls.Add(Me.tbo_FSP072_SetValue_HVDCLinkVoltage)
        Me.Controls.Add(Me.tbo_FSP073_PwmValueJump)
        Me.Controls.Add(Me.lbl_FSP073_PwmValueJump_Unit)
        Me.Controls.Add(Me.lbl_FSP072_SetValue_HVDCLinkVoltage_Unit)
        Me.Controls.Add(Me.lbl_SetValues_Rect)
        Me.Controls.Add(Me.lbl_FSP073_PwmValueJump)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1220, 720)
        Me.Name = "frm_Gamma_t_Jump_7_0"
        Me.Text = "frm_Gamma_t_Jump_7_0"
        Me.ResumeLayout(False)
    End Sub

End Class
End Namespace
