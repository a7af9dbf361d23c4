Namespace Power_Config_Advanced
Partial Class frm_TS1MU1PortA_7_1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.lbl_ComparatorModuleSetPosThresholdValue7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleSetPosThresholdValue7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleSetPosThresholdValue7.Location = New System.Drawing.Point(658, 371)
        Me.lbl_ComparatorModuleSetPosThresholdValue7.Name = "lbl_ComparatorModuleSetPosThresholdValue7"
        Me.lbl_ComparatorModuleSetPosThresholdValue7.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleSetPosThresholdValue7.TabIndex = 380
        Me.lbl_ComparatorModuleSetPosThresholdValue7.Text = " - - - "
        Me.lbl_ComparatorModuleSetPosThresholdValue7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleSetPosThresholdValue6
        '
        Me.lbl_ComparatorModuleSetPosThresholdValue6.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModuleSetPosThresholdValue6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleSetPosThresholdValue6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleSetPosThresholdValue6.Location = New System.Drawing.Point(590, 371)
        Me.lbl_ComparatorModuleSetPosThresholdValue6.Name = "lbl_ComparatorModuleSetPosThresholdValue6"
        Me.lbl_ComparatorModuleSetPosThresholdValue6.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleSetPosThresholdValue6.TabIndex = 379
        Me.lbl_ComparatorModuleSetPosThresholdValue6.Text = " - - - "
        Me.lbl_ComparatorModuleSetPosThresholdValue6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModulePosThresholdValue7
        '
        Me.lbl_ComparatorModulePosThresholdValue7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModulePosThresholdValue7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModulePosThresholdValue7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModulePosThresholdValue7.Location = New System.Drawing.Point(658, 343)
        Me.lbl_ComparatorModulePosThresholdValue7.Name = "lbl_ComparatorModulePosThresholdValue7"
        Me.lbl_ComparatorModulePosThresholdValue7.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModulePosThresholdValue7.TabIndex = 378
        Me.lbl_ComparatorModulePosThresholdValue7.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdValue7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModulePosThresholdValue6
        '
        Me.lbl_ComparatorModulePosThresholdValue6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModulePosThresholdValue6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModulePosThresholdValue6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModulePosThresholdValue6.Location = New System.Drawing.Point(590, 342)
        Me.lbl_ComparatorModulePosThresholdValue6.Name = "lbl_ComparatorModulePosThresholdValue6"
        Me.lbl_ComparatorModulePosThresholdValue6.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModulePosThresholdValue6.TabIndex = 377
        Me.lbl_ComparatorModulePosThresholdValue6.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdValue6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Location = New System.Drawing.Point(658, 324)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 16)
        Me.Label9.TabIndex = 376
        Me.Label9.Text = "CH 7"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Location = New System.Drawing.Point(590, 324)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 16)
        Me.Label7.TabIndex = 375
        Me.Label7.Text = "CH 6"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_LabelChannel7
        '
        Me.lbl_LabelChannel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_LabelChannel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_LabelChannel7.Location = New System.Drawing.Point(658, 305)
        Me.lbl_LabelChannel7.Name = "lbl_LabelChannel7"
        Me.lbl_LabelChannel7.Size = New System.Drawing.Size(65, 16)
        Me.lbl_LabelChannel7.TabIndex = 374
        Me.lbl_LabelChannel7.Text = "- - -"
        Me.lbl_LabelChannel7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_LabelChannel6
        '
        Me.lbl_LabelChannel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_LabelChannel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_LabelChannel6.Location = New System.Drawing.Point(590, 306)
        Me.lbl_LabelChannel6.Name = "lbl_LabelChannel6"
        Me.lbl_LabelChannel6.Size = New System.Drawing.Size(65, 16)
        Me.lbl_LabelChannel6.TabIndex = 372
        Me.lbl_LabelChannel6.Text = "- - -"
        Me.lbl_LabelChannel6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_HS_Ch1
        '
        Me.lbl_HS_Ch1.Location = New System.Drawing.Point(734, 99)
        Me.lbl_HS_Ch1.Name = "lbl_HS_Ch1"
        Me.lbl_HS_Ch1.Size = New System.Drawing.Size(61, 16)
        Me.lbl_HS_Ch1.TabIndex = 370
        Me.lbl_HS_Ch1.Text = "HS Ch 1"
        '
        'lbl_HS_Ch2
        '
        Me.lbl_HS_Ch2.Location = New System.Drawing.Point(797, 99)
        Me.lbl_HS_Ch2.Name = "lbl_HS_Ch2"
        Me.lbl_HS_Ch2.Size = New System.Drawing.Size(61, 16)
        Me.lbl_HS_Ch2.TabIndex = 369
        Me.lbl_HS_Ch2.Text = "HS Ch 2"
        '
        'lbl_CompCh1onLyOut
        '
        Me.lbl_CompCh1onLyOut.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_CompCh1onLyOut.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_CompCh1onLyOut.Location = New System.Drawing.Point(864, 79)
        Me.lbl_CompCh1onLyOut.Name = "lbl_CompCh1onLyOut"
        Me.lbl_CompCh1onLyOut.Size = New System.Drawing.Size(64, 16)
        Me.lbl_CompCh1onLyOut.TabIndex = 368
        Me.lbl_CompCh1onLyOut.Text = "CH 1"
        Me.lbl_CompCh1onLyOut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_CompCh3onLyOut
        '
        Me.lbl_CompCh3onLyOut.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_CompCh3onLyOut.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_CompCh3onLyOut.Location = New System.Drawing.Point(935, 79)
        Me.lbl_CompCh3onLyOut.Name = "lbl_CompCh3onLyOut"
        Me.lbl_CompCh3onLyOut.Size = New System.Drawing.Size(65, 16)
        Me.lbl_CompCh3onLyOut.TabIndex = 367
        Me.lbl_CompCh3onLyOut.Text = "CH 3"
        Me.lbl_CompCh3onLyOut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_CompCh5onLyOut
        '
        Me.lbl_CompCh5onLyOut.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_CompCh5onLyOut.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_CompCh5onLyOut.Location = New System.Drawing.Point(1006, 79)
        Me.lbl_CompCh5onLyOut.Name = "lbl_CompCh5onLyOut"
        Me.lbl_CompCh5onLyOut.Size = New System.Drawing.Size(65, 16)
        Me.lbl_CompCh5onLyOut.TabIndex = 366
        Me.lbl_CompCh5onLyOut.Text = "CH 5"
        Me.lbl_CompCh5onLyOut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_CompCh7onLyOut
        '
        Me.lbl_CompCh7onLyOut.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_CompCh7onLyOut.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_CompCh7onLyOut.Location = New System.Drawing.Point(989, 126)
        Me.lbl_CompCh7onLyOut.Name = "lbl_CompCh7onLyOut"
        Me.lbl_CompCh7onLyOut.Size = New System.Drawing.Size(65, 16)
        Me.lbl_CompCh7onLyOut.TabIndex = 365
        Me.lbl_CompCh7onLyOut.Text = "CH 7"
        Me.lbl_CompCh7onLyOut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_CompCh6onLyOut
        '
        Me.lbl_CompCh6onLyOut.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_CompCh6onLyOut.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_CompCh6onLyOut.Location = New System.Drawing.Point(1006, 210)
        Me.lbl_CompCh6onLyOut.Name = "lbl_CompCh6onLyOut"
        Me.lbl_CompCh6onLyOut.Size = New System.Drawing.Size(65, 16)
        Me.lbl_CompCh6onLyOut.TabIndex = 364
        Me.lbl_CompCh6onLyOut.Text = "CH 6"
        Me.lbl_CompCh6onLyOut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_HS_Ch4
        '
        Me.lbl_HS_Ch4.Location = New System.Drawing.Point(797, 191)
        Me.lbl_HS_Ch4.Name = "lbl_HS_Ch4"
        Me.lbl_HS_Ch4.Size = New System.Drawing.Size(61, 16)
        Me.lbl_HS_Ch4.TabIndex = 363
        Me.lbl_HS_Ch4.Text = "HS Ch 4"
        '
        'lbl_CompCh4onLyOut
        '
        Me.lbl_CompCh4onLyOut.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_CompCh4onLyOut.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_CompCh4onLyOut.Location = New System.Drawing.Point(935, 211)
        Me.lbl_CompCh4onLyOut.Name = "lbl_CompCh4onLyOut"
        Me.lbl_CompCh4onLyOut.Size = New System.Drawing.Size(65, 16)
        Me.lbl_CompCh4onLyOut.TabIndex = 362
        Me.lbl_CompCh4onLyOut.Text = "CH 4"
        Me.lbl_CompCh4onLyOut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_CompCh2onLyOut
        '
        Me.lbl_CompCh2onLyOut.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_CompCh2onLyOut.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_CompCh2onLyOut.Location = New System.Drawing.Point(864, 212)
        Me.lbl_CompCh2onLyOut.Name = "lbl_CompCh2onLyOut"
        Me.lbl_CompCh2onLyOut.Size = New System.Drawing.Size(65, 16)
        Me.lbl_CompCh2onLyOut.TabIndex = 361
        Me.lbl_CompCh2onLyOut.Text = "CH 2"
        Me.lbl_CompCh2onLyOut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_CopySerialNumbersAndModuleMDSToClipboard
        '
        Me.btn_CopySerialNumbersAndModuleMDSToClipboard.Location = New System.Drawing.Point(938, 545)
        Me.btn_CopySerialNumbersAndModuleMDSToClipboard.Name = "btn_CopySerialNumbersAndModuleMDSToClipboard"
        Me.btn_CopySerialNumbersAndModuleMDSToClipboard.Size = New System.Drawing.Size(157, 42)
        Me.btn_CopySerialNumbersAndModuleMDSToClipboard.TabIndex = 360
        Me.btn_CopySerialNumbersAndModuleMDSToClipboard.Text = "Copy serial numbers and module MDS to clipboard"
        Me.btn_CopySerialNumbersAndModuleMDSToClipboard.UseVisualStyleBackColor = True
        '
        'lbl_mV
        '
        Me.lbl_mV.AutoSize = True
        Me.lbl_mV.Location = New System.Drawing.Point(832, 348)
        Me.lbl_mV.Name = "lbl_mV"
        Me.lbl_mV.Size = New System.Drawing.Size(22, 13)
        Me.lbl_mV.TabIndex = 342
        Me.lbl_mV.Text = "mV"
        '
        'tbo_FieldToleranceBand
        '
        Me.tbo_FieldToleranceBand.Location = New System.Drawing.Point(794, 345)
        Me.tbo_FieldToleranceBand.Name = "tbo_FieldToleranceBand"
        Me.tbo_FieldToleranceBand.Size = New System.Drawing.Size(37, 20)
        Me.tbo_FieldToleranceBand.TabIndex = 340
        Me.tbo_FieldToleranceBand.Text = "50"
        Me.tbo_FieldToleranceBand.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Tolerance
        '
        Me.lbl_Tolerance.AutoSize = True
        Me.lbl_Tolerance.Location = New System.Drawing.Point(724, 348)
        Me.lbl_Tolerance.Name = "lbl_Tolerance"
        Me.lbl_Tolerance.Size = New System.Drawing.Size(70, 13)
        Me.lbl_Tolerance.TabIndex = 341
        Me.lbl_Tolerance.Text = "Tolerance + -"
        '
        'tbo_ExpectedExtensionModuleSN_X28
        '
        Me.tbo_ExpectedExtensionModuleSN_X28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ExpectedExtensionModuleSN_X28.Location = New System.Drawing.Point(794, 542)
        Me.tbo_ExpectedExtensionModuleSN_X28.Name = "tbo_ExpectedExtensionModuleSN_X28"
        Me.tbo_ExpectedExtensionModuleSN_X28.Size = New System.Drawing.Size(65, 20)
        Me.tbo_ExpectedExtensionModuleSN_X28.TabIndex = 359
        Me.tbo_ExpectedExtensionModuleSN_X28.Text = "- - -"
        Me.tbo_ExpectedExtensionModuleSN_X28.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ExpectedExtensionModuleSN_X25
        '
        Me.tbo_ExpectedExtensionModuleSN_X25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ExpectedExtensionModuleSN_X25.Location = New System.Drawing.Point(726, 542)
        Me.tbo_ExpectedExtensionModuleSN_X25.Name = "tbo_ExpectedExtensionModuleSN_X25"
        Me.tbo_ExpectedExtensionModuleSN_X25.Size = New System.Drawing.Size(65, 20)
        Me.tbo_ExpectedExtensionModuleSN_X25.TabIndex = 358
        Me.tbo_ExpectedExtensionModuleSN_X25.Text = "- - -"
        Me.tbo_ExpectedExtensionModuleSN_X25.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_ExtModID_X25
        '
        Me.lbl_ExtModID_X25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lbl_ExtModID_X25.Location = New System.Drawing.Point(721, 497)
        Me.lbl_ExtModID_X25.Name = "lbl_ExtModID_X25"
        Me.lbl_ExtModID_X25.Size = New System.Drawing.Size(74, 15)
        Me.lbl_ExtModID_X25.TabIndex = 357
        Me.lbl_ExtModID_X25.Text = "ExtM ID X25"
        Me.lbl_ExtModID_X25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ExtesnionModuleSN_X25
        '
        Me.lbl_ExtesnionModuleSN_X25.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ExtesnionModuleSN_X25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ExtesnionModuleSN_X25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ExtesnionModuleSN_X25.Location = New System.Drawing.Point(726, 519)
        Me.lbl_ExtesnionModuleSN_X25.Name = "lbl_ExtesnionModuleSN_X25"
        Me.lbl_ExtesnionModuleSN_X25.Size = New System.Drawing.Size(65, 20)
        Me.lbl_ExtesnionModuleSN_X25.TabIndex = 356
        Me.lbl_ExtesnionModuleSN_X25.Text = " - - - "
        Me.lbl_ExtesnionModuleSN_X25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ExtModID_X28
        '
        Me.lbl_ExtModID_X28.Location = New System.Drawing.Point(791, 497)
        Me.lbl_ExtModID_X28.Name = "lbl_ExtModID_X28"
        Me.lbl_ExtModID_X28.Size = New System.Drawing.Size(70, 14)
        Me.lbl_ExtModID_X28.TabIndex = 355
        Me.lbl_ExtModID_X28.Text = "ExtM ID X28"
        Me.lbl_ExtModID_X28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_MigrateReadModuleSNIntoExpectedModuleSN
        '
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.Location = New System.Drawing.Point(250, 566)
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.Name = "btn_MigrateReadModuleSNIntoExpectedModuleSN"
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.Size = New System.Drawing.Size(678, 21)
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.TabIndex = 353
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.Text = "Migrate read module s/n into expected module s/n"
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.UseVisualStyleBackColor = True
        '
        'lbl_ExtesnionModuleSN_X28
        '
        Me.lbl_ExtesnionModuleSN_X28.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ExtesnionModuleSN_X28.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ExtesnionModuleSN_X28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ExtesnionModuleSN_X28.Location = New System.Drawing.Point(794, 519)
        Me.lbl_ExtesnionModuleSN_X28.Name = "lbl_ExtesnionModuleSN_X28"
        Me.lbl_ExtesnionModuleSN_X28.Size = New System.Drawing.Size(65, 20)
        Me.lbl_ExtesnionModuleSN_X28.TabIndex = 354
        Me.lbl_ExtesnionModuleSN_X28.Text = " - - - "
        Me.lbl_ExtesnionModuleSN_X28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_LabelChannel5
        '
        Me.lbl_LabelChannel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_LabelChannel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_LabelChannel5.Location = New System.Drawing.Point(522, 306)
        Me.lbl_LabelChannel5.Name = "lbl_LabelChannel5"
        Me.lbl_LabelChannel5.Size = New System.Drawing.Size(65, 16)
        Me.lbl_LabelChannel5.TabIndex = 352
        Me.lbl_LabelChannel5.Text = "- - -"
        Me.lbl_LabelChannel5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_LabelChannel4
        '
        Me.lbl_LabelChannel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_LabelChannel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_LabelChannel4.Location = New System.Drawing.Point(454, 306)
        Me.lbl_LabelChannel4.Name = "lbl_LabelChannel4"
        Me.lbl_LabelChannel4.Size = New System.Drawing.Size(65, 16)
        Me.lbl_LabelChannel4.TabIndex = 351
        Me.lbl_LabelChannel4.Text = "- - -"
        Me.lbl_LabelChannel4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_LabelChannel3
        '
        Me.lbl_LabelChannel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_LabelChannel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_LabelChannel3.Location = New System.Drawing.Point(386, 306)
        Me.lbl_LabelChannel3.Name = "lbl_LabelChannel3"
        Me.lbl_LabelChannel3.Size = New System.Drawing.Size(65, 16)
        Me.lbl_LabelChannel3.TabIndex = 350
        Me.lbl_LabelChannel3.Text = "- - -"
        Me.lbl_LabelChannel3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_LabelChannel2
        '
        Me.lbl_LabelChannel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_LabelChannel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_LabelChannel2.Location = New System.Drawing.Point(318, 306)
        Me.lbl_LabelChannel2.Name = "lbl_LabelChannel2"
        Me.lbl_LabelChannel2.Size = New System.Drawing.Size(65, 16)
        Me.lbl_LabelChannel2.TabIndex = 349
        Me.lbl_LabelChannel2.Text = "- - -"
        Me.lbl_LabelChannel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_LabelChannel1
        '
        Me.lbl_LabelChannel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_LabelChannel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_LabelChannel1.Location = New System.Drawing.Point(250, 306)
        Me.lbl_LabelChannel1.Name = "lbl_LabelChannel1"
        Me.lbl_LabelChannel1.Size = New System.Drawing.Size(65, 16)
        Me.lbl_LabelChannel1.TabIndex = 348
        Me.lbl_LabelChannel1.Text = "- - -"
        Me.lbl_LabelChannel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_CompCh5
        '
        Me.lbl_CompCh5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_CompCh5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_CompCh5.Location = New System.Drawing.Point(522, 323)
        Me.lbl_CompCh5.Name = "lbl_CompCh5"
        Me.lbl_CompCh5.Size = New System.Drawing.Size(65, 16)
        Me.lbl_CompCh5.TabIndex = 347
        Me.lbl_CompCh5.Text = "CH 5"
        Me.lbl_CompCh5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_CompCh4
        '
        Me.lbl_CompCh4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_CompCh4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_CompCh4.Location = New System.Drawing.Point(454, 322)
        Me.lbl_CompCh4.Name = "lbl_CompCh4"
        Me.lbl_CompCh4.Size = New System.Drawing.Size(65, 16)
        Me.lbl_CompCh4.TabIndex = 346
        Me.lbl_CompCh4.Text = "CH 4"
        Me.lbl_CompCh4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_CompCh3
        '
        Me.lbl_CompCh3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_CompCh3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_CompCh3.Location = New System.Drawing.Point(386, 322)
        Me.lbl_CompCh3.Name = "lbl_CompCh3"
        Me.lbl_CompCh3.Size = New System.Drawing.Size(65, 16)
        Me.lbl_CompCh3.TabIndex = 345
        Me.lbl_CompCh3.Text = "CH 3"
        Me.lbl_CompCh3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_CompCh2
        '
        Me.lbl_CompCh2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_CompCh2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_CompCh2.Location = New System.Drawing.Point(318, 322)
        Me.lbl_CompCh2.Name = "lbl_CompCh2"
        Me.lbl_CompCh2.Size = New System.Drawing.Size(65, 16)
        Me.lbl_CompCh2.TabIndex = 344
        Me.lbl_CompCh2.Text = "CH 2"
        Me.lbl_CompCh2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_CompCh1
        '
        Me.lbl_CompCh1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_CompCh1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_CompCh1.Location = New System.Drawing.Point(250, 323)
        Me.lbl_CompCh1.Name = "lbl_CompCh1"
        Me.lbl_CompCh1.Size = New System.Drawing.Size(64, 16)
        Me.lbl_CompCh1.TabIndex = 343
        Me.lbl_CompCh1.Text = "CH 1"
        Me.lbl_CompCh1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ExpectedNegThr
        '
        Me.lbl_ExpectedNegThr.Location = New System.Drawing.Point(143, 435)
        Me.lbl_ExpectedNegThr.Name = "lbl_ExpectedNegThr"
        Me.lbl_ExpectedNegThr.Size = New System.Drawing.Size(106, 16)
        Me.lbl_ExpectedNegThr.TabIndex = 339
        Me.lbl_ExpectedNegThr.Text = "Exp. neg. threshold"
        '
        'lbl_ComparatorModuleSetNegThresholdValue4
        '
        Me.lbl_ComparatorModuleSetNegThresholdValue4.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModuleSetNegThresholdValue4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleSetNegThresholdValue4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleSetNegThresholdValue4.Location = New System.Drawing.Point(454, 428)
        Me.lbl_ComparatorModuleSetNegThresholdValue4.Name = "lbl_ComparatorModuleSetNegThresholdValue4"
        Me.lbl_ComparatorModuleSetNegThresholdValue4.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleSetNegThresholdValue4.TabIndex = 338
        Me.lbl_ComparatorModuleSetNegThresholdValue4.Text = " - - - "
        Me.lbl_ComparatorModuleSetNegThresholdValue4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleSetNegThresholdValue3
        '
        Me.lbl_ComparatorModuleSetNegThresholdValue3.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModuleSetNegThresholdValue3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleSetNegThresholdValue3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleSetNegThresholdValue3.Location = New System.Drawing.Point(386, 428)
        Me.lbl_ComparatorModuleSetNegThresholdValue3.Name = "lbl_ComparatorModuleSetNegThresholdValue3"
        Me.lbl_ComparatorModuleSetNegThresholdValue3.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleSetNegThresholdValue3.TabIndex = 337
        Me.lbl_ComparatorModuleSetNegThresholdValue3.Text = " - - - "
        Me.lbl_ComparatorModuleSetNegThresholdValue3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleSetNegThresholdValue2
        '
        Me.lbl_ComparatorModuleSetNegThresholdValue2.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModuleSetNegThresholdValue2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleSetNegThresholdValue2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleSetNegThresholdValue2.Location = New System.Drawing.Point(318, 428)
        Me.lbl_ComparatorModuleSetNegThresholdValue2.Name = "lbl_ComparatorModuleSetNegThresholdValue2"
        Me.lbl_ComparatorModuleSetNegThresholdValue2.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleSetNegThresholdValue2.TabIndex = 336
        Me.lbl_ComparatorModuleSetNegThresholdValue2.Text = " - - - "
        Me.lbl_ComparatorModuleSetNegThresholdValue2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleSetNegThresholdValue1
        '
        Me.lbl_ComparatorModuleSetNegThresholdValue1.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModuleSetNegThresholdValue1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleSetNegThresholdValue1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleSetNegThresholdValue1.Location = New System.Drawing.Point(250, 428)
        Me.lbl_ComparatorModuleSetNegThresholdValue1.Name = "lbl_ComparatorModuleSetNegThresholdValue1"
        Me.lbl_ComparatorModuleSetNegThresholdValue1.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleSetNegThresholdValue1.TabIndex = 335
        Me.lbl_ComparatorModuleSetNegThresholdValue1.Text = " - - - "
        Me.lbl_ComparatorModuleSetNegThresholdValue1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ExpectedPosThr
        '
        Me.lbl_ExpectedPosThr.Location = New System.Drawing.Point(143, 378)
        Me.lbl_ExpectedPosThr.Name = "lbl_ExpectedPosThr"
        Me.lbl_ExpectedPosThr.Size = New System.Drawing.Size(106, 16)
        Me.lbl_ExpectedPosThr.TabIndex = 334
        Me.lbl_ExpectedPosThr.Text = "Exp. pos. threshold"
        '
        'lbl_ComparatorModuleSetPosThresholdValue4
        '
        Me.lbl_ComparatorModuleSetPosThresholdValue4.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModuleSetPosThresholdValue4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleSetPosThresholdValue4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleSetPosThresholdValue4.Location = New System.Drawing.Point(454, 371)
        Me.lbl_ComparatorModuleSetPosThresholdValue4.Name = "lbl_ComparatorModuleSetPosThresholdValue4"
        Me.lbl_ComparatorModuleSetPosThresholdValue4.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleSetPosThresholdValue4.TabIndex = 333
        Me.lbl_ComparatorModuleSetPosThresholdValue4.Text = " - - - "
        Me.lbl_ComparatorModuleSetPosThresholdValue4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleSetPosThresholdValue3
        '
        Me.lbl_ComparatorModuleSetPosThresholdValue3.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModuleSetPosThresholdValue3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleSetPosThresholdValue3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleSetPosThresholdValue3.Location = New System.Drawing.Point(386, 371)
        Me.lbl_ComparatorModuleSetPosThresholdValue3.Name = "lbl_ComparatorModuleSetPosThresholdValue3"
        Me.lbl_ComparatorModuleSetPosThresholdValue3.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleSetPosThresholdValue3.TabIndex = 332
        Me.lbl_ComparatorModuleSetPosThresholdValue3.Text = " - - - "
        Me.lbl_ComparatorModuleSetPosThresholdValue3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleSetPosThresholdValue2
        '
        Me.lbl_ComparatorModuleSetPosThresholdValue2.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModuleSetPosThresholdValue2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleSetPosThresholdValue2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleSetPosThresholdValue2.Location = New System.Drawing.Point(318, 371)
        Me.lbl_ComparatorModuleSetPosThresholdValue2.Name = "lbl_ComparatorModuleSetPosThresholdValue2"
        Me.lbl_ComparatorModuleSetPosThresholdValue2.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleSetPosThresholdValue2.TabIndex = 331
        Me.lbl_ComparatorModuleSetPosThresholdValue2.Text = " - - - "
        Me.lbl_ComparatorModuleSetPosThresholdValue2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleSetPosThresholdValue1
        '
        Me.lbl_ComparatorModuleSetPosThresholdValue1.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModuleSetPosThresholdValue1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleSetPosThresholdValue1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleSetPosThresholdValue1.Location = New System.Drawing.Point(250, 371)
        Me.lbl_ComparatorModuleSetPosThresholdValue1.Name = "lbl_ComparatorModuleSetPosThresholdValue1"
        Me.lbl_ComparatorModuleSetPosThresholdValue1.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleSetPosThresholdValue1.TabIndex = 330
        Me.lbl_ComparatorModuleSetPosThresholdValue1.Text = " - - - "
        Me.lbl_ComparatorModuleSetPosThresholdValue1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleSetPosThresholdValue5
        '
        Me.lbl_ComparatorModuleSetPosThresholdValue5.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModuleSetPosThresholdValue5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleSetPosThresholdValue5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleSetPosThresholdValue5.Location = New System.Drawing.Point(522, 371)
        Me.lbl_ComparatorModuleSetPosThresholdValue5.Name = "lbl_ComparatorModuleSetPosThresholdValue5"
        Me.lbl_ComparatorModuleSetPosThresholdValue5.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleSetPosThresholdValue5.TabIndex = 329
        Me.lbl_ComparatorModuleSetPosThresholdValue5.Text = " - - - "
        Me.lbl_ComparatorModuleSetPosThresholdValue5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbo_ExpectedComparatorModuleSN5
        '
        Me.tbo_ExpectedComparatorModuleSN5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ExpectedComparatorModuleSN5.Location = New System.Drawing.Point(522, 542)
        Me.tbo_ExpectedComparatorModuleSN5.Name = "tbo_ExpectedComparatorModuleSN5"
        Me.tbo_ExpectedComparatorModuleSN5.Size = New System.Drawing.Size(65, 20)
        Me.tbo_ExpectedComparatorModuleSN5.TabIndex = 328
        Me.tbo_ExpectedComparatorModuleSN5.Text = "- - -"
        Me.tbo_ExpectedComparatorModuleSN5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ExpectedComparatorModuleSN4
        '
        Me.tbo_ExpectedComparatorModuleSN4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ExpectedComparatorModuleSN4.Location = New System.Drawing.Point(454, 542)
        Me.tbo_ExpectedComparatorModuleSN4.Name = "tbo_ExpectedComparatorModuleSN4"
        Me.tbo_ExpectedComparatorModuleSN4.Size = New System.Drawing.Size(65, 20)
        Me.tbo_ExpectedComparatorModuleSN4.TabIndex = 327
        Me.tbo_ExpectedComparatorModuleSN4.Text = "- - -"
        Me.tbo_ExpectedComparatorModuleSN4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ExpectedComparatorModuleSN3
        '
        Me.tbo_ExpectedComparatorModuleSN3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ExpectedComparatorModuleSN3.Location = New System.Drawing.Point(386, 542)
        Me.tbo_ExpectedComparatorModuleSN3.Name = "tbo_ExpectedComparatorModuleSN3"
        Me.tbo_ExpectedComparatorModuleSN3.Size = New System.Drawing.Size(65, 20)
        Me.tbo_ExpectedComparatorModuleSN3.TabIndex = 326
        Me.tbo_ExpectedComparatorModuleSN3.Text = "- - -"
        Me.tbo_ExpectedComparatorModuleSN3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ExpectedComparatorModuleSN2
        '
        Me.tbo_ExpectedComparatorModuleSN2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ExpectedComparatorModuleSN2.Location = New System.Drawing.Point(318, 542)
        Me.tbo_ExpectedComparatorModuleSN2.Name = "tbo_ExpectedComparatorModuleSN2"
        Me.tbo_ExpectedComparatorModuleSN2.Size = New System.Drawing.Size(65, 20)
        Me.tbo_ExpectedComparatorModuleSN2.TabIndex = 325
        Me.tbo_ExpectedComparatorModuleSN2.Text = "- - -"
        Me.tbo_ExpectedComparatorModuleSN2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ExpectedComparatorModuleSN1
        '
        Me.tbo_ExpectedComparatorModuleSN1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ExpectedComparatorModuleSN1.Location = New System.Drawing.Point(250, 542)
        Me.tbo_ExpectedComparatorModuleSN1.Name = "tbo_ExpectedComparatorModuleSN1"
        Me.tbo_ExpectedComparatorModuleSN1.Size = New System.Drawing.Size(65, 20)
        Me.tbo_ExpectedComparatorModuleSN1.TabIndex = 324
        Me.tbo_ExpectedComparatorModuleSN1.Text = "- - -"
        Me.tbo_ExpectedComparatorModuleSN1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_ExpSerialNumbers
        '
        Me.lbl_ExpSerialNumbers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ExpSerialNumbers.Location = New System.Drawing.Point(143, 545)
        Me.lbl_ExpSerialNumbers.Name = "lbl_ExpSerialNumbers"
        Me.lbl_ExpSerialNumbers.Size = New System.Drawing.Size(106, 16)
        Me.lbl_ExpSerialNumbers.TabIndex = 323
        Me.lbl_ExpSerialNumbers.Text = "Exp. module s/n"
        '
        'lbl_ReadSerialNumbers
        '
        Me.lbl_ReadSerialNumbers.Location = New System.Drawing.Point(143, 523)
        Me.lbl_ReadSerialNumbers.Name = "lbl_ReadSerialNumbers"
        Me.lbl_ReadSerialNumbers.Size = New System.Drawing.Size(106, 16)
        Me.lbl_ReadSerialNumbers.TabIndex = 322
        Me.lbl_ReadSerialNumbers.Text = "Read module s/n"
        '
        'lbl_ComparatorModuleSN4
        '
        Me.lbl_ComparatorModuleSN4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleSN4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleSN4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleSN4.Location = New System.Drawing.Point(454, 519)
        Me.lbl_ComparatorModuleSN4.Name = "lbl_ComparatorModuleSN4"
        Me.lbl_ComparatorModuleSN4.Size = New System.Drawing.Size(65, 20)
        Me.lbl_ComparatorModuleSN4.TabIndex = 321
        Me.lbl_ComparatorModuleSN4.Text = " - - - "
        Me.lbl_ComparatorModuleSN4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleSN2
        '
        Me.lbl_ComparatorModuleSN2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleSN2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleSN2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleSN2.Location = New System.Drawing.Point(318, 519)
        Me.lbl_ComparatorModuleSN2.Name = "lbl_ComparatorModuleSN2"
        Me.lbl_ComparatorModuleSN2.Size = New System.Drawing.Size(65, 20)
        Me.lbl_ComparatorModuleSN2.TabIndex = 320
        Me.lbl_ComparatorModuleSN2.Text = " - - - "
        Me.lbl_ComparatorModuleSN2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleSN3
        '
        Me.lbl_ComparatorModuleSN3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleSN3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleSN3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleSN3.Location = New System.Drawing.Point(386, 519)
        Me.lbl_ComparatorModuleSN3.Name = "lbl_ComparatorModuleSN3"
        Me.lbl_ComparatorModuleSN3.Size = New System.Drawing.Size(65, 20)
        Me.lbl_ComparatorModuleSN3.TabIndex = 319
        Me.lbl_ComparatorModuleSN3.Text = " - - - "
        Me.lbl_ComparatorModuleSN3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleSN1
        '
        Me.lbl_ComparatorModuleSN1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleSN1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleSN1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleSN1.Location = New System.Drawing.Point(250, 519)
        Me.lbl_ComparatorModuleSN1.Name = "lbl_ComparatorModuleSN1"
        Me.lbl_ComparatorModuleSN1.Size = New System.Drawing.Size(65, 20)
        Me.lbl_ComparatorModuleSN1.TabIndex = 318
        Me.lbl_ComparatorModuleSN1.Text = " - - - "
        Me.lbl_ComparatorModuleSN1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleSN5
        '
        Me.lbl_ComparatorModuleSN5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleSN5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleSN5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleSN5.Location = New System.Drawing.Point(522, 519)
        Me.lbl_ComparatorModuleSN5.Name = "lbl_ComparatorModuleSN5"
        Me.lbl_ComparatorModuleSN5.Size = New System.Drawing.Size(65, 20)
        Me.lbl_ComparatorModuleSN5.TabIndex = 317
        Me.lbl_ComparatorModuleSN5.Text = " - - - "
        Me.lbl_ComparatorModuleSN5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_FilteredVoltage
        '
        Me.lbl_FilteredVoltage.Location = New System.Drawing.Point(143, 494)
        Me.lbl_FilteredVoltage.Name = "lbl_FilteredVoltage"
        Me.lbl_FilteredVoltage.Size = New System.Drawing.Size(106, 16)
        Me.lbl_FilteredVoltage.TabIndex = 316
        Me.lbl_FilteredVoltage.Text = "Filtered voltage"
        '
        'lbl_MeasVoltage
        '
        Me.lbl_MeasVoltage.Location = New System.Drawing.Point(143, 463)
        Me.lbl_MeasVoltage.Name = "lbl_MeasVoltage"
        Me.lbl_MeasVoltage.Size = New System.Drawing.Size(106, 16)
        Me.lbl_MeasVoltage.TabIndex = 315
        Me.lbl_MeasVoltage.Text = "Measured voltage"
        '
        'lbl_MeasNegThr
        '
        Me.lbl_MeasNegThr.Location = New System.Drawing.Point(143, 407)
        Me.lbl_MeasNegThr.Name = "lbl_MeasNegThr"
        Me.lbl_MeasNegThr.Size = New System.Drawing.Size(106, 16)
        Me.lbl_MeasNegThr.TabIndex = 314
        Me.lbl_MeasNegThr.Text = "Meas. neg. threshold"
        '
        'lbl_MeasPosThr
        '
        Me.lbl_MeasPosThr.Location = New System.Drawing.Point(143, 348)
        Me.lbl_MeasPosThr.Name = "lbl_MeasPosThr"
        Me.lbl_MeasPosThr.Size = New System.Drawing.Size(106, 16)
        Me.lbl_MeasPosThr.TabIndex = 313
        Me.lbl_MeasPosThr.Text = "Meas. pos. threshold"
        '
        'lbl_ComparatorModuleNegThresholdValue4
        '
        Me.lbl_ComparatorModuleNegThresholdValue4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleNegThresholdValue4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleNegThresholdValue4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleNegThresholdValue4.Location = New System.Drawing.Point(454, 400)
        Me.lbl_ComparatorModuleNegThresholdValue4.Name = "lbl_ComparatorModuleNegThresholdValue4"
        Me.lbl_ComparatorModuleNegThresholdValue4.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleNegThresholdValue4.TabIndex = 312
        Me.lbl_ComparatorModuleNegThresholdValue4.Text = " - - - "
        Me.lbl_ComparatorModuleNegThresholdValue4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleDirectValue4
        '
        Me.lbl_ComparatorModuleDirectValue4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleDirectValue4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleDirectValue4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleDirectValue4.Location = New System.Drawing.Point(454, 456)
        Me.lbl_ComparatorModuleDirectValue4.Name = "lbl_ComparatorModuleDirectValue4"
        Me.lbl_ComparatorModuleDirectValue4.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleDirectValue4.TabIndex = 311
        Me.lbl_ComparatorModuleDirectValue4.Text = " - - - "
        Me.lbl_ComparatorModuleDirectValue4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleFilterValue4
        '
        Me.lbl_ComparatorModuleFilterValue4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleFilterValue4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterValue4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleFilterValue4.Location = New System.Drawing.Point(454, 487)
        Me.lbl_ComparatorModuleFilterValue4.Name = "lbl_ComparatorModuleFilterValue4"
        Me.lbl_ComparatorModuleFilterValue4.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleFilterValue4.TabIndex = 310
        Me.lbl_ComparatorModuleFilterValue4.Text = " - - - "
        Me.lbl_ComparatorModuleFilterValue4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModulePosThresholdValue4
        '
        Me.lbl_ComparatorModulePosThresholdValue4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModulePosThresholdValue4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModulePosThresholdValue4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModulePosThresholdValue4.Location = New System.Drawing.Point(454, 343)
        Me.lbl_ComparatorModulePosThresholdValue4.Name = "lbl_ComparatorModulePosThresholdValue4"
        Me.lbl_ComparatorModulePosThresholdValue4.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModulePosThresholdValue4.TabIndex = 309
        Me.lbl_ComparatorModulePosThresholdValue4.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdValue4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleNegThresholdValue3
        '
        Me.lbl_ComparatorModuleNegThresholdValue3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleNegThresholdValue3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleNegThresholdValue3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleNegThresholdValue3.Location = New System.Drawing.Point(386, 400)
        Me.lbl_ComparatorModuleNegThresholdValue3.Name = "lbl_ComparatorModuleNegThresholdValue3"
        Me.lbl_ComparatorModuleNegThresholdValue3.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleNegThresholdValue3.TabIndex = 308
        Me.lbl_ComparatorModuleNegThresholdValue3.Text = " - - - "
        Me.lbl_ComparatorModuleNegThresholdValue3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleDirectValue3
        '
        Me.lbl_ComparatorModuleDirectValue3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleDirectValue3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleDirectValue3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleDirectValue3.Location = New System.Drawing.Point(386, 456)
        Me.lbl_ComparatorModuleDirectValue3.Name = "lbl_ComparatorModuleDirectValue3"
        Me.lbl_ComparatorModuleDirectValue3.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleDirectValue3.TabIndex = 307
        Me.lbl_ComparatorModuleDirectValue3.Text = " - - - "
        Me.lbl_ComparatorModuleDirectValue3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleFilterValue3
        '
        Me.lbl_ComparatorModuleFilterValue3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleFilterValue3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterValue3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleFilterValue3.Location = New System.Drawing.Point(386, 487)
        Me.lbl_ComparatorModuleFilterValue3.Name = "lbl_ComparatorModuleFilterValue3"
        Me.lbl_ComparatorModuleFilterValue3.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleFilterValue3.TabIndex = 306
        Me.lbl_ComparatorModuleFilterValue3.Text = " - - - "
        Me.lbl_ComparatorModuleFilterValue3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModulePosThresholdValue3
        '
        Me.lbl_ComparatorModulePosThresholdValue3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModulePosThresholdValue3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModulePosThresholdValue3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModulePosThresholdValue3.Location = New System.Drawing.Point(386, 343)
        Me.lbl_ComparatorModulePosThresholdValue3.Name = "lbl_ComparatorModulePosThresholdValue3"
        Me.lbl_ComparatorModulePosThresholdValue3.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModulePosThresholdValue3.TabIndex = 305
        Me.lbl_ComparatorModulePosThresholdValue3.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdValue3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleNegThresholdValue2
        '
        Me.lbl_ComparatorModuleNegThresholdValue2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleNegThresholdValue2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleNegThresholdValue2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleNegThresholdValue2.Location = New System.Drawing.Point(318, 400)
        Me.lbl_ComparatorModuleNegThresholdValue2.Name = "lbl_ComparatorModuleNegThresholdValue2"
        Me.lbl_ComparatorModuleNegThresholdValue2.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleNegThresholdValue2.TabIndex = 304
        Me.lbl_ComparatorModuleNegThresholdValue2.Text = " - - - "
        Me.lbl_ComparatorModuleNegThresholdValue2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleDirectValue2
        '
        Me.lbl_ComparatorModuleDirectValue2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleDirectValue2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleDirectValue2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleDirectValue2.Location = New System.Drawing.Point(318, 456)
        Me.lbl_ComparatorModuleDirectValue2.Name = "lbl_ComparatorModuleDirectValue2"
        Me.lbl_ComparatorModuleDirectValue2.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleDirectValue2.TabIndex = 303
        Me.lbl_ComparatorModuleDirectValue2.Text = " - - - "
        Me.lbl_ComparatorModuleDirectValue2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleFilterValue2
        '
        Me.lbl_ComparatorModuleFilterValue2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleFilterValue2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterValue2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleFilterValue2.Location = New System.Drawing.Point(318, 487)
        Me.lbl_ComparatorModuleFilterValue2.Name = "lbl_ComparatorModuleFilterValue2"
        Me.lbl_ComparatorModuleFilterValue2.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleFilterValue2.TabIndex = 302
        Me.lbl_ComparatorModuleFilterValue2.Text = " - - - "
        Me.lbl_ComparatorModuleFilterValue2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModulePosThresholdValue2
        '
        Me.lbl_ComparatorModulePosThresholdValue2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModulePosThresholdValue2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModulePosThresholdValue2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModulePosThresholdValue2.Location = New System.Drawing.Point(318, 343)
        Me.lbl_ComparatorModulePosThresholdValue2.Name = "lbl_ComparatorModulePosThresholdValue2"
        Me.lbl_ComparatorModulePosThresholdValue2.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModulePosThresholdValue2.TabIndex = 301
        Me.lbl_ComparatorModulePosThresholdValue2.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdValue2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleNegThresholdValue1
        '
        Me.lbl_ComparatorModuleNegThresholdValue1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleNegThresholdValue1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleNegThresholdValue1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleNegThresholdValue1.Location = New System.Drawing.Point(250, 400)
        Me.lbl_ComparatorModuleNegThresholdValue1.Name = "lbl_ComparatorModuleNegThresholdValue1"
        Me.lbl_ComparatorModuleNegThresholdValue1.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleNegThresholdValue1.TabIndex = 300
        Me.lbl_ComparatorModuleNegThresholdValue1.Text = " - - - "
        Me.lbl_ComparatorModuleNegThresholdValue1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleDirectValue1
        '
        Me.lbl_ComparatorModuleDirectValue1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleDirectValue1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleDirectValue1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleDirectValue1.Location = New System.Drawing.Point(250, 456)
        Me.lbl_ComparatorModuleDirectValue1.Name = "lbl_ComparatorModuleDirectValue1"
        Me.lbl_ComparatorModuleDirectValue1.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleDirectValue1.TabIndex = 299
        Me.lbl_ComparatorModuleDirectValue1.Text = " - - - "
        Me.lbl_ComparatorModuleDirectValue1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleFilterValue1
        '
        Me.lbl_ComparatorModuleFilterValue1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleFilterValue1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterValue1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleFilterValue1.Location = New System.Drawing.Point(250, 487)
        Me.lbl_ComparatorModuleFilterValue1.Name = "lbl_ComparatorModuleFilterValue1"
        Me.lbl_ComparatorModuleFilterValue1.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleFilterValue1.TabIndex = 298
        Me.lbl_ComparatorModuleFilterValue1.Text = " - - - "
        Me.lbl_ComparatorModuleFilterValue1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModulePosThresholdValue1
        '
        Me.lbl_ComparatorModulePosThresholdValue1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModulePosThresholdValue1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModulePosThresholdValue1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModulePosThresholdValue1.Location = New System.Drawing.Point(250, 343)
        Me.lbl_ComparatorModulePosThresholdValue1.Name = "lbl_ComparatorModulePosThresholdValue1"
        Me.lbl_ComparatorModulePosThresholdValue1.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModulePosThresholdValue1.TabIndex = 297
        Me.lbl_ComparatorModulePosThresholdValue1.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdValue1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleDirectValue5
        '
        Me.lbl_ComparatorModuleDirectValue5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleDirectValue5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleDirectValue5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleDirectValue5.Location = New System.Drawing.Point(522, 456)
        Me.lbl_ComparatorModuleDirectValue5.Name = "lbl_ComparatorModuleDirectValue5"
        Me.lbl_ComparatorModuleDirectValue5.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleDirectValue5.TabIndex = 296
        Me.lbl_ComparatorModuleDirectValue5.Text = " - - - "
        Me.lbl_ComparatorModuleDirectValue5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleFilterValue5
        '
        Me.lbl_ComparatorModuleFilterValue5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleFilterValue5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterValue5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleFilterValue5.Location = New System.Drawing.Point(522, 487)
        Me.lbl_ComparatorModuleFilterValue5.Name = "lbl_ComparatorModuleFilterValue5"
        Me.lbl_ComparatorModuleFilterValue5.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModuleFilterValue5.TabIndex = 295
        Me.lbl_ComparatorModuleFilterValue5.Text = " - - - "
        Me.lbl_ComparatorModuleFilterValue5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModulePosThresholdValue5
        '
        Me.lbl_ComparatorModulePosThresholdValue5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModulePosThresholdValue5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModulePosThresholdValue5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModulePosThresholdValue5.Location = New System.Drawing.Point(522, 343)
        Me.lbl_ComparatorModulePosThresholdValue5.Name = "lbl_ComparatorModulePosThresholdValue5"
        Me.lbl_ComparatorModulePosThresholdValue5.Size = New System.Drawing.Size(65, 25)
        Me.lbl_ComparatorModulePosThresholdValue5.TabIndex = 294
        Me.lbl_ComparatorModulePosThresholdValue5.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdValue5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_X36
        '
        Me.lbl_X36.Location = New System.Drawing.Point(769, 253)
        Me.lbl_X36.Name = "lbl_X36"
        Me.lbl_X36.Size = New System.Drawing.Size(96, 13)
        Me.lbl_X36.TabIndex = 268
        Me.lbl_X36.Text = "X36"
        Me.lbl_X36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_X13
        '
        Me.lbl_X13.Location = New System.Drawing.Point(762, 46)
        Me.lbl_X13.Name = "lbl_X13"
        Me.lbl_X13.Size = New System.Drawing.Size(96, 13)
        Me.lbl_X13.TabIndex = 267
        Me.lbl_X13.Text = "X13"
        Me.lbl_X13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_HS_Ch3
        '
        Me.lbl_HS_Ch3.Location = New System.Drawing.Point(734, 192)
        Me.lbl_HS_Ch3.Name = "lbl_HS_Ch3"
        Me.lbl_HS_Ch3.Size = New System.Drawing.Size(61, 16)
        Me.lbl_HS_Ch3.TabIndex = 263
        Me.lbl_HS_Ch3.Text = "HS Ch 3"
        '
        'lbl_ModuleDigitalPowerPos12_0V
        '
        Me.lbl_ModuleDigitalPowerPos12_0V.BackColor = System.Drawing.Color.LightGray
        Me.lbl_ModuleDigitalPowerPos12_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos12_0V.Location = New System.Drawing.Point(522, 170)
        Me.lbl_ModuleDigitalPowerPos12_0V.Name = "lbl_ModuleDigitalPowerPos12_0V"
        Me.lbl_ModuleDigitalPowerPos12_0V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos12_0V.TabIndex = 249
        Me.lbl_ModuleDigitalPowerPos12_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    End Sub


End Class
End Namespace
