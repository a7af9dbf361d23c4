Namespace Power_Config_Advanced
Partial Class frm_ChromaticitySextupole_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration

    Friend WithEvents TimerXXXms As System.Windows.Forms.Timer
    Friend WithEvents TabInterlockConfiguration As System.Windows.Forms.TabPage
    Friend WithEvents lbl_Display_PI_Controller_PI_Part As System.Windows.Forms.Label
    Friend WithEvents lbl_Display_PI_Controller_I_Part As System.Windows.Forms.Label
    Friend WithEvents lbl_Display_PI_Controller_P_Part As System.Windows.Forms.Label
    Friend WithEvents lbl_DisplayDifferenceInV As System.Windows.Forms.Label
    Friend WithEvents lbl_DisplayDifferenceInC As System.Windows.Forms.Label
    Friend WithEvents lbl_Display_Set_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_Display_Actual_Value As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btn_ReadTempContrConfig As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents btn_SendTempContrConfig As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TabEnvironmentData As System.Windows.Forms.TabPage
    Friend WithEvents tc_TabControl As System.Windows.Forms.TabControl
    Friend WithEvents chk_AddConfigurationToParameters As System.Windows.Forms.CheckBox
    Friend WithEvents chk_EnvironmentLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_ModuleName As System.Windows.Forms.Label
    Friend WithEvents tbo_ModuleName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ModuleSerialNumber As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleSerialNumberHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_ModuleName As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_ModuleSerialNumber As System.Windows.Forms.Label
    Friend WithEvents lbl_Warnings As System.Windows.Forms.Label
    Friend WithEvents lbl_Interlocks As System.Windows.Forms.Label
    Friend WithEvents lbl_USIInHighspeed As System.Windows.Forms.Label
    Friend WithEvents lbl_PowerStagePWMisInLimit As System.Windows.Forms.Label
    Friend WithEvents lbl_WaterFlowMeasurementBelowWarningThreshold As System.Windows.Forms.Label
    Friend WithEvents lbl_FanUnitIndicatesWarning As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleStatus As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleWarnings As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleWarnings_Rect As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleStatus_Rect As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP069_ActualValue_SumOfCurrentViaAllPowerStageBranches As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP068_ActualValue_DCLinkVoltage As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP067_ActualValue_OutputVoltage As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP066_ActualValue_OutputCurrent As System.Windows.Forms.Label
    Friend WithEvents chk_ActualValues_LiveView As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_ActualValues As System.Windows.Forms.Label
    Friend WithEvents lbl_ActualValues_Rect As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP069_ActualValue_SumOfCurrentViaAllPowerStageBranches_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP068_ActualValue_DCLinkVoltage_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP067_ActualValue_OutputVoltage_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP066_ActualValue_OutputCurrent_Desc As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP070_WaterFlowMeasurement As System.Windows.Forms.Label
    Friend WithEvents chk_FSP070_WaterFlowMeasurement_LiveView As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_WaterFlowMeasurement_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_WaterFlowMeasurement_Rect As System.Windows.Forms.Label
    Friend WithEvents InterlocklistControlVII_7_1 As ACU_Controls.InterlocklistControlVII_7_1
    Friend WithEvents TabPowerStages As System.Windows.Forms.TabPage
    Friend WithEvents lbl_FSP060_CurrentPowerStage08 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage07 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage06 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage05 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage04 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage03 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage02 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage01 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage08_Desc As System.Windows.Forms.Label
End Class
End Namespace
