Namespace Power_Config_Advanced
Partial Class frm_SCMIIIPortA_7_2
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_SCMIIIPortA_7_2))
        Me.lbl_USIMasterHighspeedActive_3.Text = "Master 3"
        Me.lbl_USIMasterHighspeedActive_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_USIMasterHighspeedActive_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_USIMasterHighspeedActive_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_USIMasterHighspeedActive_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USIMasterHighspeedActive_2.Location = New System.Drawing.Point(767, 386)
        Me.lbl_USIMasterHighspeedActive_2.Name = "lbl_USIMasterHighspeedActive_2"
        Me.lbl_USIMasterHighspeedActive_2.Size = New System.Drawing.Size(102, 18)
        Me.lbl_USIMasterHighspeedActive_2.TabIndex = 226
        Me.lbl_USIMasterHighspeedActive_2.Text = "Master 2"
        Me.lbl_USIMasterHighspeedActive_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_USIMasterHighspeedActive_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_USIMasterHighspeedActive_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_USIMasterHighspeedActive_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USIMasterHighspeedActive_1.Location = New System.Drawing.Point(767, 360)
        Me.lbl_USIMasterHighspeedActive_1.Name = "lbl_USIMasterHighspeedActive_1"
        Me.lbl_USIMasterHighspeedActive_1.Size = New System.Drawing.Size(102, 18)
        Me.lbl_USIMasterHighspeedActive_1.TabIndex = 226
        Me.lbl_USIMasterHighspeedActive_1.Text = "Master 1"
        Me.lbl_USIMasterHighspeedActive_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_Errors.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_Errors.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Errors.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Errors.Location = New System.Drawing.Point(911, 561)
        Me.lbl_Errors.Name = "lbl_Errors"
        Me.lbl_Errors.Size = New System.Drawing.Size(102, 18)
        Me.lbl_Errors.TabIndex = 226
        Me.lbl_Errors.Text = "No Errors"
        Me.lbl_Errors.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ControllerEnable.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_ControllerEnable.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ControllerEnable.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ControllerEnable.Location = New System.Drawing.Point(911, 476)
        Me.lbl_ControllerEnable.Name = "lbl_ControllerEnable"
        Me.lbl_ControllerEnable.Size = New System.Drawing.Size(215, 18)
        Me.lbl_ControllerEnable.TabIndex = 225
        Me.lbl_ControllerEnable.Text = "Controller Enabled"
        Me.lbl_ControllerEnable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_CheckSumm.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_CheckSumm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_CheckSumm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lbl_CheckSumm.Location = New System.Drawing.Point(911, 442)
        Me.lbl_CheckSumm.Name = "lbl_CheckSumm"
        Me.lbl_CheckSumm.Size = New System.Drawing.Size(215, 21)
        Me.lbl_CheckSumm.TabIndex = 224
        Me.lbl_CheckSumm.Text = "Checksum OK"
        Me.lbl_CheckSumm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_NoInterlock.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_NoInterlock.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_NoInterlock.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_NoInterlock.Location = New System.Drawing.Point(911, 409)
        Me.lbl_NoInterlock.Name = "lbl_NoInterlock"
        Me.lbl_NoInterlock.Size = New System.Drawing.Size(217, 21)
        Me.lbl_NoInterlock.TabIndex = 223
        Me.lbl_NoInterlock.Text = "- - -"
        Me.lbl_NoInterlock.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_PowerSupplyStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_PowerSupplyStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PowerSupplyStatus.Location = New System.Drawing.Point(911, 360)
        Me.lbl_PowerSupplyStatus.Name = "lbl_PowerSupplyStatus"
        Me.lbl_PowerSupplyStatus.Size = New System.Drawing.Size(217, 23)
        Me.lbl_PowerSupplyStatus.TabIndex = 222
        Me.lbl_PowerSupplyStatus.Text = "No parameters"
        Me.lbl_PowerSupplyStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModuleNegThresholdValue6.BackColor = System.Drawing.Color.Salmon
        Me.lbl_ComparatorModuleNegThresholdValue6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleNegThresholdValue6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_ComparatorModuleNegThresholdValue6.Location = New System.Drawing.Point(993, 214)
        Me.lbl_ComparatorModuleNegThresholdValue6.Name = "lbl_ComparatorModuleNegThresholdValue6"
        Me.lbl_ComparatorModuleNegThresholdValue6.Size = New System.Drawing.Size(50, 16)
        Me.lbl_ComparatorModuleNegThresholdValue6.TabIndex = 97
        Me.lbl_ComparatorModuleNegThresholdValue6.Text = " - - - "
        Me.lbl_ComparatorModuleNegThresholdValue6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModuleDirectValue6.BackColor = System.Drawing.Color.Salmon
        Me.lbl_ComparatorModuleDirectValue6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleDirectValue6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_ComparatorModuleDirectValue6.Location = New System.Drawing.Point(993, 234)
        Me.lbl_ComparatorModuleDirectValue6.Name = "lbl_ComparatorModuleDirectValue6"
        Me.lbl_ComparatorModuleDirectValue6.Size = New System.Drawing.Size(50, 16)
        Me.lbl_ComparatorModuleDirectValue6.TabIndex = 96
        Me.lbl_ComparatorModuleDirectValue6.Text = " - - - "
        Me.lbl_ComparatorModuleDirectValue6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModuleFilterValue6.BackColor = System.Drawing.Color.Salmon
        Me.lbl_ComparatorModuleFilterValue6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterValue6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_ComparatorModuleFilterValue6.Location = New System.Drawing.Point(993, 255)
        Me.lbl_ComparatorModuleFilterValue6.Name = "lbl_ComparatorModuleFilterValue6"
        Me.lbl_ComparatorModuleFilterValue6.Size = New System.Drawing.Size(50, 16)
        Me.lbl_ComparatorModuleFilterValue6.TabIndex = 95
        Me.lbl_ComparatorModuleFilterValue6.Text = " - - - "
        Me.lbl_ComparatorModuleFilterValue6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModulePosThresholdValue6.BackColor = System.Drawing.Color.Salmon
        Me.lbl_ComparatorModulePosThresholdValue6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModulePosThresholdValue6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_ComparatorModulePosThresholdValue6.Location = New System.Drawing.Point(993, 194)
        Me.lbl_ComparatorModulePosThresholdValue6.Name = "lbl_ComparatorModulePosThresholdValue6"
        Me.lbl_ComparatorModulePosThresholdValue6.Size = New System.Drawing.Size(50, 16)
        Me.lbl_ComparatorModulePosThresholdValue6.TabIndex = 94
        Me.lbl_ComparatorModulePosThresholdValue6.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdValue6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_AddConfigurationToParameters.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_AddConfigurationToParameters.Location = New System.Drawing.Point(18, 452)
        Me.chk_AddConfigurationToParameters.Name = "chk_AddConfigurationToParameters"
        Me.chk_AddConfigurationToParameters.Size = New System.Drawing.Size(131, 66)
        Me.chk_AddConfigurationToParameters.TabIndex = 93
        Me.chk_AddConfigurationToParameters.Text = "Add configuration undefined"
        Me.chk_AddConfigurationToParameters.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_AddConfigurationToParameters.UseVisualStyleBackColor = True
        Me.Label7.Location = New System.Drawing.Point(1117, 256)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 13)
        Me.Label7.TabIndex = 92
        Me.Label7.Text = "Filter Value"
        Me.Label8.Location = New System.Drawing.Point(1117, 235)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 13)
        Me.Label8.TabIndex = 91
        Me.Label8.Text = "Direct Value"
        Me.Label9.Location = New System.Drawing.Point(1117, 215)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 13)
        Me.Label9.TabIndex = 90
        Me.Label9.Text = "Neg Threshold"
        Me.Label10.Location = New System.Drawing.Point(1117, 195)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 13)
        Me.Label10.TabIndex = 89
        Me.Label10.Text = "Pos Threshold"
        Me.Label5.Location = New System.Drawing.Point(1117, 144)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 13)
        Me.Label5.TabIndex = 88
        Me.Label5.Text = "Filter Value"
        Me.Label4.Location = New System.Drawing.Point(1117, 122)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 13)
        Me.Label4.TabIndex = 87
        Me.Label4.Text = "Direct Value"
        Me.Label2.Location = New System.Drawing.Point(1117, 103)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 86
        Me.Label2.Text = "Neg Threshold"
        Me.Label1.Location = New System.Drawing.Point(1117, 83)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 13)
        Me.Label1.TabIndex = 85
        Me.Label1.Text = "Pos Threshold"
        Me.lbl_ComparatorModuleNegThresholdValue4.BackColor = System.Drawing.Color.Salmon
        Me.lbl_ComparatorModuleNegThresholdValue4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleNegThresholdValue4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_ComparatorModuleNegThresholdValue4.Location = New System.Drawing.Point(929, 214)
        Me.lbl_ComparatorModuleNegThresholdValue4.Name = "lbl_ComparatorModuleNegThresholdValue4"
        Me.lbl_ComparatorModuleNegThresholdValue4.Size = New System.Drawing.Size(50, 16)
        Me.lbl_ComparatorModuleNegThresholdValue4.TabIndex = 84
        Me.lbl_ComparatorModuleNegThresholdValue4.Text = " - - - "
        Me.lbl_ComparatorModuleNegThresholdValue4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModuleDirectValue4.BackColor = System.Drawing.Color.Salmon
        Me.lbl_ComparatorModuleDirectValue4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleDirectValue4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_ComparatorModuleDirectValue4.Location = New System.Drawing.Point(929, 234)
        Me.lbl_ComparatorModuleDirectValue4.Name = "lbl_ComparatorModuleDirectValue4"
        Me.lbl_ComparatorModuleDirectValue4.Size = New System.Drawing.Size(50, 16)
        Me.lbl_ComparatorModuleDirectValue4.TabIndex = 83
        Me.lbl_ComparatorModuleDirectValue4.Text = " - - - "
        Me.lbl_ComparatorModuleDirectValue4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModuleFilterValue4.BackColor = System.Drawing.Color.Salmon
        Me.lbl_ComparatorModuleFilterValue4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterValue4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_ComparatorModuleFilterValue4.Location = New System.Drawing.Point(929, 255)
        Me.lbl_ComparatorModuleFilterValue4.Name = "lbl_ComparatorModuleFilterValue4"
        Me.lbl_ComparatorModuleFilterValue4.Size = New System.Drawing.Size(50, 16)
        Me.lbl_ComparatorModuleFilterValue4.TabIndex = 82
        Me.lbl_ComparatorModuleFilterValue4.Text = " - - - "
        Me.lbl_ComparatorModuleFilterValue4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModulePosThresholdValue4.BackColor = System.Drawing.Color.Salmon
        Me.lbl_ComparatorModulePosThresholdValue4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModulePosThresholdValue4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_ComparatorModulePosThresholdValue4.Location = New System.Drawing.Point(929, 194)
        Me.lbl_ComparatorModulePosThresholdValue4.Name = "lbl_ComparatorModulePosThresholdValue4"
        Me.lbl_ComparatorModulePosThresholdValue4.Size = New System.Drawing.Size(50, 16)
        Me.lbl_ComparatorModulePosThresholdValue4.TabIndex = 81
        Me.lbl_ComparatorModulePosThresholdValue4.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdValue4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModuleNegThresholdValue3.BackColor = System.Drawing.Color.Salmon
        Me.lbl_ComparatorModuleNegThresholdValue3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleNegThresholdValue3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_ComparatorModuleNegThresholdValue3.Location = New System.Drawing.Point(929, 103)
        Me.lbl_ComparatorModuleNegThresholdValue3.Name = "lbl_ComparatorModuleNegThresholdValue3"
        Me.lbl_ComparatorModuleNegThresholdValue3.Size = New System.Drawing.Size(50, 16)
        Me.lbl_ComparatorModuleNegThresholdValue3.TabIndex = 80
        Me.lbl_ComparatorModuleNegThresholdValue3.Text = " - - - "
        Me.lbl_ComparatorModuleNegThresholdValue3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModuleDirectValue3.BackColor = System.Drawing.Color.Salmon
        Me.lbl_ComparatorModuleDirectValue3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleDirectValue3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_ComparatorModuleDirectValue3.Location = New System.Drawing.Point(929, 123)
        Me.lbl_ComparatorModuleDirectValue3.Name = "lbl_ComparatorModuleDirectValue3"
        Me.lbl_ComparatorModuleDirectValue3.Size = New System.Drawing.Size(50, 16)
        Me.lbl_ComparatorModuleDirectValue3.TabIndex = 79
        Me.lbl_ComparatorModuleDirectValue3.Text = " - - - "
        Me.lbl_ComparatorModuleDirectValue3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModuleFilterValue3.BackColor = System.Drawing.Color.Salmon
        Me.lbl_ComparatorModuleFilterValue3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterValue3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_ComparatorModuleFilterValue3.Location = New System.Drawing.Point(929, 144)
        Me.lbl_ComparatorModuleFilterValue3.Name = "lbl_ComparatorModuleFilterValue3"
        Me.lbl_ComparatorModuleFilterValue3.Size = New System.Drawing.Size(50, 16)
        Me.lbl_ComparatorModuleFilterValue3.TabIndex = 78
        Me.lbl_ComparatorModuleFilterValue3.Text = " - - - "
        Me.lbl_ComparatorModuleFilterValue3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModulePosThresholdValue3.BackColor = System.Drawing.Color.Salmon
        Me.lbl_ComparatorModulePosThresholdValue3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModulePosThresholdValue3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_ComparatorModulePosThresholdValue3.Location = New System.Drawing.Point(929, 83)
        Me.lbl_ComparatorModulePosThresholdValue3.Name = "lbl_ComparatorModulePosThresholdValue3"
        Me.lbl_ComparatorModulePosThresholdValue3.Size = New System.Drawing.Size(50, 16)
        Me.lbl_ComparatorModulePosThresholdValue3.TabIndex = 77
        Me.lbl_ComparatorModulePosThresholdValue3.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdValue3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModuleNegThresholdValue2.BackColor = System.Drawing.Color.Salmon
        Me.lbl_ComparatorModuleNegThresholdValue2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleNegThresholdValue2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_ComparatorModuleNegThresholdValue2.Location = New System.Drawing.Point(865, 214)
        Me.lbl_ComparatorModuleNegThresholdValue2.Name = "lbl_ComparatorModuleNegThresholdValue2"
        Me.lbl_ComparatorModuleNegThresholdValue2.Size = New System.Drawing.Size(50, 16)
        Me.lbl_ComparatorModuleNegThresholdValue2.TabIndex = 76
        Me.lbl_ComparatorModuleNegThresholdValue2.Text = " - - - "
        Me.lbl_ComparatorModuleNegThresholdValue2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModuleDirectValue2.BackColor = System.Drawing.Color.Salmon
        Me.lbl_ComparatorModuleDirectValue2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleDirectValue2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_ComparatorModuleDirectValue2.Location = New System.Drawing.Point(865, 234)
        Me.lbl_ComparatorModuleDirectValue2.Name = "lbl_ComparatorModuleDirectValue2"
        Me.lbl_ComparatorModuleDirectValue2.Size = New System.Drawing.Size(50, 16)
        Me.lbl_ComparatorModuleDirectValue2.TabIndex = 75
        Me.lbl_ComparatorModuleDirectValue2.Text = " - - - "
        Me.lbl_ComparatorModuleDirectValue2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModuleFilterValue2.BackColor = System.Drawing.Color.Salmon
        Me.lbl_ComparatorModuleFilterValue2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterValue2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_ComparatorModuleFilterValue2.Location = New System.Drawing.Point(865, 255)
        Me.lbl_ComparatorModuleFilterValue2.Name = "lbl_ComparatorModuleFilterValue2"
        Me.lbl_ComparatorModuleFilterValue2.Size = New System.Drawing.Size(50, 16)
        Me.lbl_ComparatorModuleFilterValue2.TabIndex = 74
        Me.lbl_ComparatorModuleFilterValue2.Text = " - - - "
        Me.lbl_ComparatorModuleFilterValue2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModulePosThresholdValue2.BackColor = System.Drawing.Color.Salmon
        Me.lbl_ComparatorModulePosThresholdValue2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModulePosThresholdValue2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_ComparatorModulePosThresholdValue2.Location = New System.Drawing.Point(865, 194)
        Me.lbl_ComparatorModulePosThresholdValue2.Name = "lbl_ComparatorModulePosThresholdValue2"
        Me.lbl_ComparatorModulePosThresholdValue2.Size = New System.Drawing.Size(50, 16)
        Me.lbl_ComparatorModulePosThresholdValue2.TabIndex = 73
        Me.lbl_ComparatorModulePosThresholdValue2.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdValue2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModuleNegThresholdValue1.BackColor = System.Drawing.Color.Salmon
        Me.lbl_ComparatorModuleNegThresholdValue1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleNegThresholdValue1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_ComparatorModuleNegThresholdValue1.Location = New System.Drawing.Point(865, 103)
        Me.lbl_ComparatorModuleNegThresholdValue1.Name = "lbl_ComparatorModuleNegThresholdValue1"
        Me.lbl_ComparatorModuleNegThresholdValue1.Size = New System.Drawing.Size(50, 16)
        Me.lbl_ComparatorModuleNegThresholdValue1.TabIndex = 72
        Me.lbl_ComparatorModuleNegThresholdValue1.Text = " - - - "
        Me.lbl_ComparatorModuleNegThresholdValue1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModuleDirectValue1.BackColor = System.Drawing.Color.Salmon
        Me.lbl_ComparatorModuleDirectValue1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleDirectValue1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_ComparatorModuleDirectValue1.Location = New System.Drawing.Point(865, 123)
        Me.lbl_ComparatorModuleDirectValue1.Name = "lbl_ComparatorModuleDirectValue1"
        Me.lbl_ComparatorModuleDirectValue1.Size = New System.Drawing.Size(50, 16)
        Me.lbl_ComparatorModuleDirectValue1.TabIndex = 71
        Me.lbl_ComparatorModuleDirectValue1.Text = " - - - "
        Me.lbl_ComparatorModuleDirectValue1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModuleFilterValue1.BackColor = System.Drawing.Color.Salmon
        Me.lbl_ComparatorModuleFilterValue1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterValue1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_ComparatorModuleFilterValue1.Location = New System.Drawing.Point(865, 144)
        Me.lbl_ComparatorModuleFilterValue1.Name = "lbl_ComparatorModuleFilterValue1"
        Me.lbl_ComparatorModuleFilterValue1.Size = New System.Drawing.Size(50, 16)
        Me.lbl_ComparatorModuleFilterValue1.TabIndex = 70
        Me.lbl_ComparatorModuleFilterValue1.Text = " - - - "
        Me.lbl_ComparatorModuleFilterValue1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModulePosThresholdValue1.BackColor = System.Drawing.Color.Salmon
        Me.lbl_ComparatorModulePosThresholdValue1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModulePosThresholdValue1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_ComparatorModulePosThresholdValue1.Location = New System.Drawing.Point(865, 83)
        Me.lbl_ComparatorModulePosThresholdValue1.Name = "lbl_ComparatorModulePosThresholdValue1"
        Me.lbl_ComparatorModulePosThresholdValue1.Size = New System.Drawing.Size(50, 16)
        Me.lbl_ComparatorModulePosThresholdValue1.TabIndex = 69
        Me.lbl_ComparatorModulePosThresholdValue1.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdValue1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModuleNegThresholdValue7.BackColor = System.Drawing.Color.Salmon
        Me.lbl_ComparatorModuleNegThresholdValue7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleNegThresholdValue7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_ComparatorModuleNegThresholdValue7.Location = New System.Drawing.Point(1057, 104)
        Me.lbl_ComparatorModuleNegThresholdValue7.Name = "lbl_ComparatorModuleNegThresholdValue7"
        Me.lbl_ComparatorModuleNegThresholdValue7.Size = New System.Drawing.Size(50, 16)
        Me.lbl_ComparatorModuleNegThresholdValue7.TabIndex = 68
        Me.lbl_ComparatorModuleNegThresholdValue7.Text = " - - - "
        Me.lbl_ComparatorModuleNegThresholdValue7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModuleNegThresholdValue5.BackColor = System.Drawing.Color.Salmon
        Me.lbl_ComparatorModuleNegThresholdValue5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleNegThresholdValue5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_ComparatorModuleNegThresholdValue5.Location = New System.Drawing.Point(993, 103)
        Me.lbl_ComparatorModuleNegThresholdValue5.Name = "lbl_ComparatorModuleNegThresholdValue5"
        Me.lbl_ComparatorModuleNegThresholdValue5.Size = New System.Drawing.Size(50, 16)
        Me.lbl_ComparatorModuleNegThresholdValue5.TabIndex = 68
        Me.lbl_ComparatorModuleNegThresholdValue5.Text = " - - - "
        Me.lbl_ComparatorModuleNegThresholdValue5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModuleDirectValue7.BackColor = System.Drawing.Color.Salmon
        Me.lbl_ComparatorModuleDirectValue7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleDirectValue7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_ComparatorModuleDirectValue7.Location = New System.Drawing.Point(1057, 124)
        Me.lbl_ComparatorModuleDirectValue7.Name = "lbl_ComparatorModuleDirectValue7"
        Me.lbl_ComparatorModuleDirectValue7.Size = New System.Drawing.Size(50, 16)
        Me.lbl_ComparatorModuleDirectValue7.TabIndex = 67
        Me.lbl_ComparatorModuleDirectValue7.Text = " - - - "
        Me.lbl_ComparatorModuleDirectValue7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModuleDirectValue5.BackColor = System.Drawing.Color.Salmon
        Me.lbl_ComparatorModuleDirectValue5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleDirectValue5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_ComparatorModuleDirectValue5.Location = New System.Drawing.Point(993, 123)
        Me.lbl_ComparatorModuleDirectValue5.Name = "lbl_ComparatorModuleDirectValue5"
        Me.lbl_ComparatorModuleDirectValue5.Size = New System.Drawing.Size(50, 16)
        Me.lbl_ComparatorModuleDirectValue5.TabIndex = 67
        Me.lbl_ComparatorModuleDirectValue5.Text = " - - - "
        Me.lbl_ComparatorModuleDirectValue5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModuleFilterValue7.BackColor = System.Drawing.Color.Salmon
        Me.lbl_ComparatorModuleFilterValue7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterValue7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_ComparatorModuleFilterValue7.Location = New System.Drawing.Point(1057, 145)
        Me.lbl_ComparatorModuleFilterValue7.Name = "lbl_ComparatorModuleFilterValue7"
        Me.lbl_ComparatorModuleFilterValue7.Size = New System.Drawing.Size(50, 16)
        Me.lbl_ComparatorModuleFilterValue7.TabIndex = 66
        Me.lbl_ComparatorModuleFilterValue7.Text = " - - - "
        Me.lbl_ComparatorModuleFilterValue7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModulePosThresholdValue7.BackColor = System.Drawing.Color.Salmon
        Me.lbl_ComparatorModulePosThresholdValue7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModulePosThresholdValue7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_ComparatorModulePosThresholdValue7.Location = New System.Drawing.Point(1057, 84)
        Me.lbl_ComparatorModulePosThresholdValue7.Name = "lbl_ComparatorModulePosThresholdValue7"
        Me.lbl_ComparatorModulePosThresholdValue7.Size = New System.Drawing.Size(50, 16)
        Me.lbl_ComparatorModulePosThresholdValue7.TabIndex = 65
        Me.lbl_ComparatorModulePosThresholdValue7.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdValue7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModuleFilterValue5.BackColor = System.Drawing.Color.Salmon
        Me.lbl_ComparatorModuleFilterValue5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterValue5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_ComparatorModuleFilterValue5.Location = New System.Drawing.Point(993, 144)
        Me.lbl_ComparatorModuleFilterValue5.Name = "lbl_ComparatorModuleFilterValue5"
        Me.lbl_ComparatorModuleFilterValue5.Size = New System.Drawing.Size(50, 16)
        Me.lbl_ComparatorModuleFilterValue5.TabIndex = 66
        Me.lbl_ComparatorModuleFilterValue5.Text = " - - - "
        Me.lbl_ComparatorModuleFilterValue5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ComparatorModulePosThresholdValue5.BackColor = System.Drawing.Color.Salmon
        Me.lbl_ComparatorModulePosThresholdValue5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModulePosThresholdValue5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_ComparatorModulePosThresholdValue5.Location = New System.Drawing.Point(993, 83)
        Me.lbl_ComparatorModulePosThresholdValue5.Name = "lbl_ComparatorModulePosThresholdValue5"
        Me.lbl_ComparatorModulePosThresholdValue5.Size = New System.Drawing.Size(50, 16)
        Me.lbl_ComparatorModulePosThresholdValue5.TabIndex = 65
        Me.lbl_ComparatorModulePosThresholdValue5.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdValue5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_EnvironmentTemperatureValue.BackColor = System.Drawing.Color.Salmon
        Me.lbl_EnvironmentTemperatureValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_EnvironmentTemperatureValue.Location = New System.Drawing.Point(719, 288)
        Me.lbl_EnvironmentTemperatureValue.Name = "lbl_EnvironmentTemperatureValue"
        Me.lbl_EnvironmentTemperatureValue.Size = New System.Drawing.Size(43, 17)
        Me.lbl_EnvironmentTemperatureValue.TabIndex = 64
        Me.lbl_EnvironmentTemperatureValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_RegulatorTemperatureValue.BackColor = System.Drawing.Color.Salmon
        Me.lbl_RegulatorTemperatureValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_RegulatorTemperatureValue.Location = New System.Drawing.Point(128, 170)
        Me.lbl_RegulatorTemperatureValue.Name = "lbl_RegulatorTemperatureValue"
        Me.lbl_RegulatorTemperatureValue.Size = New System.Drawing.Size(43, 17)
        Me.lbl_RegulatorTemperatureValue.TabIndex = 63
        Me.lbl_RegulatorTemperatureValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_FPGATemperatureValue.BackColor = System.Drawing.Color.Salmon
        Me.lbl_FPGATemperatureValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_FPGATemperatureValue.Location = New System.Drawing.Point(624, 213)
        Me.lbl_FPGATemperatureValue.Name = "lbl_FPGATemperatureValue"
        Me.lbl_FPGATemperatureValue.Size = New System.Drawing.Size(43, 17)
        Me.lbl_FPGATemperatureValue.TabIndex = 62
        Me.lbl_FPGATemperatureValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ModuleDigitalPowerPos1_2V.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleDigitalPowerPos1_2V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos1_2V.Location = New System.Drawing.Point(56, 369)
        Me.lbl_ModuleDigitalPowerPos1_2V.Name = "lbl_ModuleDigitalPowerPos1_2V"
        Me.lbl_ModuleDigitalPowerPos1_2V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos1_2V.TabIndex = 49
        Me.lbl_ModuleDigitalPowerPos1_2V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ModuleDigitalPowerPos2_5V.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleDigitalPowerPos2_5V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos2_5V.Location = New System.Drawing.Point(56, 398)
        Me.lbl_ModuleDigitalPowerPos2_5V.Name = "lbl_ModuleDigitalPowerPos2_5V"
        Me.lbl_ModuleDigitalPowerPos2_5V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos2_5V.TabIndex = 51
        Me.lbl_ModuleDigitalPowerPos2_5V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ModuleAnalogPowerPos12_0V.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleAnalogPowerPos12_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerPos12_0V.Location = New System.Drawing.Point(528, 368)
        Me.lbl_ModuleAnalogPowerPos12_0V.Name = "lbl_ModuleAnalogPowerPos12_0V"
        Me.lbl_ModuleAnalogPowerPos12_0V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleAnalogPowerPos12_0V.TabIndex = 50
        Me.lbl_ModuleAnalogPowerPos12_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ModuleDigitalPowerPos3_3V.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleDigitalPowerPos3_3V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos3_3V.Location = New System.Drawing.Point(166, 369)
        Me.lbl_ModuleDigitalPowerPos3_3V.Name = "lbl_ModuleDigitalPowerPos3_3V"
        Me.lbl_ModuleDigitalPowerPos3_3V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos3_3V.TabIndex = 45
        Me.lbl_ModuleDigitalPowerPos3_3V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ModuleAnalogPowerNeg12_0V.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleAnalogPowerNeg12_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerNeg12_0V.Location = New System.Drawing.Point(528, 398)
        Me.lbl_ModuleAnalogPowerNeg12_0V.Name = "lbl_ModuleAnalogPowerNeg12_0V"
        Me.lbl_ModuleAnalogPowerNeg12_0V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleAnalogPowerNeg12_0V.TabIndex = 44
        Me.lbl_ModuleAnalogPowerNeg12_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ModuleDigitalPowerPos5_0V.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleDigitalPowerPos5_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos5_0V.Location = New System.Drawing.Point(166, 398)
        Me.lbl_ModuleDigitalPowerPos5_0V.Name = "lbl_ModuleDigitalPowerPos5_0V"
        Me.lbl_ModuleDigitalPowerPos5_0V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos5_0V.TabIndex = 47
        Me.lbl_ModuleDigitalPowerPos5_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ModuleAnalogPowerPos2_75V.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleAnalogPowerPos2_75V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerPos2_75V.Location = New System.Drawing.Point(421, 368)
        Me.lbl_ModuleAnalogPowerPos2_75V.Name = "lbl_ModuleAnalogPowerPos2_75V"
        Me.lbl_ModuleAnalogPowerPos2_75V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleAnalogPowerPos2_75V.TabIndex = 46
        Me.lbl_ModuleAnalogPowerPos2_75V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(15, 372)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(35, 13)
        Me.Label22.TabIndex = 58
        Me.Label22.Text = "+1,2V"
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(15, 402)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(35, 13)
        Me.Label23.TabIndex = 57
        Me.Label23.Text = "+2,5V"
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(125, 372)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(35, 13)
        Me.Label24.TabIndex = 59
        Me.Label24.Text = "+3,3V"
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(125, 402)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(35, 13)
        Me.Label25.TabIndex = 61
        Me.Label25.Text = "+5,0V"
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(485, 372)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(41, 13)
        Me.Label27.TabIndex = 53
        Me.Label27.Text = "+12,0V"
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(484, 401)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(38, 13)
        Me.Label28.TabIndex = 52
        Me.Label28.Text = "-12,0V"
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(377, 372)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(41, 13)
        Me.Label29.TabIndex = 54
        Me.Label29.Text = "+2,75V"
        Me.Label6.Location = New System.Drawing.Point(421, 349)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(165, 13)
        Me.Label6.TabIndex = 56
        Me.Label6.Text = "Supply Analog"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label3.Location = New System.Drawing.Point(56, 349)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(276, 13)
        Me.Label3.TabIndex = 55
        Me.Label3.Text = "Supply Digital"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(18, 13)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1108, 333)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        Me.TabInterlockConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabInterlockConfiguration.Controls.Add(Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM)
        Me.TabInterlockConfiguration.Controls.Add(Me.btn_InterlockReset)
        Me.TabInterlockConfiguration.Controls.Add(Me.InterlocklistControl)
        Me.TabInterlockConfiguration.Location = New System.Drawing.Point(4, 22)
        Me.TabInterlockConfiguration.Name = "TabInterlockConfiguration"
        Me.TabInterlockConfiguration.Padding = New System.Windows.Forms.Padding(3)
        Me.TabInterlockConfiguration.Size = New System.Drawing.Size(1252, 587)
        Me.TabInterlockConfiguration.TabIndex = 1
        Me.TabInterlockConfiguration.Text = "Interlock Configuration"
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.Location = New System.Drawing.Point(816, 290)
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.Name = "btn_WriteInterlockMasksConfigurationIntoModuleRAM"
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.Size = New System.Drawing.Size(114, 47)
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.TabIndex = 286
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.Text = "Write interlock configuration into RAM"
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.UseVisualStyleBackColor = True
        Me.btn_InterlockReset.Location = New System.Drawing.Point(816, 248)
        Me.btn_InterlockReset.Name = "btn_InterlockReset"
        Me.btn_InterlockReset.Size = New System.Drawing.Size(114, 25)
        Me.btn_InterlockReset.TabIndex = 3
        Me.btn_InterlockReset.Text = "Interlock Info reset"
        Me.btn_InterlockReset.UseVisualStyleBackColor = True
        Me.InterlocklistControl.BackColor = System.Drawing.Color.Transparent
        Me.InterlocklistControl.Location = New System.Drawing.Point(0, 3)
        Me.InterlocklistControl.Name = "InterlocklistControl"
        Me.InterlocklistControl.pbCaptureMemorizedInterlock = False
        Me.InterlocklistControl.pbCapturePendingInterlock = False
        Me.InterlocklistControl.pbchk_NewInterlockModel_Checked = False
        Me.InterlocklistControl.pbchk_NewInterlockModel_Visible = False
        Me.InterlocklistControl.pbInterlockComparatorValuePositive = False
        Me.InterlocklistControl.pbInterlockConnectedToTripline1 = False
        Me.InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
        Me.InterlocklistControl.pbInterlockNotMemorized = False
        Me.InterlocklistControl.pbInterlockNotPending = False
        Me.InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
        Me.InterlocklistControl.pbUserChangedControlSettings = False
        Me.InterlocklistControl.piInterlockBitNumberForExternalControllerLock = -1
        Me.InterlocklistControl.piInterlockBitNumberForMainContactor = -1
        Me.InterlocklistControl.piInterlockBitNumberForModuleControllerLock = -1
        Me.InterlocklistControl.piInterlockBitNumberForPSS = -1
        Me.InterlocklistControl.piInterlockType = 0
        Me.InterlocklistControl.piMaxNumberOfTripLines = CType(1, Byte)
        Me.InterlocklistControl.plInterlockComparatorFilterModuleID = CType(0, Long)
        Me.InterlocklistControl.psInterlockName = Nothing
        Me.InterlocklistControl.psInterlockTFTDisplayedName = Nothing
        Me.InterlocklistControl.Size = New System.Drawing.Size(810, 599)
        Me.InterlocklistControl.TabIndex = 2
        Me.TabControllerConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlController1SetValue)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlController1ActualValue)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlController2SetValue)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlController2ActualValue)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlController1Adder2Mux2)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlController1Adder2Mux1)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlController1Adder1Mux2)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlController1Adder1Mux1)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlController2Adder2Mux2)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlController2Adder2Mux1)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlController2Adder1Mux2)
        Me.TabControllerConfiguration.Controls.Add(Me.MuxControlController2Adder1Mux1)
        Me.TabControllerConfiguration.Controls.Add(Me.mux_ADCValAsSetVal_C1)
        Me.TabControllerConfiguration.Controls.Add(Me.mux_ADCValAsActVal_C1)
        Me.TabControllerConfiguration.Controls.Add(Me.mux_ADCValAsSetVal_C2)
        Me.TabControllerConfiguration.Controls.Add(Me.mux_ADCValAsActVal_C2)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ADCValAsActValue_C1)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ADCValAsSetValue_C1)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ADCValAsActValue_C2)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ADCValAsSetValue_C2)
        Me.TabControllerConfiguration.Controls.Add(Me.Label205)
        Me.TabControllerConfiguration.Controls.Add(Me.Label204)
        Me.TabControllerConfiguration.Controls.Add(Me.Label203)
        Me.TabControllerConfiguration.Controls.Add(Me.Label202)
        Me.TabControllerConfiguration.Controls.Add(Me.Label133)
        Me.TabControllerConfiguration.Controls.Add(Me.Label201)
        Me.TabControllerConfiguration.Controls.Add(Me.Label132)
        Me.TabControllerConfiguration.Controls.Add(Me.Label12)
        Me.TabControllerConfiguration.Controls.Add(Me.Label200)
        Me.TabControllerConfiguration.Controls.Add(Me.Label199)
        Me.TabControllerConfiguration.Controls.Add(Me.Label13)
        Me.TabControllerConfiguration.Controls.Add(Me.Label11)
        Me.TabControllerConfiguration.Controls.Add(Me.Label197)
        Me.TabControllerConfiguration.Controls.Add(Me.Label151)
        Me.TabControllerConfiguration.Controls.Add(Me.Label190)
        Me.TabControllerConfiguration.Controls.Add(Me.chk_ControllerLiveView)
        Me.TabControllerConfiguration.Controls.Add(Me.btn_Controller_2_Adder_Out)
        Me.TabControllerConfiguration.Controls.Add(Me.btn_Controller_1_Adder_Out)
        Me.TabControllerConfiguration.Controls.Add(Me.Label119)
        Me.TabControllerConfiguration.Controls.Add(Me.Label120)
        Me.TabControllerConfiguration.Controls.Add(Me.Label121)
        Me.TabControllerConfiguration.Controls.Add(Me.Label122)
        Me.TabControllerConfiguration.Controls.Add(Me.Label124)
        Me.TabControllerConfiguration.Controls.Add(Me.Label125)
        Me.TabControllerConfiguration.Controls.Add(Me.Label126)
        Me.TabControllerConfiguration.Controls.Add(Me.Label127)
        Me.TabControllerConfiguration.Controls.Add(Me.Label128)
        Me.TabControllerConfiguration.Controls.Add(Me.Label129)
        Me.TabControllerConfiguration.Controls.Add(Me.Label130)
        Me.TabControllerConfiguration.Controls.Add(Me.Label131)
        Me.TabControllerConfiguration.Controls.Add(Me.Label134)
        Me.TabControllerConfiguration.Controls.Add(Me.Label135)
        Me.TabControllerConfiguration.Controls.Add(Me.Label136)
        Me.TabControllerConfiguration.Controls.Add(Me.Label146)
        Me.TabControllerConfiguration.Controls.Add(Me.Label147)
        Me.TabControllerConfiguration.Controls.Add(Me.Label148)
        Me.TabControllerConfiguration.Controls.Add(Me.Label149)
        Me.TabControllerConfiguration.Controls.Add(Me.Label150)
        Me.TabControllerConfiguration.Controls.Add(Me.Label18)
        Me.TabControllerConfiguration.Controls.Add(Me.Label21)
        Me.TabControllerConfiguration.Controls.Add(Me.Label26)
        Me.TabControllerConfiguration.Controls.Add(Me.Label30)
        Me.TabControllerConfiguration.Controls.Add(Me.Label31)
        Me.TabControllerConfiguration.Controls.Add(Me.Label36)
        Me.TabControllerConfiguration.Controls.Add(Me.Label118)
        Me.TabControllerConfiguration.Controls.Add(Me.Label117)
        Me.TabControllerConfiguration.Controls.Add(Me.Label116)
        Me.TabControllerConfiguration.Controls.Add(Me.Label115)
        Me.TabControllerConfiguration.Controls.Add(Me.Label114)
        Me.TabControllerConfiguration.Controls.Add(Me.Label113)
        Me.TabControllerConfiguration.Controls.Add(Me.Label112)
        Me.TabControllerConfiguration.Controls.Add(Me.Label110)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_BlockingTimeForReclosing)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_BlockingTimeBeforeControllerEnables)
        Me.TabControllerConfiguration.Controls.Add(Me.lbl_ChargingTimeForTheCapacitorBank)
        Me.TabControllerConfiguration.Controls.Add(Me.Label44)
        Me.TabControllerConfiguration.Controls.Add(Me.chk_SourceThreePhaseSync)
        Me.TabControllerConfiguration.Controls.Add(Me.tbo_BlockingTimeForReclosing)
        Me.TabControllerConfiguration.Controls.Add(Me.tbo_BlockingTimeBeforeControllerEnables)
        Me.TabControllerConfiguration.Controls.Add(Me.tbo_ChargingTimeForTheCapacitorBank)
        Me.TabControllerConfiguration.Controls.Add(Me.tbo_WaitTime2Value)
        Me.TabControllerConfiguration.Controls.Add(Me.btn_WriteParametersIntoRAM)
        Me.TabControllerConfiguration.Controls.Add(Me.btn_ControllerConfiguration_SendSetValueD)
        Me.TabControllerConfiguration.Controls.Add(Me.tbo_SetValueD)
        Me.TabControllerConfiguration.Controls.Add(Me.btn_ControllerConfiguration_SendSetValueC)
        Me.TabControllerConfiguration.Controls.Add(Me.tbo_SetValueC)
        Me.TabControllerConfiguration.Controls.Add(Me.btn_ControllerConfiguration_SendSetValueB)
        Me.TabControllerConfiguration.Controls.Add(Me.btn_ControllerConfiguration_SendSetValueA)
        Me.TabControllerConfiguration.Controls.Add(Me.tbo_SetValueA)
        Me.TabControllerConfiguration.Controls.Add(Me.tbo_SetValueB)
        Me.TabControllerConfiguration.Controls.Add(Me.Label43)
        Me.TabControllerConfiguration.Controls.Add(Me.Label42)
        Me.TabControllerConfiguration.Controls.Add(Me.Label41)
        Me.TabControllerConfiguration.Controls.Add(Me.Label40)
        Me.TabControllerConfiguration.Controls.Add(Me.Label39)
        Me.TabControllerConfiguration.Controls.Add(Me.Label20)
        Me.TabControllerConfiguration.Controls.Add(Me.Label19)
        Me.TabControllerConfiguration.Controls.Add(Me.Label17)
        Me.TabControllerConfiguration.Controls.Add(Me.Label14)
        Me.TabControllerConfiguration.Controls.Add(Me.Label38)
        Me.TabControllerConfiguration.Controls.Add(Me.Label35)
        Me.TabControllerConfiguration.Controls.Add(Me.Label37)
        Me.TabControllerConfiguration.Controls.Add(Me.Label32)
        Me.TabControllerConfiguration.Controls.Add(Me.Label33)
        Me.TabControllerConfiguration.Controls.Add(Me.Label34)
        Me.TabControllerConfiguration.Controls.Add(Me.Label15)
        Me.TabControllerConfiguration.Controls.Add(Me.Label16)
        Me.TabControllerConfiguration.Controls.Add(Me.Label63)
        Me.TabControllerConfiguration.Controls.Add(Me.chk_ExtBoardD14Mode)
        Me.TabControllerConfiguration.Controls.Add(Me.StaticConverterControl1)
        Me.TabControllerConfiguration.Controls.Add(Me.Adder2Controller2Control)
        Me.TabControllerConfiguration.Controls.Add(Me.Adder1Controller2Control)
        Me.TabControllerConfiguration.Controls.Add(Me.Adder2Controller1Control)
        Me.TabControllerConfiguration.Controls.Add(Me.Adder1Controller1Control)
        Me.TabControllerConfiguration.Controls.Add(Me.DifferenceMultiplierController2)
        Me.TabControllerConfiguration.Controls.Add(Me.PiController2Control)
        Me.TabControllerConfiguration.Controls.Add(Me.TimingVoltageControl)
        Me.TabControllerConfiguration.Controls.Add(Me.DifferenceMultiplierController1)
        Me.TabControllerConfiguration.Controls.Add(Me.PiController1Control)
        Me.TabControllerConfiguration.Location = New System.Drawing.Point(4, 22)
        Me.TabControllerConfiguration.Name = "TabControllerConfiguration"
        Me.TabControllerConfiguration.Size = New System.Drawing.Size(1252, 587)
        Me.TabControllerConfiguration.TabIndex = 2
        Me.TabControllerConfiguration.Text = "Controller Configuration"
        Me.lbl_ADCValAsActValue_C1.AutoSize = True
        Me.lbl_ADCValAsActValue_C1.Location = New System.Drawing.Point(4, 83)
        Me.lbl_ADCValAsActValue_C1.Name = "lbl_ADCValAsActValue_C1"
        Me.lbl_ADCValAsActValue_C1.Size = New System.Drawing.Size(118, 13)
        Me.lbl_ADCValAsActValue_C1.TabIndex = 418
        Me.lbl_ADCValAsActValue_C1.Text = "ADCValAsActValue_C1"
        Me.lbl_ADCValAsSetValue_C1.AutoSize = True
        Me.lbl_ADCValAsSetValue_C1.Location = New System.Drawing.Point(4, 8)
        Me.lbl_ADCValAsSetValue_C1.Name = "lbl_ADCValAsSetValue_C1"
        Me.lbl_ADCValAsSetValue_C1.Size = New System.Drawing.Size(118, 13)
        Me.lbl_ADCValAsSetValue_C1.TabIndex = 417
        Me.lbl_ADCValAsSetValue_C1.Text = "ADCValAsSetValue_C1"
        Me.lbl_ADCValAsActValue_C2.AutoSize = True
        Me.lbl_ADCValAsActValue_C2.Location = New System.Drawing.Point(4, 261)
        Me.lbl_ADCValAsActValue_C2.Name = "lbl_ADCValAsActValue_C2"
        Me.lbl_ADCValAsActValue_C2.Size = New System.Drawing.Size(118, 13)
        Me.lbl_ADCValAsActValue_C2.TabIndex = 416
        Me.lbl_ADCValAsActValue_C2.Text = "ADCValAsActValue_C2"
        Me.lbl_ADCValAsSetValue_C2.AutoSize = True
        Me.lbl_ADCValAsSetValue_C2.Location = New System.Drawing.Point(4, 178)
        Me.lbl_ADCValAsSetValue_C2.Name = "lbl_ADCValAsSetValue_C2"
        Me.lbl_ADCValAsSetValue_C2.Size = New System.Drawing.Size(118, 13)
        Me.lbl_ADCValAsSetValue_C2.TabIndex = 415
        Me.lbl_ADCValAsSetValue_C2.Text = "ADCValAsSetValue_C2"
        Me.Label205.BackColor = System.Drawing.Color.Black
        Me.Label205.Enabled = False
        Me.Label205.Location = New System.Drawing.Point(331, 247)
        Me.Label205.Name = "Label205"
        Me.Label205.Size = New System.Drawing.Size(2, 18)
        Me.Label205.TabIndex = 414
        Me.Label205.Text = "Label205"
        Me.Label204.BackColor = System.Drawing.Color.Black
        Me.Label204.Enabled = False
        Me.Label204.Location = New System.Drawing.Point(332, 288)
        Me.Label204.Name = "Label204"
        Me.Label204.Size = New System.Drawing.Size(2, 32)
        Me.Label204.TabIndex = 413
        Me.Label204.Text = "Label204"
        Me.Label203.BackColor = System.Drawing.Color.Black
        Me.Label203.Enabled = False
        Me.Label203.Location = New System.Drawing.Point(332, 105)
        Me.Label203.Name = "Label203"
        Me.Label203.Size = New System.Drawing.Size(2, 36)
        Me.Label203.TabIndex = 412
        Me.Label203.Text = "Label203"
        Me.Label202.BackColor = System.Drawing.Color.Black
        Me.Label202.Enabled = False
        Me.Label202.Location = New System.Drawing.Point(331, 67)
        Me.Label202.Name = "Label202"
        Me.Label202.Size = New System.Drawing.Size(2, 15)
        Me.Label202.TabIndex = 411
        Me.Label202.Text = "Label202"
        Me.Label133.BackColor = System.Drawing.Color.Black
        Me.Label133.Enabled = False
        Me.Label133.Location = New System.Drawing.Point(211, 289)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(2, 22)
        Me.Label133.TabIndex = 410
        Me.Label133.Text = "Label133"
        Me.Label201.BackColor = System.Drawing.Color.Black
        Me.Label201.Enabled = False
        Me.Label201.Location = New System.Drawing.Point(211, 210)
        Me.Label201.Name = "Label201"
        Me.Label201.Size = New System.Drawing.Size(2, 22)
        Me.Label201.TabIndex = 409
        Me.Label201.Text = "Label201"
        Me.Label132.BackColor = System.Drawing.Color.Black
        Me.Label132.Enabled = False
        Me.Label132.Location = New System.Drawing.Point(211, 111)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(2, 17)
        Me.Label132.TabIndex = 408
        Me.Label132.Text = "Label132"
        Me.Label12.BackColor = System.Drawing.Color.Black
        Me.Label12.Enabled = False
        Me.Label12.Location = New System.Drawing.Point(211, 38)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(2, 17)
        Me.Label12.TabIndex = 407
        Me.Label12.Text = "Label12"
        Me.Label200.BackColor = System.Drawing.Color.Black
        Me.Label200.Enabled = False
        Me.Label200.Location = New System.Drawing.Point(189, 289)
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(23, 2)
        Me.Label200.TabIndex = 406
        Me.Label200.Text = "Label200"
        Me.mux_ADCValAsActVal_C2.Location = New System.Drawing.Point(3, 277)
        Me.mux_ADCValAsActVal_C2.Name = "mux_ADCValAsActVal_C2"
        Me.mux_ADCValAsActVal_C2.pbExpandControlButtonVisible = False
        Me.mux_ADCValAsActVal_C2.pbInvertedOutputCheckBoxVisible = False
        Me.mux_ADCValAsActVal_C2.pbUserChangedControlSettings = False
        Me.mux_ADCValAsActVal_C2.piControlLargeWidth = 190
        Me.mux_ADCValAsActVal_C2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.mux_ADCValAsActVal_C2.psControlName = "Multiplexer"
        Me.mux_ADCValAsActVal_C2.Size = New System.Drawing.Size(190, 25)
        Me.mux_ADCValAsActVal_C2.TabIndex = 405
        Me.Label199.BackColor = System.Drawing.Color.Black
        Me.Label199.Enabled = False
        Me.Label199.Location = New System.Drawing.Point(189, 209)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(23, 2)
        Me.Label199.TabIndex = 404
        Me.Label199.Text = "Label199"
        Me.mux_ADCValAsSetVal_C2.Location = New System.Drawing.Point(3, 197)
        Me.mux_ADCValAsSetVal_C2.Name = "mux_ADCValAsSetVal_C2"
        Me.mux_ADCValAsSetVal_C2.pbExpandControlButtonVisible = False
        Me.mux_ADCValAsSetVal_C2.pbInvertedOutputCheckBoxVisible = False
        Me.mux_ADCValAsSetVal_C2.pbUserChangedControlSettings = False
        Me.mux_ADCValAsSetVal_C2.piControlLargeWidth = 190
        Me.mux_ADCValAsSetVal_C2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.mux_ADCValAsSetVal_C2.psControlName = "Multiplexer"
        Me.mux_ADCValAsSetVal_C2.Size = New System.Drawing.Size(190, 25)
        Me.mux_ADCValAsSetVal_C2.TabIndex = 403
        Me.Label13.BackColor = System.Drawing.Color.Black
        Me.Label13.Enabled = False
        Me.Label13.Location = New System.Drawing.Point(189, 109)
        Me.Label13.Name = "Label13"
    End Sub
End Class
End Namespace
