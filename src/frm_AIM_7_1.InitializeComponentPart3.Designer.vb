Namespace Power_Config_Advanced
Partial Class frm_AIM_7_1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.lbl_Comparator06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator06.Location = New System.Drawing.Point(536, 401)
        Me.lbl_Comparator06.Name = "lbl_Comparator06"
        Me.lbl_Comparator06.Size = New System.Drawing.Size(64, 16)
        Me.lbl_Comparator06.TabIndex = 348
        Me.lbl_Comparator06.Text = "CH 6 (X2)"
        Me.lbl_Comparator06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_InterlockNameComp06
        '
        Me.lbl_InterlockNameComp06.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_InterlockNameComp06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_InterlockNameComp06.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_InterlockNameComp06.Location = New System.Drawing.Point(536, 340)
        Me.lbl_InterlockNameComp06.Name = "lbl_InterlockNameComp06"
        Me.lbl_InterlockNameComp06.Size = New System.Drawing.Size(64, 60)
        Me.lbl_InterlockNameComp06.TabIndex = 353
        Me.lbl_InterlockNameComp06.Text = "- - -"
        Me.lbl_InterlockNameComp06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorOFFThresholdSetValue05
        '
        Me.lbl_ComparatorOFFThresholdSetValue05.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorOFFThresholdSetValue05.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorOFFThresholdSetValue05.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorOFFThresholdSetValue05.Location = New System.Drawing.Point(472, 473)
        Me.lbl_ComparatorOFFThresholdSetValue05.Name = "lbl_ComparatorOFFThresholdSetValue05"
        Me.lbl_ComparatorOFFThresholdSetValue05.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorOFFThresholdSetValue05.TabIndex = 339
        Me.lbl_ComparatorOFFThresholdSetValue05.Text = " - - - "
        Me.lbl_ComparatorOFFThresholdSetValue05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorOFFThresholdMeasured05
        '
        Me.lbl_ComparatorOFFThresholdMeasured05.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorOFFThresholdMeasured05.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorOFFThresholdMeasured05.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorOFFThresholdMeasured05.Location = New System.Drawing.Point(472, 501)
        Me.lbl_ComparatorOFFThresholdMeasured05.Name = "lbl_ComparatorOFFThresholdMeasured05"
        Me.lbl_ComparatorOFFThresholdMeasured05.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorOFFThresholdMeasured05.TabIndex = 311
        Me.lbl_ComparatorOFFThresholdMeasured05.Text = " - - - "
        Me.lbl_ComparatorOFFThresholdMeasured05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbo_ComparatorToleranceBand_mV
        '
        Me.tbo_ComparatorToleranceBand_mV.AutoSize = True
        Me.tbo_ComparatorToleranceBand_mV.Location = New System.Drawing.Point(892, 465)
        Me.tbo_ComparatorToleranceBand_mV.Name = "tbo_ComparatorToleranceBand_mV"
        Me.tbo_ComparatorToleranceBand_mV.Size = New System.Drawing.Size(22, 13)
        Me.tbo_ComparatorToleranceBand_mV.TabIndex = 0
        Me.tbo_ComparatorToleranceBand_mV.Text = "mV"
        '
        'lbl_ComparatorToleranceBand
        '
        Me.lbl_ComparatorToleranceBand.AutoSize = True
        Me.lbl_ComparatorToleranceBand.Location = New System.Drawing.Point(879, 447)
        Me.lbl_ComparatorToleranceBand.Name = "lbl_ComparatorToleranceBand"
        Me.lbl_ComparatorToleranceBand.Size = New System.Drawing.Size(72, 13)
        Me.lbl_ComparatorToleranceBand.TabIndex = 342
        Me.lbl_ComparatorToleranceBand.Text = "Tolerance +/-"
        Me.lbl_ComparatorToleranceBand.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbo_AIMExpectedModuleSN
        '
        Me.tbo_AIMExpectedModuleSN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_AIMExpectedModuleSN.Location = New System.Drawing.Point(839, 625)
        Me.tbo_AIMExpectedModuleSN.Name = "tbo_AIMExpectedModuleSN"
        Me.tbo_AIMExpectedModuleSN.Size = New System.Drawing.Size(64, 20)
        Me.tbo_AIMExpectedModuleSN.TabIndex = 11
        Me.tbo_AIMExpectedModuleSN.Text = "- - -"
        Me.tbo_AIMExpectedModuleSN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ExtesionExpectedModuleSN
        '
        Me.tbo_ExtesionExpectedModuleSN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ExtesionExpectedModuleSN.Location = New System.Drawing.Point(775, 625)
        Me.tbo_ExtesionExpectedModuleSN.Name = "tbo_ExtesionExpectedModuleSN"
        Me.tbo_ExtesionExpectedModuleSN.Size = New System.Drawing.Size(64, 20)
        Me.tbo_ExtesionExpectedModuleSN.TabIndex = 10
        Me.tbo_ExtesionExpectedModuleSN.Text = "- - -"
        Me.tbo_ExtesionExpectedModuleSN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_ExtesionModuleID_Text
        '
        Me.lbl_ExtesionModuleID_Text.AutoSize = True
        Me.lbl_ExtesionModuleID_Text.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lbl_ExtesionModuleID_Text.Location = New System.Drawing.Point(783, 591)
        Me.lbl_ExtesionModuleID_Text.Name = "lbl_ExtesionModuleID_Text"
        Me.lbl_ExtesionModuleID_Text.Size = New System.Drawing.Size(45, 13)
        Me.lbl_ExtesionModuleID_Text.TabIndex = 358
        Me.lbl_ExtesionModuleID_Text.Text = "ExtM ID"
        Me.lbl_ExtesionModuleID_Text.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ExtesionReadModuleSN
        '
        Me.lbl_ExtesionReadModuleSN.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ExtesionReadModuleSN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ExtesionReadModuleSN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ExtesionReadModuleSN.Location = New System.Drawing.Point(775, 604)
        Me.lbl_ExtesionReadModuleSN.Name = "lbl_ExtesionReadModuleSN"
        Me.lbl_ExtesionReadModuleSN.Size = New System.Drawing.Size(64, 20)
        Me.lbl_ExtesionReadModuleSN.TabIndex = 357
        Me.lbl_ExtesionReadModuleSN.Text = " - - - "
        Me.lbl_ExtesionReadModuleSN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_AIM_SN_Text
        '
        Me.lbl_AIM_SN_Text.AutoSize = True
        Me.lbl_AIM_SN_Text.Location = New System.Drawing.Point(846, 591)
        Me.lbl_AIM_SN_Text.Name = "lbl_AIM_SN_Text"
        Me.lbl_AIM_SN_Text.Size = New System.Drawing.Size(49, 13)
        Me.lbl_AIM_SN_Text.TabIndex = 356
        Me.lbl_AIM_SN_Text.Text = "AIM S/N"
        Me.lbl_AIM_SN_Text.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_MigrateReadModuleSNIntoExpectedModuleSN
        '
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.Location = New System.Drawing.Point(453, 604)
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.Name = "btn_MigrateReadModuleSNIntoExpectedModuleSN"
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.Size = New System.Drawing.Size(256, 42)
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.TabIndex = 12
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.Text = "Migrate read module s/n into expected module s/n"
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.UseVisualStyleBackColor = True
        '
        'lbl_AIMReadModuleSN
        '
        Me.lbl_AIMReadModuleSN.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_AIMReadModuleSN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_AIMReadModuleSN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_AIMReadModuleSN.Location = New System.Drawing.Point(839, 604)
        Me.lbl_AIMReadModuleSN.Name = "lbl_AIMReadModuleSN"
        Me.lbl_AIMReadModuleSN.Size = New System.Drawing.Size(64, 20)
        Me.lbl_AIMReadModuleSN.TabIndex = 355
        Me.lbl_AIMReadModuleSN.Text = " - - - "
        Me.lbl_AIMReadModuleSN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_InterlockNameComp05
        '
        Me.lbl_InterlockNameComp05.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_InterlockNameComp05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_InterlockNameComp05.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_InterlockNameComp05.Location = New System.Drawing.Point(472, 340)
        Me.lbl_InterlockNameComp05.Name = "lbl_InterlockNameComp05"
        Me.lbl_InterlockNameComp05.Size = New System.Drawing.Size(64, 60)
        Me.lbl_InterlockNameComp05.TabIndex = 353
        Me.lbl_InterlockNameComp05.Text = "- - -"
        Me.lbl_InterlockNameComp05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_InterlockNameComp04
        '
        Me.lbl_InterlockNameComp04.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_InterlockNameComp04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_InterlockNameComp04.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_InterlockNameComp04.Location = New System.Drawing.Point(325, 340)
        Me.lbl_InterlockNameComp04.Name = "lbl_InterlockNameComp04"
        Me.lbl_InterlockNameComp04.Size = New System.Drawing.Size(64, 60)
        Me.lbl_InterlockNameComp04.TabIndex = 352
        Me.lbl_InterlockNameComp04.Text = "- - -"
        Me.lbl_InterlockNameComp04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_InterlockNameComp03
        '
        Me.lbl_InterlockNameComp03.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_InterlockNameComp03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_InterlockNameComp03.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_InterlockNameComp03.Location = New System.Drawing.Point(261, 340)
        Me.lbl_InterlockNameComp03.Name = "lbl_InterlockNameComp03"
        Me.lbl_InterlockNameComp03.Size = New System.Drawing.Size(64, 60)
        Me.lbl_InterlockNameComp03.TabIndex = 351
        Me.lbl_InterlockNameComp03.Text = "- - -"
        Me.lbl_InterlockNameComp03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_InterlockNameComp02
        '
        Me.lbl_InterlockNameComp02.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_InterlockNameComp02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_InterlockNameComp02.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_InterlockNameComp02.Location = New System.Drawing.Point(197, 340)
        Me.lbl_InterlockNameComp02.Name = "lbl_InterlockNameComp02"
        Me.lbl_InterlockNameComp02.Size = New System.Drawing.Size(64, 60)
        Me.lbl_InterlockNameComp02.TabIndex = 350
        Me.lbl_InterlockNameComp02.Text = "- - -"
        Me.lbl_InterlockNameComp02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_InterlockNameComp01
        '
        Me.lbl_InterlockNameComp01.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_InterlockNameComp01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_InterlockNameComp01.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_InterlockNameComp01.Location = New System.Drawing.Point(133, 340)
        Me.lbl_InterlockNameComp01.Name = "lbl_InterlockNameComp01"
        Me.lbl_InterlockNameComp01.Size = New System.Drawing.Size(64, 60)
        Me.lbl_InterlockNameComp01.TabIndex = 349
        Me.lbl_InterlockNameComp01.Text = "- - -"
        Me.lbl_InterlockNameComp01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator05
        '
        Me.lbl_Comparator05.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Comparator05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator05.Location = New System.Drawing.Point(472, 401)
        Me.lbl_Comparator05.Name = "lbl_Comparator05"
        Me.lbl_Comparator05.Size = New System.Drawing.Size(64, 16)
        Me.lbl_Comparator05.TabIndex = 348
        Me.lbl_Comparator05.Text = "CH 5 (X1)"
        Me.lbl_Comparator05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator04
        '
        Me.lbl_Comparator04.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_Comparator04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator04.Location = New System.Drawing.Point(325, 401)
        Me.lbl_Comparator04.Name = "lbl_Comparator04"
        Me.lbl_Comparator04.Size = New System.Drawing.Size(64, 16)
        Me.lbl_Comparator04.TabIndex = 347
        Me.lbl_Comparator04.Text = "CH 4 (X23)"
        Me.lbl_Comparator04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator03
        '
        Me.lbl_Comparator03.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Comparator03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator03.Location = New System.Drawing.Point(261, 401)
        Me.lbl_Comparator03.Name = "lbl_Comparator03"
        Me.lbl_Comparator03.Size = New System.Drawing.Size(64, 16)
        Me.lbl_Comparator03.TabIndex = 346
        Me.lbl_Comparator03.Text = "CH 3 (X10)"
        Me.lbl_Comparator03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator02
        '
        Me.lbl_Comparator02.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_Comparator02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator02.Location = New System.Drawing.Point(197, 401)
        Me.lbl_Comparator02.Name = "lbl_Comparator02"
        Me.lbl_Comparator02.Size = New System.Drawing.Size(64, 16)
        Me.lbl_Comparator02.TabIndex = 345
        Me.lbl_Comparator02.Text = "CH 2 (X22)"
        Me.lbl_Comparator02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Comparator01
        '
        Me.lbl_Comparator01.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_Comparator01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Comparator01.Location = New System.Drawing.Point(133, 401)
        Me.lbl_Comparator01.Name = "lbl_Comparator01"
        Me.lbl_Comparator01.Size = New System.Drawing.Size(64, 16)
        Me.lbl_Comparator01.TabIndex = 344
        Me.lbl_Comparator01.Text = "CH 1 (X11)"
        Me.lbl_Comparator01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleNegThresholdSetValue04
        '
        Me.lbl_ComparatorModuleNegThresholdSetValue04.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModuleNegThresholdSetValue04.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleNegThresholdSetValue04.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleNegThresholdSetValue04.Location = New System.Drawing.Point(325, 473)
        Me.lbl_ComparatorModuleNegThresholdSetValue04.Name = "lbl_ComparatorModuleNegThresholdSetValue04"
        Me.lbl_ComparatorModuleNegThresholdSetValue04.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorModuleNegThresholdSetValue04.TabIndex = 339
        Me.lbl_ComparatorModuleNegThresholdSetValue04.Text = " - - - "
        Me.lbl_ComparatorModuleNegThresholdSetValue04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleNegThresholdSetValue03
        '
        Me.lbl_ComparatorModuleNegThresholdSetValue03.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModuleNegThresholdSetValue03.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleNegThresholdSetValue03.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleNegThresholdSetValue03.Location = New System.Drawing.Point(261, 473)
        Me.lbl_ComparatorModuleNegThresholdSetValue03.Name = "lbl_ComparatorModuleNegThresholdSetValue03"
        Me.lbl_ComparatorModuleNegThresholdSetValue03.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorModuleNegThresholdSetValue03.TabIndex = 338
        Me.lbl_ComparatorModuleNegThresholdSetValue03.Text = " - - - "
        Me.lbl_ComparatorModuleNegThresholdSetValue03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleNegThresholdSetValue02
        '
        Me.lbl_ComparatorModuleNegThresholdSetValue02.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModuleNegThresholdSetValue02.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleNegThresholdSetValue02.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleNegThresholdSetValue02.Location = New System.Drawing.Point(197, 473)
        Me.lbl_ComparatorModuleNegThresholdSetValue02.Name = "lbl_ComparatorModuleNegThresholdSetValue02"
        Me.lbl_ComparatorModuleNegThresholdSetValue02.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorModuleNegThresholdSetValue02.TabIndex = 337
        Me.lbl_ComparatorModuleNegThresholdSetValue02.Text = " - - - "
        Me.lbl_ComparatorModuleNegThresholdSetValue02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleNegThresholdSetValue01
        '
        Me.lbl_ComparatorModuleNegThresholdSetValue01.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModuleNegThresholdSetValue01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleNegThresholdSetValue01.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleNegThresholdSetValue01.Location = New System.Drawing.Point(133, 473)
        Me.lbl_ComparatorModuleNegThresholdSetValue01.Name = "lbl_ComparatorModuleNegThresholdSetValue01"
        Me.lbl_ComparatorModuleNegThresholdSetValue01.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorModuleNegThresholdSetValue01.TabIndex = 336
        Me.lbl_ComparatorModuleNegThresholdSetValue01.Text = " - - - "
        Me.lbl_ComparatorModuleNegThresholdSetValue01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModulePosThresholdSetValue04
        '
        Me.lbl_ComparatorModulePosThresholdSetValue04.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModulePosThresholdSetValue04.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModulePosThresholdSetValue04.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModulePosThresholdSetValue04.Location = New System.Drawing.Point(325, 418)
        Me.lbl_ComparatorModulePosThresholdSetValue04.Name = "lbl_ComparatorModulePosThresholdSetValue04"
        Me.lbl_ComparatorModulePosThresholdSetValue04.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorModulePosThresholdSetValue04.TabIndex = 334
        Me.lbl_ComparatorModulePosThresholdSetValue04.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdSetValue04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModulePosThresholdSetValue03
        '
        Me.lbl_ComparatorModulePosThresholdSetValue03.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModulePosThresholdSetValue03.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModulePosThresholdSetValue03.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModulePosThresholdSetValue03.Location = New System.Drawing.Point(261, 418)
        Me.lbl_ComparatorModulePosThresholdSetValue03.Name = "lbl_ComparatorModulePosThresholdSetValue03"
        Me.lbl_ComparatorModulePosThresholdSetValue03.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorModulePosThresholdSetValue03.TabIndex = 333
        Me.lbl_ComparatorModulePosThresholdSetValue03.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdSetValue03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModulePosThresholdSetValue02
        '
        Me.lbl_ComparatorModulePosThresholdSetValue02.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModulePosThresholdSetValue02.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModulePosThresholdSetValue02.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModulePosThresholdSetValue02.Location = New System.Drawing.Point(197, 418)
        Me.lbl_ComparatorModulePosThresholdSetValue02.Name = "lbl_ComparatorModulePosThresholdSetValue02"
        Me.lbl_ComparatorModulePosThresholdSetValue02.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorModulePosThresholdSetValue02.TabIndex = 332
        Me.lbl_ComparatorModulePosThresholdSetValue02.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdSetValue02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModulePosThresholdSetValue01
        '
        Me.lbl_ComparatorModulePosThresholdSetValue01.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModulePosThresholdSetValue01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModulePosThresholdSetValue01.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModulePosThresholdSetValue01.Location = New System.Drawing.Point(133, 418)
        Me.lbl_ComparatorModulePosThresholdSetValue01.Name = "lbl_ComparatorModulePosThresholdSetValue01"
        Me.lbl_ComparatorModulePosThresholdSetValue01.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorModulePosThresholdSetValue01.TabIndex = 331
        Me.lbl_ComparatorModulePosThresholdSetValue01.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdSetValue01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorONThresholdSetValue05
        '
        Me.lbl_ComparatorONThresholdSetValue05.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorONThresholdSetValue05.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorONThresholdSetValue05.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorONThresholdSetValue05.Location = New System.Drawing.Point(472, 418)
        Me.lbl_ComparatorONThresholdSetValue05.Name = "lbl_ComparatorONThresholdSetValue05"
        Me.lbl_ComparatorONThresholdSetValue05.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorONThresholdSetValue05.TabIndex = 330
        Me.lbl_ComparatorONThresholdSetValue05.Text = " - - - "
        Me.lbl_ComparatorONThresholdSetValue05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbo_ComparatorExpectedModuleSN04
        '
        Me.tbo_ComparatorExpectedModuleSN04.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ComparatorExpectedModuleSN04.Location = New System.Drawing.Point(325, 626)
        Me.tbo_ComparatorExpectedModuleSN04.Name = "tbo_ComparatorExpectedModuleSN04"
        Me.tbo_ComparatorExpectedModuleSN04.Size = New System.Drawing.Size(64, 20)
        Me.tbo_ComparatorExpectedModuleSN04.TabIndex = 9
        Me.tbo_ComparatorExpectedModuleSN04.Text = "- - -"
        Me.tbo_ComparatorExpectedModuleSN04.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ComparatorExpectedModuleSN03
        '
        Me.tbo_ComparatorExpectedModuleSN03.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ComparatorExpectedModuleSN03.Location = New System.Drawing.Point(261, 626)
        Me.tbo_ComparatorExpectedModuleSN03.Name = "tbo_ComparatorExpectedModuleSN03"
        Me.tbo_ComparatorExpectedModuleSN03.Size = New System.Drawing.Size(64, 20)
        Me.tbo_ComparatorExpectedModuleSN03.TabIndex = 8
        Me.tbo_ComparatorExpectedModuleSN03.Text = "- - -"
        Me.tbo_ComparatorExpectedModuleSN03.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ComparatorExpectedModuleSN02
        '
        Me.tbo_ComparatorExpectedModuleSN02.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ComparatorExpectedModuleSN02.Location = New System.Drawing.Point(197, 626)
        Me.tbo_ComparatorExpectedModuleSN02.Name = "tbo_ComparatorExpectedModuleSN02"
        Me.tbo_ComparatorExpectedModuleSN02.Size = New System.Drawing.Size(64, 20)
        Me.tbo_ComparatorExpectedModuleSN02.TabIndex = 7
        Me.tbo_ComparatorExpectedModuleSN02.Text = "- - -"
        Me.tbo_ComparatorExpectedModuleSN02.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ComparatorExpectedModuleSN01
        '
        Me.tbo_ComparatorExpectedModuleSN01.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ComparatorExpectedModuleSN01.Location = New System.Drawing.Point(133, 626)
        Me.tbo_ComparatorExpectedModuleSN01.Name = "tbo_ComparatorExpectedModuleSN01"
        Me.tbo_ComparatorExpectedModuleSN01.Size = New System.Drawing.Size(64, 20)
        Me.tbo_ComparatorExpectedModuleSN01.TabIndex = 6
        Me.tbo_ComparatorExpectedModuleSN01.Text = "- - -"
        Me.tbo_ComparatorExpectedModuleSN01.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_ExpectedModuleSN
        '
        Me.lbl_ExpectedModuleSN.AutoSize = True
        Me.lbl_ExpectedModuleSN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ExpectedModuleSN.Location = New System.Drawing.Point(11, 629)
        Me.lbl_ExpectedModuleSN.Name = "lbl_ExpectedModuleSN"
        Me.lbl_ExpectedModuleSN.Size = New System.Drawing.Size(84, 13)
        Me.lbl_ExpectedModuleSN.TabIndex = 324
        Me.lbl_ExpectedModuleSN.Text = "Exp. module s/n"
        '
        'lbl_ReadModuleSN
        '
        Me.lbl_ReadModuleSN.AutoSize = True
        Me.lbl_ReadModuleSN.Location = New System.Drawing.Point(11, 609)
        Me.lbl_ReadModuleSN.Name = "lbl_ReadModuleSN"
        Me.lbl_ReadModuleSN.Size = New System.Drawing.Size(89, 13)
        Me.lbl_ReadModuleSN.TabIndex = 322
        Me.lbl_ReadModuleSN.Text = "Read module s/n"
        '
        'lbl_ComparatorReadModuleSN04
        '
        Me.lbl_ComparatorReadModuleSN04.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorReadModuleSN04.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorReadModuleSN04.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorReadModuleSN04.Location = New System.Drawing.Point(325, 605)
        Me.lbl_ComparatorReadModuleSN04.Name = "lbl_ComparatorReadModuleSN04"
        Me.lbl_ComparatorReadModuleSN04.Size = New System.Drawing.Size(64, 20)
        Me.lbl_ComparatorReadModuleSN04.TabIndex = 321
        Me.lbl_ComparatorReadModuleSN04.Text = " - - - "
        Me.lbl_ComparatorReadModuleSN04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorReadModuleSN02
        '
        Me.lbl_ComparatorReadModuleSN02.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorReadModuleSN02.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorReadModuleSN02.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorReadModuleSN02.Location = New System.Drawing.Point(197, 605)
        Me.lbl_ComparatorReadModuleSN02.Name = "lbl_ComparatorReadModuleSN02"
        Me.lbl_ComparatorReadModuleSN02.Size = New System.Drawing.Size(64, 20)
        Me.lbl_ComparatorReadModuleSN02.TabIndex = 320
        Me.lbl_ComparatorReadModuleSN02.Text = " - - - "
        Me.lbl_ComparatorReadModuleSN02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorReadModuleSN03
        '
        Me.lbl_ComparatorReadModuleSN03.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorReadModuleSN03.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorReadModuleSN03.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorReadModuleSN03.Location = New System.Drawing.Point(261, 605)
        Me.lbl_ComparatorReadModuleSN03.Name = "lbl_ComparatorReadModuleSN03"
        Me.lbl_ComparatorReadModuleSN03.Size = New System.Drawing.Size(64, 20)
        Me.lbl_ComparatorReadModuleSN03.TabIndex = 319
        Me.lbl_ComparatorReadModuleSN03.Text = " - - - "
        Me.lbl_ComparatorReadModuleSN03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorReadModuleSN01
        '
        Me.lbl_ComparatorReadModuleSN01.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorReadModuleSN01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorReadModuleSN01.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorReadModuleSN01.Location = New System.Drawing.Point(133, 605)
        Me.lbl_ComparatorReadModuleSN01.Name = "lbl_ComparatorReadModuleSN01"
        Me.lbl_ComparatorReadModuleSN01.Size = New System.Drawing.Size(64, 20)
        Me.lbl_ComparatorReadModuleSN01.TabIndex = 318
        Me.lbl_ComparatorReadModuleSN01.Text = " - - - "
        Me.lbl_ComparatorReadModuleSN01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleMeasNegThresholdValue04
        '
        Me.lbl_ComparatorModuleMeasNegThresholdValue04.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasNegThresholdValue04.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasNegThresholdValue04.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasNegThresholdValue04.Location = New System.Drawing.Point(325, 501)
        Me.lbl_ComparatorModuleMeasNegThresholdValue04.Name = "lbl_ComparatorModuleMeasNegThresholdValue04"
        Me.lbl_ComparatorModuleMeasNegThresholdValue04.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorModuleMeasNegThresholdValue04.TabIndex = 311
        Me.lbl_ComparatorModuleMeasNegThresholdValue04.Text = " - - - "
        Me.lbl_ComparatorModuleMeasNegThresholdValue04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorUnfilteredInputValue04
        '
        Me.lbl_ComparatorUnfilteredInputValue04.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorUnfilteredInputValue04.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorUnfilteredInputValue04.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorUnfilteredInputValue04.Location = New System.Drawing.Point(325, 528)
        Me.lbl_ComparatorUnfilteredInputValue04.Name = "lbl_ComparatorUnfilteredInputValue04"
        Me.lbl_ComparatorUnfilteredInputValue04.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorUnfilteredInputValue04.TabIndex = 310
        Me.lbl_ComparatorUnfilteredInputValue04.Text = " - - - "
        Me.lbl_ComparatorUnfilteredInputValue04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorFilteredInputValue04
        '
        Me.lbl_ComparatorFilteredInputValue04.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorFilteredInputValue04.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorFilteredInputValue04.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorFilteredInputValue04.Location = New System.Drawing.Point(325, 555)
        Me.lbl_ComparatorFilteredInputValue04.Name = "lbl_ComparatorFilteredInputValue04"
        Me.lbl_ComparatorFilteredInputValue04.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorFilteredInputValue04.TabIndex = 309
        Me.lbl_ComparatorFilteredInputValue04.Text = " - - - "
        Me.lbl_ComparatorFilteredInputValue04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleMeasPosThresholdValue04
        '
        Me.lbl_ComparatorModuleMeasPosThresholdValue04.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasPosThresholdValue04.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasPosThresholdValue04.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasPosThresholdValue04.Location = New System.Drawing.Point(325, 446)
        Me.lbl_ComparatorModuleMeasPosThresholdValue04.Name = "lbl_ComparatorModuleMeasPosThresholdValue04"
        Me.lbl_ComparatorModuleMeasPosThresholdValue04.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorModuleMeasPosThresholdValue04.TabIndex = 308
        Me.lbl_ComparatorModuleMeasPosThresholdValue04.Text = " - - - "
        Me.lbl_ComparatorModuleMeasPosThresholdValue04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleMeasNegThresholdValue03
        '
        Me.lbl_ComparatorModuleMeasNegThresholdValue03.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasNegThresholdValue03.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasNegThresholdValue03.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasNegThresholdValue03.Location = New System.Drawing.Point(261, 501)
        Me.lbl_ComparatorModuleMeasNegThresholdValue03.Name = "lbl_ComparatorModuleMeasNegThresholdValue03"
        Me.lbl_ComparatorModuleMeasNegThresholdValue03.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorModuleMeasNegThresholdValue03.TabIndex = 307
        Me.lbl_ComparatorModuleMeasNegThresholdValue03.Text = " - - - "
        Me.lbl_ComparatorModuleMeasNegThresholdValue03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorUnfilteredInputValue03
        '
        Me.lbl_ComparatorUnfilteredInputValue03.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorUnfilteredInputValue03.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorUnfilteredInputValue03.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorUnfilteredInputValue03.Location = New System.Drawing.Point(261, 528)
        Me.lbl_ComparatorUnfilteredInputValue03.Name = "lbl_ComparatorUnfilteredInputValue03"
        Me.lbl_ComparatorUnfilteredInputValue03.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorUnfilteredInputValue03.TabIndex = 306
        Me.lbl_ComparatorUnfilteredInputValue03.Text = " - - - "
        Me.lbl_ComparatorUnfilteredInputValue03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorFilteredInputValue03
        '
        Me.lbl_ComparatorFilteredInputValue03.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorFilteredInputValue03.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorFilteredInputValue03.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorFilteredInputValue03.Location = New System.Drawing.Point(261, 555)
        Me.lbl_ComparatorFilteredInputValue03.Name = "lbl_ComparatorFilteredInputValue03"
        Me.lbl_ComparatorFilteredInputValue03.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorFilteredInputValue03.TabIndex = 305
        Me.lbl_ComparatorFilteredInputValue03.Text = " - - - "
        Me.lbl_ComparatorFilteredInputValue03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleMeasPosThresholdValue03
        '
        Me.lbl_ComparatorModuleMeasPosThresholdValue03.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasPosThresholdValue03.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasPosThresholdValue03.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasPosThresholdValue03.Location = New System.Drawing.Point(261, 446)
        Me.lbl_ComparatorModuleMeasPosThresholdValue03.Name = "lbl_ComparatorModuleMeasPosThresholdValue03"
        Me.lbl_ComparatorModuleMeasPosThresholdValue03.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorModuleMeasPosThresholdValue03.TabIndex = 304
        Me.lbl_ComparatorModuleMeasPosThresholdValue03.Text = " - - - "
        Me.lbl_ComparatorModuleMeasPosThresholdValue03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleMeasNegThresholdValue02
        '
        Me.lbl_ComparatorModuleMeasNegThresholdValue02.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasNegThresholdValue02.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasNegThresholdValue02.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasNegThresholdValue02.Location = New System.Drawing.Point(197, 501)
        Me.lbl_ComparatorModuleMeasNegThresholdValue02.Name = "lbl_ComparatorModuleMeasNegThresholdValue02"
        Me.lbl_ComparatorModuleMeasNegThresholdValue02.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorModuleMeasNegThresholdValue02.TabIndex = 303
        Me.lbl_ComparatorModuleMeasNegThresholdValue02.Text = " - - - "
        Me.lbl_ComparatorModuleMeasNegThresholdValue02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorUnfilteredInputValue02
        '
        Me.lbl_ComparatorUnfilteredInputValue02.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorUnfilteredInputValue02.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorUnfilteredInputValue02.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorUnfilteredInputValue02.Location = New System.Drawing.Point(197, 528)
        Me.lbl_ComparatorUnfilteredInputValue02.Name = "lbl_ComparatorUnfilteredInputValue02"
        Me.lbl_ComparatorUnfilteredInputValue02.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorUnfilteredInputValue02.TabIndex = 302
        Me.lbl_ComparatorUnfilteredInputValue02.Text = " - - - "
        Me.lbl_ComparatorUnfilteredInputValue02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorFilteredInputValue02
        '
        Me.lbl_ComparatorFilteredInputValue02.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorFilteredInputValue02.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorFilteredInputValue02.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorFilteredInputValue02.Location = New System.Drawing.Point(197, 555)
        Me.lbl_ComparatorFilteredInputValue02.Name = "lbl_ComparatorFilteredInputValue02"
        Me.lbl_ComparatorFilteredInputValue02.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorFilteredInputValue02.TabIndex = 301
        Me.lbl_ComparatorFilteredInputValue02.Text = " - - - "
        Me.lbl_ComparatorFilteredInputValue02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleMeasPosThresholdValue02
        '
        Me.lbl_ComparatorModuleMeasPosThresholdValue02.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasPosThresholdValue02.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasPosThresholdValue02.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasPosThresholdValue02.Location = New System.Drawing.Point(197, 446)
        Me.lbl_ComparatorModuleMeasPosThresholdValue02.Name = "lbl_ComparatorModuleMeasPosThresholdValue02"
        Me.lbl_ComparatorModuleMeasPosThresholdValue02.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorModuleMeasPosThresholdValue02.TabIndex = 300
        Me.lbl_ComparatorModuleMeasPosThresholdValue02.Text = " - - - "
        Me.lbl_ComparatorModuleMeasPosThresholdValue02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleMeasNegThresholdValue01
        '
        Me.lbl_ComparatorModuleMeasNegThresholdValue01.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasNegThresholdValue01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasNegThresholdValue01.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasNegThresholdValue01.Location = New System.Drawing.Point(133, 501)
        Me.lbl_ComparatorModuleMeasNegThresholdValue01.Name = "lbl_ComparatorModuleMeasNegThresholdValue01"
        Me.lbl_ComparatorModuleMeasNegThresholdValue01.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorModuleMeasNegThresholdValue01.TabIndex = 299
        Me.lbl_ComparatorModuleMeasNegThresholdValue01.Text = " - - - "
        Me.lbl_ComparatorModuleMeasNegThresholdValue01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorUnfilteredInputValue01
        '
        Me.lbl_ComparatorUnfilteredInputValue01.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorUnfilteredInputValue01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorUnfilteredInputValue01.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorUnfilteredInputValue01.Location = New System.Drawing.Point(133, 528)
        Me.lbl_ComparatorUnfilteredInputValue01.Name = "lbl_ComparatorUnfilteredInputValue01"
        Me.lbl_ComparatorUnfilteredInputValue01.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorUnfilteredInputValue01.TabIndex = 298
        Me.lbl_ComparatorUnfilteredInputValue01.Text = " - - - "
        Me.lbl_ComparatorUnfilteredInputValue01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorFilteredInputValue01
        '
        Me.lbl_ComparatorFilteredInputValue01.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorFilteredInputValue01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorFilteredInputValue01.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorFilteredInputValue01.Location = New System.Drawing.Point(133, 555)
        Me.lbl_ComparatorFilteredInputValue01.Name = "lbl_ComparatorFilteredInputValue01"
        Me.lbl_ComparatorFilteredInputValue01.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorFilteredInputValue01.TabIndex = 297
        Me.lbl_ComparatorFilteredInputValue01.Text = " - - - "
        Me.lbl_ComparatorFilteredInputValue01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleMeasPosThresholdValue01
        '
        Me.lbl_ComparatorModuleMeasPosThresholdValue01.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleMeasPosThresholdValue01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleMeasPosThresholdValue01.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleMeasPosThresholdValue01.Location = New System.Drawing.Point(133, 446)
        Me.lbl_ComparatorModuleMeasPosThresholdValue01.Name = "lbl_ComparatorModuleMeasPosThresholdValue01"
        Me.lbl_ComparatorModuleMeasPosThresholdValue01.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorModuleMeasPosThresholdValue01.TabIndex = 296
        Me.lbl_ComparatorModuleMeasPosThresholdValue01.Text = " - - - "
        Me.lbl_ComparatorModuleMeasPosThresholdValue01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorUnfilteredInputValue05
        '
        Me.lbl_ComparatorUnfilteredInputValue05.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorUnfilteredInputValue05.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorUnfilteredInputValue05.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorUnfilteredInputValue05.Location = New System.Drawing.Point(472, 528)
        Me.lbl_ComparatorUnfilteredInputValue05.Name = "lbl_ComparatorUnfilteredInputValue05"
        Me.lbl_ComparatorUnfilteredInputValue05.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorUnfilteredInputValue05.TabIndex = 295
        Me.lbl_ComparatorUnfilteredInputValue05.Text = " - - - "
        Me.lbl_ComparatorUnfilteredInputValue05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorFilteredInputValue05
        '
        Me.lbl_ComparatorFilteredInputValue05.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorFilteredInputValue05.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorFilteredInputValue05.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorFilteredInputValue05.Location = New System.Drawing.Point(472, 555)
        Me.lbl_ComparatorFilteredInputValue05.Name = "lbl_ComparatorFilteredInputValue05"
        Me.lbl_ComparatorFilteredInputValue05.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorFilteredInputValue05.TabIndex = 294
        Me.lbl_ComparatorFilteredInputValue05.Text = " - - - "
        Me.lbl_ComparatorFilteredInputValue05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorONThresholdMeasured05
        '
        Me.lbl_ComparatorONThresholdMeasured05.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorONThresholdMeasured05.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorONThresholdMeasured05.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorONThresholdMeasured05.Location = New System.Drawing.Point(472, 446)
        Me.lbl_ComparatorONThresholdMeasured05.Name = "lbl_ComparatorONThresholdMeasured05"
        Me.lbl_ComparatorONThresholdMeasured05.Size = New System.Drawing.Size(64, 25)
        Me.lbl_ComparatorONThresholdMeasured05.TabIndex = 293
        Me.lbl_ComparatorONThresholdMeasured05.Text = " - - - "
        Me.lbl_ComparatorONThresholdMeasured05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chk_AddConfigurationToParameters
        '
        Me.chk_AddConfigurationToParameters.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_AddConfigurationToParameters.Location = New System.Drawing.Point(1052, 580)
        Me.chk_AddConfigurationToParameters.Name = "chk_AddConfigurationToParameters"
        Me.chk_AddConfigurationToParameters.Size = New System.Drawing.Size(136, 75)
        Me.chk_AddConfigurationToParameters.TabIndex = 14
        Me.chk_AddConfigurationToParameters.Text = "Add configuration undefined"
        Me.chk_AddConfigurationToParameters.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_AddConfigurationToParameters.UseVisualStyleBackColor = True
        '
        'tbo_ModuleName
        '
        Me.tbo_ModuleName.Location = New System.Drawing.Point(760, 36)
        Me.tbo_ModuleName.Name = "tbo_ModuleName"
        Me.tbo_ModuleName.Size = New System.Drawing.Size(202, 20)
        Me.tbo_ModuleName.TabIndex = 0
        Me.tbo_ModuleName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_Status
        '
        Me.lbl_Status.AutoSize = True
        Me.lbl_Status.Location = New System.Drawing.Point(754, 67)
        Me.lbl_Status.Name = "lbl_Status"
        Me.lbl_Status.Size = New System.Drawing.Size(37, 13)
        Me.lbl_Status.TabIndex = 41
        Me.lbl_Status.Text = "Status"
        '
        'lbl_TripLine
        '
        Me.lbl_TripLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_TripLine.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_TripLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TripLine.Location = New System.Drawing.Point(760, 85)
        Me.lbl_TripLine.Name = "lbl_TripLine"
        Me.lbl_TripLine.Size = New System.Drawing.Size(202, 15)
        Me.lbl_TripLine.TabIndex = 242
        Me.lbl_TripLine.Text = "- - -"
        Me.lbl_TripLine.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_CheckSum
        '
        Me.lbl_CheckSum.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_CheckSum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_CheckSum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CheckSum.Location = New System.Drawing.Point(760, 102)
        Me.lbl_CheckSum.Name = "lbl_CheckSum"
        Me.lbl_CheckSum.Size = New System.Drawing.Size(202, 15)
        Me.lbl_CheckSum.TabIndex = 243
        Me.lbl_CheckSum.Text = "- - -"
        Me.lbl_CheckSum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ControllerEnable
        '
        Me.lbl_ControllerEnable.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ControllerEnable.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ControllerEnable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ControllerEnable.Location = New System.Drawing.Point(760, 119)
        Me.lbl_ControllerEnable.Name = "lbl_ControllerEnable"
        Me.lbl_ControllerEnable.Size = New System.Drawing.Size(202, 15)
        Me.lbl_ControllerEnable.TabIndex = 244
        Me.lbl_ControllerEnable.Text = "- - -"
        Me.lbl_ControllerEnable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleReady
        '
        Me.lbl_ModuleReady.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleReady.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleReady.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ModuleReady.Location = New System.Drawing.Point(760, 136)
        Me.lbl_ModuleReady.Name = "lbl_ModuleReady"
        Me.lbl_ModuleReady.Size = New System.Drawing.Size(202, 15)
        Me.lbl_ModuleReady.TabIndex = 248
        Me.lbl_ModuleReady.Text = "- - -"
        Me.lbl_ModuleReady.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_USIInHighspeed
        '
        Me.lbl_USIInHighspeed.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_USIInHighspeed.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_USIInHighspeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USIInHighspeed.Location = New System.Drawing.Point(760, 153)
        Me.lbl_USIInHighspeed.Name = "lbl_USIInHighspeed"
        Me.lbl_USIInHighspeed.Size = New System.Drawing.Size(202, 15)
        Me.lbl_USIInHighspeed.TabIndex = 249
        Me.lbl_USIInHighspeed.Text = "- - -"
        Me.lbl_USIInHighspeed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chk_EnvironmentLiveView
        '
        Me.chk_EnvironmentLiveView.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_EnvironmentLiveView.Location = New System.Drawing.Point(1052, 510)
        Me.chk_EnvironmentLiveView.Name = "chk_EnvironmentLiveView"
        Me.chk_EnvironmentLiveView.Size = New System.Drawing.Size(136, 53)
        Me.chk_EnvironmentLiveView.TabIndex = 13
        Me.chk_EnvironmentLiveView.Text = "Live View"
        Me.chk_EnvironmentLiveView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_EnvironmentLiveView.UseVisualStyleBackColor = True
        '
        'lbl_ModuleDigitalPowerPos1_2V
        '
        Me.lbl_ModuleDigitalPowerPos1_2V.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleDigitalPowerPos1_2V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos1_2V.Location = New System.Drawing.Point(801, 273)
        Me.lbl_ModuleDigitalPowerPos1_2V.Name = "lbl_ModuleDigitalPowerPos1_2V"
        Me.lbl_ModuleDigitalPowerPos1_2V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos1_2V.TabIndex = 0
        Me.lbl_ModuleDigitalPowerPos1_2V.Text = "- - -"
        Me.lbl_ModuleDigitalPowerPos1_2V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_EnvironmentTemperature
        '
        Me.lbl_EnvironmentTemperature.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_EnvironmentTemperature.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_EnvironmentTemperature.Location = New System.Drawing.Point(651, 262)
        Me.lbl_EnvironmentTemperature.Name = "lbl_EnvironmentTemperature"
        Me.lbl_EnvironmentTemperature.Size = New System.Drawing.Size(58, 20)
        Me.lbl_EnvironmentTemperature.TabIndex = 0
        Me.lbl_EnvironmentTemperature.Text = "- - -"
        Me.lbl_EnvironmentTemperature.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos2_5V
        '
        Me.lbl_ModuleDigitalPowerPos2_5V.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleDigitalPowerPos2_5V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos2_5V.Location = New System.Drawing.Point(801, 295)
        Me.lbl_ModuleDigitalPowerPos2_5V.Name = "lbl_ModuleDigitalPowerPos2_5V"
        Me.lbl_ModuleDigitalPowerPos2_5V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos2_5V.TabIndex = 0
        Me.lbl_ModuleDigitalPowerPos2_5V.Text = "- - -"
        Me.lbl_ModuleDigitalPowerPos2_5V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_FPGATemperature
        '
        Me.lbl_FPGATemperature.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_FPGATemperature.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_FPGATemperature.Location = New System.Drawing.Point(448, 200)
        Me.lbl_FPGATemperature.Name = "lbl_FPGATemperature"
        Me.lbl_FPGATemperature.Size = New System.Drawing.Size(58, 20)
        Me.lbl_FPGATemperature.TabIndex = 0
        Me.lbl_FPGATemperature.Text = "- - -"
        Me.lbl_FPGATemperature.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleAnalogPowerPos12_0V
        '
        Me.lbl_ModuleAnalogPowerPos12_0V.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleAnalogPowerPos12_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerPos12_0V.Location = New System.Drawing.Point(801, 202)
        Me.lbl_ModuleAnalogPowerPos12_0V.Name = "lbl_ModuleAnalogPowerPos12_0V"
        Me.lbl_ModuleAnalogPowerPos12_0V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleAnalogPowerPos12_0V.TabIndex = 0
        Me.lbl_ModuleAnalogPowerPos12_0V.Text = "- - -"
        Me.lbl_ModuleAnalogPowerPos12_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos3_3V
        '
        Me.lbl_ModuleDigitalPowerPos3_3V.BackColor = System.Drawing.Color.White
        Me.lbl_ModuleDigitalPowerPos3_3V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos3_3V.Location = New System.Drawing.Point(904, 272)
        Me.lbl_ModuleDigitalPowerPos3_3V.Name = "lbl_ModuleDigitalPowerPos3_3V"
        Me.lbl_ModuleDigitalPowerPos3_3V.Size = New System.Drawing.Size(58, 20)
        Me.lbl_ModuleDigitalPowerPos3_3V.TabIndex = 0
        Me.lbl_ModuleDigitalPowerPos3_3V.Text = "- - -"
    End Sub

End Class
End Namespace
