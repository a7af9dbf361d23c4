Namespace Power_Config_Advanced
Partial Class uc_ADCCalibration_24Bits
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uc_ADCCalibration_24Bits))
        Me.btn_LoadCalibrationValuesFromModuleFSPs = New System.Windows.Forms.Button()
        Me.tbo_DontShowBarsWithLessThanXValues = New System.Windows.Forms.TextBox()
        Me.lbl_CalFurtherADCValues = New System.Windows.Forms.Label()
        Me.lbl_MeasuredValues_Headline = New System.Windows.Forms.Label()
        Me.lbl_ReferenceVoltage_Headline = New System.Windows.Forms.Label()
        Me.lbl_AverageDetermination = New System.Windows.Forms.Label()
        Me.lbl_CalibrationSettings_Headline = New System.Windows.Forms.Label()
        Me.lbl_ShownHistogram_Headline = New System.Windows.Forms.Label()
        Me.btn_CopyCalibrationResultsToClipboard = New System.Windows.Forms.Button()
        Me.btn_WriteMeasuredValuesIntoCSVFile = New System.Windows.Forms.Button()
        Me.chk_InvertMFUOutputX1 = New System.Windows.Forms.CheckBox()
        Me.lbl_ReferenceVoltageV = New System.Windows.Forms.Label()
        Me.tbo_ReferenceVoltage = New System.Windows.Forms.TextBox()
        Me.lbl_CalCurrentADCValueHeadline = New System.Windows.Forms.Label()
        Me.cbo_SelectDisplayedHistogramType = New System.Windows.Forms.ComboBox()
        Me.zgc_CalibrationZedGraphControl = New ZedGraph.ZedGraphControl()
        Me.lbl_ADCCalibrationOffset = New System.Windows.Forms.Label()
        Me.lbl_ADCCalibrationGain = New System.Windows.Forms.Label()
        Me.lbl_CalCurrentADCValue = New System.Windows.Forms.Label()
        Me.lbl_CalADCMaxValue = New System.Windows.Forms.Label()
        Me.lbl_CalADCMinValue = New System.Windows.Forms.Label()
        Me.lbl_CalAccuracy = New System.Windows.Forms.Label()
        Me.lbl_CalNmbOfMeasValues = New System.Windows.Forms.Label()
        Me.lbl_CalNmbOfMeasValuesHeadline = New System.Windows.Forms.Label()
        Me.lbl_ADCCalibrationGainHeadline = New System.Windows.Forms.Label()
        Me.lbl_ADCCalibrationOffsetHeadline = New System.Windows.Forms.Label()
        Me.btn_StartStopCalibration = New System.Windows.Forms.Button()
        Me.btn_UpdateHistogram = New System.Windows.Forms.Button()
        Me.btn_SaveCalibrationResultsInModuleFlash = New System.Windows.Forms.Button()
        Me.btn_Reset = New System.Windows.Forms.Button()
        Me.btn_ResetOffsetAndGain = New System.Windows.Forms.Button()
        Me.chk_ADCCalibrationLiveView = New System.Windows.Forms.CheckBox()
        Me.chk_CalibrateManually = New System.Windows.Forms.CheckBox()
        Me.lbl_CalADCMaxValueHeadline = New System.Windows.Forms.Label()
        Me.lbl_CalADCMinValueHeadline = New System.Windows.Forms.Label()
        Me.btn_MeasureValues = New System.Windows.Forms.Button()
        Me.lbl_CalAccuracyHeadline = New System.Windows.Forms.Label()
        Me.lbl_ADCCalib_CurrentADCValue = New System.Windows.Forms.Label()
        Me.lbl_ADCCalib_FurtherADCValues = New System.Windows.Forms.Label()
        Me.lbl_ADCCalib_MeasuredOffset = New System.Windows.Forms.Label()
        Me.lbl_ADCCalib_MeasuredGain = New System.Windows.Forms.Label()
        Me.lbl_ShownHistogram_Rect = New System.Windows.Forms.Label()
        Me.lbl_AverageDetermination_Rect = New System.Windows.Forms.Label()
        Me.lbl_ReferenceVoltage_Rect = New System.Windows.Forms.Label()
        Me.lbl_NmbrOfMeasurements_Rect = New System.Windows.Forms.Label()
        Me.lbl_ADCCalib_CalibrationSettings = New System.Windows.Forms.Label()
        Me.Timer100ms = New System.Windows.Forms.Timer(Me.components)
        Me.chk_Use16TimesFirmwareAveraging = New System.Windows.Forms.CheckBox()
        Me.lbl_ChipAveragingDetermination = New System.Windows.Forms.Label()
        Me.lbl_MFUOutputX1X2Settings_Rect = New System.Windows.Forms.Label()
        Me.lbl_MFUOutputX1X2Settings_Headline = New System.Windows.Forms.Label()
        Me.btn_FlushFifo = New System.Windows.Forms.Button()
        Me.lbl_Hint_Headline = New System.Windows.Forms.Label()
        Me.lbl_Hint_Rect = New System.Windows.Forms.Label()
        Me.lbl_Hint = New System.Windows.Forms.Label()
        Me.lbl_NumberOfMeasuredValues = New System.Windows.Forms.Label()
        Me.btn_LoadCalibrationValuesFromModuleFlash = New System.Windows.Forms.Button()
        Me.lbl_DontShowBarsWithLessThanXValues = New System.Windows.Forms.Label()
        Me.chk_UseExtTimeBaseEnabled = New System.Windows.Forms.CheckBox()
        Me.tbo_ExtTimeBasePeriod = New System.Windows.Forms.TextBox()
        Me.lbl_N_M = New System.Windows.Forms.Label()
        Me.lbl_N_M_Desc = New System.Windows.Forms.Label()
        Me.tbo_ChipAveragingDetermination = New System.Windows.Forms.TextBox()
        Me.lbl_TimeBase_Rect = New System.Windows.Forms.Label()
        Me.lbl_TimeBase_Headline = New System.Windows.Forms.Label()
        Me.rdo_FSP017_WriteComplete = New System.Windows.Forms.RadioButton()
        Me.rdo_FSP017_ReadComplete = New System.Windows.Forms.RadioButton()
        Me.rdo_FSP017_TriggerConditionDetected = New System.Windows.Forms.RadioButton()
        Me.lbl_Status = New System.Windows.Forms.Label()
        Me.lbl_Status_Rect = New System.Windows.Forms.Label()
        Me.chk_InvertMFUOutputX2 = New System.Windows.Forms.CheckBox()
        Me.chk_MFUOutputCurrentStateX1 = New System.Windows.Forms.CheckBox()
        Me.chk_MFUOutputCurrentStateX2 = New System.Windows.Forms.CheckBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.btn_SendTabParametersToRAM = New System.Windows.Forms.Button()
        Me.lbl_ExtTimeBasePeriod10ns = New System.Windows.Forms.Label()
        Me.lbl_ExtTimeBasePeriod = New System.Windows.Forms.Label()
        Me.lbl_ExtTimeBasePeriodUnit = New System.Windows.Forms.Label()
        Me.lbl_TimerNotRuning = New System.Windows.Forms.Label()
        Me.MyOwnProgressBar = New Power_Config_Advanced.MyOwnProgressBar()
        Me.SuspendLayout()
        '
        'btn_LoadCalibrationValuesFromModuleFSPs
        '
        Me.btn_LoadCalibrationValuesFromModuleFSPs.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_LoadCalibrationValuesFromModuleFSPs.Location = New System.Drawing.Point(323, 442)
        Me.btn_LoadCalibrationValuesFromModuleFSPs.Name = "btn_LoadCalibrationValuesFromModuleFSPs"
        Me.btn_LoadCalibrationValuesFromModuleFSPs.Size = New System.Drawing.Size(135, 40)
        Me.btn_LoadCalibrationValuesFromModuleFSPs.TabIndex = 1
        Me.btn_LoadCalibrationValuesFromModuleFSPs.Text = "Load calibration values from module FSPs"
        Me.btn_LoadCalibrationValuesFromModuleFSPs.UseVisualStyleBackColor = True
        '
        'tbo_DontShowBarsWithLessThanXValues
        '
        Me.tbo_DontShowBarsWithLessThanXValues.Location = New System.Drawing.Point(519, 488)
        Me.tbo_DontShowBarsWithLessThanXValues.Name = "tbo_DontShowBarsWithLessThanXValues"
        Me.tbo_DontShowBarsWithLessThanXValues.Size = New System.Drawing.Size(57, 20)
        Me.tbo_DontShowBarsWithLessThanXValues.TabIndex = 4
        Me.tbo_DontShowBarsWithLessThanXValues.Text = "5"
        Me.tbo_DontShowBarsWithLessThanXValues.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_CalFurtherADCValues
        '
        Me.lbl_CalFurtherADCValues.AutoSize = True
        Me.lbl_CalFurtherADCValues.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CalFurtherADCValues.Location = New System.Drawing.Point(10, 67)
        Me.lbl_CalFurtherADCValues.Name = "lbl_CalFurtherADCValues"
        Me.lbl_CalFurtherADCValues.Size = New System.Drawing.Size(117, 13)
        Me.lbl_CalFurtherADCValues.TabIndex = 562
        Me.lbl_CalFurtherADCValues.Text = "Further ADC values"
        Me.lbl_CalFurtherADCValues.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_MeasuredValues_Headline
        '
        Me.lbl_MeasuredValues_Headline.AutoSize = True
        Me.lbl_MeasuredValues_Headline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MeasuredValues_Headline.Location = New System.Drawing.Point(678, 306)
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
        Me.lbl_ReferenceVoltage_Headline.Location = New System.Drawing.Point(679, 261)
        Me.lbl_ReferenceVoltage_Headline.Name = "lbl_ReferenceVoltage_Headline"
        Me.lbl_ReferenceVoltage_Headline.Size = New System.Drawing.Size(112, 13)
        Me.lbl_ReferenceVoltage_Headline.TabIndex = 560
        Me.lbl_ReferenceVoltage_Headline.Text = "Reference voltage"
        '
        'lbl_AverageDetermination
        '
        Me.lbl_AverageDetermination.AutoSize = True
        Me.lbl_AverageDetermination.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_AverageDetermination.Location = New System.Drawing.Point(679, 91)
        Me.lbl_AverageDetermination.Name = "lbl_AverageDetermination"
        Me.lbl_AverageDetermination.Size = New System.Drawing.Size(134, 13)
        Me.lbl_AverageDetermination.TabIndex = 559
        Me.lbl_AverageDetermination.Text = "Average determination"
        Me.lbl_AverageDetermination.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_CalibrationSettings_Headline
        '
        Me.lbl_CalibrationSettings_Headline.AutoSize = True
        Me.lbl_CalibrationSettings_Headline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CalibrationSettings_Headline.Location = New System.Drawing.Point(672, 7)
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
        Me.lbl_ShownHistogram_Headline.Location = New System.Drawing.Point(488, 435)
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
        Me.btn_WriteMeasuredValuesIntoCSVFile.Location = New System.Drawing.Point(682, 349)
        Me.btn_WriteMeasuredValuesIntoCSVFile.Name = "btn_WriteMeasuredValuesIntoCSVFile"
        Me.btn_WriteMeasuredValuesIntoCSVFile.Size = New System.Drawing.Size(155, 47)
        Me.btn_WriteMeasuredValuesIntoCSVFile.TabIndex = 17
        Me.btn_WriteMeasuredValuesIntoCSVFile.Text = "Write the values " & ChrW(&H200B) & ChrW(&H200B) & "currently shown in the histogram into a CSV file"
        Me.btn_WriteMeasuredValuesIntoCSVFile.UseVisualStyleBackColor = True
        '
        'chk_InvertMFUOutputX1
        '
        Me.chk_InvertMFUOutputX1.AutoSize = True
        Me.chk_InvertMFUOutputX1.Location = New System.Drawing.Point(682, 426)
        Me.chk_InvertMFUOutputX1.Name = "chk_InvertMFUOutputX1"
        Me.chk_InvertMFUOutputX1.Size = New System.Drawing.Size(102, 17)
        Me.chk_InvertMFUOutputX1.TabIndex = 551
        Me.chk_InvertMFUOutputX1.Text = "Invert X1 output"
        Me.chk_InvertMFUOutputX1.UseVisualStyleBackColor = True
        '
        'lbl_ReferenceVoltageV
        '
        Me.lbl_ReferenceVoltageV.AutoSize = True
        Me.lbl_ReferenceVoltageV.Location = New System.Drawing.Point(823, 280)
        Me.lbl_ReferenceVoltageV.Name = "lbl_ReferenceVoltageV"
        Me.lbl_ReferenceVoltageV.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ReferenceVoltageV.TabIndex = 550
        Me.lbl_ReferenceVoltageV.Text = "V"
        '
        'tbo_ReferenceVoltage
        '
        Me.tbo_ReferenceVoltage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ReferenceVoltage.Location = New System.Drawing.Point(682, 276)
        Me.tbo_ReferenceVoltage.Name = "tbo_ReferenceVoltage"
        Me.tbo_ReferenceVoltage.Size = New System.Drawing.Size(140, 20)
        Me.tbo_ReferenceVoltage.TabIndex = 10
        Me.tbo_ReferenceVoltage.Text = "10,00"
        Me.tbo_ReferenceVoltage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_CalCurrentADCValueHeadline
        '
        Me.lbl_CalCurrentADCValueHeadline.AutoSize = True
        Me.lbl_CalCurrentADCValueHeadline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CalCurrentADCValueHeadline.Location = New System.Drawing.Point(10, 8)
        Me.lbl_CalCurrentADCValueHeadline.Name = "lbl_CalCurrentADCValueHeadline"
        Me.lbl_CalCurrentADCValueHeadline.Size = New System.Drawing.Size(113, 13)
        Me.lbl_CalCurrentADCValueHeadline.TabIndex = 548
        Me.lbl_CalCurrentADCValueHeadline.Text = "Current ADC Value"
        Me.lbl_CalCurrentADCValueHeadline.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbo_SelectDisplayedHistogramType
        '
        Me.cbo_SelectDisplayedHistogramType.FormattingEnabled = True
        Me.cbo_SelectDisplayedHistogramType.Items.AddRange(New Object() {"Offset before calibration", "Gain before calibration", "Offset after calibration", "Gain after calibration"})
        Me.cbo_SelectDisplayedHistogramType.Location = New System.Drawing.Point(492, 452)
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
        'lbl_ADCCalibrationOffset
        '
        Me.lbl_ADCCalibrationOffset.BackColor = System.Drawing.Color.White
        Me.lbl_ADCCalibrationOffset.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ADCCalibrationOffset.Location = New System.Drawing.Point(190, 506)
        Me.lbl_ADCCalibrationOffset.Name = "lbl_ADCCalibrationOffset"
        Me.lbl_ADCCalibrationOffset.Size = New System.Drawing.Size(120, 20)
        Me.lbl_ADCCalibrationOffset.TabIndex = 519
        Me.lbl_ADCCalibrationOffset.Text = "- - - "
        Me.lbl_ADCCalibrationOffset.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADCCalibrationGain
        '
        Me.lbl_ADCCalibrationGain.BackColor = System.Drawing.Color.White
        Me.lbl_ADCCalibrationGain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ADCCalibrationGain.Location = New System.Drawing.Point(190, 456)
        Me.lbl_ADCCalibrationGain.Name = "lbl_ADCCalibrationGain"
        Me.lbl_ADCCalibrationGain.Size = New System.Drawing.Size(120, 20)
        Me.lbl_ADCCalibrationGain.TabIndex = 520
        Me.lbl_ADCCalibrationGain.Text = "- - -"
        Me.lbl_ADCCalibrationGain.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'lbl_ADCCalibrationGainHeadline
        '
        Me.lbl_ADCCalibrationGainHeadline.AutoSize = True
        Me.lbl_ADCCalibrationGainHeadline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCCalibrationGainHeadline.Location = New System.Drawing.Point(187, 435)
        Me.lbl_ADCCalibrationGainHeadline.Name = "lbl_ADCCalibrationGainHeadline"
        Me.lbl_ADCCalibrationGainHeadline.Size = New System.Drawing.Size(90, 13)
        Me.lbl_ADCCalibrationGainHeadline.TabIndex = 529
        Me.lbl_ADCCalibrationGainHeadline.Text = "Measured gain"
        '
        'lbl_ADCCalibrationOffsetHeadline
        '
        Me.lbl_ADCCalibrationOffsetHeadline.AutoSize = True
        Me.lbl_ADCCalibrationOffsetHeadline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCCalibrationOffsetHeadline.Location = New System.Drawing.Point(187, 485)
        Me.lbl_ADCCalibrationOffsetHeadline.Name = "lbl_ADCCalibrationOffsetHeadline"
        Me.lbl_ADCCalibrationOffsetHeadline.Size = New System.Drawing.Size(98, 13)
        Me.lbl_ADCCalibrationOffsetHeadline.TabIndex = 528
        Me.lbl_ADCCalibrationOffsetHeadline.Text = "Measured offset"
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
        Me.btn_UpdateHistogram.Location = New System.Drawing.Point(492, 512)
        Me.btn_UpdateHistogram.Name = "btn_UpdateHistogram"
        Me.btn_UpdateHistogram.Size = New System.Drawing.Size(164, 24)
        Me.btn_UpdateHistogram.TabIndex = 5
        Me.btn_UpdateHistogram.Text = "Update histogram"
        Me.btn_UpdateHistogram.UseVisualStyleBackColor = True
        '
        'btn_SaveCalibrationResultsInModuleFlash
        '
        Me.btn_SaveCalibrationResultsInModuleFlash.Location = New System.Drawing.Point(484, 542)
        Me.btn_SaveCalibrationResultsInModuleFlash.Name = "btn_SaveCalibrationResultsInModuleFlash"
        Me.btn_SaveCalibrationResultsInModuleFlash.Size = New System.Drawing.Size(178, 40)
        Me.btn_SaveCalibrationResultsInModuleFlash.TabIndex = 19
        Me.btn_SaveCalibrationResultsInModuleFlash.Text = "Save calibration results in module flash"
        Me.btn_SaveCalibrationResultsInModuleFlash.UseVisualStyleBackColor = True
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
        'chk_CalibrateManually
        '
        Me.chk_CalibrateManually.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_CalibrateManually.Location = New System.Drawing.Point(675, 483)
        Me.chk_CalibrateManually.Name = "chk_CalibrateManually"
        Me.chk_CalibrateManually.Size = New System.Drawing.Size(169, 30)
        Me.chk_CalibrateManually.TabIndex = 14
        Me.chk_CalibrateManually.Text = "Calibrate Manually"
        Me.chk_CalibrateManually.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_CalibrateManually.UseVisualStyleBackColor = True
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
        Me.btn_MeasureValues.Location = New System.Drawing.Point(735, 322)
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
        'lbl_ADCCalib_MeasuredOffset
        '
        Me.lbl_ADCCalib_MeasuredOffset.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCCalib_MeasuredOffset.Location = New System.Drawing.Point(183, 492)
        Me.lbl_ADCCalib_MeasuredOffset.Name = "lbl_ADCCalib_MeasuredOffset"
        Me.lbl_ADCCalib_MeasuredOffset.Size = New System.Drawing.Size(135, 40)
        Me.lbl_ADCCalib_MeasuredOffset.TabIndex = 566
        '
        'lbl_ADCCalib_MeasuredGain
        '
        Me.lbl_ADCCalib_MeasuredGain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCCalib_MeasuredGain.Location = New System.Drawing.Point(183, 442)
        Me.lbl_ADCCalib_MeasuredGain.Name = "lbl_ADCCalib_MeasuredGain"
        Me.lbl_ADCCalib_MeasuredGain.Size = New System.Drawing.Size(135, 40)
        Me.lbl_ADCCalib_MeasuredGain.TabIndex = 567
        '
        'lbl_ShownHistogram_Rect
        '
        Me.lbl_ShownHistogram_Rect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ShownHistogram_Rect.Location = New System.Drawing.Point(484, 442)
        Me.lbl_ShownHistogram_Rect.Name = "lbl_ShownHistogram_Rect"
        Me.lbl_ShownHistogram_Rect.Size = New System.Drawing.Size(178, 98)
        Me.lbl_ShownHistogram_Rect.TabIndex = 568
        '
        'lbl_AverageDetermination_Rect
        '
        Me.lbl_AverageDetermination_Rect.BackColor = System.Drawing.Color.Transparent
        Me.lbl_AverageDetermination_Rect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_AverageDetermination_Rect.Location = New System.Drawing.Point(675, 98)
        Me.lbl_AverageDetermination_Rect.Name = "lbl_AverageDetermination_Rect"
        Me.lbl_AverageDetermination_Rect.Size = New System.Drawing.Size(169, 111)
        Me.lbl_AverageDetermination_Rect.TabIndex = 570
        '
        'lbl_ReferenceVoltage_Rect
        '
        Me.lbl_ReferenceVoltage_Rect.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ReferenceVoltage_Rect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ReferenceVoltage_Rect.Location = New System.Drawing.Point(675, 268)
        Me.lbl_ReferenceVoltage_Rect.Name = "lbl_ReferenceVoltage_Rect"
        Me.lbl_ReferenceVoltage_Rect.Size = New System.Drawing.Size(169, 34)
        Me.lbl_ReferenceVoltage_Rect.TabIndex = 571
        '
        'lbl_NmbrOfMeasurements_Rect
        '
        Me.lbl_NmbrOfMeasurements_Rect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_NmbrOfMeasurements_Rect.Location = New System.Drawing.Point(675, 313)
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
        Me.chk_Use16TimesFirmwareAveraging.Location = New System.Drawing.Point(682, 155)
        Me.chk_Use16TimesFirmwareAveraging.Name = "chk_Use16TimesFirmwareAveraging"
        Me.chk_Use16TimesFirmwareAveraging.Size = New System.Drawing.Size(157, 17)
        Me.chk_Use16TimesFirmwareAveraging.TabIndex = 7
        Me.chk_Use16TimesFirmwareAveraging.Text = "16-times firmware averaging"
        Me.chk_Use16TimesFirmwareAveraging.UseVisualStyleBackColor = True
        '
        'lbl_ChipAveragingDetermination
        '
        Me.lbl_ChipAveragingDetermination.AutoSize = True
        Me.lbl_ChipAveragingDetermination.Location = New System.Drawing.Point(740, 111)
        Me.lbl_ChipAveragingDetermination.Name = "lbl_ChipAveragingDetermination"
        Me.lbl_ChipAveragingDetermination.Size = New System.Drawing.Size(103, 13)
        Me.lbl_ChipAveragingDetermination.TabIndex = 556
        Me.lbl_ChipAveragingDetermination.Text = "- fold chip averaging"
        Me.lbl_ChipAveragingDetermination.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_MFUOutputX1X2Settings_Rect
        '
        Me.lbl_MFUOutputX1X2Settings_Rect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_MFUOutputX1X2Settings_Rect.Location = New System.Drawing.Point(675, 412)
        Me.lbl_MFUOutputX1X2Settings_Rect.Name = "lbl_MFUOutputX1X2Settings_Rect"
        Me.lbl_MFUOutputX1X2Settings_Rect.Size = New System.Drawing.Size(169, 66)
        Me.lbl_MFUOutputX1X2Settings_Rect.TabIndex = 572
        '
        'lbl_MFUOutputX1X2Settings_Headline
        '
        Me.lbl_MFUOutputX1X2Settings_Headline.AutoSize = True
        Me.lbl_MFUOutputX1X2Settings_Headline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MFUOutputX1X2Settings_Headline.Location = New System.Drawing.Point(678, 405)
        Me.lbl_MFUOutputX1X2Settings_Headline.Name = "lbl_MFUOutputX1X2Settings_Headline"
        Me.lbl_MFUOutputX1X2Settings_Headline.Size = New System.Drawing.Size(161, 13)
        Me.lbl_MFUOutputX1X2Settings_Headline.TabIndex = 561
        Me.lbl_MFUOutputX1X2Settings_Headline.Text = "MFU output X1/X2 settings"
        Me.lbl_MFUOutputX1X2Settings_Headline.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_FlushFifo
        '
        Me.btn_FlushFifo.Location = New System.Drawing.Point(682, 178)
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
        Me.lbl_Hint_Headline.Location = New System.Drawing.Point(10, 288)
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
        Me.lbl_NumberOfMeasuredValues.Location = New System.Drawing.Point(682, 323)
        Me.lbl_NumberOfMeasuredValues.Name = "lbl_NumberOfMeasuredValues"
        Me.lbl_NumberOfMeasuredValues.Size = New System.Drawing.Size(51, ciMFUXnLow)
        Me.lbl_NumberOfMeasuredValues.TabIndex = 576
        Me.lbl_NumberOfMeasuredValues.Text = "0"
        Me.lbl_NumberOfMeasuredValues.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_LoadCalibrationValuesFromModuleFlash
        '
        Me.btn_LoadCalibrationValuesFromModuleFlash.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_LoadCalibrationValuesFromModuleFlash.Location = New System.Drawing.Point(323, 492)
        Me.btn_LoadCalibrationValuesFromModuleFlash.Name = "btn_LoadCalibrationValuesFromModuleFlash"
        Me.btn_LoadCalibrationValuesFromModuleFlash.Size = New System.Drawing.Size(135, 40)
        Me.btn_LoadCalibrationValuesFromModuleFlash.TabIndex = 1
        Me.btn_LoadCalibrationValuesFromModuleFlash.Text = "Load calibration values from module flash"
        Me.btn_LoadCalibrationValuesFromModuleFlash.UseVisualStyleBackColor = True
        '
        'lbl_DontShowBarsWithLessThanXValues
        '
        Me.lbl_DontShowBarsWithLessThanXValues.Location = New System.Drawing.Point(491, 474)
        Me.lbl_DontShowBarsWithLessThanXValues.Name = "lbl_DontShowBarsWithLessThanXValues"
        Me.lbl_DontShowBarsWithLessThanXValues.Size = New System.Drawing.Size(170, 29)
        Me.lbl_DontShowBarsWithLessThanXValues.TabIndex = 578
        Me.lbl_DontShowBarsWithLessThanXValues.Text = "Don't show bars with less " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "than                      values."
        '
        'chk_UseExtTimeBaseEnabled
        '
        Me.chk_UseExtTimeBaseEnabled.AutoSize = True
        Me.chk_UseExtTimeBaseEnabled.Location = New System.Drawing.Point(683, 39)
        Me.chk_UseExtTimeBaseEnabled.Name = "chk_UseExtTimeBaseEnabled"
        Me.chk_UseExtTimeBaseEnabled.Size = New System.Drawing.Size(131, 17)
        Me.chk_UseExtTimeBaseEnabled.TabIndex = 8
        Me.chk_UseExtTimeBaseEnabled.Text = "use external time base"
        Me.chk_UseExtTimeBaseEnabled.UseVisualStyleBackColor = True
        '
        'tbo_ExtTimeBasePeriod
        '
        Me.tbo_ExtTimeBasePeriod.Location = New System.Drawing.Point(683, 60)
        Me.tbo_ExtTimeBasePeriod.Name = "tbo_ExtTimeBasePeriod"
        Me.tbo_ExtTimeBasePeriod.Size = New System.Drawing.Size(50, 20)
        Me.tbo_ExtTimeBasePeriod.TabIndex = 4
        Me.tbo_ExtTimeBasePeriod.Text = "100"
        Me.tbo_ExtTimeBasePeriod.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_N_M
        '
        Me.lbl_N_M.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_N_M.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_N_M.Location = New System.Drawing.Point(781, 129)
        Me.lbl_N_M.Name = "lbl_N_M"
        Me.lbl_N_M.Size = New System.Drawing.Size(56, 20)
        Me.lbl_N_M.TabIndex = 576
        Me.lbl_N_M.Text = "1"
        Me.lbl_N_M.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_N_M_Desc
        '
        Me.lbl_N_M_Desc.AutoSize = True
        Me.lbl_N_M_Desc.Location = New System.Drawing.Point(740, 132)
        Me.lbl_N_M_Desc.Name = "lbl_N_M_Desc"
        Me.lbl_N_M_Desc.Size = New System.Drawing.Size(35, 13)
        Me.lbl_N_M_Desc.TabIndex = 556
        Me.lbl_N_M_Desc.Text = "N/M="
        '
        'tbo_ChipAveragingDetermination
        '
        Me.tbo_ChipAveragingDetermination.Location = New System.Drawing.Point(683, 108)
        Me.tbo_ChipAveragingDetermination.Name = "tbo_ChipAveragingDetermination"
        Me.tbo_ChipAveragingDetermination.Size = New System.Drawing.Size(50, 20)
        Me.tbo_ChipAveragingDetermination.TabIndex = 4
        Me.tbo_ChipAveragingDetermination.Text = "1"
        Me.tbo_ChipAveragingDetermination.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_TimeBase_Rect
        '
        Me.lbl_TimeBase_Rect.BackColor = System.Drawing.Color.Transparent
        Me.lbl_TimeBase_Rect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_TimeBase_Rect.Location = New System.Drawing.Point(675, 30)
        Me.lbl_TimeBase_Rect.Name = "lbl_TimeBase_Rect"
        Me.lbl_TimeBase_Rect.Size = New System.Drawing.Size(169, 57)
        Me.lbl_TimeBase_Rect.TabIndex = 570
        '
        'lbl_TimeBase_Headline
        '
        Me.lbl_TimeBase_Headline.AutoSize = True
        Me.lbl_TimeBase_Headline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TimeBase_Headline.Location = New System.Drawing.Point(679, ciMFUXnLow)
        Me.lbl_TimeBase_Headline.Name = "lbl_TimeBase_Headline"
        Me.lbl_TimeBase_Headline.Size = New System.Drawing.Size(65, 13)
        Me.lbl_TimeBase_Headline.TabIndex = 559
        Me.lbl_TimeBase_Headline.Text = "Time base"
        Me.lbl_TimeBase_Headline.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'lbl_Status
        '
        Me.lbl_Status.AutoSize = True
        Me.lbl_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Status.Location = New System.Drawing.Point(9, 452)
        Me.lbl_Status.Name = "lbl_Status"
        Me.lbl_Status.Size = New System.Drawing.Size(43, 13)
        Me.lbl_Status.TabIndex = 579
        Me.lbl_Status.Text = "Status"
        Me.lbl_Status.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'chk_InvertMFUOutputX2
        '
        Me.chk_InvertMFUOutputX2.AutoSize = True
        Me.chk_InvertMFUOutputX2.Location = New System.Drawing.Point(682, 453)
        Me.chk_InvertMFUOutputX2.Name = "chk_InvertMFUOutputX2"
        Me.chk_InvertMFUOutputX2.Size = New System.Drawing.Size(102, 17)
        Me.chk_InvertMFUOutputX2.TabIndex = 551
        Me.chk_InvertMFUOutputX2.Text = "Invert X2 output"
        Me.chk_InvertMFUOutputX2.UseVisualStyleBackColor = True
        '
        'chk_MFUOutputCurrentStateX1
        '
        Me.chk_MFUOutputCurrentStateX1.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_MFUOutputCurrentStateX1.Enabled = False
        Me.chk_MFUOutputCurrentStateX1.Location = New System.Drawing.Point(797, 422)
        Me.chk_MFUOutputCurrentStateX1.Name = "chk_MFUOutputCurrentStateX1"
        Me.chk_MFUOutputCurrentStateX1.Size = New System.Drawing.Size(40, ciMFUXnLow)
        Me.chk_MFUOutputCurrentStateX1.TabIndex = 584
        Me.chk_MFUOutputCurrentStateX1.Text = "low"
        Me.chk_MFUOutputCurrentStateX1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_MFUOutputCurrentStateX1.UseVisualStyleBackColor = True
        '
        'chk_MFUOutputCurrentStateX2
        '
        Me.chk_MFUOutputCurrentStateX2.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_MFUOutputCurrentStateX2.Enabled = False
        Me.chk_MFUOutputCurrentStateX2.Location = New System.Drawing.Point(797, 449)
        Me.chk_MFUOutputCurrentStateX2.Name = "chk_MFUOutputCurrentStateX2"
        Me.chk_MFUOutputCurrentStateX2.Size = New System.Drawing.Size(40, ciMFUXnLow)
        Me.chk_MFUOutputCurrentStateX2.TabIndex = 584
        Me.chk_MFUOutputCurrentStateX2.Text = "low"
        Me.chk_MFUOutputCurrentStateX2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_MFUOutputCurrentStateX2.UseVisualStyleBackColor = True
        '
        'btn_SendTabParametersToRAM
        '
        Me.btn_SendTabParametersToRAM.Location = New System.Drawing.Point(675, 217)
        Me.btn_SendTabParametersToRAM.Name = "btn_SendTabParametersToRAM"
        Me.btn_SendTabParametersToRAM.Size = New System.Drawing.Size(169, 37)
        Me.btn_SendTabParametersToRAM.TabIndex = 585
        Me.btn_SendTabParametersToRAM.Text = "Send tab parameters to RAM"
        Me.btn_SendTabParametersToRAM.UseVisualStyleBackColor = True
        '
        'lbl_ExtTimeBasePeriod10ns
        '
        Me.lbl_ExtTimeBasePeriod10ns.AutoSize = True
        Me.lbl_ExtTimeBasePeriod10ns.Location = New System.Drawing.Point(732, 64)
        Me.lbl_ExtTimeBasePeriod10ns.Name = "lbl_ExtTimeBasePeriod10ns"
        Me.lbl_ExtTimeBasePeriod10ns.Size = New System.Drawing.Size(40, 13)
        Me.lbl_ExtTimeBasePeriod10ns.TabIndex = 556
        Me.lbl_ExtTimeBasePeriod10ns.Text = "*10ns="
        Me.lbl_ExtTimeBasePeriod10ns.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ExtTimeBasePeriod
        '
        Me.lbl_ExtTimeBasePeriod.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_ExtTimeBasePeriod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ExtTimeBasePeriod.Location = New System.Drawing.Point(771, 60)
        Me.lbl_ExtTimeBasePeriod.Name = "lbl_ExtTimeBasePeriod"
        Me.lbl_ExtTimeBasePeriod.Size = New System.Drawing.Size(50, 20)
        Me.lbl_ExtTimeBasePeriod.TabIndex = 586
        Me.lbl_ExtTimeBasePeriod.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ExtTimeBasePeriodUnit
        '
        Me.lbl_ExtTimeBasePeriodUnit.AutoSize = True
        Me.lbl_ExtTimeBasePeriodUnit.Location = New System.Drawing.Point(823, 63)
        Me.lbl_ExtTimeBasePeriodUnit.Name = "lbl_ExtTimeBasePeriodUnit"
        Me.lbl_ExtTimeBasePeriodUnit.Size = New System.Drawing.Size(18, 13)
        Me.lbl_ExtTimeBasePeriodUnit.TabIndex = 556
        Me.lbl_ExtTimeBasePeriodUnit.Text = "µs"
        Me.lbl_ExtTimeBasePeriodUnit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'MyOwnProgressBar
        '
        Me.MyOwnProgressBar.FontBackColor = System.Drawing.SystemColors.HighlightText
        Me.MyOwnProgressBar.FontForeColor = System.Drawing.SystemColors.WindowText
        Me.MyOwnProgressBar.GradientColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.MyOwnProgressBar.Location = New System.Drawing.Point(183, 409)
        Me.MyOwnProgressBar.Name = "MyOwnProgressBar"
        Me.MyOwnProgressBar.Size = New System.Drawing.Size(480, ciMFUXnLow)
        Me.MyOwnProgressBar.TabIndex = 574
        Me.MyOwnProgressBar.Text = "MyOwnProgressBar"
        '
        'uc_ADCCalibration_24Bits
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lbl_TimerNotRuning)
        Me.Controls.Add(Me.lbl_ExtTimeBasePeriod)
        Me.Controls.Add(Me.btn_SendTabParametersToRAM)
        Me.Controls.Add(Me.chk_MFUOutputCurrentStateX2)
        Me.Controls.Add(Me.chk_MFUOutputCurrentStateX1)
        Me.Controls.Add(Me.rdo_FSP017_WriteComplete)
        Me.Controls.Add(Me.rdo_FSP017_ReadComplete)
        Me.Controls.Add(Me.rdo_FSP017_TriggerConditionDetected)
        Me.Controls.Add(Me.lbl_Status)
        Me.Controls.Add(Me.lbl_Status_Rect)
        Me.Controls.Add(Me.lbl_N_M)
        Me.Controls.Add(Me.lbl_NumberOfMeasuredValues)
        Me.Controls.Add(Me.lbl_Hint)
        Me.Controls.Add(Me.chk_Use16TimesFirmwareAveraging)
        Me.Controls.Add(Me.MyOwnProgressBar)
        Me.Controls.Add(Me.btn_LoadCalibrationValuesFromModuleFlash)
        Me.Controls.Add(Me.btn_LoadCalibrationValuesFromModuleFSPs)
        Me.Controls.Add(Me.tbo_ChipAveragingDetermination)
        Me.Controls.Add(Me.tbo_ExtTimeBasePeriod)
        Me.Controls.Add(Me.tbo_DontShowBarsWithLessThanXValues)
        Me.Controls.Add(Me.lbl_CalFurtherADCValues)
        Me.Controls.Add(Me.lbl_MFUOutputX1X2Settings_Headline)
        Me.Controls.Add(Me.lbl_MeasuredValues_Headline)
        Me.Controls.Add(Me.lbl_ReferenceVoltage_Headline)
        Me.Controls.Add(Me.lbl_TimeBase_Headline)
        Me.Controls.Add(Me.lbl_AverageDetermination)
        Me.Controls.Add(Me.lbl_CalibrationSettings_Headline)
        Me.Controls.Add(Me.lbl_ShownHistogram_Headline)
        Me.Controls.Add(Me.lbl_N_M_Desc)
        Me.Controls.Add(Me.lbl_ExtTimeBasePeriodUnit)
        Me.Controls.Add(Me.lbl_ExtTimeBasePeriod10ns)
        Me.Controls.Add(Me.lbl_ChipAveragingDetermination)
        Me.Controls.Add(Me.chk_UseExtTimeBaseEnabled)
        Me.Controls.Add(Me.btn_CopyCalibrationResultsToClipboard)
        Me.Controls.Add(Me.btn_WriteMeasuredValuesIntoCSVFile)
        Me.Controls.Add(Me.chk_InvertMFUOutputX2)
        Me.Controls.Add(Me.chk_InvertMFUOutputX1)
        Me.Controls.Add(Me.lbl_ReferenceVoltageV)
        Me.Controls.Add(Me.tbo_ReferenceVoltage)
        Me.Controls.Add(Me.lbl_CalCurrentADCValueHeadline)
        Me.Controls.Add(Me.cbo_SelectDisplayedHistogramType)
        Me.Controls.Add(Me.zgc_CalibrationZedGraphControl)
        Me.Controls.Add(Me.lbl_ADCCalibrationOffset)
        Me.Controls.Add(Me.lbl_ADCCalibrationGain)
        Me.Controls.Add(Me.lbl_CalCurrentADCValue)
        Me.Controls.Add(Me.lbl_CalADCMaxValue)
        Me.Controls.Add(Me.lbl_CalADCMinValue)
        Me.Controls.Add(Me.lbl_CalAccuracy)
        Me.Controls.Add(Me.lbl_CalNmbOfMeasValues)
        Me.Controls.Add(Me.lbl_CalNmbOfMeasValuesHeadline)
        Me.Controls.Add(Me.lbl_Hint_Headline)
        Me.Controls.Add(Me.lbl_ADCCalibrationGainHeadline)
        Me.Controls.Add(Me.lbl_ADCCalibrationOffsetHeadline)
        Me.Controls.Add(Me.btn_StartStopCalibration)
        Me.Controls.Add(Me.btn_FlushFifo)
        Me.Controls.Add(Me.btn_UpdateHistogram)
        Me.Controls.Add(Me.btn_SaveCalibrationResultsInModuleFlash)
        Me.Controls.Add(Me.btn_Reset)
        Me.Controls.Add(Me.btn_ResetOffsetAndGain)
        Me.Controls.Add(Me.chk_ADCCalibrationLiveView)
        Me.Controls.Add(Me.chk_CalibrateManually)
        Me.Controls.Add(Me.lbl_CalADCMaxValueHeadline)
        Me.Controls.Add(Me.lbl_CalADCMinValueHeadline)
        Me.Controls.Add(Me.btn_MeasureValues)
        Me.Controls.Add(Me.lbl_CalAccuracyHeadline)
        Me.Controls.Add(Me.lbl_ADCCalib_CurrentADCValue)
        Me.Controls.Add(Me.lbl_ADCCalib_FurtherADCValues)
        Me.Controls.Add(Me.lbl_ADCCalib_MeasuredOffset)
        Me.Controls.Add(Me.lbl_ADCCalib_MeasuredGain)
        Me.Controls.Add(Me.lbl_TimeBase_Rect)
        Me.Controls.Add(Me.lbl_AverageDetermination_Rect)
        Me.Controls.Add(Me.lbl_ReferenceVoltage_Rect)
        Me.Controls.Add(Me.lbl_MFUOutputX1X2Settings_Rect)
        Me.Controls.Add(Me.lbl_NmbrOfMeasurements_Rect)
        Me.Controls.Add(Me.lbl_ADCCalib_CalibrationSettings)
        Me.Controls.Add(Me.lbl_Hint_Rect)
        Me.Controls.Add(Me.lbl_DontShowBarsWithLessThanXValues)
        Me.Controls.Add(Me.lbl_ShownHistogram_Rect)
        Me.Name = "uc_ADCCalibration_24Bits"
        Me.Size = New System.Drawing.Size(854, 584)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
