Namespace Power_Config_Advanced
Partial Class uc_ADCCalibration_16Bits
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents btn_LoadOffsetAndGainFromModuleFSPs As System.Windows.Forms.Button
    Friend WithEvents tbo_DontShowBarsWithLessThanXValues As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CalFurtherADCValues_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_MeasuredValues_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_ReferenceVoltage_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_AverageDetermination_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_CalibrationSettings_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_ShownHistogram_Headline As System.Windows.Forms.Label
    Friend WithEvents btn_CopyCalibrationResultsToClipboard As System.Windows.Forms.Button
    Friend WithEvents btn_WriteMeasuredValuesIntoCSVFile As System.Windows.Forms.Button
    Friend WithEvents lbl_ReferenceVoltageV As System.Windows.Forms.Label
    Friend WithEvents tbo_ReferenceVoltage As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CalCurrentADCValue_Headline As System.Windows.Forms.Label
    Friend WithEvents cbo_SelectDisplayedHistogramType As System.Windows.Forms.ComboBox
    Friend WithEvents zgc_CalibrationZedGraphControl As ZedGraph.ZedGraphControl
    Friend WithEvents lbl_CalCurrentADCValue As System.Windows.Forms.Label
    Friend WithEvents lbl_CalADCMaxValue As System.Windows.Forms.Label
    Friend WithEvents lbl_CalADCMinValue As System.Windows.Forms.Label
    Friend WithEvents lbl_CalAccuracy As System.Windows.Forms.Label
    Friend WithEvents lbl_CalNmbOfMeasValues As System.Windows.Forms.Label
    Friend WithEvents lbl_CalNmbOfMeasValuesHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_CurrentGain_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_CurrentOffset_Headline As System.Windows.Forms.Label
    Friend WithEvents btn_StartStopCalibration As System.Windows.Forms.Button
    Friend WithEvents btn_UpdateHistogram As System.Windows.Forms.Button
    Friend WithEvents btn_Reset As System.Windows.Forms.Button
    Friend WithEvents btn_ResetOffsetAndGain As System.Windows.Forms.Button
    Friend WithEvents chk_ADCCalibrationLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_CalADCMaxValueHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_CalADCMinValueHeadline As System.Windows.Forms.Label
    Friend WithEvents btn_MeasureValues As System.Windows.Forms.Button
    Friend WithEvents lbl_CalAccuracyHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCCalib_CurrentADCValue As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCCalib_FurtherADCValues As System.Windows.Forms.Label
    Friend WithEvents lbl_CurrentOffset_Rect As System.Windows.Forms.Label
    Friend WithEvents lbl_CurrentGain_Rect As System.Windows.Forms.Label
    Friend WithEvents lbl_ShownHistogram_Rect As System.Windows.Forms.Label
    Friend WithEvents lbl_AverageDetermination_Rect As System.Windows.Forms.Label
    Friend WithEvents lbl_ReferenceVoltage_Rect As System.Windows.Forms.Label
    Friend WithEvents lbl_NmbrOfMeasurements_Rect As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCCalib_CalibrationSettings As System.Windows.Forms.Label
    Friend WithEvents Timer100ms As System.Windows.Forms.Timer
    Friend WithEvents MyOwnProgressBar As Power_Config_Advanced.MyOwnProgressBar
    Friend WithEvents chk_Use16TimesFirmwareAveraging As System.Windows.Forms.CheckBox
    Friend WithEvents btn_FlushFifo As System.Windows.Forms.Button
    Friend WithEvents lbl_Hint_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_Hint_Rect As System.Windows.Forms.Label
    Friend WithEvents lbl_Hint As System.Windows.Forms.Label
    Friend WithEvents lbl_NumberOfMeasuredValues As System.Windows.Forms.Label
    Friend WithEvents lbl_DontShowBarsWithLessThanXValues As System.Windows.Forms.Label
    Friend WithEvents rdo_FSP017_WriteComplete As System.Windows.Forms.RadioButton
    Friend WithEvents rdo_FSP017_ReadComplete As System.Windows.Forms.RadioButton
    Friend WithEvents rdo_FSP017_TriggerConditionDetected As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_Status_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_Status_Rect As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents btn_SendTabParametersToRAM As System.Windows.Forms.Button
    Friend WithEvents lbl_TimerNotRuning As System.Windows.Forms.Label
    Friend WithEvents lbl_MeasuringChannel_Rect As System.Windows.Forms.Label

End Class
End Namespace
