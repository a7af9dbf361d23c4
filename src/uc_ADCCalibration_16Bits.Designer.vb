Namespace Power_Config_Advanced
Partial Class uc_ADCCalibration_16Bits
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uc_ADCCalibration_16Bits))
        Me.btn_LoadOffsetAndGainFromModuleFSPs = New System.Windows.Forms.Button()
        Me.tbo_DontShowBarsWithLessThanXValues = New System.Windows.Forms.TextBox()
        Me.lbl_CalFurtherADCValues_Headline = New System.Windows.Forms.Label()
        Me.lbl_MeasuredValues_Headline = New System.Windows.Forms.Label()
        Me.lbl_ReferenceVoltage_Headline = New System.Windows.Forms.Label()
        Me.lbl_AverageDetermination_Headline = New System.Windows.Forms.Label()
        Me.lbl_CalibrationSettings_Headline = New System.Windows.Forms.Label()
        Me.lbl_ShownHistogram_Headline = New System.Windows.Forms.Label()
        Me.btn_CopyCalibrationResultsToClipboard = New System.Windows.Forms.Button()
        Me.btn_WriteMeasuredValuesIntoCSVFile = New System.Windows.Forms.Button()
        Me.lbl_ReferenceVoltageV = New System.Windows.Forms.Label()
        Me.tbo_ReferenceVoltage = New System.Windows.Forms.TextBox()
        Me.lbl_CalCurrentADCValue_Headline = New System.Windows.Forms.Label()
        Me.cbo_SelectDisplayedHistogramType = New System.Windows.Forms.ComboBox()
        Me.zgc_CalibrationZedGraphControl = New ZedGraph.ZedGraphControl()
        Me.lbl_CalCurrentADCValue = New System.Windows.Forms.Label()
        Me.lbl_CalADCMaxValue = New System.Windows.Forms.Label()
        Me.lbl_CalADCMinValue = New System.Windows.Forms.Label()
        Me.lbl_CalAccuracy = New System.Windows.Forms.Label()
        Me.lbl_CalNmbOfMeasValues = New System.Windows.Forms.Label()
        Me.lbl_CalNmbOfMeasValuesHeadline = New System.Windows.Forms.Label()
        Me.lbl_CurrentGain_Headline = New System.Windows.Forms.Label()
        Me.lbl_CurrentOffset_Headline = New System.Windows.Forms.Label()
        Me.btn_StartStopCalibration = New System.Windows.Forms.Button()
        Me.btn_UpdateHistogram = New System.Windows.Forms.Button()
        Me.btn_Reset = New System.Windows.Forms.Button()
        Me.btn_ResetOffsetAndGain = New System.Windows.Forms.Button()
        Me.chk_ADCCalibrationLiveView = New System.Windows.Forms.CheckBox()
        Me.lbl_CalADCMaxValueHeadline = New System.Windows.Forms.Label()
        Me.lbl_CalADCMinValueHeadline = New System.Windows.Forms.Label()
        Me.btn_MeasureValues = New System.Windows.Forms.Button()
        Me.lbl_CalAccuracyHeadline = New System.Windows.Forms.Label()
        Me.lbl_ADCCalib_CurrentADCValue = New System.Windows.Forms.Label()
        Me.lbl_ADCCalib_FurtherADCValues = New System.Windows.Forms.Label()
        Me.lbl_CurrentOffset_Rect = New System.Windows.Forms.Label()
        Me.lbl_CurrentGain_Rect = New System.Windows.Forms.Label()
        Me.lbl_ShownHistogram_Rect = New System.Windows.Forms.Label()
        Me.lbl_AverageDetermination_Rect = New System.Windows.Forms.Label()
        Me.lbl_ReferenceVoltage_Rect = New System.Windows.Forms.Label()
        Me.lbl_NmbrOfMeasurements_Rect = New System.Windows.Forms.Label()
        Me.lbl_ADCCalib_CalibrationSettings = New System.Windows.Forms.Label()
        Me.Timer100ms = New System.Windows.Forms.Timer(Me.components)
        Me.chk_Use16TimesFirmwareAveraging = New System.Windows.Forms.CheckBox()
        Me.btn_FlushFifo = New System.Windows.Forms.Button()
        Me.lbl_Hint_Headline = New System.Windows.Forms.Label()
        Me.lbl_Hint_Rect = New System.Windows.Forms.Label()
        Me.lbl_Hint = New System.Windows.Forms.Label()
        Me.lbl_NumberOfMeasuredValues = New System.Windows.Forms.Label()
        Me.lbl_DontShowBarsWithLessThanXValues = New System.Windows.Forms.Label()
        Me.rdo_FSP017_WriteComplete = New System.Windows.Forms.RadioButton()
        Me.rdo_FSP017_ReadComplete = New System.Windows.Forms.RadioButton()
        Me.rdo_FSP017_TriggerConditionDetected = New System.Windows.Forms.RadioButton()
        Me.lbl_Status_Headline = New System.Windows.Forms.Label()
        Me.lbl_Status_Rect = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.btn_SendTabParametersToRAM = New System.Windows.Forms.Button()
        Me.lbl_TimerNotRuning = New System.Windows.Forms.Label()
        Me.lbl_MeasuringChannel_Rect = New System.Windows.Forms.Label()
        Me.lbl_MeasuringChannel_Headline = New System.Windows.Forms.Label()
        Me.lbl_MeasurungChannel_Text = New System.Windows.Forms.Label()
        Me.lbl_MeasurungChannel = New System.Windows.Forms.Label()
        Me.tbo_CurrentOffset = New System.Windows.Forms.TextBox()
        Me.tbo_CurrentGain = New System.Windows.Forms.TextBox()
        Me.btn_WriteOffsetAndGainIntoModuleFSPs = New System.Windows.Forms.Button()
        Me.MyOwnProgressBar = New Power_Config_Advanced.MyOwnProgressBar()
        Me.lbl_CurrentOffset_V = New System.Windows.Forms.Label()
        Me.lbl_MuxAndDataChannelSelection = New System.Windows.Forms.Label()
        Me.lbl_SelectedDataChannel = New System.Windows.Forms.Label()
        Me.lbl_SelectedMuxInput = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btn_LoadOffsetAndGainFromModuleFSPs
        '
        Me.btn_LoadOffsetAndGainFromModuleFSPs.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_LoadOffsetAndGainFromModuleFSPs.Location = New System.Drawing.Point(323, 448)
        Me.btn_LoadOffsetAndGainFromModuleFSPs.Name = "btn_LoadOffsetAndGainFromModuleFSPs"
        Me.btn_LoadOffsetAndGainFromModuleFSPs.Size = New System.Drawing.Size(135, 40)
        Me.btn_LoadOffsetAndGainFromModuleFSPs.TabIndex = 1
        Me.btn_LoadOffsetAndGainFromModuleFSPs.Text = "Load Offset and Gain from module FSPs"
        Me.btn_LoadOffsetAndGainFromModuleFSPs.UseVisualStyleBackColor = True
        '
        'tbo_DontShowBarsWithLessThanXValues
        '
        Me.tbo_DontShowBarsWithLessThanXValues.Location = New System.Drawing.Point(519, 492)
        Me.tbo_DontShowBarsWithLessThanXValues.Name = "tbo_DontShowBarsWithLessThanXValues"
        Me.tbo_DontShowBarsWithLessThanXValues.Size = New System.Drawing.Size(57, 20)
        Me.tbo_DontShowBarsWithLessThanXValues.TabIndex = 4
        Me.tbo_DontShowBarsWithLessThanXValues.Text = "5"
        Me.tbo_DontShowBarsWithLessThanXValues.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_CalFurtherADCValues_Headline
        '
        Me.lbl_CalFurtherADCValues_Headline.AutoSize = True
        Me.lbl_CalFurtherADCValues_Headline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CalFurtherADCValues_Headline.Location = New System.Drawing.Point(9, 67)
        Me.lbl_CalFurtherADCValues_Headline.Name = "lbl_CalFurtherADCValues_Headline"
        Me.lbl_CalFurtherADCValues_Headline.Size = New System.Drawing.Size(117, 13)
        Me.lbl_CalFurtherADCValues_Headline.TabIndex = 562
        Me.lbl_CalFurtherADCValues_Headline.Text = "Further ADC values"
        Me.lbl_CalFurtherADCValues_Headline.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_MeasuredValues_Headline
        '
        Me.lbl_MeasuredValues_Headline.AutoSize = True
        Me.lbl_MeasuredValues_Headline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MeasuredValues_Headline.Location = New System.Drawing.Point(678, 420)
        Me.lbl_MeasuredValues_Headline.Name = "lbl_MeasuredValues_Headline"
        Me.lbl_MeasuredValues_Headline.Size = New System.Drawing.Size(103, 13)
        Me.lbl_MeasuredValues_Headline.TabIndex = 561
        Me.lbl_MeasuredValues_Headline.Text = "Measured values"
        Me.lbl_MeasuredValues_Headline.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ReferenceVoltage_Headline
        '
        Me.lbl_ReferenceVoltage_Headline.AutoSize = True
        Me.lbl_ReferenceVoltage_Headline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ReferenceVoltage_Headline.Location = New System.Drawing.Point(678, 375)
        Me.lbl_ReferenceVoltage_Headline.Name = "lbl_ReferenceVoltage_Headline"
        Me.lbl_ReferenceVoltage_Headline.Size = New System.Drawing.Size(112, 13)
        Me.lbl_ReferenceVoltage_Headline.TabIndex = 560
        Me.lbl_ReferenceVoltage_Headline.Text = "Reference voltage"
        '
        'lbl_AverageDetermination_Headline
        '
        Me.lbl_AverageDetermination_Headline.AutoSize = True
        Me.lbl_AverageDetermination_Headline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_AverageDetermination_Headline.Location = New System.Drawing.Point(678, 252)
        Me.lbl_AverageDetermination_Headline.Name = "lbl_AverageDetermination_Headline"
        Me.lbl_AverageDetermination_Headline.Size = New System.Drawing.Size(134, 13)
        Me.lbl_AverageDetermination_Headline.TabIndex = 559
        Me.lbl_AverageDetermination_Headline.Text = "Average determination"
        Me.lbl_AverageDetermination_Headline.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_CalibrationSettings_Headline
        '
        Me.lbl_CalibrationSettings_Headline.AutoSize = True
        Me.lbl_CalibrationSettings_Headline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CalibrationSettings_Headline.Location = New System.Drawing.Point(673, 7)
        Me.lbl_CalibrationSettings_Headline.Name = "lbl_CalibrationSettings_Headline"
        Me.lbl_CalibrationSettings_Headline.Size = New System.Drawing.Size(115, 13)
        Me.lbl_CalibrationSettings_Headline.TabIndex = 558
        Me.lbl_CalibrationSettings_Headline.Text = "Calibration settings"
        Me.lbl_CalibrationSettings_Headline.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ShownHistogram_Headline
        '
        Me.lbl_ShownHistogram_Headline.AutoSize = True
        Me.lbl_ShownHistogram_Headline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ShownHistogram_Headline.Location = New System.Drawing.Point(487, 439)
        Me.lbl_ShownHistogram_Headline.Name = "lbl_ShownHistogram_Headline"
        Me.lbl_ShownHistogram_Headline.Size = New System.Drawing.Size(103, 13)
        Me.lbl_ShownHistogram_Headline.TabIndex = 557
        Me.lbl_ShownHistogram_Headline.Text = "Shown histogram"
        Me.lbl_ShownHistogram_Headline.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_CopyCalibrationResultsToClipboard
        '
        Me.btn_CopyCalibrationResultsToClipboard.Location = New System.Drawing.Point(183, 542)
        Me.btn_CopyCalibrationResultsToClipboard.Name = "btn_CopyCalibrationResultsToClipboard"
        Me.btn_CopyCalibrationResultsToClipboard.Size = New System.Drawing.Size(135, 40)
        Me.btn_CopyCalibrationResultsToClipboard.TabIndex = 18
        Me.btn_CopyCalibrationResultsToClipboard.Text = "Copy calibration results to clipboard"
        Me.btn_CopyCalibrationResultsToClipboard.UseVisualStyleBackColor = True
        '
        'btn_WriteMeasuredValuesIntoCSVFile
        '
        Me.btn_WriteMeasuredValuesIntoCSVFile.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_WriteMeasuredValuesIntoCSVFile.Location = New System.Drawing.Point(682, 463)
        Me.btn_WriteMeasuredValuesIntoCSVFile.Name = "btn_WriteMeasuredValuesIntoCSVFile"
        Me.btn_WriteMeasuredValuesIntoCSVFile.Size = New System.Drawing.Size(155, 47)
        Me.btn_WriteMeasuredValuesIntoCSVFile.TabIndex = 17
        Me.btn_WriteMeasuredValuesIntoCSVFile.Text = "Write the values " & Global.Microsoft.VisualBasic.ChrW(&H200B) & Global.Microsoft.VisualBasic.ChrW(&H200B) & "currently shown in the histogram into a CSV file"
        Me.btn_WriteMeasuredValuesIntoCSVFile.UseVisualStyleBackColor = True
        '
        'lbl_ReferenceVoltageV
        '
        Me.lbl_ReferenceVoltageV.AutoSize = True
        Me.lbl_ReferenceVoltageV.Location = New System.Drawing.Point(823, 394)
        Me.lbl_ReferenceVoltageV.Name = "lbl_ReferenceVoltageV"
        Me.lbl_ReferenceVoltageV.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ReferenceVoltageV.TabIndex = 550
        Me.lbl_ReferenceVoltageV.Text = "V"
        '
        'tbo_ReferenceVoltage
        '
        Me.tbo_ReferenceVoltage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ReferenceVoltage.Location = New System.Drawing.Point(682, 390)
        Me.tbo_ReferenceVoltage.Name = "tbo_ReferenceVoltage"
        Me.tbo_ReferenceVoltage.Size = New System.Drawing.Size(140, 20)
        Me.tbo_ReferenceVoltage.TabIndex = 10
        Me.tbo_ReferenceVoltage.Text = "1,50"
        Me.tbo_ReferenceVoltage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_CalCurrentADCValue_Headline
        '
        Me.lbl_CalCurrentADCValue_Headline.AutoSize = True
        Me.lbl_CalCurrentADCValue_Headline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CalCurrentADCValue_Headline.Location = New System.Drawing.Point(9, 8)
        Me.lbl_CalCurrentADCValue_Headline.Name = "lbl_CalCurrentADCValue_Headline"
        Me.lbl_CalCurrentADCValue_Headline.Size = New System.Drawing.Size(113, 13)
        Me.lbl_CalCurrentADCValue_Headline.TabIndex = 548
        Me.lbl_CalCurrentADCValue_Headline.Text = "Current ADC Value"
        Me.lbl_CalCurrentADCValue_Headline.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbo_SelectDisplayedHistogramType
        '
        Me.cbo_SelectDisplayedHistogramType.FormattingEnabled = True
        Me.cbo_SelectDisplayedHistogramType.Items.AddRange(New Object() {"Offset before calibration", "Gain before calibration", "Offset after calibration", "Gain after calibration"})
        Me.cbo_SelectDisplayedHistogramType.Location = New System.Drawing.Point(492, 456)
        Me.cbo_SelectDisplayedHistogramType.Name = "cbo_SelectDisplayedHistogramType"
        Me.cbo_SelectDisplayedHistogramType.Size = New System.Drawing.Size(164, 21)
        Me.cbo_SelectDisplayedHistogramType.TabIndex = 3
        '
        'zgc_CalibrationZedGraphControl
        '
        Me.zgc_CalibrationZedGraphControl.Location = New System.Drawing.Point(183, 15)
        Me.zgc_CalibrationZedGraphControl.Name = "zgc_CalibrationZedGraphControl"
        Me.zgc_CalibrationZedGraphControl.ScrollGrace = 0R
        Me.zgc_CalibrationZedGraphControl.ScrollMaxX = 0R
        Me.zgc_CalibrationZedGraphControl.ScrollMaxY = 0R
        Me.zgc_CalibrationZedGraphControl.ScrollMaxY2 = 0R
        Me.zgc_CalibrationZedGraphControl.ScrollMinX = 0R
        Me.zgc_CalibrationZedGraphControl.ScrollMinY = 0R
        Me.zgc_CalibrationZedGraphControl.ScrollMinY2 = 0R
        Me.zgc_CalibrationZedGraphControl.Size = New System.Drawing.Size(480, 390)
        Me.zgc_CalibrationZedGraphControl.TabIndex = 522
        '
        'lbl_CalCurrentADCValue
        '
        Me.lbl_CalCurrentADCValue.BackColor = System.Drawing.Color.White
        Me.lbl_CalCurrentADCValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_CalCurrentADCValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CalCurrentADCValue.Location = New System.Drawing.Point(13, 24)
        Me.lbl_CalCurrentADCValue.Name = "lbl_CalCurrentADCValue"
        Me.lbl_CalCurrentADCValue.Size = New System.Drawing.Size(158, 33)
        Me.lbl_CalCurrentADCValue.TabIndex = 524
        Me.lbl_CalCurrentADCValue.Text = "+10,00000V"
        Me.lbl_CalCurrentADCValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_CalADCMaxValue
        '
        Me.lbl_CalADCMaxValue.BackColor = System.Drawing.Color.White
        Me.lbl_CalADCMaxValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_CalADCMaxValue.Location = New System.Drawing.Point(13, 96)
        Me.lbl_CalADCMaxValue.Name = "lbl_CalADCMaxValue"
        Me.lbl_CalADCMaxValue.Size = New System.Drawing.Size(155, 20)
        Me.lbl_CalADCMaxValue.TabIndex = 539
        Me.lbl_CalADCMaxValue.Text = "- - -"
        Me.lbl_CalADCMaxValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_CalADCMinValue
        '
        Me.lbl_CalADCMinValue.BackColor = System.Drawing.Color.White
        Me.lbl_CalADCMinValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_CalADCMinValue.Location = New System.Drawing.Point(13, 131)
        Me.lbl_CalADCMinValue.Name = "lbl_CalADCMinValue"
        Me.lbl_CalADCMinValue.Size = New System.Drawing.Size(155, 20)
        Me.lbl_CalADCMinValue.TabIndex = 538
        Me.lbl_CalADCMinValue.Text = "- - -"
        Me.lbl_CalADCMinValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_CalAccuracy
        '
        Me.lbl_CalAccuracy.BackColor = System.Drawing.Color.White
        Me.lbl_CalAccuracy.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_CalAccuracy.Location = New System.Drawing.Point(13, 166)
        Me.lbl_CalAccuracy.Name = "lbl_CalAccuracy"
        Me.lbl_CalAccuracy.Size = New System.Drawing.Size(155, 20)
        Me.lbl_CalAccuracy.TabIndex = 537
        Me.lbl_CalAccuracy.Text = "- - -"
        Me.lbl_CalAccuracy.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_CalNmbOfMeasValues
        '
        Me.lbl_CalNmbOfMeasValues.BackColor = System.Drawing.Color.White
        Me.lbl_CalNmbOfMeasValues.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_CalNmbOfMeasValues.Location = New System.Drawing.Point(13, 201)
        Me.lbl_CalNmbOfMeasValues.Name = "lbl_CalNmbOfMeasValues"
        Me.lbl_CalNmbOfMeasValues.Size = New System.Drawing.Size(155, 20)
        Me.lbl_CalNmbOfMeasValues.TabIndex = 536
        Me.lbl_CalNmbOfMeasValues.Text = "- - -"
        Me.lbl_CalNmbOfMeasValues.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_CalNmbOfMeasValuesHeadline
        '
        Me.lbl_CalNmbOfMeasValuesHeadline.AutoSize = True
        Me.lbl_CalNmbOfMeasValuesHeadline.Location = New System.Drawing.Point(10, 188)
        Me.lbl_CalNmbOfMeasValuesHeadline.Name = "lbl_CalNmbOfMeasValuesHeadline"
        Me.lbl_CalNmbOfMeasValuesHeadline.Size = New System.Drawing.Size(142, 13)
        Me.lbl_CalNmbOfMeasValuesHeadline.TabIndex = 542
        Me.lbl_CalNmbOfMeasValuesHeadline.Text = "Number of measured values:"
        '
        'lbl_CurrentGain_Headline
        '
        Me.lbl_CurrentGain_Headline.AutoSize = True
        Me.lbl_CurrentGain_Headline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CurrentGain_Headline.Location = New System.Drawing.Point(186, 439)
        Me.lbl_CurrentGain_Headline.Name = "lbl_CurrentGain_Headline"
        Me.lbl_CurrentGain_Headline.Size = New System.Drawing.Size(76, 13)
        Me.lbl_CurrentGain_Headline.TabIndex = 529
        Me.lbl_CurrentGain_Headline.Text = "Current gain"
        '
        'lbl_CurrentOffset_Headline
        '
        Me.lbl_CurrentOffset_Headline.AutoSize = True
        Me.lbl_CurrentOffset_Headline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CurrentOffset_Headline.Location = New System.Drawing.Point(186, 488)
        Me.lbl_CurrentOffset_Headline.Name = "lbl_CurrentOffset_Headline"
        Me.lbl_CurrentOffset_Headline.Size = New System.Drawing.Size(84, 13)
        Me.lbl_CurrentOffset_Headline.TabIndex = 528
        Me.lbl_CurrentOffset_Headline.Text = "Current offset"
        '
        'btn_StartStopCalibration
        '
        Me.btn_StartStopCalibration.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_StartStopCalibration.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn_StartStopCalibration.Location = New System.Drawing.Point(670, 524)
        Me.btn_StartStopCalibration.Name = "btn_StartStopCalibration"
        Me.btn_StartStopCalibration.Size = New System.Drawing.Size(179, 58)
        Me.btn_StartStopCalibration.TabIndex = 16
        Me.btn_StartStopCalibration.Text = "Start calibration"
        Me.btn_StartStopCalibration.UseVisualStyleBackColor = True
        '
        'btn_UpdateHistogram
        '
        Me.btn_UpdateHistogram.Location = New System.Drawing.Point(492, 516)
        Me.btn_UpdateHistogram.Name = "btn_UpdateHistogram"
        Me.btn_UpdateHistogram.Size = New System.Drawing.Size(164, 24)
        Me.btn_UpdateHistogram.TabIndex = 5
        Me.btn_UpdateHistogram.Text = "Update histogram"
        Me.btn_UpdateHistogram.UseVisualStyleBackColor = True
        '
        'btn_Reset
        '
        Me.btn_Reset.Location = New System.Drawing.Point(13, 244)
        Me.btn_Reset.Name = "btn_Reset"
        Me.btn_Reset.Size = New System.Drawing.Size(155, 24)
        Me.btn_Reset.TabIndex = 0
        Me.btn_Reset.Text = "Reset"
        Me.btn_Reset.UseVisualStyleBackColor = True
        '
        'btn_ResetOffsetAndGain
        '
        Me.btn_ResetOffsetAndGain.Location = New System.Drawing.Point(323, 542)
        Me.btn_ResetOffsetAndGain.Name = "btn_ResetOffsetAndGain"
        Me.btn_ResetOffsetAndGain.Size = New System.Drawing.Size(135, 40)
        Me.btn_ResetOffsetAndGain.TabIndex = 15
        Me.btn_ResetOffsetAndGain.Text = "Reset Offset to 0 and Gain to 1"
        Me.btn_ResetOffsetAndGain.UseVisualStyleBackColor = True
        '
        'chk_ADCCalibrationLiveView
        '
        Me.chk_ADCCalibrationLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_ADCCalibrationLiveView.Location = New System.Drawing.Point(6, 542)
        Me.chk_ADCCalibrationLiveView.Name = "chk_ADCCalibrationLiveView"
        Me.chk_ADCCalibrationLiveView.Size = New System.Drawing.Size(170, 40)
        Me.chk_ADCCalibrationLiveView.TabIndex = 2
        Me.chk_ADCCalibrationLiveView.Text = "Live View"
        Me.chk_ADCCalibrationLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_ADCCalibrationLiveView.UseVisualStyleBackColor = True
        '
        'lbl_CalADCMaxValueHeadline
        '
        Me.lbl_CalADCMaxValueHeadline.AutoSize = True
        Me.lbl_CalADCMaxValueHeadline.Location = New System.Drawing.Point(10, 83)
        Me.lbl_CalADCMaxValueHeadline.Name = "lbl_CalADCMaxValueHeadline"
        Me.lbl_CalADCMaxValueHeadline.Size = New System.Drawing.Size(63, 13)
        Me.lbl_CalADCMaxValueHeadline.TabIndex = 544
        Me.lbl_CalADCMaxValueHeadline.Text = "Max. Value:"
        Me.lbl_CalADCMaxValueHeadline.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_CalADCMinValueHeadline
        '
        Me.lbl_CalADCMinValueHeadline.AutoSize = True
        Me.lbl_CalADCMinValueHeadline.Location = New System.Drawing.Point(10, 118)
        Me.lbl_CalADCMinValueHeadline.Name = "lbl_CalADCMinValueHeadline"
        Me.lbl_CalADCMinValueHeadline.Size = New System.Drawing.Size(60, 13)
        Me.lbl_CalADCMinValueHeadline.TabIndex = 545
        Me.lbl_CalADCMinValueHeadline.Text = "Min. Value:"
        Me.lbl_CalADCMinValueHeadline.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_MeasureValues
        '
        Me.btn_MeasureValues.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_MeasureValues.Location = New System.Drawing.Point(735, 436)
        Me.btn_MeasureValues.Name = "btn_MeasureValues"
        Me.btn_MeasureValues.Size = New System.Drawing.Size(102, 24)
        Me.btn_MeasureValues.TabIndex = 12
        Me.btn_MeasureValues.Text = "Measure values"
        Me.btn_MeasureValues.UseVisualStyleBackColor = True
        '
        'lbl_CalAccuracyHeadline
        '
        Me.lbl_CalAccuracyHeadline.AutoSize = True
        Me.lbl_CalAccuracyHeadline.Location = New System.Drawing.Point(10, 153)
        Me.lbl_CalAccuracyHeadline.Name = "lbl_CalAccuracyHeadline"
        Me.lbl_CalAccuracyHeadline.Size = New System.Drawing.Size(55, 13)
        Me.lbl_CalAccuracyHeadline.TabIndex = 543
        Me.lbl_CalAccuracyHeadline.Text = "Accuracy:"
        Me.lbl_CalAccuracyHeadline.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADCCalib_CurrentADCValue
        '
        Me.lbl_ADCCalib_CurrentADCValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCCalib_CurrentADCValue.Location = New System.Drawing.Point(6, 15)
        Me.lbl_ADCCalib_CurrentADCValue.Name = "lbl_ADCCalib_CurrentADCValue"
        Me.lbl_ADCCalib_CurrentADCValue.Size = New System.Drawing.Size(171, 48)
        Me.lbl_ADCCalib_CurrentADCValue.TabIndex = 563
        '
        'lbl_ADCCalib_FurtherADCValues
        '
        Me.lbl_ADCCalib_FurtherADCValues.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCCalib_FurtherADCValues.Location = New System.Drawing.Point(6, 73)
        Me.lbl_ADCCalib_FurtherADCValues.Name = "lbl_ADCCalib_FurtherADCValues"
        Me.lbl_ADCCalib_FurtherADCValues.Size = New System.Drawing.Size(170, 200)
        Me.lbl_ADCCalib_FurtherADCValues.TabIndex = 564
        '
        'lbl_CurrentOffset_Rect
        '
        Me.lbl_CurrentOffset_Rect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_CurrentOffset_Rect.Location = New System.Drawing.Point(183, 495)
        Me.lbl_CurrentOffset_Rect.Name = "lbl_CurrentOffset_Rect"
        Me.lbl_CurrentOffset_Rect.Size = New System.Drawing.Size(135, 40)
        Me.lbl_CurrentOffset_Rect.TabIndex = 566
        '
        'lbl_CurrentGain_Rect
        '
        Me.lbl_CurrentGain_Rect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_CurrentGain_Rect.Location = New System.Drawing.Point(183, 447)
        Me.lbl_CurrentGain_Rect.Name = "lbl_CurrentGain_Rect"
        Me.lbl_CurrentGain_Rect.Size = New System.Drawing.Size(135, 40)
        Me.lbl_CurrentGain_Rect.TabIndex = 567
        '
        'lbl_ShownHistogram_Rect
        '
        Me.lbl_ShownHistogram_Rect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ShownHistogram_Rect.Location = New System.Drawing.Point(484, 446)
        Me.lbl_ShownHistogram_Rect.Name = "lbl_ShownHistogram_Rect"
        Me.lbl_ShownHistogram_Rect.Size = New System.Drawing.Size(178, 98)
        Me.lbl_ShownHistogram_Rect.TabIndex = 568
        '
        'lbl_AverageDetermination_Rect
        '
        Me.lbl_AverageDetermination_Rect.BackColor = System.Drawing.Color.Transparent
        Me.lbl_AverageDetermination_Rect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_AverageDetermination_Rect.Location = New System.Drawing.Point(675, 259)
        Me.lbl_AverageDetermination_Rect.Name = "lbl_AverageDetermination_Rect"
        Me.lbl_AverageDetermination_Rect.Size = New System.Drawing.Size(169, 68)
        Me.lbl_AverageDetermination_Rect.TabIndex = 570
        '
        'lbl_ReferenceVoltage_Rect
        '
        Me.lbl_ReferenceVoltage_Rect.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ReferenceVoltage_Rect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ReferenceVoltage_Rect.Location = New System.Drawing.Point(675, 382)
        Me.lbl_ReferenceVoltage_Rect.Name = "lbl_ReferenceVoltage_Rect"
        Me.lbl_ReferenceVoltage_Rect.Size = New System.Drawing.Size(169, 34)
        Me.lbl_ReferenceVoltage_Rect.TabIndex = 571
        '
        'lbl_NmbrOfMeasurements_Rect
        '
        Me.lbl_NmbrOfMeasurements_Rect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_NmbrOfMeasurements_Rect.Location = New System.Drawing.Point(675, 427)
        Me.lbl_NmbrOfMeasurements_Rect.Name = "lbl_NmbrOfMeasurements_Rect"
        Me.lbl_NmbrOfMeasurements_Rect.Size = New System.Drawing.Size(169, 88)
        Me.lbl_NmbrOfMeasurements_Rect.TabIndex = 572
        '
        'lbl_ADCCalib_CalibrationSettings
        '
        Me.lbl_ADCCalib_CalibrationSettings.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ADCCalib_CalibrationSettings.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCCalib_CalibrationSettings.Location = New System.Drawing.Point(670, 15)
        Me.lbl_ADCCalib_CalibrationSettings.Name = "lbl_ADCCalib_CalibrationSettings"
        Me.lbl_ADCCalib_CalibrationSettings.Size = New System.Drawing.Size(179, 506)
        Me.lbl_ADCCalib_CalibrationSettings.TabIndex = 569
        '
        'chk_Use16TimesFirmwareAveraging
        '
        Me.chk_Use16TimesFirmwareAveraging.AutoSize = True
        Me.chk_Use16TimesFirmwareAveraging.Location = New System.Drawing.Point(682, 275)
        Me.chk_Use16TimesFirmwareAveraging.Name = "chk_Use16TimesFirmwareAveraging"
        Me.chk_Use16TimesFirmwareAveraging.Size = New System.Drawing.Size(157, 17)
        Me.chk_Use16TimesFirmwareAveraging.TabIndex = 7
        Me.chk_Use16TimesFirmwareAveraging.Text = "16-times firmware averaging"
        Me.chk_Use16TimesFirmwareAveraging.UseVisualStyleBackColor = True
        '
        'btn_FlushFifo
        '
        Me.btn_FlushFifo.Location = New System.Drawing.Point(682, 294)
        Me.btn_FlushFifo.Name = "btn_FlushFifo"
        Me.btn_FlushFifo.Size = New System.Drawing.Size(155, 24)
        Me.btn_FlushFifo.TabIndex = 9
        Me.btn_FlushFifo.Text = "Flush firmware averaging fifo"
        Me.btn_FlushFifo.UseVisualStyleBackColor = True
        Me.btn_FlushFifo.Visible = False
        '
        'lbl_Hint_Headline
        '
        Me.lbl_Hint_Headline.AutoSize = True
        Me.lbl_Hint_Headline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Hint_Headline.Location = New System.Drawing.Point(9, 288)
        Me.lbl_Hint_Headline.Name = "lbl_Hint_Headline"
        Me.lbl_Hint_Headline.Size = New System.Drawing.Size(30, 13)
        Me.lbl_Hint_Headline.TabIndex = 529
        Me.lbl_Hint_Headline.Text = "Hint"
        '
        'lbl_Hint_Rect
        '
        Me.lbl_Hint_Rect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Hint_Rect.Location = New System.Drawing.Point(6, 294)
        Me.lbl_Hint_Rect.Name = "lbl_Hint_Rect"
        Me.lbl_Hint_Rect.Size = New System.Drawing.Size(170, 154)
        Me.lbl_Hint_Rect.TabIndex = 564
        '
        'lbl_Hint
        '
        Me.lbl_Hint.ForeColor = System.Drawing.Color.Red
        Me.lbl_Hint.Location = New System.Drawing.Point(10, 306)
        Me.lbl_Hint.Name = "lbl_Hint"
        Me.lbl_Hint.Size = New System.Drawing.Size(165, 139)
        Me.lbl_Hint.TabIndex = 542
        Me.lbl_Hint.Text = resources.GetString("lbl_Hint.Text")
        '
        'lbl_NumberOfMeasuredValues
        '
        Me.lbl_NumberOfMeasuredValues.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_NumberOfMeasuredValues.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_NumberOfMeasuredValues.Location = New System.Drawing.Point(682, 437)
        Me.lbl_NumberOfMeasuredValues.Name = "lbl_NumberOfMeasuredValues"
        Me.lbl_NumberOfMeasuredValues.Size = New System.Drawing.Size(51, 23)
        Me.lbl_NumberOfMeasuredValues.TabIndex = 576
        Me.lbl_NumberOfMeasuredValues.Text = "0"
        Me.lbl_NumberOfMeasuredValues.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_DontShowBarsWithLessThanXValues
        '
        Me.lbl_DontShowBarsWithLessThanXValues.Location = New System.Drawing.Point(491, 478)
        Me.lbl_DontShowBarsWithLessThanXValues.Name = "lbl_DontShowBarsWithLessThanXValues"
        Me.lbl_DontShowBarsWithLessThanXValues.Size = New System.Drawing.Size(170, 29)
        Me.lbl_DontShowBarsWithLessThanXValues.TabIndex = 578
        Me.lbl_DontShowBarsWithLessThanXValues.Text = "Don't show bars with less " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "than                      values."
        '
        'rdo_FSP017_WriteComplete
        '
        Me.rdo_FSP017_WriteComplete.AutoCheck = False
        Me.rdo_FSP017_WriteComplete.AutoSize = True
        Me.rdo_FSP017_WriteComplete.Enabled = False
        Me.rdo_FSP017_WriteComplete.Location = New System.Drawing.Point(12, 493)
        Me.rdo_FSP017_WriteComplete.Name = "rdo_FSP017_WriteComplete"
        Me.rdo_FSP017_WriteComplete.Size = New System.Drawing.Size(96, 17)
        Me.rdo_FSP017_WriteComplete.TabIndex = 581
        Me.rdo_FSP017_WriteComplete.Text = "Write complete"
        Me.rdo_FSP017_WriteComplete.UseVisualStyleBackColor = True
        '
        'rdo_FSP017_ReadComplete
        '
        Me.rdo_FSP017_ReadComplete.AutoCheck = False
        Me.rdo_FSP017_ReadComplete.AutoSize = True
        Me.rdo_FSP017_ReadComplete.Enabled = False
        Me.rdo_FSP017_ReadComplete.Location = New System.Drawing.Point(12, 513)
        Me.rdo_FSP017_ReadComplete.Name = "rdo_FSP017_ReadComplete"
        Me.rdo_FSP017_ReadComplete.Size = New System.Drawing.Size(97, 17)
        Me.rdo_FSP017_ReadComplete.TabIndex = 582
        Me.rdo_FSP017_ReadComplete.Text = "Read complete"
        Me.rdo_FSP017_ReadComplete.UseVisualStyleBackColor = True
        '
        'rdo_FSP017_TriggerConditionDetected
        '
        Me.rdo_FSP017_TriggerConditionDetected.AutoCheck = False
        Me.rdo_FSP017_TriggerConditionDetected.AutoSize = True
        Me.rdo_FSP017_TriggerConditionDetected.Cursor = System.Windows.Forms.Cursors.Default
        Me.rdo_FSP017_TriggerConditionDetected.Enabled = False
        Me.rdo_FSP017_TriggerConditionDetected.Location = New System.Drawing.Point(12, 473)
        Me.rdo_FSP017_TriggerConditionDetected.Name = "rdo_FSP017_TriggerConditionDetected"
        Me.rdo_FSP017_TriggerConditionDetected.Size = New System.Drawing.Size(149, 17)
        Me.rdo_FSP017_TriggerConditionDetected.TabIndex = 583
        Me.rdo_FSP017_TriggerConditionDetected.Text = "Trigger condition detected"
        Me.rdo_FSP017_TriggerConditionDetected.UseVisualStyleBackColor = True
        '
        'lbl_Status_Headline
        '
        Me.lbl_Status_Headline.AutoSize = True
        Me.lbl_Status_Headline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Status_Headline.Location = New System.Drawing.Point(9, 452)
        Me.lbl_Status_Headline.Name = "lbl_Status_Headline"
        Me.lbl_Status_Headline.Size = New System.Drawing.Size(43, 13)
        Me.lbl_Status_Headline.TabIndex = 579
        Me.lbl_Status_Headline.Text = "Status"
        Me.lbl_Status_Headline.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Status_Rect
        '
        Me.lbl_Status_Rect.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Status_Rect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Status_Rect.Location = New System.Drawing.Point(6, 459)
        Me.lbl_Status_Rect.Name = "lbl_Status_Rect"
        Me.lbl_Status_Rect.Size = New System.Drawing.Size(170, 77)
        Me.lbl_Status_Rect.TabIndex = 580
        '
        'btn_SendTabParametersToRAM
        '
        Me.btn_SendTabParametersToRAM.Location = New System.Drawing.Point(675, 331)
        Me.btn_SendTabParametersToRAM.Name = "btn_SendTabParametersToRAM"
        Me.btn_SendTabParametersToRAM.Size = New System.Drawing.Size(169, 37)
        Me.btn_SendTabParametersToRAM.TabIndex = 585
        Me.btn_SendTabParametersToRAM.Text = "Send tab parameters to RAM"
        Me.btn_SendTabParametersToRAM.UseVisualStyleBackColor = True
        '
        'lbl_TimerNotRuning
        '
        Me.lbl_TimerNotRuning.AutoSize = True
        Me.lbl_TimerNotRuning.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TimerNotRuning.ForeColor = System.Drawing.Color.Red
        Me.lbl_TimerNotRuning.Location = New System.Drawing.Point(514, 21)
        Me.lbl_TimerNotRuning.Name = "lbl_TimerNotRuning"
        Me.lbl_TimerNotRuning.Size = New System.Drawing.Size(142, 16)
        Me.lbl_TimerNotRuning.TabIndex = 587
        Me.lbl_TimerNotRuning.Text = "Timer NOT running!"
        '
        'lbl_MeasuringChannel_Rect
        '
        Me.lbl_MeasuringChannel_Rect.BackColor = System.Drawing.Color.Transparent
        Me.lbl_MeasuringChannel_Rect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_MeasuringChannel_Rect.Location = New System.Drawing.Point(675, 29)
        Me.lbl_MeasuringChannel_Rect.Name = "lbl_MeasuringChannel_Rect"
        Me.lbl_MeasuringChannel_Rect.Size = New System.Drawing.Size(169, 145)
        Me.lbl_MeasuringChannel_Rect.TabIndex = 588
        '
        'lbl_MeasuringChannel_Headline
        '
        Me.lbl_MeasuringChannel_Headline.AutoSize = True
        Me.lbl_MeasuringChannel_Headline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MeasuringChannel_Headline.Location = New System.Drawing.Point(678, 22)
        Me.lbl_MeasuringChannel_Headline.Name = "lbl_MeasuringChannel_Headline"
        Me.lbl_MeasuringChannel_Headline.Size = New System.Drawing.Size(114, 13)
        Me.lbl_MeasuringChannel_Headline.TabIndex = 589
        Me.lbl_MeasuringChannel_Headline.Text = "Measuring channel"
        Me.lbl_MeasuringChannel_Headline.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_MeasurungChannel_Text
        '
        Me.lbl_MeasurungChannel_Text.Location = New System.Drawing.Point(679, 44)
        Me.lbl_MeasurungChannel_Text.Name = "lbl_MeasurungChannel_Text"
        Me.lbl_MeasurungChannel_Text.Size = New System.Drawing.Size(163, 80)
        Me.lbl_MeasurungChannel_Text.TabIndex = 590
        Me.lbl_MeasurungChannel_Text.Text = "Please use the ADC channel: " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of the module to calibrate the ADCs."
        '
        'lbl_MeasurungChannel
        '
        Me.lbl_MeasurungChannel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MeasurungChannel.ForeColor = System.Drawing.Color.Blue
        Me.lbl_MeasurungChannel.Location = New System.Drawing.Point(679, 63)
        Me.lbl_MeasurungChannel.Name = "lbl_MeasurungChannel"
        Me.lbl_MeasurungChannel.Size = New System.Drawing.Size(160, 29)
        Me.lbl_MeasurungChannel.TabIndex = 591
        Me.lbl_MeasurungChannel.Text = "CH1 (X1)"
        Me.lbl_MeasurungChannel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbo_CurrentOffset
        '
        Me.tbo_CurrentOffset.Location = New System.Drawing.Point(190, 506)
        Me.tbo_CurrentOffset.Name = "tbo_CurrentOffset"
        Me.tbo_CurrentOffset.Size = New System.Drawing.Size(110, 20)
        Me.tbo_CurrentOffset.TabIndex = 592
        '
        'tbo_CurrentGain
        '
        Me.tbo_CurrentGain.Location = New System.Drawing.Point(190, 457)
        Me.tbo_CurrentGain.Name = "tbo_CurrentGain"
        Me.tbo_CurrentGain.Size = New System.Drawing.Size(120, 20)
        Me.tbo_CurrentGain.TabIndex = 593
        '
        'btn_WriteOffsetAndGainIntoModuleFSPs
        '
        Me.btn_WriteOffsetAndGainIntoModuleFSPs.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_WriteOffsetAndGainIntoModuleFSPs.Location = New System.Drawing.Point(323, 495)
        Me.btn_WriteOffsetAndGainIntoModuleFSPs.Name = "btn_WriteOffsetAndGainIntoModuleFSPs"
        Me.btn_WriteOffsetAndGainIntoModuleFSPs.Size = New System.Drawing.Size(135, 40)
        Me.btn_WriteOffsetAndGainIntoModuleFSPs.TabIndex = 1
        Me.btn_WriteOffsetAndGainIntoModuleFSPs.Text = "Write Offset and Gain into modules FSPs"
        Me.btn_WriteOffsetAndGainIntoModuleFSPs.UseVisualStyleBackColor = True
        '
        'MyOwnProgressBar
        '
        Me.MyOwnProgressBar.FontBackColor = System.Drawing.SystemColors.HighlightText
        Me.MyOwnProgressBar.FontForeColor = System.Drawing.SystemColors.WindowText
        Me.MyOwnProgressBar.GradientColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.MyOwnProgressBar.Location = New System.Drawing.Point(183, 409)
        Me.MyOwnProgressBar.Name = "MyOwnProgressBar"
        Me.MyOwnProgressBar.Size = New System.Drawing.Size(480, 23)
        Me.MyOwnProgressBar.TabIndex = 574
        Me.MyOwnProgressBar.Text = "MyOwnProgressBar"
        '
        'lbl_CurrentOffset_V
        '
        Me.lbl_CurrentOffset_V.AutoSize = True
        Me.lbl_CurrentOffset_V.Location = New System.Drawing.Point(303, 510)
        Me.lbl_CurrentOffset_V.Name = "lbl_CurrentOffset_V"
        Me.lbl_CurrentOffset_V.Size = New System.Drawing.Size(14, 13)
        Me.lbl_CurrentOffset_V.TabIndex = 594
        Me.lbl_CurrentOffset_V.Text = "V"
        '
        'lbl_MuxAndDataChannelSelection
        '
        Me.lbl_MuxAndDataChannelSelection.Location = New System.Drawing.Point(678, 129)
        Me.lbl_MuxAndDataChannelSelection.Name = "lbl_MuxAndDataChannelSelection"
        Me.lbl_MuxAndDataChannelSelection.Size = New System.Drawing.Size(161, 44)
        Me.lbl_MuxAndDataChannelSelection.TabIndex = 578
        Me.lbl_MuxAndDataChannelSelection.Text = "Selected for calibration:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "DataStorage mux input" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "data channel"
        '
        'lbl_SelectedDataChannel
        '
        Me.lbl_SelectedDataChannel.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SelectedDataChannel.Location = New System.Drawing.Point(790, 153)
        Me.lbl_SelectedDataChannel.Name = "lbl_SelectedDataChannel"
        Me.lbl_SelectedDataChannel.Size = New System.Drawing.Size(16, 16)
        Me.lbl_SelectedDataChannel.TabIndex = 576
        Me.lbl_SelectedDataChannel.Text = "0"
        Me.lbl_SelectedDataChannel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_SelectedMuxInput
        '
        Me.lbl_SelectedMuxInput.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SelectedMuxInput.Location = New System.Drawing.Point(790, 141)
        Me.lbl_SelectedMuxInput.Name = "lbl_SelectedMuxInput"
        Me.lbl_SelectedMuxInput.Size = New System.Drawing.Size(16, 16)
        Me.lbl_SelectedMuxInput.TabIndex = 576
        Me.lbl_SelectedMuxInput.Text = "0"
        Me.lbl_SelectedMuxInput.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'uc_ADCCalibration_16Bits
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lbl_SelectedMuxInput)
        Me.Controls.Add(Me.lbl_SelectedDataChannel)
        Me.Controls.Add(Me.lbl_MuxAndDataChannelSelection)
        Me.Controls.Add(Me.lbl_CurrentOffset_V)
        Me.Controls.Add(Me.tbo_CurrentGain)
        Me.Controls.Add(Me.tbo_CurrentOffset)
        Me.Controls.Add(Me.lbl_MeasurungChannel)
        Me.Controls.Add(Me.lbl_MeasurungChannel_Text)
        Me.Controls.Add(Me.lbl_MeasuringChannel_Headline)
        Me.Controls.Add(Me.lbl_MeasuringChannel_Rect)
        Me.Controls.Add(Me.lbl_TimerNotRuning)
        Me.Controls.Add(Me.btn_SendTabParametersToRAM)
        Me.Controls.Add(Me.rdo_FSP017_WriteComplete)
        Me.Controls.Add(Me.rdo_FSP017_ReadComplete)
        Me.Controls.Add(Me.rdo_FSP017_TriggerConditionDetected)
        Me.Controls.Add(Me.lbl_Status_Headline)
        Me.Controls.Add(Me.lbl_Status_Rect)
        Me.Controls.Add(Me.lbl_NumberOfMeasuredValues)
        Me.Controls.Add(Me.lbl_Hint)
        Me.Controls.Add(Me.chk_Use16TimesFirmwareAveraging)
        Me.Controls.Add(Me.MyOwnProgressBar)
        Me.Controls.Add(Me.btn_WriteOffsetAndGainIntoModuleFSPs)
        Me.Controls.Add(Me.btn_LoadOffsetAndGainFromModuleFSPs)
        Me.Controls.Add(Me.tbo_DontShowBarsWithLessThanXValues)
        Me.Controls.Add(Me.lbl_CalFurtherADCValues_Headline)
        Me.Controls.Add(Me.lbl_MeasuredValues_Headline)
        Me.Controls.Add(Me.lbl_ReferenceVoltage_Headline)
        Me.Controls.Add(Me.lbl_AverageDetermination_Headline)
        Me.Controls.Add(Me.lbl_CalibrationSettings_Headline)
        Me.Controls.Add(Me.lbl_ShownHistogram_Headline)
        Me.Controls.Add(Me.btn_CopyCalibrationResultsToClipboard)
        Me.Controls.Add(Me.btn_WriteMeasuredValuesIntoCSVFile)
        Me.Controls.Add(Me.lbl_ReferenceVoltageV)
        Me.Controls.Add(Me.tbo_ReferenceVoltage)
        Me.Controls.Add(Me.lbl_CalCurrentADCValue_Headline)
        Me.Controls.Add(Me.cbo_SelectDisplayedHistogramType)
        Me.Controls.Add(Me.zgc_CalibrationZedGraphControl)
        Me.Controls.Add(Me.lbl_CalCurrentADCValue)
        Me.Controls.Add(Me.lbl_CalADCMaxValue)
        Me.Controls.Add(Me.lbl_CalADCMinValue)
        Me.Controls.Add(Me.lbl_CalAccuracy)
        Me.Controls.Add(Me.lbl_CalNmbOfMeasValues)
        Me.Controls.Add(Me.lbl_CalNmbOfMeasValuesHeadline)
        Me.Controls.Add(Me.lbl_Hint_Headline)
        Me.Controls.Add(Me.lbl_CurrentGain_Headline)
        Me.Controls.Add(Me.lbl_CurrentOffset_Headline)
        Me.Controls.Add(Me.btn_StartStopCalibration)
        Me.Controls.Add(Me.btn_FlushFifo)
        Me.Controls.Add(Me.btn_UpdateHistogram)
        Me.Controls.Add(Me.btn_Reset)
        Me.Controls.Add(Me.btn_ResetOffsetAndGain)
        Me.Controls.Add(Me.chk_ADCCalibrationLiveView)
        Me.Controls.Add(Me.lbl_CalADCMaxValueHeadline)
        Me.Controls.Add(Me.lbl_CalADCMinValueHeadline)
        Me.Controls.Add(Me.btn_MeasureValues)
        Me.Controls.Add(Me.lbl_CalAccuracyHeadline)
        Me.Controls.Add(Me.lbl_ADCCalib_CurrentADCValue)
        Me.Controls.Add(Me.lbl_ADCCalib_FurtherADCValues)
        Me.Controls.Add(Me.lbl_CurrentOffset_Rect)
        Me.Controls.Add(Me.lbl_CurrentGain_Rect)
        Me.Controls.Add(Me.lbl_AverageDetermination_Rect)
        Me.Controls.Add(Me.lbl_ReferenceVoltage_Rect)
        Me.Controls.Add(Me.lbl_NmbrOfMeasurements_Rect)
        Me.Controls.Add(Me.lbl_Hint_Rect)
        Me.Controls.Add(Me.lbl_DontShowBarsWithLessThanXValues)
        Me.Controls.Add(Me.lbl_ShownHistogram_Rect)
        Me.Controls.Add(Me.lbl_ADCCalib_CalibrationSettings)
        Me.Name = "uc_ADCCalibration_16Bits"
        Me.Size = New System.Drawing.Size(854, 584)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
