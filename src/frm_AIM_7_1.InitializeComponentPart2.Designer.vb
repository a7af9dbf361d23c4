Namespace Power_Config_Advanced
Partial Class frm_AIM_7_1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'lbl_OffThresSet
        '
        Me.lbl_OffThresSet.Text = "Off set value"
        Me.lbl_OffThresSet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_negSet
        '
        Me.lbl_negSet.AutoSize = True
        Me.lbl_negSet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_negSet.Location = New System.Drawing.Point(57, 479)
        Me.lbl_negSet.Name = "lbl_negSet"
        Me.lbl_negSet.Size = New System.Drawing.Size(74, 13)
        Me.lbl_negSet.TabIndex = 395
        Me.lbl_negSet.Text = "neg. set value"
        Me.lbl_negSet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_OnThresMeas
        '
        Me.lbl_OnThresMeas.AutoSize = True
        Me.lbl_OnThresMeas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OnThresMeas.Location = New System.Drawing.Point(400, 452)
        Me.lbl_OnThresMeas.Name = "lbl_OnThresMeas"
        Me.lbl_OnThresMeas.Size = New System.Drawing.Size(70, 13)
        Me.lbl_OnThresMeas.TabIndex = 394
        Me.lbl_OnThresMeas.Text = "On measured"
        Me.lbl_OnThresMeas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_OnThresSet
        '
        Me.lbl_OnThresSet.AutoSize = True
        Me.lbl_OnThresSet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OnThresSet.Location = New System.Drawing.Point(403, 424)
        Me.lbl_OnThresSet.Name = "lbl_OnThresSet"
        Me.lbl_OnThresSet.Size = New System.Drawing.Size(67, 13)
        Me.lbl_OnThresSet.TabIndex = 394
        Me.lbl_OnThresSet.Text = "On set value"
        Me.lbl_OnThresSet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_posSet
        '
        Me.lbl_posSet.AutoSize = True
        Me.lbl_posSet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_posSet.Location = New System.Drawing.Point(58, 424)
        Me.lbl_posSet.Name = "lbl_posSet"
        Me.lbl_posSet.Size = New System.Drawing.Size(73, 13)
        Me.lbl_posSet.TabIndex = 394
        Me.lbl_posSet.Text = "pos. set value"
        Me.lbl_posSet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_negMeas
        '
        Me.lbl_negMeas.AutoSize = True
        Me.lbl_negMeas.Location = New System.Drawing.Point(54, 507)
        Me.lbl_negMeas.Name = "lbl_negMeas"
        Me.lbl_negMeas.Size = New System.Drawing.Size(77, 13)
        Me.lbl_negMeas.TabIndex = 393
        Me.lbl_negMeas.Text = "neg. measured"
        Me.lbl_negMeas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_posMeas
        '
        Me.lbl_posMeas.AutoSize = True
        Me.lbl_posMeas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_posMeas.Location = New System.Drawing.Point(55, 452)
        Me.lbl_posMeas.Name = "lbl_posMeas"
        Me.lbl_posMeas.Size = New System.Drawing.Size(76, 13)
        Me.lbl_posMeas.TabIndex = 392
        Me.lbl_posMeas.Text = "pos. measured"
        Me.lbl_posMeas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ThresholdHeadline2
        '
        Me.lbl_ThresholdHeadline2.AutoSize = True
        Me.lbl_ThresholdHeadline2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ThresholdHeadline2.Location = New System.Drawing.Point(391, 410)
        Me.lbl_ThresholdHeadline2.Name = "lbl_ThresholdHeadline2"
        Me.lbl_ThresholdHeadline2.Size = New System.Drawing.Size(55, 13)
        Me.lbl_ThresholdHeadline2.TabIndex = 391
        Me.lbl_ThresholdHeadline2.Text = "----------------"
        '
        'lbl_ThresholdHeadline1
        '
        Me.lbl_ThresholdHeadline1.AutoSize = True
        Me.lbl_ThresholdHeadline1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ThresholdHeadline1.Location = New System.Drawing.Point(12, 410)
        Me.lbl_ThresholdHeadline1.Name = "lbl_ThresholdHeadline1"
        Me.lbl_ThresholdHeadline1.Size = New System.Drawing.Size(119, 13)
        Me.lbl_ThresholdHeadline1.TabIndex = 391
        Me.lbl_ThresholdHeadline1.Text = "-- Thresholds ----------------"
        '
        'lbl_ModuleName
        '
        Me.lbl_ModuleName.AutoSize = True
        Me.lbl_ModuleName.Location = New System.Drawing.Point(752, 18)
        Me.lbl_ModuleName.Name = "lbl_ModuleName"
        Me.lbl_ModuleName.Size = New System.Drawing.Size(73, 13)
        Me.lbl_ModuleName.TabIndex = 372
        Me.lbl_ModuleName.Text = "Module Name"
        '
        'btn_WriteTemperaturesThresholdSetValue
        '
        Me.btn_WriteTemperaturesThresholdSetValue.Location = New System.Drawing.Point(980, 295)
        Me.btn_WriteTemperaturesThresholdSetValue.Name = "btn_WriteTemperaturesThresholdSetValue"
        Me.btn_WriteTemperaturesThresholdSetValue.Size = New System.Drawing.Size(171, 19)
        Me.btn_WriteTemperaturesThresholdSetValue.TabIndex = 4
        Me.btn_WriteTemperaturesThresholdSetValue.Text = "Set"
        Me.btn_WriteTemperaturesThresholdSetValue.UseVisualStyleBackColor = True
        '
        'lbl_Environment
        '
        Me.lbl_Environment.AutoSize = True
        Me.lbl_Environment.Location = New System.Drawing.Point(1099, 231)
        Me.lbl_Environment.Name = "lbl_Environment"
        Me.lbl_Environment.Size = New System.Drawing.Size(46, 13)
        Me.lbl_Environment.TabIndex = 342
        Me.lbl_Environment.Text = "Environ."
        '
        'lbl_FPGA
        '
        Me.lbl_FPGA.AutoSize = True
        Me.lbl_FPGA.Location = New System.Drawing.Point(1050, 231)
        Me.lbl_FPGA.Name = "lbl_FPGA"
        Me.lbl_FPGA.Size = New System.Drawing.Size(35, 13)
        Me.lbl_FPGA.TabIndex = 342
        Me.lbl_FPGA.Text = "FPGA"
        '
        'lbl_Regulators
        '
        Me.lbl_Regulators.AutoSize = True
        Me.lbl_Regulators.Location = New System.Drawing.Point(979, 231)
        Me.lbl_Regulators.Name = "lbl_Regulators"
        Me.lbl_Regulators.Size = New System.Drawing.Size(58, 13)
        Me.lbl_Regulators.TabIndex = 342
        Me.lbl_Regulators.Text = "Regulators"
        '
        'tbo_TemperaturesThresholdEnvironmentSetValue
        '
        Me.tbo_TemperaturesThresholdEnvironmentSetValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_TemperaturesThresholdEnvironmentSetValue.Location = New System.Drawing.Point(1094, 272)
        Me.tbo_TemperaturesThresholdEnvironmentSetValue.Name = "tbo_TemperaturesThresholdEnvironmentSetValue"
        Me.tbo_TemperaturesThresholdEnvironmentSetValue.Size = New System.Drawing.Size(57, 20)
        Me.tbo_TemperaturesThresholdEnvironmentSetValue.TabIndex = 3
        Me.tbo_TemperaturesThresholdEnvironmentSetValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_TemperaturesThresholdEnvironmentActualValue
        '
        Me.lbl_TemperaturesThresholdEnvironmentActualValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_TemperaturesThresholdEnvironmentActualValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_TemperaturesThresholdEnvironmentActualValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TemperaturesThresholdEnvironmentActualValue.Location = New System.Drawing.Point(1094, 249)
        Me.lbl_TemperaturesThresholdEnvironmentActualValue.Name = "lbl_TemperaturesThresholdEnvironmentActualValue"
        Me.lbl_TemperaturesThresholdEnvironmentActualValue.Size = New System.Drawing.Size(57, 20)
        Me.lbl_TemperaturesThresholdEnvironmentActualValue.TabIndex = 321
        Me.lbl_TemperaturesThresholdEnvironmentActualValue.Text = " - - - "
        Me.lbl_TemperaturesThresholdEnvironmentActualValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbo_TemperaturesThresholdFPGASetValue
        '
        Me.tbo_TemperaturesThresholdFPGASetValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_TemperaturesThresholdFPGASetValue.Location = New System.Drawing.Point(1037, 272)
        Me.tbo_TemperaturesThresholdFPGASetValue.Name = "tbo_TemperaturesThresholdFPGASetValue"
        Me.tbo_TemperaturesThresholdFPGASetValue.Size = New System.Drawing.Size(57, 20)
        Me.tbo_TemperaturesThresholdFPGASetValue.TabIndex = 2
        Me.tbo_TemperaturesThresholdFPGASetValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_TemperaturesThresholdFPGAActualValue
        '
        Me.lbl_TemperaturesThresholdFPGAActualValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_TemperaturesThresholdFPGAActualValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_TemperaturesThresholdFPGAActualValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TemperaturesThresholdFPGAActualValue.Location = New System.Drawing.Point(1037, 249)
        Me.lbl_TemperaturesThresholdFPGAActualValue.Name = "lbl_TemperaturesThresholdFPGAActualValue"
        Me.lbl_TemperaturesThresholdFPGAActualValue.Size = New System.Drawing.Size(57, 20)
        Me.lbl_TemperaturesThresholdFPGAActualValue.TabIndex = 321
        Me.lbl_TemperaturesThresholdFPGAActualValue.Text = " - - - "
        Me.lbl_TemperaturesThresholdFPGAActualValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_TemperaturesThresholds
        '
        Me.lbl_TemperaturesThresholds.AutoSize = True
        Me.lbl_TemperaturesThresholds.Location = New System.Drawing.Point(979, 183)
        Me.lbl_TemperaturesThresholds.Name = "lbl_TemperaturesThresholds"
        Me.lbl_TemperaturesThresholds.Size = New System.Drawing.Size(144, 13)
        Me.lbl_TemperaturesThresholds.TabIndex = 342
        Me.lbl_TemperaturesThresholds.Text = "TemperaturesThresholds (°C)"
        '
        'lbl_TemperaturesThresholdAnalogRegulatorActualValue
        '
        Me.lbl_TemperaturesThresholdAnalogRegulatorActualValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_TemperaturesThresholdAnalogRegulatorActualValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_TemperaturesThresholdAnalogRegulatorActualValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TemperaturesThresholdAnalogRegulatorActualValue.Location = New System.Drawing.Point(980, 249)
        Me.lbl_TemperaturesThresholdAnalogRegulatorActualValue.Name = "lbl_TemperaturesThresholdAnalogRegulatorActualValue"
        Me.lbl_TemperaturesThresholdAnalogRegulatorActualValue.Size = New System.Drawing.Size(57, 20)
        Me.lbl_TemperaturesThresholdAnalogRegulatorActualValue.TabIndex = 321
        Me.lbl_TemperaturesThresholdAnalogRegulatorActualValue.Text = " - - - "
        Me.lbl_TemperaturesThresholdAnalogRegulatorActualValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbo_TemperaturesThresholdAnalogRegulatorSetValue
        '
        Me.tbo_TemperaturesThresholdAnalogRegulatorSetValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_TemperaturesThresholdAnalogRegulatorSetValue.Location = New System.Drawing.Point(980, 272)
        Me.tbo_TemperaturesThresholdAnalogRegulatorSetValue.Name = "tbo_TemperaturesThresholdAnalogRegulatorSetValue"
        Me.tbo_TemperaturesThresholdAnalogRegulatorSetValue.Size = New System.Drawing.Size(57, 20)
        Me.tbo_TemperaturesThresholdAnalogRegulatorSetValue.TabIndex = 1
        Me.tbo_TemperaturesThresholdAnalogRegulatorSetValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_Comparator10_1
        '
        Me.lbl_Comparator10_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Comparator10_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator10_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Comparator10_1.Location = New System.Drawing.Point(338, 52)
        Me.lbl_Comparator10_1.Name = "lbl_Comparator10_1"
        Me.lbl_Comparator10_1.Size = New System.Drawing.Size(60, 15)
        Me.lbl_Comparator10_1.TabIndex = 371
        Me.lbl_Comparator10_1.Text = "CH 10 (X6)"
        Me.lbl_Comparator10_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator09_1
        '
        Me.lbl_Comparator09_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Comparator09_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator09_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Comparator09_1.Location = New System.Drawing.Point(276, 52)
        Me.lbl_Comparator09_1.Name = "lbl_Comparator09_1"
        Me.lbl_Comparator09_1.Size = New System.Drawing.Size(60, 15)
        Me.lbl_Comparator09_1.TabIndex = 371
        Me.lbl_Comparator09_1.Text = "CH 9 (X5)"
        Me.lbl_Comparator09_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator08_1
        '
        Me.lbl_Comparator08_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Comparator08_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator08_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Comparator08_1.Location = New System.Drawing.Point(213, 52)
        Me.lbl_Comparator08_1.Name = "lbl_Comparator08_1"
        Me.lbl_Comparator08_1.Size = New System.Drawing.Size(60, 15)
        Me.lbl_Comparator08_1.TabIndex = 371
        Me.lbl_Comparator08_1.Text = "CH 8 (X4)"
        Me.lbl_Comparator08_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator07_1
        '
        Me.lbl_Comparator07_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Comparator07_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator07_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Comparator07_1.Location = New System.Drawing.Point(150, 52)
        Me.lbl_Comparator07_1.Name = "lbl_Comparator07_1"
        Me.lbl_Comparator07_1.Size = New System.Drawing.Size(60, 15)
        Me.lbl_Comparator07_1.TabIndex = 371
        Me.lbl_Comparator07_1.Text = "CH 7 (X3)"
        Me.lbl_Comparator07_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator06_1
        '
        Me.lbl_Comparator06_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Comparator06_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator06_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Comparator06_1.Location = New System.Drawing.Point(89, 52)
        Me.lbl_Comparator06_1.Name = "lbl_Comparator06_1"
        Me.lbl_Comparator06_1.Size = New System.Drawing.Size(60, 15)
        Me.lbl_Comparator06_1.TabIndex = 371
        Me.lbl_Comparator06_1.Text = "CH 6 (X2)"
        Me.lbl_Comparator06_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator05_1
        '
        Me.lbl_Comparator05_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Comparator05_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator05_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Comparator05_1.Location = New System.Drawing.Point(27, 52)
        Me.lbl_Comparator05_1.Name = "lbl_Comparator05_1"
        Me.lbl_Comparator05_1.Size = New System.Drawing.Size(60, 15)
        Me.lbl_Comparator05_1.TabIndex = 371
        Me.lbl_Comparator05_1.Text = "CH 5 (X1)"
        Me.lbl_Comparator05_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_InfoComparatorPCAEqualModule
        '
        Me.lbl_InfoComparatorPCAEqualModule.BackColor = System.Drawing.Color.LightGreen
        Me.lbl_InfoComparatorPCAEqualModule.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_InfoComparatorPCAEqualModule.Location = New System.Drawing.Point(975, 377)
        Me.lbl_InfoComparatorPCAEqualModule.Name = "lbl_InfoComparatorPCAEqualModule"
        Me.lbl_InfoComparatorPCAEqualModule.Size = New System.Drawing.Size(216, 20)
        Me.lbl_InfoComparatorPCAEqualModule.TabIndex = 370
        Me.lbl_InfoComparatorPCAEqualModule.Text = "PCA comparator settings equal module settings"
        Me.lbl_InfoComparatorPCAEqualModule.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_InfoComparatorPCAUnequalModule
        '
        Me.lbl_InfoComparatorPCAUnequalModule.BackColor = System.Drawing.Color.LightYellow
        Me.lbl_InfoComparatorPCAUnequalModule.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_InfoComparatorPCAUnequalModule.Location = New System.Drawing.Point(975, 357)
        Me.lbl_InfoComparatorPCAUnequalModule.Name = "lbl_InfoComparatorPCAUnequalModule"
        Me.lbl_InfoComparatorPCAUnequalModule.Size = New System.Drawing.Size(216, 20)
        Me.lbl_InfoComparatorPCAUnequalModule.TabIndex = 370
        Me.lbl_InfoComparatorPCAUnequalModule.Text = "PCA comparator settings unequal module settings"
        Me.lbl_InfoComparatorPCAUnequalModule.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_InfoComparatorDisabled
        '
        Me.lbl_InfoComparatorDisabled.BackColor = System.Drawing.Color.LightCoral
        Me.lbl_InfoComparatorDisabled.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_InfoComparatorDisabled.Location = New System.Drawing.Point(975, 337)
        Me.lbl_InfoComparatorDisabled.Name = "lbl_InfoComparatorDisabled"
        Me.lbl_InfoComparatorDisabled.Size = New System.Drawing.Size(216, 20)
        Me.lbl_InfoComparatorDisabled.TabIndex = 370
        Me.lbl_InfoComparatorDisabled.Text = "Comparator disabled"
        Me.lbl_InfoComparatorDisabled.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ADT7410_ExtTempSensor_D
        '
        Me.lbl_ADT7410_ExtTempSensor_D.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ADT7410_ExtTempSensor_D.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ADT7410_ExtTempSensor_D.Location = New System.Drawing.Point(517, 202)
        Me.lbl_ADT7410_ExtTempSensor_D.Name = "lbl_ADT7410_ExtTempSensor_D"
        Me.lbl_ADT7410_ExtTempSensor_D.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ADT7410_ExtTempSensor_D.TabIndex = 0
        Me.lbl_ADT7410_ExtTempSensor_D.Text = "- - -"
        Me.lbl_ADT7410_ExtTempSensor_D.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADT7410_ExtTempSensor_C
        '
        Me.lbl_ADT7410_ExtTempSensor_C.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ADT7410_ExtTempSensor_C.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ADT7410_ExtTempSensor_C.Location = New System.Drawing.Point(517, 222)
        Me.lbl_ADT7410_ExtTempSensor_C.Name = "lbl_ADT7410_ExtTempSensor_C"
        Me.lbl_ADT7410_ExtTempSensor_C.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ADT7410_ExtTempSensor_C.TabIndex = 0
        Me.lbl_ADT7410_ExtTempSensor_C.Text = "- - -"
        Me.lbl_ADT7410_ExtTempSensor_C.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADT7410_ExtTempSensor_B
        '
        Me.lbl_ADT7410_ExtTempSensor_B.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ADT7410_ExtTempSensor_B.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ADT7410_ExtTempSensor_B.Location = New System.Drawing.Point(517, 242)
        Me.lbl_ADT7410_ExtTempSensor_B.Name = "lbl_ADT7410_ExtTempSensor_B"
        Me.lbl_ADT7410_ExtTempSensor_B.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ADT7410_ExtTempSensor_B.TabIndex = 0
        Me.lbl_ADT7410_ExtTempSensor_B.Text = "- - -"
        Me.lbl_ADT7410_ExtTempSensor_B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADT7410_ExtTempSensor_A
        '
        Me.lbl_ADT7410_ExtTempSensor_A.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ADT7410_ExtTempSensor_A.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ADT7410_ExtTempSensor_A.Location = New System.Drawing.Point(517, 262)
        Me.lbl_ADT7410_ExtTempSensor_A.Name = "lbl_ADT7410_ExtTempSensor_A"
        Me.lbl_ADT7410_ExtTempSensor_A.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ADT7410_ExtTempSensor_A.TabIndex = 0
        Me.lbl_ADT7410_ExtTempSensor_A.Text = "- - -"
        Me.lbl_ADT7410_ExtTempSensor_A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ADT7410ExternalTemperatureSensors
        '
        Me.lbl_ADT7410ExternalTemperatureSensors.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lbl_ADT7410ExternalTemperatureSensors.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ADT7410ExternalTemperatureSensors.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ADT7410ExternalTemperatureSensors.Location = New System.Drawing.Point(517, 160)
        Me.lbl_ADT7410ExternalTemperatureSensors.Name = "lbl_ADT7410ExternalTemperatureSensors"
        Me.lbl_ADT7410ExternalTemperatureSensors.Size = New System.Drawing.Size(58, 41)
        Me.lbl_ADT7410ExternalTemperatureSensors.TabIndex = 369
        Me.lbl_ADT7410ExternalTemperatureSensors.Text = "ADT 7410 temperature sensors"
        Me.lbl_ADT7410ExternalTemperatureSensors.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator04_1
        '
        Me.lbl_Comparator04_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_Comparator04_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator04_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Comparator04_1.Location = New System.Drawing.Point(654, 231)
        Me.lbl_Comparator04_1.Name = "lbl_Comparator04_1"
        Me.lbl_Comparator04_1.Size = New System.Drawing.Size(60, 15)
        Me.lbl_Comparator04_1.TabIndex = 364
        Me.lbl_Comparator04_1.Text = "CH 4 (X23)"
        Me.lbl_Comparator04_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator02_1
        '
        Me.lbl_Comparator02_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_Comparator02_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator02_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Comparator02_1.Location = New System.Drawing.Point(582, 231)
        Me.lbl_Comparator02_1.Name = "lbl_Comparator02_1"
        Me.lbl_Comparator02_1.Size = New System.Drawing.Size(60, 15)
        Me.lbl_Comparator02_1.TabIndex = 363
        Me.lbl_Comparator02_1.Text = "CH 2 (X22)"
        Me.lbl_Comparator02_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator03_1
        '
        Me.lbl_Comparator03_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Comparator03_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator03_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Comparator03_1.Location = New System.Drawing.Point(629, 91)
        Me.lbl_Comparator03_1.Name = "lbl_Comparator03_1"
        Me.lbl_Comparator03_1.Size = New System.Drawing.Size(60, 15)
        Me.lbl_Comparator03_1.TabIndex = 362
        Me.lbl_Comparator03_1.Text = "CH 3 (X10)"
        Me.lbl_Comparator03_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator01_1
        '
        Me.lbl_Comparator01_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_Comparator01_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator01_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Comparator01_1.Location = New System.Drawing.Point(558, 91)
        Me.lbl_Comparator01_1.Name = "lbl_Comparator01_1"
        Me.lbl_Comparator01_1.Size = New System.Drawing.Size(60, 15)
        Me.lbl_Comparator01_1.TabIndex = 361
        Me.lbl_Comparator01_1.Text = "CH 1 (X11)"
        Me.lbl_Comparator01_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorOFFThresholdSetValue10
        '
        Me.lbl_ComparatorOFFThresholdSetValue10.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorOFFThresholdSetValue10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorOFFThresholdSetValue10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorOFFThresholdSetValue10.Location = New System.Drawing.Point(792, 473)
        Me.lbl_ComparatorOFFThresholdSetValue10.Name = "lbl_ComparatorOFFThresholdSetValue10"
        Me.lbl_ComparatorOFFThresholdSetValue10.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorOFFThresholdSetValue10.TabIndex = 339
        Me.lbl_ComparatorOFFThresholdSetValue10.Text = " - - - "
        Me.lbl_ComparatorOFFThresholdSetValue10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorFilteredInputValue10
        '
        Me.lbl_ComparatorFilteredInputValue10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorFilteredInputValue10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorFilteredInputValue10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorFilteredInputValue10.Location = New System.Drawing.Point(792, 555)
        Me.lbl_ComparatorFilteredInputValue10.Name = "lbl_ComparatorFilteredInputValue10"
        Me.lbl_ComparatorFilteredInputValue10.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorFilteredInputValue10.TabIndex = 294
        Me.lbl_ComparatorFilteredInputValue10.Text = " - - - "
        Me.lbl_ComparatorFilteredInputValue10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorOFFThresholdMeasured10
        '
        Me.lbl_ComparatorOFFThresholdMeasured10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorOFFThresholdMeasured10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorOFFThresholdMeasured10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorOFFThresholdMeasured10.Location = New System.Drawing.Point(792, 501)
        Me.lbl_ComparatorOFFThresholdMeasured10.Name = "lbl_ComparatorOFFThresholdMeasured10"
        Me.lbl_ComparatorOFFThresholdMeasured10.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorOFFThresholdMeasured10.TabIndex = 311
        Me.lbl_ComparatorOFFThresholdMeasured10.Text = " - - - "
        Me.lbl_ComparatorOFFThresholdMeasured10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_InterlockNameComp10
        '
        Me.lbl_InterlockNameComp10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_InterlockNameComp10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_InterlockNameComp10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_InterlockNameComp10.Location = New System.Drawing.Point(792, 340)
        Me.lbl_InterlockNameComp10.Name = "lbl_InterlockNameComp10"
        Me.lbl_InterlockNameComp10.Size = New System.Drawing.Size(64, 60)
        Me.lbl_InterlockNameComp10.TabIndex = 353
        Me.lbl_InterlockNameComp10.Text = "- - -"
        Me.lbl_InterlockNameComp10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorUnfilteredInputValue09
        '
        Me.lbl_ComparatorUnfilteredInputValue09.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorUnfilteredInputValue09.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorUnfilteredInputValue09.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorUnfilteredInputValue09.Location = New System.Drawing.Point(728, 528)
        Me.lbl_ComparatorUnfilteredInputValue09.Name = "lbl_ComparatorUnfilteredInputValue09"
        Me.lbl_ComparatorUnfilteredInputValue09.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorUnfilteredInputValue09.TabIndex = 295
        Me.lbl_ComparatorUnfilteredInputValue09.Text = " - - - "
        Me.lbl_ComparatorUnfilteredInputValue09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorONThresholdSetValue09
        '
        Me.lbl_ComparatorONThresholdSetValue09.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorONThresholdSetValue09.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorONThresholdSetValue09.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorONThresholdSetValue09.Location = New System.Drawing.Point(728, 418)
        Me.lbl_ComparatorONThresholdSetValue09.Name = "lbl_ComparatorONThresholdSetValue09"
        Me.lbl_ComparatorONThresholdSetValue09.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorONThresholdSetValue09.TabIndex = 330
        Me.lbl_ComparatorONThresholdSetValue09.Text = " - - - "
        Me.lbl_ComparatorONThresholdSetValue09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorONThresholdMeasured10
        '
        Me.lbl_ComparatorONThresholdMeasured10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorONThresholdMeasured10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorONThresholdMeasured10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorONThresholdMeasured10.Location = New System.Drawing.Point(792, 446)
        Me.lbl_ComparatorONThresholdMeasured10.Name = "lbl_ComparatorONThresholdMeasured10"
        Me.lbl_ComparatorONThresholdMeasured10.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorONThresholdMeasured10.TabIndex = 293
        Me.lbl_ComparatorONThresholdMeasured10.Text = " - - - "
        Me.lbl_ComparatorONThresholdMeasured10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorFilteredInputValue09
        '
        Me.lbl_ComparatorFilteredInputValue09.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorFilteredInputValue09.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorFilteredInputValue09.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorFilteredInputValue09.Location = New System.Drawing.Point(728, 555)
        Me.lbl_ComparatorFilteredInputValue09.Name = "lbl_ComparatorFilteredInputValue09"
        Me.lbl_ComparatorFilteredInputValue09.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorFilteredInputValue09.TabIndex = 294
        Me.lbl_ComparatorFilteredInputValue09.Text = " - - - "
        Me.lbl_ComparatorFilteredInputValue09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorUnfilteredInputValue10
        '
        Me.lbl_ComparatorUnfilteredInputValue10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorUnfilteredInputValue10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorUnfilteredInputValue10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorUnfilteredInputValue10.Location = New System.Drawing.Point(792, 528)
        Me.lbl_ComparatorUnfilteredInputValue10.Name = "lbl_ComparatorUnfilteredInputValue10"
        Me.lbl_ComparatorUnfilteredInputValue10.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorUnfilteredInputValue10.TabIndex = 295
        Me.lbl_ComparatorUnfilteredInputValue10.Text = " - - - "
        Me.lbl_ComparatorUnfilteredInputValue10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator09
        '
        Me.lbl_Comparator09.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Comparator09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator09.Location = New System.Drawing.Point(728, 401)
        Me.lbl_Comparator09.Name = "lbl_Comparator09"
        Me.lbl_Comparator09.Size = New System.Drawing.Size(64, 16)
        Me.lbl_Comparator09.TabIndex = 348
        Me.lbl_Comparator09.Text = "CH 9 (X5)"
        Me.lbl_Comparator09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator10
        '
        Me.lbl_Comparator10.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Comparator10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator10.Location = New System.Drawing.Point(792, 401)
        Me.lbl_Comparator10.Name = "lbl_Comparator10"
        Me.lbl_Comparator10.Size = New System.Drawing.Size(64, 16)
        Me.lbl_Comparator10.TabIndex = 348
        Me.lbl_Comparator10.Text = "CH 10 (X6)"
        Me.lbl_Comparator10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorONThresholdMeasured09
        '
        Me.lbl_ComparatorONThresholdMeasured09.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorONThresholdMeasured09.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorONThresholdMeasured09.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorONThresholdMeasured09.Location = New System.Drawing.Point(728, 446)
        Me.lbl_ComparatorONThresholdMeasured09.Name = "lbl_ComparatorONThresholdMeasured09"
        Me.lbl_ComparatorONThresholdMeasured09.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorONThresholdMeasured09.TabIndex = 293
        Me.lbl_ComparatorONThresholdMeasured09.Text = " - - - "
        Me.lbl_ComparatorONThresholdMeasured09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorONThresholdSetValue10
        '
        Me.lbl_ComparatorONThresholdSetValue10.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorONThresholdSetValue10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorONThresholdSetValue10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorONThresholdSetValue10.Location = New System.Drawing.Point(792, 418)
        Me.lbl_ComparatorONThresholdSetValue10.Name = "lbl_ComparatorONThresholdSetValue10"
        Me.lbl_ComparatorONThresholdSetValue10.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorONThresholdSetValue10.TabIndex = 330
        Me.lbl_ComparatorONThresholdSetValue10.Text = " - - - "
        Me.lbl_ComparatorONThresholdSetValue10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_InterlockNameComp09
        '
        Me.lbl_InterlockNameComp09.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_InterlockNameComp09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_InterlockNameComp09.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_InterlockNameComp09.Location = New System.Drawing.Point(728, 340)
        Me.lbl_InterlockNameComp09.Name = "lbl_InterlockNameComp09"
        Me.lbl_InterlockNameComp09.Size = New System.Drawing.Size(64, 60)
        Me.lbl_InterlockNameComp09.TabIndex = 353
        Me.lbl_InterlockNameComp09.Text = "- - -"
        Me.lbl_InterlockNameComp09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorOFFThresholdMeasured09
        '
        Me.lbl_ComparatorOFFThresholdMeasured09.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorOFFThresholdMeasured09.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorOFFThresholdMeasured09.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorOFFThresholdMeasured09.Location = New System.Drawing.Point(728, 501)
        Me.lbl_ComparatorOFFThresholdMeasured09.Name = "lbl_ComparatorOFFThresholdMeasured09"
        Me.lbl_ComparatorOFFThresholdMeasured09.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorOFFThresholdMeasured09.TabIndex = 311
        Me.lbl_ComparatorOFFThresholdMeasured09.Text = " - - - "
        Me.lbl_ComparatorOFFThresholdMeasured09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorOFFThresholdSetValue09
        '
        Me.lbl_ComparatorOFFThresholdSetValue09.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorOFFThresholdSetValue09.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorOFFThresholdSetValue09.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorOFFThresholdSetValue09.Location = New System.Drawing.Point(728, 473)
        Me.lbl_ComparatorOFFThresholdSetValue09.Name = "lbl_ComparatorOFFThresholdSetValue09"
        Me.lbl_ComparatorOFFThresholdSetValue09.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorOFFThresholdSetValue09.TabIndex = 339
        Me.lbl_ComparatorOFFThresholdSetValue09.Text = " - - - "
        Me.lbl_ComparatorOFFThresholdSetValue09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorOFFThresholdSetValue08
        '
        Me.lbl_ComparatorOFFThresholdSetValue08.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorOFFThresholdSetValue08.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorOFFThresholdSetValue08.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorOFFThresholdSetValue08.Location = New System.Drawing.Point(664, 473)
        Me.lbl_ComparatorOFFThresholdSetValue08.Name = "lbl_ComparatorOFFThresholdSetValue08"
        Me.lbl_ComparatorOFFThresholdSetValue08.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorOFFThresholdSetValue08.TabIndex = 339
        Me.lbl_ComparatorOFFThresholdSetValue08.Text = " - - - "
        Me.lbl_ComparatorOFFThresholdSetValue08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorOFFThresholdMeasured08
        '
        Me.lbl_ComparatorOFFThresholdMeasured08.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorOFFThresholdMeasured08.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorOFFThresholdMeasured08.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorOFFThresholdMeasured08.Location = New System.Drawing.Point(664, 501)
        Me.lbl_ComparatorOFFThresholdMeasured08.Name = "lbl_ComparatorOFFThresholdMeasured08"
        Me.lbl_ComparatorOFFThresholdMeasured08.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorOFFThresholdMeasured08.TabIndex = 311
        Me.lbl_ComparatorOFFThresholdMeasured08.Text = " - - - "
        Me.lbl_ComparatorOFFThresholdMeasured08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_InterlockNameComp08
        '
        Me.lbl_InterlockNameComp08.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_InterlockNameComp08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_InterlockNameComp08.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_InterlockNameComp08.Location = New System.Drawing.Point(664, 340)
        Me.lbl_InterlockNameComp08.Name = "lbl_InterlockNameComp08"
        Me.lbl_InterlockNameComp08.Size = New System.Drawing.Size(64, 60)
        Me.lbl_InterlockNameComp08.TabIndex = 353
        Me.lbl_InterlockNameComp08.Text = "- - -"
        Me.lbl_InterlockNameComp08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorONThresholdMeasured08
        '
        Me.lbl_ComparatorONThresholdMeasured08.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorONThresholdMeasured08.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorONThresholdMeasured08.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorONThresholdMeasured08.Location = New System.Drawing.Point(664, 446)
        Me.lbl_ComparatorONThresholdMeasured08.Name = "lbl_ComparatorONThresholdMeasured08"
        Me.lbl_ComparatorONThresholdMeasured08.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorONThresholdMeasured08.TabIndex = 293
        Me.lbl_ComparatorONThresholdMeasured08.Text = " - - - "
        Me.lbl_ComparatorONThresholdMeasured08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorUnfilteredInputValue08
        '
        Me.lbl_ComparatorUnfilteredInputValue08.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorUnfilteredInputValue08.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorUnfilteredInputValue08.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorUnfilteredInputValue08.Location = New System.Drawing.Point(664, 528)
        Me.lbl_ComparatorUnfilteredInputValue08.Name = "lbl_ComparatorUnfilteredInputValue08"
        Me.lbl_ComparatorUnfilteredInputValue08.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorUnfilteredInputValue08.TabIndex = 295
        Me.lbl_ComparatorUnfilteredInputValue08.Text = " - - - "
        Me.lbl_ComparatorUnfilteredInputValue08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator08
        '
        Me.lbl_Comparator08.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Comparator08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator08.Location = New System.Drawing.Point(664, 401)
        Me.lbl_Comparator08.Name = "lbl_Comparator08"
        Me.lbl_Comparator08.Size = New System.Drawing.Size(64, 16)
        Me.lbl_Comparator08.TabIndex = 348
        Me.lbl_Comparator08.Text = "CH 8 (X4)"
        Me.lbl_Comparator08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorONThresholdSetValue08
        '
        Me.lbl_ComparatorONThresholdSetValue08.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorONThresholdSetValue08.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorONThresholdSetValue08.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorONThresholdSetValue08.Location = New System.Drawing.Point(664, 418)
        Me.lbl_ComparatorONThresholdSetValue08.Name = "lbl_ComparatorONThresholdSetValue08"
        Me.lbl_ComparatorONThresholdSetValue08.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorONThresholdSetValue08.TabIndex = 330
        Me.lbl_ComparatorONThresholdSetValue08.Text = " - - - "
        Me.lbl_ComparatorONThresholdSetValue08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorFilteredInputValue08
        '
        Me.lbl_ComparatorFilteredInputValue08.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorFilteredInputValue08.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorFilteredInputValue08.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorFilteredInputValue08.Location = New System.Drawing.Point(664, 555)
        Me.lbl_ComparatorFilteredInputValue08.Name = "lbl_ComparatorFilteredInputValue08"
        Me.lbl_ComparatorFilteredInputValue08.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorFilteredInputValue08.TabIndex = 294
        Me.lbl_ComparatorFilteredInputValue08.Text = " - - - "
        Me.lbl_ComparatorFilteredInputValue08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorOFFThresholdSetValue07
        '
        Me.lbl_ComparatorOFFThresholdSetValue07.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorOFFThresholdSetValue07.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorOFFThresholdSetValue07.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorOFFThresholdSetValue07.Location = New System.Drawing.Point(600, 473)
        Me.lbl_ComparatorOFFThresholdSetValue07.Name = "lbl_ComparatorOFFThresholdSetValue07"
        Me.lbl_ComparatorOFFThresholdSetValue07.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorOFFThresholdSetValue07.TabIndex = 339
        Me.lbl_ComparatorOFFThresholdSetValue07.Text = " - - - "
        Me.lbl_ComparatorOFFThresholdSetValue07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorOFFThresholdMeasured07
        '
        Me.lbl_ComparatorOFFThresholdMeasured07.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorOFFThresholdMeasured07.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorOFFThresholdMeasured07.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorOFFThresholdMeasured07.Location = New System.Drawing.Point(600, 501)
        Me.lbl_ComparatorOFFThresholdMeasured07.Name = "lbl_ComparatorOFFThresholdMeasured07"
        Me.lbl_ComparatorOFFThresholdMeasured07.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorOFFThresholdMeasured07.TabIndex = 311
        Me.lbl_ComparatorOFFThresholdMeasured07.Text = " - - - "
        Me.lbl_ComparatorOFFThresholdMeasured07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_InterlockNameComp07
        '
        Me.lbl_InterlockNameComp07.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_InterlockNameComp07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_InterlockNameComp07.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_InterlockNameComp07.Location = New System.Drawing.Point(600, 340)
        Me.lbl_InterlockNameComp07.Name = "lbl_InterlockNameComp07"
        Me.lbl_InterlockNameComp07.Size = New System.Drawing.Size(64, 60)
        Me.lbl_InterlockNameComp07.TabIndex = 353
        Me.lbl_InterlockNameComp07.Text = "- - -"
        Me.lbl_InterlockNameComp07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorONThresholdMeasured07
        '
        Me.lbl_ComparatorONThresholdMeasured07.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorONThresholdMeasured07.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorONThresholdMeasured07.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorONThresholdMeasured07.Location = New System.Drawing.Point(600, 446)
        Me.lbl_ComparatorONThresholdMeasured07.Name = "lbl_ComparatorONThresholdMeasured07"
        Me.lbl_ComparatorONThresholdMeasured07.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorONThresholdMeasured07.TabIndex = 293
        Me.lbl_ComparatorONThresholdMeasured07.Text = " - - - "
        Me.lbl_ComparatorONThresholdMeasured07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator07
        '
        Me.lbl_Comparator07.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Comparator07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator07.Location = New System.Drawing.Point(600, 401)
        Me.lbl_Comparator07.Name = "lbl_Comparator07"
        Me.lbl_Comparator07.Size = New System.Drawing.Size(64, 16)
        Me.lbl_Comparator07.TabIndex = 348
        Me.lbl_Comparator07.Text = "CH 7 (X3)"
        Me.lbl_Comparator07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorFilteredInputValue07
        '
        Me.lbl_ComparatorFilteredInputValue07.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorFilteredInputValue07.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorFilteredInputValue07.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorFilteredInputValue07.Location = New System.Drawing.Point(600, 555)
        Me.lbl_ComparatorFilteredInputValue07.Name = "lbl_ComparatorFilteredInputValue07"
        Me.lbl_ComparatorFilteredInputValue07.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorFilteredInputValue07.TabIndex = 294
        Me.lbl_ComparatorFilteredInputValue07.Text = " - - - "
        Me.lbl_ComparatorFilteredInputValue07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorONThresholdSetValue07
        '
        Me.lbl_ComparatorONThresholdSetValue07.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorONThresholdSetValue07.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorONThresholdSetValue07.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorONThresholdSetValue07.Location = New System.Drawing.Point(600, 418)
        Me.lbl_ComparatorONThresholdSetValue07.Name = "lbl_ComparatorONThresholdSetValue07"
        Me.lbl_ComparatorONThresholdSetValue07.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorONThresholdSetValue07.TabIndex = 330
        Me.lbl_ComparatorONThresholdSetValue07.Text = " - - - "
        Me.lbl_ComparatorONThresholdSetValue07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorUnfilteredInputValue07
        '
        Me.lbl_ComparatorUnfilteredInputValue07.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorUnfilteredInputValue07.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorUnfilteredInputValue07.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorUnfilteredInputValue07.Location = New System.Drawing.Point(600, 528)
        Me.lbl_ComparatorUnfilteredInputValue07.Name = "lbl_ComparatorUnfilteredInputValue07"
        Me.lbl_ComparatorUnfilteredInputValue07.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorUnfilteredInputValue07.TabIndex = 295
        Me.lbl_ComparatorUnfilteredInputValue07.Text = " - - - "
        Me.lbl_ComparatorUnfilteredInputValue07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorOFFThresholdSetValue06
        '
        Me.lbl_ComparatorOFFThresholdSetValue06.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorOFFThresholdSetValue06.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorOFFThresholdSetValue06.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorOFFThresholdSetValue06.Location = New System.Drawing.Point(536, 473)
        Me.lbl_ComparatorOFFThresholdSetValue06.Name = "lbl_ComparatorOFFThresholdSetValue06"
        Me.lbl_ComparatorOFFThresholdSetValue06.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorOFFThresholdSetValue06.TabIndex = 339
        Me.lbl_ComparatorOFFThresholdSetValue06.Text = " - - - "
        Me.lbl_ComparatorOFFThresholdSetValue06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorOFFThresholdMeasured06
        '
        Me.lbl_ComparatorOFFThresholdMeasured06.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorOFFThresholdMeasured06.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorOFFThresholdMeasured06.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorOFFThresholdMeasured06.Location = New System.Drawing.Point(536, 501)
        Me.lbl_ComparatorOFFThresholdMeasured06.Name = "lbl_ComparatorOFFThresholdMeasured06"
        Me.lbl_ComparatorOFFThresholdMeasured06.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorOFFThresholdMeasured06.TabIndex = 311
        Me.lbl_ComparatorOFFThresholdMeasured06.Text = " - - - "
        Me.lbl_ComparatorOFFThresholdMeasured06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorONThresholdMeasured06
        '
        Me.lbl_ComparatorONThresholdMeasured06.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorONThresholdMeasured06.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorONThresholdMeasured06.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorONThresholdMeasured06.Location = New System.Drawing.Point(536, 446)
        Me.lbl_ComparatorONThresholdMeasured06.Name = "lbl_ComparatorONThresholdMeasured06"
        Me.lbl_ComparatorONThresholdMeasured06.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorONThresholdMeasured06.TabIndex = 293
        Me.lbl_ComparatorONThresholdMeasured06.Text = " - - - "
        Me.lbl_ComparatorONThresholdMeasured06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorFilteredInputValue06
        '
        Me.lbl_ComparatorFilteredInputValue06.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorFilteredInputValue06.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorFilteredInputValue06.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorFilteredInputValue06.Location = New System.Drawing.Point(536, 555)
        Me.lbl_ComparatorFilteredInputValue06.Name = "lbl_ComparatorFilteredInputValue06"
        Me.lbl_ComparatorFilteredInputValue06.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorFilteredInputValue06.TabIndex = 294
        Me.lbl_ComparatorFilteredInputValue06.Text = " - - - "
        Me.lbl_ComparatorFilteredInputValue06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorUnfilteredInputValue06
        '
        Me.lbl_ComparatorUnfilteredInputValue06.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorUnfilteredInputValue06.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorUnfilteredInputValue06.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorUnfilteredInputValue06.Location = New System.Drawing.Point(536, 528)
        Me.lbl_ComparatorUnfilteredInputValue06.Name = "lbl_ComparatorUnfilteredInputValue06"
        Me.lbl_ComparatorUnfilteredInputValue06.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorUnfilteredInputValue06.TabIndex = 295
        Me.lbl_ComparatorUnfilteredInputValue06.Text = " - - - "
        Me.lbl_ComparatorUnfilteredInputValue06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorONThresholdSetValue06
        '
        Me.lbl_ComparatorONThresholdSetValue06.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorONThresholdSetValue06.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorONThresholdSetValue06.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorONThresholdSetValue06.Location = New System.Drawing.Point(536, 418)
        Me.lbl_ComparatorONThresholdSetValue06.Name = "lbl_ComparatorONThresholdSetValue06"
        Me.lbl_ComparatorONThresholdSetValue06.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorONThresholdSetValue06.TabIndex = 330
        Me.lbl_ComparatorONThresholdSetValue06.Text = " - - - "
        Me.lbl_ComparatorONThresholdSetValue06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator06
        '
        Me.lbl_Comparator06.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    End Sub

End Class
End Namespace
