Namespace Power_Config_Advanced
Partial Class frm_ICM_PrimCtrl_7_0
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        '
        'tbo_ModuleName
        '
        Me.tbo_ModuleName.TabIndex = 757
        '
        'lbl_USIInHighspeed
        '
        Me.lbl_USIInHighspeed.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_USIInHighspeed.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_USIInHighspeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_USIInHighspeed.Location = New System.Drawing.Point(871, 416)
        Me.lbl_USIInHighspeed.Name = "lbl_USIInHighspeed"
        Me.lbl_USIInHighspeed.Size = New System.Drawing.Size(190, 15)
        Me.lbl_USIInHighspeed.TabIndex = 756
        Me.lbl_USIInHighspeed.Text = "- - -"
        Me.lbl_USIInHighspeed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleReady
        '
        Me.lbl_ModuleReady.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleReady.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleReady.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ModuleReady.Location = New System.Drawing.Point(871, 401)
        Me.lbl_ModuleReady.Name = "lbl_ModuleReady"
        Me.lbl_ModuleReady.Size = New System.Drawing.Size(190, 15)
        Me.lbl_ModuleReady.TabIndex = 755
        Me.lbl_ModuleReady.Text = "- - -"
        Me.lbl_ModuleReady.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_PSSActive
        '
        Me.lbl_PSSActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_PSSActive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_PSSActive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PSSActive.Location = New System.Drawing.Point(871, 469)
        Me.lbl_PSSActive.Name = "lbl_PSSActive"
        Me.lbl_PSSActive.Size = New System.Drawing.Size(190, 15)
        Me.lbl_PSSActive.TabIndex = 754
        Me.lbl_PSSActive.Text = "- - -"
        Me.lbl_PSSActive.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ExtControllerLock
        '
        Me.lbl_ExtControllerLock.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ExtControllerLock.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ExtControllerLock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ExtControllerLock.Location = New System.Drawing.Point(871, 454)
        Me.lbl_ExtControllerLock.Name = "lbl_ExtControllerLock"
        Me.lbl_ExtControllerLock.Size = New System.Drawing.Size(190, 15)
        Me.lbl_ExtControllerLock.TabIndex = 753
        Me.lbl_ExtControllerLock.Text = "- - -"
        Me.lbl_ExtControllerLock.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_MainContactorClosed
        '
        Me.lbl_MainContactorClosed.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_MainContactorClosed.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_MainContactorClosed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MainContactorClosed.Location = New System.Drawing.Point(871, 439)
        Me.lbl_MainContactorClosed.Name = "lbl_MainContactorClosed"
        Me.lbl_MainContactorClosed.Size = New System.Drawing.Size(190, 15)
        Me.lbl_MainContactorClosed.TabIndex = 752
        Me.lbl_MainContactorClosed.Text = "- - -"
        Me.lbl_MainContactorClosed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ControllerEnable
        '
        Me.lbl_ControllerEnable.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ControllerEnable.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ControllerEnable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ControllerEnable.Location = New System.Drawing.Point(871, 386)
        Me.lbl_ControllerEnable.Name = "lbl_ControllerEnable"
        Me.lbl_ControllerEnable.Size = New System.Drawing.Size(190, 15)
        Me.lbl_ControllerEnable.TabIndex = 751
        Me.lbl_ControllerEnable.Text = "- - -"
        Me.lbl_ControllerEnable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_CheckSum
        '
        Me.lbl_CheckSum.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_CheckSum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_CheckSum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CheckSum.Location = New System.Drawing.Point(871, 371)
        Me.lbl_CheckSum.Name = "lbl_CheckSum"
        Me.lbl_CheckSum.Size = New System.Drawing.Size(190, 15)
        Me.lbl_CheckSum.TabIndex = 750
        Me.lbl_CheckSum.Text = "- - -"
        Me.lbl_CheckSum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_NoInterlock
        '
        Me.lbl_NoInterlock.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_NoInterlock.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_NoInterlock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_NoInterlock.Location = New System.Drawing.Point(871, 356)
        Me.lbl_NoInterlock.Name = "lbl_NoInterlock"
        Me.lbl_NoInterlock.Size = New System.Drawing.Size(190, 15)
        Me.lbl_NoInterlock.TabIndex = 749
        Me.lbl_NoInterlock.Text = "- - -"
        Me.lbl_NoInterlock.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_PowerSupplyStatus
        '
        Me.lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_PowerSupplyStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_PowerSupplyStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PowerSupplyStatus.Location = New System.Drawing.Point(871, 341)
        Me.lbl_PowerSupplyStatus.Name = "lbl_PowerSupplyStatus"
        Me.lbl_PowerSupplyStatus.Size = New System.Drawing.Size(190, 15)
        Me.lbl_PowerSupplyStatus.TabIndex = 748
        Me.lbl_PowerSupplyStatus.Text = "- - -"
        Me.lbl_PowerSupplyStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_MiscRect
        '
        Me.lbl_MiscRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_MiscRect.Location = New System.Drawing.Point(865, 276)
        Me.lbl_MiscRect.Name = "lbl_MiscRect"
        Me.lbl_MiscRect.Size = New System.Drawing.Size(203, 269)
        Me.lbl_MiscRect.TabIndex = 762
        '
        'lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged1
        '
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged1.Location = New System.Drawing.Point(396, 500)
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged1.Name = "lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged1"
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged1.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged1.TabIndex = 744
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged1.Text = " - - - "
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged2
        '
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged2.Location = New System.Drawing.Point(473, 500)
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged2.Name = "lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged2"
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged2.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged2.TabIndex = 742
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged2.Text = " - - - "
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged3
        '
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged3.Location = New System.Drawing.Point(550, 500)
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged3.Name = "lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged3"
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged3.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged3.TabIndex = 740
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged3.Text = " - - - "
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged4
        '
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged4.Location = New System.Drawing.Point(627, 500)
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged4.Name = "lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged4"
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged4.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged4.TabIndex = 738
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged4.Text = " - - - "
        Me.lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos1_2V
        '
        Me.lbl_ModuleDigitalPowerPos1_2V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleDigitalPowerPos1_2V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos1_2V.Location = New System.Drawing.Point(914, 154)
        Me.lbl_ModuleDigitalPowerPos1_2V.Name = "lbl_ModuleDigitalPowerPos1_2V"
        Me.lbl_ModuleDigitalPowerPos1_2V.Size = New System.Drawing.Size(50, 20)
        Me.lbl_ModuleDigitalPowerPos1_2V.TabIndex = 723
        Me.lbl_ModuleDigitalPowerPos1_2V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos2_5V
        '
        Me.lbl_ModuleDigitalPowerPos2_5V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleDigitalPowerPos2_5V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos2_5V.Location = New System.Drawing.Point(914, 175)
        Me.lbl_ModuleDigitalPowerPos2_5V.Name = "lbl_ModuleDigitalPowerPos2_5V"
        Me.lbl_ModuleDigitalPowerPos2_5V.Size = New System.Drawing.Size(50, 20)
        Me.lbl_ModuleDigitalPowerPos2_5V.TabIndex = 725
        Me.lbl_ModuleDigitalPowerPos2_5V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos3_3V
        '
        Me.lbl_ModuleDigitalPowerPos3_3V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleDigitalPowerPos3_3V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos3_3V.Location = New System.Drawing.Point(1011, 154)
        Me.lbl_ModuleDigitalPowerPos3_3V.Name = "lbl_ModuleDigitalPowerPos3_3V"
        Me.lbl_ModuleDigitalPowerPos3_3V.Size = New System.Drawing.Size(50, 20)
        Me.lbl_ModuleDigitalPowerPos3_3V.TabIndex = 720
        Me.lbl_ModuleDigitalPowerPos3_3V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleDigitalPowerPos5_0V
        '
        Me.lbl_ModuleDigitalPowerPos5_0V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleDigitalPowerPos5_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleDigitalPowerPos5_0V.Location = New System.Drawing.Point(1011, 175)
        Me.lbl_ModuleDigitalPowerPos5_0V.Name = "lbl_ModuleDigitalPowerPos5_0V"
        Me.lbl_ModuleDigitalPowerPos5_0V.Size = New System.Drawing.Size(50, 20)
        Me.lbl_ModuleDigitalPowerPos5_0V.TabIndex = 722
        Me.lbl_ModuleDigitalPowerPos5_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label22.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label22.Location = New System.Drawing.Point(868, 158)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(35, 13)
        Me.Label22.TabIndex = 731
        Me.Label22.Text = "+1,2V"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label23.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label23.Location = New System.Drawing.Point(868, 179)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(35, 13)
        Me.Label23.TabIndex = 730
        Me.Label23.Text = "+2,5V"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label24.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label24.Location = New System.Drawing.Point(968, 158)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(35, 13)
        Me.Label24.TabIndex = 732
        Me.Label24.Text = "+3,3V"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label25.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label25.Location = New System.Drawing.Point(968, 179)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(35, 13)
        Me.Label25.TabIndex = 733
        Me.Label25.Text = "+5,0V"
        '
        'lbl_SuppliesHeadline
        '
        Me.lbl_SuppliesHeadline.AutoSize = True
        Me.lbl_SuppliesHeadline.Location = New System.Drawing.Point(868, 121)
        Me.lbl_SuppliesHeadline.Name = "lbl_SuppliesHeadline"
        Me.lbl_SuppliesHeadline.Size = New System.Drawing.Size(47, 13)
        Me.lbl_SuppliesHeadline.TabIndex = 734
        Me.lbl_SuppliesHeadline.Text = "Supplies"
        '
        'lbl_ToleranceLine3
        '
        Me.lbl_ToleranceLine3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ToleranceLine3.Location = New System.Drawing.Point(780, 345)
        Me.lbl_ToleranceLine3.Name = "lbl_ToleranceLine3"
        Me.lbl_ToleranceLine3.Size = New System.Drawing.Size(10, 1)
        Me.lbl_ToleranceLine3.TabIndex = 735
        Me.lbl_ToleranceLine3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_AnalogSuppliesHeadline
        '
        Me.lbl_AnalogSuppliesHeadline.AutoSize = True
        Me.lbl_AnalogSuppliesHeadline.Location = New System.Drawing.Point(868, 201)
        Me.lbl_AnalogSuppliesHeadline.Name = "lbl_AnalogSuppliesHeadline"
        Me.lbl_AnalogSuppliesHeadline.Size = New System.Drawing.Size(154, 13)
        Me.lbl_AnalogSuppliesHeadline.TabIndex = 735
        Me.lbl_AnalogSuppliesHeadline.Text = "------------------ Analog ------------------"
        Me.lbl_AnalogSuppliesHeadline.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_DigitalSuppliesHeadline
        '
        Me.lbl_DigitalSuppliesHeadline.AutoSize = True
        Me.lbl_DigitalSuppliesHeadline.Location = New System.Drawing.Point(868, 137)
        Me.lbl_DigitalSuppliesHeadline.Name = "lbl_DigitalSuppliesHeadline"
        Me.lbl_DigitalSuppliesHeadline.Size = New System.Drawing.Size(150, 13)
        Me.lbl_DigitalSuppliesHeadline.TabIndex = 736
        Me.lbl_DigitalSuppliesHeadline.Text = "------------------ Digital ------------------"
        Me.lbl_DigitalSuppliesHeadline.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ModuleAnalogPowerPos12_0V
        '
        Me.lbl_ModuleAnalogPowerPos12_0V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleAnalogPowerPos12_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerPos12_0V.Location = New System.Drawing.Point(914, 220)
        Me.lbl_ModuleAnalogPowerPos12_0V.Name = "lbl_ModuleAnalogPowerPos12_0V"
        Me.lbl_ModuleAnalogPowerPos12_0V.Size = New System.Drawing.Size(50, 20)
        Me.lbl_ModuleAnalogPowerPos12_0V.TabIndex = 724
        Me.lbl_ModuleAnalogPowerPos12_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleAnalogPowerNeg12_0V
        '
        Me.lbl_ModuleAnalogPowerNeg12_0V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleAnalogPowerNeg12_0V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerNeg12_0V.Location = New System.Drawing.Point(1011, 218)
        Me.lbl_ModuleAnalogPowerNeg12_0V.Name = "lbl_ModuleAnalogPowerNeg12_0V"
        Me.lbl_ModuleAnalogPowerNeg12_0V.Size = New System.Drawing.Size(50, 20)
        Me.lbl_ModuleAnalogPowerNeg12_0V.TabIndex = 719
        Me.lbl_ModuleAnalogPowerNeg12_0V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ModuleAnalogPowerPos2_75V
        '
        Me.lbl_ModuleAnalogPowerPos2_75V.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ModuleAnalogPowerPos2_75V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ModuleAnalogPowerPos2_75V.Location = New System.Drawing.Point(1011, 239)
        Me.lbl_ModuleAnalogPowerPos2_75V.Name = "lbl_ModuleAnalogPowerPos2_75V"
        Me.lbl_ModuleAnalogPowerPos2_75V.Size = New System.Drawing.Size(50, 20)
        Me.lbl_ModuleAnalogPowerPos2_75V.TabIndex = 721
        Me.lbl_ModuleAnalogPowerPos2_75V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label27.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label27.Location = New System.Drawing.Point(868, 224)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(41, 13)
        Me.Label27.TabIndex = 727
        Me.Label27.Text = "+12,0V"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label28.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label28.Location = New System.Drawing.Point(968, 223)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(38, 13)
        Me.Label28.TabIndex = 726
        Me.Label28.Text = "-12,0V"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label29.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label29.Location = New System.Drawing.Point(968, 243)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(41, 13)
        Me.Label29.TabIndex = 728
        Me.Label29.Text = "+2,75V"
        '
        'lbl_SuppliesRect
        '
        Me.lbl_SuppliesRect.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lbl_SuppliesRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_SuppliesRect.Location = New System.Drawing.Point(865, 128)
        Me.lbl_SuppliesRect.Name = "lbl_SuppliesRect"
        Me.lbl_SuppliesRect.Size = New System.Drawing.Size(203, 138)
        Me.lbl_SuppliesRect.TabIndex = 729
        '
        'lbl_User
        '
        Me.lbl_User.AutoSize = True
        Me.lbl_User.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_User.Location = New System.Drawing.Point(47, 283)
        Me.lbl_User.Name = "lbl_User"
        Me.lbl_User.Size = New System.Drawing.Size(125, 13)
        Me.lbl_User.TabIndex = 718
        Me.lbl_User.Text = "---------- User -----------"
        Me.lbl_User.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(11, 269)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(101, 13)
        Me.Label94.TabIndex = 717
        Me.Label94.Text = "ICM OnBoard ADCs"
        '
        'lbl_OnBoardADC_UserOffsetGainCH4
        '
        Me.lbl_OnBoardADC_UserOffsetGainCH4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_OnBoardADC_UserOffsetGainCH4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_OnBoardADC_UserOffsetGainCH4.Location = New System.Drawing.Point(10, 374)
        Me.lbl_OnBoardADC_UserOffsetGainCH4.Name = "lbl_OnBoardADC_UserOffsetGainCH4"
        Me.lbl_OnBoardADC_UserOffsetGainCH4.Size = New System.Drawing.Size(36, 18)
        Me.lbl_OnBoardADC_UserOffsetGainCH4.TabIndex = 716
        Me.lbl_OnBoardADC_UserOffsetGainCH4.Text = "CH 4"
        Me.lbl_OnBoardADC_UserOffsetGainCH4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_OnBoardADC_UserOffsetGainCH3
        '
        Me.lbl_OnBoardADC_UserOffsetGainCH3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_OnBoardADC_UserOffsetGainCH3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_OnBoardADC_UserOffsetGainCH3.Location = New System.Drawing.Point(10, 353)
        Me.lbl_OnBoardADC_UserOffsetGainCH3.Name = "lbl_OnBoardADC_UserOffsetGainCH3"
        Me.lbl_OnBoardADC_UserOffsetGainCH3.Size = New System.Drawing.Size(36, 18)
        Me.lbl_OnBoardADC_UserOffsetGainCH3.TabIndex = 715
        Me.lbl_OnBoardADC_UserOffsetGainCH3.Text = "CH 3"
        Me.lbl_OnBoardADC_UserOffsetGainCH3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label88lbl_OnBoardADC_UserOffsetGainCH2
        '
        Me.Label88lbl_OnBoardADC_UserOffsetGainCH2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label88lbl_OnBoardADC_UserOffsetGainCH2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label88lbl_OnBoardADC_UserOffsetGainCH2.Location = New System.Drawing.Point(10, 332)
        Me.Label88lbl_OnBoardADC_UserOffsetGainCH2.Name = "Label88lbl_OnBoardADC_UserOffsetGainCH2"
        Me.Label88lbl_OnBoardADC_UserOffsetGainCH2.Size = New System.Drawing.Size(36, 18)
        Me.Label88lbl_OnBoardADC_UserOffsetGainCH2.TabIndex = 714
        Me.Label88lbl_OnBoardADC_UserOffsetGainCH2.Text = "CH 2"
        Me.Label88lbl_OnBoardADC_UserOffsetGainCH2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_OnBoardADC_UserOffsetGainCH1
        '
        Me.lbl_OnBoardADC_UserOffsetGainCH1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_OnBoardADC_UserOffsetGainCH1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_OnBoardADC_UserOffsetGainCH1.Location = New System.Drawing.Point(10, 311)
        Me.lbl_OnBoardADC_UserOffsetGainCH1.Name = "lbl_OnBoardADC_UserOffsetGainCH1"
        Me.lbl_OnBoardADC_UserOffsetGainCH1.Size = New System.Drawing.Size(36, 18)
        Me.lbl_OnBoardADC_UserOffsetGainCH1.TabIndex = 713
        Me.lbl_OnBoardADC_UserOffsetGainCH1.Text = "CH 1"
        Me.lbl_OnBoardADC_UserOffsetGainCH1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbo_OnBoardADC_UserOffsetCH4
        '
        Me.tbo_OnBoardADC_UserOffsetCH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_OnBoardADC_UserOffsetCH4.Location = New System.Drawing.Point(50, 374)
        Me.tbo_OnBoardADC_UserOffsetCH4.Name = "tbo_OnBoardADC_UserOffsetCH4"
        Me.tbo_OnBoardADC_UserOffsetCH4.Size = New System.Drawing.Size(61, 20)
        Me.tbo_OnBoardADC_UserOffsetCH4.TabIndex = 711
        Me.tbo_OnBoardADC_UserOffsetCH4.Text = "0"
        Me.tbo_OnBoardADC_UserOffsetCH4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_OnBoardADC_UserOffsetCH3
        '
        Me.tbo_OnBoardADC_UserOffsetCH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_OnBoardADC_UserOffsetCH3.Location = New System.Drawing.Point(50, 353)
        Me.tbo_OnBoardADC_UserOffsetCH3.Name = "tbo_OnBoardADC_UserOffsetCH3"
        Me.tbo_OnBoardADC_UserOffsetCH3.Size = New System.Drawing.Size(61, 20)
        Me.tbo_OnBoardADC_UserOffsetCH3.TabIndex = 712
        Me.tbo_OnBoardADC_UserOffsetCH3.Text = "0"
        Me.tbo_OnBoardADC_UserOffsetCH3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_OnBoardADC_UserOffsetCH2
        '
        Me.tbo_OnBoardADC_UserOffsetCH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_OnBoardADC_UserOffsetCH2.Location = New System.Drawing.Point(50, 332)
        Me.tbo_OnBoardADC_UserOffsetCH2.Name = "tbo_OnBoardADC_UserOffsetCH2"
        Me.tbo_OnBoardADC_UserOffsetCH2.Size = New System.Drawing.Size(61, 20)
        Me.tbo_OnBoardADC_UserOffsetCH2.TabIndex = 710
        Me.tbo_OnBoardADC_UserOffsetCH2.Text = "0"
        Me.tbo_OnBoardADC_UserOffsetCH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_OnBoardADC_UserOffsetCH1
        '
        Me.tbo_OnBoardADC_UserOffsetCH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_OnBoardADC_UserOffsetCH1.Location = New System.Drawing.Point(50, 311)
        Me.tbo_OnBoardADC_UserOffsetCH1.Name = "tbo_OnBoardADC_UserOffsetCH1"
        Me.tbo_OnBoardADC_UserOffsetCH1.Size = New System.Drawing.Size(61, 20)
        Me.tbo_OnBoardADC_UserOffsetCH1.TabIndex = 709
        Me.tbo_OnBoardADC_UserOffsetCH1.Text = "0"
        Me.tbo_OnBoardADC_UserOffsetCH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_UserOffset
        '
        Me.lbl_UserOffset.AutoSize = True
        Me.lbl_UserOffset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_UserOffset.Location = New System.Drawing.Point(45, 296)
        Me.lbl_UserOffset.Name = "lbl_UserOffset"
        Me.lbl_UserOffset.Size = New System.Drawing.Size(65, 13)
        Me.lbl_UserOffset.TabIndex = 708
        Me.lbl_UserOffset.Text = "-- Offset --"
        Me.lbl_UserOffset.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_UserGain
        '
        Me.lbl_UserGain.AutoSize = True
        Me.lbl_UserGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_UserGain.Location = New System.Drawing.Point(108, 296)
        Me.lbl_UserGain.Name = "lbl_UserGain"
        Me.lbl_UserGain.Size = New System.Drawing.Size(65, 13)
        Me.lbl_UserGain.TabIndex = 707
        Me.lbl_UserGain.Text = "--- Gain ---"
        Me.lbl_UserGain.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btn_ReadOnBoardADCUserOffsetGain
        '
        Me.btn_ReadOnBoardADCUserOffsetGain.Location = New System.Drawing.Point(48, 423)
        Me.btn_ReadOnBoardADCUserOffsetGain.Name = "btn_ReadOnBoardADCUserOffsetGain"
        Me.btn_ReadOnBoardADCUserOffsetGain.Size = New System.Drawing.Size(121, 23)
        Me.btn_ReadOnBoardADCUserOffsetGain.TabIndex = 706
        Me.btn_ReadOnBoardADCUserOffsetGain.Text = "Read from RAM"
        Me.btn_ReadOnBoardADCUserOffsetGain.UseVisualStyleBackColor = True
        Me.btn_ReadOnBoardADCUserOffsetGain.Visible = False
        '
        'btn_WriteOnBoardADCUserOffsetGain
        '
        Me.btn_WriteOnBoardADCUserOffsetGain.Location = New System.Drawing.Point(49, 397)
        Me.btn_WriteOnBoardADCUserOffsetGain.Name = "btn_WriteOnBoardADCUserOffsetGain"
        Me.btn_WriteOnBoardADCUserOffsetGain.Size = New System.Drawing.Size(121, 23)
        Me.btn_WriteOnBoardADCUserOffsetGain.TabIndex = 706
        Me.btn_WriteOnBoardADCUserOffsetGain.Text = "Write into RAM"
        Me.btn_WriteOnBoardADCUserOffsetGain.UseVisualStyleBackColor = True
        '
        'tbo_OnBoardADC_UserGainCH4
        '
        Me.tbo_OnBoardADC_UserGainCH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_OnBoardADC_UserGainCH4.Location = New System.Drawing.Point(112, 374)
        Me.tbo_OnBoardADC_UserGainCH4.Name = "tbo_OnBoardADC_UserGainCH4"
        Me.tbo_OnBoardADC_UserGainCH4.Size = New System.Drawing.Size(57, 20)
        Me.tbo_OnBoardADC_UserGainCH4.TabIndex = 704
        Me.tbo_OnBoardADC_UserGainCH4.Text = "1"
        Me.tbo_OnBoardADC_UserGainCH4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_OnBoardADC_UserGainCH3
        '
        Me.tbo_OnBoardADC_UserGainCH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_OnBoardADC_UserGainCH3.Location = New System.Drawing.Point(112, 353)
        Me.tbo_OnBoardADC_UserGainCH3.Name = "tbo_OnBoardADC_UserGainCH3"
        Me.tbo_OnBoardADC_UserGainCH3.Size = New System.Drawing.Size(57, 20)
        Me.tbo_OnBoardADC_UserGainCH3.TabIndex = 705
        Me.tbo_OnBoardADC_UserGainCH3.Text = "1"
        Me.tbo_OnBoardADC_UserGainCH3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_OnBoardADC_UserGainCH2
        '
        Me.tbo_OnBoardADC_UserGainCH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_OnBoardADC_UserGainCH2.Location = New System.Drawing.Point(112, 332)
        Me.tbo_OnBoardADC_UserGainCH2.Name = "tbo_OnBoardADC_UserGainCH2"
        Me.tbo_OnBoardADC_UserGainCH2.Size = New System.Drawing.Size(57, 20)
        Me.tbo_OnBoardADC_UserGainCH2.TabIndex = 703
        Me.tbo_OnBoardADC_UserGainCH2.Text = "1"
        Me.tbo_OnBoardADC_UserGainCH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_OnBoardADC_UserGainCH1
        '
        Me.tbo_OnBoardADC_UserGainCH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_OnBoardADC_UserGainCH1.Location = New System.Drawing.Point(112, 311)
        Me.tbo_OnBoardADC_UserGainCH1.Name = "tbo_OnBoardADC_UserGainCH1"
        Me.tbo_OnBoardADC_UserGainCH1.Size = New System.Drawing.Size(57, 20)
        Me.tbo_OnBoardADC_UserGainCH1.TabIndex = 702
        Me.tbo_OnBoardADC_UserGainCH1.Text = "1"
        Me.tbo_OnBoardADC_UserGainCH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_UserOffsetAndGainCompansationRect
        '
        Me.lbl_UserOffsetAndGainCompansationRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_UserOffsetAndGainCompansationRect.Location = New System.Drawing.Point(7, 276)
        Me.lbl_UserOffsetAndGainCompansationRect.Name = "lbl_UserOffsetAndGainCompansationRect"
        Me.lbl_UserOffsetAndGainCompansationRect.Size = New System.Drawing.Size(167, 178)
        Me.lbl_UserOffsetAndGainCompansationRect.TabIndex = 701
        '
        'lbl_SerialNumbersHeadline
        '
        Me.lbl_SerialNumbersHeadline.AutoSize = True
        Me.lbl_SerialNumbersHeadline.Location = New System.Drawing.Point(273, 550)
        Me.lbl_SerialNumbersHeadline.Name = "lbl_SerialNumbersHeadline"
        Me.lbl_SerialNumbersHeadline.Size = New System.Drawing.Size(78, 13)
        Me.lbl_SerialNumbersHeadline.TabIndex = 649
        Me.lbl_SerialNumbersHeadline.Text = "Serial Numbers"
        '
        'lbl_ComparatorsHeadline
        '
        Me.lbl_ComparatorsHeadline.AutoSize = True
        Me.lbl_ComparatorsHeadline.Location = New System.Drawing.Point(272, 268)
        Me.lbl_ComparatorsHeadline.Name = "lbl_ComparatorsHeadline"
        Me.lbl_ComparatorsHeadline.Size = New System.Drawing.Size(66, 13)
        Me.lbl_ComparatorsHeadline.TabIndex = 649
        Me.lbl_ComparatorsHeadline.Text = "Comparators"
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label84.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label84.Location = New System.Drawing.Point(793, 191)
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
        Me.Label83.Location = New System.Drawing.Point(728, 191)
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
        Me.Label81.Location = New System.Drawing.Point(711, 67)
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
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(810, 409)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(22, 13)
        Me.Label58.TabIndex = 275
        Me.Label58.Text = "mV"
        '
        'lbl_ToleranceHeadline
        '
        Me.lbl_ToleranceHeadline.AutoSize = True
        Me.lbl_ToleranceHeadline.Location = New System.Drawing.Point(718, 391)
        Me.lbl_ToleranceHeadline.Name = "lbl_ToleranceHeadline"
        Me.lbl_ToleranceHeadline.Size = New System.Drawing.Size(70, 13)
        Me.lbl_ToleranceHeadline.TabIndex = 274
        Me.lbl_ToleranceHeadline.Text = "Tolerance + -"
        '
        'tbo_ExpectedICM_SN
        '
        Me.tbo_ExpectedICM_SN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ExpectedICM_SN.Location = New System.Drawing.Point(327, 581)
        Me.tbo_ExpectedICM_SN.Name = "tbo_ExpectedICM_SN"
        Me.tbo_ExpectedICM_SN.Size = New System.Drawing.Size(88, 20)
        Me.tbo_ExpectedICM_SN.TabIndex = 292
        Me.tbo_ExpectedICM_SN.Text = "- - -"
        Me.tbo_ExpectedICM_SN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbo_ExpectedExtensionModuleSN
        '
        Me.tbo_ExpectedExtensionModuleSN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ExpectedExtensionModuleSN.Location = New System.Drawing.Point(417, 581)
        Me.tbo_ExpectedExtensionModuleSN.Name = "tbo_ExpectedExtensionModuleSN"
        Me.tbo_ExpectedExtensionModuleSN.Size = New System.Drawing.Size(88, 20)
        Me.tbo_ExpectedExtensionModuleSN.TabIndex = 291
        Me.tbo_ExpectedExtensionModuleSN.Text = "- - -"
        Me.tbo_ExpectedExtensionModuleSN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_ExtensionModuleSN_Desc
        '
        Me.lbl_ExtensionModuleSN_Desc.AutoSize = True
        Me.lbl_ExtensionModuleSN_Desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lbl_ExtensionModuleSN_Desc.Location = New System.Drawing.Point(414, 566)
        Me.lbl_ExtensionModuleSN_Desc.Name = "lbl_ExtensionModuleSN_Desc"
        Me.lbl_ExtensionModuleSN_Desc.Size = New System.Drawing.Size(95, 13)
        Me.lbl_ExtensionModuleSN_Desc.TabIndex = 290
        Me.lbl_ExtensionModuleSN_Desc.Text = "- External Module -"
        Me.lbl_ExtensionModuleSN_Desc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ExtensionModuleReadSN
        '
        Me.lbl_ExtensionModuleReadSN.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ExtensionModuleReadSN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ExtensionModuleReadSN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ExtensionModuleReadSN.Location = New System.Drawing.Point(417, 602)
        Me.lbl_ExtensionModuleReadSN.Name = "lbl_ExtensionModuleReadSN"
        Me.lbl_ExtensionModuleReadSN.Size = New System.Drawing.Size(88, 20)
        Me.lbl_ExtensionModuleReadSN.TabIndex = 289
        Me.lbl_ExtensionModuleReadSN.Text = " - - - "
        Me.lbl_ExtensionModuleReadSN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ICM_SN_Desc
        '
        Me.lbl_ICM_SN_Desc.AutoSize = True
        Me.lbl_ICM_SN_Desc.Location = New System.Drawing.Point(341, 566)
        Me.lbl_ICM_SN_Desc.Name = "lbl_ICM_SN_Desc"
        Me.lbl_ICM_SN_Desc.Size = New System.Drawing.Size(62, 13)
        Me.lbl_ICM_SN_Desc.TabIndex = 288
        Me.lbl_ICM_SN_Desc.Text = "----- ICM -----"
        Me.lbl_ICM_SN_Desc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_MigrateReadModuleSNIntoExpectedModuleSN
        '
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.Location = New System.Drawing.Point(645, 581)
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.Name = "btn_MigrateReadModuleSNIntoExpectedModuleSN"
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.Size = New System.Drawing.Size(201, 41)
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.TabIndex = 286
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.Text = "Migrate read module s/n into expected module s/n"
        Me.btn_MigrateReadModuleSNIntoExpectedModuleSN.UseVisualStyleBackColor = True
        '
        'lbl_ICMReadSN
        '
        Me.lbl_ICMReadSN.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ICMReadSN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ICMReadSN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ICMReadSN.Location = New System.Drawing.Point(327, 602)
        Me.lbl_ICMReadSN.Name = "lbl_ICMReadSN"
        Me.lbl_ICMReadSN.Size = New System.Drawing.Size(88, 20)
        Me.lbl_ICMReadSN.TabIndex = 287
        Me.lbl_ICMReadSN.Text = " - - - "
        Me.lbl_ICMReadSN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorNameCH5
        '
        Me.lbl_ComparatorNameCH5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorNameCH5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ComparatorNameCH5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorNameCH5.Location = New System.Drawing.Point(704, 282)
        Me.lbl_ComparatorNameCH5.Name = "lbl_ComparatorNameCH5"
        Me.lbl_ComparatorNameCH5.Size = New System.Drawing.Size(75, 30)
        Me.lbl_ComparatorNameCH5.TabIndex = 285
        Me.lbl_ComparatorNameCH5.Text = "- - -"
        Me.lbl_ComparatorNameCH5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorNameCH4
        '
        Me.lbl_ComparatorNameCH4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorNameCH4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ComparatorNameCH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorNameCH4.Location = New System.Drawing.Point(627, 282)
        Me.lbl_ComparatorNameCH4.Name = "lbl_ComparatorNameCH4"
        Me.lbl_ComparatorNameCH4.Size = New System.Drawing.Size(75, 30)
        Me.lbl_ComparatorNameCH4.TabIndex = 284
        Me.lbl_ComparatorNameCH4.Text = "- - -"
        Me.lbl_ComparatorNameCH4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorNameCH3
        '
        Me.lbl_ComparatorNameCH3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorNameCH3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ComparatorNameCH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorNameCH3.Location = New System.Drawing.Point(550, 282)
        Me.lbl_ComparatorNameCH3.Name = "lbl_ComparatorNameCH3"
        Me.lbl_ComparatorNameCH3.Size = New System.Drawing.Size(75, 30)
        Me.lbl_ComparatorNameCH3.TabIndex = 283
        Me.lbl_ComparatorNameCH3.Text = "- - -"
        Me.lbl_ComparatorNameCH3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorNameCH2
        '
        Me.lbl_ComparatorNameCH2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorNameCH2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ComparatorNameCH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorNameCH2.Location = New System.Drawing.Point(473, 282)
        Me.lbl_ComparatorNameCH2.Name = "lbl_ComparatorNameCH2"
        Me.lbl_ComparatorNameCH2.Size = New System.Drawing.Size(75, 30)
        Me.lbl_ComparatorNameCH2.TabIndex = 282
        Me.lbl_ComparatorNameCH2.Text = "- - -"
        Me.lbl_ComparatorNameCH2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorNameCH1
        '
        Me.lbl_ComparatorNameCH1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_ComparatorNameCH1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ComparatorNameCH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorNameCH1.Location = New System.Drawing.Point(396, 282)
        Me.lbl_ComparatorNameCH1.Name = "lbl_ComparatorNameCH1"
        Me.lbl_ComparatorNameCH1.Size = New System.Drawing.Size(75, 30)
        Me.lbl_ComparatorNameCH1.TabIndex = 281
        Me.lbl_ComparatorNameCH1.Text = "- - -"
        Me.lbl_ComparatorNameCH1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label67.Location = New System.Drawing.Point(704, 314)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(75, 16)
        Me.Label67.TabIndex = 280
        Me.Label67.Text = "CH 5"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label66.Location = New System.Drawing.Point(627, 314)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(75, 16)
        Me.Label66.TabIndex = 279
        Me.Label66.Text = "CH 4"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label65.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label65.Location = New System.Drawing.Point(550, 314)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(75, 16)
        Me.Label65.TabIndex = 278
        Me.Label65.Text = "CH 3"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label62.Location = New System.Drawing.Point(473, 314)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(75, 16)
        Me.Label62.TabIndex = 277
        Me.Label62.Text = "CH 2"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label61.Location = New System.Drawing.Point(396, 314)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(75, 16)
        Me.Label61.TabIndex = 276
        Me.Label61.Text = "CH 1"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(320, 394)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(74, 13)
        Me.Label64.TabIndex = 271
        Me.Label64.Text = "neg. set value"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ComparatorModuleNegThresholdSetValue4
        '
        Me.lbl_ComparatorModuleNegThresholdSetValue4.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModuleNegThresholdSetValue4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleNegThresholdSetValue4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleNegThresholdSetValue4.Location = New System.Drawing.Point(627, 388)
        Me.lbl_ComparatorModuleNegThresholdSetValue4.Name = "lbl_ComparatorModuleNegThresholdSetValue4"
        Me.lbl_ComparatorModuleNegThresholdSetValue4.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleNegThresholdSetValue4.TabIndex = 270
        Me.lbl_ComparatorModuleNegThresholdSetValue4.Text = " - - - "
        Me.lbl_ComparatorModuleNegThresholdSetValue4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleNegThresholdSetValue3
        '
        Me.lbl_ComparatorModuleNegThresholdSetValue3.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModuleNegThresholdSetValue3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleNegThresholdSetValue3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleNegThresholdSetValue3.Location = New System.Drawing.Point(550, 388)
        Me.lbl_ComparatorModuleNegThresholdSetValue3.Name = "lbl_ComparatorModuleNegThresholdSetValue3"
        Me.lbl_ComparatorModuleNegThresholdSetValue3.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleNegThresholdSetValue3.TabIndex = 269
        Me.lbl_ComparatorModuleNegThresholdSetValue3.Text = " - - - "
        Me.lbl_ComparatorModuleNegThresholdSetValue3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleNegThresholdSetValue2
        '
        Me.lbl_ComparatorModuleNegThresholdSetValue2.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModuleNegThresholdSetValue2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleNegThresholdSetValue2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleNegThresholdSetValue2.Location = New System.Drawing.Point(473, 388)
        Me.lbl_ComparatorModuleNegThresholdSetValue2.Name = "lbl_ComparatorModuleNegThresholdSetValue2"
        Me.lbl_ComparatorModuleNegThresholdSetValue2.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleNegThresholdSetValue2.TabIndex = 268
        Me.lbl_ComparatorModuleNegThresholdSetValue2.Text = " - - - "
        Me.lbl_ComparatorModuleNegThresholdSetValue2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModuleNegThresholdSetValue1
        '
        Me.lbl_ComparatorModuleNegThresholdSetValue1.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModuleNegThresholdSetValue1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModuleNegThresholdSetValue1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModuleNegThresholdSetValue1.Location = New System.Drawing.Point(396, 388)
        Me.lbl_ComparatorModuleNegThresholdSetValue1.Name = "lbl_ComparatorModuleNegThresholdSetValue1"
        Me.lbl_ComparatorModuleNegThresholdSetValue1.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModuleNegThresholdSetValue1.TabIndex = 267
        Me.lbl_ComparatorModuleNegThresholdSetValue1.Text = " - - - "
        Me.lbl_ComparatorModuleNegThresholdSetValue1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Info
        '
        Me.lbl_Info.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Info.Location = New System.Drawing.Point(709, 500)
        Me.lbl_Info.Name = "lbl_Info"
        Me.lbl_Info.Size = New System.Drawing.Size(145, 41)
        Me.lbl_Info.TabIndex = 265
        Me.lbl_Info.Text = "Italic values are informal only and can be changed on the Interlock configuration" &
    " tab."
        '
        'lbl_VoltagesHeadline
        '
        Me.lbl_VoltagesHeadline.AutoSize = True
        Me.lbl_VoltagesHeadline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VoltagesHeadline.Location = New System.Drawing.Point(273, 437)
        Me.lbl_VoltagesHeadline.Name = "lbl_VoltagesHeadline"
        Me.lbl_VoltagesHeadline.Size = New System.Drawing.Size(117, 13)
        Me.lbl_VoltagesHeadline.TabIndex = 265
        Me.lbl_VoltagesHeadline.Text = "-- Voltages -------------------"
        Me.lbl_VoltagesHeadline.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ThresholdHeadline
        '
        Me.lbl_ThresholdHeadline.AutoSize = True
        Me.lbl_ThresholdHeadline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ThresholdHeadline.Location = New System.Drawing.Point(273, 325)
        Me.lbl_ThresholdHeadline.Name = "lbl_ThresholdHeadline"
        Me.lbl_ThresholdHeadline.Size = New System.Drawing.Size(119, 13)
        Me.lbl_ThresholdHeadline.TabIndex = 265
        Me.lbl_ThresholdHeadline.Text = "-- Thresholds ----------------"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(321, 339)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(73, 13)
        Me.Label8.TabIndex = 265
        Me.Label8.Text = "pos. set value"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ComparatorModulePosThresholdSetValue4
        '
        Me.lbl_ComparatorModulePosThresholdSetValue4.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModulePosThresholdSetValue4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModulePosThresholdSetValue4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModulePosThresholdSetValue4.Location = New System.Drawing.Point(627, 332)
        Me.lbl_ComparatorModulePosThresholdSetValue4.Name = "lbl_ComparatorModulePosThresholdSetValue4"
        Me.lbl_ComparatorModulePosThresholdSetValue4.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModulePosThresholdSetValue4.TabIndex = 264
        Me.lbl_ComparatorModulePosThresholdSetValue4.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdSetValue4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModulePosThresholdSetValue3
        '
        Me.lbl_ComparatorModulePosThresholdSetValue3.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModulePosThresholdSetValue3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModulePosThresholdSetValue3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModulePosThresholdSetValue3.Location = New System.Drawing.Point(550, 332)
        Me.lbl_ComparatorModulePosThresholdSetValue3.Name = "lbl_ComparatorModulePosThresholdSetValue3"
        Me.lbl_ComparatorModulePosThresholdSetValue3.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModulePosThresholdSetValue3.TabIndex = 263
        Me.lbl_ComparatorModulePosThresholdSetValue3.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdSetValue3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModulePosThresholdSetValue2
        '
        Me.lbl_ComparatorModulePosThresholdSetValue2.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModulePosThresholdSetValue2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModulePosThresholdSetValue2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModulePosThresholdSetValue2.Location = New System.Drawing.Point(473, 332)
        Me.lbl_ComparatorModulePosThresholdSetValue2.Name = "lbl_ComparatorModulePosThresholdSetValue2"
        Me.lbl_ComparatorModulePosThresholdSetValue2.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModulePosThresholdSetValue2.TabIndex = 262
        Me.lbl_ComparatorModulePosThresholdSetValue2.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdSetValue2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModulePosThresholdSetValue1
        '
        Me.lbl_ComparatorModulePosThresholdSetValue1.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModulePosThresholdSetValue1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModulePosThresholdSetValue1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModulePosThresholdSetValue1.Location = New System.Drawing.Point(396, 332)
        Me.lbl_ComparatorModulePosThresholdSetValue1.Name = "lbl_ComparatorModulePosThresholdSetValue1"
        Me.lbl_ComparatorModulePosThresholdSetValue1.Size = New System.Drawing.Size(75, 25)
        Me.lbl_ComparatorModulePosThresholdSetValue1.TabIndex = 261
        Me.lbl_ComparatorModulePosThresholdSetValue1.Text = " - - - "
        Me.lbl_ComparatorModulePosThresholdSetValue1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_ComparatorModulePosThresholdSetValue5
        '
        Me.lbl_ComparatorModulePosThresholdSetValue5.BackColor = System.Drawing.Color.White
        Me.lbl_ComparatorModulePosThresholdSetValue5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ComparatorModulePosThresholdSetValue5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ComparatorModulePosThresholdSetValue5.Location = New System.Drawing.Point(704, 332)
        Me.lbl_ComparatorModulePosThresholdSetValue5.Name = "lbl_ComparatorModulePosThresholdSetValue5"

    End Sub

End Class
End Namespace
