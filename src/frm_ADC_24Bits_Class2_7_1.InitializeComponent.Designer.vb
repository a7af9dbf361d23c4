' The layout of frm_ADC_24Bits_Class2_7_1, whose designer part is missing: the plainest one that creates the controls
' the form declares, names them and puts each where its code and its sibling versions read it from; text boxes
' start with the sibling versions' values, or 0 where a number is entered.
Namespace Power_Config_Advanced
Partial Class frm_ADC_24Bits_Class2_7_1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lbl_Parameters = New System.Windows.Forms.Label()
        Me.mux_CorrFactorSelector = New ACU_Controls.MuxControl()
        Me.tltp_ADC_7_1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lbl_CorrFator = New System.Windows.Forms.Label()
        Me.lbl_TabEnvironment_SelectedCorrFactor = New System.Windows.Forms.Label()
        Me.lbl_TempControl_PI_Controller_PI_Part = New System.Windows.Forms.Label()
        Me.lbl_TempControl_PI_Controller_I_Part = New System.Windows.Forms.Label()
        Me.lbl_TempControl_PI_Controller_P_Part = New System.Windows.Forms.Label()
        Me.lbl_TempControl_Difference = New System.Windows.Forms.Label()
        Me.lbl_TempControl_SetValue = New System.Windows.Forms.Label()
        Me.lbl_TempControl_ActValue = New System.Windows.Forms.Label()
        Me.lbl_Values_Headline = New System.Windows.Forms.Label()
        Me.lbl_ControllerOutputs_Headline = New System.Windows.Forms.Label()
        Me.btn_ReadTempContrPIConfiguration = New System.Windows.Forms.Button()
        Me.lbl_PI = New System.Windows.Forms.Label()
        Me.lbl_I = New System.Windows.Forms.Label()
        Me.lbl_Difference = New System.Windows.Forms.Label()
        Me.lbl_P = New System.Windows.Forms.Label()
        Me.btn_SetTempContrPIConfiguration = New System.Windows.Forms.Button()
        Me.lbl_Settings_Headline = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_Values_Rect = New System.Windows.Forms.Label()
        Me.lbl_ControllerOutputs_Rect = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_Settings_Rect = New System.Windows.Forms.Label()
        Me.TabSerialCom = New System.Windows.Forms.TabPage()
        Me.InterlocklistControlVII_7_1 = New ACU_Controls.InterlocklistControlVII_7_1()
        Me.lbl_SetValueA = New System.Windows.Forms.Label()
        Me.TabDataStorage = New System.Windows.Forms.TabPage()
        Me.UserControl_DataStorage = New Power_Config_Advanced.uc_DataStorage()
        Me.lbl_CorrFatorRect = New System.Windows.Forms.Label()
        Me.UserControl_ADCCalibration_24Bits = New Power_Config_Advanced.uc_ADCCalibration_24Bits()
        Me.UserControl_DataLogger = New Power_Config_Advanced.uc_DataLogger()
        Me.UserControl_SerialCom_2x = New Power_Config_Advanced.uc_SerialCom_2x()
        Me.TabRedundantDCCT = New System.Windows.Forms.TabPage()
        Me.rdo_RedundantDCCT = New System.Windows.Forms.RadioButton()
        Me.lbl_DeltaAct = New System.Windows.Forms.Label()
        Me.lbl_DeltaAct_Desc = New System.Windows.Forms.Label()
        Me.lbl_DataSource_Difference_Calculator_Redundant_Check = New System.Windows.Forms.Label()
        Me.lbl_Redundant_DCCT_Status_Headline = New System.Windows.Forms.Label()
        Me.lbl_Redundant_DCCT_Status_Rect = New System.Windows.Forms.Label()
        Me.cc_Redundant_DCCT_Thrs = New ACU_Controls.ComparatorControl()
        Me.lbl_RedundantDCCTSettings_Headline = New System.Windows.Forms.Label()
        Me.lbl_RedundantDCCTSettings_Rect = New System.Windows.Forms.Label()
        Me.btn_WriteRedundantDCCTSettingsIntoModuleRAM = New System.Windows.Forms.Button()
        Me.chk_RedundantDCCTLiveView = New System.Windows.Forms.CheckBox()
        Me.cbo_DataSource_Difference_Calculator_Redundant = New System.Windows.Forms.ComboBox()
        Me.lbl_FSP084 = New System.Windows.Forms.Label()
        Me.lbl_FSP085 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lbl_FSP083 = New System.Windows.Forms.Label()
        Me.lbl_INA237TempSensorMeasValue = New System.Windows.Forms.Label()
        Me.chk_INA237TempSensEnable = New System.Windows.Forms.CheckBox()
        Me.lbl_INA237TempSensSettings = New System.Windows.Forms.Label()
        Me.lbl_INA237TempSensThresholdValueUnit = New System.Windows.Forms.Label()
        Me.lbl_INA237TempSensThresholdValue = New System.Windows.Forms.Label()
        Me.tbo_INA237TempSensThresholdValue = New System.Windows.Forms.TextBox()
        Me.lbl_INA237TempSensSettings_Line = New System.Windows.Forms.Label()
        Me.btn_INA237TempSensSetThreshold = New System.Windows.Forms.Button()
        Me.lbl_INA237TempSensorMeasAlarm = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TimerXXXms = New System.Windows.Forms.Timer(Me.components)
        Me.TabInterlockConfiguration = New System.Windows.Forms.TabPage()
        Me.TabTemperatureControl = New System.Windows.Forms.TabPage()
        Me.zgc = New ZedGraph.ZedGraphControl()
        Me.lbl_Display_PI_Controller_PI_Part = New System.Windows.Forms.Label()
        Me.lbl_Display_PI_Controller_I_Part = New System.Windows.Forms.Label()
        Me.lbl_Display_PI_Controller_P_Part = New System.Windows.Forms.Label()
        Me.lbl_DisplayDifferenceInV = New System.Windows.Forms.Label()
        Me.lbl_DisplayDifferenceInC = New System.Windows.Forms.Label()
        Me.lbl_Display_Set_Value = New System.Windows.Forms.Label()
        Me.lbl_Display_Actual_Value = New System.Windows.Forms.Label()
        Me.tbo_SetValue_A = New System.Windows.Forms.TextBox()
        Me.PiControllerControl = New ACU_Controls.PIControllerControl()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btn_ReadTempContrConfig = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.btn_SendTempContrConfig = New System.Windows.Forms.Button()
        Me.lbl_SetValueA_C = New System.Windows.Forms.Label()
        Me.btn_SendSetValueA = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TabCalibration = New System.Windows.Forms.TabPage()
        Me.TabEnvironmentData = New System.Windows.Forms.TabPage()
        Me.lbl_MeasuredADCValue = New System.Windows.Forms.Label()
        Me.lbl_Environment_ActualValueADC = New System.Windows.Forms.Label()
        Me.lbl_Environment_ThresholdPosUnfiltered = New System.Windows.Forms.Label()
        Me.lbl_Environment_InputVoltagePosUnfiltered = New System.Windows.Forms.Label()
        Me.lbl_Environment_ThresholdPosFiltered = New System.Windows.Forms.Label()
        Me.lbl_Environment_InputValuePosFiltered = New System.Windows.Forms.Label()
        Me.lbl_Environment_ThresholdNegUnfiltered = New System.Windows.Forms.Label()
        Me.lbl_TabEnvironmentADCTemperatureValue = New System.Windows.Forms.Label()
        Me.lbl_Environment_InputValueNegUnfiltered = New System.Windows.Forms.Label()
        Me.lbl_Environment_ThresholdNegFiltered = New System.Windows.Forms.Label()
        Me.lbl_Environment_InputValueNegFiltered = New System.Windows.Forms.Label()
        Me.lbl_ComparatorInputVoltage = New System.Windows.Forms.Label()
        Me.lbl_ComparatorThreshold = New System.Windows.Forms.Label()
        Me.ADCTabControl = New System.Windows.Forms.TabControl()
        Me.chk_AddConfigurationToParameters = New System.Windows.Forms.CheckBox()
        Me.chk_TemperaturesLiveView = New System.Windows.Forms.CheckBox()
        Me.chk_EnvironmentLiveView = New System.Windows.Forms.CheckBox()
        Me.lbl_ModuleName = New System.Windows.Forms.Label()
        Me.tbo_ModuleName = New System.Windows.Forms.TextBox()
        Me.lbl_CompPosUnfiltered = New System.Windows.Forms.Label()
        Me.lbl_CompNegFiltered = New System.Windows.Forms.Label()
        Me.lbl_CompPosFiltered = New System.Windows.Forms.Label()
        Me.lbl_CompNegUnfiltered = New System.Windows.Forms.Label()
        Me.lbl_ModuleSerialNumber = New System.Windows.Forms.Label()
        Me.lbl_ModuleSerialNumberHeadline = New System.Windows.Forms.Label()
        Me.TabDatalogger = New System.Windows.Forms.TabPage()
        Me.lbl_Comparators = New System.Windows.Forms.Label()
        Me.btn_WriteInterlockSettingsIntoModuleRAM = New System.Windows.Forms.Button()
        Me.lbl_Environment_ADCValue = New System.Windows.Forms.Label()
        Me.lbl_Environment_Comparator = New System.Windows.Forms.Label()
        Me.lbl_Environment_ModuleName = New System.Windows.Forms.Label()
        Me.lbl_Environment_ModuleSerialNumber = New System.Windows.Forms.Label()
        Me.lbl_USIInHighspeed = New System.Windows.Forms.Label()
        Me.lbl_ModuleReady = New System.Windows.Forms.Label()
        Me.lbl_CheckSum = New System.Windows.Forms.Label()
        Me.lbl_Interlocks = New System.Windows.Forms.Label()
        Me.lbl_Status = New System.Windows.Forms.Label()
        Me.lbl_Environment_Status = New System.Windows.Forms.Label()
        Me.lbl_Errors = New System.Windows.Forms.Label()
        Me.lbl_Warnings = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Me.TimerXXXms.Interval = 600
        Me.lbl_Parameters.Name = "lbl_Parameters"
        Me.lbl_Parameters.Location = New System.Drawing.Point(8, 8)
        Me.mux_CorrFactorSelector.Name = "mux_CorrFactorSelector"
        Me.mux_CorrFactorSelector.Location = New System.Drawing.Point(158, 8)
        Me.lbl_CorrFator.Name = "lbl_CorrFator"
        Me.lbl_CorrFator.Location = New System.Drawing.Point(308, 8)
        Me.lbl_TabEnvironment_SelectedCorrFactor.Name = "lbl_TabEnvironment_SelectedCorrFactor"
        Me.lbl_TabEnvironment_SelectedCorrFactor.Location = New System.Drawing.Point(458, 8)
        Me.lbl_TempControl_PI_Controller_PI_Part.Name = "lbl_TempControl_PI_Controller_PI_Part"
        Me.lbl_TempControl_PI_Controller_PI_Part.Location = New System.Drawing.Point(8, 8)
        Me.lbl_TempControl_PI_Controller_I_Part.Name = "lbl_TempControl_PI_Controller_I_Part"
        Me.lbl_TempControl_PI_Controller_I_Part.Location = New System.Drawing.Point(158, 8)
        Me.lbl_TempControl_PI_Controller_P_Part.Name = "lbl_TempControl_PI_Controller_P_Part"
        Me.lbl_TempControl_PI_Controller_P_Part.Location = New System.Drawing.Point(308, 8)
        Me.lbl_TempControl_Difference.Name = "lbl_TempControl_Difference"
        Me.lbl_TempControl_Difference.Location = New System.Drawing.Point(458, 8)
        Me.lbl_TempControl_SetValue.Name = "lbl_TempControl_SetValue"
        Me.lbl_TempControl_SetValue.Location = New System.Drawing.Point(608, 8)
        Me.lbl_TempControl_ActValue.Name = "lbl_TempControl_ActValue"
        Me.lbl_TempControl_ActValue.Location = New System.Drawing.Point(758, 8)
        Me.lbl_Values_Headline.Name = "lbl_Values_Headline"
        Me.lbl_Values_Headline.Location = New System.Drawing.Point(8, 34)
        Me.lbl_ControllerOutputs_Headline.Name = "lbl_ControllerOutputs_Headline"
        Me.lbl_ControllerOutputs_Headline.Location = New System.Drawing.Point(158, 34)
        Me.btn_ReadTempContrPIConfiguration.Name = "btn_ReadTempContrPIConfiguration"
        Me.btn_ReadTempContrPIConfiguration.Text = "btn_ReadTempContrPIConfiguration"
        Me.btn_ReadTempContrPIConfiguration.Location = New System.Drawing.Point(308, 34)
        Me.lbl_PI.Name = "lbl_PI"
        Me.lbl_PI.Location = New System.Drawing.Point(458, 34)
        Me.lbl_I.Name = "lbl_I"
        Me.lbl_I.Location = New System.Drawing.Point(608, 34)
        Me.lbl_Difference.Name = "lbl_Difference"
        Me.lbl_Difference.Location = New System.Drawing.Point(758, 34)
        Me.lbl_P.Name = "lbl_P"
        Me.lbl_P.Location = New System.Drawing.Point(8, 60)
        Me.btn_SetTempContrPIConfiguration.Name = "btn_SetTempContrPIConfiguration"
        Me.btn_SetTempContrPIConfiguration.Text = "btn_SetTempContrPIConfiguration"
        Me.btn_SetTempContrPIConfiguration.Location = New System.Drawing.Point(158, 60)
        Me.lbl_Settings_Headline.Name = "lbl_Settings_Headline"
        Me.lbl_Settings_Headline.Location = New System.Drawing.Point(308, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Location = New System.Drawing.Point(458, 60)
        Me.lbl_Values_Rect.Name = "lbl_Values_Rect"
        Me.lbl_Values_Rect.Location = New System.Drawing.Point(608, 60)
        Me.lbl_ControllerOutputs_Rect.Name = "lbl_ControllerOutputs_Rect"
        Me.lbl_ControllerOutputs_Rect.Location = New System.Drawing.Point(758, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Location = New System.Drawing.Point(8, 86)
        Me.lbl_Settings_Rect.Name = "lbl_Settings_Rect"
        Me.lbl_Settings_Rect.Location = New System.Drawing.Point(158, 86)
        Me.TabSerialCom.Name = "TabSerialCom"
        Me.TabSerialCom.Text = "TabSerialCom"
        Me.InterlocklistControlVII_7_1.Name = "InterlocklistControlVII_7_1"
        Me.InterlocklistControlVII_7_1.Location = New System.Drawing.Point(8, 42)
        Me.lbl_SetValueA.Name = "lbl_SetValueA"
        Me.lbl_SetValueA.Location = New System.Drawing.Point(308, 86)
        Me.TabDataStorage.Name = "TabDataStorage"
        Me.TabDataStorage.Text = "TabDataStorage"
        Me.UserControl_DataStorage.Name = "UserControl_DataStorage"
        Me.UserControl_DataStorage.Location = New System.Drawing.Point(8, 16)
        Me.lbl_CorrFatorRect.Name = "lbl_CorrFatorRect"
        Me.lbl_CorrFatorRect.Location = New System.Drawing.Point(608, 8)
        Me.UserControl_ADCCalibration_24Bits.Name = "UserControl_ADCCalibration_24Bits"
        Me.UserControl_ADCCalibration_24Bits.Location = New System.Drawing.Point(8, 16)
        Me.UserControl_DataLogger.Name = "UserControl_DataLogger"
        Me.UserControl_DataLogger.Location = New System.Drawing.Point(8, 16)
        Me.UserControl_SerialCom_2x.Name = "UserControl_SerialCom_2x"
        Me.UserControl_SerialCom_2x.Location = New System.Drawing.Point(8, 16)
        Me.TabRedundantDCCT.Name = "TabRedundantDCCT"
        Me.TabRedundantDCCT.Text = "TabRedundantDCCT"
        Me.rdo_RedundantDCCT.Name = "rdo_RedundantDCCT"
        Me.rdo_RedundantDCCT.Text = "rdo_RedundantDCCT"
        Me.rdo_RedundantDCCT.Location = New System.Drawing.Point(8, 8)
        Me.lbl_DeltaAct.Name = "lbl_DeltaAct"
        Me.lbl_DeltaAct.Location = New System.Drawing.Point(158, 8)
        Me.lbl_DeltaAct_Desc.Name = "lbl_DeltaAct_Desc"
        Me.lbl_DeltaAct_Desc.Location = New System.Drawing.Point(308, 8)
        Me.lbl_DataSource_Difference_Calculator_Redundant_Check.Name = "lbl_DataSource_Difference_Calculator_Redundant_Check"
        Me.lbl_DataSource_Difference_Calculator_Redundant_Check.Location = New System.Drawing.Point(458, 8)
        Me.lbl_Redundant_DCCT_Status_Headline.Name = "lbl_Redundant_DCCT_Status_Headline"
        Me.lbl_Redundant_DCCT_Status_Headline.Location = New System.Drawing.Point(608, 8)
        Me.lbl_Redundant_DCCT_Status_Rect.Name = "lbl_Redundant_DCCT_Status_Rect"
        Me.lbl_Redundant_DCCT_Status_Rect.Location = New System.Drawing.Point(758, 8)
        Me.cc_Redundant_DCCT_Thrs.Name = "cc_Redundant_DCCT_Thrs"
        Me.cc_Redundant_DCCT_Thrs.Location = New System.Drawing.Point(8, 94)
        Me.lbl_RedundantDCCTSettings_Headline.Name = "lbl_RedundantDCCTSettings_Headline"
        Me.lbl_RedundantDCCTSettings_Headline.Location = New System.Drawing.Point(8, 34)
        Me.lbl_RedundantDCCTSettings_Rect.Name = "lbl_RedundantDCCTSettings_Rect"
        Me.lbl_RedundantDCCTSettings_Rect.Location = New System.Drawing.Point(158, 34)
        Me.btn_WriteRedundantDCCTSettingsIntoModuleRAM.Name = "btn_WriteRedundantDCCTSettingsIntoModuleRAM"
        Me.btn_WriteRedundantDCCTSettingsIntoModuleRAM.Text = "btn_WriteRedundantDCCTSettingsIntoModuleRAM"
        Me.btn_WriteRedundantDCCTSettingsIntoModuleRAM.Location = New System.Drawing.Point(308, 34)
        Me.chk_RedundantDCCTLiveView.Name = "chk_RedundantDCCTLiveView"
        Me.chk_RedundantDCCTLiveView.Text = "chk_RedundantDCCTLiveView"
        Me.chk_RedundantDCCTLiveView.Location = New System.Drawing.Point(458, 34)
        Me.cbo_DataSource_Difference_Calculator_Redundant.Name = "cbo_DataSource_Difference_Calculator_Redundant"
        Me.cbo_DataSource_Difference_Calculator_Redundant.Location = New System.Drawing.Point(608, 34)
        Me.lbl_FSP084.Name = "lbl_FSP084"
        Me.lbl_FSP084.Location = New System.Drawing.Point(758, 34)
        Me.lbl_FSP085.Name = "lbl_FSP085"
        Me.lbl_FSP085.Location = New System.Drawing.Point(8, 60)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Location = New System.Drawing.Point(758, 8)
        Me.lbl_FSP083.Name = "lbl_FSP083"
        Me.lbl_FSP083.Location = New System.Drawing.Point(158, 60)
        Me.lbl_INA237TempSensorMeasValue.Name = "lbl_INA237TempSensorMeasValue"
        Me.lbl_INA237TempSensorMeasValue.Location = New System.Drawing.Point(8, 34)
        Me.chk_INA237TempSensEnable.Name = "chk_INA237TempSensEnable"
        Me.chk_INA237TempSensEnable.Text = "chk_INA237TempSensEnable"
        Me.chk_INA237TempSensEnable.Location = New System.Drawing.Point(158, 34)
        Me.lbl_INA237TempSensSettings.Name = "lbl_INA237TempSensSettings"
        Me.lbl_INA237TempSensSettings.Location = New System.Drawing.Point(308, 34)
        Me.lbl_INA237TempSensThresholdValueUnit.Name = "lbl_INA237TempSensThresholdValueUnit"
        Me.lbl_INA237TempSensThresholdValueUnit.Location = New System.Drawing.Point(458, 34)
        Me.lbl_INA237TempSensThresholdValue.Name = "lbl_INA237TempSensThresholdValue"
        Me.lbl_INA237TempSensThresholdValue.Location = New System.Drawing.Point(608, 34)
        Me.tbo_INA237TempSensThresholdValue.Name = "tbo_INA237TempSensThresholdValue"
        Me.tbo_INA237TempSensThresholdValue.Text = "0"
        Me.tbo_INA237TempSensThresholdValue.Location = New System.Drawing.Point(758, 34)
        Me.lbl_INA237TempSensSettings_Line.Name = "lbl_INA237TempSensSettings_Line"
        Me.lbl_INA237TempSensSettings_Line.Location = New System.Drawing.Point(8, 60)
        Me.btn_INA237TempSensSetThreshold.Name = "btn_INA237TempSensSetThreshold"
        Me.btn_INA237TempSensSetThreshold.Text = "btn_INA237TempSensSetThreshold"
        Me.btn_INA237TempSensSetThreshold.Location = New System.Drawing.Point(158, 60)
        Me.lbl_INA237TempSensorMeasAlarm.Name = "lbl_INA237TempSensorMeasAlarm"
        Me.lbl_INA237TempSensorMeasAlarm.Location = New System.Drawing.Point(308, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Location = New System.Drawing.Point(458, 60)
        Me.TabInterlockConfiguration.Name = "TabInterlockConfiguration"
        Me.TabInterlockConfiguration.Text = "TabInterlockConfiguration"
        Me.TabTemperatureControl.Name = "TabTemperatureControl"
        Me.TabTemperatureControl.Text = "TabTemperatureControl"
        Me.zgc.Name = "zgc"
        Me.zgc.Size = New System.Drawing.Size(600, 400)
        Me.zgc.Location = New System.Drawing.Point(8, 198)
        Me.lbl_Display_PI_Controller_PI_Part.Name = "lbl_Display_PI_Controller_PI_Part"
        Me.lbl_Display_PI_Controller_PI_Part.Location = New System.Drawing.Point(458, 112)
        Me.lbl_Display_PI_Controller_I_Part.Name = "lbl_Display_PI_Controller_I_Part"
        Me.lbl_Display_PI_Controller_I_Part.Location = New System.Drawing.Point(608, 112)
        Me.lbl_Display_PI_Controller_P_Part.Name = "lbl_Display_PI_Controller_P_Part"
        Me.lbl_Display_PI_Controller_P_Part.Location = New System.Drawing.Point(758, 112)
        Me.lbl_DisplayDifferenceInV.Name = "lbl_DisplayDifferenceInV"
        Me.lbl_DisplayDifferenceInV.Location = New System.Drawing.Point(8, 138)
        Me.lbl_DisplayDifferenceInC.Name = "lbl_DisplayDifferenceInC"
        Me.lbl_DisplayDifferenceInC.Location = New System.Drawing.Point(158, 138)
        Me.lbl_Display_Set_Value.Name = "lbl_Display_Set_Value"
        Me.lbl_Display_Set_Value.Location = New System.Drawing.Point(308, 138)
        Me.lbl_Display_Actual_Value.Name = "lbl_Display_Actual_Value"
        Me.lbl_Display_Actual_Value.Location = New System.Drawing.Point(458, 138)
        Me.tbo_SetValue_A.Name = "tbo_SetValue_A"
        Me.tbo_SetValue_A.Text = "20"
        Me.tbo_SetValue_A.Location = New System.Drawing.Point(458, 86)
        Me.PiControllerControl.Name = "PiControllerControl"
        Me.PiControllerControl.Location = New System.Drawing.Point(8, 618)
        Me.Label11.Name = "Label11"
        Me.Label11.Location = New System.Drawing.Point(608, 138)
        Me.btn_ReadTempContrConfig.Name = "btn_ReadTempContrConfig"
        Me.btn_ReadTempContrConfig.Text = "btn_ReadTempContrConfig"
        Me.btn_ReadTempContrConfig.Location = New System.Drawing.Point(8, 8)
        Me.Label32.Name = "Label32"
        Me.Label32.Location = New System.Drawing.Point(758, 138)
        Me.Label31.Name = "Label31"
        Me.Label31.Location = New System.Drawing.Point(8, 164)
        Me.Label33.Name = "Label33"
        Me.Label33.Location = New System.Drawing.Point(158, 164)
        Me.Label21.Name = "Label21"
        Me.Label21.Location = New System.Drawing.Point(308, 164)
        Me.Label30.Name = "Label30"
        Me.Label30.Location = New System.Drawing.Point(608, 86)
        Me.Label20.Name = "Label20"
        Me.Label20.Location = New System.Drawing.Point(758, 86)
        Me.btn_SendTempContrConfig.Name = "btn_SendTempContrConfig"
        Me.btn_SendTempContrConfig.Text = "btn_SendTempContrConfig"
        Me.btn_SendTempContrConfig.Location = New System.Drawing.Point(158, 8)
        Me.lbl_SetValueA_C.Name = "lbl_SetValueA_C"
        Me.lbl_SetValueA_C.Location = New System.Drawing.Point(8, 112)
        Me.btn_SendSetValueA.Name = "btn_SendSetValueA"
        Me.btn_SendSetValueA.Text = "btn_SendSetValueA"
        Me.btn_SendSetValueA.Location = New System.Drawing.Point(158, 112)
        Me.Label19.Name = "Label19"
        Me.Label19.Location = New System.Drawing.Point(458, 164)
        Me.TabCalibration.Name = "TabCalibration"
        Me.TabCalibration.Text = "TabCalibration"
        Me.TabEnvironmentData.Name = "TabEnvironmentData"
        Me.TabEnvironmentData.Text = "TabEnvironmentData"
        Me.lbl_MeasuredADCValue.Name = "lbl_MeasuredADCValue"
        Me.lbl_MeasuredADCValue.Location = New System.Drawing.Point(608, 60)
        Me.lbl_Environment_ActualValueADC.Name = "lbl_Environment_ActualValueADC"
        Me.lbl_Environment_ActualValueADC.Location = New System.Drawing.Point(758, 60)
        Me.lbl_Environment_ThresholdPosUnfiltered.Name = "lbl_Environment_ThresholdPosUnfiltered"
        Me.lbl_Environment_ThresholdPosUnfiltered.Location = New System.Drawing.Point(8, 86)
        Me.lbl_Environment_InputVoltagePosUnfiltered.Name = "lbl_Environment_InputVoltagePosUnfiltered"
        Me.lbl_Environment_InputVoltagePosUnfiltered.Location = New System.Drawing.Point(158, 86)
        Me.lbl_Environment_ThresholdPosFiltered.Name = "lbl_Environment_ThresholdPosFiltered"
        Me.lbl_Environment_ThresholdPosFiltered.Location = New System.Drawing.Point(308, 86)
        Me.lbl_Environment_InputValuePosFiltered.Name = "lbl_Environment_InputValuePosFiltered"
        Me.lbl_Environment_InputValuePosFiltered.Location = New System.Drawing.Point(458, 86)
        Me.lbl_Environment_ThresholdNegUnfiltered.Name = "lbl_Environment_ThresholdNegUnfiltered"
        Me.lbl_Environment_ThresholdNegUnfiltered.Location = New System.Drawing.Point(608, 86)
        Me.lbl_TabEnvironmentADCTemperatureValue.Name = "lbl_TabEnvironmentADCTemperatureValue"
        Me.lbl_TabEnvironmentADCTemperatureValue.Location = New System.Drawing.Point(758, 86)
        Me.lbl_Environment_InputValueNegUnfiltered.Name = "lbl_Environment_InputValueNegUnfiltered"
        Me.lbl_Environment_InputValueNegUnfiltered.Location = New System.Drawing.Point(8, 112)
        Me.lbl_Environment_ThresholdNegFiltered.Name = "lbl_Environment_ThresholdNegFiltered"
        Me.lbl_Environment_ThresholdNegFiltered.Location = New System.Drawing.Point(158, 112)
        Me.lbl_Environment_InputValueNegFiltered.Name = "lbl_Environment_InputValueNegFiltered"
        Me.lbl_Environment_InputValueNegFiltered.Location = New System.Drawing.Point(308, 112)
        Me.lbl_ComparatorInputVoltage.Name = "lbl_ComparatorInputVoltage"
        Me.lbl_ComparatorInputVoltage.Location = New System.Drawing.Point(458, 112)
        Me.lbl_ComparatorThreshold.Name = "lbl_ComparatorThreshold"
        Me.lbl_ComparatorThreshold.Location = New System.Drawing.Point(608, 112)
        Me.ADCTabControl.Name = "ADCTabControl"
        Me.ADCTabControl.Size = New System.Drawing.Size(1200, 690)
        Me.ADCTabControl.Location = New System.Drawing.Point(8, 42)
        Me.chk_AddConfigurationToParameters.Name = "chk_AddConfigurationToParameters"
        Me.chk_AddConfigurationToParameters.Text = "chk_AddConfigurationToParameters"
        Me.chk_AddConfigurationToParameters.Location = New System.Drawing.Point(758, 112)
        Me.chk_TemperaturesLiveView.Name = "chk_TemperaturesLiveView"
        Me.chk_TemperaturesLiveView.Text = "chk_TemperaturesLiveView"
        Me.chk_TemperaturesLiveView.Location = New System.Drawing.Point(308, 112)
        Me.chk_EnvironmentLiveView.Name = "chk_EnvironmentLiveView"
        Me.chk_EnvironmentLiveView.Text = "chk_EnvironmentLiveView"
        Me.chk_EnvironmentLiveView.Location = New System.Drawing.Point(8, 138)
        Me.lbl_ModuleName.Name = "lbl_ModuleName"
        Me.lbl_ModuleName.Location = New System.Drawing.Point(158, 138)
        Me.tbo_ModuleName.Name = "tbo_ModuleName"
        Me.tbo_ModuleName.Location = New System.Drawing.Point(308, 138)
        Me.lbl_CompPosUnfiltered.Name = "lbl_CompPosUnfiltered"
        Me.lbl_CompPosUnfiltered.Location = New System.Drawing.Point(458, 138)
        Me.lbl_CompNegFiltered.Name = "lbl_CompNegFiltered"
        Me.lbl_CompNegFiltered.Location = New System.Drawing.Point(608, 138)
        Me.lbl_CompPosFiltered.Name = "lbl_CompPosFiltered"
        Me.lbl_CompPosFiltered.Location = New System.Drawing.Point(758, 138)
        Me.lbl_CompNegUnfiltered.Name = "lbl_CompNegUnfiltered"
        Me.lbl_CompNegUnfiltered.Location = New System.Drawing.Point(8, 164)
        Me.lbl_ModuleSerialNumber.Name = "lbl_ModuleSerialNumber"
        Me.lbl_ModuleSerialNumber.Location = New System.Drawing.Point(158, 164)
        Me.lbl_ModuleSerialNumberHeadline.Name = "lbl_ModuleSerialNumberHeadline"
        Me.lbl_ModuleSerialNumberHeadline.Location = New System.Drawing.Point(308, 164)
        Me.TabDatalogger.Name = "TabDatalogger"
        Me.TabDatalogger.Text = "TabDatalogger"
        Me.lbl_Comparators.Name = "lbl_Comparators"
        Me.lbl_Comparators.Location = New System.Drawing.Point(458, 164)
        Me.btn_WriteInterlockSettingsIntoModuleRAM.Name = "btn_WriteInterlockSettingsIntoModuleRAM"
        Me.btn_WriteInterlockSettingsIntoModuleRAM.Text = "btn_WriteInterlockSettingsIntoModuleRAM"
        Me.btn_WriteInterlockSettingsIntoModuleRAM.Location = New System.Drawing.Point(8, 8)
        Me.lbl_Environment_ADCValue.Name = "lbl_Environment_ADCValue"
        Me.lbl_Environment_ADCValue.Location = New System.Drawing.Point(608, 164)
        Me.lbl_Environment_Comparator.Name = "lbl_Environment_Comparator"
        Me.lbl_Environment_Comparator.Location = New System.Drawing.Point(758, 164)
        Me.lbl_Environment_ModuleName.Name = "lbl_Environment_ModuleName"
        Me.lbl_Environment_ModuleName.Location = New System.Drawing.Point(8, 190)
        Me.lbl_Environment_ModuleSerialNumber.Name = "lbl_Environment_ModuleSerialNumber"
        Me.lbl_Environment_ModuleSerialNumber.Location = New System.Drawing.Point(158, 190)
        Me.lbl_USIInHighspeed.Name = "lbl_USIInHighspeed"
        Me.lbl_USIInHighspeed.Location = New System.Drawing.Point(308, 190)
        Me.lbl_ModuleReady.Name = "lbl_ModuleReady"
        Me.lbl_ModuleReady.Location = New System.Drawing.Point(458, 190)
        Me.lbl_CheckSum.Name = "lbl_CheckSum"
        Me.lbl_CheckSum.Location = New System.Drawing.Point(608, 190)
        Me.lbl_Interlocks.Name = "lbl_Interlocks"
        Me.lbl_Interlocks.Location = New System.Drawing.Point(758, 190)
        Me.lbl_Status.Name = "lbl_Status"
        Me.lbl_Status.Location = New System.Drawing.Point(8, 216)
        Me.lbl_Environment_Status.Name = "lbl_Environment_Status"
        Me.lbl_Environment_Status.Location = New System.Drawing.Point(158, 216)
        Me.lbl_Errors.Name = "lbl_Errors"
        Me.lbl_Errors.Location = New System.Drawing.Point(308, 216)
        Me.lbl_Warnings.Name = "lbl_Warnings"
        Me.lbl_Warnings.Location = New System.Drawing.Point(458, 216)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Parameters)
        Me.TabEnvironmentData.Controls.Add(Me.mux_CorrFactorSelector)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_CorrFator)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_TabEnvironment_SelectedCorrFactor)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_TempControl_PI_Controller_PI_Part)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_TempControl_PI_Controller_I_Part)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_TempControl_PI_Controller_P_Part)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_TempControl_Difference)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_TempControl_SetValue)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_TempControl_ActValue)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_Values_Headline)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_ControllerOutputs_Headline)
        Me.TabTemperatureControl.Controls.Add(Me.btn_ReadTempContrPIConfiguration)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_PI)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_I)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_Difference)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_P)
        Me.TabTemperatureControl.Controls.Add(Me.btn_SetTempContrPIConfiguration)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_Settings_Headline)
        Me.TabTemperatureControl.Controls.Add(Me.Label2)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_Values_Rect)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_ControllerOutputs_Rect)
        Me.TabTemperatureControl.Controls.Add(Me.Label1)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_Settings_Rect)
        Me.ADCTabControl.Controls.Add(Me.TabSerialCom)
        Me.TabInterlockConfiguration.Controls.Add(Me.InterlocklistControlVII_7_1)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_SetValueA)
        Me.ADCTabControl.Controls.Add(Me.TabDataStorage)
        Me.TabDataStorage.Controls.Add(Me.UserControl_DataStorage)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_CorrFatorRect)
        Me.TabCalibration.Controls.Add(Me.UserControl_ADCCalibration_24Bits)
        Me.TabDatalogger.Controls.Add(Me.UserControl_DataLogger)
        Me.TabSerialCom.Controls.Add(Me.UserControl_SerialCom_2x)
        Me.ADCTabControl.Controls.Add(Me.TabRedundantDCCT)
        Me.TabRedundantDCCT.Controls.Add(Me.rdo_RedundantDCCT)
        Me.TabRedundantDCCT.Controls.Add(Me.lbl_DeltaAct)
        Me.TabRedundantDCCT.Controls.Add(Me.lbl_DeltaAct_Desc)
        Me.TabRedundantDCCT.Controls.Add(Me.lbl_DataSource_Difference_Calculator_Redundant_Check)
        Me.TabRedundantDCCT.Controls.Add(Me.lbl_Redundant_DCCT_Status_Headline)
        Me.TabRedundantDCCT.Controls.Add(Me.lbl_Redundant_DCCT_Status_Rect)
        Me.TabRedundantDCCT.Controls.Add(Me.cc_Redundant_DCCT_Thrs)
        Me.TabRedundantDCCT.Controls.Add(Me.lbl_RedundantDCCTSettings_Headline)
        Me.TabRedundantDCCT.Controls.Add(Me.lbl_RedundantDCCTSettings_Rect)
        Me.TabRedundantDCCT.Controls.Add(Me.btn_WriteRedundantDCCTSettingsIntoModuleRAM)
        Me.TabRedundantDCCT.Controls.Add(Me.chk_RedundantDCCTLiveView)
        Me.TabRedundantDCCT.Controls.Add(Me.cbo_DataSource_Difference_Calculator_Redundant)
        Me.TabRedundantDCCT.Controls.Add(Me.lbl_FSP084)
        Me.TabRedundantDCCT.Controls.Add(Me.lbl_FSP085)
        Me.TabEnvironmentData.Controls.Add(Me.PictureBox1)
        Me.TabRedundantDCCT.Controls.Add(Me.lbl_FSP083)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_INA237TempSensorMeasValue)
        Me.TabEnvironmentData.Controls.Add(Me.chk_INA237TempSensEnable)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_INA237TempSensSettings)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_INA237TempSensThresholdValueUnit)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_INA237TempSensThresholdValue)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_INA237TempSensThresholdValue)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_INA237TempSensSettings_Line)
        Me.TabEnvironmentData.Controls.Add(Me.btn_INA237TempSensSetThreshold)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_INA237TempSensorMeasAlarm)
        Me.TabEnvironmentData.Controls.Add(Me.Label3)
        Me.ADCTabControl.Controls.Add(Me.TabInterlockConfiguration)
        Me.ADCTabControl.Controls.Add(Me.TabTemperatureControl)
        Me.TabTemperatureControl.Controls.Add(Me.zgc)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_Display_PI_Controller_PI_Part)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_Display_PI_Controller_I_Part)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_Display_PI_Controller_P_Part)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_DisplayDifferenceInV)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_DisplayDifferenceInC)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_Display_Set_Value)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_Display_Actual_Value)
        Me.TabTemperatureControl.Controls.Add(Me.tbo_SetValue_A)
        Me.TabTemperatureControl.Controls.Add(Me.PiControllerControl)
        Me.TabTemperatureControl.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.btn_ReadTempContrConfig)
        Me.TabTemperatureControl.Controls.Add(Me.Label32)
        Me.TabTemperatureControl.Controls.Add(Me.Label31)
        Me.TabTemperatureControl.Controls.Add(Me.Label33)
        Me.TabTemperatureControl.Controls.Add(Me.Label21)
        Me.TabTemperatureControl.Controls.Add(Me.Label30)
        Me.TabTemperatureControl.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.btn_SendTempContrConfig)
        Me.TabTemperatureControl.Controls.Add(Me.lbl_SetValueA_C)
        Me.TabTemperatureControl.Controls.Add(Me.btn_SendSetValueA)
        Me.TabTemperatureControl.Controls.Add(Me.Label19)
        Me.ADCTabControl.Controls.Add(Me.TabCalibration)
        Me.ADCTabControl.Controls.Add(Me.TabEnvironmentData)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_MeasuredADCValue)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_ActualValueADC)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_ThresholdPosUnfiltered)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_InputVoltagePosUnfiltered)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_ThresholdPosFiltered)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_InputValuePosFiltered)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_ThresholdNegUnfiltered)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_TabEnvironmentADCTemperatureValue)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_InputValueNegUnfiltered)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_ThresholdNegFiltered)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_InputValueNegFiltered)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorInputVoltage)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ComparatorThreshold)
        Me.Controls.Add(Me.ADCTabControl)
        Me.TabEnvironmentData.Controls.Add(Me.chk_AddConfigurationToParameters)
        Me.TabTemperatureControl.Controls.Add(Me.chk_TemperaturesLiveView)
        Me.TabEnvironmentData.Controls.Add(Me.chk_EnvironmentLiveView)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleName)
        Me.TabEnvironmentData.Controls.Add(Me.tbo_ModuleName)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_CompPosUnfiltered)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_CompNegFiltered)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_CompPosFiltered)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_CompNegUnfiltered)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleSerialNumber)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleSerialNumberHeadline)
        Me.ADCTabControl.Controls.Add(Me.TabDatalogger)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Comparators)
        Me.TabInterlockConfiguration.Controls.Add(Me.btn_WriteInterlockSettingsIntoModuleRAM)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_ADCValue)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_Comparator)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_ModuleName)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_ModuleSerialNumber)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_USIInHighspeed)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_ModuleReady)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_CheckSum)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Interlocks)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Status)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Environment_Status)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Errors)
        Me.TabEnvironmentData.Controls.Add(Me.lbl_Warnings)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1220, 720)
        Me.Name = "frm_ADC_24Bits_Class2_7_1"
        Me.Text = "frm_ADC_24Bits_Class2_7_1"
        Me.ResumeLayout(False)
    End Sub

End Class
End Namespace
