Namespace Power_Config_Advanced
Partial Class frm_PSMIIPortA_7_2
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_PSMIIPortA_7_2))
        Me.lbl_USIMasterHighspeedActive_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USIMasterHighspeedActive_1.Location = New System.Drawing.Point(794, 361)
        Me.lbl_USIMasterHighspeedActive_1.Name = "lbl_USIMasterHighspeedActive_1"
        Me.lbl_USIMasterHighspeedActive_1.Size = New System.Drawing.Size(102, 18)
        Me.lbl_USIMasterHighspeedActive_1.TabIndex = 240
        Me.lbl_USIMasterHighspeedActive_1.Text = "Master 1"
        Me.lbl_USIMasterHighspeedActive_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label146.AutoSize = True
        Me.Label146.Location = New System.Drawing.Point(403, 535)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(71, 13)
        Me.Label146.TabIndex = 236
        Me.Label146.Text = "Module name"
        Me.tbo_ModuleName.BackColor = System.Drawing.Color.Gainsboro
        Me.tbo_ModuleName.Location = New System.Drawing.Point(403, 551)
        Me.tbo_ModuleName.Name = "tbo_ModuleName"
        Me.tbo_ModuleName.Size = New System.Drawing.Size(168, 20)
        Me.tbo_ModuleName.TabIndex = 235
        Me.lbl_CommandOut.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_CommandOut.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_CommandOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CommandOut.Location = New System.Drawing.Point(911, 389)
        Me.lbl_CommandOut.Name = "lbl_CommandOut"
        Me.lbl_CommandOut.Size = New System.Drawing.Size(215, 18)
        Me.lbl_CommandOut.TabIndex = 234
        Me.lbl_CommandOut.Text = "- - -"
        Me.lbl_CommandOut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_EnvironmentLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_EnvironmentLiveView.Location = New System.Drawing.Point(18, 527)
        Me.chk_EnvironmentLiveView.Name = "chk_EnvironmentLiveView"
        Me.chk_EnvironmentLiveView.Size = New System.Drawing.Size(131, 44)
        Me.chk_EnvironmentLiveView.TabIndex = 231
        Me.chk_EnvironmentLiveView.Text = "Live View"
        Me.chk_EnvironmentLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_EnvironmentLiveView.UseVisualStyleBackColor = True
        Me.Label52.Location = New System.Drawing.Point(865, 324)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(50, 13)
        Me.Label52.TabIndex = 230
        Me.Label52.Text = "Ch.2"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label51.Location = New System.Drawing.Point(929, 324)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(50, 13)
        Me.Label51.TabIndex = 230
        Me.Label51.Text = "Ch.4"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label50.Location = New System.Drawing.Point(993, 324)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(50, 13)
        Me.Label50.TabIndex = 230
        Me.Label50.Text = "Ch.6"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label48.Location = New System.Drawing.Point(1057, 24)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(50, 13)
        Me.Label48.TabIndex = 230
        Me.Label48.Text = "Ch.7"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label47.Location = New System.Drawing.Point(993, 24)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(50, 13)
        Me.Label47.TabIndex = 230
        Me.Label47.Text = "Ch.5"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label46.Location = New System.Drawing.Point(929, 24)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(50, 13)
        Me.Label46.TabIndex = 230
        Me.Label46.Text = "Ch.3"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label45.Location = New System.Drawing.Point(865, 24)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(50, 13)
        Me.Label45.TabIndex = 230
        Me.Label45.Text = "Ch.1"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_Parameter.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_Parameter.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Parameter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Parameter.Location = New System.Drawing.Point(911, 536)
        Me.lbl_Parameter.Name = "lbl_Parameter"
        Me.lbl_Parameter.Size = New System.Drawing.Size(215, 18)
        Me.lbl_Parameter.TabIndex = 229
        Me.lbl_Parameter.Text = "Parameter loaded"
        Me.lbl_Parameter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ModuleReady.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_ModuleReady.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleReady.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ModuleReady.Location = New System.Drawing.Point(911, 505)
        Me.lbl_ModuleReady.Name = "lbl_ModuleReady"
        Me.lbl_ModuleReady.Size = New System.Drawing.Size(215, 18)
        Me.lbl_ModuleReady.TabIndex = 228
        Me.lbl_ModuleReady.Text = "Module ready"
        Me.lbl_ModuleReady.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_Warnings.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_Warnings.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Warnings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Warnings.Location = New System.Drawing.Point(1019, 563)
        Me.lbl_Warnings.Name = "lbl_Warnings"
        Me.lbl_Warnings.Size = New System.Drawing.Size(107, 18)
        Me.lbl_Warnings.TabIndex = 227
        Me.lbl_Warnings.Text = "No warnings"
        Me.lbl_Warnings.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_Errors.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_Errors.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Errors.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Errors.Location = New System.Drawing.Point(911, 563)
        Me.lbl_Errors.Name = "lbl_Errors"
        Me.lbl_Errors.Size = New System.Drawing.Size(102, 18)
        Me.lbl_Errors.TabIndex = 226
        Me.lbl_Errors.Text = "No errors"
        Me.lbl_Errors.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ControllerEnable.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_ControllerEnable.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ControllerEnable.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ControllerEnable.Location = New System.Drawing.Point(911, 481)
        Me.lbl_ControllerEnable.Name = "lbl_ControllerEnable"
        Me.lbl_ControllerEnable.Size = New System.Drawing.Size(215, 18)
        Me.lbl_ControllerEnable.TabIndex = 225
        Me.lbl_ControllerEnable.Text = "Controller enable"
        Me.lbl_ControllerEnable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_CheckSumm.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_CheckSumm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_CheckSumm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lbl_CheckSumm.Location = New System.Drawing.Point(911, 447)
        Me.lbl_CheckSumm.Name = "lbl_CheckSumm"
        Me.lbl_CheckSumm.Size = New System.Drawing.Size(215, 21)
        Me.lbl_CheckSumm.TabIndex = 224
        Me.lbl_CheckSumm.Text = "Checksum OK"
        Me.lbl_CheckSumm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_NoInterlock.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_NoInterlock.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_NoInterlock.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_NoInterlock.Location = New System.Drawing.Point(911, 414)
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
        Me.lbl_PowerSupplyStatus.Text = "No parameter"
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
        Me.chk_AddConfigurationToParameters.Location = New System.Drawing.Point(18, 455)
        Me.chk_AddConfigurationToParameters.Name = "chk_AddConfigurationToParameters"
        Me.chk_AddConfigurationToParameters.Size = New System.Drawing.Size(131, 66)
        Me.chk_AddConfigurationToParameters.TabIndex = 93
        Me.chk_AddConfigurationToParameters.Text = "Add configuration undefined"
        Me.chk_AddConfigurationToParameters.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_AddConfigurationToParameters.UseVisualStyleBackColor = True
        Me.Label7.Location = New System.Drawing.Point(1127, 256)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 13)
        Me.Label7.TabIndex = 92
        Me.Label7.Text = "Filter value"
        Me.Label8.Location = New System.Drawing.Point(1127, 235)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 13)
        Me.Label8.TabIndex = 91
        Me.Label8.Text = "Direct value"
        Me.Label9.Location = New System.Drawing.Point(1127, 215)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 13)
        Me.Label9.TabIndex = 90
        Me.Label9.Text = "Neg. threshold"
        Me.Label10.Location = New System.Drawing.Point(1126, 195)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 13)
        Me.Label10.TabIndex = 89
        Me.Label10.Text = "Pos. threshold"
        Me.Label5.Location = New System.Drawing.Point(1126, 144)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 13)
        Me.Label5.TabIndex = 88
        Me.Label5.Text = "Filter value"
        Me.Label4.Location = New System.Drawing.Point(1126, 122)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 13)
        Me.Label4.TabIndex = 87
        Me.Label4.Text = "Direct value"
        Me.Label2.Location = New System.Drawing.Point(1126, 103)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 86
        Me.Label2.Text = "Neg. threshold"
        Me.Label1.Location = New System.Drawing.Point(1126, 83)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 13)
        Me.Label1.TabIndex = 85
        Me.Label1.Text = "Pos. threshold"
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
        Me.lbl_EnvironmentTemperatureValue.Location = New System.Drawing.Point(712, 288)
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
        Me.lbl_ModuleDigitalPowerPos2_5V.Location = New System.Drawing.Point(56, 395)
        Me.lbl_ModuleDigitalPowerPos2_5V.Name = "lbl_ModuleDigitalPowerPos2_5V"
        Me.lbl_ModuleDigitalPowerPos2_5V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos2_5V.TabIndex = 51
        Me.lbl_ModuleDigitalPowerPos2_5V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ModuleAnalogPowerPos12_0V.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleAnalogPowerPos12_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerPos12_0V.Location = New System.Drawing.Point(518, 369)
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
        Me.lbl_ModuleAnalogPowerNeg12_0V.Location = New System.Drawing.Point(518, 398)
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
        Me.lbl_ModuleAnalogPowerPos2_75V.Location = New System.Drawing.Point(403, 369)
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
        Me.Label23.Location = New System.Drawing.Point(15, 398)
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
        Me.Label25.Location = New System.Drawing.Point(125, 398)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(35, 13)
        Me.Label25.TabIndex = 61
        Me.Label25.Text = "+5,0V"
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(471, 372)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(41, 13)
        Me.Label27.TabIndex = 53
        Me.Label27.Text = "+12,0V"
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(474, 401)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(38, 13)
        Me.Label28.TabIndex = 52
        Me.Label28.Text = "-12,0V"
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(356, 372)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(41, 13)
        Me.Label29.TabIndex = 54
        Me.Label29.Text = "+2,75V"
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
        Me.TabInterlockConfiguration.AutoScroll = True
        Me.TabInterlockConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabInterlockConfiguration.Controls.Add(Me.btn_ResetInterlockSettingsToDdefaultValues)
        Me.TabInterlockConfiguration.Controls.Add(Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM)
        Me.TabInterlockConfiguration.Controls.Add(Me.lbl_DigitalFilterValue)
        Me.TabInterlockConfiguration.Controls.Add(Me.cbo_DigFilterDelay)
        Me.TabInterlockConfiguration.Controls.Add(Me.InterlocklistControl)
        Me.TabInterlockConfiguration.Location = New System.Drawing.Point(4, 22)
        Me.TabInterlockConfiguration.Name = "TabInterlockConfiguration"
        Me.TabInterlockConfiguration.Padding = New System.Windows.Forms.Padding(3)
        Me.TabInterlockConfiguration.Size = New System.Drawing.Size(1263, 587)
        Me.TabInterlockConfiguration.TabIndex = 1
        Me.TabInterlockConfiguration.Text = "Interlock configuration"
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.Location = New System.Drawing.Point(859, 267)
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.Name = "btn_WriteInterlockMasksConfigurationIntoModuleRAM"
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.Size = New System.Drawing.Size(114, 47)
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.TabIndex = 288
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.Text = "Write interlock configuration into RAM"
        Me.btn_WriteInterlockMasksConfigurationIntoModuleRAM.UseVisualStyleBackColor = True
        Me.lbl_DigitalFilterValue.AutoSize = True
        Me.lbl_DigitalFilterValue.Location = New System.Drawing.Point(856, 10)
        Me.lbl_DigitalFilterValue.Name = "lbl_DigitalFilterValue"
        Me.lbl_DigitalFilterValue.Size = New System.Drawing.Size(87, 13)
        Me.lbl_DigitalFilterValue.TabIndex = 287
        Me.lbl_DigitalFilterValue.Text = "Digital filter value"
        Me.cbo_DigFilterDelay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_DigFilterDelay.FormattingEnabled = True
        Me.cbo_DigFilterDelay.Items.AddRange(New Object() {"0", "10   µs", "100 µs", "1     ms", "10   ms", "100 ms", "344 ms"})
        Me.cbo_DigFilterDelay.Location = New System.Drawing.Point(859, 26)
        Me.cbo_DigFilterDelay.Name = "cbo_DigFilterDelay"
        Me.cbo_DigFilterDelay.Size = New System.Drawing.Size(79, 21)
        Me.cbo_DigFilterDelay.TabIndex = 286
        Me.InterlocklistControl.BackColor = System.Drawing.Color.Transparent
        Me.InterlocklistControl.Location = New System.Drawing.Point(6, 6)
        Me.InterlocklistControl.Name = "InterlocklistControl"
        Me.InterlocklistControl.pbCaptureMemorizedInterlock = False
        Me.InterlocklistControl.pbCapturePendingInterlock = False
        Me.InterlocklistControl.pbcbo_ExternalControllerLockInterlockBit_Visible = True
        Me.InterlocklistControl.pbcbo_MainContactorInterlockBit_Visible = True
        Me.InterlocklistControl.pbcbo_ModuleControllerLockInterlockBit_Visible = True
        Me.InterlocklistControl.pbcbo_PSSInterlockBit_Visible = True
        Me.InterlocklistControl.pbchk_NewInterlockModel_Visible = False
        Me.InterlocklistControl.pbInterlockComparatorValuePositive = False
        Me.InterlocklistControl.pbInterlockConnectedToTripline1 = False
        Me.InterlocklistControl.pbInterlockDigitalFilterIsEnabled = False
        Me.InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
        Me.InterlocklistControl.pbInterlockNotMemorized = False
        Me.InterlocklistControl.pbInterlockNotPending = False
        Me.InterlocklistControl.pbInterlockSupportsDigitalFilter = False
        Me.InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
        Me.InterlocklistControl.pbThisModuleHasDigitalFilters = False
        Me.InterlocklistControl.pbUserChangedControlSettings = False
        Me.InterlocklistControl.piInterlockBitNumberForExternalControllerLock = -1
        Me.InterlocklistControl.piInterlockBitNumberForMainContactor = -1
        Me.InterlocklistControl.piInterlockBitNumberForModuleControllerLock = -1
        Me.InterlocklistControl.piInterlockBitNumberForPSS = -1
        Me.InterlocklistControl.piInterlockType = 0
        Me.InterlocklistControl.piMaxNumberOfTripLines = 1
        Me.InterlocklistControl.plInterlockComparatorFilterModuleID = CType(0, Long)
        Me.InterlocklistControl.psInterlockName = Nothing
        Me.InterlocklistControl.psInterlockNamePreFix = ""
        Me.InterlocklistControl.psInterlockTFTDisplayedName = Nothing
        Me.InterlocklistControl.Size = New System.Drawing.Size(844, 571)
        Me.InterlocklistControl.TabIndex = 5
        Me.TabPControllerConfiguration.AutoScroll = True
        Me.TabPControllerConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabPControllerConfiguration.Controls.Add(Me.muxc_STFPTF_FiringSignalsCfg)
        Me.TabPControllerConfiguration.Controls.Add(Me.MuxControlController5Adder1Mux2)
        Me.TabPControllerConfiguration.Controls.Add(Me.MuxControlController5Adder2Mux2)
        Me.TabPControllerConfiguration.Controls.Add(Me.MuxControlController5Adder1Mux1)
        Me.TabPControllerConfiguration.Controls.Add(Me.MuxControlController5Adder2Mux1)
        Me.TabPControllerConfiguration.Controls.Add(Me.MuxControlController5ActualValue)
        Me.TabPControllerConfiguration.Controls.Add(Me.MuxControlController5SetValue)
        Me.TabPControllerConfiguration.Controls.Add(Me.MuxControlPilotControllerA)
        Me.TabPControllerConfiguration.Controls.Add(Me.MuxControlPilotControllerB)
        Me.TabPControllerConfiguration.Controls.Add(Me.MuxControlPilotControllerC)
        Me.TabPControllerConfiguration.Controls.Add(Me.MuxControlPilotControllerD)
        Me.TabPControllerConfiguration.Controls.Add(Me.MuxControlSetValue1)
        Me.TabPControllerConfiguration.Controls.Add(Me.MuxControlActualValue1)
        Me.TabPControllerConfiguration.Controls.Add(Me.MuxControlPilotControllerSetValue)
        Me.TabPControllerConfiguration.Controls.Add(Me.MuxControlPESetValue1)
        Me.TabPControllerConfiguration.Controls.Add(Me.MuxControlPEActualValue2)
        Me.TabPControllerConfiguration.Controls.Add(Me.MuxControlAdder3)
        Me.TabPControllerConfiguration.Controls.Add(Me.MuxControlAdder4)
        Me.TabPControllerConfiguration.Controls.Add(Me.MuxControlAdder2)
        Me.TabPControllerConfiguration.Controls.Add(Me.MuxControlAdder1)
        Me.TabPControllerConfiguration.Controls.Add(Me.MuxControlLimitController1)
        Me.TabPControllerConfiguration.Controls.Add(Me.lbl_FiringSignals)
        Me.TabPControllerConfiguration.Controls.Add(Me.lbl_PTF_orizBarDwn)
        Me.TabPControllerConfiguration.Controls.Add(Me.lbl_PTF_vertBar)
        Me.TabPControllerConfiguration.Controls.Add(Me.lbl_STF_orizBar)
        Me.TabPControllerConfiguration.Controls.Add(Me.lbl_STF_Cfg)
        Me.TabPControllerConfiguration.Controls.Add(Me.lbl_PTF_Cfg)
        Me.TabPControllerConfiguration.Controls.Add(Me.lbl_PTF_orizBarUp)
        Me.TabPControllerConfiguration.Controls.Add(Me.lbl_PTF_Node)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label227)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label226)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label225)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label224)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label223)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label222)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label220)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label221)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label212)
        Me.TabPControllerConfiguration.Controls.Add(Me.btn_PWM2Parameter)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label218)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label217)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label216)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label214)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label215)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label213)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label207)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label208)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label209)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label210)
        Me.TabPControllerConfiguration.Controls.Add(Me.btn_PSControllerOut)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label178)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label179)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label180)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label194)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label195)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label196)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label197)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label198)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label199)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label200)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label201)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label202)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label203)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label204)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label205)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label206)
        Me.TabPControllerConfiguration.Controls.Add(Me.LimitControlNEGDIFLabel)
        Me.TabPControllerConfiguration.Controls.Add(Me.LimitControlPOSDIFLabel)
        Me.TabPControllerConfiguration.Controls.Add(Me.LimitControlPOSPartLabel)
        Me.TabPControllerConfiguration.Controls.Add(Me.LimitControlNEGPartLabel)
        Me.TabPControllerConfiguration.Controls.Add(Me.chk_ControllerLiveView)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label136)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label15)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label40)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label130)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label132)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label135)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label39)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label38)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label19)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label134)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label133)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label131)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label129)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label128)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label127)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label126)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label125)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label124)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label122)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label121)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label120)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label119)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label44)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label118)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label117)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label116)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label115)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label114)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label113)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label112)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label110)
        Me.TabPControllerConfiguration.Controls.Add(Me.lbl_BlockingTimeForReclosing)
        Me.TabPControllerConfiguration.Controls.Add(Me.lbl_BlockingTimeBeforeControllerEnables)
        Me.TabPControllerConfiguration.Controls.Add(Me.lbl_ChargingTimeForTheCapacitorBank)
        Me.TabPControllerConfiguration.Controls.Add(Me.tbo_BlockingTimeForReclosing)
        Me.TabPControllerConfiguration.Controls.Add(Me.tbo_BlockingTimeBeforeControllerEnables)
        Me.TabPControllerConfiguration.Controls.Add(Me.tbo_ChargingTimeForTheCapacitorBank)
        Me.TabPControllerConfiguration.Controls.Add(Me.tbo_WaitTime2Value)
        Me.TabPControllerConfiguration.Controls.Add(Me.btn_WriteConfigurationIntoModuleRAM)
        Me.TabPControllerConfiguration.Controls.Add(Me.btn_SendSetValueD)
        Me.TabPControllerConfiguration.Controls.Add(Me.tbo_SetValueD)
        Me.TabPControllerConfiguration.Controls.Add(Me.btn_SendSetValueC)
        Me.TabPControllerConfiguration.Controls.Add(Me.tbo_SetValueC)
        Me.TabPControllerConfiguration.Controls.Add(Me.btn_SendSetValueB)
        Me.TabPControllerConfiguration.Controls.Add(Me.btn_SendSetValueA)
        Me.TabPControllerConfiguration.Controls.Add(Me.tbo_SetValueA)
        Me.TabPControllerConfiguration.Controls.Add(Me.tbo_SetValueB)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label43)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label42)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label41)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label20)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label18)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label21)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label26)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label30)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label31)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label36)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label17)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label11)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label14)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label12)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label13)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label35)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label37)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label32)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label33)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label34)
        Me.TabPControllerConfiguration.Controls.Add(Me.Label16)
    End Sub

End Class
End Namespace
