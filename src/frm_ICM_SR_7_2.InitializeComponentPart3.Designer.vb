Namespace Power_Config_Advanced
Partial Class frm_ICM_SR_7_2
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Die Codebearbeitung ist mit dem Code-Editor nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ICM_SR_7_2))
        Me.tbo_OnBoardADC_UserGainCH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_OnBoardADC_UserGainCH1.Location = New System.Drawing.Point(111, 311)
        Me.tbo_OnBoardADC_UserGainCH1.Name = "tbo_OnBoardADC_UserGainCH1"
        Me.tbo_OnBoardADC_UserGainCH1.Size = New System.Drawing.Size(57, 20)
        Me.tbo_OnBoardADC_UserGainCH1.TabIndex = 672
        Me.tbo_OnBoardADC_UserGainCH1.Text = "1"
        Me.tbo_OnBoardADC_UserGainCH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_UserOffsetAndGainCompansationRect
        '
        Me.lbl_UserOffsetAndGainCompansationRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_UserOffsetAndGainCompansationRect.Location = New System.Drawing.Point(6, 276)
        Me.lbl_UserOffsetAndGainCompansationRect.Name = "lbl_UserOffsetAndGainCompansationRect"
        Me.lbl_UserOffsetAndGainCompansationRect.Size = New System.Drawing.Size(167, 178)
        Me.lbl_UserOffsetAndGainCompansationRect.TabIndex = 671
        '
        'lbl_V5_H_V6_L
        '
        Me.lbl_V5_H_V6_L.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_V5_H_V6_L.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_V5_H_V6_L.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_V5_H_V6_L.Location = New System.Drawing.Point(867, 496)
        Me.lbl_V5_H_V6_L.Name = "lbl_V5_H_V6_L"
        Me.lbl_V5_H_V6_L.Size = New System.Drawing.Size(190, 15)
        Me.lbl_V5_H_V6_L.TabIndex = 651
        Me.lbl_V5_H_V6_L.Text = "- - -"
        Me.lbl_V5_H_V6_L.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_MiscHeadline
        '
        Me.lbl_MiscHeadline.AutoSize = True
        Me.lbl_MiscHeadline.Location = New System.Drawing.Point(865, 270)
        Me.lbl_MiscHeadline.Name = "lbl_MiscHeadline"
        Me.lbl_MiscHeadline.Size = New System.Drawing.Size(29, 13)
        Me.lbl_MiscHeadline.TabIndex = 649
        Me.lbl_MiscHeadline.Text = "Misc"
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label84.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label84.Location = New System.Drawing.Point(794, 190)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(50, 15)
        Me.Label84.TabIndex = 298
        Me.Label84.Text = "CH 4"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label83
        '
        Me.Label83.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label83.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label83.Location = New System.Drawing.Point(731, 190)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(50, 15)
        Me.Label83.TabIndex = 297
        Me.Label83.Text = "CH 2"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label82
        '
        Me.Label82.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label82.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label82.Location = New System.Drawing.Point(772, 67)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(50, 15)
        Me.Label82.TabIndex = 296
        Me.Label82.Text = "CH 3"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label81
        '
        Me.Label81.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label81.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label81.Location = New System.Drawing.Point(712, 67)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(50, 15)
        Me.Label81.TabIndex = 295
        Me.Label81.Text = "CH 1"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label80.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label80.Location = New System.Drawing.Point(651, 67)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(50, 15)
        Me.Label80.TabIndex = 294
        Me.Label80.Text = "CH 5"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_CopySerialNumbersAndModuleMDSToClipboard
        '
        Me.btn_CopySerialNumbersAndModuleMDSToClipboard.Location = New System.Drawing.Point(867, 573)
        Me.btn_CopySerialNumbersAndModuleMDSToClipboard.Name = "btn_CopySerialNumbersAndModuleMDSToClipboard"
        Me.btn_CopySerialNumbersAndModuleMDSToClipboard.Size = New System.Drawing.Size(190, 41)
        Me.btn_CopySerialNumbersAndModuleMDSToClipboard.TabIndex = 293
        Me.btn_CopySerialNumbersAndModuleMDSToClipboard.Text = "Copy serial numbers and module MDS to clipboard"
        Me.btn_CopySerialNumbersAndModuleMDSToClipboard.UseVisualStyleBackColor = True
        '
        'lbl_ModuleStatus
        '
        Me.lbl_ModuleStatus.Location = New System.Drawing.Point(865, 325)
        Me.lbl_ModuleStatus.Name = "lbl_ModuleStatus"
        Me.lbl_ModuleStatus.Size = New System.Drawing.Size(150, 13)
        Me.lbl_ModuleStatus.TabIndex = 240
        Me.lbl_ModuleStatus.Text = "--- Module status ---"
        Me.lbl_ModuleStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ModuleName
        '
        Me.lbl_ModuleName.Location = New System.Drawing.Point(865, 284)
        Me.lbl_ModuleName.Name = "lbl_ModuleName"
        Me.lbl_ModuleName.Size = New System.Drawing.Size(150, 13)
        Me.lbl_ModuleName.TabIndex = 240
        Me.lbl_ModuleName.Text = "--- Module name ---"
        Me.lbl_ModuleName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_SuppliesHeadline
        '
        Me.lbl_SuppliesHeadline.AutoSize = True
        Me.lbl_SuppliesHeadline.Location = New System.Drawing.Point(865, 121)
        Me.lbl_SuppliesHeadline.Name = "lbl_SuppliesHeadline"
        Me.lbl_SuppliesHeadline.Size = New System.Drawing.Size(47, 13)
        Me.lbl_SuppliesHeadline.TabIndex = 274
        Me.lbl_SuppliesHeadline.Text = "Supplies"
        '
        'lbl_AnalogSuppliesHeadline
        '
        Me.lbl_AnalogSuppliesHeadline.AutoSize = True
        Me.lbl_AnalogSuppliesHeadline.Location = New System.Drawing.Point(865, 201)
        Me.lbl_AnalogSuppliesHeadline.Name = "lbl_AnalogSuppliesHeadline"
        Me.lbl_AnalogSuppliesHeadline.Size = New System.Drawing.Size(154, 13)
        Me.lbl_AnalogSuppliesHeadline.TabIndex = 274
        Me.lbl_AnalogSuppliesHeadline.Text = "------------------ Analog ------------------"
        Me.lbl_AnalogSuppliesHeadline.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_DigitalSuppliesHeadline
        '
        Me.lbl_DigitalSuppliesHeadline.AutoSize = True
        Me.lbl_DigitalSuppliesHeadline.Location = New System.Drawing.Point(865, 137)
        Me.lbl_DigitalSuppliesHeadline.Name = "lbl_DigitalSuppliesHeadline"
        Me.lbl_DigitalSuppliesHeadline.Size = New System.Drawing.Size(150, 13)
        Me.lbl_DigitalSuppliesHeadline.TabIndex = 274
        Me.lbl_DigitalSuppliesHeadline.Text = "------------------ Digital ------------------"
        Me.lbl_DigitalSuppliesHeadline.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbo_ModuleName
        '
        Me.tbo_ModuleName.Location = New System.Drawing.Point(868, 300)
        Me.tbo_ModuleName.Name = "tbo_ModuleName"
        Me.tbo_ModuleName.Size = New System.Drawing.Size(190, 20)
        Me.tbo_ModuleName.TabIndex = 239
        '
        'chk_EnvironmentLiveView
        '
        Me.chk_EnvironmentLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_EnvironmentLiveView.Location = New System.Drawing.Point(6, 518)
        Me.chk_EnvironmentLiveView.Name = "chk_EnvironmentLiveView"
        Me.chk_EnvironmentLiveView.Size = New System.Drawing.Size(167, 44)
        Me.chk_EnvironmentLiveView.TabIndex = 248
        Me.chk_EnvironmentLiveView.Text = "Live View"
        Me.chk_EnvironmentLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_EnvironmentLiveView.UseVisualStyleBackColor = True
        '
        'lbl_USIInHighspeed
        '
        Me.lbl_USIInHighspeed.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_USIInHighspeed.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_USIInHighspeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USIInHighspeed.Location = New System.Drawing.Point(868, 416)
        Me.lbl_USIInHighspeed.Name = "lbl_USIInHighspeed"
        Me.lbl_USIInHighspeed.Size = New System.Drawing.Size(190, 15)
        Me.lbl_USIInHighspeed.TabIndex = 237
        Me.lbl_USIInHighspeed.Text = "- - -"
        Me.lbl_USIInHighspeed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleReady
        '
        Me.lbl_ModuleReady.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleReady.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleReady.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ModuleReady.Location = New System.Drawing.Point(868, 401)
        Me.lbl_ModuleReady.Name = "lbl_ModuleReady"
        Me.lbl_ModuleReady.Size = New System.Drawing.Size(190, 15)
        Me.lbl_ModuleReady.TabIndex = 236
        Me.lbl_ModuleReady.Text = "- - -"
        Me.lbl_ModuleReady.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_PSSActive
        '
        Me.lbl_PSSActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_PSSActive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_PSSActive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PSSActive.Location = New System.Drawing.Point(868, 469)
        Me.lbl_PSSActive.Name = "lbl_PSSActive"
        Me.lbl_PSSActive.Size = New System.Drawing.Size(190, 15)
        Me.lbl_PSSActive.TabIndex = 235
        Me.lbl_PSSActive.Text = "- - -"
        Me.lbl_PSSActive.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ExtControllerLock
        '
        Me.lbl_ExtControllerLock.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ExtControllerLock.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ExtControllerLock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ExtControllerLock.Location = New System.Drawing.Point(868, 454)
        Me.lbl_ExtControllerLock.Name = "lbl_ExtControllerLock"
        Me.lbl_ExtControllerLock.Size = New System.Drawing.Size(190, 15)
        Me.lbl_ExtControllerLock.TabIndex = 235
        Me.lbl_ExtControllerLock.Text = "- - -"
        Me.lbl_ExtControllerLock.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_MainContactorClosed
        '
        Me.lbl_MainContactorClosed.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_MainContactorClosed.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_MainContactorClosed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MainContactorClosed.Location = New System.Drawing.Point(868, 439)
        Me.lbl_MainContactorClosed.Name = "lbl_MainContactorClosed"
        Me.lbl_MainContactorClosed.Size = New System.Drawing.Size(190, 15)
        Me.lbl_MainContactorClosed.TabIndex = 234
        Me.lbl_MainContactorClosed.Text = "- - -"
        Me.lbl_MainContactorClosed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ControllerEnable
        '
        Me.lbl_ControllerEnable.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ControllerEnable.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ControllerEnable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ControllerEnable.Location = New System.Drawing.Point(868, 386)
        Me.lbl_ControllerEnable.Name = "lbl_ControllerEnable"
        Me.lbl_ControllerEnable.Size = New System.Drawing.Size(190, 15)
        Me.lbl_ControllerEnable.TabIndex = 233
        Me.lbl_ControllerEnable.Text = "- - -"
        Me.lbl_ControllerEnable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_CheckSum
        '
        Me.lbl_CheckSum.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_CheckSum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_CheckSum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CheckSum.Location = New System.Drawing.Point(868, 371)
        Me.lbl_CheckSum.Name = "lbl_CheckSum"
        Me.lbl_CheckSum.Size = New System.Drawing.Size(190, 15)
        Me.lbl_CheckSum.TabIndex = 232
        Me.lbl_CheckSum.Text = "- - -"
        Me.lbl_CheckSum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_NoInterlock
        '
        Me.lbl_NoInterlock.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_NoInterlock.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_NoInterlock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_NoInterlock.Location = New System.Drawing.Point(868, 356)
        Me.lbl_NoInterlock.Name = "lbl_NoInterlock"
        Me.lbl_NoInterlock.Size = New System.Drawing.Size(190, 15)
        Me.lbl_NoInterlock.TabIndex = 231
        Me.lbl_NoInterlock.Text = "- - -"
        Me.lbl_NoInterlock.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_PowerSupplyStatus
        '
        Me.lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_PowerSupplyStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_PowerSupplyStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PowerSupplyStatus.Location = New System.Drawing.Point(868, 341)
        Me.lbl_PowerSupplyStatus.Name = "lbl_PowerSupplyStatus"
        Me.lbl_PowerSupplyStatus.Size = New System.Drawing.Size(190, 15)
        Me.lbl_PowerSupplyStatus.TabIndex = 230
        Me.lbl_PowerSupplyStatus.Text = "- - -"
        Me.lbl_PowerSupplyStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chk_AddConfigurationToParameters
        '
        Me.chk_AddConfigurationToParameters.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_AddConfigurationToParameters.Location = New System.Drawing.Point(6, 577)
        Me.chk_AddConfigurationToParameters.Name = "chk_AddConfigurationToParameters"
        Me.chk_AddConfigurationToParameters.Size = New System.Drawing.Size(167, 66)
        Me.chk_AddConfigurationToParameters.TabIndex = 93
        Me.chk_AddConfigurationToParameters.Text = "Add configuration undefined"
        Me.chk_AddConfigurationToParameters.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_AddConfigurationToParameters.UseVisualStyleBackColor = True
        '
        'lbl_ModuleAnalogPowerPos12_0V
        '
        Me.lbl_ModuleAnalogPowerPos12_0V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleAnalogPowerPos12_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerPos12_0V.Location = New System.Drawing.Point(911, 220)
        Me.lbl_ModuleAnalogPowerPos12_0V.Name = "lbl_ModuleAnalogPowerPos12_0V"
        Me.lbl_ModuleAnalogPowerPos12_0V.Size = New System.Drawing.Size(50, 20)
        Me.lbl_ModuleAnalogPowerPos12_0V.TabIndex = 50
        Me.lbl_ModuleAnalogPowerPos12_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleAnalogPowerNeg12_0V
        '
        Me.lbl_ModuleAnalogPowerNeg12_0V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleAnalogPowerNeg12_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerNeg12_0V.Location = New System.Drawing.Point(1008, 218)
        Me.lbl_ModuleAnalogPowerNeg12_0V.Name = "lbl_ModuleAnalogPowerNeg12_0V"
        Me.lbl_ModuleAnalogPowerNeg12_0V.Size = New System.Drawing.Size(50, 20)
        Me.lbl_ModuleAnalogPowerNeg12_0V.TabIndex = 44
        Me.lbl_ModuleAnalogPowerNeg12_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleAnalogPowerPos2_75V
        '
        Me.lbl_ModuleAnalogPowerPos2_75V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleAnalogPowerPos2_75V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerPos2_75V.Location = New System.Drawing.Point(1008, 239)
        Me.lbl_ModuleAnalogPowerPos2_75V.Name = "lbl_ModuleAnalogPowerPos2_75V"
        Me.lbl_ModuleAnalogPowerPos2_75V.Size = New System.Drawing.Size(50, 20)
        Me.lbl_ModuleAnalogPowerPos2_75V.TabIndex = 46
        Me.lbl_ModuleAnalogPowerPos2_75V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label27.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label27.Location = New System.Drawing.Point(865, 224)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(41, 13)
        Me.Label27.TabIndex = 53
        Me.Label27.Text = "+12,0V"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label28.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label28.Location = New System.Drawing.Point(965, 223)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(38, 13)
        Me.Label28.TabIndex = 52
        Me.Label28.Text = "-12,0V"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label29.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label29.Location = New System.Drawing.Point(965, 243)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(41, 13)
        Me.Label29.TabIndex = 54
        Me.Label29.Text = "+2,75V"
        '
        'pb_ModuleImage
        '
        Me.pb_ModuleImage.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.pb_ModuleImage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pb_ModuleImage.ErrorImage = Nothing
        Me.pb_ModuleImage.Image = CType(resources.GetObject("pb_ModuleImage.Image"), System.Drawing.Image)
        Me.pb_ModuleImage.InitialImage = Nothing
        Me.pb_ModuleImage.Location = New System.Drawing.Point(6, 6)
        Me.pb_ModuleImage.Name = "pb_ModuleImage"
        Me.pb_ModuleImage.Size = New System.Drawing.Size(849, 260)
        Me.pb_ModuleImage.TabIndex = 2
        Me.pb_ModuleImage.TabStop = False
        '
        'lbl_MiscRect
        '
        Me.lbl_MiscRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_MiscRect.Location = New System.Drawing.Point(862, 276)
        Me.lbl_MiscRect.Name = "lbl_MiscRect"
        Me.lbl_MiscRect.Size = New System.Drawing.Size(203, 347)
        Me.lbl_MiscRect.TabIndex = 650
        '
        'lbl_SuppliesRect
        '
        Me.lbl_SuppliesRect.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lbl_SuppliesRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_SuppliesRect.Location = New System.Drawing.Point(862, 128)
        Me.lbl_SuppliesRect.Name = "lbl_SuppliesRect"
        Me.lbl_SuppliesRect.Size = New System.Drawing.Size(203, 138)
        Me.lbl_SuppliesRect.TabIndex = 55
        '
        'tabctl_FunctionalityCollection
        '
        Me.tabctl_FunctionalityCollection.Controls.Add(Me.tabpg_EnvironmentData)
        Me.tabctl_FunctionalityCollection.Controls.Add(Me.tabpg_InterlockConfiguration)
        Me.tabctl_FunctionalityCollection.Controls.Add(Me.tabpg_ControllerConfiguration)
        Me.tabctl_FunctionalityCollection.Controls.Add(Me.tabpg_USIHighspeedConfiguration)
        Me.tabctl_FunctionalityCollection.Controls.Add(Me.tabpg_WaterFlowConfiguration)
        Me.tabctl_FunctionalityCollection.Controls.Add(Me.tabpg_Datalogger)
        Me.tabctl_FunctionalityCollection.Controls.Add(Me.tabpg_DataStorage)
        Me.tabctl_FunctionalityCollection.Controls.Add(Me.tabpg_SPIHubCH1)
        Me.tabctl_FunctionalityCollection.Controls.Add(Me.tabpg_SPIHubCH2)
        Me.tabctl_FunctionalityCollection.Controls.Add(Me.tabpg_SPIHubCH3)
        Me.tabctl_FunctionalityCollection.Controls.Add(Me.tabpg_SPIHubCH4)
        Me.tabctl_FunctionalityCollection.Location = New System.Drawing.Point(12, 12)
        Me.tabctl_FunctionalityCollection.Name = "tabctl_FunctionalityCollection"
        Me.tabctl_FunctionalityCollection.SelectedIndex = 0
        Me.tabctl_FunctionalityCollection.Size = New System.Drawing.Size(1120, 675)
        Me.tabctl_FunctionalityCollection.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.tabctl_FunctionalityCollection.TabIndex = 114
        '
        'tabpg_ControllerConfiguration
        '
        Me.tabpg_ControllerConfiguration.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.MuxControlBalanceCtrl_1_1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.MuxControlBalanceCtrl_1_2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.MuxControlBalanceCtrl_2_1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.MuxControlBalanceCtrl_2_2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.muxc_ICM_SR_D63_OptSigSel)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.MuxControlAdder1_1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.MuxControlAdder1_2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.MuxControlAdder2_1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.MuxControlAdder2_2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label10)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.chk_EnDelay)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_10ns)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label6)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.tbo_USI1HS_DelayVal)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_ICM_D63_OptSigSel)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_Misc)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_ControllerConfiguration_Misc)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lvl_SetValue_B_V)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_SetValue_A_V)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.btn_SendSetValueB)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.btn_SendSetValueA)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.tbo_SetValueA)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.tbo_SetValueB)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_SetValueSettingsHeadline)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_SetValueSettingsRect)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_BlockingTimeForReclosing)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_BlockingTimeBeforeControllerEnables)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_ChargingTimeForTheCapacitorBank)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_BlockingTimeForReclosingSec)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_BlockingTimeBeforeControllerEnablesSec)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lcl_ChargingTimeForTheCapacitorBankSec)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.tbo_BlockingTimeForReclosing)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.tbo_BlockingTimeBeforeControllerEnables)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.tbo_ChargingTimeForTheCapacitorBank)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_TimeSettingsHeadline)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_TimeSettingsRect)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label93)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label92)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label91)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.tbo_MainSyncMaxPeriod)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_Adder2SumOut)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_Adder1SumOut)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_balanceAdder1_out)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_balanceAdder2_out)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label86)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.chk_SourceThreePhaseSyncIsInternal)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label79)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label78)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label77)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label76)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label75)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label73)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_USI2HighSpeedRcvdAddr1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label72)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.tbo_SlopeActTime)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label71)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label68)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label63)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label60)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label54)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label53)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label26)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label30)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label31)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label32)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label34)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label35)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label36)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label37)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label38)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label39)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label40)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label41)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label42)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label43)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label44)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label45)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label47)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label48)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label49)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label50)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label21)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label18)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label19)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label20)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label17)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_DeltaC1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label14)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_MinMaxAdderSettingsJunction_1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_MinMaxAdderSettings_3)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_MinMaxAdderSettings_2)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label9)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.lbl_GreekSumSignAdder1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.chk_ControllerLiveView)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label51)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.btn_WriteControllerConfigurationIntoModuleRAM)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label11)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label12)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label13)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label33)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label15)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label16)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label52)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label55)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.Label56)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.DifferenceMultiplierControl1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.PiControllerControl1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.SlopeLimiterControl_C1)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.MinMaxCtrlAdder)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.MinMaxCtrlBalancelAdder)
        Me.tabpg_ControllerConfiguration.Controls.Add(Me.SR_Control_PWM_Gen)
        Me.tabpg_ControllerConfiguration.Location = New System.Drawing.Point(4, 22)
        Me.tabpg_ControllerConfiguration.Name = "tabpg_ControllerConfiguration"
        Me.tabpg_ControllerConfiguration.Size = New System.Drawing.Size(1112, 649)
        Me.tabpg_ControllerConfiguration.TabIndex = 2
        Me.tabpg_ControllerConfiguration.Text = "Controller configuration"
        '
        'MuxControlAdder2_2
        '
        Me.MuxControlAdder2_2.Location = New System.Drawing.Point(547, 274)
        Me.MuxControlAdder2_2.Name = "MuxControlAdder2_2"
        Me.MuxControlAdder2_2.pbExpandControlButtonVisible = False
        Me.MuxControlAdder2_2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlAdder2_2.pbUserChangedControlSettings = False
        Me.MuxControlAdder2_2.piControlLargeWidth = 200
        Me.MuxControlAdder2_2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 150
        Me.MuxControlAdder2_2.psControlName = "Multiplexer"
        Me.MuxControlAdder2_2.Size = New System.Drawing.Size(200, 25)
        Me.MuxControlAdder2_2.TabIndex = 444
        '
        'MuxControlAdder2_1
        '
        Me.MuxControlAdder2_1.Location = New System.Drawing.Point(547, 213)
        Me.MuxControlAdder2_1.Name = "MuxControlAdder2_1"
        Me.MuxControlAdder2_1.pbExpandControlButtonVisible = False
        Me.MuxControlAdder2_1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlAdder2_1.pbUserChangedControlSettings = False
        Me.MuxControlAdder2_1.piControlLargeWidth = 200
        Me.MuxControlAdder2_1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 150
        Me.MuxControlAdder2_1.psControlName = "Multiplexer"
        Me.MuxControlAdder2_1.Size = New System.Drawing.Size(200, 25)
        Me.MuxControlAdder2_1.TabIndex = 443
        '
        'MuxControlAdder1_2
        '
        Me.MuxControlAdder1_2.Location = New System.Drawing.Point(547, 175)
        Me.MuxControlAdder1_2.Name = "MuxControlAdder1_2"
        Me.MuxControlAdder1_2.pbExpandControlButtonVisible = False
        Me.MuxControlAdder1_2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlAdder1_2.pbUserChangedControlSettings = False
        Me.MuxControlAdder1_2.piControlLargeWidth = 200
        Me.MuxControlAdder1_2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 150
        Me.MuxControlAdder1_2.psControlName = "Multiplexer"
        Me.MuxControlAdder1_2.Size = New System.Drawing.Size(200, 25)
        Me.MuxControlAdder1_2.TabIndex = 453
        '
        'MuxControlAdder1_1
        '
        Me.MuxControlAdder1_1.Location = New System.Drawing.Point(547, 108)
        Me.MuxControlAdder1_1.Name = "MuxControlAdder1_1"
        Me.MuxControlAdder1_1.pbExpandControlButtonVisible = False
        Me.MuxControlAdder1_1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlAdder1_1.pbUserChangedControlSettings = False
        Me.MuxControlAdder1_1.piControlLargeWidth = 200
        Me.MuxControlAdder1_1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 150
        Me.MuxControlAdder1_1.psControlName = "Multiplexer"
        Me.MuxControlAdder1_1.Size = New System.Drawing.Size(200, 25)
        Me.MuxControlAdder1_1.TabIndex = 445
        '
        'muxc_ICM_SR_D63_OptSigSel
        '
        Me.muxc_ICM_SR_D63_OptSigSel.Location = New System.Drawing.Point(720, 545)
        Me.muxc_ICM_SR_D63_OptSigSel.Name = "muxc_ICM_SR_D63_OptSigSel"
        Me.muxc_ICM_SR_D63_OptSigSel.pbExpandControlButtonVisible = False
        Me.muxc_ICM_SR_D63_OptSigSel.pbInvertedOutputCheckBoxVisible = False
        Me.muxc_ICM_SR_D63_OptSigSel.pbUserChangedControlSettings = False
        Me.muxc_ICM_SR_D63_OptSigSel.piControlLargeWidth = 190
        Me.muxc_ICM_SR_D63_OptSigSel.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.muxc_ICM_SR_D63_OptSigSel.psControlName = "Mux_ICM_LastOptOut"
        Me.muxc_ICM_SR_D63_OptSigSel.Size = New System.Drawing.Size(190, 25)
        Me.muxc_ICM_SR_D63_OptSigSel.TabIndex = 691
        '
        'MuxControlBalanceCtrl_2_2
        '
        Me.MuxControlBalanceCtrl_2_2.Location = New System.Drawing.Point(64, 282)
        Me.MuxControlBalanceCtrl_2_2.Name = "MuxControlBalanceCtrl_2_2"
        Me.MuxControlBalanceCtrl_2_2.pbExpandControlButtonVisible = False
        Me.MuxControlBalanceCtrl_2_2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlBalanceCtrl_2_2.pbUserChangedControlSettings = False
        Me.MuxControlBalanceCtrl_2_2.piControlLargeWidth = 190
        Me.MuxControlBalanceCtrl_2_2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlBalanceCtrl_2_2.psControlName = "Multiplexer"
        Me.MuxControlBalanceCtrl_2_2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlBalanceCtrl_2_2.TabIndex = 141
        '
        'MuxControlBalanceCtrl_2_1
        '
        Me.MuxControlBalanceCtrl_2_1.Location = New System.Drawing.Point(64, 221)
        Me.MuxControlBalanceCtrl_2_1.Name = "MuxControlBalanceCtrl_2_1"
        Me.MuxControlBalanceCtrl_2_1.pbExpandControlButtonVisible = False
        Me.MuxControlBalanceCtrl_2_1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlBalanceCtrl_2_1.pbUserChangedControlSettings = False
        Me.MuxControlBalanceCtrl_2_1.piControlLargeWidth = 190
        Me.MuxControlBalanceCtrl_2_1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlBalanceCtrl_2_1.psControlName = "Multiplexer"
        Me.MuxControlBalanceCtrl_2_1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlBalanceCtrl_2_1.TabIndex = 140
        '
        'MuxControlBalanceCtrl_1_2
        '
        Me.MuxControlBalanceCtrl_1_2.Location = New System.Drawing.Point(64, 183)
        Me.MuxControlBalanceCtrl_1_2.Name = "MuxControlBalanceCtrl_1_2"
        Me.MuxControlBalanceCtrl_1_2.pbExpandControlButtonVisible = False
        Me.MuxControlBalanceCtrl_1_2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlBalanceCtrl_1_2.pbUserChangedControlSettings = False
        Me.MuxControlBalanceCtrl_1_2.piControlLargeWidth = 190
        Me.MuxControlBalanceCtrl_1_2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlBalanceCtrl_1_2.psControlName = "Multiplexer"
        Me.MuxControlBalanceCtrl_1_2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlBalanceCtrl_1_2.TabIndex = 192
        '
        'MuxControlBalanceCtrl_1_1
        '
        Me.MuxControlBalanceCtrl_1_1.Location = New System.Drawing.Point(64, 116)
        Me.MuxControlBalanceCtrl_1_1.Name = "MuxControlBalanceCtrl_1_1"
        Me.MuxControlBalanceCtrl_1_1.pbExpandControlButtonVisible = False
        Me.MuxControlBalanceCtrl_1_1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlBalanceCtrl_1_1.pbUserChangedControlSettings = False
        Me.MuxControlBalanceCtrl_1_1.piControlLargeWidth = 190
        Me.MuxControlBalanceCtrl_1_1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlBalanceCtrl_1_1.psControlName = "Multiplexer"
        Me.MuxControlBalanceCtrl_1_1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlBalanceCtrl_1_1.TabIndex = 142
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Black
        Me.Label10.Enabled = False
        Me.Label10.Location = New System.Drawing.Point(166, 33)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(46, 2)
        Me.Label10.TabIndex = 700
        Me.Label10.Text = "Label10"
        '
        'chk_EnDelay
        '
        Me.chk_EnDelay.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_EnDelay.Location = New System.Drawing.Point(213, 22)
        Me.chk_EnDelay.Name = "chk_EnDelay"
        Me.chk_EnDelay.Size = New System.Drawing.Size(80, 23)
        Me.chk_EnDelay.TabIndex = 699
        Me.chk_EnDelay.Text = "Enable Delay"
        Me.chk_EnDelay.UseVisualStyleBackColor = True
        '
        'lbl_10ns
        '
        Me.lbl_10ns.AutoSize = True
        Me.lbl_10ns.Location = New System.Drawing.Point(281, 54)
        Me.lbl_10ns.Name = "lbl_10ns"
        Me.lbl_10ns.Size = New System.Drawing.Size(37, 13)
        Me.lbl_10ns.TabIndex = 698
        Me.lbl_10ns.Text = "*10 ns"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(219, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 13)
        Me.Label6.TabIndex = 697
        Me.Label6.Text = "Delay Value"
        '
        'tbo_USI1HS_DelayVal
        '
        Me.tbo_USI1HS_DelayVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_USI1HS_DelayVal.Location = New System.Drawing.Point(217, 51)
        Me.tbo_USI1HS_DelayVal.Name = "tbo_USI1HS_DelayVal"
        Me.tbo_USI1HS_DelayVal.Size = New System.Drawing.Size(63, 20)
        Me.tbo_USI1HS_DelayVal.TabIndex = 696
        Me.tbo_USI1HS_DelayVal.Text = "1"
        Me.tbo_USI1HS_DelayVal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_ICM_D63_OptSigSel
        '
        Me.lbl_ICM_D63_OptSigSel.AutoSize = True
        Me.lbl_ICM_D63_OptSigSel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_ICM_D63_OptSigSel.Location = New System.Drawing.Point(569, 552)
        Me.lbl_ICM_D63_OptSigSel.Name = "lbl_ICM_D63_OptSigSel"
        Me.lbl_ICM_D63_OptSigSel.Size = New System.Drawing.Size(151, 13)
        Me.lbl_ICM_D63_OptSigSel.TabIndex = 690
        Me.lbl_ICM_D63_OptSigSel.Text = "ICM D63 Optic Signal Selector"
        '
        'lbl_Misc
        '
        Me.lbl_Misc.AutoSize = True
        Me.lbl_Misc.Location = New System.Drawing.Point(549, 531)
        Me.lbl_Misc.Name = "lbl_Misc"
        Me.lbl_Misc.Size = New System.Drawing.Size(74, 13)
        Me.lbl_Misc.TabIndex = 694
        Me.lbl_Misc.Text = "Miscellaneous"
        '
        'lbl_ControllerConfiguration_Misc
        '
        Me.lbl_ControllerConfiguration_Misc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ControllerConfiguration_Misc.Location = New System.Drawing.Point(546, 537)
        Me.lbl_ControllerConfiguration_Misc.Name = "lbl_ControllerConfiguration_Misc"
        Me.lbl_ControllerConfiguration_Misc.Size = New System.Drawing.Size(544, 87)
        Me.lbl_ControllerConfiguration_Misc.TabIndex = 695
        '
        'lvl_SetValue_B_V
        '
        Me.lvl_SetValue_B_V.AutoSize = True
        Me.lvl_SetValue_B_V.Location = New System.Drawing.Point(404, 577)
        Me.lvl_SetValue_B_V.Name = "lvl_SetValue_B_V"
        Me.lvl_SetValue_B_V.Size = New System.Drawing.Size(14, 13)
        Me.lvl_SetValue_B_V.TabIndex = 687
        Me.lvl_SetValue_B_V.Text = "V"
        '
        'lbl_SetValue_A_V
        '
        Me.lbl_SetValue_A_V.AutoSize = True
        Me.lbl_SetValue_A_V.Location = New System.Drawing.Point(404, 553)
        Me.lbl_SetValue_A_V.Name = "lbl_SetValue_A_V"
        Me.lbl_SetValue_A_V.Size = New System.Drawing.Size(14, 13)
        Me.lbl_SetValue_A_V.TabIndex = 686
        Me.lbl_SetValue_A_V.Text = "V"
        '
        'btn_SendSetValueB
        '
        Me.btn_SendSetValueB.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_SendSetValueB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SendSetValueB.Location = New System.Drawing.Point(424, 572)
        Me.btn_SendSetValueB.Name = "btn_SendSetValueB"
        Me.btn_SendSetValueB.Size = New System.Drawing.Size(89, 21)
        Me.btn_SendSetValueB.TabIndex = 685
        Me.btn_SendSetValueB.Text = "Send Value B"
        Me.btn_SendSetValueB.UseVisualStyleBackColor = True
        '
        'btn_SendSetValueA
        '
        Me.btn_SendSetValueA.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_SendSetValueA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SendSetValueA.Location = New System.Drawing.Point(424, 548)
        Me.btn_SendSetValueA.Name = "btn_SendSetValueA"
        Me.btn_SendSetValueA.Size = New System.Drawing.Size(89, 20)
        Me.btn_SendSetValueA.TabIndex = 683
        Me.btn_SendSetValueA.Text = "Send Value A"
        Me.btn_SendSetValueA.UseVisualStyleBackColor = True
        '
        'tbo_SetValueA
        '
        Me.tbo_SetValueA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueA.Location = New System.Drawing.Point(339, 549)
        Me.tbo_SetValueA.Name = "tbo_SetValueA"
        Me.tbo_SetValueA.Size = New System.Drawing.Size(63, 20)
        Me.tbo_SetValueA.TabIndex = 682
        Me.tbo_SetValueA.Text = "0"
        Me.tbo_SetValueA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_SetValueB
        '
        Me.tbo_SetValueB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueB.Location = New System.Drawing.Point(339, 573)
        Me.tbo_SetValueB.Name = "tbo_SetValueB"
        Me.tbo_SetValueB.Size = New System.Drawing.Size(63, 20)
        Me.tbo_SetValueB.TabIndex = 684
        Me.tbo_SetValueB.Text = "0"
        Me.tbo_SetValueB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_SetValueSettingsHeadline
        '
        Me.lbl_SetValueSettingsHeadline.AutoSize = True
        Me.lbl_SetValueSettingsHeadline.Location = New System.Drawing.Point(336, 530)
        Me.lbl_SetValueSettingsHeadline.Name = "lbl_SetValueSettingsHeadline"
        Me.lbl_SetValueSettingsHeadline.Size = New System.Drawing.Size(91, 13)
        Me.lbl_SetValueSettingsHeadline.TabIndex = 688
        Me.lbl_SetValueSettingsHeadline.Text = "Set value settings"
        '
        'lbl_SetValueSettingsRect
        '
        Me.lbl_SetValueSettingsRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_SetValueSettingsRect.Location = New System.Drawing.Point(333, 536)
        Me.lbl_SetValueSettingsRect.Name = "lbl_SetValueSettingsRect"
        Me.lbl_SetValueSettingsRect.Size = New System.Drawing.Size(200, 88)
        Me.lbl_SetValueSettingsRect.TabIndex = 689
        '
        'lbl_BlockingTimeForReclosing
        '
        Me.lbl_BlockingTimeForReclosing.AutoSize = True
        Me.lbl_BlockingTimeForReclosing.Location = New System.Drawing.Point(23, 600)
        Me.lbl_BlockingTimeForReclosing.Name = "lbl_BlockingTimeForReclosing"
        Me.lbl_BlockingTimeForReclosing.Size = New System.Drawing.Size(130, 13)
        Me.lbl_BlockingTimeForReclosing.TabIndex = 677
        Me.lbl_BlockingTimeForReclosing.Text = "Blocking time for reclosing"
        '
        'lbl_BlockingTimeBeforeControllerEnables
        '
        Me.lbl_BlockingTimeBeforeControllerEnables.AutoSize = True
        Me.lbl_BlockingTimeBeforeControllerEnables.Location = New System.Drawing.Point(23, 576)
        Me.lbl_BlockingTimeBeforeControllerEnables.Name = "lbl_BlockingTimeBeforeControllerEnables"
        Me.lbl_BlockingTimeBeforeControllerEnables.Size = New System.Drawing.Size(189, 13)
        Me.lbl_BlockingTimeBeforeControllerEnables.TabIndex = 676
        Me.lbl_BlockingTimeBeforeControllerEnables.Text = "Blocking time before controller enables"
        '
        'lbl_ChargingTimeForTheCapacitorBank
        '
        Me.lbl_ChargingTimeForTheCapacitorBank.AutoSize = True
        Me.lbl_ChargingTimeForTheCapacitorBank.Location = New System.Drawing.Point(23, 552)
        Me.lbl_ChargingTimeForTheCapacitorBank.Name = "lbl_ChargingTimeForTheCapacitorBank"
        Me.lbl_ChargingTimeForTheCapacitorBank.Size = New System.Drawing.Size(178, 13)
        Me.lbl_ChargingTimeForTheCapacitorBank.TabIndex = 679
        Me.lbl_ChargingTimeForTheCapacitorBank.Text = "Charging time for the capacitor bank"
        '
        'lbl_BlockingTimeForReclosingSec
        '
        Me.lbl_BlockingTimeForReclosingSec.AutoSize = True
        Me.lbl_BlockingTimeForReclosingSec.Location = New System.Drawing.Point(285, 600)
        Me.lbl_BlockingTimeForReclosingSec.Name = "lbl_BlockingTimeForReclosingSec"
        Me.lbl_BlockingTimeForReclosingSec.Size = New System.Drawing.Size(27, 13)
        Me.lbl_BlockingTimeForReclosingSec.TabIndex = 678
        Me.lbl_BlockingTimeForReclosingSec.Text = "sec."
        '
        'lbl_BlockingTimeBeforeControllerEnablesSec
        '
        Me.lbl_BlockingTimeBeforeControllerEnablesSec.AutoSize = True
        Me.lbl_BlockingTimeBeforeControllerEnablesSec.Location = New System.Drawing.Point(285, 576)
        Me.lbl_BlockingTimeBeforeControllerEnablesSec.Name = "lbl_BlockingTimeBeforeControllerEnablesSec"
        Me.lbl_BlockingTimeBeforeControllerEnablesSec.Size = New System.Drawing.Size(27, 13)
        Me.lbl_BlockingTimeBeforeControllerEnablesSec.TabIndex = 675
        Me.lbl_BlockingTimeBeforeControllerEnablesSec.Text = "sec."
        '
        'lcl_ChargingTimeForTheCapacitorBankSec
        '
        Me.lcl_ChargingTimeForTheCapacitorBankSec.AutoSize = True
        Me.lcl_ChargingTimeForTheCapacitorBankSec.Location = New System.Drawing.Point(285, 552)
        Me.lcl_ChargingTimeForTheCapacitorBankSec.Name = "lcl_ChargingTimeForTheCapacitorBankSec"
        Me.lcl_ChargingTimeForTheCapacitorBankSec.Size = New System.Drawing.Size(27, 13)
        Me.lcl_ChargingTimeForTheCapacitorBankSec.TabIndex = 674
        Me.lcl_ChargingTimeForTheCapacitorBankSec.Text = "sec."
        '
        'tbo_BlockingTimeForReclosing
        '
        Me.tbo_BlockingTimeForReclosing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_BlockingTimeForReclosing.Location = New System.Drawing.Point(217, 597)
        Me.tbo_BlockingTimeForReclosing.Name = "tbo_BlockingTimeForReclosing"
        Me.tbo_BlockingTimeForReclosing.Size = New System.Drawing.Size(62, 20)
        Me.tbo_BlockingTimeForReclosing.TabIndex = 673
        Me.tbo_BlockingTimeForReclosing.Text = "0"
        Me.tbo_BlockingTimeForReclosing.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_BlockingTimeBeforeControllerEnables
        '
        Me.tbo_BlockingTimeBeforeControllerEnables.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_BlockingTimeBeforeControllerEnables.Location = New System.Drawing.Point(217, 573)
        Me.tbo_BlockingTimeBeforeControllerEnables.Name = "tbo_BlockingTimeBeforeControllerEnables"
        Me.tbo_BlockingTimeBeforeControllerEnables.Size = New System.Drawing.Size(62, 20)
        Me.tbo_BlockingTimeBeforeControllerEnables.TabIndex = 672
        Me.tbo_BlockingTimeBeforeControllerEnables.Text = "0"
        Me.tbo_BlockingTimeBeforeControllerEnables.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ChargingTimeForTheCapacitorBank
        '
        Me.tbo_ChargingTimeForTheCapacitorBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ChargingTimeForTheCapacitorBank.Location = New System.Drawing.Point(217, 549)
        Me.tbo_ChargingTimeForTheCapacitorBank.Name = "tbo_ChargingTimeForTheCapacitorBank"
        Me.tbo_ChargingTimeForTheCapacitorBank.Size = New System.Drawing.Size(62, 20)
        Me.tbo_ChargingTimeForTheCapacitorBank.TabIndex = 671
        Me.tbo_ChargingTimeForTheCapacitorBank.Text = "0"
        Me.tbo_ChargingTimeForTheCapacitorBank.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_TimeSettingsHeadline
        '
        Me.lbl_TimeSettingsHeadline.AutoSize = True
        Me.lbl_TimeSettingsHeadline.Location = New System.Drawing.Point(23, 530)
        Me.lbl_TimeSettingsHeadline.Name = "lbl_TimeSettingsHeadline"
        Me.lbl_TimeSettingsHeadline.Size = New System.Drawing.Size(69, 13)
        Me.lbl_TimeSettingsHeadline.TabIndex = 681
        Me.lbl_TimeSettingsHeadline.Text = "Time settings"
        '
        'lbl_TimeSettingsRect
        '
        Me.lbl_TimeSettingsRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_TimeSettingsRect.Location = New System.Drawing.Point(20, 536)
        Me.lbl_TimeSettingsRect.Name = "lbl_TimeSettingsRect"
        Me.lbl_TimeSettingsRect.Size = New System.Drawing.Size(300, 88)
        Me.lbl_TimeSettingsRect.TabIndex = 680
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(454, 54)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(37, 13)
        Me.Label93.TabIndex = 496
        Me.Label93.Text = "*10 ns"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(1038, 180)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(37, 13)
        Me.Label92.TabIndex = 495
        Me.Label92.Text = "*10 ns"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(961, 198)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(89, 13)
        Me.Label91.TabIndex = 494
        Me.Label91.Text = "Mains max period"
        '
        'tbo_MainSyncMaxPeriod
        '
        Me.tbo_MainSyncMaxPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_MainSyncMaxPeriod.Location = New System.Drawing.Point(974, 176)
        Me.tbo_MainSyncMaxPeriod.Name = "tbo_MainSyncMaxPeriod"
        Me.tbo_MainSyncMaxPeriod.Size = New System.Drawing.Size(63, 20)
        Me.tbo_MainSyncMaxPeriod.TabIndex = 493
        Me.tbo_MainSyncMaxPeriod.Text = "0"
        Me.tbo_MainSyncMaxPeriod.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_Adder2SumOut
        '
        Me.lbl_Adder2SumOut.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_Adder2SumOut.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Adder2SumOut.Location = New System.Drawing.Point(738, 300)
        Me.lbl_Adder2SumOut.Name = "lbl_Adder2SumOut"
        Me.lbl_Adder2SumOut.Size = New System.Drawing.Size(65, 21)
        Me.lbl_Adder2SumOut.TabIndex = 492
        Me.lbl_Adder2SumOut.Text = "- - -"
        Me.lbl_Adder2SumOut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Adder1SumOut
        '
        Me.lbl_Adder1SumOut.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_Adder1SumOut.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Adder1SumOut.Location = New System.Drawing.Point(741, 148)
        Me.lbl_Adder1SumOut.Name = "lbl_Adder1SumOut"
        Me.lbl_Adder1SumOut.Size = New System.Drawing.Size(65, 21)
        Me.lbl_Adder1SumOut.TabIndex = 491
        Me.lbl_Adder1SumOut.Text = "- - -"
        Me.lbl_Adder1SumOut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_balanceAdder1_out
        '
        Me.lbl_balanceAdder1_out.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_balanceAdder1_out.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_balanceAdder1_out.Location = New System.Drawing.Point(233, 156)
        Me.lbl_balanceAdder1_out.Name = "lbl_balanceAdder1_out"
        Me.lbl_balanceAdder1_out.Size = New System.Drawing.Size(65, 21)
        Me.lbl_balanceAdder1_out.TabIndex = 490
        Me.lbl_balanceAdder1_out.Text = "- - -"
        Me.lbl_balanceAdder1_out.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_balanceAdder2_out
        '
        Me.lbl_balanceAdder2_out.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_balanceAdder2_out.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_balanceAdder2_out.Location = New System.Drawing.Point(230, 309)
        Me.lbl_balanceAdder2_out.Name = "lbl_balanceAdder2_out"
        Me.lbl_balanceAdder2_out.Size = New System.Drawing.Size(65, 21)
        Me.lbl_balanceAdder2_out.TabIndex = 489
        Me.lbl_balanceAdder2_out.Text = "- - -"
        Me.lbl_balanceAdder2_out.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label86
        '
        Me.Label86.BackColor = System.Drawing.Color.Black
        Me.Label86.Enabled = False
        Me.Label86.Location = New System.Drawing.Point(892, 200)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(2, 23)
        Me.Label86.TabIndex = 488
        Me.Label86.Text = "Label86"
        '
        'chk_SourceThreePhaseSyncIsInternal
        '
        Me.chk_SourceThreePhaseSyncIsInternal.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_SourceThreePhaseSyncIsInternal.Location = New System.Drawing.Point(840, 165)
        Me.chk_SourceThreePhaseSyncIsInternal.Name = "chk_SourceThreePhaseSyncIsInternal"
        Me.chk_SourceThreePhaseSyncIsInternal.Size = New System.Drawing.Size(109, 36)
        Me.chk_SourceThreePhaseSyncIsInternal.TabIndex = 486
        Me.chk_SourceThreePhaseSyncIsInternal.Text = "External Three-Phase-Sync"
        Me.chk_SourceThreePhaseSyncIsInternal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_SourceThreePhaseSyncIsInternal.UseVisualStyleBackColor = True
        '
        'Label79
        '
        Me.Label79.BackColor = System.Drawing.Color.Black
        Me.Label79.Enabled = False
        Me.Label79.Location = New System.Drawing.Point(543, 222)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(8, 2)
        Me.Label79.TabIndex = 483
        Me.Label79.Text = "Label79"
        '
        'Label78
        '
        Me.Label78.BackColor = System.Drawing.Color.Black
    End Sub

End Class
End Namespace
