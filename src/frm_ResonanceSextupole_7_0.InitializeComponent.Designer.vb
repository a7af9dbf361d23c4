' The layout of frm_ResonanceSextupole_7_0, whose designer part is missing: the plainest one that creates the controls
' the form declares, names them and puts each where its code and its sibling versions read it from; text boxes
' start with the sibling versions' values, or 0 where a number is entered.
Namespace Power_Config_Advanced
Partial Class frm_ResonanceSextupole_7_0
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lbl_FSP053_TemperatureControlMaster_Desc = New System.Windows.Forms.Label()
        Me.lbl_Temperatures = New System.Windows.Forms.Label()
        Me.lbl_FSP053_Temperatures_Rect = New System.Windows.Forms.Label()
        Me.lbl_FSP070_WaterFlowMeasurement = New System.Windows.Forms.Label()
        Me.chk_FSP070_WaterFlowMeasurement_LiveView = New System.Windows.Forms.CheckBox()
        Me.lbl_WaterFlowMeasurement_Desc = New System.Windows.Forms.Label()
        Me.lbl_WaterFlowMeasurement_Rect = New System.Windows.Forms.Label()
        Me.InterlocklistControlVII_7_1 = New ACU_Controls.InterlocklistControlVII_7_1()
        Me.TabPowerStages = New System.Windows.Forms.TabPage()
        Me.lbl_FSP060_CurrentPowerStage16 = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStage15 = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStage14 = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStage13 = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStage12 = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStage11 = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStage10 = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStage09 = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStage08 = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStage07 = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStage06 = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStage05 = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStage04 = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStage03 = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStage02 = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStage01 = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStage16_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStage15_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStage14_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStage13_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStage12_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStage11_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStage10_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStage09_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStage08_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStage07_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStage06_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStage05_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStage04_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStage03_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStage02_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStage01_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStages_Headline = New System.Windows.Forms.Label()
        Me.lbl_FSP060_CurrentPowerStages_Rect = New System.Windows.Forms.Label()
        Me.chk_FSP060_CurrentPowerStages_LiveView = New System.Windows.Forms.CheckBox()
        Me.chk_FSP061_OffsetCorrectionPowerStages_LiveView = New System.Windows.Forms.CheckBox()
        Me.lbl_FSP061_OffsetCorrectionPowerStage16 = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStage15 = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStage14 = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStage13 = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStage12 = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStage11 = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStage10 = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStage09 = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStage08 = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStage07 = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStage06 = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStage05 = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStage04 = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStage03 = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStage02 = New System.Windows.Forms.Label()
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
        Me.lbl_FanUnitIndicatesWarning = New System.Windows.Forms.Label()
        Me.lbl_ModuleStatus = New System.Windows.Forms.Label()
        Me.lbl_ModuleWarnings = New System.Windows.Forms.Label()
        Me.lbl_ModuleWarnings_Rect = New System.Windows.Forms.Label()
        Me.lbl_ModuleStatus_Rect = New System.Windows.Forms.Label()
        Me.lbl_FSP069_ActualValue_SumOfCurrentViaAllPowerStageBranches = New System.Windows.Forms.Label()
        Me.lbl_FSP030_SetValue_A = New System.Windows.Forms.Label()
        Me.lbl_FSP068_ActualValue_DCLinkVoltage = New System.Windows.Forms.Label()
        Me.lbl_FSP020_ActualValue_A = New System.Windows.Forms.Label()
        Me.lbl_FSP067_ActualValue_OutputVoltage = New System.Windows.Forms.Label()
        Me.lbl_FSP066_ActualValue_OutputCurrent = New System.Windows.Forms.Label()
        Me.chk_ActualValues_LiveView = New System.Windows.Forms.CheckBox()
        Me.lbl_Actual_SetValues = New System.Windows.Forms.Label()
        Me.lbl_ActualValues = New System.Windows.Forms.Label()
        Me.lbl_SetValues_Rect = New System.Windows.Forms.Label()
        Me.lbl_ActualValues_Rect = New System.Windows.Forms.Label()
        Me.chk_Actual_SetValues_LiveView = New System.Windows.Forms.CheckBox()
        Me.lbl_FSP069_ActualValue_SumOfCurrentViaAllPowerStageBranches_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP068_ActualValue_DCLinkVoltage_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP067_ActualValue_OutputVoltage_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP030_SetValue_A_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP020_ActualValue_A_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP066_ActualValue_OutputCurrent_Desc = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_FSP053_TemperatureMeasurementSlave = New System.Windows.Forms.Label()
        Me.lbl_FSP053_TemperatureMeasurementMaster = New System.Windows.Forms.Label()
        Me.lbl_FSP053_TemperatureControlSlave = New System.Windows.Forms.Label()
        Me.lbl_FSP053_TemperatureControlMaster = New System.Windows.Forms.Label()
        Me.chk_FSP053_Temperatures_LiveView = New System.Windows.Forms.CheckBox()
        Me.lbl_FSP053_TemperatureMeasurementSlave_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP053_TemperatureMeasurementMaster_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP053_TemperatureControlSlave_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStage01 = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStage16_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStage15_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStage14_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStage13_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStage12_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStage11_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStage10_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStage09_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStage08_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStage07_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStage06_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStage05_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStage04_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStage03_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStage02_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStage01_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStages = New System.Windows.Forms.Label()
        Me.lbl_FSP061_OffsetCorrectionPowerStages_Rect = New System.Windows.Forms.Label()
        Me.lbl_FSP063_VoltageDCLinkLowerHalf = New System.Windows.Forms.Label()
        Me.lbl_FSP062_OffsetCorrectionGeneral_OutputVoltage = New System.Windows.Forms.Label()
        Me.lbl_FSP062_OffsetCorrectionGeneral_OutputCurrent = New System.Windows.Forms.Label()
        Me.chk_FSP063_VoltageDCLinkLowerHalf_LiveView = New System.Windows.Forms.CheckBox()
        Me.chk_FSP062_OffsetCorrectionGeneral_LiveView = New System.Windows.Forms.CheckBox()
        Me.lbl_FSP062_OffsetCorrectionGeneral_OutputVoltage_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP063_VoltageDCLinkLowerHalf_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP062_OffsetCorrectionGeneral_OutputCurrent_Desc = New System.Windows.Forms.Label()
        Me.lbl_FSP063_VoltageDCLinkLowerHalf_Headline = New System.Windows.Forms.Label()
        Me.lbl_FSP062_OffsetCorrectionGeneral_Headline = New System.Windows.Forms.Label()
        Me.lbl_FSP063_VoltageDCLinkLowerHalf_Rect = New System.Windows.Forms.Label()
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
        Me.SuspendLayout()
        Me.TimerXXXms.Interval = 500
        Me.lbl_FSP053_TemperatureControlMaster_Desc.Name = "lbl_FSP053_TemperatureControlMaster_Desc"
        Me.lbl_FSP053_TemperatureControlMaster_Desc.Location = New System.Drawing.Point(8, 8)
        Me.lbl_Temperatures.Name = "lbl_Temperatures"
        Me.lbl_Temperatures.Location = New System.Drawing.Point(158, 8)
        Me.lbl_FSP053_Temperatures_Rect.Name = "lbl_FSP053_Temperatures_Rect"
        Me.lbl_FSP053_Temperatures_Rect.Location = New System.Drawing.Point(308, 8)
        Me.lbl_FSP070_WaterFlowMeasurement.Name = "lbl_FSP070_WaterFlowMeasurement"
        Me.lbl_FSP070_WaterFlowMeasurement.Location = New System.Drawing.Point(8, 8)
        Me.chk_FSP070_WaterFlowMeasurement_LiveView.Name = "chk_FSP070_WaterFlowMeasurement_LiveView"
        Me.chk_FSP070_WaterFlowMeasurement_LiveView.Text = "chk_FSP070_WaterFlowMeasurement_LiveView"
        Me.chk_FSP070_WaterFlowMeasurement_LiveView.Location = New System.Drawing.Point(158, 8)
        Me.lbl_WaterFlowMeasurement_Desc.Name = "lbl_WaterFlowMeasurement_Desc"
        Me.lbl_WaterFlowMeasurement_Desc.Location = New System.Drawing.Point(458, 8)
        Me.lbl_WaterFlowMeasurement_Rect.Name = "lbl_WaterFlowMeasurement_Rect"
        Me.lbl_WaterFlowMeasurement_Rect.Location = New System.Drawing.Point(608, 8)
        Me.InterlocklistControlVII_7_1.Name = "InterlocklistControlVII_7_1"
        Me.InterlocklistControlVII_7_1.Location = New System.Drawing.Point(8, 16)
        Me.TabPowerStages.Name = "TabPowerStages"
        Me.TabPowerStages.Text = "TabPowerStages"
        Me.lbl_FSP060_CurrentPowerStage16.Name = "lbl_FSP060_CurrentPowerStage16"
        Me.lbl_FSP060_CurrentPowerStage16.Location = New System.Drawing.Point(8, 8)
        Me.lbl_FSP060_CurrentPowerStage15.Name = "lbl_FSP060_CurrentPowerStage15"
        Me.lbl_FSP060_CurrentPowerStage15.Location = New System.Drawing.Point(158, 8)
        Me.lbl_FSP060_CurrentPowerStage14.Name = "lbl_FSP060_CurrentPowerStage14"
        Me.lbl_FSP060_CurrentPowerStage14.Location = New System.Drawing.Point(308, 8)
        Me.lbl_FSP060_CurrentPowerStage13.Name = "lbl_FSP060_CurrentPowerStage13"
        Me.lbl_FSP060_CurrentPowerStage13.Location = New System.Drawing.Point(458, 8)
        Me.lbl_FSP060_CurrentPowerStage12.Name = "lbl_FSP060_CurrentPowerStage12"
        Me.lbl_FSP060_CurrentPowerStage12.Location = New System.Drawing.Point(608, 8)
        Me.lbl_FSP060_CurrentPowerStage11.Name = "lbl_FSP060_CurrentPowerStage11"
        Me.lbl_FSP060_CurrentPowerStage11.Location = New System.Drawing.Point(758, 8)
        Me.lbl_FSP060_CurrentPowerStage10.Name = "lbl_FSP060_CurrentPowerStage10"
        Me.lbl_FSP060_CurrentPowerStage10.Location = New System.Drawing.Point(8, 34)
        Me.lbl_FSP060_CurrentPowerStage09.Name = "lbl_FSP060_CurrentPowerStage09"
        Me.lbl_FSP060_CurrentPowerStage09.Location = New System.Drawing.Point(158, 34)
        Me.lbl_FSP060_CurrentPowerStage08.Name = "lbl_FSP060_CurrentPowerStage08"
        Me.lbl_FSP060_CurrentPowerStage08.Location = New System.Drawing.Point(308, 34)
        Me.lbl_FSP060_CurrentPowerStage07.Name = "lbl_FSP060_CurrentPowerStage07"
        Me.lbl_FSP060_CurrentPowerStage07.Location = New System.Drawing.Point(458, 34)
        Me.lbl_FSP060_CurrentPowerStage06.Name = "lbl_FSP060_CurrentPowerStage06"
        Me.lbl_FSP060_CurrentPowerStage06.Location = New System.Drawing.Point(608, 34)
        Me.lbl_FSP060_CurrentPowerStage05.Name = "lbl_FSP060_CurrentPowerStage05"
        Me.lbl_FSP060_CurrentPowerStage05.Location = New System.Drawing.Point(758, 34)
        Me.lbl_FSP060_CurrentPowerStage04.Name = "lbl_FSP060_CurrentPowerStage04"
        Me.lbl_FSP060_CurrentPowerStage04.Location = New System.Drawing.Point(8, 60)
        Me.lbl_FSP060_CurrentPowerStage03.Name = "lbl_FSP060_CurrentPowerStage03"
        Me.lbl_FSP060_CurrentPowerStage03.Location = New System.Drawing.Point(158, 60)
        Me.lbl_FSP060_CurrentPowerStage02.Name = "lbl_FSP060_CurrentPowerStage02"
        Me.lbl_FSP060_CurrentPowerStage02.Location = New System.Drawing.Point(308, 60)
        Me.lbl_FSP060_CurrentPowerStage01.Name = "lbl_FSP060_CurrentPowerStage01"
        Me.lbl_FSP060_CurrentPowerStage01.Location = New System.Drawing.Point(458, 60)
        Me.lbl_FSP060_CurrentPowerStage16_Desc.Name = "lbl_FSP060_CurrentPowerStage16_Desc"
        Me.lbl_FSP060_CurrentPowerStage16_Desc.Location = New System.Drawing.Point(608, 60)
        Me.lbl_FSP060_CurrentPowerStage15_Desc.Name = "lbl_FSP060_CurrentPowerStage15_Desc"
        Me.lbl_FSP060_CurrentPowerStage15_Desc.Location = New System.Drawing.Point(758, 60)
        Me.lbl_FSP060_CurrentPowerStage14_Desc.Name = "lbl_FSP060_CurrentPowerStage14_Desc"
        Me.lbl_FSP060_CurrentPowerStage14_Desc.Location = New System.Drawing.Point(8, 86)
        Me.lbl_FSP060_CurrentPowerStage13_Desc.Name = "lbl_FSP060_CurrentPowerStage13_Desc"
        Me.lbl_FSP060_CurrentPowerStage13_Desc.Location = New System.Drawing.Point(158, 86)
        Me.lbl_FSP060_CurrentPowerStage12_Desc.Name = "lbl_FSP060_CurrentPowerStage12_Desc"
        Me.lbl_FSP060_CurrentPowerStage12_Desc.Location = New System.Drawing.Point(308, 86)
        Me.lbl_FSP060_CurrentPowerStage11_Desc.Name = "lbl_FSP060_CurrentPowerStage11_Desc"
        Me.lbl_FSP060_CurrentPowerStage11_Desc.Location = New System.Drawing.Point(458, 86)
        Me.lbl_FSP060_CurrentPowerStage10_Desc.Name = "lbl_FSP060_CurrentPowerStage10_Desc"
        Me.lbl_FSP060_CurrentPowerStage10_Desc.Location = New System.Drawing.Point(608, 86)
        Me.lbl_FSP060_CurrentPowerStage09_Desc.Name = "lbl_FSP060_CurrentPowerStage09_Desc"
        Me.lbl_FSP060_CurrentPowerStage09_Desc.Location = New System.Drawing.Point(758, 86)
        Me.lbl_FSP060_CurrentPowerStage08_Desc.Name = "lbl_FSP060_CurrentPowerStage08_Desc"
        Me.lbl_FSP060_CurrentPowerStage08_Desc.Location = New System.Drawing.Point(8, 112)
        Me.lbl_FSP060_CurrentPowerStage07_Desc.Name = "lbl_FSP060_CurrentPowerStage07_Desc"
        Me.lbl_FSP060_CurrentPowerStage07_Desc.Location = New System.Drawing.Point(158, 112)
        Me.lbl_FSP060_CurrentPowerStage06_Desc.Name = "lbl_FSP060_CurrentPowerStage06_Desc"
        Me.lbl_FSP060_CurrentPowerStage06_Desc.Location = New System.Drawing.Point(308, 112)
        Me.lbl_FSP060_CurrentPowerStage05_Desc.Name = "lbl_FSP060_CurrentPowerStage05_Desc"
        Me.lbl_FSP060_CurrentPowerStage05_Desc.Location = New System.Drawing.Point(458, 112)
        Me.lbl_FSP060_CurrentPowerStage04_Desc.Name = "lbl_FSP060_CurrentPowerStage04_Desc"
        Me.lbl_FSP060_CurrentPowerStage04_Desc.Location = New System.Drawing.Point(608, 112)
        Me.lbl_FSP060_CurrentPowerStage03_Desc.Name = "lbl_FSP060_CurrentPowerStage03_Desc"
        Me.lbl_FSP060_CurrentPowerStage03_Desc.Location = New System.Drawing.Point(758, 112)
        Me.lbl_FSP060_CurrentPowerStage02_Desc.Name = "lbl_FSP060_CurrentPowerStage02_Desc"
        Me.lbl_FSP060_CurrentPowerStage02_Desc.Location = New System.Drawing.Point(8, 138)
        Me.lbl_FSP060_CurrentPowerStage01_Desc.Name = "lbl_FSP060_CurrentPowerStage01_Desc"
        Me.lbl_FSP060_CurrentPowerStage01_Desc.Location = New System.Drawing.Point(158, 138)
        Me.lbl_FSP060_CurrentPowerStages_Headline.Name = "lbl_FSP060_CurrentPowerStages_Headline"
        Me.lbl_FSP060_CurrentPowerStages_Headline.Location = New System.Drawing.Point(308, 138)
        Me.lbl_FSP060_CurrentPowerStages_Rect.Name = "lbl_FSP060_CurrentPowerStages_Rect"
        Me.lbl_FSP060_CurrentPowerStages_Rect.Location = New System.Drawing.Point(458, 138)
        Me.chk_FSP060_CurrentPowerStages_LiveView.Name = "chk_FSP060_CurrentPowerStages_LiveView"
        Me.chk_FSP060_CurrentPowerStages_LiveView.Text = "chk_FSP060_CurrentPowerStages_LiveView"
        Me.chk_FSP060_CurrentPowerStages_LiveView.Location = New System.Drawing.Point(308, 294)
        Me.chk_FSP061_OffsetCorrectionPowerStages_LiveView.Name = "chk_FSP061_OffsetCorrectionPowerStages_LiveView"
        Me.chk_FSP061_OffsetCorrectionPowerStages_LiveView.Text = "chk_FSP061_OffsetCorrectionPowerStages_LiveView"
        Me.chk_FSP061_OffsetCorrectionPowerStages_LiveView.Location = New System.Drawing.Point(458, 294)
        Me.lbl_FSP061_OffsetCorrectionPowerStage16.Name = "lbl_FSP061_OffsetCorrectionPowerStage16"
        Me.lbl_FSP061_OffsetCorrectionPowerStage16.Location = New System.Drawing.Point(608, 138)
        Me.lbl_FSP061_OffsetCorrectionPowerStage15.Name = "lbl_FSP061_OffsetCorrectionPowerStage15"
        Me.lbl_FSP061_OffsetCorrectionPowerStage15.Location = New System.Drawing.Point(758, 138)
        Me.lbl_FSP061_OffsetCorrectionPowerStage14.Name = "lbl_FSP061_OffsetCorrectionPowerStage14"
        Me.lbl_FSP061_OffsetCorrectionPowerStage14.Location = New System.Drawing.Point(8, 164)
        Me.lbl_FSP061_OffsetCorrectionPowerStage13.Name = "lbl_FSP061_OffsetCorrectionPowerStage13"
        Me.lbl_FSP061_OffsetCorrectionPowerStage13.Location = New System.Drawing.Point(158, 164)
        Me.lbl_FSP061_OffsetCorrectionPowerStage12.Name = "lbl_FSP061_OffsetCorrectionPowerStage12"
        Me.lbl_FSP061_OffsetCorrectionPowerStage12.Location = New System.Drawing.Point(308, 164)
        Me.lbl_FSP061_OffsetCorrectionPowerStage11.Name = "lbl_FSP061_OffsetCorrectionPowerStage11"
        Me.lbl_FSP061_OffsetCorrectionPowerStage11.Location = New System.Drawing.Point(458, 164)
        Me.lbl_FSP061_OffsetCorrectionPowerStage10.Name = "lbl_FSP061_OffsetCorrectionPowerStage10"
        Me.lbl_FSP061_OffsetCorrectionPowerStage10.Location = New System.Drawing.Point(608, 164)
        Me.lbl_FSP061_OffsetCorrectionPowerStage09.Name = "lbl_FSP061_OffsetCorrectionPowerStage09"
        Me.lbl_FSP061_OffsetCorrectionPowerStage09.Location = New System.Drawing.Point(758, 164)
        Me.lbl_FSP061_OffsetCorrectionPowerStage08.Name = "lbl_FSP061_OffsetCorrectionPowerStage08"
        Me.lbl_FSP061_OffsetCorrectionPowerStage08.Location = New System.Drawing.Point(8, 190)
        Me.lbl_FSP061_OffsetCorrectionPowerStage07.Name = "lbl_FSP061_OffsetCorrectionPowerStage07"
        Me.lbl_FSP061_OffsetCorrectionPowerStage07.Location = New System.Drawing.Point(158, 190)
        Me.lbl_FSP061_OffsetCorrectionPowerStage06.Name = "lbl_FSP061_OffsetCorrectionPowerStage06"
        Me.lbl_FSP061_OffsetCorrectionPowerStage06.Location = New System.Drawing.Point(308, 190)
        Me.lbl_FSP061_OffsetCorrectionPowerStage05.Name = "lbl_FSP061_OffsetCorrectionPowerStage05"
        Me.lbl_FSP061_OffsetCorrectionPowerStage05.Location = New System.Drawing.Point(458, 190)
        Me.lbl_FSP061_OffsetCorrectionPowerStage04.Name = "lbl_FSP061_OffsetCorrectionPowerStage04"
        Me.lbl_FSP061_OffsetCorrectionPowerStage04.Location = New System.Drawing.Point(608, 190)
        Me.lbl_FSP061_OffsetCorrectionPowerStage03.Name = "lbl_FSP061_OffsetCorrectionPowerStage03"
        Me.lbl_FSP061_OffsetCorrectionPowerStage03.Location = New System.Drawing.Point(758, 190)
        Me.lbl_FSP061_OffsetCorrectionPowerStage02.Name = "lbl_FSP061_OffsetCorrectionPowerStage02"
        Me.lbl_FSP061_OffsetCorrectionPowerStage02.Location = New System.Drawing.Point(8, 216)
        Me.TabInterlockConfiguration.Name = "TabInterlockConfiguration"
        Me.TabInterlockConfiguration.Text = "TabInterlockConfiguration"
        Me.lbl_Display_PI_Controller_PI_Part.Name = "lbl_Display_PI_Controller_PI_Part"
        Me.lbl_Display_PI_Controller_PI_Part.Location = New System.Drawing.Point(758, 8)
        Me.lbl_Display_PI_Controller_I_Part.Name = "lbl_Display_PI_Controller_I_Part"
        Me.lbl_Display_PI_Controller_I_Part.Location = New System.Drawing.Point(8, 34)
        Me.lbl_Display_PI_Controller_P_Part.Name = "lbl_Display_PI_Controller_P_Part"
        Me.lbl_Display_PI_Controller_P_Part.Location = New System.Drawing.Point(158, 34)
        Me.lbl_DisplayDifferenceInV.Name = "lbl_DisplayDifferenceInV"
        Me.lbl_DisplayDifferenceInV.Location = New System.Drawing.Point(308, 34)
        Me.lbl_DisplayDifferenceInC.Name = "lbl_DisplayDifferenceInC"
        Me.lbl_DisplayDifferenceInC.Location = New System.Drawing.Point(458, 34)
        Me.lbl_Display_Set_Value.Name = "lbl_Display_Set_Value"
        Me.lbl_Display_Set_Value.Location = New System.Drawing.Point(608, 34)
        Me.lbl_Display_Actual_Value.Name = "lbl_Display_Actual_Value"
        Me.lbl_Display_Actual_Value.Location = New System.Drawing.Point(758, 34)
        Me.Label11.Name = "Label11"
        Me.Label11.Location = New System.Drawing.Point(8, 60)
        Me.btn_ReadTempContrConfig.Name = "btn_ReadTempContrConfig"
        Me.btn_ReadTempContrConfig.Text = "btn_ReadTempContrConfig"
        Me.btn_ReadTempContrConfig.Location = New System.Drawing.Point(158, 60)
        Me.btn_ReadTempContrConfig.Visible = False
        Me.Label32.Name = "Label32"
        Me.Label32.Location = New System.Drawing.Point(308, 60)
        Me.Label31.Name = "Label31"
        Me.Label31.Location = New System.Drawing.Point(458, 60)
        Me.Label33.Name = "Label33"
        Me.Label33.Location = New System.Drawing.Point(608, 60)
        Me.Label21.Name = "Label21"
        Me.Label21.Location = New System.Drawing.Point(758, 60)
        Me.btn_SendTempContrConfig.Name = "btn_SendTempContrConfig"
        Me.btn_SendTempContrConfig.Text = "btn_SendTempContrConfig"
        Me.btn_SendTempContrConfig.Location = New System.Drawing.Point(8, 86)
        Me.btn_SendTempContrConfig.Visible = False
        Me.Label19.Name = "Label19"
        Me.Label19.Location = New System.Drawing.Point(158, 86)
        Me.TabEnvironmentData.Name = "TabEnvironmentData"
        Me.TabEnvironmentData.Text = "TabEnvironmentData"
        Me.tc_TabControl.Name = "tc_TabControl"
        Me.tc_TabControl.Size = New System.Drawing.Size(1200, 690)
        Me.tc_TabControl.Location = New System.Drawing.Point(8, 302)
        Me.chk_AddConfigurationToParameters.Name = "chk_AddConfigurationToParameters"
        Me.chk_AddConfigurationToParameters.Text = "chk_AddConfigurationToParameters"
        Me.chk_AddConfigurationToParameters.Location = New System.Drawing.Point(308, 8)
        Me.chk_EnvironmentLiveView.Name = "chk_EnvironmentLiveView"
        Me.chk_EnvironmentLiveView.Text = "chk_EnvironmentLiveView"
        Me.chk_EnvironmentLiveView.Location = New System.Drawing.Point(458, 8)
        Me.lbl_ModuleName.Name = "lbl_ModuleName"
        Me.lbl_ModuleName.Location = New System.Drawing.Point(608, 8)
        Me.tbo_ModuleName.Name = "tbo_ModuleName"
        Me.tbo_ModuleName.Location = New System.Drawing.Point(758, 8)
        Me.lbl_ModuleSerialNumber.Name = "lbl_ModuleSerialNumber"
        Me.lbl_ModuleSerialNumber.Location = New System.Drawing.Point(8, 34)
        Me.lbl_ModuleSerialNumberHeadline.Name = "lbl_ModuleSerialNumberHeadline"
        Me.lbl_ModuleSerialNumberHeadline.Location = New System.Drawing.Point(158, 34)
        Me.lbl_Environment_ModuleName.Name = "lbl_Environment_ModuleName"
        Me.lbl_Environment_ModuleName.Location = New System.Drawing.Point(308, 34)
        Me.lbl_Environment_ModuleSerialNumber.Name = "lbl_Environment_ModuleSerialNumber"
        Me.lbl_Environment_ModuleSerialNumber.Location = New System.Drawing.Point(458, 34)
        Me.lbl_Warnings.Name = "lbl_Warnings"
        Me.lbl_Warnings.Location = New System.Drawing.Point(608, 34)
        Me.lbl_Interlocks.Name = "lbl_Interlocks"
        Me.lbl_Interlocks.Location = New System.Drawing.Point(758, 34)
        Me.lbl_USIInHighspeed.Name = "lbl_USIInHighspeed"
        Me.lbl_USIInHighspeed.Location = New System.Drawing.Point(8, 60)
        Me.lbl_PowerStagePWMisInLimit.Name = "lbl_PowerStagePWMisInLimit"
        Me.lbl_PowerStagePWMisInLimit.Location = New System.Drawing.Point(158, 60)
        Me.lbl_WaterFlowMeasurementBelowWarningThreshold.Name = "lbl_WaterFlowMeasurementBelowWarningThreshold"
        Me.lbl_WaterFlowMeasurementBelowWarningThreshold.Location = New System.Drawing.Point(308, 60)
        Me.lbl_FanUnitIndicatesWarning.Name = "lbl_FanUnitIndicatesWarning"
        Me.lbl_FanUnitIndicatesWarning.Location = New System.Drawing.Point(458, 60)
        Me.lbl_ModuleStatus.Name = "lbl_ModuleStatus"
        Me.lbl_ModuleStatus.Location = New System.Drawing.Point(608, 60)
        Me.lbl_ModuleWarnings.Name = "lbl_ModuleWarnings"
        Me.lbl_ModuleWarnings.Location = New System.Drawing.Point(308, 86)
        Me.lbl_ModuleWarnings_Rect.Name = "lbl_ModuleWarnings_Rect"
        Me.lbl_ModuleWarnings_Rect.Location = New System.Drawing.Point(458, 86)
        Me.lbl_ModuleStatus_Rect.Name = "lbl_ModuleStatus_Rect"
        Me.lbl_ModuleStatus_Rect.Location = New System.Drawing.Point(608, 86)
        Me.lbl_FSP069_ActualValue_SumOfCurrentViaAllPowerStageBranches.Name = "lbl_FSP069_ActualValue_SumOfCurrentViaAllPowerStageBranches"
        Me.lbl_FSP069_ActualValue_SumOfCurrentViaAllPowerStageBranches.Location = New System.Drawing.Point(758, 60)
        Me.lbl_FSP030_SetValue_A.Name = "lbl_FSP030_SetValue_A"
        Me.lbl_FSP030_SetValue_A.Location = New System.Drawing.Point(758, 86)
        Me.lbl_FSP068_ActualValue_DCLinkVoltage.Name = "lbl_FSP068_ActualValue_DCLinkVoltage"
        Me.lbl_FSP068_ActualValue_DCLinkVoltage.Location = New System.Drawing.Point(8, 86)
        Me.lbl_FSP020_ActualValue_A.Name = "lbl_FSP020_ActualValue_A"
        Me.lbl_FSP020_ActualValue_A.Location = New System.Drawing.Point(8, 112)
        Me.lbl_FSP067_ActualValue_OutputVoltage.Name = "lbl_FSP067_ActualValue_OutputVoltage"
        Me.lbl_FSP067_ActualValue_OutputVoltage.Location = New System.Drawing.Point(158, 86)
        Me.lbl_FSP066_ActualValue_OutputCurrent.Name = "lbl_FSP066_ActualValue_OutputCurrent"
        Me.lbl_FSP066_ActualValue_OutputCurrent.Location = New System.Drawing.Point(308, 86)
        Me.chk_ActualValues_LiveView.Name = "chk_ActualValues_LiveView"
        Me.chk_ActualValues_LiveView.Text = "chk_ActualValues_LiveView"
        Me.chk_ActualValues_LiveView.Location = New System.Drawing.Point(458, 86)
        Me.lbl_Actual_SetValues.Name = "lbl_Actual_SetValues"
        Me.lbl_Actual_SetValues.Location = New System.Drawing.Point(158, 112)
        Me.lbl_ActualValues.Name = "lbl_ActualValues"
        Me.lbl_ActualValues.Location = New System.Drawing.Point(308, 112)
        Me.lbl_SetValues_Rect.Name = "lbl_SetValues_Rect"
        Me.lbl_SetValues_Rect.Location = New System.Drawing.Point(458, 112)
        Me.lbl_ActualValues_Rect.Name = "lbl_ActualValues_Rect"
        Me.lbl_ActualValues_Rect.Location = New System.Drawing.Point(608, 112)
        Me.chk_Actual_SetValues_LiveView.Name = "chk_Actual_SetValues_LiveView"
        Me.chk_Actual_SetValues_LiveView.Text = "chk_Actual_SetValues_LiveView"
        Me.chk_Actual_SetValues_LiveView.Location = New System.Drawing.Point(758, 112)
        Me.lbl_FSP069_ActualValue_SumOfCurrentViaAllPowerStageBranches_Desc.Name = "lbl_FSP069_ActualValue_SumOfCurrentViaAllPowerStageBranches_Desc"
        Me.lbl_FSP069_ActualValue_SumOfCurrentViaAllPowerStageBranches_Desc.Location = New System.Drawing.Point(8, 138)
        Me.lbl_FSP068_ActualValue_DCLinkVoltage_Desc.Name = "lbl_FSP068_ActualValue_DCLinkVoltage_Desc"
        Me.lbl_FSP068_ActualValue_DCLinkVoltage_Desc.Location = New System.Drawing.Point(158, 138)
        Me.lbl_FSP067_ActualValue_OutputVoltage_Desc.Name = "lbl_FSP067_ActualValue_OutputVoltage_Desc"
        Me.lbl_FSP067_ActualValue_OutputVoltage_Desc.Location = New System.Drawing.Point(308, 138)
        Me.lbl_FSP030_SetValue_A_Desc.Name = "lbl_FSP030_SetValue_A_Desc"
        Me.lbl_FSP030_SetValue_A_Desc.Location = New System.Drawing.Point(458, 138)
        Me.lbl_FSP020_ActualValue_A_Desc.Name = "lbl_FSP020_ActualValue_A_Desc"
        Me.lbl_FSP020_ActualValue_A_Desc.Location = New System.Drawing.Point(608, 138)
        Me.lbl_FSP066_ActualValue_OutputCurrent_Desc.Name = "lbl_FSP066_ActualValue_OutputCurrent_Desc"
        Me.lbl_FSP066_ActualValue_OutputCurrent_Desc.Location = New System.Drawing.Point(758, 138)
        Me.Label1.Name = "Label1"
        Me.Label1.Location = New System.Drawing.Point(608, 86)
        Me.lbl_FSP053_TemperatureMeasurementSlave.Name = "lbl_FSP053_TemperatureMeasurementSlave"
        Me.lbl_FSP053_TemperatureMeasurementSlave.Location = New System.Drawing.Point(8, 164)
        Me.lbl_FSP053_TemperatureMeasurementMaster.Name = "lbl_FSP053_TemperatureMeasurementMaster"
        Me.lbl_FSP053_TemperatureMeasurementMaster.Location = New System.Drawing.Point(158, 164)
        Me.lbl_FSP053_TemperatureControlSlave.Name = "lbl_FSP053_TemperatureControlSlave"
        Me.lbl_FSP053_TemperatureControlSlave.Location = New System.Drawing.Point(308, 164)
        Me.lbl_FSP053_TemperatureControlMaster.Name = "lbl_FSP053_TemperatureControlMaster"
        Me.lbl_FSP053_TemperatureControlMaster.Location = New System.Drawing.Point(458, 164)
        Me.chk_FSP053_Temperatures_LiveView.Name = "chk_FSP053_Temperatures_LiveView"
        Me.chk_FSP053_Temperatures_LiveView.Text = "chk_FSP053_Temperatures_LiveView"
        Me.chk_FSP053_Temperatures_LiveView.Location = New System.Drawing.Point(608, 164)
        Me.lbl_FSP053_TemperatureMeasurementSlave_Desc.Name = "lbl_FSP053_TemperatureMeasurementSlave_Desc"
        Me.lbl_FSP053_TemperatureMeasurementSlave_Desc.Location = New System.Drawing.Point(758, 164)
        Me.lbl_FSP053_TemperatureMeasurementMaster_Desc.Name = "lbl_FSP053_TemperatureMeasurementMaster_Desc"
        Me.lbl_FSP053_TemperatureMeasurementMaster_Desc.Location = New System.Drawing.Point(8, 190)
        Me.lbl_FSP053_TemperatureControlSlave_Desc.Name = "lbl_FSP053_TemperatureControlSlave_Desc"
        Me.lbl_FSP053_TemperatureControlSlave_Desc.Location = New System.Drawing.Point(158, 190)
        Me.lbl_FSP061_OffsetCorrectionPowerStage01.Name = "lbl_FSP061_OffsetCorrectionPowerStage01"
        Me.lbl_FSP061_OffsetCorrectionPowerStage01.Location = New System.Drawing.Point(158, 216)
        Me.lbl_FSP061_OffsetCorrectionPowerStage16_Desc.Name = "lbl_FSP061_OffsetCorrectionPowerStage16_Desc"
        Me.lbl_FSP061_OffsetCorrectionPowerStage16_Desc.Location = New System.Drawing.Point(308, 216)
        Me.lbl_FSP061_OffsetCorrectionPowerStage15_Desc.Name = "lbl_FSP061_OffsetCorrectionPowerStage15_Desc"
        Me.lbl_FSP061_OffsetCorrectionPowerStage15_Desc.Location = New System.Drawing.Point(458, 216)
        Me.lbl_FSP061_OffsetCorrectionPowerStage14_Desc.Name = "lbl_FSP061_OffsetCorrectionPowerStage14_Desc"
        Me.lbl_FSP061_OffsetCorrectionPowerStage14_Desc.Location = New System.Drawing.Point(608, 216)
        Me.lbl_FSP061_OffsetCorrectionPowerStage13_Desc.Name = "lbl_FSP061_OffsetCorrectionPowerStage13_Desc"
        Me.lbl_FSP061_OffsetCorrectionPowerStage13_Desc.Location = New System.Drawing.Point(758, 216)
        Me.lbl_FSP061_OffsetCorrectionPowerStage12_Desc.Name = "lbl_FSP061_OffsetCorrectionPowerStage12_Desc"
        Me.lbl_FSP061_OffsetCorrectionPowerStage12_Desc.Location = New System.Drawing.Point(8, 242)
        Me.lbl_FSP061_OffsetCorrectionPowerStage11_Desc.Name = "lbl_FSP061_OffsetCorrectionPowerStage11_Desc"
        Me.lbl_FSP061_OffsetCorrectionPowerStage11_Desc.Location = New System.Drawing.Point(158, 242)
        Me.lbl_FSP061_OffsetCorrectionPowerStage10_Desc.Name = "lbl_FSP061_OffsetCorrectionPowerStage10_Desc"
        Me.lbl_FSP061_OffsetCorrectionPowerStage10_Desc.Location = New System.Drawing.Point(308, 242)
        Me.lbl_FSP061_OffsetCorrectionPowerStage09_Desc.Name = "lbl_FSP061_OffsetCorrectionPowerStage09_Desc"
        Me.lbl_FSP061_OffsetCorrectionPowerStage09_Desc.Location = New System.Drawing.Point(458, 242)
        Me.lbl_FSP061_OffsetCorrectionPowerStage08_Desc.Name = "lbl_FSP061_OffsetCorrectionPowerStage08_Desc"
        Me.lbl_FSP061_OffsetCorrectionPowerStage08_Desc.Location = New System.Drawing.Point(608, 242)
        Me.lbl_FSP061_OffsetCorrectionPowerStage07_Desc.Name = "lbl_FSP061_OffsetCorrectionPowerStage07_Desc"
        Me.lbl_FSP061_OffsetCorrectionPowerStage07_Desc.Location = New System.Drawing.Point(758, 242)
        Me.lbl_FSP061_OffsetCorrectionPowerStage06_Desc.Name = "lbl_FSP061_OffsetCorrectionPowerStage06_Desc"
        Me.lbl_FSP061_OffsetCorrectionPowerStage06_Desc.Location = New System.Drawing.Point(8, 268)
        Me.lbl_FSP061_OffsetCorrectionPowerStage05_Desc.Name = "lbl_FSP061_OffsetCorrectionPowerStage05_Desc"
        Me.lbl_FSP061_OffsetCorrectionPowerStage05_Desc.Location = New System.Drawing.Point(158, 268)
        Me.lbl_FSP061_OffsetCorrectionPowerStage04_Desc.Name = "lbl_FSP061_OffsetCorrectionPowerStage04_Desc"
        Me.lbl_FSP061_OffsetCorrectionPowerStage04_Desc.Location = New System.Drawing.Point(308, 268)
        Me.lbl_FSP061_OffsetCorrectionPowerStage03_Desc.Name = "lbl_FSP061_OffsetCorrectionPowerStage03_Desc"
        Me.lbl_FSP061_OffsetCorrectionPowerStage03_Desc.Location = New System.Drawing.Point(458, 268)
        Me.lbl_FSP061_OffsetCorrectionPowerStage02_Desc.Name = "lbl_FSP061_OffsetCorrectionPowerStage02_Desc"
        Me.lbl_FSP061_OffsetCorrectionPowerStage02_Desc.Location = New System.Drawing.Point(608, 268)
        Me.lbl_FSP061_OffsetCorrectionPowerStage01_Desc.Name = "lbl_FSP061_OffsetCorrectionPowerStage01_Desc"
        Me.lbl_FSP061_OffsetCorrectionPowerStage01_Desc.Location = New System.Drawing.Point(758, 268)
        Me.lbl_FSP061_OffsetCorrectionPowerStages.Name = "lbl_FSP061_OffsetCorrectionPowerStages"
        Me.lbl_FSP061_OffsetCorrectionPowerStages.Location = New System.Drawing.Point(8, 294)
        Me.lbl_FSP061_OffsetCorrectionPowerStages_Rect.Name = "lbl_FSP061_OffsetCorrectionPowerStages_Rect"
        Me.lbl_FSP061_OffsetCorrectionPowerStages_Rect.Location = New System.Drawing.Point(158, 294)
        Me.lbl_FSP063_VoltageDCLinkLowerHalf.Name = "lbl_FSP063_VoltageDCLinkLowerHalf"
        Me.lbl_FSP063_VoltageDCLinkLowerHalf.Location = New System.Drawing.Point(758, 86)
        Me.lbl_FSP062_OffsetCorrectionGeneral_OutputVoltage.Name = "lbl_FSP062_OffsetCorrectionGeneral_OutputVoltage"
        Me.lbl_FSP062_OffsetCorrectionGeneral_OutputVoltage.Location = New System.Drawing.Point(8, 112)
        Me.lbl_FSP062_OffsetCorrectionGeneral_OutputCurrent.Name = "lbl_FSP062_OffsetCorrectionGeneral_OutputCurrent"
        Me.lbl_FSP062_OffsetCorrectionGeneral_OutputCurrent.Location = New System.Drawing.Point(158, 112)
        Me.chk_FSP063_VoltageDCLinkLowerHalf_LiveView.Name = "chk_FSP063_VoltageDCLinkLowerHalf_LiveView"
        Me.chk_FSP063_VoltageDCLinkLowerHalf_LiveView.Text = "chk_FSP063_VoltageDCLinkLowerHalf_LiveView"
        Me.chk_FSP063_VoltageDCLinkLowerHalf_LiveView.Location = New System.Drawing.Point(308, 112)
        Me.chk_FSP062_OffsetCorrectionGeneral_LiveView.Name = "chk_FSP062_OffsetCorrectionGeneral_LiveView"
        Me.chk_FSP062_OffsetCorrectionGeneral_LiveView.Text = "chk_FSP062_OffsetCorrectionGeneral_LiveView"
        Me.chk_FSP062_OffsetCorrectionGeneral_LiveView.Location = New System.Drawing.Point(458, 112)
        Me.lbl_FSP062_OffsetCorrectionGeneral_OutputVoltage_Desc.Name = "lbl_FSP062_OffsetCorrectionGeneral_OutputVoltage_Desc"
        Me.lbl_FSP062_OffsetCorrectionGeneral_OutputVoltage_Desc.Location = New System.Drawing.Point(308, 190)
        Me.lbl_FSP063_VoltageDCLinkLowerHalf_Desc.Name = "lbl_FSP063_VoltageDCLinkLowerHalf_Desc"
        Me.lbl_FSP063_VoltageDCLinkLowerHalf_Desc.Location = New System.Drawing.Point(458, 190)
        Me.lbl_FSP062_OffsetCorrectionGeneral_OutputCurrent_Desc.Name = "lbl_FSP062_OffsetCorrectionGeneral_OutputCurrent_Desc"
        Me.lbl_FSP062_OffsetCorrectionGeneral_OutputCurrent_Desc.Location = New System.Drawing.Point(608, 190)
        Me.lbl_FSP063_VoltageDCLinkLowerHalf_Headline.Name = "lbl_FSP063_VoltageDCLinkLowerHalf_Headline"
        Me.lbl_FSP063_VoltageDCLinkLowerHalf_Headline.Location = New System.Drawing.Point(758, 190)
        Me.lbl_FSP062_OffsetCorrectionGeneral_Headline.Name = "lbl_FSP062_OffsetCorrectionGeneral_Headline"
        Me.lbl_FSP062_OffsetCorrectionGeneral_Headline.Location = New System.Drawing.Point(8, 216)
        Me.lbl_FSP063_VoltageDCLinkLowerHalf_Rect.Name = "lbl_FSP063_VoltageDCLinkLowerHalf_Rect"
        Me.lbl_FSP063_VoltageDCLinkLowerHalf_Rect.Location = New System.Drawing.Point(158, 216)
        Me.lbl_FSP062_OffsetCorrectionGeneral_Rect.Name = "lbl_FSP062_OffsetCorrectionGeneral_Rect"
        Me.lbl_FSP062_OffsetCorrectionGeneral_Rect.Location = New System.Drawing.Point(308, 216)
        Me.btn_WriteInterlockConfigurationIntoModuleRAM.Name = "btn_WriteInterlockConfigurationIntoModuleRAM"
        Me.btn_WriteInterlockConfigurationIntoModuleRAM.Text = "btn_WriteInterlockConfigurationIntoModuleRAM"
        Me.btn_WriteInterlockConfigurationIntoModuleRAM.Location = New System.Drawing.Point(458, 216)
        Me.TabUSIHighSpeedConfiguration.Name = "TabUSIHighSpeedConfiguration"
        Me.TabUSIHighSpeedConfiguration.Text = "TabUSIHighSpeedConfiguration"
        Me.muxc_USIHighSpeedReturnChannel_LowerWord.Name = "muxc_USIHighSpeedReturnChannel_LowerWord"
        Me.muxc_USIHighSpeedReturnChannel_LowerWord.Location = New System.Drawing.Point(608, 216)
        Me.muxc_USIHighSpeedReturnChannel_UpperWord.Name = "muxc_USIHighSpeedReturnChannel_UpperWord"
        Me.muxc_USIHighSpeedReturnChannel_UpperWord.Location = New System.Drawing.Point(758, 216)
        Me.lbl_USIHighSpeedReturnChannel_Line.Name = "lbl_USIHighSpeedReturnChannel_Line"
        Me.lbl_USIHighSpeedReturnChannel_Line.Location = New System.Drawing.Point(8, 242)
        Me.lbl_HighSpeedTransferChannels.Name = "lbl_HighSpeedTransferChannels"
        Me.lbl_HighSpeedTransferChannels.Location = New System.Drawing.Point(158, 242)
        Me.lbl_USIHighSpeedReturnChannel_LowerWord.Name = "lbl_USIHighSpeedReturnChannel_LowerWord"
        Me.lbl_USIHighSpeedReturnChannel_LowerWord.Location = New System.Drawing.Point(308, 242)
        Me.btn_USIHighSpeedReturnChannel.Name = "btn_USIHighSpeedReturnChannel"
        Me.btn_USIHighSpeedReturnChannel.Text = "btn_USIHighSpeedReturnChannel"
        Me.btn_USIHighSpeedReturnChannel.Location = New System.Drawing.Point(458, 242)
        Me.lbl_USIHighSpeedReturnChannel_UpperWord.Name = "lbl_USIHighSpeedReturnChannel_UpperWord"
        Me.lbl_USIHighSpeedReturnChannel_UpperWord.Location = New System.Drawing.Point(608, 242)
        Me.btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.Name = "btn_WriteUSIHighSpeedConfigurationIntoModuleRAM"
        Me.btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.Text = "btn_WriteUSIHighSpeedConfigurationIntoModuleRAM"
        Me.btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.Location = New System.Drawing.Point(758, 242)
        Me.lbl_HighSpeedTransferChannel_Frame.Name = "lbl_HighSpeedTransferChannel_Frame"
        Me.lbl_HighSpeedTransferChannel_Frame.Location = New System.Drawing.Point(8, 268)
        Me.lbl_HideButtons.Name = "lbl_HideButtons"
        Me.lbl_HideButtons.Location = New System.Drawing.Point(158, 268)
        Me.Controls.Add(Me.lbl_FSP053_TemperatureControlMaster_Desc)
        Me.Controls.Add(Me.lbl_Temperatures)
        Me.Controls.Add(Me.lbl_FSP053_Temperatures_Rect)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_FSP070_WaterFlowMeasurement)
        Me.TabEnvironmentData.Controls.Add(Me.chk_FSP070_WaterFlowMeasurement_LiveView)
        Me.Controls.Add(Me.lbl_WaterFlowMeasurement_Desc)
        Me.Controls.Add(Me.lbl_WaterFlowMeasurement_Rect)
        Me.TabInterlockConfiguration.Controls.Add(Me.InterlocklistControlVII_7_1)
        Me.tc_TabControl.Controls.Add(Me.TabPowerStages)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStage16)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStage15)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStage14)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStage13)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStage12)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStage11)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStage10)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStage09)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStage08)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStage07)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStage06)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStage05)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStage04)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStage03)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStage02)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStage01)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStage16_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStage15_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStage14_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStage13_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStage12_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStage11_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStage10_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStage09_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStage08_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStage07_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStage06_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStage05_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStage04_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStage03_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStage02_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStage01_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStages_Headline)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP060_CurrentPowerStages_Rect)
        Me.TabPowerStages.Controls.Add(Me.chk_FSP060_CurrentPowerStages_LiveView)
        Me.TabPowerStages.Controls.Add(Me.chk_FSP061_OffsetCorrectionPowerStages_LiveView)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStage16)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStage15)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStage14)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStage13)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStage12)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStage11)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStage10)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStage09)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStage08)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStage07)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStage06)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStage05)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStage04)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStage03)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStage02)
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
        Me.TabEnvironmentData.Controls.Add(Me.lbl_FanUnitIndicatesWarning)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleStatus)
        Me.Controls.Add(Me.lbl_ModuleWarnings)
        Me.Controls.Add(Me.lbl_ModuleWarnings_Rect)
        Me.Controls.Add(Me.lbl_ModuleStatus_Rect)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_FSP069_ActualValue_SumOfCurrentViaAllPowerStageBranches)
        Me.Controls.Add(Me.lbl_FSP030_SetValue_A)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_FSP068_ActualValue_DCLinkVoltage)
        Me.Controls.Add(Me.lbl_FSP020_ActualValue_A)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_FSP067_ActualValue_OutputVoltage)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_FSP066_ActualValue_OutputCurrent)
        Me.TabEnvironmentData.Controls.Add(Me.chk_ActualValues_LiveView)
        Me.Controls.Add(Me.lbl_Actual_SetValues)
        Me.Controls.Add(Me.lbl_ActualValues)
        Me.Controls.Add(Me.lbl_SetValues_Rect)
        Me.Controls.Add(Me.lbl_ActualValues_Rect)
        Me.Controls.Add(Me.chk_Actual_SetValues_LiveView)
        Me.Controls.Add(Me.lbl_FSP069_ActualValue_SumOfCurrentViaAllPowerStageBranches_Desc)
        Me.Controls.Add(Me.lbl_FSP068_ActualValue_DCLinkVoltage_Desc)
        Me.Controls.Add(Me.lbl_FSP067_ActualValue_OutputVoltage_Desc)
        Me.Controls.Add(Me.lbl_FSP030_SetValue_A_Desc)
        Me.Controls.Add(Me.lbl_FSP020_ActualValue_A_Desc)
        Me.Controls.Add(Me.lbl_FSP066_ActualValue_OutputCurrent_Desc)
        Me.TabEnvironmentData.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_FSP053_TemperatureMeasurementSlave)
        Me.Controls.Add(Me.lbl_FSP053_TemperatureMeasurementMaster)
        Me.Controls.Add(Me.lbl_FSP053_TemperatureControlSlave)
        Me.Controls.Add(Me.lbl_FSP053_TemperatureControlMaster)
        Me.Controls.Add(Me.chk_FSP053_Temperatures_LiveView)
        Me.Controls.Add(Me.lbl_FSP053_TemperatureMeasurementSlave_Desc)
        Me.Controls.Add(Me.lbl_FSP053_TemperatureMeasurementMaster_Desc)
        Me.Controls.Add(Me.lbl_FSP053_TemperatureControlSlave_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStage01)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStage16_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStage15_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStage14_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStage13_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStage12_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStage11_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStage10_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStage09_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStage08_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStage07_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStage06_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStage05_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStage04_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStage03_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStage02_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStage01_Desc)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStages)
        Me.TabPowerStages.Controls.Add(Me.lbl_FSP061_OffsetCorrectionPowerStages_Rect)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_FSP063_VoltageDCLinkLowerHalf)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_FSP062_OffsetCorrectionGeneral_OutputVoltage)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_FSP062_OffsetCorrectionGeneral_OutputCurrent)
        Me.TabEnvironmentData.Controls.Add(Me.chk_FSP063_VoltageDCLinkLowerHalf_LiveView)
        Me.TabEnvironmentData.Controls.Add(Me.chk_FSP062_OffsetCorrectionGeneral_LiveView)
        Me.Controls.Add(Me.lbl_FSP062_OffsetCorrectionGeneral_OutputVoltage_Desc)
        Me.Controls.Add(Me.lbl_FSP063_VoltageDCLinkLowerHalf_Desc)
        Me.Controls.Add(Me.lbl_FSP062_OffsetCorrectionGeneral_OutputCurrent_Desc)
        Me.Controls.Add(Me.lbl_FSP063_VoltageDCLinkLowerHalf_Headline)
        Me.Controls.Add(Me.lbl_FSP062_OffsetCorrectionGeneral_Headline)
        Me.Controls.Add(Me.lbl_FSP063_VoltageDCLinkLowerHalf_Rect)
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
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1220, 720)
        Me.Name = "frm_ResonanceSextupole_7_0"
        Me.Text = "frm_ResonanceSextupole_7_0"
        Me.ResumeLayout(False)
    End Sub

End Class
End Namespace
