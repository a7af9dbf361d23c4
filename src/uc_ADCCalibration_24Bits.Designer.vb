Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uc_ADCCalibration_24Bits
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btn_LoadCalibrationValuesFromModuleFSPs As System.Windows.Forms.Button
    Friend WithEvents tbo_DontShowBarsWithLessThanXValues As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CalFurtherADCValues As System.Windows.Forms.Label
    Friend WithEvents lbl_MeasuredValues_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_ReferenceVoltage_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_AverageDetermination As System.Windows.Forms.Label
    Friend WithEvents lbl_CalibrationSettings_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_ShownHistogram_Headline As System.Windows.Forms.Label
    Friend WithEvents btn_CopyCalibrationResultsToClipboard As System.Windows.Forms.Button
    Friend WithEvents btn_WriteMeasuredValuesIntoCSVFile As System.Windows.Forms.Button
    Friend WithEvents chk_InvertMFUOutputX1 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_ReferenceVoltageV As System.Windows.Forms.Label
    Friend WithEvents tbo_ReferenceVoltage As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CalCurrentADCValueHeadline As System.Windows.Forms.Label
    Friend WithEvents cbo_SelectDisplayedHistogramType As System.Windows.Forms.ComboBox
    Friend WithEvents zgc_CalibrationZedGraphControl As ZedGraph.ZedGraphControl
    Friend WithEvents lbl_ADCCalibrationOffset As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCCalibrationGain As System.Windows.Forms.Label
    Friend WithEvents lbl_CalCurrentADCValue As System.Windows.Forms.Label
    Friend WithEvents lbl_CalADCMaxValue As System.Windows.Forms.Label
    Friend WithEvents lbl_CalADCMinValue As System.Windows.Forms.Label
    Friend WithEvents lbl_CalAccuracy As System.Windows.Forms.Label
    Friend WithEvents lbl_CalNmbOfMeasValues As System.Windows.Forms.Label
    Friend WithEvents lbl_CalNmbOfMeasValuesHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCCalibrationGainHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCCalibrationOffsetHeadline As System.Windows.Forms.Label
    Friend WithEvents btn_StartStopCalibration As System.Windows.Forms.Button
    Friend WithEvents btn_UpdateHistogram As System.Windows.Forms.Button
    Friend WithEvents btn_SaveCalibrationResultsInModuleFlash As System.Windows.Forms.Button
    Friend WithEvents btn_Reset As System.Windows.Forms.Button
    Friend WithEvents btn_ResetOffsetAndGain As System.Windows.Forms.Button
    Friend WithEvents chk_ADCCalibrationLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents chk_CalibrateManually As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_CalADCMaxValueHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_CalADCMinValueHeadline As System.Windows.Forms.Label
    Friend WithEvents btn_MeasureValues As System.Windows.Forms.Button
    Friend WithEvents lbl_CalAccuracyHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCCalib_CurrentADCValue As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCCalib_FurtherADCValues As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCCalib_MeasuredOffset As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCCalib_MeasuredGain As System.Windows.Forms.Label
    Friend WithEvents lbl_ShownHistogram_Rect As System.Windows.Forms.Label
    Friend WithEvents lbl_AverageDetermination_Rect As System.Windows.Forms.Label
    Friend WithEvents lbl_ReferenceVoltage_Rect As System.Windows.Forms.Label
    Friend WithEvents lbl_NmbrOfMeasurements_Rect As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCCalib_CalibrationSettings As System.Windows.Forms.Label
    Friend WithEvents Timer100ms As System.Windows.Forms.Timer
    Friend WithEvents MyOwnProgressBar As Power_Config_Advanced.MyOwnProgressBar
    Friend WithEvents chk_Use16TimesFirmwareAveraging As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_ChipAveragingDetermination As System.Windows.Forms.Label
    Friend WithEvents lbl_MFUOutputX1X2Settings_Rect As System.Windows.Forms.Label
    Friend WithEvents lbl_MFUOutputX1X2Settings_Headline As System.Windows.Forms.Label
    Friend WithEvents btn_FlushFifo As System.Windows.Forms.Button
    Friend WithEvents lbl_Hint_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_Hint_Rect As System.Windows.Forms.Label
    Friend WithEvents lbl_Hint As System.Windows.Forms.Label
    Friend WithEvents lbl_NumberOfMeasuredValues As System.Windows.Forms.Label
    Friend WithEvents btn_LoadCalibrationValuesFromModuleFlash As System.Windows.Forms.Button
    Friend WithEvents lbl_DontShowBarsWithLessThanXValues As Label
    Public WithEvents chk_UseExtTimeBaseEnabled As CheckBox
    Public WithEvents tbo_ExtTimeBasePeriod As TextBox
    Public WithEvents lbl_N_M As Label
    Public WithEvents lbl_N_M_Desc As Label
    Friend WithEvents tbo_ChipAveragingDetermination As TextBox
    Friend WithEvents lbl_TimeBase_Rect As Label
    Friend WithEvents lbl_TimeBase_Headline As Label
    Public WithEvents rdo_FSP017_WriteComplete As RadioButton
    Public WithEvents rdo_FSP017_ReadComplete As RadioButton
    Public WithEvents rdo_FSP017_TriggerConditionDetected As RadioButton
    Public WithEvents lbl_Status As Label
    Public WithEvents lbl_Status_Rect As Label
    Friend WithEvents chk_InvertMFUOutputX2 As CheckBox
    Friend WithEvents chk_MFUOutputCurrentStateX1 As CheckBox
    Friend WithEvents chk_MFUOutputCurrentStateX2 As CheckBox
    Friend WithEvents ToolTip As ToolTip
    Friend WithEvents btn_SendTabParametersToRAM As Button
    Friend WithEvents lbl_ExtTimeBasePeriod10ns As Label
    Friend WithEvents lbl_ExtTimeBasePeriod As Label
    Friend WithEvents lbl_ExtTimeBasePeriodUnit As Label
    Public WithEvents lbl_TimerNotRuning As Label
End Class
End Namespace
