Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uc_ADCCalibration
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        RemoveHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.btn_LoadCalibrationValuesFromModuleFlash = New System.Windows.Forms.Button()
        Me.tbo_DontShowBarsWithLessThanXValues = New System.Windows.Forms.TextBox()
        Me.lbl_CalFurtherADCValues = New System.Windows.Forms.Label()
        Me.lbl_NumberOfMeasurements = New System.Windows.Forms.Label()
        Me.lbl_ReferenceVoltage = New System.Windows.Forms.Label()
        Me.lbl_AverageDetermination = New System.Windows.Forms.Label()
        Me.lbl_CalibrationSettings = New System.Windows.Forms.Label()
        Me.lbl_ShownHistogram = New System.Windows.Forms.Label()
        Me.lbl_DontShowBarsWithLessThanXValues = New System.Windows.Forms.Label()
        Me.chk_USISyncMode = New System.Windows.Forms.CheckBox()
        Me.btn_CopyCalibrationResultsToClipboard = New System.Windows.Forms.Button()
        Me.btn_WriteMeasuredValuesIntoCSVFile = New System.Windows.Forms.Button()
        Me.chk_InvertMFUX1X2Outputs = New System.Windows.Forms.CheckBox()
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
        Me.tbo_NumberOfMeasurements = New System.Windows.Forms.TextBox()
        Me.lbl_CalNmbOfMeasValuesHeadline = New System.Windows.Forms.Label()
        Me.lbl_ADCCalibrationGainHeadline = New System.Windows.Forms.Label()
        Me.lbl_ADCCalibrationOffsetHeadline = New System.Windows.Forms.Label()
        Me.btn_StartCalibration = New System.Windows.Forms.Button()
        Me.btn_SetAverageDeterminationSettings = New System.Windows.Forms.Button()
        Me.btn_ShowHistogram = New System.Windows.Forms.Button()
        Me.cbo_ADCAverageDetermination = New System.Windows.Forms.ComboBox()
        Me.btn_SaveCalibrationResultsInModuleFlash = New System.Windows.Forms.Button()
        Me.btn_Reset = New System.Windows.Forms.Button()
        Me.btn_ResetOffsetAndGain = New System.Windows.Forms.Button()
        Me.chk_RemoveOutliers = New System.Windows.Forms.CheckBox()
        Me.chk_ADCCalibrationLiveView = New System.Windows.Forms.CheckBox()
        Me.chk_CalibrateManually = New System.Windows.Forms.CheckBox()
        Me.chk_X1X2OutputsCurrentState = New System.Windows.Forms.CheckBox()
        Me.lbl_CalADCMaxValueHeadline = New System.Windows.Forms.Label()
        Me.lbl_CalADCMinValueHeadline = New System.Windows.Forms.Label()
        Me.btn_MeasureValues = New System.Windows.Forms.Button()
        Me.lbl_CalAccuracyHeadline = New System.Windows.Forms.Label()
        Me.lbl_ADCCalib_CurrentADCValue = New System.Windows.Forms.Label()
        Me.lbl_ADCCalib_FurtherADCValues = New System.Windows.Forms.Label()
        Me.lbl_ADCCalib_MeasuredOffset = New System.Windows.Forms.Label()
        Me.lbl_ADCCalib_MeasuredGain = New System.Windows.Forms.Label()
        Me.lbl_ADCCalib_ShownHistogram = New System.Windows.Forms.Label()
        Me.lbl_ADCCalib_AverageDetermination = New System.Windows.Forms.Label()
        Me.lbl_ADCCalib_ReferenceVoltage = New System.Windows.Forms.Label()
        Me.lbl_ADCCalib_NmbrOfMeasurements = New System.Windows.Forms.Label()
        Me.lbl_ADCCalib_CalibrationSettings = New System.Windows.Forms.Label()
        Me.Timer100ms = New System.Windows.Forms.Timer(Me.components)
        Me.btn_LoadCalibrationValuesFromModuleFSPs = New System.Windows.Forms.Button()
        Me.lbl_MFUOutputX1X2Settings_Rect = New System.Windows.Forms.Label()
        Me.lbl_MFUOutputX1X2Settings_Headline = New System.Windows.Forms.Label()
        Me.MyOwnProgressBar = New Power_Config_Advanced.MyOwnProgressBar()
        Me.lbl_Hint = New System.Windows.Forms.Label()
        Me.lbl_Hint_Headline = New System.Windows.Forms.Label()
        Me.lbl_Hint_Rect = New System.Windows.Forms.Label()
        Me.lbl_TimerNotRuning = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btn_LoadCalibrationValuesFromModuleFlash
        '
        Me.btn_LoadCalibrationValuesFromModuleFlash.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_LoadCalibrationValuesFromModuleFlash.Location = New System.Drawing.Point(359, 496)
        Me.btn_LoadCalibrationValuesFromModuleFlash.Name = "btn_LoadCalibrationValuesFromModuleFlash"
        Me.btn_LoadCalibrationValuesFromModuleFlash.Size = New System.Drawing.Size(140, 40)
        Me.btn_LoadCalibrationValuesFromModuleFlash.TabIndex = 1
        Me.btn_LoadCalibrationValuesFromModuleFlash.Text = "Load calibration values from module flash"
        Me.btn_LoadCalibrationValuesFromModuleFlash.UseVisualStyleBackColor = True
        '
        'tbo_DontShowBarsWithLessThanXValues
        '
        Me.tbo_DontShowBarsWithLessThanXValues.Location = New System.Drawing.Point(700, 70)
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
        'lbl_NumberOfMeasurements
        '
        Me.lbl_NumberOfMeasurements.AutoSize = True
        Me.lbl_NumberOfMeasurements.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_NumberOfMeasurements.Location = New System.Drawing.Point(676, 316)
        Me.lbl_NumberOfMeasurements.Name = "lbl_NumberOfMeasurements"
        Me.lbl_NumberOfMeasurements.Size = New System.Drawing.Size(149, 13)
        Me.lbl_NumberOfMeasurements.TabIndex = 561
        Me.lbl_NumberOfMeasurements.Text = "Number of measurements"
        Me.lbl_NumberOfMeasurements.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ReferenceVoltage
        '
        Me.lbl_ReferenceVoltage.AutoSize = True
        Me.lbl_ReferenceVoltage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ReferenceVoltage.Location = New System.Drawing.Point(677, 272)
        Me.lbl_ReferenceVoltage.Name = "lbl_ReferenceVoltage"
        Me.lbl_ReferenceVoltage.Size = New System.Drawing.Size(112, 13)
        Me.lbl_ReferenceVoltage.TabIndex = 560
        Me.lbl_ReferenceVoltage.Text = "Reference voltage"
        '
        'lbl_AverageDetermination
        '
        Me.lbl_AverageDetermination.AutoSize = True
        Me.lbl_AverageDetermination.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_AverageDetermination.Location = New System.Drawing.Point(677, 171)
        Me.lbl_AverageDetermination.Name = "lbl_AverageDetermination"
        Me.lbl_AverageDetermination.Size = New System.Drawing.Size(134, 13)
        Me.lbl_AverageDetermination.TabIndex = 559
        Me.lbl_AverageDetermination.Text = "Average determination"
        Me.lbl_AverageDetermination.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_CalibrationSettings
        '
        Me.lbl_CalibrationSettings.AutoSize = True
        Me.lbl_CalibrationSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CalibrationSettings.Location = New System.Drawing.Point(672, 131)
        Me.lbl_CalibrationSettings.Name = "lbl_CalibrationSettings"
        Me.lbl_CalibrationSettings.Size = New System.Drawing.Size(115, 13)
        Me.lbl_CalibrationSettings.TabIndex = 558
        Me.lbl_CalibrationSettings.Text = "Calibration settings"
        Me.lbl_CalibrationSettings.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ShownHistogram
        '
        Me.lbl_ShownHistogram.AutoSize = True
        Me.lbl_ShownHistogram.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ShownHistogram.Location = New System.Drawing.Point(672, 8)
        Me.lbl_ShownHistogram.Name = "lbl_ShownHistogram"
        Me.lbl_ShownHistogram.Size = New System.Drawing.Size(103, 13)
        Me.lbl_ShownHistogram.TabIndex = 557
        Me.lbl_ShownHistogram.Text = "Shown histogram"
        Me.lbl_ShownHistogram.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_DontShowBarsWithLessThanXValues
        '
        Me.lbl_DontShowBarsWithLessThanXValues.Location = New System.Drawing.Point(672, 56)
        Me.lbl_DontShowBarsWithLessThanXValues.Name = "lbl_DontShowBarsWithLessThanXValues"
        Me.lbl_DontShowBarsWithLessThanXValues.Size = New System.Drawing.Size(170, 29)
        Me.lbl_DontShowBarsWithLessThanXValues.TabIndex = 556
        Me.lbl_DontShowBarsWithLessThanXValues.Text = "Don't show bars with less " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "than                      values."
        '
        'chk_USISyncMode
        '
        Me.chk_USISyncMode.AutoSize = True
        Me.chk_USISyncMode.Location = New System.Drawing.Point(675, 150)
        Me.chk_USISyncMode.Name = "chk_USISyncMode"
        Me.chk_USISyncMode.Size = New System.Drawing.Size(100, 17)
        Me.chk_USISyncMode.TabIndex = 8
        Me.chk_USISyncMode.Text = "USI Sync mode"
        Me.chk_USISyncMode.UseVisualStyleBackColor = True
        '
        'btn_CopyCalibrationResultsToClipboard
        '
        Me.btn_CopyCalibrationResultsToClipboard.Location = New System.Drawing.Point(183, 544)
        Me.btn_CopyCalibrationResultsToClipboard.Name = "btn_CopyCalibrationResultsToClipboard"
        Me.btn_CopyCalibrationResultsToClipboard.Size = New System.Drawing.Size(170, 40)
        Me.btn_CopyCalibrationResultsToClipboard.TabIndex = 18
        Me.btn_CopyCalibrationResultsToClipboard.Text = "Copy calibration results to clipboard"
        Me.btn_CopyCalibrationResultsToClipboard.UseVisualStyleBackColor = True
        '
        'btn_WriteMeasuredValuesIntoCSVFile
        '
        Me.btn_WriteMeasuredValuesIntoCSVFile.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_WriteMeasuredValuesIntoCSVFile.Location = New System.Drawing.Point(680, 361)
        Me.btn_WriteMeasuredValuesIntoCSVFile.Name = "btn_WriteMeasuredValuesIntoCSVFile"
        Me.btn_WriteMeasuredValuesIntoCSVFile.Size = New System.Drawing.Size(156, 47)
        Me.btn_WriteMeasuredValuesIntoCSVFile.TabIndex = 17
        Me.btn_WriteMeasuredValuesIntoCSVFile.Text = "Write the values ​​currently shown in the histogram into a CSV file"
        Me.btn_WriteMeasuredValuesIntoCSVFile.UseVisualStyleBackColor = True
        '
        'chk_InvertMFUX1X2Outputs
        '
        Me.chk_InvertMFUX1X2Outputs.Location = New System.Drawing.Point(680, 434)
        Me.chk_InvertMFUX1X2Outputs.Name = "chk_InvertMFUX1X2Outputs"
        Me.chk_InvertMFUX1X2Outputs.Size = New System.Drawing.Size(155, 31)
        Me.chk_InvertMFUX1X2Outputs.TabIndex = 551
        Me.chk_InvertMFUX1X2Outputs.Text = "Invert MFU X1 X2 outputs"
        Me.chk_InvertMFUX1X2Outputs.UseVisualStyleBackColor = True
        '
        'lbl_ReferenceVoltageV
        '
        Me.lbl_ReferenceVoltageV.AutoSize = True
        Me.lbl_ReferenceVoltageV.Location = New System.Drawing.Point(822, 291)
        Me.lbl_ReferenceVoltageV.Name = "lbl_ReferenceVoltageV"
        Me.lbl_ReferenceVoltageV.Size = New System.Drawing.Size(14, 13)
        Me.lbl_ReferenceVoltageV.TabIndex = 550
        Me.lbl_ReferenceVoltageV.Text = "V"
        '
        'tbo_ReferenceVoltage
        '
        Me.tbo_ReferenceVoltage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ReferenceVoltage.Location = New System.Drawing.Point(680, 288)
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
        Me.lbl_CalCurrentADCValueHeadline.Location = New System.Drawing.Point(10, 7)
        Me.lbl_CalCurrentADCValueHeadline.Name = "lbl_CalCurrentADCValueHeadline"
        Me.lbl_CalCurrentADCValueHeadline.Size = New System.Drawing.Size(113, 13)
        Me.lbl_CalCurrentADCValueHeadline.TabIndex = 548
        Me.lbl_CalCurrentADCValueHeadline.Text = "Current ADC Value"
        Me.lbl_CalCurrentADCValueHeadline.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbo_SelectDisplayedHistogramType
        '
        Me.cbo_SelectDisplayedHistogramType.FormattingEnabled = True
        Me.cbo_SelectDisplayedHistogramType.Items.AddRange(New Object() {"Last measurement", "Offset measurement", "Gain measurement"})
        Me.cbo_SelectDisplayedHistogramType.Location = New System.Drawing.Point(674, 25)
        Me.cbo_SelectDisplayedHistogramType.Name = "cbo_SelectDisplayedHistogramType"
        Me.cbo_SelectDisplayedHistogramType.Size = New System.Drawing.Size(168, 21)
        Me.cbo_SelectDisplayedHistogramType.TabIndex = 3
        '
        'zgc_CalibrationZedGraphControl
        '
        Me.zgc_CalibrationZedGraphControl.Location = New System.Drawing.Point(183, 13)
        Me.zgc_CalibrationZedGraphControl.Name = "zgc_CalibrationZedGraphControl"
        Me.zgc_CalibrationZedGraphControl.ScrollGrace = 0.0R
        Me.zgc_CalibrationZedGraphControl.ScrollMaxX = 0.0R
        Me.zgc_CalibrationZedGraphControl.ScrollMaxY = 0.0R
        Me.zgc_CalibrationZedGraphControl.ScrollMaxY2 = 0.0R
        Me.zgc_CalibrationZedGraphControl.ScrollMinX = 0.0R
        Me.zgc_CalibrationZedGraphControl.ScrollMinY = 0.0R
        Me.zgc_CalibrationZedGraphControl.ScrollMinY2 = 0.0R
        Me.zgc_CalibrationZedGraphControl.Size = New System.Drawing.Size(480, 390)
        Me.zgc_CalibrationZedGraphControl.TabIndex = 522
        '
        'lbl_ADCCalibrationOffset
        '
        Me.lbl_ADCCalibrationOffset.BackColor = System.Drawing.Color.White
        Me.lbl_ADCCalibrationOffset.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ADCCalibrationOffset.Location = New System.Drawing.Point(190, 510)
        Me.lbl_ADCCalibrationOffset.Name = "lbl_ADCCalibrationOffset"
        Me.lbl_ADCCalibrationOffset.Size = New System.Drawing.Size(155, 20)
        Me.lbl_ADCCalibrationOffset.TabIndex = 519
        Me.lbl_ADCCalibrationOffset.Text = "- - - "
        Me.lbl_ADCCalibrationOffset.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADCCalibrationGain
        '
        Me.lbl_ADCCalibrationGain.BackColor = System.Drawing.Color.White
        Me.lbl_ADCCalibrationGain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ADCCalibrationGain.Location = New System.Drawing.Point(190, 458)
        Me.lbl_ADCCalibrationGain.Name = "lbl_ADCCalibrationGain"
        Me.lbl_ADCCalibrationGain.Size = New System.Drawing.Size(155, 20)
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
        'tbo_NumberOfMeasurements
        '
        Me.tbo_NumberOfMeasurements.Location = New System.Drawing.Point(680, 333)
        Me.tbo_NumberOfMeasurements.Name = "tbo_NumberOfMeasurements"
        Me.tbo_NumberOfMeasurements.Size = New System.Drawing.Size(51, 20)
        Me.tbo_NumberOfMeasurements.TabIndex = 11
        Me.tbo_NumberOfMeasurements.Text = "10000"
        Me.tbo_NumberOfMeasurements.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        Me.lbl_ADCCalibrationGainHeadline.Location = New System.Drawing.Point(187, 437)
        Me.lbl_ADCCalibrationGainHeadline.Name = "lbl_ADCCalibrationGainHeadline"
        Me.lbl_ADCCalibrationGainHeadline.Size = New System.Drawing.Size(90, 13)
        Me.lbl_ADCCalibrationGainHeadline.TabIndex = 529
        Me.lbl_ADCCalibrationGainHeadline.Text = "Measured gain"
        '
        'lbl_ADCCalibrationOffsetHeadline
        '
        Me.lbl_ADCCalibrationOffsetHeadline.AutoSize = True
        Me.lbl_ADCCalibrationOffsetHeadline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADCCalibrationOffsetHeadline.Location = New System.Drawing.Point(187, 489)
        Me.lbl_ADCCalibrationOffsetHeadline.Name = "lbl_ADCCalibrationOffsetHeadline"
        Me.lbl_ADCCalibrationOffsetHeadline.Size = New System.Drawing.Size(98, 13)
        Me.lbl_ADCCalibrationOffsetHeadline.TabIndex = 528
        Me.lbl_ADCCalibrationOffsetHeadline.Text = "Measured offset"
        '
        'btn_StartCalibration
        '
        Me.btn_StartCalibration.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_StartCalibration.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn_StartCalibration.Location = New System.Drawing.Point(668, 542)
        Me.btn_StartCalibration.Name = "btn_StartCalibration"
        Me.btn_StartCalibration.Size = New System.Drawing.Size(179, 40)
        Me.btn_StartCalibration.TabIndex = 16
        Me.btn_StartCalibration.Text = "Start calibration"
        Me.btn_StartCalibration.UseVisualStyleBackColor = True
        '
        'btn_SetAverageDeterminationSettings
        '
        Me.btn_SetAverageDeterminationSettings.Location = New System.Drawing.Point(680, 237)
        Me.btn_SetAverageDeterminationSettings.Name = "btn_SetAverageDeterminationSettings"
        Me.btn_SetAverageDeterminationSettings.Size = New System.Drawing.Size(156, 24)
        Me.btn_SetAverageDeterminationSettings.TabIndex = 9
        Me.btn_SetAverageDeterminationSettings.Text = "Set averrage determination"
        Me.btn_SetAverageDeterminationSettings.UseVisualStyleBackColor = True
        '
        'btn_ShowHistogram
        '
        Me.btn_ShowHistogram.Location = New System.Drawing.Point(675, 95)
        Me.btn_ShowHistogram.Name = "btn_ShowHistogram"
        Me.btn_ShowHistogram.Size = New System.Drawing.Size(168, 27)
        Me.btn_ShowHistogram.TabIndex = 5
        Me.btn_ShowHistogram.Text = "Show histogram"
        Me.btn_ShowHistogram.UseVisualStyleBackColor = True
        '
        'cbo_ADCAverageDetermination
        '
        Me.cbo_ADCAverageDetermination.FormattingEnabled = True
        Me.cbo_ADCAverageDetermination.Items.AddRange(New Object() {"Average Off", "2x average", "4x average", "8x average", "16x average"})
        Me.cbo_ADCAverageDetermination.Location = New System.Drawing.Point(680, 187)
        Me.cbo_ADCAverageDetermination.Name = "cbo_ADCAverageDetermination"
        Me.cbo_ADCAverageDetermination.Size = New System.Drawing.Size(156, 21)
        Me.cbo_ADCAverageDetermination.TabIndex = 6
        '
        'btn_SaveCalibrationResultsInModuleFlash
        '
        Me.btn_SaveCalibrationResultsInModuleFlash.Location = New System.Drawing.Point(523, 542)
        Me.btn_SaveCalibrationResultsInModuleFlash.Name = "btn_SaveCalibrationResultsInModuleFlash"
        Me.btn_SaveCalibrationResultsInModuleFlash.Size = New System.Drawing.Size(140, 40)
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
        Me.btn_ResetOffsetAndGain.Location = New System.Drawing.Point(359, 544)
        Me.btn_ResetOffsetAndGain.Name = "btn_ResetOffsetAndGain"
        Me.btn_ResetOffsetAndGain.Size = New System.Drawing.Size(140, 40)
        Me.btn_ResetOffsetAndGain.TabIndex = 15
        Me.btn_ResetOffsetAndGain.Text = "Reset Offset to 0 and Gain to 1"
        Me.btn_ResetOffsetAndGain.UseVisualStyleBackColor = True
        '
        'chk_RemoveOutliers
        '
        Me.chk_RemoveOutliers.AutoSize = True
        Me.chk_RemoveOutliers.Location = New System.Drawing.Point(680, 214)
        Me.chk_RemoveOutliers.Name = "chk_RemoveOutliers"
        Me.chk_RemoveOutliers.Size = New System.Drawing.Size(102, 17)
        Me.chk_RemoveOutliers.TabIndex = 7
        Me.chk_RemoveOutliers.Text = "Remove outliers"
        Me.chk_RemoveOutliers.UseVisualStyleBackColor = True
        '
        'chk_ADCCalibrationLiveView
        '
        Me.chk_ADCCalibrationLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_ADCCalibrationLiveView.Location = New System.Drawing.Point(6, 544)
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
        Me.chk_CalibrateManually.Location = New System.Drawing.Point(673, 500)
        Me.chk_CalibrateManually.Name = "chk_CalibrateManually"
        Me.chk_CalibrateManually.Size = New System.Drawing.Size(169, 24)
        Me.chk_CalibrateManually.TabIndex = 14
        Me.chk_CalibrateManually.Text = "Calibrate manually"
        Me.chk_CalibrateManually.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_CalibrateManually.UseVisualStyleBackColor = True
        '
        'chk_X1X2OutputsCurrentState
        '
        Me.chk_X1X2OutputsCurrentState.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_X1X2OutputsCurrentState.Enabled = False
        Me.chk_X1X2OutputsCurrentState.Location = New System.Drawing.Point(680, 464)
        Me.chk_X1X2OutputsCurrentState.Name = "chk_X1X2OutputsCurrentState"
        Me.chk_X1X2OutputsCurrentState.Size = New System.Drawing.Size(156, 24)
        Me.chk_X1X2OutputsCurrentState.TabIndex = 13
        Me.chk_X1X2OutputsCurrentState.Text = "MFU X1 X2 outputs are low"
        Me.chk_X1X2OutputsCurrentState.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_X1X2OutputsCurrentState.UseVisualStyleBackColor = True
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
        Me.btn_MeasureValues.Location = New System.Drawing.Point(737, 331)
        Me.btn_MeasureValues.Name = "btn_MeasureValues"
        Me.btn_MeasureValues.Size = New System.Drawing.Size(99, 24)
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
        Me.lbl_ADCCalib_CurrentADCValue.Location = New System.Drawing.Point(6, 13)
        Me.lbl_ADCCalib_CurrentADCValue.Name = "lbl_ADCCalib_CurrentADCValue"
        Me.lbl_ADCCalib_CurrentADCValue.Size = New System.Drawing.Size(171, 48)
        Me.lbl_ADCCalib_CurrentADCValue.TabIndex = 563
        '
        'lbl_ADCCalib_FurtherADCValues
        '
        Me.lbl_ADCCalib_FurtherADCValues.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCCalib_FurtherADCValues.Location = New System.Drawing.Point(6, 73)
        Me.lbl_ADCCalib_FurtherADCValues.Name = "lbl_ADCCalib_FurtherADCValues"
        Me.lbl_ADCCalib_FurtherADCValues.Size = New System.Drawing.Size(171, 200)
        Me.lbl_ADCCalib_FurtherADCValues.TabIndex = 564
        '
        'lbl_ADCCalib_MeasuredOffset
        '
        Me.lbl_ADCCalib_MeasuredOffset.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCCalib_MeasuredOffset.Location = New System.Drawing.Point(183, 496)
        Me.lbl_ADCCalib_MeasuredOffset.Name = "lbl_ADCCalib_MeasuredOffset"
        Me.lbl_ADCCalib_MeasuredOffset.Size = New System.Drawing.Size(170, 40)
        Me.lbl_ADCCalib_MeasuredOffset.TabIndex = 566
        '
        'lbl_ADCCalib_MeasuredGain
        '
        Me.lbl_ADCCalib_MeasuredGain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCCalib_MeasuredGain.Location = New System.Drawing.Point(183, 444)
        Me.lbl_ADCCalib_MeasuredGain.Name = "lbl_ADCCalib_MeasuredGain"
        Me.lbl_ADCCalib_MeasuredGain.Size = New System.Drawing.Size(170, 40)
        Me.lbl_ADCCalib_MeasuredGain.TabIndex = 567
        '
        'lbl_ADCCalib_ShownHistogram
        '
        Me.lbl_ADCCalib_ShownHistogram.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCCalib_ShownHistogram.Location = New System.Drawing.Point(668, 15)
        Me.lbl_ADCCalib_ShownHistogram.Name = "lbl_ADCCalib_ShownHistogram"
        Me.lbl_ADCCalib_ShownHistogram.Size = New System.Drawing.Size(179, 112)
        Me.lbl_ADCCalib_ShownHistogram.TabIndex = 568
        '
        'lbl_ADCCalib_AverageDetermination
        '
        Me.lbl_ADCCalib_AverageDetermination.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ADCCalib_AverageDetermination.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCCalib_AverageDetermination.Location = New System.Drawing.Point(673, 178)
        Me.lbl_ADCCalib_AverageDetermination.Name = "lbl_ADCCalib_AverageDetermination"
        Me.lbl_ADCCalib_AverageDetermination.Size = New System.Drawing.Size(169, 90)
        Me.lbl_ADCCalib_AverageDetermination.TabIndex = 570
        '
        'lbl_ADCCalib_ReferenceVoltage
        '
        Me.lbl_ADCCalib_ReferenceVoltage.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ADCCalib_ReferenceVoltage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCCalib_ReferenceVoltage.Location = New System.Drawing.Point(673, 280)
        Me.lbl_ADCCalib_ReferenceVoltage.Name = "lbl_ADCCalib_ReferenceVoltage"
        Me.lbl_ADCCalib_ReferenceVoltage.Size = New System.Drawing.Size(169, 32)
        Me.lbl_ADCCalib_ReferenceVoltage.TabIndex = 571
        '
        'lbl_ADCCalib_NmbrOfMeasurements
        '
        Me.lbl_ADCCalib_NmbrOfMeasurements.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCCalib_NmbrOfMeasurements.Location = New System.Drawing.Point(673, 323)
        Me.lbl_ADCCalib_NmbrOfMeasurements.Name = "lbl_ADCCalib_NmbrOfMeasurements"
        Me.lbl_ADCCalib_NmbrOfMeasurements.Size = New System.Drawing.Size(169, 92)
        Me.lbl_ADCCalib_NmbrOfMeasurements.TabIndex = 572
        '
        'lbl_ADCCalib_CalibrationSettings
        '
        Me.lbl_ADCCalib_CalibrationSettings.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ADCCalib_CalibrationSettings.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ADCCalib_CalibrationSettings.Location = New System.Drawing.Point(668, 139)
        Me.lbl_ADCCalib_CalibrationSettings.Name = "lbl_ADCCalib_CalibrationSettings"
        Me.lbl_ADCCalib_CalibrationSettings.Size = New System.Drawing.Size(179, 391)
        Me.lbl_ADCCalib_CalibrationSettings.TabIndex = 569
        '
        'Timer100ms
        '
        '
        'btn_LoadCalibrationValuesFromModuleFSPs
        '
        Me.btn_LoadCalibrationValuesFromModuleFSPs.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_LoadCalibrationValuesFromModuleFSPs.Location = New System.Drawing.Point(359, 444)
        Me.btn_LoadCalibrationValuesFromModuleFSPs.Name = "btn_LoadCalibrationValuesFromModuleFSPs"
        Me.btn_LoadCalibrationValuesFromModuleFSPs.Size = New System.Drawing.Size(140, 40)
        Me.btn_LoadCalibrationValuesFromModuleFSPs.TabIndex = 575
        Me.btn_LoadCalibrationValuesFromModuleFSPs.Text = "Load calibration values from module FSPs"
        Me.btn_LoadCalibrationValuesFromModuleFSPs.UseVisualStyleBackColor = True
        '
        'lbl_MFUOutputX1X2Settings_Rect
        '
        Me.lbl_MFUOutputX1X2Settings_Rect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_MFUOutputX1X2Settings_Rect.Location = New System.Drawing.Point(673, 426)
        Me.lbl_MFUOutputX1X2Settings_Rect.Name = "lbl_MFUOutputX1X2Settings_Rect"
        Me.lbl_MFUOutputX1X2Settings_Rect.Size = New System.Drawing.Size(169, 68)
        Me.lbl_MFUOutputX1X2Settings_Rect.TabIndex = 576
        '
        'lbl_MFUOutputX1X2Settings_Headline
        '
        Me.lbl_MFUOutputX1X2Settings_Headline.AutoSize = True
        Me.lbl_MFUOutputX1X2Settings_Headline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MFUOutputX1X2Settings_Headline.Location = New System.Drawing.Point(677, 419)
        Me.lbl_MFUOutputX1X2Settings_Headline.Name = "lbl_MFUOutputX1X2Settings_Headline"
        Me.lbl_MFUOutputX1X2Settings_Headline.Size = New System.Drawing.Size(159, 13)
        Me.lbl_MFUOutputX1X2Settings_Headline.TabIndex = 577
        Me.lbl_MFUOutputX1X2Settings_Headline.Text = "MFU output X1 X2 settings"
        Me.lbl_MFUOutputX1X2Settings_Headline.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'lbl_Hint
        '
        Me.lbl_Hint.ForeColor = System.Drawing.Color.Red
        Me.lbl_Hint.Location = New System.Drawing.Point(10, 317)
        Me.lbl_Hint.Name = "lbl_Hint"
        Me.lbl_Hint.Size = New System.Drawing.Size(165, 83)
        Me.lbl_Hint.TabIndex = 579
        Me.lbl_Hint.Text = "There must be a valid configuration as parameters inside the ACU system." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "In addition, the MFU mus" & _
    "t be switched to 'local' and able to read the device status."
        '
        'lbl_Hint_Headline
        '
        Me.lbl_Hint_Headline.AutoSize = True
        Me.lbl_Hint_Headline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Hint_Headline.Location = New System.Drawing.Point(10, 299)
        Me.lbl_Hint_Headline.Name = "lbl_Hint_Headline"
        Me.lbl_Hint_Headline.Size = New System.Drawing.Size(30, 13)
        Me.lbl_Hint_Headline.TabIndex = 578
        Me.lbl_Hint_Headline.Text = "Hint"
        '
        'lbl_Hint_Rect
        '
        Me.lbl_Hint_Rect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Hint_Rect.Location = New System.Drawing.Point(6, 306)
        Me.lbl_Hint_Rect.Name = "lbl_Hint_Rect"
        Me.lbl_Hint_Rect.Size = New System.Drawing.Size(170, 97)
        Me.lbl_Hint_Rect.TabIndex = 580
        '
        'lbl_TimerNotRuning
        '
        Me.lbl_TimerNotRuning.AutoSize = True
        Me.lbl_TimerNotRuning.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TimerNotRuning.ForeColor = System.Drawing.Color.Red
        Me.lbl_TimerNotRuning.Location = New System.Drawing.Point(3, 416)
        Me.lbl_TimerNotRuning.Name = "lbl_TimerNotRuning"
        Me.lbl_TimerNotRuning.Size = New System.Drawing.Size(142, 16)
        Me.lbl_TimerNotRuning.TabIndex = 582
        Me.lbl_TimerNotRuning.Text = "Timer NOT running!"
        '
        'uc_ADCCalibration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lbl_TimerNotRuning)
        Me.Controls.Add(Me.lbl_Hint)
        Me.Controls.Add(Me.lbl_Hint_Headline)
        Me.Controls.Add(Me.lbl_Hint_Rect)
        Me.Controls.Add(Me.lbl_MFUOutputX1X2Settings_Headline)
        Me.Controls.Add(Me.btn_LoadCalibrationValuesFromModuleFSPs)
        Me.Controls.Add(Me.MyOwnProgressBar)
        Me.Controls.Add(Me.btn_LoadCalibrationValuesFromModuleFlash)
        Me.Controls.Add(Me.tbo_DontShowBarsWithLessThanXValues)
        Me.Controls.Add(Me.lbl_CalFurtherADCValues)
        Me.Controls.Add(Me.lbl_NumberOfMeasurements)
        Me.Controls.Add(Me.lbl_ReferenceVoltage)
        Me.Controls.Add(Me.lbl_AverageDetermination)
        Me.Controls.Add(Me.lbl_CalibrationSettings)
        Me.Controls.Add(Me.lbl_ShownHistogram)
        Me.Controls.Add(Me.lbl_DontShowBarsWithLessThanXValues)
        Me.Controls.Add(Me.chk_USISyncMode)
        Me.Controls.Add(Me.btn_CopyCalibrationResultsToClipboard)
        Me.Controls.Add(Me.btn_WriteMeasuredValuesIntoCSVFile)
        Me.Controls.Add(Me.chk_InvertMFUX1X2Outputs)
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
        Me.Controls.Add(Me.tbo_NumberOfMeasurements)
        Me.Controls.Add(Me.lbl_CalNmbOfMeasValuesHeadline)
        Me.Controls.Add(Me.lbl_ADCCalibrationGainHeadline)
        Me.Controls.Add(Me.lbl_ADCCalibrationOffsetHeadline)
        Me.Controls.Add(Me.btn_StartCalibration)
        Me.Controls.Add(Me.btn_SetAverageDeterminationSettings)
        Me.Controls.Add(Me.btn_ShowHistogram)
        Me.Controls.Add(Me.cbo_ADCAverageDetermination)
        Me.Controls.Add(Me.btn_SaveCalibrationResultsInModuleFlash)
        Me.Controls.Add(Me.btn_Reset)
        Me.Controls.Add(Me.btn_ResetOffsetAndGain)
        Me.Controls.Add(Me.chk_RemoveOutliers)
        Me.Controls.Add(Me.chk_ADCCalibrationLiveView)
        Me.Controls.Add(Me.chk_CalibrateManually)
        Me.Controls.Add(Me.chk_X1X2OutputsCurrentState)
        Me.Controls.Add(Me.lbl_CalADCMaxValueHeadline)
        Me.Controls.Add(Me.lbl_CalADCMinValueHeadline)
        Me.Controls.Add(Me.btn_MeasureValues)
        Me.Controls.Add(Me.lbl_CalAccuracyHeadline)
        Me.Controls.Add(Me.lbl_ADCCalib_CurrentADCValue)
        Me.Controls.Add(Me.lbl_ADCCalib_FurtherADCValues)
        Me.Controls.Add(Me.lbl_ADCCalib_MeasuredOffset)
        Me.Controls.Add(Me.lbl_ADCCalib_MeasuredGain)
        Me.Controls.Add(Me.lbl_ADCCalib_ShownHistogram)
        Me.Controls.Add(Me.lbl_ADCCalib_AverageDetermination)
        Me.Controls.Add(Me.lbl_ADCCalib_ReferenceVoltage)
        Me.Controls.Add(Me.lbl_ADCCalib_NmbrOfMeasurements)
        Me.Controls.Add(Me.lbl_MFUOutputX1X2Settings_Rect)
        Me.Controls.Add(Me.lbl_ADCCalib_CalibrationSettings)
        Me.Name = "uc_ADCCalibration"
        Me.Size = New System.Drawing.Size(891, 589)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btn_LoadCalibrationValuesFromModuleFlash As System.Windows.Forms.Button
    Friend WithEvents tbo_DontShowBarsWithLessThanXValues As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CalFurtherADCValues As System.Windows.Forms.Label
    Friend WithEvents lbl_NumberOfMeasurements As System.Windows.Forms.Label
    Friend WithEvents lbl_ReferenceVoltage As System.Windows.Forms.Label
    Friend WithEvents lbl_AverageDetermination As System.Windows.Forms.Label
    Friend WithEvents lbl_CalibrationSettings As System.Windows.Forms.Label
    Friend WithEvents lbl_ShownHistogram As System.Windows.Forms.Label
    Friend WithEvents lbl_DontShowBarsWithLessThanXValues As System.Windows.Forms.Label
    Friend WithEvents chk_USISyncMode As System.Windows.Forms.CheckBox
    Friend WithEvents btn_CopyCalibrationResultsToClipboard As System.Windows.Forms.Button
    Friend WithEvents btn_WriteMeasuredValuesIntoCSVFile As System.Windows.Forms.Button
    Friend WithEvents chk_InvertMFUX1X2Outputs As System.Windows.Forms.CheckBox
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
    Friend WithEvents tbo_NumberOfMeasurements As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CalNmbOfMeasValuesHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCCalibrationGainHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCCalibrationOffsetHeadline As System.Windows.Forms.Label
    Friend WithEvents btn_StartCalibration As System.Windows.Forms.Button
    Friend WithEvents btn_SetAverageDeterminationSettings As System.Windows.Forms.Button
    Friend WithEvents btn_ShowHistogram As System.Windows.Forms.Button
    Friend WithEvents cbo_ADCAverageDetermination As System.Windows.Forms.ComboBox
    Friend WithEvents btn_SaveCalibrationResultsInModuleFlash As System.Windows.Forms.Button
    Friend WithEvents btn_Reset As System.Windows.Forms.Button
    Friend WithEvents btn_ResetOffsetAndGain As System.Windows.Forms.Button
    Friend WithEvents chk_RemoveOutliers As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ADCCalibrationLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents chk_CalibrateManually As System.Windows.Forms.CheckBox
    Friend WithEvents chk_X1X2OutputsCurrentState As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_CalADCMaxValueHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_CalADCMinValueHeadline As System.Windows.Forms.Label
    Friend WithEvents btn_MeasureValues As System.Windows.Forms.Button
    Friend WithEvents lbl_CalAccuracyHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCCalib_CurrentADCValue As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCCalib_FurtherADCValues As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCCalib_MeasuredOffset As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCCalib_MeasuredGain As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCCalib_ShownHistogram As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCCalib_AverageDetermination As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCCalib_ReferenceVoltage As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCCalib_NmbrOfMeasurements As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCCalib_CalibrationSettings As System.Windows.Forms.Label
    Friend WithEvents Timer100ms As System.Windows.Forms.Timer
    Friend WithEvents MyOwnProgressBar As Power_Config_Advanced.MyOwnProgressBar
    Friend WithEvents btn_LoadCalibrationValuesFromModuleFSPs As System.Windows.Forms.Button
    Friend WithEvents lbl_MFUOutputX1X2Settings_Rect As System.Windows.Forms.Label
    Friend WithEvents lbl_MFUOutputX1X2Settings_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_Hint As System.Windows.Forms.Label
    Friend WithEvents lbl_Hint_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_Hint_Rect As System.Windows.Forms.Label
    Friend WithEvents lbl_TimerNotRuning As System.Windows.Forms.Label

End Class
End Namespace
